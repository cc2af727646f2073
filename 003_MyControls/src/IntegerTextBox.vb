''' <summary>
''' Wraps a text box and up and down buttons into an integer spinner whose value lives only in the
''' text box text. Writes through Value are clamped to [Min, Max], and reads parse the text. Holding
''' a button captures the mouse and starts Timer1, which steps Value in the direction stored in mDir
''' until the button is released or loses capture. Text changes and validation of the inner text box
''' are re-raised as this control's own events.
''' </summary>
Public Class IntegerTextBox
    ''' <summary>
    ''' True until the first timer tick after a press, so that tick keeps the 1000 ms interval.
    ''' </summary>
    Private mbInitialDelay As Boolean = True

    ''' <summary>
    ''' Step applied on each tick: -1 for btnDown, +1 for btnUp.
    ''' </summary>
    Private mDir As Integer

    Private mMin As Integer
    Private mMax As Integer = 1000

    <System.ComponentModel.Description("The value of the control")> _
    <System.ComponentModel.DefaultValue(GetType(Integer), "0")> _
    Public Property Value() As Integer
        Get
            ' TryParse leaves i at 0 when the text is empty or does not parse, so blank text reads
            ' as 0; the parsed value is returned without clamping.
            Dim i As Integer
            Integer.TryParse(txtValue.Text, i)
            Return i
        End Get
        Set(ByVal newValue As Integer)
            ' With Min 0 and Max 1000, setting 1500 stores "1000" and setting -5 stores "0".
            If newValue < mMin Then newValue = mMin
            If newValue > mMax Then newValue = mMax

            txtValue.Text = newValue.ToString
        End Set
    End Property

    <System.ComponentModel.Description("The minimum value of the control")> _
    <System.ComponentModel.DefaultValue(GetType(Integer), "0")> _
    Public Property Min() As Integer
        Get
            Return mMin
        End Get
        Set(ByVal newMin As Integer)
            mMin = newMin
            ' Reassigning through Value re-clamps the current number into the new range.
            If Value < mMin Then Value = mMin
        End Set
    End Property

    <System.ComponentModel.Description("The maximum value of the control")> _
    <System.ComponentModel.DefaultValue(GetType(Integer), "1000")> _
    Public Property Max() As Integer
        Get
            Return mMax
        End Get
        Set(ByVal newMax As Integer)
            mMax = newMax
            If Value > mMax Then Value = mMax

        End Set
    End Property

    <System.ComponentModel.Description("The TextBox control")> _
    Public ReadOnly Property TextControl() As TextBox
        Get
            Return txtValue
        End Get
    End Property

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Me.Value -= 1
    End Sub

    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Me.Value += 1
    End Sub

    Private Sub btnDown_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.MouseCaptureChanged, btnUp.MouseCaptureChanged
        If CType(sender, Control).Capture = False Then
            Timer1.Stop()
        End If
    End Sub

    Private Sub btnDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDown.MouseDown, btnUp.MouseDown
        mbInitialDelay = True

        If sender Is btnDown Then
            mDir = -1
        Else
            mDir = 1
        End If

        ' Capturing the mouse lets MouseUp or loss of capture stop Timer1 even if the pointer
        ' leaves the button.
        CType(sender, Control).Capture = True

        Timer1.Interval = 1000
        Timer1.Start()
    End Sub

    Private Sub btnDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDown.MouseUp, btnUp.MouseUp
        Timer1.Stop()
        CType(sender, Control).Capture = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If mbInitialDelay Then
            mbInitialDelay = False
        Else
            ' Holding the button gives steps at 1 s and 2 s, then every 100 ms.
            Timer1.Interval = 100
        End If

        Value += mDir
    End Sub

    Private Sub txtValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress
        ' Backspace and other control characters pass; a minus sign is blocked, so negative
        ' numbers cannot be typed.
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.TextChanged
        ' Raised on every text edit, including writes from the Value setter, with the inner text
        ' box as sender.
        RaiseEvent ValueChanged(sender, e)
    End Sub

    Private Sub txtValue_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.Validated
        RaiseEvent Validated(sender, e)
    End Sub

    Private Sub txtValue_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtValue.Validating
        ' Handlers can set e.Cancel to block focus leaving the inner text box.
        RaiseEvent Validating(sender, e)
    End Sub

    Public Event Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    Public Event Validated(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
