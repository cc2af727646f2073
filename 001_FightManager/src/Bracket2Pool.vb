' Runs a double-pool bracket: players are split alternately into two round-robin pools, and each
' pool's top two feed a four-player single-elimination final seeded with the placeholders A1, A2,
' B1 and B2. Generation registers the pool fights, interleaved, and then the final fights with the
' base bracket while a flag makes AddFight skip routing. Fights loaded later are routed back to
' the matching sub-bracket by their BracketData tag. GetWinners copies the pool standings into the
' final's first two fights, then ranks the final's result, the semifinal losers and the pool third
' and fourth places, breaking ties by round-robin win data.
Option Strict On
Option Explicit On
Imports System.Collections.Generic
Imports JudoTimer.Messaging

Public Class Bracket2Pool
    Inherits BracketBase
    Private mPoolA As BracketRoundRobin
    Private mPoolB As BracketRoundRobin
    Private mFinal As BracketSingleElimination


    Public Sub New(ByVal div As Division)
        MyBase.New(div)

        mPoolA = New BracketRoundRobin(div, "Pool A")
        mPoolA.IsSubBracket = True
        mPoolB = New BracketRoundRobin(div, "Pool B")
        mPoolB.IsSubBracket = True
        mFinal = New BracketSingleElimination(div)
        mFinal.ThirdPlaceMethod = ThirdPlaceMethod.CompositeScore
    End Sub
    ''' <summary>
    ''' One page per pool plus however many pages the final needs.
    ''' </summary>
    Public Overrides ReadOnly Property PageCount() As Integer
        Get
            Return mFinal.PageCount + 2
        End Get
    End Property
    ''' <summary>
    ''' No bye slots are reserved for any player count.
    ''' </summary>
    Protected Overrides Function NumberOfByeSlots(ByVal NumPlayers As Integer) As Integer
        Return 0
    End Function
    Public Overrides ReadOnly Property BracketTypeName() As String
        Get
            Return "Double Pool"
        End Get
    End Property

    ''' <summary>
    ''' True only while v_GenerateBracket runs, when the sub-brackets already hold their fights and
    ''' AddFight must only register them with the base.
    ''' </summary>
    Private mGeneratingBracket As Boolean

    Public Overrides Sub AddFight(ByVal f As TournamentDB.FightRow)
        If mGeneratingBracket Then
            'In this case everything has already been set up
            MyBase.AddFight(f)
            Exit Sub
        End If
        ' Saved so MatchNum is put back after the sub-bracket and base calls below, whatever they
        ' set it to.
        Dim oldMatchNum As Integer = f.MatchNum


        ' Rows without a tag, and rows with any tag other than PoolA or PoolB (Final included), go
        ' to the final.
        If f.IsBracketDataNull Then
            'MatchNum is the final position.
            mFinal.AddFight(f)
        ElseIf f.BracketData = "PoolA" Then
            'MatchNum is the position
            mPoolA.AddFight(f)
        ElseIf f.BracketData = "PoolB" Then
            'MatchNum is the position
            mPoolB.AddFight(f)
        Else
            mFinal.AddFight(f)
        End If

        'Now change the data slightly...
        MyBase.AddFight(f)
        f.MatchNum = oldMatchNum
    End Sub

    ''' <summary>
    ''' Only the base collections are updated; the sub-bracket that received the fight in AddFight
    ''' keeps it.
    ''' </summary>
    Public Overrides Sub RemoveFight(ByVal f As TournamentDB.FightRow)
        If mFightHash.ContainsKey(f.ID) Then
            mFightHash.Remove(f.ID)
            mFights.Remove(f)
        End If
    End Sub

    Public Overrides Function GetWinners() As List(Of String)
        ' The final must hold at least three fights before any ranking is produced; until then the
        ' result is Nothing.
        If mFinal.Fights.Count < 3 Then
            Return Nothing
        End If
        Dim poolAwinners As List(Of String) = mPoolA.GetWinners
        ' Crossover seeding written straight into the final's rows: fight 0 becomes A1 v B2 and
        ' fight 1 becomes A2 v B1. A pool with fewer than two ranked players leaves its side
        ' unchanged.
        If poolAwinners IsNot Nothing AndAlso poolAwinners.Count >= 2 Then
            mFinal.Fights(0).Player1ID = poolAwinners(0)
            mFinal.Fights(1).Player1ID = poolAwinners(1)
        End If
        Dim poolBwinners As List(Of String) = mPoolB.GetWinners
        If poolBwinners IsNot Nothing AndAlso poolBwinners.Count >= 2 Then
            mFinal.Fights(0).Player2ID = poolBwinners(1)
            mFinal.Fights(1).Player2ID = poolBwinners(0)
        End If
        Dim winners As List(Of String) = mFinal.GetWinners
        If winners Is Nothing Then
            Return Nothing
        End If
        ' Merged win records of both pools, used to order players who share a place; a key present
        ' in both pools keeps Pool B's record.
        Dim windata As New Dictionary(Of String, BracketRoundRobin.WinData)

        For Each s As String In mPoolA.Wins.Keys
            windata(s) = mPoolA.Wins(s)
        Next
        For Each s As String In mPoolB.Wins.Keys
            windata(s) = mPoolB.Wins(s)
        Next

        ' Semifinal participants not already placed by the final's winners, ranked against each
        ' other next.
        Dim subgroup As New List(Of String)
        If Not winners.Contains(mFinal.Fights(0).Player1ID) Then
            subgroup.Add(mFinal.Fights(0).Player1ID)
        End If
        If Not winners.Contains(mFinal.Fights(0).Player2ID) Then
            subgroup.Add(mFinal.Fights(0).Player2ID)
        End If
        If Not winners.Contains(mFinal.Fights(1).Player1ID) Then
            subgroup.Add(mFinal.Fights(1).Player1ID)
        End If
        If Not winners.Contains(mFinal.Fights(1).Player2ID) Then
            subgroup.Add(mFinal.Fights(1).Player2ID)
        End If

        AddSubWinners(winners, subgroup, windata)

        ' Then each pool's third, and below each pool's fourth, matching the 5,5 and 7,7 entries
        ' of WinnerRanks.
        If poolAwinners IsNot Nothing AndAlso poolAwinners.Count > 2 Then subgroup.Add(poolAwinners(2))
        If poolBwinners IsNot Nothing AndAlso poolBwinners.Count > 2 Then subgroup.Add(poolBwinners(2))

        AddSubWinners(winners, subgroup, windata)

        If poolAwinners IsNot Nothing AndAlso poolAwinners.Count > 3 Then subgroup.Add(poolAwinners(3))
        If poolBwinners IsNot Nothing AndAlso poolBwinners.Count > 3 Then subgroup.Add(poolBwinners(3))

        AddSubWinners(winners, subgroup, windata)

        Return winners
    End Function
    ''' <summary>
    ''' Appends one player directly, or two ordered so the one whose WinData compares greater goes
    ''' second; e.g. if A3's record compares above B3's, B3 is appended first. Any other group size
    ''' adds nothing. The group is always cleared so the caller can reuse it.
    ''' </summary>
    Private Sub AddSubWinners(ByVal winners As List(Of String), ByVal subgroup As List(Of String), ByVal windata As Dictionary(Of String, BracketRoundRobin.WinData))
        If subgroup.Count = 1 Then
            winners.Add(subgroup(0))
        ElseIf subgroup.Count = 2 Then
            If windata(subgroup(0)).CompareTo(windata(subgroup(1))) > 0 Then
                winners.Add(subgroup(1))
                winners.Add(subgroup(0))
            Else
                winners.Add(subgroup(0))
                winners.Add(subgroup(1))
            End If
        End If
        subgroup.Clear()
    End Sub
    Public Overrides Function WinnerRanks() As List(Of Integer)
        Dim ranks As New List(Of Integer)

        ' Ranks for up to eight places, with shared thirds, fifths and sevenths matching the pairs
        ' GetWinners appends after the final.
        ranks.AddRange(New Integer() {1, 2, 3, 3, 5, 5, 7, 7})

        Return ranks
    End Function

    Protected Overrides Sub v_GenerateBracket(ByVal players As System.Collections.Generic.List(Of String))
        mGeneratingBracket = True
        Dim a As New List(Of String)
        Dim b As New List(Of String)
        Dim final As New List(Of String)

        ' Even indexes go to Pool A and odd ones to Pool B, so with an odd count Pool A gets the
        ' extra player; e.g. 5 players give A three and B two.
        For i As Integer = 0 To players.Count - 1
            If i Mod 2 = 0 Then
                a.Add(players(i))
            Else
                b.Add(players(i))
            End If
        Next

        mPoolA.GenerateBracket(a)
        mPoolB.GenerateBracket(b)
        ' GetWinners overwrites these placeholders with real IDs once the pools rank their
        ' players.
        final.Add("A1")
        final.Add("A2")
        final.Add("B1")
        final.Add("B2")
        mFinal.GenerateBracket(final)

        ' Equal counts: alternate one Pool A fight and one Pool B fight, with Round 1 marking Pool
        ' A and Round 2 Pool B.
        If mPoolA.Fights.Count = mPoolB.Fights.Count Then
            For i As Integer = 0 To mPoolA.Fights.Count - 1
                mPoolA.Fights(i).Round = 1
                mPoolB.Fights(i).Round = 2
                AddFight(mPoolA.Fights(i))
                AddFight(mPoolB.Fights(i))
            Next
        Else
            ' Takes up to two Pool A fights per Pool B fight, which fits 7 players: 4 in Pool A give 6
            ' fights, 3 in Pool B give 3. Any Pool A fights left over are registered afterwards.
            For i As Integer = 0 To mPoolB.Fights.Count - 1
                If i * 2 < mPoolA.Fights.Count Then
                    mPoolA.Fights(i * 2).BracketData = "PoolA"
                    AddFight(mPoolA.Fights(i * 2))
                End If
                If i * 2 + 1 < mPoolA.Fights.Count Then
                    mPoolA.Fights(i * 2 + 1).BracketData = "PoolA"
                    AddFight(mPoolA.Fights(i * 2 + 1))
                End If
                mPoolB.Fights(i).BracketData = "PoolB"
                AddFight(mPoolB.Fights(i))
            Next
            ' E.g. Pool A with 3 fights and Pool B with 1: the first loop registers A0, A1 and B0,
            ' then this loop starts at 2 and registers A2.
            For i As Integer = mPoolB.Fights.Count * 2 To mPoolA.Fights.Count - 1
                mPoolA.Fights(i).BracketData = "PoolA"
                AddFight(mPoolA.Fights(i))
            Next
        End If
        ' Final fights are registered after every pool fight, so they follow the pool fights in
        ' the base order.
        For i As Integer = 0 To mFinal.Fights.Count - 1
            mFinal.Fights(i).BracketData = "Final"
            AddFight(mFinal.Fights(i))
        Next
        ' Tags every pool fight, including those registered untagged in the equal-count branch, so
        ' AddFight can route them when they are reloaded.
        For Each f As TournamentDB.FightRow In mPoolA.Fights
            f.BracketData = "PoolA"
        Next
        For Each f As TournamentDB.FightRow In mPoolB.Fights
            f.BracketData = "PoolB"
        Next

        mGeneratingBracket = False
    End Sub
    ''' <summary>
    ''' Page 1 draws Pool A, page 2 Pool B and page 3 the final; any other page number draws
    ''' nothing.
    ''' </summary>
    Public Overrides Sub v_RenderBracket(ByVal args As RenderArgs)
        Select Case args.PageNum
            Case 1
                mPoolA.v_RenderBracket(args)
            Case 2
                mPoolB.v_RenderBracket(args)
            Case 3
                mFinal.v_RenderBracket(args)
        End Select
    End Sub
End Class
