<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWindowSizePos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWindowSizePos))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.numLeft = New System.Windows.Forms.NumericUpDown()
        Me.numTop = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.numWidth = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboScreen = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnVisible = New System.Windows.Forms.CheckBox()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        ' 
        ' btnCancel
        ' 
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        ' 
        ' Label2
        ' 
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        ' 
        ' numHeight
        ' 
        resources.ApplyResources(Me.numHeight, "numHeight")
        Me.numHeight.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.numHeight.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Value = New Decimal(New Integer() {600, 0, 0, 0})
        ' 
        ' numLeft
        ' 
        resources.ApplyResources(Me.numLeft, "numLeft")
        Me.numLeft.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.numLeft.Name = "numLeft"
        ' 
        ' numTop
        ' 
        resources.ApplyResources(Me.numTop, "numTop")
        Me.numTop.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.numTop.Name = "numTop"
        ' 
        ' GroupBox1
        ' 
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.numWidth)
        Me.GroupBox1.Controls.Add(Me.numHeight)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        ' 
        ' numWidth
        ' 
        resources.ApplyResources(Me.numWidth, "numWidth")
        Me.numWidth.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.numWidth.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.numWidth.Name = "numWidth"
        Me.numWidth.Value = New Decimal(New Integer() {800, 0, 0, 0})
        ' 
        ' GroupBox2
        ' 
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cboScreen)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.numTop)
        Me.GroupBox2.Controls.Add(Me.numLeft)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        ' 
        ' Label5
        ' 
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        ' 
        ' cboScreen
        ' 
        resources.ApplyResources(Me.cboScreen, "cboScreen")
        Me.cboScreen.FormattingEnabled = True
        Me.cboScreen.Name = "cboScreen"
        ' 
        ' Label4
        ' 
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        ' 
        ' Label3
        ' 
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        ' 
        ' btnVisible
        ' 
        resources.ApplyResources(Me.btnVisible, "btnVisible")
        Me.btnVisible.Name = "btnVisible"
        Me.btnVisible.UseVisualStyleBackColor = True
        ' 
        ' frmWindowSizePos
        ' 
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnVisible)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWindowSizePos"
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As Button
    Friend WithEvents numWidth As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents numHeight As NumericUpDown
    Friend WithEvents numLeft As NumericUpDown
    Friend WithEvents numTop As NumericUpDown
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cboScreen As ComboBox
    Friend WithEvents btnVisible As CheckBox
End Class
