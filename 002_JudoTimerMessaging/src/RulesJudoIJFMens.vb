''' <summary>
''' Defines IJF judo rules for men and women. The women's class runs the men's constructor first,
''' then shortens the match and tie-breaker and switches the gender restriction.
''' </summary>
Public Class RulesJudoIJFMens
    Inherits RulesBase

    Public Sub New()
        MyBase.New(Enums.ScoreSystem.Judo, "Judo - IJF Men")
        Family = "Judo - IJF"
        MatchTime = TimeSpan.FromMinutes(5)
        ' Scores and shidos carry into golden score instead of being cleared.
        ResetScoresOnGoldenScoreRound = False
        ResetShidoOnGoldenScoreRound = False
        NumberOfLegGrabsForHansakuMake = 0
        NumberOfShidosForHansakuMake = 4
        TieBreakerRoundTime = TimeSpan.FromMinutes(3)
        Gender = Enums.GenderAllowed.Male
    End Sub
End Class

Public Class RulesJudoIJFWomens
    Inherits RulesJudoIJFMens

    Public Sub New()
        MyBase.New()
        Description = "Judo - IJF Women"
        MatchTime = TimeSpan.FromMinutes(4)
        TieBreakerRoundTime = TimeSpan.FromMinutes(2)
        Gender = Enums.GenderAllowed.Female
    End Sub
End Class
