' Paints a digit display: fills the background, draws the text in a font sized from the control's
' height, squeezes wide text horizontally to fit, then outlines the border. NoFillIfBlank lets
' empty text skip the fill and text, leaving only the border.
Imports System.Drawing.Drawing2D

Public Class SimpleDigits
    Inherits LEDControl

    Private _NoFillIfBlank As Boolean

    ''' <summary>
    ''' Gets and sets whether the background color is transparent if the text is empty
    ''' </summary>
    Public Property NoFillIfBlank As Boolean
        Get
            Return Me._NoFillIfBlank
        End Get
        Set(value As Boolean)
            Me._NoFillIfBlank = value
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

        ' Fill and text are skipped only when the text is empty and NoFillIfBlank is set.
        If Not String.IsNullOrEmpty(Me.Text) OrElse Not Me.NoFillIfBlank Then
            If Me.BackColor <> Drawing.Color.Transparent Then
                Using brush As New SolidBrush(Me.BackColor)
                    e.Graphics.FillRectangle(brush, Me.ClientRectangle)
                End Using
            End If

            Using brush As New SolidBrush(Me.ForeColor)
                Using sf As New StringFormat()
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center
                    sf.FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.NoWrap Or StringFormatFlags.NoClip

                    ' The transform is saved here and restored after drawing, so the horizontal
                    ' squeeze does not distort the border.
                    Dim t As Matrix = e.Graphics.Transform
                    ' Font height is 110% of the control's pixel height, e.g. height 20 gives a
                    ' 22-pixel font.
                    Using font As New Font(Me.Font.FontFamily, Me.Height * 1.1F, Me.Font.Style, GraphicsUnit.Pixel)

                        Dim sz As SizeF = e.Graphics.MeasureString(Me.Text, font)
                        ' Y starts a tenth of the height above the top (height 20 gives -2),
                        ' lifting the oversized glyphs.
                        Dim pt As New PointF((Me.Width - sz.Width) / 2.0F, (-Me.Height) / 10.0F)
                        ' E.g. width 50 and text 100 wide scales X by 0.5, with drawing starting
                        ' at the left edge.
                        If sz.Width > Me.Width Then
                            ' Shrink the font to make our string fit
                            e.Graphics.ScaleTransform(Me.Width / sz.Width, 1.0F)
                            pt.X = 0
                        End If
                        e.Graphics.DrawString(Me.Text, font, brush, pt)
                    End Using
                    e.Graphics.Transform = t
                    t.Dispose()
                End Using
            End Using
        End If

        ' draw in the border, if needed.

        If Me.BorderColor <> Drawing.Color.Transparent Then
            Using pen As New Pen(Me.BorderColor)
                e.Graphics.DrawRectangle(pen, Me.ClientRectangle)
            End Using
        End If
    End Sub


End Class
