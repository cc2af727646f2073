''' <summary>
''' Builds a 16-bit mask in which each pixel holds its whole-number distance from the image centre,
''' the reverse of TransitionWipeCenterIn. MaskedTransition.Data supplies the bitmap, and rows are
''' walked by Stride at two bytes per pixel. For a 200×100 image, the centre pixel is 0 and corner
''' (0,0) is about 112.
''' </summary>
Public Class TransitionWipeCenterOut
    Inherits MaskedTransition

    Public Sub New()
    End Sub
    Public Overrides ReadOnly Property Name() As String
        Get
            Return My.Resources.Transition_WipeCenterOut
        End Get
    End Property

    ''' <summary>
    ''' Draws the image in a circle that gets smaller towards the center
    ''' </summary>
    Public Overrides Function CreatePrivateData(ByVal SrcImg As System.Drawing.Image, ByVal TargetImg As System.Drawing.Image) As Object
        Dim Result As New MaskedTransition.Data(SrcImg, TargetImg)
        Dim offset As Integer = 0
        Dim xc As Integer = TargetImg.Width / 2
        Dim yc As Integer = TargetImg.Height / 2
        Result.MaxVal = Math.Sqrt(xc * xc + yc * yc)

        For i As Integer = 0 To TargetImg.Height - 1
            For j As Integer = 0 To TargetImg.Width - 1
                Dim color As Integer = Math.Sqrt((j - xc) * (j - xc) + (i - yc) * (i - yc))
                Runtime.InteropServices.Marshal.WriteInt16(Result.MaskBits.Scan0, offset + j * 2, CShort(color))
            Next
            offset += Result.MaskBits.Stride
        Next

        Return Result
    End Function
End Class
