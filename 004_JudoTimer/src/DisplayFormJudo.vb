' Runs a judo scoreboard window behind the IDisplayForm contract. The constructor collects each
' side's score, shido, status and osaekomi controls into a left and a right PlayerDisplay. It
' hands those, together with the image lists and the match-time LED, to a DisplayFormHelper, which
' does the language, rules and background work. Events raised by the helper are raised again from
' the form itself. The helper must exist before SetLanguage or any property that reads mHelper is
' used.
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.Enums

Public Class DisplayFormJudo
    Implements IDisplayForm

    Public Event PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs) Implements IDisplayForm.PlayerNameChanged
    Public Event PlayerControlClick(ByVal sender As System.Object, ByVal e As PlayerControlClickEventArgs) Implements IDisplayForm.PlayerControlClick
    Public Event PlayerNameFocus(ByVal sender As Object, ByVal e As PlayerNameFocusEventArgs) Implements IDisplayForm.PlayerNameFocus

    ''' <summary>
    ''' Starts as Judo; the setter below stores any value without checking it against
    ''' SupportsScoreSystem.
    ''' </summary>
    Private mScoreSystem As ScoreSystem = Enums.ScoreSystem.Judo
    Dim mLeftPlayerDisp As New PlayerDisplay
    Dim mRightPlayerDisp As New PlayerDisplay

    Private WithEvents mHelper As DisplayFormHelper

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Double buffering cuts flicker when the LEDs and labels are redrawn often.
        Me.DoubleBuffered = True

        ' Add any initialization after the InitializeComponent() call.
        mLeftPlayerDisp.ScorePanel = pnlLeftScore
        mLeftPlayerDisp.PlayerName = txtLeftPlayerName
        mLeftPlayerDisp.ShidoLabel = lblLeftShido
        mLeftPlayerDisp.StatusLabel = lblLeftStatus
        mLeftPlayerDisp.ledIppon = ledLeftIppon
        mLeftPlayerDisp.ledYuko = ledLeftYuko
        mLeftPlayerDisp.ledWazaAri = ledLeftWazaAri
        mLeftPlayerDisp.ledShido1 = lblLeftShido1
        mLeftPlayerDisp.ledShido2 = lblLeftShido2
        mLeftPlayerDisp.ledShido3 = lblLeftShido3
        mLeftPlayerDisp.OsaekomiPointer = lblLeftOsaekomiPointer
        mLeftPlayerDisp.lblIppon = lblLeftIppon
        mLeftPlayerDisp.lblWazaAri = lblLeftWazaAri
        mLeftPlayerDisp.lblYuko = lblLeftYuko

        mRightPlayerDisp.ScorePanel = pnlRightScore
        mRightPlayerDisp.PlayerName = txtRightPlayerName
        mRightPlayerDisp.ShidoLabel = lblRightShido
        mRightPlayerDisp.StatusLabel = lblRightStatus
        mRightPlayerDisp.ledIppon = ledRightIppon
        mRightPlayerDisp.ledYuko = ledRightYuko
        mRightPlayerDisp.ledWazaAri = ledRightWazaAri
        mRightPlayerDisp.ledShido1 = lblRightShido1
        mRightPlayerDisp.ledShido2 = lblRightShido2
        mRightPlayerDisp.ledShido3 = lblRightShido3
        mRightPlayerDisp.OsaekomiPointer = lblRightOsaekomiPointer
        mRightPlayerDisp.lblIppon = lblRightIppon
        mRightPlayerDisp.lblWazaAri = lblRightWazaAri
        mRightPlayerDisp.lblYuko = lblRightYuko

        ' Both PlayerDisplay objects are fully filled before the helper receives them, so it gets
        ' complete control sets for both sides.
        mHelper = New DisplayFormHelper(Me, ImageList1, ImageList2, mLeftPlayerDisp, mRightPlayerDisp, ledMatchTime)
        mHelper.SetOsaekomiControls(ledOsaekomiTime, lblOsaekomiTime, lblOsaekomiScore, tmrIndOsaekomiAlt)
        ' SetLanguage calls into mHelper, so it has to come after the helper is created above.
        SetLanguage()

    End Sub

    Public ReadOnly Property Helper As DisplayFormHelper Implements IDisplayForm.Helper
        <System.Diagnostics.DebuggerStepThrough()>
        Get
            Return mHelper
        End Get
    End Property

    ''' <summary>
    ''' Holds no state of its own; reads and writes pass straight through to the helper.
    ''' </summary>
    Public Property IsMainDisplay As Boolean Implements IDisplayForm.IsMainDisplay
        Get
            Return mHelper.IsMainDisplay
        End Get
        Set(ByVal value As Boolean)
            mHelper.IsMainDisplay = value
        End Set
    End Property

    Public Property ScoreSystem As ScoreSystem Implements IDisplayForm.ScoreSystem
        Get
            Return mScoreSystem
        End Get
        Set(ByVal value As ScoreSystem)
            mScoreSystem = value
        End Set
    End Property

    ''' <summary>
    ''' Only Judo returns true, whatever the current ScoreSystem property holds.
    ''' </summary>
    Public Function SupportsScoreSystem(ByVal sys As ScoreSystem) As Boolean Implements IDisplayForm.SupportsScoreSystem
        Return (sys = Enums.ScoreSystem.Judo)
    End Function

    Public Sub SetLanguage() Implements IDisplayForm.SetLanguage

        ' The helper sets its shared texts first; the single-letter score captions below are
        ' specific to this form.
        mHelper.SetLanguage()

        ' Substring(0, 1) keeps only the first character as the caption, so "Ippon" gives "I". An
        ' empty resource string would throw here.
        lblLeftIppon.Text = My.Resources.Ippon.Substring(0, 1)
        lblLeftWazaAri.Text = My.Resources.WazaAri.Substring(0, 1)
        lblLeftYuko.Text = My.Resources.Yuko.Substring(0, 1)

        lblRightIppon.Text = My.Resources.Ippon.Substring(0, 1)
        lblRightWazaAri.Text = My.Resources.WazaAri.Substring(0, 1)
        lblRightYuko.Text = My.Resources.Yuko.Substring(0, 1)

    End Sub

    Public Sub OnRulesChanged(rules As RulesBase) Implements IDisplayForm.OnRulesChanged
        ' Rule handling is left wholly to the helper; this form keeps no rules state.
        mHelper.OnRulesChanged(rules)
    End Sub

    Private Sub SetPlayerScoreLayout(ByVal pnl As Panel, ByVal lblIppon As Label, ByVal lblWazaAri As Label, ByVal labelYuko As Label, ByVal ledIppon As MyControls.LEDControl, ByVal ledWazaAri As MyControls.LEDControl, ByVal ledYuko As MyControls.LEDControl)

    End Sub

    Private Sub DisplayForm_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The helper draws the whole background on every Paint of the form.
        mHelper.PaintBackground(e)
    End Sub

    Private Sub Player_ControlClick(ByVal sender As System.Object, ByVal e As PlayerControlClickEventArgs) Handles mHelper.PlayerControlClick
        ' Raised again with Me as sender, so subscribers see this form and not the helper; the
        ' event args pass through unchanged.
        RaiseEvent PlayerControlClick(Me, e)
    End Sub

    Private Sub Player_PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs) Handles mHelper.PlayerNameChanged
        RaiseEvent PlayerNameChanged(Me, e)
    End Sub

    Private Sub Player_PlayerNameFocus(ByVal sender As Object, ByVal e As PlayerNameFocusEventArgs) Handles mHelper.PlayerNameFocus
        RaiseEvent PlayerNameFocus(Me, e)
    End Sub

End Class
