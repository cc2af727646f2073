' Lists the UI languages the application can show, judged by which satellite resource assemblies
' sit in folders next to the executable.
Imports System
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Reflection

Public Module Utilities
    ' Find out which languages are available on this machine
    Public Function GetAvailableCultures() As List(Of CultureInfo)
        Dim cultures As New List(Of CultureInfo)
        cultures.Add(New CultureInfo("en"))
        ' find the satellite assemblies
        Dim exePath As String = System.IO.Path.GetDirectoryName(Assembly.GetEntryAssembly().Location)
        Dim exeName As String = System.IO.Path.GetFileNameWithoutExtension(Assembly.GetEntryAssembly().Location)
        Dim dirs As String() = Directory.GetDirectories(exePath)
        Dim resourceFileName As String = exeName + ".resources.dll"
        For Each d As String In dirs
            Dim di As String = Path.GetFileName(d)
            Dim fileName As String = Path.Combine(d, resourceFileName)
            ' A subfolder counts only if it holds the satellite, e.g. de\App.resources.dll for
            ' App.exe. The en folder is skipped because English was already added first. A folder
            ' whose name is no culture makes CultureInfo throw.
            If File.Exists(fileName) AndAlso di <> "en" Then
                Dim cultureInfo As New CultureInfo(di)
                cultures.Add(cultureInfo)
            End If
        Next d
        Return cultures
    End Function
End Module
