''' <summary>
''' Builds freestyle judo rule sets as a chain. Freestyle adjusts the AAU rules with weighted
''' sub-ippon scores and a minimum age. The under-16 class adds a maximum age and bans arm bars, and
''' the under-13 class lowers the age and also bans chokes. Each constructor runs its parent's
''' first, so later assignments override earlier ones, and every class shares one points-only winner
''' test.
''' </summary>
Public Class RulesJudoFreestyle
    Inherits RulesJudoAAU2010

    Public Sub New()
        Description = "Judo - Freestyle"
        Layout = Enums.ScoreSystem.FreeStyleJudo
        OsaekomiKokaTime = TimeSpan.FromSeconds(5)
        ' The score values descend from waza-ari to yuko to koka as 4, 2 and 1.
        WazaAriPoints = 4
        YukoPoints = 2
        KokaPoints = 1
        CanGetIpponByOsaekomi = False
        UsesPointsBelowIppon = True
        WazaAriAwaseteIpponEndsMatch = False
        MinAge = 13
        Family = "Judo - Freestyle"
    End Sub

    Public Overrides Function CalculateCompositePoints(score As Score) As Integer
        Return score.Points
    End Function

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

Public Class RulesJudoFreestyleJuniors15
    Inherits RulesJudoFreestyle

    Public Sub New()
        MyBase.New()
        Description = "Judo - Freestyle (Juniors under 16)"
        Layout = Enums.ScoreSystem.FreeStyleJudoJuniors
        ' This turns ippon by pin back on for juniors, reversing the freestyle parent's False.
        CanGetIpponByOsaekomi = True
        MaxAge = 15
        ArmBarsAllowed = False
    End Sub

End Class

Public Class RulesJudoFreestyleJuniors12
    Inherits RulesJudoFreestyleJuniors15

    Public Sub New()
        MyBase.New()
        Description = "Judo - Freestyle (Juniors under 13)"
        ' These repeat the under-16 parent's values, so only MaxAge and ChokesAllowed change at
        ' this level.
        CanGetIpponByOsaekomi = True
        MaxAge = 12
        ArmBarsAllowed = False
        ChokesAllowed = False
    End Sub

End Class
