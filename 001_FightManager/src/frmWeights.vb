' Lets the user edit a table of weight ranges in a grid bound directly to that table, where each
' row holds Min, Max and Description. The constructor either takes the caller's table or builds an
' empty one. It then binds the table and hands NewWeight to AddRowsAsTyped to fill in new rows.
' Because the grid edits the table in place, Table returns the edited data after the form closes.
Imports System.Windows.Forms

Public Class frmWeights
    Private mTable As DataTable

    Public Sub New(ByVal table As DataTable)

        ' When no table is supplied, every column allows nulls so a new row can start blank.
        If table Is Nothing Then
            mTable = New DataTable
            mTable.Columns.Add(New DataColumn("Min", GetType(Integer)))
            mTable.Columns.Add(New DataColumn("Max", GetType(Integer)))
            mTable.Columns.Add(New DataColumn("Description", GetType(String)))
            For Each dc As DataColumn In mTable.Columns
                dc.AllowDBNull = True
            Next
        Else
            mTable = table

        End If

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.grdWeights.AutoGenerateColumns = False
        Me.grdWeights.DataSource = mTable
        AddRowsAsTyped(grdWeights, mTable, AddressOf NewWeight)

    End Sub

    Private Sub grdWeights_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdWeights.DataError
        ' Shows the rejected value's message on the offending cell and suppresses the exception so
        ' editing can continue.
        grdWeights.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = e.Exception.Message
        e.ThrowException = False
    End Sub

    Private Sub NewWeight(ByVal newRow As DataRow)
        Dim maxWeight As Integer = 0

        For Each dr As DataRow In mTable.Rows
            If Not dr.IsNull("Max") Then
                maxWeight = Math.Max(maxWeight, CInt(dr("Max")))
            End If

        Next

        ' Proposes the next Min one above the highest Max, e.g. 60 gives 61; with no Max above
        ' zero Min stays empty.
        If maxWeight > 0 Then
            newRow("Min") = maxWeight + 1

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub
    Public ReadOnly Property Table() As DataTable
        Get
            Return mTable
        End Get
    End Property
End Class
