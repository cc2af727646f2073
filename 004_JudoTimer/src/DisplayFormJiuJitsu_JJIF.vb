' Drives a two-player jiu-jitsu scoreboard window for the JJIF score system. The constructor fills
' two nested player display objects with the designer's panels, name boxes and LED controls. It
' then hands them, the image lists and the timer LED to a DisplayFormHelper, which handles
' background painting, language text and the main/set-up state. Events from the helper are
' re-raised with this form as sender. The button handlers turn mouse clicks into Score or Ippon
' control-click events for the player on the clicked side.
Imports System.Windows.Forms
Imports System.Drawing

Public Class DisplayFormJiuJitsu_JJIF
    Implements IDisplayForm

    ''' <summary>
    ''' Starts as JiuJitsu_JJIF and changes only through the ScoreSystem setter.
    ''' </summary>
    Private mScoreSystem As JudoTimer.Messaging.Enums.ScoreSystem = JudoTimer.Messaging.Enums.ScoreSystem.JiuJitsu_JJIF

    Private WithEvents mHelper As DisplayFormHelper
    Public Event PlayerNameChanged As IDisplayForm.PlayerNameChangedEventHandler Implements IDisplayForm.PlayerNameChanged
    Public Event PlayerControlClick As IDisplayForm.PlayerControlClickEventHandler Implements IDisplayForm.PlayerControlClick
    Public Event PlayerNameFocus As IDisplayForm.PlayerNameFocusEventHandler Implements IDisplayForm.PlayerNameFocus

    ''' <summary>
    ''' One display per side, filled in the constructor. Both are shared with the helper, and the
    ''' click handlers read their PlayerNum.
    ''' </summary>
    Private mLeftPlayerDisp As New JJIFPlayerDisplay
    Private mRightPlayerDisp As New JJIFPlayerDisplay

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mLeftPlayerDisp.ScorePanel = Panel2
        mLeftPlayerDisp.PlayerName = txtLeftPlayerName
        ' The shido and status labels are new Label instances that this constructor never adds to
        ' the form's controls.
        mLeftPlayerDisp.ShidoLabel = New Label
        mLeftPlayerDisp.StatusLabel = New Label
        mLeftPlayerDisp.ledPoints = P1Total
        mLeftPlayerDisp.ledWazaAri = P1Wazari
        mLeftPlayerDisp.ledIppon = P1Ippon1
        mLeftPlayerDisp.ledIppon2 = P1Ippon2
        mLeftPlayerDisp.ledIppon3 = P1Ippon3
        mLeftPlayerDisp.ledShido = P1Shido
        mLeftPlayerDisp.ledChui = P1Chui

        mRightPlayerDisp.ScorePanel = Panel1
        mRightPlayerDisp.PlayerName = txtRightPlayerName
        mRightPlayerDisp.ShidoLabel = New Label
        mRightPlayerDisp.StatusLabel = New Label
        mRightPlayerDisp.ledPoints = P2Total
        mRightPlayerDisp.ledWazaAri = P2Wazari
        mRightPlayerDisp.ledIppon = P2Ippon1
        mRightPlayerDisp.ledIppon2 = P2Ippon2
        mRightPlayerDisp.ledIppon3 = P2Ippon3
        mRightPlayerDisp.ledShido = P2Shido
        mRightPlayerDisp.ledChui = P2Chui

        ' The helper receives both player displays, so it must be built after they are fully
        ' filled. SetLanguage below goes through mHelper, so it must run after this line.
        mHelper = New DisplayFormHelper(Me, _
                                        Me.ImageList1, Me.ImageList2, _
                                        mLeftPlayerDisp, _
                                        mRightPlayerDisp, _
                                        Me.ledTimer)

        SetLanguage()

    End Sub


    Private Class JJIFPlayerDisplay
        Inherits JudoTimer.PlayerDisplay
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        ''' Adds nothing to the base behaviour and only passes the colour on.
        ''' </summary>
        Protected Overrides Sub OnBackgroundColorChange(ByVal value As Color)
            MyBase.OnBackgroundColorChange(value)
        End Sub

        ''' <summary>
        ''' The box-style LEDs (waza-ari and the three ippon) take the score colour as their
        ''' background. The penalty LEDs (shido, chui) take it as their text colour. The points
        ''' total LED is not recoloured here.
        ''' </summary>
        Protected Overrides Sub OnScoreColorChange(ByVal value As Color)
            Me.ledWazaAri.BackColor = value
            Me.ledIppon.BackColor = value
            Me.ledIppon2.BackColor = value
            Me.ledIppon3.BackColor = value
            Me.ledShido.ForeColor = value
            Me.ledChui.ForeColor = value
        End Sub


        Public Function ComputeFgColor() As Color

        End Function
    End Class


    ''' <summary>
    ''' Returns the helper built in the constructor. DebuggerStepThrough keeps the debugger from
    ''' stepping into this getter.
    ''' </summary>
    Public ReadOnly Property Helper() As DisplayFormHelper Implements IDisplayForm.Helper
        <DebuggerStepThrough()> Get
            Return mHelper
        End Get
    End Property


    ' The scoring system for the display
    Public Property ScoreSystem() As Messaging.Enums.ScoreSystem Implements IDisplayForm.ScoreSystem
        Get
            Return mScoreSystem
        End Get
        Set(ByVal value As Messaging.Enums.ScoreSystem)
            mScoreSystem = value
        End Set
    End Property

    ' Does this display support a particular scoring system?
    Public Function SupportsScoreSystem(ByVal sys As Messaging.Enums.ScoreSystem) As Boolean Implements IDisplayForm.SupportsScoreSystem
        ' Only JiuJitsu_JJIF is reported as supported, but the ScoreSystem setter accepts any value without
        ' checking this.
        Return (sys = Messaging.Enums.ScoreSystem.JiuJitsu_JJIF)
    End Function


    ' Whether or not this is a "main" display or a "set-up" display
    Public Property IsMainDisplay() As Boolean Implements IDisplayForm.IsMainDisplay
        Get
            ' The flag lives in the helper, not in this form.
            Return mHelper.IsMainDisplay
        End Get
        Set(ByVal value As Boolean)
            mHelper.IsMainDisplay = value

            ' Ensure that we can't corrupt the main display, shinpan data by mistake
            If (Not value) Then
                Me.ledTimer.ContextMenuStrip = Nothing
            End If

        End Set
    End Property

    ' The rules set changed. 
    Public Sub OnRulesChanged(ByVal rules As Messaging.RulesBase) Implements IDisplayForm.OnRulesChanged
    End Sub



    ' Update all language-related text in this window
    Public Sub SetLanguage() Implements IDisplayForm.SetLanguage
        mHelper.SetLanguage()
    End Sub


    Public Delegate Sub DelegateVoidString(ByVal str As String)

    ' When the background control needs to be re-painted.
    Private Sub DisplayForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' All background painting is left to the helper.
        mHelper.PaintBackground(e)
    End Sub

    ' One of the player buttons or player name box was clicked. Pass it on.
    Private Sub Player_ControlClick(ByVal sender As Object, ByVal e As PlayerControlClickEventArgs) Handles mHelper.PlayerControlClick
        ' The event args pass through unchanged, and only the sender becomes this form so
        ' listeners see the window.
        RaiseEvent PlayerControlClick(Me, e)
    End Sub

    ' A player name was changed. Pass it on.
    Private Sub Player_PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs) Handles mHelper.PlayerNameChanged
        RaiseEvent PlayerNameChanged(Me, e)
    End Sub

    ' A player name got the focus. Pass it on.
    Private Sub Player_PlayerNameFocus(ByVal sender As Object, ByVal e As PlayerNameFocusEventArgs) Handles mHelper.PlayerNameFocus
        RaiseEvent PlayerNameFocus(Me, e)
    End Sub


    ''' <summary>
    ''' The side is chosen by whether the sender's Name contains "Left", and any other name maps to
    ''' the right player. The control's Tag sets how many Score events are raised: a Tag of "2"
    ''' raises two. A Tag of Nothing converts to 0 and raises none.
    ''' </summary>
    Private Sub btnLeft1Point_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim playerNum As Integer
        If (CType(sender, Control).Name.Contains("Left")) Then
            playerNum = mLeftPlayerDisp.PlayerNum
        Else
            playerNum = mRightPlayerDisp.PlayerNum
        End If

        For i As Integer = 1 To CInt(CType(sender, Control).Tag)

            RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(playerNum, Common.ControlID.Score, e))
        Next
    End Sub

    ''' <summary>
    ''' Uses the same side rule, but raises exactly one Ippon event whatever the Tag holds.
    ''' </summary>
    Private Sub btnLeftWinBySubmission_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim playerNum As Integer
        If (CType(sender, Control).Name.Contains("Left")) Then
            playerNum = mLeftPlayerDisp.PlayerNum
        Else
            playerNum = mRightPlayerDisp.PlayerNum
        End If


        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(playerNum, Common.ControlID.Ippon, e))

    End Sub

    Private Sub txtLeftPlayerName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLeftPlayerName.TextChanged

    End Sub
End Class
