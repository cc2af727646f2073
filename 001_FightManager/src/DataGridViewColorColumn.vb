Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Derives from DataGridViewTextBoxCell, so its instances are cells rather than columns, and
''' editing and value formatting come unchanged from the base cell.
''' </summary>
Friend Class DataGridViewColorColumn
Inherits System.Windows.Forms.DataGridViewTextBoxCell

    ''' <summary>
    ''' The grid calls this override whenever the cell must be redrawn; in the base call, paintParts
    ''' selects which parts are drawn (background, border, content, error icon), and clipBounds
    ''' limits where drawing lands within cellBounds.
    ''' </summary>
    Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)

        ' Every argument is passed unchanged, so this cell draws exactly like a plain text box
        ' cell.
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

    End Sub

End Class
