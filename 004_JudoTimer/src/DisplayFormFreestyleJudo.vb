' Freestyle judo scoreboard window, used for both the FreestyleJudo and FreeStyleJudoJuniors score
' systems. The constructor hands the designer's controls to two PlayerDisplay bundles, then passes
' them, the image lists and the LED timers to a DisplayFormHelper. The helper handles painting,
' language and player-name interaction. The form re-raises the helper's events with itself as
' sender, and adds point and submission buttons that raise PlayerControlClick with Score or Ippon
' ids. The helper must exist before SetLanguage, Paint or IsMainDisplay touch it.
Imports JudoTimer.Messaging

Public Class DisplayFormFreestyleJudo
    Implements IDisplayForm

    Public Event PlayerNameChanged(sender As Object, e As PlayerNameChangedEventArgs) Implements IDisplayForm.PlayerNameChanged
    Public Event PlayerControlClick(sender As Object, e As PlayerControlClickEventArgs) Implements IDisplayForm.PlayerControlClick
    Public Event PlayerNameFocus(sender As Object, e As PlayerNameFocusEventArgs) Implements IDisplayForm.PlayerNameFocus

    ''' <summary>
    ''' Each bundle holds references to one side's controls; its PlayerNum is what the button
    ''' handlers use to turn a left or right button into a player number.
    ''' </summary>
    Private mLeftPlayerDisp As New PlayerDisplay
    Private mRightPlayerDisp As New PlayerDisplay

    ''' <summary>
    ''' Declared WithEvents so the Handles mHelper clauses below attach to this instance once it is
    ''' assigned in the constructor.
    ''' </summary>
    Private WithEvents mHelper As DisplayFormHelper

    ''' <summary>
    ''' Starts as FreestyleJudo; the property setter can switch it to the juniors system, which this
    ''' form also accepts.
    ''' </summary>
    Private mScoreSystem As Enums.ScoreSystem = Enums.ScoreSystem.FreestyleJudo

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must follow InitializeComponent, because the designer controls are created there and
        ' would still be Nothing before it.
        mLeftPlayerDisp.ScorePanel = pnlLeftScore
        mLeftPlayerDisp.PlayerName = txtLeftPlayerName
        mLeftPlayerDisp.ShidoLabel = lblLeftShido
        mLeftPlayerDisp.StatusLabel = lblLeftStatus
        mLeftPlayerDisp.ledPoints = ledLeftPoints
        mLeftPlayerDisp.ledShido1 = lblLeftShido1
        mLeftPlayerDisp.ledShido2 = lblLeftShido2
        mLeftPlayerDisp.ledShido3 = lblLeftShido3
        mLeftPlayerDisp.OsaekomiPointer = lblLeftOsaekomiPointer

        mRightPlayerDisp.ScorePanel = pnlRightScore
        mRightPlayerDisp.PlayerName = txtRightPlayerName
        mRightPlayerDisp.ShidoLabel = lblRightShido
        mRightPlayerDisp.StatusLabel = lblRightStatus
        mRightPlayerDisp.ledPoints = ledRightPoints
        mRightPlayerDisp.ledShido1 = lblRightShido1
        mRightPlayerDisp.ledShido2 = lblRightShido2
        mRightPlayerDisp.ledShido3 = lblRightShido3
        mRightPlayerDisp.OsaekomiPointer = lblRightOsaekomiPointer

        'ImageList1 has the IMAGES for the LED display
        'ImageList2 has the BACKGROUND image
        mHelper = New DisplayFormHelper(Me, ImageList1, ImageList2, mLeftPlayerDisp, mRightPlayerDisp, ledMatchTime)
        ' The osaekomi LED, labels and alternating timer are given to the helper separately from
        ' the constructor arguments.
        mHelper.SetOsaekomiControls(ledOsaekomiTime, lblOsaekomiTime, lblOsaekomiScore, tmrIndOsaekomiAlt)
        ' Runs last because SetLanguage delegates to mHelper, which is only created on the line
        ' above.
        SetLanguage()

    End Sub

    Public ReadOnly Property Helper As DisplayFormHelper Implements IDisplayForm.Helper
        <System.Diagnostics.DebuggerStepThrough()>
        Get
            Return mHelper
        End Get
    End Property

    Public Property ScoreSystem As Enums.ScoreSystem Implements IDisplayForm.ScoreSystem
        Set(value As Enums.ScoreSystem)
            mScoreSystem = value
        End Set
        Get
            Return mScoreSystem
        End Get
    End Property

    Public Function SupportsScoreSystem(sys As Enums.ScoreSystem) As Boolean Implements IDisplayForm.SupportsScoreSystem
        ' This form serves both FreestyleJudo and FreeStyleJudoJuniors. ScoreSystem starts as FreestyleJudo
        ' until it is set.
        Return (Enums.ScoreSystem.FreestyleJudo = sys) Or (Enums.ScoreSystem.FreeStyleJudoJuniors = sys)
    End Function

    Public Property IsMainDisplay As Boolean Implements IDisplayForm.IsMainDisplay
        Get
            Return Me.mHelper.IsMainDisplay
        End Get
        Set(value As Boolean)
            mHelper.IsMainDisplay = value
            ' Secondary displays lose the timers' context menus; setting the property back to True
            ' does not restore them.
            If Not value Then
                ledOsaekomiTime.ContextMenuStrip = Nothing
                ledMatchTime.ContextMenuStrip = Nothing
            End If
            ' Point and submission buttons are shown only on the main display, so secondary
            ' screens are view-only for scoring.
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
        End Set
    End Property

    Public Sub SetLanguage() Implements IDisplayForm.SetLanguage
        mHelper.SetLanguage()
    End Sub

    ''' <summary>
    ''' Rule changes have no effect on this form.
    ''' </summary>
    Public Sub OnRulesChanged(rules As RulesBase) Implements IDisplayForm.OnRulesChanged

    End Sub

    ''' <summary>
    ''' The helper paints the background image from ImageList2 on every repaint.
    ''' </summary>
    Private Sub DisplayForm_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        mHelper.PaintBackground(e)
    End Sub

    ''' <summary>
    ''' Re-raised with Me as sender, so subscribers see this form rather than the helper.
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

    Private Sub btnLeft1Point_Click(sender As Object, e As MouseEventArgs) Handles btnLeft1Point.MouseClick, btnLeft2Point.MouseClick, btnLeft3Point.MouseClick, btnLeft4Point.MouseClick, btnRight1Point.MouseClick, btnRight2Point.MouseClick, btnRight3Point.MouseClick, btnRight4Point.MouseClick
        Dim playerNum As Integer

        ' The side is chosen by whether the button name contains "Left"; any other name maps to
        ' the right player, so renamed buttons must keep that word.
        If CType(sender, Control).Name.Contains("Left") Then
            playerNum = mLeftPlayerDisp.PlayerNum
        Else
            playerNum = mRightPlayerDisp.PlayerNum
        End If

        ' The Tag holds the button's point value; for example, Tag 3 raises the Score event three
        ' times, and each event is handled like a single score click.
        Dim i As Integer = CInt(CType(sender, Control).Tag)
        For x As Integer = 1 To i 'Lazy way of incrementing player score.
            RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(playerNum, Common.ControlID.Score, e))
        Next

    End Sub

    Private Sub btnLeftWinBySubmission_Click(sender As Object, e As MouseEventArgs) Handles btnLeftWinBySubmission.MouseClick, btnRightWinBySubmission.MouseClick
        Dim playerNum As Integer

        If CType(sender, Control).Name.Contains("Left") Then
            playerNum = mLeftPlayerDisp.PlayerNum
        Else
            playerNum = mRightPlayerDisp.PlayerNum
        End If

        ' A submission win is reported as one Ippon control click for that side's player.
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(playerNum, Common.ControlID.Ippon, e))
    End Sub

End Class
