' Lets the user place and size another display window on a chosen monitor, moving that window live
' as the controls change and storing the screen, aspect, name and player-side choices in
' My.Settings. The constructor and Load fill the controls from settings and the window's current
' state, and the ValueChanged handlers push edits back to the window. One flag,
' mbIgnoreSizeChange, keeps the handlers quiet while Load fills the controls and while one size
' box updates the other. Width and height stay tied by Common.SecondaryDisplayAspect whenever that
' value is nonzero.
Imports System.Windows.Forms

Public Class frmWindowSizePos

    Private mForm As Form
    ''' <summary>
    ''' True from construction until the end of Load, and briefly inside the size handlers, so
    ''' values set in code are not echoed back to the window.
    ''' </summary>
    Private mbIgnoreSizeChange As Boolean

    Public Sub New(ByVal frm As Form)
        mForm = frm
        ' Location is set explicitly later, which only takes effect reliably with manual start
        ' positioning.
        If Not mForm.StartPosition = FormStartPosition.Manual Then
            mForm.StartPosition = FormStartPosition.Manual
        End If
        mbIgnoreSizeChange = True
        InitializeComponent()
    End Sub

    Public Property SecondaryDispForm() As Form
        Get
            Return mForm
        End Get
        Set(ByVal value As Form)
            mForm = value
            If Not mForm.StartPosition = FormStartPosition.Manual Then
                mForm.StartPosition = FormStartPosition.Manual
            End If
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' The check box shows names while the stored setting hides them, so the value is inverted
        ' in both directions.
        My.Settings.Display_2ndDispHideNames = Not btnShowNames.Checked
        My.Settings.Display_SecondDispPlayerOneOnRight = btnSecondaryPlayer1OnRight.Checked
        CType(mForm, IDisplayForm).Helper.DoResize()
        If Not mForm.Visible Then
            mForm.Show()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmWindowSizePos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Screens are listed 1-based, and the stored screen number uses the same numbering.
        For iLoop As Integer = 1 To Screen.AllScreens.Length
            cboScreen.Items.Add(iLoop)
        Next
        If cboScreen.Items.Count = 1 Then
            cboScreen.Enabled = False
        End If

        Dim iSelectedScreenIndex As Integer = My.Settings.Display_SecondDisplayScreen - 1
        ' An out-of-range stored screen falls back to the first one, e.g. stored 3 with two
        ' monitors gives index 2, which fails the length test.
        If iSelectedScreenIndex >= 0 AndAlso Screen.AllScreens.Length > iSelectedScreenIndex Then
            cboScreen.SelectedIndex = iSelectedScreenIndex
        Else
            cboScreen.SelectedIndex = 0
        End If
        Dim rctScreen As Rectangle = Screen.AllScreens(cboScreen.SelectedIndex).Bounds

        btnShowNames.Checked = Not My.Settings.Display_2ndDispHideNames
        btnSecondaryPlayer1OnRight.Checked = My.Settings.Display_SecondDispPlayerOneOnRight

        If String.IsNullOrEmpty(My.Settings.Display_2ndDispAspect) Then
            ' A 1920x1080 screen gives 1.78, within 0.2 of 16:9; 1024x768 gives 1.33 for 4:3. The
            ' two windows do not overlap, and a ratio outside both leaves the setting empty.
            Dim dApsect As Double = rctScreen.Width / rctScreen.Height
            If Math.Abs(dApsect - (16 / 9)) < 0.2 Then
                My.Settings.Display_2ndDispAspect = "16:9"
            End If
            If Math.Abs(dApsect - (4 / 3)) < 0.2 Then
                My.Settings.Display_2ndDispAspect = "4:3"
            End If
        End If
        cboAspect.Items.Add("4:3")
        cboAspect.Items.Add("16:9")
        cboAspect.Items.Add("Free")
        cboAspect.SelectedItem = My.Settings.Display_2ndDispAspect

        If mForm.Visible Then
            ' NumericUpDown.Value throws when outside Minimum..Maximum, so the live window's
            ' figures are clamped first.
            numHeight.Value = ClampTo(numHeight, mForm.Height)
            numWidth.Value = ClampTo(numWidth, mForm.Width)
            numLeft.Value = ClampTo(numLeft, mForm.Left - rctScreen.X)
            numTop.Value = ClampTo(numTop, mForm.Top - rctScreen.Y)
        Else
            Dim NewWidth As Integer = rctScreen.Width
            Dim newHeight As Integer = rctScreen.Height
            ' Fits the aspect inside the screen: 1920x1080 at 4/3 first gives height 1440, too
            ' tall, so height becomes 1080 and width 1440, centred at left 240, top 0.
            If Common.SecondaryDisplayAspect Then
                newHeight = NewWidth / Common.SecondaryDisplayAspect
                If newHeight > rctScreen.Height Then
                    newHeight = rctScreen.Height
                    NewWidth = newHeight * Common.SecondaryDisplayAspect
                End If
            End If
            ' Maxima are raised before assigning so the fitted size cannot fall outside the
            ' control's range.
            If NewWidth > numWidth.Maximum Then
                numWidth.Maximum = NewWidth
            End If
            If newHeight > numHeight.Maximum Then
                numHeight.Maximum = newHeight
            End If

            numWidth.Value = NewWidth
            numHeight.Value = newHeight
            numLeft.Value = (rctScreen.Width - NewWidth) \ 2
            numTop.Value = (rctScreen.Height - newHeight) \ 2

            mForm.Location = New Point(rctScreen.X + CInt(numLeft.Value), rctScreen.Y + CInt(numTop.Value))
            mForm.Size = New Size(CInt(numWidth.Value), CInt(numHeight.Value))

        End If

        ' Only from here do user edits reach the window and settings.
        mbIgnoreSizeChange = False

    End Sub

    Private Sub cboScreen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboScreen.SelectedIndexChanged
        If Not mbIgnoreSizeChange Then
            Dim rctScreen As Rectangle = Screen.AllScreens(cboScreen.SelectedIndex).Bounds
            Dim dApsect As Double = rctScreen.Width / rctScreen.Height
            If Math.Abs(dApsect - (16 / 9)) < 0.2 Then
                My.Settings.Display_2ndDispAspect = "16:9"
            End If
            If Math.Abs(dApsect - (4 / 3)) < 0.2 Then
                My.Settings.Display_2ndDispAspect = "4:3"
            End If
            cboAspect.SelectedItem = My.Settings.Display_2ndDispAspect

            ' Offsets are relative to the chosen screen, so the ranges follow its bounds.
            numHeight.Maximum = rctScreen.Height
            numWidth.Maximum = rctScreen.Width
            numLeft.Maximum = rctScreen.Width
            numTop.Maximum = rctScreen.Height

            mForm.Location = New Point(rctScreen.X + CInt(numLeft.Value), rctScreen.Y + CInt(numTop.Value))
            My.Settings.Display_SecondDisplayScreen = cboScreen.SelectedIndex + 1
        End If
    End Sub

    Private Sub numHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight.ValueChanged
        If Not mbIgnoreSizeChange Then
            mbIgnoreSizeChange = True
            ' The flag stops the width handler from reacting to the width set here. With 16/9 and
            ' height 1200, width 2133 exceeds a 1920 maximum, so width becomes 1920 and height
            ' drops back to 1080.
            If Common.SecondaryDisplayAspect Then
                Dim iWidth As Integer = CInt(Convert.ToDouble(numHeight.Value) * Common.SecondaryDisplayAspect)
                If iWidth > numWidth.Maximum Then
                    iWidth = CInt(numWidth.Maximum)
                    numHeight.Value = CInt(iWidth / Common.SecondaryDisplayAspect)
                End If
                numWidth.Value = iWidth
            End If
            mbIgnoreSizeChange = False
            ' Applied after the flag resets so the window gets the final pair of values.
            mForm.Size = New Size(CInt(numWidth.Value), CInt(numHeight.Value))
        End If
    End Sub

    Private Sub numWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numWidth.ValueChanged
        If Not mbIgnoreSizeChange Then
            mbIgnoreSizeChange = True
            If Common.SecondaryDisplayAspect Then
                numHeight.Value = CInt(Convert.ToDouble(numWidth.Value) / Common.SecondaryDisplayAspect)
            End If
            mbIgnoreSizeChange = False
            mForm.Size = New Size(CInt(numWidth.Value), CInt(numHeight.Value))
        End If
    End Sub

    ''' <summary>
    ''' Serves both position boxes, turning screen-relative offsets into desktop coordinates.
    ''' </summary>
    Private Sub numLeft_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLeft.ValueChanged, numTop.ValueChanged
        If Not mbIgnoreSizeChange Then
            Dim rctScreen As Rectangle = Screen.AllScreens(cboScreen.SelectedIndex).Bounds
            mForm.Location = New Point(rctScreen.X + CInt(numLeft.Value), rctScreen.Y + CInt(numTop.Value))
        End If
    End Sub

    Private Sub cboAspect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAspect.SelectedIndexChanged
        If Not mbIgnoreSizeChange Then
            ' Stored first because Common.SecondaryDisplayAspect is then tested and used in the
            ' calculations below.
            My.Settings.Display_2ndDispAspect = CStr(cboAspect.SelectedItem)
            If Common.SecondaryDisplayAspect Then
                Dim rctScreen As Rectangle = Screen.AllScreens(cboScreen.SelectedIndex).Bounds
                Dim NewWidth As Integer = CInt(numWidth.Value)
                Dim newHeight As Integer = CInt(NewWidth / Common.SecondaryDisplayAspect)
                ' Keeps the current width where possible, shrinking height and then width until
                ' the size fits the screen.
                If newHeight > rctScreen.Height Then
                    newHeight = rctScreen.Height
                    NewWidth = CInt(newHeight * Common.SecondaryDisplayAspect)
                    If NewWidth > rctScreen.Width Then
                        NewWidth = rctScreen.Width
                        newHeight = CInt(NewWidth / Common.SecondaryDisplayAspect)
                    End If
                End If
                numWidth.Value = NewWidth
                numHeight.Value = newHeight
                ' Centres the window, and Math.Max keeps offsets at zero or more when the size
                ' equals the screen.
                numLeft.Value = Math.Max((rctScreen.Width - NewWidth) \ 2, 0)
                numTop.Value = Math.Max((rctScreen.Height - newHeight) \ 2, 0)
            End If
        End If
    End Sub

    Private Function ClampTo(ByVal num As NumericUpDown, ByVal value As Integer) As Decimal
        ' Pins value to the control's own range, e.g. -10 becomes the minimum.
        Return Math.Max(num.Minimum, Math.Min(num.Maximum, CDec(value)))
    End Function

End Class
