<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisplayFormJiuJitsu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisplayFormJiuJitsu))
        Me.txtRightPlayerName = New System.Windows.Forms.TextBox()
        Me.lblLeftShido = New System.Windows.Forms.Label()
        Me.lblRightShido = New System.Windows.Forms.Label()
        Me.txtLeftPlayerName = New System.Windows.Forms.TextBox()
        Me.lblOsaekomiScore = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLeftStatus = New System.Windows.Forms.Label()
        Me.lblRightStatus = New System.Windows.Forms.Label()
        Me.tmrIndOsaekomiAlt = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRightWinBySubmission = New System.Windows.Forms.Label()
        Me.btnRight4Point = New System.Windows.Forms.Label()
        Me.btnRight3Point = New System.Windows.Forms.Label()
        Me.ledRightPonts = New MyControls.LEDControl()
        Me.btnRight2Point = New System.Windows.Forms.Label()
        Me.btnRight1Point = New System.Windows.Forms.Label()
        Me.btnLeftWinBySubmission = New System.Windows.Forms.Label()
        Me.btnLeft4Point = New System.Windows.Forms.Label()
        Me.btnLeft3Point = New System.Windows.Forms.Label()
        Me.btnLeft2Point = New System.Windows.Forms.Label()
        Me.btnLeft1Point = New System.Windows.Forms.Label()
        Me.ledLeftPoints = New MyControls.LEDControl()
        Me.lblRightShido3 = New System.Windows.Forms.Label()
        Me.lblRightShido2 = New System.Windows.Forms.Label()
        Me.lblRightShido1 = New System.Windows.Forms.Label()
        Me.lblLeftShido3 = New System.Windows.Forms.Label()
        Me.lblLeftShido2 = New System.Windows.Forms.Label()
        Me.lblLeftShido1 = New System.Windows.Forms.Label()
        Me.ledMatchTime = New MyControls.LEDControl()
        Me.lblLeftShido4 = New System.Windows.Forms.Label()
        Me.lblRightShido4 = New System.Windows.Forms.Label()
        Me.pnlRightScore = New JudoTimer.TransparentPanel()
        Me.ledRightAdv = New MyControls.LEDControl()
        Me.lblRightAdv = New System.Windows.Forms.Label()
        Me.pnlLeftScore = New JudoTimer.TransparentPanel()
        Me.lblLeftAdv = New System.Windows.Forms.Label()
        Me.ledLeftAdv = New MyControls.LEDControl()
        Me.ledRound = New MyControls.LEDControl()
        CType(Me.ledRightPonts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledLeftPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledMatchTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRightScore.SuspendLayout()
        CType(Me.ledRightAdv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeftScore.SuspendLayout()
        CType(Me.ledLeftAdv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledRound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRightPlayerName
        '
        Me.txtRightPlayerName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRightPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRightPlayerName.Location = New System.Drawing.Point(414, 12)
        Me.txtRightPlayerName.Name = "txtRightPlayerName"
        Me.txtRightPlayerName.Size = New System.Drawing.Size(374, 53)
        Me.txtRightPlayerName.TabIndex = 2
        Me.txtRightPlayerName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLeftShido
        '
        Me.lblLeftShido.BackColor = System.Drawing.Color.White
        Me.lblLeftShido.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftShido.Location = New System.Drawing.Point(12, 83)
        Me.lblLeftShido.Name = "lblLeftShido"
        Me.lblLeftShido.Size = New System.Drawing.Size(119, 31)
        Me.lblLeftShido.TabIndex = 22
        Me.lblLeftShido.Text = "PEN"
        Me.lblLeftShido.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRightShido
        '
        Me.lblRightShido.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblRightShido.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightShido.Location = New System.Drawing.Point(663, 83)
        Me.lblRightShido.Name = "lblRightShido"
        Me.lblRightShido.Size = New System.Drawing.Size(125, 31)
        Me.lblRightShido.TabIndex = 21
        Me.lblRightShido.Text = "PEN"
        Me.lblRightShido.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLeftPlayerName
        '
        Me.txtLeftPlayerName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLeftPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeftPlayerName.Location = New System.Drawing.Point(12, 12)
        Me.txtLeftPlayerName.Name = "txtLeftPlayerName"
        Me.txtLeftPlayerName.Size = New System.Drawing.Size(368, 53)
        Me.txtLeftPlayerName.TabIndex = 1
        '
        'lblOsaekomiScore
        '
        Me.lblOsaekomiScore.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblOsaekomiScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOsaekomiScore.ForeColor = System.Drawing.Color.White
        Me.lblOsaekomiScore.Location = New System.Drawing.Point(256, 527)
        Me.lblOsaekomiScore.Name = "lblOsaekomiScore"
        Me.lblOsaekomiScore.Size = New System.Drawing.Size(278, 64)
        Me.lblOsaekomiScore.TabIndex = 27
        Me.lblOsaekomiScore.Text = "blah blah"
        Me.lblOsaekomiScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOsaekomiScore.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "RedLED64Off2.png")
        Me.ImageList1.Images.SetKeyName(1, "RedLED64On.png")
        Me.ImageList1.Images.SetKeyName(2, "RedLED64OnStar.png")
        Me.ImageList1.Images.SetKeyName(3, "YellowLED64Off2.png")
        Me.ImageList1.Images.SetKeyName(4, "YellowLED64On.png")
        Me.ImageList1.Images.SetKeyName(5, "YellowLED64OnStar.png")
        '
        'lblLeftStatus
        '
        Me.lblLeftStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftStatus.Location = New System.Drawing.Point(1, 527)
        Me.lblLeftStatus.Name = "lblLeftStatus"
        Me.lblLeftStatus.Size = New System.Drawing.Size(341, 72)
        Me.lblLeftStatus.TabIndex = 37
        Me.lblLeftStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRightStatus
        '
        Me.lblRightStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightStatus.Location = New System.Drawing.Point(451, 527)
        Me.lblRightStatus.Name = "lblRightStatus"
        Me.lblRightStatus.Size = New System.Drawing.Size(349, 72)
        Me.lblRightStatus.TabIndex = 38
        Me.lblRightStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrIndOsaekomiAlt
        '
        Me.tmrIndOsaekomiAlt.Interval = 500
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "BrushedGoldBackground.jpg")
        '
        'btnRightWinBySubmission
        '
        Me.btnRightWinBySubmission.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnRightWinBySubmission.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnRightWinBySubmission.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnRightWinBySubmission.Location = New System.Drawing.Point(15, 157)
        Me.btnRightWinBySubmission.Name = "btnRightWinBySubmission"
        Me.btnRightWinBySubmission.Size = New System.Drawing.Size(35, 23)
        Me.btnRightWinBySubmission.TabIndex = 18
        Me.btnRightWinBySubmission.Tag = "4"
        Me.btnRightWinBySubmission.Text = "WIN"
        Me.btnRightWinBySubmission.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRightWinBySubmission, "Left-click indicate win by sumbmission.  Right-click to clear.")
        Me.btnRightWinBySubmission.Visible = False
        '
        'btnRight4Point
        '
        Me.btnRight4Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnRight4Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnRight4Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnRight4Point.Location = New System.Drawing.Point(16, 103)
        Me.btnRight4Point.Name = "btnRight4Point"
        Me.btnRight4Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight4Point.TabIndex = 20
        Me.btnRight4Point.Tag = "4"
        Me.btnRight4Point.Text = "±4"
        Me.btnRight4Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRight4Point, "Left-click to add points, Right-click to remove points")
        Me.btnRight4Point.Visible = False
        '
        'btnRight3Point
        '
        Me.btnRight3Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnRight3Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnRight3Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnRight3Point.Location = New System.Drawing.Point(17, 74)
        Me.btnRight3Point.Name = "btnRight3Point"
        Me.btnRight3Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight3Point.TabIndex = 19
        Me.btnRight3Point.Tag = "3"
        Me.btnRight3Point.Text = "±3"
        Me.btnRight3Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRight3Point, "Left-click to add points, Right-click to remove points")
        Me.btnRight3Point.Visible = False
        '
        'ledRightPonts
        '
        Me.ledRightPonts.BackColor = System.Drawing.Color.Transparent
        Me.ledRightPonts.BackColor_1 = System.Drawing.Color.Black
        Me.ledRightPonts.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRightPonts.BevelRate = 0.5!
        Me.ledRightPonts.BorderColor = System.Drawing.Color.Black
        Me.ledRightPonts.BorderWidth = 3
        Me.ledRightPonts.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPonts.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPonts.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPonts.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPonts.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPonts.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledRightPonts.ForeColor = My.MySettings.Default.Color_Score
        Me.ledRightPonts.GradientBackground = True
        Me.ledRightPonts.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRightPonts.Location = New System.Drawing.Point(58, 3)
        Me.ledRightPonts.Name = "ledRightPonts"
        Me.ledRightPonts.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRightPonts.RoundCorner = True
        Me.ledRightPonts.ShowHighlight = True
        Me.ledRightPonts.Size = New System.Drawing.Size(182, 177)
        Me.ledRightPonts.TabIndex = 7
        Me.ledRightPonts.TabStop = False
        Me.ledRightPonts.TextAlignment = MyControls.LEDControl.Alignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ledRightPonts, "Left-click to add points, Right-click to remove points")
        Me.ledRightPonts.TotalCharCount = 2
        Me.ledRightPonts.UseItalicStyle = True
        Me.ledRightPonts.UseSmoothingMode = True
        '
        'btnRight2Point
        '
        Me.btnRight2Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnRight2Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnRight2Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnRight2Point.Location = New System.Drawing.Point(17, 45)
        Me.btnRight2Point.Name = "btnRight2Point"
        Me.btnRight2Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight2Point.TabIndex = 18
        Me.btnRight2Point.Tag = "2"
        Me.btnRight2Point.Text = "±2"
        Me.btnRight2Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRight2Point, "Left-click to add points, Right-click to remove points")
        Me.btnRight2Point.Visible = False
        '
        'btnRight1Point
        '
        Me.btnRight1Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnRight1Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnRight1Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnRight1Point.Location = New System.Drawing.Point(17, 16)
        Me.btnRight1Point.Name = "btnRight1Point"
        Me.btnRight1Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight1Point.TabIndex = 17
        Me.btnRight1Point.Tag = "1"
        Me.btnRight1Point.Text = "±1"
        Me.btnRight1Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRight1Point, "Left-click to add a point, Right-click to remove a poin")
        Me.btnRight1Point.Visible = False
        '
        'btnLeftWinBySubmission
        '
        Me.btnLeftWinBySubmission.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnLeftWinBySubmission.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnLeftWinBySubmission.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnLeftWinBySubmission.Location = New System.Drawing.Point(323, 157)
        Me.btnLeftWinBySubmission.Name = "btnLeftWinBySubmission"
        Me.btnLeftWinBySubmission.Size = New System.Drawing.Size(35, 23)
        Me.btnLeftWinBySubmission.TabIndex = 17
        Me.btnLeftWinBySubmission.Tag = "4"
        Me.btnLeftWinBySubmission.Text = "WIN"
        Me.btnLeftWinBySubmission.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnLeftWinBySubmission, "Left-click indicate win by sumbmission.  Right-click to clear.")
        Me.btnLeftWinBySubmission.Visible = False
        '
        'btnLeft4Point
        '
        Me.btnLeft4Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnLeft4Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnLeft4Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnLeft4Point.Location = New System.Drawing.Point(323, 103)
        Me.btnLeft4Point.Name = "btnLeft4Point"
        Me.btnLeft4Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft4Point.TabIndex = 16
        Me.btnLeft4Point.Tag = "4"
        Me.btnLeft4Point.Text = "±4"
        Me.btnLeft4Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnLeft4Point, "Left-click to add points, Right-click to remove points")
        Me.btnLeft4Point.Visible = False
        '
        'btnLeft3Point
        '
        Me.btnLeft3Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnLeft3Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnLeft3Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnLeft3Point.Location = New System.Drawing.Point(324, 74)
        Me.btnLeft3Point.Name = "btnLeft3Point"
        Me.btnLeft3Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft3Point.TabIndex = 15
        Me.btnLeft3Point.Tag = "3"
        Me.btnLeft3Point.Text = "±3"
        Me.btnLeft3Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnLeft3Point, "Left-click to add points, Right-click to remove points")
        Me.btnLeft3Point.Visible = False
        '
        'btnLeft2Point
        '
        Me.btnLeft2Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnLeft2Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnLeft2Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnLeft2Point.Location = New System.Drawing.Point(324, 45)
        Me.btnLeft2Point.Name = "btnLeft2Point"
        Me.btnLeft2Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft2Point.TabIndex = 14
        Me.btnLeft2Point.Tag = "2"
        Me.btnLeft2Point.Text = "±2"
        Me.btnLeft2Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnLeft2Point, "Left-click to add points, Right-click to remove points")
        Me.btnLeft2Point.Visible = False
        '
        'btnLeft1Point
        '
        Me.btnLeft1Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnLeft1Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnLeft1Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnLeft1Point.Location = New System.Drawing.Point(324, 16)
        Me.btnLeft1Point.Name = "btnLeft1Point"
        Me.btnLeft1Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft1Point.TabIndex = 13
        Me.btnLeft1Point.Tag = "1"
        Me.btnLeft1Point.Text = "±1"
        Me.btnLeft1Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnLeft1Point, "Left-click to add a point, Right-click to remove a point.")
        Me.btnLeft1Point.Visible = False
        '
        'ledLeftPoints
        '
        Me.ledLeftPoints.BackColor = System.Drawing.Color.Transparent
        Me.ledLeftPoints.BackColor_1 = System.Drawing.Color.Black
        Me.ledLeftPoints.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledLeftPoints.BevelRate = 0.5!
        Me.ledLeftPoints.BorderColor = System.Drawing.Color.Black
        Me.ledLeftPoints.BorderWidth = 3
        Me.ledLeftPoints.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftPoints.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftPoints.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftPoints.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftPoints.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftPoints.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledLeftPoints.ForeColor = My.MySettings.Default.Color_Score
        Me.ledLeftPoints.GradientBackground = True
        Me.ledLeftPoints.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledLeftPoints.Location = New System.Drawing.Point(134, 3)
        Me.ledLeftPoints.Name = "ledLeftPoints"
        Me.ledLeftPoints.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledLeftPoints.RoundCorner = True
        Me.ledLeftPoints.ShowHighlight = True
        Me.ledLeftPoints.Size = New System.Drawing.Size(183, 177)
        Me.ledLeftPoints.TabIndex = 7
        Me.ledLeftPoints.TabStop = False
        Me.ledLeftPoints.TextAlignment = MyControls.LEDControl.Alignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.ledLeftPoints, "Left-click to add points, Right-click to remove points")
        Me.ledLeftPoints.TotalCharCount = 2
        Me.ledLeftPoints.UseItalicStyle = True
        Me.ledLeftPoints.UseSmoothingMode = True
        '
        'lblRightShido3
        '
        Me.lblRightShido3.ImageIndex = 0
        Me.lblRightShido3.ImageList = Me.ImageList1
        Me.lblRightShido3.Location = New System.Drawing.Point(702, 176)
        Me.lblRightShido3.Name = "lblRightShido3"
        Me.lblRightShido3.Size = New System.Drawing.Size(48, 48)
        Me.lblRightShido3.TabIndex = 31
        '
        'lblRightShido2
        '
        Me.lblRightShido2.ImageIndex = 0
        Me.lblRightShido2.ImageList = Me.ImageList1
        Me.lblRightShido2.Location = New System.Drawing.Point(702, 229)
        Me.lblRightShido2.Name = "lblRightShido2"
        Me.lblRightShido2.Size = New System.Drawing.Size(48, 48)
        Me.lblRightShido2.TabIndex = 34
        '
        'lblRightShido1
        '
        Me.lblRightShido1.ImageIndex = 0
        Me.lblRightShido1.ImageList = Me.ImageList1
        Me.lblRightShido1.Location = New System.Drawing.Point(702, 282)
        Me.lblRightShido1.Name = "lblRightShido1"
        Me.lblRightShido1.Size = New System.Drawing.Size(48, 48)
        Me.lblRightShido1.TabIndex = 33
        '
        'lblLeftShido3
        '
        Me.lblLeftShido3.ImageIndex = 0
        Me.lblLeftShido3.ImageList = Me.ImageList1
        Me.lblLeftShido3.Location = New System.Drawing.Point(44, 176)
        Me.lblLeftShido3.Name = "lblLeftShido3"
        Me.lblLeftShido3.Size = New System.Drawing.Size(48, 48)
        Me.lblLeftShido3.TabIndex = 32
        '
        'lblLeftShido2
        '
        Me.lblLeftShido2.ImageIndex = 0
        Me.lblLeftShido2.ImageList = Me.ImageList1
        Me.lblLeftShido2.Location = New System.Drawing.Point(44, 229)
        Me.lblLeftShido2.Name = "lblLeftShido2"
        Me.lblLeftShido2.Size = New System.Drawing.Size(48, 48)
        Me.lblLeftShido2.TabIndex = 35
        '
        'lblLeftShido1
        '
        Me.lblLeftShido1.ImageIndex = 0
        Me.lblLeftShido1.ImageList = Me.ImageList1
        Me.lblLeftShido1.Location = New System.Drawing.Point(44, 282)
        Me.lblLeftShido1.Name = "lblLeftShido1"
        Me.lblLeftShido1.Size = New System.Drawing.Size(48, 48)
        Me.lblLeftShido1.TabIndex = 36
        '
        'ledMatchTime
        '
        Me.ledMatchTime.BackColor = System.Drawing.Color.Transparent
        Me.ledMatchTime.BackColor_1 = System.Drawing.Color.Black
        Me.ledMatchTime.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledMatchTime.BevelRate = 0.5!
        Me.ledMatchTime.BorderColor = System.Drawing.Color.Black
        Me.ledMatchTime.BorderWidth = 5
        Me.ledMatchTime.CornerRadius = 10
        Me.ledMatchTime.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_MatchTimer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledMatchTime.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledMatchTime.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledMatchTime.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledMatchTime.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledMatchTime.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledMatchTime.ForeColor = My.MySettings.Default.Color_MatchTimer
        Me.ledMatchTime.GradientBackground = True
        Me.ledMatchTime.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledMatchTime.Location = New System.Drawing.Point(146, 120)
        Me.ledMatchTime.Name = "ledMatchTime"
        Me.ledMatchTime.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledMatchTime.RoundCorner = True
        Me.ledMatchTime.ShowHighlight = True
        Me.ledMatchTime.Size = New System.Drawing.Size(508, 202)
        Me.ledMatchTime.TabIndex = 0
        Me.ledMatchTime.TextAlignment = MyControls.LEDControl.Alignment.MiddleCenter
        Me.ledMatchTime.UseItalicStyle = True
        Me.ledMatchTime.UseSmoothingMode = True
        '
        'lblLeftShido4
        '
        Me.lblLeftShido4.BackColor = System.Drawing.Color.Transparent
        Me.lblLeftShido4.ImageIndex = 0
        Me.lblLeftShido4.ImageList = Me.ImageList1
        Me.lblLeftShido4.Location = New System.Drawing.Point(44, 123)
        Me.lblLeftShido4.Name = "lblLeftShido4"
        Me.lblLeftShido4.Size = New System.Drawing.Size(48, 48)
        Me.lblLeftShido4.TabIndex = 39
        '
        'lblRightShido4
        '
        Me.lblRightShido4.BackColor = System.Drawing.Color.Transparent
        Me.lblRightShido4.ImageIndex = 0
        Me.lblRightShido4.ImageList = Me.ImageList1
        Me.lblRightShido4.Location = New System.Drawing.Point(702, 123)
        Me.lblRightShido4.Name = "lblRightShido4"
        Me.lblRightShido4.Size = New System.Drawing.Size(48, 48)
        Me.lblRightShido4.TabIndex = 40
        '
        'pnlRightScore
        '
        Me.pnlRightScore.BackColor = System.Drawing.Color.Transparent
        Me.pnlRightScore.Controls.Add(Me.btnRightWinBySubmission)
        Me.pnlRightScore.Controls.Add(Me.btnRight4Point)
        Me.pnlRightScore.Controls.Add(Me.ledRightAdv)
        Me.pnlRightScore.Controls.Add(Me.btnRight3Point)
        Me.pnlRightScore.Controls.Add(Me.ledRightPonts)
        Me.pnlRightScore.Controls.Add(Me.btnRight2Point)
        Me.pnlRightScore.Controls.Add(Me.lblRightAdv)
        Me.pnlRightScore.Controls.Add(Me.btnRight1Point)
        Me.pnlRightScore.Location = New System.Drawing.Point(414, 341)
        Me.pnlRightScore.Name = "pnlRightScore"
        Me.pnlRightScore.Size = New System.Drawing.Size(374, 183)
        Me.pnlRightScore.TabIndex = 17
        '
        'ledRightAdv
        '
        Me.ledRightAdv.BackColor = System.Drawing.Color.Transparent
        Me.ledRightAdv.BackColor_1 = System.Drawing.Color.Black
        Me.ledRightAdv.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRightAdv.BevelRate = 0.5!
        Me.ledRightAdv.BorderColor = System.Drawing.Color.Black
        Me.ledRightAdv.BorderWidth = 3
        Me.ledRightAdv.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightAdv.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightAdv.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightAdv.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_OsaekomiTimer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightAdv.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightAdv.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledRightAdv.ForeColor = My.MySettings.Default.Color_OsaekomiTimer
        Me.ledRightAdv.GradientBackground = True
        Me.ledRightAdv.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRightAdv.Location = New System.Drawing.Point(280, 16)
        Me.ledRightAdv.Name = "ledRightAdv"
        Me.ledRightAdv.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRightAdv.RoundCorner = True
        Me.ledRightAdv.ShowHighlight = True
        Me.ledRightAdv.Size = New System.Drawing.Size(66, 124)
        Me.ledRightAdv.TabIndex = 6
        Me.ledRightAdv.TabStop = False
        Me.ledRightAdv.TextAlignment = MyControls.LEDControl.Alignment.MiddleCenter
        Me.ledRightAdv.TotalCharCount = 1
        Me.ledRightAdv.UseItalicStyle = True
        Me.ledRightAdv.UseSmoothingMode = True
        '
        'lblRightAdv
        '
        Me.lblRightAdv.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightAdv.Location = New System.Drawing.Point(255, 147)
        Me.lblRightAdv.Name = "lblRightAdv"
        Me.lblRightAdv.Size = New System.Drawing.Size(119, 39)
        Me.lblRightAdv.TabIndex = 11
        Me.lblRightAdv.Text = "ADV"
        Me.lblRightAdv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlLeftScore
        '
        Me.pnlLeftScore.BackColor = System.Drawing.Color.Transparent
        Me.pnlLeftScore.Controls.Add(Me.btnLeftWinBySubmission)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft4Point)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft3Point)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft2Point)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft1Point)
        Me.pnlLeftScore.Controls.Add(Me.lblLeftAdv)
        Me.pnlLeftScore.Controls.Add(Me.ledLeftAdv)
        Me.pnlLeftScore.Controls.Add(Me.ledLeftPoints)
        Me.pnlLeftScore.Location = New System.Drawing.Point(12, 341)
        Me.pnlLeftScore.Name = "pnlLeftScore"
        Me.pnlLeftScore.Size = New System.Drawing.Size(368, 183)
        Me.pnlLeftScore.TabIndex = 16
        '
        'lblLeftAdv
        '
        Me.lblLeftAdv.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftAdv.Location = New System.Drawing.Point(4, 144)
        Me.lblLeftAdv.Name = "lblLeftAdv"
        Me.lblLeftAdv.Size = New System.Drawing.Size(113, 39)
        Me.lblLeftAdv.TabIndex = 12
        Me.lblLeftAdv.Text = "ADV"
        Me.lblLeftAdv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ledLeftAdv
        '
        Me.ledLeftAdv.BackColor = System.Drawing.Color.Transparent
        Me.ledLeftAdv.BackColor_1 = System.Drawing.Color.Black
        Me.ledLeftAdv.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledLeftAdv.BevelRate = 0.5!
        Me.ledLeftAdv.BorderColor = System.Drawing.Color.Black
        Me.ledLeftAdv.BorderWidth = 3
        Me.ledLeftAdv.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftAdv.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftAdv.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftAdv.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_OsaekomiTimer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftAdv.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftAdv.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledLeftAdv.ForeColor = My.MySettings.Default.Color_OsaekomiTimer
        Me.ledLeftAdv.GradientBackground = True
        Me.ledLeftAdv.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledLeftAdv.Location = New System.Drawing.Point(25, 16)
        Me.ledLeftAdv.Name = "ledLeftAdv"
        Me.ledLeftAdv.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledLeftAdv.RoundCorner = True
        Me.ledLeftAdv.ShowHighlight = True
        Me.ledLeftAdv.Size = New System.Drawing.Size(66, 124)
        Me.ledLeftAdv.TabIndex = 6
        Me.ledLeftAdv.TabStop = False
        Me.ledLeftAdv.TextAlignment = MyControls.LEDControl.Alignment.MiddleCenter
        Me.ledLeftAdv.TotalCharCount = 1
        Me.ledLeftAdv.UseItalicStyle = True
        Me.ledLeftAdv.UseSmoothingMode = True
        '
        'ledRound
        '
        Me.ledRound.BackColor = System.Drawing.Color.Transparent
        Me.ledRound.BackColor_1 = System.Drawing.Color.Black
        Me.ledRound.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRound.BevelRate = 0.5!
        Me.ledRound.BorderColor = System.Drawing.Color.Black
        Me.ledRound.BorderWidth = 3
        Me.ledRound.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRound.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRound.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRound.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_OsaekomiTimer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRound.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRound.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledRound.ForeColor = My.MySettings.Default.Color_OsaekomiTimer
        Me.ledRound.GradientBackground = True
        Me.ledRound.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRound.Location = New System.Drawing.Point(371, 12)
        Me.ledRound.Name = "ledRound"
        Me.ledRound.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRound.RoundCorner = True
        Me.ledRound.ShowHighlight = True
        Me.ledRound.Size = New System.Drawing.Size(52, 89)
        Me.ledRound.TabIndex = 21
        Me.ledRound.TabStop = False
        Me.ledRound.TextAlignment = MyControls.LEDControl.Alignment.MiddleCenter
        Me.ledRound.TotalCharCount = 1
        Me.ledRound.UseItalicStyle = True
        Me.ledRound.UseSmoothingMode = True
        Me.ledRound.Visible = False
        '
        'DisplayFormJiuJitsu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.ledRound)
        Me.Controls.Add(Me.lblRightShido4)
        Me.Controls.Add(Me.lblLeftShido4)
        Me.Controls.Add(Me.lblOsaekomiScore)
        Me.Controls.Add(Me.lblRightStatus)
        Me.Controls.Add(Me.lblLeftStatus)
        Me.Controls.Add(Me.lblLeftShido1)
        Me.Controls.Add(Me.lblLeftShido2)
        Me.Controls.Add(Me.lblRightShido2)
        Me.Controls.Add(Me.lblRightShido1)
        Me.Controls.Add(Me.lblLeftShido3)
        Me.Controls.Add(Me.lblRightShido3)
        Me.Controls.Add(Me.txtRightPlayerName)
        Me.Controls.Add(Me.txtLeftPlayerName)
        Me.Controls.Add(Me.pnlRightScore)
        Me.Controls.Add(Me.pnlLeftScore)
        Me.Controls.Add(Me.lblLeftShido)
        Me.Controls.Add(Me.lblRightShido)
        Me.Controls.Add(Me.ledMatchTime)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DisplayFormJiuJitsu"
        Me.Text = "Event Timer"
        CType(Me.ledRightPonts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledLeftPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledMatchTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRightScore.ResumeLayout(False)
        CType(Me.ledRightAdv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeftScore.ResumeLayout(False)
        CType(Me.ledLeftAdv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledRound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ledMatchTime As MyControls.LEDControl
    Friend WithEvents lblRightShido As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido As System.Windows.Forms.Label
    Friend WithEvents pnlLeftScore As TransparentPanel
    Friend WithEvents ledLeftAdv As MyControls.LEDControl
    Friend WithEvents ledLeftPoints As MyControls.LEDControl
    Friend WithEvents pnlRightScore As TransparentPanel
    Friend WithEvents ledRightAdv As MyControls.LEDControl
    Friend WithEvents ledRightPonts As MyControls.LEDControl
    Friend WithEvents txtLeftPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents txtRightPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents lblOsaekomiScore As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblLeftStatus As System.Windows.Forms.Label
    Friend WithEvents lblRightStatus As System.Windows.Forms.Label
    Friend WithEvents tmrIndOsaekomiAlt As System.Windows.Forms.Timer
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblRightAdv As System.Windows.Forms.Label
    Friend WithEvents lblRightShido3 As System.Windows.Forms.Label
    Friend WithEvents lblRightShido2 As System.Windows.Forms.Label
    Friend WithEvents lblRightShido1 As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido3 As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido2 As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido1 As System.Windows.Forms.Label
    Friend WithEvents lblLeftAdv As System.Windows.Forms.Label
    Friend WithEvents btnLeft4Point As System.Windows.Forms.Label
    Friend WithEvents btnLeft3Point As System.Windows.Forms.Label
    Friend WithEvents btnLeft2Point As System.Windows.Forms.Label
    Friend WithEvents btnLeft1Point As System.Windows.Forms.Label
    Friend WithEvents btnRight4Point As System.Windows.Forms.Label
    Friend WithEvents btnRight3Point As System.Windows.Forms.Label
    Friend WithEvents btnRight2Point As System.Windows.Forms.Label
    Friend WithEvents btnRight1Point As System.Windows.Forms.Label
    Friend WithEvents btnLeftWinBySubmission As System.Windows.Forms.Label
    Friend WithEvents btnRightWinBySubmission As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido4 As System.Windows.Forms.Label
    Friend WithEvents lblRightShido4 As System.Windows.Forms.Label
    Friend WithEvents ledRound As MyControls.LEDControl
End Class
