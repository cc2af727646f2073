Option Strict On

Imports System.Globalization
Imports System.Collections.Generic
Imports System.Reflection
Imports System.ComponentModel
Imports JudoTimer.Messaging

''' <summary>
''' Holds the shared tournament state. sManager and sChannel are WithEvents, so their events can be
''' handled with Handles clauses.
''' </summary>
Public Module Common
    Public sWeightClasses As List(Of String)
    Public sRankClasses As List(Of String)
    Public WithEvents sManager As Manager
    Public sWebServer As WebServer
    Public WithEvents sChannel As EventDispatcher
    Public sClient As Client
    Public sMainForm As frmMain
    Public sAuxDisplay As frmAuxWindow
    Public gChangesMade As Boolean
    Public sDefaultCulture As CultureInfo
    Public gUpcomingMatches As New List(Of rptUpcomingMatches)
    Public sRules As JudoTimer.Messaging.RulesBase

    Public sIsSatelliteCheckInStation As Boolean = False

    ''' <summary>
    ''' Returns a known color's name, otherwise a "#RRGGBB" string.
    ''' </summary>
    Public Function GetColorCSSName(ByVal c As Color) As String
        Return ColorTranslator.ToHtml(c)
    End Function

    ''' <summary>
    ''' Gives the resource-backed description of an enum value. The value must not be Nothing,
    ''' because GetType is called on it.
    ''' </summary>
    Public Function GetEnumDescription(value As Object) As String
        Dim myConverter As New MyControls.ResourceEnumConverter(value.GetType)
        Return myConverter.ConvertToString(value)
    End Function

    Public Class OrderByValue
        Public Field As OrderByField
        Public Direction As OrderByDirection

        Public Sub New(ByVal fieldValue As OrderByField, ByVal dir As OrderByDirection)
            Field = fieldValue
            Direction = dir
        End Sub
    End Class

    ''' <summary>
    ''' The Description texts are what ResourceEnumConverter shows for each value.
    ''' </summary>
    <TypeConverter(GetType(MyControls.ResourceEnumConverter))>
    Public Enum OrderByDirection As Integer
        <Description("Ascending")> Ascending = 0
        <Description("Decending")> Decending = 1
        <Description("No-gi First")> NoGiFirst = 2
        <Description("Gi First")> GiFirst = 3
        <Description("Men First")> MenFirst = 4
        <Description("Women First")> WomenFirst = 5
    End Enum

    <TypeConverter(GetType(MyControls.ResourceEnumConverter))>
    Public Enum OrderByField As Integer
        <Description("(none)")> None = 0
        <Description("Age")> Age = 1
        <Description("Weight")> Weight = 2
        <Description("Rank")> Rank = 3
        <Description("Gender")> Gender = 4
        <Description("Gi/No-gi")> Gi_NoGi = 5
        <Description("Number of Matches")> NumberOfMatches = 6
    End Enum

End Module
