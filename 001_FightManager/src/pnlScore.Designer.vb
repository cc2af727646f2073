<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pnlScore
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(pnlScore))
        Me.lblPlayerName = New System.Windows.Forms.Label()
        Me.txtIppon = New System.Windows.Forms.DomainUpDown()
        Me.txtShido = New System.Windows.Forms.DomainUpDown()
        Me.txtYuko = New System.Windows.Forms.DomainUpDown()
        Me.txtWazaAri = New System.Windows.Forms.DomainUpDown()
        Me.lblWazaAri = New System.Windows.Forms.Label()
        Me.lblYuko = New System.Windows.Forms.Label()
        Me.lblIppon = New System.Windows.Forms.Label()
        Me.lblShido = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnWinBySubmission = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAdvantage = New System.Windows.Forms.Label()
        Me.pnlJiuJitsu = New System.Windows.Forms.Panel()
        Me.txtAdvantage = New System.Windows.Forms.DomainUpDown()
        Me.txtPoints = New System.Windows.Forms.DomainUpDown()
        Me.pnlJudo = New System.Windows.Forms.Panel()
        Me.lblTsukiAri = New System.Windows.Forms.Label()
        Me.txtTsukiAri = New System.Windows.Forms.DomainUpDown()
        Me.pnlJiuJitsu.SuspendLayout()
        Me.pnlJudo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPlayerName
        '
        resources.ApplyResources(Me.lblPlayerName, "lblPlayerName")
        Me.lblPlayerName.AutoEllipsis = True
        Me.lblPlayerName.Name = "lblPlayerName"
        '
        'txtIppon
        '
        Me.txtIppon.Items.Add(resources.GetString("txtIppon.Items"))
        Me.txtIppon.Items.Add(resources.GetString("txtIppon.Items1"))
        resources.ApplyResources(Me.txtIppon, "txtIppon")
        Me.txtIppon.Name = "txtIppon"
        '
        'txtShido
        '
        Me.txtShido.Items.Add(resources.GetString("txtShido.Items"))
        Me.txtShido.Items.Add(resources.GetString("txtShido.Items1"))
        Me.txtShido.Items.Add(resources.GetString("txtShido.Items2"))
        Me.txtShido.Items.Add(resources.GetString("txtShido.Items3"))
        Me.txtShido.Items.Add(resources.GetString("txtShido.Items4"))
        resources.ApplyResources(Me.txtShido, "txtShido")
        Me.txtShido.Name = "txtShido"
        '
        'txtYuko
        '
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items1"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items2"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items3"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items4"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items5"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items6"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items7"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items8"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items9"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items10"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items11"))
        Me.txtYuko.Items.Add(resources.GetString("txtYuko.Items12"))
        resources.ApplyResources(Me.txtYuko, "txtYuko")
        Me.txtYuko.Name = "txtYuko"
        '
        'txtWazaAri
        '
        Me.txtWazaAri.Items.Add(resources.GetString("txtWazaAri.Items"))
        Me.txtWazaAri.Items.Add(resources.GetString("txtWazaAri.Items1"))
        Me.txtWazaAri.Items.Add(resources.GetString("txtWazaAri.Items2"))
        resources.ApplyResources(Me.txtWazaAri, "txtWazaAri")
        Me.txtWazaAri.Name = "txtWazaAri"
        '
        'lblWazaAri
        '
        resources.ApplyResources(Me.lblWazaAri, "lblWazaAri")
        Me.lblWazaAri.Name = "lblWazaAri"
        '
        'lblYuko
        '
        resources.ApplyResources(Me.lblYuko, "lblYuko")
        Me.lblYuko.Name = "lblYuko"
        '
        'lblIppon
        '
        resources.ApplyResources(Me.lblIppon, "lblIppon")
        Me.lblIppon.Name = "lblIppon"
        '
        'lblShido
        '
        resources.ApplyResources(Me.lblShido, "lblShido")
        Me.lblShido.Name = "lblShido"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownWidth = 260
        Me.cboStatus.FormattingEnabled = True
        resources.ApplyResources(Me.cboStatus, "cboStatus")
        Me.cboStatus.Name = "cboStatus"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'btnWinBySubmission
        '
        resources.ApplyResources(Me.btnWinBySubmission, "btnWinBySubmission")
        Me.btnWinBySubmission.Name = "btnWinBySubmission"
        Me.btnWinBySubmission.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblAdvantage
        '
        resources.ApplyResources(Me.lblAdvantage, "lblAdvantage")
        Me.lblAdvantage.Name = "lblAdvantage"
        '
        'pnlJiuJitsu
        '
        Me.pnlJiuJitsu.Controls.Add(Me.txtAdvantage)
        Me.pnlJiuJitsu.Controls.Add(Me.txtPoints)
        Me.pnlJiuJitsu.Controls.Add(Me.btnWinBySubmission)
        Me.pnlJiuJitsu.Controls.Add(Me.lblAdvantage)
        Me.pnlJiuJitsu.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.pnlJiuJitsu, "pnlJiuJitsu")
        Me.pnlJiuJitsu.Name = "pnlJiuJitsu"
        '
        'txtAdvantage
        '
        Me.txtAdvantage.Items.Add(resources.GetString("txtAdvantage.Items"))
        Me.txtAdvantage.Items.Add(resources.GetString("txtAdvantage.Items1"))
        Me.txtAdvantage.Items.Add(resources.GetString("txtAdvantage.Items2"))
        Me.txtAdvantage.Items.Add(resources.GetString("txtAdvantage.Items3"))
        Me.txtAdvantage.Items.Add(resources.GetString("txtAdvantage.Items4"))
        resources.ApplyResources(Me.txtAdvantage, "txtAdvantage")
        Me.txtAdvantage.Name = "txtAdvantage"
        '
        'txtPoints
        '
        Me.txtPoints.Items.Add(resources.GetString("txtPoints.Items"))
        Me.txtPoints.Items.Add(resources.GetString("txtPoints.Items1"))
        resources.ApplyResources(Me.txtPoints, "txtPoints")
        Me.txtPoints.Name = "txtPoints"
        '
        'pnlJudo
        '
        Me.pnlJudo.Controls.Add(Me.txtTsukiAri)
        Me.pnlJudo.Controls.Add(Me.lblTsukiAri)
        Me.pnlJudo.Controls.Add(Me.txtIppon)
        Me.pnlJudo.Controls.Add(Me.txtShido)
        Me.pnlJudo.Controls.Add(Me.txtYuko)
        Me.pnlJudo.Controls.Add(Me.txtWazaAri)
        Me.pnlJudo.Controls.Add(Me.lblShido)
        Me.pnlJudo.Controls.Add(Me.lblWazaAri)
        Me.pnlJudo.Controls.Add(Me.lblIppon)
        Me.pnlJudo.Controls.Add(Me.lblYuko)
        resources.ApplyResources(Me.pnlJudo, "pnlJudo")
        Me.pnlJudo.Name = "pnlJudo"
        '
        'lblTsukiAri
        '
        resources.ApplyResources(Me.lblTsukiAri, "lblTsukiAri")
        Me.lblTsukiAri.Name = "lblTsukiAri"
        '
        'txtTsukiAri
        '
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items1"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items2"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items3"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items4"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items5"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items6"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items7"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items8"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items9"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items10"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items11"))
        Me.txtTsukiAri.Items.Add(resources.GetString("txtTsukiAri.Items12"))
        resources.ApplyResources(Me.txtTsukiAri, "txtTsukiAri")
        Me.txtTsukiAri.Name = "txtTsukiAri"
        '
        'pnlScore
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlJudo)
        Me.Controls.Add(Me.pnlJiuJitsu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.lblPlayerName)
        Me.Name = "pnlScore"
        Me.pnlJiuJitsu.ResumeLayout(False)
        Me.pnlJiuJitsu.PerformLayout()
        Me.pnlJudo.ResumeLayout(False)
        Me.pnlJudo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPlayerName As System.Windows.Forms.Label
    Friend WithEvents txtIppon As System.Windows.Forms.DomainUpDown
    Friend WithEvents txtShido As System.Windows.Forms.DomainUpDown
    Friend WithEvents txtYuko As System.Windows.Forms.DomainUpDown
    Friend WithEvents txtWazaAri As System.Windows.Forms.DomainUpDown
    Friend WithEvents lblWazaAri As System.Windows.Forms.Label
    Friend WithEvents lblYuko As System.Windows.Forms.Label
    Friend WithEvents lblIppon As System.Windows.Forms.Label
    Friend WithEvents lblShido As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnWinBySubmission As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAdvantage As System.Windows.Forms.Label
    Friend WithEvents pnlJiuJitsu As System.Windows.Forms.Panel
    Friend WithEvents pnlJudo As System.Windows.Forms.Panel
    Friend WithEvents txtAdvantage As System.Windows.Forms.DomainUpDown
    Friend WithEvents txtPoints As System.Windows.Forms.DomainUpDown
    Friend WithEvents txtTsukiAri As System.Windows.Forms.DomainUpDown
    Friend WithEvents lblTsukiAri As System.Windows.Forms.Label

End Class
