Imports FightManager
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.TournamentDB
Imports Xunit
Imports BT = JudoTimer.Messaging.Common.eBracketType

''' <summary>Brackets and the match queue, driven through frmMatches, frmEditMatch and the bracket engine as frmMain joins them.</summary>
Public Class BracketTests

    ''' <summary>A new tournament holding one division of the given type, as frmEditDivision makes it, and n competitors (L1..Ln) put into it.</summary>
    Private Shared Function NewDivision(type As BT, n As Integer) As Division
        ' sManager and sRules are shared and replaced on every call, so each test starts from a
        ' new Manager with the rules named by the FightManager settings.
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        sManager = New Manager(True)
        ' Each name is passed as "P Lk"; the tests then find competitors by last name Lk through
        ' Id and Last.
        Return AddDivision("Open", Enumerable.Range(1, n).Select(Function(i) "P L" & i).ToArray, type)
    End Function

    Private Shared Function Id(lastName As String) As String
        ' First throws when no competitor has that last name, so a mistyped name fails the test at
        ' once.
        Return sManager.Players.Values.First(Function(c) c.LastName = lastName).ID
    End Function

    Private Shared Function Last(id As String) As String
        ' An ID with no competitor behind it, such as the "W-" placeholder of a winner still to
        ' come, is returned as it stands instead of throwing.
        Return If(sManager.Players.ContainsKey(id), sManager.Players(id).LastName, id)
    End Function

    ''' <summary>Enters an ippon for the winner through frmEditMatch, as frmMatches' Enter results does.</summary>
    Private Shared Sub EnterResult(f As FightRow, winner As String)
        ' The score rows are tied to the fight's current competitors before the form reads them,
        ' so the reference test below finds the right panel.
        f.Player1Score.PlayerID = f.Player1ID
        f.Player2Score.PlayerID = f.Player2ID
        Using frm As New frmEditMatch(f)
            frm.Show()
            ' The winner's panel is chosen by which score object Panel1 holds, not by assuming
            ' Panel1 shows Player1. This matters once sides are swapped.
            Dim panel = If(frm.Panel1.Score Is If(winner = f.Player1ID, f.Player1Score, f.Player2Score), frm.Panel1, frm.Panel2)
            Dim other = If(panel Is frm.Panel1, frm.Panel2, frm.Panel1)
            panel.txtIppon.SelectedItem = 1
            panel.btnWinBySubmission.Checked = True
            ' The loser's ippon and submission are cleared explicitly, so entering a second result
            ' on the same fight leaves only one winner.
            other.txtIppon.SelectedItem = 0
            other.btnWinBySubmission.Checked = False
            frm.btnOK.PerformClick()
        End Using
    End Sub

    ''' <summary>Plays every open fight in match order; the competitor with the lower number wins.</summary>
    Private Shared Sub PlayAll(div As Division)
        ' Playing a fight can fill later fights with its winner or loser. Passes repeat until one
        ' plays nothing.
        Dim played = True
        Do While played
            played = False
            ' ToList takes a snapshot, so the loop is not walking the live collection while
            ' results change it.
            For Each f In div.Fights.ToList
                If f.Status = FightRow.eStatus.Done OrElse f.Status = FightRow.eStatus.Unnecessary Then Continue For
                ' Skips fights still waiting for a competitor, whose IDs are placeholders not in
                ' Players.
                If Not sManager.Players.ContainsKey(f.Player1ID) OrElse Not sManager.Players.ContainsKey(f.Player2ID) Then Continue For
                Dim p1 = Last(f.Player1ID), p2 = Last(f.Player2ID)
                ' Length is compared before text, so L2 beats L10. A plain string compare would
                ' put "L10" before "L2".
                EnterResult(f, If(p1.Length < p2.Length OrElse p1.Length = p2.Length AndAlso p1 < p2, f.Player1ID, f.Player2ID))
                played = True
            Next
        Loop
    End Sub

    Private Shared Function Winners(div As Division) As String
        ' Maps the ranked IDs to last names, e.g. "L1,L2,L3". Call it only once GetWinners returns
        ' a list: Select on Nothing throws.
        Return String.Join(",", div.Bracket.GetWinners.Select(AddressOf Last))
    End Function

    <Fact> Public Sub SingleEliminationWinnerMovesToTheFinal()
        Dim div = NewDivision(BT.SingleElimination, 4)
        Assert.IsType(Of BracketSingleElimination)(div.Bracket)
        Dim semi = div.Fights.First(Function(f) f.Round = 1)
        ' The bracket is indexed by fight ID; WinnerToFight holds the ID of the fight the winner
        ' goes on to.
        Dim final = div.Bracket(semi.WinnerToFight)
        Dim winner = semi.Player2ID
        EnterResult(semi, winner)
        Assert.Equal(FightRow.eStatus.Done, semi.Status)
        Assert.Equal(winner, semi.Winner)
        Assert.Contains(winner, {final.Player1ID, final.Player2ID})
        ' The result edited: the other competitor takes the place in the final.
        winner = semi.Player1ID
        ' Entering a new result on a done fight must move the new winner into the final and take
        ' the old one out.
        EnterResult(semi, winner)
        Assert.Contains(winner, {final.Player1ID, final.Player2ID})
        Assert.DoesNotContain(semi.Player2ID, {final.Player1ID, final.Player2ID})
        PlayAll(div)
        Assert.True(div.IsDone)
        Assert.Equal("L1,L2,L3", Winners(div))
    End Sub

    <Fact> Public Sub SingleEliminationOfThreeGivesThirdPlaceToTheFirstLoser()
        Dim div = NewDivision(BT.SingleElimination, 3)
        ' The check leaves checked-in competitors' fights open; the final, a team fight with its bouts
        ' in a team-vs-team division, holds a competitor and the other semifinal's winner still to come.
        div.Bracket(div.Fights(0).WinnerToFight).ChildDivisionID = AddDivision("Bouts", {}, BT.TeamVsTeam).ID
        For Each f In div.Fights
            ' CheckFightStatus runs on every fight before play, as the station would, so the test
            ' covers fights it leaves open.
            sManager.CheckFightStatus(f)
        Next
        PlayAll(div)
        Assert.Equal("L1,L2,L3", Winners(div))
    End Sub

    <Fact> Public Sub DoubleEliminationSendsTheLoserToTheLosersBracket()
        Dim div = NewDivision(BT.DoubleElimination, 4)
        Dim first = div.Fights(0)
        Dim loser = first.Player2ID
        EnterResult(first, first.Player1ID)
        ' LoserToFight names the losers-bracket fight that the beaten competitor goes on to.
        Dim losersFight = div.Bracket(first.LoserToFight)
        Assert.Contains(loser, {losersFight.Player1ID, losersFight.Player2ID})
        PlayAll(div)
        Assert.Equal("L1", Winners(div).Split(","c)(0))
    End Sub

    <Fact> Public Sub RoundRobinRanksByWinsAndTwoCompetitorsFightBestTwoOutOfThree()
        Dim div = NewDivision(BT.RoundRobin, 4)
        ' Four competitors each meet every other once: 4*3/2 = 6 fights.
        Assert.Equal(6, div.Fights.Count)
        PlayAll(div)
        Assert.Equal("L1,L2,L3,L4", Winners(div))

        div = NewDivision(BT.RoundRobin, 2)
        ' With only two competitors, a round robin becomes a best-of-three bracket.
        Assert.IsType(Of BracketBest2OutOf3)(div.Bracket)
        Dim f = div.Fights
        EnterResult(f(0), Id("L1"))
        EnterResult(f(1), Id("L2"))
        ' After one win each there is no ranking yet, so GetWinners gives Nothing.
        Assert.Null(div.Bracket.GetWinners)
        EnterResult(f(2), Id("L2"))
        ' L2 wins two of three, so L2 ranks first.
        Assert.Equal("L2,L1", Winners(div))
    End Sub
    <Fact> Public Sub DoubleKOBracketsPlaceTheBestCompetitorFirst()
        For Each t In {BT.DoubleKO8, BT.DoubleKO16, BT.DoubleKO32}
            ' Each bracket is filled to its size: 8, 16 or 32 competitors.
            Dim n = If(t = BT.DoubleKO8, 8, If(t = BT.DoubleKO16, 16, 32))
            Dim div = NewDivision(t, n)
            Dim first = div.Fights(0)
            EnterResult(first, first.Player1ID)
            ' The loser check runs only when the first fight sends its loser somewhere; an empty
            ' LoserToFight means it does not.
            If first.LoserToFight <> "" Then Assert.Contains(first.Player2ID, {div.Bracket(first.LoserToFight).Player1ID, div.Bracket(first.LoserToFight).Player2ID})
            PlayAll(div)
            Assert.True(div.IsDone, t.ToString)
            Assert.Equal("L1", Winners(div).Split(","c)(0))
        Next
    End Sub

    <Fact> Public Sub ExhibitionRecordsTheFirstEntryOnceAllBoutsAreFought()
        Dim div = NewDivision(BT.Exhibition, 3)
        ' Player2 wins both bouts, yet the winner expected below is L1. The recorded result
        ' depends only on the bouts being fought.
        EnterResult(div.Fights(0), div.Fights(0).Player2ID)
        Assert.Null(div.Bracket.GetWinners)
        EnterResult(div.Fights(1), div.Fights(1).Player2ID)
        Assert.Equal("L1", Winners(div))
    End Sub

    <Fact> Public Sub TwoPoolsSendTheirBestTwoCrossedToTheFinals()
        Dim div = NewDivision(BT.DoublePool, 8)
        Assert.IsType(Of Bracket2Pool)(div.Bracket)
        PlayAll(div)
        Assert.True(div.IsDone)
        Assert.Equal("L1", Winners(div).Split(","c)(0))
    End Sub
    <Fact> Public Sub TeamVsTeamCountsEachTeamsWinsAndPoints()
        Dim div = NewDivision(BT.TeamVsTeam, 4)
        Dim bracket = CType(div.Bracket, BracketTeamVsTeam)
        For i = 1 To 4
            ' L1 and L3 join Red and L2 and L4 join Blue, so each pairing below is Red against
            ' Blue.
            sManager.Players(Id("L" & i)).Club = If(i Mod 2 = 1, "Red", "Blue")
        Next
        For Each club In {"Red", "Blue"}
            Dim t = sManager.NewCompetitor()
            t.FirstName = club
            t.LastName = "Team"
            t.Club = club
            ' Team entries are competitors flagged IsTeam, one per club, and are the ones Teams
            ' returns.
            t.IsTeam = True
            sManager.AddPlayer(t)
        Next
        ' As frmSetupTeamVsTeam's Finish sets the teams and adds one fight per pairing.
        bracket.TeamA = sManager.Teams(0)
        bracket.TeamB = sManager.Teams(1)
        For Each pair In {({"L1", "L2"}), ({"L3", "L4"})}
            Dim f = sManager.NewFight(div.ID)
            f.Player1ID = Id(pair(0))
            f.Player2ID = Id(pair(1))
            bracket.AddFight(f)
        Next
        EnterResult(bracket.Fights(0), Id("L1"))
        ' One of the two fights is still open, so there is no team result yet.
        Assert.Null(bracket.GetWinners)
        EnterResult(bracket.Fights(1), Id("L4"))
        ' Each team won one fight by ippon. The assertions check TeamA's win count and TeamB's
        ' points from its single ippon, 10.
        Assert.Equal(1, bracket.GetWinCount(bracket.TeamA))
        Assert.Equal(10, bracket.GetPointCount(bracket.TeamB))
    End Sub
    ''' <summary>The match queue as frmMain shows it once a tournament is open.</summary>
    Private Shared Function Queue() As frmMatches
        Dim frm As New frmMatches
        frm.Show()
        ' OnFileLoad fills the list as it is filled after a tournament is opened.
        frm.OnFileLoad()
        Return frm
    End Function

    Private Shared Function Item(frm As frmMatches, f As FightRow) As ListViewItem
        ' Rows are found by the "Match N," text in column 2, built from the resource string so it
        ' holds in any UI language. The comma keeps match 1 from matching match 10.
        Return frm.lvwMatches.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text.StartsWith(FightManager.My.Resources.Match & " " & f.MatchNum & ","))
    End Function

    <Fact> Public Sub MatchQueueSwapsSidesAndResetsAResult()
        Dim div = NewDivision(BT.SingleElimination, 4)
        Dim frm = Queue()
        Dim f = div.Fights(0)
        Item(frm, f).Selected = True
        frm.btnSwapPlayerSides.PerformClick()
        Assert.True(f.SwapSides)
        ' After the swap, the Player1 column shows what was Player2's name.
        Assert.Equal(sManager.GetPlayerName(f.Player2ID, 0), Item(frm, f).SubItems(frm.colPlayer1.Index).Text)
        EnterResult(f, f.Player1ID)
        Dim nextFight = div.Bracket(f.WinnerToFight)
        Assert.Contains(f.Player1ID, {nextFight.Player1ID, nextFight.Player2ID})
        frm.mnuResetMatch.PerformClick()
        Assert.Equal("", f.Winner)
        ' Resetting clears the winner and puts the "W-" placeholder back into the next fight in
        ' place of the competitor.
        Assert.Contains("W-" & f.ID, {nextFight.Player1ID, nextFight.Player2ID})
        ' The queue shows the next matches waiting for match 1's winner and loser again.
        Dim names = Function(g As FightRow) Item(frm, g).SubItems(frm.colPlayer1.Index).Text & "/" & Item(frm, g).SubItems(frm.colPlayer2.Index).Text
        Dim ref = FightManager.My.Resources.Match & " " & f.MatchNum
        Assert.Contains(String.Format(FightManager.My.Resources.WinnerOfX, ref), names(nextFight))
        Assert.Contains(String.Format(FightManager.My.Resources.LoserOfX, ref), names(div.Bracket(f.LoserToFight)))
        frm.Close()
    End Sub

    <Fact> Public Sub MatchQueueAssignsAMatAndShowsOneMat()
        Dim div = NewDivision(BT.RoundRobin, 4)
        Dim frm = Queue()
        ' A second mat is needed for the Mat 2 menu item to apply. The count is set back to 1
        ' below.
        sManager.NumberOfMats = 2
        Dim f = div.Fights(3)
        Item(frm, f).Selected = True
        frm.mnuMat2.PerformClick()
        Assert.Equal(2, f.MatNumber)
        ' Index 2 shows only mat 2, holding just the match moved there; index 0 shows all six.
        frm.cboMatNumber.SelectedIndex = 2
        Assert.Equal(1, frm.lvwMatches.Items.Count)
        frm.cboMatNumber.SelectedIndex = 0
        Assert.Equal(6, frm.lvwMatches.Items.Count)
        sManager.NumberOfMats = 1
        ' A match deleted on another thread, as a station's synchronizer deletes it, leaves the queue.
        Dim deleting = Task.Run(AddressOf div.Fights(0).Delete)
        ' Blocking on the task would also block the message loop the list's update needs. DoEvents
        ' keeps it running, and one more call handles what was posted last.
        Do Until deleting.IsCompleted : Application.DoEvents() : Loop
        Application.DoEvents()
        Assert.Equal(5, frm.lvwMatches.Items.Count)
        frm.Close()
    End Sub

    <Fact> Public Sub DraggingAMatchToTheTopPutsItFirstInTheQueue()
        Dim div = NewDivision(BT.RoundRobin, 4)
        Dim frm = Queue()
        Dim f = div.Fights(4)
        ' As ListViewExt2 moves a dropped row.
        GetType(MyControls.ListViewExt2).GetMethod("MoveItem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lvwMatches, {Item(frm, f), 0})
        Assert.Same(f, sManager.FightList(0))
        ' OrderWithinTournament counts from 1, while FightList counts from 0.
        Assert.Equal(1, f.OrderWithinTournament)
        Assert.Same(Item(frm, f), frm.lvwMatches.Items(0))
        frm.Close()
    End Sub

    <Fact> Public Sub ShuffleOrdersTheQueueByEachOption()
        NewDivision(BT.SingleElimination, 4)
        Dim kids As New Division()
        kids.Description = "Kids"
        kids.Gender = JudoTimer.Messaging.Common.eGender.Male
        ' Every kid below (age 10, weight 30, male) fits these limits.
        kids.MinAge = 5 : kids.MaxAge = 12 : kids.MinWeight = 0 : kids.MaxWeight = 999
        sManager.AddDivision(kids)
        For i = 5 To 8
            Dim c = sManager.NewCompetitor()
            c.FirstName = "P" : c.LastName = "L" & i : c.Age = 10 : c.Weight = 30
            c.Gender = JudoTimer.Messaging.Common.eGender.Male
            sManager.AddPlayer(c)
            ' The index passed is the current count, so each competitor is appended at the end.
            kids.AddPlayerID(kids.PlayerIDs.Count, c.ID)
        Next
        kids.BracketType = BT.SingleElimination
        ' Each option of frmShuffleOptions handed to Manager.Shuffle as frmMatches' Shuffle does;
        ' the last one also sorts the divisions by age, oldest first.
        Dim expected = {"Open1 Open2 Kids1 Open3 Open4 Kids2 Kids3 Kids4", "Open1 Kids1 Open2 Kids2 Open3 Kids3 Open4 Kids4",
                        "Open1 Open2 Kids1 Kids2 Open3 Open4 Kids3 Kids4", "Kids1 Open1 Kids2 Open2 Kids3 Open3 Kids4 Open4"}
        For k = 0 To 3
            Using opt As New frmShuffleOptions
                opt.Show()
                ' Algorithm index per pass: 0, 1, 2, then 1 again with the age ordering added.
                opt.cboAlgorithm.SelectedIndex = {0, 1, 2, 1}(k)
                If k = 3 Then
                    opt.cboOrder1.SelectedItem = OrderByField.Age
                    opt.cboDir1.SelectedItem = OrderByDirection.Decending
                End If
                sManager.Shuffle(opt.Algorithm, opt.OrderByClause)
            End Using
            ' Each fight is written as its division's description plus match number, e.g. "Kids1".
            Assert.Equal(expected(k), String.Join(" ", sManager.FightList.Select(Function(f) f.DivisionRow.Description & f.MatchNum)))
        Next
        ' With a match done, keeping rounds together still ends and keeps that match in the queue.
        Dim done = sManager.FightList(0)
        EnterResult(done, done.Player1ID)
        Using opt As New frmShuffleOptions
            opt.Show()
            opt.cboAlgorithm.SelectedIndex = 2
            Dim alg = opt.Algorithm, order = opt.OrderByClause
            ' Run on a worker with a 20-second limit, so a shuffle that never ends fails the test
            ' instead of hanging it.
            Assert.True(Task.Run(Sub() sManager.Shuffle(alg, order)).Wait(TimeSpan.FromSeconds(20)))
        End Using
        Assert.Contains(done, sManager.FightList)
        Assert.Equal(8, sManager.FightList.Count)
    End Sub

    <Fact> Public Sub InjuryReportAndMatchDataAreKeptWithTheMatch()
        Dim div = NewDivision(BT.RoundRobin, 4)
        Dim f = div.Fights(0)
        Using frm As New frmAccidentReport(f)
            frm.Show()
            ' Index 1 picks the fight's Player2, as the assertion on InjuredPlayerID shows.
            frm.txtCompetitor.SelectedIndex = 1
            frm.txtMedic.Text = "Dr. Ito"
            frm.txtDescription.Text = "Sprained wrist"
            frm.chkTransportedToMedicalFacility.Checked = True
            frm.txtMedicalFacility.Text = "City Hospital"
            frm.btnOK.PerformClick()
        End Using
        Dim report = f.GetAccidentReportRows.Single
        Assert.Equal(f.Player2ID, report.InjuredPlayerID)
        Assert.Equal("City Hospital", report.MedicalFacility)
        ' A new form on the same fight must load the report saved by the first one.
        Using frm As New frmAccidentReport(f)
            Assert.Equal("Sprained wrist", frm.txtDescription.Text)
        End Using
        Using rv As New frmRecordView(f)
            ' Reads the record through TypeDescriptor, as the PropertyGrid itself lists fields.
            Dim fields = ComponentModel.TypeDescriptor.GetProperties(rv.PropertyGrid1.SelectedObject)
            Assert.Equal(f.Player1ID, fields("Player1ID").GetValue(rv.PropertyGrid1.SelectedObject))
        End Using
    End Sub
    <Fact> Public Sub BracketViewPagesAndPrintsEveryBracketToAFile()
        Dim div = NewDivision(BT.DoubleElimination, 6)
        Dim other = New Division With {.Description = "Open 2"}
        sManager.AddDivision(other)
        ' A second division of two, so printing all brackets gives two sheets.
        other.AddPlayerID(0, Id("L1"))
        other.AddPlayerID(1, Id("L2"))
        Using frm As New frmBracket(div)
            frm.Show()
            frm.btnNextPage.PerformClick()
            frm.btnNextPage.PerformClick()
            ' Two clicks reach the last of the bracket's three pages, where Next is disabled.
            Assert.False(frm.btnNextPage.Enabled)
            Assert.True(frm.btnPrevPage.Enabled)
            ' As btnPrint_Click prepares the document and frmBracketPrint prints it, here to a file.
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "fm-brackets.ps")
            frm.PrintDocument1.PrinterSettings.PrintToFile = True
            frm.PrintDocument1.PrinterSettings.PrintFileName = file
            Using dlg As New frmBracketPrint(frm.PrintDocument1, div.Bracket, 1)
                ' mPrintDlg is private; setting it by reflection makes frmBracket's print handler
                ' use this dialog.
                GetType(frmBracket).GetField("mPrintDlg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, dlg)
                dlg.Show()
                dlg.btnAllBrackets.Checked = True
                dlg.btnOK.PerformClick()
            End Using
            ' One sheet per bracket: the double elimination's three pages are printed as strips.
            Assert.Equal(2, IO.File.ReadAllLines(file).Count(Function(l) l.StartsWith("%%Page:")))
            IO.File.Delete(file)
        End Using
    End Sub

    <Fact> Public Sub TwoPoolsWithAnOddCountPlayEveryPoolFight()
        ' Odd counts split into pools of unequal size.
        For Each n In {5, 9}
            Dim div = NewDivision(BT.DoublePool, n)
            PlayAll(div)
            Assert.True(div.IsDone, n.ToString)
            Assert.Equal("L1", Winners(div).Split(","c)(0))
        Next
    End Sub

    <Fact> Public Sub DoubleEliminationOfTwoRanksBothFinalistsOnceAfterReopening()
        PlayAll(NewDivision(BT.DoubleElimination, 2))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "fm-de2.tmd")
        ' Saved in the V70 format and loaded into a fresh Manager, so the ranking must survive a
        ' reload.
        sManager.Save(file, Manager.eFileFormat.V70)
        sManager = New Manager(True)
        sManager.Load(file)
        IO.File.Delete(file)
        Assert.Equal("L1,L2", Winners(sManager.Divisions.Values.Single))
    End Sub

    <Fact> Public Sub DoubleKO8WithAFightForThirdPlaceRanksEveryCompetitor()
        ' Settings are shared by all tests, so the option is set back to 0 in Finally even when
        ' the test fails.
        FightManager.My.MySettings.Default.DoubleKOOption = 1
        Try
            Dim div = NewDivision(BT.DoubleKO8, 8)
            PlayAll(div)
            Assert.Equal("L1,L2,L3,L4,L5,L6,L7,L8", Winners(div))
        Finally
            FightManager.My.MySettings.Default.DoubleKOOption = 0
        End Try
    End Sub
End Class
