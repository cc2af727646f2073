Imports System.Drawing.Drawing2D

''' <summary>
''' A seven-segment LED display. Each digit of Text lights its segments in ForeColor; the unlit
''' segments glow at OffSegmentBrightness percent of ForeColor. ':' and '.' take narrow cells.
''' The digits sit on a (rounded) panel filled with BackColor_2, or with a gradient from
''' BackColor_1 at the top to BackColor_2 at the bottom, framed by BorderColor, and optionally
''' glazed by a highlight of HighlightOpaque percent over its upper half.
''' </summary>
Public Class LEDControl
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public Enum Alignment
        ''' <summary>Centred across, digits at the top.</summary>
        Center
        ''' <summary>Centred across and down.</summary>
        MiddleCenter
        ''' <summary>Against the right edge, centred down.</summary>
        Right
    End Enum

    ' Segments a (top), b (top right), c (bottom right), d (bottom), e (bottom left),
    ' f (top left), g (middle) as bits 0 to 6, for "0" to "9".
    Private Shared ReadOnly DigitSegments As Integer() = {&H3F, &H6, &H5B, &H4F, &H66, &H6D, &H7D, &H7, &H7F, &H6F}
    Private Const SegmentMinus As Integer = &H40
    ' A digit cell is this wide for its height.
    Private Const CellAspect As Single = 0.55F

    Private mBackColor1 As Color = Color.Black
    Private mBackColor2 As Color = Color.DimGray
    Private mBorderColor As Color = Color.Black
    Private mFadedColor As Color = Color.FromArgb(64, 0, 0)
    Private mBorderWidth As Integer = 3
    Private mOffSegmentBrightness As Integer = 25
    Private mCornerRadius As Integer = 5
    Private mTotalCharCount As Integer
    Private mMinDigits As Integer
    Private mBevelRate As Single = 0.5F
    Private mSegmentIntervalRatio As Single
    Private mHighlightOpaque As Byte = 50
    Private mGradientBackground As Boolean
    Private mRoundCorner As Boolean
    Private mShowHighlight As Boolean
    Private mUseItalicStyle As Boolean
    Private mUseSmoothingMode As Boolean
    Private mTextAlignment As Alignment = Alignment.MiddleCenter

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        Me.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' The designers bracket their property settings with these; each setter repaints already.
    ''' </summary>
    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        Invalidate()
    End Sub

#Region " Properties "
    Public Property BackColor_1 As Color
        Get
            Return mBackColor1
        End Get
        Set(ByVal value As Color)
            mBackColor1 = value
            Invalidate()
        End Set
    End Property

    Public Property BackColor_2 As Color
        Get
            Return mBackColor2
        End Get
        Set(ByVal value As Color)
            mBackColor2 = value
            Invalidate()
        End Set
    End Property

    Public Property BorderColor As Color
        Get
            Return mBorderColor
        End Get
        Set(ByVal value As Color)
            mBorderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Colour of the lit segments while the control is disabled.
    ''' </summary>
    Public Property FadedColor As Color
        Get
            Return mFadedColor
        End Get
        Set(ByVal value As Color)
            mFadedColor = value
            Invalidate()
        End Set
    End Property

    Public Property BorderWidth As Integer
        Get
            Return mBorderWidth
        End Get
        Set(ByVal value As Integer)
            mBorderWidth = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Brightness of the unlit segments, 0 (invisible) to 100 (as bright as the lit ones).
    ''' </summary>
    Public Property OffSegmentBrightness As Integer
        Get
            Return mOffSegmentBrightness
        End Get
        Set(ByVal value As Integer)
            mOffSegmentBrightness = Math.Max(0, Math.Min(100, value))
            Invalidate()
        End Set
    End Property

    Public Property CornerRadius As Integer
        Get
            Return mCornerRadius
        End Get
        Set(ByVal value As Integer)
            mCornerRadius = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Number of digit cells laid out; 0 sizes the cells to the digits of Text.
    ''' </summary>
    Public Property TotalCharCount As Integer
        Get
            Return mTotalCharCount
        End Get
        Set(ByVal value As Integer)
            mTotalCharCount = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The fewest digits a number shown here is padded to by its callers.
    ''' </summary>
    Public Property MinDigits As Integer
        Get
            Return mMinDigits
        End Get
        Set(ByVal value As Integer)
            mMinDigits = value
        End Set
    End Property

    ''' <summary>
    ''' How far the segment ends are pointed, as a part of the segment thickness: 0 gives square
    ''' ends, 0.5 ends pointed at 45 degrees.
    ''' </summary>
    Public Property BevelRate As Single
        Get
            Return mBevelRate
        End Get
        Set(ByVal value As Single)
            mBevelRate = Math.Max(0, Math.Min(1, value))
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gap between neighbouring segments, in percent of the segment thickness.
    ''' </summary>
    Public Property SegmentIntervalRatio As Single
        Get
            Return mSegmentIntervalRatio
        End Get
        Set(ByVal value As Single)
            mSegmentIntervalRatio = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Opacity of the highlight, 0 to 100 percent.
    ''' </summary>
    Public Property HighlightOpaque As Byte
        Get
            Return mHighlightOpaque
        End Get
        Set(ByVal value As Byte)
            mHighlightOpaque = Math.Min(CByte(100), value)
            Invalidate()
        End Set
    End Property

    Public Property GradientBackground As Boolean
        Get
            Return mGradientBackground
        End Get
        Set(ByVal value As Boolean)
            mGradientBackground = value
            Invalidate()
        End Set
    End Property

    Public Property RoundCorner As Boolean
        Get
            Return mRoundCorner
        End Get
        Set(ByVal value As Boolean)
            mRoundCorner = value
            Invalidate()
        End Set
    End Property

    Public Property ShowHighlight As Boolean
        Get
            Return mShowHighlight
        End Get
        Set(ByVal value As Boolean)
            mShowHighlight = value
            Invalidate()
        End Set
    End Property

    Public Property UseItalicStyle As Boolean
        Get
            Return mUseItalicStyle
        End Get
        Set(ByVal value As Boolean)
            mUseItalicStyle = value
            Invalidate()
        End Set
    End Property

    Public Property UseSmoothingMode As Boolean
        Get
            Return mUseSmoothingMode
        End Get
        Set(ByVal value As Boolean)
            mUseSmoothingMode = value
            Invalidate()
        End Set
    End Property

    Public Property TextAlignment As Alignment
        Get
            Return mTextAlignment
        End Get
        Set(ByVal value As Alignment)
            mTextAlignment = value
            Invalidate()
        End Set
    End Property
#End Region

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        MyBase.OnEnabledChanged(e)
        Invalidate()
    End Sub

    ''' <summary>
    ''' The outline of the panel: r with its corners rounded by CornerRadius when RoundCorner is set.
    ''' </summary>
    Private Function PanelPath(ByVal r As RectangleF) As GraphicsPath
        Dim path As New GraphicsPath()
        Dim d As Single = Math.Min(2 * mCornerRadius, Math.Min(r.Width, r.Height))
        If mRoundCorner AndAlso d > 0 Then
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
        Else
            path.AddRectangle(r)
        End If
        Return path
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Me.Width < 2 OrElse Me.Height < 2 Then Return
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = If(mUseSmoothingMode, SmoothingMode.AntiAlias, SmoothingMode.None)

        Dim half As Single = mBorderWidth / 2.0F
        Dim panel As New RectangleF(half, half, Me.Width - mBorderWidth - 1, Me.Height - mBorderWidth - 1)
        Using path As GraphicsPath = PanelPath(panel)
            If mGradientBackground Then
                Using brush As New LinearGradientBrush(New RectangleF(0, 0, Me.Width, Me.Height), mBackColor1, mBackColor2, LinearGradientMode.Vertical)
                    g.FillPath(brush, path)
                End Using
            Else
                Using brush As New SolidBrush(mBackColor2)
                    g.FillPath(brush, path)
                End Using
            End If

            DrawDigits(g)

            If mShowHighlight AndAlso mHighlightOpaque > 0 Then
                Dim top As New RectangleF(0, 0, Me.Width, Me.Height / 2.0F + 1)
                Dim alpha As Integer = mHighlightOpaque * 255 \ 100
                Using brush As New LinearGradientBrush(top, Color.FromArgb(alpha, Color.White), Color.FromArgb(alpha \ 4, Color.White), LinearGradientMode.Vertical)
                    Dim oldClip As Region = g.Clip
                    g.SetClip(path, CombineMode.Intersect)
                    g.FillRectangle(brush, New RectangleF(0, 0, Me.Width, Me.Height / 2.0F))
                    g.Clip = oldClip
                End Using
            End If

            If mBorderWidth > 0 AndAlso mBorderColor <> Color.Transparent Then
                Using pen As New Pen(mBorderColor, mBorderWidth)
                    g.DrawPath(pen, path)
                End Using
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Lays the characters of Text out in cells and draws each one.
    ''' </summary>
    Private Sub DrawDigits(ByVal g As Graphics)
        Dim text As String = If(Me.Text, "")
        Dim digits As Integer = 0
        Dim narrow As Integer = 0
        For Each ch As Char In text
            If ch = ":"c OrElse ch = "."c Then narrow += 1 Else digits += 1
        Next
        ' TotalCharCount can add cells in front of the text; they show unlit segments.
        Dim blanks As Integer = Math.Max(0, mTotalCharCount - digits)
        digits = Math.Max(digits + blanks, 1)

        Dim inset As Single = mBorderWidth + (If(mRoundCorner, mCornerRadius, 0) / 2.0F) + 2
        Dim area As New RectangleF(inset, inset, Me.Width - 2 * inset, Me.Height - 2 * inset)
        If area.Width <= 0 OrElse area.Height <= 0 Then Return
        ' The cell height fills the area unless the digits would be too wide for it.
        Dim h As Single = area.Height
        Dim w As Single = h * CellAspect
        Dim spacing As Single = w * 0.25F
        Dim narrowW As Single = w * 0.4F
        Dim totalW As Single = digits * w + narrow * narrowW + (digits + narrow - 1) * spacing
        If totalW > area.Width Then
            Dim k As Single = area.Width / totalW
            h *= k : w *= k : spacing *= k : narrowW *= k : totalW = area.Width
        End If

        Dim x As Single = area.X + (area.Width - totalW) / 2
        Dim y As Single = area.Y + (area.Height - h) / 2
        If mTextAlignment = Alignment.Right Then x = area.Right - totalW
        If mTextAlignment = Alignment.Center Then y = area.Y

        Dim state As GraphicsState = g.Save()
        If mUseItalicStyle Then
            ' Lean the digits to the right about the middle of the cells.
            Dim midY As Single = y + h / 2
            g.MultiplyTransform(New Matrix(1, 0, -0.12F, 1, 0.12F * midY, 0))
        End If
        Dim litColor As Color = If(Me.Enabled, Me.ForeColor, mFadedColor)
        Dim offColor As Color = Color.FromArgb(mOffSegmentBrightness * 255 \ 100, Me.ForeColor)
        Using lit As New SolidBrush(litColor), off As New SolidBrush(offColor)
            For i As Integer = 1 To blanks
                DrawSegments(g, New RectangleF(x, y, w, h), 0, lit, off)
                x += w + spacing
            Next
            For Each ch As Char In text
                If ch = ":"c OrElse ch = "."c Then
                    Dim dot As Single = Math.Max(1, w * 0.18F)
                    Dim cx As Single = x + (narrowW - dot) / 2
                    If ch = ":"c Then g.FillEllipse(lit, cx, y + h * 0.3F - dot / 2, dot, dot)
                    g.FillEllipse(lit, cx, y + If(ch = ":"c, h * 0.7F - dot / 2, h - dot), dot, dot)
                    x += narrowW + spacing
                Else
                    Dim segs As Integer = 0
                    If Char.IsDigit(ch) Then
                        segs = DigitSegments(AscW(ch) - AscW("0"c))
                    ElseIf ch = "-"c Then
                        segs = SegmentMinus
                    End If
                    DrawSegments(g, New RectangleF(x, y, w, h), segs, lit, off)
                    x += w + spacing
                End If
            Next
        End Using
        g.Restore(state)
    End Sub

    ''' <summary>
    ''' Draws the seven segments of one cell, those whose bit is set in segs with lit, the rest
    ''' with off.
    ''' </summary>
    Private Sub DrawSegments(ByVal g As Graphics, ByVal cell As RectangleF, ByVal segs As Integer, ByVal lit As Brush, ByVal off As Brush)
        Dim t As Single = cell.Width * 0.2F
        Dim gap As Single = t * mSegmentIntervalRatio / 100.0F
        Dim left As Single = cell.X + t / 2, right As Single = cell.Right - t / 2
        Dim top As Single = cell.Y + t / 2, bottom As Single = cell.Bottom - t / 2
        Dim mid As Single = (top + bottom) / 2
        ' Each segment runs between two of these points, along its middle line.
        Dim ends As PointF()() = {
            New PointF() {New PointF(left, top), New PointF(right, top)},
            New PointF() {New PointF(right, top), New PointF(right, mid)},
            New PointF() {New PointF(right, mid), New PointF(right, bottom)},
            New PointF() {New PointF(left, bottom), New PointF(right, bottom)},
            New PointF() {New PointF(left, mid), New PointF(left, bottom)},
            New PointF() {New PointF(left, top), New PointF(left, mid)},
            New PointF() {New PointF(left, mid), New PointF(right, mid)}}
        For i As Integer = 0 To 6
            Dim p1 As PointF = ends(i)(0), p2 As PointF = ends(i)(1)
            Dim brush As Brush = If((segs And (1 << i)) <> 0, lit, off)
            g.FillPolygon(brush, SegmentPolygon(p1, p2, t, gap))
        Next
    End Sub

    ''' <summary>
    ''' A segment of thickness t along p1-p2, shortened by gap at each end, its ends pointed by
    ''' BevelRate.
    ''' </summary>
    Private Function SegmentPolygon(ByVal p1 As PointF, ByVal p2 As PointF, ByVal t As Single, ByVal gap As Single) As PointF()
        Dim b As Single = t * mBevelRate
        Dim h As Single = t / 2
        If p1.Y = p2.Y Then
            Dim x1 As Single = p1.X + gap, x2 As Single = p2.X - gap, y As Single = p1.Y
            Return {New PointF(x1, y), New PointF(x1 + b, y - h), New PointF(x2 - b, y - h),
                    New PointF(x2, y), New PointF(x2 - b, y + h), New PointF(x1 + b, y + h)}
        Else
            Dim y1 As Single = p1.Y + gap, y2 As Single = p2.Y - gap, x As Single = p1.X
            Return {New PointF(x, y1), New PointF(x + h, y1 + b), New PointF(x + h, y2 - b),
                    New PointF(x, y2), New PointF(x - h, y2 - b), New PointF(x - h, y1 + b)}
        End If
    End Function
End Class
