' Builds a 32-player double-elimination bracket from two 16-player double-elimination halves plus
' a shared block of final-round fights. v_GenerateBracket splits the entrants between the halves,
' merges both halves' fights into this bracket's own fight list in group order, and rewires
' selected player references by position in that merged list. It then appends the final-round
' fights and suffixes every fight's BracketData with "-Part1", "-Part2" or "-Final". OnLoad uses
' those suffixes to rebuild the three lists, and GetWinners, GetPlayerPlace and the final-rounds
' page identify places purely by position within the final-round list.
Imports JudoTimer.Messaging

Public Class BracketDoubleKO32
    Inherits BracketBase

    ''' <summary>
    ''' After OnLoad, the rows in each half's list are the same objects as those in this bracket's
    ''' Fights.
    ''' </summary>
    Private _Part1 As BracketDoubleKO16
    Private _Part2 As BracketDoubleKO16
    ''' <summary>
    ''' Final-round fights in generation order: two round-1 fights, two round-2 fights, the round-3
    ''' fight added only for option 1, and the deciding fight last. Position, not Round or Index,
    ''' identifies each place-giving fight.
    ''' </summary>
    Private _FinalBracket As New List(Of TournamentDB.FightRow)

    Public Sub New(div As Division)
        MyBase.New(div)

        _Part1 = New BracketDoubleKO16(div) With {.IsSubBracket = True, .SubBracketNum = 1}
        _Part2 = New BracketDoubleKO16(div) With {.IsSubBracket = True, .SubBracketNum = 2}
    End Sub

    Public Overrides ReadOnly Property BracketTypeName As String
        Get
            Return JudoTimer.Messaging.Common.BracketTypeText(JudoTimer.Messaging.Common.eBracketType.DoubleKO16).Replace("16", "32")
        End Get
    End Property

    Protected Overrides Function NumberOfByeSlots(NumPlayers As Integer) As Integer
        Return 0
    End Function

    Public Overrides ReadOnly Property PageCount As Integer
        Get
            ' GetPageName and v_RenderBracket treat page 7 as the final rounds and split the pages
            ' below it between the halves.
            Return _Part1.PageCount + _Part2.PageCount + 1
        End Get
    End Property

    Public Overrides Function GetWinners() As List(Of String)
        ' Returns Nothing until at least 11 fights exist and every fight is Done or Unnecessary,
        ' so a partly played bracket yields no standings.
        If Fights.Count < 11 Then Return Nothing

        For Each f In Fights
            If f.Status <> TournamentDB.FightRow.eStatus.Unnecessary And f.Status <> TournamentDB.FightRow.eStatus.Done Then
                Return Nothing
            End If
        Next f

        Dim res As New List(Of String)

        ' With option 1 the list ends with the round-3 fight and then the deciding fight, so the
        ' fight before last gives a single third place. With option 0 the two fights before last
        ' are both round-2 fights, and each winner is third.
        res.Add(_FinalBracket.Last().Winner)
        res.Add(_FinalBracket.Last().Loser)
        res.Add(_FinalBracket(_FinalBracket.Count - 2).Winner)

        If My.Settings.DoubleKOOption = 0 AndAlso _FinalBracket.Count > 2 Then
            res.Add(_FinalBracket(_FinalBracket.Count - 3).Winner)
        End If

        ' List.Remove returns True while a "Bye" is still found, so the empty loop strips every
        ' "Bye" and shortens the list rather than leaving gaps.
        Do While res.Remove("Bye")
        Loop

        Return res
    End Function

    Public Overrides Sub OnLoad()
        ' Stored fights carry the suffix added at the end of v_GenerateBracket; a fight with none
        ' of the three suffixes goes into none of the lists.
        MyBase.OnLoad()

        For Each f In Fights
            If f.BracketData.EndsWith("-Part1") Then
                _Part1.Fights.Add(f)
            ElseIf f.BracketData.EndsWith("-Part2") Then
                _Part2.Fights.Add(f)
            ElseIf f.BracketData.EndsWith("-Final") Then
                _FinalBracket.Add(f)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives 1 or 2 to the deciding fight's winner or loser, 3 to the winners picked the same way
    ''' as in GetWinners, and 0 otherwise.
    ''' </summary>
    Private Function GetPlayerPlace(f As TournamentDB.FightRow, playerID As String) As Integer
        Dim IndexOfF As Integer = _FinalBracket.IndexOf(f)

        If f Is _FinalBracket.Last() AndAlso playerID = f.Winner Then
            Return 1
        ElseIf f Is _FinalBracket.Last() AndAlso playerID = f.Loser Then
            Return 2
        ElseIf My.Settings.DoubleKOOption = 0 Then
            If IndexOfF = _FinalBracket.Count - 2 AndAlso playerID = f.Winner Then
                Return 3
            ElseIf IndexOfF = _FinalBracket.Count - 3 AndAlso playerID = f.Winner Then
                Return 3
            Else
                Return 0
            End If
        Else
            If IndexOfF = _FinalBracket.Count - 2 AndAlso playerID = f.Winner Then
                Return 3
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Maps a half's fight to a merge group from 1 to 12. BracketData "1" with rounds 1 to 4 gives
    ''' 1, 2, 7 and 12; otherwise the group is Round*2+1, plus one past round 2, plus one more for
    ''' BracketData "3". Example: BracketData "2" round 3 gives 3*2+1+1 = 8, and BracketData "3"
    ''' round 3 gives 9.
    ''' </summary>
    Private Function GetFightGroup(f As TournamentDB.FightRow) As Integer
        If f.BracketData = "1" Then
            If f.Round <= 2 Then
                Return f.Round
            ElseIf f.Round = 3 Then
                Return 7
            ElseIf f.Round = 4 Then
                Return 12
            End If
        End If
        Dim res As Integer = f.Round * 2 + 1

        If f.Round > 2 Then res += 1

        If f.BracketData = "3" Then
            res += 1
        End If
        Return res
    End Function

    Protected Overrides Sub v_GenerateBracket(players As List(Of String))
        Dim part1 As New List(Of String)
        Dim part2 As New List(Of String)

        ' Even-indexed entrants go to the first half and odd-indexed ones to the second, so
        ' entrants a, b, c, d split into a, c and b, d.
        For n = 0 To players.Count - 1
            If n Mod 2 = 0 Then
                part1.Add(players(n))
            Else
                part2.Add(players(n))
            End If
        Next

        _Part1.GenerateBracket(part1)
        _Part2.GenerateBracket(part2)

        ' Within each group, all first-half fights are added before the second-half fights. The
        ' AdjustFight numbers below count positions in this merged order and must change if the
        ' grouping or the split changes.
        For n = 1 To 12
            For Each f In _Part1.Fights
                If GetFightGroup(f) = n Then
                    AddFight(f)
                End If
            Next
            For Each f In _Part2.Fights
                If GetFightGroup(f) = n Then
                    AddFight(f)
                End If
            Next
        Next

        'Update Double KO fights to renumber their losers.
        AdjustFight(25, "L", 5, "L", 6)
        AdjustFight(26, "L", 7, "L", 8)
        AdjustFight(27, "L", 1, "L", 2)
        AdjustFight(28, "L", 3, "L", 4)
        AdjustFight(29, "L", 13, "L", 14)
        AdjustFight(30, "L", 15, "L", 16)
        AdjustFight(31, "L", 9, "L", 10)
        AdjustFight(32, "L", 11, "L", 12)

        ' Each of these fights takes the winner of one rewired fight above and the loser of an
        ' earlier fight; for example, fight 33 gets the winner of fight 25 and the loser of fight
        ' 17.
        AdjustFight(33, "W", 25, "L", 17)
        AdjustFight(34, "W", 26, "L", 18)
        AdjustFight(35, "W", 27, "L", 19)
        AdjustFight(36, "W", 28, "L", 20)
        AdjustFight(37, "W", 29, "L", 21)
        AdjustFight(38, "W", 30, "L", 22)
        AdjustFight(39, "W", 31, "L", 23)
        AdjustFight(40, "W", 32, "L", 24)

        AdjustFight(50, "W", 46, "L", 41)
        AdjustFight(51, "W", 47, "L", 44)

        ' A new list replaces anything loaded earlier. Every final-round fight is put on page "7"
        ' and is fed by fight IDs from the halves rather than by positions in Fights.
        _FinalBracket = New List(Of TournamentDB.FightRow)
        _FinalBracket.Add(CreateFight(1, 1, "W-" & _Part1.ThirdPlaceMatch2, "W-" & _Part2.ThirdPlaceMatch2, "7"))
        _FinalBracket.Add(CreateFight(1, 2, "W-" & _Part1.ThirdPlaceMatch1, "W-" & _Part2.ThirdPlaceMatch1, "7"))
        ' Round 2 crosses the halves: the first final-round winner meets the loser of the second
        ' half's first-place match, and the second winner meets the first half's loser.
        _FinalBracket.Add(CreateFight(2, 1, "W-" & _FinalBracket(0).ID, "L-" & _Part2.FirstPlaceMatchID, "7"))
        _FinalBracket.Add(CreateFight(2, 2, "W-" & _FinalBracket(1).ID, "L-" & _Part1.FirstPlaceMatchID, "7"))
        ' Only option 1 adds the round-3 fight between the two round-2 winners; it is added before
        ' the deciding fight, which keeps the deciding fight last.
        If My.Settings.DoubleKOOption = 1 Then
            _FinalBracket.Add(CreateFight(3, 1, "W-" & _FinalBracket(2).ID, "W-" & _FinalBracket(3).ID, "7"))
        End If
        _FinalBracket.Add(CreateFight(3, 2, "W-" & _Part1.FirstPlaceMatchID, "W-" & _Part2.FirstPlaceMatchID, "7"))

        ' Bye fights and rows that are deleted or detached are dropped from the lists before
        ' tagging, so only the remaining rows get a suffix.
        RemoveByeMatches()
        RemoveDeletedMatches(_FinalBracket)
        RemoveDeletedMatches(_Part1.Fights)
        RemoveDeletedMatches(_Part2.Fights)

        TagFights(_FinalBracket, "Final")
        TagFights(_Part1.Fights, "Part1")
        TagFights(_Part2.Fights, "Part2")
    End Sub

    ''' <summary>
    ''' Appends "-" and the tag, so "7" becomes "7-Final"; the leading page text is kept for the
    ''' StartsWith page filters.
    ''' </summary>
    Private Sub TagFights(fights As IEnumerable(Of TournamentDB.FightRow), tag As String)
        For Each f As TournamentDB.FightRow In fights
            f.BracketData &= "-" & tag
        Next
    End Sub

    ''' <summary>
    ''' fightNum and the referenced numbers are 1-based positions in Fights. Each player slot
    ''' becomes the letter, a hyphen and the referenced row's ID, for example "L-" followed by fight
    ''' 5's ID.
    ''' </summary>
    Private Sub AdjustFight(fightNum As Integer, player1WinLoss As String, player1FightNum As Integer, player2WinLoss As String, player2FightNum As Integer)
        With Fights(fightNum - 1)
            .Player1ID = player1WinLoss & "-" & Fights(player1FightNum - 1).ID
            .Player2ID = player2WinLoss & "-" & Fights(player2FightNum - 1).ID
        End With
    End Sub

    ''' <summary>
    ''' Rows are collected first and removed afterwards, because removing from a list inside its own
    ''' For Each would throw.
    ''' </summary>
    Private Sub RemoveDeletedMatches(fights As List(Of TournamentDB.FightRow))
        Dim ToRemove As New List(Of TournamentDB.FightRow)

        For Each f In fights
            If f.RowState = DataRowState.Deleted OrElse f.RowState = DataRowState.Detached Then
                ToRemove.Add(f)
            End If
        Next

        For Each f In ToRemove
            fights.Remove(f)
        Next
    End Sub

    ''' <summary>
    ''' Pages 1 and 2 are winners-bracket pages and 7 is the final rounds; any other page is a
    ''' losers-bracket page numbered from 1, so page 3 reads as losers bracket (1).
    ''' </summary>
    Public Overrides Function GetPageName(PageNum As Integer) As String
        Select Case PageNum
            Case 1, 2
                Return String.Format("{0} ({1})", My.Resources.WinnersBracket, PageNum)

            Case 7
                Return My.Resources.FinalRounds

            Case Else
                Return String.Format("{0} ({1})", My.Resources.LosersBracket, PageNum - 2)
        End Select
    End Function

    Public Overrides Sub v_RenderBracket(args As RenderArgs)
        Dim sPage As String = args.PageNum.ToString()
        Dim Fights As New List(Of TournamentDB.FightRow)

        For Each f In MyBase.mFights
            If f.BracketData.StartsWith(sPage) Then
                Fights.Add(f)
            End If
        Next

        ' Odd pages go to the first half and even pages to the second, each using page (PageNum +
        ' 1) \ 2 of that half. Pages 1 and 2 both map to page 1, and page 5 maps to page 3 of the
        ' first half.
        If args.PageNum = 7 Then
            RenderLosersBracket(args)
        Else
            If args.PageNum Mod 2 = 1 Then
                _Part1.RenderBracket(args.Manager, args.Graphics, args.Rect, (args.PageNum + 1) \ 2)
            Else
                _Part2.RenderBracket(args.Manager, args.Graphics, args.Rect, (args.PageNum + 1) \ 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the final-round fights in three columns, one per round. Each fight gets two player
    ''' lines, a joining vertical and an outgoing line.
    ''' </summary>
    Protected Sub RenderLosersBracket(e As RenderArgs)
        Dim RoundsPerGroup As Integer = 2
        Dim NumberOfGroups As Integer = 3
        Dim PlaceWinnerInFirstRound As New Dictionary(Of Integer, Boolean)
        Dim g As Graphics = e.Graphics

        ' The width is divided by four so the last column's outgoing line and winner name fit. For
        ' example, an 800-wide area gives 200-wide columns, and column 1 spans X1 = 20, X2 = 200,
        ' X3 = 380 from the left edge.
        Dim ColumnWidth As Integer = e.Rect.Width \ (NumberOfGroups + 1)
        Dim NumPlayers As Integer = CInt(Math.Pow(2, NumberOfGroups - 1)) + 2

        Dim HeadingHeight As Single = RenderHeading(e)

        ' Six equal rows sit below the heading and YPos holds their centres. For example, a
        ' 600-high area with a 60-high heading gives rows 90 apart, the first centred 45 below the
        ' heading.
        Dim NumRows = RoundsPerGroup * 3
        Dim YPos(NumRows) As Single
        Dim RowHeight As Single = (e.Rect.Height - HeadingHeight) / NumRows

        For n = 0 To NumRows - 1
            YPos(n) = n * RowHeight + RowHeight / 2 + HeadingHeight + e.Rect.Top
        Next

        For n = 1 To NumberOfGroups
            Dim X1 As Single = ColumnWidth * (n - 1) + 20 + e.Rect.Left
            Dim X2 As Single = ColumnWidth * n + e.Rect.Left
            Dim X3 As Single = ColumnWidth * (n + 1) - 20 + e.Rect.Left

            For Each f In _FinalBracket
                ' Relies on _FinalBracket being ordered by round; the first later-round fight ends
                ' the scan for this column.
                If f.Round > n Then Exit For

                If f.Round = n Then
                    Dim Index As Integer = f.Index
                    Dim Y1, Y2 As Single

                    ' Index 1 uses rows 0 and 1 and Index 2 uses rows 3 and 4. The deciding fight
                    ' (round 3, Index 2) uses rows 4 and 5 instead, below the option-1 round-3
                    ' fight.
                    If f.Round = 3 AndAlso Index = 2 Then
                        Y1 = YPos(4)
                        Y2 = YPos(5)
                    Else
                        Y1 = YPos((Index - 1) * 3)
                        Y2 = YPos((Index - 1) * 3 + 1)
                    End If
                    Dim Y3 As Single = (Y1 + Y2) / 2

                    Dim Player1Place As Integer = GetPlayerPlace(f, f.Player1ID)
                    Dim Player2Place As Integer = GetPlayerPlace(f, f.Player2ID)

                    g.DrawLine(e.DrawPen, X1, Y1, X2, Y1)
                    g.DrawLine(e.DrawPen, X1, Y2, X2, Y2)
                    g.DrawLine(e.DrawPen, X2, Y1, X2, Y2)
                    g.DrawLine(e.DrawPen, X2, Y3, X3, Y3)

                    DrawMatchNumber(e, f, X2, Y3)

                    ' Incoming names show a marker only for second place. Only the last column
                    ' also draws the winner, or "W-" plus the fight ID while the fight is
                    ' undecided.
                    DrawPlayerName(e, e.NameFont, f.Player1ID, X1, Y1, If(Player1Place = 2, 2, 0), True)
                    DrawPlayerName(e, e.NameFont, f.Player2ID, X1, Y2, If(Player2Place = 2, 2, 0), True)

                    If n = NumberOfGroups Then
                        If f.Winner = f.Player1ID Then
                            DrawPlayerName(e, e.NameFont, f.Winner, X2 + 20, Y3, Player1Place, True)
                        ElseIf f.Winner = f.Player2ID Then
                            DrawPlayerName(e, e.NameFont, f.Winner, X2 + 20, Y3, Player2Place, True)
                        Else
                            DrawPlayerName(e, e.NameFont, "W-" & f.ID, X2 + 20, Y3, 0, True)
                        End If
                    End If
                End If
            Next

            ' Moves YPos to where the next column attaches. After round 1 each row becomes the
            ' midpoint with the next, so rows 0 and 3 are the two round-1 fight centres. After
            ' round 2, rows 0 and 1 become the two round-2 centres joined by the round-3 fight.
            If n = 1 Then
                For i = 0 To NumRows - 2
                    YPos(i) = (YPos(i) + YPos(i + 1)) / 2
                Next
            ElseIf n = 2 Then
                YPos(0) = (YPos(0) + YPos(1)) / 2
                YPos(1) = (YPos(3) + YPos(4)) / 2
            ElseIf n = 3 Then
                YPos(0) = (YPos(0) + YPos(1)) / 2
                YPos(1) = YPos(5)
            End If
        Next
    End Sub
End Class
