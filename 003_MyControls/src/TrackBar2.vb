' Replaces the native track bar drawing with visual-style renderer drawing when the current theme
' defines the track bar element. OnResize lays out four rectangles (track, thumb and two tick
' bands) from fixed pixel offsets and the current value. OnValueChanged moves only the thumb
' rectangle, and OnPaint draws from those rectangles, so layout has to run before painting. The
' mouse and focus handlers keep two flags, ThumbHot and ThumbDown, which choose the hot, normal or
' disabled thumb art. Where visual styles are not available, the constructor leaves the control to
' the base class painting.
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing

Public Class TrackBar2 : Inherits Windows.Forms.TrackBar

    ''' <summary>
    ''' Thumb state flags read by OnPaint. ThumbHot comes from hit-testing the mouse against
    ''' ThumbRect while the control is unfocused, and ThumbDown holds while a press that began on
    ''' the thumb is held.
    ''' </summary>
    Dim ThumbHot, ThumbDown As Boolean
    ''' <summary>
    ''' Layout rectangles in client coordinates, filled by OnResize; ThumbRect is also moved by
    ''' OnValueChanged and used for mouse hit tests. The tick rectangles are only updated while
    ''' ticks are shown.
    ''' </summary>
    Dim TickRectTop, TickRectBottom, TrackRect, ThumbRect As Rectangle
    Sub New()
        MyBase.New()
        ' Without visual styles or a themed track element, none of the paint styles below are set,
        ' so the native control paints itself and TickStyle keeps the base default.
        If Not VisualStyleRenderer.IsSupported OrElse Not VisualStyleRenderer.IsElementDefined(VisualStyleElement.TrackBar.Track.Normal) Then Exit Sub
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' UserPaint routes all drawing through OnPaint, and DoubleBuffer with AllPaintingInWmPaint
        ' draws each frame off-screen before it is shown.
        SetStyle(ControlStyles.UserPaint, True)
        ' Goes through the shadowing property below, which also runs the layout in OnResize.
        TickStyle = TickStyle.BottomRight
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.EnableNotifyMessage, True)
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' Pushes the changed style bits to the control.
        UpdateStyles()
    End Sub
    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        If Not VisualStyleRenderer.IsSupported OrElse Not VisualStyleRenderer.IsElementDefined(VisualStyleElement.TrackBar.Track.Normal) Then
            MyBase.OnPaintBackground(pevent)
        Else
            ' Draws the parent's background into the clip area so the control shows its container
            ' behind it; the track element is used only to reach DrawParentBackground.
            Dim renderer As New System.Windows.Forms.VisualStyles.VisualStyleRenderer(VisualStyleElement.TrackBar.Track.Normal)
            renderer.DrawParentBackground(pevent.Graphics, pevent.ClipRectangle, Me)
        End If

    End Sub
    ''' <summary>
    ''' Shadows the base property so the designer shows BottomRight as the default and so a change
    ''' recomputes the layout, since top ticks move the track and thumb down 9 pixels.
    ''' </summary>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.Category("Appearance")>
    <System.ComponentModel.DefaultValue(TickStyle.BottomRight)>
    Public Overloads Property TickStyle As TickStyle
        Get
            Return MyBase.TickStyle
        End Get
        Set(value As TickStyle)
            MyBase.TickStyle = value
            ' OnResize is called directly with no event arguments so the rectangles match the new
            ' tick placement before the next paint.
            OnResize(Nothing)
        End Set
    End Property

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        MyBase.OnLostFocus(e)
        ' Focus alone draws the thumb hot, and ThumbHot is not updated while focused, so it is
        ' cleared here to stop the thumb staying hot once focus leaves.
        ThumbHot = False
        Invalidate()
    End Sub

    ''' <summary>
    ''' Lays out the track, thumb and tick bands in fixed pixels. The thumb centre travels from 13
    ''' pixels in from one end to 13 pixels in from the other, so Scale is value units per pixel
    ''' over a length 26 pixels shorter than the client side.
    ''' </summary>
    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        If VisualStyleRenderer.IsSupported Then
            If Orientation = 0 Then
                ' Horizontal: the track is inset 8 pixels at each end and is 4 pixels high.
                TrackRect.X = 8
                TrackRect.Width = ClientRectangle.Width - 16
                TrackRect.Height = 4
                ' Top ticks need room above the track, so it moves from y 10 to y 19.
                If TickStyle = TickStyle.Both Or TickStyle = TickStyle.TopLeft Then
                    TrackRect.Y = 19
                Else
                    TrackRect.Y = 10
                End If

                'Set thumb rectangle
                ThumbRect.Width = 10
                ThumbRect.Height = 22
                ' The 22-pixel thumb starts 8 pixels above the track and reaches 10 pixels below
                ' it.
                ThumbRect.Y = TrackRect.Y - 8
                If Maximum > Minimum Then
                    ' Example: width 126, Minimum 0, Maximum 10, Value 5 gives Scale 10/100 = 0.1,
                    ' so X = 13 + 50 - 5 = 58 and the 10-pixel thumb is centred at 63, the middle
                    ' of the control. The Double result is converted to the integer field on
                    ' assignment.
                    Dim Scale As Double = (Maximum - Minimum) / (ClientRectangle.Width - 26)
                    ThumbRect.X = 13 + (Value - Minimum) / Scale - ThumbRect.Width / 2
                Else
                    ' With an empty or inverted range the thumb rests at the track start and Scale
                    ' is never computed.
                    ThumbRect.X = TrackRect.X
                End If
                If Not TickStyle = TickStyle.None Then
                    TickRectTop.Height = 4
                    TickRectTop.X = TrackRect.X
                    TickRectTop.Width = TrackRect.Width
                    ' The top tick band always spans y 6 to 10. The bottom band starts one pixel
                    ' below the thumb, e.g. y 25 when the track is at y 10.
                    TickRectTop.Y = 6
                    TickRectBottom.Height = 4
                    TickRectBottom.X = TrackRect.X
                    TickRectBottom.Width = TrackRect.Width
                    TickRectBottom.Y = ThumbRect.Bottom + 1
                End If
            Else
                ' Vertical mirrors the horizontal layout with X and Y swapped. Values run upward,
                ' so Minimum sits 13 pixels above the bottom edge.
                TrackRect.Y = 8
                TrackRect.Height = ClientRectangle.Height - 16
                TrackRect.Width = 4
                If TickStyle = TickStyle.Both Or TickStyle = TickStyle.TopLeft Then
                    TrackRect.X = 19
                Else
                    TrackRect.X = 10
                End If

                'Set thumb rectangle
                ThumbRect.Width = 22
                ThumbRect.Height = 10
                ThumbRect.X = TrackRect.X - 8
                If Maximum > Minimum Then
                    Dim Scale As Double = (Maximum - Minimum) / (ClientRectangle.Height - 26)
                    ' Example: height 126, range 0 to 10, Value 10 gives Scale 0.1, so Y = 126 -
                    ' 13 - 100 - 5 = 8 and the thumb is centred at y 13, the top end of its
                    ' travel.
                    ThumbRect.Y = ClientRectangle.Height - 13 - (Value - Minimum) / Scale - ThumbRect.Height / 2
                Else
                    ThumbRect.Y = TrackRect.Y
                End If
                If Not TickStyle = TickStyle.None Then
                    TickRectTop.Width = 4
                    TickRectTop.Y = TrackRect.Y
                    TickRectTop.Height = TrackRect.Height
                    TickRectTop.X = 6
                    TickRectBottom.Width = 4
                    TickRectBottom.Y = TrackRect.Y
                    TickRectBottom.Height = TrackRect.Height
                    ' The right tick band sits one pixel right of the thumb, e.g. x 25 when the
                    ' track is at x 10.
                    TickRectBottom.X = ThumbRect.Right + 1
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub OnValueChanged(e As System.EventArgs)
        MyBase.OnValueChanged(e)
        If VisualStyleRenderer.IsSupported Then
            If Orientation = 0 Then
                ' Repositions only the thumb, because the track and ticks do not depend on Value.
                ' Value/Scale - Minimum/Scale equals the (Value - Minimum)/Scale used in OnResize.
                Dim Scale As Double = (Maximum - Minimum) / (ClientRectangle.Width - 26)
                ThumbRect.X = 13 + Value / Scale - ThumbRect.Width / 2 - Minimum / Scale
            Else

                Dim Scale As Double = (Maximum - Minimum) / (ClientRectangle.Height - 26)
                ThumbRect.Y = ClientRectangle.Height - 13 - Value / Scale - ThumbRect.Height / 2 + Minimum / Scale
            End If
            ' Invalidation happens only in the themed branch; otherwise the base control repaints
            ' itself.
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' Hot tracking runs only while unfocused, since focus already selects the hot thumb in
        ' OnPaint. Every move invalidates the whole control.
        If VisualStyleRenderer.IsSupported AndAlso Not Focused Then
            ThumbHot = (ThumbRect.Contains(e.X, e.Y))
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        If VisualStyleRenderer.IsSupported Then
            ' A press counts as on the thumb only if it lands inside ThumbRect; while it is held,
            ' OnPaint draws the normal thumb art rather than the hot art.
            ThumbDown = (ThumbRect.Contains(e.X, e.Y))
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(e)
        If VisualStyleRenderer.IsSupported Then
            ' Any release ends the pressed state, wherever the pointer is.
            ThumbDown = False
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

        ' Every exception raised while drawing is caught and discarded, so a failing draw leaves
        ' the frame partly painted instead of reaching the message loop.
        Try
            If VisualStyleRenderer.IsSupported Then


                If Orientation = 0 Then
                    'This recreates a horizontal track

                    Dim TrackVsr As New VisualStyleRenderer(VisualStyleElement.TrackBar.Track.Normal)
                    ' The track is drawn first so the ticks and thumb paint over it.
                    TrackVsr.DrawBackground(e.Graphics, TrackRect)

                    'Draw ticks
                    If Not TickStyle = TickStyle.None Then
                        Dim TickPoints(1) As Point
                        Dim Scale As Double = (Maximum - Minimum) / (ClientRectangle.Width - 26)
                        ' Offset folds the 13-pixel start and the Minimum shift into one integer,
                        ' so tick x = Offset + i/Scale. Example: width 126, range 0 to 10,
                        ' TickFrequency 2 gives Scale 0.1, Offset 13, and ticks at x 13, 33, 53,
                        ' 73, 93, 113.
                        Dim Offset As Integer = 13 - Minimum / Scale
                        ' The tick colour is the theme's track edge shadow colour; the pen is
                        ' disposed after both rows.
                        Dim TickPen As Pen = New Pen(TrackVsr.GetColor(ColorProperty.EdgeShadowColor))
                        'Draw upper ticks
                        If TickStyle = TickStyle.TopLeft Or TickStyle = TickStyle.Both Then
                            TickPoints(1).Y = TickRectTop.Bottom
                            ' i steps from Minimum by TickFrequency without passing Maximum, so
                            ' when the range is not a whole number of steps Maximum gets no tick
                            ' and the last tick drawn is a short one.
                            For i As Integer = Minimum To Maximum Step TickFrequency
                                ' End ticks at Minimum and Maximum span the full 4-pixel band.
                                ' Inner ticks are 2 pixels long, measured from the band edge
                                ' nearest the track.
                                If i > Minimum And i < Maximum Then
                                    TickPoints(0).Y = TickRectTop.Bottom - 2
                                Else
                                    TickPoints(0).Y = TickRectTop.Y
                                End If
                                TickPoints(0).X = Offset + CInt(i / Scale)
                                TickPoints(1).X = Offset + CInt(i / Scale)
                                e.Graphics.DrawLine(TickPen, TickPoints(0), TickPoints(1))
                            Next
                        End If

                        'Draw lower ticks
                        If TickStyle = TickStyle.BottomRight Or TickStyle = TickStyle.Both Then
                            TickPoints(0).Y = TickRectBottom.Y
                            For i As Integer = Minimum To Maximum Step TickFrequency
                                If i > Minimum And i < Maximum Then
                                    TickPoints(1).Y = TickRectBottom.Y + 2
                                Else
                                    TickPoints(1).Y = TickRectBottom.Bottom
                                End If
                                TickPoints(0).X = Offset + CInt(i / Scale)
                                TickPoints(1).X = Offset + CInt(i / Scale)
                                e.Graphics.DrawLine(TickPen, TickPoints(0), TickPoints(1))
                            Next
                        End If
                        TickPen.Dispose()
                    End If

                    ' Thumb shape follows TickStyle: an up-pointing thumb for top ticks, a
                    ' down-pointing thumb for bottom ticks, and the plain thumb for Both or None.
                    Select Case TickStyle

                        Case TickStyle.TopLeft
                            If Enabled Then
                                ' Hot art is used when focused or hovered, but not while a press
                                ' on the thumb is held; Disabled overrides both.
                                If (Focused Or ThumbHot) And Not ThumbDown Then
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbTop.Hot)
                                Else
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbTop.Normal)
                                End If
                            Else
                                TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbTop.Disabled)
                            End If

                        Case TickStyle.BottomRight
                            If Enabled Then
                                If (Focused Or ThumbHot) And Not ThumbDown Then
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbBottom.Hot)
                                Else
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbBottom.Normal)
                                End If
                            Else
                                TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbBottom.Disabled)
                            End If

                        Case Else
                            If Enabled Then
                                If (Focused Or ThumbHot) And Not ThumbDown Then
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.Thumb.Hot)
                                Else
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.Thumb.Normal)
                                End If
                            Else
                                TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.Thumb.Disabled)
                            End If

                    End Select
                    ' TrackVsr now holds the chosen thumb element and draws it at ThumbRect.
                    TrackVsr.DrawBackground(e.Graphics, ThumbRect)

                Else
                    'This recreates a vertical track

                    Dim TrackVsr As New System.Windows.Forms.VisualStyles.VisualStyleRenderer(VisualStyleElement.TrackBar.TrackVertical.Normal)
                    TrackVsr.DrawBackground(e.Graphics, TrackRect)

                    'Draw ticks
                    If Not TickStyle = TickStyle.None Then
                        Dim TickPoints(1) As Point
                        Dim Scale As Double = (Maximum - Minimum) / (ClientRectangle.Height - 26)
                        ' The vertical Offset is measured from the bottom, and tick y = Offset -
                        ' i/Scale. Example: height 126, range 0 to 10 gives Scale 0.1 and Offset
                        ' 113, so the Minimum tick is at y 113 and the Maximum tick at y 13.
                        Dim Offset As Integer = ClientRectangle.Height - 13 + Minimum / Scale
                        Dim TickPen As Pen = New Pen(TrackVsr.GetColor(ColorProperty.EdgeShadowColor))
                        'Draw upper ticks
                        If TickStyle = TickStyle.TopLeft Or TickStyle = TickStyle.Both Then
                            TickPoints(1).X = TickRectTop.Right
                            For i As Integer = Minimum To Maximum Step TickFrequency
                                If i > Minimum And i < Maximum Then
                                    ' Inner left ticks run 2 pixels left from the band's right
                                    ' edge, the side facing the track.
                                    TickPoints(0).X = TickRectTop.Right - 2
                                Else
                                    TickPoints(0).X = TickRectTop.X
                                End If
                                TickPoints(0).Y = Offset - CInt(i / Scale)
                                TickPoints(1).Y = Offset - CInt(i / Scale)
                                e.Graphics.DrawLine(TickPen, TickPoints(0), TickPoints(1))
                            Next
                        End If

                        'Draw lower ticks
                        If TickStyle = TickStyle.BottomRight Or TickStyle = TickStyle.Both Then
                            TickPoints(0).X = TickRectBottom.X
                            For i As Integer = Minimum To Maximum Step TickFrequency
                                If i > Minimum And i < Maximum Then
                                    TickPoints(1).X = TickRectBottom.X + 2
                                Else
                                    TickPoints(1).X = TickRectBottom.Right
                                End If
                                TickPoints(0).Y = Offset - CInt(i / Scale)
                                TickPoints(1).Y = Offset - CInt(i / Scale)
                                e.Graphics.DrawLine(TickPen, TickPoints(0), TickPoints(1))
                            Next
                        End If
                        TickPen.Dispose()
                    End If

                    ' Left-pointing thumb for left ticks, right-pointing for right ticks, plain
                    ' vertical thumb otherwise.
                    Select Case TickStyle

                        Case TickStyle.TopLeft
                            If Enabled Then
                                If (Focused Or ThumbHot) And Not ThumbDown Then
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbLeft.Hot)
                                Else
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbLeft.Normal)
                                End If
                            Else
                                TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbLeft.Disabled)
                            End If

                        Case TickStyle.BottomRight
                            If Enabled Then
                                If (Focused Or ThumbHot) And Not ThumbDown Then
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbRight.Hot)
                                Else
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbRight.Normal)
                                End If
                            Else
                                TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbRight.Disabled)
                            End If

                        Case Else
                            If Enabled Then
                                If (Focused Or ThumbHot) And Not ThumbDown Then
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbVertical.Hot)
                                Else
                                    TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbVertical.Normal)
                                End If
                            Else
                                TrackVsr = New VisualStyleRenderer(VisualStyleElement.TrackBar.ThumbVertical.Disabled)
                            End If

                    End Select
                    TrackVsr.DrawBackground(e.Graphics, ThumbRect)
                End If
                If Focused Then
                    ' The focus cue is a dotted rectangle around the whole client area, drawn last
                    ' so it lies on top of the track and thumb.
                    ControlPaint.DrawFocusRectangle(e.Graphics, ClientRectangle)
                End If
            Else
                ' Without visual styles the base paint handler runs.
                MyBase.OnPaint(e)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
