Imports FightManager
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.TournamentDB
Imports Xunit
Imports BT = JudoTimer.Messaging.Common.eBracketType

''' <summary>Brackets and the match queue, driven through frmMatches, frmEditMatch and the bracket engine as frmMain joins them.</summary>
Public Class BracketTests

    ''' <summary>A new tournament holding one division of n competitors (L1..Ln), given its bracket type afterwards as frmEditDivision does.</summary>
    Private Shared Function NewDivision(type As BT, n As Integer) As Division
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        sManager = New Manager(True)
        Dim div As New Division()
        div.Description = "Open"
        div.Gender = JudoTimer.Messaging.Common.eGender.Male
        div.MinAge = 0
        div.MaxAge = 999
        div.MinWeight = 0
        div.MaxWeight = 999
        sManager.AddDivision(div)
        For i = 1 To n
            Dim c = sManager.NewCompetitor()
            c.FirstName = "P"
            c.LastName = "L" & i
            c.Age = 25
            c.Weight = 80 + i
            c.Gender = JudoTimer.Messaging.Common.eGender.Male
            c.Status = Enums.CompetitorStatus.CheckedIn
            sManager.AddPlayer(c)
            div.AddPlayerID(div.PlayerIDs.Count, c.ID)
        Next
        div.BracketType = type
        Return div
    End Function

    Private Shared Function Id(lastName As String) As String
        Return sManager.Players.Values.First(Function(c) c.LastName = lastName).ID
    End Function

    Private Shared Function Last(id As String) As String
        Return If(sManager.Players.ContainsKey(id), sManager.Players(id).LastName, id)
    End Function

    ''' <summary>Enters an ippon for the winner through frmEditMatch, as frmMatches' Enter results does.</summary>
    Private Shared Sub EnterResult(f As FightRow, winner As String)
        f.Player1Score.PlayerID = f.Player1ID
        f.Player2Score.PlayerID = f.Player2ID
        Using frm As New frmEditMatch(f)
            frm.Show()
            Dim panel = If(frm.Panel1.Score Is If(winner = f.Player1ID, f.Player1Score, f.Player2Score), frm.Panel1, frm.Panel2)
            panel.txtIppon.SelectedItem = 1
            panel.btnWinBySubmission.Checked = True
            frm.btnOK.PerformClick()
        End Using
    End Sub

    ''' <summary>Plays every open fight in match order; the competitor with the lower number wins.</summary>
    Private Shared Sub PlayAll(div As Division)
        Dim played = True
        Do While played
            played = False
            For Each f In div.Fights.ToList
                If f.Status = FightRow.eStatus.Done OrElse f.Status = FightRow.eStatus.Unnecessary Then Continue For
                If Not sManager.Players.ContainsKey(f.Player1ID) OrElse Not sManager.Players.ContainsKey(f.Player2ID) Then Continue For
                Dim p1 = Last(f.Player1ID), p2 = Last(f.Player2ID)
                EnterResult(f, If(p1.Length < p2.Length OrElse p1.Length = p2.Length AndAlso p1 < p2, f.Player1ID, f.Player2ID))
                played = True
            Next
        Loop
    End Sub

    Private Shared Function Winners(div As Division) As String
        Return String.Join(",", div.Bracket.GetWinners.Select(AddressOf Last))
    End Function

    <Fact> Public Sub SingleEliminationWinnerMovesToTheFinal()
        Dim div = NewDivision(BT.SingleElimination, 4)
        Assert.IsType(Of BracketSingleElimination)(div.Bracket)
        Dim semi = div.Fights.First(Function(f) f.Round = 1)
        Dim final = div.Bracket(semi.WinnerToFight)
        Dim winner = semi.Player2ID
        EnterResult(semi, winner)
        Assert.Equal(FightRow.eStatus.Done, semi.Status)
        Assert.Equal(winner, semi.Winner)
        Assert.Contains(winner, {final.Player1ID, final.Player2ID})
        PlayAll(div)
        Assert.True(div.IsDone)
        Assert.Equal("L2,L4,L1", Winners(div))
    End Sub

    <Fact> Public Sub DoubleEliminationSendsTheLoserToTheLosersBracket()
        Dim div = NewDivision(BT.DoubleElimination, 4)
        Dim first = div.Fights(0)
        Dim loser = first.Player2ID
        EnterResult(first, first.Player1ID)
        Dim losersFight = div.Bracket(first.LoserToFight)
        Assert.Contains(loser, {losersFight.Player1ID, losersFight.Player2ID})
        PlayAll(div)
        Assert.Equal("L1", Winners(div).Split(","c)(0))
    End Sub

    <Fact> Public Sub RoundRobinRanksByWinsAndTwoCompetitorsFightBestTwoOutOfThree()
        Dim div = NewDivision(BT.RoundRobin, 4)
        Assert.Equal(6, div.Fights.Count)
        PlayAll(div)
        Assert.Equal("L1,L2,L3,L4", Winners(div))

        div = NewDivision(BT.RoundRobin, 2)
        Assert.IsType(Of BracketBest2OutOf3)(div.Bracket)
        Dim f = div.Fights
        EnterResult(f(0), Id("L1"))
        EnterResult(f(1), Id("L2"))
        Assert.Null(div.Bracket.GetWinners)
        EnterResult(f(2), Id("L2"))
        Assert.Equal("L2,L1", Winners(div))
    End Sub
    <Fact> Public Sub DoubleKOBracketsPlaceTheBestCompetitorFirst()
        For Each t In {BT.DoubleKO8, BT.DoubleKO16, BT.DoubleKO32}
            Dim n = If(t = BT.DoubleKO8, 8, If(t = BT.DoubleKO16, 16, 32))
            Dim div = NewDivision(t, n)
            Dim first = div.Fights(0)
            EnterResult(first, first.Player1ID)
            If first.LoserToFight <> "" Then Assert.Contains(first.Player2ID, {div.Bracket(first.LoserToFight).Player1ID, div.Bracket(first.LoserToFight).Player2ID})
            PlayAll(div)
            Assert.True(div.IsDone, t.ToString)
            Assert.Equal("L1", Winners(div).Split(","c)(0))
        Next
    End Sub

    <Fact> Public Sub ExhibitionRecordsTheFirstEntryOnceAllBoutsAreFought()
        Dim div = NewDivision(BT.Exhibition, 3)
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
End Class
