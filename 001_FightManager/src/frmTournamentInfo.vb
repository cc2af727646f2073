' Lets the user edit the tournament's details, rules, mats, referees, ranks, cup points, age
' categories and rank categories. Load copies the tournament row into the controls and binds the
' grids to the tables of sManager.DB. OK writes the controls back and accepts pending changes on
' Referees and TournamentInfo, while Cancel rejects changes on those two tables. Edits to the
' other tables are neither accepted nor rejected here. In the rank grid, the color cells hold
' swatch bitmaps from SetCellImage: RowPrePaint draws them from the stored HTML colors, and a
' click opens a color dialog that stores the new color.
Imports System.Drawing.Imaging
Imports JudoTimer.Messaging.TournamentDB
Imports JudoTimer.Messaging

Public Class frmTournamentInfo

    Private Sub frmTournamentInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A tournament without ranks gets the default judo set first, so the rank grid and its
        ' category column open with data.
        If sManager.DB.Ranks.Count = 0 Then
            sManager.SetDefaultRanksJudo()
        End If
        ' The category column is a combo box: it stores a RankCategories ID in the rank's
        ' CategoryName field and shows that category's Name.
        colCategory.DataSource = sManager.DB.RankCategories
        colCategory.DataPropertyName = "CategoryName"
        colCategory.ValueMember = "ID"
        colCategory.DisplayMember = "Name"
        ' The tournament holds the head referee as the text "True" or "False", and Mono's check box cell ticks only a
        ' Boolean value: the column is unbound, and dgvReferees_CellValueNeeded and _CellValueChanged read and set the text.
        colHeadRef.DataPropertyName = ""
        bsReferees.DataSource = sManager.DB.Referees
        bsRanks.DataSource = sManager.DB.Ranks
        bsCupPoints.DataSource = sManager.DB.CupPoints
        Dim _info As TournamentInfoRow = sManager.TournamentInfo
        txtTitle.Text = _info.Title
        txtSubTitle.Text = _info.SubTitle
        txtHostClub.Text = _info.HostClub
        ' Both pickers get the same DateTime, one for the day and one for the time. btnOK_Click
        ' joins them again, so milliseconds are dropped on save.
        txtDate.Value = _info._Date
        txtTime.Value = _info._Date

        txtLocation.Text = _info.Location
        txtMedic.Text = _info.Medic
        txtSacntioningBody.Text = _info.SacntioningBody
        txtNumMats.Value = sManager.NumberOfMats
        cboRules.Items.AddRange(RulesBase.GetAllRules().ToArray)
        ' The saved rules name is turned back into a rules object and selected; without saved
        ' rules the combo box starts empty.
        If Not _info.IsRulesNull Then cboRules.SelectedItem = RulesBase.GetInstance(_info.Rules)
        txtNumCompetitors.Text = sManager.DB.Competitor.Count.ToString
        dgvAgeCategories.DataSource = sManager.DB.AgeCategory
        ' Columns are reached by position in the AgeCategory table: 1 and 2 are the narrow,
        ' right-aligned Min and Max, and 0 fills the rest.
        dgvAgeCategories.Columns(1).Width = 30
        dgvAgeCategories.Columns(1).HeaderText = "Min"
        dgvAgeCategories.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvAgeCategories.Columns(2).Width = 30
        dgvAgeCategories.Columns(2).HeaderText = "Max"
        dgvAgeCategories.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvAgeCategories.RowHeadersWidth = 25
        dgvAgeCategories.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        dgvRankCategories.DataSource = sManager.DB.RankCategories
        ' Columns 0 and 3 are hidden; NewRankCategory fills them.
        dgvRankCategories.Columns(0).Visible = False
        dgvRankCategories.Columns(3).Visible = False
        dgvRankCategories.Columns(1).Width = 20
        dgvRankCategories.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvRankCategories.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgvRankCategories.RowHeadersWidth = 25
        ' The grids show the tables in their own order: Mono's grid fails when an edit moves a row of a sorted view.
        AddRowsAsTyped(dgvReferees, sManager.DB.Referees)
        AddRowsAsTyped(grdRanks, sManager.DB.Ranks, AddressOf NewRank)
        AddRowsAsTyped(DataGridView1, sManager.DB.CupPoints, AddressOf NewCupPoints)
        AddRowsAsTyped(dgvAgeCategories, sManager.DB.AgeCategory)
        AddRowsAsTyped(dgvRankCategories, sManager.DB.RankCategories, AddressOf NewRankCategory)

    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        ' The values are written to the first TournamentInfo row, which btnCancel_Click and the
        ' AcceptChanges below treat as the one tournament row.
        Dim _info As TournamentInfoRow = sManager.DB.TournamentInfo(0)
        _info.Title = txtTitle.Text
        _info.SubTitle = txtSubTitle.Text
        _info.HostClub = txtHostClub.Text
        _info._Date = New DateTime(txtDate.Value.Year, txtDate.Value.Month, txtDate.Value.Day, txtTime.Value.Hour, txtTime.Value.Minute, txtTime.Value.Second)
        _info.Location = txtLocation.Text
        _info.Medic = txtMedic.Text
        _info.SacntioningBody = txtSacntioningBody.Text
        ' With no rules selected, both the tournament and My.Settings keep their rules. Otherwise
        ' the choice is also saved as the application setting.
        If Not cboRules.SelectedItem Is Nothing Then
            sRules = CType(cboRules.SelectedItem, RulesBase)
            _info.Rules = sRules.Name
            My.Settings.Rules = sRules.Name
        End If
        sManager.NumberOfMats = CInt(txtNumMats.Value)
        ' Only these two tables are committed here, which matches the two tables btnCancel_Click
        ' rolls back.
        sManager.DB.Referees.AcceptChanges()
        sManager.DB.TournamentInfo.AcceptChanges()
        Me.Close()
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        sManager.DB.Referees.RejectChanges()
        sManager.DB.TournamentInfo.RejectChanges()
        Me.Close()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cboRules.AutoCompleteMode = AutoCompleteMode.Suggest
    End Sub

    Private Sub dgvReferees_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles dgvReferees.CellValueNeeded
        ' The grid's new-entry row has no DataRowView, so it gets no value.
        Dim referee = TryCast(dgvReferees.Rows(e.RowIndex).DataBoundItem, DataRowView)
        ' Any text other than "True", including DBNull, shows as unticked.
        If e.ColumnIndex = colHeadRef.Index AndAlso referee IsNot Nothing Then e.Value = "True".Equals(referee("IsHeadRef"))
    End Sub

    Private Sub dgvReferees_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvReferees.CellValueChanged
        Dim referee = TryCast(dgvReferees.Rows(e.RowIndex).DataBoundItem, DataRowView)
        ' The Boolean from the check box is stored as the text "True" or "False", the form that
        ' CellValueNeeded reads back.
        If e.ColumnIndex = colHeadRef.Index AndAlso referee IsNot Nothing Then referee("IsHeadRef") = dgvReferees(e.ColumnIndex, e.RowIndex).Value.ToString
    End Sub

    Private Sub grdRanks_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdRanks.CellMouseClick
        ' A negative row index is the header row, so header clicks open no dialog.
        If e.RowIndex >= 0 AndAlso (e.ColumnIndex = colMainColor.Index Or e.ColumnIndex = colStripeColor.Index) Then
            Dim dlgColor As New ColorDialog
            Dim row As DataGridViewRow = grdRanks.Rows(e.RowIndex)
            ' A row with no bound item, such as the new-entry row, gets no color dialog.
            If Not row.DataBoundItem Is Nothing Then
                Dim _rank As RanksRow = CType(CType(row.DataBoundItem, DataRowView).Row, RanksRow)

                If e.ColumnIndex = colMainColor.Index Then
                    ' The dialog opens on the stored color, so Cancel leaves the rank unchanged.
                    If Not _rank.IsMainColorNull AndAlso Not String.IsNullOrEmpty(_rank.MainColor) Then dlgColor.Color = ColorTranslator.FromHtml(_rank.MainColor)
                Else
                    If Not _rank.IsStripeColorNull AndAlso Not String.IsNullOrEmpty(_rank.StripeColor) Then dlgColor.Color = ColorTranslator.FromHtml(_rank.StripeColor)
                End If

                If dlgColor.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    If e.ColumnIndex = colMainColor.Index Then
                        ' The color is stored as HTML text, which FromHtml reads back for the
                        ' swatch. The cell image is redrawn at once instead of waiting for
                        ' RowPrePaint.
                        _rank.MainColor = ColorTranslator.ToHtml(dlgColor.Color)
                        SetCellImage(row.Cells(colMainColor.Index), dlgColor.Color)
                    Else
                        _rank.StripeColor = ColorTranslator.ToHtml(dlgColor.Color)
                        SetCellImage(row.Cells(colStripeColor.Index), dlgColor.Color)
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub grdRanks_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles grdRanks.CellValidated

    End Sub

    Private Sub grdRanks_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles grdRanks.CellValidating
        ' Asks the grid to refresh this cell before validation goes on.
        grdRanks.UpdateCellValue(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub grdRanks_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdRanks.CellValueChanged
    End Sub

    Private Sub grdRanks_CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs) Handles grdRanks.CellValuePushed
    End Sub

    ''' <summary>A new rank is white with a white stripe; grdRanks_RowPrePaint draws the swatches from these.</summary>
    Private Sub NewRank(newRow As RanksRow)
        newRow.MainColor = ColorTranslator.ToHtml(Color.White)
        newRow.StripeColor = ColorTranslator.ToHtml(Color.White)
    End Sub

    ''' <summary>New cup points are for the place after the last one.</summary>
    Private Sub NewCupPoints(newRow As CupPointsRow)
        ' Deleted rows are skipped because their fields can't be read. DefaultIfEmpty supplies 0
        ' for an empty table, so the first entry gets place 1. With places 1, 2 and 3 present, the
        ' new row gets 4.
        newRow.Place = sManager.DB.CupPoints.Where(Function(p) p.RowState <> DataRowState.Deleted).Select(Function(p) p.Place).DefaultIfEmpty().Max() + 1
    End Sub

    Private Sub grdRanks_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles grdRanks.RowPostPaint

    End Sub

    Private Sub grdRanks_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles grdRanks.RowPrePaint
        ' Paint events can arrive for the header or for an index past the rows; these are ignored.
        If e.RowIndex < 0 Or e.RowIndex >= grdRanks.Rows.Count Then Return
        Dim row As DataGridViewRow = grdRanks.Rows(e.RowIndex)
        Dim cellColor As DataGridViewCell = row.Cells(colMainColor.Index)
        Dim cellStripe As DataGridViewCell = row.Cells(colStripeColor.Index)
        Dim cellCategory As DataGridViewCell = row.Cells(colCategory.Index)
        Dim _rank As RanksRow = Nothing
        If Not row.DataBoundItem Is Nothing Then _rank = CType(CType(row.DataBoundItem, DataRowView).Row, RanksRow)
        ' A swatch is drawn only while the cell has no image. Once set, it is replaced only by the
        ' click handler. Rows with no rank or no color show white.
        If cellColor.Value Is Nothing Then
            If _rank Is Nothing OrElse _rank.IsMainColorNull Then
                SetCellImage(cellColor, Color.White)
            Else
                SetCellImage(cellColor, ColorTranslator.FromHtml(_rank.MainColor))
            End If
        End If
        If cellStripe.Value Is Nothing Then
            If _rank Is Nothing OrElse _rank.IsStripeColorNull Then
                SetCellImage(cellStripe, Color.White)
            Else
                SetCellImage(cellStripe, ColorTranslator.FromHtml(_rank.StripeColor))
            End If
        End If


    End Sub


    Private Sub NewRankCategory(newRow As RankCategoriesRow)
        Dim order As Integer = 0
        ' IDs start counting from 3, so the first category added to an empty table is "Rank4",
        ' with SortOrder 1.
        Dim id As Integer = 3
        ' Takes the highest SortOrder and IDNum over all rows. For example, rows with IDNum 1 to 5
        ' and SortOrder up to 5 give SortOrder 6, ID "Rank6" and IDNum 6.
        For Each row As RankCategoriesRow In sManager.DB.RankCategories
            If Not row.IsSortOrderNull Then order = Math.Max(order, row.SortOrder)
            id = Math.Max(id, CInt(row.IDNum))
        Next
        newRow.SortOrder = order + 1
        ' In Visual Basic the + binds before &, so the number is added first and then joined to
        ' "Rank".
        newRow.ID = "Rank" & id + 1
        newRow.IDNum = CShort(id + 1)

    End Sub

    Private Sub SetCellImage(cell As DataGridViewCell, color As Color)
        ' The bitmap is as large as the cell, so the color fills it with no scaling.
        Dim image As New Bitmap(CInt(cell.Size.Width), CInt(cell.Size.Height), PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(image)
            Using b As Brush = New SolidBrush(color)
                g.FillRectangle(b, 0, 0, cell.Size.Width, cell.Size.Height)
            End Using
        End Using
        ' The previous swatch is disposed before it is replaced, but the grid's default new-row
        ' value is left alone.
        If cell.Value IsNot Nothing And cell.Value IsNot cell.DefaultNewRowValue Then
            Dim oldImage As Image = CType(cell.Value, Image)
            oldImage.Dispose()
        End If
        cell.Value = image
    End Sub

End Class
