Imports System.IO
Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

Public Class FightManagerTests

    ''' <summary>A new tournament as frmMain starts one, holding four competitors in one round-robin division.</summary>
    Private Shared Function NewTournament() As Division
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        sManager = New Manager(True)
        Dim div As New Division()
        ' As frmEditDivision's UpdateDivision fills a new division.
        div.Description = "Men's Open"
        div.Gender = JudoTimer.Messaging.Common.eGender.Male
        div.AgeGroup = "Adults"
        div.MinAge = 0
        div.MaxAge = 999
        div.MinWeight = 0
        div.MaxWeight = 999
        div.WeightClass = "Open"
        div.BracketType = JudoTimer.Messaging.Common.eBracketType.RoundRobin
        sManager.AddDivision(div)
        For Each name In {"Ann Abe", "Ben Bo", "Cy Cole", "Dan Dorn"}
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

End Class
