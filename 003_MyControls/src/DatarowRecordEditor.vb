''' <summary>
''' Shows one DataRow as a two-column list. SetTable adds one lvwData item per column, holding the
''' column name and an empty second subitem. SetRow fills those subitems with the row's values by
''' column index. Assigning Row rebuilds the list only when the row comes from a different table,
''' and assigning Table drops a row that belongs to another table.
''' </summary>
Public Class DataRowRecordEditor

	Private mRow As DataRow
	Private mTable As DataTable

	Property Row() As DataRow
		Get
			Return mRow
		End Get
		Set(ByVal value As DataRow)
			Dim rowTable As DataTable
			mRow = value
			If mRow Is Nothing Then Return
			rowTable = mRow.Table
			If Not rowTable Is mTable Then SetTable(rowTable)
			SetRow(mRow)
		End Set
	End Property
	Property Table() As DataTable
		Get
			Return mTable
		End Get
		Set(ByVal value As DataTable)
			If value Is mTable Then Return
			If (Not mRow Is Nothing) AndAlso (Not mRow.Table Is value) Then mRow = Nothing
			SetTable(value)
		End Set
	End Property

	Private Sub SetTable(ByVal table As DataTable)
		Dim col As DataColumn
		Dim lvi As ListViewItem

		lvwData.Items.Clear()
		mTable = table
		If table Is Nothing Then Return

		For Each col In table.Columns
			lvi = New ListViewItem(col.ColumnName)
			lvi.SubItems.Add("")
			lvwData.Items.Add(lvi)
		Next

	End Sub

	Private Sub SetRow(ByVal row As DataRow)

		Dim i As Int32

		mRow = row
		' Item i matches column i only because SetTable added the items in column order; this loop
		' also needs mTable to be set.
		For i = 0 To mTable.Columns.Count - 1
			If row.IsNull(i) Then
				lvwData.Items(i).SubItems(1).Text = ""
			Else
				lvwData.Items(i).SubItems(1).Text = row.Item(i).ToString
			End If
		Next

	End Sub

End Class
