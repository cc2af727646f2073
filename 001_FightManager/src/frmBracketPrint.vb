' Lets the user print, preview or change page setup for a PrintDocument the caller supplies; OK
' prints and closes, while preview and settings work on that same document and leave the dialog
' open.
Imports System.Drawing.Printing

Public Class frmBracketPrint

    Sub New(ByVal Doc As PrintDocument, ByVal CurBracket As BracketBase, ByVal CurPage As Integer)

        InitializeComponent()

        mPrintDoc = Doc
        mCurBracket = CurBracket
        mCurPage = CurPage

    End Sub

    Private mPrintDoc As PrintDocument
    Private mCurBracket As BracketBase
    Private mCurPage As Integer

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Print runs through whatever PrintController the document holds at this point, so it
        ' depends on preview having put the saved controller back.
        mPrintDoc.Print()
        Me.Close()

    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        Dim PgSetupDlg As New PrintPreviewDialog With {.Document = mPrintDoc}
        ' Mono's preview leaves its own controller on the document, after which Print only previews.
        Dim controller = mPrintDoc.PrintController
        PgSetupDlg.ShowDialog(Me)
        mPrintDoc.PrintController = controller

    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click

        ' Margins cannot be edited; page changes made here stay on mPrintDoc for later preview or
        ' printing.
        Dim PgSetupDlg As New PageSetupDialog With {.AllowMargins = False, .Document = mPrintDoc}
        PgSetupDlg.ShowDialog(Me)

    End Sub

End Class
