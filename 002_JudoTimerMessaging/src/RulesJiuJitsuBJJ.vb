''' <summary>
''' Sets up a BJJ jiu-jitsu rule set with five-minute matches, no pin timer, and penalties switched
''' off, and gives its own result wording. All scoring and winner logic is inherited unchanged.
''' </summary>
Public Class RulesJiuJitsuBJJ
    Inherits RulesBase

    Public Sub New()
        MyBase.New(Enums.ScoreSystem.JiuJitsu, "Jiu Jitsu (BJJ)")
        MatchTime = TimeSpan.FromMinutes(5)
        UsesOsaekomiTimer = False
        LegLocksAllowed = True
        UsesAdvantage = True
        GoldenScoreRoundIsSuddenDeath = False
        UsesYuko = False
        CanGetIpponByOsaekomi = False
        WazaAriAwaseteIpponEndsMatch = False
        Family = "Jiu Jitsu"
        NoGiMatchesAllowed = True
        UsesPenalties = False

        ' These replace the judo result terms with jiu-jitsu wording, one per result type.
        TextHansakuMake4Shidos = "Lose by Penalties"
        TextHansakuMakeDirect = "Disqualified"
        TextHansokuGachi = "Winner"
        TextKikenGachi = "Oponnent Withdrew"
        TextYuseiGachi = "Winner by Decision"
        TextHikiWake = "Tie"
        TextFusenGachi = "Win by Forfit"
    End Sub

End Class
