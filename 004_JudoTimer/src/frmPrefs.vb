' Preferences window that edits the application's user settings (My.Settings) and writes them to
' disk when the Close button is pressed and validation passes. Most controls write straight into
' My.Settings as they change, and a toolbar of buttons chooses which tab page is shown. Load fills
' every list and field first and raises mInitialized last, so handlers that check that flag do not
' write back values while the form is still loading. SetControls re-reads the settings into the
' controls, and ValidateEverything gathers the ErrorProvider marks. On close the user is asked to
' save edited rules, and the settings change handler is removed.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports JudoTimer.Messaging
Imports MyControls
Imports System.ServiceModel

Public Class frmPrefs
    ''' <summary>
    ''' Rules shown in the rules editor. They are chosen by SetControls from the saved rules name or
    ''' score system, or replaced when the editor reports a new selection.
    ''' </summary>
    Dim mRules As RulesBase
    Dim mRm As System.Resources.ResourceManager
    ''' <summary>
    ''' Stays False until the end of frmPrefs_Load, so txtMatNbr_ValueChanged ignores the value Load
    ''' puts into the field.
    ''' </summary>
    Dim mInitialized As Boolean
    ''' <summary>
    ''' Sixteen slots (0 to 15) for the colour dialog's custom palette, in the integer format made
    ''' by ColorToInt.
    ''' </summary>
    Dim CustomColors(15) As Integer
    ''' <summary>
    ''' Key combination last pressed in txtKeyPreview, or read from the selected key binding row.
    ''' btnAssignKey writes it into the grid.
    ''' </summary>
    Dim mPreviewKey As System.Windows.Forms.Keys

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' This runs before validation, so the chosen screen is kept in memory even if the save
        ' below is skipped.
        My.Settings.Display_SecondDisplayScreen = CInt(cboSecondMonitor.SelectedItem)
        ' Settings are written to disk only when no control has an error mark. Close runs in
        ' either case, so an error skips the save but does not stop the form from closing.
        If ValidateEverything(True) Then My.Settings.Save()
        Close()

    End Sub


    Private Sub lblPlayer1Color_Click(sender As Object, e As EventArgs) Handles lblPlayer1Color.Click
        ColorDialog1.Color = My.Settings.Color_Player1
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_Player1 = ColorDialog1.Color
            ' If the player colour and its text colour are now both dark (brightness below 0.5),
            ' the text becomes white. If both are bright (above 0.5), it becomes black. Example:
            ' choosing navy with black text makes the text white. A brightness of exactly 0.5
            ' leaves the text colour as it is.
            Dim bght As Single = ColorDialog1.Color.GetBrightness
            Dim bth As Single = My.Settings.Color_Player1Text.GetBrightness
            If bght < 0.5 AndAlso bth < 0.5 Then My.Settings.Color_Player1Text = System.Drawing.Color.White : Return
            If bght > 0.5 AndAlso bth > 0.5 Then My.Settings.Color_Player1Text = System.Drawing.Color.Black

        End If

    End Sub

    Private Sub lblPlayer1TextColor_Click(sender As Object, e As EventArgs) Handles lblPlayer1TextColor.Click
        ColorDialog1.Color = My.Settings.Color_Player1Text
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_Player1Text = ColorDialog1.Color

        End If

    End Sub

    Private Sub lblPlayer2Color_Click(sender As Object, e As EventArgs) Handles lblPlayer2Color.Click
        ColorDialog1.Color = My.Settings.Color_Player2
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_Player2 = ColorDialog1.Color
            ' Same contrast rule as for player 1: dark on dark gives white text, and bright on
            ' bright gives black text.
            Dim bght As Single = ColorDialog1.Color.GetBrightness
            Dim bth As Single = My.Settings.Color_Player2Text.GetBrightness
            If bght < 0.5 AndAlso bth < 0.5 Then My.Settings.Color_Player2Text = System.Drawing.Color.White : Return
            If bght > 0.5 AndAlso bth > 0.5 Then My.Settings.Color_Player2Text = System.Drawing.Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Looks up a localized string for this form and falls back to the key itself when the
    ''' resources have no entry for it.
    ''' </summary>
    Private Function GetResourceString(ByVal key As String) As String
        Dim tempString As String
        Dim stringFromResource As String = mRm.GetString(key)
        If stringFromResource Is Nothing Then
            tempString = key
        Else
            tempString = stringFromResource
        End If
        Return tempString

    End Function

    Private Sub lblPlayer2TextColor_Click(sender As Object, e As EventArgs) Handles lblPlayer2TextColor.Click
        ColorDialog1.Color = My.Settings.Color_Player2Text
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_Player2Text = ColorDialog1.Color

        End If

    End Sub

    Private Sub lblMatchTimer_Click(sender As Object, e As EventArgs) Handles lblMatchTimerColor.Click
        ColorDialog1.Color = My.Settings.Color_MatchTimer
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_MatchTimer = ColorDialog1.Color

        End If

    End Sub


    Private Sub lblOsaekomiTimerColor_Click(sender As Object, e As EventArgs) Handles lblOsaekomiTimerColor.Click
        ColorDialog1.Color = My.Settings.Color_OsaekomiTimer
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_OsaekomiTimer = ColorDialog1.Color

        End If

    End Sub


    Private Sub lblScoreColor_Click(sender As Object, e As EventArgs) Handles lblScoreColor.Click
        ColorDialog1.Color = My.Settings.Color_Score
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_Score = ColorDialog1.Color

        End If
    End Sub

    Private Sub lblDigitBackground_Click(sender As Object, e As EventArgs) Handles lblDigitBackground.Click
        ColorDialog1.Color = My.Settings.Color_LED_Background
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_LED_Background = ColorDialog1.Color

        End If

    End Sub

    Private Sub lblColorStoppedTimer_Click(sender As Object, e As EventArgs) Handles lblColorStoppedTimer.Click
        ColorDialog1.Color = My.Settings.Color_StoppedTimer
        If (ColorDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel) Then
            My.Settings.Color_StoppedTimer = ColorDialog1.Color
        End If
    End Sub

    Private Sub frmPrefs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel keeps the form open, Yes saves the edited rules to the shared rules file, and No
        ' drops the edits.
        If PnlRulesEditor1.RulesEdited Then

            Dim result As DialogResult = MessageBox.Show(My.Resources.Save_changes_to_the_rules, My.Resources.Save_Changes, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
            Select Case result
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Windows.Forms.DialogResult.Yes

                    PnlRulesEditor1.SaveRules(RulesBase.GetRulesFileName)
                Case Windows.Forms.DialogResult.No
                    'Don't need to do anything for No 
            End Select
        End If
        ' The mat number is copied into the settings even when Cancel keeps the form open.
        My.Settings.MatNumber = CInt(txtMatNbr.Value)
    End Sub

    ''' <summary>
    ''' Mono's bindings do not follow the settings' PropertyChanged, so the colour swatches bound
    ''' to a changed colour (all in GroupBox1) read it again.
    ''' </summary>
    Private Sub Settings_PropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        ' A binding is refreshed only when its BindingField has the same name as the changed
        ' setting. Controls bound to anything else are left alone.
        For Each ctl As Control In GroupBox1.Controls
            For Each b As Binding In ctl.DataBindings
                If b.BindingMemberInfo.BindingField = e.PropertyName Then b.ReadValue()
            Next
        Next
    End Sub

    Private Sub frmPrefs_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' My.Settings outlives this form, so the handler is removed here. Without this, later
        ' settings changes would still call into the closed form.
        RemoveHandler My.Settings.PropertyChanged, AddressOf Settings_PropertyChanged
    End Sub

    Private Sub frmPrefs_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Needs to exist before anything calls GetResourceString.
        mRm = New System.ComponentModel.ComponentResourceManager(GetType(frmPrefs))
        AddHandler My.Settings.PropertyChanged, AddressOf Settings_PropertyChanged
        grdAllSettings.SelectedObject = New SettingsMetaData
        grdKeyBindings.SelectedObject = New KeyboardSettingsWrapper
        ' Moves the tab control up to a top of 46 and adds the distance moved to its height, so
        ' its bottom edge stays where it was.
        Dim offset As Integer = TabPages.Top - 46
        TabPages.Top = 46
        TabPages.Height += offset
        cboLanguage.DisplayMember = "DisplayName"
        ' Item 0 is a text entry for the default culture, and every later item is a CultureInfo.
        ' cboLanguage_SelectedIndexChanged relies on this order.
        cboLanguage.Items.Add(String.Format(My.Resources._Default_, Common.sDefaultCulture.ToString))
        For Each ci As Globalization.CultureInfo In Utilities.GetAvailableCultures
            cboLanguage.Items.Add(ci)
            ' Setting SelectedItem raises cboLanguage_SelectedIndexChanged during load, which
            ' applies that culture to the current thread right away.
            If ci.Name = My.Settings.Language Then cboLanguage.SelectedItem = ci
        Next


        ' If the saved language is empty or no longer available, selecting the default entry also
        ' resets My.Settings.Language to "" through the change handler.
        If cboLanguage.SelectedIndex = -1 Then cboLanguage.SelectedIndex = 0
        ' Fills the dialog's custom palette with the current setting colours and two fixed
        ' colours. The remaining slots keep 0.
        CustomColors(0) = ColorToInt(My.Settings.Color_LED_Background)
        CustomColors(1) = ColorToInt(My.Settings.Color_MatchTimer)
        CustomColors(2) = ColorToInt(My.Settings.Color_Player1)
        CustomColors(3) = ColorToInt(My.Settings.Color_Player2)
        CustomColors(4) = ColorToInt(My.Settings.Color_Player1)

        CustomColors(5) = ColorToInt(System.Drawing.Color.FromArgb(189, 2, 39))
        CustomColors(6) = ColorToInt(System.Drawing.Color.FromArgb(0, 128, 64))
        ColorDialog1.CustomColors = CustomColors

        ' Items are screen numbers starting at 1. With two monitors the list holds 1 and 2.
        For i As Integer = 1 To Windows.Forms.Screen.AllScreens.Length
            cboSecondMonitor.Items.Add(i)
        Next
        ' A stored screen number outside 1 to the screen count falls back to 1. Example: 3 saved
        ' on a two-monitor machine shows 1.
        If My.Settings.Display_SecondDisplayScreen > 0 AndAlso My.Settings.Display_SecondDisplayScreen <= Windows.Forms.Screen.AllScreens.Length Then
            cboSecondMonitor.SelectedItem = My.Settings.Display_SecondDisplayScreen
        Else
            cboSecondMonitor.SelectedItem = 1
        End If
        ' mInitialized is still False here, so the ValueChanged handler does not write this value
        ' back.
        txtMatNbr.Value = My.Settings.MatNumber

        Dim allNetworkInterfaces() As Net.NetworkInformation.NetworkInterface = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        For Each ni As Net.NetworkInformation.NetworkInterface In allNetworkInterfaces
            ' Each interface that is up adds all of its unicast addresses as text. An interface
            ' that throws is logged and skipped, and the rest are still listed.
            Try
                If ni.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up Then
                    Dim ipInfo As Net.NetworkInformation.IPInterfaceProperties = ni.GetIPProperties()
                    For Each ipAddr As Net.NetworkInformation.UnicastIPAddressInformation In ipInfo.UnicastAddresses()
                        Dim ip As Object = ipAddr.Address.ToString()
                        cboMyIP.Items.Add(ip)
                    Next
                End If
            Catch ex As Exception
                Messaging.Common.WriteAudit(ex)
            End Try
        Next

        'Add settings to the sound lb
        Dim st As Type = GetType(SettingsMetaData)
        lvwSounds.Items.Clear()
        Dim smd As New SettingsMetaData
        ' Lists every SettingsMetaData property in the "Sound" category that also exists as a
        ' public property of that type. The PropertyInfo in each item's Tag gives the settings
        ' name that the sound handlers read and write through My.Settings(pi.Name).
        For Each pd As PropertyDescriptor In smd.GetProperties

            If pd.Attributes(GetType(CategoryAttribute)) IsNot Nothing Then
                If CType(pd.Attributes(GetType(CategoryAttribute)), CategoryAttribute).Category = "Sound" Then

                    Dim pi As PropertyInfo = st.GetProperty(pd.Name)
                    If pi IsNot Nothing Then
                        Dim li As New ListViewItem(pd.DisplayName)
                        li.Tag = pi
                        li.ToolTipText = pd.Description
                        lvwSounds.Items.Add(li)
                    End If

                End If
            End If
        Next

        ' Runs before mInitialized is set, so the controls filled by SetControls do not count as
        ' user edits for txtMatNbr.
        SetControls(True)
        If Not String.IsNullOrEmpty(My.Settings.LogoFile) Then
            UpdateLogo()
        End If

        mInitialized = True

    End Sub

    Private Function ColorToInt(ByVal c As System.Drawing.Color) As Integer
        ' Lays out R, G, B and then 255 minus alpha as four bytes and reads them back as one
        ' Int32. On a little-endian machine opaque red (255,0,0) gives bytes FF 00 00 00, which
        ' reads as 0x000000FF = 255, the low-byte-red order the colour dialog's CustomColors use.
        Dim p As IntPtr = Marshal.AllocHGlobal(4)
        Marshal.WriteByte(p, 0, c.R)
        Marshal.WriteByte(p, 1, c.G)
        Marshal.WriteByte(p, 2, c.B)
        Marshal.WriteByte(p, 3, CByte(255 - c.A))
        Dim custColor As Integer = Marshal.ReadInt32(p, 0)
        Marshal.FreeHGlobal(p)
        Return custColor

    End Function

    ''' <summary>
    ''' Called from Load, from each toolbar button and after the rules editor changes rules, so it
    ''' must be able to run again without side effects beyond re-reading the settings.
    ''' </summary>
    Private Sub SetControls(Optional ByVal bCheck As Boolean = True)
        btnMainPlayer1OnRight.Checked = My.Settings.Display_MainDispPlayerOneOnRight
        btnSecondaryPlayer1OnRight.Checked = My.Settings.Display_SecondDispPlayerOneOnRight
        ' A saved rules name is matched first. Only when no name is saved is ScoreSystem tried, as
        ' an enum member name matched against each rule's Layout. If a saved name matches nothing,
        ' mRules keeps its earlier value.
        If Not String.IsNullOrEmpty(My.Settings.Score_Rules) Then
            For Each r As RulesBase In RulesBase.GetAllRules()
                If r.Name = My.Settings.Score_Rules Then
                    mRules = r
                    Exit For
                End If
            Next
        ElseIf [Enum].IsDefined(GetType(Enums.ScoreSystem), My.Settings.ScoreSystem) Then
            Dim ss As Enums.ScoreSystem = CType([Enum].Parse(GetType(Enums.ScoreSystem), My.Settings.ScoreSystem), Enums.ScoreSystem)
            For Each r As RulesBase In RulesBase.GetAllRules()
                If r.Layout = ss Then
                    mRules = r
                    Exit For
                End If
            Next
        End If
        ' Used when neither lookup found rules and no earlier choice exists.
        If mRules Is Nothing Then mRules = New RulesJudoIJFMens
        PnlRulesEditor1.SelectedRules = mRules

        sldrHilightOpacity.Value = My.Settings.Color_LED_HighlightOpacity

        ' Needs at least one item in the sound list. Selecting it fills the file box through
        ' lvwSounds_SelectedIndexChanged, and the next line then replaces that text with the
        ' end-of-match sound.
        lvwSounds.Items(0).Selected = True
        txtBuzzerFileName.Text = My.Settings.Sound_EndOfMatch
        txtMarginTop.Value = My.Settings.Display_2ndDispMargin_Top
        txtMarginBottom.Value = My.Settings.Display_2ndDispMargin_Bottom
        txtMarginLeft.Value = My.Settings.Display_2ndDispMargin_Left
        txtMarginRight.Value = My.Settings.Display_2ndDispMargin_Right
        txtPort.Text = My.Settings.ManagerPort.ToString
        ' Refreshes the error marks without switching tabs or moving focus.
        ValidateEverything(False)


    End Sub

    ''' <summary>
    ''' One handler serves all seven toolbar buttons. It shows the tab page whose Text equals the
    ''' button's Text, so the two captions must stay the same in every language, and it unchecks
    ''' every other button.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles btnAllSettings.Click, btnDisplay.Click, btnKeyboard.Click, btnRules.Click, btnNetwork.Click, btnSounds.Click, btnLogo.Click
        Dim tsb As ToolStripButton = CType(sender, ToolStripButton)
        SetControls(True)
        For Each tp As TabPage In TabPages.TabPages
            If tp.Text = tsb.Text Then TabPages.SelectedTab = tp
        Next
        For Each tsi As ToolStripItem In ToolStrip2.Items
            If tsi.GetType Is GetType(ToolStripButton) AndAlso tsi IsNot tsb Then CType(tsi, ToolStripButton).Checked = False
        Next

    End Sub

    Private Sub btnSelectSound_Click(sender As Object, e As EventArgs) Handles btnSelectSound.Click
        ' Without a selected sound there is no setting to store the file in.
        If lvwSounds.SelectedItems.Count = 0 Then Return
        Dim ofd As New OpenFileDialog

        ofd.Filter = My.Resources.Sound_Files & " (*.wav)|*.wav;*.WAV"
        ofd.FileName = txtBuzzerFileName.Text
        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtBuzzerFileName.Text = ofd.FileName
            Dim pi As PropertyInfo = CType(lvwSounds.SelectedItems(0).Tag, PropertyInfo)
            ' Writes the file into the setting named after the selected item's property, for
            ' example the end-of-match sound when that item is selected.
            My.Settings(pi.Name) = ofd.FileName
        End If
    End Sub

    Private Sub btnPlay_Click(sender As Object, e As EventArgs) Handles btnPlay.Click
        Dim FileName As String = txtBuzzerFileName.Text
        ' An empty box plays the default sound instead. It is looked for under Resources beside
        ' the executable, using the file name from the property's DefaultSoundAttribute. Without
        ' that attribute the path is only the folder, which fails the existence check below.
        If FileName = "" Then
            If lvwSounds.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            Dim pi As PropertyInfo = CType(lvwSounds.SelectedItems(0).Tag, PropertyInfo)
            FileName = Reflection.Assembly.GetExecutingAssembly.Location
            FileName = Path.GetDirectoryName(FileName)
            FileName &= "\Resources\"
            Dim attribField() As Object
            attribField = pi.GetCustomAttributes(GetType(DefaultSoundAttribute), True)
            If attribField.Length > 0 Then
                FileName &= CType(attribField(0), DefaultSoundAttribute).DefaultSound
            End If
        End If
        Try
            ' A missing file goes through the same catch as playback errors: it is logged and
            ' shown to the user, and nothing is played.
            If IO.File.Exists(FileName) = False Then
                Throw New FileNotFoundException(My.Resources.FileNotFound_c & FileName)
            End If
            Common.PlaySound(FileName, IntPtr.Zero, 8193)

        Catch ex As Exception
            Messaging.Common.WriteAudit(ex)
            MessageBox.Show(ex.Message, My.Resources.Err, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try

    End Sub

    Private Function ValidateEverything(Optional bJumpToFirstError As Boolean = True) As Boolean
        ' Runs first, so the port box carries an up-to-date mark before the marks are checked.
        ValidateHostPort()
        Dim bRet As Boolean = True
        ' A copy is walked, since Mono's ErrorProvider adds its icon windows to this collection.
        For Each ctl As Control In tabTimers.Controls.Cast(Of Control).ToArray()
            ' Stops at the first control with a non-empty error. When asked to jump, it clicks
            ' btnLogo to switch tabs and then focuses that control.
            If Not String.IsNullOrEmpty(ErrorProvider1.GetError(ctl)) Then
                If bJumpToFirstError Then
                    btnLogo.PerformClick()
                    ctl.Focus()
                End If
                bRet = False
                Exit For
            End If
        Next
        Return bRet
    End Function

    Private Sub ValidateHostPort()
        Dim iPort As Integer
        If Integer.TryParse(txtPort.Text, iPort) Then
            ' Accepts 0 to 65535 and writes it into the settings at once, clearing the mark.
            ' Example: "70000" and "abc" both get the InvalidPort mark and leave the stored port
            ' unchanged.
            If (iPort < 0 Or iPort > 65535) Then
                ErrorProvider1.SetError(txtPort, My.Resources.InvalidPort)
            Else
                My.Settings.ManagerPort = iPort
                ErrorProvider1.SetError(txtPort, "")
            End If
        Else
            ErrorProvider1.SetError(txtPort, My.Resources.InvalidPort)
        End If

    End Sub


    Private Sub txtPort_Validated(sender As Object, e As EventArgs) Handles txtPort.Validated
        ValidateHostPort()
    End Sub

    Private Sub btnMainPlayer1OnRight_CheckedChanged(sender As Object, e As EventArgs) Handles btnMainPlayer1OnRight.CheckedChanged
        My.Settings.Display_MainDispPlayerOneOnRight = btnMainPlayer1OnRight.Checked
    End Sub

    Private Sub btnSecondaryPlayer1OnRight_CheckedChanged(sender As Object, e As EventArgs) Handles btnSecondaryPlayer1OnRight.CheckedChanged
        My.Settings.Display_SecondDispPlayerOneOnRight = btnSecondaryPlayer1OnRight.Checked
    End Sub

    Private Sub sldrHilightOpacity_ValueChanged(sender As Object, e As EventArgs) Handles sldrHilightOpacity.ValueChanged
        My.Settings.Color_LED_HighlightOpacity = CByte(sldrHilightOpacity.Value)
    End Sub

    Private Sub txtMarginTop_ValueChanged(sender As Object, e As EventArgs) Handles txtMarginTop.ValueChanged
        My.Settings.Display_2ndDispMargin_Top = CInt(txtMarginTop.Value)
    End Sub

    Private Sub txtMarginBottom_ValueChanged(sender As Object, e As EventArgs) Handles txtMarginBottom.ValueChanged
        My.Settings.Display_2ndDispMargin_Bottom = CInt(txtMarginBottom.Value)
    End Sub

    Private Sub txtMarginLeft_ValueChanged(sender As Object, e As EventArgs) Handles txtMarginLeft.ValueChanged
        My.Settings.Display_2ndDispMargin_Left = CInt(txtMarginLeft.Value)
    End Sub

    Private Sub txtMarginRight_ValueChanged(sender As Object, e As EventArgs) Handles txtMarginRight.ValueChanged
        My.Settings.Display_2ndDispMargin_Right = CInt(txtMarginRight.Value)
    End Sub

    Private Sub txtHostIP_Validating(sender As Object, e As CancelEventArgs) Handles txtHostIP.Validating
        Try
            ErrorProvider1.SetError(txtHostIP, "")
            ' An IP literal passes directly. Anything else must resolve by DNS, and a failed
            ' lookup sets the error mark and cancels validation, which keeps focus in the box.
            Dim hostAddresses As Net.IPAddress = Nothing
            If Not Net.IPAddress.TryParse(txtHostIP.Text, hostAddresses) Then
                Net.Dns.GetHostEntry(txtHostIP.Text)
            End If
        Catch ex As Exception
            Messaging.Common.WriteAudit(ex)
            ErrorProvider1.SetError(txtHostIP, ex.Message)
            e.Cancel = True
        End Try
    End Sub


    Private Sub OnTheMatChanged()
        txtNetworkTestResult.Text &= vbCrLf & "Got an OnTheMatChanged event"
    End Sub
    Private Sub btnNetworkTest_Click(sender As Object, e As EventArgs) Handles btnNetworkTest.Click
        txtNetworkTestResult.Text = My.Resources.TestingNetwork_
        ' Lets the "testing" text paint before the blocking service call below.
        Application.DoEvents()
        Try
            ' Uses the host and port already stored in the settings, not the text currently in the
            ' boxes.
            Dim ea As New EndpointAddress(String.Format("net.tcp://{0}:{1}/TournamentManager", My.Settings.ManagerHost, My.Settings.ManagerPort))
            Dim currentFight As Fight = TournamentManagerClient.CreateInstance(TournamentManagerClient.DefaultBinding, ea).GetFight(1, Messaging.Common.FightQueuePosition.OnTheMat)
            ' A null reply means the service answered but has no fight at the OnTheMat position.
            ' Any connection or service error is logged and its message is shown instead.
            If currentFight Is Nothing Then txtNetworkTestResult.Text = My.Resources.ReplyRecievedNoneOnMat Else txtNetworkTestResult.Text = String.Format(My.Resources.ReplyRecieved, currentFight.Player1Name, currentFight.Player2Name)
        Catch ex As Exception
            Messaging.Common.WriteAudit(ex)
            txtNetworkTestResult.Text = ex.Message
        End Try

    End Sub

    Private Sub txtKeyPreview_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeyPreview.KeyDown
        ' Stops the key from also being typed into the box.
        e.SuppressKeyPress = True
        ' Alt, Ctrl, Shift and NumLock pressed on their own are ignored, so holding a modifier
        ' does not overwrite the preview before the main key arrives.
        If e.KeyCode = Keys.Menu Or e.KeyCode = Keys.ControlKey Or e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.NumLock Then Exit Sub

        mPreviewKey = e.KeyData Or e.Modifiers
        ' Example: Ctrl+A shows "A, Control  (20041)", because KeyValue 0x41 Or Control 0x20000 is
        ' 0x20041.
        txtKeyPreview.Text = mPreviewKey.ToString & String.Format("  ({0:X4})", e.KeyValue Or CInt(e.Modifiers))
        ' Assigning is possible only while a key binding row is selected in the grid.
        btnAssignKey.Enabled = Not grdKeyBindings.SelectedGridItem Is Nothing

    End Sub


    Private Sub txtKeyPreview_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKeyPreview.KeyPress
        ' Together with SuppressKeyPress, this keeps the preview box showing only the text set in
        ' KeyDown.
        e.Handled = True
    End Sub

    Private Sub btnAssignKey_Click(sender As Object, e As EventArgs) Handles btnAssignKey.Click
        ' Stores the previewed key in the selected row's property on the KeyboardSettingsWrapper
        ' shown in the grid.
        grdKeyBindings.SelectedGridItem.PropertyDescriptor.SetValue(grdKeyBindings.SelectedObject, mPreviewKey)
        grdKeyBindings.SelectedGridItem.Select()
        ' Mono's grid shows the new value only once it is refreshed.
        grdKeyBindings.Refresh()
    End Sub

    Private Sub grdKeyBindings_SelectedGridItemChanged(sender As Object, e As SelectedGridItemChangedEventArgs) Handles grdKeyBindings.SelectedGridItemChanged
        ' Loads the row's current binding into the preview, so pressing Assign without a new key
        ' leaves it unchanged. The value is converted through Integer to Keys.
        mPreviewKey = CType(CInt(grdKeyBindings.SelectedGridItem.Value), Keys)
        txtKeyPreview.Text = mPreviewKey.ToString


    End Sub


    Private Sub PnlRulesEditor1_SelectedRulesChanged(sender As Object, e As SelectedRulesChangedEventArgs) Handles PnlRulesEditor1.SelectedRulesChanged
        mRules = e.Rules
        ' Storing the name makes SetControls find this same rules object by name.
        My.Settings.Score_Rules = mRules.Name
        SetControls()
    End Sub

    Private Sub lvwSounds_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwSounds.SelectedIndexChanged
        If lvwSounds.SelectedItems.Count = 0 Then Return
        Dim pi As PropertyInfo = CType(lvwSounds.SelectedItems(0).Tag, PropertyInfo)
        txtBuzzerFileName.Text = CStr(My.Settings(pi.Name))
    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLanguage.SelectedIndexChanged
        ' Index 0 is the default entry, saved as an empty language. Any other index is a
        ' CultureInfo that becomes the thread's UI culture and is saved by name.
        If cboLanguage.SelectedIndex = 0 Then
            Threading.Thread.CurrentThread.CurrentUICulture = Common.sDefaultCulture
            My.Settings.Language = ""
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = CType(cboLanguage.SelectedItem, Globalization.CultureInfo)
            Common.sCurrentCulture = System.Threading.Thread.CurrentThread.CurrentUICulture
            My.Settings.Language = Threading.Thread.CurrentThread.CurrentUICulture.Name
        End If
        ' Repaints the rules panel and both grids so their text uses the new culture.
        PnlRulesEditor1.Refresh()
        grdAllSettings.Refresh()
        grdKeyBindings.Refresh()
    End Sub

    Private Sub txtMatNbr_ValueChanged(sender As Object, e As EventArgs) Handles txtMatNbr.ValueChanged
        ' Ignored during load. After that, every change goes straight into the settings.
        If mInitialized Then My.Settings.MatNumber = CInt(txtMatNbr.Value)
    End Sub

    Private Sub btnSelectLogo_Click(sender As Object, e As EventArgs) Handles btnSelectLogoFile.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = "PNG Files (*.png)|*.png"
            ' Opens the dialog on the folder and file of the current logo, if one is set.
            If Not String.IsNullOrEmpty(My.Settings.LogoFile) Then
                ofd.InitialDirectory = Path.GetDirectoryName(My.Settings.LogoFile)
                ofd.FileName = Path.GetFileName(My.Settings.LogoFile)
            End If
            If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                My.Settings.LogoFile = ofd.FileName
                UpdateLogo()
                ' The flag stops the width and height handlers from adjusting each other while
                ' these fields are filled from the preview box's size.
                _logoSizeChanging = True

                If picLogo.Height < numLogoHeight.Maximum Then numLogoHeight.Value = picLogo.Height
                If picLogo.Width < numLogoWidth.Maximum Then numLogoWidth.Value = picLogo.Width
                ' Example: a 200-pixel-wide preview box gives a left value of 800 - 100 = 700.
                numLogoLeft.Value = 800 - (picLogo.Width \ 2)
                _logoSizeChanging = False

            End If
        End Using
    End Sub

    Private Sub txtLogoFileName_TextChanged(sender As Object, e As EventArgs) Handles txtLogoFileName.TextChanged
        ' Reads the path from My.Settings.LogoFile, not from this box's text.
        UpdateLogo()
    End Sub

    Private Sub UpdateLogo()
        If Not String.IsNullOrEmpty(My.Settings.LogoFile) Then
            Try
                Using img As Drawing.Image = System.Drawing.Image.FromFile(My.Settings.LogoFile)
                    _logoHeight = img.Height
                    _logoWidth = img.Width
                    ' Scales the image to fit the preview box while keeping its shape. Example: a
                    ' 400x200 image in a 200x150 box gives min(0.5, 0.75) = 0.5, so 200x100.
                    Dim scale As Double = Math.Min(picLogo.Width / _logoWidth, picLogo.Height / _logoHeight)
                    Dim scaled As New Bitmap(CInt(_logoWidth * scale), CInt(_logoHeight * scale))
                    Using g = Graphics.FromImage(scaled)
                        g.DrawImage(img, scaled.GetBounds(GraphicsUnit.Pixel), img.GetBounds(GraphicsUnit.Pixel), GraphicsUnit.Pixel)
                    End Using

                    ' Any load or drawing error leaves the previous preview in place. _logoHeight
                    ' and _logoWidth may already hold the new image's size by then.
                    picLogo.Image = scaled
                End Using

            Catch ex As Exception
            End Try

        End If


    End Sub
    ''' <summary>
    ''' Set while one logo size field is being changed by code, so its ValueChanged handler does not
    ''' change the other field back.
    ''' </summary>
    Private _logoSizeChanging As Boolean
    ''' <summary>
    ''' Pixel size of the last logo read by UpdateLogo, used as the aspect ratio for the size
    ''' fields.
    ''' </summary>
    Private _logoHeight As Integer
    Private _logoWidth As Integer

    Private Sub numLogoWidth_ValueChanged(sender As Object, e As EventArgs) Handles numLogoWidth.ValueChanged
        ' Skipped during code changes, when no preview is loaded, or when the aspect ratio is not
        ' kept.
        If _logoSizeChanging Then Return
        If picLogo.Image Is Nothing Then Return
        If Not My.Settings.MaintainLogoAspect Then Return
        _logoSizeChanging = True
        ' Example: a 400x200 logo with the width set to 300 gives a height of 300 * 200 / 400 =
        ' 150.
        numLogoHeight.Value = numLogoWidth.Value * _logoHeight / _logoWidth
        _logoSizeChanging = False
    End Sub

    Private Sub numLogoHeight_ValueChanged(sender As Object, e As EventArgs) Handles numLogoHeight.ValueChanged
        If _logoSizeChanging Then Return
        If picLogo.Image Is Nothing Then Return
        If Not My.Settings.MaintainLogoAspect Then Return
        _logoSizeChanging = True
        ' Reverse of the width handler. With a 400x200 logo, a height of 100 gives a width of 200.
        numLogoWidth.Value = numLogoHeight.Value * _logoWidth / _logoHeight
        _logoSizeChanging = False
    End Sub

End Class
