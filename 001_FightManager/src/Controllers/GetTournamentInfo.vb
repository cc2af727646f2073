' Returns the tournament's details as JSON, using only the first TournamentInfo row.
Imports System.Net
Imports FightManager.Common
Imports System.Text

Namespace Controllers
Public Class GetTournamentInfo
    Inherits Page

    Public Overrides Function ProcessRequest(request As HttpListenerRequest, session As Session) As String
        ' With no rows, an empty JSON object is returned instead of indexing row 0.
        If sManager.DB.TournamentInfo.Count = 0 Then
            Return "{}"
        Else
            Dim sb As New StringBuilder()
            JSONify(sb, sManager.DB.TournamentInfo(0))
            Return sb.ToString
        End If
    End Function
End Class
End Namespace
