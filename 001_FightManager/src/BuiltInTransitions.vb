' Builds wipe and dissolve transitions that reveal target-image pixels over a copy of the original
' image, following a per-pixel mask, and a fade that blends the target over the original with
' scaled alpha. Each masked subclass fills the 16-bit mask once in CreatePrivateData. On every
' frame OnRenderFrame turns the progress fraction into a threshold, copies each target pixel whose
' mask value is below it into the held copy, and paints that copy. The copy keeps the pixels from
' earlier frames and the threshold grows with frac, so a revealed pixel stays revealed. The
' per-worker Data object holds the bitmaps and keeps the mask locked from creation until disposal.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public MustInherit Class MaskedTransition
    Inherits Transition

    ''' <summary>
    ''' Per-worker state. TempImage collects the revealed pixels. MaskImage stays locked from the
    ''' constructor until Dispose, so subclasses and every frame can use MaskBits directly. TargBits
    ''' and DestBits are locked only for the span of one frame.
    ''' </summary>
    Protected Class Data
        Implements IDisposable

        Public TempImage As Bitmap
        Public MaskImage As Bitmap
        Public TargetImage As Bitmap
        Public TargBits As BitmapData
        Public MaskBits As BitmapData
        ''' <summary>
        ''' Mask values run from 0 to below MaxVal and the frame threshold is Int(frac * MaxVal), so
        ''' a pixel with mask value m appears once frac reaches (m + 1) / MaxVal. For example, with
        ''' MaxVal 32 and m 7, frac 0.25 gives threshold 8, which reveals the pixel.
        ''' </summary>
        Public MaxVal As Integer = 32
        Public DestBits As BitmapData
        Public threshold As Integer

        Public Sub New(ByVal OrigImg As Image, ByVal TargetImage As Image)
            ' The target must be a Bitmap or the cast throws. Dispose only unlocks and releases it
            ' and never disposes it.
            Me.TargetImage = DirectCast(TargetImage, Bitmap)
            Me.TempImage = New Bitmap(TargetImage.Width, TargetImage.Height, PixelFormat.Format32bppRgb)

            ' The mask is only raw 16-bit storage, read and written through its locked bits and
            ' never drawn; each row's 16-bit values fill the first half of a 32-bit row (libgdiplus has no 16-bit format).
            Me.MaskImage = New Bitmap(TargetImage.Width, TargetImage.Height, PixelFormat.Format32bppRgb)
            'Copy orig image to destination bitmap 
            Using g As Graphics = Graphics.FromImage(Me.TempImage)
                Dim rect = New Rectangle(0, 0, TargetImage.Width, TargetImage.Height)
                ' TempImage starts as the original image scaled to the target's size, because the
                ' source rectangle is the whole original and the destination is the target's
                ' rectangle.
                g.DrawImage(OrigImg, rect, 0, 0, OrigImg.Width, OrigImg.Height, GraphicsUnit.Pixel)
                ' The bits stay locked so the subclasses' CreatePrivateData can write mask values
                ' through MaskBits.Scan0 right after construction.
                Me.MaskBits = Me.MaskImage.LockBits(rect, ImageLockMode.ReadWrite, PixelFormat.Format32bppRgb)
            End Using
        End Sub

        ''' <summary>
        ''' Handles every other row, starting at row obj (0 or 1). Calls with 0 and 1 therefore
        ''' split the image into interleaved rows and never write the same pixel. DestBits and
        ''' TargBits must already be locked by OnRenderFrame.
        ''' </summary>
        Public Sub DoWork(obj As Object)
            Dim idx As Integer = CInt(obj)
            ' These are byte offsets of the first row to handle. Both bitmaps are 32bpp and the
            ' same size, so their strides are equal.
            Dim maskptr As Integer = idx * Me.MaskBits.Stride
            Dim targPtr As Integer = idx * Me.TargBits.Stride
            For y As Integer = idx To Me.MaskBits.Height - 1 Step 2
                For x As Integer = 0 To Me.MaskBits.Width - 1

                    ' The mask uses 2 bytes per pixel and the target 4, hence x * 2 and x * 4. A
                    ' mask value below the threshold copies the target pixel into the copy that
                    ' builds up frame by frame.
                    If Marshal.ReadInt16(Me.MaskBits.Scan0, maskptr + x * 2) < Me.threshold Then
                        Marshal.WriteInt32(Me.DestBits.Scan0, targPtr + x * 4, Marshal.ReadInt32(Me.TargBits.Scan0, targPtr + x * 4))
                    End If
                Next
                ' Skips a row, because the other call handles it.
                maskptr += Me.MaskBits.Stride * 2
                targPtr += Me.TargBits.Stride * 2
            Next


        End Sub

#Region "IDisposable Support"
        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' TargetImage is only unlocked if a frame left it locked, and then released; it is not
            ' disposed here.
            If Not Me.disposedValue Then
                If disposing Then
                    If Me.TargetImage IsNot Nothing Then
                        If Me.TargBits IsNot Nothing Then
                            Me.TargetImage.UnlockBits(Me.TargBits)
                        End If
                        Me.TargetImage = Nothing
                    End If

                    If Me.TempImage IsNot Nothing Then
                        Me.TempImage.Dispose()
                        Me.TempImage = Nothing
                    End If

                    If Me.MaskImage IsNot Nothing Then
                        If Me.MaskBits IsNot Nothing Then
                            Me.MaskImage.UnlockBits(Me.MaskBits)
                        End If
                        Me.MaskImage.Dispose()
                        Me.MaskImage = Nothing
                    End If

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

    ''' <summary>
    ''' Chooses how OnRenderFrame scans the mask: one managed loop, two managed threads over
    ''' interleaved rows, or the ImageHelper.MaskImage call, which is the default.
    ''' </summary>
    Public Enum Mode
        SingleThread = 0
        MultiThread = 1
        Unmanaged = 2
    End Enum
    Private mMode As Mode = Mode.Unmanaged
    Public Property RenderMode As Mode
        Get
            Return Me.mMode
        End Get
        Set(value As Mode)
            Me.mMode = value
        End Set
    End Property

    Protected Sub New()

    End Sub


    Protected Overrides Sub OnRenderFrame(ByVal frac As Double, ByVal OrigImg As Image, ByVal TargetImg As Image, ByVal g As Graphics, PrivData As Object)
        Dim Data As Data = DirectCast(PrivData, Data)
        ' Int floors the product. For a 640-pixel wipe at frac 0.25 the threshold is 160, so
        ' columns 0 to 159 take the target's pixels. At frac 0 nothing is copied, and at frac 1
        ' every mask value the subclasses write is below the threshold.
        Data.threshold = CInt(Int(frac * Data.MaxVal))
        Dim rect = New Rectangle(0, 0, TargetImg.Width, TargetImg.Height)
        ' Both bitmaps are locked for this frame only and are unlocked again before TempImage is
        ' drawn.
        Data.DestBits = Data.TempImage.LockBits(rect, ImageLockMode.ReadWrite, PixelFormat.Format32bppRgb)
        Data.TargBits = Data.TargetImage.LockBits(rect, ImageLockMode.ReadOnly, PixelFormat.Format32bppRgb)
        If Me.mMode = Mode.MultiThread Then
            ' The 0 here is the thread's maximum stack size (0 means the default), not the row
            ' index. Start() passes Nothing, which CInt turns into 0, so the new thread takes the
            ' even rows and this thread takes the odd rows.
            Dim thrd As New System.Threading.Thread(AddressOf Data.DoWork, 0)
            thrd.Start()
            Data.DoWork(1)
            ' Join must complete before the unlock below, or the other thread could still be
            ' reading and writing the locked memory.
            thrd.Join()
        ElseIf Me.mMode = Mode.SingleThread Then

            ' Same scan as DoWork, but over every row in a single pass.
            Dim maskptr As Integer = 0
            Dim targPtr As Integer = 0
            For y As Integer = 0 To TargetImg.Height - 1
                For x As Integer = 0 To TargetImg.Width - 1

                    If Marshal.ReadInt16(Data.MaskBits.Scan0, maskptr + x * 2) < Data.threshold Then
                        Marshal.WriteInt32(Data.DestBits.Scan0, targPtr + x * 4, Marshal.ReadInt32(Data.TargBits.Scan0, targPtr + x * 4))
                    End If
                Next
                maskptr += Data.MaskBits.Stride
                targPtr += Data.TargBits.Stride
            Next
        Else
            ' Passes the target, destination and mask pointers with their strides, the mask size
            ' and the threshold.
            Dim hlpr As New ImageHelpers.ImageHelper
            hlpr.MaskImage(Data.TargBits.Scan0, Data.TargBits.Stride, Data.DestBits.Scan0, Data.DestBits.Stride, Data.MaskBits.Scan0, Data.MaskBits.Stride, Data.MaskBits.Height, Data.MaskBits.Width, Data.threshold)
        End If
        Data.TempImage.UnlockBits(Data.DestBits)
        Data.TargetImage.UnlockBits(Data.TargBits)
        ' Clearing these references keeps Dispose from unlocking them a second time.
        Data.DestBits = Nothing
        Data.TargBits = Nothing
        ' Pixels copied in earlier frames remain in TempImage, so each frame adds only the pixels
        ' whose mask values the threshold has newly passed.
        g.DrawImage(Data.TempImage, rect, 0, 0, Data.TempImage.Width, Data.TempImage.Height, GraphicsUnit.Pixel)
    End Sub

End Class

Public Class TransitionDissolve
    Inherits MaskedTransition
    Public Overrides ReadOnly Property Name As String
        Get
            Return My.Resources.Transition_Dissolve
        End Get
    End Property

    ''' <summary>
    ''' Each pixel gets a random mask value from 0 to 1999 and MaxVal becomes 2000, so target pixels
    ''' appear in random order at a roughly even rate. At frac 0.5 the threshold is 1000 and about
    ''' half the pixels show the target.
    ''' </summary>
    Public Overrides Function CreatePrivateData(SrcImg As Drawing.Image, TargetImg As Drawing.Image) As Object
        Dim Data As New Data(SrcImg, TargetImg)
        Dim maskPtr As Integer = 0
        Dim rnd As New Random
        Data.MaxVal = 2000
        For y As Integer = 0 To TargetImg.Height - 1
            For x As Integer = 0 To TargetImg.Width - 1
                Marshal.WriteInt16(Data.MaskBits.Scan0, maskPtr + x * 2, CShort(rnd.Next(Data.MaxVal)))
            Next
            maskPtr += Data.MaskBits.Stride
        Next
        Return Data
    End Function


