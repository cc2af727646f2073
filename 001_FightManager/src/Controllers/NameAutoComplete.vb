' Serves competitor-name suggestions. It filters the competitor table by the q form field and
' returns the matches as a JSON array of objects. Each object holds the ID and name, plus
' whichever optional details are set.
Imports System.Net
Imports FightManager.Common
Imports JudoTimer.Messaging
Imports System.Text

Namespace Controllers
Public Class NameAutoComplete
    Inherits Page

    Public Overrides Function ProcessRequest(request As System.Net.HttpListenerRequest, session As FightManager.Session) As String
        Dim dataParams = ReadForm(request)
        Dim query As String
        If Not dataParams.ContainsKey("q") Then
            query = String.Empty
        Else
            ' Lowercasing here and on FullName below makes the match case-insensitive.
            query = dataParams("q").ToLower
        End If

        Dim js As New StringBuilder()

        js.Append("[")
        Dim first = True
        For Each c As TournamentDB.CompetitorRow In sManager.DB.Competitor
            ' A missing or empty q matches every competitor. Otherwise q must appear anywhere in
            ' the full name, so "ann" matches "Joanne Smith".
            If String.IsNullOrEmpty(query) OrElse c.FullName.ToLower.Contains(query) Then
                If Not first Then
                    js.Append(",")
                End If
                first = False

                Dim kvp As New Dictionary(Of String, Object)
                kvp("ID") = c.ID
                kvp("Name") = c.FullName
                ' Null columns are left out of the object entirely rather than sent as null.
                If Not c.IsWeightNull Then
                    kvp("Weight") = c.Weight
                End If
                If Not c.IsAgeNull Then
                    kvp("Age") = c.Age
                End If
                If Not c.IsRankNull Then
                    kvp("Rank") = c.Rank
                End If
                If Not c.IsGenderStrNull Then
                    kvp("Gender") = c.GenderStr
                End If
                If Not c.IsClubNull Then
                    kvp("Club") = c.Club
                End If

                JSONify(js, kvp)
            End If
        Next
        js.Append("]")

        Return js.ToString
    End Function
End Class
End Namespace
