Imports System.ServiceModel
Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

''' <summary>
''' FightManager started in the test process (frmMain hosts its service on a free loopback port named
''' by its settings), with clients made as JudoTimer and the check-in station make them.
''' </summary>
Public Class NetworkTests

    ''' <summary>A master as frmMain starts it (on a free port, or the port given), holding a 4-person double elimination division with its first fight on mat 1.</summary>
    Friend Shared Function Master(Optional port As Integer = 0) As Division
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, port)
        l.Start()
        FightManager.My.MySettings.Default.ServerPort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        FightManager.My.MySettings.Default.ServerHost = "localhost"
        ' No web server: it has tests of its own, and these leave its port free for them.
        Dim webPort = FightManager.My.MySettings.Default.WebPort
        FightManager.My.MySettings.Default.WebPort = 0
        sMainForm = New frmMain()
        FightManager.My.MySettings.Default.WebPort = webPort
        Dim div As New Division()
        div.Description = "Men's Open"
        div.BracketType = JudoTimer.Messaging.Common.eBracketType.DoubleElimination
        sManager.AddDivision(div)
        For Each name In {"Ann Abe", "Ben Bo", "Cy Cole", "Dan Dorn"}
            Dim c = sManager.NewCompetitor()
            c.FirstName = name.Split(" "c)(0)
            c.LastName = name.Split(" "c)(1)
            c.Age = 25
            c.Weight = 80
            c.Status = Enums.CompetitorStatus.CheckedIn
            sManager.AddPlayer(c)
            div.AddPlayerID(div.PlayerIDs.Count, c.ID)
        Next
        Dim firstRound = div.Fights.Where(Function(f) sManager.Players.ContainsKey(f.Player1ID)).ToList()
        sManager(1) = firstRound(0).ID
        sManager.OnDeckFightID(1) = firstRound(1).ID
        Return div
    End Function

    ''' <summary>
    ''' The client JudoTimer's TryNetworkConnect makes from ManagerHost and ManagerPort; like JudoTimer, it
    ''' then asks for the current match, by which time the service has registered it for callbacks.
    ''' </summary>
    Private Shared Function Timer() As TournamentManagerClient
        Dim client = OffTheUIThread(Function() TournamentManagerClient.CreateInstance(TournamentManagerClient.DefaultBinding, New EndpointAddress(String.Format("net.tcp://{0}:{1}/TournamentManager", "localhost", FightManager.My.MySettings.Default.ServerPort))))
        OffTheUIThread(Function() client.GetFight(1, JudoTimer.Messaging.Common.FightQueuePosition.OnTheMat))
        Return client
    End Function

    ''' <summary>
    ''' FightManager's service runs its calls on the UI thread (the test's), so clients call from a pool
    ''' thread, as JudoTimer does, while this thread pumps.
    ''' </summary>
    Private Shared Function OffTheUIThread(Of T)(f As Func(Of T)) As T
        Dim task = Threading.Tasks.Task.Run(f)
        WaitFor(Function() task.IsCompleted)
        Return task.Result
    End Function

    ''' <summary>One-way calls and callbacks arrive on other threads or through the form's message queue.</summary>
    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim sw = Stopwatch.StartNew()
        While Not condition() AndAlso sw.ElapsedMilliseconds < 30000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(condition())
    End Sub

    <Fact> Public Sub TimerGetsTheFightOnTheMatAndOnDeck()
        Master()
        Dim f = sManager.FindFight(sManager(1))
        Dim client = Timer()
        Dim fight = OffTheUIThread(Function() client.GetFight(1, JudoTimer.Messaging.Common.FightQueuePosition.OnTheMat))
        Assert.Equal(f.ID, fight.ID)
        Assert.Equal(sManager.GetPlayerName(f.Player1ID), fight.Player1Name)
        Assert.Equal(f.DivisionRow.Rules.Name, fight.RulesName)
        Assert.Equal(f.DivisionRow.Rules.MatchTime.TotalSeconds, fight.MatchDuration)
        Assert.Equal(sManager.OnDeckFightID(1), OffTheUIThread(Function() client.GetFight(1, JudoTimer.Messaging.Common.FightQueuePosition.OnDeck)).ID)
        client.Abort()
    End Sub

    <Fact> Public Sub StartingTheClockMarksTheFightBegun()
        Master()
        Dim f = sManager.FindFight(sManager(1))
        Dim client = Timer()
        client.BeginFight(f.ID)
        WaitFor(Function() sManager.CurrentFightID(f.MatNumber) = f.ID)
        client.Abort()
    End Sub

    <Fact> Public Sub EndingTheMatchCompletesTheFightAndMovesTheWinnerOn()
        Master()
        Dim f = sManager.FindFight(sManager(1))
        Dim client = Timer()
        ' The fight's scores were read before it ended (as a round robin's bracket counts points from them) in a new
        ' tournament, whose constraints are on.
        Assert.True(f.Player1Score.HasNoScore AndAlso sManager.DB.EnforceConstraints)
        Dim s1 As New Score() With {.PlayerID = f.Player1ID, .Ippon = 1}
        Dim s2 As New Score() With {.PlayerID = f.Player2ID}
        client.EndFight(f.ID, s1.GetXML, s2.GetXML)
        WaitFor(Function() f.Status = TournamentDB.FightRow.eStatus.Done)
        Assert.Equal(f.Player1ID, f.Winner)
        Dim nextFight = sManager.FindFight(f.WinnerToFight)
        Assert.Contains(f.Player1ID, {nextFight.Player1ID, nextFight.Player2ID})
        client.Abort()
    End Sub

    <Fact> Public Sub ChangingTheMatchOnTheMatReachesTheTimer()
        Master()
        Dim client = Timer()
        Dim told = False
        AddHandler client.OnTheMatChanged, Sub(s, e) told = True
        sManager(1) = sManager.OnDeckFightID(1)
        WaitFor(Function() told)
        client.Abort()
    End Sub

    <Fact> Public Sub GetTableAnswersTheTableAsXml()
        Master()
        Dim client = Timer()
        Dim doc = XDocument.Parse(OffTheUIThread(Function() client.GetTable("Competitor")))
        Assert.Equal(4, doc.Root.Elements("Competitor").Count)
        client.Abort()
    End Sub

    ''' <summary>The check-in station in an application domain of its own, as in its own process, where sManager is its manager.</summary>
    Public Class Station
        Inherits MarshalByRefObject

        Public Function Open(port As Integer) As String
            FightManager.My.MySettings.Default.ServerPort = port
            sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
            sIsSatelliteCheckInStation = True
            sManager = New Manager(False)
            Return Summary()
        End Function

        Public Function Summary() As String
            Return String.Join(",", sManager.DB.Competitor.Select(Function(c) c.LastName).OrderBy(Function(n) n)) & "|" & sManager.Divisions.Count & "|" & sManager.DB.CompetitorDivisionLink.Count
        End Function

        ''' <summary>Adds a competitor in the station's competitor dialog, as frmMain shows it there.</summary>
        Public Function AddCompetitor(first As String, last As String) As String
            Using ed As New frmEditCompetitor(Nothing)
                ed.Show()
                ed.txtFirstName.Text = first
                ed.txtLastName.Text = last
                ed.txtAge.Text = "30"
                ed.txtWeight.Text = "70"
                ed.cboGender.SelectedIndex = 0
                ed.btnOK.PerformClick()
            End Using
            Return sManager.Players.Values.Single(Function(c) c.LastName = last).ID
        End Function

        Public Sub SetWeight(last As String, weight As Decimal)
            sManager.Players.Values.First(Function(c) c.LastName = last).Weight = weight
        End Sub
    End Class

    <Fact> Public Sub CheckInStationLoadsTheMastersTablesAndSharesNewCompetitors()
        Master()
        ' A tournament with ranks, whose competitors window lists its competitors.
        sManager.SetDefaultRanksJudo()
        Dim list As New frmCompetitors
        list.Show()
        list.OnFileLoaded()
        Dim listed = Function(last As String) list.lvwPlayers.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = last)?.SubItems(3).Text
        Dim port = FightManager.My.MySettings.Default.ServerPort
        Dim domain = AppDomain.CreateDomain("station", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            Dim station = CType(domain.CreateInstanceAndUnwrap(GetType(Station).Assembly.FullName, GetType(Station).FullName), Station)
            Assert.Equal("Abe,Bo,Cole,Dorn|1|4", OffTheUIThread(Function() station.Open(port)))
            Dim id = station.AddCompetitor("Eve", "Eng")
            WaitFor(Function() sManager.Players.ContainsKey(id) AndAlso listed("Eng") = "70")
            station.SetWeight("Abe", 81)
            WaitFor(Function() listed("Abe") = "81")
            sManager.Players.Values.First(Function(c) c.FirstName = "Ann").LastName = "Abel"
            WaitFor(Function() station.Summary().StartsWith("Abel,"))
        Finally
            AppDomain.Unload(domain)
            list.Close()
        End Try
    End Sub

    <Fact> Public Sub MessengerMessagesReachFightManagerAndTheTimers()
        Master()
        Dim timerClient = Timer()
        Dim seen As String = Nothing
        AddHandler sManager.Message, Sub(s, e) seen = e.Items(0).Text
        Dim managerClient = Timer()
        Dim timerChat As New frmChat(sMainForm, timerClient)
        Dim managerChat As New frmChat(sMainForm, managerClient)
        Dim h = sMainForm.Handle
        timerClient.SendMessage("Mat 1 needs a referee", Color.Blue)
        WaitFor(Function() seen = "Mat 1 needs a referee" AndAlso managerChat.rtfLog.Text.Contains("Mat 1 needs a referee"))
        managerClient.SendMessage("On my way", Color.Red)
        WaitFor(Function() timerChat.rtfLog.Text.Contains("On my way"))
        timerChat.Dispose()
        managerChat.Dispose()
        timerClient.Abort()
        managerClient.Abort()
    End Sub
End Class
