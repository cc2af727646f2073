Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports JudoTimer.Messaging

''' <summary>
''' Items shared by the timer's forms. The library's own module is reached as Messaging.Common.
''' </summary>
Public Module Common

    ''' <summary>
    ''' The clickable parts of a scoreboard, passed with PlayerControlClick.
    ''' </summary>
    Public Enum ControlID
        None
        MatchTime
        OsaekomiTime
        OsaekomiPlayer
        Score
        Advantage
        Yuko
        TsukiAri
        TsukiAriIndicator
        WazaAri
        Ippon
        Shido
        Koka
        Ippon2
        Ippon3
        Chui
    End Enum

    ''' <summary>
    ''' Each member names the setting Sound_ plus the member name (see SettingsMetaData).
    ''' </summary>
    Public Enum SoundID
        EndOfMatch
        OsaekomiWazaAri
    End Enum

    ''' <summary>
    ''' The connection to the tournament manager, Nothing while disconnected.
    ''' </summary>
    Public sClient As TournamentManagerClient

    ''' <summary>
    ''' The culture the program started in, and the one chosen in the preferences.
    ''' </summary>
    Public sDefaultCulture As CultureInfo = CultureInfo.CurrentUICulture
    Public sCurrentCulture As CultureInfo = CultureInfo.CurrentUICulture

    ''' <summary>
    ''' Width over height of the second display from the Display_2ndDispAspect setting; 0 when it
    ''' is free.
    ''' </summary>
    Public ReadOnly Property SecondaryDisplayAspect As Double
        Get
            Select Case My.Settings.Display_2ndDispAspect
                Case "16:9"
                    Return 16 / 9
                Case "4:3"
                    Return 4 / 3
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public Sub Swap(Of T)(ByRef a As T, ByRef b As T)
        Dim temp As T = a
        a = b
        b = temp
    End Sub

    ''' <summary>
    ''' Fills a rounded rectangle in colour c with the given alpha (0-255).
    ''' </summary>
    Public Sub FillRoundRect(ByVal g As Graphics, ByVal r As Rectangle, ByVal radius As Single, ByVal c As Color, ByVal alpha As Integer)
        Using rr As New RoundRect(r, radius), br As New SolidBrush(Color.FromArgb(alpha, c))
            g.FillPath(br, rr)
        End Using
    End Sub

    Public Sub DrawRoundRect(ByVal g As Graphics, ByVal r As Rectangle, ByVal radius As Single, ByVal c As Color, ByVal penWidth As Integer)
        Using rr As New RoundRect(r, radius), p As New Pen(c, penWidth)
            g.DrawPath(p, rr)
        End Using
    End Sub

    ''' <summary>
    ''' Plays a sound; flags as for winmm (SND_FILENAME = &amp;H20000, SND_ASYNC = 1).
    ''' </summary>
    Public Declare Auto Function PlaySound Lib "winmm.dll" (ByVal pszSound As String, ByVal hmod As IntPtr, ByVal fdwSound As Integer) As Boolean

End Module
