''' <summary>The about box: program name, version and copyright, read from the assembly.</summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = "About " & .Title
            Me.lblProductName.Text = .ProductName
            Me.lblVersion.Text = "Version " & .Version.ToString
            Me.lblCopyright.Text = .Copyright
            Me.txtDescription.Text = .Description
        End With
    End Sub

End Class
