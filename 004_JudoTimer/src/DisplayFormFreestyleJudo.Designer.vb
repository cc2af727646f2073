<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisplayFormFreestyleJudo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisplayFormFreestyleJudo))
        Me.txtRightPlayerName = New System.Windows.Forms.TextBox()
        Me.lblOsaekomiTime = New System.Windows.Forms.Label()
        Me.pnlRightScore = New System.Windows.Forms.Panel()
        Me.btnRightWinBySubmission = New System.Windows.Forms.Label()
        Me.btnRight4Point = New System.Windows.Forms.Label()
        Me.btnRight3Point = New System.Windows.Forms.Label()
        Me.btnRight2Point = New System.Windows.Forms.Label()
        Me.btnRight1Point = New System.Windows.Forms.Label()
        Me.pnlLeftScore = New System.Windows.Forms.Panel()
        Me.btnLeftWinBySubmission = New System.Windows.Forms.Label()
        Me.btnLeft4Point = New System.Windows.Forms.Label()
        Me.btnLeft3Point = New System.Windows.Forms.Label()
        Me.btnLeft2Point = New System.Windows.Forms.Label()
        Me.btnLeft1Point = New System.Windows.Forms.Label()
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
        Me.lblLeftOsaekomiPointer = New System.Windows.Forms.Label()
        Me.lblRightOsaekomiPointer = New System.Windows.Forms.Label()
        Me.tmrIndOsaekomiAlt = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ledRightPoints = New MyControls.LEDControl()
        Me.ledLeftPoints = New MyControls.LEDControl()
        Me.ledOsaekomiTime = New MyControls.LEDControl()
        Me.ledMatchTime = New MyControls.LEDControl()
        Me.pnlRightScore.SuspendLayout()
        Me.pnlLeftScore.SuspendLayout()
        CType(Me.ledRightPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledLeftPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledOsaekomiTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledMatchTime, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblOsaekomiTime
        '
        Me.lblOsaekomiTime.BackColor = System.Drawing.Color.Transparent
        Me.lblOsaekomiTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOsaekomiTime.ForeColor = System.Drawing.Color.White
        Me.lblOsaekomiTime.Location = New System.Drawing.Point(283, 330)
        Me.lblOsaekomiTime.Name = "lblOsaekomiTime"
        Me.lblOsaekomiTime.Size = New System.Drawing.Size(231, 36)
        Me.lblOsaekomiTime.TabIndex = 8
        Me.lblOsaekomiTime.Text = "Osaekomi Time"
        Me.lblOsaekomiTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlRightScore
        '
        Me.pnlRightScore.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlRightScore.Controls.Add(Me.btnRightWinBySubmission)
        Me.pnlRightScore.Controls.Add(Me.btnRight4Point)
        Me.pnlRightScore.Controls.Add(Me.btnRight3Point)
        Me.pnlRightScore.Controls.Add(Me.ledRightPoints)
        Me.pnlRightScore.Controls.Add(Me.btnRight2Point)
        Me.pnlRightScore.Controls.Add(Me.btnRight1Point)
        Me.pnlRightScore.Location = New System.Drawing.Point(572, 341)
        Me.pnlRightScore.Name = "pnlRightScore"
        Me.pnlRightScore.Size = New System.Drawing.Size(216, 183)
        Me.pnlRightScore.TabIndex = 17
        '
        'btnRightWinBySubmission
        '
        Me.btnRightWinBySubmission.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnRightWinBySubmission.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnRightWinBySubmission.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnRightWinBySubmission.Location = New System.Drawing.Point(5, 150)
        Me.btnRightWinBySubmission.Name = "btnRightWinBySubmission"
        Me.btnRightWinBySubmission.Size = New System.Drawing.Size(35, 23)
        Me.btnRightWinBySubmission.TabIndex = 24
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
        Me.btnRight4Point.Location = New System.Drawing.Point(6, 96)
        Me.btnRight4Point.Name = "btnRight4Point"
        Me.btnRight4Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight4Point.TabIndex = 26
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
        Me.btnRight3Point.Location = New System.Drawing.Point(7, 67)
        Me.btnRight3Point.Name = "btnRight3Point"
        Me.btnRight3Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight3Point.TabIndex = 25
        Me.btnRight3Point.Tag = "3"
        Me.btnRight3Point.Text = "±3"
        Me.btnRight3Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRight3Point, "Left-click to add points, Right-click to remove points")
        Me.btnRight3Point.Visible = False
        '
        'btnRight2Point
        '
        Me.btnRight2Point.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnRight2Point.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnRight2Point.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnRight2Point.Location = New System.Drawing.Point(7, 38)
        Me.btnRight2Point.Name = "btnRight2Point"
        Me.btnRight2Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight2Point.TabIndex = 23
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
        Me.btnRight1Point.Location = New System.Drawing.Point(7, 9)
        Me.btnRight1Point.Name = "btnRight1Point"
        Me.btnRight1Point.Size = New System.Drawing.Size(35, 23)
        Me.btnRight1Point.TabIndex = 22
        Me.btnRight1Point.Tag = "1"
        Me.btnRight1Point.Text = "±1"
        Me.btnRight1Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRight1Point, "Left-click to add a point, Right-click to remove a poin")
        Me.btnRight1Point.Visible = False
        '
        'pnlLeftScore
        '
        Me.pnlLeftScore.BackColor = System.Drawing.Color.White
        Me.pnlLeftScore.Controls.Add(Me.btnLeftWinBySubmission)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft4Point)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft3Point)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft2Point)
        Me.pnlLeftScore.Controls.Add(Me.btnLeft1Point)
        Me.pnlLeftScore.Controls.Add(Me.ledLeftPoints)
        Me.pnlLeftScore.Location = New System.Drawing.Point(12, 341)
        Me.pnlLeftScore.Name = "pnlLeftScore"
        Me.pnlLeftScore.Size = New System.Drawing.Size(216, 183)
        Me.pnlLeftScore.TabIndex = 16
        '
        'btnLeftWinBySubmission
        '
        Me.btnLeftWinBySubmission.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnLeftWinBySubmission.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.btnLeftWinBySubmission.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnLeftWinBySubmission.Location = New System.Drawing.Point(175, 150)
        Me.btnLeftWinBySubmission.Name = "btnLeftWinBySubmission"
        Me.btnLeftWinBySubmission.Size = New System.Drawing.Size(35, 23)
        Me.btnLeftWinBySubmission.TabIndex = 23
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
        Me.btnLeft4Point.Location = New System.Drawing.Point(175, 96)
        Me.btnLeft4Point.Name = "btnLeft4Point"
        Me.btnLeft4Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft4Point.TabIndex = 22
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
        Me.btnLeft3Point.Location = New System.Drawing.Point(176, 67)
        Me.btnLeft3Point.Name = "btnLeft3Point"
        Me.btnLeft3Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft3Point.TabIndex = 21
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
        Me.btnLeft2Point.Location = New System.Drawing.Point(176, 38)
        Me.btnLeft2Point.Name = "btnLeft2Point"
        Me.btnLeft2Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft2Point.TabIndex = 20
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
        Me.btnLeft1Point.Location = New System.Drawing.Point(176, 9)
        Me.btnLeft1Point.Name = "btnLeft1Point"
        Me.btnLeft1Point.Size = New System.Drawing.Size(35, 23)
        Me.btnLeft1Point.TabIndex = 19
        Me.btnLeft1Point.Tag = "1"
        Me.btnLeft1Point.Text = "±1"
        Me.btnLeft1Point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnLeft1Point, "Left-click to add a point, Right-click to remove a point.")
        Me.btnLeft1Point.Visible = False
        '
        'lblLeftShido
        '
        Me.lblLeftShido.BackColor = System.Drawing.Color.White
        Me.lblLeftShido.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftShido.Location = New System.Drawing.Point(13, 89)
        Me.lblLeftShido.Name = "lblLeftShido"
        Me.lblLeftShido.Size = New System.Drawing.Size(112, 31)
        Me.lblLeftShido.TabIndex = 22
        Me.lblLeftShido.Text = "Shido"
        Me.lblLeftShido.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRightShido
        '
        Me.lblRightShido.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblRightShido.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightShido.Location = New System.Drawing.Point(663, 89)
        Me.lblRightShido.Name = "lblRightShido"
        Me.lblRightShido.Size = New System.Drawing.Size(121, 31)
        Me.lblRightShido.TabIndex = 21
        Me.lblRightShido.Text = "Shido"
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
        Me.lblOsaekomiScore.BackColor = System.Drawing.Color.Transparent
        Me.lblOsaekomiScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOsaekomiScore.ForeColor = System.Drawing.Color.White
        Me.lblOsaekomiScore.Location = New System.Drawing.Point(260, 527)
        Me.lblOsaekomiScore.Name = "lblOsaekomiScore"
        Me.lblOsaekomiScore.Size = New System.Drawing.Size(268, 64)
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
        Me.lblRightShido3.Location = New System.Drawing.Point(693, 120)
        Me.lblRightShido3.Name = "lblRightShido3"
        Me.lblRightShido3.Size = New System.Drawing.Size(64, 64)
        Me.lblRightShido3.TabIndex = 31
        '
        'lblLeftShido3
        '
        Me.lblLeftShido3.ImageIndex = 0
        Me.lblLeftShido3.ImageList = Me.ImageList1
        Me.lblLeftShido3.Location = New System.Drawing.Point(37, 120)
        Me.lblLeftShido3.Name = "lblLeftShido3"
        Me.lblLeftShido3.Size = New System.Drawing.Size(64, 64)
        Me.lblLeftShido3.TabIndex = 32
        '
        'lblRightShido1
        '
        Me.lblRightShido1.ImageIndex = 0
        Me.lblRightShido1.ImageList = Me.ImageList1
        Me.lblRightShido1.Location = New System.Drawing.Point(693, 269)
        Me.lblRightShido1.Name = "lblRightShido1"
        Me.lblRightShido1.Size = New System.Drawing.Size(64, 64)
        Me.lblRightShido1.TabIndex = 33
        '
        'lblRightShido2
        '
        Me.lblRightShido2.ImageIndex = 0
        Me.lblRightShido2.ImageList = Me.ImageList1
        Me.lblRightShido2.Location = New System.Drawing.Point(693, 195)
        Me.lblRightShido2.Name = "lblRightShido2"
        Me.lblRightShido2.Size = New System.Drawing.Size(64, 64)
        Me.lblRightShido2.TabIndex = 34
        '
        'lblLeftShido2
        '
        Me.lblLeftShido2.ImageIndex = 0
        Me.lblLeftShido2.ImageList = Me.ImageList1
        Me.lblLeftShido2.Location = New System.Drawing.Point(37, 195)
        Me.lblLeftShido2.Name = "lblLeftShido2"
        Me.lblLeftShido2.Size = New System.Drawing.Size(64, 64)
        Me.lblLeftShido2.TabIndex = 35
        '
        'lblLeftShido1
        '
        Me.lblLeftShido1.ImageIndex = 0
        Me.lblLeftShido1.ImageList = Me.ImageList1
        Me.lblLeftShido1.Location = New System.Drawing.Point(37, 269)
        Me.lblLeftShido1.Name = "lblLeftShido1"
        Me.lblLeftShido1.Size = New System.Drawing.Size(64, 64)
        Me.lblLeftShido1.TabIndex = 36
        '
        'lblLeftStatus
        '
        Me.lblLeftStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftStatus.Location = New System.Drawing.Point(1, 527)
        Me.lblLeftStatus.Name = "lblLeftStatus"
        Me.lblLeftStatus.Size = New System.Drawing.Size(258, 72)
        Me.lblLeftStatus.TabIndex = 37
        Me.lblLeftStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRightStatus
        '
        Me.lblRightStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightStatus.Location = New System.Drawing.Point(542, 527)
        Me.lblRightStatus.Name = "lblRightStatus"
        Me.lblRightStatus.Size = New System.Drawing.Size(258, 72)
        Me.lblRightStatus.TabIndex = 38
        Me.lblRightStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLeftOsaekomiPointer
        '
        Me.lblLeftOsaekomiPointer.BackColor = System.Drawing.Color.Transparent
        Me.lblLeftOsaekomiPointer.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftOsaekomiPointer.Image = My.Resources.Resources.LeftArrow
        Me.lblLeftOsaekomiPointer.Location = New System.Drawing.Point(281, 379)
        Me.lblLeftOsaekomiPointer.Name = "lblLeftOsaekomiPointer"
        Me.lblLeftOsaekomiPointer.Size = New System.Drawing.Size(40, 124)
        Me.lblLeftOsaekomiPointer.TabIndex = 39
        Me.lblLeftOsaekomiPointer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLeftOsaekomiPointer.Visible = False
        '
        'lblRightOsaekomiPointer
        '
        Me.lblRightOsaekomiPointer.BackColor = System.Drawing.Color.Transparent
        Me.lblRightOsaekomiPointer.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightOsaekomiPointer.Image = My.Resources.Resources.RightArrow
        Me.lblRightOsaekomiPointer.Location = New System.Drawing.Point(475, 379)
        Me.lblRightOsaekomiPointer.Name = "lblRightOsaekomiPointer"
        Me.lblRightOsaekomiPointer.Size = New System.Drawing.Size(41, 124)
        Me.lblRightOsaekomiPointer.TabIndex = 40
        Me.lblRightOsaekomiPointer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRightOsaekomiPointer.Visible = False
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
        'ledRightPoints
        '
        Me.ledRightPoints.BackColor = System.Drawing.Color.Transparent
        Me.ledRightPoints.BackColor_1 = System.Drawing.Color.Black
        Me.ledRightPoints.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledRightPoints.BevelRate = 0.5!
        Me.ledRightPoints.BorderColor = System.Drawing.Color.Black
        Me.ledRightPoints.BorderWidth = 3
        Me.ledRightPoints.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPoints.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPoints.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPoints.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPoints.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledRightPoints.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledRightPoints.ForeColor = My.MySettings.Default.Color_Score
        Me.ledRightPoints.GradientBackground = True
        Me.ledRightPoints.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledRightPoints.Location = New System.Drawing.Point(48, 9)
        Me.ledRightPoints.Name = "ledRightPoints"
        Me.ledRightPoints.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledRightPoints.RoundCorner = True
        Me.ledRightPoints.SegmentIntervalRatio = 0
        Me.ledRightPoints.ShowHighlight = True
        Me.ledRightPoints.Size = New System.Drawing.Size(164, 164)
        Me.ledRightPoints.TabIndex = 21
        Me.ledRightPoints.TabStop = False
        Me.ledRightPoints.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ToolTip1.SetToolTip(Me.ledRightPoints, "Left-click to add points, Right-click to remove points")
        Me.ledRightPoints.TotalCharCount = 2
        Me.ledRightPoints.UseItalicStyle = True
        Me.ledRightPoints.UseSmoothingMode = True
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
        Me.ledLeftPoints.Location = New System.Drawing.Point(5, 9)
        Me.ledLeftPoints.Name = "ledLeftPoints"
        Me.ledLeftPoints.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledLeftPoints.RoundCorner = True
        Me.ledLeftPoints.SegmentIntervalRatio = 0
        Me.ledLeftPoints.ShowHighlight = True
        Me.ledLeftPoints.Size = New System.Drawing.Size(164, 164)
        Me.ledLeftPoints.TabIndex = 18
        Me.ledLeftPoints.TabStop = False
        Me.ledLeftPoints.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ToolTip1.SetToolTip(Me.ledLeftPoints, "Left-click to add points, Right-click to remove points")
        Me.ledLeftPoints.TotalCharCount = 2
        Me.ledLeftPoints.UseItalicStyle = True
        Me.ledLeftPoints.UseSmoothingMode = True
        '
        'ledOsaekomiTime
        '
        Me.ledOsaekomiTime.BackColor = System.Drawing.Color.Transparent
        Me.ledOsaekomiTime.BackColor_1 = System.Drawing.Color.Black
        Me.ledOsaekomiTime.BackColor_2 = My.MySettings.Default.Color_LED_Background
        Me.ledOsaekomiTime.BevelRate = 0.5!
        Me.ledOsaekomiTime.BorderColor = System.Drawing.Color.Black
        Me.ledOsaekomiTime.BorderWidth = 5
        Me.ledOsaekomiTime.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_OsaekomiTimer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledOsaekomiTime.DataBindings.Add(New System.Windows.Forms.Binding("HighlightOpaque", My.MySettings.Default, "Color_LED_HighlightOpacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledOsaekomiTime.DataBindings.Add(New System.Windows.Forms.Binding("BackColor_2", My.MySettings.Default, "Color_LED_Background", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledOsaekomiTime.DataBindings.Add(New System.Windows.Forms.Binding("OffSegmentBrightness", My.MySettings.Default, "Color_LED_OffSegmentBrightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledOsaekomiTime.DataBindings.Add(New System.Windows.Forms.Binding("SegmentIntervalRatio", My.MySettings.Default, "Display_SegmentGap", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ledOsaekomiTime.FadedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ledOsaekomiTime.ForeColor = My.MySettings.Default.Color_OsaekomiTimer
        Me.ledOsaekomiTime.GradientBackground = True
        Me.ledOsaekomiTime.HighlightOpaque = My.MySettings.Default.Color_LED_HighlightOpacity
        Me.ledOsaekomiTime.Location = New System.Drawing.Point(319, 369)
        Me.ledOsaekomiTime.Name = "ledOsaekomiTime"
        Me.ledOsaekomiTime.OffSegmentBrightness = My.MySettings.Default.Color_LED_OffSegmentBrightness
        Me.ledOsaekomiTime.RoundCorner = True
        Me.ledOsaekomiTime.SegmentIntervalRatio = 0
        Me.ledOsaekomiTime.ShowHighlight = True
        Me.ledOsaekomiTime.Size = New System.Drawing.Size(157, 155)
        Me.ledOsaekomiTime.TabIndex = 2
        Me.ledOsaekomiTime.TabStop = False
        Me.ledOsaekomiTime.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledOsaekomiTime.TotalCharCount = 2
        Me.ledOsaekomiTime.UseItalicStyle = True
        Me.ledOsaekomiTime.UseSmoothingMode = True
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
        Me.ledMatchTime.SegmentIntervalRatio = 0
        Me.ledMatchTime.ShowHighlight = True
        Me.ledMatchTime.Size = New System.Drawing.Size(508, 202)
        Me.ledMatchTime.TabIndex = 0
        Me.ledMatchTime.TextAlignment = MyControls.LEDControl.Alignment.Center
        Me.ledMatchTime.UseItalicStyle = True
        Me.ledMatchTime.UseSmoothingMode = True
        '
        'DisplayFormFreestyleJudo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 600)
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
        Me.Controls.Add(Me.lblOsaekomiTime)
        Me.Controls.Add(Me.ledOsaekomiTime)
        Me.Controls.Add(Me.ledMatchTime)
        Me.Controls.Add(Me.lblLeftOsaekomiPointer)
        Me.Controls.Add(Me.lblRightOsaekomiPointer)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DisplayFormFreestyleJudo"
        Me.Text = "Event Timer"
        Me.pnlRightScore.ResumeLayout(False)
        Me.pnlLeftScore.ResumeLayout(False)
        CType(Me.ledRightPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledLeftPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledOsaekomiTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledMatchTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ledMatchTime As MyControls.LEDControl
    Friend WithEvents ledOsaekomiTime As MyControls.LEDControl
    Friend WithEvents lblOsaekomiTime As System.Windows.Forms.Label
    Friend WithEvents lblRightShido As System.Windows.Forms.Label
    Friend WithEvents lblLeftShido As System.Windows.Forms.Label
    Friend WithEvents pnlLeftScore As System.Windows.Forms.Panel
    Friend WithEvents pnlRightScore As System.Windows.Forms.Panel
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
    Friend WithEvents lblLeftOsaekomiPointer As System.Windows.Forms.Label
    Friend WithEvents lblRightOsaekomiPointer As System.Windows.Forms.Label
    Friend WithEvents tmrIndOsaekomiAlt As System.Windows.Forms.Timer
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnLeftWinBySubmission As System.Windows.Forms.Label
    Friend WithEvents btnLeft4Point As System.Windows.Forms.Label
    Friend WithEvents btnLeft3Point As System.Windows.Forms.Label
    Friend WithEvents btnLeft2Point As System.Windows.Forms.Label
    Friend WithEvents btnLeft1Point As System.Windows.Forms.Label
    Friend WithEvents ledLeftPoints As MyControls.LEDControl
    Friend WithEvents btnRightWinBySubmission As System.Windows.Forms.Label
    Friend WithEvents btnRight4Point As System.Windows.Forms.Label
    Friend WithEvents btnRight3Point As System.Windows.Forms.Label
    Friend WithEvents ledRightPoints As MyControls.LEDControl
    Friend WithEvents btnRight2Point As System.Windows.Forms.Label
    Friend WithEvents btnRight1Point As System.Windows.Forms.Label
End Class
