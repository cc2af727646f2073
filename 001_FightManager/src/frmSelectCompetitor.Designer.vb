<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectCompetitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectCompetitor))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.colFirstName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colLastName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdCompetitors = New System.Windows.Forms.DataGridView()
        Me.colFirstName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLastName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCompetitors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(516, 233)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(435, 233)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFirstName, Me.colLastName})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(12, 233)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(307, 134)
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'colFirstName
        '
        Me.colFirstName.Text = "First Name"
        Me.colFirstName.Width = 274
        '
        'colLastName
        '
        Me.colLastName.Text = "LastName"
        Me.colLastName.Width = 274
        '
        'grdCompetitors
        '
        Me.grdCompetitors.AllowUserToAddRows = False
        Me.grdCompetitors.AllowUserToDeleteRows = False
        Me.grdCompetitors.AllowUserToResizeRows = False
        Me.grdCompetitors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCompetitors.AutoGenerateColumns = False
        Me.grdCompetitors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdCompetitors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCompetitors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFirstName1, Me.colLastName1})
        Me.grdCompetitors.DataSource = Me.BindingSource1
        Me.grdCompetitors.Location = New System.Drawing.Point(12, 12)
        Me.grdCompetitors.MultiSelect = False
        Me.grdCompetitors.Name = "grdCompetitors"
        Me.grdCompetitors.ReadOnly = True
        Me.grdCompetitors.RowHeadersVisible = False
        Me.grdCompetitors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCompetitors.Size = New System.Drawing.Size(579, 215)
        Me.grdCompetitors.TabIndex = 4
        '
        'colFirstName1
        '
        Me.colFirstName1.HeaderText = "First Name"
        Me.colFirstName1.Name = "colFirstName1"
        Me.colFirstName1.ReadOnly = True
        '
        'colLastName1
        '
        Me.colLastName1.HeaderText = "Last Name"
        Me.colLastName1.Name = "colLastName1"
        Me.colLastName1.ReadOnly = True
        '
        'frmSelectCompetitor
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(603, 268)
        Me.Controls.Add(Me.grdCompetitors)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectCompetitor"
        Me.Text = "Select Competitor"
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCompetitors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents colFirstName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLastName As System.Windows.Forms.ColumnHeader
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents grdCompetitors As System.Windows.Forms.DataGridView
    Friend WithEvents colFirstName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastName1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
