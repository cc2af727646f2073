''' <summary>
''' The main MDI window, which runs in one of two modes chosen by the command line. With "-remote"
''' it acts as a check-in station: it connects to a server on a background thread, shows a single
''' competitor-entry dialog, then exits. Otherwise it builds the local Manager, starts the web
''' server and creates the child forms that the toolbar switches between. Saving, opening and
''' closing go through Save and PromptForSaveOnClose. Competitor CSV import reads the file, lets the
''' user map columns and converts each row into a checked-in competitor.
''' </summary>
Public Class frmMain
#Region "Members"
    ''' <summary>
    ''' Each child form is created once and reused on every switch. mFrmMatches and mFrmReports are
    ''' only created in local mode, so they stay Nothing on a check-in station.
    ''' </summary>
    Private mFrmCompetitors As frmCompetitors
    Private mFrmMatches As frmMatches
    Private mFrmReports As frmReports
    ''' <summary>
    ''' Filled in frmMain_Load with the window's own toolbar items, taken before any child toolbar
    ''' is merged in.
    ''' </summary>
    Private mMainToolStripItems As New List(Of ToolStripItem)
    ''' <summary>
    ''' Empty until the first successful Save or Open; while it is empty, Save asks for a file name
    ''' even when Save As was not chosen.
    ''' </summary>
    Private mFileName As String
    ''' <summary>
    ''' OpenClientChannel sets this in its Finally block whether the connection succeeded, failed or
    ''' was aborted, so the constructor's wait loop always ends.
    ''' </summary>
    Private mInitDone As New Threading.ManualResetEvent(False)
    Private mInitException As Exception
    Private mMessagesForm As frmMessages
    ''' <summary>
    ''' mnuExit_Click sets this around Me.Close so that FormClosing does not show the save prompt a
    ''' second time.
    ''' </summary>
    Private mSavePromptDone As Boolean

#End Region


