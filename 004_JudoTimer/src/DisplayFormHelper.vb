' Lays out and paints a scoreboard form around the two PlayerDisplay panels, LED timers and labels
' it is handed, and records each control's design-time rectangle and font size so that DoResize
' can scale them to any window size. The static background (one rounded colour shape per player,
' an optional logo and the round area) is rendered into a cached bitmap, keyed by a string of
' everything it depends on, while the restrictions box and the scrolling text are drawn over it on
' every paint. PlayerDisp maps player numbers 1 and 2 to the left or right panel according to
' SwapPlayerSides, so callers address players by number whichever side they sit on. The class
' hooks the form's Load, Shown, Resize, key and mouse events and settings changes, and re-raises
' the panels' click and name events as its own. The osaekomi timer, labels and alternating timer
' stay Nothing until SetOsaekomiControls supplies them.
#Region " Imports "

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Imports JudoTimer.Messaging
#End Region

Public Class DisplayFormHelper
#Region " Member variables "
  ''' <summary>
  ''' Held WithEvents so that the Handles clauses below receive the form's Load, Shown, Resize,
  ''' FormClosed, key and mouse events; the helper never creates or closes the form itself.
  ''' </summary>
  Private WithEvents mForm As Form

  ''' <summary>
  ''' Unscaled shido indicator images; DoResize redraws each one at the current size of ledShido1
  ''' and treats the first image as the background segment, drawn with a gamma adjustment.
  ''' </summary>
  Private mOrigImageList As ImageList
  ''' <summary>
  ''' Only image 0 is used, as a tiled texture for the outer background during a golden score round.
  ''' </summary>
  Private mBackgroundImageList As ImageList

  Private WithEvents mLeftPlayerDisp As PlayerDisplay
  Private WithEvents mRightPlayerDisp As PlayerDisplay

  Private WithEvents ledMatchTime As MyControls.LEDControl
  Private WithEvents ledOsaekomiTime As MyControls.LEDControl
  ''' <summary>
  ''' Friend and not assigned in this class; every use here checks it for Nothing, and when it is
  ''' visible it reserves space in the painted background and pushes the player names aside.
  ''' </summary>
  Friend WithEvents ledRound As MyControls.LEDControl
  Private WithEvents mOsaekomiLabel As Label
  Private WithEvents lblOsaekomiScore As Label
  ''' <summary>
  ''' False until IsMainDisplay is set, so the helper starts out behaving as a secondary display:
  ''' the second-display margins load in DisplayForm_Load and Ctrl-drag moving is enabled.
  ''' </summary>
  Private mbIsMainDisplay As Boolean

  ''' <summary>
  ''' Enabled by the OsaekomiPlayer setter only for value -1 on the main display; each tick flips
  ''' mbIndOsaekomiAlt and alternates the two pointer texts.
  ''' </summary>
  Private WithEvents tmrIndOsaekomiAlt As Timer
  Private mbIndOsaekomiAlt As Boolean

  ''' <summary>
  ''' Reference layout that DoResize scales from, keyed by every control RecordOrigLayout reached;
  ''' it descends only into Panel and TransparentPanel children, so controls nested in other
  ''' containers are never resized here.
  ''' </summary>
  Private mOrigCtrlRec As New Dictionary(Of Control, Rectangle)
  Private mOrigFontSize As New Dictionary(Of Control, Single)
  ''' <summary>
  ''' Stores only the first text seen for each control, so rule text overrides are always looked up
  ''' by the design-time text even after RecordOrigLayout has replaced the visible text.
  ''' </summary>
  Private _OrigLabelText As New Dictionary(Of Control, String)
  ''' <summary>
  ''' Reference size that the scale factors divide by; OnRulesChanged resets it to the current size
  ''' minus the margins.
  ''' </summary>
  Private mOrigFormSize As Size
  ''' <summary>
  ''' The four margins stay zero on the main display; they are only read from the second-display
  ''' settings in DisplayForm_Load and OnPropertyChanged.
  ''' </summary>
  Private mMarginTop As Integer
  Private mMarginLeft As Integer
  Private mMarginBottom As Integer
  Private mMarginRight As Integer
  ''' <summary>
  ''' The bitmaps are kept in their own list so that DoResize can dispose each of them explicitly
  ''' after the next set has been swapped in.
  ''' </summary>
  Private mScaledShidoImages As ImageList
  Private mScaledShidoBitmaps As New List(Of Bitmap)

  Private mbGoldenScoreRound As Boolean

  ''' <summary>
  ''' Read by PlayerDisp to decide which panel holds player 1; changed only through SwapPlayerSides.
  ''' </summary>
  Private mPlayer1OnRight As Boolean
  Private _round As Integer = 1

  Private mCrawlingText As String = "This is a test"
  ''' <summary>
  ''' Measured text width plus a 100-pixel gap, recomputed on each paint; it is both the spacing
  ''' between repeated copies and the wrap distance used by OnAnimationTimer.
  ''' </summary>
  Private mCrawlingTextWidth As Integer
  ''' <summary>
  ''' Left edge of the first copy of the scrolling text; it decreases as the text scrolls and is
  ''' wrapped by one copy width.
  ''' </summary>
  Private mCrawlingTextCurOffset As Integer
  Private mCrawlingTextRect As Rectangle
  ''' <summary>
  ''' Alpha of the scrolling text and, capped at 200, of its dark band; OnAnimationTimer moves it in
  ''' steps of 5 between 0 and 255.
  ''' </summary>
  Private mCrawlingTextOpacity As Integer = 50
  Private mCrawlingTextVisible As Boolean = True
  ''' <summary>
  ''' Horizontal span under the osaekomi timer between the two player shapes, measured while
  ''' painting the background and used by SetOsaekomiText to place the score label.
  ''' </summary>
  Private mAreaUnderOsaekomiTimeLeft As Integer
  Private mAreaUnderOsaekomiTimeRight As Integer

  Private _Logo As Image
  ''' <summary>
  ''' Last destination rectangle of the logo in form pixels; it is updated only when the logo is
  ''' drawn.
  ''' </summary>
  Private _logoRect As RectangleF
  Private _Background As Bitmap
  ''' <summary>
  ''' Key of the cached background bitmap; PaintBackground redraws it whenever CalcBackgroundHash
  ''' returns something different.
  ''' </summary>
  Private _backgroundHash As String = ""

  Private _Mate As Boolean
  Private _Sonomama As Boolean
  Private _RestrictionsText As String

  ''' <summary>
  ''' Drag state for moving a secondary display window with Ctrl held down; both positions are in
  ''' screen coordinates.
  ''' </summary>
  Private mbMoving As Boolean
  Private mInitialMousePos As Point
  Private mInitialWindowPos As Point
#End Region

#Region " Constructor "
  ''' <summary>
  ''' Captures the form's layout at its current size, before any margins are loaded, so DoResize
  ''' later scales from the designer positions; mPlayer1OnRight is still False here, so player 1 is
  ''' the left panel.
  ''' </summary>
  Public Sub New(ByVal form As Form, ByVal ShidoImgList As ImageList, ByVal BackgroundImageList As ImageList, _
                 ByVal LeftPlayerDisp As PlayerDisplay, ByVal RightPlayerDisp As PlayerDisplay, _
                 ByVal MainTimer As MyControls.LEDControl)
    mForm = form
    mOrigImageList = ShidoImgList
    mBackgroundImageList = BackgroundImageList
    mLeftPlayerDisp = LeftPlayerDisp
    mRightPlayerDisp = RightPlayerDisp
    ledMatchTime = MainTimer

    ' The panels share the form's ScoreSystem only when the form implements IDisplayForm.
    If TypeOf form Is IDisplayForm Then
      LeftPlayerDisp.ScoreSystem = CType(form, IDisplayForm).ScoreSystem
      RightPlayerDisp.ScoreSystem = CType(form, IDisplayForm).ScoreSystem
    End If

    mOrigFormSize = form.Size
    ' Only the form's direct children are listed here; RecordOrigLayout recurses into their
    ' panels.
    For Each ctrl As Control In form.Controls
      RecordOrigLayout(ctrl)
    Next

    PlayerDisp(1).PlayerNum = 1
    PlayerDisp(2).PlayerNum = 2

    PlayerDisp(1).BackgroundColor = My.MySettings.Default.Color_Player1
    PlayerDisp(2).BackgroundColor = My.MySettings.Default.Color_Player2

    PlayerDisp(1).TextColor = My.MySettings.Default.Color_Player1Text
    PlayerDisp(2).TextColor = My.MySettings.Default.Color_Player2Text

    ' Both status labels start hidden, which is one of the conditions CheckCrawlingTextVisibility
    ' needs before it lets the scrolling text show.
    PlayerDisp(1).StatusLabel.Visible = False
    PlayerDisp(2).StatusLabel.Visible = False

    ' mOsaekomiLabel is still Nothing at this point, so only the player panels get their text;
    ' SetOsaekomiControls calls SetLanguage again once the label exists.
    SetLanguage()
  End Sub

  Public Sub SetOsaekomiControls(ByVal OsaekomiTimer As MyControls.LEDControl, ByVal OsaekomiLabel As Label, _
                                 ByVal OsaekomiScore As Label, ByVal AltTimer As Timer)
    ledOsaekomiTime = OsaekomiTimer
    mOsaekomiLabel = OsaekomiLabel
    lblOsaekomiScore = OsaekomiScore
    If lblOsaekomiScore IsNot Nothing Then
      ' Hidden until SetOsaekomiText receives non-empty text.
      lblOsaekomiScore.Visible = False
    End If
    tmrIndOsaekomiAlt = AltTimer
    SetLanguage()
  End Sub

  ''' <summary>
  ''' Also called again by OnRulesChanged, so it overwrites the rectangle and font size each time
  ''' but keeps the first text; label text is reapplied from the current rule overrides, which lets
  ''' a rules change switch the wording.
  ''' </summary>
  Private Sub RecordOrigLayout(ByVal ctrl As Control)
    mOrigCtrlRec(ctrl) = New Rectangle(ctrl.Location, ctrl.Size)
    mOrigFontSize(ctrl) = ctrl.Font.Size
    If Not _OrigLabelText.ContainsKey(ctrl) Then
      _OrigLabelText(ctrl) = ctrl.Text
    End If

    ' An exact type comparison, so subclasses of Label are not given text overrides; the panel
    ' check below is exact in the same way.
    If ctrl.GetType Is GetType(Label) Then
      ' Special cases: Change label text if requested in rules
      If gCurrentRules IsNot Nothing AndAlso _
        gCurrentRules.TextOverrides.ContainsKey(_OrigLabelText(ctrl)) Then
        ctrl.Text = gCurrentRules.TextOverrides(_OrigLabelText(ctrl))
      End If
    End If

    If ctrl.GetType Is GetType(Panel) OrElse ctrl.GetType Is GetType(TransparentPanel) Then
      For Each subctrl As Control In ctrl.Controls
        RecordOrigLayout(subctrl)
      Next
    End If
  End Sub

  ''' <summary>
  ''' Uses the rules' override for the key "Osaekomi Time" when one exists, else the resource
  ''' string, then lets each panel apply its own texts.
  ''' </summary>
  Public Sub SetLanguage()
    If mOsaekomiLabel IsNot Nothing Then
      If gCurrentRules IsNot Nothing AndAlso _
        gCurrentRules.TextOverrides.ContainsKey("Osaekomi Time") Then
        mOsaekomiLabel.Text = gCurrentRules.TextOverrides("Osaekomi Time")
      Else
        mOsaekomiLabel.Text = My.Resources.OsaekomiTime
      End If
    End If
    PlayerDisp(1).SetLanguage()
    PlayerDisp(2).SetLanguage()
  End Sub
#End Region

#Region " Form resizing "
  ''' <summary>
  ''' Example with no margins: reference 800x600 and form 1600x900 give horFactor 2, verFactor 1.5
  ''' and factor 1.5; a 100x40 control at (10,20) becomes 150x60, centred in the 200x60 box it would
  ''' get if stretched, so xadjust is 25 and it lands at (45,30) with its font size multiplied by
  ''' 1.5.
  ''' </summary>
  Public Sub DoResize()
    'Use mMarginTop to make room for shido display (space is wasted on netbooks...)

    Dim newMarginTop As Single = mMarginTop
    ' On a secondary display with names hidden, the top offset becomes negative by the shido
    ' label's top plus 30 pixels, which moves all form-level controls up by that much and also
    ' enlarges the vertical scale factor.
    If My.MySettings.Default.Display_2ndDispHideNames And Not mbIsMainDisplay Then
      newMarginTop -= mOrigCtrlRec(mLeftPlayerDisp.ShidoLabel).Top + 30
    End If

    Dim horFactor As Single = CSng(mForm.Width - mMarginLeft - mMarginRight) / mOrigFormSize.Width
    Dim verFactor As Single = (mForm.Height - newMarginTop - mMarginBottom) / mOrigFormSize.Height
    ' A zero factor, when the form's width or height equals its margins, would give zero-sized
    ' controls, so the layout is left as it is.
    If (horFactor = 0) Or (verFactor = 0) Then Exit Sub

    Dim factor As Single
    ' The smaller factor keeps most controls and all fonts in proportion and makes sure they fit
    ' in both directions.
    factor = Math.Min(horFactor, verFactor)

    For Each ctrl As Control In mOrigCtrlRec.Keys
      'Only resize the location of some controls as it is handled by the parent panel too
      Dim newsize As New Size(mOrigCtrlRec(ctrl).Width * horFactor, mOrigCtrlRec(ctrl).Height * verFactor)
      ' Score panels and text boxes stretch independently in each direction; every other control
      ' keeps its proportions and is centred inside the stretched box using xadjust and yadjust.
      If (ctrl Is mLeftPlayerDisp.ScorePanel) Or _
        (ctrl Is mRightPlayerDisp.ScorePanel) Or _
        (ctrl.GetType Is GetType(TextBox)) Then
        ctrl.Size = newsize
      Else
        ctrl.Size = New Size(mOrigCtrlRec(ctrl).Width * factor, mOrigCtrlRec(ctrl).Height * factor)
      End If

      Dim xadjust As Integer = (newsize.Width - ctrl.Size.Width) \ 2
      Dim yadjust As Integer = (newsize.Height - ctrl.Size.Height) \ 2

      ' Controls inside panels are positioned relative to their parent, which is already scaled,
      ' so the margins apply only to direct children of the form.
      If ctrl.Parent IsNot mForm Then
        ' Note: Don't set X and Y separately, the control will move twice and cause a repaint (flicker)
        ctrl.Location = New Point(mOrigCtrlRec(ctrl).Location.X * horFactor + xadjust, _
                                  mOrigCtrlRec(ctrl).Location.Y * verFactor + yadjust)
      Else
        ctrl.Location = New Point(CInt(mOrigCtrlRec(ctrl).Location.X * horFactor + xadjust) + mMarginLeft, _
                                  CInt(mOrigCtrlRec(ctrl).Location.Y * verFactor + newMarginTop + yadjust))
      End If
      ' The font is rebuilt from the recorded size each time, so repeated resizes do not compound
      ' rounding.
      If ctrl.Font IsNot Nothing Then
        ctrl.Font = New Font(ctrl.Font.Name, mOrigFontSize(ctrl) * factor, ctrl.Font.Style)
      End If
    Next

    ' The scaled shido images are rebuilt only when the left panel has its first indicator, and
    ' all eight indicators then share the one new ImageList.
    If mLeftPlayerDisp.ledShido1 IsNot Nothing Then
      'Create resized indicator images
      Dim height As Integer = mLeftPlayerDisp.ledShido1.Height
      Dim width As Integer = mLeftPlayerDisp.ledShido1.Width
      ' The previous list and bitmaps are held until every indicator points at the new list, and
      ' only then disposed, so no indicator is left referring to a disposed list.
      Dim oldImages As ImageList = mScaledShidoImages
      Dim oldBitmaps As List(Of Bitmap) = mScaledShidoBitmaps
      mScaledShidoBitmaps = New List(Of Bitmap)
      mScaledShidoImages = New ImageList()
      mScaledShidoImages.ImageSize = New Size(width, height)
      mScaledShidoImages.ColorDepth = mOrigImageList.ColorDepth

      Dim firstImage As Boolean = True
      For Each origImg As Image In mOrigImageList.Images
        Dim scaledImage As New Bitmap(width, height, origImg.PixelFormat)
        Dim destRect As New Rectangle(0, 0, scaledImage.Width, scaledImage.Height)
        Using g As Graphics = Graphics.FromImage(scaledImage)
          If firstImage Then
            ' Draw first (background) image brighter so it looks good with the brightened LED segments
            Dim attr As New ImageAttributes()
            ' Gamma is exp(1 - brightness/100): brightness 100 gives gamma 1 and leaves the image
            ' unchanged, 50 gives about 1.65 and 150 about 0.61.
            Dim brightness As Integer = My.MySettings.Default.Color_LED_OffSegmentBrightness
            attr.SetGamma(Math.Exp(1 - (brightness / 100)))
            g.DrawImage(origImg, destRect, 0, 0, origImg.Width, origImg.Height, GraphicsUnit.Pixel, attr)
            attr.Dispose()
            firstImage = False
          Else
            ' Every image after the first is simply stretched to the indicator size.
            g.DrawImage(origImg, 0, 0, scaledImage.Width, scaledImage.Height)
          End If
        End Using
        ' Each bitmap goes into the ImageList for display and into mScaledShidoBitmaps so that the
        ' next resize can dispose it.
        mScaledShidoImages.Images.Add(scaledImage)
        mScaledShidoBitmaps.Add(scaledImage)
      Next

      'Assign the newly created images
      If mLeftPlayerDisp.ledShido1 IsNot Nothing Then mLeftPlayerDisp.ledShido1.ImageList = mScaledShidoImages
      If mLeftPlayerDisp.ledShido2 IsNot Nothing Then mLeftPlayerDisp.ledShido2.ImageList = mScaledShidoImages
      If mLeftPlayerDisp.ledShido3 IsNot Nothing Then mLeftPlayerDisp.ledShido3.ImageList = mScaledShidoImages
      If mLeftPlayerDisp.ledShido4 IsNot Nothing Then mLeftPlayerDisp.ledShido4.ImageList = mScaledShidoImages
      If mRightPlayerDisp.ledShido1 IsNot Nothing Then mRightPlayerDisp.ledShido1.ImageList = mScaledShidoImages
      If mRightPlayerDisp.ledShido2 IsNot Nothing Then mRightPlayerDisp.ledShido2.ImageList = mScaledShidoImages
      If mRightPlayerDisp.ledShido3 IsNot Nothing Then mRightPlayerDisp.ledShido3.ImageList = mScaledShidoImages
      If mRightPlayerDisp.ledShido4 IsNot Nothing Then mRightPlayerDisp.ledShido4.ImageList = mScaledShidoImages
      If oldImages IsNot Nothing Then oldImages.Dispose()
      For Each bmp As Bitmap In oldBitmaps
        bmp.Dispose()
      Next

      ' The scrolling text band starts at the left status label's top and spans the full form
      ' width down to the bottom margin; it is only set inside this branch, so without shido
      ' indicators it keeps a height of 0 and the text is not drawn.
      Dim crawltextTop As Integer = mLeftPlayerDisp.StatusLabel.Top
      mCrawlingTextRect = New Rectangle(0, crawltextTop, mForm.Width, mForm.Height - crawltextTop _
                                          - mMarginBottom)
    End If

    ' Size is part of the background key, so this repaint also rebuilds the cached background.
    mForm.Invalidate()
  End Sub

  Public Property Round() As Integer
    Get
      Return _round
    End Get
    Set(ByVal value As Integer)
      ' Values outside 1 to 9 are ignored and the previous round stays.
      If value >= 1 AndAlso value <= 9 Then
        _round = value
        If ledRound IsNot Nothing Then
          ledRound.Text = value.ToString()
        End If
      End If
    End Set
  End Property

  Public Property Logo() As Image
    Get
      Return _Logo
    End Get
    Set(ByVal value As Image)
      ' No repaint is requested; the cached background picks up a new logo at the next paint
      ' because, with ShowLogo on, the key includes Logo.GetHashCode().
      _Logo = value
    End Set
  End Property

  Private Property Background() As Bitmap
    Get
      Return _Background
    End Get
    Set(ByVal value As Bitmap)
      _Background = value
    End Set
  End Property

  Public Property CrawlingText() As String
    Get
      Return mCrawlingText
    End Get
    Set(ByVal Text As String)
      ' Width is reset so the next paint remeasures the text, and visibility is rechecked because
      ' an empty text hides the band.
      mCrawlingText = Text
      mCrawlingTextWidth = 0
      CheckCrawlingTextVisibility()
    End Set
  End Property

  Private Function CalcBackgroundHash() As String
    ' Any change in form size, golden score state, player colours, side swap or margins produces a
    ' different key and so a redraw; the form height comes before the width.
    Dim s As String = String.Join(":", New Object() {mForm.Height, mForm.Width, mbGoldenScoreRound, My.MySettings.Default.Color_Player1.ToString(), My.MySettings.Default.Color_Player2.ToString(), SwapPlayerSides.ToString(), mMarginTop, mMarginLeft, mMarginBottom, mMarginRight})

    ' The round marker depends only on the rules' round count and on ledRound existing, not on
    ' ledRound.Visible.
    If gCurrentRules IsNot Nothing AndAlso gCurrentRules.NumberOfRounds > 1 AndAlso ledRound IsNot Nothing Then
      s &= " +ROUNDS+"
    End If

    If My.MySettings.Default.ShowLogo Then
      Return String.Join(":", New Object() {s, If(Logo Is Nothing, "", Logo.GetHashCode().ToString()), My.MySettings.Default.LogoTop, My.MySettings.Default.LogoLeft, My.MySettings.Default.LogoWidth, My.MySettings.Default.LogoHeight})
    Else
      Return s
    End If
  End Function

  ''' <summary>
  ''' Draws the static background into the cached bitmap: an outer fill, one rounded outline per
  ''' player that wraps around the match timer, the round indicator and the osaekomi area, then the
  ''' logo, and finally it queues changes to the player name widths so they clear the logo or round
  ''' area.
  ''' </summary>
  Private Sub PaintBackground(ByVal g As Graphics)
    ' Sizes scale from an 800-pixel-wide design: base is 20 pixels per 800 of width, so a
    ' 1600-pixel form gets base 40 and a corner diameter dBorder of 80.
    Dim base As Single = 20 * mForm.Width / 800
    Dim dBorder As Integer = CInt(2 * base)

    ' Half the gap between the match timer and the score panel, used as the spacing around the
    ' timer on each side.
    Dim margins As Integer = (mLeftPlayerDisp.ScorePanel.Top - ledMatchTime.Bottom) \ 2

    Dim topBorderFromRadius As Single = base
    Dim topBorder As Integer = dBorder
    Dim bottomBorderFromRadius As Integer
    Dim MidTopBorderFromRadius As Integer
    Dim MidTopBorder As Integer
    Dim MidBottomBorder As Integer
    Dim sideToShowLogo As Integer
    Dim sideLimit As Integer
    Dim sideLimit2 As Integer
    Dim osaekomiLimit As Integer

    ' Golden score tiles background image 0 over the whole client area; otherwise the form's
    ' BackColor is used.
    If mbGoldenScoreRound Then
      'Golden score
      Using brOuterBackground As New TextureBrush(mBackgroundImageList.Images(0))
        g.FillRectangle(brOuterBackground, mForm.ClientRectangle)
      End Using
    Else
      Using brOuterBackground As New SolidBrush(mForm.BackColor)
        g.FillRectangle(brOuterBackground, mForm.ClientRectangle)
      End Using
    End If

    ' Draw the main background
    g.SmoothingMode = SmoothingMode.AntiAlias

    'Draw the lefthand background
    Dim top As Integer = 0
    ' bottom is where the upper band's lower corner begins. When the timer sits too close to the
    ' top for a full corner the corner shrinks: timer top 30, margins 10 and topBorder 40 give
    ' bottom -20, so topBorder becomes 20, the radius offset 10, and bottom 0.
    Dim bottom As Integer = ledMatchTime.Top - margins - topBorder
    bottomBorderFromRadius = bottom + topBorder
    If bottom < 0 Then
      bottom = (ledMatchTime.Top - margins) \ 2
      topBorderFromRadius = bottom
      topBorder = ledMatchTime.Top - margins
      bottomBorderFromRadius = topBorder
      bottom = 0
    End If
    ' The middle band's corners sit halfway between the match timer and the score panels.
    MidTopBorderFromRadius = (ledMatchTime.Bottom + mLeftPlayerDisp.ScorePanel.Top) \ 2 - dBorder
    MidTopBorder = MidTopBorderFromRadius + dBorder
    MidBottomBorder = mForm.Height - mMarginBottom - dBorder

    ' sideToShowLogo is the inner edge beside the timer; sideLimit2 moves left to clear the round
    ' indicator when it shows.
    sideToShowLogo = ledMatchTime.Left - margins
    sideLimit = (mForm.Width - margins) \ 2 - topBorder
    sideLimit2 = sideLimit
    If (ledRound IsNot Nothing AndAlso ledRound.Visible = True) Then
      sideLimit2 = ledRound.Left - margins \ 2 - dBorder
    End If
    ' The left shape stops short of the osaekomi timer and, if present, of the left osaekomi
    ' pointer; the left edge of the score label area is recorded from the same value.
    If ledOsaekomiTime IsNot Nothing Then
      osaekomiLimit = (mLeftPlayerDisp.ScorePanel.Right + ledOsaekomiTime.Left) \ 2 - dBorder
      If mLeftPlayerDisp.OsaekomiPointer IsNot Nothing Then
        osaekomiLimit = Math.Min(osaekomiLimit, mLeftPlayerDisp.OsaekomiPointer.Left - 5 - dBorder)
      End If
      mAreaUnderOsaekomiTimeLeft = osaekomiLimit + dBorder
    Else
      osaekomiLimit = sideLimit
      mAreaUnderOsaekomiTimeLeft = osaekomiLimit
    End If

    ' Arcs are added clockwise, and GraphicsPath joins consecutive arcs with straight lines, so
    ' each AddArc adds one rounded corner; the -90 sweeps make the concave corners where the
    ' outline turns back around the timer.
    Dim path As New GraphicsPath()
    path.AddLine(0, top, (mForm.Width - margins) \ 2 - topBorderFromRadius, top)
    path.AddArc(sideLimit2, top, topBorder, topBorder, 270, 90)
    path.AddArc(sideLimit2, bottom, topBorder, topBorder, 0, 90)
    path.AddArc(sideToShowLogo, bottomBorderFromRadius, dBorder, dBorder, 270, -90)
    path.AddArc(sideToShowLogo, MidTopBorderFromRadius, dBorder, dBorder, 180, -90)
    path.AddArc(osaekomiLimit, MidTopBorder, dBorder, dBorder, 270, 90)
    path.AddArc(osaekomiLimit, MidBottomBorder, dBorder, dBorder, 0, 90)
    path.AddLine(0, mForm.Height - mMarginBottom, 0, 0)
    path.CloseFigure()

    Using brLeftPlayerBackground As New SolidBrush(mLeftPlayerDisp.BackgroundColor)
      Using brRightPlayerBackground As New SolidBrush(mRightPlayerDisp.BackgroundColor)
        g.FillPath(brLeftPlayerBackground, path)


        'Draw the righthand background
        sideToShowLogo = ledMatchTime.Right + margins - dBorder
        ' The right shape mirrors the left one about the timer, starting from the mirrored side
        ' limit.
        sideLimit = sideLimit + margins + topBorder
        sideLimit2 = sideLimit
        If (ledRound IsNot Nothing AndAlso ledRound.Visible = True) Then
          sideLimit2 = ledRound.Right + margins \ 2
        End If
        If ledOsaekomiTime IsNot Nothing Then
          osaekomiLimit = (mRightPlayerDisp.ScorePanel.Left + ledOsaekomiTime.Right) \ 2
          If mRightPlayerDisp.OsaekomiPointer IsNot Nothing Then
            osaekomiLimit = Math.Max(osaekomiLimit, mRightPlayerDisp.OsaekomiPointer.Right + 5)
          End If
        Else
          osaekomiLimit = sideLimit
        End If
        mAreaUnderOsaekomiTimeRight = osaekomiLimit

        ' The right outline runs counterclockwise from the right margin down, then back around the
        ' same corners in mirror order.
        Dim path2 As New GraphicsPath()
        path2.AddLine(mForm.Width - mMarginRight, top, mForm.Width - mMarginRight, mForm.Height - mMarginBottom)
        path2.AddArc(osaekomiLimit, MidBottomBorder, dBorder, dBorder, 90, 90)
        path2.AddArc(osaekomiLimit, MidTopBorder, dBorder, dBorder, 180, 90)
        path2.AddArc(sideToShowLogo, MidTopBorderFromRadius, dBorder, dBorder, 90, -90)
        path2.AddArc(sideToShowLogo, bottomBorderFromRadius, dBorder, dBorder, 0, -90)
        path2.AddArc(sideLimit2, bottom, topBorder, topBorder, 90, 90)
        path2.AddArc(sideLimit2, top, topBorder, topBorder, 180, 90)
        path.CloseFigure()
        g.FillPath(brRightPlayerBackground, path2)
        path.Dispose()
        path2.Dispose()
      End Using
    End Using


    '/////// START DRAWING LOGO in (hopefully) an optimal size

    'Default value of rectangle that the logo + round indicator will flow within
    Dim logoRoundArea As New RectangleF(0, 0, 1, 1)
    ' Logo settings are in an 800x600 design space and are scaled separately in each direction:
    ' LogoLeft 300 and LogoWidth 200 on a 1600x900 form give a left edge of 600 and a width of
    ' 400.
    If Logo IsNot Nothing AndAlso Logo.Height > 0 AndAlso My.MySettings.Default.ShowLogo Then

      'Height/Width/Top/Left/other values of destination logo area
      Dim logoRectDestLeft As Decimal = My.MySettings.Default.LogoLeft / 800 * mForm.Width
      Dim logoRectDestTop As Decimal = My.MySettings.Default.LogoTop / 600 * mForm.Height
      Dim logoRectDestHeight As Decimal = My.MySettings.Default.LogoHeight * mForm.Height / 600
      Dim logoRectDestWidth As Decimal = My.MySettings.Default.LogoWidth * mForm.Width / 800

      ' With MaintainLogoAspect the width is scaled by the vertical factor instead, and the left
      ' edge moves by half the difference to stay centred: on 1600x900 with LogoWidth 200 the
      ' width drops from 400 to 300 and the left edge moves right by 50.
      If My.MySettings.Default.MaintainLogoAspect Then
        Dim logoRectDestHeightAspect As Decimal = My.MySettings.Default.LogoWidth * mForm.Height / 600
        logoRectDestLeft = logoRectDestLeft + (logoRectDestWidth - logoRectDestHeightAspect) / 2
        logoRectDestWidth = logoRectDestHeightAspect
      End If

      _logoRect = New RectangleF(CSng(logoRectDestLeft), CSng(logoRectDestTop), CSng(logoRectDestWidth), CSng(logoRectDestHeight))
      logoRoundArea = _logoRect

      'Draw in the Source rectangle of the image (i.e sections of the image to scale) in the Source measurement unit (pixel in this case)
      'into the Destination rectangle of the target.
      Dim logoRectSource As New RectangleF(0, 0, Logo.Width, Logo.Height)
      g.DrawImage(Logo, _logoRect, logoRectSource, GraphicsUnit.Pixel)


    End If
    ' A visible round indicator replaces the logo as the area the names must avoid, widened by
    ' half a margin on each side.
    If (ledRound IsNot Nothing AndAlso ledRound.Visible = True) Then
      logoRoundArea = New RectangleF(ledRound.Left - margins \ 2, ledRound.Top, _
                                     ledRound.Width + margins, ledRound.Height)
    End If
    '/////// END DRAWING LOGO

    '/////// BEGIN ADJUST LEFT FACING CONTROLS (PLAYER NAME) IF THEY OVERLAP THE LOGO AREA
    ' Delay update until we've finished painting
    Dim leftBorder As Single = (mForm.Width - margins) \ 2 - topBorderFromRadius
    ' Changing bounds during painting would set off more layout and painting, so each change is
    ' posted with BeginInvoke and AdjustControl applies it after this paint has returned. A left
    ' name that overlaps the avoid area is cut to end one pixel before it; otherwise it is
    ' stretched to the left band's edge, posted only when the width differs.
    Dim rect1 As RectangleF = GetControlRect(mLeftPlayerDisp.PlayerName)
    If rect1.IntersectsWith(logoRoundArea) Then
      rect1.Width = CInt(logoRoundArea.Left - rect1.Left - 1)
      mForm.BeginInvoke(New AdjustControlDelegate(AddressOf AdjustControl), mLeftPlayerDisp.PlayerName, rect1)
    Else
      rect1.Width = leftBorder - rect1.Left
      If CInt(rect1.Width) <> mLeftPlayerDisp.PlayerName.Width AndAlso Not rect1.IntersectsWith(logoRoundArea) Then
        mForm.BeginInvoke(New AdjustControlDelegate(AddressOf AdjustControl), mLeftPlayerDisp.PlayerName, rect1)
      End If
    End If
    '/////// END ADJUST LEFT FACING CONTROLS

    '/////// BEGIN ADJUST RIGHT FACING CONTROLS (PLAYER NAME) IF THEY OVERLAP THE LOGO AREA
    ' Delay update until we've finished painting
    Dim leftBorder2 As Single = mForm.Width - leftBorder
    ' The right name mirrors this: an overlapping name keeps its right edge and has its left edge
    ' moved one pixel past the area, so with area right 500 and X 480 the shift is 21; otherwise
    ' its left edge moves to leftBorder2 and it widens by the same amount.
    rect1 = GetControlRect(mRightPlayerDisp.PlayerName)
    If rect1.IntersectsWith(logoRoundArea) Then
      Dim distIntersect As Integer = CInt(logoRoundArea.Right - rect1.X) + 1
      rect1.Width = rect1.Width - distIntersect
      rect1.X = rect1.X + distIntersect

      mForm.BeginInvoke(New AdjustControlDelegate(AddressOf AdjustControl), mRightPlayerDisp.PlayerName, rect1)
    Else
      Dim distIntersect As Integer = CInt(rect1.X - leftBorder2)
      rect1.X = rect1.X - distIntersect
      If CInt(leftBorder2) <> mRightPlayerDisp.PlayerName.Left AndAlso Not rect1.IntersectsWith(logoRoundArea) Then
        rect1.Width = rect1.Width + distIntersect
        mForm.BeginInvoke(New AdjustControlDelegate(AddressOf AdjustControl), mRightPlayerDisp.PlayerName, rect1)
      End If
    End If
    '/////// END ADJUST RIGHT FACING CONTROLS
  End Sub

  Private Delegate Sub AdjustControlDelegate(ByVal ctrl As Control, ByVal rect As RectangleF)
  ''' <summary>
  ''' Writes Left and Width only when one of them differs, so re-posting the same bounds from a
  ''' later paint does not set off another layout.
  ''' </summary>
  Private Sub AdjustControl(ByVal ctrl As Control, ByVal rect As RectangleF)
    If ctrl.Left <> CInt(rect.Left) OrElse ctrl.Width <> CInt(rect.Width) Then
      ctrl.Left = CInt(rect.Left)
      ctrl.Width = CInt(rect.Width)
    End If
  End Sub

  ''' <summary>
  ''' Bounds in the control's parent coordinates.
  ''' </summary>
  Private Function GetControlRect(ByVal ctrl As Control) As RectangleF
    Return New RectangleF(ctrl.Left, ctrl.Top, ctrl.Width, ctrl.Height)
  End Function

  ''' <summary>
  ''' Takes the form's PaintEventArgs, rebuilds the cached background bitmap only when its key
  ''' changes or the form has no background image, and then draws the per-paint overlays, the
  ''' restrictions box and the scrolling text, directly on e.Graphics.
  ''' </summary>
  Public Sub PaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
    ' A Bitmap with a zero dimension cannot be created, so a collapsed form paints nothing.
    If mForm.Width = 0 OrElse mForm.Height = 0 Then
      ' Nothing to draw
      Return
    End If

    ' The form draws the cached bitmap as its BackgroundImage, so ordinary repaints and partial
    ' invalidations cost no outline drawing.
    If CalcBackgroundHash() <> _backgroundHash OrElse mForm.BackgroundImage Is Nothing Then
      _backgroundHash = CalcBackgroundHash()

      If Background IsNot Nothing Then
        Background.Dispose()
      End If
      Background = New Bitmap(mForm.Width, mForm.Height)
      Using g As Graphics = Graphics.FromImage(Background)
        PaintBackground(g)
      End Using
      mForm.BackgroundImage = Background
      ' The bitmap is exactly the form size, so it is drawn at the top-left without scaling or
      ' tiling.
      mForm.BackgroundImageLayout = ImageLayout.None
    End If

    Dim base As Single = 20 * mForm.Width / 800
    Dim margins As Integer = (mLeftPlayerDisp.ScorePanel.Top - ledMatchTime.Bottom) \ 2

    ' The restrictions box is fitted between the left player name's bottom and the match timer's
    ' top, centred across the form, in a black rounded box with a red outline.
    If Not String.IsNullOrEmpty(RestrictionsText) Then
      'point y-value of the top of the overlaying restrictions label
      'We just give it base 4 pixels padding
      Dim yUpper As Integer = CInt(mLeftPlayerDisp.PlayerName.Bottom) + 4

      'point y-value of the bottom of the overlaying restrictions label
      Dim yLower As Integer = ledMatchTime.Top - (margins - 4)

      ' Whichever font FindOptimalFontSize returns, including its cloned fallback, is disposed by
      ' this Using.
      Using restrictionsFont As Font = FindOptimalFontSize(RestrictionsText, New SizeF(mForm.Width, yLower - yUpper), mLeftPlayerDisp.StatusLabel.Font, e.Graphics)
        Dim restrictionsSize As SizeF = e.Graphics.MeasureString(RestrictionsText, restrictionsFont)
        restrictionsSize.Width += margins 'ajdust to add the margins on the sides of each players name

        ' Centring example: a 1024-pixel form and a box 300 wide give x = 362.
        Dim x As Integer = CInt((mForm.Width - restrictionsSize.Width) / 2)
        Dim y As Integer = CInt((yUpper + yLower) / 2 - restrictionsSize.Height / 2)

        Dim restrictionLabel As Rectangle

        restrictionLabel = New Rectangle(x, y, CInt(restrictionsSize.Width), CInt(restrictionsSize.Height))

        Common.FillRoundRect(e.Graphics, restrictionLabel, base / 2, Color.Black, 200)
        Common.DrawRoundRect(e.Graphics, restrictionLabel, base / 2, Color.Red, 4)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        e.Graphics.DrawString(RestrictionsText, restrictionsFont, Brushes.White, restrictionLabel, sf)
        sf.Dispose()
      End Using
    End If

    'Draw crawling text inside crawl rectangle
    If mCrawlingTextVisible AndAlso mCrawlingTextRect.Height > 0 AndAlso mCrawlingTextOpacity > 0 Then
      ' The band's darkness follows the text alpha but is capped at 200 so the background never
      ' becomes fully opaque.
      Using brTextBackground As New SolidBrush(Color.FromArgb(Math.Min(mCrawlingTextOpacity, 200), 0, _
                                                               0, 0))
        e.Graphics.FillRectangle(brTextBackground, mCrawlingTextRect)
      End Using

      ' Font height is 80 percent of the band's height, in pixels, so the text scales with the
      ' layout.
      Using fCrawl As New Font(mLeftPlayerDisp.StatusLabel.Font.FontFamily, mCrawlingTextRect.Height * 0.8, _
                               FontStyle.Regular, GraphicsUnit.Pixel)
        Dim sizeCrawl As SizeF = e.Graphics.MeasureString(mCrawlingText, fCrawl, New PointF(0, 0), _
                                                          StringFormat.GenericTypographic)

        ' convert pixel dimensions to world coords
        Dim pts As PointF() = { _
          New PointF(sizeCrawl.Width, sizeCrawl.Height), _
          New PointF(0, 0)}
        ' Width is taken as the difference between the two transformed points so any translation
        ' cancels; 100 pixels are then added as the gap between repeated copies.
        e.Graphics.TransformPoints(CoordinateSpace.Device, _
                                   CoordinateSpace.World, pts)

        ' take the absolute value of the dimensions
        mCrawlingTextWidth = CInt(Math.Abs(pts(0).X - pts(1).X)) + 100

        Using brTextForeground As New SolidBrush(Color.FromArgb(mCrawlingTextOpacity, 255, 255, 255))
          ' Copies are drawn from the current offset across the band, one copy width apart, so the
          ' band stays filled while the offset scrolls and wraps.
          For x As Integer = mCrawlingTextCurOffset To mCrawlingTextRect.Width Step mCrawlingTextWidth
            e.Graphics.DrawString(mCrawlingText, fCrawl, brTextForeground, New Point(x, mCrawlingTextRect.Y))
          Next
        End Using
      End Using
    End If
  End Sub
#End Region

#Region " Player Controls "
  Public Sub SetGoldenScoreRound(ByVal value As Boolean)
    mbGoldenScoreRound = value

    ' The golden score flag also reaches the background through its key; the labels turn black to
    ' stand out on the textured fill. Only the text is set here, while SetOsaekomiText decides
    ' whether the score label is shown.
    If value Then
      If lblOsaekomiScore IsNot Nothing Then
        lblOsaekomiScore.ForeColor = Color.Black
        lblOsaekomiScore.Text = My.Resources.GoldenScore
        mOsaekomiLabel.ForeColor = Color.Black
      End If
    Else
      If lblOsaekomiScore IsNot Nothing Then
        lblOsaekomiScore.ForeColor = Color.White
        mOsaekomiLabel.ForeColor = Color.White
      End If
    End If

    mForm.Invalidate()
  End Sub

  Public Property IsMainDisplay() As Boolean
    Get
      Return mbIsMainDisplay
    End Get
    Set(ByVal value As Boolean)
      mbIsMainDisplay = value
      ' Clearing the flag removes the timers' context menus on a secondary display; setting it to
      ' True again does not restore them.
      If Not value Then
        If ledOsaekomiTime IsNot Nothing Then ledOsaekomiTime.ContextMenuStrip = Nothing
        If ledMatchTime IsNot Nothing Then ledMatchTime.ContextMenuStrip = Nothing
      End If
    End Set
  End Property

  Public Sub OnAnimationTimer()
    If mCrawlingTextVisible Then
      ' Moves the text left by TextCrawlSpeed pixels per call and wraps by exactly one copy width,
      ' which looks seamless because the copies are spaced that far apart: width 400, offset -398
      ' and speed 5 give -403, wrapped to -3.
      mCrawlingTextCurOffset -= My.MySettings.Default.TextCrawlSpeed
      ' If completely off left side, jump back to right side
      If mCrawlingTextCurOffset < -mCrawlingTextWidth Then mCrawlingTextCurOffset += mCrawlingTextWidth

      ' ShowNextMatch fades the text in or out by 5 alpha per tick instead of switching it at
      ' once.
      If My.MySettings.Default.ShowNextMatch Then
        If mCrawlingTextOpacity < 255 Then mCrawlingTextOpacity += 5
      Else
        If mCrawlingTextOpacity > 0 Then mCrawlingTextOpacity -= 5
      End If

      ' Only the band is repainted; the cached background under it is reused.
      mForm.Invalidate(mCrawlingTextRect)
    End If
  End Sub

  Default Public ReadOnly Property PlayerDisp(ByVal n As Integer) As PlayerDisplay
    Get
      ' Any number other than 1 resolves to player 2's panel, so 0 or 3 map to player 2.
      If n = 1 Then
        If mPlayer1OnRight Then
          Return mRightPlayerDisp
        Else
          Return mLeftPlayerDisp
        End If
      Else
        If mPlayer1OnRight Then
          Return mLeftPlayerDisp
        Else
          Return mRightPlayerDisp
        End If
      End If
    End Get
  End Property

  Public Property PlayerName(ByVal PlayerNum As Integer) As String
    Get
      Return PlayerDisp(PlayerNum).PlayerName.Text
    End Get
    Set(ByVal value As String)
      PlayerDisp(PlayerNum).PlayerName.Text = value
    End Set
  End Property

  Public Property MatchTime() As String
    Get
      Return ledMatchTime.Text
    End Get
    Set(ByVal value As String)
      ledMatchTime.Text = value
    End Set
  End Property

  Public Property OsaekomiTime() As String
    Get
      If ledOsaekomiTime Is Nothing Then
        Return ""
      Else
        Return ledOsaekomiTime.Text
      End If
    End Get
    Set(ByVal value As String)
      ' Without an osaekomi timer, writes are ignored and reads return an empty string.
      If ledOsaekomiTime IsNot Nothing Then
        ledOsaekomiTime.Text = value
      End If
    End Set
  End Property

  Public Property Mate() As Boolean
    Get
      Return _Mate
    End Get
    Set(ByVal value As Boolean)
      _Mate = value
      ' The match timer's border shows the stopped-timer colour while the match is halted.
      If value Then
        ledMatchTime.BorderColor = My.MySettings.Default.Color_StoppedTimer
      Else
        ledMatchTime.BorderColor = Color.Black
      End If
      mForm.Invalidate()
    End Set
  End Property

  Public Property Sonomama() As Boolean
    Get
      If ledOsaekomiTime Is Nothing Then
        Return False
      Else
        Return _Sonomama
      End If
    End Get
    Set(ByVal value As Boolean)
      ' Without an osaekomi timer the flag is not stored and always reads False.
      If ledOsaekomiTime IsNot Nothing Then
        _Sonomama = value
        If value Then
          ledOsaekomiTime.BorderColor = My.MySettings.Default.Color_StoppedTimer
        Else
          ledOsaekomiTime.BorderColor = Color.Black
        End If
        mForm.Invalidate()
      End If
    End Set
  End Property

  Public Sub HilightScoreDigit(ByVal PlayerNum As Integer, ByVal Digit As Common.ControlID, ByVal bSet As Boolean)
    PlayerDisp(PlayerNum).HilightScoreDigit(Digit, bSet)
  End Sub

  Public WriteOnly Property OsaekomiText() As String
    Set(ByVal value As String)
      SetOsaekomiText(value)
    End Set
  End Property

  Public Delegate Sub DelegateVoidString(ByVal str As String)
  Private Sub SetOsaekomiText(ByVal str As String)
    ' Nothing happens when there is no score label, the form has no handle yet or it is hidden, so
    ' text sent to a hidden display is dropped rather than kept.
    If Not (lblOsaekomiScore Is Nothing OrElse Not mForm.IsHandleCreated OrElse Not mForm.Visible) Then
      ' Invoke re-enters this method on the form's thread and blocks the caller until it finishes.
      If lblOsaekomiScore.InvokeRequired OrElse mForm.InvokeRequired Then
        mForm.Invoke(New DelegateVoidString(AddressOf SetOsaekomiText), str)
      Else
        ' The label spans the area under the osaekomi timer that the last background paint
        ' measured, with width right minus left plus one; this step waits until a paint has set a
        ' positive left edge.
        If mAreaUnderOsaekomiTimeLeft > 0 Then
          If lblOsaekomiScore.Left <> mAreaUnderOsaekomiTimeLeft Then _
           lblOsaekomiScore.Left = mAreaUnderOsaekomiTimeLeft
          If lblOsaekomiScore.Right <> mAreaUnderOsaekomiTimeRight Then _
            lblOsaekomiScore.Width = mAreaUnderOsaekomiTimeRight - mAreaUnderOsaekomiTimeLeft + 1
        End If

        ' The label is stretched down to its parent's bottom edge, so the font fitting below gets
        ' the full height.
        If lblOsaekomiScore.Bottom < lblOsaekomiScore.Parent.Height Then _
          lblOsaekomiScore.Height = lblOsaekomiScore.Parent.Height - lblOsaekomiScore.Top

        ' Fits the font to the new size, applies rule overrides and sets the text.
        ResizeLabelTextToFit(lblOsaekomiScore, str)

        ' Visibility must be set before CheckCrawlingTextVisibility, which reads it to decide
        ' whether the scrolling text may show.
        lblOsaekomiScore.Visible = Not String.IsNullOrEmpty(str)
        CheckCrawlingTextVisibility()
      End If
    End If
  End Sub

  Public Property RestrictionsText As String
    Get
      Return _RestrictionsText
    End Get
    Set(ByVal value As String)
      _RestrictionsText = value
      mForm.Invalidate()
    End Set
  End Property

  Private Sub CheckCrawlingTextVisibility()
    'The crawling text is visible when there is no current score being displayed
    Dim NewVisible As Boolean = Not String.IsNullOrEmpty(mCrawlingText) AndAlso _
      (lblOsaekomiScore Is Nothing OrElse Not lblOsaekomiScore.Visible) AndAlso _
      Not mLeftPlayerDisp.StatusLabel.Visible AndAlso _
      Not mRightPlayerDisp.StatusLabel.Visible
    ' The band shows only with a non-empty text and with no osaekomi score or status label
    ' showing. Restarting the alpha at 0 when it reappears lets OnAnimationTimer fade it in.
    If NewVisible <> mCrawlingTextVisible Then
      mCrawlingTextVisible = NewVisible
      If NewVisible Then
        mCrawlingTextOpacity = 0
      End If
      mForm.Invalidate(mCrawlingTextRect)
    End If
  End Sub

  Private Delegate Sub DelegateSetScore(ByVal playerNum As Integer, ByVal score As Score)
  Public Sub SetScore(ByVal player As Integer, ByVal score As Score)
    ' The score is dropped if the panel's name label has no handle yet.
    Dim ctrl As PlayerDisplay = PlayerDisp(player)
    If ctrl.PlayerName.IsHandleCreated Then
      ' The call is marshalled through the name label when either label needs it; the player
      ' number is passed so PlayerDisp resolves the panel again on the form's thread.
      If ctrl.PlayerName.InvokeRequired Or ctrl.StatusLabel.InvokeRequired Then
        ctrl.PlayerName.Invoke(New DelegateSetScore(AddressOf SetScore), player, score)
      Else
        ' Crawl visibility is rechecked afterwards because it depends on the status labels.
        PlayerDisp(player).SetScore(score)
        CheckCrawlingTextVisibility()
      End If
    End If
  End Sub

  Property OsaekomiPlayer() As Integer
    Get
      ' Returns 0 when the panels have no pointers, -1 when both pointers show, else the player
      ' whose pointer shows the normal rather than the dimmed image, or 0 if none does.
      If PlayerDisp(1).OsaekomiPointer Is Nothing Then
        Return 0
      End If
      If PlayerDisp(1).OsaekomiPointer.Visible And PlayerDisp(2).OsaekomiPointer.Visible Then _
        Return -1

      For i As Integer = 1 To 2
        If PlayerDisp(i).OsaekomiPointer.Visible AndAlso PlayerDisp(i).OsaekomiPointer.Image Is PlayerDisp(i).OsaekomiImageNormal Then
          Return i
        End If
      Next

      Return 0
    End Get
    Set(ByVal value As Integer)
      ' Value 1 or 2 shows that player's pointer normal and, on the main display, the other
      ' dimmed; -1 shows both normal; 0 hides both. On a secondary display the other player's
      ' pointer is hidden instead of dimmed.
      If PlayerDisp(1).OsaekomiPointer IsNot Nothing Then
        PlayerDisp(1).OsaekomiPointer.Text = ""
        PlayerDisp(2).OsaekomiPointer.Text = " "

        ' The alternating timer runs only for -1 on the main display and stops for every other
        ' value.
        If tmrIndOsaekomiAlt IsNot Nothing Then tmrIndOsaekomiAlt.Enabled = ((value = -1) And mbIsMainDisplay)
        For i As Integer = 1 To 2
          If i = value Then
            PlayerDisp(i).OsaekomiPointer.Image = PlayerDisp(i).OsaekomiImageNormal
            PlayerDisp(i).OsaekomiPointerVisible = True
          ElseIf value > 0 AndAlso IsMainDisplay Then
            PlayerDisp(i).OsaekomiPointer.Image = PlayerDisp(i).OsaekomiImageDim
            PlayerDisp(i).OsaekomiPointerVisible = True
          Else
            PlayerDisp(i).OsaekomiPointer.Image = PlayerDisp(i).OsaekomiImageNormal
            PlayerDisp(i).OsaekomiPointerVisible = value = -1
          End If
        Next
      End If
    End Set
  End Property

  Public Sub FocusMatchTime()
    ledMatchTime.Focus()
  End Sub

#End Region

#Region " Event handlers "
  ''' <summary>
  ''' First layout pass once the form is on screen and has its real size.
  ''' </summary>
  Private Sub DisplayForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles mForm.Shown
    DoResize()
  End Sub

  Private Sub DisplayForm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles mForm.Resize
    'Minimize will trigger a Resize, but we can't DoResize() with zero size
    If mForm.WindowState <> FormWindowState.Minimized Then DoResize()
  End Sub

  Private Sub DisplayForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles mForm.Load
    ' Removed again in DisplayForm_FormClosed.
    AddHandler My.MySettings.Default.PropertyChanged, AddressOf OnPropertyChanged
    ' Margins are read only here, so IsMainDisplay must be set before the form loads; the Shown
    ' event then lays out with them.
    If Not mbIsMainDisplay Then
      mMarginTop = My.MySettings.Default.Display_2ndDispMargin_Top
      mMarginLeft = My.MySettings.Default.Display_2ndDispMargin_Left
      mMarginBottom = My.MySettings.Default.Display_2ndDispMargin_Bottom
      mMarginRight = My.MySettings.Default.Display_2ndDispMargin_Right
    End If
  End Sub

  Private Sub DisplayForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles mForm.FormClosed
    RemoveHandler My.MySettings.Default.PropertyChanged, AddressOf OnPropertyChanged
  End Sub

  Private Sub OnPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
    ' Applies settings changes live; the second-display margins are applied and laid out
    ' immediately, and only on a secondary display.
    Select Case e.PropertyName
      Case "Color_Player1"
        PlayerDisp(1).BackgroundColor = My.MySettings.Default.Color_Player1
      Case "Color_Player2"
        PlayerDisp(2).BackgroundColor = My.MySettings.Default.Color_Player2
      Case "Color_Player1Text"
        PlayerDisp(1).TextColor = My.MySettings.Default.Color_Player1Text
      Case "Color_Player2Text"
        PlayerDisp(2).TextColor = My.MySettings.Default.Color_Player2Text
      Case "Color_MatchTimer"
        If ledMatchTime IsNot Nothing Then
          ledMatchTime.ForeColor = My.MySettings.Default.Color_MatchTimer
        End If
      Case "Color_OsaekomiTimer"
        If ledOsaekomiTime IsNot Nothing Then
          ledOsaekomiTime.ForeColor = My.MySettings.Default.Color_OsaekomiTimer
        End If
      Case "Color_Score"
        ScoreColor = My.MySettings.Default.Color_Score
      Case "Display_MainDispPlayerOneOnRight"
        ' Each display follows its own side-swap setting and ignores the other one's.
        If mbIsMainDisplay Then
          SwapPlayerSides = My.MySettings.Default.Display_MainDispPlayerOneOnRight
        End If
      Case "Display_SecondDispPlayerOneOnRight"
        If Not mbIsMainDisplay Then
          SwapPlayerSides = My.MySettings.Default.Display_SecondDispPlayerOneOnRight
        End If
      Case "Display_2ndDispMargin_Bottom"
        If Not mbIsMainDisplay Then
          mMarginBottom = My.MySettings.Default.Display_2ndDispMargin_Bottom
          DoResize()
        End If
      Case "Display_2ndDispMargin_Top"
        If Not mbIsMainDisplay Then
          mMarginTop = My.MySettings.Default.Display_2ndDispMargin_Top
          DoResize()
        End If
      Case "Display_2ndDispMargin_Left"
        If Not mbIsMainDisplay Then
          mMarginLeft = My.MySettings.Default.Display_2ndDispMargin_Left
          DoResize()
        End If
      Case "Display_2ndDispMargin_Right"
        If Not mbIsMainDisplay Then
          mMarginRight = My.MySettings.Default.Display_2ndDispMargin_Right
          DoResize()
        End If
      ' Re-applied only while Mate is set; the osaekomi border is updated inside that branch, only
      ' when Sonomama is also set.
      Case "Color_StoppedTimer"
        'Refresh the timer borders, if appropriate
        If Mate Then
          ledMatchTime.BorderColor = My.MySettings.Default.Color_StoppedTimer
          If Sonomama Then ledOsaekomiTime.BorderColor = My.MySettings.Default.Color_StoppedTimer
        End If
    End Select
  End Sub

  ''' <summary>
  ''' Takes the current on-screen layout as the new reference; the form size excludes the margins
  ''' and the form-level rectangles have the margins subtracted, matching the way DoResize adds them
  ''' back. With a left margin of 20, a control at Left 120 is recorded at 100, and at factor 1
  ''' DoResize puts it back at 120.
  ''' </summary>
  Public Sub OnRulesChanged(ByVal rules As RulesBase)
    mLeftPlayerDisp.OnRulesChange(rules)
    mRightPlayerDisp.OnRulesChange(rules)

    'The size of the RoundsLabel may be off.  For instance, if the golden score rules have a different
    'lable than the regular round rules.  So update our original sizes, and resize everything
    mOrigFormSize = New Size(mForm.Width - mMarginLeft - mMarginRight, mForm.Height - mMarginTop - mMarginBottom)
    ' Nested controls keep the rectangles RecordOrigLayout just wrote, since their parent-relative
    ' positions have no margins to remove.
    For Each ctrl As Control In mForm.Controls
      RecordOrigLayout(ctrl)
      mOrigCtrlRec(ctrl) = New Rectangle(ctrl.Left - mMarginLeft, ctrl.Top - mMarginTop, ctrl.Width, ctrl.Height)
    Next
    If ledRound IsNot Nothing Then
      ledRound.Text = _round.ToString()
      ' The round indicator is shown only when the rules have more than one round; it is refreshed
      ' with the stored round first.
      ledRound.Visible = (rules.NumberOfRounds > 1)
      mForm.Invalidate()
    End If
  End Sub
