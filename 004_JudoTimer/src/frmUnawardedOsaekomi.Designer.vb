<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnawardedOsaekomi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUnawardedOsaekomi))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnPlayer2 = New System.Windows.Forms.RadioButton()
        Me.btnPlayer1 = New System.Windows.Forms.RadioButton()
        Me.btnIgnoreOsaekomi = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnPlayer2
        '
        resources.ApplyResources(Me.btnPlayer2, "btnPlayer2")
        Me.btnPlayer2.Name = "btnPlayer2"
        Me.btnPlayer2.UseVisualStyleBackColor = True
        '
        'btnPlayer1
        '
        resources.ApplyResources(Me.btnPlayer1, "btnPlayer1")
        Me.btnPlayer1.Name = "btnPlayer1"
        Me.btnPlayer1.UseVisualStyleBackColor = True
        '
        'btnIgnoreOsaekomi
        '
        resources.ApplyResources(Me.btnIgnoreOsaekomi, "btnIgnoreOsaekomi")
        Me.btnIgnoreOsaekomi.Name = "btnIgnoreOsaekomi"
        Me.btnIgnoreOsaekomi.TabStop = True
        Me.btnIgnoreOsaekomi.UseVisualStyleBackColor = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = My.MySettings.Default.Color_Player2
        Me.Label7.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = My.MySettings.Default.Color_Player1
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Label6.Name = "Label6"
        '
        'frmUnawardedOsaekomi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnIgnoreOsaekomi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnPlayer2)
        Me.Controls.Add(Me.btnPlayer1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUnawardedOsaekomi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnPlayer2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnPlayer1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnIgnoreOsaekomi As System.Windows.Forms.RadioButton
End Class
