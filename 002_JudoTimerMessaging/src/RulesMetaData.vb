' Wraps one RulesBase object so a property grid can edit it, adding display names, descriptions
' and categories to each property. Every property reads straight from the wrapped rules and writes
' straight back to it, and nothing is cached here. A few properties convert on the way through:
' match and tie-breaker lengths go between TimeSpan and an "m:ss" string, osaekomi durations
' between TimeSpan and whole seconds, and the layout between the rules' ScoreSystem and the nested
' LayoutFormat enum. Some setters then call RaiseLayoutChanged, RaiseMatchTimeChanged or
' RaiseRulesChanged on the rules object so listeners learn of the edit; the rest change the value
' silently.
Imports JudoTimer.Messaging.Enums
Imports System.ComponentModel
Imports MyControls

''' <summary>
''' A class for holding the rules meta-data to make it easier to serialize and so we can use alternate labels for the enumeration of layouts.
''' </summary>
Public Class RulesMetaData
    Inherits GlobalizedObject


    'Keep track of the real underlying RulesBase object
    Private mRules As RulesBase

    'A constuctor that wraps up a RulesBase object so we can access it.
    Public Sub New(ByVal rules As RulesBase)
        ' The reference is stored without a check, so passing Nothing only fails later, with a
        ' NullReferenceException on the first property read or write. Every property below goes
        ' through this one field.
        mRules = rules
    End Sub

    'Properties that map directly to rules
    <DisplayName("Name"), _
     Description("A short description of this set of rules.  This is what shows on the drop-down where you pick which rules to use.")> _
    Public Property Misc02_Description() As String
        <DebuggerStepThrough()> Get
            ' DebuggerStepThrough on these one-line getters makes the debugger step over them
            ' instead of into them when tracing code that reads the grid.
            Return mRules.Description
        End Get
        Set(ByVal value As String)
            ' No notification follows a description change, unlike the layout, time and scoring
            ' setters further down.
            mRules.Description = value
        End Set
    End Property

    <DisplayName("Family"), _
     Description("Rules family.  Rules within the same family differ my differ based on age, gender or rank.")> _
    Public Property Misc03_Family() As String
        <DebuggerStepThrough()> Get
            Return mRules.Family
        End Get
        Set(ByVal value As String)
            ' The family string is passed through as given, with no trimming or validation.
            mRules.Family = value
        End Set
    End Property

    ''' <summary>
    ''' Conversion to and from ScoreSystem is by numeric value. A LayoutFormat member therefore only
    ''' stands for the intended layout while its number equals that of the matching ScoreSystem
    ''' member.
    ''' </summary>
    <DisplayName("Layout"), _
     Description("The layout of the scoreboard.")> _
    Public Property Misc05_Layout() As LayoutFormat
        <DebuggerStepThrough()> Get
            ' FreeStyleJudoJuniors has no LayoutFormat member of its own, so it is shown as
            ' FreeStyleJudo. Writing that shown value back stores ScoreSystem.FreeStyleJudo, so
            ' the juniors variant cannot be chosen through this property.
            If mRules.Layout = Enums.ScoreSystem.FreeStyleJudoJuniors Then
                Return LayoutFormat.FreeStyleJudo
            Else
                ' Every other ScoreSystem value is cast by number. A value with no LayoutFormat
                ' counterpart comes back as an unnamed enum value rather than an error, because
                ' CType between enums does no range check.
                Return CType(mRules.Layout, LayoutFormat)
            End If
        End Get
        Set(ByVal value As LayoutFormat)
            ' The cast is by number again: choosing Sambo (4) stores the ScoreSystem value 4.
            mRules.Layout = CType(value, Enums.ScoreSystem)
            ' The layout is assigned before the notification, so handlers reading mRules.Layout
            ' see the new value.
            mRules.RaiseLayoutChanged()
        End Set
    End Property

    ''' <summary>
    ''' The doubled quotes in the literal produce real quote marks, so the grid label reads "No Gi"
    ''' Matches Allowed.
    ''' </summary>
    <DisplayName("""No Gi"" Matches Allowed"), _
     Description("Some matches may be fought with a gi and some without.")> _
    Public Property Misc06_NoGi() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.NoGiMatchesAllowed
        End Get
        Set(ByVal value As Boolean)
            mRules.NoGiMatchesAllowed = value
            ' A no-gi change is reported through the layout notification rather than the general
            ' rules one, so it reaches the same handlers as a new layout.
            mRules.RaiseLayoutChanged()
        End Set
    End Property

    <DisplayName("Match length"), _
     Description("The default length of a match or round (mm:ss)")> _
    Public Property Misc07_MatchTime() As String
        <DebuggerStepThrough()> Get

            ' Builds minutes, a colon and seconds padded to two digits. A four-minute match shows
            ' "4:00", and two minutes five seconds shows "2:05". Minutes are not padded.
            Return mRules.MatchTime.Minutes.ToString + ":" + mRules.MatchTime.Seconds.ToString("00")

        End Get
        Set(ByVal value As String)
            ' The "00:" prefix makes the user's "m:ss" text read as hours:minutes:seconds. "4:00"
            ' becomes "00:4:00", which is four minutes; without the prefix it would parse as four
            ' hours. Text that TimeSpan.Parse cannot read throws FormatException before the
            ' assignment, so the rules keep their old time.
            mRules.MatchTime = TimeSpan.Parse("00:" + value)
            ' This is reached only after a successful parse and assignment, so listeners never
            ' hear about a rejected entry.
            mRules.RaiseMatchTimeChanged()
        End Set
    End Property

    <DisplayName("Number of rounds"), _
     Description("Number of regular rounds (jiu-jitsu only)")> _
    Public Property Misc07_NumberOfRounds() As Integer
        <DebuggerStepThrough()> Get
            ' The round count is passed through unchanged; no lower bound is applied here.
            Return mRules.NumberOfRounds
        End Get
        Set(ByVal value As Integer)
            mRules.NumberOfRounds = value
            ' A new round count is announced as a general rules change rather than a match-time
            ' change.
            mRules.RaiseRulesChanged()
        End Set
    End Property

    <DisplayName("Tie-breaker round if necessary"), _
     Description("True if an extra round is played if the score is tied at the end of regulation time.")> _
    Public Property Misc08_UsesGoldenScoreTime() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.UsesGoldenScoreTime
        End Get
        Set(ByVal value As Boolean)
            ' Only the flag is stored; the tie-breaker length below is kept whether or not
            ' tie-breakers are enabled.
            mRules.UsesGoldenScoreTime = value
        End Set
    End Property

    <DisplayName("Tie-breaker round length"), _
     Description("The length of a tie-breaker round (mm:ss) (set to 00:00 for unlimited as per IJF 2013 rules)")> _
    Public Property Misc09_TieBreakerRoundTime() As String
        <DebuggerStepThrough()> Get

            ' Uses the same "m:ss" format as the match length, so a zero TimeSpan shows as "0:00".
            Return mRules.TieBreakerRoundTime.Minutes.ToString + ":" + mRules.TieBreakerRoundTime.Seconds.ToString("00")

        End Get
        Set(ByVal value As String)
            ' Uses the same "00:" prefix, so "1:30" stores 90 seconds and "0:00" stores
            ' TimeSpan.Zero. Unlike the match length, no change event follows.
            mRules.TieBreakerRoundTime = TimeSpan.Parse("00:" + value)
        End Set
    End Property
    <DisplayName("Tie-breaker round is sudden death"), _
     Description("True if any score during a tie-breaker round ends the match.")> _
    Public Property Misc11_GoldenScoreIsSuddenDeath() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.GoldenScoreRoundIsSuddenDeath
        End Get
        Set(ByVal value As Boolean)
            ' The sudden-death flag is stored on its own; it does not change UsesGoldenScoreTime.
            mRules.GoldenScoreRoundIsSuddenDeath = value
        End Set
    End Property

    <Description("True if pins are timed (judo), false if not (jiu-jitsu)"), _
     DisplayName("Uses Osaekomi"), _
     Category("Osaekomi Times")> _
    Public Property OsaekomiTimes01_UsesOsaekomiTimer() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.UsesOsaekomiTimer
        End Get
        Set(ByVal value As Boolean)
            ' Turning the osaekomi timer off leaves the individual pin durations below untouched,
            ' so they are still there if it is turned back on.
            mRules.UsesOsaekomiTimer = value
        End Set
    End Property

    'Make sure you make these data member names match the defaults
    <Description("The duration (in seconds) that a player has to hold a pin for ippon (if osaekomi is being used)"), _
     DisplayName("Osaekomi Ippon seconds"), _
     Category("Osaekomi Times")> _
    Public Property OsaekomiTimes01_IpponSeconds() As Integer
        <DebuggerStepThrough()> Get
            ' Returns the Seconds component of the stored TimeSpan, so a value set to 20 reads
            ' back as 20.
            Return mRules.OsaekomiIpponTime.Seconds
        End Get
        Set(ByVal value As Integer)
            ' Whole seconds become a TimeSpan: 20 stores 00:00:20.
            mRules.OsaekomiIpponTime = TimeSpan.FromSeconds(value)
        End Set
    End Property

    <Description("The duration (in seconds) that a player has to hold a pin for waza-ari (if osaekomi is being used)"), _
     DisplayName("Osaekomi Waza-ari seconds"), _
     Category("Osaekomi Times")> _
    Public Property OsaekomiTimes02_WazaAriSeconds() As Integer
        <DebuggerStepThrough()> Get
            ' Returns the Seconds component, the same way as the ippon time.
            Return mRules.OsaekomiWazaAriTime.Seconds
        End Get
        Set(ByVal value As Integer)
            ' Same seconds-to-TimeSpan conversion as the ippon time: 10 stores 00:00:10.
            mRules.OsaekomiWazaAriTime = TimeSpan.FromSeconds(value)
        End Set
    End Property

    <Description("The duration (in seconds) that a player has to hold a pin for yuko (if osaekomi and yuko are being used)"), _
     DisplayName("Osaekomi Yuko seconds"), _
     Category("Osaekomi Times")> _
    Public Property OsaekomiTimes04_YukoSeconds() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.OsaekomiYukoTime.Seconds
        End Get
        Set(ByVal value As Integer)
            ' The yuko pin time is stored even when yuko itself is switched off.
            mRules.OsaekomiYukoTime = TimeSpan.FromSeconds(value)
        End Set
    End Property

    <Description("The duration (in seconds) that a player has to hold a pin for koka (if osaekomi and koka are being used)"), _
    DisplayName("Osaekomi Koka seconds"), _
    Category("Osaekomi Times")> _
    Public Property OsaekomiTimes05_KokaSeconds() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.OsaekomiKokaTime.Seconds
        End Get
        Set(ByVal value As Integer)
            ' The koka pin time is stored even when koka itself is switched off.
            mRules.OsaekomiKokaTime = TimeSpan.FromSeconds(value)
        End Set
    End Property

    <Description("True if koka score is available (only usable in freestyle judo now, where it converts to points)."), _
     DisplayName("Uses Koka"), _
     Category("Scores")> _
    Public Property Scores01_UsesKoka() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.UsesKoka
        End Get
        <DebuggerStepThrough()> Set(ByVal value As Boolean)
            ' The koka flag is stored without raising a rules change, unlike the yuko, advantage
            ' and penalty flags that follow.
            mRules.UsesKoka = value
        End Set
    End Property

    <Description("True if the score of yuko still exists.  False if it has been eliminated."), _
     DisplayName("Uses Yuko"), _
     Category("Scores")> _
    Public Property Scores02_UsesYuko() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.UsesYuko
        End Get
        <DebuggerStepThrough()> Set(ByVal value As Boolean)
            ' The setter here, like the advantage and penalty setters, is also marked
            ' DebuggerStepThrough, so the debugger steps over the store and the notification
            ' together.
            mRules.UsesYuko = value
            ' Raised after the store. The other setters that raise a rules change are the round
            ' count, advantage, penalties and the shido limit.
            mRules.RaiseRulesChanged()
        End Set
    End Property

    <Description("True if advantage points are used.  Jiu-jitsu uses this."), _
         DisplayName("Uses Advantage"), _
         Category("Scores")> _
    Public Property Scores03_UsesAdvantage() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.UsesAdvantage
        End Get
        <DebuggerStepThrough()> Set(ByVal value As Boolean)
            mRules.UsesAdvantage = value
            ' Stored first, then announced, so handlers read the new advantage setting.
            mRules.RaiseRulesChanged()
        End Set
    End Property

    <Description("True if penalties are used."), _
       DisplayName("Uses Penalties"), _
       Category("Scores")> _
    Public Property Scores04_UsesPenalties() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.UsesPenalties
        End Get
        <DebuggerStepThrough()> Set(ByVal value As Boolean)
            mRules.UsesPenalties = value
            ' Stored first, then announced, so handlers read the new penalty setting.
            mRules.RaiseRulesChanged()
        End Set
    End Property


    <Description("If true, a shido awards points to the other compeititor. IJF rules changed this to false in 2013"), _
      DisplayName("Penalty (shido) awards points to opponant"), _
      Category("Scores")> _
    Public Property Scores06_PenaltyAwardsPointsToOpponant() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.PenaltyAwardsPointsToOpponant
        End Get
        <DebuggerStepThrough()> Set(ByVal value As Boolean)
            ' The flag is stored with no notification, so a change takes effect only where the
            ' rules are next read.
            mRules.PenaltyAwardsPointsToOpponant = value
        End Set
    End Property

    <Description("True if points should be reset when starting a golden score round.  False to have points carry over."), _
      DisplayName("Clear scores on golden score"), _
      Category("Scores")> _
    Public Property Scores07_ResetScoresOnGoldenScoreRound() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.ResetScoresOnGoldenScoreRound
        End Get
        Set(ByVal value As Boolean)
            ' Score and shido resets are separate flags, so either can carry over into golden
            ' score while the other is cleared.
            mRules.ResetScoresOnGoldenScoreRound = value
        End Set
    End Property
    <Description("Automatically award score after osaekomi toketta."), _
      DisplayName("Auto award scores on toketta"), _
      Category("Scores")> _
    Public Property Scores08_AutoAwardScoresOnToketta() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.AutoAwardScoreOnToketta
        End Get
        Set(ByVal value As Boolean)
            ' The toketta auto-award flag is stored on its own, independent of the osaekomi timer
            ' flag above.
            mRules.AutoAwardScoreOnToketta = value
        End Set
    End Property

    <Description("True if shido (penalties) should be reset when starting a golden score round.  False to have shidos carry over."), _
      DisplayName("Clear shidos on golden score"), _
      Category("Scores")> _
    Public Property Scores08_ResetShidoOnGoldenScoreRound() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.ResetShidoOnGoldenScoreRound
        End Get
        Set(ByVal value As Boolean)
            ' Paired with the score reset above; setting this one leaves that one as it was.
            mRules.ResetShidoOnGoldenScoreRound = value
        End Set
    End Property

    <Description("True if player can score an ippon by pinning for a set period of time."), _
      DisplayName("Can get ippon by osaekomi"), _
      Category("Scores")> _
    Public Property Scores08_CanGetIpponByOsaekomi() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.CanGetIpponByOsaekomi
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored without touching UsesOsaekomiTimer or the ippon pin time.
            mRules.CanGetIpponByOsaekomi = value
        End Set
    End Property

    <Description("If true, an ippon will stop the clock."), _
     DisplayName("Ippon stops clock"), _
     Category("Scores")> _
    Public Property Scores09_IpponStopsClock() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.IpponStopsClock
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored with no notification.
            mRules.IpponStopsClock = value
        End Set
    End Property

    <Description("If true, you can get more than one ippon."), _
     DisplayName("Can get more than one ippon"), _
     Category("Scores")> _
    Public Property Scores10_CanGetMoreThanOneIppon() As Boolean
        <DebuggerStepThrough()> Get
            ' Reads CanHaveMoreThanOneIppon on the rules object; the wrapper property uses a
            ' different name for the same value.
            Return mRules.CanHaveMoreThanOneIppon
        End Get
        Set(ByVal value As Boolean)
            mRules.CanHaveMoreThanOneIppon = value
        End Set
    End Property

    <DisplayName("Number of Waza-Ari for Waza-Ari Awaseti Ippon"), _
   Description("The number of Waza-Ari needed for 'Waza-Ari Awaseti Ippon'."), _
   Category("Scores")> _
    Public Property Scores11_NumberOfWazaAriForAwasetiIppon() As Integer
        Get
            ' This getter has no DebuggerStepThrough attribute, so the debugger does step into it.
            Return mRules.NumberOfWazaAriForAwasetiIppon
        End Get
        Set(ByVal value As Integer)
            ' The count is stored with no notification, unlike the shido limit below.
            mRules.NumberOfWazaAriForAwasetiIppon = value
        End Set
    End Property

    <Description("True if multiple waza-aris combine to ends the match."), _
     DisplayName("Waza-Ari Awaseti Ippon ends match"), _
     Category("Scores")> _
    Public Property Scores12_WazaAriAwaseteIpponEndsMatch() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.WazaAriAwaseteIpponEndsMatch
        End Get
        Set(ByVal value As Boolean)
            ' This flag and the count above are independent; changing either leaves the other
            ' unchanged.
            mRules.WazaAriAwaseteIpponEndsMatch = value
        End Set
    End Property

    <Description("Controls whether Waza-Ari Awaseti Ippon should be shown as an ippon or multiple waza-ari.  In either case, the status will show 'Waza-Ari Awaseti Ippon'."), _
     DisplayName("Promote Waza-Ari Awaseti Ippon to Ippon"), _
     Category("Scores")> _
    Public Property Scores13_PromoteWazaAriAwasetiIpponToIppon() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.PromoteWazaAriAwasetiIpponToIppon
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored with no notification.
            mRules.PromoteWazaAriAwasetiIpponToIppon = value
        End Set
    End Property

    <DisplayName("Number of Shidos for Hansaku Make"), _
    Description("The maximum number of Shidos (penalties) that can be recieved before Hansaku-Make"), _
    Category("Scores")> _
    Public Property Scores14_NumberOfShidosForHansakuMake() As Integer
        Get
            Return mRules.NumberOfShidosForHansakuMake
        End Get
        Set(ByVal value As Integer)
            ' Stored before the rules change is raised, so handlers see the new limit.
            mRules.NumberOfShidosForHansakuMake = value

            'Set value effected score options
            mRules.RaiseRulesChanged()
        End Set
    End Property

    <DisplayName("Number of Leg-grabs for Hansaku Make"), _
    Description("The maximum number of leg-grab penalties that can be recieved before Hansaku-Make"), _
    Category("Scores")> _
    Public Property Scores15_NumberOfLegGrabsForHansakuMake() As Integer
        Get
            Return mRules.NumberOfLegGrabsForHansakuMake
        End Get
        Set(ByVal value As Integer)
            ' The leg-grab limit is stored without any notification, unlike the shido limit above.
            mRules.NumberOfLegGrabsForHansakuMake = value
        End Set
    End Property

    <Description("True if scores below ippon are awarded as cumulative points (freestyle judo)."), _
     DisplayName("Uses points below ippon"), _
     Category("Points")> _
    Public Property z01_UsesPointsBelowIppon() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.UsesPointsBelowIppon
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored without changing any of the point values below.
            mRules.UsesPointsBelowIppon = value
        End Set
    End Property

    <Description("Points for an Ippon. Used in calculating scores for round-robin."), _
     DisplayName("Ippon points"), _
     Category("Points")> _
        Public Property z02_IpponPoints() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.IpponPoints
        End Get
        Set(ByVal value As Integer)
            ' Point values are stored exactly as entered, with no notification and no check
            ' against the other point values.
            mRules.IpponPoints = value
        End Set
    End Property

    <Description("Points for a Waza-Ari. Used in calculating scores for round-robin."), _
     DisplayName("Waza-Ari points"), _
     Category("Points")> _
        Public Property z02_WazaAriPoints() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.WazaAriPoints
        End Get
        Set(ByVal value As Integer)
            ' Stored as entered, like the ippon points.
            mRules.WazaAriPoints = value
        End Set
    End Property

    <Description("Points for a Yuko. Used in calculating scores for round-robin."), _
     DisplayName("Yuko points"), _
     Category("Points")> _
        Public Property z03_YukoPoints() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.YukoPoints
        End Get
        Set(ByVal value As Integer)
            ' Stored as entered, even when yuko is switched off.
            mRules.YukoPoints = value
        End Set
    End Property

    <Description("Points for a Koka. Used in calculating scores for round-robin."), _
     DisplayName("Koka points"), _
     Category("Points")> _
        Public Property z04_KokaPoints() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.KokaPoints
        End Get
        Set(ByVal value As Integer)
            ' Stored as entered, even when koka is switched off.
            mRules.KokaPoints = value
        End Set
    End Property

    <Description("Points for a Yusei Gachi (judge's decision). For use when comparing scores for round-robin."), _
     DisplayName("Yusei-Gachi points"), _
     Category("Points")> _
        Public Property z04_YuseiGachiPoints() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.YuseiGachiPoints
        End Get
        Set(ByVal value As Integer)
            ' Stored as entered, like the other point values.
            mRules.YuseiGachiPoints = value
        End Set
    End Property

    <Description("Gender that these rules apply to.  Can be Male, Female or Both."), _
     DisplayName("Gender"), _
     Category("Restrictions")> _
    Public Property z01_Gender() As GenderAllowed
        <DebuggerStepThrough()> Get
            Return mRules.Gender
        End Get
        Set(ByVal value As GenderAllowed)
            ' The GenderAllowed value is passed straight through to the rules object.
            mRules.Gender = value
        End Set
    End Property

    <Description("Rank that these rules apply to.  Can be Novice, Advanced or Both."), _
     DisplayName("Rank"), _
     Category("Restrictions")> _
    Public Property z01_Rank() As RankAllowed
        <DebuggerStepThrough()> Get
            Return mRules.Rank
        End Get
        Set(ByVal value As RankAllowed)
            ' The RankAllowed value is passed straight through to the rules object.
            mRules.Rank = value
        End Set
    End Property

    <Description("Minimum age for which these rules apply (0 if no minimum)"), _
     DisplayName("Minimum age"), _
     Category("Restrictions")> _
    Public Property z02_MinAge() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.MinAge
        End Get
        Set(ByVal value As Integer)
            ' Stored as entered; nothing here compares it with the maximum age.
            mRules.MinAge = value
        End Set
    End Property

    <Description("Maximum age for which these rules apply (100 if no limit. And if you have somebody over 100 competing, tell them good luck!)"), _
      DisplayName("Maximum age"), _
      Category("Restrictions")> _
    Public Property z03_MaxAge() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.MaxAge
        End Get
        Set(ByVal value As Integer)
            mRules.MaxAge = CType(value, GenderAllowed)
        End Set
    End Property

    <Description("True if chokes are allowed"), _
      DisplayName("Chokes allowed"), _
     Category("Restrictions")> _
    Public Property z05_Chokes() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.ChokesAllowed
        End Get
        Set(ByVal value As Boolean)
            ' The chokes flag and its minimum age are separate settings; setting one leaves the
            ' other as it was.
            mRules.ChokesAllowed = value
        End Set
    End Property

    <Description("Minimum competitor age to allow chokes"), _
      DisplayName("Minimum Age for chokes"), _
     Category("Restrictions")> _
    Public Property z05_ChokesMinAge() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.MinimumAgeForChokes
        End Get
        Set(ByVal value As Integer)
            ' Stored as entered, whether or not chokes are allowed.
            mRules.MinimumAgeForChokes = value
        End Set
    End Property

    <Description("True if arm-bars are allowed"), _
      DisplayName("Arm-bars allowed"), _
     Category("Restrictions")> _
    Public Property z06_ArmBars() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.ArmBarsAllowed
        End Get
        Set(ByVal value As Boolean)
            ' Independent of the arm-bar minimum age below.
            mRules.ArmBarsAllowed = value
        End Set
    End Property

    <Description("Minimum competitor age to allow arm-bars"), _
      DisplayName("Minimum Age for Arm-bars"), _
     Category("Restrictions")> _
    Public Property z06_ArmBarsMinAge() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.MinimumAgeForArmLocks
        End Get
        Set(ByVal value As Integer)
            ' Writes MinimumAgeForArmLocks on the rules object; the wrapper property uses a
            ' different name for it.
            mRules.MinimumAgeForArmLocks = value
        End Set
    End Property

    <Description("True if leg-locks are allowed"), _
      DisplayName("Leg-locks allowed"), _
     Category("Restrictions")> _
    Public Property z07_LegLocks() As Boolean
        <DebuggerStepThrough()> Get
            Return mRules.LegLocksAllowed
        End Get
        Set(ByVal value As Boolean)
            ' Independent of the leg-lock minimum age below.
            mRules.LegLocksAllowed = value
        End Set
    End Property

    <Description("Minimum competitor age to allow leg locks"), _
      DisplayName("Minimum Age for leg locks"), _
     Category("Restrictions")> _
    Public Property z07_LegLocksMinAge() As Integer
        <DebuggerStepThrough()> Get
            Return mRules.MinimumAgeForLegLocks
        End Get
        Set(ByVal value As Integer)
            ' Stored as entered, whether or not leg-locks are allowed.
            mRules.MinimumAgeForLegLocks = value
        End Set
    End Property

    <Description("Hansoku-Make (Disqualified from this match only)"), _
        DisplayName("Hansoku-Make"), _
          Category("Text")> _
    Public Property t01_HansokuMake4Shidos() As String
        <DebuggerStepThrough()> Get
            Return mRules.TextHansakuMake4Shidos
        End Get
        Set(ByVal value As String)
            ' The text properties in this category pass strings through unchanged and raise no
            ' notification.
            mRules.TextHansakuMake4Shidos = value
        End Set
    End Property

    <Description("Hansoku-Make (Direct, disqualified from whole tournament)"), _
        DisplayName("Hansoku-Make (Direct)"), _
          Category("Text")> _
    Public Property t02_HansokuMakeDirect() As String
        <DebuggerStepThrough()> Get
            Return mRules.TextHansakuMakeDirect
        End Get
        Set(ByVal value As String)
            mRules.TextHansakuMakeDirect = value
        End Set
    End Property

    <Description("Win due to opponent getting Hansoku-Make"), _
        DisplayName("Hansoku-Gachi"), _
          Category("Text")> _
    Public Property t03_HansokuGachi() As String
        <DebuggerStepThrough()> Get
            Return mRules.TextHansokuGachi
        End Get
        Set(ByVal value As String)
            mRules.TextHansokuGachi = value
        End Set
    End Property

    <Description("Win by forfeit or default before the match"), _
       DisplayName("Fusen-Gachi"), _
         Category("Text")> _
    Public Property t04_FusenGachi() As String
        <DebuggerStepThrough()> Get
            Return mRules.TextFusenGachi
        End Get
        Set(ByVal value As String)
            mRules.TextFusenGachi = value
        End Set
    End Property

    <Description("Win by withdrawal of injured opponent"), _
      DisplayName("Kiken-Gachi"), _
        Category("Text")> _
    Public Property t05_KikenGachi() As String
        <DebuggerStepThrough()> Get
            Return mRules.TextKikenGachi
        End Get
        Set(ByVal value As String)
            mRules.TextKikenGachi = value
        End Set
    End Property

    <Description("Win by judge's decision"), _
     DisplayName("Yusei-Gachi"), _
       Category("Text")> _
    Public Property t06_YuseiGachi() As String
        <DebuggerStepThrough()> Get
            Return mRules.TextYuseiGachi
        End Get
        Set(ByVal value As String)
            mRules.TextYuseiGachi = value
        End Set
    End Property

    <Description("Score tied - draw"), _
    DisplayName("Hiki-Wake"), _
      Category("Text")> _
    Public Property t07_HikiWake() As String
        <DebuggerStepThrough()> Get
            Return mRules.TextHikiWake
        End Get
        Set(ByVal value As String)
            mRules.TextHikiWake = value
        End Set
    End Property

    'A dictionary impact for a bunch of rules
    <Description("Other label overrides"), _
    DisplayName("Label Overrides"), _
      Category("Text")> _
    Public Property t08_LabelOverrides() As Dictionary(Of String, String)
        Get
            Return mRules.TextOverrides
        End Get
        Set(ByVal value As Dictionary(Of String, String))
            ' Assigning replaces the whole dictionary on the rules object rather than merging
            ' entries, and no event follows.
            mRules.TextOverrides = value
        End Set
    End Property

    ''' <summary>
    ''' The attached ResourceEnumConverter is the type converter used for this enum wherever
    ''' TypeDescriptor conversion applies, such as a property grid.
    ''' </summary>
    <TypeConverter(GetType(ResourceEnumConverter))>
    Public Enum LayoutFormat
        ''' <summary>
        ''' Each Description attribute supplies a member's label, such as "Jiu Jitsu" for JiuJitsu.
        ''' </summary>
        <Description("Judo")> Judo = 0
        <Description("Jiu Jitsu")> JiuJitsu = 1
        <Description("Freestyle Judo")> FreeStyleJudo = 2
        ''' <summary>
        ''' Values are explicit because Misc05_Layout casts them to and from ScoreSystem by number.
        ''' Sambo is 4, and no member uses 3.
        ''' </summary>
        <Description("Sambo")> Sambo = 4
    End Enum

End Class
