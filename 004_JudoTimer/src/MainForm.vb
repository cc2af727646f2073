' Runs a two-competitor match scoreboard: a main clock counts the match down, a separate osaekomi
' clock counts a hold up, and score changes from mouse clicks, hot keys, menus and combo boxes go
' into the mScore array and then out to the display forms listed in mDisplays. A rules object
' picked by name sets the times, the score levels and the display class, and changing it can close
' and rebuild both displays. When networking is on, a tournament client supplies the fight on the
' mat and the one on deck, receives fight start and end reports, and is rebuilt by a timer and
' background worker after failures. Timer and network callbacks can arrive off the UI thread, so
' the methods that touch controls or displays repost themselves with Invoke or BeginInvoke. The
' flags mbMate, mbSonoMama, mbMatchStarted, mbMainTimeExpired and mbMatchOver carry the match
' state between these paths and decide what each start, stop or award does.
Imports System.ServiceModel
Imports JudoTimer.Messaging
Imports System.Reflection
Imports System.ComponentModel
Imports System.Text

''' <summary>
''' Main window: it owns the scores, both clocks, the rules and the network client. It is the MDI
''' parent of the main display, while the second display stays a separate top-level form.
''' </summary>
Public Class MainForm

#Region "Setup"
    ''' <summary>
    ''' WithEvents means that assigning a new rules instance moves the LayoutChanged and
    ''' RulesChanged handlers at the end of the file over to that instance.
    ''' </summary>
    Private WithEvents mRules As JudoTimer.Messaging.RulesBase
    ''' <summary>
    ''' mMainDisp and mMainDispForm hold the same object, as the display interface and as a Form.
    ''' Both are WithEvents, so its player clicks, name edits and FormClosed reach this form.
    ''' </summary>
    Private WithEvents mMainDisp As IDisplayForm
    Private WithEvents mMainDispForm As Form
    Private WithEvents mFrmWindowSizePos As frmWindowSizePos
    ''' <summary>
    ''' The second display is not WithEvents, so clicks on it are not handled here. Names typed on
    ''' the main display are copied to it in mMainDisp_PlayerNameChanged.
    ''' </summary>
    Private mSecondDisp As IDisplayForm
    ''' <summary>
    ''' Every broadcast loop in this form walks this list, so a display that is not in it gets no
    ''' scores, times or texts. SetScoreSystem clears and refills it.
    ''' </summary>
    Private mDisplays As New List(Of IDisplayForm)

    Private WithEvents mMainTimer As New MyTimer
    ''' <summary>
    ''' Raises Elapsed every 50 ms to step each display's animation. It is stopped while
    ''' SetScoreSystem swaps the displays in mDisplays and is started again afterwards.
    ''' </summary>
    Private WithEvents mAnimationTimer As New System.Timers.Timer(50) ' 50ms
    Private WithEvents mOsaekomiTimer As New MyTimer

    ''' <summary>
    ''' Cleared again by restarting the clock, by Reset, by SetMainTimer, and by the golden-score or
    ''' next-round choices in the tie dialog. MatchOver tests it so the end buzzer sounds once per
    ''' ending.
    ''' </summary>
    Private mbMatchOver As Boolean ' set at end of main timer u can fetch over buzzer
    ''' <summary>
    ''' 0 means no competitor has been picked for the current hold; 1 or 2 index mScore.
    ''' StopOsaekomiTimer may default it to 1, and every award or indicate path sets it back to 0.
    ''' </summary>
    Private mOsaekomiPlayer As Integer
    Private mCurrentFight As Fight
    Private mNextFight As Fight

    Private mSoundPlayer As New System.Media.SoundPlayer
    ''' <summary>
    ''' Mate: set when StopMatchTime or ResetMatchTime halts the clock, and cleared by
    ''' StartMatchTime. While it is set, StartStopOsaekomiTimer will not start a hold.
    ''' </summary>
    Private mbMate As Boolean
    ''' <summary>
    ''' Sono-mama: a hold that was frozen when the clock stopped. StartMatchTime resumes the
    ''' osaekomi clock from where it was instead of resetting it, and StopOsaekomiTimer skips
    ''' scoring while this is set.
    ''' </summary>
    Private mbSonoMama As Boolean
    Private mbGoldenScoreRound As Boolean
    Private mbMatchStarted As Boolean
    ''' <summary>
    ''' Set when a tick handler has already scored the hold, so AwardOsaekomiScore does not score
    ''' the same hold a second time.
    ''' </summary>
    Private mbOsaekomiScoreAwarded As Boolean
    ''' <summary>
    ''' Set when the match clock runs out. StartStopMatchTime then refuses to start the clock until
    ''' ResetMatchTime or SetMainTimer clears the flag.
    ''' </summary>
    Private mbMainTimeExpired As Boolean
    ''' <summary>
    ''' Indexed by player number 1 or 2. While either entry is true, MainForm_KeyDown ignores every
    ''' key, so typing a name does not fire hot keys.
    ''' </summary>
    Private mbEditingPlayerName(2) As Boolean
    ''' <summary>
    ''' Holds the open tie dialog, if any. StartStopOsaekomiTimer closes it as a draw when a hold
    ''' starts after the match ended.
    ''' </summary>
    Private mTieForm As frmTieMatch
    ''' <summary>
    ''' Makes the once-per-hold waza-ari buzzer, and the Sambo waza-ari points, happen only on the
    ''' first tick past the waza-ari time.
    ''' </summary>
    Private mOsaekmoiWazaAriSounded As Boolean

    ''' <summary>
    ''' Round number, starting at 1. It is raised by the next-round choice in the tie dialog or by
    ''' btnReset_Click, and Reset sets it back to 1.
    ''' </summary>
    Private _round As Integer = 1

    ''' <summary>
    ''' Only indexes 1 and 2 are used. 3 - n gives the opponent's index, so 1 maps to 2 and 2 maps
    ''' to 1.
    ''' </summary>
    Public mScore(2) As Score

    ''' <summary>
    ''' The logo image is owned by this form; LoadLogo disposes the old one after it has been
    ''' replaced.
    ''' </summary>
    Private _logo As Image
    ''' <summary>
    ''' The UI culture is chosen before InitializeComponent, so designer resources load in the saved
    ''' language. The scores are created before the rules are applied, because SetScoreSystem hands
    ''' mScore to the new displays.
    ''' </summary>
    Public Sub New()

        Messaging.Common.WriteLog("-----------------------------------------------------------------------")
        Messaging.Common.WriteLog("Program Starting")

        ' sDefaultCulture keeps the system UI culture; later code formats numbers with it, for
        ' example the point counts in status texts.
        Common.sDefaultCulture = Globalization.CultureInfo.CurrentUICulture
        Common.sCurrentCulture = Common.sDefaultCulture

        ' An empty Language setting keeps the system culture for this thread.
        If Not String.IsNullOrEmpty(My.Settings.Language) Then
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(My.Settings.Language)
            Common.sCurrentCulture = Threading.Thread.CurrentThread.CurrentUICulture
        End If

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mScore(1) = New Score()
        mScore(2) = New Score()
        ' A saved rules name takes priority. Without one, the ScoreSystem setting picks the
        ' display class and that system's default rules through SetScoreSystem(sys, True).
        If Not String.IsNullOrEmpty(My.Settings.Score_Rules) Then
            SetRules(My.Settings.Score_Rules)
        Else
            Dim sys As Enums.ScoreSystem = Enums.ScoreSystem.Judo
            ' IsDefined with a string checks that it names an enum member, so an empty or unknown
            ' setting leaves the Judo default.
            If [Enum].IsDefined(GetType(Enums.ScoreSystem), My.Settings.ScoreSystem) Then
                sys = CInt([Enum].Parse(GetType(Enums.ScoreSystem), My.Settings.ScoreSystem))
            End If
            SetScoreSystem(sys, True)
        End If
        ' Shido counts are cleared only after mRules exists, because ClearShido takes the rules as
        ' an argument.
        mScore(1).ClearShido(mRules)
        mScore(2).ClearShido(mRules)
    End Sub
    ''' <summary>
    ''' Loads the rules by name, publishes them in gCurrentRules, and rebuilds the displays only
    ''' when the rules' layout differs from the current display's system. It then notifies both
    ''' displays and refreshes the restriction menu.
    ''' </summary>
    Private Sub SetRules(ByVal rulesName As String)
        mRules = RulesBase.GetInstance(rulesName)
        Messaging.Common.gCurrentRules = mRules
        ' If no display exists yet, SetScoreSystem with bSetRules False takes its rebuild path but
        ' keeps the rules loaded just above.
        If mMainDisp Is Nothing OrElse mRules.Layout <> mMainDisp.ScoreSystem Then
            SetScoreSystem(mRules.Layout, False)
        End If
        ' mMainDisp is always set at this point, because the step above builds it when it is
        ' missing.
        mMainDisp.OnRulesChanged(mRules)
        If mSecondDisp IsNot Nothing Then
            mSecondDisp.OnRulesChanged(mRules)
        End If
        ' A menu item is shown only for a technique the rules allow, and the parent menu is hidden
        ' when the rules allow none of them.
        NoChokesToolStripMenuItem.Visible = mRules.ChokesAllowed
        NoArmLocksToolStripMenuItem.Visible = mRules.ArmBarsAllowed
        NoLegLocksToolStripMenuItem.Visible = mRules.LegLocksAllowed
        RestrictionsToolStripMenuItem.Visible = mRules.ChokesAllowed OrElse mRules.ArmBarsAllowed OrElse mRules.LegLocksAllowed
        ' Once a match has started its clock is kept; only before the start does it take the new
        ' rules' match time.
        If Not mbMatchStarted Then
            ResetMatchTime()
        End If
    End Sub
    ''' <summary>
    ''' If the current display can show the system and the rules are kept, only the display modes
    ''' change. Otherwise both display forms are closed and rebuilt, keeping the second display's
    ''' visibility, size and position.
    ''' </summary>
    Private Sub SetScoreSystem(ByVal sys As Enums.ScoreSystem, ByVal bSetRules As Boolean)
        ' Fast path: when the rules are being kept and the existing display can show sys, only the
        ' ScoreSystem mode changes. The second display is created together with the main one, so
        ' it exists here as well.
        If Not bSetRules AndAlso mMainDisp IsNot Nothing AndAlso mMainDisp.SupportsScoreSystem(sys) Then
            mMainDisp.ScoreSystem = sys
            mSecondDisp.ScoreSystem = sys
            Return
        End If
        ' The old second display's visibility, size and position are read before it is closed, so
        ' that its replacement can reappear in the same place.
        Dim visSec As Boolean = False
        Dim secSize As Size
        Dim secLoc As Point
        If mSecondDisp IsNot Nothing Then
            visSec = CType(mSecondDisp, Form).Visible
            secSize = CType(mSecondDisp, Form).Size
            secLoc = CType(mSecondDisp, Form).Location
            CType(mSecondDisp, Form).Close()
        End If
        If mMainDispForm IsNot Nothing Then
            mMainDispForm.Close()
        End If
        ' Each case pairs a display class with a default rules class, but the rules are replaced
        ' only when bSetRules is True. FreeStyleJudoJuniors reuses the freestyle judo display and
        ' differs only in its default rules.
        Select Case sys
            Case Enums.ScoreSystem.Judo
                mMainDisp = New DisplayFormJudo
                mSecondDisp = New DisplayFormJudo
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesJudoIJFMens)()
                End If
            Case Enums.ScoreSystem.JiuJitsu
                mMainDisp = New DisplayFormJiuJitsu
                mSecondDisp = New DisplayFormJiuJitsu
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesJiuJitsuBJJ)()
                End If
            Case Enums.ScoreSystem.FreeStyleJudo
                mMainDisp = New DisplayFormFreestyleJudo
                mSecondDisp = New DisplayFormFreestyleJudo
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesJudoFreestyle)()
                End If
            Case Enums.ScoreSystem.FreeStyleJudoJuniors
                mMainDisp = New DisplayFormFreestyleJudo
                mSecondDisp = New DisplayFormFreestyleJudo
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesJudoFreestyleJuniors12)()
                End If
            Case Enums.ScoreSystem.Sambo
                mMainDisp = New DisplayFormSambo
                mSecondDisp = New DisplayFormSambo
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesSambo)()
                End If
            Case Enums.ScoreSystem.JiuJitsu
                mMainDisp = New DisplayFormJiuJitsu
                mSecondDisp = New DisplayFormJiuJitsu
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesJiuJitsuBJJ)()
                End If
            Case Enums.ScoreSystem.TomikiAkido
                mMainDisp = New DisplayFormAkido
                mSecondDisp = New DisplayFormAkido
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesTomikiAkido)()
                End If
            Case Enums.ScoreSystem.JiuJitsu_JJIF
                mMainDisp = New DisplayFormJiuJitsu_JJIF
                mSecondDisp = New DisplayFormJiuJitsu_JJIF
                If bSetRules Then
                    mRules = RulesBase.GetInstance(Of RulesJiuJitsuBJJ)()
                End If
        End Select
        ' Republished after the Select, because a case may have replaced mRules.
        Messaging.Common.gCurrentRules = mRules

        ' Keeps an open window-position dialog pointing at the new second display instead of the
        ' one that was just closed.
        If mFrmWindowSizePos IsNot Nothing Then
            mFrmWindowSizePos.SecondaryDispForm = CType(mSecondDisp, Form)
        End If

        mMainDisp.ScoreSystem = sys
        mSecondDisp.ScoreSystem = sys

        ' The main display becomes an MDI child that fills this window; MainForm_Load and
        ' MainForm_Resize size the window around it.
        mMainDispForm = CType(mMainDisp, Form)
        mMainDispForm.MdiParent = Me
        mMainDispForm.Dock = DockStyle.Fill
        mMainDisp.IsMainDisplay = True
        mMainDisp.Helper.SwapPlayerSides = My.Settings.Display_MainDispPlayerOneOnRight
        ' Only the main display gets the score objects directly here; the Shown handler below
        ' covers the second display.
        mMainDisp.Helper.SetScore(1, mScore(1))
        mMainDisp.Helper.SetScore(2, mScore(2))
        mMainDisp.Helper.Logo = _logo
        mMainDispForm.Visible = True
        mSecondDisp.IsMainDisplay = False
        mSecondDisp.Helper.SwapPlayerSides = My.Settings.Display_SecondDispPlayerOneOnRight
        mSecondDisp.Helper.Logo = _logo
        ' Scores and names reach a display only once it has a handle, so the second display gets
        ' them when it is first shown.
        AddHandler CType(mSecondDisp, Form).Shown, Sub() UpdateDisplays()
        ' Location is set both before and after the form becomes visible, so the saved position is
        ' applied once more after the form has been shown.
        If visSec Then
            CType(mSecondDisp, Form).Size = secSize
            CType(mSecondDisp, Form).Location = secLoc
            CType(mSecondDisp, Form).Visible = True
            CType(mSecondDisp, Form).Location = secLoc
        End If
        ' The animation timer stays stopped while mDisplays is emptied and refilled, and it
        ' restarts only after the new displays have their first update.
        mAnimationTimer.Stop()
        mDisplays.Clear()
        mDisplays.Add(mMainDisp)
        mDisplays.Add(mSecondDisp)
        UpdateDisplays()
        mAnimationTimer.Start()
    End Sub
    ''' <summary>
    ''' These hold the width and height that this window adds around the display area (frame, menu
    ''' and controls). They are measured in MainForm_Load and stay 0 before that, which
    ''' MainForm_Resize uses to ignore early resizes.
    ''' </summary>
    Private mExtraWidth, mExtraHeight As Integer
    ''' <summary>
    ''' Setup runs in this order: clocks from the rules, status combo items, network, logo, sound,
    ''' window size for an 800 x 600 display area, preset menus, settings listener, then a final
    ''' display update.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Format m\:ss is a custom TimeSpan format with an escaped colon, so 4 minutes shows as
        ' 4:00 and 95 seconds as 1:35.
        mMainTimer.Length = mRules.MatchTime
        mMainTimer.CountDown = True
        mMainTimer.Format = "m\:ss"
        ' Shows the match time on the clock before the first start.
        mMainTimer.Reset()
        ' This osaekomi length is temporary: ResetMatchTime extends it by 10 seconds, and
        ' ResetOsaekomiTimer sets it to 60 seconds.
        mOsaekomiTimer.Length = mRules.OsaekomiIpponTime
        mOsaekomiTimer.Format = "s"
        mScore(1).Name = My.Resources.Player1
        mScore(2).Name = My.Resources.Player2

        ' Each status gets exactly one item instance. The same instances fill both combos, so
        ' setting SelectedItem = mScoreStatusDesc(x) finds the entry by reference.
        mScoreStatusDesc.Add(Score.eStatus.Blank, New ScoreStatusItem(Score.eStatus.Blank))
        mScoreStatusDesc.Add(Score.eStatus.Sonomama, New ScoreStatusItem(Score.eStatus.Sonomama))
        mScoreStatusDesc.Add(Score.eStatus.Toketa, New ScoreStatusItem(Score.eStatus.Toketa))
        mScoreStatusDesc.Add(Score.eStatus.Hatten, New ScoreStatusItem(Score.eStatus.Hatten))
        mScoreStatusDesc.Add(Score.eStatus.Mugen, New ScoreStatusItem(Score.eStatus.Mugen))
        ' The four-shido hansoku-make item carries Ijo as its opponent status, so choosing it for
        ' one competitor sets the other to Ijo.
        mScoreStatusDesc.Add(Score.eStatus.HansokuMake4Shidos, New ScoreStatusItem(Score.eStatus.HansokuMake4Shidos, Score.eStatus.Ijo))
        mScoreStatusDesc.Add(Score.eStatus.Ijo, New ScoreStatusItem(Score.eStatus.Ijo))
        mScoreStatusDesc.Add(Score.eStatus.Win, New ScoreStatusItem(Score.eStatus.Win))

        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.Blank))
        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.Sonomama))
        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.Toketa))
        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.Hatten))
        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.Mugen))
        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.HansokuMake4Shidos))
        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.Ijo))
        cboLeftPlayerStatus.Items.Add(mScoreStatusDesc(Score.eStatus.Win))

        ' The right combo gets the same objects as the left one, in the same order.
        For Each o As Object In cboLeftPlayerStatus.Items
            cboRightPlayerStatus.Items.Add(o)
        Next

        ' A connection error at startup is logged and shown, but loading continues and the rest of
        ' the form still works offline.
        If My.Settings.NetworkEnabled Then
            Try
                TryNetworkConnect(True, True)
            Catch exp As Exception
                Messaging.Common.WriteAudit(exp)
                MessageBox.Show(exp.Message, My.Resources.Err, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        LoadLogo(False)
        Me.KeyPreview = True

        ' The buzzer resource is loaded into mSoundPlayer here, while SoundBuzzer plays the
        ' configured sound files through Common.PlaySound.
        mSoundPlayer.Stream = My.Resources.buzzer1
        mSoundPlayer.Load()

        ' The display is shown first so its real size can be measured. For example, a 1000 x 800
        ' window around a 950 x 700 display gives extras of 50 x 100, and the window is resized to
        ' 850 x 700.
        mMainDispForm.Show()
        mExtraWidth = Me.Width - mMainDispForm.Width
        mExtraHeight = Me.Height - mMainDispForm.Height
        If mMainDispForm.Width <> 800 Or mMainDispForm.Height <> 600 Then
            Me.Size = New Size(mExtraWidth + 800, mExtraHeight + 600)
        End If
        SetPresetMenus()

        ' Subscribed last; from here on, every change to a saved setting passes through
        ' OnSettingsChanged.
        AddHandler My.Settings.PropertyChanged, AddressOf OnSettingsChanged
        UpdateDisplays()
    End Sub
    ''' <summary>
    ''' A user close is refused without any prompt while the match clock runs; otherwise the user
    ''' must confirm. Other close reasons skip both checks and go straight to shutdown.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If mMainTimer.IsRunning Then
                e.Cancel = True
                Return
            End If
            If MessageBox.Show(My.Resources._Exit & " Judo Timer?", My.Resources._Exit & "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
                Return
            End If
        End If
        mAnimationTimer.Stop()
        Messaging.Common.LogShutdown()
    End Sub
    ''' <summary>
    ''' There is at most one preferences window; FormClosed clears this field so the next open
    ''' builds a new one.
    ''' </summary>
    Private WithEvents dlgPrefs As frmPrefs
    Private Sub mnuPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreferences.Click
        If dlgPrefs Is Nothing Then
            dlgPrefs = New frmPrefs
        End If
        If Not dlgPrefs.Visible Then
            dlgPrefs.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the field lets mnuPreferences_Click and the Other... preset items create a fresh
    ''' dialog.
    ''' </summary>
    Private Sub dlgPrefs_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles dlgPrefs.FormClosed
        dlgPrefs = Nothing
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The position window is created once and kept until it closes; SetScoreSystem points it at
    ''' each rebuilt second display.
    ''' </summary>
    Private Sub mnuOpen2ndDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen2ndDisplay.Click
        If mFrmWindowSizePos Is Nothing Then
            mFrmWindowSizePos = New frmWindowSizePos(CType(mSecondDisp, Form))
        End If
        mFrmWindowSizePos.Show(Me)
    End Sub
    ''' <summary>
    ''' The reference is cleared when the window begins closing, so the next menu click builds a new
    ''' window.
    ''' </summary>
    Private Sub mFrmWindowSizePos_Closing(ByVal sender As Object, ByVal e As EventArgs) Handles mFrmWindowSizePos.FormClosing
        mFrmWindowSizePos = Nothing
    End Sub
    Private Sub mnuClose2ndDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose2ndDisplay.Click
        ' The second display is only hidden, not closed, so SetScoreSystem can still read its size
        ' and position when it rebuilds the displays.
        CType(mSecondDisp, Form).Visible = False
    End Sub
    ''' <summary>
    ''' Keeps the display area at 4:3. For example, a width of 1050 with an extra width of 50 and an
    ''' extra height of 100 gives 1000 * 600 \ 800 + 100 = 850. Setting Size raises Resize again,
    ''' which then finds the height already correct and stops.
    ''' </summary>
    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If mExtraHeight = 0 Or Me.WindowState = FormWindowState.Minimized Then
            Return
        End If
        ' \ is integer division, so a fractional height is truncated before the extra height is
        ' added.
        Dim newHeight As Integer = (Me.Width - mExtraWidth) * 600 \ 800 + mExtraHeight
        If Me.Height <> newHeight Then
            Me.Size = New Size(Me.Width, newHeight)
        End If
        Me.Invalidate()
    End Sub
#End Region
#Region "Display control"
    ''' <summary>
    ''' Routes a click on a display element to clocks, score changes or menus, depending on which
    ''' element was clicked and which mouse button was used.
    ''' </summary>
    Private Sub mMainDisp_PlayerControlClick(ByVal sender As Object, ByVal e As PlayerControlClickEventArgs) Handles mMainDisp.PlayerControlClick
        ' Direction passed to AdjustScore: +1 for the left button, -1 for the right button, 0 for
        ' any other button or when there is no mouse data.
        Dim it As Integer = 0
        If e.MouseEventArgs IsNot Nothing Then
            Select Case e.MouseEventArgs.Button
                Case Windows.Forms.MouseButtons.Left
                    it = 1
                Case Windows.Forms.MouseButtons.Right
                    it = -1
            End Select
        End If

        Select Case e.ControlID
            Case Common.ControlID.MatchTime
                ' The left button starts or stops the clock; the right button opens the time menu,
                ' but only while the clock is stopped.
                If e.MouseEventArgs.Button = Windows.Forms.MouseButtons.Left Then
                    StartStopMatchTime()
                ElseIf e.MouseEventArgs.Button = Windows.Forms.MouseButtons.Right And Not mMainTimer.IsRunning Then
                    ctxMainTimer.Show(mMainDispForm, mMainDispForm.PointToClient(MousePosition))
                End If

            Case Common.ControlID.OsaekomiTime
                If e.MouseEventArgs.Button = Windows.Forms.MouseButtons.Left Then
                    StartStopOsaekomiTimer()
                ElseIf e.MouseEventArgs.Button = Windows.Forms.MouseButtons.Right And Not mOsaekomiTimer.IsRunning Then
                    ' Set is enabled only for a frozen hold. When a competitor is picked and the
                    ' hold has reached yuko time, Clear is relabelled as award-and-clear;
                    ' mnuClearOsaekomiTimer_Click compares against that label to decide whether to
                    ' award.
                    mnuSetOsaekomiTimer.Enabled = mbSonoMama
                    If mOsaekomiPlayer <> 0 And mOsaekomiTimer.Value >= mRules.OsaekomiYukoTime Then
                        mnuClearOsaekomiTimer.Text = My.Resources.AwardScoreAndClear
                    Else
                        mnuClearOsaekomiTimer.Enabled = (mMainDisp.Helper.OsaekomiTime <> "")
                        mnuClearOsaekomiTimer.Text = My.Resources.Clear
                    End If
                    ctxOsaekomiTimer.Show(mMainDispForm, mMainDispForm.PointToClient(MousePosition))
                End If
            ' Marks which competitor holds; SetOsaekomiPlayer resets the osaekomi clock if no hold
            ' is running or frozen.
            Case Common.ControlID.OsaekomiPlayer
                SetOsaekomiPlayer(e.PlayerNum)
            Case Common.ControlID.Score
                AdjustScore(Enums.ScoreLevel.Point, e.PlayerNum, it)
            Case Common.ControlID.Advantage
                AdjustScore(Enums.ScoreLevel.Advantage, e.PlayerNum, it)
            Case Common.ControlID.Yuko
                AdjustScore(Enums.ScoreLevel.Yuko, e.PlayerNum, it)
            Case Common.ControlID.TsukiAri
                AdjustScore(Enums.ScoreLevel.TsukiAri, e.PlayerNum, it)
            ' Gives the tanto to the clicked competitor and takes it from the other, using 3 -
            ' PlayerNum as the opponent index.
            Case Common.ControlID.TsukiAriIndicator
                mScore(e.PlayerNum).HasTanto = True
                mScore(3 - e.PlayerNum).HasTanto = False
                UpdateDisplays()
            Case Common.ControlID.WazaAri
                AdjustScore(Enums.ScoreLevel.WazaAri, e.PlayerNum, it)
            Case Common.ControlID.Ippon
                AdjustScore(Enums.ScoreLevel.Ippon, e.PlayerNum, it)
            Case Common.ControlID.Shido
                ' Holding Shift while clicking shido clears the shido instead of adding one.
                If My.Computer.Keyboard.ShiftKeyDown Then
                    AdjustScore(Enums.ScoreLevel.clearShido, e.PlayerNum, it)
                Else
                    AdjustScore(Enums.ScoreLevel.Shido, e.PlayerNum, it)
                End If
            ' These element IDs are accepted but do nothing.
            Case Common.ControlID.Koka
            Case Common.ControlID.Ippon2
            Case Common.ControlID.Ippon3
            Case Common.ControlID.Chui
        End Select

    End Sub
    ''' <summary>
    ''' The dialog is centred on the mouse pointer. Confirming writes the chosen time to every
    ''' display and clears the expired and match-over flags, so the clock can be started again.
    ''' </summary>
    Private Sub SetMainTimer()
        Dim dlg As New frmSetTime(True)
        dlg.Value = mMainTimer.Value
        dlg.Location = New Point(MousePosition.X - dlg.Width \ 2, MousePosition.Y - dlg.Height \ 2)
        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            mMainTimer.Value = dlg.Value
            For Each disp As IDisplayForm In mDisplays
                disp.Helper.MatchTime = mMainTimer.ToString
            Next
            mbMainTimeExpired = False
            mbMatchOver = False
        End If
    End Sub
    ''' <summary>
    ''' Same dialog for the hold clock. Here only the value and the display text change; no match
    ''' flags are touched.
    ''' </summary>
    Private Sub SetOsaekomiTimer()
        Dim dlg As New frmSetTime(False)
        dlg.Value = mOsaekomiTimer.Value
        dlg.Location = New Point(MousePosition.X - dlg.Width \ 2, MousePosition.Y - dlg.Height \ 2)
        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            mOsaekomiTimer.Value = dlg.Value
            For Each disp As IDisplayForm In mDisplays
                disp.Helper.OsaekomiTime = mOsaekomiTimer.ToString
            Next
        End If
    End Sub
#End Region
#Region "Display Updating"

    ''' <summary>
    ''' Callers from pool threads use this delegate to run UpdateDisplays on the UI thread through a
    ''' synchronous Invoke.
    ''' </summary>
    Private Delegate Sub UpdateDisplaysDelegate(ByVal player As Integer)
    ''' <summary>
    ''' player 0 pushes both scores; 1 or 2 pushes only that competitor's score. Round, mate,
    ''' sono-mama, crawl text and logo go to every display on each call.
    ''' </summary>
    Private Sub UpdateDisplays(Optional ByVal player As Integer = 0)
        If Me.InvokeRequired Then
            Me.Invoke(New UpdateDisplaysDelegate(AddressOf UpdateDisplays), player)
            Return
        End If
        ' The crawl has the pattern "<Division>: name   -   <OnDeck>: A & B"; each part is left
        ' out when its fight is missing, and the separator appears only when both parts are
        ' present.
        Dim sCrawl As String = ""
        If mCurrentFight IsNot Nothing Then
            If Not String.IsNullOrEmpty(mCurrentFight.DivisionName) Then
                sCrawl = My.Resources.Division & ": " & mCurrentFight.DivisionName
            End If
        End If

        If mNextFight IsNot Nothing Then
            If Not String.IsNullOrEmpty(sCrawl) Then
                sCrawl = sCrawl & "   -   "
            End If
            sCrawl = sCrawl & My.Resources.OnDeck & ": " & mNextFight.Player1Name & " & " & mNextFight.Player2Name
        End If

        For Each disp As IDisplayForm In mDisplays
            disp.Helper.Round = _round
            disp.Helper.Sonomama = mbSonoMama
            disp.Helper.Mate = mbMate
            If player = 0 Then
                For i As Integer = 1 To 2
                    disp.Helper.SetScore(i, mScore(i))
                Next
            Else
                disp.Helper.SetScore(player, mScore(player))
            End If

            ' While a hold runs or is frozen with no competitor picked, the main display gets -1
            ' as the holding player; this value is written only to the main display.
            If mOsaekomiPlayer <= 0 And (mOsaekomiTimer.IsRunning Or mbSonoMama) Then
                mMainDisp.Helper.OsaekomiPlayer = -1
            End If
            disp.Helper.CrawlingText = sCrawl
            disp.Helper.Logo = _logo
        Next
    End Sub
#End Region
#Region "Timer Control"
    ''' <summary>
    ''' Records the holder. During an active or frozen hold, only that competitor's Osaekomi flag is
    ''' set, and 0 shows the undecided marker. Outside a hold, the call resets the osaekomi clock,
    ''' which also puts mOsaekomiPlayer back to 0.
    ''' </summary>
    Private Sub SetOsaekomiPlayer(ByVal PlayerNum As Integer)
        mOsaekomiPlayer = PlayerNum
        If mOsaekomiTimer.IsRunning Or mbSonoMama Then
            If PlayerNum = 0 Then
                mMainDisp.Helper.OsaekomiPlayer = -1
            Else
                mScore(1).Osaekomi = False
                mScore(2).Osaekomi = False
                mScore(mOsaekomiPlayer).Osaekomi = True
                UpdateDisplays()
                mMainDisp.Helper.OsaekomiPlayer = mOsaekomiPlayer
            End If
        Else
            ResetOsaekomiTimer()
        End If

    End Sub
    ''' <summary>
    ''' Stopping is always allowed, but a clock that has expired cannot be restarted from here.
    ''' </summary>
    Private Sub StartStopMatchTime()
        If mMainTimer.IsRunning Then
            StopMatchTime()
        Else
            If Not mbMainTimeExpired Then
                StartMatchTime()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the hold clock. A hold starts only after the match has begun, without mate, and
    ''' while the clock runs or the match has just ended, so a hold called at the buzzer can still
    ''' be timed.
    ''' </summary>
    Private Sub StartStopOsaekomiTimer()
        If mOsaekomiTimer.IsRunning Then
            StopOsaekomiTimer()
        Else
            ' After the end of the match, starting a hold checks the draw option in any open tie
            ' dialog and closes it, which runs TieMatchResolution, and then clears mate.
            If mbMatchOver Then
                If mTieForm IsNot Nothing Then
                    mTieForm.btnDraw.Checked = True
                    mTieForm.Close()
                End If
                mbMate = False
            End If
            ' ResetOsaekomiTimer runs first so the new hold starts from zero with cleared award
            ' flags.
            If Not mbMate And mbMatchStarted Then
                ResetOsaekomiTimer()
                If mMainTimer.IsRunning Or mbMatchOver Then
                    mbMatchOver = False

                    mOsaekomiTimer.StartTimer()
                    ' With no holder picked yet, the displays show the undecided marker until the
                    ' operator picks one.
                    If mOsaekomiPlayer = 0 Then
                        SetOsaekomiPlayer(0)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts the clock. On the first start of a networked fight, BeginFight is queued on a pool
    ''' thread so the UI does not wait for the server.
    ''' </summary>
    Private Sub StartMatchTime()
        mbMate = False
        mMainTimer.StartTimer()
        ' mbMatchStarted is tested before it is set at the end of this method, so only the first
        ' start reports the fight.
        If Not mbMatchStarted AndAlso mCurrentFight IsNot Nothing Then
            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf BeginFight, mCurrentFight.ID)
        End If
        btnNextMatch.Enabled = False
        ' A frozen hold resumes together with the clock unless the match is already over; any
        ' other osaekomi state is reset.
        If mbSonoMama Then
            mbSonoMama = False
            If Not mbMatchOver Then
                mOsaekomiTimer.StartTimer()
            End If
        Else
            ResetOsaekomiTimer()
        End If

        ' mbMatchStarted and the cleared mbMatchOver are set only after the displays have been
        ' updated.
        UpdateDisplays()
        mbMatchStarted = True
        mbMatchOver = False
    End Sub
    ''' <summary>
    ''' Stops the clock as mate. A running hold is frozen as sono-mama unless it has already reached
    ''' waza-ari time on a display that supports freestyle judo; in that case StopOsaekomiTimer goes
    ''' on to score it.
    ''' </summary>
    Private Sub StopMatchTime()
        If mOsaekomiTimer.IsRunning Then
            If mOsaekomiTimer.Value >= mRules.OsaekomiWazaAriTime And mMainDisp.SupportsScoreSystem(Enums.ScoreSystem.FreeStyleJudo) Then
            Else
                mbSonoMama = True
            End If
            ' With mbSonoMama set, StopOsaekomiTimer stops the clock without scoring, so the
            ' frozen hold keeps its elapsed time.
            StopOsaekomiTimer()
        End If

        mbMate = True
        mMainTimer.StopTimer()
        ' When called off the UI thread, the clocks are stopped on that thread and the method runs
        ' again on the UI thread to update the button and displays.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New VoidNoParms(AddressOf StopMatchTime))
            Return
        End If
        btnNextMatch.Enabled = True

        UpdateDisplays()
    End Sub
    ''' <summary>
    ''' Prepares a fresh period. Golden score with a tie-breaker time of 0 counts up from 0:00 with
    ''' no limit; golden score with a time uses that time. Otherwise a positive MatchDuration on the
    ''' fight wins, for example 180 gives 3:00, and failing that the rules' MatchTime is used.
    ''' </summary>
    Private Sub ResetMatchTime()
        mbMate = True
        mbMatchStarted = False
        mbMainTimeExpired = False
        mMainTimer.UnlimitedTime = False
        mMainTimer.CountDown = True
        ' The hold clock runs 10 seconds past ippon time, for example 30 seconds when ippon is 20
        ' seconds.
        mOsaekomiTimer.Length = mRules.OsaekomiIpponTime.Add(TimeSpan.FromSeconds(10))
        If mbGoldenScoreRound Then
            If mRules.TieBreakerRoundTime.TotalSeconds = 0 Then
                mMainTimer.UnlimitedTime = True
                mMainTimer.CountDown = False
                mMainTimer.Value = TimeSpan.FromSeconds(0)
            Else
                mMainTimer.Length = mRules.TieBreakerRoundTime
            End If
        Else
            If mCurrentFight IsNot Nothing AndAlso mCurrentFight.MatchDuration > 0 Then
                mMainTimer.Length = TimeSpan.FromSeconds(mCurrentFight.MatchDuration)
            Else
                mMainTimer.Length = mRules.MatchTime
            End If
        End If

        mMainTimer.Reset()
        UpdateDisplays()
    End Sub

    ''' <summary>
    ''' The number pad keys 4 and 6 give screen sides, so with player one shown on the right the
    ''' number is swapped, and key 4 then means player 2. Nothing happens unless the match clock is
    ''' running.
    ''' </summary>
    Private Sub StartOsaekomiTimer(Optional ByVal playerNum As Integer = 0)
        If playerNum > 0 Then
            If My.Settings.Display_MainDispPlayerOneOnRight Then
                playerNum = If(playerNum = 1, 2, 1)
            End If
        End If
        ' A running hold keeps counting; only the holder changes and the award flags are cleared.
        If mMainTimer.IsRunning Then
            If Not mOsaekomiTimer.IsRunning Then
                mOsaekomiTimer.StartTimer()
            End If
            mbOsaekomiScoreAwarded = False
            mOsaekmoiWazaAriSounded = False
            mOsaekomiPlayer = playerNum
            If playerNum = 0 Then
                mMainDisp.Helper.OsaekomiPlayer = -1
            Else
                mMainDisp.Helper.OsaekomiPlayer = mOsaekomiPlayer
                mScore(1).Osaekomi = False
                mScore(2).Osaekomi = False
                mScore(mOsaekomiPlayer).Osaekomi = True
                UpdateDisplays()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toketa: stops the hold and scores it, unless it is frozen as sono-mama.
    ''' </summary>
    Private Sub StopOsaekomiTimer()
        mOsaekomiTimer.StopTimer()

        If Not mbSonoMama Then
            ' A short hold with no holder picked is given to player 1, so the award or indicate
            ' step still runs its clean-up; a longer unassigned hold stays at 0 and is not scored.
            If mOsaekomiPlayer = 0 AndAlso mOsaekomiTimer.Value < mRules.OsaekomiYukoTime Then
                mOsaekomiPlayer = 1
            End If
            ' The rules decide whether the score is added at once or only shown, leaving the
            ' operator to enter it.
            If mRules.AutoAwardScoreOnToketta Then
                AwardOsaekomiScore()
            Else
                IndicateOsaekomiScore()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds the hold's score to the holder. The thresholds are checked from highest to lowest, so
    ''' with yuko 5, waza-ari 10 and ippon 20 seconds, a 12-second hold scores waza-ari.
    ''' </summary>
    Private Sub AwardOsaekomiScore()
        ' The UI culture is set on the current thread so the resource status texts come out in the
        ' chosen language.
        Threading.Thread.CurrentThread.CurrentUICulture = Common.sCurrentCulture

        ' Does nothing with no holder, or when a tick handler has already scored this hold.
        If mOsaekomiPlayer <> 0 And Not mbOsaekomiScoreAwarded Then
            If mOsaekomiTimer.Value >= mRules.OsaekomiIpponTime Then 'Ippon
                If mRules.CanGetIpponByOsaekomi Then
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.Ippon
                    ' Ippon stays at 1 unless the rules allow more than one.
                    If mScore(mOsaekomiPlayer).Ippon < 1 Or mRules.CanHaveMoreThanOneIppon Then
                        mScore(mOsaekomiPlayer).Ippon += 1
                    End If
                End If
            ElseIf mOsaekomiTimer.Value >= mRules.OsaekomiWazaAriTime Then 'Wazaari or yuko or koka
                mScore(mOsaekomiPlayer).StatusText = My.Resources.WazaAri
                ' Points-based rules add WazaAriPoints to the total; count-based rules count
                ' waza-ari instead.
                If mRules.UsesPointsBelowIppon Then
                    mScore(mOsaekomiPlayer).Points += mRules.WazaAriPoints
                Else
                    ' With 2 waza-ari needed and 1 already held, 1 + 1 = 2 gives awasete ippon:
                    ' promotion turns it into WazaAri 0 and one more ippon, otherwise WazaAri
                    ' becomes 2. A competitor already at or above the count gets no more waza-ari.
                    If mScore(mOsaekomiPlayer).WazaAri + 1 = mRules.NumberOfWazaAriForAwasetiIppon Then
                        mScore(mOsaekomiPlayer).StatusText = My.Resources.WazaAriAweseteIppon
                        If mRules.PromoteWazaAriAwasetiIpponToIppon Then
                            mScore(mOsaekomiPlayer).WazaAri -= 1
                            If mScore(mOsaekomiPlayer).Ippon < 1 Or mRules.CanHaveMoreThanOneIppon Then
                                mScore(mOsaekomiPlayer).Ippon += 1
                            End If
                        Else
                            mScore(mOsaekomiPlayer).WazaAri += 1
                        End If
                    ElseIf mScore(mOsaekomiPlayer).WazaAri + 1 < mRules.NumberOfWazaAriForAwasetiIppon Then
                        mScore(mOsaekomiPlayer).WazaAri += 1
                    End If
                End If
            ElseIf mRules.UsesYuko AndAlso mOsaekomiTimer.Value >= mRules.OsaekomiYukoTime Then
                If mRules.UsesYuko Then
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.Yuko
                    If mRules.UsesPointsBelowIppon Then
                        mScore(mOsaekomiPlayer).Points += mRules.YukoPoints
                    Else
                        mScore(mOsaekomiPlayer).Yuko += 1
                    End If
                End If
            ElseIf mRules.UsesKoka AndAlso mOsaekomiTimer.Value >= mRules.OsaekomiKokaTime Then
                If mRules.UsesKoka AndAlso mRules.UsesPointsBelowIppon Then
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.Koka
                    mScore(mOsaekomiPlayer).Koka += mRules.KokaPoints
                End If
            End If

            ' The hold state is cleared however much was scored, including when nothing was
            ' reached.
            mScore(1).Osaekomi = False
            mScore(2).Osaekomi = False
            mbSonoMama = False
            mOsaekomiPlayer = 0
            mbOsaekomiScoreAwarded = False
            UpdateDisplays()
            ' A stopped clock without mate and before the match is over means the time expired
            ' during the hold, so the match ends now.
            If Not mMainTimer.IsRunning AndAlso Not mbMate AndAlso Not mbMatchOver Then
                MatchOver()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows what the hold earned without changing any counts. Points-based rules show the level
    ''' with its points, for example "(1 pt)" or "(3 pts)". Count-based rules also highlight the
    ''' matching digit so the operator can award it by hand.
    ''' </summary>
    Private Sub IndicateOsaekomiScore()
        Threading.Thread.CurrentThread.CurrentUICulture = Common.sCurrentCulture
        If mOsaekomiPlayer <> 0 Then
            Dim ctrlToFlash As Common.ControlID = Common.ControlID.None
            ' Point counts are formatted with the system culture, not the display language.
            If mRules.UsesPointsBelowIppon Then
                If mOsaekomiTimer.Value >= mRules.OsaekomiIpponTime Then 'Ippon
                    If mRules.CanGetIpponByOsaekomi Then
                        mScore(mOsaekomiPlayer).StatusText = My.Resources.Ippon
                    End If
                ElseIf mOsaekomiTimer.Value >= mRules.OsaekomiWazaAriTime Then 'Wazaari or yuko or koka
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.WazaAri & " (" & mRules.WazaAriPoints.ToString(Common.sDefaultCulture) & " pts)"
                ElseIf mRules.UsesYuko AndAlso mOsaekomiTimer.Value >= mRules.OsaekomiYukoTime Then
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.Yuko & " (" & mRules.YukoPoints.ToString(Common.sDefaultCulture) & " pts)"
                ElseIf mRules.UsesKoka AndAlso mOsaekomiTimer.Value >= mRules.OsaekomiKokaTime Then
                    ' A single point uses the singular "pt" label.
                    If mRules.KokaPoints = 1 Then
                        mScore(mOsaekomiPlayer).StatusText = My.Resources.Koka & " (1 pt)"
                    Else
                        mScore(mOsaekomiPlayer).StatusText = My.Resources.Koka & " (" & mRules.KokaPoints.ToString(Common.sDefaultCulture) & " pts)"
                    End If
                End If
            Else
                ' Count-based rules show and highlight ippon here without checking
                ' CanGetIpponByOsaekomi.
                If mOsaekomiTimer.Value >= mRules.OsaekomiIpponTime Then
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.Ippon
                    ctrlToFlash = Common.ControlID.Ippon
                ElseIf mOsaekomiTimer.Value >= mRules.OsaekomiWazaAriTime Then
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.WazaAri
                    ctrlToFlash = Common.ControlID.WazaAri
                    If mScore(mOsaekomiPlayer).WazaAri + 1 >= mRules.NumberOfWazaAriForAwasetiIppon Then
                        mScore(mOsaekomiPlayer).StatusText = My.Resources.WazaAriAweseteIppon
                    End If
                ElseIf mRules.UsesYuko AndAlso mOsaekomiTimer.Value >= mRules.OsaekomiYukoTime Then
                    mScore(mOsaekomiPlayer).StatusText = My.Resources.Yuko
                    ctrlToFlash = Common.ControlID.Yuko
                End If
            End If
            ' A level below yuko, or any level under points-based rules, highlights no digit.
            If ctrlToFlash <> Common.ControlID.None Then
                For Each disp As IDisplayForm In mDisplays
                    disp.Helper.HilightScoreDigit(mOsaekomiPlayer, ctrlToFlash, True)
                Next
            End If
            ' The clean-up and the match-over check are the same as in AwardOsaekomiScore.
            mbSonoMama = False
            mOsaekomiPlayer = 0
            mbOsaekomiScoreAwarded = False
            UpdateDisplays()
            If Not mMainTimer.IsRunning AndAlso Not mbMate AndAlso Not mbMatchOver Then
                MatchOver()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a stopped hold is reset, so the callers that reset before other actions never wipe a
    ''' running hold.
    ''' </summary>
    Private Sub ResetOsaekomiTimer()
        If Not mOsaekomiTimer.IsRunning Then
            mOsaekomiTimer.StopTimer()
            ' 60 seconds here, while ResetMatchTime sets the ippon time plus 10 seconds; whichever
            ' of the two ran last applies.
            mOsaekomiTimer.Length = TimeSpan.FromSeconds(60)
            mOsaekomiTimer.Reset()
            mOsaekomiPlayer = 0
            For Each disp As IDisplayForm In mDisplays
                disp.Helper.OsaekomiTime = ""
                disp.Helper.OsaekomiPlayer = 0
                disp.Helper.OsaekomiText = ""
            Next
            ' Both competitors' status values go back to Blank as well.
            mScore(1).Osaekomi = False
            mScore(2).Osaekomi = False
            mScore(1).Status = Score.eStatus.Blank
            mScore(2).Status = Score.eStatus.Blank
            mbSonoMama = False
            mbOsaekomiScoreAwarded = False
            mOsaekmoiWazaAriSounded = False
            UpdateDisplays()
        End If
    End Sub

    ''' <summary>
    ''' The rules object applies the change, given both the competitor's and the opponent's scores.
    ''' A stopped hold is reset first.
    ''' </summary>
    Private Sub AdjustScore(level As Enums.ScoreLevel, PlayerNum As Integer, dir As Integer)
        Threading.Thread.CurrentThread.CurrentUICulture = Common.sCurrentCulture
        If Not mOsaekomiTimer.IsRunning Then
            ResetOsaekomiTimer()
        End If
        ' Opponent index: 3 - 1 = 2 and 3 - 2 = 1.
        Dim opponentNum As Integer = 3 - PlayerNum
        mRules.AdjustScore(level, dir, mScore(PlayerNum), mScore(opponentNum))
        ' For shido, both sides are refreshed instead of one.
        If level = Enums.ScoreLevel.Shido Then
            PlayerNum = 0
        End If

        ' Under single-ippon rules where ippon stops the clock, any ippon stops the clock.
        ' Otherwise, if the match was already over, MatchOver runs again to recheck for a tie.
        If (mScore(1).Ippon > 0 Or mScore(2).Ippon > 0) And mRules.IpponStopsClock And Not mRules.CanHaveMoreThanOneIppon Then
            StopMatchTime()
        Else
            If mbMatchOver Then
                UpdateDisplays(PlayerNum)
                MatchOver()
            Else
                UpdateDisplays(PlayerNum)
            End If
        End If
    End Sub
    ''' <summary>
    ''' These delegates carry the calls that are reposted onto the UI thread with Invoke or
    ''' BeginInvoke.
    ''' </summary>
    Private Delegate Sub DelegateVoidBool(ByVal value As Boolean)
    Public Delegate Sub DelegateVoidNoParms()
    Public Delegate Sub VoidNoParms()
    Private Delegate Sub SetRulesDelegate(ByVal rulesName As String)
    Private Delegate Sub SetScoreSystemDelegate(ByVal sys As Enums.ScoreSystem, ByVal bSetRules As Boolean)
    ''' <summary>
    ''' Ends the match on the UI thread: it stops the clocks, sounds the buzzer once, settles an
    ''' unassigned ippon hold if there is one, and opens the tie dialog when the rules see a tie.
    ''' </summary>
    Private Sub MatchOver(Optional ByVal bUnawardedOsaekomiScore As Boolean = False)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New DelegateVoidBool(AddressOf MatchOver), bUnawardedOsaekomiScore)
            Return
        End If
        ' StopMatchTime also stops a running hold, which may freeze it or score it.
        StopMatchTime()
        If Not mbMatchOver Then
            mbMatchOver = True
            SoundBuzzer(Common.SoundID.EndOfMatch)
        End If
        btnNextMatch.Enabled = True
        ' A hold reached ippon time without a holder. The modal dialog either ignores it, which
        ' reopens the match with a clean hold clock, or names the competitor who gets the ippon.
        If bUnawardedOsaekomiScore Then
            Dim OsaekomiDlg As New frmUnawardedOsaekomi
            OsaekomiDlg.ShowDialog(Me)
            If OsaekomiDlg.btnIgnoreOsaekomi.Checked Then
                mbMatchOver = False
                btnNextMatch.Enabled = False
                ResetOsaekomiTimer()
                Return
            Else
                mScore(1).Osaekomi = OsaekomiDlg.btnPlayer1.Checked
                mScore(2).Osaekomi = OsaekomiDlg.btnPlayer2.Checked
                If OsaekomiDlg.btnPlayer1.Checked Then
                    mOsaekomiPlayer = 1
                Else
                    mOsaekomiPlayer = 2
                End If
                ' When the player 1 option is not checked, the ippon goes to player 2.
                If mScore(mOsaekomiPlayer).Ippon < 1 Or mRules.CanHaveMoreThanOneIppon Then
                    mScore(mOsaekomiPlayer).Ippon += 1
                End If
                mScore(mOsaekomiPlayer).StatusText = My.Resources.Ippon
                UpdateDisplays()
                mMainDisp.Helper.OsaekomiPlayer = mOsaekomiPlayer
            End If
        End If
        ' In golden score a tie shows Hantei; in regular time it shows HikiWake.
        If mRules.IsTieScore(mScore(1), mScore(2)) Then
            If mbGoldenScoreRound Then
                For Each disp As IDisplayForm In mDisplays
                    disp.Helper.OsaekomiText = My.Resources.Hantei
                Next
            Else
                For Each disp As IDisplayForm In mDisplays
                    disp.Helper.OsaekomiText = My.Resources.HikiWake
                Next
            End If

            ' The tie dialog is modeless. With more rounds left it preselects next round, on the
            ' last round it disables that option, and a single-round match hides it.
            Dim tieForm As New frmTieMatch
            If mRules.NumberOfRounds > 1 Then
                If _round < mRules.NumberOfRounds Then
                    tieForm.btnNextRound.Checked = True
                Else
                    tieForm.btnNextRound.Enabled = False
                End If
            Else
                tieForm.HideNextRound()
            End If
            ' More advantages preselect that competitor as winner; equal advantages leave no
            ' winner preselected.
            If mScore(1).Advantage > mScore(2).Advantage Then
                tieForm.btnPlayer1Wins.Checked = True
            ElseIf mScore(2).Advantage > mScore(1).Advantage Then
                tieForm.btnPlayer2Wins.Checked = True
            End If

            ' The outcome is read when the dialog closes, in TieMatchResolution.
            AddHandler tieForm.FormClosing, AddressOf TieMatchResolution
            tieForm.Show(Me)
            mTieForm = tieForm
        End If
    End Sub
    ''' <summary>
    ''' Applies the choice made in the tie dialog: golden score, a winner, the next round or a draw.
    ''' </summary>
    Private Sub TieMatchResolution(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        mTieForm = Nothing
        Dim dlg As frmTieMatch = CType(sender, frmTieMatch)
        ' Golden score optionally clears scores and shidos as the rules say, then resets both
        ' clocks, and ResetMatchTime picks the tie-breaker time because mbGoldenScoreRound is
        ' already set.
        If dlg.btnGoldenScore.Checked Then
            mbGoldenScoreRound = True
            For Each disp As IDisplayForm In mDisplays
                disp.Helper.SetGoldenScoreRound(True)
            Next
            ' Only Ippon, WazaAri, Yuko, TsukiAri and Status are cleared here; other score fields
            ' are kept.
            If mRules.ResetScoresOnGoldenScoreRound Then
                For i As Integer = 1 To 2
                    mScore(i).Ippon = 0
                    mScore(i).WazaAri = 0
                    mScore(i).Yuko = 0
                    mScore(i).TsukiAri = 0
                    mScore(i).Status = Score.eStatus.Blank
                Next
            End If
            If mRules.ResetShidoOnGoldenScoreRound Then
                For i As Integer = 1 To 2
                    mScore(i).ClearShido(mRules)
                Next
            End If
            ResetMatchTime()
            ResetOsaekomiTimer()
            mbMatchOver = False
        ElseIf dlg.btnPlayer1Wins.Checked Then
            cboLeftPlayerStatus.SelectedItem = mScoreStatusDesc(Score.eStatus.Win)
            EndFight()
        ElseIf dlg.btnPlayer2Wins.Checked Then
            cboRightPlayerStatus.SelectedItem = mScoreStatusDesc(Score.eStatus.Win)
            EndFight()
        ElseIf dlg.btnNextRound.Checked Then
            ResetMatchTime()
            ResetOsaekomiTimer()
            _round += 1
            For Each disp As IDisplayForm In mDisplays
                disp.Helper.Round = _round
            Next
            mbMatchOver = False
        Else
            'end of match is a draw
            mScore(1).Status = Score.eStatus.HikiWake
            mScore(2).Status = Score.eStatus.HikiWake
            EndFight()
        End If
    End Sub
    ''' <summary>
    ''' Returns the board to a fresh match. A started fight is reported first, then the flags,
    ''' clocks, round, scores and highlights are reset, and the next fight is fetched.
    ''' </summary>
    Private Sub Reset()
        ' EndFight blocks here until the result is sent or the operator cancels.
        If mbMatchStarted Then
            EndFight()
        End If

        mbMate = False
        mbSonoMama = False
        mbGoldenScoreRound = False
        StopMatchTime()

        ResetOsaekomiTimer()
        ResetMatchTime()
        _round = 1
        ' Score.Reset gets the rules, so the starting values follow the current rules.
        For i As Integer = 1 To 2
            mScore(i).Reset(mRules)
        Next
        ' Index 0 is the Blank item, and selecting it sets both statuses back to Blank through the
        ' combo handlers.
        cboLeftPlayerStatus.SelectedIndex = 0
        cboRightPlayerStatus.SelectedIndex = 0

        mbMatchOver = False

        ' Removes highlights on both sides for every ControlID value, including any left by
        ' IndicateOsaekomiScore.
        For Each disp As IDisplayForm In mDisplays
            disp.Helper.SetGoldenScoreRound(False)
            disp.Helper.Round = _round
            For i As Integer = 1 To 2
                For Each ctrlID As Common.ControlID In [Enum].GetValues(GetType(Common.ControlID))
                    disp.Helper(i).HilightScoreDigit(ctrlID, False)
                Next
            Next
        Next
        ' Called directly here, so the fight lookup runs on the UI thread.
        GetCurrentMatch()
        StopMatchTime()
        UpdateDisplays()
    End Sub
    ''' <summary>
    ''' Plays the sound file that the settings assign to the given id.
    ''' </summary>
    Private Sub SoundBuzzer(ByVal id As Common.SoundID)
        Common.PlaySound(SettingsMetaData.GetSoundFileName(id), IntPtr.Zero, &H20001)
    End Sub
    Private Sub mMainDisp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles mMainDispForm.FormClosed
    End Sub

    ''' <summary>
    ''' The main display already shows the typed name, so only the other displays are given it.
    ''' </summary>
    Private Sub mMainDisp_PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs) Handles mMainDisp.PlayerNameChanged
        mScore(e.PlayerNum).Name = e.Name
        For Each disp As IDisplayForm In mDisplays
            If Not disp.IsMainDisplay Then
                disp.Helper.PlayerName(e.PlayerNum) = e.Name
            End If
        Next
    End Sub

    ''' <summary>
    ''' Records whether a name box has focus, which MainForm_KeyDown checks.
    ''' </summary>
    Private Sub mMainDisp_PlayerNameFocus(ByVal sender As Object, ByVal e As PlayerNameFocusEventArgs) Handles mMainDisp.PlayerNameFocus
        mbEditingPlayerName(e.PlayerNum) = e.Focus
    End Sub
    ''' <summary>
    ''' When time runs out during a hold, the match continues until the hold ends, and the award,
    ''' indicate or ippon-tick paths then call MatchOver.
    ''' </summary>
    Private Sub mMainTimer_TimerExpired(ByVal timer As MyTimer) Handles mMainTimer.TimerExpired
        If Me.InvokeRequired Then Me.BeginInvoke(New Action(Of MyTimer)(AddressOf mMainTimer_TimerExpired), timer) : Return
        ' mbMate is not set here, which is how AwardOsaekomiScore and IndicateOsaekomiScore
        ' recognise expiry during a hold.
        mbMainTimeExpired = True
        mMainTimer.StopTimer()
        If Not mOsaekomiTimer.IsRunning Then
            For Each disp As IDisplayForm In mDisplays
                disp.Helper.MatchTime = "0:00"
            Next
            MatchOver()
        End If
    End Sub
    Private Sub mMainTimer_TimerTick(ByVal timer As MyTimer) Handles mMainTimer.UpdateTimer
        If Me.InvokeRequired Then Me.BeginInvoke(New Action(Of MyTimer)(AddressOf mMainTimer_TimerTick), timer) : Return
        For Each disp As IDisplayForm In mDisplays
            disp.Helper.MatchTime = timer.ToString
        Next
    End Sub
    ''' <summary>
    ''' Runs on the timer's thread and calls each display's animation step without marshalling to
    ''' the UI thread.
    ''' </summary>
    Private Sub mAnimationTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mAnimationTimer.Elapsed
        For Each disp As IDisplayForm In mDisplays
            disp.Helper.OnAnimationTimer()
        Next
    End Sub
    ''' <summary>
    ''' The hold clock has passed its length, so the match clock is stopped without setting mate or
    ''' expiry.
    ''' </summary>
    Private Sub mOsaekomiTimer_TimerExpired(ByVal timer As MyTimer) Handles mOsaekomiTimer.TimerExpired
        If mMainTimer.IsRunning Then
            mMainTimer.StopTimer()
        End If
    End Sub
    ''' <summary>
    ''' Updates the hold time and text on each tick, and scores automatically at the thresholds.
    ''' </summary>
    Private Sub mOsaekomiTimer_TimerTick(ByVal timer As MyTimer) Handles mOsaekomiTimer.UpdateTimer
        If Me.InvokeRequired Then Me.BeginInvoke(New Action(Of MyTimer)(AddressOf mOsaekomiTimer_TimerTick), timer) : Return
        Threading.Thread.CurrentThread.CurrentUICulture = Common.sCurrentCulture
        For Each disp As IDisplayForm In mDisplays
            disp.Helper.OsaekomiTime = timer.ToString
        Next
        Dim sOsaekomi As String = ""
        ' Sambo gives 2 points at waza-ari time, once per hold, and 2 more at ippon time, where
        ' the hold clock also stops; with 10 and 20 seconds, a full hold gives 4 points.
        If mRules.Layout = Enums.ScoreSystem.Sambo Then
            If mOsaekomiPlayer <> 0 AndAlso timer.Value >= mRules.OsaekomiIpponTime Then
                mScore(mOsaekomiPlayer).Points += 2
                mbOsaekomiScoreAwarded = True
                mOsaekomiTimer.StopTimer()
                UpdateDisplays(mOsaekomiPlayer)
            ElseIf mOsaekomiPlayer <> 0 AndAlso timer.Value >= mRules.OsaekomiWazaAriTime And Not mOsaekmoiWazaAriSounded Then
                mOsaekmoiWazaAriSounded = True
                mScore(mOsaekomiPlayer).Points += 2
                UpdateDisplays(mOsaekomiPlayer)
            End If
        Else
            ' At ippon time the picked holder gets the ippon and MatchOver stops both clocks. With
            ' no holder, MatchOver gets True and asks who held.
            If timer.Value >= mRules.OsaekomiIpponTime Then
                If mRules.CanGetIpponByOsaekomi Then
                    sOsaekomi = My.Resources.Ippon
                    If mOsaekomiPlayer <> 0 Then
                        If mScore(mOsaekomiPlayer).Ippon < 1 Or mRules.CanHaveMoreThanOneIppon Then
                            mScore(mOsaekomiPlayer).Ippon += 1
                        End If
                        mScore(mOsaekomiPlayer).StatusText = My.Resources.Ippon
                        mbOsaekomiScoreAwarded = True
                        UpdateDisplays(mOsaekomiPlayer)
                    End If
                    MatchOver(mOsaekomiPlayer = 0)

                End If
            ElseIf timer.Value >= mRules.OsaekomiWazaAriTime Then
                ' Under rules where awasete ippon ends the match, the deciding waza-ari is scored
                ' right away; other waza-ari holds are left for toketa.
                sOsaekomi = My.Resources.WazaAri
                If mRules.WazaAriAwaseteIpponEndsMatch Then
                    If mOsaekomiPlayer <> 0 Then
                        If mScore(mOsaekomiPlayer).WazaAri + 1 = mRules.NumberOfWazaAriForAwasetiIppon Then
                            mScore(mOsaekomiPlayer).StatusText = My.Resources.WazaAriAweseteIppon
                            If mRules.PromoteWazaAriAwasetiIpponToIppon Then
                                mScore(mOsaekomiPlayer).WazaAri = 0
                                If mScore(mOsaekomiPlayer).Ippon < 1 Or mRules.CanHaveMoreThanOneIppon Then
                                    mScore(mOsaekomiPlayer).Ippon += 1
                                End If
                            Else
                                mScore(mOsaekomiPlayer).WazaAri += 1
                            End If
                            mbOsaekomiScoreAwarded = True
                            UpdateDisplays(mOsaekomiPlayer)
                            MatchOver()
                        End If
                    End If
                ElseIf Not mRules.CanGetIpponByOsaekomi And Not mOsaekmoiWazaAriSounded Then
                    ' When a hold cannot reach ippon, the waza-ari time is marked with a single
                    ' buzzer.
                    mOsaekmoiWazaAriSounded = True
                    SoundBuzzer(Common.SoundID.OsaekomiWazaAri)
                End If
            ElseIf mRules.UsesYuko AndAlso timer.Value >= mRules.OsaekomiYukoTime Then
                sOsaekomi = My.Resources.Yuko
            ElseIf mRules.UsesKoka AndAlso timer.Value >= mRules.OsaekomiKokaTime Then
                sOsaekomi = My.Resources.Koka
            End If
        End If

        ' The level text appears only once a threshold is reached, so the text from the previous
        ' level stays until the next one is passed.
        If sOsaekomi <> "" Then
            For Each disp As IDisplayForm In mDisplays
                disp.Helper.OsaekomiText = sOsaekomi
            Next
        End If
        For Each disp As IDisplayForm In mDisplays
            disp.Helper.OsaekomiTime = timer.ToString
        Next

        ' After the clock expires with a hold running, the match time blinks: at 7.3 seconds the
        ' 300 ms part is below 500 and shows 0:00, while at 7.8 seconds it shows the blank form.
        If mbMainTimeExpired AndAlso mOsaekomiTimer.IsRunning Then
            For Each disp As IDisplayForm In mDisplays
                If timer.Value.Milliseconds < 500 Then
                    disp.Helper.MatchTime = "0:00"
                Else
                    disp.Helper.MatchTime = ":  "
                End If

            Next
        End If
    End Sub
    ''' <summary>
    ''' The next-match button: a decisive result, or no rounds left, resets for a new fight;
    ''' otherwise the board moves to the next round and keeps the scores.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextMatch.Click
        Dim newRounnd As Boolean = False
        ' newRounnd is set to True by a single-ippon win, by more waza-ari than awasete ippon
        ' needs, or by any of the listed statuses, and True leads to a full Reset.
        For i As Integer = 1 To 2
            If mScore(i).Ippon > 0 AndAlso Not mRules.CanHaveMoreThanOneIppon Then
                newRounnd = True
            End If
            If mRules.NumberOfWazaAriForAwasetiIppon > 0 AndAlso mScore(i).WazaAri > mRules.NumberOfWazaAriForAwasetiIppon Then
                newRounnd = True
            End If
            If mScore(i).Status = Score.eStatus.Hatten Then
                newRounnd = True
            End If
            If mScore(i).Status = Score.eStatus.Toketa Then
                newRounnd = True
            End If
            If mScore(i).Status = Score.eStatus.HansokuMake4Shidos Then
                newRounnd = True
            End If
            If mScore(i).Status = Score.eStatus.Sonomama Then
                newRounnd = True
            End If
            If mScore(i).Status = Score.eStatus.Ijo Then
                newRounnd = True
            End If
        Next
        ' For example, with 3 rounds, round 1 and no decisive result, the round becomes 2 and only
        ' the clock is reset.
        If mRules.NumberOfRounds > _round AndAlso Not newRounnd Then
            _round += 1
            ResetMatchTime()
            UpdateDisplays()
        Else
            Reset()
            ' Focus goes back to the main display's match time after the reset.
            mMainDispForm.Focus()
            mMainDisp.Helper.FocusMatchTime()
        End If
    End Sub

    Private Sub dlgPrefs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles dlgPrefs.FormClosing
        If dlgPrefs Is Nothing Then
            Return
        End If
    End Sub

