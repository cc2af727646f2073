' Declares shared enumerations for tournament filters, competitor status, eligibility, scoring
' systems, penalties and score levels. Three of them attach ResourceEnumConverter as their type
' converter.
Imports System.ComponentModel
Imports MyControls

Public Module Enums


    <TypeConverter(GetType(ResourceEnumConverter))>
    Public Enum RankAllowed
        All
        Novice
        Intermediate
        Advanced
    End Enum

    <TypeConverter(GetType(ResourceEnumConverter))>
    Public Enum GenderAllowed
        Both
        Male
        Female
    End Enum

    <TypeConverter(GetType(ResourceEnumConverter))>
    Public Enum CompetitorStatus

        ''' <summary>
        ''' Only the members whose names join two words get a Description label.
        ''' </summary>
        <Description("Checked In")>
        CheckedIn
        <Description("Pre-Registered")>
        PreRegistered
        Disqualified
        Injured
        <Description("Had to leave")>
        HadToLeave
        <Description("No show")>
        NoShow
        <Description("Late arrival")>
        LateArrival
    End Enum

    Public Enum Eligibility
        NotEligible
        ExactFit
        Eligible
    End Enum

    Public Enum ScoreSystem
        Judo
        JiuJitsu
        FreeStyleJudo
        FreeStyleJudoJuniors
        Sambo
        JiuJitsu_JJIF
        TomikiAkido
        Simple
        ''' <summary>
        ''' The brackets let the keyword Default be used as a member name.
        ''' </summary>
        [Default]
    End Enum


    Public Enum ShidoType
        ''' <summary>
        ''' None_red comes first, so it holds 0 and an unset ShidoType reads as None_red, not None.
        ''' </summary>
        None_red
        HansakuMake
        HansakuMake_LegGrab
        None
        Shido
        Shido_LegGrab
    End Enum

    Public Enum ScoreLevel
        ''' <summary>
        ''' Counting on from Shido = 5, Advantage is 6 and clearShido is 13. No member has 0, which
        ''' is the value of an unset ScoreLevel.
        ''' </summary>
        Yuko = 2
        WazaAri = 3
        Ippon = 4
        Shido = 5
        Advantage
        Point
        Chui
        Ippon2
        Ippon3
        Shido_Special
        TsukiAri
        clearShido
    End Enum


End Module
