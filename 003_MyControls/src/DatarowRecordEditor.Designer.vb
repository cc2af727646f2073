<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataRowRecordEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
		Me.lblTitle = New MyControls.TitleLabel
		Me.lvwData = New MyControls.ListViewExt2
		Me.colFieldName = New System.Windows.Forms.ColumnHeader
		Me.colValue = New System.Windows.Forms.ColumnHeader
		Me.SuspendLayout()
		'
		'lblTitle
		'
		Me.lblTitle.Angle = 90
		Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(249, Byte), Integer))
		Me.lblTitle.BackColor2 = System.Drawing.Color.Navy
		Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
		Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.Color.White
		Me.lblTitle.Location = New System.Drawing.Point(0, 0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(499, 25)
		Me.lblTitle.TabIndex = 2
		Me.lblTitle.Text = "TitleLabel1"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lvwData
		'
		Me.lvwData.AllowColumnReorder = True
		Me.lvwData.AllowDrop = True
		Me.lvwData.AllowRowReorder = False
		Me.lvwData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFieldName, Me.colValue})
		Me.lvwData.DoubleClickActivation = False
		Me.lvwData.FullRowSelect = True
		Me.lvwData.GridLines = True
		Me.lvwData.HideSelection = False
		Me.lvwData.Location = New System.Drawing.Point(0, 22)
		Me.lvwData.Name = "lvwData"
		Me.lvwData.Size = New System.Drawing.Size(496, 315)
		Me.lvwData.TabIndex = 0
		Me.lvwData.UseCompatibleStateImageBehavior = False
		Me.lvwData.View = System.Windows.Forms.View.Details
		'
		'colFieldName
		'
		Me.colFieldName.Text = "Field"
		Me.colFieldName.Width = 130
		'
		'colValue
		'
		Me.colValue.Text = "Value"
		Me.colValue.Width = 386
		'
		'DataRowRecordEditor
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.lvwData)
		Me.Name = "DataRowRecordEditor"
		Me.Size = New System.Drawing.Size(499, 337)
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents lvwData As MyControls.ListViewExt2
	Friend WithEvents lblTitle As MyControls.TitleLabel
	Friend WithEvents colFieldName As System.Windows.Forms.ColumnHeader
	Friend WithEvents colValue As System.Windows.Forms.ColumnHeader


End Class
