''' <summary>
''' Exposes part of the state of a System.Drawing.Graphics through members that only pass calls on
''' to it. Every getter, setter and the metafile method reads or writes the wrapped Graphics
''' directly and keeps nothing of its own. Changes made through the wrapper and through the Graphics
''' itself are therefore seen by both. No member checks that a Graphics was supplied.
''' </summary>
Public Class GraphicsWrapper
    ''' <summary>
    ''' Set only by the public constructor and never replaced. The wrapper does not dispose it, so
    ''' its lifetime stays with whoever created it.
    ''' </summary>
    Private mGraphics As Graphics
    ''' <summary>
    ''' Leaves mGraphics as Nothing, so any member used on an instance built this way raises
    ''' NullReferenceException; only derived classes can call it.
    ''' </summary>
    Protected Sub New()
    End Sub
    Public Sub New(ByVal g As Graphics)
        mGraphics = g
    End Sub

    ''' <summary>
    ''' The Graphics getter hands back a copy of the clip region, so a changed Region must be
    ''' assigned back through this setter to take effect.
    ''' </summary>
    Public Property Clip As Region
        Get
            Return mGraphics.Clip
        End Get
        Set(value As Region)
            mGraphics.Clip = value
        End Set
    End Property

    Public ReadOnly Property ClipBounds As RectangleF
        Get
            Return mGraphics.ClipBounds
        End Get
    End Property

    Public Property CompositingMode As Drawing2D.CompositingMode
        Get
            Return mGraphics.CompositingMode
        End Get
        Set(value As Drawing2D.CompositingMode)
            mGraphics.CompositingMode = value
        End Set
    End Property

    Public Property CompositingQuality As Drawing2D.CompositingQuality
        Get
            Return mGraphics.CompositingQuality
        End Get
        Set(value As Drawing2D.CompositingQuality)
            mGraphics.CompositingQuality = value
        End Set
    End Property

    Public ReadOnly Property DpiX As Single
        Get
            Return mGraphics.DpiX
        End Get
    End Property


    Public ReadOnly Property DpiY As Single
        Get
            Return mGraphics.DpiY
        End Get
    End Property

    Public Property InterpolationMode As Drawing2D.InterpolationMode
        Get
            Return mGraphics.InterpolationMode
        End Get
        Set(value As Drawing2D.InterpolationMode)
            mGraphics.InterpolationMode = value
        End Set
    End Property

    ''' <summary>
    ''' IsClipEmpty looks only at the clip region. IsVisibleClipEmpty also intersects it with the
    ''' visible area of the window.
    ''' </summary>
    Public ReadOnly Property IsClipEmpty As Boolean
        Get
            Return mGraphics.IsClipEmpty
        End Get
    End Property

    Public ReadOnly Property IsVisibleClipEmpty As Boolean
        Get
            Return mGraphics.IsVisibleClipEmpty
        End Get
    End Property

    ''' <summary>
    ''' Works with PageUnit to map page units to device units; for example, PageUnit Millimeter with
    ''' PageScale 2 makes one unit 2 mm.
    ''' </summary>
    Public Property PageScale As Single
        Get
            Return mGraphics.PageScale
        End Get
        Set(value As Single)
            mGraphics.PageScale = value
        End Set
    End Property


    Public Property PageUnit As GraphicsUnit
        Get
            Return mGraphics.PageUnit
        End Get
        Set(value As GraphicsUnit)
            mGraphics.PageUnit = value
        End Set
    End Property

    Public Property PixelOffsetMode As Drawing2D.PixelOffsetMode
        Get
            Return mGraphics.PixelOffsetMode
        End Get
        Set(value As Drawing2D.PixelOffsetMode)
            mGraphics.PixelOffsetMode = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the origin used for dithering and hatch brushes, not for shape coordinates.
    ''' </summary>
    Public Property RenderingOrigin As Point
        Get
            Return mGraphics.RenderingOrigin
        End Get
        Set(value As Point)
            mGraphics.RenderingOrigin = value
        End Set
    End Property

    Public Property SmoothingMode As Drawing2D.SmoothingMode
        Get
            Return mGraphics.SmoothingMode
        End Get
        Set(value As Drawing2D.SmoothingMode)
            mGraphics.SmoothingMode = value
        End Set
    End Property

    ''' <summary>
    ''' The getter yields a copy of the matrix, so a modified Matrix has to be set back here before
    ''' drawing uses it.
    ''' </summary>
    Public Property Transform As Drawing2D.Matrix
        Get
            Return mGraphics.Transform
        End Get
        Set(value As Drawing2D.Matrix)
            mGraphics.Transform = value
        End Set
    End Property

    Public ReadOnly Property VisibleClipBounds As RectangleF
        Get
            Return mGraphics.VisibleClipBounds
        End Get
    End Property

    Public Sub AddMetafileComment(data As Byte())
        ' Appends a comment to this Metafile.
        mGraphics.AddMetafileComment(data)
    End Sub

End Class
