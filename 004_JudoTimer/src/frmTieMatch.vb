''' <summary>
''' Dialog closed by OK; HideNextRound removes the next-round button and the form space below
''' btnDraw.
''' </summary>
Public Class frmTieMatch

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Friend Sub HideNextRound()
        btnNextRound.Visible = False
        ' Assumes btnNextRound sits below btnDraw; otherwise the difference is negative and the
        ' form grows.
        Me.Height -= btnNextRound.Bottom - btnDraw.Bottom
    End Sub
End Class
