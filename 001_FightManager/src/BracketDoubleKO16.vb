' Builds and reports a 16-slot double-elimination bracket spread over three pages: page 1 holds
' the winners' side and the final, and pages 2 and 3 each hold a losers' side fed by half of the
' first- and second-round losers. v_GenerateBracket creates the fights in a fixed order.
' FirstPlaceMatchID, the ThirdPlaceMatch properties, GetWinners and GetPlayerPlace all find the
' final and bronze fights by their position from the end of Fights, so which fights those are
' depends on DoubleKOOption when the bracket was generated. As a sub-bracket it reports no places
' and numbers its pages by SubBracketNum.
Imports JudoTimer.Messaging
Public Class BracketDoubleKO16
    Inherits BracketDoubleKO8

    Public Sub New(ByVal div As Division)
        MyBase.New(div)
    End Sub

    ''' <summary>
    ''' Set when this bracket is one part of a larger bracket; it then suppresses placings,
    ''' bye-match removal and the optional third-place fight, and changes the type and page names.
    ''' </summary>
    Private _IsSubBracket As Boolean
    Public Property IsSubBracket() As Boolean
        Get
            Return _IsSubBracket
        End Get

        Set(ByVal value As Boolean)
            _IsSubBracket = value
        End Set
    End Property

    ''' <summary>
    ''' Numbers this part within the larger bracket; only GetPageName reads it.
    ''' </summary>
    Private _SubBracketNum As Integer
    Public Property SubBracketNum() As Integer
        Get
            Return _SubBracketNum
        End Get

        Set(ByVal value As Integer)
            _SubBracketNum = value
        End Set
    End Property

    Public Overrides ReadOnly Property BracketTypeName() As String
        Get
            Dim Name As String = JudoTimer.Messaging.Common.BracketTypeText(JudoTimer.Messaging.Common.eBracketType.DoubleKO16)

            ' The type text is the 16-player one with "16" swapped for "32", so a part of a larger
            ' bracket shows the larger size.
            If IsSubBracket Then
                Return Name.Replace("16", "32")
            Else
                Return Name
            End If

        End Get
    End Property

    ''' <summary>
    ''' v_GenerateBracket pads the player list to 16 with "Bye" entries itself.
    ''' </summary>
    Protected Overrides Function NumberOfByeSlots(ByVal NumPlayers As Integer) As Integer
        Return 0
    End Function

    Public Overrides ReadOnly Property PageCount() As Integer
        Get
            Return 3
        End Get
    End Property

    ''' <summary>
    ''' The final is created last, so it is the last fight.
    ''' </summary>
    Public ReadOnly Property FirstPlaceMatchID() As String
        Get
            Return Fights.Last.ID
        End Get
    End Property

    ''' <summary>
    ''' With DoubleKOOption 1 this is the third-place fight between the two losers'-side winners;
    ''' with option 0 it is the last page-3 fight.
    ''' </summary>
    Public ReadOnly Property ThirdPlaceMatch1() As String
        Get
            Return Fights(Fights.Count - 2).ID
        End Get
    End Property

    ''' <summary>
    ''' With option 0 this is the last page-2 fight, whose winner also places third; with option 1
    ''' it is the last page-3 fight.
    ''' </summary>
    Public ReadOnly Property ThirdPlaceMatch2() As String
        Get
            Return Fights(Fights.Count - 3).ID
        End Get
    End Property

    ''' <summary>
    ''' Returns placings only for a finished bracket: the final's winner and loser, then either the
    ''' winners of both last losers'-side fights (option 0) or the third-place winner (option 1).
    ''' Byes that reached those fights are dropped, so the list can be shorter.
    ''' </summary>
    Public Overrides Function GetWinners() As System.Collections.Generic.List(Of String)
        If IsSubBracket Then Return Nothing

        If Fights.Count < 11 Then
            Return Nothing
        End If

        For Each f In Fights
            If Not f.Status = TournamentDB.FightRow.eStatus.Done And Not f.Status = TournamentDB.FightRow.eStatus.Done Then
                Return Nothing
            End If
        Next

        Dim list As New System.Collections.Generic.List(Of String)
        list.Add(Fights.Last.Winner)
        list.Add(Fights.Last.Loser)

        If My.MySettings.Default.DoubleKOOption = 0 Then
            list.Add(Fights(Fights.Count - 2).Winner)
            list.Add(Fights(Fights.Count - 3).Winner)
        Else
            list.Add(Fights(Fights.Count - 2).Winner)
        End If
        ' Remove drops one occurrence per call, so the loop runs until no "Bye" remains.
        While list.Remove("Bye") : End While

        Return list
    End Function

    Protected Overrides Sub TestPlaces(ByVal f As JudoTimer.Messaging.TournamentDB.FightRow, ByRef Player1Place As Integer, ByRef Player2Place As Integer)
        Player1Place = GetPlayerPlace(f, f.Player1ID)
        Player2Place = GetPlayerPlace(f, f.Player2ID)
    End Sub

    ''' <summary>
    ''' Returns 1 or 2 for the final's winner and loser, 3 for the winner of a bronze fight chosen
    ''' as in GetWinners, and 0 otherwise or in a sub-bracket.
    ''' </summary>
    Private Function GetPlayerPlace(ByVal f As JudoTimer.Messaging.TournamentDB.FightRow, ByVal playerID As String) As Integer
        If IsSubBracket Then Return 0

        If f Is Fights.Last Then
            If playerID = f.Winner Then
                Return 1
            ElseIf playerID = f.Loser Then
                Return 2
            End If
        Else
            If My.MySettings.Default.DoubleKOOption = 0 Then
                If f Is Fights(Fights.Count - 2) Then
                    If playerID = f.Winner Then
                        Return 3
                    End If
                ElseIf f Is Fights(Fights.Count - 3) Then
                    If playerID = f.Winner Then
                        Return 3
                    End If
                End If
            Else
                If f Is Fights(Fights.Count - 2) Then
                    If playerID = f.Winner Then
                        Return 3
                    End If
                End If
            End If
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Example for 10 players: "Bye" is inserted at index 8 six times, leaving players 0–7, byes at
    ''' 8–13 and the last two players at 14 and 15, so the first six fights pair a player with a
    ''' bye. With 8 or fewer, byes fill the end, so every player meets a bye.
    ''' </summary>
    Protected Overrides Sub v_GenerateBracket(ByVal players As System.Collections.Generic.List(Of String))
        If players.Count < 16 Then
            'Add blanks to fill up the bracket to getto 16 players
            Dim list As New System.Collections.Generic.List(Of String)
            list.AddRange(players)

            players = list

            If players.Count <= 8 Then
                'Once we have all the players one place until
                'we have all the players needed to start.
                While players.Count < 16
                    players.Add("Bye")
                End While
            Else
                While players.Count < 16
                    players.Insert(8, "Bye")
                End While
            End If
        End If

        ' Slot i meets slot i+8; even slots fill fights 0–3, whose losers go to page 2, and odd
        ' slots fill fights 4–7, whose losers go to page 3.
        CreateFight(1, 1, players(0), players(8), "1")
        CreateFight(1, 2, players(4), players(12), "1")
        CreateFight(1, 3, players(2), players(10), "1")
        CreateFight(1, 4, players(6), players(14), "1")

        CreateFight(1, 5, players(1), players(9), "1")
        CreateFight(1, 6, players(5), players(13), "1")
        CreateFight(1, 7, players(3), players(11), "1")
        CreateFight(1, 8, players(7), players(15), "1")

        ' Fights(n) counts the CreateFight calls in this method from zero, and "W-" or "L-" before
        ' an ID stands for that fight's winner or loser; moving or adding a call shifts every
        ' later index.
        CreateFight(2, 1, "W-" & Fights(0).ID, "W-" & Fights(1).ID, "1")
        CreateFight(2, 2, "W-" & Fights(2).ID, "W-" & Fights(3).ID, "1")
        CreateFight(2, 3, "W-" & Fights(4).ID, "W-" & Fights(5).ID, "1")
        CreateFight(2, 4, "W-" & Fights(6).ID, "W-" & Fights(7).ID, "1")

        CreateFight(1, 1, "L-" & Fights(0).ID, "L-" & Fights(1).ID, "2")
        CreateFight(1, 2, "L-" & Fights(2).ID, "L-" & Fights(3).ID, "2")

        CreateFight(1, 1, "L-" & Fights(4).ID, "L-" & Fights(5).ID, "3")
        CreateFight(1, 2, "L-" & Fights(6).ID, "L-" & Fights(7).ID, "3")

        ' Second-round losers cross over: page 2's survivors of fights 12 and 13 meet the losers
        ' of fights 9 and 8, and page 3 takes the losers of 11 and 10.
        CreateFight(2, 1, "W-" & Fights(12).ID, "L-" & Fights(9).ID, "2")
        CreateFight(2, 2, "W-" & Fights(13).ID, "L-" & Fights(8).ID, "2")

        CreateFight(2, 1, "W-" & Fights(14).ID, "L-" & Fights(11).ID, "3")
        CreateFight(2, 2, "W-" & Fights(15).ID, "L-" & Fights(10).ID, "3")


        CreateFight(3, 1, "W-" & Fights(8).ID, "W-" & Fights(9).ID, "1")
        CreateFight(3, 2, "W-" & Fights(10).ID, "W-" & Fights(11).ID, "1")

        CreateFight(3, 1, "W-" & Fights(16).ID, "W-" & Fights(17).ID, "2")
        CreateFight(3, 1, "W-" & Fights(18).ID, "W-" & Fights(19).ID, "3")

        ' Each losers' page ends with its champion (fights 22 and 23) meeting a beaten
        ' winners'-side semi-finalist: the loser of 21 on page 2, the loser of 20 on page 3.
        CreateFight(4, 1, "W-" & Fights(22).ID, "L-" & Fights(21).ID, "2")
        CreateFight(4, 1, "W-" & Fights(23).ID, "L-" & Fights(20).ID, "3")

        If IsSubBracket = False AndAlso My.MySettings.Default.DoubleKOOption = 1 Then
            'If we take the option to run a match for 3rd and 4th, then a entry
            'is added to cover it.
            CreateFight(4, 2, "W-" & Fights(24).ID, "W-" & Fights(25).ID, "3")
        End If

        ' The final is created last whatever the option, which FirstPlaceMatchID and the
        ' Count-based lookups rely on.
        CreateFight(4, 1, "W-" & Fights(20).ID, "W-" & Fights(21).ID, "1")

        If Not IsSubBracket Then
            ' Bye matches are kept in a sub-bracket.
            RemoveByeMatches()
        End If
    End Sub

    ''' <summary>
    ''' Example: SubBracketNum 2 numbers losers' page 2 as 2*2-4+2 = 2 and page 3 as 4, while
    ''' sub-bracket 1 takes 1 and 3; outside a sub-bracket, pages 2 and 3 are losers' bracket 1 and
    ''' 2.
    ''' </summary>
    Public Overrides Function GetPageName(ByVal PageNum As Integer) As String
        If IsSubBracket Then

            If PageNum = 1 Then
                Return String.Format("{0} ({1})", My.Resources.WinnersBracket, SubBracketNum)
            Else
                Return String.Format("{0} ({1})", My.Resources.LosersBracket, 2 * PageNum - 4 + SubBracketNum)
            End If


        Else
            If PageNum = 1 Then
                Return My.Resources.WinnersBracket
            Else
                Return My.Resources.LosersBracket & String.Format(" ({0})", PageNum - 1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Only fights whose BracketData starts with the page number are drawn, skipping deleted and
    ''' detached rows, so each page shows the fights created with its page text.
    ''' </summary>
    Public Overrides Sub v_RenderBracket(ByVal args As RenderArgs)

        Dim WinnerFights As New List(Of TournamentDB.FightRow)
        Dim sl As String = args.PageNum.ToString
        For Each f In mFights
            If f.RowState = DataRowState.Deleted Then Continue For
            If f.RowState = DataRowState.Detached Then Continue For
            If f.BracketData.StartsWith(sl) = False Then Continue For
            WinnerFights.Add(f)
        Next

        If args.PageNum = 1 Then
            RenderBracketSub(args, WinnerFights)
        Else
            RenderLosersBracket(args, WinnerFights)
        End If
    End Sub
End Class
