' Keeps one player's scoreboard controls in step with that player's score and the current rules.
' Every control is assigned from outside and may be left as Nothing, and most members check for
' that, so one class can serve layouts that show only some digits. SetScore copies a Score into
' the name box, the status label, the LED digits, the shido lights and the osaekomi pointer.
' OnRulesChange moves and hides digits to suit a rule set, and the colour properties restyle the
' controls. Mouse clicks, name edits and focus changes are passed on as events tagged with
' PlayerNum, so the listener can tell the two players apart.
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.Enums
Imports MyControls

Public Class PlayerDisplay
    ''' <summary>
    ''' Raised by the click handlers at the end of the class, each passing its own Common.ControlID
    ''' together with the original mouse arguments.
    ''' </summary>
    Public Event PlayerControlClick(ByVal sender As Object, ByVal e As PlayerControlClickEventArgs)
    Public Event PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs)
    Public Event PlayerNameFocus(ByVal sender As Object, ByVal e As PlayerNameFocusEventArgs)

    Public ScorePanel As Panel
    Public ShidoLabel As Label
    Public WithEvents StatusLabel As Label
    Public WithEvents PlayerName As TextBox
    Public WithEvents ledIppon As LEDControl
    Public WithEvents ledYuko As LEDControl
    Public WithEvents ledTsukiAri As LEDControl
    Public WithEvents ledWazaAri As LEDControl
    Public WithEvents ledPoints As LEDControl
    Public WithEvents ledAdv As LEDControl
    Public WithEvents ledShido As LEDControl
    Public WithEvents ledChui As LEDControl
    Public WithEvents ledIppon2 As LEDControl
    Public WithEvents ledIppon3 As LEDControl
    Public lblIppon As Label
    Public lblWazaAri As Label
    Public lblYuko As Label
    Public WithEvents lblTsukiAri As Label
    Public lblAdv As Label
    Public Property ScoreSystem As ScoreSystem
    Public WithEvents ledShido1 As Label
    Public WithEvents ledShido2 As Label
    Public WithEvents ledShido3 As Label
    Public WithEvents ledShido4 As Label
    ''' <summary>
    ''' This backing field is declared WithEvents, so assigning a new label through OsaekomiPointer
    ''' moves the MouseClick handler to that label.
    ''' </summary>
    Private WithEvents mOsaekomiPointer As Label
    ''' <summary>
    ''' Both images are produced by the OsaekomiPointer setter: the label's own image and a darkened
    ''' copy of it.
    ''' </summary>
    Public OsaekomiImageNormal As Image
    Public OsaekomiImageDim As Image
    ''' <summary>
    ''' Remembered visibility for the pointer. SetScore ORs it with score.Osaekomi, so a pointer
    ''' switched on here stays visible even when the player is not in osaekomi.
    ''' </summary>
    Private mbOsaekomiPointerVisible As Boolean

    Public Sub SetLanguage()
        If ShidoLabel IsNot Nothing Then
            ShidoLabel.Text = My.Resources.Resources.Shido
        End If
        If lblAdv IsNot Nothing Then
            lblAdv.Text = My.Resources.Resources.ADV
        End If
    End Sub

    ''' <summary>
    ''' Pushes one Score onto the controls in a fixed order: name, status text, LED digits, pointer,
    ''' shido lights, and then the tanto indicator.
    ''' </summary>
    Public Sub SetScore(ByVal score As Score)
        If PlayerName IsNot Nothing Then PlayerName.Text = score.Name
        ' A layout without an Ippon digit cannot show an ippon as a number, so it shows status
        ' text instead: Win under the Simple and Default systems, Ippon under any other.
        If score.Ippon > 0 And ledIppon Is Nothing Then
            If Me.ScoreSystem = ScoreSystem.Simple OrElse Me.ScoreSystem = ScoreSystem.Default Then
                score.StatusText = My.Resources.Resources.Win
            Else
                score.StatusText = My.Resources.Resources.Ippon
            End If
        End If
        ' The resize runs only when the text differs, so repeated updates with the same score
        ' leave the label alone. Visibility is read back from the label after the helper has set
        ' it.
        If StatusLabel IsNot Nothing AndAlso score.StatusText <> StatusLabel.Text Then
            DisplayFormHelper.ResizeLabelTextToFit(StatusLabel, score.StatusText)
            StatusLabel.Visible = Not String.IsNullOrEmpty(StatusLabel.Text)
        End If

        ' The score parameter is ByRef, so where a property is writable, a negative value clamped
        ' to zero inside SetScoreDigit is written back to the score.
        SetScoreDigit(Me.ledIppon, score.Ippon, True)
        SetScoreDigit(Me.ledYuko, score.Yuko, True)
        SetScoreDigit(Me.ledTsukiAri, score.TsukiAri, True)
        SetScoreDigit(Me.ledWazaAri, score.WazaAri, True)
        SetScoreDigit(Me.ledPoints, score.Points, True)
        SetScoreDigit(Me.ledAdv, score.Advantage, True)
        SetScoreDigit(Me.ledShido, score.Shido, True)
        SetScoreDigit(Me.ledIppon2, score.Ippon2, True)
        SetScoreDigit(Me.ledIppon3, score.Ippon3, True)
        If Me.OsaekomiPointer IsNot Nothing Then
            Me.OsaekomiPointer.Visible = (score.Osaekomi Or Me.mbOsaekomiPointerVisible)
        End If
        ' Each ShidoType value is used directly as the light's ImageIndex, so each label's image
        ' list must be ordered to match the enum.
        SetShidoLight(Me.ledShido1, score.ShidoType(0))
        SetShidoLight(Me.ledShido2, score.ShidoType(1))
        SetShidoLight(Me.ledShido3, score.ShidoType(2))
        SetShidoLight(Me.ledShido4, score.ShidoType(3))

        If Me.lblTsukiAri IsNot Nothing Then
            ' When the player has tanto, the label's colours are swapped so that it shows as
            ' text-coloured with background-coloured lettering.
            Me.lblTsukiAri.ForeColor = If(score.HasTanto, Me.BackgroundColor, Me.TextColor)
            Me.lblTsukiAri.BackColor = If(score.HasTanto, Me.TextColor, Me.BackgroundColor)
        End If
    End Sub

    Private Sub SetShidoLight(lbl As Label, st As ShidoType)
        ' A layout that lacks this light is skipped.
        If lbl IsNot Nothing Then lbl.ImageIndex = CType(st, Integer)
    End Sub

    Public Property PlayerNum As Integer

    Public Property OsaekomiPointer As Label
        Get
            Return mOsaekomiPointer
        End Get
        Set(ByVal value As Label)
            ' The value and its Image must both be set. Both are read below without a check.
            mOsaekomiPointer = value
            Me.OsaekomiImageNormal = value.Image
            ' The dimmed copy is made by drawing the image onto a copy of itself through a colour
            ' matrix. Red, green and blue are each scaled by 0.3 and alpha is kept, so a pixel
            ' (200,100,50) becomes (60,30,15).
            Me.OsaekomiImageDim = New Bitmap(value.Image)
            Using gr As Graphics = Graphics.FromImage(Me.OsaekomiImageDim)
                Dim grayscaleMatrix As New Imaging.ColorMatrix
                grayscaleMatrix.Matrix00 = 0.3
                grayscaleMatrix.Matrix11 = 0.3
                grayscaleMatrix.Matrix22 = 0.3
                grayscaleMatrix.Matrix33 = 1.0
                grayscaleMatrix.Matrix44 = 1.0
                Dim ia As New Imaging.ImageAttributes
                ia.SetColorMatrix(grayscaleMatrix)
                Dim rcDest As New Rectangle(0, 0, value.Image.Width, value.Image.Height)
                gr.DrawImage(value.Image, rcDest, 0, 0, rcDest.Width, rcDest.Height, GraphicsUnit.Pixel, ia)
            End Using
        End Set
    End Property
    Public Property OsaekomiPointerVisible As Boolean
        Get
            ' Without a pointer the getter falls back to the remembered flag. With a pointer it
            ' reports the label's live visibility, which SetScore may also have changed.
            If Me.OsaekomiPointer Is Nothing Then Return mbOsaekomiPointerVisible
            Return Me.OsaekomiPointer.Visible
        End Get
        Set(ByVal value As Boolean)
            ' When no pointer is assigned the setter does nothing, so the remembered flag only
            ' changes while a pointer exists.
            If Me.OsaekomiPointer IsNot Nothing Then
                mbOsaekomiPointerVisible = value
                Me.OsaekomiPointer.Visible = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Under the Simple system the padded number is always shown. Under any other system a zero is
    ''' shown as a single blank, and a nonzero value is written only when it differs from the text
    ''' already shown. Only the branches that write a number set the border back to black, so a red
    ''' highlight remains on a blank zero.
    ''' </summary>
    Private Sub SetScoreDigit(ByVal ctrl As LEDControl, ByRef score As Integer, Optional bBlankZero As Boolean = True)
        If (ctrl Is Nothing) Then
            Return
        End If
        If score < 0 Then score = 0
        Dim sCorrectText As String = score.ToString.PadLeft(ctrl.MinDigits)

        If Me.ScoreSystem = ScoreSystem.Simple Then
            ctrl.Text = sCorrectText
            ctrl.BorderColor = Color.Black
        Else
            If (bBlankZero = True And score = 0) Then
                ctrl.Text = " "
            ElseIf ctrl.Text <> sCorrectText Then
                ' When the digit count changes, the control's width is doubled or halved about its
                ' centre. For example, with MinDigits 1, a move from 9 to 12 turns a 40-pixel
                ' control at Left 100 (centre 120) into an 80-pixel one at Left 80. A move back to
                ' a single digit halves the width again.
                If sCorrectText.Length <> ctrl.TotalCharCount Then
                    Dim nCenter As Integer = ctrl.Left + (ctrl.Width \ 2)
                    If score > 9 Then
                        ctrl.TotalCharCount = 2
                        ctrl.Width *= 2
                    Else
                        ctrl.TotalCharCount = 1
                        ctrl.Width \= 2
                    End If
                    ctrl.Left = nCenter - (ctrl.Width \ 2)
                End If
                ctrl.Text = sCorrectText
                ctrl.BorderColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two layouts are handled: a points digit with an advantage digit, or ippon, waza-ari and yuko
    ''' digits. When neither set of controls is present the method returns before touching the shido
    ''' lights.
    ''' </summary>
    Public Sub OnRulesChange(ByVal rules As RulesBase)
        If ledAdv IsNot Nothing AndAlso ledPoints IsNot Nothing AndAlso ledAdv.Parent IsNot Nothing Then
            ledAdv.Visible = rules.UsesAdvantage
            ' lblAdv is used here without a check, so this branch relies on it being assigned
            ' whenever ledAdv is.
            lblAdv.Visible = rules.UsesAdvantage

            ' reposition the score and adv digits. if advantage is not used,
            ' the score is centered; otherwise, it's centered with the adv yielding
            ' the appearance that the score is in a corner
            Dim scoreRow As Panel = CType(ledAdv.Parent, Panel)
            Dim scoreCenterPoint As Integer = scoreRow.Width \ 2
            Dim advCenterPoint As Integer = ledAdv.Left + (ledAdv.Width \ 2)
            Dim pointsCenterPoint As Integer = ledPoints.Left + (ledPoints.Width \ 2)

            If rules.UsesAdvantage Then
                ' The side the advantage digit sits on decides where the points digit is centred.
                ' For example, with a row 300 wide and the advantage digit at Left 20, Width 40
                ' (Right 60), the points digit sits to its right and is centred at (300-60)\2+60 =
                ' 180. With the advantage digit at Left 240 it is centred at 240\2 = 120.
                If pointsCenterPoint > advCenterPoint Then
                    scoreCenterPoint = (((scoreRow.Width - ledAdv.Right) \ 2) + ledAdv.Right)
                Else
                    scoreCenterPoint = ledAdv.Left \ 2 ' centers score
                End If
            End If

            ' Score digit is centered on score center point
            Dim ptsLeft As Integer = scoreCenterPoint - (ledPoints.Width \ 2)

            ' This applies to the score column only
            If ledPoints.Parent IsNot scoreRow Then
                ' When the points digit lives in a different container from the score row, the
                ' row's Left offset is added to turn a row-relative position into one in the row's
                ' own container.
                ptsLeft += scoreRow.Left
            End If
            ledPoints.Left = ptsLeft

            ' This compares centres measured before the points digit was moved. Tagged labels in
            ' the row are placed 4 pixels from the points digit, on the side away from the
            ' advantage digit.
            If pointsCenterPoint > advCenterPoint Then ' shift SH, GS, and GP labels to right of score digit
                For Each item As Control In scoreRow.Controls
                    If item.GetType Is GetType(Label) AndAlso item.Tag IsNot Nothing Then
                        item.Left = ptsLeft + ledPoints.Width + 4
                    End If
                Next
            Else
                For Each item As Control In scoreRow.Controls
                    If item.GetType Is GetType(Label) AndAlso item.Tag IsNot Nothing Then
                        item.Left = ptsLeft - item.Width - 4
                    End If
                Next
            End If
        ElseIf ledIppon IsNot Nothing AndAlso ledWazaAri IsNot Nothing AndAlso ledYuko IsNot Nothing AndAlso
                lblIppon IsNot Nothing AndAlso lblWazaAri IsNot Nothing AndAlso lblYuko IsNot Nothing Then
            ' This branch relies on ledTsukiAri and lblTsukiAri being assigned, because the
            ' tsuki-ari layout uses them without a check.
            Dim scoreRow As Panel = CType(lblIppon.Parent, Panel)
            If rules.UsesTsukiAri Then
                ' The four digits are centred on equal fifths of the row. With a row 500 wide, the
                ' centres fall at 100, 200, 300 and 400, and each label is centred above its
                ' digit.
                Dim dwInterval As Integer = scoreRow.Width \ 5


                Dim ctrls As New List(Of Control)({ledIppon, ledWazaAri, ledYuko, ledTsukiAri})
                Dim lbls As New List(Of Label)({lblIppon, lblWazaAri, lblYuko, lblTsukiAri})
                For i As Integer = 0 To 3
                    ctrls(i).Left = (((i + 1) * dwInterval) - (ctrls(i).Width \ 2))
                    lbls(i).Left = (ctrls(i).Left + (ctrls(i).Width \ 2) - (lbls(i).Width \ 2))
                    lbls(i).TextAlign = ContentAlignment.TopCenter
                Next
            ElseIf rules.UsesYuko Then
                ' Three digits: ippon is flush left, yuko is flush right and waza-ari is centred.
                lblIppon.Left = 0
                lblYuko.Left = scoreRow.Width - lblYuko.Width
                lblWazaAri.Left = (scoreRow.Width \ 2) - (lblWazaAri.Width \ 2) ' centered
                ledIppon.Left = 0
                ledYuko.Left = scoreRow.Width - ledYuko.Width
                ledWazaAri.Left = (scoreRow.Width \ 2) - (ledWazaAri.Width \ 2) ' centered
                lblWazaAri.TextAlign = ContentAlignment.TopCenter
            Else
                ' Two digits are spread so that the three gaps are equal. For example, with a row
                ' 300 wide and 60-wide digits, each gap is (300-120)\3 = 60, which puts the ippon
                ' centre at 90 and the waza-ari centre at 300-90 = 210.
                Dim nIppon As Integer = ((scoreRow.Width - (ledIppon.Width * 2)) \ 3) + (ledIppon.Width \ 2)
                Dim nWaza As Integer = (scoreRow.Width - nIppon)
                lblIppon.Left = nIppon - (lblIppon.Width \ 2)
                ledIppon.Left = nIppon - (ledIppon.Width \ 2)
                lblWazaAri.Left = nWaza - (lblWazaAri.Width \ 2)
                ledWazaAri.Left = nWaza - (ledWazaAri.Width \ 2)
            End If
            ' Only yuko visibility follows the rules here. Tsuki-ari visibility is left as it was.
            ledYuko.Visible = rules.UsesYuko
            lblYuko.Visible = rules.UsesYuko
        Else
            Return
        End If

        ' The shido lights are stacked upward from ledShido1, with ledShido4 as the top one.
        ' Checking Visible makes each switch happen only once, and any other shido count leaves
        ' the lights untouched.
        If ledShido4 IsNot Nothing Then
            If rules.NumberOfShidosForHansakuMake = 4 AndAlso ledShido4.Visible = False Then
                ' With shido1 at Top 300 and shido4 at Top 150, four lights give an interval of
                ' 50, placing shido2 at 250 and shido3 at 200. Going back to three lights gives an
                ' interval of 75, placing shido2 at 225 and moving shido3 to 150, the spot shido4
                ' held.
                Dim nInterval As Double = (ledShido1.Top - ledShido4.Top) / 3.0
                ledShido2.Top = ledShido1.Top - nInterval
                ledShido3.Top = ledShido1.Top - (nInterval * 2)
                ledShido4.Visible = True
            Else
                If rules.NumberOfShidosForHansakuMake = 3 AndAlso ledShido4.Visible = True Then
                    Dim nInterval As Double = (ledShido1.Top - ledShido4.Top) / 2.0
                    ledShido2.Top = ledShido1.Top - nInterval
                    ledShido3.Top = ledShido4.Top
                    ledShido4.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a red border around the chosen digit, or a black one when clearing, and invalidates
    ''' the digit's parent so the change is repainted. An ID with no matching digit, or a digit not
    ''' present in this layout, does nothing.
    ''' </summary>
    Friend Sub HilightScoreDigit(ByVal digit As Common.ControlID, ByVal bSet As Boolean)
        Dim clr As Color = Color.Black
        If bSet Then clr = Color.Red
        Dim ctrl As LEDControl = Nothing
        Select Case digit
            Case Common.ControlID.Ippon : ctrl = Me.ledIppon
            Case Common.ControlID.Ippon2 : ctrl = Me.ledIppon2
            Case Common.ControlID.Ippon3 : ctrl = Me.ledIppon3
            Case Common.ControlID.WazaAri : ctrl = Me.ledWazaAri
            Case Common.ControlID.Yuko : ctrl = Me.ledYuko
            Case Common.ControlID.TsukiAri : ctrl = Me.ledTsukiAri
            Case Common.ControlID.Advantage : ctrl = Me.ledAdv
            Case Common.ControlID.Score : ctrl = Me.ledPoints
            Case Common.ControlID.Shido : ctrl = Me.ledShido
            Case Common.ControlID.Chui : ctrl = Me.ledChui
        End Select
        If ctrl IsNot Nothing Then
            ctrl.BorderColor = clr
            ctrl.Parent.Invalidate()
        End If
    End Sub

    Private mBackgroundColor As Color
    Public Property BackgroundColor As Color
        Set(ByVal value As Color)
            mBackgroundColor = value
            ' The hook is overridable, so subclasses can colour extra controls. The score panel is
            ' made transparent rather than filled, so whatever lies behind it shows through.
            OnBackgroundColorChange(value)
        End Set
        Get
            Return mBackgroundColor
        End Get
    End Property

    Protected Overridable Sub OnBackgroundColorChange(ByVal value As Color)
        If StatusLabel IsNot Nothing Then StatusLabel.BackColor = value
        If ShidoLabel IsNot Nothing Then ShidoLabel.BackColor = value
        If ScorePanel IsNot Nothing Then ScorePanel.BackColor = Color.Transparent
        If PlayerName IsNot Nothing Then PlayerName.BackColor = value
        If ledShido1 IsNot Nothing Then ledShido1.BackColor = value
        If ledShido2 IsNot Nothing Then ledShido2.BackColor = value
        If ledShido3 IsNot Nothing Then ledShido3.BackColor = value
        If ledShido4 IsNot Nothing Then ledShido4.BackColor = value
        If Me.lblAdv IsNot Nothing Then Me.lblAdv.BackColor = value
        If StatusLabel IsNot Nothing AndAlso StatusLabel.Parent IsNot Nothing Then StatusLabel.Parent.Invalidate()
    End Sub

    Private mTextColor As Color
    ''' <summary>
    ''' Only the labels, the name box and the score panel change here. The LED digits are coloured
    ''' through ScoreColor.
    ''' </summary>
    Public Property TextColor As Color
        Set(ByVal value As Color)
            mTextColor = value
            If StatusLabel IsNot Nothing Then StatusLabel.ForeColor = value
            If ShidoLabel IsNot Nothing Then ShidoLabel.ForeColor = value
            If ScorePanel IsNot Nothing Then ScorePanel.ForeColor = value
            If PlayerName IsNot Nothing Then PlayerName.ForeColor = value
            If Me.lblAdv IsNot Nothing Then Me.lblAdv.ForeColor = value
            If StatusLabel IsNot Nothing AndAlso StatusLabel.Parent IsNot Nothing Then StatusLabel.Parent.Invalidate()
        End Set
        Get
            Return mTextColor
        End Get
    End Property
    Private _ScoreColor As Color
    Public Property ScoreColor As Color
        Get
            ' The getter reports the live colour of the yuko digit, or failing that the points
            ' digit. The stored field is returned only when neither exists, so it can differ from
            ' what a digit actually shows.
            If ledYuko IsNot Nothing Then
                Return ledYuko.ForeColor
            ElseIf ledPoints IsNot Nothing Then
                Return ledPoints.ForeColor
            Else
                Return _ScoreColor
            End If
        End Get
        Set(ByVal value As Color)
            _ScoreColor = value
            OnScoreColorChange(value)
        End Set
    End Property
    ''' <summary>
    ''' The shido, chui and second and third ippon digits are not recoloured here.
    ''' </summary>
    Protected Overridable Sub OnScoreColorChange(ByVal value As Color)
        If ledYuko IsNot Nothing Then ledYuko.ForeColor = value
        If ledTsukiAri IsNot Nothing Then ledTsukiAri.ForeColor = value
        If ledWazaAri IsNot Nothing Then ledWazaAri.ForeColor = value
        If ledIppon IsNot Nothing Then ledIppon.ForeColor = value
        If ledAdv IsNot Nothing Then ledAdv.ForeColor = value
        If ledPoints IsNot Nothing Then ledPoints.ForeColor = value
    End Sub

    Private Sub ledIppon_Click(sender As Object, e As MouseEventArgs) Handles ledIppon.MouseClick
        ' The listener receives which digit was clicked plus the mouse arguments, and decides what
        ' the click means, for example by the mouse button.
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Ippon, e))
    End Sub

    Private Sub ledIppon2_Click(sender As Object, e As MouseEventArgs) Handles ledIppon2.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Ippon2, e))
    End Sub

    Private Sub ledIppon3_Click(sender As Object, e As MouseEventArgs) Handles ledIppon3.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Ippon3, e))
    End Sub

    Private Sub ledWazaAri_Load(sender As Object, e As MouseEventArgs) Handles ledWazaAri.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.WazaAri, e))
    End Sub

    Private Sub ledYuko_Click(sender As Object, e As MouseEventArgs) Handles ledYuko.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Yuko, e))
    End Sub

    Private Sub ledTsukiAri_Click(sender As Object, e As MouseEventArgs) Handles ledTsukiAri.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.TsukiAri, e))
    End Sub

    Private Sub lblTsukiAri_Click(sender As Object, e As MouseEventArgs) Handles lblTsukiAri.MouseClick
        ' The tsuki-ari label has its own indicator ID, separate from the tsuki-ari digit.
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.TsukiAriIndicator, e))
    End Sub

    Private Sub ledAdv_Click(sender As Object, e As MouseEventArgs) Handles ledAdv.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Advantage, e))
    End Sub

    Private Sub ledScore_Click(sender As Object, e As MouseEventArgs) Handles ledPoints.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Score, e))
    End Sub

    ''' <summary>
    ''' The shido digit and all four shido lights share one ID, so the listener cannot tell them
    ''' apart.
    ''' </summary>
    Private Sub ledShido_Click(sender As Object, e As MouseEventArgs) Handles ledShido.MouseClick, ledShido1.MouseClick, ledShido2.MouseClick, ledShido3.MouseClick, ledShido4.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Shido, e))
    End Sub

    Private Sub ledChui_Click(sender As Object, e As MouseEventArgs) Handles ledChui.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.Chui, e))
    End Sub

    Private Sub ledOsaekomiPointer_Click(sender As Object, e As MouseEventArgs) Handles mOsaekomiPointer.MouseClick
        RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(Me.PlayerNum, Common.ControlID.OsaekomiPlayer, e))
    End Sub

    Private Sub lblLeftStatus_Click(sender As Object, e As EventArgs) Handles StatusLabel.Click
        ' Clicking only clears the text. Visibility is updated again on a later SetScore whose
        ' status text differs.
        StatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' A TextBox also raises TextChanged when SetScore assigns a different name, so this event
    ''' follows programmatic name changes as well as typing.
    ''' </summary>
    Private Sub txtPlayerName_TextChanged(sender As Object, e As EventArgs) Handles PlayerName.TextChanged
        RaiseEvent PlayerNameChanged(Me, New PlayerNameChangedEventArgs(Me.PlayerNum, PlayerName.Text))
    End Sub

    Private Sub txtPlayerName_GotFocus(sender As Object, e As EventArgs) Handles PlayerName.GotFocus
        ' Focus gain and loss are reported through one event, with True on gain and False on loss.
        RaiseEvent PlayerNameFocus(Me, New PlayerNameFocusEventArgs(Me.PlayerNum, True))
    End Sub

    Private Sub txtPlayerName_LostFocus(sender As Object, e As EventArgs) Handles PlayerName.LostFocus
        RaiseEvent PlayerNameFocus(Me, New PlayerNameFocusEventArgs(Me.PlayerNum, False))
    End Sub

End Class
