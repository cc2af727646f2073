Imports FightManager.Common
Imports JudoTimer.Messaging
Imports System.Net
Imports System.Text

Namespace Controllers
''' <summary>
''' Returns club data as JSON: the club matching an ID form field, or every club row when no ID is
''' sent.
''' </summary>
Public Class GetClubList
	Inherits Page

    Public Overrides Function ProcessRequest(request As HttpListenerRequest, session As Session) As String
        Dim sb As New StringBuilder()
        Dim dataParams = ReadForm(request)

        ' Only whether the ID key is present picks the branch, and its value goes to FindByClub as
        ' read.
        If dataParams.ContainsKey("ID") Then
            Dim club = sManager.DB.ClubData.FindByClub(dataParams("ID"))
            ' An unknown club ID gives an empty JSON object, not an error.
            If club Is Nothing Then Return "{}"
            JSONify(sb, club)
        Else
            ' return all
            Dim all As New List(Of TournamentDB.ClubDataRow)
            ' All rows are gathered into one list so the whole table is serialized as one
            ' collection.
            For Each club In sManager.DB.ClubData
                all.Add(club)
            Next
            JSONify(sb, all)
        End If

        Return sb.ToString
    End Function
End Class
End Namespace
