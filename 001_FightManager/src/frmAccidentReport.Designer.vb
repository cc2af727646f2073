<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccidentReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccidentReport))
        Me.txtCompetitor = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtReferee = New System.Windows.Forms.ComboBox()
        Me.txtJudge1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtJudge2 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkTransportedToMedicalFacility = New System.Windows.Forms.CheckBox()
        Me.txtMedicalFacility = New System.Windows.Forms.TextBox()
        Me.txtMedic = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTransportedBy = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtCompetitor
        '
        resources.ApplyResources(Me.txtCompetitor, "txtCompetitor")
        Me.txtCompetitor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCompetitor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtCompetitor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCompetitor.FormattingEnabled = True
        Me.txtCompetitor.Name = "txtCompetitor"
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
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtReferee
        '
        resources.ApplyResources(Me.txtReferee, "txtReferee")
        Me.txtReferee.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReferee.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtReferee.DisplayMember = "Name"
        Me.txtReferee.FormattingEnabled = True
        Me.txtReferee.Name = "txtReferee"
        '
        'txtJudge1
        '
        resources.ApplyResources(Me.txtJudge1, "txtJudge1")
        Me.txtJudge1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtJudge1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtJudge1.DisplayMember = "Name"
        Me.txtJudge1.FormattingEnabled = True
        Me.txtJudge1.Name = "txtJudge1"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtDescription
        '
        resources.ApplyResources(Me.txtDescription, "txtDescription")
        Me.txtDescription.Name = "txtDescription"
        '
        'txtJudge2
        '
        resources.ApplyResources(Me.txtJudge2, "txtJudge2")
        Me.txtJudge2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtJudge2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtJudge2.DisplayMember = "Name"
        Me.txtJudge2.FormattingEnabled = True
        Me.txtJudge2.Name = "txtJudge2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'chkTransportedToMedicalFacility
        '
        resources.ApplyResources(Me.chkTransportedToMedicalFacility, "chkTransportedToMedicalFacility")
        Me.chkTransportedToMedicalFacility.Name = "chkTransportedToMedicalFacility"
        Me.chkTransportedToMedicalFacility.UseVisualStyleBackColor = True
        '
        'txtMedicalFacility
        '
        resources.ApplyResources(Me.txtMedicalFacility, "txtMedicalFacility")
        Me.txtMedicalFacility.Name = "txtMedicalFacility"
        '
        'txtMedic
        '
        resources.ApplyResources(Me.txtMedic, "txtMedic")
        Me.txtMedic.Name = "txtMedic"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtTransportedBy
        '
        resources.ApplyResources(Me.txtTransportedBy, "txtTransportedBy")
        Me.txtTransportedBy.Name = "txtTransportedBy"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmAccidentReport
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtTransportedBy)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtMedic)
        Me.Controls.Add(Me.txtMedicalFacility)
        Me.Controls.Add(Me.chkTransportedToMedicalFacility)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtJudge2)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtJudge1)
        Me.Controls.Add(Me.txtReferee)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCompetitor)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccidentReport"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCompetitor As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtReferee As ComboBox
    Friend WithEvents txtJudge1 As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents txtJudge2 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents chkTransportedToMedicalFacility As CheckBox
    Friend WithEvents txtMedicalFacility As TextBox
    Friend WithEvents txtMedic As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtTransportedBy As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
End Class
