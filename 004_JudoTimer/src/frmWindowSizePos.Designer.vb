<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWindowSizePos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWindowSizePos))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.numWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.numLeft = New System.Windows.Forms.NumericUpDown()
        Me.numTop = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboScreen = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboAspect = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnShowNames = New System.Windows.Forms.CheckBox()
        Me.btnSecondaryPlayer1OnRight = New System.Windows.Forms.CheckBox()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.Name = "btnApply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'numWidth
        '
        resources.ApplyResources(Me.numWidth, "numWidth")
        Me.numWidth.Maximum = New Decimal(New Integer() {2560, 0, 0, 0})
        Me.numWidth.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.numWidth.Name = "numWidth"
        Me.numWidth.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'numHeight
        '
        resources.ApplyResources(Me.numHeight, "numHeight")
        Me.numHeight.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.numHeight.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'numLeft
        '
        resources.ApplyResources(Me.numLeft, "numLeft")
        Me.numLeft.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.numLeft.Name = "numLeft"
        '
        'numTop
        '
        resources.ApplyResources(Me.numTop, "numTop")
        Me.numTop.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.numTop.Name = "numTop"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.numWidth)
        Me.GroupBox1.Controls.Add(Me.numHeight)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboScreen)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.numTop)
        Me.GroupBox2.Controls.Add(Me.numLeft)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'cboScreen
        '
        Me.cboScreen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScreen.FormattingEnabled = True
        resources.ApplyResources(Me.cboScreen, "cboScreen")
        Me.cboScreen.Name = "cboScreen"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cboAspect
        '
        Me.cboAspect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAspect.FormattingEnabled = True
        resources.ApplyResources(Me.cboAspect, "cboAspect")
        Me.cboAspect.Name = "cboAspect"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'btnShowNames
        '
        resources.ApplyResources(Me.btnShowNames, "btnShowNames")
        Me.btnShowNames.Name = "btnShowNames"
        Me.btnShowNames.UseVisualStyleBackColor = True
        '
        'btnSecondaryPlayer1OnRight
        '
        resources.ApplyResources(Me.btnSecondaryPlayer1OnRight, "btnSecondaryPlayer1OnRight")
        Me.btnSecondaryPlayer1OnRight.Name = "btnSecondaryPlayer1OnRight"
        Me.btnSecondaryPlayer1OnRight.UseVisualStyleBackColor = True
        '
        'frmWindowSizePos
        '
        Me.AcceptButton = Me.btnApply
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnSecondaryPlayer1OnRight)
        Me.Controls.Add(Me.btnShowNames)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboAspect)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWindowSizePos"
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents numWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboScreen As System.Windows.Forms.ComboBox
    Friend WithEvents cboAspect As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnShowNames As System.Windows.Forms.CheckBox
    Friend WithEvents btnSecondaryPlayer1OnRight As System.Windows.Forms.CheckBox
End Class
