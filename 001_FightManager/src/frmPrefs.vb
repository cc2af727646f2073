' Preferences window that loads display, network, language and rules settings into its controls,
' checks the port and time fields, and writes choices into My.Settings. Colours, background type
' and image, and language go into My.Settings as soon as they are picked, while the name format,
' port, weight units, mat count and double-KO option are copied only when OK passes its port
' check. Settings changes whose names start with Background redraw the preview picture through
' OnPrefsChanged, which is hooked at the end of Load and unhooked when the form closes. Every way
' out, OK included, passes through FormClosing, which can ask about unsaved rule edits and cancel
' the close.
Imports JudoTimer.Messaging
Imports System.Globalization
Imports System.Threading

Public Class frmPrefs

    ''' <summary>
    ''' Sixteen slots, the number of custom colours a ColorDialog holds; Load fills only the first
    ''' two with the background colours and the rest stay 0.
    ''' </summary>
    Private CustomColors(15) As Integer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.txtNumMats.Value = sManager.NumberOfMats


    End Sub

    ''' <summary>
    ''' Yes saves the edited rules and lets the form close, No closes and drops the edits, and
    ''' Cancel keeps the form open.
    ''' </summary>
    Private Sub frmPrefs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.PnlRulesEditor1.RulesEdited Then
            Dim result As DialogResult = MessageBox.Show(My.Resources.Save_changes_to_the_rules, My.Resources.Save_Changes, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    Me.PnlRulesEditor1.SaveRules(RulesBase.GetRulesFileName)
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub frmPrefs_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' My.Settings lives on after this form, so the handler must be removed here or later
        ' settings changes would keep calling into a closed form.
        RemoveHandler My.Settings.PropertyChanged, AddressOf OnPrefsChanged
    End Sub

    Private Sub frmPrefs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' make the button bar fit more nicely
        Dim dTop As Integer = tabPages.Top - 46
        tabPages.Top = 46
        tabPages.Height += dTop

        ' The first entry is a plain string for the default culture;
        ' cboLanguage_SelectedIndexChanged treats index 0 as that entry and stores an empty
        ' language name for it.
        Me.cboLanguage.Items.Add(String.Format(My.Resources._Default_, sDefaultCulture.ToString))
        Me.cboLanguage.DisplayMember = "DisplayName"
        Me.cboLanguage.Sorted = True
        For Each ci As CultureInfo In MyControls.Utilities.GetAvailableCultures()
            Me.cboLanguage.Items.Add(ci)

            If ci.Name = My.Settings.Language Then
                ' Setting SelectedItem here already fires cboLanguage_SelectedIndexChanged, so the
                ' thread UI culture and My.Settings.Language are written during Load.
                Me.cboLanguage.SelectedItem = ci
            End If
        Next
        ' No culture matched the saved name, for example when Language is empty, so fall back to
        ' the default entry.
        If Me.cboLanguage.SelectedIndex = -1 Then Me.cboLanguage.SelectedIndex = 0

        Me.cboBackgroundType.EnumType = GetType(Renderable.eBackgroundType)
        Me.cboBackgroundType.SelectedItem = Renderable.BackgroundType

        Me.cboDoubleKOOption.EnumType = GetType(DoubleKO3rdPlaceOption)
        ' The setting holds the combo index, so the list order of DoubleKO3rdPlaceOption must
        ' match the stored numbers.
        Me.cboDoubleKOOption.SelectedIndex = My.Settings.DoubleKOOption

        SetControls()

        ' The dialog wants colours as integers, so the two background colours are packed by
        ' ColorToInt before the array is handed over.
        CustomColors(0) = ColorToInt(My.Settings.BackgroundColor1)
        CustomColors(1) = ColorToInt(My.Settings.BackgroundColor2)
        ColorDialog1.CustomColors = CustomColors

        ' The preview is drawn here directly because OnPrefsChanged is not hooked until the end of
        ' Load, so the background setting written by the combo above does not redraw it.
        Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.Width, Me.PictureBox1.Height, Imaging.PixelFormat.Format32bppRgb)
        Using g As Graphics = Graphics.FromImage(Me.PictureBox1.Image)
            Renderable.RenderDefaultBackground(g, Me.PictureBox1.ClientRectangle)
        End Using
        Me.PictureBox1.Invalidate()

        Me.txtBackgroundImage.Text = My.Settings.BackgroundImage

        If sRules Is Nothing Then sRules = New RulesJudoIJFMens
        Me.PnlRulesEditor1.SelectedRules = sRules
        ' The box on the hidden All Settings tab starts with the rules' value: Mono validates every child when the form closes, and an empty box kept OK from closing.
        Me.txtMinTimeBetweenMatches.Text = sRules.MinTimeBetweenMatches.ToString

        ' Hooked last so the settings writes made while filling the controls above do not trigger
        ' preview redraws.
        AddHandler My.Settings.PropertyChanged, AddressOf OnPrefsChanged

    End Sub

    ''' <summary>
    ''' Packs a colour into the int form ColorDialog.CustomColors uses by writing R, G, B and 255
    ''' minus alpha as four bytes and reading them back as one Int32. On a little-endian machine
    ''' opaque red (255, 0, 0, 255) becomes bytes FF 00 00 00, read as 255.
    ''' </summary>
    Private Function ColorToInt(ByVal c As Color) As Integer

        Dim a As Integer
        Dim ip As IntPtr

        ip = Runtime.InteropServices.Marshal.AllocHGlobal(4)

        Runtime.InteropServices.Marshal.WriteByte(ip, 0, c.R)
        Runtime.InteropServices.Marshal.WriteByte(ip, 1, c.G)
        Runtime.InteropServices.Marshal.WriteByte(ip, 2, c.B)
        ' An opaque colour (alpha 255) gives 0 in the top byte.
        Runtime.InteropServices.Marshal.WriteByte(ip, 3, CByte(255 - c.A))

        a = Runtime.InteropServices.Marshal.ReadInt32(ip, 0)

        ' The four bytes come from unmanaged memory, so they must be freed here.
        Runtime.InteropServices.Marshal.FreeHGlobal(ip)
        Return a

    End Function

    ' Local Methods
    ' --------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim bValidated As Boolean = True, iTemp As Integer

        ' Checked again because the Validating handler runs only when focus leaves the box; iTemp
        ' from this parse is the value stored below.
        If Not Int32.TryParse(txtServerPort.Text, iTemp) Then
            ErrorProvider1.SetError(txtServerPort, My.Resources.Error_InvalidPortNumber)
            bValidated = False
        ElseIf iTemp < 0 Or iTemp > UInt16.MaxValue Then
            ErrorProvider1.SetError(txtServerPort, My.Resources.Error_InvalidPortNumber)
            bValidated = False
        End If

        If bValidated Then

            My.Settings.NameFormatFirstLast = btnNameFirstLast.Checked
            My.Settings.ServerPort = iTemp
            My.Settings.WeightUnits = Me.cboWeightUnits.Text
            ' The mat count goes to sManager, not straight into My.Settings like the other fields.
            sManager.NumberOfMats = CInt(Me.txtNumMats.Value)
            Dim iTempDoubleKOOption As Integer = My.Settings.DoubleKOOption
            ' Stores the combo index as an integer, matching how Load reads it back.
            My.Settings.DoubleKOOption = Me.cboDoubleKOOption.SelectedIndex
            My.Settings.Save()

            If My.Settings.DoubleKOOption <> iTempDoubleKOOption Then
            End If

            ' Closing runs FormClosing, so OK can still be cancelled there by the rules prompt.
            Me.Close()

        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click, btnNetwork.Click, btnRules.Click

        Dim btn As ToolStripButton, t As System.Type, item As ToolStripItem
        btn = CType(sender, ToolStripButton)

        ' Unsaved edits in the name, port, mats and units fields are kept across toolbar clicks.

        For Each p As TabPage In tabPages.TabPages
            ' Tabs are matched to buttons by their caption text, so a button and its tab must keep
            ' the same text.
            If p.Text = btn.Text Then
                Me.tabPages.SelectedTab = p
            End If
        Next

        For Each item In Me.ToolStrip1.Items
            t = item.GetType
            ' The type test is exact, so only plain ToolStripButton items are unchecked, not
            ' subclasses or separators.
            If t Is GetType(ToolStripButton) AndAlso item IsNot btn Then
                CType(item, ToolStripButton).Checked = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies stored settings into the controls; the mat count here comes from My.Settings and
    ''' replaces the value the constructor took from sManager.
    ''' </summary>
    Private Sub SetControls(Optional ByVal bCheck As Boolean = True)

        btnNameFirstLast.Checked = My.Settings.NameFormatFirstLast
        btnLastFirst.Checked = Not My.Settings.NameFormatFirstLast
        txtServerPort.Text = My.Settings.ServerPort.ToString
        Me.txtNumMats.Value = My.Settings.NumberOfMats
        Me.cboWeightUnits.SelectedItem = My.Settings.WeightUnits

    End Sub
    ' Validating
    ' --------------------------------------------------------------------
    Private Sub txtMinTimeBetweenMatches_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMinTimeBetweenMatches.Validating

        Dim dt As TimeSpan

        ' Any text TimeSpan.TryParse accepts, such as "00:05:00", passes; otherwise focus is held
        ' in the box until it is fixed.
        If Not TimeSpan.TryParse(txtMinTimeBetweenMatches.Text, dt) Then
            ErrorProvider1.SetError(txtMinTimeBetweenMatches, My.Resources.Error_InvalidTimeInterval)
            e.Cancel = True
        Else
            Me.ErrorProvider1.SetError(txtMinTimeBetweenMatches, "")
        End If

    End Sub

    Private Sub txtServerPort_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtServerPort.Validating

        Dim iTemp As Integer

        If Not Int32.TryParse(txtServerPort.Text, iTemp) Then
            ErrorProvider1.SetError(txtServerPort, My.Resources.Error_InvalidPortNumber)
            e.Cancel = True
        ElseIf iTemp < 0 Or iTemp > UInt16.MaxValue Then
            ErrorProvider1.SetError(txtServerPort, My.Resources.Error_InvalidPortNumber)
            e.Cancel = True
        Else
            Me.ErrorProvider1.SetError(txtServerPort, "")
        End If

    End Sub

    Private Sub lblBackgroundColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBackgroundColor1.Click

        Me.ColorDialog1.Color = My.Settings.BackgroundColor1
        ' The colour is written to My.Settings at once, which fires OnPrefsChanged and redraws the
        ' preview without waiting for OK; the same pattern repeats in the colour handlers below.
        If Me.ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            My.Settings.BackgroundColor1 = Me.ColorDialog1.Color
        End If

    End Sub

    Private Sub lblBackgroundColor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBackgroundColor2.Click

        Me.ColorDialog1.Color = My.Settings.BackgroundColor2
        If Me.ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            My.Settings.BackgroundColor2 = Me.ColorDialog1.Color
        End If

    End Sub

    Private Sub lblFGColor1_Click(sender As Object, e As EventArgs) Handles lblAuxFGColor1.Click
        Me.ColorDialog1.Color = My.Settings.AuxForeground
        If Me.ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            My.Settings.AuxForeground = Me.ColorDialog1.Color
        End If
    End Sub

    Private Sub lblFGColor2_Click(sender As Object, e As EventArgs) Handles lblAuxFGColor2.Click
        Me.ColorDialog1.Color = My.Settings.AuxForeground2
        If Me.ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            My.Settings.AuxForeground2 = Me.ColorDialog1.Color
        End If
    End Sub

    Private Sub lblAuxHeadBGColor_Click(sender As Object, e As EventArgs) Handles lblAuxHeadBGColor.Click
        Me.ColorDialog1.Color = My.Settings.HeadingBGColor
        If Me.ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            My.Settings.HeadingBGColor = Me.ColorDialog1.Color
        End If
    End Sub

    Private Sub lblAuxPlayer1Color_Click(sender As Object, e As EventArgs) Handles lblAuxPlayer1Color.Click
        Me.ColorDialog1.Color = My.Settings.Player1Color
        If Me.ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            My.Settings.Player1Color = Me.ColorDialog1.Color
        End If
    End Sub

    Private Sub lblAuxPlayer2Color_Click(sender As Object, e As EventArgs) Handles lblAuxPlayer2Color.Click
        Me.ColorDialog1.Color = My.Settings.Player2Color
        If Me.ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            My.Settings.Player2Color = Me.ColorDialog1.Color
        End If
    End Sub

    Private Sub OnPrefsChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)

        ' Matches every setting whose name begins with Background, such as BackgroundColor1,
        ' BackgroundColor2, BackgroundType and BackgroundImage.
        If e.PropertyName.StartsWith("Background") Then
            ' The bitmap is created on demand in case the preview has no image yet.
            If Me.PictureBox1.Image Is Nothing Then
                Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.Width, Me.PictureBox1.Height, Imaging.PixelFormat.Format32bppRgb)
            End If
            Using g As Graphics = Graphics.FromImage(Me.PictureBox1.Image)
                Renderable.RenderDefaultBackground(g, Me.PictureBox1.ClientRectangle)
            End Using
            Me.PictureBox1.Invalidate()
        End If

    End Sub

    Private Sub cboBackgroundType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBackgroundType.SelectedIndexChanged
        ' Stores the enum value's name as text, which also triggers a preview redraw.
        My.Settings.BackgroundType = Me.cboBackgroundType.SelectedItem.ToString

    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged

        ' Index 0 is the default-culture string entry; every other entry is a CultureInfo, whose
        ' Name is saved.
        If Me.cboLanguage.SelectedIndex = 0 Then
            Thread.CurrentThread.CurrentUICulture = sDefaultCulture
            My.Settings.Language = ""
        Else
            Dim ci As CultureInfo = CType(Me.cboLanguage.SelectedItem, CultureInfo)
            Thread.CurrentThread.CurrentUICulture = ci
            My.Settings.Language = ci.Name
        End If

    End Sub

    Private Sub btnBackgroundImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackgroundImage.Click

        Dim ofd As New System.Windows.Forms.OpenFileDialog
        ofd.FileName = My.Settings.BackgroundImage
        ofd.Filter = "JPEG File (*.jpg)|*.JPG"

        Try
            If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.txtBackgroundImage.Text = ofd.FileName
                My.Settings.BackgroundImage = ofd.FileName
            End If
        Catch ex As Exception
            ' If showing the dialog with the stored file name throws, the error is logged and the
            ' dialog is shown once more with an empty name.
            WriteAudit(ex)
            ofd.FileName = ""
            If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.txtBackgroundImage.Text = ofd.FileName
                My.Settings.BackgroundImage = ofd.FileName
            End If
        End Try

    End Sub

    Private Sub txtBackgroundImage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBackgroundImage.Validated

        ' Runs only after Validating has not cancelled, so the stored path is either blank or a
        ' file that loaded as a bitmap.
        My.Settings.BackgroundImage = Me.txtBackgroundImage.Text

    End Sub

    Private Sub txtBackgroundImage_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBackgroundImage.Validating
        Try
            ' A blank box is accepted and means no background image.
            If Me.txtBackgroundImage.Text.Trim = "" Then
                Exit Sub
            End If
            ' Loading the file as a bitmap proves it can be read as an image; it is disposed at
            ' once so the file is not held open.
            Dim c As New Bitmap(Me.txtBackgroundImage.Text)
            c.Dispose()
        Catch ex As Exception
            WriteAudit(ex)
            MessageBox.Show(ex.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Cancelling keeps focus in the box, so Validated does not run and the bad path is
            ' never stored.
            e.Cancel = True
        End Try
    End Sub

    Private Sub txtNumMats_ValueChanged(sender As Object, e As EventArgs) Handles txtNumMats.ValueChanged

    End Sub
End Class
