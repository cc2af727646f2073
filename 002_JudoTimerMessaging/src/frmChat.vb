Public Class frmChat

    Public Event OnTheMatChanged()

    Private Delegate Sub DelegateVoidNoParms()
    Public Event NetworkConnected()
    Public Event NetworkDisconnected()

    Private mColor As Color = Color.Black
    Private WithEvents mClient As TournamentManagerClient
    Private mMainForm As Form

    Public Sub New(MainForm As Form, client As TournamentManagerClient)
        mClient = client
        mMainForm = MainForm
        InitializeComponent()
        ' An exception from a NetworkConnected handler counts as a failed connection and starts
        ' the 10-second retry timer.
        ' No handler can be attached until the constructor returns, so the timer is started here and
        ' its first tick raises NetworkConnected.
        Timer1.Enabled = True
        Try
            RaiseEvent NetworkConnected()
        Catch ex As Exception
            Common.WriteAudit(ex)
            Timer1.Enabled = True
            RaiseEvent NetworkDisconnected()
        End Try
    End Sub

    Private Sub btnColor_Click(sender As System.Object, e As System.EventArgs) Handles btnColor.Click
        ColorDialog1.Color = mColor
        ColorDialog1.ShowDialog(Me)
        mColor = ColorDialog1.Color
    End Sub

    Private Sub txtEntry_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEntry.KeyDown
        ' Without a tournament manager connection there is no one to send to, and the text stays.
        If e.KeyCode = Keys.Enter AndAlso mClient IsNot Nothing Then
            mClient.SendMessage(txtEntry.Text, mColor)
            txtEntry.Text = ""
        End If
    End Sub

    Public Delegate Sub AddTextDelegate(msg As String, TextColor As Color)
    Private Sub mClient_Message(msg As String, TextColor As Color) Handles mClient.Message
        ' Callbacks come off the UI thread, and this window may have no handle yet; the main form has one.
        mMainForm.BeginInvoke(New AddTextDelegate(AddressOf AddText), msg, TextColor)
    End Sub
    Private Sub AddText(msg As String, TextColor As Color)
        ' The caret is moved to the end and the colour set before appending so the new text takes it.
        rtfLog.SelectionStart = rtfLog.TextLength
        rtfLog.SelectionLength = 0
        rtfLog.SelectionColor = TextColor
        rtfLog.AppendText(msg & vbCrLf)
        rtfLog.ScrollToCaret()
        ' Incoming text brings a hidden window back.
        If Not Visible Then Show()
    End Sub

    Private Sub frmChat_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide; application exit and shutdown still close the
        ' form.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Try
            ' RunWorkerAsync throws while the worker is busy, so a tick during a slow attempt is
            ' skipped.
            If Not BackgroundWorker1.IsBusy Then
                BackgroundWorker1.RunWorkerAsync()
            End If
        Catch ex As Exception
            Common.WriteAudit(ex)
        End Try
    End Sub

    Public Sub mDispatcher_OnTheMatUpdated() Handles mClient.OnTheMatChanged
        RaiseEvent OnTheMatChanged()
    End Sub

    Private Sub OnNetworkConnected()
        Timer1.Enabled = False
        RaiseEvent NetworkConnected()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) _
    Handles BackgroundWorker1.DoWork
        Try
            ' DoWork runs off the UI thread, so the timer and event are handed to the main form's
            ' thread.
            mMainForm.BeginInvoke(New DelegateVoidNoParms(AddressOf OnNetworkConnected))
        Catch ex As Exception
            Common.WriteAudit(ex)
            RaiseEvent NetworkDisconnected()
        End Try
    End Sub
End Class
