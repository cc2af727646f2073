<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrefs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrefs))
        Me.TabPages = New System.Windows.Forms.TabControl()
        Me.tabDisplay = New System.Windows.Forms.TabPage()
        Me.chkShowNextMatch = New System.Windows.Forms.CheckBox()
        Me.TrackBar21 = New MyControls.TrackBar2()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboSecondMonitor = New System.Windows.Forms.ComboBox()
        Me.txtMarginRight = New System.Windows.Forms.NumericUpDown()
        Me.txtMarginLeft = New System.Windows.Forms.NumericUpDown()
        Me.txtMarginBottom = New System.Windows.Forms.NumericUpDown()
        Me.txtMarginTop = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnSecondaryPlayer1OnRight = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnMainPlayer1OnRight = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblColorStoppedTimer = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sldrSegmentGap = New MyControls.TrackBar2()
        Me.lblPlayer2TextColor = New System.Windows.Forms.Label()
        Me.lblPlayer1TextColor = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.sldrOffSegmentBrightness = New MyControls.TrackBar2()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblDigitBackground = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.sldrHilightOpacity = New MyControls.TrackBar2()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblScoreColor = New System.Windows.Forms.Label()
        Me.lblOsaekomiTimerColor = New System.Windows.Forms.Label()
        Me.lblPlayer1Color = New System.Windows.Forms.Label()
        Me.lblPlayer2Color = New System.Windows.Forms.Label()
        Me.lblMatchTimerColor = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tabKeyboard = New System.Windows.Forms.TabPage()
        Me.txtKeyPreview = New System.Windows.Forms.TextBox()
        Me.btnAssignKey = New System.Windows.Forms.Button()
        Me.grdKeyBindings = New System.Windows.Forms.PropertyGrid()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tabTimers = New System.Windows.Forms.TabPage()
        Me.txtBuzzerFileName = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSelectSound = New System.Windows.Forms.ToolStripButton()
        Me.btnPlay = New System.Windows.Forms.ToolStripButton()
        Me.lvwSounds = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.tabNetwork = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMatNbr = New System.Windows.Forms.NumericUpDown()
        Me.txtNetworkTestResult = New System.Windows.Forms.TextBox()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHostIP = New System.Windows.Forms.TextBox()
        Me.btnNetworkTest = New System.Windows.Forms.Button()
        Me.btnNetworkEnabled = New System.Windows.Forms.CheckBox()
        Me.cboMyIP = New System.Windows.Forms.ComboBox()
        Me.tabRules = New System.Windows.Forms.TabPage()
        Me.PnlRulesEditor1 = New JudoTimer.Messaging.pnlRulesEditor()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grdAllSettings = New System.Windows.Forms.PropertyGrid()
        Me.tabLogo = New System.Windows.Forms.TabPage()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnSelectLogoFile = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkMaintainAspectRatio = New System.Windows.Forms.CheckBox()
        Me.numLogoHeight = New System.Windows.Forms.NumericUpDown()
        Me.numLogoWidth = New System.Windows.Forms.NumericUpDown()
        Me.numLogoTop = New System.Windows.Forms.NumericUpDown()
        Me.numLogoLeft = New System.Windows.Forms.NumericUpDown()
        Me.chkShowLogo = New System.Windows.Forms.CheckBox()
        Me.txtLogoFileName = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnDisplay = New System.Windows.Forms.ToolStripButton()
        Me.btnRules = New System.Windows.Forms.ToolStripButton()
        Me.btnKeyboard = New System.Windows.Forms.ToolStripButton()
        Me.btnSounds = New System.Windows.Forms.ToolStripButton()
        Me.btnLogo = New System.Windows.Forms.ToolStripButton()
        Me.btnNetwork = New System.Windows.Forms.ToolStripButton()
        Me.btnAllSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabPages.SuspendLayout
        Me.tabDisplay.SuspendLayout
        CType(Me.TrackBar21,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox4.SuspendLayout
        CType(Me.txtMarginRight,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtMarginLeft,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtMarginBottom,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtMarginTop,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox3.SuspendLayout
        Me.GroupBox1.SuspendLayout
        CType(Me.sldrSegmentGap,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.sldrOffSegmentBrightness,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.sldrHilightOpacity,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabKeyboard.SuspendLayout
        Me.tabTimers.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        Me.tabNetwork.SuspendLayout
        CType(Me.txtMatNbr,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabRules.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.tabLogo.SuspendLayout
        CType(Me.picLogo,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.numLogoHeight,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.numLogoWidth,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.numLogoTop,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.numLogoLeft,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ToolStrip2.SuspendLayout
        CType(Me.ErrorProvider1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TabPages
        '
        resources.ApplyResources(Me.TabPages, "TabPages")
        Me.TabPages.Controls.Add(Me.tabDisplay)
        Me.TabPages.Controls.Add(Me.tabKeyboard)
        Me.TabPages.Controls.Add(Me.tabTimers)
        Me.TabPages.Controls.Add(Me.tabNetwork)
        Me.TabPages.Controls.Add(Me.tabRules)
        Me.TabPages.Controls.Add(Me.TabPage1)
        Me.TabPages.Controls.Add(Me.tabLogo)
        Me.TabPages.Name = "TabPages"
        Me.TabPages.SelectedIndex = 0
        '
        'tabDisplay
        '
        Me.tabDisplay.Controls.Add(Me.chkShowNextMatch)
        Me.tabDisplay.Controls.Add(Me.TrackBar21)
        Me.tabDisplay.Controls.Add(Me.GroupBox4)
        Me.tabDisplay.Controls.Add(Me.GroupBox3)
        Me.tabDisplay.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.tabDisplay, "tabDisplay")
        Me.tabDisplay.Name = "tabDisplay"
        Me.tabDisplay.UseVisualStyleBackColor = true
        '
        'chkShowNextMatch
        '
        resources.ApplyResources(Me.chkShowNextMatch, "chkShowNextMatch")
        Me.chkShowNextMatch.Checked = My.MySettings.Default.ShowNextMatch
        Me.chkShowNextMatch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowNextMatch.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowNextMatch", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowNextMatch.Name = "chkShowNextMatch"
        Me.ToolTip1.SetToolTip(Me.chkShowNextMatch, resources.GetString("chkShowNextMatch.ToolTip"))
        Me.chkShowNextMatch.UseVisualStyleBackColor = true
        '
        'TrackBar21
        '
        resources.ApplyResources(Me.TrackBar21, "TrackBar21")
        Me.TrackBar21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TrackBar21.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "TextCrawlSpeed", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TrackBar21.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "ShowNextMatch", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TrackBar21.Enabled = My.MySettings.Default.ShowNextMatch
        Me.TrackBar21.Name = "TrackBar21"
        Me.TrackBar21.TickFrequency = 2
        Me.ToolTip1.SetToolTip(Me.TrackBar21, resources.GetString("TrackBar21.ToolTip"))
        Me.TrackBar21.Value = My.MySettings.Default.TextCrawlSpeed
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboSecondMonitor)
        Me.GroupBox4.Controls.Add(Me.txtMarginRight)
        Me.GroupBox4.Controls.Add(Me.txtMarginLeft)
        Me.GroupBox4.Controls.Add(Me.txtMarginBottom)
        Me.GroupBox4.Controls.Add(Me.txtMarginTop)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.btnSecondaryPlayer1OnRight)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = false
        '
        'cboSecondMonitor
        '
        Me.cboSecondMonitor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecondMonitor.FormattingEnabled = true
        resources.ApplyResources(Me.cboSecondMonitor, "cboSecondMonitor")
        Me.cboSecondMonitor.Name = "cboSecondMonitor"
        '
        'txtMarginRight
        '
        resources.ApplyResources(Me.txtMarginRight, "txtMarginRight")
        Me.txtMarginRight.Name = "txtMarginRight"
        '
        'txtMarginLeft
        '
        resources.ApplyResources(Me.txtMarginLeft, "txtMarginLeft")
        Me.txtMarginLeft.Name = "txtMarginLeft"
        '
        'txtMarginBottom
        '
        resources.ApplyResources(Me.txtMarginBottom, "txtMarginBottom")
        Me.txtMarginBottom.Name = "txtMarginBottom"
        '
        'txtMarginTop
        '
        resources.ApplyResources(Me.txtMarginTop, "txtMarginTop")
        Me.txtMarginTop.Name = "txtMarginTop"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'btnSecondaryPlayer1OnRight
        '
        resources.ApplyResources(Me.btnSecondaryPlayer1OnRight, "btnSecondaryPlayer1OnRight")
        Me.btnSecondaryPlayer1OnRight.Name = "btnSecondaryPlayer1OnRight"
        Me.btnSecondaryPlayer1OnRight.UseVisualStyleBackColor = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnMainPlayer1OnRight)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = false
        Me.ToolTip1.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'btnMainPlayer1OnRight
        '
        resources.ApplyResources(Me.btnMainPlayer1OnRight, "btnMainPlayer1OnRight")
        Me.btnMainPlayer1OnRight.Name = "btnMainPlayer1OnRight"
        Me.btnMainPlayer1OnRight.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblColorStoppedTimer)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.sldrSegmentGap)
        Me.GroupBox1.Controls.Add(Me.lblPlayer2TextColor)
        Me.GroupBox1.Controls.Add(Me.lblPlayer1TextColor)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.sldrOffSegmentBrightness)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lblDigitBackground)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.sldrHilightOpacity)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblScoreColor)
        Me.GroupBox1.Controls.Add(Me.lblOsaekomiTimerColor)
        Me.GroupBox1.Controls.Add(Me.lblPlayer1Color)
        Me.GroupBox1.Controls.Add(Me.lblPlayer2Color)
        Me.GroupBox1.Controls.Add(Me.lblMatchTimerColor)
        Me.GroupBox1.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = false
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblColorStoppedTimer
        '
        resources.ApplyResources(Me.lblColorStoppedTimer, "lblColorStoppedTimer")
        Me.lblColorStoppedTimer.BackColor = My.MySettings.Default.Color_StoppedTimer
        Me.lblColorStoppedTimer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColorStoppedTimer.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_StoppedTimer", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblColorStoppedTimer.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_StoppedTimer", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblColorStoppedTimer.ForeColor = My.MySettings.Default.Color_StoppedTimer
        Me.lblColorStoppedTimer.Name = "lblColorStoppedTimer"
        Me.ToolTip1.SetToolTip(Me.lblColorStoppedTimer, resources.GetString("lblColorStoppedTimer.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'sldrSegmentGap
        '
        resources.ApplyResources(Me.sldrSegmentGap, "sldrSegmentGap")
        Me.sldrSegmentGap.BackColor = System.Drawing.SystemColors.ControlLight
        Me.sldrSegmentGap.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Display_SegmentGap", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.sldrSegmentGap.Maximum = 50
        Me.sldrSegmentGap.Name = "sldrSegmentGap"
        Me.sldrSegmentGap.TickFrequency = 10
        Me.sldrSegmentGap.Value = 30
        '
        'lblPlayer2TextColor
        '
        resources.ApplyResources(Me.lblPlayer2TextColor, "lblPlayer2TextColor")
        Me.lblPlayer2TextColor.BackColor = My.MySettings.Default.Color_Player2Text
        Me.lblPlayer2TextColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlayer2TextColor.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player2Text", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer2TextColor.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Player2Text", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer2TextColor.ForeColor = My.MySettings.Default.Color_Player2Text
        Me.lblPlayer2TextColor.Name = "lblPlayer2TextColor"
        Me.ToolTip1.SetToolTip(Me.lblPlayer2TextColor, resources.GetString("lblPlayer2TextColor.ToolTip"))
        '
        'lblPlayer1TextColor
        '
        resources.ApplyResources(Me.lblPlayer1TextColor, "lblPlayer1TextColor")
        Me.lblPlayer1TextColor.BackColor = My.MySettings.Default.Color_Player1Text
        Me.lblPlayer1TextColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlayer1TextColor.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player1Text", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer1TextColor.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Player1Text", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer1TextColor.ForeColor = My.MySettings.Default.Color_Player1Text
        Me.lblPlayer1TextColor.Name = "lblPlayer1TextColor"
        Me.ToolTip1.SetToolTip(Me.lblPlayer1TextColor, resources.GetString("lblPlayer1TextColor.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'sldrOffSegmentBrightness
        '
        resources.ApplyResources(Me.sldrOffSegmentBrightness, "sldrOffSegmentBrightness")
        Me.sldrOffSegmentBrightness.BackColor = System.Drawing.SystemColors.ControlLight
        Me.sldrOffSegmentBrightness.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Color_LED_OffSegmentBrightness", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.sldrOffSegmentBrightness.Maximum = 100
        Me.sldrOffSegmentBrightness.Name = "sldrOffSegmentBrightness"
        Me.sldrOffSegmentBrightness.TickFrequency = 10
        Me.sldrOffSegmentBrightness.Value = My.MySettings.Default.Color_LED_OffSegmentBrightness
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'lblDigitBackground
        '
        resources.ApplyResources(Me.lblDigitBackground, "lblDigitBackground")
        Me.lblDigitBackground.BackColor = My.MySettings.Default.Color_LED_Background
        Me.lblDigitBackground.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDigitBackground.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_LED_Background", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblDigitBackground.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_LED_Background", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblDigitBackground.ForeColor = My.MySettings.Default.Color_LED_Background
        Me.lblDigitBackground.Name = "lblDigitBackground"
        Me.ToolTip1.SetToolTip(Me.lblDigitBackground, resources.GetString("lblDigitBackground.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'sldrHilightOpacity
        '
        resources.ApplyResources(Me.sldrHilightOpacity, "sldrHilightOpacity")
        Me.sldrHilightOpacity.BackColor = System.Drawing.SystemColors.ControlLight
        Me.sldrHilightOpacity.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Color_LED_HighlightOpacity", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.sldrHilightOpacity.Maximum = 100
        Me.sldrHilightOpacity.Name = "sldrHilightOpacity"
        Me.sldrHilightOpacity.TickFrequency = 10
        Me.sldrHilightOpacity.Value = 24
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'lblScoreColor
        '
        resources.ApplyResources(Me.lblScoreColor, "lblScoreColor")
        Me.lblScoreColor.BackColor = My.MySettings.Default.Color_Score
        Me.lblScoreColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblScoreColor.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Score", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblScoreColor.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Score", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblScoreColor.ForeColor = My.MySettings.Default.Color_Score
        Me.lblScoreColor.Name = "lblScoreColor"
        Me.ToolTip1.SetToolTip(Me.lblScoreColor, resources.GetString("lblScoreColor.ToolTip"))
        '
        'lblOsaekomiTimerColor
        '
        resources.ApplyResources(Me.lblOsaekomiTimerColor, "lblOsaekomiTimerColor")
        Me.lblOsaekomiTimerColor.BackColor = My.MySettings.Default.Color_OsaekomiTimer
        Me.lblOsaekomiTimerColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOsaekomiTimerColor.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_OsaekomiTimer", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblOsaekomiTimerColor.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_OsaekomiTimer", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblOsaekomiTimerColor.ForeColor = My.MySettings.Default.Color_OsaekomiTimer
        Me.lblOsaekomiTimerColor.Name = "lblOsaekomiTimerColor"
        Me.ToolTip1.SetToolTip(Me.lblOsaekomiTimerColor, resources.GetString("lblOsaekomiTimerColor.ToolTip"))
        '
        'lblPlayer1Color
        '
        resources.ApplyResources(Me.lblPlayer1Color, "lblPlayer1Color")
        Me.lblPlayer1Color.BackColor = My.MySettings.Default.Color_Player1
        Me.lblPlayer1Color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlayer1Color.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player1", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer1Color.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Player1", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer1Color.ForeColor = My.MySettings.Default.Color_Player1
        Me.lblPlayer1Color.Name = "lblPlayer1Color"
        Me.ToolTip1.SetToolTip(Me.lblPlayer1Color, resources.GetString("lblPlayer1Color.ToolTip"))
        '
        'lblPlayer2Color
        '
        resources.ApplyResources(Me.lblPlayer2Color, "lblPlayer2Color")
        Me.lblPlayer2Color.BackColor = My.MySettings.Default.Color_Player2
        Me.lblPlayer2Color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlayer2Color.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_Player2", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer2Color.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player2", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblPlayer2Color.ForeColor = My.MySettings.Default.Color_Player2
        Me.lblPlayer2Color.Name = "lblPlayer2Color"
        Me.ToolTip1.SetToolTip(Me.lblPlayer2Color, resources.GetString("lblPlayer2Color.ToolTip"))
        '
        'lblMatchTimerColor
        '
        resources.ApplyResources(Me.lblMatchTimerColor, "lblMatchTimerColor")
        Me.lblMatchTimerColor.BackColor = My.MySettings.Default.Color_MatchTimer
        Me.lblMatchTimerColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMatchTimerColor.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Color_MatchTimer", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblMatchTimerColor.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_MatchTimer", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblMatchTimerColor.ForeColor = My.MySettings.Default.Color_MatchTimer
        Me.lblMatchTimerColor.Name = "lblMatchTimerColor"
        Me.ToolTip1.SetToolTip(Me.lblMatchTimerColor, resources.GetString("lblMatchTimerColor.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'tabKeyboard
        '
        Me.tabKeyboard.Controls.Add(Me.txtKeyPreview)
        Me.tabKeyboard.Controls.Add(Me.btnAssignKey)
        Me.tabKeyboard.Controls.Add(Me.grdKeyBindings)
        Me.tabKeyboard.Controls.Add(Me.TextBox7)
        Me.tabKeyboard.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.tabKeyboard, "tabKeyboard")
        Me.tabKeyboard.Name = "tabKeyboard"
        Me.tabKeyboard.UseVisualStyleBackColor = true
        '
        'txtKeyPreview
        '
        resources.ApplyResources(Me.txtKeyPreview, "txtKeyPreview")
        Me.txtKeyPreview.Name = "txtKeyPreview"
        '
        'btnAssignKey
        '
        resources.ApplyResources(Me.btnAssignKey, "btnAssignKey")
        Me.btnAssignKey.Name = "btnAssignKey"
        Me.btnAssignKey.UseVisualStyleBackColor = true
        '
        'grdKeyBindings
        '
        resources.ApplyResources(Me.grdKeyBindings, "grdKeyBindings")
        Me.grdKeyBindings.Name = "grdKeyBindings"
        Me.grdKeyBindings.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.grdKeyBindings.ToolbarVisible = false
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'tabTimers
        '
        Me.tabTimers.Controls.Add(Me.txtBuzzerFileName)
        Me.tabTimers.Controls.Add(Me.ToolStrip1)
        Me.tabTimers.Controls.Add(Me.lvwSounds)
        resources.ApplyResources(Me.tabTimers, "tabTimers")
        Me.tabTimers.Name = "tabTimers"
        Me.tabTimers.UseVisualStyleBackColor = true
        '
        'txtBuzzerFileName
        '
        resources.ApplyResources(Me.txtBuzzerFileName, "txtBuzzerFileName")
        Me.txtBuzzerFileName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtBuzzerFileName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.txtBuzzerFileName.Name = "txtBuzzerFileName"
        Me.ToolTip1.SetToolTip(Me.txtBuzzerFileName, resources.GetString("txtBuzzerFileName.ToolTip"))
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSelectSound, Me.btnPlay})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'btnSelectSound
        '
        Me.btnSelectSound.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnSelectSound, "btnSelectSound")
        Me.btnSelectSound.Name = "btnSelectSound"
        '
        'btnPlay
        '
        Me.btnPlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnPlay, "btnPlay")
        Me.btnPlay.Name = "btnPlay"
        '
        'lvwSounds
        '
        resources.ApplyResources(Me.lvwSounds, "lvwSounds")
        Me.lvwSounds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwSounds.FullRowSelect = true
        Me.lvwSounds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwSounds.HideSelection = false
        Me.lvwSounds.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("lvwSounds.Items"),System.Windows.Forms.ListViewItem), CType(resources.GetObject("lvwSounds.Items1"),System.Windows.Forms.ListViewItem)})
        Me.lvwSounds.Name = "lvwSounds"
        Me.lvwSounds.UseCompatibleStateImageBehavior = false
        Me.lvwSounds.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'tabNetwork
        '
        Me.tabNetwork.Controls.Add(Me.Label4)
        Me.tabNetwork.Controls.Add(Me.txtMatNbr)
        Me.tabNetwork.Controls.Add(Me.txtNetworkTestResult)
        Me.tabNetwork.Controls.Add(Me.txtPort)
        Me.tabNetwork.Controls.Add(Me.Label19)
        Me.tabNetwork.Controls.Add(Me.Label18)
        Me.tabNetwork.Controls.Add(Me.Label2)
        Me.tabNetwork.Controls.Add(Me.txtHostIP)
        Me.tabNetwork.Controls.Add(Me.btnNetworkTest)
        Me.tabNetwork.Controls.Add(Me.btnNetworkEnabled)
        Me.tabNetwork.Controls.Add(Me.cboMyIP)
        resources.ApplyResources(Me.tabNetwork, "tabNetwork")
        Me.tabNetwork.Name = "tabNetwork"
        Me.tabNetwork.UseVisualStyleBackColor = true
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtMatNbr
        '
        resources.ApplyResources(Me.txtMatNbr, "txtMatNbr")
        Me.txtMatNbr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtMatNbr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMatNbr.Name = "txtMatNbr"
        Me.txtMatNbr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtNetworkTestResult
        '
        resources.ApplyResources(Me.txtNetworkTestResult, "txtNetworkTestResult")
        Me.txtNetworkTestResult.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNetworkTestResult.Name = "txtNetworkTestResult"
        Me.txtNetworkTestResult.ReadOnly = true
        '
        'txtPort
        '
        resources.ApplyResources(Me.txtPort, "txtPort")
        Me.txtPort.Name = "txtPort"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtHostIP
        '
        Me.txtHostIP.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ManagerHost", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.txtHostIP, "txtHostIP")
        Me.txtHostIP.Name = "txtHostIP"
        Me.txtHostIP.Text = My.MySettings.Default.ManagerHost
        '
        'btnNetworkTest
        '
        Me.btnNetworkTest.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", My.MySettings.Default, "NetworkEnabled", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnNetworkTest.Enabled = My.MySettings.Default.NetworkEnabled
        resources.ApplyResources(Me.btnNetworkTest, "btnNetworkTest")
        Me.btnNetworkTest.Name = "btnNetworkTest"
        Me.btnNetworkTest.UseVisualStyleBackColor = true
        '
        'btnNetworkEnabled
        '
        resources.ApplyResources(Me.btnNetworkEnabled, "btnNetworkEnabled")
        Me.btnNetworkEnabled.Checked = My.MySettings.Default.NetworkEnabled
        Me.btnNetworkEnabled.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "NetworkEnabled", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnNetworkEnabled.Name = "btnNetworkEnabled"
        Me.btnNetworkEnabled.UseVisualStyleBackColor = true
        '
        'cboMyIP
        '
        Me.cboMyIP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboMyIP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMyIP.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "NetworkMyIP", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboMyIP.FormattingEnabled = true
        resources.ApplyResources(Me.cboMyIP, "cboMyIP")
        Me.cboMyIP.Name = "cboMyIP"
        Me.cboMyIP.Text = My.MySettings.Default.NetworkMyIP
        '
        'tabRules
        '
        Me.tabRules.Controls.Add(Me.PnlRulesEditor1)
        resources.ApplyResources(Me.tabRules, "tabRules")
        Me.tabRules.Name = "tabRules"
        Me.tabRules.UseVisualStyleBackColor = true
        '
        'PnlRulesEditor1
        '
        resources.ApplyResources(Me.PnlRulesEditor1, "PnlRulesEditor1")
        Me.PnlRulesEditor1.Name = "PnlRulesEditor1"
        Me.PnlRulesEditor1.SelectedRules = Nothing
        Me.PnlRulesEditor1.ToolStripRenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grdAllSettings)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'grdAllSettings
        '
        resources.ApplyResources(Me.grdAllSettings, "grdAllSettings")
        Me.grdAllSettings.Name = "grdAllSettings"
        '
        'tabLogo
        '
        Me.tabLogo.Controls.Add(Me.picLogo)
        Me.tabLogo.Controls.Add(Me.Label23)
        Me.tabLogo.Controls.Add(Me.Label22)
        Me.tabLogo.Controls.Add(Me.Label21)
        Me.tabLogo.Controls.Add(Me.Label20)
        Me.tabLogo.Controls.Add(Me.btnSelectLogoFile)
        Me.tabLogo.Controls.Add(Me.Label9)
        Me.tabLogo.Controls.Add(Me.chkMaintainAspectRatio)
        Me.tabLogo.Controls.Add(Me.numLogoHeight)
        Me.tabLogo.Controls.Add(Me.numLogoWidth)
        Me.tabLogo.Controls.Add(Me.numLogoTop)
        Me.tabLogo.Controls.Add(Me.numLogoLeft)
        Me.tabLogo.Controls.Add(Me.chkShowLogo)
        Me.tabLogo.Controls.Add(Me.txtLogoFileName)
        resources.ApplyResources(Me.tabLogo, "tabLogo")
        Me.tabLogo.Name = "tabLogo"
        Me.tabLogo.UseVisualStyleBackColor = true
        '
        'picLogo
        '
        resources.ApplyResources(Me.picLogo, "picLogo")
        Me.picLogo.Name = "picLogo"
        Me.picLogo.TabStop = false
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'btnSelectLogoFile
        '
        resources.ApplyResources(Me.btnSelectLogoFile, "btnSelectLogoFile")
        Me.btnSelectLogoFile.Name = "btnSelectLogoFile"
        Me.btnSelectLogoFile.UseVisualStyleBackColor = true
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'chkMaintainAspectRatio
        '
        resources.ApplyResources(Me.chkMaintainAspectRatio, "chkMaintainAspectRatio")
        Me.chkMaintainAspectRatio.Checked = My.MySettings.Default.MaintainLogoAspect
        Me.chkMaintainAspectRatio.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MaintainLogoAspect", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkMaintainAspectRatio.Name = "chkMaintainAspectRatio"
        Me.chkMaintainAspectRatio.Tag = ""
        Me.chkMaintainAspectRatio.UseVisualStyleBackColor = true
        '
        'numLogoHeight
        '
        Me.numLogoHeight.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "LogoHeight", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numLogoHeight, "numLogoHeight")
        Me.numLogoHeight.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.numLogoHeight.Name = "numLogoHeight"
        Me.numLogoHeight.Value = My.MySettings.Default.LogoHeight
        '
        'numLogoWidth
        '
        Me.numLogoWidth.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "LogoWidth", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numLogoWidth, "numLogoWidth")
        Me.numLogoWidth.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.numLogoWidth.Name = "numLogoWidth"
        Me.numLogoWidth.Value = My.MySettings.Default.LogoWidth
        '
        'numLogoTop
        '
        Me.numLogoTop.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "LogoTop", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numLogoTop, "numLogoTop")
        Me.numLogoTop.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.numLogoTop.Name = "numLogoTop"
        Me.numLogoTop.Value = My.MySettings.Default.LogoTop
        '
        'numLogoLeft
        '
        Me.numLogoLeft.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "LogoLeft", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.numLogoLeft, "numLogoLeft")
        Me.numLogoLeft.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.numLogoLeft.Name = "numLogoLeft"
        Me.numLogoLeft.Value = My.MySettings.Default.LogoLeft
        '
        'chkShowLogo
        '
        resources.ApplyResources(Me.chkShowLogo, "chkShowLogo")
        Me.chkShowLogo.Checked = My.MySettings.Default.ShowLogo
        Me.chkShowLogo.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowLogo", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowLogo.Name = "chkShowLogo"
        Me.chkShowLogo.UseVisualStyleBackColor = true
        '
        'txtLogoFileName
        '
        resources.ApplyResources(Me.txtLogoFileName, "txtLogoFileName")
        Me.txtLogoFileName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtLogoFileName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.txtLogoFileName.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LogoFile", true, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLogoFileName.FormattingEnabled = true
        Me.txtLogoFileName.Name = "txtLogoFileName"
        Me.txtLogoFileName.Text = My.MySettings.Default.LogoFile
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = true
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = true
        Me.ColorDialog1.FullOpen = true
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.White
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDisplay, Me.btnRules, Me.btnKeyboard, Me.btnSounds, Me.btnLogo, Me.btnNetwork, Me.btnAllSettings})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'btnDisplay
        '
        resources.ApplyResources(Me.btnDisplay, "btnDisplay")
        Me.btnDisplay.Checked = true
        Me.btnDisplay.CheckOnClick = true
        Me.btnDisplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnDisplay.Name = "btnDisplay"
        '
        'btnRules
        '
        resources.ApplyResources(Me.btnRules, "btnRules")
        Me.btnRules.CheckOnClick = true
        Me.btnRules.Name = "btnRules"
        '
        'btnKeyboard
        '
        resources.ApplyResources(Me.btnKeyboard, "btnKeyboard")
        Me.btnKeyboard.CheckOnClick = true
        Me.btnKeyboard.Name = "btnKeyboard"
        '
        'btnSounds
        '
        resources.ApplyResources(Me.btnSounds, "btnSounds")
        Me.btnSounds.CheckOnClick = true
        Me.btnSounds.Name = "btnSounds"
        '
        'btnLogo
        '
        resources.ApplyResources(Me.btnLogo, "btnLogo")
        Me.btnLogo.CheckOnClick = true
        Me.btnLogo.Name = "btnLogo"
        '
        'btnNetwork
        '
        resources.ApplyResources(Me.btnNetwork, "btnNetwork")
        Me.btnNetwork.CheckOnClick = true
        Me.btnNetwork.Name = "btnNetwork"
        '
        'btnAllSettings
        '
        Me.btnAllSettings.CheckOnClick = true
        resources.ApplyResources(Me.btnAllSettings, "btnAllSettings")
        Me.btnAllSettings.Name = "btnAllSettings"
        '
        'cboLanguage
        '
        resources.ApplyResources(Me.cboLanguage, "cboLanguage")
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.FormattingEnabled = true
        Me.cboLanguage.Name = "cboLanguage"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'frmPrefs
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboLanguage)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabPages)
        Me.DoubleBuffered = true
        Me.Name = "frmPrefs"
        Me.TabPages.ResumeLayout(false)
        Me.tabDisplay.ResumeLayout(false)
        Me.tabDisplay.PerformLayout
        CType(Me.TrackBar21,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        CType(Me.txtMarginRight,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMarginLeft,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMarginBottom,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMarginTop,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.sldrSegmentGap,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.sldrOffSegmentBrightness,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.sldrHilightOpacity,System.ComponentModel.ISupportInitialize).EndInit
        Me.tabKeyboard.ResumeLayout(false)
        Me.tabKeyboard.PerformLayout
        Me.tabTimers.ResumeLayout(false)
        Me.tabTimers.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.tabNetwork.ResumeLayout(false)
        Me.tabNetwork.PerformLayout
        CType(Me.txtMatNbr,System.ComponentModel.ISupportInitialize).EndInit
        Me.tabRules.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.tabLogo.ResumeLayout(false)
        Me.tabLogo.PerformLayout
        CType(Me.picLogo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.numLogoHeight,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.numLogoWidth,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.numLogoTop,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.numLogoLeft,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToolStrip2.ResumeLayout(false)
        Me.ToolStrip2.PerformLayout
        CType(Me.ErrorProvider1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents TabPages As System.Windows.Forms.TabControl
    Friend WithEvents tabDisplay As System.Windows.Forms.TabPage
    Friend WithEvents tabKeyboard As System.Windows.Forms.TabPage
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tabTimers As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSelectSound As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtBuzzerFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnPlay As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPlayer2Color As System.Windows.Forms.Label
    Friend WithEvents lblPlayer1Color As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grdAllSettings As System.Windows.Forms.PropertyGrid
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnKeyboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLogo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAllSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdKeyBindings As System.Windows.Forms.PropertyGrid
    Friend WithEvents lblScoreColor As System.Windows.Forms.Label
    Friend WithEvents lblOsaekomiTimerColor As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblMatchTimerColor As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSecondaryPlayer1OnRight As System.Windows.Forms.CheckBox
    Friend WithEvents btnMainPlayer1OnRight As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents sldrHilightOpacity As MyControls.TrackBar2
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboSecondMonitor As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblDigitBackground As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents sldrOffSegmentBrightness As MyControls.TrackBar2
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtMarginBottom As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMarginTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMarginRight As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMarginLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnNetwork As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabNetwork As System.Windows.Forms.TabPage
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtHostIP As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNetworkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cboMyIP As System.Windows.Forms.ComboBox
    Friend WithEvents txtNetworkTestResult As System.Windows.Forms.TextBox
    Friend WithEvents btnNetworkTest As System.Windows.Forms.Button
    Friend WithEvents btnAssignKey As System.Windows.Forms.Button
    Friend WithEvents txtKeyPreview As System.Windows.Forms.TextBox
    Friend WithEvents lvwSounds As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblPlayer2TextColor As System.Windows.Forms.Label
    Friend WithEvents lblPlayer1TextColor As System.Windows.Forms.Label
    Friend WithEvents tabRules As System.Windows.Forms.TabPage
    Friend WithEvents btnRules As System.Windows.Forms.ToolStripButton
    Friend WithEvents PnlRulesEditor1 As JudoTimer.Messaging.pnlRulesEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sldrSegmentGap As MyControls.TrackBar2
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMatNbr As System.Windows.Forms.NumericUpDown
    Friend WithEvents tabLogo As System.Windows.Forms.TabPage
    Friend WithEvents chkShowLogo As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelectLogoFile As System.Windows.Forms.Button
    Friend WithEvents txtLogoFileName As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSounds As System.Windows.Forms.ToolStripButton
    Friend WithEvents numLogoHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLogoWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLogoTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents numLogoLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents chkMaintainAspectRatio As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblColorStoppedTimer As System.Windows.Forms.Label
    Friend WithEvents chkShowNextMatch As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar21 As MyControls.TrackBar2
End Class