End Class


Public Class TransitionFade
    Inherits Transition

    Public Overrides ReadOnly Property Name As String
        Get
            Return My.Resources.Transition_Fade
        End Get
    End Property

    ''' <summary>
    ''' One matrix and one attribute set are reused for every frame; only the alpha scale changes.
    ''' </summary>
    Private mColorMatrix As New ColorMatrix
    Private mImageAttributes As New ImageAttributes
    Protected Overrides Sub OnRenderFrame(frac As Double, OrigImg As Drawing.Image, TargetImg As Drawing.Image, g As Drawing.Graphics, PrivData As Object)
        Dim rect = New Rectangle(0, 0, TargetImg.Width, TargetImg.Height)
        g.DrawImage(OrigImg, rect, 0, 0, OrigImg.Width, OrigImg.Height, GraphicsUnit.Pixel)

        ' Matrix33 scales alpha. At frac 0.3 the target is drawn at 30% opacity over the original
        ' drawn just above, so each frame is rebuilt from scratch rather than built up.
        mColorMatrix.Matrix33 = CSng(frac)
        mImageAttributes.SetColorMatrix(mColorMatrix, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)
        g.DrawImage(TargetImg, rect, 0, 0, TargetImg.Width, TargetImg.Height, GraphicsUnit.Pixel, mImageAttributes)

    End Sub

End Class

Public Class TransitionWipeLeftToRight

    Inherits MaskedTransition

    Public Overrides ReadOnly Property Name As String
        Get
            Return My.Resources.Transition_WipeLeftToRight
        End Get
    End Property

    ''' <summary>
    ''' The mask value is the column, so the reveal sweeps from column 0 rightward. CShort throws
    ''' OverflowException unless every column index fits in Int16.
    ''' </summary>
    Public Overrides Function CreatePrivateData(SrcImg As Drawing.Image, TargetImg As Drawing.Image) As Object
        Dim Data As New Data(SrcImg, TargetImg)
        Dim maskPtr As Integer = 0
        For y As Integer = 0 To TargetImg.Height - 1
            For x As Integer = 0 To TargetImg.Width - 1
                Marshal.WriteInt16(Data.MaskBits.Scan0, maskPtr + x * 2, CShort(x))
            Next
            maskPtr += Data.MaskBits.Stride
        Next
        Data.MaxVal = TargetImg.Width
        Return Data
    End Function

End Class
Public Class TransitionWipeRightToLeft
    Inherits MaskedTransition

    Public Overrides ReadOnly Property Name As String
        Get
            Return My.Resources.Transition_WipeRightToLeft
        End Get
    End Property

    ''' <summary>
    ''' The mask value counts from the right edge. In a 640-pixel image column 639 gets 0 and column
    ''' 0 gets 639, so frac 0.25 (threshold 160) reveals columns 480 to 639.
    ''' </summary>
    Public Overrides Function CreatePrivateData(SrcImg As Drawing.Image, TargetImg As Drawing.Image) As Object
        Dim Data As New Data(SrcImg, TargetImg)
        Dim maskPtr As Integer = 0
        For y As Integer = 0 To TargetImg.Height - 1
            For x As Integer = 0 To TargetImg.Width - 1
                Marshal.WriteInt16(Data.MaskBits.Scan0, maskPtr + x * 2, CShort(TargetImg.Width - 1 - x))
            Next
            maskPtr += Data.MaskBits.Stride
        Next
        Data.MaxVal = TargetImg.Width
        Return Data
    End Function

End Class
Public Class TransitionWipeTopToBottom
    Inherits MaskedTransition

    Public Overrides ReadOnly Property Name As String
        Get
            Return My.Resources.Transition_WipeTopToBottom
        End Get
    End Property

    ''' <summary>
    ''' The mask value is the row index and MaxVal is the height, so rows appear from the top down.
    ''' </summary>
    Public Overrides Function CreatePrivateData(SrcImg As Drawing.Image, TargetImg As Drawing.Image) As Object
        Dim Data As New Data(SrcImg, TargetImg)
        Dim maskPtr As Integer = 0
        For y As Integer = 0 To TargetImg.Height - 1
            For x As Integer = 0 To TargetImg.Width - 1
                Marshal.WriteInt16(Data.MaskBits.Scan0, maskPtr + x * 2, CShort(y))
            Next
            maskPtr += Data.MaskBits.Stride
        Next
        Data.MaxVal = TargetImg.Height
        Return Data
    End Function

End Class
Public Class TransitionWipeBottomToTop
    Inherits MaskedTransition

    Public Overrides ReadOnly Property Name As String
        Get
            Return My.Resources.Transition_WipeBottomToTop
        End Get
    End Property

    ''' <summary>
    ''' Row 0 gets Height - 1 and the last row gets 0, so the reveal starts at the bottom.
    ''' </summary>
    Public Overrides Function CreatePrivateData(SrcImg As Drawing.Image, TargetImg As Drawing.Image) As Object
        Dim Data As New Data(SrcImg, TargetImg)
        Dim maskPtr As Integer = 0
        For y As Integer = 0 To TargetImg.Height - 1
            For x As Integer = 0 To TargetImg.Width - 1
                Marshal.WriteInt16(Data.MaskBits.Scan0, maskPtr + x * 2, CShort(TargetImg.Height - 1 - y))
            Next
            maskPtr += Data.MaskBits.Stride
        Next
        Data.MaxVal = TargetImg.Height
        Return Data
    End Function

End Class
