Imports JudoTimer.Messaging

''' <summary>
''' Renderable that shows the next fight on each mat and upcoming fights on each mat.
''' Each mat must be rendered on it's own page. Renderable name changes to indicate mat number.
''' </summary>
Public Class rptUpcomingMatches
    Inherits Renderable

    ''' <summary>
    ''' The mat whose fights this page shows, fixed when the renderable is created.
    ''' </summary>
    Private mMatNumber As Integer

    Public Sub New(ByVal matNumber As Integer)
        mMatNumber = matNumber
    End Sub

    ''' <summary>
    ''' The mat number is added only when there is more than one mat, so a single-mat tournament
    ''' shows the plain title.
    ''' </summary>
    Public Overrides ReadOnly Property Name() As String
        Get
            If sManager.NumberOfMats > 1 Then
                Return My.Resources.UpcomingMatches & " (" & mMatNumber.ToString() & ")"
            Else
                Return My.Resources.UpcomingMatches
            End If
        End Get
    End Property

    Public Overrides Sub OnPaint(ByVal e As FightManager.RenderArgs)
        Dim rc As Rectangle = e.Rect
        Dim g As Graphics = e.Graphics
        Try
            ' The page holds three fight blocks of three lines each (a heading and two players),
            ' so each line is a ninth of the height. A 900-pixel page gives 100-pixel lines, an
            ' 80-pixel font and an indent of a twelfth of the width.
            Dim lineHeight As Integer = rc.Height \ 3 \ 3
            Dim fontSize As Integer = lineHeight * 0.8
            Dim nameIndent As Integer = rc.Width \ 12
            Using boldFont As New Font("Arial", fontSize, FontStyle.Bold, GraphicsUnit.Pixel), regFont As New Font("Arial", fontSize, FontStyle.Regular, GraphicsUnit.Pixel)
            Dim yPos As Integer = rc.Top()

            'Clear Screen
            g.FillRectangle(Brushes.Black, g.VisibleClipBounds)

            ' The blocks are drawn top to bottom in this fixed order: on the mat, on deck, in the
            ' hole.
            For Each status As JudoTimer.Messaging.TournamentDB.FightRow.eStatus In _
                                            {TournamentDB.FightRow.eStatus.OnTheMat, _
                                             TournamentDB.FightRow.eStatus.OnDeck, _
                                             TournamentDB.FightRow.eStatus.InTheHole}
                Dim thisFight As TournamentDB.FightRow = Nothing
                Select Case status
                    Case TournamentDB.FightRow.eStatus.OnTheMat
                        thisFight = sManager.FindFight(sManager(mMatNumber))
                    Case TournamentDB.FightRow.eStatus.OnDeck
                        thisFight = sManager.FindFight(sManager.OnDeckFightID(mMatNumber))
                    Case TournamentDB.FightRow.eStatus.InTheHole
                        thisFight = sManager.FindFight(sManager.InTheHoleFightID(mMatNumber))
                End Select

                DrawAuxBackground(g, rc.Left, yPos, rc.Width, lineHeight, My.MySettings.Default.HeadingBGColor)
                g.DrawString(FightStatusString(status), boldFont, Brushes.Black, rc.Left, yPos)
                yPos += lineHeight

                ' Both player bands are painted even when no fight is found, so an empty slot
                ' keeps the same coloured layout.
                DrawAuxBackground(g, rc.Left, yPos, rc.Width, lineHeight, My.MySettings.Default.Player1Color)
                DrawAuxBackground(g, rc.Left, yPos + lineHeight, rc.Width, lineHeight, My.MySettings.Default.Player2Color)

                If thisFight IsNot Nothing Then
                    g.DrawString(sManager.GetPlayerName(thisFight.LeftPlayerID), regFont, Brushes.Black, rc.Left + nameIndent, yPos)
                    yPos += lineHeight

                    g.DrawString(sManager.GetPlayerName(thisFight.RightPlayerID), regFont, Brushes.Black, rc.Left + nameIndent, yPos)
                    yPos += lineHeight
                Else
                    ' Skips both player lines, so the next block starts at the same height as it
                    ' would with a fight.
                    yPos += 2 * lineHeight
                End If
            Next status
            End Using
        Catch ex As Exception
            ' Painting errors are audited and swallowed, so a failed page does not escape OnPaint.
            JudoTimer.Messaging.Common.WriteAudit(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The band is drawn in two passes. First a white-to-colour vertical fill covers the whole
    ''' band. Then a colour-to-white brush sized to half the height paints only the top third. For a
    ''' 100-pixel line, the brush spans 50 pixels and fills 33.
    ''' </summary>
    Private Sub DrawAuxBackground(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal color2 As Color)
        Dim rc As New Rectangle(x, y, width, height)
        Dim lgb As New Drawing2D.LinearGradientBrush(rc, Color.White, color2, Drawing2D.LinearGradientMode.Vertical)
        g.FillRectangle(lgb, rc)
        lgb.Dispose()
        rc.Height = rc.Height \ 2
        lgb = New Drawing2D.LinearGradientBrush(rc, color2, Color.White, Drawing2D.LinearGradientMode.Vertical)
        rc.Height = height \ 3
        g.FillRectangle(lgb, rc)
        lgb.Dispose()
    End Sub

    ''' <summary>
    ''' Convert the FightStatus to a string for displaying on the screen
    ''' </summary>
    Public Function FightStatusString(ByVal status As JudoTimer.Messaging.TournamentDB.FightRow.eStatus) As String
        ' OnPaint only passes OnTheMat, OnDeck and InTheHole. Done and Normal are handled too:
        ' Normal gives an empty string, and any other status falls back to its enum name.
        Select Case status
            Case TournamentDB.FightRow.eStatus.Done
                Return My.Resources.Done

            Case TournamentDB.FightRow.eStatus.Normal
                Return ""

            Case TournamentDB.FightRow.eStatus.OnTheMat
                If sManager.NumberOfMats > 1 Then
                    Return My.Resources.OnTheMat & " (" & mMatNumber.ToString() & ")"
                Else
                    Return My.Resources.OnTheMat
                End If
            Case TournamentDB.FightRow.eStatus.OnDeck
                Return My.Resources.OnDeck
            Case TournamentDB.FightRow.eStatus.InTheHole
                Return My.Resources.InTheHole
            Case Else
                Return status.ToString()
        End Select
    End Function
End Class
