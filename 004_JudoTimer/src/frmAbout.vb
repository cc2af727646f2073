''' <summary>
''' About box filled from the assembly attributes (My.Application.Info).
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = String.Format("About {0}", My.Application.Info.Title)
        lblProductName.Text = My.Application.Info.ProductName
        ' Version.ToString gives all four parts of the assembly version: major, minor, build and
        ' revision.
        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        lblCopyright.Text = My.Application.Info.Copyright
        txtDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Close ends the dialog; when shown with ShowDialog, the caller still owns and disposes
        ' the form.
        Me.Close()
    End Sub
End Class
