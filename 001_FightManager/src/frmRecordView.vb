Imports MyControls

Public Class frmRecordView
    ''' <summary>
    ''' Shows any row's fields in the grid, titled with its table name.
    ''' </summary>
    Sub New(ByVal row As DataRow)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.PropertyGrid1.SelectedObject = New DataRowWrapper(row)
        Me.Text = row.Table.TableName
    End Sub
End Class
