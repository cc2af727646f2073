Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class PropertiesAndEnums
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("JudoTimer.PropertiesAndEnums", GetType(PropertiesAndEnums).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property Category_Colors() As String
            Get
                Return ResourceManager.GetString("Category_Colors", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Display() As String
            Get
                Return ResourceManager.GetString("Category_Display", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Keyboard() As String
            Get
                Return ResourceManager.GetString("Category_Keyboard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Network() As String
            Get
                Return ResourceManager.GetString("Category_Network", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Osaekom_Times() As String
            Get
                Return ResourceManager.GetString("Category_Osaekom_Times", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Points() As String
            Get
                Return ResourceManager.GetString("Category_Points", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Restrictions() As String
            Get
                Return ResourceManager.GetString("Category_Restrictions", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Scores() As String
            Get
                Return ResourceManager.GetString("Category_Scores", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Category_Sound() As String
            Get
                Return ResourceManager.GetString("Category_Sound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_Advantage() As String
            Get
                Return ResourceManager.GetString("ControlID_Advantage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_Ippon() As String
            Get
                Return ResourceManager.GetString("ControlID_Ippon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_Koka() As String
            Get
                Return ResourceManager.GetString("ControlID_Koka", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_MatchTime() As String
            Get
                Return ResourceManager.GetString("ControlID_MatchTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_OsaekomiTime() As String
            Get
                Return ResourceManager.GetString("ControlID_OsaekomiTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_Score() As String
            Get
                Return ResourceManager.GetString("ControlID_Score", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_Shido() As String
            Get
                Return ResourceManager.GetString("ControlID_Shido", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_WazaAri() As String
            Get
                Return ResourceManager.GetString("ControlID_WazaAri", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlID_Yuko() As String
            Get
                Return ResourceManager.GetString("ControlID_Yuko", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eAgeGroup_Adults() As String
            Get
                Return ResourceManager.GetString("eAgeGroup_Adults", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eAgeGroup_Kids() As String
            Get
                Return ResourceManager.GetString("eAgeGroup_Kids", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eAgeGroup_Seniors() As String
            Get
                Return ResourceManager.GetString("eAgeGroup_Seniors", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eBracketType_Best2OutOf3() As String
            Get
                Return ResourceManager.GetString("eBracketType_Best2OutOf3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eBracketType_DoubleElimination() As String
            Get
                Return ResourceManager.GetString("eBracketType_DoubleElimination", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eBracketType_Exhibition() As String
            Get
                Return ResourceManager.GetString("eBracketType_Exhibition", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eBracketType_RoundRobin() As String
            Get
                Return ResourceManager.GetString("eBracketType_RoundRobin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eBracketType_SingleElimination() As String
            Get
                Return ResourceManager.GetString("eBracketType_SingleElimination", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eBracketType_TeamVsTeam() As String
            Get
                Return ResourceManager.GetString("eBracketType_TeamVsTeam", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eErrorLevel_Critical() As String
            Get
                Return ResourceManager.GetString("eErrorLevel_Critical", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eErrorLevel_None() As String
            Get
                Return ResourceManager.GetString("eErrorLevel_None", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eErrorLevel_Warning() As String
            Get
                Return ResourceManager.GetString("eErrorLevel_Warning", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eGender_Female() As String
            Get
                Return ResourceManager.GetString("eGender_Female", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eGender_Male() As String
            Get
                Return ResourceManager.GetString("eGender_Male", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eGender_Mixed() As String
            Get
                Return ResourceManager.GetString("eGender_Mixed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eNameOrder_ByPreference() As String
            Get
                Return ResourceManager.GetString("eNameOrder_ByPreference", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eNameOrder_FirstLast() As String
            Get
                Return ResourceManager.GetString("eNameOrder_FirstLast", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eNameOrder_LastFirst() As String
            Get
                Return ResourceManager.GetString("eNameOrder_LastFirst", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eRankGeneral_Advanced() As String
            Get
                Return ResourceManager.GetString("eRankGeneral_Advanced", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eRankGeneral_AllRanks() As String
            Get
                Return ResourceManager.GetString("eRankGeneral_AllRanks", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eRankGeneral_Novice() As String
            Get
                Return ResourceManager.GetString("eRankGeneral_Novice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_DisqualifiedDueToPreviousHansokuMake() As String
            Get
                Return ResourceManager.GetString("eStatus_DisqualifiedDueToPreviousHansokuMake", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_FusenGachi() As String
            Get
                Return ResourceManager.GetString("eStatus_FusenGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_HansokuGachi() As String
            Get
                Return ResourceManager.GetString("eStatus_HansokuGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_HansokuMake4Shidos() As String
            Get
                Return ResourceManager.GetString("eStatus_HansokuMake4Shidos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_HansokuMakeDirect() As String
            Get
                Return ResourceManager.GetString("eStatus_HansokuMakeDirect", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_InjuredHolding() As String
            Get
                Return ResourceManager.GetString("eStatus_InjuredHolding", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_InjuredWithdrawn() As String
            Get
                Return ResourceManager.GetString("eStatus_InjuredWithdrawn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_KikenGachi() As String
            Get
                Return ResourceManager.GetString("eStatus_KikenGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_SogoGachi() As String
            Get
                Return ResourceManager.GetString("eStatus_SogoGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property eStatus_YuseiGachi() As String
            Get
                Return ResourceManager.GetString("eStatus_YuseiGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FightQueuePosition_InTheHole() As String
            Get
                Return ResourceManager.GetString("FightQueuePosition_InTheHole", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FightQueuePosition_OnDeck() As String
            Get
                Return ResourceManager.GetString("FightQueuePosition_OnDeck", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FightQueuePosition_OnTheMat() As String
            Get
                Return ResourceManager.GetString("FightQueuePosition_OnTheMat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FightQueuePosition_Test() As String
            Get
                Return ResourceManager.GetString("FightQueuePosition_Test", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GenderAllowed_Both() As String
            Get
                Return ResourceManager.GetString("GenderAllowed_Both", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GenderAllowed_Female() As String
            Get
                Return ResourceManager.GetString("GenderAllowed_Female", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GenderAllowed_Male() As String
            Get
                Return ResourceManager.GetString("GenderAllowed_Male", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property IndividualOrTeam_Individual() As String
            Get
                Return ResourceManager.GetString("IndividualOrTeam_Individual", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property IndividualOrTeam_Team() As String
            Get
                Return ResourceManager.GetString("IndividualOrTeam_Team", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LayoutEnum_FreeStyleJudo() As String
            Get
                Return ResourceManager.GetString("LayoutEnum_FreeStyleJudo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LayoutEnum_JiuJitsu() As String
            Get
                Return ResourceManager.GetString("LayoutEnum_JiuJitsu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LayoutEnum_Judo() As String
            Get
                Return ResourceManager.GetString("LayoutEnum_Judo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RankAllowed_Advanced() As String
            Get
                Return ResourceManager.GetString("RankAllowed_Advanced", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RankAllowed_Both() As String
            Get
                Return ResourceManager.GetString("RankAllowed_Both", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RankAllowed_Novice() As String
            Get
                Return ResourceManager.GetString("RankAllowed_Novice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc02_Description() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc02_Description", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc02_DescriptionDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc02_DescriptionDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc03_Family() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc03_Family", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc03_FamilyDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc03_FamilyDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc05_Layout() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc05_Layout", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc05_LayoutDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc05_LayoutDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc07_MatchTime() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc07_MatchTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc07_MatchTimeDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc07_MatchTimeDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc08_UsesGoldenScoreTime() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc08_UsesGoldenScoreTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc08_UsesGoldenScoreTimeDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc08_UsesGoldenScoreTimeDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc09_TieBreakerRoundTime() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc09_TieBreakerRoundTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc09_TieBreakerRoundTimeDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc09_TieBreakerRoundTimeDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc10_GoldenScoreIsSuddenDeath() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc10_GoldenScoreIsSuddenDeath", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Misc10_GoldenScoreIsSuddenDeathDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Misc10_GoldenScoreIsSuddenDeathDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes01_IpponSeconds() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes01_IpponSeconds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes01_IpponSecondsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes01_IpponSecondsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes01_UsesOsaekomiTimer() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes01_UsesOsaekomiTimer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes01_UsesOsaekomiTimerDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes01_UsesOsaekomiTimerDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes02_WazaAriSeconds() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes02_WazaAriSeconds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes02_WazaAriSecondsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes02_WazaAriSecondsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes04_YukoSeconds() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes04_YukoSeconds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes04_YukoSecondsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes04_YukoSecondsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes05_KokaSeconds() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes05_KokaSeconds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_OsaekomiTimes05_KokaSecondsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_OsaekomiTimes05_KokaSecondsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores01_UsesKoka() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores01_UsesKoka", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores01_UsesKokaDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores01_UsesKokaDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores02_UsesYuko() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores02_UsesYuko", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores02_UsesYukoDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores02_UsesYukoDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores03_UsesAdvantage() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores03_UsesAdvantage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores03_UsesAdvantageDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores03_UsesAdvantageDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores06_ResetScoresOnGoldenScoreRound() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores06_ResetScoresOnGoldenScoreRound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores06_ResetScoresOnGoldenScoreRoundDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores06_ResetScoresOnGoldenScoreRoundDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores07_CanGetIpponByOsaekomi() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores07_CanGetIpponByOsaekomi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores07_CanGetIpponByOsaekomiDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores07_CanGetIpponByOsaekomiDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores08_WazaAriAwaseteIpponEndsMatch() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores08_WazaAriAwaseteIpponEndsMatch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores08_WazaAriAwaseteIpponEndsMatchDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores08_WazaAriAwaseteIpponEndsMatchDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores09_Promote2WazaAriToIppon() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores09_Promote2WazaAriToIppon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_Scores09_Promote2WazaAriToIpponDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_Scores09_Promote2WazaAriToIpponDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z01_Gender() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z01_Gender", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z01_GenderDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z01_GenderDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z01_Rank() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z01_Rank", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z01_RankDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z01_RankDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z01_UsesPointsBelowIppon() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z01_UsesPointsBelowIppon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z01_UsesPointsBelowIpponDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z01_UsesPointsBelowIpponDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z02_MinAge() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z02_MinAge", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z02_MinAgeDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z02_MinAgeDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z02_WazaAriPoints() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z02_WazaAriPoints", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z02_WazaAriPointsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z02_WazaAriPointsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z03_MaxAge() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z03_MaxAge", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z03_MaxAgeDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z03_MaxAgeDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z03_YukoPoints() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z03_YukoPoints", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z03_YukoPointsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z03_YukoPointsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z04_KokaPoints() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z04_KokaPoints", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z04_KokaPointsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z04_KokaPointsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z05_Chokes() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z05_Chokes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z05_ChokesDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z05_ChokesDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z06_ArmBars() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z06_ArmBars", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z06_ArmBarsDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z06_ArmBarsDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z07_LegLocks() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z07_LegLocks", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RulesMetaData_z07_LegLocksDescription() As String
            Get
                Return ResourceManager.GetString("RulesMetaData_z07_LegLocksDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color00_Player1Background() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color00_Player1Background", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color00_Player1Text() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color00_Player1Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color01_Player2Background() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color01_Player2Background", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color01_Player2Text() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color01_Player2Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color02_MatchTimer() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color02_MatchTimer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color03_OsaekomiTimer() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color03_OsaekomiTimer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color04_Score() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color04_Score", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color05_DigitBackgrounds() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color05_DigitBackgrounds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color06_OffSegmentBrightness() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color06_OffSegmentBrightness", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color06_OffSegmentBrightnessDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color06_OffSegmentBrightnessDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color07_HighlightOpacity() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color07_HighlightOpacity", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Color07_HighlightOpacityDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Color07_HighlightOpacityDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Display_MPlayer1OnRight() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Display_MPlayer1OnRight", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Display_SecondaryDisplayMarginBottom() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Display_SecondaryDisplayMarginBottom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Display_SecondaryDisplayMarginLeft() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Display_SecondaryDisplayMarginLeft", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Display_SecondaryDisplayMarginRight() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Display_SecondaryDisplayMarginRight", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Display_SecondaryDisplayMarginTop() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Display_SecondaryDisplayMarginTop", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Display_SecondaryDisplayMonitor() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Display_SecondaryDisplayMonitor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Display_SPlayer1OnRight() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Display_SPlayer1OnRight", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_01a_StartStop() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_01a_StartStop", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_01a_StartStopDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_01a_StartStopDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_01b_StartStop2() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_01b_StartStop2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_01b_StartStop2Description() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_01b_StartStop2Description", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_02_Mate() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_02_Mate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_02_MateDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_02_MateDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_03a_StartStopOsaekomi() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_03a_StartStopOsaekomi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_03a_StartStopOsaekomiDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_03a_StartStopOsaekomiDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_03b_OsaekomiPlayer1() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_03b_OsaekomiPlayer1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_03b_OsaekomiPlayer1Description() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_03b_OsaekomiPlayer1Description", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_03c_OsaekomiPlayer2() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_03c_OsaekomiPlayer2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_03c_OsaekomiPlayer2Description() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_03c_OsaekomiPlayer2Description", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_04_OsaekomiToketa() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_04_OsaekomiToketa", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_04_OsaekomiToketaDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_04_OsaekomiToketaDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_05_OsaekomiReset() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_05_OsaekomiReset", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_05_OsaekomiResetDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_05_OsaekomiResetDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_00IpponUp() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_00IpponUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_00IpponUpDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_00IpponUpDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_01IpponDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_01IpponDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_01IpponDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_01IpponDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_10WazaAriUp() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_10WazaAriUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_10WazaAriUpDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_10WazaAriUpDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_11WazaAriDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_11WazaAriDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_11WazaAriDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_11WazaAriDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_20YukoUp() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_20YukoUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_20YukoUpDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_20YukoUpDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_21YukoDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_21YukoDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_21YukoDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_21YukoDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_40ShidoUp() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_40ShidoUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_40ShidoUpDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_40ShidoUpDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_41ShidoDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_41ShidoDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player1_41ShidoDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player1_41ShidoDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_00Ippon() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_00Ippon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_00IpponDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_00IpponDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_01IpponDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_01IpponDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_01IpponDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_01IpponDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_10WazaAriUp() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_10WazaAriUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_10WazaAriUpDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_10WazaAriUpDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_11WazaAriDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_11WazaAriDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_11WazaAriDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_11WazaAriDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_20YukoUp() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_20YukoUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_20YukoUpDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_20YukoUpDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_21YukoDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_21YukoDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_21YukoDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_21YukoDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_40ShidoUp() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_40ShidoUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_40ShidoUpDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_40ShidoUpDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_41ShidoDown() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_41ShidoDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Player2_41ShidoDownDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Player2_41ShidoDownDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_Reset() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_Reset", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Keyboard_ResetDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Keyboard_ResetDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_Enabled() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_Enabled", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_EnabledDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_EnabledDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_Manager_Host() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_Manager_Host", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_Manager_HostDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_Manager_HostDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_Manager_Port() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_Manager_Port", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_Manager_PortDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_Manager_PortDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_MatNumber() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_MatNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_MatNumberDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_MatNumberDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_MyIP() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_MyIP", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Network_MyIPDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Network_MyIPDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Sound_EndOfMatch() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Sound_EndOfMatch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Sound_EndOfMatchDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Sound_EndOfMatchDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Sound_OsaekomiWazaAri() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Sound_OsaekomiWazaAri", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingsMetaData_Sound_OsaekomiWazaAriDescription() As String
            Get
                Return ResourceManager.GetString("SettingsMetaData_Sound_OsaekomiWazaAriDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_DisqualifiedDueToPreviousHansokuMake() As String
            Get
                Return ResourceManager.GetString("ShortStatus_DisqualifiedDueToPreviousHansokuMake", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_FusenGachi() As String
            Get
                Return ResourceManager.GetString("ShortStatus_FusenGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_HansokuGachi() As String
            Get
                Return ResourceManager.GetString("ShortStatus_HansokuGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_HansokuMake4Shidos() As String
            Get
                Return ResourceManager.GetString("ShortStatus_HansokuMake4Shidos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_HansokuMakeDirect() As String
            Get
                Return ResourceManager.GetString("ShortStatus_HansokuMakeDirect", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_InjuredHolding() As String
            Get
                Return ResourceManager.GetString("ShortStatus_InjuredHolding", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_InjuredWithdrawn() As String
            Get
                Return ResourceManager.GetString("ShortStatus_InjuredWithdrawn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_KikenGachi() As String
            Get
                Return ResourceManager.GetString("ShortStatus_KikenGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_SogoGachi() As String
            Get
                Return ResourceManager.GetString("ShortStatus_SogoGachi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortStatus_YuseiGachi() As String
            Get
                Return ResourceManager.GetString("ShortStatus_YuseiGachi", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
