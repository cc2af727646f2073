' Builds and draws a round-robin schedule where each entrant meets every other once. It uses the
' circle method: the first entrant stays fixed and the rest rotate between rounds. Generation
' keeps the seeding in mPlayers as the grid's row order, and rendering rebuilds that list from the
' fights when it is Nothing. GetWinners refreshes the shared mWins tally of wins and composite
' points, and rendering reads the tally after calling it, so partial standings show even while
' places are withheld. Final order comes from WinData.CompareTo.
Imports JudoTimer.Messaging

Public Class BracketRoundRobin
    Inherits BracketBase

    ' Round Robin Tournament Algorithm

    Public Sub New(ByVal div As Division)
        MyBase.New(div)

        ' The one-argument form uses the standard round-robin heading; the other takes a
        ' caller-supplied sub-heading.
        mSubHeading = My.Resources.RoundRobin
    End Sub

    Public Sub New(ByVal div As Division, ByVal subHeading As String)
        MyBase.New(div)

        mSubHeading = subHeading
    End Sub

    ''' <summary>
    ''' Row order for the rendered grid. It is set at generation, rebuilt during rendering when
    ''' Nothing, or replaced through PlayerIDs.
    ''' </summary>
    Private mPlayers As List(Of String)
    Private mSubHeading As String


    Public Overrides ReadOnly Property BracketTypeName() As String
        Get
            Return My.Resources.RoundRobin
        End Get
    End Property

    Public Property PlayerIDs() As List(Of String)
        Get
            Return mPlayers
        End Get
        Set(ByVal value As List(Of String))
            mPlayers = value
        End Set
    End Property

    'If this is a subbracket for pools this will be set so we know how to handle
    Public Property IsSubBracket As Boolean

    Protected Overrides Sub v_GenerateBracket(ByVal players As System.Collections.Generic.List(Of String))
        ' Copied first because the loop below rotates the caller's list in place.
        mPlayers = New List(Of String)(players)
        ' Each round pairs index with Count-1-index, giving Count\2 pairs; with an odd count the
        ' middle entry has no partner that round.
        Dim half_players As Integer = players.Count \ 2
        mNumRounds = players.Count - 1

        For round As Integer = 1 To players.Count - 1
            Dim i1, i2 As Integer

            i1 = players.Count - 1
            For index = 0 To half_players - 1

                ' A pair that includes "Bye" makes no fight, but the index still advances, so
                ' fight indexes within a round can have gaps.
                If players(i1) <> "Bye" And players(index) <> "Bye" Then
                    Dim Fight As TournamentDB.FightRow = sManager.NewFight(mDiv.ID)
                    Fight.Round = round
                    Fight.Index = index + 1

                    ' With A,B,C,D: round 1 gives D v A and C v B, round 2 (A,C,D,B) gives A v B
                    ' and C v D, and round 3 (A,D,B,C) gives C v A and B v D. That covers all six
                    ' pairings.
                    If round Mod 2 = 1 Then
                        'Alternate so one person is no always sitting out
                        Fight.Player1ID = players(i1)
                        Fight.Player2ID = players(index)
                    Else
                        Fight.Player1ID = players(index)
                        Fight.Player2ID = players(i1)
                    End If

                    AddFight(Fight)
                End If
                i1 -= 1
            Next

            ' Shifts positions 1 to Count-1 left by one, with old position 1 moving to the end and
            ' position 0 fixed; this creates new pairings each round.
            Dim temp As String = players(1)
            For i2 = 1 To players.Count - 2
                players(i2) = players(i2 + 1)
            Next
            players(players.Count - 1) = temp
        Next

    End Sub

    Public Overrides ReadOnly Property PageCount() As Integer
        Get
            Return 1
        End Get
    End Property

    Public ReadOnly Property Wins As Dictionary(Of String, WinData)
        Get
            Return mWins
        End Get
    End Property
    Private mWins As New Dictionary(Of String, WinData)

    Public Overrides Function GetWinners() As System.Collections.Generic.List(Of String)
        ' With no fights there are no standings, and mWins keeps its earlier contents.
        If Fights.Count = 0 Then Return Nothing
        ' Rebuilt from scratch on every call, so repeated calls do not double count.
        mWins.Clear()
        For Each Fight In Fights
            If Fight.Player1ID <> "Bye" And Fight.Player2ID <> "Bye" Then
                If Not mWins.ContainsKey(Fight.Player1ID) Then
                    mWins(Fight.Player1ID) = New WinData(Fight.Player1ID)
                End If
                If Not mWins.ContainsKey(Fight.Player2ID) Then
                    mWins(Fight.Player2ID) = New WinData(Fight.Player2ID)
                End If
                ' A decided fight credits the winner's composite points to the winner's Score and
                ' the loser's OpponentScore; the loser earns nothing.
                If Not String.IsNullOrEmpty(Fight.Winner) Then
                    Dim pointsWon As Double
                    If Fight.Winner = Fight.Player1ID Then
                        pointsWon = Rules.CalculateCompositePoints(Fight.Player1Score)
                    Else
                        pointsWon = Rules.CalculateCompositePoints(Fight.Player2Score)
                    End If
                    mWins(Fight.Winner).Wins += 1
                    mWins(Fight.Winner).Score += pointsWon
                    mWins(Fight.Loser).OpponentScore += pointsWon
                End If
            End If
        Next
        ' This completion check runs after the tally, so mWins stays current even when places are
        ' withheld; rendering depends on that. Fights marked Unnecessary count as finished.
        For Each fight As TournamentDB.FightRow In Fights
            'If only 1 fight isn't scored then we return nothing
            If fight.Status <> TournamentDB.FightRow.eStatus.Done And fight.Status <> TournamentDB.FightRow.eStatus.Unnecessary Then
                Return Nothing
            End If
        Next
        Dim winDatas = New List(Of WinData)(mWins.Values)
        ' Sorting by WinData.CompareTo puts first place at index 0.
        winDatas.Sort()
        Dim winners As New List(Of String)
        For Each data As WinData In winDatas
            winners.Add(data.PlayerID)
        Next
        Return winners
    End Function

    Public Overrides Sub v_RenderBracket(ByVal e As RenderArgs)
        ' mPlayers is Nothing when this instance did not run v_GenerateBracket; rows then follow
        ' the division's order, limited to players who appear in a fight.
        If mPlayers Is Nothing Then
            'Rebuild the player list from the fights, in the division's order
            mPlayers = New List(Of String)
            Dim fightPlayers As New HashSet(Of String)
            For ix As Integer = 0 To Fights.Count - 1
                Dim fight As TournamentDB.FightRow = Fights(ix)
                fightPlayers.Add(fight.Player1ID)
                fightPlayers.Add(fight.Player2ID)
            Next
            For Each id As String In mDiv.PlayerIDs
                If fightPlayers.Contains(id) Then
                    mPlayers.Add(id)
                End If
            Next
        End If
        ' List.Remove drops only the first "Bye", so the grid has no row for it.
        If mPlayers.Contains("Bye") Then
            mPlayers.Remove("Bye")
        End If

        ' Height reserved for the description and sub-heading; the table is centred in the space
        ' below it.
        Dim heading As Integer = e.BoldFont.Height + e.SBoldFont.Height * 2 + 8
        Dim textSize As SizeF = e.Graphics.MeasureString(mDiv.Description, e.BoldFont, e.Rect.Width)
        Dim pt As New PointF(CSng(e.Rect.Width / 2 - textSize.Width / 2), 0)
        e.Graphics.DrawString(mDiv.Description, e.BoldFont, e.DrawBrush, pt)
        Dim title As String = mSubHeading
        textSize = e.Graphics.MeasureString(title, e.SBoldFont, e.Rect.Width)
        pt = New PointF(CSng(e.Rect.Width / 2 - textSize.Width / 2), e.BoldFont.Height)
        e.Graphics.DrawString(title, e.SBoldFont, e.DrawBrush, pt)

        'One column per fight plus wins, points and place
        Dim numCols As Integer = Fights.Count + 3
        ' Columns are placed right to left from e.Rect.Right, each as wide as the sample " 99/99".
        ' Names get the space left of colX(0).
        Dim colX(Fights.Count + 3) As Integer
        Dim cellSize As SizeF = e.Graphics.MeasureString(" 99/99", e.NameFont)
        cellSize.Height = CInt(cellSize.Height + 0.5)
        cellSize.Width = CInt(cellSize.Width + 0.5)
        For col As Integer = 0 To numCols - 1
            ' With 3 fights (6 columns), width 40 and Right 500, column 0 starts at 500-6*40-1 =
            ' 259 and the place column at 459.
            colX(col) = CInt(e.Rect.Right - (numCols - col) * cellSize.Width) - 1
        Next

        ' Rows are two text lines tall, with one header row plus one per player. With height 600,
        ' heading 60, cell height 15 and 4 players, the table is 150 tall and starts 195 below the
        ' heading.
        Dim rowTop As Single = (e.Rect.Height - heading - (mPlayers.Count + 1) * cellSize.Height * 2) / 2 + e.Rect.Top + heading
        Dim rowY(mPlayers.Count + 1) As Integer
        For row As Integer = 0 To mPlayers.Count
            rowY(row) = CInt(rowTop + row * cellSize.Height * 2)
        Next

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        ' Called before any cells are drawn because it also refreshes mWins, which the Wins and
        ' Pts cells read.
        Dim winners As List(Of String) = GetWinners()
        Dim rect As Rectangle

        rect = New Rectangle(colX(numCols - 3), rowY(0), CInt(cellSize.Width), CInt(cellSize.Height * 2))
        e.Graphics.DrawString("Wins", e.SBoldFont, Brushes.Black, rect, sf)
        e.Graphics.DrawRectangle(Pens.Black, rect)
        rect = New Rectangle(colX(numCols - 2), rowY(0), CInt(cellSize.Width), CInt(cellSize.Height * 2))
        e.Graphics.DrawString("Pts", e.SBoldFont, Brushes.Black, rect, sf)
        e.Graphics.DrawRectangle(Pens.Black, rect)
        rect = New Rectangle(colX(numCols - 1), rowY(0), CInt(cellSize.Width), CInt(cellSize.Height * 2))
        e.Graphics.DrawString("#", e.BoldFont, Brushes.Black, rect, sf)
        e.Graphics.DrawRectangle(Pens.Black, rect)

        For row As Integer = 0 To mPlayers.Count - 1
            rowTop = rowY(row + 1)
            rect = New Rectangle(e.Rect.Left, rowY(row + 1), colX(0) - e.Rect.Left, CInt(cellSize.Height * 2))
            DrawPlayerName(e, e.NameFont, mPlayers(row), e.Rect.Left, rowTop + e.NameFont.Height, 0, True)
            e.Graphics.DrawRectangle(Pens.Black, rect)

            rect = New Rectangle(colX(numCols - 3), rowY(row + 1), CInt(cellSize.Width), CInt(cellSize.Height * 2))
            ' A player with no counted fight has no mWins entry, so their cells stay blank.
            If mWins.ContainsKey(mPlayers(row)) Then
                Dim playerWins As WinData = mWins(mPlayers(row))
                e.Graphics.DrawString(playerWins.Wins.ToString(), e.NameFont, Brushes.Black, rect, sf)
            End If
            e.Graphics.DrawRectangle(Pens.Black, rect)

            rect = New Rectangle(colX(numCols - 2), rowY(row + 1), CInt(cellSize.Width), CInt(cellSize.Height * 2))
            If mWins.ContainsKey(mPlayers(row)) Then
                Dim playerWins As WinData = mWins(mPlayers(row))
                Dim sb As New System.Text.StringBuilder()
                sb.AppendLine(String.Format("{0}:{1}", playerWins.Score, playerWins.OpponentScore))
                ' A plus sign is added only for a zero or positive difference, since a negative
                ' one already has its minus. For example, 12:5 is followed by (+7).
                sb.Append(String.Format("({0}{1})", If(playerWins.Score >= playerWins.OpponentScore, "+", ""), playerWins.Score - playerWins.OpponentScore))
                e.Graphics.DrawString(sb.ToString(), e.NameFont, Brushes.Black, rect, sf)
            End If
            e.Graphics.DrawRectangle(Pens.Black, rect)

            rect = New Rectangle(colX(numCols - 1), rowY(row + 1), CInt(cellSize.Width), CInt(cellSize.Height * 2))
            ' Places show only when every fight is done or unnecessary, because otherwise
            ' GetWinners returns Nothing.
            If winners IsNot Nothing Then
                For rank As Integer = 0 To winners.Count - 1
                    If winners(rank) = mPlayers(row) Then
                        e.Graphics.DrawString(CStr(rank + 1), e.BoldFont, Brushes.Black, rect, sf)
                        Exit For
                    End If
                Next
            End If
            e.Graphics.DrawRectangle(Pens.Black, rect)
        Next

        ' Each fight is a column headed by its match number.
        For col As Integer = 0 To Fights.Count - 1
            Dim fight As TournamentDB.FightRow = Fights(col)
            rect = New Rectangle(colX(col), rowY(0), CInt(cellSize.Width), CInt(cellSize.Height * 2))
            e.Graphics.DrawString(fight.MatchNum.ToString(), e.BoldFont, Brushes.Black, rect, sf)
            e.Graphics.DrawRectangle(Pens.Black, rect)
            For row As Integer = 0 To mPlayers.Count - 1
                rect = New Rectangle(colX(col), rowY(row + 1), CInt(cellSize.Width), CInt(cellSize.Height * 2))
                Dim points As String = ""
                ' Once a fight is decided, the winner's cell is highlighted and shows the points
                ' earned, while other rows get "0"; undecided fights leave the text empty.
                If Not fight.IsWinnerNull() AndAlso fight.Winner <> "" Then
                    If fight.Winner = mPlayers(row) Then
                        e.Graphics.FillRectangle(Brushes.Yellow, rect)
                        If fight.Winner = fight.Player1ID Then
                            points = Rules.CalculateCompositePoints(fight.Player1Score).ToString()
                        Else
                            points = Rules.CalculateCompositePoints(fight.Player2Score).ToString()
                        End If
                    Else
                        points = "0"
                    End If
                End If
                ' Text appears only in the two fighters' rows; every other row in this column is
                ' shaded silver.
                If fight.Player1ID = mPlayers(row) Then
                    e.Graphics.DrawString(points, e.NameFont, Brushes.Black, rect, sf)
                ElseIf fight.Player2ID = mPlayers(row) Then
                    e.Graphics.DrawString(points, e.NameFont, Brushes.Black, rect, sf)
                Else
                    e.Graphics.FillRectangle(Brushes.Silver, rect)
                End If
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Next
        Next

        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Far
        ' The scoring explanation sits in the bottom-left corner of the whole render area.
        e.Graphics.DrawString(Rules.PointsSummaryDescription, e.NameFont, Brushes.Black, e.Rect, sf)
        sf.Dispose()
    End Sub

    Public Sub OLDv_RenderBracket(ByVal e As RenderArgs)

        'Determine the maximum number of rounds
        For Each Fight In mFights
            ' Raises mNumRounds to the highest fight round. If it is still zero, nothing is drawn,
            ' which also avoids dividing by zero below.
            If Fight.Round > mNumRounds Then mNumRounds = Fight.Round
        Next
        If mNumRounds = 0 Then Return

        Dim fightsPerRound As Integer = mFights.Count \ mNumRounds

        Dim LeftWidth As Integer = 20
        Dim RightWidth As Integer = e.Rect.Width - 2 * LeftWidth
        Dim g As Graphics = e.Graphics

        Dim FightHeight As Integer = e.BoldFont.Height + e.SBoldFont.Height * 2 + 8
        Dim num_teams As Integer = mDiv.PlayerIDs.Count
        ' Two name lines per fight, and at least six lines when there are three or fewer teams.
        Dim num_fights As Integer = fightsPerRound * 2
        If num_teams <= 3 Then
            num_fights = 3 * 2
        End If

        Dim y(num_fights) As Integer
        Dim num_fights_height As Integer = (e.Rect.Height - FightHeight) \ num_fights
        For i As Integer = 0 To num_fights - 1
            ' Lines are spaced evenly below the heading, each centred in its own slot.
            y(i) = i * num_fights_height + num_fights_height \ 2 + FightHeight + e.Rect.Top
        Next

        Dim textSize As SizeF = g.MeasureString(mDiv.Description, e.BoldFont, e.Rect.Width)
        Dim pt As New PointF(CSng(e.Rect.Width / 2 - textSize.Width / 2), 0)
        g.DrawString(mDiv.Description, e.BoldFont, e.DrawBrush, pt)
        Dim title As String = My.Resources.RoundRobin
        textSize = g.MeasureString(title, e.SBoldFont, e.Rect.Width)
        pt = New PointF(CSng(e.Rect.Width / 2 - textSize.Width / 2), e.BoldFont.Height)
        g.DrawString(title, e.SBoldFont, e.DrawBrush, pt)

        Dim x1 As Integer = LeftWidth
        Dim x2, x3, y1, y2, ym As Integer

        ' PageCount is 1, so page 1 draws the results block with up to three places, two big-font
        ' lines apart.
        If e.PageNum = PageCount Then
            title = My.Resources.Results
            textSize = g.MeasureString(title, e.SBoldFont, e.Rect.Width)
            pt = New PointF(CSng(e.Rect.Width / 2 - textSize.Width / 2), e.BoldFont.Height * 2)
            g.DrawString(title, e.SBoldFont, e.DrawBrush, pt)
            Dim winners As List(Of String) = GetWinners()
            If winners IsNot Nothing Then
                y1 += e.BoldFont.Height * 3
                Using bigFont As New Font(FontFamily.GenericSerif, 20 * e.FontScale, FontStyle.Regular, GraphicsUnit.Point)
                    x1 += 2 * bigFont.Height
                    y1 += bigFont.Height * 2
                    For place As Integer = 1 To Math.Min(3, winners.Count)
                        DrawPlayerName(e, bigFont, winners(place - 1), x1, y1, place, True)
                        y1 += bigFont.Height * 2
                    Next
                End Using
            End If
        ElseIf num_teams >= 2 Then
            ' Three or fewer teams draw every non-bye fight on one page; larger divisions draw
            ' only the round matching the page number.
            If num_teams <= 3 Then
                x2 = x1 + RightWidth \ 2
                x3 = x1 + RightWidth
                Dim fightNum As Integer = 0
                For Each Fight In mFights
                    If Fight.Player1ID <> "Bye" And Fight.Player2ID <> "Bye" Then
                        y1 = y(fightNum * 2)
                        y2 = y(fightNum * 2 + 1)
                        ym = (y1 + y2) \ 2
                        fightNum += 1
                        g.DrawLine(e.DrawPen, x1, y1, x2, y1)
                        g.DrawLine(e.DrawPen, x1, y2, x2, y2)
                        g.DrawLine(e.DrawPen, x2, y1, x2, y2)
                        g.DrawLine(e.DrawPen, x2, ym, x3, ym)
                        DrawPlayerName(e, e.NameFont, Fight.Player1ID, x1, y1, 0, True)
                        DrawPlayerName(e, e.NameFont, Fight.Player2ID, x1, y2, 0, True)
                        If Not String.IsNullOrEmpty(Fight.Winner) Then
                            DrawPlayerName(e, e.NameFont, Fight.Winner, x2 + e.NameFont.Height \ 2, ym, 0, True)
                        End If
                    End If
                Next
            Else
                Dim round As Integer = e.PageNum
                x2 = x1 + RightWidth \ 2
                x3 = x1 + RightWidth
                title = My.Resources.Round & " " & round.ToString()
                textSize = g.MeasureString(title, e.SBoldFont, e.Rect.Width)
                pt = New PointF(CSng(e.Rect.Width / 2 - textSize.Width / 2), e.BoldFont.Height * 2)
                g.DrawString(title, e.SBoldFont, e.DrawBrush, pt)
                For Each Fight In mFights
                    ' Stops at the first fight of a later round, which assumes mFights is ordered
                    ' by round.
                    If Fight.Round > round Then Return
                    If Fight.Round = round Then
                        y1 = y((Fight.Index - 1) * 2)
                        y2 = y((Fight.Index - 1) * 2 + 1)
                        ym = (y1 + y2) \ 2
                        g.DrawLine(e.DrawPen, x1, y1, x2, y1)
                        g.DrawLine(e.DrawPen, x1, y2, x2, y2)
                        g.DrawLine(e.DrawPen, x2, y1, x2, y2)
                        g.DrawLine(e.DrawPen, x2, ym, x3, ym)
                        DrawMatchNumber(e, Fight, x2, ym)
                        DrawPlayerName(e, e.NameFont, Fight.Player1ID, x1, y1, 0, True)
                        DrawPlayerName(e, e.NameFont, Fight.Player2ID, x1, y2, 0, True)
                        If Not String.IsNullOrEmpty(Fight.Winner) Then
                            DrawPlayerName(e, e.NameFont, Fight.Winner, x2 + e.NameFont.Height \ 2, ym, 0, True)
                        End If
                    End If
                Next
            End If
        End If
    End Sub


    Public Class WinData
        Implements IComparable(Of WinData)

        Public Sub New(ByVal id As String)
            PlayerID = id
        End Sub
        Public PlayerID As String
        Public Wins As Integer
        Public Score As Double
        Public OpponentScore As Double

        ''' <summary>
        ''' Earlier in the sort means a better place: more wins first, then larger Score minus
        ''' OpponentScore, then lower weight. Negating CompareTo gives descending order for the
        ''' first two keys.
        ''' </summary>
        Public Function CompareTo(ByVal other As WinData) As Integer Implements System.IComparable(Of WinData).CompareTo
            If Wins = other.Wins Then
                Dim CompareScore As Integer = -(Score - OpponentScore).CompareTo(other.Score - other.OpponentScore)
                If CompareScore = 0 Then
                    'Compare by weight
                    CompareScore = sManager.Players(PlayerID).Weight.CompareTo(sManager.Players(other.PlayerID).Weight)
                End If
                Return CompareScore
            Else
                Return -Wins.CompareTo(other.Wins)
            End If
        End Function
    End Class

End Class
