Imports System.Runtime.InteropServices

Namespace Global.ImageHelpers

    ''' <summary>
    ''' The masking step of MaskedTransition's Unmanaged mode, working on locked bitmap bits passed
    ''' as pointers: every target pixel whose 16-bit mask value is below the threshold is copied
    ''' into the destination. The bitmaps are 32 bits a pixel; the mask holds a 16-bit value a pixel.
    ''' </summary>
    Public Class ImageHelper

        Public Sub MaskImage(targ As IntPtr, targStride As Integer, dest As IntPtr, destStride As Integer, mask As IntPtr, maskStride As Integer, height As Integer, width As Integer, threshold As Integer)
            Dim targRow As IntPtr = targ, destRow As IntPtr = dest, maskRow As IntPtr = mask
            For y As Integer = 0 To height - 1
                For x As Integer = 0 To width - 1
                    If Marshal.ReadInt16(maskRow, x * 2) < threshold Then
                        Marshal.WriteInt32(destRow, x * 4, Marshal.ReadInt32(targRow, x * 4))
                    End If
                Next
                targRow += targStride
                destRow += destStride
                maskRow += maskStride
            Next
        End Sub

    End Class

End Namespace
