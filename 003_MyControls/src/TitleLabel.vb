Imports System.Drawing.Drawing2D

''' <summary>
''' A label drawn on a gradient that runs from BackColor to BackColor2 at Angle degrees
''' (0 runs left to right, 90 top to bottom). The text is drawn by the label as usual.
''' </summary>
Public Class TitleLabel
    Inherits Label

    Private mAngle As Single = 90
    Private mBackColor2 As Color = Color.Navy

    Public Property Angle As Single
        Get
            Return mAngle
        End Get
        Set(ByVal value As Single)
            mAngle = value
            Invalidate()
        End Set
    End Property

    Public Property BackColor2 As Color
        Get
            Return mBackColor2
        End Get
        Set(ByVal value As Color)
            mBackColor2 = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal pevent As PaintEventArgs)
        If Me.Width <= 0 OrElse Me.Height <= 0 Then Return
        Using brush As New LinearGradientBrush(Me.ClientRectangle, Me.BackColor, Me.BackColor2, Me.Angle)
            pevent.Graphics.FillRectangle(brush, Me.ClientRectangle)
        End Using
    End Sub
End Class
