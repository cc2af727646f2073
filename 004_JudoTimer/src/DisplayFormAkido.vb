' Shows a two-player match scoreboard with a match clock for the TomikiAkido score system. The
' constructor gathers each side's designer controls into a PlayerDisplay and hands both, with two
' image lists and the clock LED, to a DisplayFormHelper. The helper then drives language text,
' rules, background painting and the main-display flag. Player events that the helper raises are
' raised again with this form as sender, so code holding an IDisplayForm hears them from the form.
' The helper must exist before SetLanguage runs, since that method calls into it.
Partial Public Class DisplayFormAkido
    Implements IDisplayForm

    Public Event PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs) Implements IDisplayForm.PlayerNameChanged
    Public Event PlayerControlClick(ByVal sender As Object, ByVal e As PlayerControlClickEventArgs) Implements IDisplayForm.PlayerControlClick
    Public Event PlayerNameFocus(sender As Object, e As PlayerNameFocusEventArgs) Implements IDisplayForm.PlayerNameFocus

    ''' <summary>
    ''' Starts at TomikiAkido, the one system SupportsScoreSystem accepts.
    ''' </summary>
    Dim mScoreSystem As Messaging.Enums.ScoreSystem = Messaging.Enums.ScoreSystem.TomikiAkido
    ''' <summary>
    ''' One holder per side that bundles that side's score panel, name box, labels and LEDs, so the
    ''' helper can treat the two sides alike.
    ''' </summary>
    Private mLeftPlayerDisp As New PlayerDisplay, mRightPlayerDisp As New PlayerDisplay
    ''' <summary>
    ''' WithEvents lets the Handles clauses at the end of the class subscribe to the helper's
    ''' events; it is assigned once, in the constructor.
    ''' </summary>
    Private WithEvents mHelper As DisplayFormHelper

    Public Sub New()
        InitializeComponent()
        ' Double buffering cuts flicker when the helper repaints the background on each Paint.
        Me.DoubleBuffered = True

        ' All control references for both sides are set before the helper is built, so it receives
        ' fully populated displays.
        mLeftPlayerDisp.ScorePanel = pnlLeftScore
        mLeftPlayerDisp.PlayerName = txtLeftPlayerName
        mLeftPlayerDisp.ShidoLabel = lblLeftShido
        mLeftPlayerDisp.StatusLabel = lblLeftStatus
        mLeftPlayerDisp.ledIppon = ledLeftIppon
        mLeftPlayerDisp.ledYuko = ledLeftYuko
        mLeftPlayerDisp.ledTsukiAri = ledLeftTsukiAri
        mLeftPlayerDisp.ledWazaAri = ledLeftWazaAri
        mLeftPlayerDisp.ledShido1 = lblLeftShido1
        mLeftPlayerDisp.ledShido2 = lblLeftShido2
        mLeftPlayerDisp.ledShido3 = lblLeftShido3
        mLeftPlayerDisp.ledShido4 = lblLeftShido4
        mLeftPlayerDisp.lblIppon = lblLeftIppon
        mLeftPlayerDisp.lblWazaAri = lblLeftWazaAri
        mLeftPlayerDisp.lblYuko = lblLeftYuko
        mLeftPlayerDisp.lblTsukiAri = lblLeftTsukiAri

        mRightPlayerDisp.ScorePanel = pnlRightScore
        mRightPlayerDisp.PlayerName = txtRightPlayerName
        mRightPlayerDisp.ShidoLabel = lblRightShido
        mRightPlayerDisp.StatusLabel = lblRightStatus
        mRightPlayerDisp.ledIppon = ledRightIppon
        mRightPlayerDisp.ledYuko = ledRightYuko
        mRightPlayerDisp.ledTsukiAri = ledRightTsukiAri
        mRightPlayerDisp.ledWazaAri = ledRightWazaAri
        mRightPlayerDisp.ledShido1 = lblRightShido1
        mRightPlayerDisp.ledShido2 = lblRightShido2
        mRightPlayerDisp.ledShido3 = lblRightShido3
        mRightPlayerDisp.ledShido4 = lblRightShido4
        mRightPlayerDisp.lblIppon = lblRightIppon
        mRightPlayerDisp.lblWazaAri = lblRightWazaAri
        mRightPlayerDisp.lblYuko = lblRightYuko
        mRightPlayerDisp.lblTsukiAri = lblRightTsukiAri

        ' The helper is created only after both displays are filled and before SetLanguage, which
        ' calls mHelper and would throw a NullReferenceException if it were still Nothing.
        mHelper = New DisplayFormHelper(Me, ImageList1, ImageList2, mLeftPlayerDisp, mRightPlayerDisp, ledMatchTime)
        SetLanguage()
    End Sub
    Public ReadOnly Property Helper As DisplayFormHelper Implements IDisplayForm.Helper
        <DebuggerStepThrough()> Get
            Return mHelper
        End Get
    End Property

    Public Property IsMainDisplay As Boolean Implements IDisplayForm.IsMainDisplay
        Get
            ' The flag lives in the helper, and the form keeps no copy of its own.
            Return mHelper.IsMainDisplay
        End Get
        Set(value As Boolean)
            mHelper.IsMainDisplay = value
        End Set
    End Property

    Public Property ScoreSystem As Messaging.Enums.ScoreSystem Implements IDisplayForm.ScoreSystem
        Get
            Return mScoreSystem
        End Get
        Set(value As Messaging.Enums.ScoreSystem)
            mScoreSystem = value
        End Set
    End Property

    Public Function SupportsScoreSystem(sys As Messaging.Enums.ScoreSystem) As Boolean Implements IDisplayForm.SupportsScoreSystem
        ' Only TomikiAkido returns True, and any other enum member gives False.
        Return (sys = Messaging.Enums.ScoreSystem.TomikiAkido)
    End Function

    Public Sub SetLanguage() Implements IDisplayForm.SetLanguage
        ' The helper's shared text is refreshed first, then this form's own score labels.
        mHelper.SetLanguage()

        ' Substring(0, 1) keeps only the first character, so a text of "Ippon" shows as "I" and
        ' fits the small label.
        lblLeftIppon.Text = My.Resources.Resources.Ippon.Substring(0, 1)
        lblLeftWazaAri.Text = My.Resources.Resources.WazaAri.Substring(0, 1)
        lblLeftYuko.Text = My.Resources.Resources.Yuko.Substring(0, 1)
        lblRightIppon.Text = My.Resources.Resources.Ippon.Substring(0, 1)
        lblRightWazaAri.Text = My.Resources.Resources.WazaAri.Substring(0, 1)
        lblRightYuko.Text = My.Resources.Resources.Yuko.Substring(0, 1)
    End Sub

    Public Sub OnRulesChanged(rules As Messaging.RulesBase) Implements IDisplayForm.OnRulesChanged
        mHelper.OnRulesChanged(rules)
    End Sub

    Private Sub SetPlayerScoreLayout(ByVal pnl As System.Windows.Forms.Panel, ByVal lblIppon As System.Windows.Forms.Label,
                                      ByVal lblWazaAri As System.Windows.Forms.Label, ByVal labelYuko As System.Windows.Forms.Label, _
                                        ByVal ledIppon As MyControls.LEDControl, ByVal ledWazaAri As MyControls.LEDControl, ByVal ledYuko As MyControls.LEDControl)
    End Sub

    Private Sub DisplayForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Background drawing is left to the helper, which was given this form in its constructor.
        mHelper.PaintBackground(e)
    End Sub

    Private Sub Player_ControlClick(ByVal sender As Object, ByVal e As PlayerControlClickEventArgs) Handles mHelper.PlayerControlClick
        ' The event args are passed on unchanged, but the sender becomes this form rather than the
        ' helper.
        RaiseEvent PlayerControlClick(Me, e)
    End Sub

    Private Sub Player_PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs) Handles mHelper.PlayerNameChanged
        RaiseEvent PlayerNameChanged(Me, e)
    End Sub

    Private Sub Player_PlayerNameFocus(sender As Object, e As PlayerNameFocusEventArgs) Handles mHelper.PlayerNameFocus
        RaiseEvent PlayerNameFocus(Me, e)
    End Sub
End Class
