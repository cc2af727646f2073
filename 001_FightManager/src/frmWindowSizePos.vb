''' <summary>
''' Edits the size and position of another form on a chosen screen, applies each edit to that form
''' at once, and stores the values in the Aux* settings. Load picks the screen and fills the number
''' boxes, from the live form if it is visible or from the settings otherwise. Only after that does
''' it clear mbIgnoreSizeChange, which until then stops the change handlers from moving the form.
''' Left and Top are kept relative to the chosen screen's bounds, while Width and Height are
''' absolute.
''' </summary>
Public Class frmWindowSizePos
    Dim mForm As Form
    ''' <summary>
    ''' While True, the value-change handlers leave mForm alone. It starts True so that designer
    ''' setup and Load's assignments do not move the form.
    ''' </summary>
    Dim mbIgnoreSizeChange As Boolean
    Public Sub New(ByVal frm As Form)

        mForm = frm
        ' Manual start position is needed so that a Location set before the form is shown is used.
        If mForm.StartPosition <> FormStartPosition.Manual Then
            mForm.StartPosition = FormStartPosition.Manual
        End If
        mbIgnoreSizeChange = True
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Closing runs FormClosing, which saves the current box values again, so the shown values are
    ''' kept.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub frmWindowSizePos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.AuxHeight = numHeight.Value
        My.Settings.AuxWidth = numWidth.Value
        My.Settings.AuxLeft = numLeft.Value
        My.Settings.AuxTop = numTop.Value
        ' The screen is stored 1-based, so combo index 0 is saved as 1.
        My.Settings.AuxScreen = cboScreen.SelectedIndex + 1
        My.Settings.Save()
    End Sub

    Private Sub frmWindowSizePos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lcnt As Integer = Screen.AllScreens.Length
        ' Items are 1-based numbers, so SelectedIndex i matches Screen.AllScreens(i).
        For i As Integer = 1 To lcnt
            cboScreen.Items.Add(i)
        Next
        If cboScreen.Items.Count = 1 Then
            cboScreen.Enabled = False
        End If
        ' If the form is visible, the screen containing its top-left corner replaces the saved
        ' one. If no screen contains that corner, the saved screen stays.
        Dim lScreen As Integer = My.Settings.AuxScreen - 1
        If mForm.Visible Then
            For i As Integer = 0 To Screen.AllScreens.Length - 1
                If Screen.AllScreens(i).Bounds.Contains(mForm.Location) Then
                    lScreen = i
                    Exit For
                End If
            Next
        End If
        ' Falls back to the first screen when the saved index is out of range; for example, a
        ' saved 3 with two monitors gives index 0. The handler this assignment fires does nothing,
        ' because the guard is still True.
        If lScreen >= 0 AndAlso Screen.AllScreens.Length > lScreen Then
            cboScreen.SelectedIndex = lScreen
        Else
            cboScreen.SelectedIndex = 0
        End If
        Dim lbound As Rectangle = Screen.AllScreens(cboScreen.SelectedIndex).Bounds


        ' The clamp is needed because setting a NumericUpDown Value outside Minimum..Maximum
        ' throws; the saved values are assigned without it.
        If mForm.Visible Then
            numHeight.Value = ClampTo(numHeight, mForm.Height)
            numWidth.Value = ClampTo(numWidth, mForm.Width)
            numLeft.Value = ClampTo(numLeft, mForm.Left - lbound.X)
            numTop.Value = ClampTo(numTop, mForm.Top - lbound.Y)
        Else
            numHeight.Value = My.Settings.AuxHeight
            numWidth.Value = My.Settings.AuxWidth
            numLeft.Value = My.Settings.AuxLeft
            numTop.Value = My.Settings.AuxTop
        End If
        mbIgnoreSizeChange = False
        ' If this changes Checked, the handler writes back the visibility the form already has.
        btnVisible.Checked = mForm.Visible
    End Sub

    ''' <summary>
    ''' A new screen resets the ranges and fills that screen. Lowering a Maximum below the current
    ''' Value pulls the Value down, which can fire the value handlers before the guard is raised.
    ''' </summary>
    Private Sub cboScreen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboScreen.SelectedIndexChanged
        If Not mbIgnoreSizeChange Then
            Dim lBound As Rectangle = Screen.AllScreens(cboScreen.SelectedIndex).Bounds
            numHeight.Maximum = lBound.Height
            numWidth.Maximum = lBound.Width
            numLeft.Maximum = lBound.Width
            numTop.Maximum = lBound.Height
            mbIgnoreSizeChange = True
            numWidth.Value = lBound.Width
            numHeight.Value = lBound.Height

            mForm.Size = New Size(Convert.ToInt32(numWidth.Value), Convert.ToInt32(numHeight.Value))
            mbIgnoreSizeChange = False
            mForm.Location = New Point(lBound.X + Convert.ToInt32(numLeft.Value), lBound.Y + Convert.ToInt32(numTop.Value))
            My.Settings.AuxScreen = cboScreen.SelectedIndex + 1
        End If
    End Sub

    ''' <summary>
    ''' Size is rebuilt from both boxes, so editing one reapplies the other's value as well.
    ''' </summary>
    Private Sub numHeight_ValueChanged(sender As Object, e As EventArgs) Handles numHeight.ValueChanged
        If Not mbIgnoreSizeChange Then
            mbIgnoreSizeChange = True
            mForm.Size = New Size(Convert.ToInt32(numWidth.Value), Convert.ToInt32(numHeight.Value))
            mbIgnoreSizeChange = False
        End If
    End Sub

    Private Sub numWidth_ValueChanged(sender As Object, e As EventArgs) Handles numWidth.ValueChanged
        If Not mbIgnoreSizeChange Then
            mbIgnoreSizeChange = True
            mForm.Size = New Size(Convert.ToInt32(numWidth.Value), Convert.ToInt32(numHeight.Value))
            mbIgnoreSizeChange = False
        End If
    End Sub

    ''' <summary>
    ''' Serves both Left and Top; for example, a screen at X -1280 with Left 100 places the form at
    ''' X -1180.
    ''' </summary>
    Private Sub numLeft_ValueChanged(sender As Object, e As EventArgs) Handles numLeft.ValueChanged, numTop.ValueChanged
        If Not mbIgnoreSizeChange Then
            Dim lBound As Rectangle = Screen.AllScreens(cboScreen.SelectedIndex).Bounds
            mForm.Location = New Point(lBound.X + Convert.ToInt32(numLeft.Value), lBound.Y + Convert.ToInt32(numTop.Value))

        End If
    End Sub

    Private Sub btnVisible_CheckedChanged(sender As Object, e As EventArgs) Handles btnVisible.CheckedChanged
        mForm.Visible = btnVisible.Checked
    End Sub

    ''' <summary>
    ''' Clamps to num's range; for example, with Maximum 1080 a value of 1200 becomes 1080, and with
    ''' Minimum 0 an offset of -20 becomes 0.
    ''' </summary>
    Private Function ClampTo(ByVal num As NumericUpDown, ByVal value As Integer) As Decimal
        Return Math.Max(num.Minimum, Math.Min(num.Maximum, CDec(value)))
    End Function
End Class
