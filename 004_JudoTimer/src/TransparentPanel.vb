Public Class TransparentPanel

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        'transparently draw the portion of the background 
        'image that encompasses this control onto the
        'client area of this control
        Dim parentform As Form = TryCast(Me.Parent, Form)
        ' Only a Form parent is used, so a panel inside another container paints its normal
        ' background.
        If parentform IsNot Nothing AndAlso parentform.BackgroundImage IsNot Nothing Then
            ' Panel bounds in the form's client coordinates select the matching pixels of the
            ' image, drawn unscaled.
            Dim srcRect As New Rectangle(Me.Left, Me.Top, Me.Width, Me.Height)
            Try
                e.Graphics.DrawImage(parentform.BackgroundImage, Me.DisplayRectangle, srcRect, GraphicsUnit.Pixel)
            Catch ex As Exception
                MyBase.OnPaintBackground(e)
            End Try
        Else
            MyBase.OnPaintBackground(e)
        End If
    End Sub

End Class
