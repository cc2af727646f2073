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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnLastFirst = New System.Windows.Forms.RadioButton()
        Me.btnNameFirstLast = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMinTimeBetweenMatches = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtServerPort = New System.Windows.Forms.TextBox()
        Me.btnBackgroundImage = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabPages = New System.Windows.Forms.TabControl()
        Me.tabDisplay = New System.Windows.Forms.TabPage()
        Me.cboWeightUnits = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboDoubleKOOption = New MyControls.EnumComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboBackgroundType = New MyControls.EnumComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblAuxHeadBGColor = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblAuxPlayer2Color = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblAuxPlayer1Color = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblAuxFGColor2 = New System.Windows.Forms.Label()
        Me.lblAuxFGColor1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBackgroundImage = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblBackgroundColor2 = New System.Windows.Forms.Label()
        Me.lblBackgroundColor1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabNetwork = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNumMats = New System.Windows.Forms.NumericUpDown()
        Me.tabRules = New System.Windows.Forms.TabPage()
        Me.PnlRulesEditor1 = New JudoTimer.Messaging.pnlRulesEditor()
        Me.tabAllSettings = New System.Windows.Forms.TabPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnDisplay = New System.Windows.Forms.ToolStripButton()
        Me.btnNetwork = New System.Windows.Forms.ToolStripButton()
        Me.btnRules = New System.Windows.Forms.ToolStripButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.GroupBox1.SuspendLayout()
        Me.tabPages.SuspendLayout()
        Me.tabDisplay.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNetwork.SuspendLayout()
        CType(Me.txtNumMats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRules.SuspendLayout()
        Me.tabAllSettings.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.ErrorProvider1.SetError(Me.btnOK, resources.GetString("btnOK.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnOK, CType(resources.GetObject("btnOK.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnOK, CType(resources.GetObject("btnOK.IconPadding"), Integer))
        Me.btnOK.Name = "btnOK"
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.ErrorProvider1.SetError(Me.btnCancel, resources.GetString("btnCancel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnCancel, CType(resources.GetObject("btnCancel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnCancel, CType(resources.GetObject("btnCancel.IconPadding"), Integer))
        Me.btnCancel.Name = "btnCancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btnLastFirst)
        Me.GroupBox1.Controls.Add(Me.btnNameFirstLast)
        Me.ErrorProvider1.SetError(Me.GroupBox1, resources.GetString("GroupBox1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.GroupBox1, CType(resources.GetObject("GroupBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.GroupBox1, CType(resources.GetObject("GroupBox1.IconPadding"), Integer))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'btnLastFirst
        '
        resources.ApplyResources(Me.btnLastFirst, "btnLastFirst")
        Me.ErrorProvider1.SetError(Me.btnLastFirst, resources.GetString("btnLastFirst.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnLastFirst, CType(resources.GetObject("btnLastFirst.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnLastFirst, CType(resources.GetObject("btnLastFirst.IconPadding"), Integer))
        Me.btnLastFirst.Name = "btnLastFirst"
        Me.ToolTip1.SetToolTip(Me.btnLastFirst, resources.GetString("btnLastFirst.ToolTip"))
        Me.btnLastFirst.UseVisualStyleBackColor = True
        '
        'btnNameFirstLast
        '
        resources.ApplyResources(Me.btnNameFirstLast, "btnNameFirstLast")
        Me.btnNameFirstLast.Checked = True
        Me.ErrorProvider1.SetError(Me.btnNameFirstLast, resources.GetString("btnNameFirstLast.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnNameFirstLast, CType(resources.GetObject("btnNameFirstLast.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnNameFirstLast, CType(resources.GetObject("btnNameFirstLast.IconPadding"), Integer))
        Me.btnNameFirstLast.Name = "btnNameFirstLast"
        Me.btnNameFirstLast.TabStop = True
        Me.ToolTip1.SetToolTip(Me.btnNameFirstLast, resources.GetString("btnNameFirstLast.ToolTip"))
        Me.btnNameFirstLast.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProvider1.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'txtMinTimeBetweenMatches
        '
        resources.ApplyResources(Me.txtMinTimeBetweenMatches, "txtMinTimeBetweenMatches")
        Me.ErrorProvider1.SetError(Me.txtMinTimeBetweenMatches, resources.GetString("txtMinTimeBetweenMatches.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtMinTimeBetweenMatches, CType(resources.GetObject("txtMinTimeBetweenMatches.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtMinTimeBetweenMatches, CType(resources.GetObject("txtMinTimeBetweenMatches.IconPadding"), Integer))
        Me.txtMinTimeBetweenMatches.Name = "txtMinTimeBetweenMatches"
        Me.ToolTip1.SetToolTip(Me.txtMinTimeBetweenMatches, resources.GetString("txtMinTimeBetweenMatches.ToolTip"))
        '
        'txtServerPort
        '
        resources.ApplyResources(Me.txtServerPort, "txtServerPort")
        Me.ErrorProvider1.SetError(Me.txtServerPort, resources.GetString("txtServerPort.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtServerPort, CType(resources.GetObject("txtServerPort.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtServerPort, CType(resources.GetObject("txtServerPort.IconPadding"), Integer))
        Me.txtServerPort.Name = "txtServerPort"
        Me.ToolTip1.SetToolTip(Me.txtServerPort, resources.GetString("txtServerPort.ToolTip"))
        '
        'btnBackgroundImage
        '
        resources.ApplyResources(Me.btnBackgroundImage, "btnBackgroundImage")
        Me.ErrorProvider1.SetError(Me.btnBackgroundImage, resources.GetString("btnBackgroundImage.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnBackgroundImage, CType(resources.GetObject("btnBackgroundImage.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnBackgroundImage, CType(resources.GetObject("btnBackgroundImage.IconPadding"), Integer))
        Me.btnBackgroundImage.Name = "btnBackgroundImage"
        Me.ToolTip1.SetToolTip(Me.btnBackgroundImage, resources.GetString("btnBackgroundImage.ToolTip"))
        Me.btnBackgroundImage.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'tabPages
        '
        resources.ApplyResources(Me.tabPages, "tabPages")
        Me.tabPages.Controls.Add(Me.tabDisplay)
        Me.tabPages.Controls.Add(Me.tabNetwork)
        Me.tabPages.Controls.Add(Me.tabRules)
        Me.tabPages.Controls.Add(Me.tabAllSettings)
        Me.ErrorProvider1.SetError(Me.tabPages, resources.GetString("tabPages.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.tabPages, CType(resources.GetObject("tabPages.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.tabPages, CType(resources.GetObject("tabPages.IconPadding"), Integer))
        Me.tabPages.Name = "tabPages"
        Me.tabPages.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.tabPages, resources.GetString("tabPages.ToolTip"))
        '
        'tabDisplay
        '
        resources.ApplyResources(Me.tabDisplay, "tabDisplay")
        Me.tabDisplay.Controls.Add(Me.cboWeightUnits)
        Me.tabDisplay.Controls.Add(Me.Label3)
        Me.tabDisplay.Controls.Add(Me.GroupBox4)
        Me.tabDisplay.Controls.Add(Me.GroupBox1)
        Me.tabDisplay.Name = "tabDisplay"
        Me.ToolTip1.SetToolTip(Me.tabDisplay, resources.GetString("tabDisplay.ToolTip"))
        Me.tabDisplay.UseVisualStyleBackColor = True
        '
        'cboWeightUnits
        '
        resources.ApplyResources(Me.cboWeightUnits, "cboWeightUnits")
        Me.cboWeightUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProvider1.SetError(Me.cboWeightUnits, resources.GetString("cboWeightUnits.Error"))
        Me.cboWeightUnits.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboWeightUnits, CType(resources.GetObject("cboWeightUnits.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboWeightUnits, CType(resources.GetObject("cboWeightUnits.IconPadding"), Integer))
        Me.cboWeightUnits.Items.AddRange(New Object() {resources.GetString("cboWeightUnits.Items"), resources.GetString("cboWeightUnits.Items1")})
        Me.cboWeightUnits.Name = "cboWeightUnits"
        Me.ToolTip1.SetToolTip(Me.cboWeightUnits, resources.GetString("cboWeightUnits.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProvider1.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.cboDoubleKOOption)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.cboBackgroundType)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.lblAuxHeadBGColor)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.lblAuxPlayer2Color)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.lblAuxPlayer1Color)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.lblAuxFGColor2)
        Me.GroupBox4.Controls.Add(Me.lblAuxFGColor1)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.btnBackgroundImage)
        Me.GroupBox4.Controls.Add(Me.txtBackgroundImage)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.lblBackgroundColor2)
        Me.GroupBox4.Controls.Add(Me.lblBackgroundColor1)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.TrackBar1)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.ErrorProvider1.SetError(Me.GroupBox4, resources.GetString("GroupBox4.Error"))
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ErrorProvider1.SetIconAlignment(Me.GroupBox4, CType(resources.GetObject("GroupBox4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.GroupBox4, CType(resources.GetObject("GroupBox4.IconPadding"), Integer))
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
        '
        'cboDoubleKOOption
        '
        resources.ApplyResources(Me.cboDoubleKOOption, "cboDoubleKOOption")
        Me.cboDoubleKOOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDoubleKOOption.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboDoubleKOOption, resources.GetString("cboDoubleKOOption.Error"))
        Me.cboDoubleKOOption.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboDoubleKOOption, CType(resources.GetObject("cboDoubleKOOption.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboDoubleKOOption, CType(resources.GetObject("cboDoubleKOOption.IconPadding"), Integer))
        Me.cboDoubleKOOption.Items.AddRange(New Object() {resources.GetString("cboDoubleKOOption.Items"), resources.GetString("cboDoubleKOOption.Items1"), resources.GetString("cboDoubleKOOption.Items2"), resources.GetString("cboDoubleKOOption.Items3"), resources.GetString("cboDoubleKOOption.Items4")})
        Me.cboDoubleKOOption.Name = "cboDoubleKOOption"
        Me.ToolTip1.SetToolTip(Me.cboDoubleKOOption, resources.GetString("cboDoubleKOOption.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.ErrorProvider1.SetError(Me.Label13, resources.GetString("Label13.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label13, CType(resources.GetObject("Label13.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label13, CType(resources.GetObject("Label13.IconPadding"), Integer))
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'cboBackgroundType
        '
        resources.ApplyResources(Me.cboBackgroundType, "cboBackgroundType")
        Me.cboBackgroundType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBackgroundType.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboBackgroundType, resources.GetString("cboBackgroundType.Error"))
        Me.cboBackgroundType.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboBackgroundType, CType(resources.GetObject("cboBackgroundType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboBackgroundType, CType(resources.GetObject("cboBackgroundType.IconPadding"), Integer))
        Me.cboBackgroundType.Items.AddRange(New Object() {resources.GetString("cboBackgroundType.Items"), resources.GetString("cboBackgroundType.Items1"), resources.GetString("cboBackgroundType.Items2"), resources.GetString("cboBackgroundType.Items3"), resources.GetString("cboBackgroundType.Items4")})
        Me.cboBackgroundType.Name = "cboBackgroundType"
        Me.cboBackgroundType.Text = My.MySettings.Default.BackgroundType
        Me.ToolTip1.SetToolTip(Me.cboBackgroundType, resources.GetString("cboBackgroundType.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.ErrorProvider1.SetError(Me.Label17, resources.GetString("Label17.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label17, CType(resources.GetObject("Label17.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label17, CType(resources.GetObject("Label17.IconPadding"), Integer))
        Me.Label17.Name = "Label17"
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'lblAuxHeadBGColor
        '
        resources.ApplyResources(Me.lblAuxHeadBGColor, "lblAuxHeadBGColor")
        Me.lblAuxHeadBGColor.BackColor = My.MySettings.Default.HeadingBGColor
        Me.lblAuxHeadBGColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAuxHeadBGColor.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "HeadingBGColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblAuxHeadBGColor.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "HeadingBGColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblAuxHeadBGColor, resources.GetString("lblAuxHeadBGColor.Error"))
        Me.lblAuxHeadBGColor.ForeColor = My.MySettings.Default.HeadingBGColor
        Me.ErrorProvider1.SetIconAlignment(Me.lblAuxHeadBGColor, CType(resources.GetObject("lblAuxHeadBGColor.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblAuxHeadBGColor, CType(resources.GetObject("lblAuxHeadBGColor.IconPadding"), Integer))
        Me.lblAuxHeadBGColor.Name = "lblAuxHeadBGColor"
        Me.ToolTip1.SetToolTip(Me.lblAuxHeadBGColor, resources.GetString("lblAuxHeadBGColor.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.ErrorProvider1.SetError(Me.Label14, resources.GetString("Label14.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label14, CType(resources.GetObject("Label14.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label14, CType(resources.GetObject("Label14.IconPadding"), Integer))
        Me.Label14.Name = "Label14"
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'lblAuxPlayer2Color
        '
        resources.ApplyResources(Me.lblAuxPlayer2Color, "lblAuxPlayer2Color")
        Me.lblAuxPlayer2Color.BackColor = My.MySettings.Default.Player2Color
        Me.lblAuxPlayer2Color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAuxPlayer2Color.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Player2Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblAuxPlayer2Color.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Player2Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblAuxPlayer2Color, resources.GetString("lblAuxPlayer2Color.Error"))
        Me.lblAuxPlayer2Color.ForeColor = My.MySettings.Default.Player2Color
        Me.ErrorProvider1.SetIconAlignment(Me.lblAuxPlayer2Color, CType(resources.GetObject("lblAuxPlayer2Color.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblAuxPlayer2Color, CType(resources.GetObject("lblAuxPlayer2Color.IconPadding"), Integer))
        Me.lblAuxPlayer2Color.Name = "lblAuxPlayer2Color"
        Me.ToolTip1.SetToolTip(Me.lblAuxPlayer2Color, resources.GetString("lblAuxPlayer2Color.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.ErrorProvider1.SetError(Me.Label12, resources.GetString("Label12.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label12, CType(resources.GetObject("Label12.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label12, CType(resources.GetObject("Label12.IconPadding"), Integer))
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'lblAuxPlayer1Color
        '
        resources.ApplyResources(Me.lblAuxPlayer1Color, "lblAuxPlayer1Color")
        Me.lblAuxPlayer1Color.BackColor = My.MySettings.Default.Player1Color
        Me.lblAuxPlayer1Color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAuxPlayer1Color.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Player1Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblAuxPlayer1Color.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "Player1Color", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblAuxPlayer1Color, resources.GetString("lblAuxPlayer1Color.Error"))
        Me.lblAuxPlayer1Color.ForeColor = My.MySettings.Default.Player1Color
        Me.ErrorProvider1.SetIconAlignment(Me.lblAuxPlayer1Color, CType(resources.GetObject("lblAuxPlayer1Color.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblAuxPlayer1Color, CType(resources.GetObject("lblAuxPlayer1Color.IconPadding"), Integer))
        Me.lblAuxPlayer1Color.Name = "lblAuxPlayer1Color"
        Me.ToolTip1.SetToolTip(Me.lblAuxPlayer1Color, resources.GetString("lblAuxPlayer1Color.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.ErrorProvider1.SetError(Me.Label11, resources.GetString("Label11.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label11, CType(resources.GetObject("Label11.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label11, CType(resources.GetObject("Label11.IconPadding"), Integer))
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.ErrorProvider1.SetError(Me.Label10, resources.GetString("Label10.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label10, CType(resources.GetObject("Label10.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label10, CType(resources.GetObject("Label10.IconPadding"), Integer))
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'lblAuxFGColor2
        '
        resources.ApplyResources(Me.lblAuxFGColor2, "lblAuxFGColor2")
        Me.lblAuxFGColor2.BackColor = My.MySettings.Default.AuxForeground2
        Me.lblAuxFGColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAuxFGColor2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "AuxForeground2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblAuxFGColor2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "AuxForeground2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblAuxFGColor2, resources.GetString("lblAuxFGColor2.Error"))
        Me.lblAuxFGColor2.ForeColor = My.MySettings.Default.AuxForeground2
        Me.ErrorProvider1.SetIconAlignment(Me.lblAuxFGColor2, CType(resources.GetObject("lblAuxFGColor2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblAuxFGColor2, CType(resources.GetObject("lblAuxFGColor2.IconPadding"), Integer))
        Me.lblAuxFGColor2.Name = "lblAuxFGColor2"
        Me.ToolTip1.SetToolTip(Me.lblAuxFGColor2, resources.GetString("lblAuxFGColor2.ToolTip"))
        '
        'lblAuxFGColor1
        '
        resources.ApplyResources(Me.lblAuxFGColor1, "lblAuxFGColor1")
        Me.lblAuxFGColor1.BackColor = My.MySettings.Default.AuxForeground
        Me.lblAuxFGColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAuxFGColor1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "AuxForeground", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblAuxFGColor1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "AuxForeground", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblAuxFGColor1, resources.GetString("lblAuxFGColor1.Error"))
        Me.lblAuxFGColor1.ForeColor = My.MySettings.Default.AuxForeground
        Me.ErrorProvider1.SetIconAlignment(Me.lblAuxFGColor1, CType(resources.GetObject("lblAuxFGColor1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblAuxFGColor1, CType(resources.GetObject("lblAuxFGColor1.IconPadding"), Integer))
        Me.lblAuxFGColor1.Name = "lblAuxFGColor1"
        Me.ToolTip1.SetToolTip(Me.lblAuxFGColor1, resources.GetString("lblAuxFGColor1.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.ErrorProvider1.SetError(Me.Label5, resources.GetString("Label5.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label5, CType(resources.GetObject("Label5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label5, CType(resources.GetObject("Label5.IconPadding"), Integer))
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'txtBackgroundImage
        '
        resources.ApplyResources(Me.txtBackgroundImage, "txtBackgroundImage")
        Me.txtBackgroundImage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtBackgroundImage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.ErrorProvider1.SetError(Me.txtBackgroundImage, resources.GetString("txtBackgroundImage.Error"))
        Me.txtBackgroundImage.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.txtBackgroundImage, CType(resources.GetObject("txtBackgroundImage.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtBackgroundImage, CType(resources.GetObject("txtBackgroundImage.IconPadding"), Integer))
        Me.txtBackgroundImage.Name = "txtBackgroundImage"
        Me.ToolTip1.SetToolTip(Me.txtBackgroundImage, resources.GetString("txtBackgroundImage.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.ErrorProvider1.SetError(Me.Label8, resources.GetString("Label8.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label8, CType(resources.GetObject("Label8.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label8, CType(resources.GetObject("Label8.IconPadding"), Integer))
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.ErrorProvider1.SetError(Me.Label7, resources.GetString("Label7.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label7, CType(resources.GetObject("Label7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label7, CType(resources.GetObject("Label7.IconPadding"), Integer))
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'lblBackgroundColor2
        '
        resources.ApplyResources(Me.lblBackgroundColor2, "lblBackgroundColor2")
        Me.lblBackgroundColor2.BackColor = My.MySettings.Default.BackgroundColor2
        Me.lblBackgroundColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackgroundColor2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "BackgroundColor2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblBackgroundColor2.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "BackgroundColor2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblBackgroundColor2, resources.GetString("lblBackgroundColor2.Error"))
        Me.lblBackgroundColor2.ForeColor = My.MySettings.Default.BackgroundColor2
        Me.ErrorProvider1.SetIconAlignment(Me.lblBackgroundColor2, CType(resources.GetObject("lblBackgroundColor2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblBackgroundColor2, CType(resources.GetObject("lblBackgroundColor2.IconPadding"), Integer))
        Me.lblBackgroundColor2.Name = "lblBackgroundColor2"
        Me.ToolTip1.SetToolTip(Me.lblBackgroundColor2, resources.GetString("lblBackgroundColor2.ToolTip"))
        '
        'lblBackgroundColor1
        '
        resources.ApplyResources(Me.lblBackgroundColor1, "lblBackgroundColor1")
        Me.lblBackgroundColor1.BackColor = My.MySettings.Default.BackgroundColor1
        Me.lblBackgroundColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBackgroundColor1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "BackgroundColor1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblBackgroundColor1.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "BackgroundColor1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblBackgroundColor1, resources.GetString("lblBackgroundColor1.Error"))
        Me.lblBackgroundColor1.ForeColor = My.MySettings.Default.BackgroundColor1
        Me.ErrorProvider1.SetIconAlignment(Me.lblBackgroundColor1, CType(resources.GetObject("lblBackgroundColor1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblBackgroundColor1, CType(resources.GetObject("lblBackgroundColor1.IconPadding"), Integer))
        Me.lblBackgroundColor1.Name = "lblBackgroundColor1"
        Me.ToolTip1.SetToolTip(Me.lblBackgroundColor1, resources.GetString("lblBackgroundColor1.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.ErrorProvider1.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'TrackBar1
        '
        resources.ApplyResources(Me.TrackBar1, "TrackBar1")
        Me.TrackBar1.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "BackgroundLightness", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.TrackBar1, resources.GetString("TrackBar1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.TrackBar1, CType(resources.GetObject("TrackBar1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.TrackBar1, CType(resources.GetObject("TrackBar1.IconPadding"), Integer))
        Me.TrackBar1.LargeChange = 10
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.TickFrequency = 10
        Me.ToolTip1.SetToolTip(Me.TrackBar1, resources.GetString("TrackBar1.ToolTip"))
        Me.TrackBar1.Value = My.MySettings.Default.BackgroundLightness
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.ErrorProvider1.SetError(Me.PictureBox1, resources.GetString("PictureBox1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.PictureBox1, CType(resources.GetObject("PictureBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.PictureBox1, CType(resources.GetObject("PictureBox1.IconPadding"), Integer))
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'tabNetwork
        '
        resources.ApplyResources(Me.tabNetwork, "tabNetwork")
        Me.tabNetwork.Controls.Add(Me.Label9)
        Me.tabNetwork.Controls.Add(Me.txtNumMats)
        Me.tabNetwork.Controls.Add(Me.Label2)
        Me.tabNetwork.Controls.Add(Me.txtServerPort)
        Me.tabNetwork.Name = "tabNetwork"
        Me.ToolTip1.SetToolTip(Me.tabNetwork, resources.GetString("tabNetwork.ToolTip"))
        Me.tabNetwork.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.ErrorProvider1.SetError(Me.Label9, resources.GetString("Label9.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label9, CType(resources.GetObject("Label9.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label9, CType(resources.GetObject("Label9.IconPadding"), Integer))
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'txtNumMats
        '
        resources.ApplyResources(Me.txtNumMats, "txtNumMats")
        Me.ErrorProvider1.SetError(Me.txtNumMats, resources.GetString("txtNumMats.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtNumMats, CType(resources.GetObject("txtNumMats.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtNumMats, CType(resources.GetObject("txtNumMats.IconPadding"), Integer))
        Me.txtNumMats.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.txtNumMats.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumMats.Name = "txtNumMats"
        Me.ToolTip1.SetToolTip(Me.txtNumMats, resources.GetString("txtNumMats.ToolTip"))
        Me.txtNumMats.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabRules
        '
        resources.ApplyResources(Me.tabRules, "tabRules")
        Me.tabRules.Controls.Add(Me.PnlRulesEditor1)
        Me.tabRules.Name = "tabRules"
        Me.ToolTip1.SetToolTip(Me.tabRules, resources.GetString("tabRules.ToolTip"))
        Me.tabRules.UseVisualStyleBackColor = True
        '
        'PnlRulesEditor1
        '
        resources.ApplyResources(Me.PnlRulesEditor1, "PnlRulesEditor1")
        Me.ErrorProvider1.SetError(Me.PnlRulesEditor1, resources.GetString("PnlRulesEditor1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.PnlRulesEditor1, CType(resources.GetObject("PnlRulesEditor1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.PnlRulesEditor1, CType(resources.GetObject("PnlRulesEditor1.IconPadding"), Integer))
        Me.PnlRulesEditor1.Name = "PnlRulesEditor1"
        Me.PnlRulesEditor1.SelectedRules = Nothing
        Me.PnlRulesEditor1.ToolStripRenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolTip1.SetToolTip(Me.PnlRulesEditor1, resources.GetString("PnlRulesEditor1.ToolTip"))
        '
        'tabAllSettings
        '
        resources.ApplyResources(Me.tabAllSettings, "tabAllSettings")
        Me.tabAllSettings.Controls.Add(Me.Label1)
        Me.tabAllSettings.Controls.Add(Me.txtMinTimeBetweenMatches)
        Me.tabAllSettings.Name = "tabAllSettings"
        Me.ToolTip1.SetToolTip(Me.tabAllSettings, resources.GetString("tabAllSettings.ToolTip"))
        Me.tabAllSettings.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ErrorProvider1.SetError(Me.ToolStrip1, resources.GetString("ToolStrip1.Error"))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.IconPadding"), Integer))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDisplay, Me.btnNetwork, Me.btnRules})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolTip1.SetToolTip(Me.ToolStrip1, resources.GetString("ToolStrip1.ToolTip"))
        '
        'btnDisplay
        '
        resources.ApplyResources(Me.btnDisplay, "btnDisplay")
        Me.btnDisplay.Checked = True
        Me.btnDisplay.CheckOnClick = True
        Me.btnDisplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnDisplay.Name = "btnDisplay"
        '
        'btnNetwork
        '
        resources.ApplyResources(Me.btnNetwork, "btnNetwork")
        Me.btnNetwork.CheckOnClick = True
        Me.btnNetwork.Name = "btnNetwork"
        '
        'btnRules
        '
        resources.ApplyResources(Me.btnRules, "btnRules")
        Me.btnRules.CheckOnClick = True
        Me.btnRules.Name = "btnRules"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.ErrorProvider1.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'cboLanguage
        '
        resources.ApplyResources(Me.cboLanguage, "cboLanguage")
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProvider1.SetError(Me.cboLanguage, resources.GetString("cboLanguage.Error"))
        Me.cboLanguage.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboLanguage, CType(resources.GetObject("cboLanguage.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboLanguage, CType(resources.GetObject("cboLanguage.IconPadding"), Integer))
        Me.cboLanguage.Name = "cboLanguage"
        Me.ToolTip1.SetToolTip(Me.cboLanguage, resources.GetString("cboLanguage.ToolTip"))
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'frmPrefs
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboLanguage)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.tabPages)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "frmPrefs"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabPages.ResumeLayout(False)
        Me.tabDisplay.ResumeLayout(False)
        Me.tabDisplay.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNetwork.ResumeLayout(False)
        Me.tabNetwork.PerformLayout()
        CType(Me.txtNumMats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRules.ResumeLayout(False)
        Me.tabAllSettings.ResumeLayout(False)
        Me.tabAllSettings.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLastFirst As System.Windows.Forms.RadioButton
    Friend WithEvents btnNameFirstLast As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMinTimeBetweenMatches As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtServerPort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents tabPages As System.Windows.Forms.TabControl
    Friend WithEvents tabDisplay As System.Windows.Forms.TabPage
    Friend WithEvents tabNetwork As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabAllSettings As System.Windows.Forms.TabPage
    Friend WithEvents btnNetwork As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboWeightUnits As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents cboBackgroundType As MyControls.EnumComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBackgroundColor2 As System.Windows.Forms.Label
    Friend WithEvents lblBackgroundColor1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents btnBackgroundImage As System.Windows.Forms.Button
    Friend WithEvents txtBackgroundImage As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblAuxFGColor2 As System.Windows.Forms.Label
    Friend WithEvents lblAuxFGColor1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNumMats As System.Windows.Forms.NumericUpDown
    Friend WithEvents tabRules As System.Windows.Forms.TabPage
    Friend WithEvents PnlRulesEditor1 As JudoTimer.Messaging.pnlRulesEditor
    Friend WithEvents btnRules As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblAuxPlayer2Color As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblAuxPlayer1Color As System.Windows.Forms.Label
    Friend WithEvents lblAuxHeadBGColor As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboDoubleKOOption As MyControls.EnumComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
