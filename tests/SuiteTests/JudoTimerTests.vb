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
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f IsNot frm AndAlso f.Owner Is frm Then f.Dispose()
        Next
        frm.Dispose()
    End Sub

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
    ''' inside itself, with the players' names.
    ''' </summary>
    <Fact> Public Sub MainFormStartsAndShowsTheJudoScoreboard()
        Dim board As Form = Assert.Single(frm.MdiChildren)
        Assert.IsType(Of DisplayFormJudo)(board)
        Assert.True(board.Visible)
        Assert.Equal("Player 1", board.Controls.Find("txtLeftPlayerName", True)(0).Text)
        Assert.Equal("Player 2", board.Controls.Find("txtRightPlayerName", True)(0).Text)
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
    ''' The clock's menu sets it through the time dialog and resets it to the rules' time.
    ''' </summary>
    <Fact> Public Sub MatchClockIsSetByTheDialogAndReset()
        UseRules(Of RulesJudoIJFMens)()
        WhenShown("frmSetTime", Sub(dlg)
                                    CType(dlg, frmSetTime).Value = New TimeSpan(0, 1, 30)
                                    dlg.DialogResult = DialogResult.OK
                                End Sub)
        Menu("mnuSetMainTime")
        Assert.Equal("1:30", Board.Helper.MatchTime)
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

End Class
