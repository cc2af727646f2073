Imports System.Drawing
Imports JudoTimer.Messaging

Public Class BracketSingleElimination
  Inherits BracketBase

  Protected mFirstPlaceMatch As TournamentDB.FightRow
  Protected mThirdPlaceMatch As TournamentDB.FightRow
  Protected mTieBreakerMatch As TournamentDB.FightRow


  Public Sub New(ByVal div As Division)
    MyBase.New(div)
  End Sub
  Public Overrides ReadOnly Property BracketTypeName() As String
    Get
      Return My.Resources.SingleElimination
    End Get
  End Property
  Protected Overrides Function NumberOfByeSlots(ByVal NumPlayers As Integer) As Integer
    Return 0
  End Function

  Private _ThirdPlaceMethod As ThirdPlaceMethod
  Public Property ThirdPlaceMethod() As ThirdPlaceMethod
    Get
      Return _ThirdPlaceMethod
    End Get
    Set(ByVal value As ThirdPlaceMethod)
      _ThirdPlaceMethod = value
    End Set
  End Property

  Public Overrides Function GetXML() As String
    Dim sb As New System.Text.StringBuilder
    If mFirstPlaceMatch IsNot Nothing Then
      sb.AppendLine(String.Format("   <FirstPlaceMatch>{0}</FirstPlaceMatch>", mFirstPlaceMatch.ID))
    End If
    If mThirdPlaceMatch IsNot Nothing Then
      sb.AppendLine(String.Format("   <ThirdPlaceMatch>{0}</ThirdPlaceMatch>", mThirdPlaceMatch.ID))
    End If

    Return MyBase.GetXML + sb.ToString
  End Function
  Public Overrides Sub Load(ByVal BracketNode As System.Xml.XmlNode)
    MyBase.Load(BracketNode)

    For Each BracketDataNode As System.Xml.XmlNode In BracketNode.ChildNodes
      Select Case BracketDataNode.Name
        Case "FirstPlaceMatch"
          ' A stored ID with no matching fight is skipped, so the match stays Nothing.
          mFirstPlaceMatch = Me(BracketDataNode.InnerText)
          If mFirstPlaceMatch Is Nothing Then
            Continue For
          End If
          ' The tag name becomes BracketData, the same value that AddFight recognises.
          Me.mFirstPlaceMatch.BracketData = BracketDataNode.Name
        Case "ThirdPlaceMatch"
          mThirdPlaceMatch = Me(BracketDataNode.InnerText)
          If mThirdPlaceMatch IsNot Nothing Then
            mThirdPlaceMatch.BracketData = BracketDataNode.Name
          End If
      End Select
    Next
  End Sub
  Public Overrides Sub AddFight(ByVal f As TournamentDB.FightRow)
    MyBase.AddFight(f)
    If Not f.IsBracketDataNull Then
      Select Case f.BracketData
        ' "Final" is accepted the same way as "FirstPlaceMatch".
        Case "FirstPlaceMatch", "Final"
          mFirstPlaceMatch = f
        Case "ThirdPlaceMatch"
          mThirdPlaceMatch = f
        Case "TieBreakerMatch"
          mTieBreakerMatch = f
        Case Else
          ' Do Nothing
      End Select
    End If
  End Sub
  Protected Overrides Sub v_GenerateBracket(ByVal PlayerList As List(Of String))
    Dim CurrentFight As TournamentDB.FightRow = Nothing
    Dim Round As Integer = 1
    Dim NumPlayers As Integer = PlayerList.Count
    Dim PowerOfTwo As Integer = 1

    While PowerOfTwo < NumPlayers
      PowerOfTwo *= 2
    End While
    Dim FirstRoundByes As Integer = PowerOfTwo - NumPlayers
    Dim aList() As String = PlayerList.ToArray

    'Create first round loses
    Dim NumFirstRoundFights As Integer = (NumPlayers - FirstRoundByes) \ 2
    If NumPlayers <> FirstRoundByes Then
      For i As Integer = 1 To NumFirstRoundFights
        CurrentFight = sManager.NewFight(mDiv.ID)
        CurrentFight.Round = Round
        CurrentFight.Index = i
        CurrentFight.Player1ID = aList(FirstRoundByes + i - 1)
        CurrentFight.Player2ID = aList(NumPlayers - i)
        aList(FirstRoundByes + i - 1) = "W-" + CurrentFight.ID 'The winner of this fight is allready determined...
        MyBase.AddFight(CurrentFight)
      Next

      'Prepare to generate the next round...
      NumPlayers = NumPlayers - NumFirstRoundFights
      Round += 1
    End If

    ' After round 1 the count is a power of two, so Case Else only ever gets 2. Above 32 the order
    ' is kept as is.
    If (NumPlayers < 33) And (NumPlayers > 1) Then
      'This is a special case for first round lose bracket...
      ' Let's find the winners bracket seed numbers based on standard judo double elimination bracket.
      ' This is the biggest bracket that makes sense since this is the first round and we are passing the losers.
      Dim BracketOrder() As Integer
      Select Case NumPlayers
        Case 32
          BracketOrder = {1, 32, 16, 17, 8, 25, 9, 24, 4, 29, 13, 20, 5, 28, 12, 21, 2, 31, 15, 18, 7, 26, 10, 23, 3, 30, 14, 19, 6, 27, 11, 22}
        Case 16
          BracketOrder = {1, 16, 8, 9, 4, 13, 5, 12, 2, 15, 7, 10, 3, 14, 6, 11}
        Case 8
          BracketOrder = {1, 8, 4, 5, 2, 7, 3, 6}
        Case 4
          BracketOrder = {1, 4, 2, 3}
        Case Else
          BracketOrder = {1, 2}
      End Select

      'Reseed the first round players based on the bracket order vector above.
      Dim aList2(NumPlayers - 1) As String
      For i As Integer = 0 To NumPlayers - 1
        aList2(i) = aList(BracketOrder(i) - 1)
      Next
      aList = aList2
    End If

    While NumPlayers > 1
      ' The loop overwrites aList in place, which is sound because slot i is written only after
      ' slots 2i and 2i+1 are read, and no later pair reads it again.
      For i As Integer = 0 To (NumPlayers \ 2) - 1
        CurrentFight = sManager.NewFight(mDiv.ID)
        CurrentFight.Round = Round
        CurrentFight.Index = i + 1
        CurrentFight.Player1ID = aList(i * 2)
        CurrentFight.Player2ID = aList(i * 2 + 1)
        aList(i) = "W-" + CurrentFight.ID 'The winner of this fight is allready determined...
        MyBase.AddFight(CurrentFight)
      Next

      'Prepare to generate the next round...
      Round += 1
      NumPlayers = NumPlayers \ 2
    End While

    ' When the loop ends, CurrentFight is the single last fight, so it becomes the final and sets
    ' the round count.
    CurrentFight.BracketData = "FirstPlaceMatch"
    mFirstPlaceMatch = CurrentFight
    Me.mNumRounds = CurrentFight.Round

    Select Case Me.ThirdPlaceMethod
      Case FightManager.ThirdPlaceMethod.FightForIt
        Dim ThirdPlaceFight As TournamentDB.FightRow = sManager.NewFight(mDiv.ID)
        ThirdPlaceFight.Round = CurrentFight.Round
        ThirdPlaceFight.Index = 2
        ' The bronze fight pairs the losers of the two fights that feed the final. A finalist who
        ' got there on a bye lost no such fight, so that side is a Bye and the other loser takes
        ' third; with two players both sides stay the players. It shares the final's round with
        ' Index 2, and the renderer draws it below the bracket.
        Dim p1 = CurrentFight.Player1ID, p2 = CurrentFight.Player2ID
        ThirdPlaceFight.Player1ID = If(p1.StartsWith("W-") OrElse Not p2.StartsWith("W-"), p1.Replace("W-", "L-"), "Bye")
        ThirdPlaceFight.Player2ID = If(p2.StartsWith("W-") OrElse Not p1.StartsWith("W-"), p2.Replace("W-", "L-"), "Bye")
        ThirdPlaceFight.BracketData = "ThirdPlaceMatch"
        MyBase.AddFight(ThirdPlaceFight)
        mThirdPlaceMatch = ThirdPlaceFight
    End Select

    'Now set the round indexes so that the last two winners go in bronze and gold positions in the earllier rounds of the first place bracket...
    If NumFirstRoundFights <> 0 Then
      For Each f As TournamentDB.FightRow In mFights
        If f.Round = 2 Then
          If f.Player1ID.StartsWith("W-") Then
            Me(f.Player1ID.Substring(2)).Index = f.Index * 2 - 1
          End If
          If f.Player2ID.StartsWith("W-") Then
            Me(f.Player2ID.Substring(2)).Index = f.Index * 2
          End If
        End If
      Next
    End If
    Return
  End Sub
  Public Overrides Function GetWinners() As System.Collections.Generic.List(Of String)
    If mFirstPlaceMatch Is Nothing Then
      If mFights.Count = 0 Then
        Return Nothing
      Else
        ' Without a tagged final, the last fight added is taken as the final.
        mFirstPlaceMatch = mFights(mFights.Count - 1)
      End If
    End If

    Dim GoldFight As TournamentDB.FightRow = mFirstPlaceMatch  'default position...
    ' A tie-breaker replaces the final as the gold fight once it is no longer Pending.
    If mTieBreakerMatch IsNot Nothing Then
      If mTieBreakerMatch.Status <> TournamentDB.FightRow.eStatus.Unnecessary Then
        GoldFight = mTieBreakerMatch
      End If
    End If
    ' No placings are returned until the gold fight, and any third-place match, has a winner.
    If GoldFight.Winner = "" Or (mThirdPlaceMatch IsNot Nothing AndAlso mThirdPlaceMatch.Winner = "") Then
      Return Nothing
    End If
    ' The order matches WinnerRanks: gold winner, gold loser, then third place.
    Dim v As New List(Of String)
    v.Add(GoldFight.Winner)
    v.Add(GoldFight.Loser)

    If mThirdPlaceMatch IsNot Nothing Then
      'Currently there are two sceneros...
      '1) We are just a regine single elimination bracket... One guy scored a bronze after the loss in the finals and the then second guy won 3rd place
      '2) We are a double elimination and we exited this bracket losing to someone from the loser bracket. 3rd place is awarded to the guy that
      'the finalist lost to
      If TypeOf Me Is BracketDoubleElimination Then
        v.Add(mThirdPlaceMatch.Loser)
      Else
        v.Add(mThirdPlaceMatch.Winner)
      End If
    Else
      If ThirdPlaceMethod = FightManager.ThirdPlaceMethod.AwardTwoThirdPlaceScores Then
        'If we are single elemination and we could not determine the third place score manually,
        'we assume that the two that lost against the winner are the two third place winners (this should be viewed as a two way tie for 3rd place)
        For Each f As TournamentDB.FightRow In mFights
          ' Fights that feed the final give its two semifinal losers, who tie for third.
          If f.WinnerToFight = mFirstPlaceMatch.ID AndAlso Not String.IsNullOrEmpty(f.Loser) Then
            v.Add(f.Loser)
          End If
        Next
      End If
    End If
    Return v
  End Function
  Public Overrides Function WinnerRanks() As System.Collections.Generic.List(Of Integer)
    Dim l As New List(Of Integer)
    l.Add(1) 'First place
    l.Add(2) 'Second Place

    ' The ranks line up by position with the list from GetWinners. None yields only ranks 1 and 2.
    Select Case Me.ThirdPlaceMethod
      Case FightManager.ThirdPlaceMethod.AwardTwoThirdPlaceScores
        l.Add(3)
        l.Add(3)
      Case FightManager.ThirdPlaceMethod.None
        ' We have no Third Place
      Case Else
        l.Add(3) 'Third place
    End Select

    Return l
  End Function

  Public Overrides Sub v_RenderBracket(e As RenderArgs)
    For Each f As JudoTimer.Messaging.TournamentDB.FightRow In Me.mFights
      If f.Round > Me.mNumRounds Then
        Me.mNumRounds = f.Round
      End If
    Next

    Dim g As System.Drawing.Graphics = e.Graphics

    If Me.mNumRounds = 0 Then
      Return
    End If

    ' The extra column holds the names of the final-round winners.
    Dim RoundWidth As Integer = e.Rect.Width \ (Me.mNumRounds + 1)

    ' This gives two line points per first-round fight. For example, 3 rounds give 4 fights and 8
    ' gaps.
    Dim NumFights As Integer = CInt(2 ^ (Me.mNumRounds - 1))
    Dim TopMargine As Single = Me.RenderHeading(e) + e.Rect.Top
    Dim NumGaps As Integer = CInt(NumFights * 2)
    Dim FightPoints(NumGaps) As Single
    Dim FightGap As Single = (e.Rect.Height - TopMargine) / NumGaps
    For i As Integer = 0 To NumGaps - 1
      FightPoints(i) = i * FightGap + FightGap / 2 + TopMargine
    Next

    'We need this to set the rank of the third place winner
    Dim Rankings As New Dictionary(Of String, Integer)  'If there is a third place, it means we could not automatically score a third place guy and a human must do this.  In this case, we will put the possible list of third place guys here (may be more than one) and they all have the same rank (the number of the first guy that will not get 3rd place)...
    Dim Winners As List(Of String) = mDiv.Bracket.GetWinners()
    Dim Ranks As List(Of Integer) = mDiv.Bracket.WinnerRanks()

    If Me.ThirdPlaceMethod = FightManager.ThirdPlaceMethod.CompositeScore AndAlso
    ((Not Winners Is Nothing) And (Not Ranks Is Nothing)) Then
      For i As Integer = 0 To System.Math.Min(Winners.Count, Ranks.Count) - 1
        Rankings(Winners(i)) = Ranks(i)
      Next
    End If

    Dim y3 As Single
    For j As Integer = 1 To Me.mNumRounds
      Dim x1, x2, x3 As Single
      x1 = (j - 1) * RoundWidth + 20
      x2 = j * RoundWidth
      x3 = (j + 1) * RoundWidth - 20

      Dim RoundTitle As String = RoundName(j)
      Dim RoundNameSize As SizeF = g.MeasureString(RoundTitle, e.SBoldFont, CInt(x2 - x1))
      Dim RoundNamePoint As PointF = New PointF(CSng((x1 + x2) / 2 - RoundNameSize.Width / 2), TopMargine)
      g.DrawString(RoundTitle, e.SBoldFont, e.DrawBrush, RoundNamePoint)

      For Each f As JudoTimer.Messaging.TournamentDB.FightRow In Me.mFights
        ' This relies on mFights being ordered by ascending round.
        If f.Round > j Then
          Exit For
        End If

        If f.Round <> j Then
          Continue For
        End If

        Dim Player1Place As Integer = 0
        Dim Player2Place As Integer = 0
        Dim y1, y2 As Single
        ' Final-round fights after Index 1 sit two name heights below the lowest point.
        If j = Me.mNumRounds And f.Index > 1 Then
          y2 = FightPoints(NumGaps - 1) + (e.NameFont.Height * 2)
          y1 = y2 - 3 * e.NameFont.Height
        Else
          y1 = FightPoints((f.Index - 1) * 2)
          y2 = FightPoints((f.Index - 1) * 2 + 1)
        End If
        y3 = (y1 + y2) / 2

        If (j = Me.mNumRounds) And (f.Index = 1) And (f.Winner <> "") Then
          If f.Winner = f.Player1ID Then
            Player2Place = 2
          Else
            Player1Place = 2
          End If
        End If

        ' Composite third places are marked only beside the players' first-round names.
        If (Me.ThirdPlaceMethod = FightManager.ThirdPlaceMethod.CompositeScore) And (j = 1) Then
          If (Rankings.ContainsKey(f.Player1ID) AndAlso Rankings(f.Player1ID) = 3) Then
            Player1Place = 3
          End If
          If (Rankings.ContainsKey(f.Player2ID)) AndAlso (Rankings(f.Player2ID) = 3) Then
            Player2Place = 3
          End If
        End If

        g.DrawLine(e.DrawPen, x1, y1, x2, y1)
        g.DrawLine(e.DrawPen, x1, y2, x2, y2)
        g.DrawLine(e.DrawPen, x2, y1, x2, y2)
        g.DrawLine(e.DrawPen, x2, y3, x3, y3)

        DrawPlayerName(e, e.NameFont, f.Player1ID, x1, y1, Player1Place, True)
        DrawPlayerName(e, e.NameFont, f.Player2ID, x1, y2, Player2Place, True)

        DrawMatchNumber(e, f, x2, y3)

        If (j = Me.mNumRounds) Then
          ' Index 1 gives place 1, and the bronze fight at Index 2 gives place 3.
          Dim Place As Integer = f.Index * 2 - 1
          If f.Winner = "" Then
            DrawPlayerName(e, e.NameFont, "W-" & f.ID, x2 + 20, y3, 0, True)
          Else
            DrawPlayerName(e, e.NameFont, f.Winner, x2 + 20, y3, Place, True)
          End If
        End If
      Next

      ' Each pair of points collapses to its midpoint, so every fight in the next round sits
      ' centred between its two feeders.
      For i As Integer = 0 To (NumGaps \ 2) - 1
        FightPoints(i) = (FightPoints(i * 2) + FightPoints(i * 2 + 1)) / 2
      Next
    Next

    If (Me.ThirdPlaceMethod = FightManager.ThirdPlaceMethod.CompositeScore) And (Not Winners Is Nothing) And (Not Ranks Is Nothing) Then
      y3 += 2 * e.NameFont.Height
      Dim x3 As Single = (e.Rect.Width \ (Me.mNumRounds + 1)) * Me.mNumRounds + 20
      ' Placings after the first four are listed under the bracket.
      For i As Integer = 4 To System.Math.Min(Winners.Count, Ranks.Count) - 1
        y3 += 2 * e.NameFont.Height
        DrawPlayerName(e, e.NameFont, Winners(i), x3, y3, Ranks(i), True)
      Next
    End If
  End Sub

  Protected Overridable Sub TestPlaces(ByVal f As JudoTimer.Messaging.TournamentDB.FightRow,
                                       ByRef Player1Place As Integer,
                                       ByRef Player2Place As Integer)
    Player1Place = 0
    Player2Place = 0
    ' With no winner, both places stay 0.
    If f.Winner = "" Then
      Return
    End If
    If f Is Me.mFirstPlaceMatch Then
      If f.Winner = f.Player1ID Then
        Player1Place = 1
        Player2Place = 2
      Else
        Player2Place = 1
        Player1Place = 2
      End If
    ElseIf f Is Me.mThirdPlaceMatch Then
      ' Only the third-place winner is marked, and the loser keeps 0.
      If f.Winner = f.Player1ID Then
        Player1Place = 3
      End If
      If f.Winner = f.Player2ID Then
        Player2Place = 3
      End If
    End If
  End Sub
End Class 'BracketSingleElimination
