<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportSettings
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportSettings))
		Me.btnOK = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.chkFirstRowColumnNames = New System.Windows.Forms.CheckBox()
		Me.DataGridView1 = New System.Windows.Forms.DataGridView()
		Me.colFileColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
		Me.colDataField = New System.Windows.Forms.DataGridViewComboBoxColumn()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.cboDefaultWeightUnits = New System.Windows.Forms.ComboBox()
		Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cboEncoding = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnOK
		'
		resources.ApplyResources(Me.btnOK, "btnOK")
		Me.btnOK.Name = "btnOK"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'btnCancel
		'
		resources.ApplyResources(Me.btnCancel, "btnCancel")
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'chkFirstRowColumnNames
		'
		resources.ApplyResources(Me.chkFirstRowColumnNames, "chkFirstRowColumnNames")
		Me.chkFirstRowColumnNames.Checked = True
		Me.chkFirstRowColumnNames.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkFirstRowColumnNames.Name = "chkFirstRowColumnNames"
		Me.chkFirstRowColumnNames.UseVisualStyleBackColor = True
		'
		'DataGridView1
		'
		Me.DataGridView1.AllowUserToAddRows = False
		Me.DataGridView1.AllowUserToDeleteRows = False
		Me.DataGridView1.AllowUserToResizeRows = False
		resources.ApplyResources(Me.DataGridView1, "DataGridView1")
		Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFileColumn, Me.colDataField})
		Me.DataGridView1.Name = "DataGridView1"
		Me.DataGridView1.RowHeadersVisible = False
		'
		'colFileColumn
		'
		Me.colFileColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.colFileColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
		Me.colFileColumn.FillWeight = 50.0!
		resources.ApplyResources(Me.colFileColumn, "colFileColumn")
		Me.colFileColumn.Name = "colFileColumn"
		Me.colFileColumn.ReadOnly = True
		'
		'colDataField
		'
		Me.colDataField.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.colDataField.FillWeight = 50.0!
		resources.ApplyResources(Me.colDataField, "colDataField")
		Me.colDataField.Name = "colDataField"
		Me.colDataField.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.colDataField.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'cboDefaultWeightUnits
		'
		resources.ApplyResources(Me.cboDefaultWeightUnits, "cboDefaultWeightUnits")
		Me.cboDefaultWeightUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDefaultWeightUnits.FormattingEnabled = True
		Me.cboDefaultWeightUnits.Name = "cboDefaultWeightUnits"
		'
		'DataGridViewTextBoxColumn1
		'
		Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.DataGridViewTextBoxColumn1.FillWeight = 50.0!
		resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
		Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
		Me.DataGridViewTextBoxColumn1.ReadOnly = True
		'
		'cboEncoding
		'
		Me.cboEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEncoding.FormattingEnabled = True
		resources.ApplyResources(Me.cboEncoding, "cboEncoding")
		Me.cboEncoding.Name = "cboEncoding"
		Me.cboEncoding.Sorted = True
		'
		'Label2
		'
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.Name = "Label2"
		'
		'frmImportSettings
		'
		Me.AcceptButton = Me.btnOK
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnCancel
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.cboEncoding)
		Me.Controls.Add(Me.cboDefaultWeightUnits)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.DataGridView1)
		Me.Controls.Add(Me.chkFirstRowColumnNames)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Name = "frmImportSettings"
		CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents chkFirstRowColumnNames As CheckBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents cboDefaultWeightUnits As ComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents colFileColumn As DataGridViewComboBoxColumn
    Friend WithEvents colDataField As DataGridViewComboBoxColumn
    Friend WithEvents cboEncoding As ComboBox
    Friend WithEvents Label2 As Label
End Class