#End Region

#Region " Data move methods "
  Private Sub DisplayForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mForm.KeyDown
    ' If CTRL key pressed, change cursor to move indicator)
    Dim form As DisplayFormHelper = CType(mForm, IDisplayForm).Helper
    ' The move cursor appears only on a secondary display while Ctrl is down.
    If Not form.mbIsMainDisplay AndAlso e.KeyCode = Keys.ControlKey Then
      mForm.Cursor = Cursors.SizeAll
    End If
  End Sub

  Private Sub DisplayForm_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mForm.KeyUp
    ' If CTRL key released, change cursor to normal)
    Dim form As DisplayFormHelper = CType(mForm, IDisplayForm).Helper
    If Not form.mbIsMainDisplay AndAlso e.KeyCode = Keys.ControlKey Then
      mForm.Cursor = Cursors.Default
    End If
  End Sub

  Private Sub DisplayForm_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mForm.MouseDown
    ' Initiate moving form as long as mouse move events continue
    Dim form As DisplayFormHelper = CType(mForm, IDisplayForm).Helper
    ' Dragging starts only on a secondary display with Ctrl held.
    If Not form.mbIsMainDisplay AndAlso ((Control.ModifierKeys And Keys.Control) <> 0) Then
      mbMoving = True
      ' Capture keeps MouseMove events arriving even when a fast drag takes the cursor outside the
      ' form.
      mForm.Capture = True
      mForm.Cursor = Cursors.SizeAll

      ' Both positions are stored in screen coordinates, so moving the form does not disturb the
      ' measured distance.
      mInitialMousePos = mForm.PointToScreen(e.Location)
      mInitialWindowPos = mForm.Location
    End If
  End Sub

  Private Sub DisplayForm_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mForm.MouseMove
    ' Move the window if the mouse cursor has moved (while control key held down)
    If mbMoving Then
      ' Example: a drag that starts with the mouse at (500,300) and the window at (100,50), with
      ' the mouse now at (530,320), moves the window to (130,70).
      Dim pt As Point = mForm.PointToScreen(e.Location)
      pt.X -= mInitialMousePos.X
      pt.Y -= mInitialMousePos.Y
      mForm.Location = New Point(mInitialWindowPos.X + pt.X, mInitialWindowPos.Y + pt.Y)
    End If
  End Sub

  Private Sub DisplayForm_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mForm.MouseUp
    ' Stop moving the form
    If mbMoving Then
      ' Releases the capture and ends the drag no matter which modifier keys are still down.
      mForm.Capture = False
      mbMoving = False
      mForm.Cursor = Cursors.Default
    End If
  End Sub
