''' <summary>
''' Builds the AAU judo rules on top of the USA Judo rules and replaces their scoring with a plain
''' points comparison.
''' </summary>
Public Class RulesJudoAAU2010
    Inherits RulesUSAJudo2010

    Public Sub New()
        Description = "Judo - AAU"
        Layout = Enums.ScoreSystem.Judo
        MatchTime = TimeSpan.FromMinutes(3)
        ' The base constructor has already set two minutes from its three-minute match, so this
        ' later assignment lowers it to one.
        TieBreakerRoundTime = TimeSpan.FromMinutes(1)
        Family = "Judo - AAU"
    End Sub

    Public Overrides Function CalculateCompositePoints(score As Score) As Integer
        Return score.Points
    End Function

    ''' <summary>
    ''' Only points count, with no advantage tiebreak, which matches DetermineWinner returning 0 on
    ''' equal points.
    ''' </summary>
    Public Overrides Function IsTieScore(player1Score As Score, player2Score As Score) As Boolean
        Return player1Score.Points = player2Score.Points
    End Function

    Public Overrides ReadOnly Property PointsSummaryDescription As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides Function DetermineWinner(player1 As Score, player2 As Score) As Integer
        If player1.Points > player2.Points Then
            Return 1
        ElseIf player2.Points > player1.Points Then
            Return 2
        End If
        Return 0
    End Function

End Class
