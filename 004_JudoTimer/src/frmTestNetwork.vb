Imports System.ServiceModel
Imports JudoTimer.Messaging

''' <summary>
''' Asks the tournament manager named in the settings for the fight on this mat and shows the
''' reply, or the error.
''' </summary>
Public Class frmTestNetwork

    Private Sub frmTestNetwork_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtResult.Text = My.Resources.TestingNetwork_
        ' Lets the text paint before the blocking service call.
        Application.DoEvents()
        Dim client As TournamentManagerClient = Nothing
        Try
            Dim ea As New EndpointAddress(String.Format("net.tcp://{0}:{1}/TournamentManager", My.Settings.ManagerHost, My.Settings.ManagerPort))
            client = TournamentManagerClient.CreateInstance(TournamentManagerClient.DefaultBinding, ea)
            Dim currentFight As Fight = client.GetFight(My.Settings.MatNumber, Messaging.Common.FightQueuePosition.OnTheMat)
            If currentFight Is Nothing Then
                txtResult.Text = My.Resources.ReplyRecievedNoneOnMat
            Else
                txtResult.Text = String.Format(My.Resources.ReplyRecieved, currentFight.Player1Name, currentFight.Player2Name)
            End If
            client.Close()
        Catch ex As Exception
            Messaging.Common.WriteAudit(ex)
            txtResult.Text = ex.Message
            If client IsNot Nothing Then client.Abort()
        End Try
    End Sub
End Class
