Imports System.IO
Imports System.Text
Imports System.Xml
Imports JudoTimer.Messaging
Imports Xunit

Public Class MessagingTests

    ''' <summary>
    ''' GetAllRules must hold an instance equal to the one GetInstance returns for each rules class
    ''' checked, and each class reports its own Layout.
    ''' </summary>
    <Fact> Public Sub GetAllRulesListsEveryRulesClassAndGetInstanceFindsIt()
        Dim all As List(Of RulesBase) = RulesBase.GetAllRules()
        Dim sambo As RulesBase = RulesBase.GetInstance(Of RulesSambo)()
        Dim akido As RulesBase = RulesBase.GetInstance(Of RulesTomikiAkido)()
        Assert.Contains(sambo, all)
        Assert.Contains(akido, all)
        Assert.Contains(RulesBase.GetInstance(Of RulesJudoIJFMens)(), all)
        Assert.Equal(Enums.ScoreSystem.Sambo, sambo.Layout)
        Assert.Equal(Enums.ScoreSystem.TomikiAkido, akido.Layout)
        Assert.IsType(Of RulesTomikiAkido)(akido)
    End Sub

    <Fact> Public Sub RulesSetSavedToXmlLoadsBack()
        ' Written as pnlRulesEditor.SaveRules writes a rules file, read as GetAllRules reads it.
        Dim sb As New StringBuilder
        ' The XML is built the way a saved rules file is laid out: a RulesSet root holding the
        ' element that SaveXml writes for one rules class.
        Using writer As XmlWriter = XmlWriter.Create(sb)
            writer.WriteStartDocument()
            writer.WriteStartElement("RulesSet")
            RulesBase.GetInstance(Of RulesTomikiAkido)().SaveXml(writer)
            ' WriteEndDocument closes every element still open, including RulesSet, so the string
            ' is complete before the writer is disposed.
            writer.WriteEndDocument()
        End Using
        Dim doc As New XmlDocument
        doc.LoadXml(sb.ToString)
        ' ChildNodes(0) is the rules element inside RulesSet; Name coming back as the type's
        ' assembly-qualified name shows what SaveXml stores to identify the rules class.
        Dim loaded As New RulesBase(doc.DocumentElement.ChildNodes(0))
        Assert.Equal(GetType(RulesTomikiAkido).AssemblyQualifiedName, loaded.Name)
        Assert.Equal(Enums.ScoreSystem.TomikiAkido, loaded.Layout)
        Assert.Equal(TimeSpan.FromMinutes(2), loaded.MatchTime)
        Assert.Equal(4, loaded.NumberOfShidosForHansakuMake)
        Assert.True(loaded.UsesTsukiAri)
        Assert.False(loaded.UsesOsaekomiTimer)
    End Sub

    <Fact> Public Sub AdjustScoreGivesAwaseteIpponAndFourShidosGiveHansokuMake()
        Dim rules As RulesBase = New RulesJudoIJFMens
        Dim s1 As New Score, s2 As New Score
        ' The third argument receives the score and the fourth is the opponent, so both waza-ari
        ' go to s1.
        rules.AdjustScore(Enums.ScoreLevel.WazaAri, 1, s1, s2)
        rules.AdjustScore(Enums.ScoreLevel.WazaAri, 1, s1, s2)
        Assert.Equal(2, s1.WazaAri)
        Assert.Equal("Waza-ari awasete ippon", s1.StatusText)

        ' Four shidos to s2 with s1 as opponent: at the fourth, s2 becomes HansokuMake4Shidos and
        ' s1 is given HansokuGachi.
        For i As Integer = 1 To 4
            rules.AdjustScore(Enums.ScoreLevel.Shido, 1, s2, s1)
        Next
        Assert.Equal(4, s2.Shido)
        Assert.Equal(Score.eStatus.HansokuMake4Shidos, s2.Status)
        Assert.Equal(Score.eStatus.HansokuGachi, s1.Status)
    End Sub

    <Fact> Public Sub ScoreXmlReadsBackAsEndFightParsesIt()
        Dim s As New Score With {.PlayerID = "P7", .Name = "Ann Lee", .WazaAri = 1, .Yuko = 2, .Shido = 1, .Status = Score.eStatus.YuseiGachi}
        Dim xml As New XmlDocument
        ' GetXML and the XmlNode constructor must agree field for field, so every value set above
        ' is checked after the round trip.
        xml.LoadXml(s.GetXML())
        Dim back As New Score(xml.ChildNodes.Item(0))
        Assert.Equal("P7", back.PlayerID)
        Assert.Equal("Ann Lee", back.Name)
        Assert.Equal(1, back.WazaAri)
        Assert.Equal(2, back.Yuko)
        Assert.Equal(1, back.Shido)
        Assert.Equal(Score.eStatus.YuseiGachi, back.Status)
    End Sub

    <Fact> Public Sub TournamentDBRowsWrittenWithWriteXmlReadBack()
        Dim db As New TournamentDB
        Dim c As TournamentDB.CompetitorRow = db.Competitor.NewCompetitorRow
        c.ID = "C1" : c.FirstName = "Ann" : c.LastName = "Lee" : c.Age = 21 : c.Weight = 63.5D
        db.Competitor.AddCompetitorRow(c)
        ' GetTempFileName creates an empty file; the Finally block deletes it even when an
        ' assertion fails.
        Dim file As String = Path.GetTempFileName()
        Try
            db.WriteXml(file)
            Dim back As New TournamentDB
            back.ReadXml(file)
            ' FindByID works on the table read back, so the ID column is the key after ReadXml.
            Dim r As TournamentDB.CompetitorRow = back.Competitor.FindByID("C1")
            Assert.Equal("Lee", r.LastName)
            Assert.Equal(21, r.Age)
            Assert.Equal(63.5D, r.Weight)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>One end of a link between two DataSetSynchronizers, standing where the service connection is.</summary>
    Private Class SyncLink
        Implements IDataSetSync
        ''' <summary>
        ''' Must point at the other link before either synchronizer sends, or the Raise methods fail
        ''' on a missing Peer.
        ''' </summary>
        Public Peer As SyncLink
        Public Event DBRowChanged(sender As Object, e As DBRowChangeEventArgs) Implements IDataSetSync.DBRowChanged
        Public Property DataSetSyncManagerID As String Implements IDataSetSync.DataSetSyncManagerID
        ''' <summary>
        ''' Both directions go through Deliver, so whatever one side sends is raised as DBRowChanged
        ''' on the peer's link.
        ''' </summary>
        Public Sub RaiseDBRowChangedOnClient(e As DBRowChangeEventArgs) Implements IDataSetSync.RaiseDBRowChangedOnClient
            Peer.Deliver(e)
        End Sub
        Public Sub RaiseDBRowChangedOnServer(e As DBRowChangeEventArgs) Implements IDataSetSync.RaiseDBRowChangedOnServer
            Peer.Deliver(e)
        End Sub
        Private Sub Deliver(e As DBRowChangeEventArgs)
            RaiseEvent DBRowChanged(Me, e)
        End Sub
    End Class

    <Fact> Public Sub DataSetSynchronizerPassesRowChangeToTheOtherDataSet()
        Dim serverDB As New TournamentDB, clientDB As New TournamentDB
        Dim serverLink As New SyncLink, clientLink As New SyncLink
        ' The links are wired to each other both ways so changes can travel in either direction.
        serverLink.Peer = clientLink : clientLink.Peer = serverLink
        ' The third argument is True only for the server-side synchronizer.
        Dim serverSync As New DataSetSynchronizer(serverDB, serverLink, True)
        Dim clientSync As New DataSetSynchronizer(clientDB, clientLink, False)
        ' Both sides watch the same table, so the test covers a change made on the client reaching
        ' the server and an edit made on the server reaching the client.
        serverSync.WatchTable(serverDB.Competitor.TableName)
        clientSync.WatchTable(clientDB.Competitor.TableName)

        Dim c As TournamentDB.CompetitorRow = clientDB.Competitor.NewCompetitorRow
        c.ID = "C2" : c.FirstName = "Bo" : c.LastName = "Kim" : c.Age = 30 : c.Weight = 81D
        clientDB.Competitor.AddCompetitorRow(c)
        Assert.Equal("Kim", serverDB.Competitor.FindByID("C2").LastName)

        serverDB.Competitor.FindByID("C2").LastName = "Park"
        Assert.Equal("Park", clientDB.Competitor.FindByID("C2").LastName)
    End Sub

    ''' <summary>Receives the server's EndFightEvent.</summary>
    Private Class EndFightListener
        Inherits MarshalByRefObject
        ''' <summary>
        ''' Set by OnEndFight so the test thread can wait for a call that may arrive on another
        ''' thread.
        ''' </summary>
        Public ReadOnly Received As New Threading.ManualResetEventSlim
        Public Id As String, P1 As Score, P2 As Score
        Public Sub OnEndFight(id As String, p1 As Score, p2 As Score)
            Me.Id = id : Me.P1 = p1 : Me.P2 = p2
            Received.Set()
        End Sub
    End Class

    <Fact> Public Sub ClientEndFightRaisesEndFightEventOnServer()
        ' Listening on port 0 makes the system pick a free port; the probe is stopped at once so
        ' Server can bind that port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()

        Dim server As New Server(port)
        Using client As New Client("localhost", port, "localhost")
            Dim channel As EventDispatcher = client.GetChannel()
            Dim listener As New EndFightListener
            ' Handlers are attached to the channel the client obtained, so the event fires on this
            ' side only if the server sends it back.
            AddHandler channel.EndFightEvent, AddressOf listener.OnEndFight
            channel.EndFight("F9", New Score With {.Ippon = 1}.GetXML(), New Score With {.Shido = 2}.GetXML())
            ' Wait returns False after 10 seconds with no event, so the test fails instead of
            ' hanging.
            Assert.True(listener.Received.Wait(10000))
            Assert.Equal("F9", listener.Id)
            Assert.Equal(1, listener.P1.Ippon)
            Assert.Equal(2, listener.P2.Shido)
        End Using
    End Sub

    <Fact> Public Sub WriteLogWritesItsFile()
        Dim msg As String = "log line " & Guid.NewGuid.ToString
        Common.WriteLog(msg)
        ' WriteLog's output is searched for in a subfolder of the user's application data folder.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ObveMex")
        Dim found As Boolean = False
        ' Polls up to 100 times with 100 ms pauses, about 10 seconds, because the line may reach
        ' the file after WriteLog returns.
        For i As Integer = 1 To 100
            If Directory.Exists(folder) Then
                For Each f As String In Directory.GetFiles(folder, "*Debug.txt")
                    ' FileShare.ReadWrite lets the file be read while the logger may still hold it
                    ' open for writing.
                    Using r As New StreamReader(New FileStream(f, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                        If r.ReadToEnd().Contains(msg) Then found = True
                    End Using
                Next
            End If
            If found Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(found)
    End Sub

    <Fact> Public Sub TakingBackShidosTakesBackWhatTheOpponentWasGiven()
        Dim rules As RulesBase = New RulesUSAJudo2010
        Dim s1 As New Score, s2 As New Score
        ' Three shidos to s2 give s1 something; each take-back lowers it one step: waza-ari at two
        ' shidos, yuko at one, nothing at none.
        For i As Integer = 1 To 3
            rules.AdjustScore(Enums.ScoreLevel.Shido, 1, s2, s1)
        Next
        rules.AdjustScore(Enums.ScoreLevel.Shido, -1, s2, s1)
        Assert.Equal({0, 1, 0}, {s1.Yuko, s1.WazaAri, s1.Ippon})
        rules.AdjustScore(Enums.ScoreLevel.Shido, -1, s2, s1)
        Assert.Equal({1, 0, 0}, {s1.Yuko, s1.WazaAri, s1.Ippon})
        rules.AdjustScore(Enums.ScoreLevel.Shido, -1, s2, s1)
        Assert.Equal({0, 0, 0}, {s1.Yuko, s1.WazaAri, s1.Ippon})
    End Sub

    <Fact> Public Sub ScoreXmlKeepsANameWithAnAmpersand()
        ' The ampersand must be escaped in the XML text or LoadXml would reject it.
        Dim s As New Score With {.PlayerID = "P8", .Name = "Lee & Kim"}
        Dim xml As New XmlDocument
        xml.LoadXml(s.GetXML())
        Assert.Equal("Lee & Kim", New Score(xml.ChildNodes.Item(0)).Name)
    End Sub

    <Fact> Public Sub CompetitorXmlKeepsANameWithAnAmpersand()
        Dim db As New TournamentDB
        Dim c As TournamentDB.CompetitorRow = db.Competitor.NewCompetitorRow
        ' The row is never added to the table; GetXML and LoadFromXML work on a detached row.
        c.ID = "C5" : c.FirstName = "Ann" : c.LastName = "Lee & Kim"
        Dim xml As New XmlDocument
        xml.LoadXml(c.GetXML())
        Dim back As TournamentDB.CompetitorRow = db.Competitor.NewCompetitorRow
        back.LoadFromXML(xml.DocumentElement)
        Assert.Equal("Lee & Kim", back.LastName)
    End Sub
End Class
