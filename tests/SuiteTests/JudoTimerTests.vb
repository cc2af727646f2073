Imports Xunit
Imports System.Reflection
Imports JudoTimer
Imports JudoTimer.Messaging

''' <summary>
''' Each test opens the timer's main window and works it as a user does: it clicks the
''' scoreboard's controls, presses keys through the window's key handler, picks menu items and
''' answers the dialogs, then reads what the scoreboard shows.
''' </summary>
Public Class JudoTimerTests
    Implements IDisposable

    Private frm As MainForm

    Public Sub New()
        frm = New MainForm()
        frm.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name As String In {"mMainTimer", "mOsaekomiTimer"}
            CType(Field(name), MyTimer).StopTimer()
        Next
        CType(Field("mAnimationTimer"), Timers.Timer).Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f IsNot frm AndAlso f.Owner Is frm Then f.Dispose()
        Next
        ' The window stops listening to the settings and rules; the settings go back to what is stored.
        Dim handler As [Delegate] = [Delegate].CreateDelegate(GetType(ComponentModel.PropertyChangedEventHandler), frm,
            GetType(MainForm).GetMethod("OnSettingsChanged", BindingFlags.NonPublic Or BindingFlags.Instance))
        RemoveHandler Settings.PropertyChanged, CType(handler, ComponentModel.PropertyChangedEventHandler)
        GetType(MainForm).GetProperty("mRules", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, Nothing)
        frm.Dispose()
        Settings.Reload()
    End Sub

    ''' <summary>
    ''' The timer's own settings (My.Settings in the program).
    ''' </summary>
    Private Shared ReadOnly Property Settings As Configuration.ApplicationSettingsBase
        Get
            Return CType(GetType(MainForm).Assembly.GetType("JudoTimer.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        End Get
    End Property

#Region "Helpers"
    ''' <summary>
    ''' A member of the main window; WithEvents members and designer controls are properties.
    ''' </summary>
    Private Function Field(name As String) As Object
        Const flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p As PropertyInfo = GetType(MainForm).GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(frm)
        Return GetType(MainForm).GetField(name, flags).GetValue(frm)
    End Function

    Private Function Run(name As String, ParamArray args() As Object) As Object
        Return GetType(MainForm).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, args)
    End Function

    Private Sub Key(k As Keys)
        Run("MainForm_KeyDown", frm, New KeyEventArgs(k))
    End Sub

    Private Sub Menu(name As String)
        CType(Field(name), ToolStripMenuItem).PerformClick()
    End Sub

    Private ReadOnly Property Board As IDisplayForm
        Get
            Return CType(Field("mMainDisp"), IDisplayForm)
        End Get
    End Property

    Private Function Ctl(name As String) As Control
        Return CType(Board, Form).Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' A mouse click on a scoreboard control, raised as the control itself raises it.
    ''' </summary>
    Private Shared Sub Click(c As Control, Optional button As MouseButtons = MouseButtons.Left, Optional what As String = "OnMouseClick")
        Dim m As MethodInfo = GetType(Control).GetMethod(what, BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(c, {New MouseEventArgs(button, 1, 1, 1, 0)})
    End Sub

    Private ReadOnly Property MainTimer As MyTimer
        Get
            Return CType(Field("mMainTimer"), MyTimer)
        End Get
    End Property

    Private ReadOnly Property HoldTimer As MyTimer
        Get
            Return CType(Field("mOsaekomiTimer"), MyTimer)
        End Get
    End Property

    Private Shared Sub WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 5000)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not cond() AndAlso sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Application.DoEvents()
    End Sub

    Private Shared Function OpenForm(typeName As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = typeName AndAlso f.Visible)
    End Function

    ''' <summary>
    ''' Answers a modal dialog from inside its message loop once it shows.
    ''' </summary>
    Private Shared Sub WhenShown(typeName As String, answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f As Form = OpenForm(typeName)
                               If f IsNot Nothing Then
                                   t.Stop()
                                   answer(f)
                               End If
                           End Sub
        t.Start()
    End Sub

    Private Shared Sub Check(f As Form, name As String)
        CType(f.Controls.Find(name, True)(0), RadioButton).Checked = True
    End Sub

    Private Sub UseRules(Of T As RulesBase)()
        Run("SetRules", RulesBase.GetInstance(Of T)().Name)
        Application.DoEvents()
    End Sub
#End Region

    ''' <summary>
    ''' The main window builds its scoreboard from the settings (IJF judo by default) and shows it
    ''' inside itself, with the players' names and the match time.
    ''' </summary>
    <Fact> Public Sub MainFormStartsAndShowsTheJudoScoreboard()
        Dim board As Form = Assert.Single(frm.MdiChildren)
        Assert.IsType(Of DisplayFormJudo)(board)
        Assert.True(board.Visible)
        Assert.Equal("Player 1", board.Controls.Find("txtLeftPlayerName", True)(0).Text)
        Assert.Equal("Player 2", board.Controls.Find("txtRightPlayerName", True)(0).Text)
        Assert.Equal("5:00", Me.Board.Helper.MatchTime)
    End Sub

    ''' <summary>
    ''' A left click on the clock starts it (hajime), Enter stops it (matte), and the clock counts
    ''' down from the rules' match time.
    ''' </summary>
    <Fact> Public Sub MatchClockStartsByClickAndStopsByEnter()
        UseRules(Of RulesJudoIJFMens)()
        Assert.Equal("5:00", Board.Helper.MatchTime)
        Click(Ctl("ledMatchTime"), what:="OnMouseDown")
        Assert.True(MainTimer.IsRunning)
        WaitFor(Function() Board.Helper.MatchTime = "4:59")
        Key(Keys.Enter)
        Assert.False(MainTimer.IsRunning)
        Assert.Equal("4:59", Board.Helper.MatchTime)
        Assert.True(CType(Field("btnNextMatch"), Button).Enabled)
    End Sub

    ''' <summary>
    ''' The clock's menu sets it through the time dialog, with minutes and seconds typed over the numbers it
    ''' shows and confirmed by Enter, then by OK, and resets it to the rules' time.
    ''' </summary>
    <Fact> Public Sub MatchClockIsSetByTheDialogAndReset()
        UseRules(Of RulesJudoIJFMens)()
        Dim setTime = Sub(minutes As String, seconds As String, confirm As Action(Of Form))
                          WhenShown("frmSetTime", Sub(dlg)
                                                      dlg.Controls.Find("numMinutes", True)(0).Controls.OfType(Of TextBox).First.Text = minutes
                                                      dlg.Controls.Find("numSeconds", True)(0).Controls.OfType(Of TextBox).First.Text = seconds
                                                      confirm(dlg)
                                                  End Sub)
                          Menu("mnuSetMainTime")
                      End Sub
        setTime("0", "5", Sub(dlg) GetType(Form).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dlg, {Keys.Enter}))
        Assert.Equal("0:05", Board.Helper.MatchTime)
        setTime("2", "7", Sub(dlg) CType(dlg.Controls.Find("btnOK", True)(0), Button).PerformClick())
        Assert.Equal("2:07", Board.Helper.MatchTime)
        Menu("mnuMainTimeReset")
        Assert.Equal("5:00", Board.Helper.MatchTime)
    End Sub

    ''' <summary>
    ''' When the time runs out the clock shows 0:00, the match ends with the buzzer and a tied
    ''' score opens the tie dialog.
    ''' </summary>
    <Fact> Public Sub MatchClockExpiryEndsTheMatch()
        MainTimer.Length = TimeSpan.FromMilliseconds(300)
        MainTimer.Reset()
        Key(Keys.Enter)
        WaitFor(Function() OpenForm("frmTieMatch") IsNot Nothing)
        Assert.Equal("0:00", Board.Helper.MatchTime)
        Assert.True(CBool(Field("mbMatchOver")))
        Assert.NotNull(OpenForm("frmTieMatch"))
        Assert.True(CType(Field("btnNextMatch"), Button).Enabled)
    End Sub

    ''' <summary>
    ''' A hold started for the left player (NumPad4) while the clock runs gives ippon at the rules'
    ''' ippon time, which ends the match and stops the clock.
    ''' </summary>
    <Fact> Public Sub OsaekomiHeldToIpponTimeAwardsIppon()
        UseRules(Of RulesJudoIJFMens)()
        Key(Keys.Enter)
        Key(Keys.NumPad4)
        Assert.True(HoldTimer.IsRunning)
        Assert.True(frm.mScore(1).Osaekomi)
        Assert.Same(Board.Helper(1).OsaekomiImageNormal, Board.Helper(1).OsaekomiPointer.Image)
        HoldTimer.Value = RulesBase.GetInstance(Of RulesJudoIJFMens)().OsaekomiIpponTime
        WaitFor(Function() frm.mScore(1).Ippon = 1 AndAlso Not MainTimer.IsRunning)
        Assert.Equal(1, frm.mScore(1).Ippon)
        Assert.Equal("1", Ctl("ledLeftIppon").Text)
        Assert.False(MainTimer.IsRunning)
        Assert.False(HoldTimer.IsRunning)
    End Sub

    ''' <summary>
    ''' A hold started with NumPad0 has no holder until the right player's arrow is clicked; toketa
    ''' (NumPad0 again) at waza-ari time shows what the hold earned, and the Decimal key clears the
    ''' hold clock.
    ''' </summary>
    <Fact> Public Sub OsaekomiHolderIsChosenAndToketaShowsTheScore()
        UseRules(Of RulesJudoIJFMens)()
        Key(Keys.Enter)
        Key(Keys.NumPad0)
        Assert.True(HoldTimer.IsRunning)
        Assert.False(frm.mScore(1).Osaekomi Or frm.mScore(2).Osaekomi)
        Click(Ctl("lblRightOsaekomiPointer"))
        Assert.True(frm.mScore(2).Osaekomi)
        HoldTimer.Value = RulesBase.GetInstance(Of RulesJudoIJFMens)().OsaekomiWazaAriTime
        Key(Keys.NumPad0)
        Assert.False(HoldTimer.IsRunning)
        Assert.Equal("Waza-ari", frm.mScore(2).StatusText)
        Assert.Equal("Waza-ari", Ctl("lblRightStatus").Text)
        Key(Keys.Decimal)
        Assert.Equal("", Board.Helper.OsaekomiTime)
    End Sub

    ''' <summary>
    ''' A hold that reaches ippon time with no holder asks who held, and the ippon goes to the
    ''' player chosen.
    ''' </summary>
    <Fact> Public Sub UnawardedOsaekomiGivesIpponToTheChosenPlayer()
        UseRules(Of RulesJudoIJFMens)()
        Key(Keys.Enter)
        Key(Keys.NumPad0)
        WhenShown("frmUnawardedOsaekomi", Sub(dlg)
                                              CType(dlg.Controls.Find("btnPlayer2", True)(0), RadioButton).PerformClick()
                                              CType(dlg.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                          End Sub)
        HoldTimer.Value = RulesBase.GetInstance(Of RulesJudoIJFMens)().OsaekomiIpponTime
        WaitFor(Function() frm.mScore(2).Ippon = 1)
        Assert.Equal(1, frm.mScore(2).Ippon)
        Assert.Equal(0, frm.mScore(1).Ippon)
        Assert.False(MainTimer.IsRunning)
        Assert.Null(OpenForm("frmTieMatch"))
    End Sub

    ''' <summary>
    ''' Left clicks on a waza-ari digit add, a right click takes one back; a second waza-ari is
    ''' awasete ippon.
    ''' </summary>
    <Fact> Public Sub ScoresByClickReachAwaseteIppon()
        UseRules(Of RulesJudoIJFMens)()
        Click(Ctl("ledLeftWazaAri"))
        Click(Ctl("ledLeftWazaAri"))
        Assert.Equal("2", Ctl("ledLeftWazaAri").Text)
        Assert.Equal("Waza-ari awasete ippon", Ctl("lblLeftStatus").Text)
        Click(Ctl("ledLeftWazaAri"), MouseButtons.Right)
        Assert.Equal(1, frm.mScore(1).WazaAri)
        Click(Ctl("ledRightYuko"))
        Assert.Equal("1", Ctl("ledRightYuko").Text)
    End Sub

    ''' <summary>
    ''' The shido key (K for the right player) lights one shido lamp a press; the rules' count of
    ''' shidos is hansoku-make, which the opponent wins.
    ''' </summary>
    <Fact> Public Sub ShidosByKeyEndInHansokuMake()
        UseRules(Of RulesJudoIJFMens)()
        Key(Keys.K)
        Assert.Equal(1, frm.mScore(2).Shido)
        Assert.NotEqual(CType(Ctl("lblRightShido1"), Label).ImageIndex, CType(Ctl("lblRightShido2"), Label).ImageIndex)
        For i As Integer = 2 To RulesBase.GetInstance(Of RulesJudoIJFMens)().NumberOfShidosForHansakuMake
            Key(Keys.K)
        Next
        Assert.Equal(Score.eStatus.HansokuMake4Shidos, frm.mScore(2).Status)
        Assert.Equal(Score.eStatus.HansokuGachi, frm.mScore(1).Status)
    End Sub

    ''' <summary>
    ''' Under rules where ippon stops the clock, the ippon key stops a running clock.
    ''' </summary>
    <Fact> Public Sub IpponByKeyStopsTheClock()
        UseRules(Of RulesJudoIJFMens)()
        Dim rules As New RulesMetaData(RulesBase.GetInstance(Of RulesJudoIJFMens)())
        rules.Scores09_IpponStopsClock = True
        Try
            Key(Keys.Enter)
            Key(Keys.D7)
            Assert.Equal(1, frm.mScore(2).Ippon)
            Assert.False(MainTimer.IsRunning)
        Finally
            rules.Scores09_IpponStopsClock = False
        End Try
    End Sub

    ''' <summary>
    ''' The point buttons of the jiu-jitsu board add their number of points, and win by submission
    ''' gives the ippon.
    ''' </summary>
    <Fact> Public Sub ScoresByButtonOnTheJiuJitsuBoard()
        UseRules(Of RulesJiuJitsuBJJ)()
        Assert.IsType(Of DisplayFormJiuJitsu)(Board)
        Click(Ctl("btnLeft3Point"))
        Assert.Equal(3, frm.mScore(1).Points)
        Assert.Equal("3", Ctl("ledLeftPoints").Text.Trim())
        Click(Ctl("btnRightWinBySubmission"))
        Assert.Equal(1, frm.mScore(2).Ippon)
    End Sub

    ''' <summary>
    ''' Choosing hansoku for the left player in the status box gives the right player ijo, and both
    ''' show on the board.
    ''' </summary>
    <Fact> Public Sub PlayerStatusHansokuGivesTheOpponentIjo()
        Dim left As ComboBox = CType(Field("cboLeftPlayerStatus"), ComboBox)
        Dim right As ComboBox = CType(Field("cboRightPlayerStatus"), ComboBox)
        left.SelectedItem = left.Items.Cast(Of MainForm.ScoreStatusItem).First(Function(it) it.Status = Score.eStatus.HansokuMake4Shidos)
        Assert.Equal(Score.eStatus.HansokuMake4Shidos, frm.mScore(1).Status)
        Assert.Equal(Score.eStatus.Ijo, frm.mScore(2).Status)
        Assert.Equal(Score.eStatus.Ijo, CType(right.SelectedItem, MainForm.ScoreStatusItem).Status)
        Assert.Equal(frm.mScore(2).StatusText, Ctl("lblRightStatus").Text)
    End Sub

    ''' <summary>
    ''' Ends the match by letting a short clock run out with the score tied, and answers the tie
    ''' dialog with the given choice.
    ''' </summary>
    Private Sub EndTiedMatch(choice As String)
        MainTimer.Length = TimeSpan.FromMilliseconds(200)
        MainTimer.Reset()
        Key(Keys.Enter)
        WaitFor(Function() OpenForm("frmTieMatch") IsNot Nothing)
        Dim tie As Form = OpenForm("frmTieMatch")
        Check(tie, choice)
        CType(tie.Controls.Find("btnOK", True)(0), Button).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A tie at the end of time goes to golden score (the rules' tie-break time on a gold board),
    ''' to a winner, to a draw or to the next round, as chosen in the tie dialog.
    ''' </summary>
    <Theory>
    <InlineData("btnGoldenScore")>
    <InlineData("btnPlayer1Wins")>
    <InlineData("btnDraw")>
    <InlineData("btnNextRound")>
    Public Sub TieMatchIsResolvedAsChosen(choice As String)
        UseRules(Of RulesJudoIJFMens)()
        Dim rules As New RulesMetaData(RulesBase.GetInstance(Of RulesJudoIJFMens)())
        rules.Misc07_NumberOfRounds = If(choice = "btnNextRound", 2, 1)
        Try
            EndTiedMatch(choice)
            Select Case choice
                Case "btnGoldenScore"
                    Assert.True(CBool(Field("mbGoldenScoreRound")))
                    Assert.Equal("3:00", Board.Helper.MatchTime)
                    Dim boardForm As Form = CType(Board, Form)
                    boardForm.Refresh()
                    Dim centre As Color = CType(boardForm.BackgroundImage, Bitmap).GetPixel(boardForm.Width \ 2, boardForm.Height - 5)
                    Assert.True(centre.R > 100 AndAlso centre.G > 80, "gold background")
                Case "btnPlayer1Wins"
                    Assert.Equal(Score.eStatus.Win, frm.mScore(1).Status)
                Case "btnDraw"
                    Assert.Equal(Score.eStatus.HikiWake, frm.mScore(1).Status)
                    Assert.Equal(Score.eStatus.HikiWake, frm.mScore(2).Status)
                Case "btnNextRound"
                    Assert.Equal(2, Board.Helper.Round)
                    Assert.Equal("5:00", Board.Helper.MatchTime)
            End Select
        Finally
            rules.Misc07_NumberOfRounds = 1
        End Try
    End Sub

    ''' <summary>
    ''' Next Match after a decided match clears the scores, statuses and clock for the next one.
    ''' </summary>
    <Fact> Public Sub NextMatchClearsTheBoard()
        UseRules(Of RulesJudoIJFMens)()
        Key(Keys.D1)
        Key(Keys.S)
        Assert.Equal("1", Ctl("ledLeftIppon").Text)
        CType(Field("btnNextMatch"), Button).PerformClick()
        Assert.Equal(0, frm.mScore(1).Ippon)
        Assert.Equal(0, frm.mScore(1).Shido)
        Assert.Equal(" ", Ctl("ledLeftIppon").Text)
        Assert.Equal("5:00", Board.Helper.MatchTime)
    End Sub

    ''' <summary>
    ''' The Rules menu lists the rule sets by family; picking one changes the rules, the board and
    ''' the clock, and is remembered in the settings.
    ''' </summary>
    <Fact> Public Sub RulesAreChosenFromTheMenu()
        Dim mnuPresets As ToolStripMenuItem = CType(Field("mnuPresets"), ToolStripMenuItem)
        Run("mnuPresets_DropDownOpening", mnuPresets, EventArgs.Empty)
        Dim all As IEnumerable(Of ToolStripMenuItem) = CType(Field("mnuRules"), ToolStripMenuItem).DropDownItems.OfType(Of ToolStripMenuItem)
        all = all.Concat(all.SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)))
        Dim sambo As ToolStripMenuItem = all.First(Function(m) TypeOf m.Tag Is RulesSambo)
        sambo.PerformClick()
        Assert.IsType(Of DisplayFormSambo)(Board)
        Assert.Equal(RulesBase.GetInstance(Of RulesSambo)().Name, Settings("Score_Rules"))
        Assert.Equal(RulesBase.GetInstance(Of RulesSambo)().MatchTime, MainTimer.Value)
    End Sub

    ''' <summary>
    ''' The match time and osaekomi presets change the rules in use; the clock shows the new time
    ''' and the menus tick the chosen preset.
    ''' </summary>
    <Fact> Public Sub PresetsSetMatchAndOsaekomiTimes()
        UseRules(Of RulesJudoIJFMens)()
        Dim rules As RulesBase = RulesBase.GetInstance(Of RulesJudoIJFMens)()
        Dim times() As TimeSpan = {rules.MatchTime, rules.OsaekomiYukoTime, rules.OsaekomiWazaAriTime, rules.OsaekomiIpponTime}
        Try
            Dim item3 As ToolStripMenuItem = CType(Field("mnuPresetMatchTimes"), ToolStripMenuItem).DropDownItems.OfType(Of ToolStripMenuItem).First(Function(m) CStr(m.Tag) = "3:00")
            item3.PerformClick()
            Assert.Equal("3:00", Board.Helper.MatchTime)
            Dim hold As ToolStripMenuItem = CType(Field("mnuOsaekomi_10_20"), ToolStripMenuItem)
            hold.PerformClick()
            Assert.Equal(TimeSpan.FromSeconds(CInt(CStr(hold.Tag).Split("/"c)(2))), rules.OsaekomiIpponTime)
            Run("mnuPresets_DropDownOpening", Field("mnuPresets"), EventArgs.Empty)
            Assert.True(item3.Checked)
            Assert.True(hold.Checked)
        Finally
            rules.MatchTime = times(0)
            rules.OsaekomiYukoTime = times(1)
            rules.OsaekomiWazaAriTime = times(2)
            rules.OsaekomiIpponTime = times(3)
        End Try
    End Sub

    ''' <summary>
    ''' Restrictions offered by the rules show as a banner on the board: "No chokes or arm locks".
    ''' </summary>
    <Fact> Public Sub RestrictionsShowOnTheBoard()
        UseRules(Of RulesJiuJitsuBJJ)()
        Dim chokes As ToolStripMenuItem = CType(Field("NoChokesToolStripMenuItem"), ToolStripMenuItem)
        Assert.True(chokes.Visible OrElse Not chokes.Owner.Visible)
        chokes.Checked = True
        CType(Field("NoArmLocksToolStripMenuItem"), ToolStripMenuItem).Checked = True
        Assert.Equal("No chokes or arm locks", Board.Helper.RestrictionsText.ToLowerInvariant().Replace("no ", "No "))
    End Sub

    ''' <summary>
    ''' Each layout a rule set names gets its own scoreboard.
    ''' </summary>
    <Theory>
    <InlineData(Enums.ScoreSystem.Judo, GetType(DisplayFormJudo))>
    <InlineData(Enums.ScoreSystem.JiuJitsu, GetType(DisplayFormJiuJitsu))>
    <InlineData(Enums.ScoreSystem.FreeStyleJudo, GetType(DisplayFormFreestyleJudo))>
    <InlineData(Enums.ScoreSystem.Sambo, GetType(DisplayFormSambo))>
    <InlineData(Enums.ScoreSystem.TomikiAkido, GetType(DisplayFormAkido))>
    <InlineData(Enums.ScoreSystem.JiuJitsu_JJIF, GetType(DisplayFormJiuJitsu_JJIF))>
    Public Sub EachLayoutGetsItsScoreboard(layout As Enums.ScoreSystem, board As Type)
        Dim rules As RulesBase = RulesBase.GetInstance(Of RulesJudoAAU2010)()
        Dim old As Enums.ScoreSystem = rules.Layout
        rules.Layout = layout
        Try
            Run("SetRules", rules.Name)
            Application.DoEvents()
            Dim shown As Form = Assert.Single(frm.MdiChildren)
            Assert.IsType(board, shown)
            Assert.True(shown.Visible)
            Key(Keys.D7)
            Assert.Equal("Player 2", shown.Controls.Find("txtRightPlayerName", True)(0).Text)
            ' The names, the point totals and the clock lie inside their rows of the board, where they are
            ' seen (the design lets the digit boxes pass their row's edges by a few pixels).
            For Each name As String In {"txtLeftPlayerName", "txtRightPlayerName", "P1Total", "P2Total", "ledTimer"}
                For Each c As Control In shown.Controls.Find(name, True)
                    Assert.True(Rectangle.Inflate(c.Parent.ClientRectangle, 8, 8).Contains(c.Bounds), name & " " & c.Bounds.ToString)
                Next
            Next
        Finally
            rules.Layout = old
        End Try
    End Sub

    ''' <summary>
    ''' File > Messenger with no tournament manager connected: a line typed and Enter sends nothing and
    ''' stays in the box.
    ''' </summary>
    <Fact> Public Sub MessengerWithoutAManagerSendsNothing()
        Menu("mnuMessenger")
        Dim chat As frmChat = CType(OpenForm("frmChat"), frmChat)
        chat.txtEntry.Text = "Mat 1 needs a referee"
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chat.txtEntry, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("Mat 1 needs a referee", chat.txtEntry.Text)
    End Sub

    ''' <summary>
    ''' A name typed on the board is the player's name, on the second display too; while typing,
    ''' the shortcut keys do not score.
    ''' </summary>
    <Fact> Public Sub PlayerNamesAreTypedOnTheBoard()
        Dim name As TextBox = CType(Ctl("txtLeftPlayerName"), TextBox)
        name.Focus()
        Application.DoEvents()
        name.Text = "Kano"
        Key(Keys.D1)
        Assert.Equal("Kano", frm.mScore(1).Name)
        Assert.Equal(0, frm.mScore(1).Ippon)
        Dim second As IDisplayForm = CType(Field("mSecondDisp"), IDisplayForm)
        Assert.Equal("Kano", second.Helper.PlayerName(1))
    End Sub

    ''' <summary>
    ''' Second Display opens the size and position window over the second board, which shows the
    ''' score so far with player 1 on the right: a width typed
    ''' there keeps the 4:3 aspect, Apply shows the board, the margins shift its layout and Close
    ''' hides it again.
    ''' </summary>
    <Fact> Public Sub SecondDisplayOpensSizesAndCloses()
        Settings("Display_2ndDispAspect") = "4:3"
        Key(Keys.D2)
        Menu("mnuOpen2ndDisplay")
        Dim sizePos As Form = OpenForm("frmWindowSizePos")
        Dim second As Form = CType(Field("mSecondDisp"), Form)
        CType(sizePos.Controls.Find("numWidth", True)(0), NumericUpDown).Value = 640
        Assert.Equal(480, CInt(CType(sizePos.Controls.Find("numHeight", True)(0), NumericUpDown).Value))
        CType(sizePos.Controls.Find("btnApply", True)(0), Button).PerformClick()
        Application.DoEvents()
        Assert.True(second.Visible)
        Assert.Equal(New Size(640, 480), second.Size)
        Assert.Equal("1", second.Controls.Find("ledRightWazaAri", True)(0).Text)
        Assert.Equal("Player 1", second.Controls.Find("txtRightPlayerName", True)(0).Text)
        Dim clock As Control = second.Controls.Find("ledMatchTime", True)(0)
        Dim top As Integer = clock.Top
        Settings("Display_2ndDispMargin_Top") = 60
        Assert.True(clock.Top > top)
        Menu("mnuClose2ndDisplay")
        Assert.False(second.Visible)
    End Sub

    ''' <summary>
    ''' Preferences take effect at once: a player colour recolours the board, a key assigned to a
    ''' task does it, a chosen logo shows, and the sounds play from the chosen or shipped files.
    ''' </summary>
    <Fact> Public Sub PreferencesAreApplied()
        UseRules(Of RulesJudoIJFMens)()
        Settings("Color_Player1") = Color.DarkRed
        Assert.Equal(Color.DarkRed, Board.Helper(1).BackgroundColor)
        Settings("Keyboard_Player1WazaAriUp") = Keys.F9
        Key(Keys.F9)
        Assert.Equal(1, frm.mScore(1).WazaAri)
        Dim logo As String = IO.Path.Combine(IO.Path.GetTempPath(), "jt-logo.png")
        Using bmp As New Bitmap(8, 8)
            bmp.Save(logo, Imaging.ImageFormat.Png)
        End Using
        Settings("LogoFile") = logo
        Assert.NotNull(Board.Helper.Logo)
        Dim buzzer As String = SettingsMetaData.GetSoundFileName(JudoTimer.Common.SoundID.EndOfMatch)
        Assert.True(IO.File.Exists(buzzer))
        Settings("Sound_OsaekomiWazaAri") = buzzer
        Assert.Equal(buzzer, SettingsMetaData.GetSoundFileName(JudoTimer.Common.SoundID.OsaekomiWazaAri))
        Assert.True(JudoTimer.Common.PlaySound(buzzer, IntPtr.Zero, &H20001))
    End Sub

    ''' <summary>
    ''' The keys captured in the preferences are shown with their modifiers.
    ''' </summary>
    <Fact> Public Sub PreferencesCaptureAKey()
        Using prefs As New frmPrefs()
            Dim box As TextBox = CType(prefs.Controls.Find("txtKeyPreview", True)(0), TextBox)
            Dim e As New KeyEventArgs(Keys.F9 Or Keys.Control)
            GetType(frmPrefs).GetMethod("txtKeyPreview_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(prefs, {box, e})
            Assert.True(e.SuppressKeyPress)
            Assert.StartsWith((Keys.F9 Or Keys.Control).ToString(), box.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Help > About shows the program's name and version.
    ''' </summary>
    <Fact> Public Sub AboutShowsTheProgram()
        Menu("mnuAbout")
        Application.DoEvents()
        Dim about As Form = OpenForm("frmAbout")
        Assert.Contains("Judo Timer", about.Controls.Find("lblProductName", True)(0).Text)
        Assert.StartsWith("Version ", about.Controls.Find("lblVersion", True)(0).Text)
    End Sub

    ''' <summary>
    ''' Answers the file dialog (Mono's own window) with a file name.
    ''' </summary>
    Private Shared Sub AnswerFileDialog(file As String)
        ' Mono's dialog opens on the desktop folder and, where a new machine has none, stops at a message box saying so.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        WhenShown("DialogForm", Sub(dlg)
                                    Dim all As New List(Of Control)
                                    Dim walk As Action(Of Control) = Sub(c)
                                                                         all.Add(c)
                                                                         For Each child As Control In c.Controls
                                                                             walk(child)
                                                                         Next
                                                                     End Sub
                                    walk(dlg)
                                    all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                    all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open").PerformClick()
                                End Sub)
    End Sub

    ''' <summary>
    ''' Exported preferences, imported again, bring back the colours and rules they held.
    ''' </summary>
    <Fact> Public Sub PreferencesAreExportedAndImported()
        UseRules(Of RulesJudoIJFMens)()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "jt-test.Scoreboard.xml")
        IO.File.Delete(file)
        AnswerFileDialog(file)
        Menu("ExportPreferencesToolStripMenuItem")
        Assert.True(IO.File.Exists(file))
        Settings("Color_Player1") = Color.Green
        UseRules(Of RulesSambo)()
        AnswerFileDialog(file)
        Menu("ImportPreferencesToolStripMenuItem")
        Assert.Equal(Color.RoyalBlue.ToArgb(), Board.Helper(1).BackgroundColor.ToArgb())
        Assert.IsType(Of DisplayFormJudo)(Board)
    End Sub

    ''' <summary>
    ''' Matte during a hold freezes it (sono-mama) and hajime resumes it; under sambo rules the
    ''' holder gets 2 points at waza-ari time and 2 more at ippon time, where the hold ends.
    ''' </summary>
    <Fact> Public Sub OsaekomiSonoMamaResumesAndSamboHoldScoresPoints()
        UseRules(Of RulesSambo)()
        Key(Keys.Enter)
        Key(Keys.NumPad6)
        Key(Keys.Enter)
        Assert.False(HoldTimer.IsRunning)
        Assert.True(CBool(Field("mbSonoMama")))
        Key(Keys.Enter)
        Assert.True(HoldTimer.IsRunning)
        Dim rules As RulesBase = RulesBase.GetInstance(Of RulesSambo)()
        HoldTimer.Value = rules.OsaekomiWazaAriTime
        WaitFor(Function() frm.mScore(2).Points = 2)
        Assert.Equal("2", Ctl("ledRightPoints").Text.Trim())
        HoldTimer.Value = rules.OsaekomiIpponTime
        WaitFor(Function() Not HoldTimer.IsRunning)
        Assert.Equal(4, frm.mScore(2).Points)
        Assert.Equal(0, frm.mScore(1).Points)
    End Sub

    ''' <summary>
    ''' On the aikido board a click on a tsuki-ari digit scores it, as does a tsuki-ari key set in the
    ''' key grid, and a click on the T gives that player the tanto, shown by the T's reversed colours.
    ''' </summary>
    <Fact> Public Sub AikidoTsukiAriAndTanto()
        UseRules(Of RulesTomikiAkido)()
        Click(Ctl("ledRightTsukiAri"))
        Assert.Equal("1", Ctl("ledRightTsukiAri").Text)
        Dim keyGrid As New KeyboardSettingsWrapper()
        keyGrid.Keyboard_Player1_30TsukiAriUp = Keys.T
        Key(Keys.T)
        Assert.Equal("1", Ctl("ledLeftTsukiAri").Text)
        Click(Ctl("lblLeftTsukiAri"))
        Click(Ctl("lblRightTsukiAri"))
        Assert.False(frm.mScore(1).HasTanto)
        Assert.True(frm.mScore(2).HasTanto)
        Assert.Equal(Board.Helper(2).BackgroundColor, Ctl("lblRightTsukiAri").ForeColor)
        Assert.Equal(Board.Helper(1).BackgroundColor, Ctl("lblLeftTsukiAri").BackColor)
    End Sub

    ''' <summary>
    ''' With the network turned on, the timer gets the fight on its mat from FightManager. When FightManager closes and
    ''' starts again on its port, the timer's next call fails on the dropped connection, and it connects again by itself
    ''' and gets the new fight.
    ''' </summary>
    <Fact> Public Sub TimerReconnectsAfterTheManagerRestarts()
        NetworkTests.Master()
        Dim port = FightManager.My.MySettings.Default.ServerPort
        Dim onTheMat = Function() CType(Field("mCurrentFight"), Fight)?.ID = FightManager.sManager(1)
        Settings("ManagerHost") = "localhost"
        Settings("ManagerPort") = port
        Settings("NetworkEnabled") = True
        WaitFor(onTheMat, 30000)
        Assert.True(onTheMat())
        ' FightManager closes (its service drops the connection) and starts again; the timer then asks for the match.
        CType(GetType(FightManager.Manager).GetField("mServiceHost", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(FightManager.sManager), ServiceModel.ServiceHost).Abort()
        NetworkTests.Master(port)
        CType(Field("mnuNetworkGetCurrentMatch"), ToolStripMenuItem).PerformClick()
        WaitFor(onTheMat, 30000)
        Assert.True(onTheMat())
    End Sub

    ''' <summary>
    ''' A sambo hold started with no holder passes waza-ari time; once the holder is chosen, the
    ''' holder gets the 2 points.
    ''' </summary>
    <Fact> Public Sub SamboHoldWithoutAHolderScoresOnceTheHolderIsChosen()
        UseRules(Of RulesSambo)()
        Key(Keys.Enter)
        Key(Keys.NumPad0)
        Dim wazaAri As TimeSpan = RulesBase.GetInstance(Of RulesSambo)().OsaekomiWazaAriTime
        HoldTimer.Value = wazaAri
        WaitFor(Function() Board.Helper.OsaekomiTime = wazaAri.Seconds.ToString())
        Click(Ctl("lblRightOsaekomiPointer"))
        WaitFor(Function() frm.mScore(2).Points = 2)
        Assert.Equal(2, frm.mScore(2).Points)
    End Sub

    ''' <summary>
    ''' After matte during a hold (sono-mama) past waza-ari time, the hold clock's menu item that
    ''' awards the score and clears gives the holder the waza-ari.
    ''' </summary>
    <Fact> Public Sub HoldClockMenuAwardsTheScoreAndClears()
        UseRules(Of RulesJudoIJFMens)()
        Key(Keys.Enter)
        Key(Keys.NumPad6)
        HoldTimer.Value = RulesBase.GetInstance(Of RulesJudoIJFMens)().OsaekomiWazaAriTime
        Key(Keys.Enter)
        Click(Ctl("ledOsaekomiTime"), MouseButtons.Right, "OnMouseDown")
        Menu("mnuClearOsaekomiTimer")
        Assert.Equal(1, frm.mScore(2).WazaAri)
        Assert.Equal("1", Ctl("ledRightWazaAri").Text)
        Assert.Equal("", Board.Helper.OsaekomiTime)
    End Sub

    ''' <summary>
    ''' A second display height raised to the box's maximum at 16:9 stops at the widest width
    ''' allowed, keeping the aspect.
    ''' </summary>
    <Fact> Public Sub SecondDisplayHeightStopsAtTheWidestWidth()
        Settings("Display_2ndDispAspect") = "16:9"
        Menu("mnuOpen2ndDisplay")
        Dim sizePos As Form = OpenForm("frmWindowSizePos")
        Dim width As NumericUpDown = CType(sizePos.Controls.Find("numWidth", True)(0), NumericUpDown)
        Dim height As NumericUpDown = CType(sizePos.Controls.Find("numHeight", True)(0), NumericUpDown)
        height.Value = height.Maximum
        Assert.Equal(width.Maximum, width.Value)
        Assert.Equal(CInt(width.Maximum * 9 / 16), CInt(height.Value))
    End Sub

End Class
