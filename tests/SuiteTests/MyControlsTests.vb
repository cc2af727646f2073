Imports System.ComponentModel
Imports System.Text
Imports MyControls
Imports Xunit

''' <summary>
''' Each test builds one control on its own, without the program around it, and checks what it
''' draws, which events it raises or what value it reports back.
''' </summary>
Public Class MyControlsTests

    ''' <summary>
    ''' The attribute is why TypeDescriptor.GetConverter returns a ResourceEnumConverter for
    ''' Placing. OnTheMat has a Description and OnDeck has none, so one test covers both the
    ''' description case and the fall-back to the member name.
    ''' </summary>
    <TypeConverter(GetType(ResourceEnumConverter))>
    Public Enum Placing
        <Description("On the Mat")> OnTheMat
        OnDeck
    End Enum

    <Fact>
    Public Sub ResourceEnumConverterShowsDescriptionElseNameAndReadsItBack()
        ' GetConverter is given a value, not a type, and still finds the converter declared on the
        ' enum type.
        Dim conv As TypeConverter = TypeDescriptor.GetConverter(Placing.OnTheMat)
        Assert.IsType(Of ResourceEnumConverter)(conv)
        Assert.Equal("On the Mat", conv.ConvertToString(Placing.OnTheMat))
        Assert.Equal("OnDeck", conv.ConvertToString(Placing.OnDeck))
        ' The round trip needs the description text to convert back to the member, not only the
        ' member name.
        Assert.Equal(Placing.OnTheMat, conv.ConvertFromString("On the Mat"))
    End Sub

    ''' <summary>
    ''' Number of pixels drawn in the lit colour when the LED shows text.
    ''' </summary>
    Private Shared Function LitPixels(ByVal text As String) As Integer
        Using led As New LEDControl()
            ' The LED is drawn at one fixed size for every digit, so pixel counts for different
            ' digits can be compared by ratio.
            led.Size = New Size(60, 90)
            ' With pure red on black, a pixel can be judged lit by its colour channels alone. Off
            ' segments are given brightness 0, which keeps them away from the red threshold used
            ' below.
            led.ForeColor = Color.FromArgb(255, 0, 0)
            led.BackColor_2 = Color.Black
            led.OffSegmentBrightness = 0
            led.Text = text
            Using bmp As New Bitmap(led.Width, led.Height)
                ' DrawToBitmap renders the control into the bitmap without putting it on a shown
                ' form.
                led.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                Dim n As Integer = 0
                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1
                        Dim c As Color = bmp.GetPixel(x, y)
                        ' The threshold also counts near-red edge pixels. For example, (230,40,40)
                        ' counts, while (128,0,0) and black do not.
                        If c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60 Then n += 1
                    Next
                Next
                Return n
            End Using
        End Using
    End Function

    <Fact>
    Public Sub LEDControlLightsTheSegmentsOfEachDigit()
        ' Each digit gets a fresh control, so the counts do not depend on one another.
        Dim one As Integer = LitPixels("1"), seven As Integer = LitPixels("7"), eight As Integer = LitPixels("8")
        Assert.True(one > 0)
        ' 1 lights two segments, 7 three, 8 all seven.
        Assert.InRange(seven * 2, one * 3 - one \ 5, one * 3 + one \ 5)
        Assert.InRange(eight * 2, one * 7 - one, one * 7 + one)
    End Sub

    ''' <summary>
    ''' Subclassing gives access to the protected OnDragDrop, so a drop can be simulated without a
    ''' real drag.
    ''' </summary>
    Private Class DropList
        Inherits ListViewExt2
        ''' <summary>
        ''' Drops item on the lower half of the row at index row, as the mouse would.
        ''' </summary>
        Public Sub DropBelow(ByVal item As ListViewItem, ByVal row As Integer)
            ' Bounds are in client coordinates, while DragEventArgs carries screen coordinates,
            ' hence PointToScreen. The point sits 2 pixels inside the row's left edge and 2 above
            ' its bottom, so it lands in the lower half of the row.
            Dim b As Rectangle = Me.Items(row).Bounds
            Dim pt As Point = PointToScreen(New Point(b.Left + 2, b.Bottom - 2))
            OnDragDrop(New DragEventArgs(New DataObject(item), 0, pt.X, pt.Y, DragDropEffects.Move, DragDropEffects.Move))
        End Sub
    End Class

    <Fact>
    Public Sub ListViewExt2MovesADroppedRowUnlessReorderingCancels()
        Using frm As New Form(), lvw As New DropList()
            lvw.View = View.Details
            lvw.Columns.Add("Match", 100)
            lvw.Dock = DockStyle.Fill
            For Each s As String In {"A", "B", "C", "D", "E"}
                lvw.Items.Add(s)
            Next
            frm.Controls.Add(lvw)
            ' Showing the form creates the handles, so Items(row).Bounds and PointToScreen give
            ' real positions.
            frm.Show()
            ' -1 means the event was not raised. The handler reads cancel when it runs, so setting
            ' cancel later changes what it does.
            Dim reorderingAt As Integer = -1, reorderedAt As Integer = -1, cancel As Boolean = False
            AddHandler lvw.ItemReordering, Sub(s, e)
                                               reorderingAt = e.TargetIndex
                                               e.Cancel = cancel
                                           End Sub
            AddHandler lvw.OnItemsReordered, Sub(s, e) reorderedAt = e.TargetIndex

            ' A (row 0) is dropped below D (row 3). The test expects ItemReordering to report 4
            ' and ItemsReordered to report 3, which is A's final index in the order B C D A E.
            lvw.DropBelow(lvw.Items(0), 3)
            Assert.Equal(4, reorderingAt)
            Assert.Equal(3, reorderedAt)
            Assert.Equal("B C D A E", String.Join(" ", lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))

            ' E (row 4) is dropped below B (row 0), and ItemReordering reports 1. Because the
            ' handler cancels, the order stays as it was and ItemsReordered is not raised.
            cancel = True
            ' Resetting the value means a -1 afterwards can only come from this second drop, not
            ' from the first.
            reorderedAt = -1
            lvw.DropBelow(lvw.Items(4), 0)
            Assert.Equal(1, reorderingAt)
            Assert.Equal(-1, reorderedAt)
            Assert.Equal("B C D A E", String.Join(" ", lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
        End Using
    End Sub

    <Fact>
    Public Sub SHGetFolderPathAnswersTheUsersConfigFolder()
        ' The StringBuilder is the output buffer. A return of 0 means success, and the expected
        ' folder follows the XDG rule: XDG_CONFIG_HOME when it is set and non-empty, otherwise
        ' HOME/.config.
        Dim path As New StringBuilder(500)
        Assert.Equal(0, ShellAPI.SHGetFolderPath(IntPtr.Zero, ShellAPI.SpecialFolderType.ApplicationData, IntPtr.Zero, 0, path))
        Dim xdg As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim expected As String = If(String.IsNullOrEmpty(xdg), IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".config"), xdg)
        Assert.Equal(expected, path.ToString())
    End Sub

    <Fact>
    Public Sub DataRowRecordEditorShowsTheValuesOfTheRowAssigned()
        Dim table As New DataTable()
        table.Columns.Add("Name")
        table.Columns.Add("Club")
        Using ed As New DataRowRecordEditor()
            ed.Row = table.Rows.Add("Anna", "Budokan")
            ' Single also asserts that the editor holds exactly one ListView among its direct
            ' controls.
            Dim lvw As ListView = ed.Controls.OfType(Of ListView)().Single()
            ' Item 1 is the Club column, and its second subitem holds the row's value. So the
            ' editor shows one item per column, with the value beside the name.
            Assert.Equal("Budokan", lvw.Items(1).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnumComboBoxClearsTheSelectionWhenSetToNothing()
        Using cbo As New EnumComboBox()
            cbo.EnumType = GetType(Placing)
            cbo.SelectedItem = Placing.OnDeck
            ' Setting Nothing after a valid selection must clear it, not leave OnDeck selected.
            cbo.SelectedItem = Nothing
            Assert.Null(cbo.SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub SimpleDigitsDrawsItsBorderOverTheBackground()
        Using sd As New SimpleDigits()
            sd.Size = New Size(40, 20)
            sd.BackColor = Color.White
            sd.BorderColor = Color.Red
            sd.Text = "1"
            Using bmp As New Bitmap(sd.Width, sd.Height)
                sd.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                ' Pixel (0,10) is the left edge at mid-height of the 40x20 control. Finding it red
                ' means the border was painted after the white background.
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(0, 10).ToArgb())
            End Using
        End Using
    End Sub
End Class
