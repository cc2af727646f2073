' Stand-in for the Touchless.Vision.Camera part of the Touchless webcam library. There is no
' webcam here: CameraService lists one stand-in camera, and its frame source raises NewFrame at
' the camera's Fps with a generated picture of the asked size. Only the members FightManager calls.
Imports System.Drawing.Drawing2D
Imports Touchless.Vision.Contracts

Namespace Camera

    Public NotInheritable Class CameraService
        ''' <summary>
        ''' Always the same single camera here, whereas the library lists the webcams actually
        ''' attached.
        ''' </summary>
        Private Shared ReadOnly mCameras As New List(Of Camera) From {New Camera("Stand-in camera")}

        Public Shared ReadOnly Property AvailableCameras As IList(Of Camera)
            Get
                Return mCameras.AsReadOnly
            End Get
        End Property
    End Class

    Public Class Camera
        Implements IDisposable

        Private ReadOnly mName As String

        Public Sub New(name As String)
            mName = name
        End Sub

        Public Property CaptureWidth As Integer = 640
        Public Property CaptureHeight As Integer = 480
        Public Property Fps As Integer = 15

        ''' <summary>Lets the user change the capture size and rate.</summary>
        Public Sub ShowPropertiesDialog()
            Using frm As New Form With {.Text = mName, .Width = 320, .Height = 260, .StartPosition = FormStartPosition.CenterParent}
                frm.Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = Me, .ToolbarVisible = False})
                frm.ShowDialog()
            End Using
        End Sub

        ''' <summary>
        ''' Does nothing in this stub; the library releases the capture device here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Overrides Function ToString() As String
            Return mName
        End Function
    End Class

    Public Class CameraFrameSource
        Implements IFrameSource

        Public Event NewFrame(frameSource As IFrameSource, frame As Frame, fps As Double)

        Private ReadOnly mCamera As Camera
        Private WithEvents mTimer As Timer
        Private mCount As Integer

        Public Sub New(camera As Camera)
            mCamera = camera
        End Sub

        Public ReadOnly Property Camera As Camera
            Get
                Return mCamera
            End Get
        End Property

        Public Sub StartFrameCapture() Implements IFrameSource.StartFrameCapture
            StopFrameCapture()
            ' Frames are drawn on the UI thread by a Windows Forms timer rather than captured; the
            ' default 15 fps gives 1000\15 = 66 ms.
            mTimer = New Timer With {.Interval = Math.Max(1, 1000 \ Math.Max(1, mCamera.Fps))}
            mTimer.Start()
        End Sub

        Public Sub StopFrameCapture() Implements IFrameSource.StopFrameCapture
            If mTimer IsNot Nothing Then
                mTimer.Dispose()
                mTimer = Nothing
            End If
        End Sub

        Private Sub mTimer_Tick(sender As Object, e As EventArgs) Handles mTimer.Tick
            RaiseEvent NewFrame(Me, New Frame(Generate()), mCamera.Fps)
        End Sub

        ''' <summary>A frame of the asked size: a gradient, a moving bar and the frame number.</summary>
        Private Function Generate() As Bitmap
            Dim w = Math.Max(1, mCamera.CaptureWidth), h = Math.Max(1, mCamera.CaptureHeight)
            mCount += 1
            Dim bmp As New Bitmap(w, h)
            Using g = Graphics.FromImage(bmp)
                Using br As New LinearGradientBrush(New Rectangle(0, 0, w, h), Color.SteelBlue, Color.LightGray, LinearGradientMode.Vertical)
                    g.FillRectangle(br, 0, 0, w, h)
                End Using
                g.FillRectangle(Brushes.White, (mCount * 8) Mod w, 0, Math.Max(2, w \ 20), h)
                Using fn As New Font(FontFamily.GenericSansSerif, Math.Max(6, h \ 12))
                    g.DrawString(mCamera.ToString & " #" & mCount, fn, Brushes.Black, 4, 4)
                End Using
            End Using
            Return bmp
        End Function
    End Class

End Namespace
