Imports Xunit

Public Class JudoTimerTests

    ''' <summary>
    ''' The main window builds its scoreboard from the settings (IJF judo by default) and shows it
    ''' inside itself, with the players' names.
    ''' </summary>
    <Fact> Public Sub MainFormStartsAndShowsTheJudoScoreboard()
        Using frm As New JudoTimer.MainForm()
            frm.Show()
            Application.DoEvents()
            Dim board As Form = Assert.Single(frm.MdiChildren)
            Assert.IsType(Of JudoTimer.DisplayFormJudo)(board)
            Assert.True(board.Visible)
            Assert.Equal("Player 1", board.Controls.Find("txtLeftPlayerName", True)(0).Text)
            Assert.Equal("Player 2", board.Controls.Find("txtRightPlayerName", True)(0).Text)
        End Using
    End Sub

End Class
