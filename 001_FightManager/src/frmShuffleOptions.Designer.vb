<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShuffleOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShuffleOptions))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAlgorithm = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cboOrder1 = New MyControls.EnumComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboDir1 = New MyControls.EnumComboBox()
        Me.cboOrder2 = New MyControls.EnumComboBox()
        Me.cboOrder3 = New MyControls.EnumComboBox()
        Me.cboDir2 = New MyControls.EnumComboBox()
        Me.cboDir3 = New MyControls.EnumComboBox()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cboAlgorithm
        '
        resources.ApplyResources(Me.cboAlgorithm, "cboAlgorithm")
        Me.cboAlgorithm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlgorithm.FormattingEnabled = True
        Me.cboAlgorithm.Name = "cboAlgorithm"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cboOrder1
        '
        resources.ApplyResources(Me.cboOrder1, "cboOrder1")
        Me.cboOrder1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrder1.EnumType = Nothing
        Me.cboOrder1.FormattingEnabled = True
        Me.cboOrder1.Name = "cboOrder1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cboDir1
        '
        resources.ApplyResources(Me.cboDir1, "cboDir1")
        Me.cboDir1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDir1.EnumType = Nothing
        Me.cboDir1.FormattingEnabled = True
        Me.cboDir1.Name = "cboDir1"
        '
        'cboOrder2
        '
        resources.ApplyResources(Me.cboOrder2, "cboOrder2")
        Me.cboOrder2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrder2.EnumType = Nothing
        Me.cboOrder2.FormattingEnabled = True
        Me.cboOrder2.Name = "cboOrder2"
        '
        'cboOrder3
        '
        resources.ApplyResources(Me.cboOrder3, "cboOrder3")
        Me.cboOrder3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrder3.EnumType = Nothing
        Me.cboOrder3.FormattingEnabled = True
        Me.cboOrder3.Name = "cboOrder3"
        '
        'cboDir2
        '
        resources.ApplyResources(Me.cboDir2, "cboDir2")
        Me.cboDir2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDir2.EnumType = Nothing
        Me.cboDir2.FormattingEnabled = True
        Me.cboDir2.Name = "cboDir2"
        '
        'cboDir3
        '
        resources.ApplyResources(Me.cboDir3, "cboDir3")
        Me.cboDir3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDir3.EnumType = Nothing
        Me.cboDir3.FormattingEnabled = True
        Me.cboDir3.Name = "cboDir3"
        '
        'frmShuffleOptions
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cboDir3)
        Me.Controls.Add(Me.cboDir2)
        Me.Controls.Add(Me.cboOrder3)
        Me.Controls.Add(Me.cboOrder2)
        Me.Controls.Add(Me.cboDir1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboOrder1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboAlgorithm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShuffleOptions"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAlgorithm As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboOrder1 As MyControls.EnumComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDir1 As MyControls.EnumComboBox
    Friend WithEvents cboOrder2 As MyControls.EnumComboBox
    Friend WithEvents cboOrder3 As MyControls.EnumComboBox
    Friend WithEvents cboDir2 As MyControls.EnumComboBox
    Friend WithEvents cboDir3 As MyControls.EnumComboBox
End Class
