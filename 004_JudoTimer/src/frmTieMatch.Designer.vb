<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTieMatch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTieMatch))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnGoldenScore = New System.Windows.Forms.RadioButton()
        Me.btnPlayer1Wins = New System.Windows.Forms.RadioButton()
        Me.btnPlayer2Wins = New System.Windows.Forms.RadioButton()
        Me.btnDraw = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnNextRound = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnGoldenScore
        '
        resources.ApplyResources(Me.btnGoldenScore, "btnGoldenScore")
        Me.btnGoldenScore.Checked = True
        Me.btnGoldenScore.Name = "btnGoldenScore"
        Me.btnGoldenScore.TabStop = True
        Me.btnGoldenScore.UseVisualStyleBackColor = True
        '
        'btnPlayer1Wins
        '
        resources.ApplyResources(Me.btnPlayer1Wins, "btnPlayer1Wins")
        Me.btnPlayer1Wins.Name = "btnPlayer1Wins"
        Me.btnPlayer1Wins.UseVisualStyleBackColor = True
        '
        'btnPlayer2Wins
        '
        resources.ApplyResources(Me.btnPlayer2Wins, "btnPlayer2Wins")
        Me.btnPlayer2Wins.Name = "btnPlayer2Wins"
        Me.btnPlayer2Wins.UseVisualStyleBackColor = True
        '
        'btnDraw
        '
        resources.ApplyResources(Me.btnDraw, "btnDraw")
        Me.btnDraw.Name = "btnDraw"
        Me.btnDraw.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gold
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label7
        '
        Me.Label7.BackColor = My.MySettings.Default.Color_Player2
        Me.Label7.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        Me.Label6.BackColor = My.MySettings.Default.Color_Player1
        Me.Label6.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Color_Player1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'btnNextRound
        '
        resources.ApplyResources(Me.btnNextRound, "btnNextRound")
        Me.btnNextRound.Name = "btnNextRound"
        Me.btnNextRound.UseVisualStyleBackColor = True
        '
        'frmTieMatch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnNextRound)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnDraw)
        Me.Controls.Add(Me.btnPlayer2Wins)
        Me.Controls.Add(Me.btnPlayer1Wins)
        Me.Controls.Add(Me.btnGoldenScore)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTieMatch"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnGoldenScore As System.Windows.Forms.RadioButton
    Friend WithEvents btnPlayer1Wins As System.Windows.Forms.RadioButton
    Friend WithEvents btnPlayer2Wins As System.Windows.Forms.RadioButton
    Friend WithEvents btnDraw As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnNextRound As System.Windows.Forms.RadioButton
End Class
