<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SavingThrow
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Private Sub InitializeComponent()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtMagicMod = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtAbilityMod = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMiscMod = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtBase = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TwoLineLabel10 = New MyControls.TwoLineLabel()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TwoLineLabel10)
        Me.Panel4.Controls.Add(Me.txtMagicMod)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.txtAbilityMod)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.txtMiscMod)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.txtBase)
        Me.Panel4.Controls.Add(Me.txtTotal)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(437, 43)
        Me.Panel4.TabIndex = 51
        '
        'txtMagicMod
        '
        Me.txtMagicMod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMagicMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMagicMod.Location = New System.Drawing.Point(329, 7)
        Me.txtMagicMod.Name = "txtMagicMod"
        Me.txtMagicMod.Size = New System.Drawing.Size(44, 29)
        Me.txtMagicMod.TabIndex = 20
        Me.txtMagicMod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(316, 14)
        Me.Label24.Margin = New System.Windows.Forms.Padding(0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "+"
        '
        'txtAbilityMod
        '
        Me.txtAbilityMod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAbilityMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbilityMod.Location = New System.Drawing.Point(272, 7)
        Me.txtAbilityMod.Name = "txtAbilityMod"
        Me.txtAbilityMod.Size = New System.Drawing.Size(44, 29)
        Me.txtAbilityMod.TabIndex = 19
        Me.txtAbilityMod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(373, 14)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "+"
        '
        'txtMiscMod
        '
        Me.txtMiscMod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiscMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscMod.Location = New System.Drawing.Point(386, 7)
        Me.txtMiscMod.Name = "txtMiscMod"
        Me.txtMiscMod.Size = New System.Drawing.Size(44, 29)
        Me.txtMiscMod.TabIndex = 21
        Me.txtMiscMod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(259, 14)
        Me.Label31.Margin = New System.Windows.Forms.Padding(0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(13, 13)
        Me.Label31.TabIndex = 27
        Me.Label31.Text = "+"
        '
        'txtBase
        '
        Me.txtBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBase.Location = New System.Drawing.Point(215, 7)
        Me.txtBase.Name = "txtBase"
        Me.txtBase.Size = New System.Drawing.Size(44, 29)
        Me.txtBase.TabIndex = 18
        Me.txtBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(151, 7)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(44, 29)
        Me.txtTotal.TabIndex = 17
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(199, 14)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 25
        Me.Label35.Text = "="
        '
        'TwoLineLabel10
        '
        Me.TwoLineLabel10.BackColor = System.Drawing.SystemColors.ControlText
        Me.TwoLineLabel10.BottomText = "(Constitution)"
        Me.TwoLineLabel10.Location = New System.Drawing.Point(0, 0)
        Me.TwoLineLabel10.Name = "TwoLineLabel10"
        Me.TwoLineLabel10.Size = New System.Drawing.Size(145, 43)
        Me.TwoLineLabel10.TabIndex = 16
        Me.TwoLineLabel10.TabStop = False
        Me.TwoLineLabel10.TopText = "FORTITUDE"
        '
        'SavingThrow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel4)
        Me.DoubleBuffered = True
        Me.Name = "SavingThrow"
        Me.Size = New System.Drawing.Size(435, 43)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TwoLineLabel10 As MyControls.TwoLineLabel
    Friend WithEvents txtMagicMod As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtAbilityMod As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMiscMod As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtBase As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label

End Class
