Option Explicit On
Option Strict On
Imports JudoTimer
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.TournamentDB

Public MustInherit Class BracketBase
    Inherits Renderable

    ''' <summary>
    ''' Create a fight.   We pass in the players in order to check whether we should set them to a bye.
    ''' </summary>
    ''' <param name="round"></param>
    ''' <param name="i"></param>
    ''' <param name="p1"></param>
    ''' <param name="p2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function CreateFight(ByVal round As Integer, ByVal i As Integer, ByVal p1 As String, ByVal p2 As String, ByVal bracketData As String) As FightRow
        Dim f = sManager.NewFight(mDiv.ID)

        ' An "L-" slot names the loser of an earlier fight. That fight must already be in
        ' mFightHash, or the lookup throws. If it was bye-called, its loser is a bye. "W-" slots
        ' are not checked, because the winner of a bye fight is the real player.
        If p1.StartsWith("L-") AndAlso mFightHash(p1.Substring(2)).Status = FightRow.eStatus.Unnecessary Then
            p1 = "Bye"
        End If
        If p2.StartsWith("L-") AndAlso mFightHash(p2.Substring(2)).Status = FightRow.eStatus.Unnecessary Then
            p2 = "Bye"
        End If
        f.Round = round
        f.Index = i
        f.Player1ID = p1
        f.Player2ID = p2
        f.BracketData = bracketData

        ' A single "Bye" on either side makes the whole fight bye-called.
        If p1 = "Bye" Or p2 = "Bye" Then
            f.Status = FightRow.eStatus.Unnecessary
        End If

        AddFight(f)

        Return f
    End Function

    Shared Function AllocBracket(ByVal BracketType As JudoTimer.Messaging.Common.eBracketType, ByVal div As Division) As BracketBase
        Select Case BracketType
            Case JudoTimer.Messaging.Common.eBracketType.RoundRobin : Return New BracketRoundRobin(div)
            Case JudoTimer.Messaging.Common.eBracketType.Exhibition : Return New BracketExhibition(div)
            Case JudoTimer.Messaging.Common.eBracketType.Best2OutOf3 : Return New BracketBest2OutOf3(div)
            Case JudoTimer.Messaging.Common.eBracketType.SingleElimination : Return New BracketSingleElimination(div)
            Case JudoTimer.Messaging.Common.eBracketType.DoubleElimination : Return New BracketDoubleElimination(div)
            Case JudoTimer.Messaging.Common.eBracketType.DoubleKO8 : Return New BracketDoubleKO8(div)
            Case JudoTimer.Messaging.Common.eBracketType.DoubleKO16 : Return New BracketDoubleKO16(div)
            Case JudoTimer.Messaging.Common.eBracketType.DoubleKO32 : Return New BracketDoubleKO32(div)
            Case JudoTimer.Messaging.Common.eBracketType.TeamVsTeam : Return New BracketTeamVsTeam(div)
            Case JudoTimer.Messaging.Common.eBracketType.DoublePool : Return New Bracket2Pool(div)
        End Select

        Return Nothing
    End Function

    ''' <summary>
    ''' Add a fight to the collection we keep.
    ''' </summary>
    ''' <param name="f"></param>
    ''' <remarks></remarks>
    Public Overridable Sub AddFight(ByVal f As FightRow)
        f.DivID = mDiv.ID
        mFightHash(f.ID) = f
        mFights.Add(f)
        ' MatchNum is the 1-based list position at the moment of adding. RemoveFight does not
        ' renumber, so gaps stay until RemoveByeMatches or GenerateBracket renumbers.
        f.MatchNum = mFights.Count
    End Sub

    Public Overridable Sub RemoveFight(ByVal f As FightRow)
        ' This drops the fight from both the list and the hash so the two stay in step. The
        ' database row is left alone; the caller deletes it.
        If mFightHash.ContainsKey(f.ID) Then
            mFightHash.Remove(f.ID)
            mFights.Remove(f)
        End If
    End Sub

    ''' <summary>
    ''' We loop though all of the fights in the bracket, looking to see if the player1ID and player2ID refer
    ''' to the parent fight.   We set the WinnerToFight and Loser to fields based on what we find.   
    ''' </summary>
    ''' <param name="playerID"></param>
    ''' <param name="fightID"></param>
    ''' <remarks></remarks>
    Private Sub SetParentMatchForwardLink(ByVal playerID As String, ByVal fightID As String)
        ' The first two characters are the "W-" or "L-" prefix. The rest is the feeding fight's
        ' ID, which is looked up in the database, not in mFightHash.
        If playerID.StartsWith("W-") Then
            Dim parentFight = sManager.DB.Fight.FindByID(playerID.Substring(2))
            If parentFight IsNot Nothing Then
                parentFight.WinnerToFight = fightID
            End If
        ElseIf playerID.StartsWith("L-") Then
            Dim parentFight = sManager.DB.Fight.FindByID(playerID.Substring(2))
            If parentFight IsNot Nothing Then
                parentFight.LoserToFight = fightID
            End If
        End If
    End Sub

    Protected Sub SetForwardLinks()
        For Each f In mFights
            SetParentMatchForwardLink(f.Player1ID, f.ID)
            SetParentMatchForwardLink(f.Player2ID, f.ID)
        Next
    End Sub

    ''' <summary>
    ''' Some matches will have a "bye" slot on one of the two sides.   This is the artifact of the generation algorithm.   
    ''' However, we don't mean to have a official match where the two sides are byes.   So if we find such a match,
    ''' we repair the matches that lead into and away from that match, and then we remove the match from the bracket.
    ''' 
    ''' We then recurse until there does not find any more bye V bye matches.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub RemoveByeMatches()
        ' The repair below follows WinnerToFight and LoserToFight, so those links must be rebuilt
        ' first on every pass.
        SetForwardLinks()

        Dim Bye2ByeMatches As New List(Of FightRow)

        For Each f In mFights
            ' This takes any fight with a "Bye" on at least one side, not only bye-versus-bye
            ' fights.
            If f.Player1ID = "Bye" OrElse f.Player2ID = "Bye" Then
                Bye2ByeMatches.Add(f)

                If Not f.IsWinnerToFightNull Then
                    ' The side that is not a bye moves forward in place of "W-id". If both sides
                    ' are byes, this is "Bye", and the next pass removes the receiving fight too.
                    Dim com = If(f.Player1ID = "Bye", f.Player2ID, f.Player1ID)
                    Dim nextFight = sManager.DB.Fight.FindByID(f.WinnerToFight)
                    If nextFight IsNot Nothing Then
                        If nextFight.Player1ID = "W-" & f.ID Then nextFight.Player1ID = com
                        If nextFight.Player2ID = "W-" & f.ID Then nextFight.Player2ID = com
                    End If
                End If
                If Not f.IsLoserToFightNull Then
                    Dim loserNextFight = sManager.DB.Fight.FindByID(f.LoserToFight)
                    If loserNextFight IsNot Nothing Then
                        ' The loser of a bye fight is a bye.
                        If loserNextFight.Player1ID = "L-" & f.ID Then loserNextFight.Player1ID = "Bye"
                        If loserNextFight.Player2ID = "L-" & f.ID Then loserNextFight.Player2ID = "Bye"
                    End If
                End If
            End If
        Next

        ' Removal waits until after the loop because mFights cannot change while it is being
        ' enumerated. Each pass removes at least one fight, so the recursion ends.
        If Bye2ByeMatches.Count > 0 Then
            For Each f In Bye2ByeMatches
                Me.RemoveFight(f)
                ' Delete removes the row from the database as well as from this bracket.
                f.Delete()
            Next
            RemoveByeMatches()
        Else
            ' Renumbering happens only on the last pass, so MatchNum runs 1..n with no gaps in
            ' list order.
            Dim i = 1
            For Each f In mFights
                f.MatchNum = i
                i = i + 1
            Next
        End If
    End Sub

    Public Sub GenerateBracket(ByVal PlayerIDs As List(Of String))
        ' With fewer than two players nothing is generated and the existing fights are kept.
        If PlayerIDs.Count < 2 Then Return

        ' With the default rule, 5 players give 1 bye slot, so 6 entries are passed on.
        Dim numByeSlots As Integer = NumberOfByeSlots(PlayerIDs.Count)

        For Each f In mFights
            f.Delete()
        Next
        mFights.Clear()
        mFightHash.Clear()

        If numByeSlots = 0 Then
            v_GenerateBracket(PlayerIDs)
        Else
            ' We pass to v_GenerateBracket the playerids list with Byes attached.  Then we call it... expecting that the code
            ' inside will in many cases, just ignore the byes.
            Dim p As New List(Of String)
            ' The entries are copied so the caller's list is not changed.
            For Each ss In PlayerIDs
                p.Add(ss)
            Next
            For i = 1 To numByeSlots
                p.Add("Bye")
            Next

            v_GenerateBracket(p)
        End If

        ' Play order and match number are both the list position, starting at 1.
        Dim nextOrderNum = 1
        For Each f In mFights
            f.MatchNum = nextOrderNum
            f.OrderWithinDivision = nextOrderNum

            nextOrderNum += 1

            ' The default property returns Nothing when the ID is not a fight in this bracket, so
            ' plain player IDs and "Bye" fall through. The prefix then decides whether this fight
            ' receives the winner or the loser.
            Dim winnerToFight = Me(f.Player1ID.Substring(2))
            If winnerToFight IsNot Nothing Then
                If f.Player1ID.StartsWith("W-") Then
                    winnerToFight.WinnerToFight = f.ID
                End If
                If f.Player1ID.StartsWith("L-") Then
                    winnerToFight.LoserToFight = f.ID
                End If
            End If
            winnerToFight = Me(f.Player2ID.Substring(2))
            If winnerToFight IsNot Nothing Then
                If f.Player2ID.StartsWith("W-") Then
                    winnerToFight.WinnerToFight = f.ID
                End If
                If f.Player2ID.StartsWith("L-") Then
                    winnerToFight.LoserToFight = f.ID
                End If
            End If

            Common.sManager.CheckPlayerSides(f, False)

        Next


    End Sub

    ''' <summary>
    ''' Return the pairings of the first round of matches in the order that they displayed by the bracket.
    ''' This is used to initially figure out the sides so that loads of judo moms do not have to go running
    ''' "what side do I go on?"   If a division has less than a given number of people then less than the 
    ''' full bracket is drawn.   
    ''' 
    ''' The tuples returned are 1-based slots:
    ''' 
    ''' 1 X 
    ''' 2
    ''' 3 X 
    ''' 4
    ''' 5 X 
    ''' 6
    ''' 7 X
    ''' 8
    ''' 
    ''' Could become
    ''' 
    ''' 1 X
    ''' 2
    ''' 3 X
    ''' 4
    ''' 5 X
    ''' 6
    ''' 
    ''' This function can be ingored for bracket types whose normal order is the order of play.   But for a Double-elim
    ''' bracket, or a double-ko bracket, it will be different.   In this case, we return the match-up of slots and that
    ''' is what is also used to render the match-ups onto the screen in the "folded" manner for double-eliminaiton.
    ''' </summary>
    ''' <param name="numPlayers"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function GetMatchParings(ByVal numPlayers As Integer) As List(Of Tuple(Of Integer, Integer))
        ' The base returns Nothing, so callers must handle a bracket with no pairing order.
        Return Nothing
    End Function

    ''' <summary>
    ''' Draw the player name starting at the x and below the y.   We check if the player is a winner
    ''' or loser fo some other bracket, and render as gray if so.   We render "Bye" in gray too
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="fnt"></param>
    ''' <param name="id"></param>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <remarks></remarks>
    Protected Sub DrawPlayerName(ByVal e As RenderArgs, ByVal fnt As Font, ByVal id As String, ByVal x As Single, ByVal y As Single, Optional ByVal place As Integer = 0, Optional ByVal drawClubName As Boolean = True)
        Dim drawStr = Common.sManager.GetPlayerName(id, JudoTimer.Messaging.Common.eNameOrder.FirstLast)
        Dim drawBrush = e.DrawBrush
        Dim g = e.Graphics

        ' References to another fight's result, and byes, are not real competitors yet, so they
        ' are drawn faded.
        If id.StartsWith("W-") Or id.StartsWith("L-") Or id = "Bye" Then
            drawBrush = e.FadedBrush
        End If

        Dim medalImage As Bitmap = Nothing
        If place > 0 Then
            Select Case place
                Case 1 : medalImage = CType(My.Resources.ResourceManager.GetObject("JudoMedalGold"), Bitmap)
                Case 2 : medalImage = CType(My.Resources.ResourceManager.GetObject("JudoMedalSilver"), Bitmap)
                Case 3 : medalImage = CType(My.Resources.ResourceManager.GetObject("JudoMedalBronze"), Bitmap)
            End Select
        End If

        If medalImage IsNot Nothing Then
            ' The medal is a square of font height drawn just above y, and the name is shifted
            ' right by the same amount. Names sit above y so that a line drawn at y underlines
            ' them.
            g.DrawImage(medalImage, x, y - fnt.Height - 2, fnt.Height, fnt.Height)
            x = x + fnt.Height
            ' The bitmap is used only for this one draw.
            medalImage.Dispose()
        ElseIf place > 0 Then
            ' When there is no medal image (place 4 and up), the place is shown as a prefix, as in
            ' "[4] Name".
            drawStr = "[" & place.ToString() & "] " & drawStr
        End If

        g.DrawString(drawStr, fnt, drawBrush, x, y - fnt.Height)

        If drawClubName Then
            ' The club name goes one line lower, under the name, and only when the ID is a
            ' competitor.
            y = y + fnt.Height
            Dim cr = sManager.DB.Competitor.FindByID(id)
            If cr IsNot Nothing AndAlso cr.ClubDataRow IsNot Nothing Then
                e.Graphics.DrawString(cr.ClubDataRow.Club, e.SmallFont, Brushes.Gray, x, y - fnt.Height)
            End If
        End If
    End Sub

    Protected Sub DrawMatchNumber(ByVal e As RenderArgs, ByVal f As FightRow, ByVal x As Single, ByVal y As Single)
        Dim Str = f.MatchNum.ToString

        ' The text is measured in NameFont with a trailing space but drawn in SmallFont. The
        ' number therefore ends a little left of x, centered on y.
        Dim sz = e.Graphics.MeasureString(Str & " ", e.NameFont)
        e.Graphics.DrawString(Str, e.SmallFont, Brushes.Blue, New PointF(x - sz.Width, (y - sz.Height / 2)))
    End Sub


    Protected Function RoundName(ByVal round As Integer) As String
        ' With mNumRounds = 3: round 4 is Champion, 3 is Final, 2 is Semifinal and 1 is
        ' Quarterfinal. Any round below that, or any round when mNumRounds is 0, is "Round n".
        If mNumRounds <> 0 Then
            If round = mNumRounds + 1 Then
                Return My.Resources.Champion
            End If
            If round = mNumRounds Then
                Return My.Resources.Final
            End If
            If round = mNumRounds - 1 Then
                Return My.Resources.Semifinal
            End If
            If round = mNumRounds - 2 Then
                Return My.Resources.Quarterfinal
            End If
        End If
        Return My.Resources.Round & " " & round
    End Function

    ''' <summary>
    ''' Draw the division description, the bracket type and the page name centered at the top.
    ''' Returns the height used.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function RenderHeading(ByVal e As RenderArgs) As Single
        Dim g = e.Graphics
        Dim sz = g.MeasureString(mDiv.Description, e.BoldFont, e.Rect.Width)
        Dim pt As New PointF(CSng(e.Rect.Width / 2 - sz.Width / 2) + e.Rect.Left, e.Rect.Top)
        g.DrawString(mDiv.Description, e.BoldFont, e.DrawBrush, pt)

        Dim typeName = BracketTypeName
        sz = g.MeasureString(typeName, e.SBoldFont, e.Rect.Width)
        pt = New PointF(CSng(e.Rect.Width / 2 - sz.Width / 2) + e.Rect.Left, e.Rect.Top + e.BoldFont.Height)
        g.DrawString(typeName, e.SBoldFont, e.DrawBrush, pt)

        Dim pageName = GetPageName(e.PageNum)
        If pageName IsNot Nothing Then
            sz = g.MeasureString(pageName, e.SBoldFont, e.Rect.Width)
            pt.X = CSng(e.Rect.Width / 2 - sz.Width / 2) + e.Rect.Left
            pt.Y = pt.Y + e.SBoldFont.Height
            g.DrawString(pageName, e.SBoldFont, e.DrawBrush, pt)
        End If

        ' The height is relative to Rect.Top; callers add Rect.Top back.
        Return pt.Y + e.SBoldFont.Height - e.Rect.Top
    End Function

    ''' <summary>
    ''' mFights is kept in play order. mFightHash maps fight ID to the same rows.
    ''' </summary>
    Protected mFights As New List(Of FightRow)
    Protected mFightHash As New Dictionary(Of String, FightRow)

    ''' <summary>
    ''' The division that this bracket represents
    ''' </summary>
    Protected mDiv As Division

    ''' <summary>
    ''' The number of rounds of this bracket.   For a 8 person bracket it is likely 3
    ''' </summary>
    Protected mNumRounds As Integer

    Public Sub New(ByVal div As Division)
        mDiv = div
    End Sub

    Public MustOverride Sub v_RenderBracket(ByVal args As RenderArgs)

    Public Overrides ReadOnly Property PageCount() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return mDiv.Description
        End Get
    End Property

    Public Sub DrawStringRightJustified(ByVal e As RenderArgs, ByVal fn As Font, ByVal str As String, ByVal x As Single, ByVal y As Single)
        Dim sz = e.Graphics.MeasureString(str, fn, e.Rect.Width)

        e.Graphics.DrawString(str, fn, e.DrawBrush, x - sz.Width, y)
    End Sub

    Public Sub DrawStringCentered(ByVal e As RenderArgs, ByVal fn As Font, ByVal str As String, ByVal x1 As Single, ByVal x2 As Single, ByVal y As Single)
        Dim sz = e.Graphics.MeasureString(str, fn, e.Rect.Width)

        e.Graphics.DrawString(str, fn, e.DrawBrush, x1 + (x2 - x1 - sz.Width) / 2, y)
    End Sub

    Default ReadOnly Property Item(id As String) As FightRow
        Get
            If Not mFightHash.ContainsKey(id) Then Return Nothing
            Return mFightHash(id)
        End Get
    End Property

    Public ReadOnly Property Fights As List(Of FightRow)
        Get
            Return mFights
        End Get
    End Property

    Public ReadOnly Property Rules As RulesBase
        Get
            Return mDiv.Row.Rules
        End Get
    End Property

    Private _CurrentFightNum As Integer = 0
    Public ReadOnly Property CurrentFightNum As Integer
        Get
            Return _CurrentFightNum
        End Get
    End Property

    Public ReadOnly Property CurrentFight As FightRow
        Get
            ' _CurrentFightNum is a 0-based index into mFights. Past the end, there is no current
            ' fight.
            If CurrentFightNum >= mFights.Count Then Return Nothing
            Return mFights(CurrentFightNum)
        End Get
    End Property

    Public Sub RenderBracket(ByVal mgr As Manager, ByVal g As Graphics, ByVal rect As Rectangle, ByVal PageNum As Integer)
        ' These args are disposed after drawing. OnPaint uses the caller's args instead.
        Using args As New RenderArgs(mgr, g, rect, PageNum)
            v_RenderBracket(args)
        End Using
    End Sub

    Public Overrides Sub OnPaint(ByVal e As RenderArgs)
        v_RenderBracket(e)
    End Sub

    ''' <summary>
    ''' Given three numbers: the number of bye slots required,  and the indexes of the players, the functions
    ''' generates the bracket and adds the fights to what mFights.   The win-loss is not allowed to be set, nor are any
    ''' of the forward to links.
    ''' </summary>
    ''' <param name="players"></param>
    ''' <remarks></remarks>
    Protected MustOverride Sub v_GenerateBracket(ByVal players As List(Of String))

    Protected Overridable Function NumberOfByeSlots(ByVal NumPlayers As Integer) As Integer
        ' This gives one bye for an odd count and none for an even one. Brackets needing other
        ' slot counts override it.
        Return NumPlayers Mod 2
    End Function

    Public Overridable Sub Load(ByVal BracketNode As System.Xml.XmlNode)
    End Sub

    Public Overridable Function GetXML() As String
        Return ""
    End Function

    ''' <summary>
    ''' This bracket has been loaded.   Do any post-load processing.
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub OnLoad()
    End Sub

    ''' <summary>
    ''' Determine the placement of the winners
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function WinnerRanks() As List(Of Integer)
        Dim l = GetWinners()
        If l Is Nothing Then Return Nothing

        Dim Res As New List(Of Integer)

        ' Ranks are 1..n in the order GetWinners returns.
        For i = 1 To l.Count
            Res.Add(i)
        Next

        Return Res
    End Function

    Public MustOverride ReadOnly Property BracketTypeName As String

    Public MustOverride Function GetWinners() As List(Of String)
End Class

Public Class BracketBest2OutOf3
    Inherits BracketBase

    Public Sub New(ByVal div As Division)
        MyBase.New(div)
    End Sub

    Public Overrides ReadOnly Property BracketTypeName As String
        Get
            Return My.Resources.Best2OutOf3
        End Get
    End Property

    Protected Overrides Sub v_GenerateBracket(ByVal players As List(Of String))
        ' Two players give no bye slot, so any other count reaches here and is rejected.
        If players.Count <> 2 Then Throw New Exception(My.Resources.Error_Best2outOf3OnlyWorksWith2People)

        ' All three bouts share round 1 and index 1 and are created up front. The third is flagged
        ' as the tiebreaker even if it is never needed.
        For i = 1 To 3
            Dim f = sManager.NewFight(mDiv.ID)

            f.Round = 1
            f.Index = 1
            f.Player1ID = players(0)
            f.Player2ID = players(1)
            If i = 3 Then
                f.TieBreaker = True
            End If

            AddFight(f)
        Next
    End Sub

    Public Overrides Function GetWinners() As List(Of String)
        Dim res As New List(Of String)

        If Me.Fights.Count < 2 Then Return Nothing

        ' The result is undecided until the second bout has a winner.
        If Me.Fights(1).Winner = "" Then Return Nothing

        ' If the same player wins the first two bouts, the series ends there.
        If Me.Fights(0).Winner = Me.Fights(1).Winner Then
            res.Add(Me.Fights(0).Winner)
            res.Add(Me.Fights(0).Loser)
        Else
            If Me.Fights(2).Winner = "" Then
                Return Nothing
            End If
            ' Both branches put the third bout's winner first and its loser second.
            If Me.Fights(1).Winner = Me.Fights(2).Winner Then
                res.Add(Me.Fights(1).Winner)
                res.Add(Me.Fights(1).Loser)
            Else
                res.Add(Me.Fights(2).Winner)
                res.Add(Me.Fights(2).Loser)
            End If
        End If

        Return res
    End Function


    Public Overrides Sub v_RenderBracket(ByVal e As RenderArgs)
        Dim rect = e.Rect

        Dim g = e.Graphics
        Dim y = CInt(RenderHeading(e)) + rect.Top
        Dim x1 = 40
        Dim x2 = rect.Width \ 2
        Dim x3 = rect.Width - x1

        For Each f In mFights
            ' Each bout uses six name-heights: Player1 at y, a connector down two lines, the
            ' winner's line at the midpoint, Player2 two lines lower, then a gap.
            DrawPlayerName(e, e.NameFont, f.Player1ID, 40, y)

            g.DrawLine(e.DrawPen, x1, y, x2, y)
            g.DrawLine(e.DrawPen, x2, y, x2, y + 2 * e.NameFont.Height)
            g.DrawLine(e.DrawPen, x2, y + e.NameFont.Height, x3, y + e.NameFont.Height)
            If Not String.IsNullOrEmpty(f.Winner) Then
                DrawPlayerName(e, e.NameFont, f.Winner, x2 + 5, y + e.NameFont.Height)
            End If

            y = y + 2 * e.NameFont.Height

            DrawPlayerName(e, e.NameFont, f.Player2ID, 40, y)
            g.DrawLine(e.DrawPen, x1, y, x2, y)

            y = y + 4 * e.NameFont.Height
        Next

        Dim l = GetWinners()
        Dim ptF As Point
        If l IsNot Nothing Then
            ptF.X = 40 + rect.Left
            ' The labels are raised one line to match names, which are drawn above y.
            ptF.Y = y - e.SBoldFont.Height

            Dim Len1 = g.MeasureString(My.Resources.FirstPlace, e.SBoldFont).Width
            Dim Len2 = g.MeasureString(My.Resources.SecondPlace, e.SBoldFont).Width
            ' The widest label plus 20 keeps both names in one column.
            Dim maxLen As Single = Math.Max(Len1, Len2) + 20

            g.DrawString(My.Resources.FirstPlace & ":", e.SBoldFont, e.DrawBrush, ptF)
            DrawPlayerName(e, e.NameFont, l(0), ptF.X + maxLen, y, 1)

            y = y + e.SBoldFont.Height * 2 + 3
            ptF.Y = ptF.Y + e.SBoldFont.Height * 2 + 3
            g.DrawString(My.Resources.SecondPlace & ":", e.SBoldFont, e.DrawBrush, ptF)
            DrawPlayerName(e, e.NameFont, l(1), ptF.X + maxLen, y, 2)
        End If
    End Sub
End Class
