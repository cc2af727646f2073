' Looks up one competitor by the ID field of the submitted form and returns that record as JSON
' text built by JSONify.
Imports FightManager.Common
Imports System.Net
Imports JudoTimer.Messaging
Imports System.Text

Namespace Controllers
Public Class CompetitorDetails
	Inherits Page

    Public Overrides Function ProcessRequest(request As HttpListenerRequest, session As Session) As String
        Dim competitorID = ReadForm(request)("ID")
        Dim competitor = sManager.DB.Competitor.FindByID(competitorID)

        Dim sb As New StringBuilder()
        JSONify(sb, competitor)
        Return sb.ToString
    End Function

End Class
End Namespace
