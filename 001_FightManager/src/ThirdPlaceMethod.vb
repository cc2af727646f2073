''' <summary>
''' Only FightForIt holds a bout; the other choices settle third place by score.
''' </summary>
Public Enum ThirdPlaceMethod
    FightForIt                  'Fight for 3rd place
    CompositeScore              'Use composite score to determine 3rp and 4th place?
    AwardTwoThirdPlaceScores    'Give each third place an equal score so they are tied. Either of them naturally take 3rd place
    None                        'No 3rd or 4th place fight. All competitors involved in cutoff are given the same 3rd place score
End Enum
