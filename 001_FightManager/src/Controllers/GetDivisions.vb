' Builds a JSON array describing every division held by sManager, one object per entry of its
' Divisions dictionary. Each object carries the division's key, description, mat, progress flags
' and group fields. Age and weight ranges are rendered as short display strings that show
' open-ended bounds.
Imports System.Net
Imports FightManager.Common
Imports JudoTimer.Messaging
Imports System.Text

Namespace Controllers
Public Class GetDivisions
	Inherits Page

    Public Overrides Function ProcessRequest(request As System.Net.HttpListenerRequest, session As Session) As String
        Dim dataParams = ReadForm(request)
        Dim query As String
        If Not dataParams.ContainsKey("q") Then
            query = String.Empty
        Else
            query = dataParams("q").ToLower
        End If

        Dim js As New StringBuilder()

        js.Append("[")
        ' The first flag puts a comma before every object except the first, so an empty Divisions
        ' collection yields "[]".
        Dim first = True
        For Each divKey In sManager.Divisions.Keys
            If Not first Then
                js.Append(",")
            End If
            first = False

            Dim d As New Dictionary(Of String, Object)
            Dim div = sManager.Divisions(divKey)
            d("id") = divKey
            d("name") = div.Description
            d("mat") = div.MatNumber
            d("isDone") = div.IsDone
            d("isStarted") = div.MatchesStarted
            d("ageGroup") = div.AgeGroup
            ' A MinAge of 0 or less means no lower bound, and it is checked before the upper
            ' bound. For example, 0 and 12 gives " <= 12", 18 and 99 gives " >= 18", and 8 and 10
            ' gives "8-10".
            If div.MinAge <= 0 Then
                d("ageRange") = String.Format(" <= {0}", div.MaxAge)
            ElseIf div.MaxAge >= 99 Then
                d("ageRange") = String.Format(" >= {0}", div.MinAge)
            Else
                d("ageRange") = String.Format("{0}-{1}", div.MinAge, div.MaxAge)
            End If
            ' Weights follow the same pattern, with 999 as the open upper bound.
            If div.MinWeight <= 0 Then
                d("weightRange") = String.Format(" <= {0}", div.MaxWeight)
            ElseIf div.MaxWeight >= 999 Then
                d("weightRange") = String.Format(" >= {0}", div.MinWeight)
            Else
                d("weightRange") = String.Format("{0}-{1}", div.MinWeight, div.MaxWeight)
            End If
            d("gender") = GetEnumDescription(div.Gender)
            d("rank") = div.RankGeneralDescription
            d("weightClass") = div.WeightClass

            JSONify(js, d)
        Next
        js.Append("]")
        Return js.ToString
    End Function
End Class
End Namespace
