' Renders a division's results as a series of pages. Page 1 shows only the heading, and each later
' page adds one more winner, from the last listed winner upward, each drawn as a medal icon
' followed by the player's name. ComputeSizes picks a font size that fits every name and stores
' the winner list and ranks on the report, and GeneratePlayerImage relies on them. Moving to a
' page uses TransitionMoveImage, which slides the newly added winner in from the left edge to the
' slot OnPaint draws it in.
Imports JudoTimer.Messaging.DataContracts
Public Class rptDivisionResults
    Inherits Renderable

    Public Sub New(ByVal div As Division)
        Me.mDivision = div
    End Sub
    Private mDivision As Division

    Public ReadOnly Property Division As Division
        Get
            Return Me.mDivision
        End Get
    End Property


    Public Overrides ReadOnly Property Name As String
        Get
            Return Me.mDivision.Description
        End Get
    End Property
    ''' <summary>
    ''' One heading page plus one page per winner; with no winner list there is only the heading
    ''' page.
    ''' </summary>
    Public Overrides ReadOnly Property PageCount As Integer
        Get
            Dim li As List(Of String) = Me.mDivision.Bracket.GetWinners
            If li Is Nothing Then
                Return 1
            Else
                Return li.Count + 1
            End If
        End Get
    End Property

    Public Overrides Sub OnPaint(e As FightManager.RenderArgs)
        Dim priv As PrivData = Me.ComputeSizes(e.Rect.Size, e.Graphics)
        Me.RenderHeading(e)

        If e.PageNum <> 1 Then
            ' Slots are numbered top to bottom, so drawing starts at the last winner's slot and
            ' moves up. With 3 winners, page 3 draws winner 3 at StartY + 2 * YStep, then winner 2
            ' at StartY + YStep.
            Dim y As Single = priv.StartY + (Me.mNumWinners - 1) * priv.YStep
            For idx As Integer = 1 To e.PageNum - 1
                Dim winner As Integer = Me.mNumWinners - idx + 1
                Using img As Image = Me.GeneratePlayerImage(winner, priv, e)
                    e.Graphics.DrawImage(img, priv.EndX, y)
                End Using
                y -= priv.YStep
            Next
            priv.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Layout for one paint. NameHeight is the font's pixel size and the medal's side, EndX is the
    ''' left edge of a centered row, StartY is the top of the first slot, and YStep is the spacing
    ''' between slots.
    ''' </summary>
    Friend Class PrivData
        Public MaxNameWidth As Single
        Public NameHeight As Single
        Public ImgHeight As Single
        Public StartY As Single
        Public YStep As Single
        Public EndX As Single
        Public NameFont As Font
        Friend Sub Dispose()
            If NameFont IsNot Nothing Then
                NameFont.Dispose()
            End If
            Me.NameFont = Nothing
        End Sub
    End Class
    Private mWinners As List(Of String)
    Private mPlaces As List(Of Integer)
    Private mNumWinners As Integer
    ''' <summary>
    ''' Must run before GeneratePlayerImage, because it refreshes mWinners, mPlaces and mNumWinners
    ''' from the bracket.
    ''' </summary>
    Friend Function ComputeSizes(ByVal sz As Size, ByVal g As Graphics) As PrivData

        Dim priv As New PrivData

        'Compute maximum height of name (so all are same height and look uniform)
        Me.mWinners = Me.mDivision.Bracket.GetWinners
        Me.mPlaces = Me.mDivision.Bracket.WinnerRanks
        Me.mNumWinners = 0
        If Me.mWinners IsNot Nothing Then
            Me.mNumWinners = Me.mWinners.Count
        End If

        ' Starts with half a slot's height per winner: 600 pixels and 3 winners give a 100-pixel
        ' font.
        priv.NameHeight = Math.Max(1, sz.Height \ (Me.mNumWinners * 2))
        ' Shrinks the font by 5% until the widest name plus its medal square fits the width. EndX
        ' centers that row: width 800, font 100 and a widest name of 500 give EndX 100.
        Do
            priv.NameFont = New Font(FontFamily.GenericSansSerif, priv.NameHeight, FontStyle.Regular, GraphicsUnit.Pixel)
            priv.MaxNameWidth = 0
            priv.ImgHeight = 0
            For idx As Integer = 0 To Me.mNumWinners - 1
                ' Empty entries are not measured, so they affect neither the width nor ImgHeight.
                If Not String.IsNullOrEmpty(Me.mWinners(idx)) Then
                    Dim size As SizeF = g.MeasureString(Common.sManager.GetPlayerName(Me.mWinners(idx), JudoTimer.Messaging.Common.eNameOrder.LastFirst), priv.NameFont)
                    priv.MaxNameWidth = Math.Max(priv.MaxNameWidth, size.Width)
                    priv.ImgHeight = Math.Max(priv.ImgHeight, size.Height)
                End If
            Next
            priv.EndX = (sz.Width - priv.NameHeight - priv.MaxNameWidth) / 2
            If priv.EndX >= 0 Then
                Exit Do
            End If
            priv.NameFont.Dispose()
            priv.NameHeight *= 0.95
        Loop
        priv.YStep = priv.NameHeight * 1.5
        ' Rows are NameHeight tall with half a NameHeight between them, centered vertically. With
        ' 600 pixels and 3 rows of 100, the block is 400 tall, StartY is 100 and YStep is 150.
        priv.StartY = (sz.Height - priv.NameHeight * Me.mNumWinners - (Me.mNumWinners - 1) * priv.NameHeight / 2) / 2

        Return priv
    End Function

    ''' <summary>
    ''' place is a 1-based index into the winner list. Its rank in mPlaces picks a gold, silver or
    ''' bronze medal for ranks 1 to 3, and no medal otherwise. The caller owns the returned bitmap.
    ''' </summary>
    Friend Function GeneratePlayerImage(ByVal place As Integer, ByVal data As PrivData, ByVal e As RenderArgs) As Image
        Dim bmp As Bitmap = Nothing
        Dim kk As Integer = Me.mPlaces(place - 1)
        Select Case kk
            Case 1
                bmp = My.Resources.JudoMedalGold
            Case 2
                bmp = My.Resources.JudoMedalSilver
            Case 3
                bmp = My.Resources.JudoMedalBronze
        End Select

        'Create drawing object
        Dim lHeight As Integer = CInt(data.ImgHeight)
        ' The width leaves a NameHeight square at the left for the medal, and the name is drawn
        ' after it.
        Dim lWidth As Integer = CInt(data.MaxNameWidth + data.NameHeight)
        Dim bmpFinal As New Bitmap(lWidth, lHeight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        Using g As Graphics = Graphics.FromImage(bmpFinal)
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.DrawString(e.Manager.GetPlayerName(Me.mWinners(place - 1), JudoTimer.Messaging.Common.eNameOrder.LastFirst), data.NameFont, Brushes.Black, data.NameHeight, 0)
            If bmp IsNot Nothing Then
                'Draw image
                g.DrawImage(bmp, 0, 0, data.NameHeight, data.NameHeight)
                bmp.Dispose()
            End If
        End Using
        Return bmpFinal
    End Function
    ''' <summary>
    ''' Centers the division description in the bold font at the top and the bracket type name on
    ''' the line below. Each is measured with the rectangle's width as the wrap limit.
    ''' </summary>
    Protected Sub RenderHeading(ByVal e As RenderArgs)
        Dim g As Graphics = e.Graphics
        Dim sz As SizeF = g.MeasureString(Me.mDivision.Description, e.BoldFont, e.Rect.Width)
        Dim pt As New PointF(e.Rect.Width / 2 - sz.Width / 2, 0)
        g.DrawString(Me.mDivision.Description, e.BoldFont, e.DrawBrush, pt)

        Dim sHeading As String = Me.mDivision.Bracket.BracketTypeName
        sz = g.MeasureString(sHeading, e.SBoldFont, e.Rect.Width)
        pt = New PointF(e.Rect.Width / 2 - sz.Width / 2, e.BoldFont.Height)
        g.DrawString(sHeading, e.SBoldFont, e.DrawBrush, pt)
    End Sub

    Public Overrides Function GetPageTransition(PageNum As Integer) As Transition
        Return New TransitionMoveImage(Me, PageNum)
    End Function

    ''' <summary>
    ''' Slides one winner's image from just off the left edge to its final slot in 500 ms, drawn
    ''' over the previous page's image.
    ''' </summary>
    Friend Class TransitionMoveImage
        Inherits Transition

        Public Sub New(ByVal rpt As rptDivisionResults, ByVal PageNum As Integer)
            Me.mRpt = rpt
            Me.mPageNum = PageNum
            Me.Duration = 500
        End Sub
        Private mRpt As rptDivisionResults
        Private mPageNum As Integer

        Public Overrides ReadOnly Property Name As String
            Get
                Return My.Resources.MoveImage
            End Get
        End Property

        Public Overrides Function CreatePrivateData(SrcImg As Drawing.Image, TargetImg As Drawing.Image) As Object
            Dim r As New Rectangle(0, 0, SrcImg.Width, SrcImg.Height)
            ' The source image's Graphics only supplies the RenderArgs used for layout at the
            ' control's size.
            Using g As Graphics = Graphics.FromImage(SrcImg)
                Using e As New RenderArgs(Common.sManager, g, r, Me.mPageNum)
                    Dim priv As rptDivisionResults.PrivData = Me.mRpt.ComputeSizes(SrcImg.Size, e.Graphics)
                    ' This is the winner that OnPaint adds last on this page: with 3 winners, page
                    ' 2 gives winner 3 and page 4 gives winner 1.
                    Dim Winner As Integer = Me.mRpt.mNumWinners - (Me.mPageNum - 2)
                    Dim ret As New PrivData
                    ret.Img = Me.mRpt.GeneratePlayerImage(Winner, priv, e)
                    ' Starting x is minus the image width, so the image begins fully hidden. y
                    ' matches the slot OnPaint uses for this winner.
                    ret.StartPt = New PointF(0 - ret.Img.Width, priv.StartY + (Winner - 1) * priv.YStep)
                    ret.EndPt = New PointF(priv.EndX, ret.StartPt.Y)
                    priv.Dispose()
                    Return ret
                End Using
            End Using
        End Function
        Protected Overrides Sub OnRenderFrame(frac As Double, OrigImg As Image, TargetImg As Image, g As Graphics, Data As Object)
            Dim priv As PrivData = DirectCast(Data, PrivData)
            ' Linear interpolation: for a 200-wide image and EndX 150, frac 0.5 gives x = -25.
            Dim x As Single = (priv.EndPt.X - priv.StartPt.X) * frac + priv.StartPt.X
            Dim y As Single = (priv.EndPt.Y - priv.StartPt.Y) * frac + priv.StartPt.Y

            g.DrawImage(priv.Img, CSng(x), CSng(y))
        End Sub

        ''' <summary>
        ''' Owns the player image, which Worker.Dispose disposes through IDisposable.
        ''' </summary>
        Private Class PrivData
            Implements IDisposable
            Public Img As Image
            Public StartPt As PointF
            Public EndPt As PointF

#Region "IDisposable Support"
            Private disposedValue As Boolean ' To detect redundant calls

            ' IDisposable
            Protected Overridable Sub Dispose(disposing As Boolean)
                If Not Me.disposedValue Then
                    If disposing Then
                        If Me.Img IsNot Nothing Then
                            Me.Img.Dispose()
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
    End Class


End Class
