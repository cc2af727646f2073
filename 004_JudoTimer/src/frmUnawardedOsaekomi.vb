''' <summary>
''' Dialog whose OK button becomes usable once a player is picked or the hold is ignored.
''' </summary>
Public Class frmUnawardedOsaekomi

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnPlayer1_Click(sender As Object, e As EventArgs) Handles btnIgnoreOsaekomi.Click, btnPlayer1.Click, btnPlayer2.Click
        ' Shared by all three choice buttons; it only unlocks OK and records nothing about the
        ' choice.
        btnOK.Enabled = True
    End Sub
End Class