#End Region

#Region " Control events "
  Private Sub ledMatchTime_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ledMatchTime.MouseDown
    ' Timer clicks are reported with player 0, since the timers belong to neither player.
    RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(0, Common.ControlID.MatchTime, e))
  End Sub

  Private Sub ledOsaekomiTime_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ledOsaekomiTime.MouseDown
    RaiseEvent PlayerControlClick(Me, New PlayerControlClickEventArgs(0, Common.ControlID.OsaekomiTime, e))
  End Sub

  ''' <summary>
  ''' Panel events are forwarded unchanged except that the helper becomes the sender.
  ''' </summary>
  Private Sub Player_ControlClick(ByVal sender As Object, ByVal e As PlayerControlClickEventArgs) Handles mLeftPlayerDisp.PlayerControlClick, mRightPlayerDisp.PlayerControlClick
    RaiseEvent PlayerControlClick(Me, e)
  End Sub

  Private Sub Player_PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs) Handles mLeftPlayerDisp.PlayerNameChanged, mRightPlayerDisp.PlayerNameChanged
    RaiseEvent PlayerNameChanged(Me, e)
  End Sub

  Private Sub Player_PlayerNameFocus(ByVal sender As Object, ByVal e As PlayerNameFocusEventArgs) Handles mLeftPlayerDisp.PlayerNameFocus, mRightPlayerDisp.PlayerNameFocus
    RaiseEvent PlayerNameFocus(Me, e)
  End Sub

  Event PlayerControlClick(ByVal sender As Object, ByVal e As PlayerControlClickEventArgs)
  Event PlayerNameChanged(ByVal sender As Object, ByVal e As PlayerNameChangedEventArgs)
  Event PlayerNameFocus(ByVal sender As Object, ByVal e As PlayerNameFocusEventArgs)
#End Region

#Region " Misc properties "
  Public Property ScoreColor() As System.Drawing.Color
    Get
      ' Reads the left panel only; the setter keeps both panels the same.
      Return mLeftPlayerDisp.ScoreColor
    End Get
    Set(ByVal value As System.Drawing.Color)
      mLeftPlayerDisp.ScoreColor = value
      mRightPlayerDisp.ScoreColor = value
    End Set
  End Property


  Public Property SwapPlayerSides() As Boolean
    Get
      Return mPlayer1OnRight
    End Get
    Set(ByVal value As Boolean)
      ' Setting the current value returns at once, so the same swap is never applied twice.
      If mPlayer1OnRight = value Then Exit Property
      mPlayer1OnRight = value

      ' The panels stay where they are; what they display moves across instead: names, status text
      ' and fonts, score digits, pointer visibility, shido image indexes and player numbers.
      Common.Swap(mLeftPlayerDisp.PlayerName.Text, mRightPlayerDisp.PlayerName.Text)
      Common.Swap(mLeftPlayerDisp.StatusLabel.Text, mRightPlayerDisp.StatusLabel.Text)
      Common.Swap(mLeftPlayerDisp.StatusLabel.Font, mRightPlayerDisp.StatusLabel.Font)

      If mLeftPlayerDisp.ledIppon IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledIppon.Text, mRightPlayerDisp.ledIppon.Text)
      End If
      If mLeftPlayerDisp.ledTsukiAri IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledTsukiAri.Text, mRightPlayerDisp.ledTsukiAri.Text)
      End If
      If mLeftPlayerDisp.ledYuko IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledYuko.Text, mRightPlayerDisp.ledYuko.Text)
      End If
      If mLeftPlayerDisp.ledWazaAri IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledWazaAri.Text, mRightPlayerDisp.ledWazaAri.Text)
      End If
      If mLeftPlayerDisp.ledAdv IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledAdv.Text, mRightPlayerDisp.ledAdv.Text)
      End If
      If mLeftPlayerDisp.ledPoints IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledPoints.Text, mRightPlayerDisp.ledPoints.Text)
      End If
      If mLeftPlayerDisp.OsaekomiPointer IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.OsaekomiPointer.Visible, mRightPlayerDisp.OsaekomiPointer.Visible)
      End If

      If mLeftPlayerDisp.ledShido1 IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledShido1.ImageIndex, mRightPlayerDisp.ledShido1.ImageIndex)
      End If
      If mLeftPlayerDisp.ledShido2 IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledShido2.ImageIndex, mRightPlayerDisp.ledShido2.ImageIndex)
      End If
      If mLeftPlayerDisp.ledShido3 IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledShido3.ImageIndex, mRightPlayerDisp.ledShido3.ImageIndex)
      End If
      If mLeftPlayerDisp.ledShido4 IsNot Nothing Then
        Common.Swap(mLeftPlayerDisp.ledShido4.ImageIndex, mRightPlayerDisp.ledShido4.ImageIndex)
      End If

      Common.Swap(mLeftPlayerDisp.PlayerNum, mRightPlayerDisp.PlayerNum)

      ' Colours are reassigned after mPlayer1OnRight changes, so PlayerDisp resolves the new sides
      ' and each player number keeps its configured colours.
      PlayerDisp(1).BackgroundColor = My.MySettings.Default.Color_Player1
      PlayerDisp(2).BackgroundColor = My.MySettings.Default.Color_Player2

      PlayerDisp(1).TextColor = My.MySettings.Default.Color_Player1Text
      PlayerDisp(2).TextColor = My.MySettings.Default.Color_Player2Text
      ' SwapPlayerSides is part of the background key, so this repaint rebuilds the cached
      ' background with the colours swapped.
      mForm.Invalidate()
    End Set
  End Property

  Private Sub tmrIndOsaekomiAlt_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrIndOsaekomiAlt.Tick
    ' Each tick flips which pointer carries the marker text, so the two pointers alternate.
    mbIndOsaekomiAlt = Not mbIndOsaekomiAlt
    If mbIndOsaekomiAlt Then
      mRightPlayerDisp.OsaekomiPointer.Text = "?"
      mLeftPlayerDisp.OsaekomiPointer.Text = " "
    Else
      mRightPlayerDisp.OsaekomiPointer.Text = ""
      mLeftPlayerDisp.OsaekomiPointer.Text = "?"
    End If
  End Sub

#End Region

#Region " Utility "
  Friend Shared Sub ResizeLabelTextToFit(ByVal label As Label, ByVal text As String)
    ' The label is cleared first, and an empty text leaves it blank.
    label.Text = ""

    If text <> "" Then
      'Change the text on the label if requested by rules
      If gCurrentRules.TextOverrides.ContainsKey(text) Then
        ' Overrides are applied before measuring so that the fitted font matches the text actually
        ' shown.
        text = gCurrentRules.TextOverrides(text)
      End If
      Using g As Graphics = Graphics.FromHwnd(label.Handle)
        ' The usable width loses the left and right margins plus 4 more pixels; the height loses
        ' the top and bottom margins.
        Dim bounds As New SizeF(label.Width - label.Margin.Left - label.Margin.Right - 4, label.Height - label.Margin.Top - label.Margin.Bottom)
        label.Font = FindOptimalFontSize(text, bounds, label.Font, g)
      End Using
      label.Text = text
    End If
  End Sub

  ''' <summary>
  ''' Tries bold fonts from 60pt down in 0.2pt steps to 11pt, about 246 measurements, and returns
  ''' the first whose wrapped height fits. If none fits, a copy of the font passed in is returned.
  ''' </summary>
  Private Shared Function FindOptimalFontSize(ByVal text As String, ByVal bounds As SizeF, ByVal font As Font, ByVal g As Graphics) As Font
    ' LineLimit lays out only whole lines; the text wraps at bounds.Width, so the measured height
    ' is the only thing compared.
    Using sf As New StringFormat()
      sf.FormatFlags = StringFormatFlags.LineLimit
      sf.Trimming = StringTrimming.None
      ' Sizes are in points, so the pixel result depends on the Graphics' DPI: at 96 DPI the 60pt
      ' start is 80 pixels high.
      Dim fontsize As Single = 60.0!
      Do
        Dim newFont As New Font(font.FontFamily, fontsize, FontStyle.Bold, GraphicsUnit.Point)
        If g.MeasureString(text, newFont, CInt(bounds.Width), sf).Height <= bounds.Height Then
          Return newFont
        End If
        ' Rejected candidates are disposed; the caller owns and must dispose the font that is
        ' returned.
        newFont.Dispose()
        fontsize -= 0.2!
      Loop While fontsize >= 11

      ' A clone is returned so the caller can dispose the result without affecting the font passed
      ' in.
      Return CType(font.Clone(), Font)
    End Using
  End Function
#End Region
End Class
