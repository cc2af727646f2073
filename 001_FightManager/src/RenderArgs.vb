' Bundles everything one paint pass needs: the target Graphics and rectangle, fonts, pens and
' brushes sized from the rectangle's height, the page number, and per-frame transition state. The
' constructor computes all the sizes once, so drawing code reads ready-made objects through
' read-only properties instead of recreating them each frame. Only the transition step,
' in-progress flag and last-frame flag are writable, so callers can advance an animation on the
' same instance. SetGraphics repoints the instance at a new surface while keeping its fonts and
' pens. Dispose releases the fonts, pens and brushes this class created, but never the Graphics it
' was handed.
Imports System.Drawing.Text
Public Class RenderArgs
    Implements IDisposable

    Public ReadOnly Property Graphics() As Graphics
        Get
            Return _Graphics
        End Get
    End Property
    Public ReadOnly Property Rect() As Rectangle
        Get
            Return _Rect
        End Get
    End Property
    Public ReadOnly Property FontScale() As Single
        Get
            Return _FontScale
        End Get
    End Property
    Public ReadOnly Property NameFont() As Font
        Get
            Return _NameFont
        End Get
    End Property
    Public ReadOnly Property BoldFont() As Font
        Get
            Return _BoldFont
        End Get
    End Property
    Public ReadOnly Property SBoldFont() As Font
        Get
            Return _SBoldFont
        End Get
    End Property
    Public ReadOnly Property SmallFont() As Font
        Get
            Return _SmallFont
        End Get
    End Property
    Public ReadOnly Property PageNum() As Integer
        Get
            Return _PageNum
        End Get
    End Property
    Public ReadOnly Property Manager() As Manager
        Get
            Return _Manager
        End Get
    End Property
    Public ReadOnly Property LineThickness() As Single
        Get
            Return _LineThickness
        End Get
    End Property
    Public ReadOnly Property DrawPen() As Pen
        Get
            Return _DrawPen
        End Get
    End Property
    Public ReadOnly Property FadedPen() As Pen
        Get
            Return _FadedPen
        End Get
    End Property
    Public ReadOnly Property DrawBrush() As Brush
        Get
            Return _DrawBrush
        End Get
    End Property
    Public ReadOnly Property FadedBrush() As Brush
        Get
            Return _FadedBrush
        End Get
    End Property

    Public ReadOnly Property TransitionStartTime() As Date
        Get
            Return _TransitionStartTime
        End Get
    End Property

    ''' <summary>
    ''' Starts at 0 in the constructor; callers advance it between frames.
    ''' </summary>
    Public Property TransitionStep() As Integer
        Get
            Return _TransitionStep
        End Get
        Set(ByVal value As Integer)
            _TransitionStep = value
        End Set
    End Property

    Public Property TransitionInProgress() As Boolean
        Get
            Return _TransitionInProgress
        End Get
        Set(ByVal value As Boolean)
            _TransitionInProgress = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False; nothing in this class sets it, so callers own its meaning.
    ''' </summary>
    Public Property LastFrame() As Boolean
        Get
            Return _LastFrame
        End Get
        Set(ByVal value As Boolean)
            _LastFrame = value
        End Set
    End Property

    ''' <summary>
    ''' The caller keeps ownership of g; only the fonts, pens and brushes built here are released by
    ''' Dispose.
    ''' </summary>
    Public Sub New(ByVal mgr As Manager, g As Graphics, rect As Rectangle, PageNum As Integer)
        Me._Graphics = g
        Me._Rect = rect

        ' VB's / gives a floating result, so a 840-pixel-high rect gives a scale of 2.0 and the
        ' bold font below becomes 24 pt; 420 pixels gives unscaled sizes.
        Me._FontScale = rect.Height / 420
        Me._BoldFont = New Font(FontFamily.GenericSansSerif, 12 * Me.FontScale, FontStyle.Bold, GraphicsUnit.Point)
        Me._NameFont = New Font(FontFamily.GenericSerif, 9 * Me.FontScale, FontStyle.Regular, GraphicsUnit.Point)
        Me._SBoldFont = New Font(FontFamily.GenericSansSerif, 9 * Me.FontScale, FontStyle.Bold, GraphicsUnit.Point)
        Me._SmallFont = New Font(FontFamily.GenericSerif, 7 * Me.FontScale, FontStyle.Regular, GraphicsUnit.Point)

        Me._Manager = mgr
        Me._PageNum = PageNum

        ' CInt rounds half to even, so height 840 gives 2.1 then 2, and height 200 gives 0.5 then
        ' 0, which the next line raises to 1.
        Me._LineThickness = CInt(rect.Height / 400)
        If (Me._LineThickness < 1) Then Me._LineThickness = 1

        ' The faded pen and brush use the second foreground setting, giving a secondary colour at
        ' the same line width.
        Me._DrawPen = New Pen(My.Settings.AuxForeground, Me.LineThickness)
        Me._FadedPen = New Pen(My.Settings.AuxForeground2, Me.LineThickness)
        Me._DrawBrush = New SolidBrush(My.Settings.AuxForeground)
        Me._FadedBrush = New SolidBrush(My.Settings.AuxForeground2)

        ' Globals for doing transitions
        Me._TransitionStartTime = Now()
        ' A freshly built instance always reports no transition running; the start time is fixed
        ' here and has no setter.
        Me._TransitionStep = 0
        Me._TransitionInProgress = False
    End Sub

    ''' <summary>
    ''' Lets one RenderArgs, with its scaled fonts and pens, draw onto a different surface without
    ''' rebuilding them; the rect and sizes are not recalculated.
    ''' </summary>
    Public Sub SetGraphics(g As Graphics)
        Me._Graphics = g
    End Sub

#Region "Private Members"
    Private _Graphics As Graphics
    Private _Rect As Rectangle
    Private _FontScale As Single
    Private _NameFont As Font
    Private _BoldFont As Font
    Private _SBoldFont As Font
    Private _SmallFont As Font
    Private _PageNum As Integer
    Private _Manager As Manager
    Private _LineThickness As Single
    Private _DrawPen As Pen
    Private _FadedPen As Pen
    Private _DrawBrush As Brush
    Private _FadedBrush As Brush

    Private _TransitionStartTime As Date
    Private _TransitionStep As Integer
    Private _TransitionInProgress As Boolean
    Private _LastFrame As Boolean
#End Region ' Private members

#Region "IDisposable Support"
    ''' <summary>
    ''' Set after the first call even when disposing is False, so later calls release nothing again.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Only the objects created in the constructor are disposed; _Graphics is left to
                ' whoever supplied it.
                Me._NameFont.Dispose()
                Me._BoldFont.Dispose()
                Me._SBoldFont.Dispose()
                Me._SmallFont.Dispose()
                Me._DrawPen.Dispose()
                Me._FadedPen.Dispose()
                Me._DrawBrush.Dispose()
                Me._FadedBrush.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
