' A dialog that lists the competitor rows of sManager.DB in a grid and hands back the chosen row
' through the Competitor property. At load, the grid columns are mapped to the table's first-name
' and last-name column names before the table is bound. OK sets the result to OK only when a row
' is selected, so a caller that sees DialogResult.OK can expect Competitor to return a row.
Imports JudoTimer.Messaging.TournamentDB

Public Class frmSelectCompetitor

    Private Sub frmSelectCompetitor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        colFirstName1.DataPropertyName = sManager.DB.Competitor.FirstNameColumn.ColumnName
        colLastName1.DataPropertyName = sManager.DB.Competitor.LastNameColumn.ColumnName
        BindingSource1.DataSource = sManager.DB.Competitor
        ' Mono's grid maps its columns to the list's properties only when it binds (before Load, to the empty BindingSource), so it binds again.
        grdCompetitors.DataSource = Nothing
        grdCompetitors.DataSource = BindingSource1
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Pressing OK with nothing selected is reported as Cancel, so no caller receives OK
        ' without a selection.
        If grdCompetitors.SelectedRows.Count = 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public ReadOnly Property Competitor() As CompetitorRow
        Get
            If grdCompetitors.SelectedRows.Count = 0 Then
                Return Nothing
            Else
                ' A grid bound to a DataTable exposes each row as a DataRowView, so the underlying
                ' Row is cast to the typed CompetitorRow; if several rows are selected, only the
                ' first is returned.
                Return CType(CType(grdCompetitors.SelectedRows(0).DataBoundItem, System.Data.DataRowView).Row, CompetitorRow)
            End If
        End Get
    End Property
End Class
