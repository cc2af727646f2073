' Builds and draws an eight-entrant double-elimination bracket, with winners-bracket fights on
' page "1" and losers-bracket fights on page "2". v_GenerateBracket pads the entrants with "Bye",
' creates every fight in a fixed order and keeps references to the place-deciding fights, which
' GetWinners and GetPlayerPlace compare against. GetWinners also reads losers by position in
' Fights, so the creation order fixes which fight sits at each index. DoubleKOOption chooses
' between two shared third places (0) and an extra match separating third from fourth (1).
Imports JudoTimer.Messaging

Public Class BracketDoubleKO8
    Inherits BracketDoubleElimination

    ''' <summary>
    ''' The two losers-bracket round-2 fights; under option 0 each winner takes third place.
    ''' </summary>
    Private mThirdPlaceMatch1 As TournamentDB.FightRow
    Private mThirdPlaceMatch2 As TournamentDB.FightRow

    Public Sub New(div As Division)
        MyBase.New(div)
    End Sub

    Public Overrides ReadOnly Property BracketTypeName As String
        Get
            Return JudoTimer.Messaging.Common.BracketTypeText(JudoTimer.Messaging.Common.eBracketType.DoubleKO8)
        End Get
    End Property

    Protected Overrides Function NumberOfByeSlots(NumPlayers As Integer) As Integer
        Return 0
    End Function

    Public Overrides ReadOnly Property PageCount As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides Function GetWinners() As List(Of String)
        ' Produces no standings until at least 11 fights exist and all are Done or Unnecessary; an
        ' option value other than 0 or 1 leaves the list empty.
        If Fights.Count < 11 Then Return Nothing

        For Each f In Fights
            If f.Status <> TournamentDB.FightRow.eStatus.Unnecessary And f.Status <> TournamentDB.FightRow.eStatus.Done Then
                Return Nothing
            End If
        Next f

        Dim res As New List(Of String)

        ' Options 0 and 1 fill the list.
        If My.Settings.DoubleKOOption = 0 OrElse My.Settings.DoubleKOOption = 1 Then
            res.Add(mFirstPlaceMatch.Winner)
            res.Add(mFirstPlaceMatch.Loser)
            If My.Settings.DoubleKOOption = 0 Then
                res.Add(mThirdPlaceMatch1.Winner)
                res.Add(mThirdPlaceMatch2.Winner)
            Else
                res.Add(mThirdPlaceMatch.Winner)
                res.Add(mThirdPlaceMatch.Loser)
            End If

            ' Fights 8 and 9 are the third-place matches, whose losers rank fifth. Fights 4 and 5
            ' are the first losers-bracket fights, whose losers rank seventh, matching
            ' WinnerRanks.
            res.Add(Fights(8).Loser)
            res.Add(Fights(9).Loser)
            res.Add(Fights(4).Loser)
            res.Add(Fights(5).Loser)
        End If

        ' Strips every "Bye", so with fewer entrants the list is shorter than WinnerRanks.
        Do While res.Remove("Bye")
        Loop

        Return res
    End Function

    ''' <summary>
    ''' Supplies the place numbers drawn beside winners, using the same match references as
    ''' GetWinners.
    ''' </summary>
    Protected Overrides Sub TestPlaces(f As TournamentDB.FightRow, ByRef Player1Place As Integer, ByRef Player2Place As Integer)
        Player1Place = GetPlayerPlace(f, f.Player1ID)
        Player2Place = GetPlayerPlace(f, f.Player2ID)
    End Sub

    ''' <summary>
    ''' Gives 1 or 2 to the first-place match's winner or loser. It gives 3 to a third-place match
    ''' winner under option 0, or to the extra match's winner otherwise, and 0 to anyone else.
    ''' </summary>
    Private Function GetPlayerPlace(f As TournamentDB.FightRow, playerID As String) As Integer
        If f Is mFirstPlaceMatch AndAlso playerID = f.Winner Then
            Return 1
        ElseIf f Is mFirstPlaceMatch AndAlso playerID = f.Loser Then
            Return 2
        ElseIf My.Settings.DoubleKOOption = 0 Then
            If f Is mThirdPlaceMatch1 AndAlso playerID = f.Winner Then
                Return 3
            ElseIf f Is mThirdPlaceMatch2 AndAlso playerID = f.Winner Then
                Return 3
            Else
                Return 0
            End If
        Else
            If f Is mThirdPlaceMatch AndAlso playerID = f.Winner Then
                Return 3
            Else
                Return 0
            End If
        End If
    End Function

    Public Overrides Function GetPageName(PageNum As Integer) As String
        If PageNum = 1 Then
            Return My.Resources.WinnersBracket
        Else
            Return My.Resources.LosersBracket
        End If
    End Function

    ''' <summary>
    ''' Rank for each position of the GetWinners list; under option 0 two players share third,
    ''' otherwise the extra match separates third from fourth.
    ''' </summary>
    Public Overrides Function WinnerRanks() As List(Of Integer)
        Dim res As New List(Of Integer)
        If My.Settings.DoubleKOOption = 0 Then
            res.AddRange(New Integer() {1, 2, 3, 3, 5, 5, 7, 7})
        Else
            res.AddRange(New Integer() {1, 2, 3, 4, 5, 5, 7, 7})
        End If

        Return res
    End Function

    Protected Overrides Sub v_GenerateBracket(players As List(Of String))
        ' Pads a copy, so the caller's list stays unchanged. Four or fewer entrants get byes
        ' appended; five to seven get byes inserted at position 4, which pushes later entrants
        ' back. Example: a, b, c, d, e, f becomes a, b, c, d, Bye, Bye, e, f, so round 1 pairs a
        ' with Bye, c with e, b with Bye and d with f.
        If players.Count < 8 Then
            Dim newPlayers As New List(Of String)

            newPlayers.AddRange(players)
            players = newPlayers

            If players.Count <= 4 Then
                Do While players.Count < 8
                    players.Add("Bye")
                Loop
            Else
                Do While players.Count < 8
                    players.Insert(4, "Bye")
                Loop
            End If
        End If

        ' Round 1 pairs positions 0-4, 2-6, 1-5 and 3-7, so byes inserted at positions 4 and 5
        ' meet the first two entrants.
        CreateFight(1, 1, players(0), players(4), "1")
        CreateFight(1, 2, players(2), players(6), "1")
        CreateFight(1, 3, players(1), players(5), "1")
        CreateFight(1, 4, players(3), players(7), "1")

        ' CreateFight appends in order: Fights(0) to (3) are round 1, (4) and (5) the first
        ' losers-bracket fights, (6) and (7) winners round 2, (8) and (9) the third-place matches,
        ' (10) the first-place match and (11) the option-1 match.
        CreateFight(1, 1, "L-" & Fights(0).ID, "L-" & Fights(1).ID, "2")
        CreateFight(1, 2, "L-" & Fights(2).ID, "L-" & Fights(3).ID, "2")

        CreateFight(2, 1, "W-" & Fights(0).ID, "W-" & Fights(1).ID, "1")
        CreateFight(2, 2, "W-" & Fights(2).ID, "W-" & Fights(3).ID, "1")
        ' The losers of winners round 2 cross over. Fight 4's winner came from fights 0 and 1 and
        ' meets the loser of fight 7, which was fed by fights 2 and 3, so each match pairs
        ' opposite halves of round 1.
        mThirdPlaceMatch1 = CreateFight(2, 1, "W-" & Fights(4).ID, "L-" & Fights(7).ID, "2")
        mThirdPlaceMatch2 = CreateFight(2, 2, "W-" & Fights(5).ID, "L-" & Fights(6).ID, "2")

        mFirstPlaceMatch = CreateFight(3, 1, "W-" & Fights(6).ID, "W-" & Fights(7).ID, "1")
        ' Option 1 adds a match between the winners of the two third-place matches.
        If My.Settings.DoubleKOOption = 1 Then
            mThirdPlaceMatch = CreateFight(3, 1, "W-" & Fights(8).ID, "W-" & Fights(9).ID, "2")
        End If

        RemoveByeMatches()
    End Sub

    Public Overrides Sub v_RenderBracket(args As RenderArgs)
        Dim sPage As String = args.PageNum.ToString()
        Dim Fights As New List(Of TournamentDB.FightRow)

        For Each f In MyBase.mFights
            If f.BracketData.StartsWith(sPage) Then
                Fights.Add(f)
            End If
        Next

        ' Page 1 uses the inherited bracket drawing and other pages use the losers layout; both
        ' receive only fights whose BracketData begins with the page number.
        If args.PageNum = 1 Then
            RenderBracketSub(args, Fights)
        Else
            RenderLosersBracket(args, Fights)
        End If
    End Sub

    ''' <summary>
    ''' Sizes the layout from the data: NumberOfGroups is the highest round, and NumRows is three
    ''' times the highest Index in the lowest round. Example: round-1 indexes 1 and 2, round-2
    ''' indexes 1 and 2 and, under option 1, round-3 index 1 give three columns and six rows.
    ''' </summary>
    Protected Sub RenderLosersBracket(e As RenderArgs, Fights As List(Of TournamentDB.FightRow))
        Dim NumberOfGroups As Integer = 1

        If Fights Is Nothing OrElse Fights.Count = 0 Then Return

        Dim MaxIndex As Integer = 0
        Dim MinRound As Integer = Fights.First().Round
        For Each f In Fights
            MinRound = Math.Min(f.Round, MinRound)
            NumberOfGroups = Math.Max(f.Round, NumberOfGroups)
        Next

        For Each f In Fights
            If f.Round = MinRound Then
                MaxIndex = Math.Max(MaxIndex, f.Index)
            End If
        Next

        Dim g As Graphics = e.Graphics

        Dim ColumnWidth As Integer = e.Rect.Width \ (NumberOfGroups + 1)
        Dim NumPlayers As Integer = Math.Pow(2, NumberOfGroups - 1)
        Dim HorizLineLength As Integer = ColumnWidth

        Dim HeadingHeight As Integer = RenderHeading(e)

        Dim NumRows = MaxIndex * 3
        Dim YPos(NumRows) As Single
        Dim RowHeight As Single = (e.Rect.Height - HeadingHeight) / NumRows

        For n = 0 To NumRows - 1
            YPos(n) = n * RowHeight + RowHeight / 2 + HeadingHeight + e.Rect.Top
        Next
        For n = 1 To NumberOfGroups
            Dim X1 As Single = ColumnWidth * (n - 1) + 20 + e.Rect.Left
            Dim X2 As Single = ColumnWidth * n + e.Rect.Left
            Dim X3 As Single = ColumnWidth * (n + 1) - 20 + e.Rect.Left

            For Each f In Fights
                ' Assumes Fights is ordered by round; a fight that follows a higher-round fight is
                ' not drawn.
                If f.Round > n Then Exit For

                If f.Round = n Then
                    Dim Index As Integer = f.Index
                    Dim Y1, Y2 As Single

                    Dim Player1Place As Integer = 0
                    Dim Player2Place As Integer = 0

                    Y1 = YPos((Index - 1) * 3)
                    Y2 = YPos((Index - 1) * 3 + 1)
                    Dim Y3 As Single = (Y1 + Y2) / 2
                    ' Places are computed for every fight but only used for the winner drawn in
                    ' the last column; entrant names always show no place.
                    TestPlaces(f, Player1Place, Player2Place)

                    g.DrawLine(e.DrawPen, X1, Y1, X2, Y1)
                    g.DrawLine(e.DrawPen, X1, Y2, X2, Y2)
                    g.DrawLine(e.DrawPen, X2, Y1, X2, Y2)
                    g.DrawLine(e.DrawPen, X2, Y3, X3, Y3)

                    DrawMatchNumber(e, f, X2, Y3)

                    DrawPlayerName(e, e.NameFont, f.Player1ID, X1, Y1, 0, True)
                    DrawPlayerName(e, e.NameFont, f.Player2ID, X1, Y2, 0, True)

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

            ' After round 1 each row becomes the midpoint with the next, so rows 0 and 3 are the
            ' round-1 fight centres that round 2 attaches to. After round 2, rows 0 and 1 become
            ' the two round-2 centres joined by a round-3 fight.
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
