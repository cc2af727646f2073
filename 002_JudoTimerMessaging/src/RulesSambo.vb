''' <summary>
''' Sambo is scored in points with advantages as the tie breaker. A hold earns 2 points at
''' OsaekomiWazaAriTime and 2 more at OsaekomiIpponTime; it never wins the match outright.
''' </summary>
Public Class RulesSambo
    Inherits RulesBase

    Public Sub New()
        MyBase.New(Enums.ScoreSystem.Sambo, "Sambo")
        Family = "Sambo"
        MatchTime = TimeSpan.FromMinutes(5)
        TieBreakerRoundTime = TimeSpan.FromMinutes(1)
        UsesAdvantage = True
        UsesPointsBelowIppon = True
        UsesYuko = False
        OsaekomiWazaAriTime = TimeSpan.FromSeconds(10)
        OsaekomiIpponTime = TimeSpan.FromSeconds(20)
        CanGetIpponByOsaekomi = False
        WazaAriAwaseteIpponEndsMatch = False
        NumberOfShidosForHansakuMake = 3
        ChokesAllowed = False
        LegLocksAllowed = True
    End Sub

End Class
