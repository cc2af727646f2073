' A Sambo scoreboard window that binds its designer controls into a left and a right
' PlayerDisplay. It hands those, with the match and osaekomi timer controls, to a
' DisplayFormHelper, which takes over painting, language and the player events. Events the helper
' raises are passed on with this form as sender. The point and submission buttons are handled
' here: each click becomes one or more PlayerControlClick events for the side whose button was
' pressed.
Imports JudoTimer.Messaging

Public Class DisplayFormSambo
    Implements IDisplayForm

#Region "API"
    'API
    Public Event PlayerNameChanged(sender As Object, ByVal e As PlayerNameChangedEventArgs) Implements IDisplayForm.PlayerNameChanged
    Public Event PlayerControlClick(sender As Object, ByVal e As PlayerControlClickEventArgs) Implements IDisplayForm.PlayerControlClick
    Public Event PlayerNameFocus(sender As Object, ByVal e As PlayerNameFocusEventArgs) Implements IDisplayForm.PlayerNameFocus
    Private mLeftPlayerDisp As New PlayerDisplay
    Private mRightPlayerDisp As New PlayerDisplay

    Private WithEvents mHelper As DisplayFormHelper
    ''' <summary>
    ''' Starts as Sambo; the ScoreSystem setter stores any value, while SupportsScoreSystem answers
    ''' True only for Sambo.
    ''' </summary>
    Private mScoreSystem As Messaging.Enums.ScoreSystem = Messaging.Enums.ScoreSystem.Sambo

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        mLeftPlayerDisp.ScorePanel = Me.pnlLeftScore
        mLeftPlayerDisp.PlayerName = Me.txtLeftPlayerName
        mLeftPlayerDisp.ShidoLabel = Me.lblLeftShido
        mLeftPlayerDisp.StatusLabel = Me.lblLeftStatus
        mLeftPlayerDisp.ledAdv = Me.ledLeftAdv
        mLeftPlayerDisp.ledPoints = Me.ledLeftPoints
        mLeftPlayerDisp.ledShido1 = Me.lblLeftShido1
        mLeftPlayerDisp.ledShido2 = Me.lblLeftShido2
        mLeftPlayerDisp.ledShido3 = Me.lblLeftShido3
        mLeftPlayerDisp.OsaekomiPointer = Me.lblLeftOsaekomiPointer

        mRightPlayerDisp.ScorePanel = Me.pnlRightScore
        mRightPlayerDisp.PlayerName = Me.txtRightPlayerName
        mRightPlayerDisp.ShidoLabel = Me.lblRightShido
        mRightPlayerDisp.StatusLabel = Me.lblRightStatus
        mRightPlayerDisp.ledAdv = Me.ledRightAdv
        mRightPlayerDisp.ledPoints = Me.ledRightPoints
        mRightPlayerDisp.ledShido1 = Me.lblRightShido1
        mRightPlayerDisp.ledShido2 = Me.lblRightShido2
        mRightPlayerDisp.ledShido3 = Me.lblRightShido3
        mRightPlayerDisp.OsaekomiPointer = Me.lblRightOsaekomiPointer

        ' Built only after both PlayerDisplay objects hold their controls; SetOsaekomiControls and
        ' SetLanguage both go through mHelper, so they must stay below this line or they would hit
        ' a null reference.
        mHelper = New DisplayFormHelper(Me, Me.ImageList1, Me.ImageList2, mLeftPlayerDisp, mRightPlayerDisp, ledMatchTime)
        mHelper.SetOsaekomiControls(ledOsaekomiTime, lblOsaekomiTime, Me.lblOsaekomiScore, Me.tmrIndOsaekomiAlt)
        SetLanguage()
    End Sub

    Public ReadOnly Property Helper As DisplayFormHelper Implements IDisplayForm.Helper
        <DebuggerStepThrough()>
        Get
            Return mHelper
        End Get
    End Property

    Public Function SupportsScoreSystem(sys As Enums.ScoreSystem) As Boolean Implements IDisplayForm.SupportsScoreSystem
        Return sys = Enums.ScoreSystem.Sambo
    End Function

    Public Property IsMainDisplay As Boolean Implements IDisplayForm.IsMainDisplay
        Get
            Return mHelper.IsMainDisplay
        End Get
        Set
            mHelper.IsMainDisplay = Value

            ' When the display is not the main one, the timer context menus are dropped; setting
            ' True again does not restore them.
            If Not Value Then
                Me.ledOsaekomiTime.ContextMenuStrip = Nothing
                Me.ledMatchTime.ContextMenuStrip = Nothing
            End If

            ' Scoring and submission buttons show only on the main display, so a secondary screen
            ' cannot raise scoring clicks from them.
            Me.btnLeft1Point.Visible = Value
            Me.btnLeft2Point.Visible = Value
            Me.btnLeft3Point.Visible = Value
            Me.btnLeft4Point.Visible = Value
            Me.btnRight1Point.Visible = Value
            Me.btnRight2Point.Visible = Value
            Me.btnRight3Point.Visible = Value
            Me.btnRight4Point.Visible = Value
            Me.btnLeftWinBySubmission.Visible = Value
            Me.btnRightWinBySubmission.Visible = Value
        End Set
    End Property

    Public Sub SetLanguage() Implements IDisplayForm.SetLanguage
        mHelper.SetLanguage()
    End Sub

    Public Sub OnRulesChanged(rules As RulesBase) Implements IDisplayForm.OnRulesChanged
    End Sub

    Private Sub DisplayFormSambo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The check keeps the designer showing the labels' designed colour; transparency is
        ' applied only at run time.
        If Not Me.DesignMode Then
            Me.lblLeftAdv.BackColor = Color.Transparent
            Me.lblRightAdv.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub DisplayForm_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        mHelper.PaintBackground(e)
    End Sub

    Public Property ScoreSystem As Enums.ScoreSystem Implements IDisplayForm.ScoreSystem
        Get
            Return mScoreSystem
        End Get
        Set
            mScoreSystem = Value
        End Set
    End Property

    Private Sub Player_ControlClick(sender As Object, ByVal e As PlayerControlClickEventArgs) Handles mHelper.PlayerControlClick
        ' The sender is replaced with this form, so subscribers see the IDisplayForm rather than
        ' the helper.
        RaiseEvent PlayerControlClick(Me, e)
    End Sub

    Private Sub Player_PlayerNameChanged(sender As Object, ByVal e As PlayerNameChangedEventArgs) Handles mHelper.PlayerNameChanged
        RaiseEvent PlayerNameChanged(Me, e)
    End Sub

    Private Sub Player_PlayerNameFocus(sender As Object, ByVal e As PlayerNameFocusEventArgs) Handles mHelper.PlayerNameFocus
        RaiseEvent PlayerNameFocus(Me, e)
    End Sub

    Private Sub btnLeft1Point_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs) _
        Handles btnLeft1Point.MouseClick, btnLeft2Point.MouseClick, btnLeft3Point.MouseClick, btnLeft4Point.MouseClick,
        btnRight1Point.MouseClick, btnRight2Point.MouseClick, btnRight3Point.MouseClick, btnRight4Point.MouseClick
        Dim pNum As Integer
        ' The side comes from the button's name: any name without "Left" maps to the right player,
        ' so renaming a left button without that word would score for the wrong side.
        If CType(sender, System.Windows.Forms.Control).Name.Contains("Left") Then
            pNum = mLeftPlayerDisp.PlayerNum
        Else
            pNum = mRightPlayerDisp.PlayerNum
        End If
        ' The Tag holds the point count: btnLeft3Point with Tag "3" raises three Score clicks for
        ' the left player, one per point. A Tag of Nothing converts to 0 and raises none, while a
        ' non-numeric Tag makes CInt throw.
        For i As Integer = 1 To CInt(CType(sender, System.Windows.Forms.Control).Tag)
            RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(pNum, Common.ControlID.Score, e))
        Next
    End Sub


    Private Sub btnLeftWinBySubmission_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs) _
        Handles btnRightWinBySubmission.MouseClick, btnLeftWinBySubmission.MouseClick
        Dim pNum As Integer
        If CType(sender, System.Windows.Forms.Control).Name.Contains("Left") Then
            pNum = mLeftPlayerDisp.PlayerNum
        Else
            pNum = mRightPlayerDisp.PlayerNum
        End If
        ' A submission raises one Ippon click instead of a series of Score clicks.
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(pNum, Common.ControlID.Ippon, e))
    End Sub

#End Region

End Class
