Imports System.Drawing.Drawing2D

''' <summary>
''' An animated "busy" spinner: NumberSpokes spokes from InnerCircleRadius to OuterCircleRadius
''' around the centre, the leading one in full Color and the trailing ones fading out. While
''' Active the lead moves on one spoke every RotationSpeed milliseconds.
''' </summary>
Public Class SpinningWaitCtrl
    Inherits Control

    Public Enum StylePresets
        ''' <summary>Spokes drawn as plain bars.</summary>
        Custom
        ''' <summary>Spokes drawn as bars with rounded ends.</summary>
        MacOSX
    End Enum

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so mTimer_Tick calls Invalidate directly
    ''' without marshaling.
    ''' </summary>
    Private WithEvents mTimer As New Timer()
    Private mActive As Boolean
    Private mColor As Color = Color.DarkGray
    Private mInnerCircleRadius As Integer = 8
    Private mOuterCircleRadius As Integer = 10
    Private mNumberSpokes As Integer = 12
    Private mSpokeThickness As Integer = 4
    Private mStylePreset As StylePresets = StylePresets.Custom
    ''' <summary>
    ''' Index, from 0 to mNumberSpokes - 1, of the fully opaque spoke. OnPaint works out every other
    ''' spoke's fade from its distance behind this one.
    ''' </summary>
    Private mLeadSpoke As Integer

    Public Sub New()
        MyBase.New()
        ' Double buffering stops flicker when the whole control is repainted on every tick.
        ' ResizeRedraw repaints after a resize so the spokes stay centred. The transparent-colour
        ' style allows a Transparent BackColor.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        ' At the default 80 ms with 12 spokes, the lead goes once round in 960 ms.
        mTimer.Interval = 80
    End Sub

    Public Property Active As Boolean
        Get
            Return mActive
        End Get
        Set(ByVal value As Boolean)
            mActive = value
            ' The timer runs only while Active. When inactive, OnPaint draws every spoke at a
            ' fixed faint alpha of 60.
            mTimer.Enabled = value
            Invalidate()
        End Set
    End Property

    Public Property Color As Color
        Get
            Return mColor
        End Get
        Set(ByVal value As Color)
            mColor = value
            Invalidate()
        End Set
    End Property

    Public Property InnerCircleRadius As Integer
        Get
            Return mInnerCircleRadius
        End Get
        Set(ByVal value As Integer)
            mInnerCircleRadius = value
            Invalidate()
        End Set
    End Property

    Public Property OuterCircleRadius As Integer
        Get
            Return mOuterCircleRadius
        End Get
        Set(ByVal value As Integer)
            mOuterCircleRadius = value
            Invalidate()
        End Set
    End Property

    Public Property NumberSpokes As Integer
        Get
            Return mNumberSpokes
        End Get
        Set(ByVal value As Integer)
            ' Held to at least 1 because OnPaint and mTimer_Tick divide by this count and take Mod
            ' of it.
            mNumberSpokes = Math.Max(1, value)
            Invalidate()
        End Set
    End Property

    Public Property SpokeThickness As Integer
        Get
            Return mSpokeThickness
        End Get
        Set(ByVal value As Integer)
            mSpokeThickness = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds between two steps of the animation.
    ''' </summary>
    Public Property RotationSpeed As Integer
        Get
            Return mTimer.Interval
        End Get
        Set(ByVal value As Integer)
            ' A Windows Forms Timer rejects an Interval of zero or less, so the value is raised to
            ' 1 ms.
            mTimer.Interval = Math.Max(1, value)
        End Set
    End Property

    Public Property StylePreset As StylePresets
        Get
            Return mStylePreset
        End Get
        Set(ByVal value As StylePresets)
            mStylePreset = value
            Invalidate()
        End Set
    End Property

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        ' Wraps back to 0 after the last spoke, e.g. 11 to 0 with 12 spokes.
        mLeadSpoke = (mLeadSpoke + 1) Mod mNumberSpokes
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        Dim cx As Single = Me.Width / 2.0F
        Dim cy As Single = Me.Height / 2.0F
        For i As Integer = 0 To mNumberSpokes - 1
            ' The lead spoke is opaque; each one behind it is fainter.
            Dim age As Integer = (mLeadSpoke - i + mNumberSpokes) Mod mNumberSpokes
            ' `\` binds looser than `*`, so this is 255 - (age*230)\n. With 12 spokes and age 2:
            ' 255 - 460\12 = 217. The oldest, age 11, gets 255 - 210 = 45.
            Dim alpha As Integer = If(mActive, 255 - age * 230 \ mNumberSpokes, 60)
            ' Spoke i sits at i/n of a full turn from the +x axis. Screen y grows downward, so
            ' rising i (and the advancing lead) goes clockwise.
            Dim angle As Double = 2 * Math.PI * i / mNumberSpokes
            Dim dx As Single = CSng(Math.Cos(angle)), dy As Single = CSng(Math.Sin(angle))
            Using pen As New Pen(Color.FromArgb(alpha, mColor), mSpokeThickness)
                If mStylePreset = StylePresets.MacOSX Then
                    pen.StartCap = LineCap.Round
                    pen.EndCap = LineCap.Round
                End If
                ' Each spoke runs along its ray from the inner to the outer radius. Round caps
                ' extend it by half the thickness at each end.
                g.DrawLine(pen, cx + dx * mInnerCircleRadius, cy + dy * mInnerCircleRadius, cx + dx * mOuterCircleRadius, cy + dy * mOuterCircleRadius)
            End Using
        Next
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The timer is disposed only on an explicit Dispose, not from the finalizer path.
        If disposing Then mTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
