''' <summary>
''' Configures USA Judo rules with a three-minute match. The golden score length is derived from the
''' match time by a protected helper that subclasses can call.
''' </summary>
Public Class RulesUSAJudo2010
    Inherits RulesBase

    Public Sub New()
        MyBase.New(Enums.ScoreSystem.Judo, "Judo - USA Judo")

        MatchTime = TimeSpan.FromMinutes(3)
        TieBreakerRoundTime = GetGoldenScoreTime(MatchTime)
        ResetScoresOnGoldenScoreRound = False
        ResetShidoOnGoldenScoreRound = False
        Family = "Judo - USA Judo"
    End Sub

    ''' <summary>
    ''' Thresholds are checked from the largest down: 5 minutes or more gives 3, at least 3 gives 2,
    ''' and anything shorter gives 1. Here 3 minutes yields 2.
    ''' </summary>
    Protected Function GetGoldenScoreTime(matchTime As TimeSpan) As TimeSpan
        If matchTime >= TimeSpan.FromMinutes(5) Then
            Return TimeSpan.FromMinutes(3)
        ElseIf matchTime >= TimeSpan.FromMinutes(3) Then
            Return TimeSpan.FromMinutes(2)
        Else
            Return TimeSpan.FromMinutes(1)
        End If
    End Function

End Class
