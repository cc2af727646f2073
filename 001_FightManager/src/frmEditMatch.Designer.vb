<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditMatch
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
		 Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditMatch))
		 Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		 Me.Panel1 = New FightManager.pnlScore()
		 Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		 Me.Panel2 = New FightManager.pnlScore()
		 Me.btnCancel = New System.Windows.Forms.Button()
		 Me.btnOK = New System.Windows.Forms.Button()
		 Me.GroupBox1.SuspendLayout()
		 Me.GroupBox2.SuspendLayout()
		 Me.SuspendLayout()
		 '
		 'GroupBox1
		 '
		 Me.GroupBox1.Controls.Add(Me.Panel1)
		 resources.ApplyResources(Me.GroupBox1, "GroupBox1")
		 Me.GroupBox1.Name = "GroupBox1"
		 Me.GroupBox1.TabStop = False
		 '
		 'Panel1
		 '
		 resources.ApplyResources(Me.Panel1, "Panel1")
		 Me.Panel1.Name = "Panel1"
		 Me.Panel1.Score = Nothing
		 '
		 'GroupBox2
		 '
		 Me.GroupBox2.Controls.Add(Me.Panel2)
		 resources.ApplyResources(Me.GroupBox2, "GroupBox2")
		 Me.GroupBox2.Name = "GroupBox2"
		 Me.GroupBox2.TabStop = False
		 '
		 'Panel2
		 '
		 resources.ApplyResources(Me.Panel2, "Panel2")
		 Me.Panel2.Name = "Panel2"
		 Me.Panel2.Score = Nothing
		 '
		 'btnCancel
		 '
		 resources.ApplyResources(Me.btnCancel, "btnCancel")
		 Me.btnCancel.Name = "btnCancel"
		 Me.btnCancel.UseVisualStyleBackColor = True
		 '
		 'btnOK
		 '
		 resources.ApplyResources(Me.btnOK, "btnOK")
		 Me.btnOK.Name = "btnOK"
		 Me.btnOK.UseVisualStyleBackColor = True
		 '
		 'frmEditMatch
		 '
		 resources.ApplyResources(Me, "$this")
		 Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		 Me.Controls.Add(Me.btnOK)
		 Me.Controls.Add(Me.btnCancel)
		 Me.Controls.Add(Me.GroupBox2)
		 Me.Controls.Add(Me.GroupBox1)
		 Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		 Me.MaximizeBox = False
		 Me.MinimizeBox = False
		 Me.Name = "frmEditMatch"
		 Me.ShowInTaskbar = False
		 Me.GroupBox1.ResumeLayout(False)
		 Me.GroupBox2.ResumeLayout(False)
		 Me.ResumeLayout(False)

	End Sub
	Friend WithEvents GroupBox1 As GroupBox
	Friend WithEvents Panel1 As pnlScore
	Friend WithEvents GroupBox2 As GroupBox
	Friend WithEvents Panel2 As pnlScore
	Friend WithEvents btnCancel As Button
	Friend WithEvents btnOK As Button
End Class
