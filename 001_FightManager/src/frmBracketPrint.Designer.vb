<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBracketPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBracketPrint))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCurrentPage = New System.Windows.Forms.RadioButton()
        Me.btnAllBrackets = New System.Windows.Forms.RadioButton()
        Me.btnCurrentBracket = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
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
        'btnSettings
        '
        resources.ApplyResources(Me.btnSettings, "btnSettings")
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        resources.ApplyResources(Me.btnPreview, "btnPreview")
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCurrentPage)
        Me.GroupBox1.Controls.Add(Me.btnAllBrackets)
        Me.GroupBox1.Controls.Add(Me.btnCurrentBracket)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnCurrentPage
        '
        resources.ApplyResources(Me.btnCurrentPage, "btnCurrentPage")
        Me.btnCurrentPage.Name = "btnCurrentPage"
        Me.btnCurrentPage.UseVisualStyleBackColor = True
        '
        'btnAllBrackets
        '
        resources.ApplyResources(Me.btnAllBrackets, "btnAllBrackets")
        Me.btnAllBrackets.Name = "btnAllBrackets"
        Me.btnAllBrackets.UseVisualStyleBackColor = True
        '
        'btnCurrentBracket
        '
        resources.ApplyResources(Me.btnCurrentBracket, "btnCurrentBracket")
        Me.btnCurrentBracket.Checked = True
        Me.btnCurrentBracket.Name = "btnCurrentBracket"
        Me.btnCurrentBracket.TabStop = True
        Me.btnCurrentBracket.UseVisualStyleBackColor = True
        '
        'frmBracketPrint
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBracketPrint"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnSettings As Button
    Friend WithEvents btnPreview As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnAllBrackets As RadioButton
    Friend WithEvents btnCurrentBracket As RadioButton
    Friend WithEvents btnCurrentPage As RadioButton
End Class
