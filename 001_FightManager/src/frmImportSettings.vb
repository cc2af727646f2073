' Lets the user map the columns of an imported delimited text file onto the columns of a
' DataTable, pick default weight units, and choose the file's text encoding. The caller must call
' SetFileColumns and AddDataColumn before showing the form, because Load binds both lists to the
' grid's combo columns and adds one row per file column with a guessed mapping. After OK, the
' caller reads GetColumnMappings, TextEncoding and DefaultWeightUnitsKG. OK also saves the chosen
' code page in settings.
Imports System.Text

Public Class frmImportSettings
    Private _fileColumns As New List(Of ColumnData)
    Public Sub SetFileColumns(ByVal colnames() As String)
        For i = 0 To colnames.Length - 1
            ' Surrounding double quotes are stripped, and the number is the header's position, so
            ' headers "Name" and Age become (0, Name) and (1, Age).
            _fileColumns.Add(New ColumnData(i, colnames(i).Trim(""""c)))
        Next
    End Sub

    Public Property Table As DataTable
    Private _dataColumns As New List(Of ColumnData)
    Public Sub AddDataColumn(name As String, column As DataColumn)
        ' The first entry is a blank with no DataColumn, so the combo offers an empty choice that
        ' means the file column is not imported.
        If _dataColumns.Count = 0 Then
            _dataColumns.Add(New ColumnData("", Nothing))
        End If
        _dataColumns.Add(New ColumnData(name, column))
    End Sub

    Public Property HasWeightColumn As Boolean
        Get
            ' Visibility of the combo doubles as the stored flag, so there is no separate field.
            Return cboDefaultWeightUnits.Visible
        End Get
        Set(value As Boolean)
            cboDefaultWeightUnits.Visible = value
            Label1.Visible = value
        End Set
    End Property

    Public Property FirstLineIsColumnHeaders As Boolean
        Get
            Return chkFirstRowColumnNames.Checked
        End Get
        Set(value As Boolean)
            chkFirstRowColumnNames.Checked = value
        End Set
    End Property

    Public ReadOnly Property DefaultWeightUnitsKG As Boolean
        Get
            ' Index 1 is kilos because Load adds pounds first and kilos second.
            Return cboDefaultWeightUnits.SelectedIndex = 1
        End Get
    End Property

    Private Sub frmImportSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboDefaultWeightUnits.Items.Add("Pounds (lbs)")
        cboDefaultWeightUnits.Items.Add("Kilos (kgs)")
        cboDefaultWeightUnits.SelectedIndex = 0

        colFileColumn.DataSource = _fileColumns
        colFileColumn.ValueMember = "ColumnNumber"
        colFileColumn.DisplayMember = "ColumnName"

        colDataField.DataSource = _dataColumns
        colDataField.ValueMember = "Column"
        colDataField.DisplayMember = "ColumnName"


        ' Each grid row holds a file column number and either the guessed DataColumn or Nothing.
        Dim mapping = GetDefaultColumnMapping()
        For Each item In _fileColumns
            Dim col As DataColumn = Nothing
            If mapping.ContainsKey(item.ColumnNumber) Then
                col = mapping(item.ColumnNumber)
            End If
            DataGridView1.Rows.Add(item.ColumnNumber, col)
        Next

        cboEncoding.DisplayMember = "DisplayName"
        Dim selectedCodePage = My.Settings.ImportTextEncoding
        ' A saved value of -1 means no encoding was chosen yet, so UTF-8 is preselected.
        If selectedCodePage = -1 Then selectedCodePage = Encoding.UTF8.CodePage

        For Each enc In Encoding.GetEncodings()
            cboEncoding.Items.Add(enc)
            If enc.CodePage = selectedCodePage Then cboEncoding.SelectedItem = enc
        Next
    End Sub

    ''' <summary>
    ''' Data columns are visited in the order they were added, so a later match for the same file
    ''' index replaces an earlier one. The blank first entry matches file column 0 and maps it to
    ''' Nothing until a real column claims that index.
    ''' </summary>
    Private Function GetDefaultColumnMapping() As Dictionary(Of Integer, DataColumn)
        Dim RetVal As New Dictionary(Of Integer, DataColumn)
        For Each item In _dataColumns
            Dim name = item.ColumnName
            Dim index = FindFileColumnIndex(name)
            If index = -1 Then
                ' Only tried when the given name found no header, these alternative header words
                ' are keyed on the DataColumn's own name.
                If item.Column.ColumnName = "PhoneNumber" Then
                    index = FindFileColumnIndex("Phone")
                End If
                If item.Column.ColumnName = "Club" Then
                    index = FindFileColumnIndex("Team")
                End If
                If item.Column.ColumnName = "Rank" Then
                    index = FindFileColumnIndex("Belt")
                End If
            End If

            If index <> -1 Then
                RetVal(index) = item.Column
            End If


        Next
        Return RetVal
    End Function
    ''' <summary>
    ''' Reads the grid as the user left it. Rows with the blank choice are skipped, and two file
    ''' columns may map to the same DataColumn.
    ''' </summary>
    Public Function GetColumnMappings() As Dictionary(Of Integer, DataColumn)
        Dim RetVal As New Dictionary(Of Integer, DataColumn)
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim fileColumn = CInt(row.Cells(0).Value)
            Dim dataColumn = DirectCast(row.Cells(1).Value, DataColumn)
            If dataColumn IsNot Nothing Then
                RetVal(fileColumn) = dataColumn
            End If

        Next

        Return RetVal
    End Function

    Private Function FindFileColumnIndex(name As String) As Integer
        ' The match is case-insensitive and works in both directions, and the first header that
        ' matches wins. For example, name weight matches the header Weight (lbs) because the
        ' header contains the name.
        name = name.ToLower
        For i = 0 To _fileColumns.Count - 1
            Dim col As ColumnData = _fileColumns(i)
            If name.Contains(col.ColumnName.ToLower) OrElse col.ColumnName.ToLower.Contains(name) Then
                Return i
            End If
        Next

        Return -1

    End Function


    Private Class ColumnData
        Public Property ColumnNumber As Integer
        Public Property ColumnName As String
        Public Sub New(colNum As Integer, name As String)
            Me.ColumnNumber = colNum
            Me.ColumnName = name
        End Sub


        Public Property Column As DataColumn
        Public Sub New(name As String, column As DataColumn)
            Me.ColumnName = name
            Me.Column = column
        End Sub
    End Class


    ' Mono's grid combo cells show the raw value (a number, or nothing for a DataColumn), so the names are looked up here.
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Column 0 holds column numbers and column 1 holds DataColumn objects, so the raw value is
        ' compared against the matching member and shown as its name.
        Dim item = If(e.ColumnIndex = 0, _fileColumns, _dataColumns).FirstOrDefault(Function(c) Equals(If(e.ColumnIndex = 0, CObj(c.ColumnNumber), c.Column), e.Value))
        If item IsNot Nothing Then e.Value = item.ColumnName : e.FormattingApplied = True
    End Sub

    ' And a name chosen in a cell is stored as its value again (Mono stores the name itself).
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Dim cell = DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)
        ' When a cell holds a name string, it is swapped back to the number or DataColumn. Setting
        ' the value raises this event again, but a non-string value matches no name, so it stops
        ' there.
        Dim item = If(e.ColumnIndex = 0, _fileColumns, _dataColumns).FirstOrDefault(Function(c) c.ColumnName.Equals(cell.Value))
        If item IsNot Nothing Then cell.Value = If(e.ColumnIndex = 0, CObj(item.ColumnNumber), item.Column)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Saved before closing so the next Load preselects the same encoding.
        My.Settings.ImportTextEncoding = TextEncoding.CodePage
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
    Public ReadOnly Property TextEncoding() As Encoding
        Get
            If cboEncoding.SelectedItem Is Nothing Then
                ' With no selection, the platform default encoding is returned instead of failing.
                Return Encoding.Default
            End If
            Return DirectCast(cboEncoding.SelectedItem, EncodingInfo).GetEncoding
        End Get
    End Property

End Class
