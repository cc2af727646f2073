<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DisplayFormAkido
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisplayFormAkido))
        Me.txtRightPlayerName = New System.Windows.Forms.TextBox()
        Me.lblLeftShido = New System.Windows.Forms.Label()
        Me.lblRightShido = New System.Windows.Forms.Label()
        Me.txtLeftPlayerName = New System.Windows.Forms.TextBox()
        Me.lblOsaekomiScore = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblRightShido3 = New System.Windows.Forms.Label()
        Me.lblLeftShido3 = New System.Windows.Forms.Label()
        Me.lblRightShido1 = New System.Windows.Forms.Label()
        Me.lblRightShido2 = New System.Windows.Forms.Label()
        Me.lblLeftShido2 = New System.Windows.Forms.Label()
        Me.lblLeftShido1 = New System.Windows.Forms.Label()
        Me.lblLeftStatus = New System.Windows.Forms.Label()
        Me.lblRightStatus = New System.Windows.Forms.Label()
        Me.tmrIndOsaekomiAlt = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ledMatchTime = New MyControls.LEDControl()
        Me.lblRightShido4 = New System.Windows.Forms.Label()
        Me.lblLeftShido4 = New System.Windows.Forms.Label()
        Me.pnlRightScore = New TransparentPanel()
        Me.lblRightTsukiAri = New System.Windows.Forms.Label()
        Me.lblRightYuko = New System.Windows.Forms.Label()
        Me.ledRightTsukiAri = New MyControls.LEDControl()
        Me.ledRightWazaAri = New MyControls.LEDControl()
        Me.ledRightIppon = New MyControls.LEDControl()
        Me.ledRightYuko = New MyControls.LEDControl()
        Me.lblRightWazaAri = New System.Windows.Forms.Label()
        Me.lblRightIppon = New System.Windows.Forms.Label()
        Me.pnlLeftScore = New TransparentPanel()
        Me.lblLeftTsukiAri = New System.Windows.Forms.Label()
        Me.ledLeftTsukiAri = New MyControls.LEDControl()
        Me.ledLeftWazaAri = New MyControls.LEDControl()
        Me.ledLeftIppon = New MyControls.LEDControl()
        Me.ledLeftYuko = New MyControls.LEDControl()
        Me.lblLeftWazaAri = New System.Windows.Forms.Label()
        Me.lblLeftIppon = New System.Windows.Forms.Label()
        Me.lblLeftYuko = New System.Windows.Forms.Label()
        CType(Me.ledMatchTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRightScore.SuspendLayout()
        CType(Me.ledRightTsukiAri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledRightWazaAri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledRightIppon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledRightYuko, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeftScore.SuspendLayout()
        CType(Me.ledLeftTsukiAri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledLeftWazaAri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledLeftIppon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledLeftYuko, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRightPlayerName
        '
        Me.txtRightPlayerName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRightPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRightPlayerName.Location = New System.Drawing.Point(759, 22)
        Me.txtRightPlayerName.Margin = New System.Windows.Forms.Padding(6)
        Me.txtRightPlayerName.Name = "txtRightPlayerName"
        Me.txtRightPlayerName.Size = New System.Drawing.Size(686, 93)
        Me.txtRightPlayerName.TabIndex = 2
        Me.txtRightPlayerName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLeftShido
        '
        Me.lblLeftShido.BackColor = System.Drawing.Color.White
        Me.lblLeftShido.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftShido.Location = New System.Drawing.Point(13, 162)
        Me.lblLeftShido.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftShido.Name = "lblLeftShido"
        Me.lblLeftShido.Size = New System.Drawing.Size(220, 57)
        Me.lblLeftShido.TabIndex = 22
        Me.lblLeftShido.Text = "Shido"
        Me.lblLeftShido.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRightShido
        '
        Me.lblRightShido.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblRightShido.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightShido.Location = New System.Drawing.Point(1219, 162)
        Me.lblRightShido.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightShido.Name = "lblRightShido"
        Me.lblRightShido.Size = New System.Drawing.Size(226, 57)
        Me.lblRightShido.TabIndex = 21
        Me.lblRightShido.Text = "Shido"
        Me.lblRightShido.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLeftPlayerName
        '
        Me.txtLeftPlayerName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLeftPlayerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeftPlayerName.Location = New System.Drawing.Point(22, 22)
        Me.txtLeftPlayerName.Margin = New System.Windows.Forms.Padding(6)
        Me.txtLeftPlayerName.Name = "txtLeftPlayerName"
        Me.txtLeftPlayerName.Size = New System.Drawing.Size(675, 93)
        Me.txtLeftPlayerName.TabIndex = 1
        '
        'lblOsaekomiScore
        '
        Me.lblOsaekomiScore.BackColor = System.Drawing.Color.Transparent
        Me.lblOsaekomiScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOsaekomiScore.ForeColor = System.Drawing.Color.White
        Me.lblOsaekomiScore.Location = New System.Drawing.Point(477, 973)
        Me.lblOsaekomiScore.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblOsaekomiScore.Name = "lblOsaekomiScore"
        Me.lblOsaekomiScore.Size = New System.Drawing.Size(491, 118)
        Me.lblOsaekomiScore.TabIndex = 27
        Me.lblOsaekomiScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ImageList1.Images.SetKeyName(6, "YellowLED64On.png")
        Me.ImageList1.Images.SetKeyName(7, "YellowLED64OnStar.png")
        '
        'lblRightShido3
        '
        Me.lblRightShido3.ImageIndex = 0
        Me.lblRightShido3.ImageList = Me.ImageList1
        Me.lblRightShido3.Location = New System.Drawing.Point(1290, 320)
        Me.lblRightShido3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightShido3.Name = "lblRightShido3"
        Me.lblRightShido3.Size = New System.Drawing.Size(88, 88)
        Me.lblRightShido3.TabIndex = 31
        '
        'lblLeftShido3
        '
        Me.lblLeftShido3.ImageIndex = 0
        Me.lblLeftShido3.ImageList = Me.ImageList1
        Me.lblLeftShido3.Location = New System.Drawing.Point(77, 320)
        Me.lblLeftShido3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftShido3.Name = "lblLeftShido3"
        Me.lblLeftShido3.Size = New System.Drawing.Size(88, 88)
        Me.lblLeftShido3.TabIndex = 32
        '
        'lblRightShido1
        '
        Me.lblRightShido1.ImageIndex = 0
        Me.lblRightShido1.ImageList = Me.ImageList1
        Me.lblRightShido1.Location = New System.Drawing.Point(1290, 500)
        Me.lblRightShido1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightShido1.Name = "lblRightShido1"
        Me.lblRightShido1.Size = New System.Drawing.Size(88, 88)
        Me.lblRightShido1.TabIndex = 33
        '
        'lblRightShido2
        '
        Me.lblRightShido2.ImageIndex = 0
        Me.lblRightShido2.ImageList = Me.ImageList1
        Me.lblRightShido2.Location = New System.Drawing.Point(1290, 409)
        Me.lblRightShido2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightShido2.Name = "lblRightShido2"
        Me.lblRightShido2.Size = New System.Drawing.Size(88, 88)
        Me.lblRightShido2.TabIndex = 34
        '
        'lblLeftShido2
        '
        Me.lblLeftShido2.ImageIndex = 0
        Me.lblLeftShido2.ImageList = Me.ImageList1
        Me.lblLeftShido2.Location = New System.Drawing.Point(77, 409)
        Me.lblLeftShido2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftShido2.Name = "lblLeftShido2"
        Me.lblLeftShido2.Size = New System.Drawing.Size(88, 88)
        Me.lblLeftShido2.TabIndex = 35
        '
        'lblLeftShido1
        '
        Me.lblLeftShido1.ImageIndex = 0
        Me.lblLeftShido1.ImageList = Me.ImageList1
        Me.lblLeftShido1.Location = New System.Drawing.Point(77, 500)
        Me.lblLeftShido1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftShido1.Name = "lblLeftShido1"
        Me.lblLeftShido1.Size = New System.Drawing.Size(88, 88)
        Me.lblLeftShido1.TabIndex = 36
        '
        'lblLeftStatus
        '
        Me.lblLeftStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftStatus.Location = New System.Drawing.Point(2, 973)
        Me.lblLeftStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftStatus.Name = "lblLeftStatus"
        Me.lblLeftStatus.Size = New System.Drawing.Size(473, 133)
        Me.lblLeftStatus.TabIndex = 37
        Me.lblLeftStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRightStatus
        '
        Me.lblRightStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightStatus.Location = New System.Drawing.Point(994, 973)
        Me.lblRightStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightStatus.Name = "lblRightStatus"
        Me.lblRightStatus.Size = New System.Drawing.Size(473, 133)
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
        Me.ledMatchTime.Location = New System.Drawing.Point(268, 222)
        Me.ledMatchTime.Margin = New System.Windows.Forms.Padding(6)
        Me.ledMatchTime.Name = "ledMatchTime"
        Me.ledMatchTime.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledMatchTime.RoundCorner = True
        Me.ledMatchTime.ShowHighlight = True
        Me.ledMatchTime.Size = New System.Drawing.Size(931, 373)
        Me.ledMatchTime.TabIndex = 0
        Me.ledMatchTime.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledMatchTime.UseItalicStyle = True
        Me.ledMatchTime.UseSmoothingMode = True
        '
        'lblRightShido4
        '
        Me.lblRightShido4.ImageIndex = 0
        Me.lblRightShido4.ImageList = Me.ImageList1
        Me.lblRightShido4.Location = New System.Drawing.Point(1290, 231)
        Me.lblRightShido4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightShido4.Name = "lblRightShido4"
        Me.lblRightShido4.Size = New System.Drawing.Size(88, 88)
        Me.lblRightShido4.TabIndex = 39
        '
        'lblLeftShido4
        '
        Me.lblLeftShido4.ImageIndex = 0
        Me.lblLeftShido4.ImageList = Me.ImageList1
        Me.lblLeftShido4.Location = New System.Drawing.Point(77, 231)
        Me.lblLeftShido4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftShido4.Name = "lblLeftShido4"
        Me.lblLeftShido4.Size = New System.Drawing.Size(88, 88)
        Me.lblLeftShido4.TabIndex = 40
        '
        'pnlRightScore
        '
        Me.pnlRightScore.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlRightScore.Controls.Add(Me.lblRightTsukiAri)
        Me.pnlRightScore.Controls.Add(Me.lblRightYuko)
        Me.pnlRightScore.Controls.Add(Me.ledRightTsukiAri)
        Me.pnlRightScore.Controls.Add(Me.ledRightWazaAri)
        Me.pnlRightScore.Controls.Add(Me.ledRightIppon)
        Me.pnlRightScore.Controls.Add(Me.ledRightYuko)
        Me.pnlRightScore.Controls.Add(Me.lblRightWazaAri)
        Me.pnlRightScore.Controls.Add(Me.lblRightIppon)
        Me.pnlRightScore.Location = New System.Drawing.Point(759, 630)
        Me.pnlRightScore.Margin = New System.Windows.Forms.Padding(6)
        Me.pnlRightScore.Name = "pnlRightScore"
        Me.pnlRightScore.Size = New System.Drawing.Size(686, 338)
        Me.pnlRightScore.TabIndex = 17
        '
        'lblRightTsukiAri
        '
        Me.lblRightTsukiAri.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightTsukiAri.Location = New System.Drawing.Point(342, 0)
        Me.lblRightTsukiAri.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightTsukiAri.Name = "lblRightTsukiAri"
        Me.lblRightTsukiAri.Size = New System.Drawing.Size(102, 120)
        Me.lblRightTsukiAri.TabIndex = 13
        Me.lblRightTsukiAri.Text = "T"
        Me.lblRightTsukiAri.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRightYuko
        '
        Me.lblRightYuko.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightYuko.Location = New System.Drawing.Point(228, 0)
        Me.lblRightYuko.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightYuko.Name = "lblRightYuko"
        Me.lblRightYuko.Size = New System.Drawing.Size(117, 120)
        Me.lblRightYuko.TabIndex = 11
        Me.lblRightYuko.Text = "Y"
        Me.lblRightYuko.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ledRightTsukiAri
        '
        Me.ledRightTsukiAri.BackColor = System.Drawing.Color.Transparent
        Me.ledRightTsukiAri.BackColor_1 = System.Drawing.Color.Black
        Me.ledRightTsukiAri.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRightTsukiAri.BevelRate = 0.5!
        Me.ledRightTsukiAri.BorderColor = System.Drawing.Color.Black
        Me.ledRightTsukiAri.BorderWidth = 3
        Me.ledRightTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightTsukiAri.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledRightTsukiAri.ForeColor = My.MySettings.Default.Color_Score
        Me.ledRightTsukiAri.GradientBackground = True
        Me.ledRightTsukiAri.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRightTsukiAri.Location = New System.Drawing.Point(341, 121)
        Me.ledRightTsukiAri.Margin = New System.Windows.Forms.Padding(6)
        Me.ledRightTsukiAri.Name = "ledRightTsukiAri"
        Me.ledRightTsukiAri.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRightTsukiAri.RoundCorner = True
        Me.ledRightTsukiAri.ShowHighlight = True
        Me.ledRightTsukiAri.Size = New System.Drawing.Size(106, 211)
        Me.ledRightTsukiAri.TabIndex = 12
        Me.ledRightTsukiAri.TabStop = False
        Me.ledRightTsukiAri.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledRightTsukiAri.TotalCharCount = 1
        Me.ledRightTsukiAri.UseItalicStyle = True
        Me.ledRightTsukiAri.UseSmoothingMode = True
        '
        'ledRightWazaAri
        '
        Me.ledRightWazaAri.BackColor = System.Drawing.Color.Transparent
        Me.ledRightWazaAri.BackColor_1 = System.Drawing.Color.Black
        Me.ledRightWazaAri.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRightWazaAri.BevelRate = 0.5!
        Me.ledRightWazaAri.BorderColor = System.Drawing.Color.Black
        Me.ledRightWazaAri.BorderWidth = 3
        Me.ledRightWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightWazaAri.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledRightWazaAri.ForeColor = My.MySettings.Default.Color_Score
        Me.ledRightWazaAri.GradientBackground = True
        Me.ledRightWazaAri.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRightWazaAri.Location = New System.Drawing.Point(118, 121)
        Me.ledRightWazaAri.Margin = New System.Windows.Forms.Padding(6)
        Me.ledRightWazaAri.Name = "ledRightWazaAri"
        Me.ledRightWazaAri.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRightWazaAri.RoundCorner = True
        Me.ledRightWazaAri.ShowHighlight = True
        Me.ledRightWazaAri.Size = New System.Drawing.Size(106, 211)
        Me.ledRightWazaAri.TabIndex = 6
        Me.ledRightWazaAri.TabStop = False
        Me.ledRightWazaAri.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledRightWazaAri.TotalCharCount = 1
        Me.ledRightWazaAri.UseItalicStyle = True
        Me.ledRightWazaAri.UseSmoothingMode = True
        '
        'ledRightIppon
        '
        Me.ledRightIppon.BackColor = System.Drawing.Color.Transparent
        Me.ledRightIppon.BackColor_1 = System.Drawing.Color.Black
        Me.ledRightIppon.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRightIppon.BevelRate = 0.5!
        Me.ledRightIppon.BorderColor = System.Drawing.Color.Black
        Me.ledRightIppon.BorderWidth = 3
        Me.ledRightIppon.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightIppon.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightIppon.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightIppon.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightIppon.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightIppon.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledRightIppon.ForeColor = My.MySettings.Default.Color_Score
        Me.ledRightIppon.GradientBackground = True
        Me.ledRightIppon.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRightIppon.Location = New System.Drawing.Point(6, 121)
        Me.ledRightIppon.Margin = New System.Windows.Forms.Padding(6)
        Me.ledRightIppon.Name = "ledRightIppon"
        Me.ledRightIppon.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRightIppon.RoundCorner = True
        Me.ledRightIppon.ShowHighlight = True
        Me.ledRightIppon.Size = New System.Drawing.Size(106, 211)
        Me.ledRightIppon.TabIndex = 5
        Me.ledRightIppon.TabStop = False
        Me.ledRightIppon.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledRightIppon.TotalCharCount = 1
        Me.ledRightIppon.UseItalicStyle = True
        Me.ledRightIppon.UseSmoothingMode = True
        '
        'ledRightYuko
        '
        Me.ledRightYuko.BackColor = System.Drawing.Color.Transparent
        Me.ledRightYuko.BackColor_1 = System.Drawing.Color.Black
        Me.ledRightYuko.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRightYuko.BevelRate = 0.5!
        Me.ledRightYuko.BorderColor = System.Drawing.Color.Black
        Me.ledRightYuko.BorderWidth = 3
        Me.ledRightYuko.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightYuko.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightYuko.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightYuko.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightYuko.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightYuko.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledRightYuko.ForeColor = My.MySettings.Default.Color_Score
        Me.ledRightYuko.GradientBackground = True
        Me.ledRightYuko.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRightYuko.Location = New System.Drawing.Point(230, 121)
        Me.ledRightYuko.Margin = New System.Windows.Forms.Padding(6)
        Me.ledRightYuko.Name = "ledRightYuko"
        Me.ledRightYuko.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRightYuko.RoundCorner = True
        Me.ledRightYuko.ShowHighlight = True
        Me.ledRightYuko.Size = New System.Drawing.Size(106, 211)
        Me.ledRightYuko.TabIndex = 7
        Me.ledRightYuko.TabStop = False
        Me.ledRightYuko.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledRightYuko.TotalCharCount = 1
        Me.ledRightYuko.UseItalicStyle = True
        Me.ledRightYuko.UseSmoothingMode = True
        '
        'lblRightWazaAri
        '
        Me.lblRightWazaAri.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightWazaAri.Location = New System.Drawing.Point(99, 0)
        Me.lblRightWazaAri.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightWazaAri.Name = "lblRightWazaAri"
        Me.lblRightWazaAri.Size = New System.Drawing.Size(141, 120)
        Me.lblRightWazaAri.TabIndex = 9
        Me.lblRightWazaAri.Text = "W"
        Me.lblRightWazaAri.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRightIppon
        '
        Me.lblRightIppon.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightIppon.Location = New System.Drawing.Point(6, 0)
        Me.lblRightIppon.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRightIppon.Name = "lblRightIppon"
        Me.lblRightIppon.Size = New System.Drawing.Size(121, 120)
        Me.lblRightIppon.TabIndex = 10
        Me.lblRightIppon.Text = "I"
        Me.lblRightIppon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlLeftScore
        '
        Me.pnlLeftScore.BackColor = System.Drawing.Color.White
        Me.pnlLeftScore.Controls.Add(Me.lblLeftTsukiAri)
        Me.pnlLeftScore.Controls.Add(Me.ledLeftTsukiAri)
        Me.pnlLeftScore.Controls.Add(Me.ledLeftWazaAri)
        Me.pnlLeftScore.Controls.Add(Me.ledLeftIppon)
        Me.pnlLeftScore.Controls.Add(Me.ledLeftYuko)
        Me.pnlLeftScore.Controls.Add(Me.lblLeftWazaAri)
        Me.pnlLeftScore.Controls.Add(Me.lblLeftIppon)
        Me.pnlLeftScore.Controls.Add(Me.lblLeftYuko)
        Me.pnlLeftScore.Location = New System.Drawing.Point(22, 630)
        Me.pnlLeftScore.Margin = New System.Windows.Forms.Padding(6)
        Me.pnlLeftScore.Name = "pnlLeftScore"
        Me.pnlLeftScore.Size = New System.Drawing.Size(675, 338)
        Me.pnlLeftScore.TabIndex = 16
        '
        'lblLeftTsukiAri
        '
        Me.lblLeftTsukiAri.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftTsukiAri.Location = New System.Drawing.Point(337, 0)
        Me.lblLeftTsukiAri.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftTsukiAri.Name = "lblLeftTsukiAri"
        Me.lblLeftTsukiAri.Size = New System.Drawing.Size(103, 120)
        Me.lblLeftTsukiAri.TabIndex = 13
        Me.lblLeftTsukiAri.Text = "T"
        Me.lblLeftTsukiAri.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ledLeftTsukiAri
        '
        Me.ledLeftTsukiAri.BackColor = System.Drawing.Color.Transparent
        Me.ledLeftTsukiAri.BackColor_1 = System.Drawing.Color.Black
        Me.ledLeftTsukiAri.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledLeftTsukiAri.BevelRate = 0.5!
        Me.ledLeftTsukiAri.BorderColor = System.Drawing.Color.Black
        Me.ledLeftTsukiAri.BorderWidth = 3
        Me.ledLeftTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftTsukiAri.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftTsukiAri.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledLeftTsukiAri.ForeColor = My.MySettings.Default.Color_Score
        Me.ledLeftTsukiAri.GradientBackground = True
        Me.ledLeftTsukiAri.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledLeftTsukiAri.Location = New System.Drawing.Point(341, 121)
        Me.ledLeftTsukiAri.Margin = New System.Windows.Forms.Padding(6)
        Me.ledLeftTsukiAri.Name = "ledLeftTsukiAri"
        Me.ledLeftTsukiAri.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledLeftTsukiAri.RoundCorner = True
        Me.ledLeftTsukiAri.ShowHighlight = True
        Me.ledLeftTsukiAri.Size = New System.Drawing.Size(106, 211)
        Me.ledLeftTsukiAri.TabIndex = 12
        Me.ledLeftTsukiAri.TabStop = False
        Me.ledLeftTsukiAri.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledLeftTsukiAri.TotalCharCount = 1
        Me.ledLeftTsukiAri.UseItalicStyle = True
        Me.ledLeftTsukiAri.UseSmoothingMode = True
        '
        'ledLeftWazaAri
        '
        Me.ledLeftWazaAri.BackColor = System.Drawing.Color.Transparent
        Me.ledLeftWazaAri.BackColor_1 = System.Drawing.Color.Black
        Me.ledLeftWazaAri.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledLeftWazaAri.BevelRate = 0.5!
        Me.ledLeftWazaAri.BorderColor = System.Drawing.Color.Black
        Me.ledLeftWazaAri.BorderWidth = 3
        Me.ledLeftWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftWazaAri.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftWazaAri.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledLeftWazaAri.ForeColor = My.MySettings.Default.Color_Score
        Me.ledLeftWazaAri.GradientBackground = True
        Me.ledLeftWazaAri.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledLeftWazaAri.Location = New System.Drawing.Point(117, 121)
        Me.ledLeftWazaAri.Margin = New System.Windows.Forms.Padding(6)
        Me.ledLeftWazaAri.Name = "ledLeftWazaAri"
        Me.ledLeftWazaAri.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledLeftWazaAri.RoundCorner = True
        Me.ledLeftWazaAri.ShowHighlight = True
        Me.ledLeftWazaAri.Size = New System.Drawing.Size(106, 211)
        Me.ledLeftWazaAri.TabIndex = 6
        Me.ledLeftWazaAri.TabStop = False
        Me.ledLeftWazaAri.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledLeftWazaAri.TotalCharCount = 1
        Me.ledLeftWazaAri.UseItalicStyle = True
        Me.ledLeftWazaAri.UseSmoothingMode = True
        '
        'ledLeftIppon
        '
        Me.ledLeftIppon.BackColor = System.Drawing.Color.Transparent
        Me.ledLeftIppon.BackColor_1 = System.Drawing.Color.Black
        Me.ledLeftIppon.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledLeftIppon.BevelRate = 0.5!
        Me.ledLeftIppon.BorderColor = System.Drawing.Color.Black
        Me.ledLeftIppon.BorderWidth = 3
        Me.ledLeftIppon.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftIppon.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftIppon.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftIppon.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftIppon.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftIppon.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledLeftIppon.ForeColor = My.MySettings.Default.Color_Score
        Me.ledLeftIppon.GradientBackground = True
        Me.ledLeftIppon.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledLeftIppon.Location = New System.Drawing.Point(6, 121)
        Me.ledLeftIppon.Margin = New System.Windows.Forms.Padding(6)
        Me.ledLeftIppon.Name = "ledLeftIppon"
        Me.ledLeftIppon.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledLeftIppon.RoundCorner = True
        Me.ledLeftIppon.ShowHighlight = True
        Me.ledLeftIppon.Size = New System.Drawing.Size(106, 211)
        Me.ledLeftIppon.TabIndex = 5
        Me.ledLeftIppon.TabStop = False
        Me.ledLeftIppon.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledLeftIppon.TotalCharCount = 1
        Me.ledLeftIppon.UseItalicStyle = True
        Me.ledLeftIppon.UseSmoothingMode = True
        '
        'ledLeftYuko
        '
        Me.ledLeftYuko.BackColor = System.Drawing.Color.Transparent
        Me.ledLeftYuko.BackColor_1 = System.Drawing.Color.Black
        Me.ledLeftYuko.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledLeftYuko.BevelRate = 0.5!
        Me.ledLeftYuko.BorderColor = System.Drawing.Color.Black
        Me.ledLeftYuko.BorderWidth = 3
        Me.ledLeftYuko.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftYuko.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftYuko.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftYuko.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftYuko.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledLeftYuko.FadedColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ledLeftYuko.ForeColor = My.MySettings.Default.Color_Score
        Me.ledLeftYuko.GradientBackground = True
        Me.ledLeftYuko.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledLeftYuko.Location = New System.Drawing.Point(229, 121)
        Me.ledLeftYuko.Margin = New System.Windows.Forms.Padding(6)
        Me.ledLeftYuko.Name = "ledLeftYuko"
        Me.ledLeftYuko.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledLeftYuko.RoundCorner = True
        Me.ledLeftYuko.ShowHighlight = True
        Me.ledLeftYuko.Size = New System.Drawing.Size(106, 211)
        Me.ledLeftYuko.TabIndex = 7
        Me.ledLeftYuko.TabStop = False
        Me.ledLeftYuko.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledLeftYuko.TotalCharCount = 1
        Me.ledLeftYuko.UseItalicStyle = True
        Me.ledLeftYuko.UseSmoothingMode = True
        '
        'lblLeftWazaAri
        '
        Me.lblLeftWazaAri.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftWazaAri.Location = New System.Drawing.Point(108, 0)
        Me.lblLeftWazaAri.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftWazaAri.Name = "lblLeftWazaAri"
        Me.lblLeftWazaAri.Size = New System.Drawing.Size(132, 120)
        Me.lblLeftWazaAri.TabIndex = 9
        Me.lblLeftWazaAri.Text = "W"
        Me.lblLeftWazaAri.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLeftIppon
        '
        Me.lblLeftIppon.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftIppon.Location = New System.Drawing.Point(6, 0)
        Me.lblLeftIppon.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftIppon.Name = "lblLeftIppon"
        Me.lblLeftIppon.Size = New System.Drawing.Size(128, 120)
        Me.lblLeftIppon.TabIndex = 10
        Me.lblLeftIppon.Text = "I"
        Me.lblLeftIppon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLeftYuko
        '
        Me.lblLeftYuko.Font = New System.Drawing.Font("Microsoft Sans Serif", 42.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftYuko.Location = New System.Drawing.Point(224, 0)
        Me.lblLeftYuko.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLeftYuko.Name = "lblLeftYuko"
        Me.lblLeftYuko.Size = New System.Drawing.Size(128, 120)
        Me.lblLeftYuko.TabIndex = 11
        Me.lblLeftYuko.Text = "Y"
        Me.lblLeftYuko.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DisplayFormAkido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1467, 1108)
        Me.Controls.Add(Me.lblLeftShido4)
        Me.Controls.Add(Me.lblRightShido4)
        Me.Controls.Add(Me.lblRightStatus)
        Me.Controls.Add(Me.lblLeftStatus)
        Me.Controls.Add(Me.lblLeftShido1)
        Me.Controls.Add(Me.lblLeftShido2)
        Me.Controls.Add(Me.lblRightShido2)
        Me.Controls.Add(Me.lblRightShido1)
        Me.Controls.Add(Me.lblLeftShido3)
        Me.Controls.Add(Me.lblRightShido3)
        Me.Controls.Add(Me.lblOsaekomiScore)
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
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "DisplayFormAkido"
        Me.Text = "Event Timer"
        CType(Me.ledMatchTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRightScore.ResumeLayout(False)
        CType(Me.ledRightTsukiAri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledRightWazaAri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledRightIppon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledRightYuko, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeftScore.ResumeLayout(False)
        CType(Me.ledLeftTsukiAri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledLeftWazaAri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledLeftIppon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledLeftYuko, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ledMatchTime As MyControls.LEDControl
    Friend WithEvents lblRightShido As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido As System.Windows.Forms.Label
    Friend WithEvents pnlLeftScore As TransparentPanel
    Friend WithEvents ledLeftWazaAri As MyControls.LEDControl
    Friend WithEvents ledLeftIppon As MyControls.LEDControl
    Friend WithEvents ledLeftYuko As MyControls.LEDControl
    Friend WithEvents lblLeftWazaAri As System.Windows.Forms.Label
    Friend WithEvents lblLeftIppon As System.Windows.Forms.Label
    Friend WithEvents lblLeftYuko As System.Windows.Forms.Label
    Friend WithEvents pnlRightScore As TransparentPanel
    Friend WithEvents ledRightWazaAri As MyControls.LEDControl
    Friend WithEvents ledRightIppon As MyControls.LEDControl
    Friend WithEvents ledRightYuko As MyControls.LEDControl
    Friend WithEvents lblRightWazaAri As System.Windows.Forms.Label
    Friend WithEvents lblRightIppon As System.Windows.Forms.Label
    Friend WithEvents lblRightYuko As System.Windows.Forms.Label
    Friend WithEvents txtLeftPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents txtRightPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents lblOsaekomiScore As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblRightShido3 As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido3 As System.Windows.Forms.Label
    Friend WithEvents lblRightShido1 As System.Windows.Forms.Label
    Friend WithEvents lblRightShido2 As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido2 As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido1 As System.Windows.Forms.Label
    Friend WithEvents lblLeftStatus As System.Windows.Forms.Label
    Friend WithEvents lblRightStatus As System.Windows.Forms.Label
    Friend WithEvents tmrIndOsaekomiAlt As System.Windows.Forms.Timer
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblRightTsukiAri As System.Windows.Forms.Label
    Friend WithEvents ledRightTsukiAri As MyControls.LEDControl
    Friend WithEvents lblLeftTsukiAri As System.Windows.Forms.Label
    Friend WithEvents ledLeftTsukiAri As MyControls.LEDControl
    Friend WithEvents lblRightShido4 As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido4 As System.Windows.Forms.Label

End Class
