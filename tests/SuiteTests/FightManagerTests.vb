Imports System.IO
Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

''' <summary>
''' Tests that use NewTournament work on the shared sManager and sRules in the test process itself,
''' while tests built on InProgram run their job inside the started program, where AddDivision and
''' sManager reach that program's own tournament.
''' </summary>
Public Class FightManagerTests

    ''' <summary>A new tournament as frmMain starts one, holding four competitors in one round-robin division.</summary>
    Private Shared Function NewTournament() As Division
        ' Both shared fields are replaced, so each test that calls this starts from a fresh
        ' Manager, whatever an earlier test left in them.
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        sManager = New Manager(True)
        ' Four competitors in a round robin give 4 × 3 / 2 = 6 fights, which the save test
        ' asserts.
        Return AddDivision("Men's Open", {"Ann Abe", "Ben Bo", "Cy Cole", "Dan Dorn"})
    End Function

    ''' <summary>
    ''' Describes the tournament as "sorted names|each division's description and its players' last
    ''' names in PlayerIDs order|sorted ID=player1/player2 fights". Names and fights are sorted so
    ''' load order does not matter, but a reordered division changes the string.
    ''' </summary>
    Private Shared Function Snapshot() As String
        Dim names = sManager.DB.Competitor.Select(Function(c) c.FirstName & " " & c.LastName).OrderBy(Function(s) s)
        Dim divs = sManager.Divisions.Values.Select(Function(d) d.Description & ":" & String.Join(",", d.PlayerIDs.Select(Function(p) sManager.Players(p).LastName)))
        Dim fights = sManager.Divisions.Values.SelectMany(Function(d) d.Fights).Select(Function(f) f.ID & "=" & f.Player1ID & "/" & f.Player2ID).OrderBy(Function(s) s)
        Return String.Join(";", names) & "|" & String.Join(";", divs) & "|" & String.Join(";", fights)
    End Function

    <Fact> Public Sub TournamentSavedAndOpenedAgainHoldsTheSameCompetitorsDivisionsAndFights()
        Dim div = NewTournament()
        Assert.Equal(6, div.Fights.Count)
        ' The team is a competitor with no first name, so it enters the snapshot's names without a
        ' division.
        Dim team = sManager.NewCompetitor()
        team.LastName = "Kodokan" : team.IsTeam = True
        sManager.AddPlayer(team)
        Dim before = Snapshot()
        ' Each pass saves whatever the previous Load produced, so the V60 file is written from the
        ' tournament read back from the V70 file.
        For Each fileFormat In {Manager.eFileFormat.V70, Manager.eFileFormat.V60}
            Dim file = Path.Combine(Path.GetTempPath(), "fm-test-" & fileFormat.ToString & ".tmd")
            sManager.Save(file, fileFormat)
            ' A new Manager is made before loading, so the snapshot can only match through what
            ' the file holds.
            sManager = New Manager(True)
            sManager.Load(file)
            Assert.Equal(fileFormat, sManager.FileFormat)
            Assert.Equal(before, Snapshot())
            ' Opened again in the same session, as File > Open does, the tournament is held once.
            Dim held = sManager.FightList.Count & " " & sManager.Teams.Count
            ' A second Load into the same Manager must replace the tournament, not append to it;
            ' the fight and team counts taken before it catch any doubling.
            sManager.Load(file)
            Assert.Equal(before, Snapshot())
            Assert.Equal(held, sManager.FightList.Count & " " & sManager.Teams.Count)
            IO.File.Delete(file)
        Next
    End Sub

    ''' <summary>
    ''' Works on the shared Default settings object, so the two changed values are put back at the
    ''' end.
    ''' </summary>
    <Fact> Public Sub SettingsExportedAndImportedComeBack()
        Dim settings = FightManager.My.MySettings.Default
        sRules = RulesBase.GetInstance(settings.Rules)
        Dim file = Path.Combine(Path.GetTempPath(), "fm-test.TournamentManager.xml")
        Dim oldMats = settings.NumberOfMats, oldColor = settings.Player1Color
        settings.NumberOfMats = 3
        settings.Player1Color = Color.FromArgb(255, 10, 20, 30)
        ' The values are changed between the save and the load, so the assertions pass only if
        ' LoadSettings writes the saved values back.
        JudoTimer.Messaging.Common.SaveSettings(settings, sRules, file)
        settings.NumberOfMats = 7
        settings.Player1Color = Color.Red
        Dim rules = JudoTimer.Messaging.Common.LoadSettings(settings, file)
        Assert.Equal(3, settings.NumberOfMats)
        ' Colours are compared by ToArgb because Color equality also compares whether a colour is
        ' named, and Red and an ARGB value differ in that.
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, settings.Player1Color.ToArgb)
        Assert.Equal(sRules.Name, rules.Name)
        settings.NumberOfMats = oldMats
        settings.Player1Color = oldColor
        IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' Records the view shown first and the view after each button, adding "?" when the clicked
    ''' button is not left checked.
    ''' </summary>
    <Fact> Public Sub MainWindowSwitchesBetweenCompetitorsMatchesAndReports()
        Dim shown = InProgram(Function(main)
                                       Dim views As New List(Of String) From {main.ActiveMdiChild.Name}
                                       For Each button In {main.btnMatches, main.btnReports, main.btnCompetitors}
                                           button.PerformClick()
                                           views.Add(main.ActiveMdiChild.Name & If(button.Checked, "", "?"))
                                       Next
                                       Return String.Join(",", views)
                                   End Function, closeUnansweredDialogs:=True)
        Assert.Equal("frmCompetitors,frmMatches,frmReports,frmCompetitors", shown)
    End Sub

    ''' <summary>
    ''' Three competitors give 3 fights and four give 6. "/0" means that no fight ID from before the
    ''' check survives, so every bracket was built anew.
    ''' </summary>
    <Fact> Public Sub CheckDivisionsRecomputesEveryBracket()
        Dim counts = InProgram(Function(main)
                                        Dim divs = {AddDivision("Men's Light", {"Al A", "Bo B", "Cy C"}), AddDivision("Men's Heavy", {"Di D", "Ed E", "Fy F", "Gu G"})}
                                        Dim oldFights = divs.SelectMany(Function(d) d.Fights).Select(Function(f) f.ID).ToList
                                        main.mnuCheckDivisions.PerformClick()
                                        Return String.Join(",", divs.Select(Function(d) d.Fights.Count & "/" & d.Fights.Where(Function(f) oldFights.Contains(f.ID)).Count))
                                    End Function, closeUnansweredDialogs:=True)
        Assert.Equal("3/0,6/0", counts)
    End Sub

    <Fact> Public Sub ResetAllMatchesClearsFightsAndScores()
        Dim counts = InProgram(Function(main)
                                        Dim f = AddDivision("Men's Open", {"Al A", "Bo B", "Cy C"}).Fights(0)
                                        ' One ippon for player 1 lets EndFight pick a winner,
                                        ' giving "True 3 True" before the reset: player 1 won,
                                        ' three fights, some scores.
                                        f.Player1Score.Ippon = 1
                                        sManager.EndFight(f, False)
                                        Dim before = String.Format("{0} {1} {2}", f.Winner = f.Player1ID, sManager.DB.Fight.Count, sManager.DB.Score.Count > 0)
                                        ' This inner 200 ms timer answers the reset's confirmation
                                        ' with Yes before the outer 3000 ms one would close it as
                                        ' unanswered.
                                        WithDialogs(AddressOf main.mnuReset.PerformClick, Sub(dlg) dlg.DialogResult = DialogResult.Yes)
                                        Return before & String.Format(" / {0} {1}", sManager.DB.Fight.Count, sManager.DB.Score.Count)
                                    End Function, closeUnansweredDialogs:=True)
        Assert.Equal("True 3 True / 0 0", counts)
    End Sub

    <Fact> Public Sub AboutShowsTheProgramNameAndVersion()
        Dim shown = InProgram(Function(main)
                                       Dim text As String = Nothing
                                       WithDialogs(AddressOf main.mnuAbout.PerformClick,
                                                   Sub(dlg)
                                                       Dim about = DirectCast(dlg, frmAbout)
                                                       text = about.lblProductName.Text & " " & about.lblVersion.Text
                                                       about.Close()
                                                   End Sub)
                                       Return text
                                   End Function, closeUnansweredDialogs:=True)
        ' The expected text is built from the version of the assembly that holds frmAbout, so it
        ' follows whatever version is built.
        Assert.Equal("Tournament Manager Version " & GetType(frmAbout).Assembly.GetName.Version.ToString, shown)
    End Sub

    ''' <summary>
    ''' Counts the dialogs that Exit opens, answering each with No.
    ''' </summary>
    Private Shared Function ExitPrompts(main As frmMain) As String
        ' A HashSet counts a dialog once, even when the timer ticks on it again before it has
        ' closed.
        Dim prompts As New HashSet(Of Form)
        ' The window is kept open here, so that the test closes it after.
        Dim keepOpen As FormClosingEventHandler = Sub(sender, e) e.Cancel = True
        AddHandler main.FormClosing, keepOpen
        WithDialogs(AddressOf main.mnuExit.PerformClick, Sub(dlg)
                                                             prompts.Add(dlg)
                                                             dlg.DialogResult = DialogResult.No
                                                         End Sub)
        RemoveHandler main.FormClosing, keepOpen
        Return "prompts " & prompts.Count
    End Function

    <Fact> Public Sub ExitAsksOnceWhetherToSave()
        ' A second save prompt would also be answered No and counted, giving "prompts 2".
        Assert.Equal("prompts 1", InProgram(AddressOf ExitPrompts))
    End Sub

    ''' <summary>
    ''' Picks Reds and Blues, adds the first available competitor to Blues, goes back and picks
    ''' Greens. Team B must then be Greens with no members carried over from Blues.
    ''' </summary>
    <Fact> Public Sub TeamVsTeamSetupListsTheMembersOfTheTeamPickedAfterGoingBack()
        NewTournament()
        For Each name In {"Reds", "Blues", "Greens"}
            Dim team = sManager.NewCompetitor()
            team.LastName = name
            team.IsTeam = True
            sManager.AddPlayer(team)
        Next
        ' The division is never added to the manager; only its bracket type is given to the form.
        Using tvt As New frmSetupTeamVsTeam(New Division With {.BracketType = JudoTimer.Messaging.Common.eBracketType.TeamVsTeam})
            tvt.Show()
            tvt.cboTeamA.SelectedIndex = 0
            tvt.cboTeamB.SelectedIndex = 1
            tvt.btnNext.PerformClick()
            tvt.lstAvailableCompetitors.Items(0).Selected = True
            tvt.btnAddToTeamB.PerformClick()
            tvt.btnPrev.PerformClick()
            tvt.cboTeamA.SelectedIndex = 0
            tvt.cboTeamB.SelectedIndex = 2
            tvt.btnNext.PerformClick()
            Assert.Equal("Greens 0", tvt.lblTeamB1.Text & " " & tvt.lstTeamB.Items.Count)
        End Using
    End Sub

    ''' <summary>
    ''' The first judo rank loses both colours. The colour cell must then hold a bitmap that is
    ''' white at pixel (1, 1).
    ''' </summary>
    <Fact> Public Sub TournamentPropertiesShowARankWithoutColoursWhite()
        NewTournament()
        sManager.SetDefaultRanksJudo()
        sManager.DB.Ranks(0).SetMainColorNull()
        sManager.DB.Ranks(0).SetStripeColorNull()
        Using info As New frmTournamentInfo
            info.Show()
            ' The grid is drawn into a throwaway bitmap first, so its rows are painted before the
            ' colour cell's value is read as a Bitmap.
            info.grdRanks.DrawToBitmap(New Bitmap(info.grdRanks.Width, info.grdRanks.Height), info.grdRanks.ClientRectangle)
            Assert.Equal(Color.White.ToArgb, DirectCast(info.grdRanks.Rows(0).Cells(info.colMainColor.Index).Value, Bitmap).GetPixel(1, 1).ToArgb)
        End Using
    End Sub

End Class
