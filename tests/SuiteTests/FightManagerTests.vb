Imports System.IO
Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

Public Class FightManagerTests

    ''' <summary>A new tournament as frmMain starts one, holding four competitors in one round-robin division.</summary>
    Private Shared Function NewTournament() As Division
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        sManager = New Manager(True)
        Return AddDivision("Men's Open", {"Ann Abe", "Ben Bo", "Cy Cole", "Dan Dorn"})
    End Function

    Private Shared Function AddDivision(description As String, names As String()) As Division
        Dim div As New Division()
        ' As frmEditDivision's UpdateDivision fills a new division.
        div.Description = description
        div.Gender = JudoTimer.Messaging.Common.eGender.Male
        div.AgeGroup = "Adults"
        div.MinAge = 0
        div.MaxAge = 999
        div.MinWeight = 0
        div.MaxWeight = 999
        div.WeightClass = "Open"
        div.BracketType = JudoTimer.Messaging.Common.eBracketType.RoundRobin
        sManager.AddDivision(div)
        For Each name In names
            Dim c = sManager.NewCompetitor()
            c.FirstName = name.Split(" "c)(0)
            c.LastName = name.Split(" "c)(1)
            c.Age = 25
            c.Weight = 80
            c.Gender = JudoTimer.Messaging.Common.eGender.Male
            c.Status = Enums.CompetitorStatus.CheckedIn
            sManager.AddPlayer(c)
            div.AddPlayerID(div.PlayerIDs.Count, c.ID)
        Next
        Return div
    End Function

    ''' <summary>Runs action; every modal dialog it opens meanwhile is handed to answer, which closes it.</summary>
    Private Shared Sub WithDialogs(action As Action, answer As Action(Of Form), Optional interval As Integer = 200)
        Using t As New Timer With {.Interval = interval}
            AddHandler t.Tick, Sub()
                                   Dim dlg = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If dlg IsNot Nothing Then answer(dlg)
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    ''' <summary>
    ''' Starts the program as its users do, through its Main, in an application domain of its own (so that
    ''' FightManager is the entry assembly whose resources the controls read), runs use on its UI thread
    ''' with the main window, answers No to the save prompt and closes it. Returns what use returned.
    ''' </summary>
    Private Shared Function WithMainWindow(use As Func(Of frmMain, String)) As String
        Dim exe = GetType(frmMain).Assembly.Location
        ' The domain is not unloaded: the program leaves its timers' service open until its process ends, and that
        ' service's listening thread crashed Mono when it ran on in an unloaded domain.
        Dim domain = AppDomain.CreateDomain("FightManager", Nothing, New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(exe)})
        Dim program As New Threading.Thread(Sub() domain.ExecuteAssembly(exe))
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.Start()
        domain.SetData("use", use)
        domain.DoCallBack(AddressOf UseMainWindow)
        Assert.True(program.Join(30000), "the program did not end after its main window closed")
        Return CStr(domain.GetData("result"))
    End Function

    Private Shared Sub UseMainWindow()
        Dim use = CType(AppDomain.CurrentDomain.GetData("use"), Func(Of frmMain, String))
        Dim main As frmMain = Nothing
        ' InvokeRequired turns true only once the main window's handle is made, its Load included (Mono sets the creating
        ' thread last); before that, Invoke would run the job on this thread, beside the program's own.
        For i = 1 To 300
            main = Application.OpenForms.OfType(Of frmMain).FirstOrDefault
            If main IsNot Nothing AndAlso main.InvokeRequired AndAlso main.ActiveMdiChild IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' A dialog that no test answers (an error message) is closed and reported instead of hanging the test.
        Dim result As String = Nothing, unexpected As String = ""
        main.Invoke(Sub() WithDialogs(Sub() result = use(main), Sub(dlg)
                                                                   unexpected &= " [" & dlg.GetType.Name & " " & String.Join(" ", dlg.Controls.Cast(Of Control).Select(Function(c) c.Text)) & "]"
                                                                   dlg.Close()
                                                               End Sub, 3000))
        AppDomain.CurrentDomain.SetData("result", result & unexpected)
        main.Invoke(Sub() WithDialogs(AddressOf main.Close, Sub(dlg) dlg.DialogResult = DialogResult.No))
    End Sub

    Private Shared Function Snapshot() As String
        Dim names = sManager.DB.Competitor.Select(Function(c) c.FirstName & " " & c.LastName).OrderBy(Function(s) s)
        Dim divs = sManager.Divisions.Values.Select(Function(d) d.Description & ":" & String.Join(",", d.PlayerIDs.Select(Function(p) sManager.Players(p).LastName)))
        Dim fights = sManager.Divisions.Values.SelectMany(Function(d) d.Fights).Select(Function(f) f.ID & "=" & f.Player1ID & "/" & f.Player2ID).OrderBy(Function(s) s)
        Return String.Join(";", names) & "|" & String.Join(";", divs) & "|" & String.Join(";", fights)
    End Function

    <Fact> Public Sub TournamentSavedAndOpenedAgainHoldsTheSameCompetitorsDivisionsAndFights()
        Dim div = NewTournament()
        Assert.Equal(6, div.Fights.Count)
        Dim before = Snapshot()
        For Each fileFormat In {Manager.eFileFormat.V70, Manager.eFileFormat.V60}
            Dim file = Path.Combine(Path.GetTempPath(), "fm-test-" & fileFormat.ToString & ".tmd")
            sManager.Save(file, fileFormat)
            sManager = New Manager(True)
            sManager.Load(file)
            Assert.Equal(fileFormat, sManager.FileFormat)
            Assert.Equal(before, Snapshot())
            IO.File.Delete(file)
        Next
    End Sub

    <Fact> Public Sub SettingsExportedAndImportedComeBack()
        Dim settings = FightManager.My.MySettings.Default
        sRules = RulesBase.GetInstance(settings.Rules)
        Dim file = Path.Combine(Path.GetTempPath(), "fm-test.TournamentManager.xml")
        Dim oldMats = settings.NumberOfMats, oldColor = settings.Player1Color
        settings.NumberOfMats = 3
        settings.Player1Color = Color.FromArgb(255, 10, 20, 30)
        JudoTimer.Messaging.Common.SaveSettings(settings, sRules, file)
        settings.NumberOfMats = 7
        settings.Player1Color = Color.Red
        Dim rules = JudoTimer.Messaging.Common.LoadSettings(settings, file)
        Assert.Equal(3, settings.NumberOfMats)
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, settings.Player1Color.ToArgb)
        Assert.Equal(sRules.Name, rules.Name)
        settings.NumberOfMats = oldMats
        settings.Player1Color = oldColor
        IO.File.Delete(file)
    End Sub

    <Fact> Public Sub MainWindowSwitchesBetweenCompetitorsMatchesAndReports()
        Dim shown = WithMainWindow(Function(main)
                                       Dim views As New List(Of String) From {main.ActiveMdiChild.Name}
                                       For Each button In {main.btnMatches, main.btnReports, main.btnCompetitors}
                                           button.PerformClick()
                                           views.Add(main.ActiveMdiChild.Name & If(button.Checked, "", "?"))
                                       Next
                                       Return String.Join(",", views)
                                   End Function)
        Assert.Equal("frmCompetitors,frmMatches,frmReports,frmCompetitors", shown)
    End Sub

    <Fact> Public Sub CheckDivisionsRecomputesEveryBracket()
        Dim counts = WithMainWindow(Function(main)
                                        Dim divs = {AddDivision("Men's Light", {"Al A", "Bo B", "Cy C"}), AddDivision("Men's Heavy", {"Di D", "Ed E", "Fy F", "Gu G"})}
                                        Dim oldFights = divs.SelectMany(Function(d) d.Fights).Select(Function(f) f.ID).ToList
                                        main.mnuCheckDivisions.PerformClick()
                                        Return String.Join(",", divs.Select(Function(d) d.Fights.Count & "/" & d.Fights.Where(Function(f) oldFights.Contains(f.ID)).Count))
                                    End Function)
        Assert.Equal("3/0,6/0", counts)
    End Sub

    <Fact> Public Sub ResetAllMatchesClearsFightsAndScores()
        Dim counts = WithMainWindow(Function(main)
                                        Dim f = AddDivision("Men's Open", {"Al A", "Bo B", "Cy C"}).Fights(0)
                                        f.Player1Score.Ippon = 1
                                        sManager.EndFight(f, False)
                                        Dim before = String.Format("{0} {1} {2}", f.Winner = f.Player1ID, sManager.DB.Fight.Count, sManager.DB.Score.Count > 0)
                                        WithDialogs(AddressOf main.mnuReset.PerformClick, Sub(dlg) dlg.DialogResult = DialogResult.Yes)
                                        Return before & String.Format(" / {0} {1}", sManager.DB.Fight.Count, sManager.DB.Score.Count)
                                    End Function)
        Assert.Equal("True 3 True / 0 0", counts)
    End Sub

    <Fact> Public Sub AboutShowsTheProgramNameAndVersion()
        Dim shown = WithMainWindow(Function(main)
                                       Dim text As String = Nothing
                                       WithDialogs(AddressOf main.mnuAbout.PerformClick,
                                                   Sub(dlg)
                                                       Dim about = DirectCast(dlg, frmAbout)
                                                       text = about.lblProductName.Text & " " & about.lblVersion.Text
                                                       about.Close()
                                                   End Sub)
                                       Return text
                                   End Function)
        Assert.Equal("Tournament Manager Version " & GetType(frmAbout).Assembly.GetName.Version.ToString, shown)
    End Sub

End Class