#End Region
#Region "Score Status"
    ''' <summary>
    ''' Maps each status to the single combo item shown for it; MainForm_Load fills it.
    ''' </summary>
    Private mScoreStatusDesc As New Dictionary(Of Score.eStatus, ScoreStatusItem)

    ''' <summary>
    ''' Writing Text raises TextChanged, whose handler copies the combo text back into StatusText.
    ''' </summary>
    Private Sub cboLeftPlayerStatus_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLeftPlayerStatus.SelectedValueChanged
        Dim item As ScoreStatusItem = TryCast(cboLeftPlayerStatus.SelectedItem, ScoreStatusItem)
        If item IsNot Nothing Then
            mScore(1).Status = item.Status
            cboLeftPlayerStatus.Text = mScore(1).StatusText
            UpdateDisplays(1)
            ' The opponent's combo is changed only when the item names an opponent status, so the
            ' chain stops after one step.
            If item.OponnentStatus <> Score.eStatus.Blank Then
                cboRightPlayerStatus.SelectedItem = mScoreStatusDesc(item.OponnentStatus)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Text typed by hand replaces the score's status text directly.
    ''' </summary>
    Private Sub cboLeftPlayerStatus_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLeftPlayerStatus.TextChanged
        mScore(1).StatusText = cboLeftPlayerStatus.Text
        UpdateDisplays(1)
    End Sub

    Private Sub cboRightPlayerStatus_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRightPlayerStatus.SelectedValueChanged
        Dim item As ScoreStatusItem = TryCast(cboRightPlayerStatus.SelectedItem, ScoreStatusItem)
        If item IsNot Nothing Then
            ' On this side the opponent's status is set before this competitor's own status.
            If item.OponnentStatus <> Score.eStatus.Blank Then
                cboLeftPlayerStatus.SelectedItem = mScoreStatusDesc(item.OponnentStatus)
            End If
            mScore(2).Status = item.Status
            cboRightPlayerStatus.Text = mScore(2).StatusText
            UpdateDisplays(2)
        End If
    End Sub

    Private Sub cboRightPlayerStatus_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRightPlayerStatus.TextChanged
        mScore(2).StatusText = cboRightPlayerStatus.Text
        UpdateDisplays(2)
    End Sub

    ''' <summary>
    ''' A combo item: ToString gives the visible text, and Blank shows as an empty string. An
    ''' opponent status of Blank means the other side is left unchanged.
    ''' </summary>
    Public Class ScoreStatusItem
        Private mDesc As String
        Private mStatus As Score.eStatus
        Private mOponStatus As Score.eStatus = Score.eStatus.Blank
        Public Sub New(ByVal status As Score.eStatus, ByVal OpponentStatus As Score.eStatus)
            mStatus = status
            mDesc = Score.GetScoreDescription(status)
            If status = Score.eStatus.Blank Then
                mDesc = ""
            End If
            mOponStatus = OpponentStatus
        End Sub
        Public Sub New(ByVal status As Score.eStatus)
            Me.New(status, Score.eStatus.Blank)
        End Sub
        Public ReadOnly Property Status() As Score.eStatus
            Get
                Return mStatus
            End Get
        End Property
        Public ReadOnly Property OponnentStatus() As Score.eStatus
            Get
                Return mOponStatus
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return mDesc
        End Function
    End Class
#End Region
#Region "Network Calls"
    ''' <summary>
    ''' Runs on a pool thread; obj is the fight ID, converted to a string. The icon is yellow during
    ''' the call and green after it, and a failure is logged and sends the form into reconnect mode.
    ''' </summary>
    Public Sub BeginFight(obj As Object)
        Try
            If My.Settings.NetworkEnabled AndAlso Common.sClient IsNot Nothing Then
                SetNetworkIcon(StatusIcon.TrafficYellow)
                Common.sClient.BeginFight(CStr(obj))
                SetNetworkIcon(StatusIcon.TrafficGreen)
            End If
            ' Set even when networking is off or there is no client.
            mbMatchStarted = True
        Catch ex As Exception
            Messaging.Common.WriteAudit(ex)
            OnNetworkDisconnected()
        End Try

    End Sub
    ''' <summary>
    ''' Reports the result synchronously, retrying while the operator picks Retry. Each retry
    ''' reconnects once without the retry timer; Cancel starts the timer and leaves mCurrentFight
    ''' and mbMatchStarted unchanged.
    ''' </summary>
    Public Sub EndFight()
        Dim bTryAgain As Boolean = True
        While bTryAgain
            Try
                ' Each score is sent as the XML that GetXML produces.
                If mCurrentFight IsNot Nothing AndAlso My.Settings.NetworkEnabled AndAlso Common.sClient IsNot Nothing Then
                    SetNetworkIcon(StatusIcon.TrafficYellow)
                    Common.sClient.EndFight(mCurrentFight.ID, mScore(1).GetXML, mScore(2).GetXML)
                    SetNetworkIcon(StatusIcon.TrafficGreen)
                End If
                mbMatchStarted = False
                mCurrentFight = Nothing
                bTryAgain = False
            Catch ex As Exception
                Messaging.Common.WriteAudit(ex)
                NetworkDisconnect()
                Dim sb As New StringBuilder
                sb.AppendLine(My.Resources.ErrSendingMatchResultsToTournamentManager)
                sb.AppendLine()
                sb.AppendLine(ex.Message)
                ' Retry sets bTryAgain, which repeats the loop after the reconnect below.
                bTryAgain = (MessageBox.Show(sb.ToString, My.Resources.Err, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Retry)
                If bTryAgain Then
                    TryNetworkConnect(False, False)
                Else
                    tmrNetwork.Start()
                End If
            End Try

        End While
    End Sub

    ''' <summary>
    ''' Returns the fight at the given queue position for this mat, or Nothing when networking is
    ''' off, there is no client, or the call fails.
    ''' </summary>
    Public Function GetFight(pos As Messaging.Common.FightQueuePosition) As Fight
        Try
            If My.Settings.NetworkEnabled AndAlso Common.sClient IsNot Nothing Then
                SetNetworkIcon(StatusIcon.TrafficYellow)
                Application.DoEvents()
                Dim result As Fight = Common.sClient.GetFight(My.Settings.MatNumber, pos)
                SetNetworkIcon(StatusIcon.TrafficGreen)
                Application.DoEvents()
                Return result
            End If
        Catch ex As Exception
            Messaging.Common.WriteAudit(ex)
            OnNetworkDisconnected()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' After the test dialog, a reconnect is attempted with retries and the current match is
    ''' fetched.
    ''' </summary>
    Private Sub mnuTestNetwok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTestNetwork2.Click, mnuNetworkTest.Click
        Dim dlg As New frmTestNetwork
        dlg.ShowDialog(Me)
        TryNetworkConnect(True, True)
    End Sub

    ''' <summary>
    ''' Sets controls directly, so it must run on the UI thread; callers on other threads reach it
    ''' through OnNetworkDisconnected.
    ''' </summary>
    Private Sub NetworkDisconnect()
        lblNetwork.ImageIndex = StatusIcon.TrafficDisconnected
        mnuNetworkConnect.Visible = True
        mnuNetworkDisconnect.Visible = False
        Try
            If Common.sClient IsNot Nothing Then
                ' The mat-change handler is removed before Close, so the old client cannot queue
                ' fetches; errors from closing are only logged.
                RemoveHandler Common.sClient.OnTheMatChanged, AddressOf OnTheMatChanged
                Common.sClient.Close()
            End If
        Catch ex As Exception
            Messaging.Common.WriteAudit(ex)
        End Try
        Common.sClient = Nothing
    End Sub

    ''' <summary>
    ''' Reuses a healthy client and builds a new one only when there is none or it is faulted. On
    ''' failure it drops the client, shows the disconnected icon and, if asked, starts the retry
    ''' timer.
    ''' </summary>
    Private Sub TryNetworkConnect(retryOnFailure As Boolean, updateCurrentMatchOnSuccess As Boolean)
        If My.Settings.NetworkEnabled Then
            Try
                If Common.sClient Is Nothing OrElse Common.sClient.State = CommunicationState.Faulted Then
                    ' The endpoint is built from the ManagerHost and ManagerPort settings.
                    Dim endPointAddress As New System.ServiceModel.EndpointAddress(String.Format("net.tcp://{0}:{1}/TournamentManager", My.Settings.ManagerHost, My.Settings.ManagerPort))
                    Common.sClient = Nothing
                    Common.sClient = TournamentManagerClient.CreateInstance(TournamentManagerClient.DefaultBinding, endPointAddress)

                    AddHandler Common.sClient.OnTheMatChanged, AddressOf OnTheMatChanged
                End If
                OnNetworkConnected(updateCurrentMatchOnSuccess)
            Catch ex As Exception
                Messaging.Common.WriteAudit(ex)
                If Common.sClient IsNot Nothing Then
                    Try
                        If Common.sClient IsNot Nothing Then
                            RemoveHandler Common.sClient.OnTheMatChanged, AddressOf OnTheMatChanged
                            Common.sClient.Close()
                        End If
                    Catch exp As Exception

                    End Try
                    Common.sClient = Nothing
                End If
                SetNetworkIcon(StatusIcon.TrafficDisconnected)
                ' An already running retry timer is left as it is.
                If Not tmrNetwork.Enabled Then
                    If retryOnFailure Then
                        tmrNetwork.Enabled = True
                    End If
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the connected state on the UI thread, stops retrying, and makes sure there is a chat
    ''' window for this client.
    ''' </summary>
    Private Sub OnNetworkConnected(ByVal updateCurrentBatch As Boolean)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New DelegateVoidBool(AddressOf OnNetworkConnected), updateCurrentBatch)
            Return
        End If
        lblNetwork.ImageIndex = StatusIcon.TrafficGreen
        mnuNetworkConnect.Visible = False
        mnuNetworkDisconnect.Visible = True
        tmrNetwork.Stop()
        Chat()
        ' The fight lookup runs on a pool thread so the UI keeps responding.
        If updateCurrentBatch Then
            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf GetCurrentMatch)
        End If
    End Sub

    Private Sub OnNetworkDisconnected()
        If Me.InvokeRequired Then
            Me.BeginInvoke(New DelegateVoidNoParms(AddressOf OnNetworkDisconnected))
            Return
        End If
        ' The client is dropped so that the retry builds a new one: under Mono a client whose connection was dropped is
        ' not Faulted, and every call on it fails.
        NetworkDisconnect()
        tmrNetwork.Start()
    End Sub
    ''' <summary>
    ''' The values are used directly as image indexes in lblNetwork, so the member order must match
    ''' its images: Comments is 0 and TrafficDisconnected is 4.
    ''' </summary>
    Public Enum StatusIcon
        Comments
        Comment
        TrafficYellow
        TrafficGreen
        TrafficDisconnected
        TrafficIncoming
        TrafficOutgoing
    End Enum
#End Region
#Region "Tournament Manager Interface"
    ''' <summary>
    ''' Raised by the client when the mat's queue changes; the fights are fetched again on a pool
    ''' thread.
    ''' </summary>
    Public Sub OnTheMatChanged(ByVal sender As Object, ByVal e As EventArgs)
        System.Threading.ThreadPool.QueueUserWorkItem(AddressOf GetCurrentMatch)
    End Sub

    ''' <summary>
    ''' Fetches the fight on the mat and copies the names and IDs into the scores. A running match
    ''' reports the new fight as begun; otherwise rules or score system are switched on the UI
    ''' thread when the fight needs different ones.
    ''' </summary>
    Private Sub GetCurrentMatch(Optional ByVal obj As Object = Nothing)
        ' Remembers whether a fight was loaded before this fetch, for the on-deck fallback below.
        Dim bHadFight As Boolean = mCurrentFight IsNot Nothing
        mCurrentFight = GetFight(Messaging.Common.FightQueuePosition.OnTheMat)
        If mCurrentFight IsNot Nothing Then
            mScore(1).Name = mCurrentFight.Player1Name
            mScore(1).PlayerID = mCurrentFight.Player1ID
            mScore(2).Name = mCurrentFight.Player2Name
            mScore(2).PlayerID = mCurrentFight.Player2ID
            If mbMatchStarted Then
                System.Threading.ThreadPool.QueueUserWorkItem(AddressOf BeginFight, mCurrentFight.ID)
            ElseIf mRules Is Nothing OrElse (Not String.IsNullOrEmpty(mCurrentFight.RulesName) AndAlso mCurrentFight.RulesName <> mRules.Name) Then
                Me.Invoke(New SetRulesDelegate(AddressOf SetRules), mCurrentFight.RulesName)
            ElseIf mCurrentFight.ScoreSystemNum <> CInt(mMainDisp.ScoreSystem) Then
                Me.Invoke(New SetScoreSystemDelegate(AddressOf SetScoreSystem), CType(mCurrentFight.ScoreSystemNum, Enums.ScoreSystem), True)
            End If
        End If
        ' When the server has no fight on the mat and none was loaded before, the cached on-deck
        ' fight moves up to current.
        If mCurrentFight Is Nothing And Not bHadFight And mNextFight IsNot Nothing Then
            mCurrentFight = mNextFight
            mNextFight = Nothing
        End If
        mNextFight = GetFight(Messaging.Common.FightQueuePosition.OnDeck)
        UpdateDisplays()
        SetRestrictionsForCurrentFight()
    End Sub

    ''' <summary>
    ''' The youngest competitor decides. For example, ages 11 and 14 with a minimum chokes age of 13
    ''' give 11 &lt; 13, so the no-chokes item is checked, and its CheckedChanged handler rebuilds
    ''' the restriction text.
    ''' </summary>
    Private Sub SetRestrictionsForCurrentFight()
        If mCurrentFight IsNot Nothing AndAlso mRules IsNot Nothing Then
            If Me.InvokeRequired Then
                Me.Invoke(New DelegateVoidNoParms(AddressOf SetRestrictionsForCurrentFight))
                Return
            End If
            Dim minAge As Integer = Math.Min(mCurrentFight.Player1Age, mCurrentFight.Player2Age)
            NoChokesToolStripMenuItem.Visible = mRules.ChokesAllowed
            NoArmLocksToolStripMenuItem.Visible = mRules.ArmBarsAllowed
            NoLegLocksToolStripMenuItem.Visible = mRules.LegLocksAllowed
            NoChokesToolStripMenuItem.Checked = mRules.ChokesAllowed AndAlso minAge < mRules.MinimumAgeForChokes
            NoArmLocksToolStripMenuItem.Checked = mRules.ArmBarsAllowed AndAlso minAge < mRules.MinimumAgeForArmLocks
            NoLegLocksToolStripMenuItem.Checked = mRules.LegLocksAllowed AndAlso minAge < mRules.MinimumAgeForLegLocks
        End If
    End Sub

    ''' <summary>
    ''' Safe to call from any thread; off the UI thread the change is run through the label's
    ''' Invoke.
    ''' </summary>
    Private Sub SetNetworkIcon(icon As StatusIcon)
        If lblNetwork.InvokeRequired Then
            lblNetwork.Invoke(New SetNetworkIconDelegate(AddressOf SetNetworkIcon), icon)
        Else
            lblNetwork.ImageIndex = icon
        End If
    End Sub
    Private Delegate Sub SetNetworkIconDelegate(ByVal icon As MainForm.StatusIcon)

    ''' <summary>
    ''' Starts a background reconnect unless one is still running. A success stops this timer in
    ''' OnNetworkConnected.
    ''' </summary>
    Private Sub tmrNetwork_Tick(sender As System.Object, e As System.EventArgs) Handles tmrNetwork.Tick
        If Not BackgroundNetworkConnector.IsBusy Then
            BackgroundNetworkConnector.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker's thread, so the UI changes inside TryNetworkConnect go through its
    ''' marshalling helpers.
    ''' </summary>
    Private Sub BackgroundNetworkConnector_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundNetworkConnector.DoWork
        TryNetworkConnect(True, True)
    End Sub
    Private Sub mnuAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuAbout.Click
        Dim frm As New frmAbout
        frm.Show(Me)
    End Sub

    Private Sub mnuHelpContents_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpContents.Click
        ' The help file is looked for in the program's own folder.
        Dim helpFile As String = My.Application.Info.DirectoryPath & "\JudoTimer.chm"
        Help.ShowHelp(Me, helpFile)
    End Sub

    Private Sub mnuSetMainTime_Click(sender As System.Object, e As System.EventArgs) Handles mnuSetMainTime.Click
        SetMainTimer()
    End Sub

    Private Sub mnuResetMainTime_Click(sender As System.Object, e As System.EventArgs) Handles mnuMainTimeReset.Click
        ResetMatchTime()
    End Sub

    Private Sub mnuSetOsaekomiTimer_Click(sender As System.Object, e As System.EventArgs) Handles mnuSetOsaekomiTimer.Click
        SetOsaekomiTimer()
    End Sub

    Private Sub mnuClearOsaekomiTimer_Click(sender As System.Object, e As System.EventArgs) Handles mnuClearOsaekomiTimer.Click
        ' The item's label, set when the context menu opened, decides whether the hold is scored
        ' before the clear.
        If mnuClearOsaekomiTimer.Text = My.Resources.AwardScoreAndClear Then
            AwardOsaekomiScore()
        End If
        ResetOsaekomiTimer()
    End Sub

    ''' <summary>
    ''' Reacts to saved settings: it refreshes presets, network, logo, layout, rules, score system
    ''' or display language, depending on which property changed.
    ''' </summary>
    Private Sub OnSettingsChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        ' Any setting whose name starts with Time_ rebuilds the preset menus.
        If e.PropertyName.StartsWith("Time_") Then
            SetPresetMenus()
        End If
        Select Case e.PropertyName
            ' The client is always dropped first; when networking is turned on, a new one is built
            ' on the background worker.
            Case "NetworkEnabled"
                NetworkDisconnect()
                If My.Settings.NetworkEnabled Then
                    SetNetworkIcon(StatusIcon.TrafficYellow)
                    If Not BackgroundNetworkConnector.IsBusy Then
                        BackgroundNetworkConnector.RunWorkerAsync()
                    End If
                Else
                    SetNetworkIcon(StatusIcon.TrafficDisconnected)
                End If
            Case "LogoFile"
                LoadLogo(True)
            Case "ShowLogo", "LogoHeight", "LogoWidth", "LogoLeft", "LogoTop"
                UpdateDisplays()
            Case "Score_Rules"
                SetRules(My.Settings.Score_Rules)
            Case "ScoreSystem"
                ' Displays are rebuilt, with that system's default rules, only when the system
                ' really changes.
                Dim sys As Enums.ScoreSystem = CInt([Enum].Parse(GetType(Enums.ScoreSystem), My.Settings.ScoreSystem))
                If mMainDisp Is Nothing OrElse mMainDisp.ScoreSystem <> sys Then
                    SetScoreSystem(sys, True)
                End If
            ' Only the displays reload their texts here; this form's culture is not changed.
            Case "Language"
                If mMainDisp IsNot Nothing Then
                    mMainDisp.SetLanguage()
                End If
                If mSecondDisp IsNot Nothing Then
                    mSecondDisp.SetLanguage()
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Reads the whole file into memory before decoding, so the file is not held open. An
    ''' unreadable file leaves no logo without any message, and the old image is disposed last.
    ''' </summary>
    Private Sub LoadLogo(update As Boolean)
        Dim imgOld As Image = _logo
        _logo = Nothing
        If Not String.IsNullOrEmpty(My.Settings.LogoFile) Then
            Try
                ' A missing or unreadable file is caught by the empty handler below, so _logo
                ' stays Nothing.
                Dim strm As New IO.MemoryStream(IO.File.ReadAllBytes(My.Settings.LogoFile))
                _logo = Image.FromStream(strm)
            Catch ex As Exception

            End Try
        End If
        If update Then
            UpdateDisplays()
        End If
        ' Disposed only after UpdateDisplays, when asked for, has handed the new image to the
        ' displays.
        If imgOld IsNot Nothing Then
            imgOld.Dispose()
        End If
    End Sub
#End Region
#Region "Presets"

    ''' <summary>
    ''' Each item carries its rules object in Tag. The current rules are checked, and a checked item
    ''' inside a family submenu also checks that family entry.
    ''' </summary>
    Private Sub AddRulesToPresetMenu(parentMenu As ToolStripMenuItem, rules As RulesBase)
        Dim mnu As New ToolStripMenuItem(rules.Description)
        mnu.Tag = rules
        mnu.Checked = (rules.Name = mRules.Name)
        mnu.CheckOnClick = True
        ' mnuRules itself is never checked, because it is the root menu.
        If mnu.Checked And parentMenu IsNot mnuRules Then
            parentMenu.Checked = True
        End If
        AddHandler mnu.Click, AddressOf mnuRuleSelected_Click
        parentMenu.DropDownItems.Add(mnu)
    End Sub

    ''' <summary>
    ''' Rebuilds the rules menu from all known rules and checks the presets that match the current
    ''' match and osaekomi times, falling back to the Other... items.
    ''' </summary>
    Private Sub SetPresetMenus()
        mnuRules.DropDownItems.Clear()

        ' Sorted dictionaries order the families, and the rules within them, by name; a repeated
        ' family and name keeps the last rules found.
        Dim families As New SortedDictionary(Of String, SortedDictionary(Of String, RulesBase))
        For Each r As RulesBase In JudoTimer.Messaging.RulesBase.GetAllRules
            If Not families.ContainsKey(r.Family) Then
                families(r.Family) = New SortedDictionary(Of String, RulesBase)
            End If
            families(r.Family)(r.Name) = r
        Next
        For Each rulesFamily As String In families.Keys
            ' A family with one member is added straight to the rules menu instead of getting its
            ' own submenu.
            If families(rulesFamily).Count = 1 Then
                For Each r As RulesBase In families(rulesFamily).Values
                    AddRulesToPresetMenu(mnuRules, r)
                Next
            Else
                Dim mnu As New ToolStripMenuItem(rulesFamily)
                mnuRules.DropDownItems.Add(mnu)
                For Each r As RulesBase In families(rulesFamily).Values
                    AddRulesToPresetMenu(mnu, r)
                Next
            End If
        Next

        ' The label uses the culture's time separator, while the tag always uses a colon, so 4 min
        ' 30 s gives the tag 4:30 whatever the culture.
        Dim sTime As String = String.Format("{0}{2}{1}", mRules.MatchTime.Minutes, mRules.MatchTime.Seconds.ToString("00"), Common.sDefaultCulture.DateTimeFormat.TimeSeparator)
        Dim sTimeTag As String = String.Format("{0}:{1}", mRules.MatchTime.Minutes, mRules.MatchTime.Seconds.ToString("00"))
        Dim bIsStandardTime As Boolean = False
        For Each mnu As ToolStripMenuItem In mnuPresetMatchTimes.DropDownItems
            mnu.Checked = False
            If mnu.Tag IsNot Nothing AndAlso CStr(mnu.Tag) = sTimeTag Then
                mnu.Checked = True
                bIsStandardTime = True
            End If
        Next
        ' No preset matched, so Other... is checked and shows the current time.
        If Not bIsStandardTime Then
            mnuMatchTimeOther.Checked = True
            mnuMatchTimeOther.Text = String.Format(My.Resources.Other & "... ({0})", sTime)
            mnuMatchTimeOther.Tag = sTimeTag
        End If
        bIsStandardTime = False
        ' The tag has the form yuko/waza-ari/ippon in whole seconds, for example 5/10/20.
        Dim sOsaekomiTimesTag As String = String.Format("{0}/{1}/{2}", mRules.OsaekomiYukoTime.Seconds, mRules.OsaekomiWazaAriTime.Seconds, mRules.OsaekomiIpponTime.Seconds)
        For Each mnu As ToolStripMenuItem In mnuPresetOsaekomiTimes.DropDownItems
            mnu.Checked = False
            If mnu.Tag IsNot Nothing AndAlso CStr(mnu.Tag) = sOsaekomiTimesTag Then
                mnu.Checked = True
                bIsStandardTime = True
            End If
        Next
        If Not bIsStandardTime Then
            mnuOsaekomiTimeOther.Checked = True
            mnuOsaekomiTimeOther.Text = String.Format(My.Resources.Other & "... ({0})", sOsaekomiTimesTag)
            mnuOsaekomiTimeOther.Tag = sOsaekomiTimesTag
        End If
    End Sub
    ''' <summary>
    ''' Applies the chosen rules and saves their name.
    ''' </summary>
    Private Sub mnuRuleSelected_Click(sender As Object, e As EventArgs)
        Dim mnu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        SetRules(CType(mnu.Tag, RulesBase).Name)
        ' Storing the name raises PropertyChanged, which OnSettingsChanged handles as Score_Rules.
        My.Settings.Score_Rules = CType(mnu.Tag, RulesBase).Name
    End Sub
    ''' <summary>
    ''' The preset's Tag string, for example 4:00, is handed to a RulesMetaData wrapper around the
    ''' current rules. Before the match starts, the clock is reset so it picks up mRules.MatchTime.
    ''' </summary>
    Private Sub mnuMatchTime5_Click(sender As Object, e As EventArgs) Handles mnuMatchTime5.Click, mnuMatchTime4.Click, mnuMatchTime3.Click, mnuMatchTime2.Click, mnuMatchTime1.Click
        Dim rules As New RulesMetaData(mRules)
        rules.Misc07_MatchTime = CStr(CType(sender, ToolStripItem).Tag)
        If Not mbMatchStarted Then
            ResetMatchTime()
        End If

    End Sub
    ''' <summary>
    ''' The tag 5/10/20 is split into yuko 5, waza-ari 10 and ippon 20 seconds.
    ''' </summary>
    Private Sub mnuOsaekomiTime10_Click(sender As Object, e As EventArgs) Handles mnuOsaekomi_10_20.Click, mnuOsaekomiTime10.Click, mnuOsaekomiTime15.Click, mnuOsaekomiTime20.Click
        Dim times() As String = CStr(CType(sender, ToolStripItem).Tag).Split("/"c)
        Dim rules As New RulesMetaData(mRules)
        rules.OsaekomiTimes04_YukoSeconds = CInt(times(0))
        rules.OsaekomiTimes02_WazaAriSeconds = CInt(times(1))
        rules.OsaekomiTimes01_IpponSeconds = CInt(times(2))

    End Sub
    ''' <summary>
    ''' Opens the preferences window, switches to its rules page and selects the match time property
    ''' for editing.
    ''' </summary>
    Private Sub mnuMatchTimeOther_Click(sender As Object, e As EventArgs) Handles mnuMatchTimeOther.Click
        If dlgPrefs Is Nothing Then
            dlgPrefs = New frmPrefs
        End If
        If Not dlgPrefs.Visible Then
            dlgPrefs.Show(Me)
        End If
        dlgPrefs.btnRules.PerformClick()
        dlgPrefs.PnlRulesEditor1.SelectProperty("MatchTime")

    End Sub
    Private Sub mnuOsaekomiTimeOther_Click(sender As Object, e As EventArgs) Handles mnuOsaekomiTimeOther.Click
        If dlgPrefs Is Nothing Then
            dlgPrefs = New frmPrefs
        End If
        If Not dlgPrefs.Visible Then
            dlgPrefs.Show(Me)
        End If
        dlgPrefs.btnRules.PerformClick()
        dlgPrefs.PnlRulesEditor1.SelectProperty("IpponSeconds")
    End Sub

    ''' <summary>
    ''' Connect and disconnect are shown or hidden from the saved NetworkEnabled setting.
    ''' </summary>
    Private Sub mnuCtxNetwork_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mnuCtxNetwork.Opening
        mnuNetworkConnect.Visible = Not My.Settings.NetworkEnabled
        mnuNetworkDisconnect.Visible = My.Settings.NetworkEnabled
        mnuNetworkGetCurrentMatch.Visible = My.Settings.NetworkEnabled
    End Sub

    ''' <summary>
    ''' Only the setting is changed here; OnSettingsChanged then carries out the connect or
    ''' disconnect.
    ''' </summary>
    Private Sub mnuNetworkConnect_Click(sender As Object, e As EventArgs) Handles mnuNetworkConnect.Click
        My.Settings.NetworkEnabled = True
    End Sub

    Private Sub mnuNetworkDisconnect_Click(sender As Object, e As EventArgs) Handles mnuNetworkDisconnect.Click
        My.Settings.NetworkEnabled = False
    End Sub

    Private Sub mnuNetworkGetCurrentMatch_Click(sender As Object, e As EventArgs) Handles mnuNetworkGetCurrentMatch.Click
        System.Threading.ThreadPool.QueueUserWorkItem(AddressOf GetCurrentMatch)
    End Sub

    Private mChat As frmChat
    ''' <summary>
    ''' Chat runs over the tournament manager connection, so each new connection gets its own
    ''' window; it is made on connecting, so that incoming messages show it.
    ''' </summary>
    Private Function Chat() As frmChat
        ' Tag holds the client the window was built for. A different client, including Nothing,
        ' disposes the old window and builds a new one.
        If mChat Is Nothing OrElse mChat.Tag IsNot Common.sClient Then
            If mChat IsNot Nothing Then mChat.Dispose()
            mChat = New frmChat(Me, Common.sClient)
            mChat.Tag = Common.sClient
        End If
        Return mChat
    End Function

    Private Sub mnuMessenger_Click(sender As Object, e As EventArgs) Handles mnuMessenger.Click
        Chat().Show(Me)
    End Sub

    ''' <summary>
    ''' KeyPreview, set in MainForm_Load, lets this handler see keys before the child controls.
    ''' Fixed keys are checked first, then the Keyboard_ settings; every setting bound to the
    ''' pressed key runs its action.
    ''' </summary>
    Private Sub MainForm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' While a name box has focus, every key goes to the text instead of the scoreboard.
            If mbEditingPlayerName(1) Or mbEditingPlayerName(2) Then
                Return
            End If
            ' KeyCode combined with the modifier bits matches the Keys values stored in the
            ' settings, for example Keys.R Or Keys.Control.
            Dim combinedKey As Integer = CInt(e.KeyCode) Or CInt(e.Modifiers)
            ' A setting bound to one of these fixed keys is never reached, because the fixed key
            ' is handled here first.
            Select Case combinedKey
                Case Keys.Enter
                    StartStopMatchTime()
                Case Keys.NumPad0
                    StartStopOsaekomiTimer()
                Case Keys.Decimal
                    ResetOsaekomiTimer()
                Case Keys.NumPad4
                    StartOsaekomiTimer(1)
                Case Keys.NumPad6
                    StartOsaekomiTimer(2)
                ' Each Keyboard_ property is checked by reflection, and a failure on one property
                ' is logged without stopping the scan.
                Case Else
                    Dim props() As PropertyInfo = My.Settings.GetType.GetProperties(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.GetProperty)
                    For Each prop As PropertyInfo In props
                        Try
                            If prop.Name.StartsWith("Keyboard_") Then
                                Dim sKey As String = prop.GetValue(My.Settings, Nothing).ToString
                                ' Unassigned bindings are stored as None and are skipped.
                                If sKey = "None" Then
                                    Continue For
                                End If
                                Dim key As Integer = CInt(prop.GetValue(My.Settings, Nothing))
                                If key = combinedKey Then
                                    e.SuppressKeyPress = True
                                    ' Drops the 9-character Keyboard_ prefix, so
                                    ' Keyboard_Player1Ippon gives Player1Ippon.
                                    Dim sTask As String = prop.Name.Substring(9)
                                    Select Case sTask
                                        Case "StartStop", "StartStopMainTimer"
                                            StartStopMatchTime()
                                        Case "StartStopOsaekomi"
                                            StartStopOsaekomiTimer()
                                        ' Cancelling the confirmation moves on to the next setting
                                        ' without resetting.
                                        Case "Reset"
                                            If MessageBox.Show(My.Resources.Reset & "?", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                                                Continue For
                                            End If
                                            Reset()
                                        Case "Mate", "Matte"
                                            StopMatchTime()
                                        Case "Player1Osaekomi"
                                            StartOsaekomiTimer(1)
                                        Case "Player2Osaekomi"
                                            StartOsaekomiTimer(2)
                                        Case "OsaekomiToketa"
                                            StopOsaekomiTimer()
                                        Case "OsaekomiReset"
                                            ResetOsaekomiTimer()

                                        Case "Player1TsukiAriUp"
                                            AdjustScore(Enums.ScoreLevel.TsukiAri, 1, 1)
                                        Case "Player1YukoUp"
                                            AdjustScore(Enums.ScoreLevel.Yuko, 1, 1)
                                        Case "Player1WazaAriUp"
                                            AdjustScore(Enums.ScoreLevel.WazaAri, 1, 1)
                                        Case "Player1Ippon"
                                            AdjustScore(Enums.ScoreLevel.Ippon, 1, 1)
                                        Case "Player1TsukiAriDown"
                                            AdjustScore(Enums.ScoreLevel.TsukiAri, 1, -1)
                                        Case "Player1YukoDown"
                                            AdjustScore(Enums.ScoreLevel.Yuko, 1, -1)
                                        Case "Player1WazaAriDown"
                                            AdjustScore(Enums.ScoreLevel.WazaAri, 1, -1)
                                        Case "Player1IpponDown"
                                            AdjustScore(Enums.ScoreLevel.Ippon, 1, -1)
                                        Case "Player1ShidoUp"
                                            AdjustScore(Enums.ScoreLevel.Shido, 1, 1)
                                        Case "Player1ShidoDown"
                                            AdjustScore(Enums.ScoreLevel.Shido, 1, -1)

                                        Case "Player2TsukiAriUp"
                                            AdjustScore(Enums.ScoreLevel.TsukiAri, 2, 1)
                                        Case "Player2YukoUp"
                                            AdjustScore(Enums.ScoreLevel.Yuko, 2, 1)
                                        Case "Player2WazaAriUp"
                                            AdjustScore(Enums.ScoreLevel.WazaAri, 2, 1)
                                        Case "Player2Ippon"
                                            AdjustScore(Enums.ScoreLevel.Ippon, 2, 1)
                                        Case "Player2TsukiAriDown"
                                            AdjustScore(Enums.ScoreLevel.TsukiAri, 2, -1)
                                        Case "Player2YukoDown"
                                            AdjustScore(Enums.ScoreLevel.Yuko, 2, -1)
                                        Case "Player2WazaAriDown"
                                            AdjustScore(Enums.ScoreLevel.WazaAri, 2, -1)
                                        Case "Player2IpponDown"
                                            AdjustScore(Enums.ScoreLevel.Ippon, 2, -1)
                                        Case "Player2ShidoUp"
                                            AdjustScore(Enums.ScoreLevel.Shido, 2, 1)
                                        Case "Player2ShidoDown"
                                            AdjustScore(Enums.ScoreLevel.Shido, 2, -1)
                                    End Select
                                End If
                            End If
                        Catch exp As Exception
                            Messaging.Common.WriteAudit(exp)
                        End Try
                    Next
            End Select
        Catch exp As Exception
            Messaging.Common.WriteAudit(exp)
        End Try
    End Sub
#End Region

    Private Sub mnuPresets_DropDownOpening(sender As System.Object, e As System.EventArgs) Handles mnuPresets.DropDownOpening
        SetPresetMenus()

    End Sub

    ''' <summary>
    ''' SetRules is called again with the same name, and it rebuilds the displays if the new layout
    ''' no longer matches them.
    ''' </summary>
    Private Sub mRules_LayoutChanged(ByVal rules As JudoTimer.Messaging.RulesBase) Handles mRules.LayoutChanged
        SetRules(rules.Name)
    End Sub

    ''' <summary>
    ''' Rule edits are passed to whichever displays exist.
    ''' </summary>
    Private Sub mRules_Ruleshanged(ByVal rules As JudoTimer.Messaging.RulesBase) Handles mRules.RulesChanged
        If mMainDisp IsNot Nothing Then
            mMainDisp.OnRulesChanged(rules)
        End If
        If mSecondDisp IsNot Nothing Then
            mSecondDisp.OnRulesChanged(rules)
        End If
    End Sub

    ''' <summary>
    ''' Builds the restriction text from the allowed and checked techniques: one item gives "No A",
    ''' two give "No A or B", and three give "No A, B, or C", using the resource words.
    ''' </summary>
    Private Sub NoChokesToolStripMenuItem_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles NoLegLocksToolStripMenuItem.CheckedChanged, NoArmLocksToolStripMenuItem.CheckedChanged, NoChokesToolStripMenuItem.CheckedChanged
        Dim restrictions As New List(Of String)
        If mRules.ChokesAllowed AndAlso NoChokesToolStripMenuItem.Checked Then
            restrictions.Add(My.Resources.Chokes)
        End If
        If mRules.ArmBarsAllowed AndAlso NoArmLocksToolStripMenuItem.Checked Then
            restrictions.Add(My.Resources.ArmLocks)
        End If
        If mRules.LegLocksAllowed AndAlso NoLegLocksToolStripMenuItem.Checked Then
            restrictions.Add(My.Resources.LegLocks)
        End If
        Dim text As String = String.Empty
        ' With no restrictions the text stays empty, which clears the display text.
        If restrictions.Count = 1 Then
            text = My.Resources.WordNo & " " & restrictions(0)
        End If
        If restrictions.Count = 2 Then
            text = String.Join(" ", My.Resources.WordNo, restrictions(0), My.Resources.Conjunction_Or, restrictions(1))
        End If
        ' With three items, the or word is placed before the last item before the items are joined
        ' with commas.
        If restrictions.Count > 2 Then
            restrictions(restrictions.Count - 1) = My.Resources.Conjunction_Or & " " & restrictions(restrictions.Count - 1)
            text = My.Resources.WordNo & " " & String.Join(", ", restrictions)
        End If
        For Each disp As IDisplayForm In mDisplays
            disp.Helper.RestrictionsText = text
        Next

    End Sub

    ''' <summary>
    ''' Writes the settings together with the current rules to the chosen XML file; any error is
    ''' shown in a message box.
    ''' </summary>
    Private Sub ExportPreferencesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportPreferencesToolStripMenuItem.Click
        Try
            Using dlg As New SaveFileDialog()
                dlg.Filter = "Scoreboard Preferences (*.Scoreboard.xml)|*.Scoreboard.xml"
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Messaging.Common.SaveSettings(My.Settings, mRules, dlg.FileName)
                End If
            End Using
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the file into the saved settings and applies the rules it returns, if any, by name.
    ''' </summary>
    Private Sub ImportPreferencesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportPreferencesToolStripMenuItem.Click
        Try
            Using dlg As New OpenFileDialog()
                dlg.Filter = "Scoreboard Preferences (*.Scoreboard.xml)|*.Scoreboard.xml"
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Dim newRules As RulesBase = Messaging.Common.LoadSettings(My.Settings, dlg.FileName)
                    If newRules IsNot Nothing Then
                        SetRules(newRules.Name)
                    End If

                End If
            End Using
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
