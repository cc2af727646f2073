<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTournamentInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTournamentInfo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.dgvReferees = New System.Windows.Forms.DataGridView()
        Me.colHeadRef = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRefName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bsReferees = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabPages = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvRankCategories = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvAgeCategories = New System.Windows.Forms.DataGridView()
        Me.txtNumCompetitors = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNumMats = New System.Windows.Forms.NumericUpDown()
        Me.cboRules = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTime = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMedic = New System.Windows.Forms.TextBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.txtHostClub = New System.Windows.Forms.TextBox()
        Me.txtSubTitle = New System.Windows.Forms.TextBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSacntioningBody = New System.Windows.Forms.TextBox()
        Me.txtDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabReferees = New System.Windows.Forms.TabPage()
        Me.tabRanks = New System.Windows.Forms.TabPage()
        Me.grdRanks = New System.Windows.Forms.DataGridView()
        Me.colOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMainColor = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colStripeColor = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colNumStripes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKids = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colAdults = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.bsRanks = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colPlace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPoints = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubRemainingTime = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.bsCupPoints = New System.Windows.Forms.BindingSource(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvReferees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsReferees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPages.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvRankCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvAgeCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumMats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReferees.SuspendLayout()
        Me.tabRanks.SuspendLayout()
        CType(Me.grdRanks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsRanks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCupPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'dgvReferees
        '
        Me.dgvReferees.AutoGenerateColumns = False
        Me.dgvReferees.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvReferees.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReferees.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHeadRef, Me.colRefName})
        Me.dgvReferees.DataSource = Me.bsReferees
        resources.ApplyResources(Me.dgvReferees, "dgvReferees")
        Me.dgvReferees.Name = "dgvReferees"
        '
        'colHeadRef
        '
        Me.colHeadRef.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colHeadRef.DataPropertyName = "IsHeadRef"
        resources.ApplyResources(Me.colHeadRef, "colHeadRef")
        Me.colHeadRef.Name = "colHeadRef"
        '
        'colRefName
        '
        Me.colRefName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colRefName.DataPropertyName = "Name"
        resources.ApplyResources(Me.colRefName, "colRefName")
        Me.colRefName.Name = "colRefName"
        '
        'tabPages
        '
        resources.ApplyResources(Me.tabPages, "tabPages")
        Me.tabPages.Controls.Add(Me.TabPage1)
        Me.tabPages.Controls.Add(Me.tabReferees)
        Me.tabPages.Controls.Add(Me.tabRanks)
        Me.tabPages.Controls.Add(Me.TabPage2)
        Me.tabPages.Name = "tabPages"
        Me.tabPages.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.txtNumCompetitors)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtNumMats)
        Me.TabPage1.Controls.Add(Me.cboRules)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtTime)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtMedic)
        Me.TabPage1.Controls.Add(Me.txtLocation)
        Me.TabPage1.Controls.Add(Me.txtHostClub)
        Me.TabPage1.Controls.Add(Me.txtSubTitle)
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtSacntioningBody)
        Me.TabPage1.Controls.Add(Me.txtDate)
        Me.TabPage1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.dgvRankCategories)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'dgvRankCategories
        '
        Me.dgvRankCategories.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.dgvRankCategories, "dgvRankCategories")
        Me.dgvRankCategories.Name = "dgvRankCategories"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.dgvAgeCategories)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'dgvAgeCategories
        '
        Me.dgvAgeCategories.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.dgvAgeCategories, "dgvAgeCategories")
        Me.dgvAgeCategories.Name = "dgvAgeCategories"
        '
        'txtNumCompetitors
        '
        resources.ApplyResources(Me.txtNumCompetitors, "txtNumCompetitors")
        Me.txtNumCompetitors.Name = "txtNumCompetitors"
        Me.txtNumCompetitors.ReadOnly = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtNumMats
        '
        resources.ApplyResources(Me.txtNumMats, "txtNumMats")
        Me.txtNumMats.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNumMats.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumMats.Name = "txtNumMats"
        Me.txtNumMats.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboRules
        '
        resources.ApplyResources(Me.cboRules, "cboRules")
        Me.cboRules.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboRules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRules.FormattingEnabled = True
        Me.cboRules.Name = "cboRules"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtTime
        '
        Me.txtTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        resources.ApplyResources(Me.txtTime, "txtTime")
        Me.txtTime.Name = "txtTime"
        Me.txtTime.ShowUpDown = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtMedic
        '
        resources.ApplyResources(Me.txtMedic, "txtMedic")
        Me.txtMedic.Name = "txtMedic"
        '
        'txtLocation
        '
        resources.ApplyResources(Me.txtLocation, "txtLocation")
        Me.txtLocation.Name = "txtLocation"
        '
        'txtHostClub
        '
        resources.ApplyResources(Me.txtHostClub, "txtHostClub")
        Me.txtHostClub.Name = "txtHostClub"
        '
        'txtSubTitle
        '
        resources.ApplyResources(Me.txtSubTitle, "txtSubTitle")
        Me.txtSubTitle.Name = "txtSubTitle"
        '
        'txtTitle
        '
        resources.ApplyResources(Me.txtTitle, "txtTitle")
        Me.txtTitle.Name = "txtTitle"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtSacntioningBody
        '
        resources.ApplyResources(Me.txtSacntioningBody, "txtSacntioningBody")
        Me.txtSacntioningBody.Name = "txtSacntioningBody"
        '
        'txtDate
        '
        resources.ApplyResources(Me.txtDate, "txtDate")
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDate.Name = "txtDate"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'tabReferees
        '
        Me.tabReferees.Controls.Add(Me.dgvReferees)
        resources.ApplyResources(Me.tabReferees, "tabReferees")
        Me.tabReferees.Name = "tabReferees"
        Me.tabReferees.UseVisualStyleBackColor = True
        '
        'tabRanks
        '
        Me.tabRanks.Controls.Add(Me.grdRanks)
        resources.ApplyResources(Me.tabRanks, "tabRanks")
        Me.tabRanks.Name = "tabRanks"
        Me.tabRanks.UseVisualStyleBackColor = True
        '
        'grdRanks
        '
        Me.grdRanks.AllowUserToResizeColumns = False
        Me.grdRanks.AllowUserToResizeRows = False
        Me.grdRanks.AutoGenerateColumns = False
        Me.grdRanks.BackgroundColor = System.Drawing.SystemColors.Control
        Me.grdRanks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRanks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOrder, Me.DataGridViewTextBoxColumn1, Me.colMainColor, Me.colStripeColor, Me.colNumStripes, Me.colKids, Me.colAdults, Me.colCategory})
        Me.grdRanks.DataSource = Me.bsRanks
        resources.ApplyResources(Me.grdRanks, "grdRanks")
        Me.grdRanks.Name = "grdRanks"
        '
        'colOrder
        '
        Me.colOrder.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colOrder.DataPropertyName = "Order"
        Me.colOrder.FillWeight = 75.0!
        resources.ApplyResources(Me.colOrder, "colOrder")
        Me.colOrder.Name = "colOrder"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Name"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colMainColor
        '
        Me.colMainColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        resources.ApplyResources(Me.colMainColor, "colMainColor")
        Me.colMainColor.Name = "colMainColor"
        Me.colMainColor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colStripeColor
        '
        Me.colStripeColor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        resources.ApplyResources(Me.colStripeColor, "colStripeColor")
        Me.colStripeColor.Name = "colStripeColor"
        Me.colStripeColor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colNumStripes
        '
        Me.colNumStripes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colNumStripes.DataPropertyName = "NumStripes"
        resources.ApplyResources(Me.colNumStripes, "colNumStripes")
        Me.colNumStripes.Name = "colNumStripes"
        Me.colNumStripes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colKids
        '
        Me.colKids.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colKids.DataPropertyName = "Kids"
        resources.ApplyResources(Me.colKids, "colKids")
        Me.colKids.Name = "colKids"
        '
        'colAdults
        '
        Me.colAdults.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colAdults.DataPropertyName = "Adults"
        resources.ApplyResources(Me.colAdults, "colAdults")
        Me.colAdults.Name = "colAdults"
        '
        'colCategory
        '
        Me.colCategory.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCategory.DataPropertyName = "CategoryName2"
        resources.ApplyResources(Me.colCategory, "colCategory")
        Me.colCategory.Name = "colCategory"
        Me.colCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPlace, Me.colPoints, Me.colSubRemainingTime})
        Me.DataGridView1.DataSource = Me.bsCupPoints
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.Name = "DataGridView1"
        '
        'colPlace
        '
        Me.colPlace.DataPropertyName = "Place"
        resources.ApplyResources(Me.colPlace, "colPlace")
        Me.colPlace.Name = "colPlace"
        '
        'colPoints
        '
        Me.colPoints.DataPropertyName = "Points"
        resources.ApplyResources(Me.colPoints, "colPoints")
        Me.colPoints.Name = "colPoints"
        '
        'colSubRemainingTime
        '
        Me.colSubRemainingTime.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSubRemainingTime.DataPropertyName = "SubtractRemainingTime"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.NullValue = False
        Me.colSubRemainingTime.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.colSubRemainingTime, "colSubRemainingTime")
        Me.colSubRemainingTime.Name = "colSubRemainingTime"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Order"
        Me.DataGridViewTextBoxColumn2.FillWeight = 75.0!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Name"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "NumStripes"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'frmTournamentInfo
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.tabPages)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTournamentInfo"
        CType(Me.dgvReferees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsReferees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPages.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvRankCategories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvAgeCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumMats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReferees.ResumeLayout(False)
        Me.tabRanks.ResumeLayout(False)
        CType(Me.grdRanks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsRanks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCupPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents dgvReferees As System.Windows.Forms.DataGridView
    Friend WithEvents tabPages As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tabReferees As System.Windows.Forms.TabPage
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents bsReferees As System.Windows.Forms.BindingSource
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMedic As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtHostClub As System.Windows.Forms.TextBox
    Friend WithEvents txtSubTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSacntioningBody As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents colHeadRef As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRefName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tabRanks As System.Windows.Forms.TabPage
    Friend WithEvents cboRules As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grdRanks As System.Windows.Forms.DataGridView
    Friend WithEvents bsRanks As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMainColor As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colStripeColor As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colNumStripes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKids As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colAdults As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNumMats As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNumCompetitors As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvAgeCategories As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents bsCupPoints As System.Windows.Forms.BindingSource
    Friend WithEvents colPlace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPoints As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubRemainingTime As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvRankCategories As System.Windows.Forms.DataGridView
End Class
