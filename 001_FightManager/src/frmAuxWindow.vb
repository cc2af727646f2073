''' <summary>
''' Places the auxiliary display window from saved settings on load, fitting an oversized saved size
''' to the chosen screen and clearing any previous picture.
''' </summary>
Public Class frmAuxWindow

    Private Sub frmAuxWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' AuxScreen is 1-based, and an index outside the attached screens falls back to the first
        ' entry of Screen.AllScreens.
        Dim screenIndex = My.Settings.AuxScreen - 1
        If screenIndex < 0 OrElse screenIndex >= Screen.AllScreens.Length Then
            screenIndex = 0
        End If

        Dim source As Rectangle = Screen.AllScreens(screenIndex).Bounds
        If My.Settings.AuxWidth > source.Width OrElse My.Settings.AuxHeight > source.Height Then

            ' Fits the largest 4:3 area on the screen and centres it: on 1920x1080, width 1920
            ' gives height 1440, which is too tall, so the height becomes 1080, the width 1440,
            ' the left 240 and the top 0.
            Dim auxWidth As Integer = source.Width
            Dim auxHeight As Integer = auxWidth * 600 \ 800
            If auxHeight > source.Height Then
                auxHeight = source.Height
                auxWidth = auxHeight * 800 \ 600

            End If
            My.Settings.AuxWidth = auxWidth
            My.Settings.AuxHeight = auxHeight
            My.Settings.AuxLeft = (source.Width - auxWidth) \ 2
            My.Settings.AuxTop = (source.Height - auxHeight) \ 2

        End If

        ' Saved left and top are offsets within the chosen screen, so the screen's origin is
        ' added.
        Me.Location = New Point(source.X + CInt(My.Settings.AuxLeft), source.Y + CInt(My.Settings.AuxTop))
        Me.Size = New Size(CInt(My.Settings.AuxWidth), CInt(My.Settings.AuxHeight))

        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Nothing
        End If

        'just to force it to size itself:
        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox1.Size = Me.Size
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

End Class
