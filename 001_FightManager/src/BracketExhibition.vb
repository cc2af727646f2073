' Presents a division as an exhibition match. Generation pairs every other entrant against the
' first one in round 1, and stores that first entrant as the winner. GetWinners reports the stored
' entrant once every fight has a winner. Rendering draws each pairing as two name lines joined by
' a connector, then a gender-specific explanation along the bottom.
Imports JudoTimer.Messaging

Public Class BracketExhibition

    Inherits BracketBase
    ' When there are only 2 people/teams in a division it will be displayed as an Exhibition Match

    Public Sub New(ByVal div As Division)
        MyBase.New(div)

        ' An empty division leaves mWinner as Nothing, and then no winner message is drawn.
        If div.PlayerIDs.Count > 0 Then
            mWinner = div.PlayerIDs.Item(0)
        End If

    End Sub
    Public Overrides ReadOnly Property BracketTypeName() As String
        Get
            Return My.Resources.Exhibition
        End Get
    End Property

    Protected Overrides Function NumberOfByeSlots(ByVal NumPlayers As Integer) As Integer
        Return 0
    End Function

    Protected Overrides Sub v_GenerateBracket(ByVal players As System.Collections.Generic.List(Of String))
        ' Starts at 1 because players(0) is the fixed opponent. Two players make exactly one
        ' fight, and one or zero players make none.
        For ix As Integer = 1 To players.Count - 1
            Dim Fight As TournamentDB.FightRow = sManager.NewFight(mDiv.ID)
            Fight.Round = 1
            Fight.Index = ix
            Fight.Player1ID = players(0)
            Fight.Player2ID = players(ix)
            AddFight(Fight)
        Next
        mWinner = players(0)
    End Sub


    Private mWinner As String

    Public Overrides Function GetWinners() As System.Collections.Generic.List(Of String)
        For ix As Integer = 0 To mFights.Count - 1
            ' Any fight without a winner means the result is not final, so callers get Nothing.
            ' With no fights, a one-item list holding mWinner is returned.
            If mFights(ix).Winner = "" Then Return Nothing
        Next
        Return New List(Of String)(New String() {mWinner})

    End Function

    Public Overrides Sub v_RenderBracket(ByVal e As RenderArgs)
        Dim r As Rectangle = e.Rect
        Dim halfwidth As Integer = r.Width \ 2
        Dim HalfHeight As Integer = mFights.Count \ 2
        Dim g As Graphics = e.Graphics
        Dim y As Single = RenderHeading(e) + r.Top

        Dim left As Integer = 40
        Dim right As Integer = halfwidth
        Dim end_ As Integer = r.Width - left

        ' Each fight uses six name heights: two between Player1's and Player2's lines and four as
        ' a gap. The connector runs from the half-width line to the right margin.
        For Each Fight In mFights
            DrawPlayerName(e, e.NameFont, Fight.Player1ID, left, y, 0, True)

            g.DrawLine(e.DrawPen, left, y, right, y)
            g.DrawLine(e.DrawPen, right, y, right, y + 2 * e.NameFont.Height)
            g.DrawLine(e.DrawPen, right, y + e.NameFont.Height, end_, y + e.NameFont.Height)
            y += 2 * e.NameFont.Height

            DrawPlayerName(e, e.NameFont, Fight.Player2ID, left, y, 0, True)
            g.DrawLine(e.DrawPen, left, y, right, y)
            y += 4 * e.NameFont.Height
        Next

        If Not String.IsNullOrEmpty(mWinner) Then
            'We know the winner 
            Dim winner As String = sManager.GetPlayerName(mWinner, JudoTimer.Messaging.Common.eNameOrder.FirstLast)
            Dim winMsg As String
            ' Any gender other than Male, including an unset one, gets the female wording.
            Select Case sManager.Players(mWinner).Gender
                Case JudoTimer.Messaging.Common.eGender.Male
                    winMsg = String.Format(My.Resources.ExhibitionExplinationMale, winner)
                Case Else
                    winMsg = String.Format(My.Resources.ExhibitionExplinationFemale, winner)
            End Select
            Using msgFont As New Font(FontFamily.GenericSerif, 9 * e.FontScale, FontStyle.Regular, GraphicsUnit.Point)
                ' The width limit wraps the text, and the measured height puts the message 10
                ' units above the bottom edge.
                Dim msgSize As SizeF = g.MeasureString(winMsg, msgFont, r.Width - 2 * left)
                Dim r2 As New RectangleF(left, r.Bottom - 10 - msgSize.Height, r.Width - 2 * left, msgSize.Height)
                g.DrawString(winMsg, msgFont, e.DrawBrush, r2)
            End Using


        End If
 
    End Sub

 End Class
