' Forwards this form's closing event, with its cancellable arguments, to pnlRules.OnFormClosing.
Public Partial Class frmRules


    Private Sub frmRules_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        pnlRules.OnFormClosing(e)
    End Sub
End Class
