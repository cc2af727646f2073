' Serves two web requests that look up a record by the form field "ID" and return it as JSON:
' FightDetails finds a fight through the manager and DivisionDetails a division row in the
' database, and both return the text built by JSONify.
Imports System.Text
Imports System.Drawing.Imaging
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.TournamentDB


Namespace Controllers

Public Class FightDetails
    Inherits Page


    Public Overrides Function ProcessRequest(request As System.Net.HttpListenerRequest, session As Session) As String
        Dim pd = ReadForm(request)

        Dim FightID = pd("ID")

        Dim fight = Common.sManager.FindFight(FightID)
        Dim t As New StringBuilder()
        JSONify(t, fight)

        Return t.ToString()
    End Function

End Class

Public Class DivisionDetails
    Inherits Page


    Public Overrides Function ProcessRequest(request As System.Net.HttpListenerRequest, session As Session) As String
        Dim pd = ReadForm(request)

        Dim ID = pd("ID")

        Dim div = Common.sManager.DB.Division.FindByID(ID)
        Dim t As New StringBuilder()
        JSONify(t, div)

        Return t.ToString()
    End Function

End Class


End Namespace
