' Abstract base for anything drawn onto a display page: subclasses must supply a Name and OnPaint,
' and may override page count, page names, page transitions and the background. The shared
' background code reads colours, lightness, style and image path from My.Settings each time it
' runs. It fills a solid colour, a gradient or a washed-out image, and keeps the loaded image in
' shared fields guarded by one lock so it is loaded only when the path changes. CreateThumbnail
' reuses the same paint path, background first then OnPaint, into an offscreen bitmap.
' RaiseNeedPaintEvent lets a subclass ask listeners for a repaint through PaintNeededEvent.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public MustInherit Class Renderable
    Public MustOverride ReadOnly Property Name() As String
    Public MustOverride Sub OnPaint(ByVal e As RenderArgs)
    Public Property ReportListViewItem() As System.Windows.Forms.ListViewItem

    Public Event PaintNeededEvent(ByVal sender As Renderable)

    ''' <summary>
    ''' Listeners receive the Renderable itself, so one handler can serve many items.
    ''' </summary>
    Public Sub RaiseNeedPaintEvent()
        ' Raise an event...
        RaiseEvent PaintNeededEvent(Me)
    End Sub

    ''' <summary>
    ''' The base class describes a single page with no name and no transition.
    ''' </summary>
    Public Overridable ReadOnly Property PageCount() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overridable Function GetPageName(ByVal PageNum As Integer) As String
        Return ""
    End Function

    Public Overridable Function GetPageTransition(ByVal PageNum As Integer) As Transition
        Return Nothing
    End Function

    Public Overridable Sub PaintBackground(ByVal e As RenderArgs)
        RenderDefaultBackground(e.Graphics, e.Rect)
    End Sub

    ' Abort callback for GetThumbnailImage - never cancels.
    Private Function ThumbnailAbort() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Renders at four times the requested size and then scales down, so a 100x75 request draws
    ''' onto a 400x300 bitmap before shrinking. The page number handed to RenderArgs is this item's
    ''' PageCount. Background is painted before OnPaint so content lands on top.
    ''' </summary>
    Public Function CreateThumbnail(size As Size) As Image
        Dim rect As Rectangle
        Dim bitmap As Bitmap

        ' Create a 4x sized image...
        rect = New Rectangle(0, 0, size.Width * 4, size.Height * 4)

        bitmap = New Bitmap(rect.Width, rect.Height, Imaging.PixelFormat.Format32bppRgb)
        Dim returnImage As Image

        Using g As Graphics = Graphics.FromImage(bitmap)
            Using e As New RenderArgs(Common.sManager, g, rect, Me.PageCount)
                Me.PaintBackground(e)
                Me.OnPaint(e)

                returnImage = bitmap.GetThumbnailImage(size.Width, size.Height, AddressOf Me.ThumbnailAbort, Nothing)

                e.Dispose()
                bitmap.Dispose()
                Return returnImage

            End Using
        End Using
    End Function


    ' Blends two colors by the given amount (0-1)
    Private Shared Function BlendColors(ByVal c1 As Color, ByVal c2 As Color, ByVal val As Double) As Color
        Dim R, G, B As Integer

        ' Linear mix per channel: val 0 gives c1, val 1 gives c2. With lightness 25 (val 0.25), a
        ' red of 100 blended with white's 255 gives 75 + 63.75, rounded to 139. Alpha is not
        ' carried over, so the result is opaque.
        R = CInt(c1.R() * (1 - val) + c2.R() * val)
        G = CInt(c1.G() * (1 - val) + c2.G() * val)
        B = CInt(c1.B() * (1 - val) + c2.B() * val)

        Return color.FromArgb(r, g, b)
    End Function

    ' Enumerates the different backgrounds that we can render with
    <TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum eBackgroundType
        <Description("Solid")> Solid
        <Description("Horizontal Gradient")> HorizontalGradient
        <Description("Vertical Gradient")> VerticalGradient
        <Description("Diagonal Gradient")> DiagonalGradient
        <Description("Image...")> Image
    End Enum

    ' Returns what kind of background we will be rendering
    Public Shared Property BackgroundType() As eBackgroundType
        Get
            ' IsDefined on a string checks enum member names, which is what the setter stores; the
            ' Select below accepts the description texts instead, and any unrecognised value falls
            ' back to Solid.
            If [Enum].IsDefined(GetType(eBackgroundType), My.Settings.BackgroundType) Then ' Does the string in BackgroundType correspond to one of the enum values? If so, parse the string into the enum value.
                Return CInt([Enum].Parse(GetType(eBackgroundType), My.Settings.BackgroundType))
            Else ' Otherwise, match the description text...
                Select Case My.Settings.BackgroundType
                    Case "Solid"
                        Return eBackgroundType.Solid
                    Case "Horizontal Gradient"
                        Return eBackgroundType.HorizontalGradient
                    Case "Vertical Gradient"
                        Return eBackgroundType.VerticalGradient
                    Case "Diagonal Gradient"
                        Return eBackgroundType.DiagonalGradient
                    Case "Image..."
                        Return eBackgroundType.Image
                    Case Else
                        Return eBackgroundType.Solid
                End Select
            End If
        End Get
        Set(ByVal value As eBackgroundType)
            ' Stores the member name, such as "HorizontalGradient", so a later read takes the
            ' first branch of the getter.
            My.Settings.BackgroundType = value.ToString
        End Set
    End Property

    ' Takes care of the current background specified in the MY.Settings,
    ' taking the lightness into account, too.
    Public Shared Sub RenderDefaultBackground(ByVal g As Graphics,
                                             rect As Rectangle)
        ' Get these up-front since recomputing them is moderately expensive
        Dim c1 As Color = BlendColors(My.Settings.BackgroundColor1, Color.White, My.Settings.BackgroundLightness / 100)
        ' Both ends are lifted toward white by the same lightness percentage, so 0 keeps the
        ' configured colours and 100 gives plain white.
        Dim c2 As Color = BlendColors(My.Settings.BackgroundColor2, Color.White, My.Settings.BackgroundLightness / 100)

        Select Case Renderable.BackgroundType
            Case eBackgroundType.Solid
                Using solidBrush As New SolidBrush(c1)
                    g.FillRectangle(solidBrush, rect)
                End Using
                ' Just go with a solid color...
            Case eBackgroundType.HorizontalGradient
                Using hGradient As New LinearGradientBrush(rect, c1, c2, LinearGradientMode.Horizontal)

                    g.FillRectangle(hGradient, rect)
                End Using
            Case eBackgroundType.VerticalGradient
                Using vGradient As New LinearGradientBrush(rect, c1, c2, LinearGradientMode.Vertical)
                    g.FillRectangle(vGradient,
                                    rect)
                End Using
            Case eBackgroundType.DiagonalGradient
                Using dGradient As New LinearGradientBrush(rect, c1, c2, LinearGradientMode.ForwardDiagonal)

                    g.FillRectangle(dGradient, rect)
                End Using
            Case eBackgroundType.Image
                Try
                    SyncLock sSyncLock
                        ' Reloads only when nothing is cached or the configured path has changed;
                        ' the previous bitmap is disposed first so the old file's image is
                        ' released.
                        If (sBackgroundImage Is Nothing) OrElse (sBackgroundImageFileName <> My.Settings.BackgroundImage) Then
                            ' Load the image
                            sBackgroundImageFileName = My.Settings.BackgroundImage
                            If sBackgroundImage IsNot Nothing Then sBackgroundImage.Dispose()
                            sBackgroundImage = Nothing

                            ' When the file is missing, the cache stays Nothing, so every paint
                            ' retries the load and draws the solid fallback until the file exists.
                            If (Not String.IsNullOrEmpty(sBackgroundImageFileName) AndAlso IO.File.Exists(sBackgroundImageFileName)) Then
                                sBackgroundImage = New Bitmap(My.Settings.BackgroundImage)
                            Else ' No usable image - shouldn't happen, but
                                ' just in case fall back to a solid color ...
                                Using fallbackBrush As New SolidBrush(c1)
                                    g.FillRectangle(fallbackBrush, rect)
                                End Using
                                ' Leaves the Select at once, skipping the image drawing below,
                                ' which would otherwise use a Nothing bitmap.
                                Exit Select
                            End If
                        End If
                    End SyncLock

                    ' For transparency
                    Using attr As New Imaging.ImageAttributes
                    Dim values()() As Single = {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}}
                    ' Entry (3)(3) scales alpha, so lightness 25 draws the image at 0.75 opacity.
                    ' Over the white fill below, the image washes toward white just as the colours
                    ' do.
                    values(3)(3) = CSng(1.0 - My.Settings.BackgroundLightness / 100)

                    Dim map As New Imaging.ColorMatrix(values)

                    attr.SetColorMatrix(map, Imaging.ColorMatrixFlag.Default, Imaging.ColorAdjustType.Bitmap)

                    ' Draw a white background first
                    g.FillRectangle(Brushes.White, rect)

                    ' Locked again because another thread could dispose or replace the cached
                    ' bitmap between the load above and this draw.
                    SyncLock sSyncLock
                        g.DrawImage(sBackgroundImage,
                            rect,
                            0,
                            0,
                            sBackgroundImage.Width,
                            sBackgroundImage.Height,
                            GraphicsUnit.Pixel,
                            attr)
                    End SyncLock
                    End Using

                Catch ex As Exception
                    ' Any failure in loading or drawing is passed to WriteAudit and not rethrown;
                    ' whatever was already painted stays on the surface.
                    JudoTimer.Messaging.Common.WriteAudit(ex)
                End Try
        End Select

    End Sub

#Region "Private Members"
    ''' <summary>
    ''' Guards sBackgroundImage and sBackgroundImageFileName, which are shared by every caller of
    ''' RenderDefaultBackground.
    ''' </summary>
    Private Shared sSyncLock As New Object
    Private Shared sBackgroundImage As Image
    Private Shared sBackgroundImageFileName As String
#End Region
End Class
