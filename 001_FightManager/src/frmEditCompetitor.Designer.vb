<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditCompetitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditCompetitor))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.cboStatus = New MyControls.EnumComboBox()
        Me.cboRank = New System.Windows.Forms.ComboBox()
        Me.cboRankGeneral = New MyControls.EnumComboBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtWeight = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblRankGeneral = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblWeightUnits = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lstDivisions = New System.Windows.Forms.ListBox()
        Me.ctxMenuDivisions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCtxEditDivision = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAddDivision = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnRemoveDivision = New System.Windows.Forms.ToolStripButton()
        Me.lblRankSpecific = New System.Windows.Forms.Label()
        Me.cboType = New MyControls.EnumComboBox()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboGender = New MyControls.EnumComboBox()
        Me.btnBlueGi = New System.Windows.Forms.CheckBox()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.lblGender = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.btnAddClub = New System.Windows.Forms.Button()
        Me.lblWeight = New System.Windows.Forms.Label()
        Me.lblClub = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cboClub = New System.Windows.Forms.ComboBox()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.gbxPhoto = New System.Windows.Forms.GroupBox()
        Me.btnFlipImage = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnVideoSettings = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnStartStopVideo = New System.Windows.Forms.Button()
        Me.btnCaptureImage = New System.Windows.Forms.Button()
        Me.btnSelectPhoto = New System.Windows.Forms.Button()
        Me.txtPhotoFileName = New System.Windows.Forms.ComboBox()
        Me.cboCamera = New System.Windows.Forms.ComboBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.btnEnterMultiple = New System.Windows.Forms.CheckBox()
        Me.lblNotes = New System.Windows.Forms.GroupBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.btnShowPhoto = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelectExisting = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.bsClubs = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ctxMenuDivisions.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.gbxPhoto.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lblNotes.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsClubs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        resources.ApplyResources(Me.ToolStripContainer1, "ToolStripContainer1")
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.BottomToolStripPanel, "ToolStripContainer1.BottomToolStripPanel")
        Me.ErrorProvider1.SetError(Me.ToolStripContainer1.BottomToolStripPanel, resources.GetString("ToolStripContainer1.BottomToolStripPanel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStripContainer1.BottomToolStripPanel, CType(resources.GetObject("ToolStripContainer1.BottomToolStripPanel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStripContainer1.BottomToolStripPanel, CType(resources.GetObject("ToolStripContainer1.BottomToolStripPanel.IconPadding"), Integer))
        Me.ToolTip1.SetToolTip(Me.ToolStripContainer1.BottomToolStripPanel, resources.GetString("ToolStripContainer1.BottomToolStripPanel.ToolTip"))
        '
        'ToolStripContainer1.ContentPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.ContentPanel, "ToolStripContainer1.ContentPanel")
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cboStatus)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cboRank)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cboRankGeneral)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtEmail)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label8)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblEmail)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtWeight)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblPhone)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblRankGeneral)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtPhone)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblWeightUnits)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.GroupBox2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblRankSpecific)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cboType)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtAge)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.btnCancel)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cboGender)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.btnBlueGi)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblAge)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblGender)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtFirstName)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.btnAddClub)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblWeight)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblClub)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.btnOK)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cboClub)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblFirstName)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.gbxPhoto)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblLastName)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.btnEnterMultiple)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lblNotes)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.txtLastName)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.btnShowPhoto)
        Me.ErrorProvider1.SetError(Me.ToolStripContainer1.ContentPanel, resources.GetString("ToolStripContainer1.ContentPanel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStripContainer1.ContentPanel, CType(resources.GetObject("ToolStripContainer1.ContentPanel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStripContainer1.ContentPanel, CType(resources.GetObject("ToolStripContainer1.ContentPanel.IconPadding"), Integer))
        Me.ToolTip1.SetToolTip(Me.ToolStripContainer1.ContentPanel, resources.GetString("ToolStripContainer1.ContentPanel.ToolTip"))
        Me.ErrorProvider1.SetError(Me.ToolStripContainer1, resources.GetString("ToolStripContainer1.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStripContainer1, CType(resources.GetObject("ToolStripContainer1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStripContainer1, CType(resources.GetObject("ToolStripContainer1.IconPadding"), Integer))
        '
        'ToolStripContainer1.LeftToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.LeftToolStripPanel, "ToolStripContainer1.LeftToolStripPanel")
        Me.ErrorProvider1.SetError(Me.ToolStripContainer1.LeftToolStripPanel, resources.GetString("ToolStripContainer1.LeftToolStripPanel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStripContainer1.LeftToolStripPanel, CType(resources.GetObject("ToolStripContainer1.LeftToolStripPanel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStripContainer1.LeftToolStripPanel, CType(resources.GetObject("ToolStripContainer1.LeftToolStripPanel.IconPadding"), Integer))
        Me.ToolTip1.SetToolTip(Me.ToolStripContainer1.LeftToolStripPanel, resources.GetString("ToolStripContainer1.LeftToolStripPanel.ToolTip"))
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        '
        'ToolStripContainer1.RightToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.RightToolStripPanel, "ToolStripContainer1.RightToolStripPanel")
        Me.ErrorProvider1.SetError(Me.ToolStripContainer1.RightToolStripPanel, resources.GetString("ToolStripContainer1.RightToolStripPanel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStripContainer1.RightToolStripPanel, CType(resources.GetObject("ToolStripContainer1.RightToolStripPanel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStripContainer1.RightToolStripPanel, CType(resources.GetObject("ToolStripContainer1.RightToolStripPanel.IconPadding"), Integer))
        Me.ToolTip1.SetToolTip(Me.ToolStripContainer1.RightToolStripPanel, resources.GetString("ToolStripContainer1.RightToolStripPanel.ToolTip"))
        Me.ToolTip1.SetToolTip(Me.ToolStripContainer1, resources.GetString("ToolStripContainer1.ToolTip"))
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        resources.ApplyResources(Me.ToolStripContainer1.TopToolStripPanel, "ToolStripContainer1.TopToolStripPanel")
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ErrorProvider1.SetError(Me.ToolStripContainer1.TopToolStripPanel, resources.GetString("ToolStripContainer1.TopToolStripPanel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStripContainer1.TopToolStripPanel, CType(resources.GetObject("ToolStripContainer1.TopToolStripPanel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStripContainer1.TopToolStripPanel, CType(resources.GetObject("ToolStripContainer1.TopToolStripPanel.IconPadding"), Integer))
        Me.ToolTip1.SetToolTip(Me.ToolStripContainer1.TopToolStripPanel, resources.GetString("ToolStripContainer1.TopToolStripPanel.ToolTip"))
        '
        'cboStatus
        '
        resources.ApplyResources(Me.cboStatus, "cboStatus")
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboStatus, resources.GetString("cboStatus.Error"))
        Me.cboStatus.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboStatus, CType(resources.GetObject("cboStatus.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboStatus, CType(resources.GetObject("cboStatus.IconPadding"), Integer))
        Me.cboStatus.Items.AddRange(New Object() {resources.GetString("cboStatus.Items"), resources.GetString("cboStatus.Items1")})
        Me.cboStatus.Name = "cboStatus"
        Me.ToolTip1.SetToolTip(Me.cboStatus, resources.GetString("cboStatus.ToolTip"))
        '
        'cboRank
        '
        resources.ApplyResources(Me.cboRank, "cboRank")
        Me.cboRank.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboRank.DisplayMember = "Name"
        Me.cboRank.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ErrorProvider1.SetError(Me.cboRank, resources.GetString("cboRank.Error"))
        Me.cboRank.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboRank, CType(resources.GetObject("cboRank.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboRank, CType(resources.GetObject("cboRank.IconPadding"), Integer))
        Me.cboRank.Name = "cboRank"
        Me.ToolTip1.SetToolTip(Me.cboRank, resources.GetString("cboRank.ToolTip"))
        '
        'cboRankGeneral
        '
        resources.ApplyResources(Me.cboRankGeneral, "cboRankGeneral")
        Me.cboRankGeneral.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboRankGeneral.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRankGeneral.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboRankGeneral, resources.GetString("cboRankGeneral.Error"))
        Me.cboRankGeneral.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboRankGeneral, CType(resources.GetObject("cboRankGeneral.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboRankGeneral, CType(resources.GetObject("cboRankGeneral.IconPadding"), Integer))
        Me.cboRankGeneral.Name = "cboRankGeneral"
        Me.ToolTip1.SetToolTip(Me.cboRankGeneral, resources.GetString("cboRankGeneral.ToolTip"))
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.ErrorProvider1.SetError(Me.txtEmail, resources.GetString("txtEmail.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtEmail, CType(resources.GetObject("txtEmail.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtEmail, CType(resources.GetObject("txtEmail.IconPadding"), Integer))
        Me.txtEmail.Name = "txtEmail"
        Me.ToolTip1.SetToolTip(Me.txtEmail, resources.GetString("txtEmail.ToolTip"))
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
        'lblEmail
        '
        resources.ApplyResources(Me.lblEmail, "lblEmail")
        Me.ErrorProvider1.SetError(Me.lblEmail, resources.GetString("lblEmail.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblEmail, CType(resources.GetObject("lblEmail.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblEmail, CType(resources.GetObject("lblEmail.IconPadding"), Integer))
        Me.lblEmail.Name = "lblEmail"
        Me.ToolTip1.SetToolTip(Me.lblEmail, resources.GetString("lblEmail.ToolTip"))
        '
        'txtWeight
        '
        resources.ApplyResources(Me.txtWeight, "txtWeight")
        Me.ErrorProvider1.SetError(Me.txtWeight, resources.GetString("txtWeight.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtWeight, CType(resources.GetObject("txtWeight.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtWeight, CType(resources.GetObject("txtWeight.IconPadding"), Integer))
        Me.txtWeight.Name = "txtWeight"
        Me.ToolTip1.SetToolTip(Me.txtWeight, resources.GetString("txtWeight.ToolTip"))
        '
        'lblPhone
        '
        resources.ApplyResources(Me.lblPhone, "lblPhone")
        Me.ErrorProvider1.SetError(Me.lblPhone, resources.GetString("lblPhone.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblPhone, CType(resources.GetObject("lblPhone.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblPhone, CType(resources.GetObject("lblPhone.IconPadding"), Integer))
        Me.lblPhone.Name = "lblPhone"
        Me.ToolTip1.SetToolTip(Me.lblPhone, resources.GetString("lblPhone.ToolTip"))
        '
        'lblRankGeneral
        '
        resources.ApplyResources(Me.lblRankGeneral, "lblRankGeneral")
        Me.ErrorProvider1.SetError(Me.lblRankGeneral, resources.GetString("lblRankGeneral.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblRankGeneral, CType(resources.GetObject("lblRankGeneral.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblRankGeneral, CType(resources.GetObject("lblRankGeneral.IconPadding"), Integer))
        Me.lblRankGeneral.Name = "lblRankGeneral"
        Me.ToolTip1.SetToolTip(Me.lblRankGeneral, resources.GetString("lblRankGeneral.ToolTip"))
        '
        'txtPhone
        '
        resources.ApplyResources(Me.txtPhone, "txtPhone")
        Me.ErrorProvider1.SetError(Me.txtPhone, resources.GetString("txtPhone.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtPhone, CType(resources.GetObject("txtPhone.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtPhone, CType(resources.GetObject("txtPhone.IconPadding"), Integer))
        Me.txtPhone.Name = "txtPhone"
        Me.ToolTip1.SetToolTip(Me.txtPhone, resources.GetString("txtPhone.ToolTip"))
        '
        'lblWeightUnits
        '
        resources.ApplyResources(Me.lblWeightUnits, "lblWeightUnits")
        Me.lblWeightUnits.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "WeightUnits", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ErrorProvider1.SetError(Me.lblWeightUnits, resources.GetString("lblWeightUnits.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblWeightUnits, CType(resources.GetObject("lblWeightUnits.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblWeightUnits, CType(resources.GetObject("lblWeightUnits.IconPadding"), Integer))
        Me.lblWeightUnits.Name = "lblWeightUnits"
        Me.lblWeightUnits.Text = My.MySettings.Default.WeightUnits
        Me.ToolTip1.SetToolTip(Me.lblWeightUnits, resources.GetString("lblWeightUnits.ToolTip"))
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.lstDivisions)
        Me.GroupBox2.Controls.Add(Me.ToolStrip1)
        Me.ErrorProvider1.SetError(Me.GroupBox2, resources.GetString("GroupBox2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.GroupBox2, CType(resources.GetObject("GroupBox2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.GroupBox2, CType(resources.GetObject("GroupBox2.IconPadding"), Integer))
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'lstDivisions
        '
        resources.ApplyResources(Me.lstDivisions, "lstDivisions")
        Me.lstDivisions.ContextMenuStrip = Me.ctxMenuDivisions
        Me.lstDivisions.DisplayMember = "Description"
        Me.ErrorProvider1.SetError(Me.lstDivisions, resources.GetString("lstDivisions.Error"))
        Me.lstDivisions.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.lstDivisions, CType(resources.GetObject("lstDivisions.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lstDivisions, CType(resources.GetObject("lstDivisions.IconPadding"), Integer))
        Me.lstDivisions.Name = "lstDivisions"
        Me.ToolTip1.SetToolTip(Me.lstDivisions, resources.GetString("lstDivisions.ToolTip"))
        '
        'ctxMenuDivisions
        '
        resources.ApplyResources(Me.ctxMenuDivisions, "ctxMenuDivisions")
        Me.ErrorProvider1.SetError(Me.ctxMenuDivisions, resources.GetString("ctxMenuDivisions.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.ctxMenuDivisions, CType(resources.GetObject("ctxMenuDivisions.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ctxMenuDivisions, CType(resources.GetObject("ctxMenuDivisions.IconPadding"), Integer))
        Me.ctxMenuDivisions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCtxEditDivision})
        Me.ctxMenuDivisions.Name = "ctxMenuDivisions"
        Me.ToolTip1.SetToolTip(Me.ctxMenuDivisions, resources.GetString("ctxMenuDivisions.ToolTip"))
        '
        'mnuCtxEditDivision
        '
        resources.ApplyResources(Me.mnuCtxEditDivision, "mnuCtxEditDivision")
        Me.mnuCtxEditDivision.Name = "mnuCtxEditDivision"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ErrorProvider1.SetError(Me.ToolStrip1, resources.GetString("ToolStrip1.Error"))
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ErrorProvider1.SetIconAlignment(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.IconPadding"), Integer))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddDivision, Me.btnRemoveDivision})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolTip1.SetToolTip(Me.ToolStrip1, resources.GetString("ToolStrip1.ToolTip"))
        '
        'btnAddDivision
        '
        resources.ApplyResources(Me.btnAddDivision, "btnAddDivision")
        Me.btnAddDivision.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddDivision.Name = "btnAddDivision"
        '
        'btnRemoveDivision
        '
        resources.ApplyResources(Me.btnRemoveDivision, "btnRemoveDivision")
        Me.btnRemoveDivision.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRemoveDivision.Name = "btnRemoveDivision"
        '
        'lblRankSpecific
        '
        resources.ApplyResources(Me.lblRankSpecific, "lblRankSpecific")
        Me.ErrorProvider1.SetError(Me.lblRankSpecific, resources.GetString("lblRankSpecific.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblRankSpecific, CType(resources.GetObject("lblRankSpecific.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblRankSpecific, CType(resources.GetObject("lblRankSpecific.IconPadding"), Integer))
        Me.lblRankSpecific.Name = "lblRankSpecific"
        Me.ToolTip1.SetToolTip(Me.lblRankSpecific, resources.GetString("lblRankSpecific.ToolTip"))
        '
        'cboType
        '
        resources.ApplyResources(Me.cboType, "cboType")
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboType, resources.GetString("cboType.Error"))
        Me.cboType.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboType, CType(resources.GetObject("cboType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboType, CType(resources.GetObject("cboType.IconPadding"), Integer))
        Me.cboType.Items.AddRange(New Object() {resources.GetString("cboType.Items"), resources.GetString("cboType.Items1")})
        Me.cboType.Name = "cboType"
        Me.ToolTip1.SetToolTip(Me.cboType, resources.GetString("cboType.ToolTip"))
        '
        'txtAge
        '
        resources.ApplyResources(Me.txtAge, "txtAge")
        Me.ErrorProvider1.SetError(Me.txtAge, resources.GetString("txtAge.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtAge, CType(resources.GetObject("txtAge.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtAge, CType(resources.GetObject("txtAge.IconPadding"), Integer))
        Me.txtAge.Name = "txtAge"
        Me.ToolTip1.SetToolTip(Me.txtAge, resources.GetString("txtAge.ToolTip"))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ErrorProvider1.SetError(Me.btnCancel, resources.GetString("btnCancel.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnCancel, CType(resources.GetObject("btnCancel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnCancel, CType(resources.GetObject("btnCancel.IconPadding"), Integer))
        Me.btnCancel.Name = "btnCancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboGender
        '
        resources.ApplyResources(Me.cboGender, "cboGender")
        Me.cboGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGender.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboGender, resources.GetString("cboGender.Error"))
        Me.cboGender.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboGender, CType(resources.GetObject("cboGender.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboGender, CType(resources.GetObject("cboGender.IconPadding"), Integer))
        Me.cboGender.Name = "cboGender"
        Me.ToolTip1.SetToolTip(Me.cboGender, resources.GetString("cboGender.ToolTip"))
        '
        'btnBlueGi
        '
        resources.ApplyResources(Me.btnBlueGi, "btnBlueGi")
        Me.ErrorProvider1.SetError(Me.btnBlueGi, resources.GetString("btnBlueGi.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnBlueGi, CType(resources.GetObject("btnBlueGi.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnBlueGi, CType(resources.GetObject("btnBlueGi.IconPadding"), Integer))
        Me.btnBlueGi.Name = "btnBlueGi"
        Me.ToolTip1.SetToolTip(Me.btnBlueGi, resources.GetString("btnBlueGi.ToolTip"))
        Me.btnBlueGi.UseVisualStyleBackColor = True
        '
        'lblAge
        '
        resources.ApplyResources(Me.lblAge, "lblAge")
        Me.ErrorProvider1.SetError(Me.lblAge, resources.GetString("lblAge.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblAge, CType(resources.GetObject("lblAge.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblAge, CType(resources.GetObject("lblAge.IconPadding"), Integer))
        Me.lblAge.Name = "lblAge"
        Me.ToolTip1.SetToolTip(Me.lblAge, resources.GetString("lblAge.ToolTip"))
        '
        'lblGender
        '
        resources.ApplyResources(Me.lblGender, "lblGender")
        Me.ErrorProvider1.SetError(Me.lblGender, resources.GetString("lblGender.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblGender, CType(resources.GetObject("lblGender.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblGender, CType(resources.GetObject("lblGender.IconPadding"), Integer))
        Me.lblGender.Name = "lblGender"
        Me.ToolTip1.SetToolTip(Me.lblGender, resources.GetString("lblGender.ToolTip"))
        '
        'txtFirstName
        '
        resources.ApplyResources(Me.txtFirstName, "txtFirstName")
        Me.ErrorProvider1.SetError(Me.txtFirstName, resources.GetString("txtFirstName.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtFirstName, CType(resources.GetObject("txtFirstName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtFirstName, CType(resources.GetObject("txtFirstName.IconPadding"), Integer))
        Me.txtFirstName.Name = "txtFirstName"
        Me.ToolTip1.SetToolTip(Me.txtFirstName, resources.GetString("txtFirstName.ToolTip"))
        '
        'btnAddClub
        '
        resources.ApplyResources(Me.btnAddClub, "btnAddClub")
        Me.ErrorProvider1.SetError(Me.btnAddClub, resources.GetString("btnAddClub.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnAddClub, CType(resources.GetObject("btnAddClub.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnAddClub, CType(resources.GetObject("btnAddClub.IconPadding"), Integer))
        Me.btnAddClub.Name = "btnAddClub"
        Me.ToolTip1.SetToolTip(Me.btnAddClub, resources.GetString("btnAddClub.ToolTip"))
        Me.btnAddClub.UseVisualStyleBackColor = True
        '
        'lblWeight
        '
        resources.ApplyResources(Me.lblWeight, "lblWeight")
        Me.ErrorProvider1.SetError(Me.lblWeight, resources.GetString("lblWeight.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblWeight, CType(resources.GetObject("lblWeight.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblWeight, CType(resources.GetObject("lblWeight.IconPadding"), Integer))
        Me.lblWeight.Name = "lblWeight"
        Me.ToolTip1.SetToolTip(Me.lblWeight, resources.GetString("lblWeight.ToolTip"))
        '
        'lblClub
        '
        resources.ApplyResources(Me.lblClub, "lblClub")
        Me.ErrorProvider1.SetError(Me.lblClub, resources.GetString("lblClub.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblClub, CType(resources.GetObject("lblClub.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblClub, CType(resources.GetObject("lblClub.IconPadding"), Integer))
        Me.lblClub.Name = "lblClub"
        Me.ToolTip1.SetToolTip(Me.lblClub, resources.GetString("lblClub.ToolTip"))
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
        'cboClub
        '
        resources.ApplyResources(Me.cboClub, "cboClub")
        Me.cboClub.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ErrorProvider1.SetError(Me.cboClub, resources.GetString("cboClub.Error"))
        Me.cboClub.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboClub, CType(resources.GetObject("cboClub.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboClub, CType(resources.GetObject("cboClub.IconPadding"), Integer))
        Me.cboClub.Name = "cboClub"
        Me.ToolTip1.SetToolTip(Me.cboClub, resources.GetString("cboClub.ToolTip"))
        '
        'lblFirstName
        '
        resources.ApplyResources(Me.lblFirstName, "lblFirstName")
        Me.ErrorProvider1.SetError(Me.lblFirstName, resources.GetString("lblFirstName.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblFirstName, CType(resources.GetObject("lblFirstName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblFirstName, CType(resources.GetObject("lblFirstName.IconPadding"), Integer))
        Me.lblFirstName.Name = "lblFirstName"
        Me.ToolTip1.SetToolTip(Me.lblFirstName, resources.GetString("lblFirstName.ToolTip"))
        '
        'gbxPhoto
        '
        resources.ApplyResources(Me.gbxPhoto, "gbxPhoto")
        Me.gbxPhoto.Controls.Add(Me.btnFlipImage)
        Me.gbxPhoto.Controls.Add(Me.Label11)
        Me.gbxPhoto.Controls.Add(Me.btnVideoSettings)
        Me.gbxPhoto.Controls.Add(Me.PictureBox1)
        Me.gbxPhoto.Controls.Add(Me.btnStartStopVideo)
        Me.gbxPhoto.Controls.Add(Me.btnCaptureImage)
        Me.gbxPhoto.Controls.Add(Me.btnSelectPhoto)
        Me.gbxPhoto.Controls.Add(Me.txtPhotoFileName)
        Me.gbxPhoto.Controls.Add(Me.cboCamera)
        Me.ErrorProvider1.SetError(Me.gbxPhoto, resources.GetString("gbxPhoto.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.gbxPhoto, CType(resources.GetObject("gbxPhoto.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.gbxPhoto, CType(resources.GetObject("gbxPhoto.IconPadding"), Integer))
        Me.gbxPhoto.Name = "gbxPhoto"
        Me.gbxPhoto.TabStop = False
        Me.ToolTip1.SetToolTip(Me.gbxPhoto, resources.GetString("gbxPhoto.ToolTip"))
        '
        'btnFlipImage
        '
        resources.ApplyResources(Me.btnFlipImage, "btnFlipImage")
        Me.ErrorProvider1.SetError(Me.btnFlipImage, resources.GetString("btnFlipImage.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnFlipImage, CType(resources.GetObject("btnFlipImage.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnFlipImage, CType(resources.GetObject("btnFlipImage.IconPadding"), Integer))
        Me.btnFlipImage.Name = "btnFlipImage"
        Me.ToolTip1.SetToolTip(Me.btnFlipImage, resources.GetString("btnFlipImage.ToolTip"))
        Me.btnFlipImage.UseVisualStyleBackColor = True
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
        'btnVideoSettings
        '
        resources.ApplyResources(Me.btnVideoSettings, "btnVideoSettings")
        Me.ErrorProvider1.SetError(Me.btnVideoSettings, resources.GetString("btnVideoSettings.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnVideoSettings, CType(resources.GetObject("btnVideoSettings.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnVideoSettings, CType(resources.GetObject("btnVideoSettings.IconPadding"), Integer))
        Me.btnVideoSettings.Name = "btnVideoSettings"
        Me.ToolTip1.SetToolTip(Me.btnVideoSettings, resources.GetString("btnVideoSettings.ToolTip"))
        Me.btnVideoSettings.UseVisualStyleBackColor = True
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
        'btnStartStopVideo
        '
        resources.ApplyResources(Me.btnStartStopVideo, "btnStartStopVideo")
        Me.ErrorProvider1.SetError(Me.btnStartStopVideo, resources.GetString("btnStartStopVideo.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnStartStopVideo, CType(resources.GetObject("btnStartStopVideo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnStartStopVideo, CType(resources.GetObject("btnStartStopVideo.IconPadding"), Integer))
        Me.btnStartStopVideo.Name = "btnStartStopVideo"
        Me.ToolTip1.SetToolTip(Me.btnStartStopVideo, resources.GetString("btnStartStopVideo.ToolTip"))
        Me.btnStartStopVideo.UseVisualStyleBackColor = True
        '
        'btnCaptureImage
        '
        resources.ApplyResources(Me.btnCaptureImage, "btnCaptureImage")
        Me.ErrorProvider1.SetError(Me.btnCaptureImage, resources.GetString("btnCaptureImage.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnCaptureImage, CType(resources.GetObject("btnCaptureImage.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnCaptureImage, CType(resources.GetObject("btnCaptureImage.IconPadding"), Integer))
        Me.btnCaptureImage.Name = "btnCaptureImage"
        Me.ToolTip1.SetToolTip(Me.btnCaptureImage, resources.GetString("btnCaptureImage.ToolTip"))
        Me.btnCaptureImage.UseVisualStyleBackColor = True
        '
        'btnSelectPhoto
        '
        resources.ApplyResources(Me.btnSelectPhoto, "btnSelectPhoto")
        Me.ErrorProvider1.SetError(Me.btnSelectPhoto, resources.GetString("btnSelectPhoto.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnSelectPhoto, CType(resources.GetObject("btnSelectPhoto.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnSelectPhoto, CType(resources.GetObject("btnSelectPhoto.IconPadding"), Integer))
        Me.btnSelectPhoto.Name = "btnSelectPhoto"
        Me.ToolTip1.SetToolTip(Me.btnSelectPhoto, resources.GetString("btnSelectPhoto.ToolTip"))
        Me.btnSelectPhoto.UseVisualStyleBackColor = True
        '
        'txtPhotoFileName
        '
        resources.ApplyResources(Me.txtPhotoFileName, "txtPhotoFileName")
        Me.txtPhotoFileName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.ErrorProvider1.SetError(Me.txtPhotoFileName, resources.GetString("txtPhotoFileName.Error"))
        Me.txtPhotoFileName.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.txtPhotoFileName, CType(resources.GetObject("txtPhotoFileName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtPhotoFileName, CType(resources.GetObject("txtPhotoFileName.IconPadding"), Integer))
        Me.txtPhotoFileName.Name = "txtPhotoFileName"
        Me.ToolTip1.SetToolTip(Me.txtPhotoFileName, resources.GetString("txtPhotoFileName.ToolTip"))
        '
        'cboCamera
        '
        resources.ApplyResources(Me.cboCamera, "cboCamera")
        Me.cboCamera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProvider1.SetError(Me.cboCamera, resources.GetString("cboCamera.Error"))
        Me.cboCamera.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboCamera, CType(resources.GetObject("cboCamera.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboCamera, CType(resources.GetObject("cboCamera.IconPadding"), Integer))
        Me.cboCamera.Name = "cboCamera"
        Me.ToolTip1.SetToolTip(Me.cboCamera, resources.GetString("cboCamera.ToolTip"))
        '
        'lblLastName
        '
        resources.ApplyResources(Me.lblLastName, "lblLastName")
        Me.ErrorProvider1.SetError(Me.lblLastName, resources.GetString("lblLastName.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblLastName, CType(resources.GetObject("lblLastName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblLastName, CType(resources.GetObject("lblLastName.IconPadding"), Integer))
        Me.lblLastName.Name = "lblLastName"
        Me.ToolTip1.SetToolTip(Me.lblLastName, resources.GetString("lblLastName.ToolTip"))
        '
        'btnEnterMultiple
        '
        resources.ApplyResources(Me.btnEnterMultiple, "btnEnterMultiple")
        Me.ErrorProvider1.SetError(Me.btnEnterMultiple, resources.GetString("btnEnterMultiple.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnEnterMultiple, CType(resources.GetObject("btnEnterMultiple.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnEnterMultiple, CType(resources.GetObject("btnEnterMultiple.IconPadding"), Integer))
        Me.btnEnterMultiple.Name = "btnEnterMultiple"
        Me.ToolTip1.SetToolTip(Me.btnEnterMultiple, resources.GetString("btnEnterMultiple.ToolTip"))
        Me.btnEnterMultiple.UseVisualStyleBackColor = True
        '
        'lblNotes
        '
        resources.ApplyResources(Me.lblNotes, "lblNotes")
        Me.lblNotes.Controls.Add(Me.txtNotes)
        Me.ErrorProvider1.SetError(Me.lblNotes, resources.GetString("lblNotes.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblNotes, CType(resources.GetObject("lblNotes.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblNotes, CType(resources.GetObject("lblNotes.IconPadding"), Integer))
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lblNotes, resources.GetString("lblNotes.ToolTip"))
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.ErrorProvider1.SetError(Me.txtNotes, resources.GetString("txtNotes.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtNotes, CType(resources.GetObject("txtNotes.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtNotes, CType(resources.GetObject("txtNotes.IconPadding"), Integer))
        Me.txtNotes.Name = "txtNotes"
        Me.ToolTip1.SetToolTip(Me.txtNotes, resources.GetString("txtNotes.ToolTip"))
        '
        'txtLastName
        '
        resources.ApplyResources(Me.txtLastName, "txtLastName")
        Me.ErrorProvider1.SetError(Me.txtLastName, resources.GetString("txtLastName.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtLastName, CType(resources.GetObject("txtLastName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtLastName, CType(resources.GetObject("txtLastName.IconPadding"), Integer))
        Me.txtLastName.Name = "txtLastName"
        Me.ToolTip1.SetToolTip(Me.txtLastName, resources.GetString("txtLastName.ToolTip"))
        '
        'btnShowPhoto
        '
        resources.ApplyResources(Me.btnShowPhoto, "btnShowPhoto")
        Me.ErrorProvider1.SetError(Me.btnShowPhoto, resources.GetString("btnShowPhoto.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnShowPhoto, CType(resources.GetObject("btnShowPhoto.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnShowPhoto, CType(resources.GetObject("btnShowPhoto.IconPadding"), Integer))
        Me.btnShowPhoto.Name = "btnShowPhoto"
        Me.ToolTip1.SetToolTip(Me.btnShowPhoto, resources.GetString("btnShowPhoto.ToolTip"))
        Me.btnShowPhoto.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolTip1.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        '
        'FileToolStripMenuItem
        '
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectExisting, Me.ToolStripMenuItem1, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'mnuSelectExisting
        '
        resources.ApplyResources(Me.mnuSelectExisting, "mnuSelectExisting")
        Me.mnuSelectExisting.Name = "mnuSelectExisting"
        '
        'ToolStripMenuItem1
        '
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'mnuExit
        '
        resources.ApplyResources(Me.mnuExit, "mnuExit")
        Me.mnuExit.Name = "mnuExit"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "new.png")
        Me.ImageList1.Images.SetKeyName(1, "error.png")
        Me.ImageList1.Images.SetKeyName(2, "group.png")
        Me.ImageList1.Images.SetKeyName(3, "houses.png")
        '
        'frmEditCompetitor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditCompetitor"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ctxMenuDivisions.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbxPhoto.ResumeLayout(False)
        Me.gbxPhoto.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lblNotes.ResumeLayout(False)
        Me.lblNotes.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsClubs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents lblEmail As Label
    Friend WithEvents txtWeight As TextBox
    Friend WithEvents lblPhone As Label
    Friend WithEvents lblRankGeneral As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents lblWeightUnits As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lstDivisions As ListBox
    Friend WithEvents ctxMenuDivisions As ContextMenuStrip
    Friend WithEvents mnuCtxEditDivision As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnAddDivision As ToolStripDropDownButton
    Friend WithEvents btnRemoveDivision As ToolStripButton
    Friend WithEvents lblRankSpecific As Label
    Friend WithEvents cboType As MyControls.EnumComboBox
    Friend WithEvents txtAge As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents cboRank As ComboBox
    Friend WithEvents cboGender As MyControls.EnumComboBox
    Friend WithEvents btnBlueGi As CheckBox
    Friend WithEvents lblAge As Label
    Friend WithEvents lblGender As Label
    Friend WithEvents txtFirstName As TextBox
    Friend WithEvents btnAddClub As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblWeight As Label
    Friend WithEvents lblClub As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents cboClub As ComboBox
    Friend WithEvents lblFirstName As Label
    Friend WithEvents gbxPhoto As GroupBox
    Friend WithEvents btnFlipImage As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents btnVideoSettings As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btnStartStopVideo As Button
    Friend WithEvents btnCaptureImage As Button
    Friend WithEvents btnSelectPhoto As Button
    Friend WithEvents txtPhotoFileName As ComboBox
    Friend WithEvents cboCamera As ComboBox
    Friend WithEvents lblLastName As Label
    Friend WithEvents btnEnterMultiple As CheckBox
    Friend WithEvents cboRankGeneral As MyControls.EnumComboBox
    Friend WithEvents lblNotes As GroupBox
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents txtLastName As TextBox
    Friend WithEvents btnShowPhoto As CheckBox
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents bsClubs As BindingSource
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuSelectExisting As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents BindingSource1 As BindingSource
    Friend WithEvents cboStatus As MyControls.EnumComboBox
End Class
