''' <summary>
''' Sets a clock by hand: minutes and seconds for the match clock, seconds for the hold clock.
''' </summary>
Public Class frmSetTime
    Private mIsMainTimer As Boolean

    Public Sub New(ByVal isMainTimer As Boolean)
        ' This call is required by the designer.
        InitializeComponent()
        mIsMainTimer = isMainTimer

        ' The hold clock counts only seconds.
        numMinutes.Visible = isMainTimer
        lblMinutes.Visible = isMainTimer
        If Not isMainTimer Then
            numSeconds.Maximum = 999
        End If
    End Sub

    Public Property Value As TimeSpan
        Get
            ' Mono's NumericUpDown drops the first change typed after its text was set to what it already showed
            ' (its Value keeps the old number), so the typed text is read, held to the box's limits as Value is.
            Dim typed = Function(box As NumericUpDown) Math.Max(box.Minimum, Math.Min(box.Maximum, CDec(Val(box.Text))))
            Return New TimeSpan(0, CInt(typed(numMinutes)), CInt(typed(numSeconds)))
        End Get
        Set(value As TimeSpan)
            ' A clock that has run past its end reads below zero.
            If value < TimeSpan.Zero Then value = TimeSpan.Zero
            If mIsMainTimer Then
                numMinutes.Value = Math.Min(numMinutes.Maximum, Math.Floor(CDec(value.TotalMinutes)))
                numSeconds.Value = value.Seconds
            Else
                numSeconds.Value = Math.Min(numSeconds.Maximum, Math.Floor(CDec(value.TotalSeconds)))
            End If
        End Set
    End Property

    Private Sub frmSetTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If mIsMainTimer Then numMinutes.Select(0, 3) Else numSeconds.Select(0, 3)
    End Sub
End Class
