Imports System.Net
Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

''' <summary>FightManager's web server started as frmMain starts it, asked on loopback.</summary>
Public Class WebServerTests

    ' One server for the whole run: Stop's Thread.Abort fails inside the test host's application
    ' domain under Mono, so the server ends with the process. It reads the current sManager.
    Private Shared mServer As WebServer
    Private Shared ReadOnly mRoot As String = "http://127.0.0.1:" & FightManager.My.MySettings.Default.WebPort & "/TournamentManager/"
    Private mCookies As New CookieContainer
    Private mJson As New Web.Script.Serialization.JavaScriptSerializer

    Public Sub New()
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        ' xUnit builds a new instance for each test, so every test starts from a fresh manager
        ' holding one club, one round-robin division and two competitors.
        sManager = New Manager(True)
        sManager.DB.ClubData.AddClubDataRow("Kodokan Club", "1 Main St", "", "Springfield", "IL", "62701", "USA", "Coach Kano")
        Dim div As New Division()
        div.Description = "Men's Open"
        div.Gender = JudoTimer.Messaging.Common.eGender.Male
        div.MinAge = 0
        div.MaxAge = 99
        div.MinWeight = 0
        div.MaxWeight = 999
        div.BracketType = JudoTimer.Messaging.Common.eBracketType.RoundRobin
        sManager.AddDivision(div)
        ' Each name splits at its single space into first and last name.
        For Each name In {"Jordan Abe", "Ben Bo"}
            Dim c = sManager.NewCompetitor()
            c.FirstName = name.Split(" "c)(0)
            c.LastName = name.Split(" "c)(1)
            c.Age = 25
            c.Weight = 80
            c.Club = "Kodokan Club"
            c.Gender = JudoTimer.Messaging.Common.eGender.Male
            sManager.AddPlayer(c)
            ' The division's current player count is the next free slot, so the players land at
            ' positions 0 and 1.
            div.AddPlayerID(div.PlayerIDs.Count, c.ID)
        Next
        sManager.TournamentInfo.Title = "Spring Open"
        ' The shared server is started only by the first instance; later instances reuse it.
        If mServer Is Nothing Then
            mServer = New WebServer
            mServer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Every call is a POST whose body is the form text, written even when empty. The instance's
    ''' cookie container carries the session from call to call within one test.
    ''' </summary>
    Private Function Ask(page As String, Optional form As String = "") As String
        Dim request = CType(WebRequest.Create(mRoot & page), HttpWebRequest)
        request.CookieContainer = mCookies
        request.Method = "POST"
        Using body = New IO.StreamWriter(request.GetRequestStream)
            body.Write(form)
        End Using
        Using response = request.GetResponse, reader = New IO.StreamReader(response.GetResponseStream)
            Return reader.ReadToEnd
        End Using
    End Function

    ''' <summary>
    ''' Sends a plain GET and returns its status. Error statuses come back through the
    ''' WebException's response; a failure with no response, such as the ten-second timeout, is
    ''' thrown.
    ''' </summary>
    Private Function StatusOf(page As String) As HttpStatusCode
        Try
            Dim request = WebRequest.Create(mRoot & page)
            request.Timeout = 10000
            Using response = CType(request.GetResponse, HttpWebResponse)
                Return response.StatusCode
            End Using
        Catch ex As WebException When ex.Response IsNot Nothing
            Return CType(ex.Response, HttpWebResponse).StatusCode
        End Try
    End Function

    <Fact> Public Sub ServesTheStartPageAndAnswersFailedRequests()
        Assert.Contains("/TournamentManager/", Ask(""))
        Assert.Equal(HttpStatusCode.NotFound, StatusOf("missing.html"))
        ' The first DefaultPage call of this instance's session gives a count of one.
        Assert.Contains("called 1 times", Ask("DefaultPage"))
        ' The handler reads its ID from the body only, so a GET throws.
        Assert.Equal(HttpStatusCode.InternalServerError, StatusOf("CompetitorDetails?ID=1"))
        ' Mono's listener answers a POST without a body 411 itself and still hands the request on. The server's
        ' processRequest is run with it here, not on a pool thread: an exception there ends FightManager, but not
        ' the test host.
        Using probe As New HttpListener
            probe.Prefixes.Add("http://127.0.0.1:8082/TournamentManager/")
            probe.Start()
            Using client As New Sockets.TcpClient("127.0.0.1", 8082), stream = client.GetStream
                ' The request is written by hand so that it carries no Content-Length header.
                Dim post = Text.Encoding.ASCII.GetBytes("POST /TournamentManager/GetDivisions HTTP/1.1" & vbCrLf & "Host: 127.0.0.1" & vbCrLf & vbCrLf)
                stream.Write(post, 0, post.Length)
                ' The first line read back is the status line of the listener's own answer.
                Assert.Contains("411", New IO.StreamReader(stream).ReadLine)
                ' The private method receives the context that GetContext returns, since the
                ' listener still hands the request on.
                GetType(WebServer).GetMethod("processRequest", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mServer, {probe.GetContext})
            End Using
        End Using
    End Sub

    <Fact> Public Sub AnswersTournamentDivisionsAndClubs()
        Assert.Contains("""Title"":""Spring Open""", Ask("GetTournamentInfo"))
        Dim divisions = Ask("GetDivisions")
        Assert.Contains("""name"":""Men's Open""", divisions)
        ' With MinAge 0, the range text shows only the upper bound.
        Assert.Contains("""ageRange"":"" <= 99""", divisions)
        Dim divID = sManager.Divisions.Keys.First
        ' DivisionDetails takes a form field and returns JSON, read here as a dictionary whose
        ' MaxAge comes back as the number 99.
        Dim division = mJson.DeserializeObject(Ask("DivisionDetails", "ID=" & divID))
        Assert.Equal("Men's Open", division("Description"))
        Assert.Equal(99, division("MaxAge"))
        Assert.StartsWith("[{", Ask("GetClubList"))
        ' The plus sign form-encodes the space in the club name.
        Assert.Contains("""City"":""Springfield""", Ask("GetClubList", "ID=Kodokan+Club"))
        ' With no ID the club list is a JSON array; with an unknown club name it is an empty
        ' object.
        Assert.Equal("{}", Ask("GetClubList", "ID=Nowhere"))
    End Sub

    <Fact> Public Sub LooksUpNamesCompetitorsAndFights()
        ' "DAN" matches inside "Jordan" whatever its case and matches nothing in "Ben Bo".
        Dim found = Ask("NameAutoComplete", "q=DAN")
        Assert.Contains("""Name"":""Jordan Abe""", found)
        Assert.DoesNotContain("Ben Bo", found)
        Dim jordan = sManager.DB.Competitor.First(Function(c) c.FirstName = "Jordan")
        Assert.Contains("""LastName"":""Abe""", Ask("CompetitorDetails", "ID=" & jordan.ID))
        ' The test relies on the round-robin division of two players having produced at least one
        ' fight.
        Dim fight = sManager.Divisions.Values.First.Fights.First
        ' Unlike the other pages, FightDetails takes a JSON body, and its answer nests the
        ' division row.
        Dim details = mJson.DeserializeObject(Ask("FightDetails", "{""ID"":""" & fight.ID & """}"))
        Assert.Equal(fight.ID, details("ID"))
        Assert.Equal("Men's Open", details("DivisionRow")("Description"))
    End Sub

    <Fact> Public Sub MenuKeepsTheScreenSizeInTheSession()
        Assert.Contains("<li>width = 1024", Ask("Menu", "height=768&width=1024"))
        ' The server's SessionID cookie is now held by this instance's container.
        Assert.NotNull(mCookies.GetCookies(New Uri(mRoot))("SessionID"))
        ' The same cookie finds the same session: the default page counts this client's calls.
        Ask("DefaultPage")
        ' The Menu call is not counted, so the two DefaultPage calls give a count of two.
        Assert.Contains("called 2 times", Ask("DefaultPage"))
    End Sub
End Class
