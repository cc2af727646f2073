Imports System.ComponentModel

''' <summary>
''' A ListView whose rows the user reorders by dragging them. Before a row moves, ItemReordering
''' is raised and a handler can cancel the move; after it, OnItemsReordered is raised.
''' </summary>
Public Class ListViewExt2
    Inherits ListView

    Private mAllowRowReorder As Boolean = True
    Private mDoubleClickActivation As Boolean

    ''' <summary>
    ''' Raised after a row was dropped at a new place.
    ''' </summary>
    Public Event OnItemsReordered(ByVal sender As Object, ByVal e As ItemReorderedEventArgs)
    ''' <summary>
    ''' Raised before a row moves; setting Cancel leaves the row where it was.
    ''' </summary>
    Public Event ItemReordering(ByVal sender As Object, ByVal e As ItemReorderingEventArgs)

    ''' <summary>
    ''' Whether the user may drag rows to reorder them.
    ''' </summary>
    <DefaultValue(True)>
    Public Property AllowRowReorder As Boolean
        Get
            Return mAllowRowReorder
        End Get
        Set(ByVal value As Boolean)
            mAllowRowReorder = value
            If value Then Me.AllowDrop = True
        End Set
    End Property

    ''' <summary>
    ''' Whether items are activated by a double click (True) or as the Activation property says.
    ''' </summary>
    <DefaultValue(False)>
    Public Property DoubleClickActivation As Boolean
        Get
            Return mDoubleClickActivation
        End Get
        Set(ByVal value As Boolean)
            mDoubleClickActivation = value
            If value Then Me.Activation = ItemActivation.Standard
        End Set
    End Property

    Protected Overrides Sub OnItemDrag(ByVal e As ItemDragEventArgs)
        MyBase.OnItemDrag(e)
        If mAllowRowReorder AndAlso TypeOf e.Item Is ListViewItem Then
            DoDragDrop(e.Item, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' The row being dragged, when it is a row of this list; otherwise Nothing.
    ''' </summary>
    Private Function DraggedItem(ByVal data As IDataObject) As ListViewItem
        If Not mAllowRowReorder OrElse data Is Nothing OrElse Not data.GetDataPresent(GetType(ListViewItem)) Then Return Nothing
        Dim item As ListViewItem = CType(data.GetData(GetType(ListViewItem)), ListViewItem)
        If item IsNot Nothing AndAlso item.ListView Is Me Then Return item
        Return Nothing
    End Function

    Protected Overrides Sub OnDragEnter(ByVal drgevent As DragEventArgs)
        MyBase.OnDragEnter(drgevent)
        If DraggedItem(drgevent.Data) IsNot Nothing Then drgevent.Effect = DragDropEffects.Move
    End Sub

    Protected Overrides Sub OnDragOver(ByVal drgevent As DragEventArgs)
        MyBase.OnDragOver(drgevent)
        If DraggedItem(drgevent.Data) IsNot Nothing Then drgevent.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' A row dropped on the upper half of another row goes before it, on the lower half after it;
    ''' below the last row it goes to the end.
    ''' </summary>
    Protected Overrides Sub OnDragDrop(ByVal drgevent As DragEventArgs)
        MyBase.OnDragDrop(drgevent)
        Dim item As ListViewItem = DraggedItem(drgevent.Data)
        If item Is Nothing Then Return
        Dim pt As Point = PointToClient(New Point(drgevent.X, drgevent.Y))
        Dim target As Integer = Me.Items.Count
        For Each lvi As ListViewItem In Me.Items
            If pt.Y < lvi.Bounds.Top + lvi.Bounds.Height \ 2 Then
                target = lvi.Index
                Exit For
            End If
        Next
        MoveItem(item, target)
    End Sub

    ''' <summary>
    ''' Moves item so that it stands before the row now at targetIndex (Items.Count: at the end).
    ''' ItemReordering gets that index in the list as it was. OnItemsReordered gets an index whose
    ''' previous row is the row the item landed below: the item's new index, or, when the list is
    ''' sorted and its handler must re-sort it, the same index as ItemReordering.
    ''' </summary>
    Private Sub MoveItem(ByVal item As ListViewItem, ByVal targetIndex As Integer)
        If targetIndex = item.Index OrElse targetIndex = item.Index + 1 Then Return
        Dim reordering As New ItemReorderingEventArgs(item, targetIndex)
        RaiseEvent ItemReordering(Me, reordering)
        If reordering.Cancel Then Return
        If Me.Sorting = SortOrder.None Then
            If targetIndex > item.Index Then targetIndex -= 1
            Me.BeginUpdate()
            Me.Items.Remove(item)
            Me.Items.Insert(targetIndex, item)
            Me.EndUpdate()
            item.Selected = True
        End If
        RaiseEvent OnItemsReordered(Me, New ItemReorderedEventArgs(item, targetIndex))
    End Sub

    Public Class ItemReorderedEventArgs
        Inherits EventArgs

        Private mItem As ListViewItem
        Private mTargetIndex As Integer

        Public Sub New(ByVal item As ListViewItem, ByVal targetIndex As Integer)
            mItem = item
            mTargetIndex = targetIndex
        End Sub

        Public ReadOnly Property Item As ListViewItem
            Get
                Return mItem
            End Get
        End Property

        Public ReadOnly Property TargetIndex As Integer
            Get
                Return mTargetIndex
            End Get
        End Property
    End Class

    Public Class ItemReorderingEventArgs
        Inherits CancelEventArgs

        Private mItem As ListViewItem
        Private mTargetIndex As Integer

        Public Sub New(ByVal item As ListViewItem, ByVal targetIndex As Integer)
            mItem = item
            mTargetIndex = targetIndex
        End Sub

        Public ReadOnly Property Item As ListViewItem
            Get
                Return mItem
            End Get
        End Property

        Public ReadOnly Property TargetIndex As Integer
            Get
                Return mTargetIndex
            End Get
        End Property
    End Class
End Class
