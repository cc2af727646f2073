''' <summary>
''' Tomiki aikido is scored in ippon, waza-ari, yuko and tsuki-ari, with four shidos for
''' hansoku-make. There are no holds, so no osaekomi timer.
''' </summary>
Public Class RulesTomikiAkido
    Inherits RulesBase

    Public Sub New()
        MyBase.New(Enums.ScoreSystem.TomikiAkido, "Aikido - Tomiki")
        Family = "Aikido"
        MatchTime = TimeSpan.FromMinutes(2)
        TieBreakerRoundTime = TimeSpan.FromMinutes(1)
        UsesTsukiAri = True
        UsesOsaekomiTimer = False
        CanGetIpponByOsaekomi = False
        NumberOfShidosForHansakuMake = 4
        ChokesAllowed = False
    End Sub

End Class
