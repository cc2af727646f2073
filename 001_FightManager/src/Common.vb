Option Strict On

Imports System.Globalization
Imports System.Collections.Generic
Imports System.Reflection
Imports System.ComponentModel
Imports JudoTimer.Messaging

''' <summary>
''' Holds the shared tournament state. sManager and sChannel are WithEvents, so their events can be
''' handled with Handles clauses.
''' </summary>
Public Module Common
    Public sWeightClasses As List(Of String)
    Public sRankClasses As List(Of String)
    Public WithEvents sManager As Manager
    Public sWebServer As WebServer
    Public WithEvents sChannel As EventDispatcher
    Public sClient As Client
    Public sMainForm As frmMain
    Public sAuxDisplay As frmAuxWindow
    Public gChangesMade As Boolean
    Public sDefaultCulture As CultureInfo
    Public gUpcomingMatches As New List(Of rptUpcomingMatches)
    Public sRules As JudoTimer.Messaging.RulesBase

    Public sIsSatelliteCheckInStation As Boolean = False

    ''' <summary>
    ''' Returns a known color's name, otherwise a "#RRGGBB" string.
    ''' </summary>
    Public Function GetColorCSSName(ByVal c As Color) As String
        Return ColorTranslator.ToHtml(c)
    End Function

    ''' <summary>
    ''' Gives the resource-backed description of an enum value. The value must not be Nothing,
    ''' because GetType is called on it.
    ''' </summary>
    Public Function GetEnumDescription(value As Object) As String
        Dim myConverter As New MyControls.ResourceEnumConverter(value.GetType)
        Return myConverter.ConvertToString(value)
    End Function

    ''' <summary>
    ''' Lets grid, bound to table directly or through a BindingSource, take a row typed into its new row. Mono's
    ''' DataGridView removes its new row as the current cell enters it and then asks the binding for a new item, but
    ''' that removal moves the current cell and cancels the new-row edit, so the item it adds is taken for another entry
    ''' into the new row and a second AddNew commits the first, still empty, item (NoNullAllowedException, an empty and
    ''' a partial row, or recursion until the stack overflows); Mono never raises DefaultValuesNeeded either. So as the
    ''' current cell enters the new row, the grid's new row is turned off (the grid adds nothing), the table's own row is
    ''' added with empty text in its non-null text columns and the caller's defaults, made current, and the new row
    ''' turned on again. When the current cell leaves that row, the grid loses focus or its form closes, the row is
    ''' deleted again if it is as it was added (or only emptied) or a non-null text column is empty. The grid of a
    ''' closed form takes no more rows.
    ''' </summary>
    Public Sub AddRowsAsTyped(grid As DataGridView, table As DataTable, Optional defaults As Action(Of DataRow) = Nothing)
        Dim added As DataRow = Nothing
        Dim addedValues As Object() = Nothing
        Dim blank = Function(c As DataColumn) "".Equals(added(c))
        Dim untyped = Function() added.RowState <> DataRowState.Detached AndAlso
                          (table.Columns.Cast(Of DataColumn).All(Function(c) Equals(added(c), addedValues(c.Ordinal)) OrElse blank(c)) OrElse
                           table.Columns.Cast(Of DataColumn).Any(Function(c) Not c.AllowDBNull AndAlso blank(c)))
        AddHandler grid.CellEnter,
            Sub(sender, e)
                Dim entering = e.RowIndex = grid.NewRowIndex
                If added IsNot Nothing AndAlso (entering OrElse TryCast(grid.Rows(e.RowIndex).DataBoundItem, DataRowView)?.Row IsNot added) Then
                    If untyped() Then added.Delete()
                    added = Nothing
                End If
                If Not entering Then Return
                grid.AllowUserToAddRows = False
                ' The grid also moves onto its new row while its rows are out of step with the table (its current row
                ' is being removed, or a row is coming): then no row is added, and the new row comes back afterwards.
                If grid.RowCount <> table.DefaultView.Count Then
                    grid.FindForm().BeginInvoke(Sub()
                                                    grid.AllowUserToAddRows = True
                                                    grid.CurrentCell = Nothing
                                                End Sub)
                    Return
                End If
                added = table.NewRow()
                For Each c As DataColumn In table.Columns
                    If Not c.AllowDBNull AndAlso c.DataType Is GetType(String) Then added(c) = ""
                Next
                If defaults IsNot Nothing Then defaults(added)
                table.Rows.Add(added)
                addedValues = added.ItemArray
                grid.CurrentCell = grid(e.ColumnIndex, grid.RowCount - 1)
                grid.AllowUserToAddRows = True
            End Sub
        Dim leave = Sub()
                        If added Is Nothing OrElse Not untyped() Then Return
                        ' The current cell leaves the row first: deleting the current row would move it into the new row.
                        grid.CurrentCell = Nothing
                        added.Delete()
                        added = Nothing
                    End Sub
        AddHandler grid.Leave, Sub() leave()
        ' A closed dialog's grid stays bound to the table: without its new row, it adds nothing as other grids add rows.
        AddHandler grid.FindForm().FormClosing,
            Sub()
                leave()
                grid.AllowUserToAddRows = False
            End Sub
    End Sub

    Public Class OrderByValue
        Public Field As OrderByField
        Public Direction As OrderByDirection

        Public Sub New(ByVal fieldValue As OrderByField, ByVal dir As OrderByDirection)
            Field = fieldValue
            Direction = dir
        End Sub
    End Class

    ''' <summary>
    ''' The Description texts are what ResourceEnumConverter shows for each value.
    ''' </summary>
    <TypeConverter(GetType(MyControls.ResourceEnumConverter))>
    Public Enum OrderByDirection As Integer
        <Description("Ascending")> Ascending = 0
        <Description("Decending")> Decending = 1
        <Description("No-gi First")> NoGiFirst = 2
        <Description("Gi First")> GiFirst = 3
        <Description("Men First")> MenFirst = 4
        <Description("Women First")> WomenFirst = 5
    End Enum

    <TypeConverter(GetType(MyControls.ResourceEnumConverter))>
    Public Enum OrderByField As Integer
        <Description("(none)")> None = 0
        <Description("Age")> Age = 1
        <Description("Weight")> Weight = 2
        <Description("Rank")> Rank = 3
        <Description("Gender")> Gender = 4
        <Description("Gi/No-gi")> Gi_NoGi = 5
        <Description("Number of Matches")> NumberOfMatches = 6
    End Enum

End Module
