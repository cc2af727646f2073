<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditDivision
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditDivision))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboAgeGroup = New System.Windows.Forms.ComboBox
        Me.txtMinAge = New System.Windows.Forms.TextBox
        Me.txtMaxAge = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMaxWeight = New System.Windows.Forms.TextBox
        Me.txtMinWeight = New System.Windows.Forms.TextBox
        Me.cboWeight = New System.Windows.Forms.ComboBox
        Me.cboGender = New MyControls.EnumComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboRank = New MyControls.EnumComboBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cboBracketType = New MyControls.EnumComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboRules = New System.Windows.Forms.ComboBox
        Me.cboDivType = New MyControls.EnumComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnSetupMatches = New System.Windows.Forms.Button
        Me.lblMat = New System.Windows.Forms.Label
        Me.cboMat = New System.Windows.Forms.ComboBox
        Me.chkNoGi = New System.Windows.Forms.CheckBox
        Me.chkEnterMultiple = New System.Windows.Forms.CheckBox
        Me.btnWeights = New System.Windows.Forms.Button
        Me.chkMultiWeights = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        'cboAgeGroup
        '
        resources.ApplyResources(Me.cboAgeGroup, "cboAgeGroup")
        Me.cboAgeGroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ErrorProvider1.SetError(Me.cboAgeGroup, resources.GetString("cboAgeGroup.Error"))
        Me.cboAgeGroup.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboAgeGroup, CType(resources.GetObject("cboAgeGroup.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboAgeGroup, CType(resources.GetObject("cboAgeGroup.IconPadding"), Integer))
        Me.cboAgeGroup.Name = "cboAgeGroup"
        Me.ToolTip1.SetToolTip(Me.cboAgeGroup, resources.GetString("cboAgeGroup.ToolTip"))
        '
        'txtMinAge
        '
        resources.ApplyResources(Me.txtMinAge, "txtMinAge")
        Me.ErrorProvider1.SetError(Me.txtMinAge, resources.GetString("txtMinAge.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtMinAge, CType(resources.GetObject("txtMinAge.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtMinAge, CType(resources.GetObject("txtMinAge.IconPadding"), Integer))
        Me.txtMinAge.Name = "txtMinAge"
        Me.ToolTip1.SetToolTip(Me.txtMinAge, resources.GetString("txtMinAge.ToolTip"))
        '
        'txtMaxAge
        '
        resources.ApplyResources(Me.txtMaxAge, "txtMaxAge")
        Me.ErrorProvider1.SetError(Me.txtMaxAge, resources.GetString("txtMaxAge.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtMaxAge, CType(resources.GetObject("txtMaxAge.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtMaxAge, CType(resources.GetObject("txtMaxAge.IconPadding"), Integer))
        Me.txtMaxAge.Name = "txtMaxAge"
        Me.ToolTip1.SetToolTip(Me.txtMaxAge, resources.GetString("txtMaxAge.ToolTip"))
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
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProvider1.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'txtMaxWeight
        '
        resources.ApplyResources(Me.txtMaxWeight, "txtMaxWeight")
        Me.ErrorProvider1.SetError(Me.txtMaxWeight, resources.GetString("txtMaxWeight.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtMaxWeight, CType(resources.GetObject("txtMaxWeight.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtMaxWeight, CType(resources.GetObject("txtMaxWeight.IconPadding"), Integer))
        Me.txtMaxWeight.Name = "txtMaxWeight"
        Me.ToolTip1.SetToolTip(Me.txtMaxWeight, resources.GetString("txtMaxWeight.ToolTip"))
        '
        'txtMinWeight
        '
        resources.ApplyResources(Me.txtMinWeight, "txtMinWeight")
        Me.ErrorProvider1.SetError(Me.txtMinWeight, resources.GetString("txtMinWeight.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtMinWeight, CType(resources.GetObject("txtMinWeight.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtMinWeight, CType(resources.GetObject("txtMinWeight.IconPadding"), Integer))
        Me.txtMinWeight.Name = "txtMinWeight"
        Me.ToolTip1.SetToolTip(Me.txtMinWeight, resources.GetString("txtMinWeight.ToolTip"))
        '
        'cboWeight
        '
        resources.ApplyResources(Me.cboWeight, "cboWeight")
        Me.cboWeight.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ErrorProvider1.SetError(Me.cboWeight, resources.GetString("cboWeight.Error"))
        Me.cboWeight.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboWeight, CType(resources.GetObject("cboWeight.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboWeight, CType(resources.GetObject("cboWeight.IconPadding"), Integer))
        Me.cboWeight.Name = "cboWeight"
        Me.ToolTip1.SetToolTip(Me.cboWeight, resources.GetString("cboWeight.ToolTip"))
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
        Me.cboGender.Items.AddRange(New Object() {resources.GetString("cboGender.Items"), resources.GetString("cboGender.Items1"), resources.GetString("cboGender.Items2")})
        Me.cboGender.Name = "cboGender"
        Me.ToolTip1.SetToolTip(Me.cboGender, resources.GetString("cboGender.ToolTip"))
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.ErrorProvider1.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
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
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.ErrorProvider1.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'txtDesc
        '
        resources.ApplyResources(Me.txtDesc, "txtDesc")
        Me.ErrorProvider1.SetError(Me.txtDesc, resources.GetString("txtDesc.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.txtDesc, CType(resources.GetObject("txtDesc.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.txtDesc, CType(resources.GetObject("txtDesc.IconPadding"), Integer))
        Me.txtDesc.Name = "txtDesc"
        Me.ToolTip1.SetToolTip(Me.txtDesc, resources.GetString("txtDesc.ToolTip"))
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
        'cboRank
        '
        resources.ApplyResources(Me.cboRank, "cboRank")
        Me.cboRank.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboRank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRank.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboRank, resources.GetString("cboRank.Error"))
        Me.cboRank.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboRank, CType(resources.GetObject("cboRank.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboRank, CType(resources.GetObject("cboRank.IconPadding"), Integer))
        Me.cboRank.Name = "cboRank"
        Me.ToolTip1.SetToolTip(Me.cboRank, resources.GetString("cboRank.ToolTip"))
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'cboBracketType
        '
        resources.ApplyResources(Me.cboBracketType, "cboBracketType")
        Me.cboBracketType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboBracketType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBracketType.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboBracketType, resources.GetString("cboBracketType.Error"))
        Me.cboBracketType.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboBracketType, CType(resources.GetObject("cboBracketType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboBracketType, CType(resources.GetObject("cboBracketType.IconPadding"), Integer))
        Me.cboBracketType.Name = "cboBracketType"
        Me.ToolTip1.SetToolTip(Me.cboBracketType, resources.GetString("cboBracketType.ToolTip"))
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
        'cboRules
        '
        resources.ApplyResources(Me.cboRules, "cboRules")
        Me.cboRules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProvider1.SetError(Me.cboRules, resources.GetString("cboRules.Error"))
        Me.cboRules.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboRules, CType(resources.GetObject("cboRules.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboRules, CType(resources.GetObject("cboRules.IconPadding"), Integer))
        Me.cboRules.Name = "cboRules"
        Me.cboRules.Sorted = True
        Me.ToolTip1.SetToolTip(Me.cboRules, resources.GetString("cboRules.ToolTip"))
        '
        'cboDivType
        '
        resources.ApplyResources(Me.cboDivType, "cboDivType")
        Me.cboDivType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDivType.EnumType = Nothing
        Me.ErrorProvider1.SetError(Me.cboDivType, resources.GetString("cboDivType.Error"))
        Me.cboDivType.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboDivType, CType(resources.GetObject("cboDivType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboDivType, CType(resources.GetObject("cboDivType.IconPadding"), Integer))
        Me.cboDivType.Items.AddRange(New Object() {resources.GetString("cboDivType.Items"), resources.GetString("cboDivType.Items1")})
        Me.cboDivType.Name = "cboDivType"
        Me.ToolTip1.SetToolTip(Me.cboDivType, resources.GetString("cboDivType.ToolTip"))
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
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.ErrorProvider1.SetError(Me.Label10, resources.GetString("Label10.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.Label10, CType(resources.GetObject("Label10.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.Label10, CType(resources.GetObject("Label10.IconPadding"), Integer))
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'btnSetupMatches
        '
        resources.ApplyResources(Me.btnSetupMatches, "btnSetupMatches")
        Me.ErrorProvider1.SetError(Me.btnSetupMatches, resources.GetString("btnSetupMatches.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnSetupMatches, CType(resources.GetObject("btnSetupMatches.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnSetupMatches, CType(resources.GetObject("btnSetupMatches.IconPadding"), Integer))
        Me.btnSetupMatches.Name = "btnSetupMatches"
        Me.ToolTip1.SetToolTip(Me.btnSetupMatches, resources.GetString("btnSetupMatches.ToolTip"))
        Me.btnSetupMatches.UseVisualStyleBackColor = True
        '
        'lblMat
        '
        resources.ApplyResources(Me.lblMat, "lblMat")
        Me.ErrorProvider1.SetError(Me.lblMat, resources.GetString("lblMat.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.lblMat, CType(resources.GetObject("lblMat.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.lblMat, CType(resources.GetObject("lblMat.IconPadding"), Integer))
        Me.lblMat.Name = "lblMat"
        Me.ToolTip1.SetToolTip(Me.lblMat, resources.GetString("lblMat.ToolTip"))
        '
        'cboMat
        '
        resources.ApplyResources(Me.cboMat, "cboMat")
        Me.cboMat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProvider1.SetError(Me.cboMat, resources.GetString("cboMat.Error"))
        Me.cboMat.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cboMat, CType(resources.GetObject("cboMat.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.cboMat, CType(resources.GetObject("cboMat.IconPadding"), Integer))
        Me.cboMat.Name = "cboMat"
        Me.ToolTip1.SetToolTip(Me.cboMat, resources.GetString("cboMat.ToolTip"))
        '
        'chkNoGi
        '
        resources.ApplyResources(Me.chkNoGi, "chkNoGi")
        Me.ErrorProvider1.SetError(Me.chkNoGi, resources.GetString("chkNoGi.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkNoGi, CType(resources.GetObject("chkNoGi.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkNoGi, CType(resources.GetObject("chkNoGi.IconPadding"), Integer))
        Me.chkNoGi.Name = "chkNoGi"
        Me.ToolTip1.SetToolTip(Me.chkNoGi, resources.GetString("chkNoGi.ToolTip"))
        Me.chkNoGi.UseVisualStyleBackColor = True
        '
        'chkEnterMultiple
        '
        resources.ApplyResources(Me.chkEnterMultiple, "chkEnterMultiple")
        Me.ErrorProvider1.SetError(Me.chkEnterMultiple, resources.GetString("chkEnterMultiple.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkEnterMultiple, CType(resources.GetObject("chkEnterMultiple.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkEnterMultiple, CType(resources.GetObject("chkEnterMultiple.IconPadding"), Integer))
        Me.chkEnterMultiple.Name = "chkEnterMultiple"
        Me.ToolTip1.SetToolTip(Me.chkEnterMultiple, resources.GetString("chkEnterMultiple.ToolTip"))
        Me.chkEnterMultiple.UseVisualStyleBackColor = True
        '
        'btnWeights
        '
        resources.ApplyResources(Me.btnWeights, "btnWeights")
        Me.ErrorProvider1.SetError(Me.btnWeights, resources.GetString("btnWeights.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.btnWeights, CType(resources.GetObject("btnWeights.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.btnWeights, CType(resources.GetObject("btnWeights.IconPadding"), Integer))
        Me.btnWeights.Name = "btnWeights"
        Me.ToolTip1.SetToolTip(Me.btnWeights, resources.GetString("btnWeights.ToolTip"))
        Me.btnWeights.UseVisualStyleBackColor = True
        '
        'chkMultiWeights
        '
        resources.ApplyResources(Me.chkMultiWeights, "chkMultiWeights")
        Me.ErrorProvider1.SetError(Me.chkMultiWeights, resources.GetString("chkMultiWeights.Error"))
        Me.ErrorProvider1.SetIconAlignment(Me.chkMultiWeights, CType(resources.GetObject("chkMultiWeights.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProvider1.SetIconPadding(Me.chkMultiWeights, CType(resources.GetObject("chkMultiWeights.IconPadding"), Integer))
        Me.chkMultiWeights.Name = "chkMultiWeights"
        Me.ToolTip1.SetToolTip(Me.chkMultiWeights, resources.GetString("chkMultiWeights.ToolTip"))
        Me.chkMultiWeights.UseVisualStyleBackColor = True
        '
        'frmEditDivision
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkMultiWeights)
        Me.Controls.Add(Me.btnWeights)
        Me.Controls.Add(Me.chkEnterMultiple)
        Me.Controls.Add(Me.chkNoGi)
        Me.Controls.Add(Me.cboMat)
        Me.Controls.Add(Me.lblMat)
        Me.Controls.Add(Me.btnSetupMatches)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cboDivType)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboRules)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboBracketType)
        Me.Controls.Add(Me.cboRank)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboGender)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMaxWeight)
        Me.Controls.Add(Me.txtMinWeight)
        Me.Controls.Add(Me.cboWeight)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMaxAge)
        Me.Controls.Add(Me.txtMinAge)
        Me.Controls.Add(Me.cboAgeGroup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditDivision"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboAgeGroup As System.Windows.Forms.ComboBox
    Friend WithEvents txtMinAge As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxAge As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMaxWeight As System.Windows.Forms.TextBox
    Friend WithEvents txtMinWeight As System.Windows.Forms.TextBox
    Friend WithEvents cboWeight As System.Windows.Forms.ComboBox
    Friend WithEvents cboGender As MyControls.EnumComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboRank As MyControls.EnumComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboBracketType As MyControls.EnumComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboRules As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboDivType As MyControls.EnumComboBox
    Friend WithEvents btnSetupMatches As System.Windows.Forms.Button
    Friend WithEvents cboMat As System.Windows.Forms.ComboBox
    Friend WithEvents lblMat As System.Windows.Forms.Label
    Friend WithEvents chkNoGi As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnterMultiple As System.Windows.Forms.CheckBox
    Friend WithEvents btnWeights As System.Windows.Forms.Button
    Friend WithEvents chkMultiWeights As System.Windows.Forms.CheckBox
End Class
