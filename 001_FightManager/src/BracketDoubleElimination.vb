' Builds, stores and draws a double-elimination bracket on top of the single-elimination bracket
' it extends, keeping its fights in three page lists: winners bracket, losers bracket and playoff
' matches. Generation runs the base generator for the winners side and drops its third-place
' fight. It then builds a second single-elimination bracket from placeholders for the winners-side
' losers and appends a third-place fight, a final and a tiebreaker; two players instead get a
' best-two-out-of-three series. Each fight's BracketData holds a list name, a position and
' sometimes a place tag, which AddFight reads to file the fight and set the special-fight fields,
' while GetXML and Load keep the lists as fight IDs after the base data. Rendering maps pages 1
' and 2 to the winners and losers lists and draws the playoff fights on a fixed final-rounds page.
Imports JudoTimer.Messaging.TournamentDB
Imports System.Xml

Public Class BracketDoubleElimination
    Inherits BracketSingleElimination

    Public Sub New(div As Division)
        MyBase.New(div)
    End Sub

    ''' <summary>
    ''' Winners-side fights in bracket order; it may be Nothing, which PageCount, v_RenderBracket
    ''' and GetPageName all test for.
    ''' </summary>
    Private mWinnersBracket As List(Of FightRow)
    ''' <summary>
    ''' Losers-side fights, fed by the loser of each winners fight except the last one in Fights.
    ''' </summary>
    Private mLosersBracket As List(Of FightRow)
    ''' <summary>
    ''' Playoff fights by position: the third-place fight (or the first fight of a two-player
    ''' series), then the final, then the tiebreaker; RenderPage3 reads them by these positions.
    ''' </summary>
    Private mPlayoffMatches As List(Of FightRow)

    Public Overrides ReadOnly Property BracketTypeName As String
        Get
            Return My.Resources.DoubleElimination
        End Get
    End Property

    ''' <summary>
    ''' One page per non-empty list, so a generated three-player bracket, whose losers list is
    ''' empty, has two pages.
    ''' </summary>
    Public Overrides ReadOnly Property PageCount As Integer
        Get
            Dim c As Integer = 0
            If mWinnersBracket IsNot Nothing AndAlso mWinnersBracket.Count > 0 Then
                c += 1
            End If
            If mLosersBracket IsNot Nothing AndAlso mLosersBracket.Count > 0 Then
                c += 1
            End If
            If mPlayoffMatches IsNot Nothing AndAlso mPlayoffMatches.Count > 0 Then
                c += 1
            End If
            Return c
        End Get
    End Property


    ''' <summary>
    ''' The three lists follow the base XML, each as an element of fight IDs under the names Load
    ''' looks for.
    ''' </summary>
    Public Overrides Function GetXML() As String
        Dim elim As New System.Text.StringBuilder
        SavePageList(elim, "WinnersBracket", mWinnersBracket)
        SavePageList(elim, "LosersBracket", mLosersBracket)
        SavePageList(elim, "PlayoffMatches", mPlayoffMatches)
        GetXML = MyBase.GetXML & elim.ToString
    End Function

    ''' <summary>
    ''' Files the fight into the list named by the first BracketData field, sorts that list by the
    ''' second field and records place tags. A fight with an unknown list name returns right after
    ''' the base call and skips the positional playoff mapping below; a fight with null BracketData
    ''' still reaches it.
    ''' </summary>
    Public Overrides Sub AddFight(f As FightRow)
        MyBase.AddFight(f)
        If mWinnersBracket Is Nothing Then mWinnersBracket = New List(Of FightRow)
        If mLosersBracket Is Nothing Then mLosersBracket = New List(Of FightRow)
        If mPlayoffMatches Is Nothing Then mPlayoffMatches = New List(Of FightRow)
        If f.IsBracketDataNull = False Then
            Dim l As List(Of FightRow) = Nothing
            ' For "PlayoffMatches,2,FirstPlace" the first field picks the playoff list, the sort
            ' uses 2, and the FirstPlace tag sets mFirstPlaceMatch.
            Select Case f.BracketData.Split(","c)(0)
                Case "WinnersBracket"
                    l = mWinnersBracket
                Case "LosersBracket"
                    l = mLosersBracket
                Case "PlayoffMatches"
                    l = mPlayoffMatches
                Case Else
                    Exit Sub
            End Select
            l.Add(f)
            l.Sort(New CompareBracketOrder)
            ' Tags are found anywhere in the text, not only in the third field.
            If f.BracketData.Contains("TieBreaker") Then mTieBreakerMatch = f
            If f.BracketData.Contains("FirstPlace") Then mFirstPlaceMatch = f
            If f.BracketData.Contains("ThirdPlace") Then mThirdPlaceMatch = f
        End If
        ' Three playoff fights are mapped by position, overriding the tag checks above. Position 0
        ' is third place when there is a winners bracket, 1 is first place and 2 is the tiebreaker.
        If mPlayoffMatches.Count = 3 Then
            mTieBreakerMatch = mPlayoffMatches(2)
            mFirstPlaceMatch = mPlayoffMatches(1)
            If mWinnersBracket.Count > 0 Then mThirdPlaceMatch = mPlayoffMatches(0)
        End If
    End Sub

    ''' <summary>
    ''' The lists are reset before the base load, so no fights from an earlier bracket remain in
    ''' them; the list elements are then resolved by fight ID through Item.
    ''' </summary>
    Public Overrides Sub Load(BracketNode As XmlNode)
        mWinnersBracket = New List(Of FightRow)()
        mLosersBracket = New List(Of FightRow)()
        mPlayoffMatches = New List(Of FightRow)()
        MyBase.Load(BracketNode)

        For Each node As XmlNode In BracketNode.ChildNodes
            Select Case node.Name
                Case "WinnersBracket"
                    LoadPageList(node, mWinnersBracket)
                Case "LosersBracket"
                    LoadPageList(node, mLosersBracket)
                Case "PlayoffMatches"
                    LoadPageList(node, mPlayoffMatches)
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Each Fight child that Item resolves is added in XML order, and its BracketData is rewritten
    ''' to the list name and its zero-based position, replacing any place tag. For example, the
    ''' third resolved fight under LosersBracket gets "LosersBracket,2". IDs for which Item returns
    ''' Nothing are skipped.
    ''' </summary>
    Private Sub LoadPageList(ListNode As XmlNode, FightList As List(Of FightRow))
        For Each ChildNode As XmlNode In ListNode.ChildNodes
            If ChildNode.Name = "Fight" Then
                Dim f As FightRow = Me.Item(ChildNode.InnerText)
                If f IsNot Nothing Then
                    f.BracketData = String.Format("{0},{1}", ListNode.Name, FightList.Count)
                    FightList.Add(f)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' A Nothing list writes no element, while an empty list writes an empty element.
    ''' </summary>
    Private Sub SavePageList(sb As System.Text.StringBuilder, name As String, FightList As List(Of FightRow))
        If FightList IsNot Nothing Then
            sb.AppendLine(String.Format("  <{0}>", name))
            For Each f As FightRow In FightList
                sb.AppendLine(String.Format("     <Fight>{0}</Fight>", f.ID))
            Next
            sb.AppendLine(String.Format("   </{0}>", name))
        End If
    End Sub

    ''' <summary>
    ''' Two players get a three-fight series instead of a bracket. Otherwise the base bracket
    ''' becomes the winners side and its third-place fight is dropped. The losers side and the
    ''' playoff fights are then built from references naming the fight a player comes from.
    ''' </summary>
    Protected Overrides Sub v_GenerateBracket(ByVal PlayerList As List(Of String))
        If PlayerList.Count = 2 Then
            GenerateBest2OutOfThree(PlayerList)
            Exit Sub
        End If
        MyBase.v_GenerateBracket(PlayerList)
        ' The base third-place fight is taken out of the fight collection and deleted before
        ' Fights is walked, so it never enters the winners list or adds a loser placeholder.
        mFights.Remove(mThirdPlaceMatch)
        mThirdPlaceMatch.Delete()
        mThirdPlaceMatch = Nothing

        'Winners Bracket
        mWinnersBracket = New List(Of FightRow)
        Dim LastRound As Integer = 1
        Dim WinnersBracketByRound As New Dictionary(Of Integer, List(Of FightRow))
        Dim LosersBracketPlayerList As New List(Of String)
        ' Each remaining base fight joins the winners list in Fights order and adds an "X-"
        ' placeholder for its loser. LastRound ends as the highest round, and the playoff rounds
        ' are numbered after it.
        For Each f As FightRow In Fights
            f.BracketData = String.Format("WinnersBracket,{0}", mWinnersBracket.Count)
            mWinnersBracket.Add(f)
            If Not WinnersBracketByRound.ContainsKey(f.Round) Then WinnersBracketByRound(f.Round) = New List(Of FightRow)
            WinnersBracketByRound(f.Round).Add(f)
            LastRound = Math.Max(f.Round, LastRound)
            LosersBracketPlayerList.Add("X-" + f.ID)
        Next
        'Remove championship fight.
        LosersBracketPlayerList.Remove(LosersBracketPlayerList(LosersBracketPlayerList.Count - 1))

        'Losers Bracket
        mLosersBracket = New List(Of FightRow)
        ' With fewer than four players no losers fights are built, and the loser of the first
        ' winners fight goes straight to the first playoff fight below.
        If PlayerList.Count > 3 Then
            'Generate Losers Bracket
            Dim LosersBracket As New BracketSingleElimination(mDiv)
            ' The losers side is a plain single-elimination bracket over the placeholders, without
            ' a third-place fight of its own.
            LosersBracket.ThirdPlaceMethod = ThirdPlaceMethod.None
            LosersBracket.GenerateBracket(LosersBracketPlayerList)
            mLosersBracket = LosersBracket.Fights

            'Rename X fights to L fights
            For Each lf As FightRow In mLosersBracket
                ' The generator treated the "X-" placeholders as player IDs; turning them into
                ' "L-" makes each one refer to the loser of that winners fight, so "X-17" becomes
                ' "L-17".
                If lf.Player1ID.StartsWith("X-") Then
                    lf.Player1ID = "L-" + lf.Player1ID.Substring(2)
                End If
                If lf.Player2ID.StartsWith("X-") Then
                    lf.Player2ID = "L-" + lf.Player2ID.Substring(2)
                End If
            Next

            ' Maps losers fights by ID, so a fight's feeders can be found from its player
            ' references once their two-character prefix is stripped.
            Dim lMap As New Dictionary(Of String, FightRow)
            For Each lf As FightRow In mLosersBracket
                lMap(lf.ID) = lf
            Next
            ' Walking from the last fight back sets a fight's own Index before its feeders'. For a
            ' fight with Index k, the player 1 feeder becomes 2k-1 and the player 2 feeder 2k, so
            ' Index 2 is fed by 3 and 4. RenderBracketSub places fights by this Index. References
            ' to winners fights are not in the map and are left alone.
            For i As Integer = mLosersBracket.Count - 1 To 0 Step -1
                Dim lf As FightRow = mLosersBracket(i)
                If lMap.ContainsKey(lf.Player1ID.Substring(2)) Then
                    'LF 1
                    lMap(lf.Player1ID.Substring(2)).Index = (lf.Index - 1) * 2 + 1
                End If
                If lMap.ContainsKey(lf.Player2ID.Substring(2)) Then
                    'LF 2
                    lMap(lf.Player2ID.Substring(2)).Index = lf.Index * 2
                End If
            Next
        End If

        ' Each losers fight is tagged with its position and registered through the base AddFight
        ' rather than this class's override, which leaves the lists as built here. LastLoserFight
        ' ends as the last fight in the list.
        Dim LastLoserFight As FightRow = Nothing
        Dim BracketIndex As Integer = 0
        For Each lf As FightRow In mLosersBracket
            lf.BracketData = String.Format("LosersBracket,{0}", BracketIndex)
            MyBase.AddFight(lf)
            LastLoserFight = lf
            BracketIndex += 1
        Next

        'Championship fight
        Dim nf As FightRow = sManager.NewFight(mDiv.ID)
        nf.Round = LastRound + 1
        nf.Index = 1
        nf.Player1ID = "L-" + mFirstPlaceMatch.ID
        mFirstPlaceMatch.LoserToFight = nf.ID
        If PlayerList.Count > 3 Then
            nf.Player2ID = "W-" + LastLoserFight.ID
            LastLoserFight.WinnerToFight = nf.ID
        Else
            nf.Player2ID = "L-" + mWinnersBracket(0).ID
            mWinnersBracket(0).LoserToFight = nf.ID
        End If

        mPlayoffMatches = New List(Of FightRow)
        nf.BracketData = "PlayoffMatches,1,ThirdPlace"
        mPlayoffMatches.Add(nf)
        MyBase.AddFight(nf)
        mThirdPlaceMatch = nf

        ' The final pits the winner of the base first-place fight against the winner of the
        ' third-place fight. mFirstPlaceMatch moves to this fight only after those reads. Player 2
        ' has already lost once, so a win by player 2 leaves each side with one loss and calls for
        ' the tiebreaker.
        nf = sManager.NewFight(mDiv.ID)
        nf.Round = LastRound + 2
        nf.Index = 2
        nf.Player1ID = "W-" + mFirstPlaceMatch.ID
        nf.Player2ID = "W-" + mThirdPlaceMatch.ID
        nf.NeedTieBreakerIfPlayerNWins = 2
        mFirstPlaceMatch.WinnerToFight = nf.ID
        mThirdPlaceMatch.WinnerToFight = nf.ID
        nf.BracketData = "PlayoffMatches,2,FirstPlace"
        mPlayoffMatches.Add(nf)
        MyBase.AddFight(nf)
        mFirstPlaceMatch = nf

        ' The tiebreaker replays the final's two players, read through mFirstPlaceMatch after it
        ' was moved to the final; running this step before that move would point it at the base
        ' fight.
        nf = sManager.NewFight(mDiv.ID)
        nf.Round = LastRound + 3
        nf.Index = 3
        nf.Player1ID = "W-" + mFirstPlaceMatch.ID
        nf.Player2ID = "L-" + mFirstPlaceMatch.ID
        nf.TieBreaker = True
        nf.BracketData = "PlayoffMatches,3,TieBreaker"
        mPlayoffMatches.Add(nf)
        MyBase.AddFight(nf)
        mTieBreakerMatch = nf
    End Sub

    ''' <summary>
    ''' Two players meet in up to three fights. Player 1 of the second fight is the first fight's
    ''' loser, so only a win by that player leaves the score at one win each and needs the
    ''' tiebreaker. The second fight becomes the first-place match, no third-place match is set, and
    ''' the winners and losers lists are not touched.
    ''' </summary>
    Private Sub GenerateBest2OutOfThree(ByVal playerList As List(Of String))
        Dim f As FightRow = sManager.NewFight(mDiv.ID)
        f.Round = 1
        f.Index = 1
        f.Player1ID = playerList(0)
        f.Player2ID = playerList(1)
        f.BracketData = "PlayoffMatches,1"
        MyBase.AddFight(f)
        mPlayoffMatches = New List(Of FightRow)
        mPlayoffMatches.Add(f)

        Dim f2 As FightRow = sManager.NewFight(mDiv.ID)
        f2.Round = 2
        f2.Index = 2
        f2.Player1ID = "L-" + f.ID
        f2.Player2ID = "W-" + f.ID
        f2.NeedTieBreakerIfPlayerNWins = 1
        f2.BracketData = "PlayoffMatches,2"
        MyBase.AddFight(f2)
        mPlayoffMatches.Add(f2)

        Dim f3 As FightRow = sManager.NewFight(mDiv.ID)
        f3.Round = 3
        f3.Index = 3
        f3.Player1ID = "W-" + f2.ID
        f3.Player2ID = "L-" + f2.ID
        f3.TieBreaker = True
        f3.BracketData = "PlayoffMatches,3,TieBreaker"
        MyBase.AddFight(f3)
        mPlayoffMatches.Add(f3)

        mFirstPlaceMatch = f2
        mTieBreakerMatch = f3
    End Sub

    ''' <summary>
    ''' Page 1 falls back to the final-rounds page when there is no winners side, and page 2 does so
    ''' when the losers list is empty. The last page counted by PageCount therefore always shows the
    ''' playoff drawing.
    ''' </summary>
    Public Overrides Sub v_RenderBracket(ByVal e As RenderArgs)
        Select Case e.PageNum
            Case 1
                If mWinnersBracket Is Nothing OrElse mWinnersBracket.Count = 0 Then RenderPage3(e) Else RenderBracketSub(e, mWinnersBracket)
            Case 2
                If mLosersBracket.Count = 0 Then RenderPage3(e) Else RenderBracketSub(e, mLosersBracket)
            Case 3 : RenderPage3(e)
        End Select
    End Sub

    ''' <summary>
    ''' Names follow the same page mapping as v_RenderBracket; pages outside 1 to 3 get Nothing.
    ''' </summary>
    Public Overrides Function GetPageName(ByVal PageNum As Integer) As String
        Select Case PageNum
            Case 1
                If mWinnersBracket Is Nothing OrElse mWinnersBracket.Count = 0 Then
                    Return My.Resources.FinalRounds
                Else
                    Return My.Resources.WinnersBracket
                End If
            Case 2
                If mLosersBracket.Count = 0 Then
                    Return My.Resources.FinalRounds
                Else
                    Return My.Resources.LosersBracket
                End If
            Case 3 : Return My.Resources.FinalRounds
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Draws a list as a left-to-right tree, with one column per distinct round plus a column for
    ''' the winner label. Fights must be sorted by round, because each column's scan stops at the
    ''' first fight of a later round. Rounds must also run from 1 up to the number of distinct
    ''' rounds, or their fights are not drawn.
    ''' </summary>
    Protected Sub RenderBracketSub(e As RenderArgs, Fights As List(Of FightRow))
        Dim rows As New Dictionary(Of Integer, Boolean)
        If Fights IsNot Nothing Then
            For Each f As FightRow In Fights
                rows(f.Round) = True
            Next
            Dim TotalRounds As Integer = rows.Count
            Dim g As Graphics = e.Graphics
            Dim ColWidth As Integer = e.Rect.Width \ (TotalRounds + 1)

            Const LineOffset As Integer = 20

            ' Rows are sized for a full first round: 3 rounds give 4 first-round slots and 8 rows,
            ' two rows per fight.
            Dim TotalFights As Integer = Math.Pow(2, TotalRounds - 1)
            Dim HeadingHeight As Single = RenderHeading(e)
            Dim TotalRows As Integer = TotalFights * 2
            Dim RowYs(0 To TotalRows) As Single
            Dim RowHeight As Single = (e.Rect.Height - HeadingHeight) / TotalRows
            For i As Integer = 0 To TotalRows - 1
                RowYs(i) = (i * RowHeight) + (RowHeight / 2) + HeadingHeight + e.Rect.Top
            Next

            For c = 1 To TotalRounds
                Dim RoundEndX As Single = (ColWidth * (c - 1)) + LineOffset + e.Rect.Left
                Dim RoundStartX As Single = (ColWidth * (c)) + e.Rect.Left
                Dim PlayerXPos As Single = (ColWidth * (c + 1)) - LineOffset + e.Rect.Left
                For Each f As FightRow In Fights
                    If f.Round > c Then Exit For
                    If f.Round = c Then
                        Dim Player1Place As Integer = 0
                        Dim Player2Place As Integer = 0
                        Dim p1y, p2y, fy As Single
                        ' A fight with Index above 1 in the last column is pinned to the bottom
                        ' row, with player 1 three name heights above it.
                        If c = TotalRounds And f.Index > 1 Then
                            p2y = RowYs(TotalRows - 1)
                            p1y = p2y - (3 * e.NameFont.Height)
                        Else
                            p1y = RowYs((f.Index - 1) * 2)
                            p2y = RowYs(((f.Index - 1) * 2) + 1)
                        End If
                        'fY is they Y value that goes to the next round.
                        fy = (p1y + p2y) / 2
                        ' In the last column the winner's place moves from the player line to the
                        ' winner label.
                        TestPlaces(f, Player1Place, Player2Place)
                        Dim FinalsPlace As Integer = 0
                        If c = TotalRounds Then
                            If f.Winner = f.Player1ID Then
                                FinalsPlace = Player1Place
                                Player1Place = 0
                            ElseIf f.Winner = f.Player2ID Then
                                FinalsPlace = Player2Place
                                Player2Place = 0
                            End If
                        End If

                        'Draw horizontal lines
                        g.DrawLine(e.DrawPen, RoundEndX, p1y, RoundStartX, p1y)
                        g.DrawLine(e.DrawPen, RoundEndX, p2y, RoundStartX, p2y)
                        'Verticle line
                        g.DrawLine(e.DrawPen, RoundStartX, p1y, RoundStartX, p2y)

                        g.DrawLine(e.DrawPen, RoundStartX, fy, PlayerXPos, fy)

                        DrawPlayerName(e, e.NameFont, f.Player1ID, RoundEndX, p1y, Player1Place, True)
                        DrawPlayerName(e, e.NameFont, f.Player2ID, RoundEndX, p2y, Player2Place, True)
                        DrawMatchNumber(e, f, RoundStartX, fy)
                        If c = TotalRounds Then
                            If String.IsNullOrEmpty(f.Winner) Then
                                DrawPlayerName(e, e.NameFont, "W-" & f.ID, RoundStartX + LineOffset, fy, 0, True)
                            Else
                                DrawPlayerName(e, e.NameFont, f.Winner, RoundStartX + LineOffset, fy, FinalsPlace, True)
                            End If
                        End If
                    End If
                Next
                ' Each pair of rows collapses to its midpoint, so rows at 10 and 30 give 20, and
                ' next round's Index k sits between the outputs of Index 2k-1 and 2k. The last row
                ' is never rewritten, which keeps the bottom position used above.
                For i As Integer = 0 To (TotalRows \ 2) - 1
                    RowYs(i) = (CSng(RowYs(i * 2)) + CSng(RowYs((i * 2) + 1))) / 2.0
                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Draws the playoff list in fixed columns a quarter of the usable width wide: the first
    ''' playoff fight, the final fed by it from below, then either the winner label or the
    ''' tiebreaker. It reads positions 0 to 2 of mPlayoffMatches, so it needs the three fights that
    ''' both generators create.
    ''' </summary>
    Protected Sub RenderPage3(e As RenderArgs)
        Dim TotalRounds As Integer = 3
        Dim ColWidth As Integer = e.Rect.Width \ (TotalRounds + 1)
        Const LineOffset As Integer = 20

        Dim TotalFights As Integer = Math.Pow(2, TotalRounds - 1)
        Dim g As Drawing.Graphics = e.Graphics
        Dim HeadingHeight As Single = RenderHeading(e)
        Dim TotalRows As Integer = TotalFights * 2
        Dim RowYs(0 To TotalRows) As Single
        Dim RowHeight As Single = (e.Rect.Height - HeadingHeight) / TotalRows
        For i As Integer = 0 To TotalRows - 1
            RowYs(i) = (i * RowHeight) + (RowHeight / 2) + HeadingHeight + e.Rect.Top
        Next

        ' Names start five bold-font heights below the heading.
        Dim origin As New PointF(0, HeadingHeight + (2 * e.BoldFont.Height) + e.Rect.Top)
        origin.Y += e.BoldFont.Height * 3

        Dim w As Integer = (e.Rect.Width - 40) \ 4
        Dim x1 As Integer = 20 + e.Rect.Left
        Dim x2 As Integer = x1 + w
        Dim y1 As Integer = origin.Y
        Dim y2 As Integer = e.Rect.Bottom - LineOffset
        Dim ymid As Integer = (y1 + y2) \ 2
        Dim Player1Place As Integer = 0
        Dim Player2Place As Integer = 0
        Dim f As FightRow = mPlayoffMatches(0)
        TestPlacesDblElim(f, Player1Place, Player2Place)

        'Draw horizontal lines
        g.DrawLine(e.DrawPen, x1, ymid, x2, ymid)
        g.DrawLine(e.DrawPen, x1, y2, x2, y2)
        'Verticle line
        g.DrawLine(e.DrawPen, x2, ymid, x2, y2)
        DrawPlayerName(e, e.NameFont, f.Player1ID, x1, ymid, Player1Place, True)
        DrawPlayerName(e, e.NameFont, f.Player2ID, x1, y2, Player2Place, True)
        ' y2 moves to the first fight's output height, and ymid to halfway between the top and
        ' that output, where the final's match number goes.
        y2 = (ymid + y2) \ 2
        DrawMatchNumber(e, f, x2, y2)
        ymid = (y1 + y2) \ 2

        x1 += w
        x2 += w
        f = mPlayoffMatches(1)
        TestPlacesDblElim(f, Player1Place, Player2Place)
        ' Place 1 is left off the player lines here and in the tiebreaker because it is drawn on
        ' the winner label.
        If Player1Place = 1 Then Player1Place = 0
        If Player2Place = 1 Then Player2Place = 0

        'Draw horizontal lines
        g.DrawLine(e.DrawPen, x1, y1, x2, y1)
        g.DrawLine(e.DrawPen, x1, y2, x2, y2)
        'Verticle line
        g.DrawLine(e.DrawPen, x2, y1, x2, y2)
        DrawMatchNumber(e, f, x2, ymid)
        DrawPlayerName(e, e.NameFont, f.Player1ID, x1, y1, Player1Place, True)
        DrawPlayerName(e, e.NameFont, f.Player2ID, x1, y2, Player2Place, True)

        If mPlayoffMatches(2) IsNot Nothing Then
            ' When no tiebreaker is needed, the final's winner is labelled first directly.
            If mPlayoffMatches(2).Status = FightRow.eStatus.Unnecessary Then
                g.DrawLine(e.DrawPen, x2, ymid, x2 + w, ymid)
                DrawPlayerName(e, e.NameFont, f.Winner, x2, ymid, 1, True)
            Else
                y1 = ymid
                y2 = (ymid + y2) \ 2
                ymid = (y1 + y2) \ 2

                x1 += w
                x2 += w
                f = mPlayoffMatches(2)
                Dim p As Drawing.Pen = Pens.LightGray
                ' The tiebreaker stays light grey while it has no winner and its player 1 is still
                ' a "W-" reference; it is drawn normally once it has a winner or a named player 1.
                If f.Winner <> "" OrElse Not f.Player1ID.StartsWith("W-") Then
                    p = e.DrawPen
                End If
                TestPlacesDblElim(f, Player1Place, Player2Place)
                If Player1Place = 1 Then Player1Place = 0
                If Player2Place = 1 Then Player2Place = 0
                'Draw horizontal lines
                g.DrawLine(p, x1, y1, x2, y1)
                g.DrawLine(p, x1 + 20, y2, x2, y2)
                'Verticle line
                g.DrawLine(p, x2, y1, x2, y2)
                g.DrawLine(p, x2, ymid, x2 + w, ymid)
                DrawMatchNumber(e, f, x2, ymid)
                DrawPlayerName(e, e.NameFont, f.Player1ID, x1 + 20, y1, Player1Place, True)
                DrawPlayerName(e, e.NameFont, f.Player2ID, x1 + 20, y2, Player2Place, True)
                If f.Winner = "" Then
                    DrawPlayerName(e, e.NameFont, "W-" & f.ID, x2, ymid, 0, True)
                Else
                    DrawPlayerName(e, e.NameFont, f.Winner, x2, ymid, 1, True)
                End If

                y2 += e.NameFont.Height

                x1 += 20

                ' Both faded lines are centered between x1, now at the start of the player 2 line,
                ' and x2.
                Dim TieBreakWidth As Single = x2 - x1
                Dim r As String = My.Resources.TieBreakerMatch
                Dim sz As Single = g.MeasureString(r, e.NameFont, w).Width
                g.DrawString(r, e.NameFont, e.FadedBrush, x1 + (TieBreakWidth - sz) / 2, y2)
                y2 += e.NameFont.Height
                r = My.Resources._IfNecessary_
                sz = g.MeasureString(r, e.NameFont, w).Width
                g.DrawString(r, e.NameFont, e.FadedBrush, x1 + (TieBreakWidth - sz) / 2, y2)
                y2 += e.NameFont.Height
            End If
        End If
    End Sub


    ''' <summary>
    ''' Places are set only once a fight has a winner. The deciding fight gives 1 and 2; it is the
    ''' tiebreaker unless that fight is marked Unnecessary. The third-place fight gives 3 to its
    ''' loser. While the tiebreaker is not marked Unnecessary, the final gives no places, and
    ''' mTieBreakerMatch must be set.
    ''' </summary>
    Protected Sub TestPlacesDblElim(f As FightRow, ByRef Player1Place As Integer, ByRef Player2Place As Integer)
        Player1Place = 0
        Player2Place = 0
        If f.Winner <> "" Then
            Dim FinalsMatch As FightRow = mFirstPlaceMatch
            If mTieBreakerMatch.Status <> FightRow.eStatus.Unnecessary Then FinalsMatch = mTieBreakerMatch
            If f Is FinalsMatch Then
                If f.Winner = f.Player1ID Then
                    Player1Place = 1
                    Player2Place = 2
                Else
                    Player2Place = 1
                    Player1Place = 2
                End If
            ElseIf f Is mThirdPlaceMatch Then
                If f.Loser = f.Player1ID Then Player1Place = 3
                If f.Loser = f.Player2ID Then Player2Place = 3
            End If
        End If
    End Sub


    ''' <summary>
    ''' Orders fights by the second BracketData field as a number, else as ordinal text. Null data or
    ''' a missing field counts as equal.
    ''' </summary>
    Private Class CompareBracketOrder
        Implements IComparer(Of FightRow)

        Public Function Compare(x As FightRow, y As FightRow) As Integer Implements IComparer(Of FightRow).Compare
            If x.IsBracketDataNull OrElse y.IsBracketDataNull Then Return 0
            Dim xvals() As String = x.BracketData.Split(","c)
            Dim yvals() As String = y.BracketData.Split(","c)
            If xvals.Length < 2 Or yvals.Length < 2 Then Return 0
            Dim xi, yi As Integer
            ' Comparing as numbers keeps "...,9" before "...,10", an order that ordinal text
            ' comparison would reverse.
            If Integer.TryParse(xvals(1), xi) AndAlso Integer.TryParse(yvals(1), yi) Then Return xi.CompareTo(yi)
            Return String.CompareOrdinal(xvals(1), yvals(1))
        End Function
    End Class

End Class