#Region "Public Methods"
    Public Sub New()
        JudoTimer.Messaging.Common.WriteLog("-----------------------------------------------------------------------")
        JudoTimer.Messaging.Common.WriteLog("Program Starting")
        JudoTimer.Messaging.Common.WriteLog("...Initializing language settings")
        ' The system culture is captured before the saved language setting can replace it on this
        ' thread.
        sDefaultCulture = System.Globalization.CultureInfo.CurrentUICulture
        If Not String.IsNullOrEmpty(My.Settings.Language) Then
            ' This is set before InitializeComponent so the designer loads resources in the chosen
            ' language.
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(My.Settings.Language)
        End If

        ' This call is required by the designer.
        JudoTimer.Messaging.Common.WriteLog("...InitializeComponent")
        InitializeComponent()

        sMainForm = Me

        ' Add any initialization after the InitializeComponent() call.
        JudoTimer.Messaging.Common.WriteLog("...Construct new competitor form")
        mFrmCompetitors = New frmCompetitors()

        JudoTimer.Messaging.Common.WriteLog("...Get Rules instance")
        ' The rules implementation is picked from the saved Rules setting.
        sRules = JudoTimer.Messaging.RulesBase.GetInstance(My.Settings.Rules)

        JudoTimer.Messaging.Common.WriteLog("...Initialize default weight classes")
        ' The default classes are read from resources after the culture is set, so their names
        ' appear in the selected language; list order runs from lightest to open.
        sWeightClasses = New List(Of String)
        sWeightClasses.Add(My.Resources.Weight_Light)
        sWeightClasses.Add(My.Resources.Weight_Medium)
        sWeightClasses.Add(My.Resources.Weight_Heavy)
        sWeightClasses.Add(My.Resources.Weight_SuperHeavy)
        sWeightClasses.Add(My.Resources.Weight_Open)

        JudoTimer.Messaging.Common.WriteLog("...Initialize default rank classes")
        sRankClasses = New List(Of String)
        sRankClasses.Add(My.Resources.Rank_Novice)
        sRankClasses.Add(My.Resources.Rank_AllRanks)
        sRankClasses.Add(My.Resources.Rank_Advanced)

        JudoTimer.Messaging.Common.WriteLog("...Check command line args")
        ' The flag may appear anywhere among the arguments.
        If (My.Application.CommandLineArgs.Contains("-remote")) Then
            JudoTimer.Messaging.Common.WriteLog("...Looking for server")
            ' This shared flag makes frmMain_Load close the main window at once and makes
            ' FormClosing skip the save prompt.
            sIsSatelliteCheckInStation = True

            Using waiter As New frmSpinningWait("Looking for server")
                waiter.Cancelable = True
                waiter.Show()

                ' The Manager(False) constructor runs on a worker thread so the UI thread can keep
                ' pumping messages for the spinner and its cancel button.
                Dim thread As New System.Threading.Thread(AddressOf OpenClientChannel)
                thread.Start()

                ' WaitOne polls every 50 ms, and DoEvents between polls keeps the waiter window
                ' responsive.
                While Not mInitDone.WaitOne(50)
                    If (waiter.Cancel) Then
                        thread.Abort()
                        Application.Exit()
                    End If
                    Application.DoEvents()
                End While

                waiter.Close()

                ' sManager stays Nothing when the Manager constructor threw or was aborted on the
                ' worker thread.
                If (sManager Is Nothing) Then
                    If Not waiter.Cancel Then
                        ' Only prompt if the wait was not cancelled by the user
                        MessageBox.Show("Unable to find Tournament Manager Server", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Application.Exit()
                    Exit Sub
                End If

            End Using

            JudoTimer.Messaging.Common.WriteLog("...new form EditCompetitor")
            ' In remote mode the whole session is this one modal dialog, which uses the
            ' competitors form as its owner form.
            Dim frm As New frmEditCompetitor(mFrmCompetitors, Nothing)
            JudoTimer.Messaging.Common.WriteLog("...Showing dialog")
            frm.ShowDialog()
            JudoTimer.Messaging.Common.WriteLog("Exiting")
            Application.Exit()

        Else
            JudoTimer.Messaging.Common.WriteLog("...New Manager")
            ' In local mode the Manager is built with True (the remote path passes False), and the
            ' web server started here is stopped in FormClosing.
            sManager = New Manager(True)
            sWebServer = New WebServer
            sWebServer.Start()

            JudoTimer.Messaging.Common.WriteLog("...New frmMatches")
            mFrmMatches = New frmMatches

            JudoTimer.Messaging.Common.WriteLog("...New frmAuxWindow")
            sAuxDisplay = New frmAuxWindow

            JudoTimer.Messaging.Common.WriteLog("...New frmReports")
            mFrmReports = New frmReports

            JudoTimer.Messaging.Common.WriteLog("...checking number of mats")
            ' One upcoming-matches report is added per mat, numbered from 1 up to NumberOfMats;
            ' with zero mats none are added.
            For i = 1 To sManager.NumberOfMats
                JudoTimer.Messaging.Common.WriteLog("...New rptUpcomingMatches")
                gUpcomingMatches.Add(New rptUpcomingMatches(i))
            Next

            JudoTimer.Messaging.Common.WriteLog("...New frmMessages")
            mMessagesForm = New frmMessages
        End If

        JudoTimer.Messaging.Common.WriteLog("frmMain constructor done")
    End Sub

    ''' <summary>
    ''' This runs on the worker thread started by the constructor. Errors are logged instead of
    ''' rethrown because nothing on this thread would catch them, and an abort from the cancel
    ''' button is swallowed quietly.
    ''' </summary>
    Private Sub OpenClientChannel(obj As Object)
        Try
            sManager = New Manager(False)

        Catch ex As Threading.ThreadAbortException
            ' We were told to abort this process.
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
        Finally
            mInitDone.Set()
        End Try
    End Sub

    ''' <summary>
    ''' The form is parented to this window, shown and activated. Exactly the toolbar button
    ''' matching its type is then checked, and all four are cleared for any other form type.
    ''' </summary>
    Public Sub SetActiveMdiChild(ByVal form As Form)
        form.MdiParent = Me
        form.Show()
        Me.ActivateMdiChild(form)

        ' Only the exact type is compared, so a subclass of a child form would not check its
        ' button.
        Me.btnCompetitors.Checked = (form.GetType = GetType(frmCompetitors))
        Me.btnMatches.Checked = (form.GetType = GetType(frmMatches))
        Me.btnReports.Checked = (form.GetType = GetType(frmReports))
        Me.btnShowBracket.Checked = (form.GetType = GetType(frmBracket))
        form.Focus()
    End Sub

    Private Sub btnCompetitors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompetitors.Click
        SetActiveMdiChild(mFrmCompetitors)
    End Sub

    Private Sub btnMatches_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMatches.Click
        SetActiveMdiChild(mFrmMatches)
    End Sub
    Private Sub btnreports_Click(sender As Object, e As EventArgs) Handles btnReports.Click
        SetActiveMdiChild(mFrmReports)
    End Sub
    ''' <summary>
    ''' The user is prompted here, and the flag tells FormClosing not to ask again. Because Close
    ''' raises FormClosing synchronously, resetting the flag afterwards means a later close, for
    ''' example from the window's close box, prompts again.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        If (PromptForSaveOnClose()) Then
            mSavePromptDone = True
            Me.Close()
            mSavePromptDone = False
        End If
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A check-in station never asks to save, because in that mode it never loads or edits a
        ' tournament file.
        If (Not sIsSatelliteCheckInStation AndAlso Not mSavePromptDone) Then
            e.Cancel = Not PromptForSaveOnClose()
        End If
        ' The web server only exists in local mode, and it is stopped only when the close actually
        ' goes ahead.
        If Not e.Cancel AndAlso sWebServer IsNot Nothing Then sWebServer.Stop()
        JudoTimer.Messaging.Common.LogShutdown()
    End Sub

    ''' <summary>
    ''' Returns True when closing may proceed. Choosing Yes returns Save's result, so cancelling the
    ''' file dialog keeps the application open.
    ''' </summary>
    Private Function PromptForSaveOnClose() As Boolean
        Dim result As Windows.Forms.DialogResult
        result = MessageBox.Show(My.Resources.SaveBeforeExiting, "", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case result
            Case Windows.Forms.DialogResult.Yes
                Return Save(False)
            Case Windows.Forms.DialogResult.No
                Return True
            Case Windows.Forms.DialogResult.Cancel
                Return False
        End Select
    End Function

    Private Sub mnuPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreferences.Click
        Dim frm As New frmPrefs()
        frm.ShowDialog(Me)
    End Sub

    Private Sub mnuHelpContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpContents.Click
        Dim HelpFileName As String
        ' The help file is expected in the same folder as the executable.
        HelpFileName = My.Application.Info.DirectoryPath & "\JudoTimer.chm"
        Help.ShowHelp(Me, HelpFileName)
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The constructor has already run the whole check-in dialog by the time Load fires, so the
        ' main window just closes.
        If (sIsSatelliteCheckInStation) Then
            Me.Close()
            Exit Sub
        End If
        'Add all toolstrip items to the list (so we can remove them during a merge)
        For Each itm As ToolStripItem In ToolStrip1.Items
            mMainToolStripItems.Add(itm)
        Next

        ' The competitors form is sized to the client area below the menu and toolbar before it
        ' becomes the first active child.
        mFrmCompetitors.WindowState = FormWindowState.Maximized
        mFrmCompetitors.Height = Me.Height - MenuStrip1.Height - ToolStrip1.Height
        mFrmCompetitors.Width = Me.Width
        Me.SetActiveMdiChild(mFrmCompetitors)
    End Sub

    ''' <summary>
    ''' Child forms add their own buttons by exposing a property named MainToolStrip, which is found
    ''' by reflection. The previous child's merge is reverted first so its items do not pile up.
    ''' Layout is suspended so the remove and add happen as one update.
    ''' </summary>
    Private Sub frmMain_MdiChildActivate(sender As Object, e As System.EventArgs) Handles Me.MdiChildActivate
        ToolStrip1.SuspendLayout()

        ' Remove any toolstrip items from the child form. Mono throws here when nothing is merged yet.
        Try : ToolStripManager.RevertMerge(ToolStrip1) : Catch ex As ArgumentNullException : End Try

        If (ActiveMdiChild IsNot Nothing) Then
            ' Check if the newly activated child form has a MainToolStrip property.
            '   If so, merge it in.
            Dim prop As Reflection.PropertyInfo = ActiveMdiChild.GetType.GetProperty("MainToolStrip")
            If (prop IsNot Nothing) Then
                ' The property's value is passed to Merge as the source toolbar, and its items are
                ' merged into the main toolbar.
                ToolStripManager.Merge(prop.GetValue(ActiveMdiChild, Nothing), ToolStrip1)
            End If

            ' This keeps the toggle buttons correct when the active child changes without going
            ' through SetActiveMdiChild, such as when a child is closed or picked from the window
            ' list.
            btnCompetitors.Checked = (ActiveMdiChild.GetType = GetType(frmCompetitors))
            btnMatches.Checked = (ActiveMdiChild.GetType = GetType(frmMatches))
            btnReports.Checked = (ActiveMdiChild.GetType = GetType(frmReports))
        End If
        ToolStrip1.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Returns False only when the file dialog is cancelled. It asks for a name when none is known
    ''' yet or when Save As is requested, and it always writes the V70 format. For example, the
    ''' first Save shows the dialog, and later Saves write straight to mFileName.
    ''' </summary>
    Private Function Save(ByVal DoSaveAs As Boolean) As Boolean
        If (String.IsNullOrEmpty(mFileName) Or DoSaveAs) Then
            Dim frm As New SaveFileDialog()
            frm.Filter = "Tournament Manager Documents (*.tmd)|*.TMD"
            If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Dim version As Manager.eFileFormat = Manager.eFileFormat.V70
                sManager.Save(frm.FileName, version)
                mFileName = frm.FileName
                Return True
            End If
        Else
            sManager.Save(mFileName, Manager.eFileFormat.V70)
            Return True
        End If
        Return False
    End Function

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click, mnuSave.Click
        Save(False)
    End Sub
    Private Sub btnSaveAs_Click(sender As System.Object, e As System.EventArgs) Handles mnuSaveAs.Click
        Save(True)
    End Sub

    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.Click, mnuOpen.Click
        Dim frm As New OpenFileDialog()
        frm.Filter = "Tournament Manager Documents (*.tmd)|*.TMD"
        If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The file name is stored so that a later Save overwrites the opened file without
            ' asking.
            mFileName = frm.FileName
            sManager.Load(frm.FileName)
        End If
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frm As New frmAbout
        frm.ShowDialog(Me)
    End Sub
    Private Sub mnuOpen2ndDisplay_Click(sender As Object, e As EventArgs) Handles mnuOpenAuxWindow.Click
        ' The aux window's visibility follows the menu item's check state after the click toggles
        ' it.
        sAuxDisplay.Visible = mnuOpenAuxWindow.Checked
    End Sub

    Private Sub mnuAuxWindowPos_Click(sender As Object, e As EventArgs) Handles mnuAuxWindowPos.Click
        Dim frm As New frmWindowSizePos(sAuxDisplay)
        frm.Show(Me)
    End Sub

    Private Sub mnuAuxWindow_DropDownOpening(sender As Object, e As EventArgs) Handles mnuAuxWindow.DropDownOpening
        ' The check mark is refreshed from the window's real visibility each time the menu opens.
        mnuOpenAuxWindow.Checked = sAuxDisplay.Visible
    End Sub

    Private Sub mnuTouramentProperties_Click(sender As Object, e As EventArgs) Handles mnuTouramentProperties.Click
        Dim frm As New frmTournamentInfo
        frm.ShowDialog(Me)
    End Sub

    Private Sub mnuClubs_Click(sender As Object, e As EventArgs) Handles mnuClubs.Click
        Dim frm As New frmClubs
        frm.ShowDialog(Me)
    End Sub

    Private Sub mnuAccidentReport_Click(sender As Object, e As EventArgs) Handles mnuAccidentReport.Click
        ' This reuses the matches form's own menu item, so the injury-report logic lives in one
        ' place.
        mFrmMatches.mnuInjuryReport.PerformClick()
    End Sub

    Private Sub btnShowBracket_Click(sender As Object, e As EventArgs) Handles btnShowBracket.Click
        ' This reuses the competitors form's bracket button instead of opening a bracket from
        ' here.
        mFrmCompetitors.btnShowBracket.PerformClick()
    End Sub

    Private Sub mnuRules_Click(sender As Object, e As EventArgs) Handles mnuRules.Click
        Dim frm As New JudoTimer.Messaging.frmRules
        frm.ShowDialog()
    End Sub

    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        ' Only accident reports, scores and fights are cleared; competitors, clubs, ranks and
        ' divisions stay in place.
        If (MessageBox.Show("Are you sure you want to reset all matches?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes) Then
            sManager.DB.AccidentReport.Rows.Clear()
            sManager.DB.Score.Rows.Clear()
            sManager.DB.Fight.Rows.Clear()
        End If
    End Sub

    Private Sub mnuMessages_Click(sender As Object, e As EventArgs) Handles mnuMessages.Click
        mMessagesForm.Show()
    End Sub

    ''' <summary>
    ''' The chat form is created on first use and kept for the life of the window.
    ''' </summary>
    Private mChat As JudoTimer.Messaging.frmChat
    ''' <summary>
    ''' The Messenger talks through a client of this program's own service, like the timers do.
    ''' </summary>
    Private Sub mnuMessenger_Click(sender As Object, e As EventArgs) Handles mnuMessenger.Click
        If mChat Is Nothing Then
            ' The endpoint is built from the ServerHost and ServerPort settings, so the window
            ' connects to whichever server those settings name.
            Dim address As New System.ServiceModel.EndpointAddress(String.Format("net.tcp://{0}:{1}/TournamentManager", My.Settings.ServerHost, My.Settings.ServerPort))
            mChat = New JudoTimer.Messaging.frmChat(Me, JudoTimer.Messaging.TournamentManagerClient.CreateInstance(JudoTimer.Messaging.TournamentManagerClient.DefaultBinding, address))
        End If
        mChat.Show(Me)
    End Sub

    Private Sub mnuImportCompetitors_Click(sender As Object, e As EventArgs) Handles mnuImportCompetitors.Click
        ' Read CSV file
        Using dlg As New OpenFileDialog
            dlg.Filter = "CSV Files (*.csv)|*.csv|All Files|*.*"
            If (dlg.ShowDialog(Me) = DialogResult.OK) Then
                ImportCompetitorsStep1(dlg.FileName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Each record becomes one array of fields. Quoted fields may contain commas, and an empty file
    ''' returns an empty list.
    ''' </summary>
    Private Function ReadCSVFile(filename As String,
                                 encoding As System.Text.Encoding) As List(Of String())
        Dim contents As New List(Of String())

        Using tfp As New Microsoft.VisualBasic.FileIO.TextFieldParser(filename, encoding)
            tfp.HasFieldsEnclosedInQuotes = True
            tfp.SetDelimiters(",")

            While Not tfp.EndOfData
                contents.Add(tfp.ReadFields())
            End While
        End Using
        Return contents
    End Function
    ''' <summary>
    ''' The file is read as UTF-8 first so the settings dialog can show the first row as the column
    ''' choices. Field labels come from frmEditCompetitor's resources so they match the edit form's
    ''' wording. Any error, including a read failure, is shown in a message box instead of being
    ''' thrown.
    ''' </summary>
    Private Sub ImportCompetitorsStep1(filename As String)
        Try
            Dim dataLines As List(Of String()) = ReadCSVFile(filename,
                                                             System.Text.Encoding.UTF8)
            If (dataLines.Count = 0) Then
                ' Nothing to import
                Return
            End If

            Using frm As New frmImportSettings
                ' The first row is offered whether or not it is a header; the dialog itself
                ' decides whether to skip it.
                frm.SetFileColumns(dataLines(0))

                Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmEditCompetitor))
                frm.AddDataColumn(resources.GetString("lblLastName.Text"), sManager.DB.Competitor.LastNameColumn)
                frm.AddDataColumn(resources.GetString("lblFirstName.Text"), sManager.DB.Competitor.FirstNameColumn)
                frm.AddDataColumn(resources.GetString("lblAge.Text"), sManager.DB.Competitor.AgeColumn)
                frm.AddDataColumn(resources.GetString("lblWeight.Text"), sManager.DB.Competitor.WeightColumn)
                frm.AddDataColumn(resources.GetString("lblGender.Text"), sManager.DB.Competitor.GenderStrColumn)
                frm.AddDataColumn(resources.GetString("lblRankSpecific.Text"), sManager.DB.Competitor.RankColumn)
                frm.AddDataColumn(resources.GetString("lblPhone.Text"), sManager.DB.Competitor.PhoneNumberColumn)
                frm.AddDataColumn(resources.GetString("lblEmail.Text"), sManager.DB.Competitor.EmailAddressColumn)
                frm.AddDataColumn(resources.GetString("lblNotes.Text"), sManager.DB.Competitor.NotesColumn)
                frm.AddDataColumn(resources.GetString("lblClub.Text"), sManager.DB.Competitor.ClubColumn)

                If (frm.ShowDialog(Me) = DialogResult.OK) Then
                    ' The file is reread only when the chosen encoding is not the same UTF8 object
                    ' used for the first read.
                    If (frm.TextEncoding IsNot System.Text.Encoding.UTF8) Then
                        ' Recompute the data lines if the user selected a different encoding.
                        dataLines = ReadCSVFile(filename, frm.TextEncoding)
                    End If
                    ImportCompetitorsStep2(frm, dataLines)
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the weight in the default unit. A bare number is returned unchanged. Otherwise the
    ''' unit text is checked: a unit starting with "k" means kilograms, and any other unit, "lbs"
    ''' included, is treated as pounds. For example, "70kg" with defaultToKG False gives 70 ×
    ''' 2.20462 = 154.3234, rounded to 154.3. "43 lbs" with defaultToKG True gives 43 / 2.20462 ≈
    ''' 19.5045, rounded to 19.5. Text with no leading number returns 0.
    ''' </summary>
    Private Function ParseWeight(val As String, defaultToKG As Boolean) As Decimal
        ' Expected value format:
        ' 32.2          (in default units)
        ' 70kg or 70 kg
        ' 43 lbs or 43lbs
        val = val.Trim()
        Dim result As Decimal
        If (Decimal.TryParse(val, result)) Then
            ' The value had only a number with no units indication
            Return result
        End If
        ' Group 1 takes the leading run of digits and dots, one optional whitespace character is
        ' skipped, and group 2 takes the rest as the unit.
        Dim regex As New Text.RegularExpressions.Regex("([\d.]+)\s?(.*)")
        Dim match As System.Text.RegularExpressions.Match = regex.Match(val)

        If (match.Success) Then
            ' If group 1 will not parse, for example "1.2.3", result becomes 0 and that value goes
            ' through the unit conversion.
            Decimal.TryParse(match.Groups(1).Value, result)
            Dim units As String = match.Groups(2).Value
            If (units.ToLower.StartsWith("k") And Not defaultToKG) Then
                Return Math.Round(result * 2.20462, 1)

            ElseIf (Not units.ToLower.StartsWith("k") And defaultToKG) Then
                Return Math.Round(result / 2.20462, 1)
            Else
                Return result

            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' The input is trimmed, lowercased and has "kk" collapsed to "k", then tried as an exact name.
    ''' Failing that, it is split at the first run of separator characters into a belt colour and a
    ''' stripe colour. Ranks are then scanned for a main-colour match, and an unstriped rank is kept
    ''' as a fallback if nothing closer is found. Returns Nothing when no rank fits.
    ''' </summary>
    Private Function FindRankRow(val As String) As JudoTimer.Messaging.TournamentDB.RanksRow
        val = val.Trim.ToLower.Replace("kk", "k")

        Dim rank As JudoTimer.Messaging.TournamentDB.RanksRow = sManager.DB.Ranks.FindByName(val)
        If (rank IsNot Nothing) Then
            Return rank
        End If
        ' Parse the rank description into the belt color and stripe color (if listed)
        Dim bColor As String
        Dim sColor As String = Nothing
        ' The class [ -/] is a range from space to slash, so the separators include space, hyphen,
        ' slash, comma, period and parentheses. For example, "brown/white" splits into "brown" and
        ' "white", while "yellow" does not match at all.
        Dim regex As New Text.RegularExpressions.Regex("([^ -/]+)[ -/]+([^ -/]+)")
        Dim match As System.Text.RegularExpressions.Match = regex.Match(val)

        ' The word "stripe" anywhere in the text makes a rank with exactly one stripe acceptable,
        ' even when no stripe colour could be read.
        Dim hasHakama As Boolean = val.Contains("stripe")
        If (match.Success) Then
            bColor = match.Groups(1).Value.ToLower
            sColor = match.Groups(2).Value.ToLower
        Else
            bColor = val
        End If

        Dim unStripedRank As JudoTimer.Messaging.TournamentDB.RanksRow = Nothing
        For Each r As JudoTimer.Messaging.TournamentDB.RanksRow In sManager.DB.Ranks
            ' A rank counts as unstriped when it has no stripe colour, an empty one, or one equal
            ' to its main colour.
            Dim isUnstripedRank As Boolean = (r.IsStripeColorNull() OrElse
                                                r.StripeColor = "" OrElse
                                                r.StripeColor = r.MainColor)
            ' A name match with spaces removed wins outright, so "greenbelt" matches a rank named
            ' "Green Belt".
            If (r.Name.Replace(" ", "").ToLower = val) Then
                Return r
            End If
            Dim rankMainColor As String = r.MainColor.ToLower
            ' One main colour is stored as a hex code, so it is mapped to the word "brown" to let
            ' typed text match it. For example, "Brown" becomes "brown", does not split, and
            ' returns the unstriped "#400000" rank.
            If (rankMainColor = "#400000") Then
                rankMainColor = "brown"
            End If

            If (rankMainColor = bColor) Then
                If (isUnstripedRank) Then
                    ' A plain colour with no stripe part and no "stripe" word is returned right
                    ' away. Otherwise the unstriped rank of that colour replaces any earlier
                    ' fallback.
                    If (sColor Is Nothing AndAlso
                        Not hasHakama) Then
                        Return r
                    End If
                    ' If sColor is nothing, consider this a possible rank
                    unStripedRank = r
                End If

                If (Not r.IsStripeColorNull AndAlso
                    r.StripeColor.ToLower = sColor) Then
                    Return r
                ElseIf (hasHakama AndAlso Not r.IsNumStripesNull AndAlso r.NumStripes = 1) Then
                    Return r
                End If
                Continue For
            End If
            ' When the main colour differs, the first unstriped rank whose colour appears anywhere
            ' in the text is kept as a fallback. A later same-colour match can still replace it.
            If (isUnstripedRank AndAlso
                unStripedRank Is Nothing AndAlso
                val.ToLower.Contains(rankMainColor)) Then
                unStripedRank = r
            End If
        Next
        If (unStripedRank IsNot Nothing) Then
            Return unStripedRank
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' A new note starts the field when it is null or empty; otherwise it goes on a new
    ''' CRLF-separated line.
    ''' </summary>
    Private Sub AddNote(row As JudoTimer.Messaging.TournamentDB.CompetitorRow, value As String)
        If (row.IsNotesNull() OrElse String.IsNullOrEmpty(row.Notes)) Then
            row.Notes = value
        Else
            row.Notes &= vbCrLf & value
        End If
    End Sub
    ''' <summary>
    ''' Each data row, minus the header row when flagged, becomes a new competitor marked
    ''' checked-in. Default Judo ranks are created first if the rank table is empty, so FindRankRow
    ''' has ranks to match against. Mapped columns beyond a short row's length, and empty cells, are
    ''' skipped and leave that field at its default.
    ''' </summary>
    Private Sub ImportCompetitorsStep2(ByVal settings As frmImportSettings,
                                       dataLines As List(Of String()))
        Dim firstLineIsHeader As Boolean = settings.FirstLineIsColumnHeaders
        Dim columnMappings As Dictionary(Of Integer, DataColumn) = settings.GetColumnMappings
        If (sManager.DB.Ranks.Count = 0) Then
            ' This is a new tournament. Customize the rank options for Judo
            sManager.SetDefaultRanksJudo()
        End If

        For row As Integer = If(firstLineIsHeader, 1, 0) To dataLines.Count - 1
            Dim data() As String = dataLines(row)
            Dim c As JudoTimer.Messaging.TournamentDB.CompetitorRow = sManager.NewCompetitor()
            c.Status = JudoTimer.Messaging.Enums.CompetitorStatus.CheckedIn

            For Each colIndex As Integer In columnMappings.Keys
                If (colIndex < data.Length) Then
                    Dim col As DataColumn = columnMappings(colIndex)
                    Dim val As String = data(colIndex)
                    If Not String.IsNullOrEmpty(val) Then
                        If col Is sManager.DB.Competitor.WeightColumn Then
                            c.Weight = ParseWeight(val, settings.DefaultWeightUnitsKG)
                        ElseIf col Is sManager.DB.Competitor.GenderStrColumn Then
                            ' Any value starting with "F", in any case, is stored as female; every
                            ' other non-empty value is stored as male.
                            If (val.StartsWith("F", StringComparison.CurrentCultureIgnoreCase)) Then
                                c.Gender = JudoTimer.Messaging.Common.eGender.Female
                            Else
                                c.Gender = JudoTimer.Messaging.Common.eGender.Male
                            End If
                        ElseIf col Is sManager.DB.Competitor.AgeColumn Then
                            ' A value containing "/" is read as a date of birth. The age is the
                            ' year difference minus one, plus one once today's day of the year
                            ' reaches the birth day of the year. For example, if today is day 100
                            ' and the birth day is day 150, the age stays one below the year
                            ' difference.
                            If (val.Contains("/")) Then
                                Dim dob As Date
                                If (Date.TryParse(val, dob)) Then
                                    c.Age = Today.Year - dob.Year - 1
                                    If (Today.DayOfYear >= dob.DayOfYear) Then
                                        c.Age += 1
                                    End If
                                End If
                            Else
                                Dim age As Integer
                                If (Integer.TryParse(val, age)) Then
                                    c.Age = age
                                End If
                            End If
                        ElseIf col Is sManager.DB.Competitor.RankColumn Then
                            ' The matched rank's name and its category are both copied. Text that
                            ' matches no rank is kept in the notes so it is not lost.
                            Dim rank As JudoTimer.Messaging.TournamentDB.RanksRow = FindRankRow(val)
                            If (rank IsNot Nothing) Then
                                c.Rank = rank.Name
                                c.RankGeneralNum = rank.Category
                            Else
                                AddNote(c, "Could not parse Rank: " & val)
                            End If
                        ElseIf col Is sManager.DB.Competitor.NotesColumn Then
                            ' Several file columns can map to Notes, so each is prefixed with its
                            ' header text, giving lines like "Header: value".
                            If (settings.FirstLineIsColumnHeaders) Then
                                ' Add the header value to the notes description
                                val = String.Format("{0}: {1}", dataLines(0)(colIndex), val)
                            End If
                            AddNote(c, val)
                        ElseIf col Is sManager.DB.Competitor.ClubColumn Then
                            ' An unknown club is added to the club table first, so every imported
                            ' club name appears in the club list.
                            If (sManager.DB.ClubData.FindByClub(val) Is Nothing) Then
                                ' Add a new club row
                                Dim club As JudoTimer.Messaging.TournamentDB.ClubDataRow = sManager.DB.ClubData.NewClubDataRow()
                                club.Club = val
                                sManager.DB.ClubData.AddClubDataRow(club)
                            End If
                            c(col) = val
                        Else
                            ' Every other mapped column is assigned as the raw string from the
                            ' file.
                            c(col) = val
                        End If
                    End If
                End If
            Next

            ' Add the new competitor
            sManager.AddPlayer(c)
        Next
    End Sub

    ''' <summary>
    ''' Every division's bracket is recomputed. Each failure is logged and collected so one bad
    ''' division does not stop the rest, and all failures are shown together in one message.
    ''' </summary>
    Private Sub mnuCheckDivisions_Click(sender As Object, e As EventArgs) Handles mnuCheckDivisions.Click
        Try
            Dim failedDivisions As New List(Of String)
            For Each DivKey As String In sManager.Divisions.Keys
                Dim div As Division = sManager.Divisions(DivKey)
                Try
                    div.RecomputeBracket()
                Catch ex As Exception
                    JudoTimer.Messaging.Common.WriteAudit(ex)
                    failedDivisions.Add(DivKey & ": " & ex.Message)
                End Try
            Next
            If (failedDivisions.Count > 0) Then
                MessageBox.Show(String.Join(vbCrLf, failedDivisions), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub ImportSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportSettingsToolStripMenuItem.Click
        Try
            Using dlg As New OpenFileDialog()
                dlg.Filter = "Tournament Manager Preferences (*.TournamentManager.xml)|*.TournamentManager.xml"
                If (dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
                    ' LoadSettings fills My.Settings from the chosen file; the current rules are
                    ' replaced only when it returns a rules object.
                    Dim loadedRules As JudoTimer.Messaging.RulesBase = JudoTimer.Messaging.Common.LoadSettings(My.Settings, dlg.FileName)
                    If (loadedRules IsNot Nothing) Then
                        sRules = loadedRules
                    End If
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExportSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportSettingsToolStripMenuItem.Click
        Try
            Using dlg As New SaveFileDialog()
                dlg.Filter = "Tournament Manager Preferences (*.TournamentManager.xml)|*.TournamentManager.xml"
                If (dlg.ShowDialog(Me) = DialogResult.OK) Then
                    ' The current settings and the active rules are written together to the chosen
                    ' file.
                    JudoTimer.Messaging.Common.SaveSettings(My.Settings, sRules, dlg.FileName)
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region


End Class
