''' <summary>
''' Shows one division's bracket on a canvas panel, one page at a time, and prints either that
''' bracket or the bracket of every division that has players. The form follows its Division through
''' events: a changed bracket pulls the page number back into range and repaints, and a deleting
''' division closes the form. Printing runs through PrintDocument1. The print button opens a dialog
''' whose option buttons BeginPrint reads to build the list of brackets. QueryPageSettings then
''' picks the orientation and margins before each sheet, and PrintPage renders the sheet and moves
''' the bracket and page counters on, so the dialog must be opened before printing starts.
''' </summary>
Public Class frmBracket
    Inherits Form

    Sub New(ByVal div As Division)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        mDiv = div
        Me.Text = mDiv.Description
    End Sub

    Public ReadOnly Property MainToolStrip As System.Windows.Forms.ToolStrip
        Get
            Return ToolStrip1
        End Get
    End Property

    Public ReadOnly Property Division As Division
        Get
            Return mDiv
        End Get
    End Property

    Private WithEvents mDiv As Division
    ''' <summary>
    ''' The 1-based page shown on screen; Paint enables the page buttons only while a previous or
    ''' next page exists, which keeps it within 1 to PageCount.
    ''' </summary>
    Private mPageNum As Integer = 1

    Private Sub pnlCanvas_Paint(sender As Object, e As PaintEventArgs) Handles pnlCanvas.Paint
        Try
            If mDiv.Bracket Is Nothing Then Return

            ' Refreshing the buttons on every paint keeps them in step with the bracket; with 3
            ' pages and page 3 shown, only Previous stays enabled.
            btnPrevPage.Enabled = (mPageNum > 1)
            btnNextPage.Enabled = (mPageNum < mDiv.Bracket.PageCount)

            mDiv.Bracket.RenderBracket(sManager, e.Graphics, pnlCanvas.ClientRectangle, mPageNum)
        Catch ex As Exception
            ' Paint errors go to the audit log instead of escaping the paint handler.
            JudoTimer.Messaging.Common.WriteAudit(ex)
        End Try
    End Sub

    Private Sub mDiv_BracketChanged(sender As Division, oldBracket As BracketBase) Handles mDiv.BracketChanged
        If mDiv.Bracket IsNot Nothing Then
            ' A bracket that shrank from 3 pages to 2 while page 3 was shown moves the view to
            ' page 2.
            If mDiv.Bracket.PageCount < mPageNum Then mPageNum = mDiv.Bracket.PageCount
            pnlCanvas.Refresh()
        End If
    End Sub

    Private Sub mDiv_BrackedDeleting() Handles mDiv.Deleting
        Me.Close()
    End Sub

    Private Sub pnlCanvas_SizeChanged(sender As Object, e As EventArgs) Handles pnlCanvas.SizeChanged
        pnlCanvas.Refresh()
    End Sub

    Private Sub btnPrevPage_Click(sender As Object, e As EventArgs) Handles btnPrevPage.Click
        mPageNum -= 1
        pnlCanvas.Refresh()
    End Sub

    Private Sub btnNextPage_Click(sender As Object, e As EventArgs) Handles btnNextPage.Click
        mPageNum += 1
        pnlCanvas.Refresh()
    End Sub

    Private mPrintDlg As frmBracketPrint
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Only a default; QueryPageSettings sets the orientation again for every sheet.
        Me.PrintDocument1.DefaultPageSettings.Landscape = True

        mPrintDlg = New frmBracketPrint(Me.PrintDocument1, mDiv.Bracket, 1)
        mPrintDlg.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Print state: the brackets to print, the index of the current one, its page being printed,
    ''' and the running sheet number drawn in the corner.
    ''' </summary>
    Private mBracketsToPrint As List(Of BracketBase)
    Private mPrtBracketNum As Integer
    Private mPrintBracketPage As Integer
    Private mPrintPageNum As Integer
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        mPrintBracketPage = 1
        mPrintPageNum = 1
        mPrtBracketNum = 0
        mBracketsToPrint = New List(Of BracketBase)

        ' Divisions whose bracket check throws are skipped silently, so one bad division does not
        ' stop the print job.
        If mPrintDlg.btnAllBrackets.Checked Then
            For Each div As Division In sManager.Divisions.Values
                Try
                    If div.PlayerIDs.Count > 0 AndAlso div.Bracket IsNot Nothing Then
                        mBracketsToPrint.Add(div.Bracket)
                    End If
                Catch ex As Exception

                End Try
            Next
        Else
            If mDiv.Bracket IsNot Nothing Then
                mBracketsToPrint.Add(mDiv.Bracket)
            End If

            If mPrintDlg.btnCurrentPage.Checked Then
                ' Current-page printing starts from the page shown on screen.
                mPrintBracketPage = mPageNum
            End If
        End If

        If mBracketsToPrint.Count = 0 Then
            ' With nothing to print, the job is cancelled before any page event runs.
            e.Cancel = True
        End If
    End Sub

    Private Sub PrintDocument1_EndPrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Drops the list so no bracket is held once the job ends.
        mBracketsToPrint = Nothing
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim curBracket As BracketBase = CType(mBracketsToPrint(mPrtBracketNum), BracketBase)
        ' libgdiplus (Mono) places printed text in points whatever the page unit, so the page is
        ' drawn in points scaled to hundredths of an inch, which keeps the names on their lines.
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' A hundredth of an inch is 0.72 points, so MarginBounds coordinates in hundredths land at
        ' the right place when drawn in points.
        e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        ' On portrait paper, all pages of a multi-page bracket share one sheet as stacked strips;
        ' a 1000-high margin area with 4 pages gives strips 250 high, page 3 starting at Top+500.
        If curBracket.PageCount > 1 And Not e.PageSettings.Landscape AndAlso Not mPrintDlg.btnCurrentPage.Checked Then
            Dim pageHeight As Single = e.MarginBounds.Height / curBracket.PageCount

            For i As Integer = 1 To curBracket.PageCount
                Dim bottomBorder As New Rectangle(e.MarginBounds.Left, CInt(e.MarginBounds.Top + (i - 1) * pageHeight), e.MarginBounds.Width, CInt(pageHeight))

                curBracket.RenderBracket(sManager, e.Graphics, bottomBorder, i)
            Next

            ' Marking the last page as printed makes the test below move on to the next bracket.
            mPrintBracketPage = curBracket.PageCount
        Else
            curBracket.RenderBracket(sManager, e.Graphics, e.MarginBounds, mPrintBracketPage)
        End If

        ' Current-page mode prints one sheet. Otherwise the code advances within the bracket
        ' first, then to the next bracket at page 1, then stops.
        If mPrintDlg.btnCurrentPage.Checked Then
            e.HasMorePages = False
        ElseIf mPrintBracketPage < curBracket.PageCount Then
            mPrintBracketPage += 1
            e.HasMorePages = True
        ElseIf mPrtBracketNum < mBracketsToPrint.Count - 1 Then
            mPrintBracketPage = 1
            mPrtBracketNum += 1
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        Dim PageNumString As String = mPrintPageNum.ToString
        Using PageNumFont As New Font("Times New Roman", 12)
            Dim PNSize As SizeF = e.Graphics.MeasureString(PageNumString, PageNumFont)
            ' The sheet number sits 25 units in from the right and bottom edges, right-aligned by
            ' its measured width.
            Dim PNPoint As New PointF(e.PageBounds.Right - 25 - PNSize.Width, e.PageBounds.Height - 25 - PNSize.Height)
            e.Graphics.DrawString(PageNumString, PageNumFont, Brushes.Black, PNPoint)
        End Using

        mPrintPageNum += 1
    End Sub

    Private Sub frmBracket_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        btnShowBracket.Checked = True
    End Sub

    Private Sub frmBracket_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        btnShowBracket.Checked = False
    End Sub

    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        ' This runs before each sheet, after PrintPage has already advanced mPrtBracketNum.
        ' Multi-page brackets get portrait so their pages can stack; single pages get landscape.
        If mBracketsToPrint(mPrtBracketNum).PageCount > 1 Then
            e.PageSettings.Landscape = False
        Else
            e.PageSettings.Landscape = True
        End If

        ' Margins are set to the printable area, so MarginBounds covers everything the printer can
        ' reach. Mono reports no printable area (an empty one); the default margins then stay.
        If e.PageSettings.PrintableArea.IsEmpty Then Return
        ' Margins are taken from the printable area; for paper 850 wide with a printable area from
        ' 25 to 825, the left and right margins are both 25.
        e.PageSettings.Margins.Left = CInt(e.PageSettings.PrintableArea.X)
        e.PageSettings.Margins.Right = CInt(e.PageSettings.PaperSize.Width - e.PageSettings.PrintableArea.Right)

        e.PageSettings.Margins.Top = CInt(e.PageSettings.PrintableArea.Y)
        e.PageSettings.Margins.Bottom = CInt(e.PageSettings.PaperSize.Height - e.PageSettings.PrintableArea.Bottom)
    End Sub
End Class
