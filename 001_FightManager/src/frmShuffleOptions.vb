' A dialog for choosing a shuffle algorithm and up to three sort keys, each with a direction. The
' caller sets Algorithm before showing it and reads Algorithm and OrderByClause after DialogResult
' is OK. Each order combo's Tag holds its direction combo. This lets one shared
' SelectedIndexChanged handler refill the matching direction list whenever a sort field changes.
Imports MyControls

Public Class frmShuffleOptions

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmShuffleOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboAlgorithm.Items.Add(New NameValuePair(Of Manager.ShuffleAlgorithm)(My.Resources.Shuffle_KeepDivisionsTogether, Manager.ShuffleAlgorithm.KeepDivisionsTogether))
        cboAlgorithm.Items.Add(New NameValuePair(Of Manager.ShuffleAlgorithm)(My.Resources.Shuffle_Interleave, Manager.ShuffleAlgorithm.Original))
        cboAlgorithm.Items.Add(New NameValuePair(Of Manager.ShuffleAlgorithm)(My.Resources.Shuffle_Experimental, Manager.ShuffleAlgorithm.KeepRoundsTogether))
        ' The index is the integer value of Algorithm. Setting it also raises
        ' cboAlgorithm_SelectedIndexChanged, which writes the chosen item's value back into
        ' mAlgorithm.
        cboAlgorithm.SelectedIndex = CInt(Algorithm)
        ' NeedGiNoGi becomes true when any division has NoGi null or false, and needGiNoGiOrder
        ' becomes true when any division has NoGi true. The Gi_NoGi field is offered only when
        ' both kinds exist. For example, if every division is NoGi, the option is left out.
        Dim NeedGiNoGi As Boolean = False
        Dim needGiNoGiOrder As Boolean = False
        For Each Division As Division In sManager.Divisions.Values
            If Not Division.Row.IsNoGiNull AndAlso Division.Row.NoGi Then
                needGiNoGiOrder = True
            Else
                NeedGiNoGi = True
            End If
        Next
        FillOrderCombo(cboOrder1, cboDir1, NeedGiNoGi AndAlso needGiNoGiOrder)
        FillOrderCombo(cboOrder2, cboDir2, NeedGiNoGi AndAlso needGiNoGiOrder)
        FillOrderCombo(cboOrder3, cboDir3, NeedGiNoGi AndAlso needGiNoGiOrder)

    End Sub
#Region "Fillin the combos"
#Region "Algorithm"

    Private Sub FillOrderCombo(ByVal cboOrder As EnumComboBox, ByVal cboDirection As EnumComboBox, ByVal needGiNoGi As Boolean)
        cboOrder.AddValue(OrderByField.None)
        cboOrder.AddValue(OrderByField.Age)
        cboOrder.AddValue(OrderByField.Weight)
        cboOrder.AddValue(OrderByField.Rank)
        cboOrder.AddValue(OrderByField.Gender)
        If needGiNoGi Then
            cboOrder.AddValue(OrderByField.Gi_NoGi)
        End If
        ' The Tag must be set before SelectedIndex, because selecting index 0 raises the shared
        ' handler, and that handler casts Tag to find the direction combo.
        cboOrder.Tag = cboDirection
        cboOrder.SelectedIndex = 0
        ' None is selected at this point, so the direction combo starts with no values to choose.
        cboDirection.Enabled = False
    End Sub

#End Region

#End Region
    Private mAlgorithm As Manager.ShuffleAlgorithm = Manager.ShuffleAlgorithm.Original
    Public Property Algorithm() As Manager.ShuffleAlgorithm
        <DebuggerStepThrough()> _
        Get
            Return mAlgorithm
        End Get
        <DebuggerStepThrough()> _
        Set(ByVal value As Manager.ShuffleAlgorithm)
            mAlgorithm = value
        End Set
    End Property

    Public ReadOnly Property OrderByClause() As List(Of OrderByValue)
        Get
            ' Combos 1 to 3 give sort priority in that order, and a combo left at None adds
            ' nothing. For example, Order1 None and Order2 Weight Ascending yield a one-entry
            ' list.
            Dim OrderBy As New List(Of OrderByValue)
            AppendOrderBy(OrderBy, cboOrder1, cboDir1)
            AppendOrderBy(OrderBy, cboOrder2, cboDir2)
            AppendOrderBy(OrderBy, cboOrder3, cboDir3)
            Return OrderBy
        End Get
    End Property

    Private Sub AppendOrderBy(ByVal order As List(Of OrderByValue), ByVal cboOrder As EnumComboBox, ByVal cboDir As EnumComboBox)
        ' Rows set to None are skipped, so their empty direction combo is never read.
        If cboOrder.SelectedItem <> OrderByField.None Then
            order.Add(New OrderByValue(CInt(cboOrder.SelectedItem), CInt(cboDir.SelectedItem)))
        End If
    End Sub

    Private Sub cboAlgorithm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAlgorithm.SelectedIndexChanged
        mAlgorithm = CType(cboAlgorithm.SelectedItem, NameValuePair(Of Manager.ShuffleAlgorithm)).Value
    End Sub

    Private Sub cboOrder1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOrder1.SelectedIndexChanged, cboOrder2.SelectedIndexChanged, cboOrder3.SelectedIndexChanged
        Dim cboOrder As EnumComboBox = CType(sender, EnumComboBox)
        Dim cboDirection As EnumComboBox = CType(cboOrder.Tag, EnumComboBox)
        cboDirection.Items.Clear()
        ' The direction choices depend on the field. Gender gets women/men first, Gi_NoGi gets
        ' gi/no-gi first, and every other field except None gets ascending/descending.
        Select Case cboOrder.SelectedItem
            Case OrderByField.None
            Case OrderByField.Gender
                cboDirection.AddValue(OrderByDirection.WomenFirst)
                cboDirection.AddValue(OrderByDirection.MenFirst)
            Case OrderByField.Gi_NoGi
                cboDirection.AddValue(OrderByDirection.GiFirst)
                cboDirection.AddValue(OrderByDirection.NoGiFirst)
            Case Else
                cboDirection.AddValue(OrderByDirection.Ascending)
                cboDirection.AddValue(OrderByDirection.Decending)
        End Select
        ' For None the direction list stays empty, so the combo is disabled with nothing selected.
        ' Otherwise the first direction becomes the default.
        cboDirection.Enabled = cboDirection.Items.Count > 0
        If cboDirection.Items.Count > 0 Then
            cboDirection.SelectedIndex = 0
        End If
    End Sub

End Class
