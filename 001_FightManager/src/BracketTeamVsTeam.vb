' Scores a match between two teams whose fights each pair one member of each team, and draws it as
' a score sheet. SetupDefaults builds TeamA and TeamB from the two competitors of the division's
' own fight row. GetWinners ranks the teams by fights won and, on a tie, by points from
' ComputePoints, then writes those totals back into that fight row's scores. v_RenderBracket sorts
' the fights by GetFightWeight and draws one row per fight, with score, win and point columns for
' each side and a totals row. Those totals come from each fight's player 1 and player 2 sides
' rather than from team membership.
Imports JudoTimer.Messaging
Imports System.Drawing.Drawing2D

Public Class BracketTeamVsTeam
    Inherits BracketBase

    ''' <summary>
    ''' Sixteen x positions, set on each render: 0–8 bound the weight, name and score columns of the
    ''' left side, 9–15 those of the right side; heading x sits between mCols(x) and mCols(x+1).
    ''' </summary>
    Private mCols(15) As Single

    Public Sub New(ByVal div As Division)
        MyBase.New(div)
        SetupDefaults()
    End Sub

    ''' <summary>
    ''' A team is created only when its competitor is known to the manager and the team is still
    ''' unset, so calling this again keeps existing teams; with no division fight row nothing is
    ''' set. Team A comes from Player1ID and team B from Player2ID.
    ''' </summary>
    Public Sub SetupDefaults()
        If mDiv.Row.FightRow IsNot Nothing Then
            If Common.sManager.Players.ContainsKey(mDiv.Row.FightRow.Player1ID) Then
                Dim Comp As TournamentDB.CompetitorRow = Common.sManager.Players(mDiv.Row.FightRow.Player1ID)

                If TeamA Is Nothing Then
                    TeamA = New Team(Comp)
                End If
            End If

            If Common.sManager.Players.ContainsKey(mDiv.Row.FightRow.Player2ID) Then
                Dim Comp As TournamentDB.CompetitorRow = Common.sManager.Players(mDiv.Row.FightRow.Player2ID)

                If TeamB Is Nothing Then
                    TeamB = New Team(Comp)
                End If
            End If

        End If
    End Sub

    Public Overrides ReadOnly Property BracketTypeName() As String
        Get
            Return My.Resources.TeamVsTeam
        End Get
    End Property

    Private _TeamA As Team
    Property TeamA() As Team
        Get
            Return _TeamA
        End Get
        Set(ByVal value As Team)
            _TeamA = value
        End Set
    End Property

    Private _TeamB As Team
    Property TeamB() As Team
        Get
            Return _TeamB
        End Get
        Set(ByVal value As Team)
            _TeamB = value
        End Set
    End Property

    ''' <summary>
    ''' Points for the side passed first: 1 when Rules.DetermineWinner gives 0, which GetPointCount
    ''' and the renderer treat as no winner; otherwise 10 for any ippon or a waza-ari lead of two or
    ''' more, 7 for a lead of one, 5 for a yuko lead, else 0. Example: waza-ari 1–0 gives 7 even if
    ''' the loser leads on yuko.
    ''' </summary>
    Function ComputePoints(WinnerScore As TournamentDB.ScoreRow, LoserScore As TournamentDB.ScoreRow) As Integer
        If Rules.DetermineWinner(WinnerScore, LoserScore) = 0 Then
            Return 1
        ElseIf WinnerScore.Ippon > 0 Then
            Return 10
        ElseIf WinnerScore.WazaAri - LoserScore.WazaAri > 1 Then
            Return 10
        ElseIf WinnerScore.WazaAri - LoserScore.WazaAri > 0 Then
            Return 7
        ElseIf WinnerScore.Yuko - LoserScore.Yuko > 0 Then
            Return 5
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Counts fights whose recorded Winner is a member of the team; fights without a winner count
    ''' for neither.
    ''' </summary>
    Function GetWinCount(Team As Team) As Integer
        If Team Is Nothing Then
            Return 0
        End If

        Dim Count As Integer = 0

        For Each f In Fights
            If Not String.IsNullOrEmpty(f.Winner) Then
                If Team.Competitors.ContainsKey(f.Winner) Then
                    Count += 1
                End If
            End If
        Next

        Return Count
    End Function

    ''' <summary>
    ''' A finished fight that Rules.DetermineWinner scores 0 adds 1 to whichever team is asked, so
    ''' both teams gain from it; otherwise the winning team gets ComputePoints from the winner's
    ''' side. Example: a one-waza-ari win plus a finished fight scored 0 give the winners 8 and the
    ''' other team 1.
    ''' </summary>
    Function GetPointCount(Team As Team) As Integer
        If Team Is Nothing Then
            Return 0
        End If

        Dim Count As Integer = 0

        For Each f In Fights

            If f.Status = TournamentDB.FightRow.eStatus.Done AndAlso Rules.DetermineWinner(f.Player1Score, f.Player2Score) = 0 Then
                Count += 1
            ElseIf Not String.IsNullOrEmpty(f.Winner) AndAlso Team.Competitors.ContainsKey(f.Winner) Then
                If f.Winner = f.Player1ID Then
                    Count += ComputePoints(f.Player1Score, f.Player2Score)
                Else
                    Count += ComputePoints(f.Player2Score, f.Player1Score)
                End If
            End If
        Next

        Return Count
    End Function

    Protected Overrides Sub v_GenerateBracket(ByVal players As System.Collections.Generic.List(Of String))
        'No need to generate players.  It is all done though setting up the team..
    End Sub

    ''' <summary>
    ''' Gives no result until every fight has a Winner, or when wins and points are both level;
    ''' otherwise the winning team's fight-row competitor comes first and the other second.
    ''' </summary>
    Public Overrides Function GetWinners() As System.Collections.Generic.List(Of String)
        For x = 0 To mFights.Count - 1
            If String.IsNullOrEmpty(mFights(x).Winner) Then
                Return Nothing
            End If
        Next

        Dim WinCountA = GetWinCount(TeamA)
        Dim WinCountB = GetWinCount(TeamB)

        Dim PointsA As Integer = GetPointCount(TeamA)
        Dim PointsB As Integer = GetPointCount(TeamB)

        ' Example: 2–2 on wins with points 17 to 15 makes team A the winner.
        Dim Winner As Team = Nothing
        If WinCountA > WinCountB Then
            Winner = TeamA
        ElseIf WinCountB > WinCountA Then
            Winner = TeamB
        ElseIf PointsA > PointsB Then
            Winner = TeamA
        ElseIf PointsB > PointsA Then
            Winner = TeamB
        Else
            Return Nothing
        End If


        Dim list As New System.Collections.Generic.List(Of String)

        ' With no division fight row the list comes back empty. The team totals are stored in that
        ' row's scores: wins in Ippon and points in Yuko.
        If mDiv.Row.FightRow IsNot Nothing Then
            If Winner Is TeamA Then
                list.Add(mDiv.Row.FightRow.Player1ID)
                list.Add(mDiv.Row.FightRow.Player2ID)
            Else
                list.Add(mDiv.Row.FightRow.Player2ID)
                list.Add(mDiv.Row.FightRow.Player1ID)
            End If

            mDiv.Row.FightRow.Player1Score.Ippon = WinCountA
            mDiv.Row.FightRow.Player2Score.Ippon = WinCountB
            mDiv.Row.FightRow.Player1Score.Yuko = PointsA
            mDiv.Row.FightRow.Player2Score.Yuko = PointsB
        End If

        Return list
    End Function

    Public Overrides Sub v_RenderBracket(ByVal e As RenderArgs)
        Dim r As Rectangle = e.Rect

        Dim ColSize As Integer = r.Width \ 2
        Dim Temp As Integer = mFights.Count

        Dim g As Graphics = e.Graphics
        Dim Y As Single = RenderHeading(e) + r.Top

        Dim NameColSize As Integer = r.Width \ 2


        ' Every column is measured in widths of the digit "9", so the layout scales with the name
        ' font.
        Dim DigitSize = e.Graphics.MeasureString("9", e.NameFont, r.Width).Width

        'Setup the columns to hold the information.

        mCols(0) = DigitSize 'Division Number
        mCols(1) = 4 * DigitSize 'Player Name
        mCols(2) = 4.5 * DigitSize

        ' Score columns sit back from the middle of the page; example: width 600 and DigitSize 10
        ' give mCols(3) to mCols(8) = 227.5, 240, 252.5, 265, 280, 300.
        mCols(3) = NameColSize - 7.25 * DigitSize 'Yuko
        mCols(4) = NameColSize - 6 * DigitSize 'waza
        mCols(5) = NameColSize - 4.75 * DigitSize 'Ippon
        mCols(6) = NameColSize - 3.5 * DigitSize 'wins
        mCols(7) = NameColSize - 2 * DigitSize 'points
        mCols(8) = NameColSize

        mCols(9) = NameColSize + 1 * DigitSize
        ' The right side mirrors the left, measured back from one digit inside the right edge:
        ' with the same numbers mCols(10) to mCols(15) run from 517.5 to 590.
        NameColSize = r.Width - DigitSize
        mCols(10) = NameColSize - 7.25 * DigitSize 'Yuko
        mCols(11) = NameColSize - 6 * DigitSize 'waza
        mCols(12) = NameColSize - 4.75 * DigitSize 'Ippon
        mCols(13) = NameColSize - 3.5 * DigitSize 'wins
        mCols(14) = NameColSize - 2 * DigitSize 'points
        mCols(15) = NameColSize

        ' Fifteen headings for sixteen boundaries, so each is centred in the column that starts at
        ' its own index.
        Dim HeadingNames As String() = {"Wght", "", "", "Y", "W", "I", "Win", "Pts", "", "", "Y", "W", "I", "Win", "Pts"}

        ' Disposed once all rows are drawn, so it is only valid inside this method.
        Dim CheckIcon As Bitmap = My.Resources.ok_Image

        For x = 0 To HeadingNames.Length - 1
            DrawStringCentered(e, e.NameFont, HeadingNames(x), mCols(x), mCols(x + 1), Y)
        Next

        'The abbrevations for points are:
        'Y = yuko
        'W = Waza-ari
        'I = Ippon
        'Win = Wins (won fights)
        'Pts = Points

        Dim TeamAWins As Integer = 0
        Dim TeamBWins As Integer = 0
        Dim TeamAPoints As Integer = 0
        Dim TeamBPoints As Integer = 0

        Y += e.NameFont.Height
        Dim TopOfRows As Single = Y

        ' Sorting reorders mFights itself, lightest fight weight first, and that order remains
        ' after drawing.
        mFights.Sort(New CompareFightWeights)

        For Each f In mFights

            Dim Player1NameRect As New RectangleF(mCols(1), Y, mCols(8) - mCols(1), e.NameFont.Height)
            Dim Player2NameRect As New RectangleF(mCols(9), Y, mCols(15) - mCols(9), e.NameFont.Height)
            Using b As New LinearGradientBrush(Player1NameRect, Color.FromArgb(200, 240, 255), Color.FromArgb(150, 190, 255), LinearGradientMode.Vertical)
                g.FillRectangle(b, Player1NameRect)
            End Using
            Using b As New LinearGradientBrush(Player2NameRect, Color.FromArgb(255, 255, 255), Color.FromArgb(200, 200, 200), LinearGradientMode.Vertical)
                g.FillRectangle(b, Player2NameRect)
            End Using

            g.DrawLine(e.DrawPen, DigitSize, Y, mCols(15), Y)

            ' A fight weight of 0 (an unknown competitor, or no weights) leaves the weight cell
            ' empty.
            Dim w = GetFightWeight(f)
            If w > 0 Then
                DrawStringRightJustified(e, e.NameFont, w.ToString, mCols(1), Y)
            End If

            DrawPlayerName(e, e.NameFont, f.Player1ID, mCols(2), Y + e.NameFont.Height, 0, True)
            DrawPlayerName(e, e.NameFont, f.Player2ID, mCols(9), Y + e.NameFont.Height, 0, True)

            ' Scores are drawn only for finished fights, player 1 from column boundary 4 on the
            ' left and player 2 from 11 on the right.
            If f.Status = TournamentDB.FightRow.eStatus.Done Then
                RenderScore(e, 4, Y, DigitSize, CheckIcon, f.Player1Score, f.Player2Score)
                RenderScore(e, 11, Y, DigitSize, CheckIcon, f.Player2Score, f.Player1Score)
            End If

            ' Totals credit result 1 to team A and 2 to team B by fight side; any other result of
            ' a finished fight adds 1 point to both.
            Select Case Rules.DetermineWinner(f.Player1Score, f.Player2Score)
                Case 1
                    TeamAWins += 1
                    TeamAPoints += ComputePoints(f.Player1Score, f.Player2Score)


                Case 2
                    TeamBWins += 1
                    TeamBPoints += ComputePoints(f.Player2Score, f.Player1Score)

                Case Else
                    If f.Status = TournamentDB.FightRow.eStatus.Done Then
                        TeamAPoints += 1
                        TeamBPoints += 1
                    End If
            End Select

            Y += e.NameFont.Height

        Next

        CheckIcon.Dispose()

        ' Closes the last row, draws every column line, then boxes the win and point totals under
        ' columns 6–8 on the left and 13–15 on the right.
        g.DrawLine(e.DrawPen, DigitSize, Y, mCols(15), Y)

        For x = 0 To 15
            g.DrawLine(e.DrawPen, mCols(x), TopOfRows, mCols(x), Y)
        Next

        For x = 6 To 8
            g.DrawLine(e.DrawPen, mCols(x), Y, mCols(x), Y + e.NameFont.Height)
        Next
        g.DrawLine(e.DrawPen, mCols(6), Y + e.NameFont.Height, mCols(8), Y + e.NameFont.Height)

        For x = 13 To 15
            g.DrawLine(e.DrawPen, mCols(x), TopOfRows, mCols(x), Y + e.NameFont.Height)
        Next
        g.DrawLine(e.DrawPen, mCols(13), Y + e.NameFont.Height, mCols(15), Y + e.NameFont.Height)

        ' Totals are right-justified to the ends of the Win and Pts columns of each side.
        DrawStringRightJustified(e, e.NameFont, TeamAWins.ToString, mCols(7), Y)
        DrawStringRightJustified(e, e.NameFont, TeamAPoints.ToString, mCols(8), Y)
        DrawStringRightJustified(e, e.NameFont, TeamBWins.ToString, mCols(14), Y)
        DrawStringRightJustified(e, e.NameFont, TeamBPoints.ToString, mCols(15), Y)


    End Sub

    ''' <summary>
    ''' Yuko, WazaAri and Ippon go right-justified to mCols(c), c+1 and c+2, with zero or null
    ''' values left blank; when this side wins or there is no winner, its ComputePoints total goes
    ''' to mCols(c+4) and the check icon sits just left of mCols(c+3).
    ''' </summary>
    Private Sub RenderScore(ByVal e As RenderArgs, ByVal c As Integer, ByVal y As Single, ByVal DigitSize As Single, ByVal CheckIcon As System.Drawing.Image, ByVal score As JudoTimer.Messaging.TournamentDB.ScoreRow, ByVal OtherScore As JudoTimer.Messaging.TournamentDB.ScoreRow)
        Select Case Rules.DetermineWinner(score, OtherScore)
            Case 0, 1
                Dim points As Integer = ComputePoints(score, OtherScore)
                DrawStringRightJustified(e, e.NameFont, points.ToString, mCols(c + 4), y)
                e.Graphics.DrawImage(CheckIcon, mCols(c + 3) - e.NameFont.Height, y, e.NameFont.Height, e.NameFont.Height)

        End Select

        If Not score.IsYukoNull AndAlso score.Yuko <> 0 Then
            DrawStringRightJustified(e, e.NameFont, score.Yuko.ToString, mCols(c + 0), y)
        End If

        If Not score.IsWazaAriNull AndAlso score.WazaAri <> 0 Then
            DrawStringRightJustified(e, e.NameFont, score.WazaAri.ToString, mCols(c + 1), y)
        End If

        If Not score.IsIpponNull AndAlso score.Ippon <> 0 Then
            DrawStringRightJustified(e, e.NameFont, score.Ippon.ToString, mCols(c + 2), y)
        End If


    End Sub

    ''' <summary>
    ''' Orders fights by GetFightWeight ascending; List.Sort is not stable, so fights of equal
    ''' weight have no guaranteed order.
    ''' </summary>
    Private Class CompareFightWeights
        Implements IComparer(Of TournamentDB.FightRow)


        Public Function Compare(x As JudoTimer.Messaging.TournamentDB.FightRow, y As JudoTimer.Messaging.TournamentDB.FightRow) As Integer Implements System.Collections.Generic.IComparer(Of JudoTimer.Messaging.TournamentDB.FightRow).Compare
            Return GetFightWeight(x).CompareTo(GetFightWeight(y))
        End Function
    End Class

    ''' <summary>
    ''' Uses the mean of the two competitors' weights, the one weight present, or 0 when either
    ''' competitor is unknown or neither has a weight. The mean goes through Math.Round on a
    ''' Decimal, which rounds halves to even: 60 and 73 give 66.5 and so 66.
    ''' </summary>
    Public Shared Function GetFightWeight(f As JudoTimer.Messaging.TournamentDB.FightRow) As Integer
        If Common.sManager.Players.ContainsKey(f.Player1ID) = False Or Common.sManager.Players.ContainsKey(f.Player2ID) = False Then
            Return 0
        End If

        Dim Player1Weight = Common.sManager.Players(f.Player1ID)
        Dim Player2Weight = Common.sManager.Players(f.Player2ID)

        If Player1Weight.IsWeightNull Then
            If Player2Weight.IsWeightNull Then
                Return 0
            Else
                Return Convert.ToInt32(Player2Weight.Weight)
            End If
        ElseIf Player2Weight.IsWeightNull Then
            Return Convert.ToInt32(Player1Weight.Weight)
        Else
            Dim w As Decimal = (Player1Weight.Weight + Player2Weight.Weight) / 2
            Return Convert.ToInt32(Math.Round(w))
        End If

    End Function


End Class
