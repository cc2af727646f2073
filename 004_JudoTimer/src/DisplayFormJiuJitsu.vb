' Runs a Windows Forms scoreboard for jiu-jitsu matches. It groups each side's controls into a
' PlayerDisplay and hands both, with the image lists and match clock, to a DisplayFormHelper that
' does most of the display work. The helper's events are re-raised with this form as sender, while
' the form's own point and submission buttons raise PlayerControlClick directly. The constructor
' must fill both displays and create the helper before calling SetLanguage, which goes through the
' helper.
Imports JudoTimer.Messaging

Public Class DisplayFormJiuJitsu
    Inherits Form
    Implements IDisplayForm

    ''' <summary>
    ''' Starts as JiuJitsu; the ScoreSystem setter can store any value, and this form reads the
    ''' field only in that property's getter.
    ''' </summary>
    Dim mScoreSystem As Enums.ScoreSystem = Enums.ScoreSystem.JiuJitsu

    WithEvents mHelper As DisplayFormHelper

    Public Event PlayerNameChanged(sender As Object, e As PlayerNameChangedEventArgs) Implements IDisplayForm.PlayerNameChanged
    Public Event PlayerControlClick(sender As Object, e As PlayerControlClickEventArgs) Implements IDisplayForm.PlayerControlClick
    Public Event PlayerNameFocus(sender As Object, e As PlayerNameFocusEventArgs) Implements IDisplayForm.PlayerNameFocus

    ''' <summary>
    ''' Each PlayerDisplay holds references to one side's panel, name box, labels and LEDs, so the
    ''' helper can drive either side the same way.
    ''' </summary>
    Dim mLeftPlayerDisp As PlayerDisplay = New PlayerDisplay()
    Dim mRightPlayerDisp As PlayerDisplay = New PlayerDisplay()

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        DoubleBuffered = True

        ' Both displays are filled before the helper is constructed, so the helper receives
        ' complete control sets.
        mLeftPlayerDisp.ScorePanel = pnlLeftScore
        mLeftPlayerDisp.PlayerName = txtLeftPlayerName
        mLeftPlayerDisp.ShidoLabel = lblLeftShido
        mLeftPlayerDisp.StatusLabel = lblLeftStatus
        mLeftPlayerDisp.ledPoints = ledLeftPoints
        mLeftPlayerDisp.ledAdv = ledLeftAdv
        mLeftPlayerDisp.ledShido1 = lblLeftShido1
        mLeftPlayerDisp.ledShido2 = lblLeftShido2
        mLeftPlayerDisp.ledShido3 = lblLeftShido3
        mLeftPlayerDisp.ledShido4 = lblLeftShido4
        mLeftPlayerDisp.lblAdv = lblLeftAdv

        mRightPlayerDisp.ScorePanel = pnlRightScore
        mRightPlayerDisp.PlayerName = txtRightPlayerName
        mRightPlayerDisp.ShidoLabel = lblRightShido
        mRightPlayerDisp.StatusLabel = lblRightStatus
        mRightPlayerDisp.ledPoints = ledRightPonts
        mRightPlayerDisp.ledAdv = ledRightAdv
        mRightPlayerDisp.ledShido1 = lblRightShido1
        mRightPlayerDisp.ledShido2 = lblRightShido2
        mRightPlayerDisp.ledShido3 = lblRightShido3
        mRightPlayerDisp.ledShido4 = lblRightShido4
        mRightPlayerDisp.lblAdv = lblRightAdv

        ' The helper must exist before SetLanguage runs, because SetLanguage only forwards to
        ' mHelper and would hit a null reference otherwise.
        mHelper = New DisplayFormHelper(Me, ImageList1, ImageList2,
            mLeftPlayerDisp, mRightPlayerDisp, ledMatchTime)
        ' The round LED is passed as a property after construction rather than through the
        ' constructor.
        mHelper.ledRound = ledRound
        SetLanguage()
        '***needed to paint the label text vs an image
        lblRightShido.Text = "PEN"
        lblLeftShido.Text = "PEN"
    End Sub

    Public ReadOnly Property Helper As DisplayFormHelper Implements IDisplayForm.Helper
        <DebuggerStepThrough()>
        Get
            Return mHelper
        End Get
    End Property

    Public Property ScoreSystem As Enums.ScoreSystem Implements IDisplayForm.ScoreSystem
        Get
            Return mScoreSystem
        End Get
        Set(value As Enums.ScoreSystem)
            mScoreSystem = value
        End Set
    End Property

    Public Function SupportsScoreSystem(sys As Enums.ScoreSystem) As Boolean Implements IDisplayForm.SupportsScoreSystem
        ' Only JiuJitsu is accepted, whatever ScoreSystem has been set to.
        Return (sys = Enums.ScoreSystem.JiuJitsu)
    End Function

    Public Property IsMainDisplay As Boolean Implements IDisplayForm.IsMainDisplay
        Get
            Return mHelper.IsMainDisplay
        End Get
        Set(value As Boolean)
            mHelper.IsMainDisplay = value

            ' The eight point buttons and two submission buttons appear only on the main display,
            ' so secondary displays cannot score.
            btnLeft1Point.Visible = value
            btnLeft2Point.Visible = value
            btnLeft3Point.Visible = value
            btnLeft4Point.Visible = value
            btnRight1Point.Visible = value
            btnRight2Point.Visible = value
            btnRight3Point.Visible = value
            btnRight4Point.Visible = value
            btnLeftWinBySubmission.Visible = value
            btnRightWinBySubmission.Visible = value

            ' The clock's menu is cleared only when the form becomes a secondary display; setting
            ' the value back to True does not restore it.
            If Not value Then
                ledMatchTime.ContextMenuStrip = Nothing
            End If
        End Set
    End Property

    Public Sub SetLanguage() Implements IDisplayForm.SetLanguage
        mHelper.SetLanguage()
    End Sub

    Public Delegate Sub DelegateVoidString(ByVal str As String)

    Private Sub DisplayForm_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        mHelper.PaintBackground(e)
    End Sub

    ''' <summary>
    ''' Re-raising with Me as sender lets listeners see this form rather than the helper as the
    ''' source.
    ''' </summary>
    Private Sub Player_ControlClick(sender As Object, e As PlayerControlClickEventArgs) Handles mHelper.PlayerControlClick
        RaiseEvent PlayerControlClick(Me, e)
    End Sub

    Private Sub Player_PlayerNameChanged(sender As Object, e As PlayerNameChangedEventArgs) Handles mHelper.PlayerNameChanged
        RaiseEvent PlayerNameChanged(Me, e)
    End Sub

    Private Sub Player_PlayerNameFocus(sender As Object, e As PlayerNameFocusEventArgs) Handles mHelper.PlayerNameFocus
        RaiseEvent PlayerNameFocus(Me, e)
    End Sub

    ''' <summary>
    ''' All eight point buttons share this handler, which works out the side and the count from the
    ''' clicked control.
    ''' </summary>
    Private Sub btnLeft1Point_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnRight1Point.MouseClick, btnRight2Point.MouseClick,
      btnRight3Point.MouseClick, btnRight4Point.MouseClick, btnLeft1Point.MouseClick, btnLeft2Point.MouseClick, btnLeft3Point.MouseClick, btnLeft4Point.MouseClick

        Dim playerNum As Integer
        ' The side is taken from the control name, so any button whose name lacks "Left" scores
        ' for the right player.
        If CType(sender, Control).Name.Contains("Left") Then
            playerNum = mLeftPlayerDisp.PlayerNum
        Else
            playerNum = mRightPlayerDisp.PlayerNum
        End If

        ' The Tag holds the point count, and one Score event is raised per point; a Tag of 3 sends
        ' three separate Score clicks for that player.
        For i As Integer = 1 To CInt(CType(sender, Control).Tag)
            RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(playerNum, Common.ControlID.Score, e))
        Next
    End Sub

    Private Sub btnLeftWinBySubmission_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnLeftWinBySubmission.MouseClick, btnRightWinBySubmission.MouseClick
        Dim playerNum As Integer
        If CType(sender, Control).Name.Contains("Left") Then
            playerNum = mLeftPlayerDisp.PlayerNum
        Else
            playerNum = mRightPlayerDisp.PlayerNum
        End If

        ' A submission win is reported as a single Ippon event for the chosen player.
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(playerNum, Common.ControlID.Ippon, e))
    End Sub

    ''' <summary>
    ''' The penalty labels are reset to text before the helper applies the new rules, as in the
    ''' constructor.
    ''' </summary>
    Public Sub OnRulesChanged(rules As RulesBase) Implements IDisplayForm.OnRulesChanged
        '***needed to paint the label text vs an image
        lblRightShido.Text = "PEN"
        lblLeftShido.Text = "PEN"
        mHelper.OnRulesChanged(rules)

    End Sub
End Class
