' Tracks the elapsed or remaining time of a period, counting up or down, with pause and resume.
' Time from earlier runs is kept in mAccumulatedTime, and the span since the last start is added
' on read, so Value is always current. mTimer is armed with the remaining length and, when it
' elapses, stops the clock and raises TimerExpired. The 100 ms timer raises UpdateTimer so a
' display can refresh from ToString. Set Length before StartTimer, which derives the expiry
' interval from it.
Imports System.Timers

Public Class MyTimer

    Private mStartTime As Date
    Private mEndTime As New TimeSpan
    Private mAccumulatedTime As New TimeSpan
    Private mIsRunning As Boolean

    Private WithEvents mTimer As New Timers.Timer
    Private WithEvents mUpdateTimer As New Timers.Timer

    Private Shared OneSecond As New TimeSpan(0, 0, 1)

    Public Event UpdateTimer(ByVal timer As MyTimer)
    Public Event TimerExpired(ByVal timer As MyTimer)

    Public Sub New()
        Format = "m\:ss"
    End Sub

    Public Property Format As String

    Public Property Length() As TimeSpan
        Set(value As TimeSpan)
            mEndTime = value
            Me.mTimer.Interval = value.TotalMilliseconds
            Me.mUpdateTimer.Interval = 100
        End Set
        Get
            Return mEndTime
        End Get
    End Property

    Public ReadOnly Property IsRunning As Boolean
        Get
            Return mTimer.Enabled OrElse mIsRunning
        End Get
    End Property

    Public Property UnlimitedTime As Boolean
    Public Property CountDown As Boolean

    Public Sub Reset()
        Me.mTimer.Enabled = False
        Me.mUpdateTimer.Enabled = False
        Me.mIsRunning = False
        Me.mAccumulatedTime = New TimeSpan
        RaiseEvent UpdateTimer(Me)
    End Sub

    Public Sub StartTimer()

        If UnlimitedTime = False Then
            ' UnlimitedTime uses mUpdateTimer for stopwatch function.
            ' mTimer is used to determine when end of time reached.

            Dim interval = (Me.Length - Me.mAccumulatedTime).TotalMilliseconds
            ' If the accumulated time has reached Length, the clock restarts from zero with the
            ' full length. For example, a 3:00 length with 3:00 accumulated gives an interval of
            ' 0, so it becomes 180000 ms.
            If interval <= 0 Then
                Me.mAccumulatedTime = New TimeSpan
                interval = Me.Length.TotalMilliseconds
            End If
            Me.mTimer.Interval = interval
            mTimer.Enabled = True
        End If

        Me.mUpdateTimer.Enabled = True
        Me.mIsRunning = True
        Me.mStartTime = Now
        RaiseEvent UpdateTimer(Me)
    End Sub

    Public Sub StopTimer()
        ' StopTimer runs both from callers and from mTimer's Elapsed handler on a pool thread, so
        ' the lock keeps the accumulate-and-disable step in one piece.
        SyncLock Me
            If Me.mIsRunning Then
                ' Time is added only while running, so a second StopTimer call does not count the
                ' same span twice.
                Me.mAccumulatedTime += (Now - Me.mStartTime)
            End If
            Me.mTimer.Enabled = False
            Me.mUpdateTimer.Enabled = False
            Me.mIsRunning = False
        End SyncLock
    End Sub

    Public Property Value As TimeSpan
        Set(value As TimeSpan)
            If CountDown Then
                ' Shifts the end time by the difference so the remaining time equals the new
                ' value. For example, with 1:00 remaining, setting 1:30 moves mEndTime 30 seconds
                ' later.
                mEndTime += value - Me.Value
                If mIsRunning AndAlso UnlimitedTime = False AndAlso value > TimeSpan.Zero Then
                    ' Re-arms expiry to fire after the new remaining time.
                    Me.mTimer.Interval = value.TotalMilliseconds
                End If
            Else
                mAccumulatedTime = value
            End If
        End Set
        Get
            Dim interval = mAccumulatedTime
            If mIsRunning Then
                interval += Now - mStartTime
            End If
            If CountDown Then
                Return mEndTime - interval
            Else
                Return interval
            End If
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return FormatString(Value, Format)
    End Function

    Private Function FormatString(ByVal interval As TimeSpan, format As String) As String
        If format.Contains(":") Then
            If CountDown AndAlso interval.Milliseconds <> 0 Then
                ' Add one second to account for milliseconds between full seconds during coundown.
                ' for example, if 1.5 seconds, show 2 seconds.
                interval = interval.Add(OneSecond)
            End If

            ' Totals above 99 minutes show a placeholder, so 100:00 appears as "--:--".
            If Math.Truncate(interval.TotalMinutes) > 99 Then
                Return "--:--"
            Else
                ' For example, 65.2 s counting down becomes 66.2 s and shows as "1:06".
                Return CInt(Math.Truncate(interval.TotalMinutes)) & ":" & interval.Seconds.ToString().PadLeft(2, "0"c)
            End If
        Else
            ' A format without a colon shows only the seconds component.
            Return interval.Seconds.ToString()
        End If
    End Function

    Private Sub mUpdateTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles mUpdateTimer.Elapsed
        RaiseEvent UpdateTimer(Me)
    End Sub

    Private Sub mTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles mTimer.Elapsed
        ' In unlimited mode there is no end, so the elapse is ignored.
        If UnlimitedTime = False Then
            StopTimer()
            RaiseEvent UpdateTimer(Me)
            RaiseEvent TimerExpired(Me)
        End If
    End Sub

End Class
