' Stand-in for the Touchless.Vision.Contracts part of the Touchless webcam library: only the
' members FightManager calls (IFrameSource, Frame.Image).
Namespace Contracts

    ''' <summary>Anything that hands out frames, such as a camera.</summary>
    Public Interface IFrameSource
        Sub StartFrameCapture()
        Sub StopFrameCapture()
    End Interface

    ''' <summary>One captured picture.</summary>
    Public Class Frame
        Private ReadOnly mImage As Bitmap

        Public Sub New(image As Bitmap)
            mImage = image
        End Sub

        Public ReadOnly Property Image As Bitmap
            Get
                Return mImage
            End Get
        End Property
    End Class

End Namespace
