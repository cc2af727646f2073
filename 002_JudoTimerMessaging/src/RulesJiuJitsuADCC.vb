''' <summary>
''' Sets up an ADCC jiu-jitsu rule set with six-minute matches, a two-minute tie-breaker, no pin
''' timer, and advantages in use. Points decide first and advantages only break equal points.
''' IsTieScore and DetermineWinner use the same two-level test, so a tie is reported exactly when
''' DetermineWinner returns 0.
''' </summary>
Public Class RulesJiuJitsuADCC
    Inherits RulesBase

    Public Sub New()
        MyBase.New(Enums.ScoreSystem.JiuJitsu, "Jiu Jitsu (ADCC)")
        MatchTime = TimeSpan.FromMinutes(6)
        UsesOsaekomiTimer = False
        LegLocksAllowed = True
        UsesAdvantage = True
        GoldenScoreRoundIsSuddenDeath = False
        UsesYuko = False
        CanGetIpponByOsaekomi = False
        WazaAriAwaseteIpponEndsMatch = False
        Family = "Jiu Jitsu"
        TieBreakerRoundTime = TimeSpan.FromMinutes(2)
        NoGiMatchesAllowed = True
    End Sub

    ''' <summary>
    ''' The composite is the raw points only, so advantages never show up in it.
    ''' </summary>
    Public Overrides Function CalculateCompositePoints(score As Score) As Integer
        Return score.Points
    End Function

    Public Overrides Function IsTieScore(player1Score As Score, player2Score As Score) As Boolean
        Return player1Score.Points = player2Score.Points AndAlso player1Score.Advantage = player2Score.Advantage
    End Function

    Public Overrides ReadOnly Property PointsSummaryDescription As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides Function DetermineWinner(player1 As Score, player2 As Score) As Integer
        ' first check points, then check advantage
        If player1.Points > player2.Points Then
            Return 1
        ElseIf player2.Points > player1.Points Then
            Return 2
        End If
        ' This is reached only on equal points: 4-4 with advantages 2-1 returns 1, while 4-4 with
        ' 1-1 falls through to 0.
        If player1.Advantage > player2.Advantage Then
            Return 1
        ElseIf player2.Advantage > player1.Advantage Then
            Return 2
        End If
        Return 0
    End Function

End Class
