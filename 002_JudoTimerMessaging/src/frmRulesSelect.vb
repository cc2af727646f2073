''' <summary>
''' Shows rules in a checkable tree and reports which ones the user ticked. The constructor groups
''' rules by family and then by name, both sorted. A family with one rule becomes a single top-level
''' node, and a larger family gets a parent node holding one child per rule. Each rule node keeps
''' its rule in Tag, which SelectedRules reads back when it walks the tree. The OK and Cancel
''' buttons set DialogResult before closing the form.
''' </summary>
Public Class frmRulesSelect
    Public Sub New(rulesList As List(Of RulesBase), selectedRules As List(Of String))
        InitializeComponent()
        ' A Nothing list falls back to RulesBase.GetAllRules.
        If rulesList Is Nothing Then rulesList = RulesBase.GetAllRules

        Dim familyTable As New SortedDictionary(Of String, SortedDictionary(Of String, RulesBase))

        For Each Rule In rulesList
            If Not familyTable.ContainsKey(Rule.Family) Then _
                familyTable(Rule.Family) = New SortedDictionary(Of String, RulesBase)
            ' A second rule with the same family and name replaces the first, so only the last one
            ' is shown.
            familyTable(Rule.Family)(Rule.Name) = Rule
        Next

        For Each family In familyTable.Keys
            If familyTable(family).Count = 1 Then
                For Each Rule In familyTable(family).Values
                    Dim nd As New TreeNode(Rule.Description)
                    treRules.Nodes.Add(nd)
                    nd.Tag = Rule
                    ' Preselection matches on Name, while the node text shows Description.
                    If selectedRules IsNot Nothing AndAlso selectedRules.Contains(Rule.Name) Then _
                        nd.Checked = True
                Next
            Else
                Dim pNode As New TreeNode(family)
                treRules.Nodes.Add(pNode)
                For Each rule In familyTable(family).Values
                    Dim childNode As New TreeNode(rule.Description)
                    pNode.Nodes.Add(childNode)
                    childNode.Tag = rule
                    If selectedRules IsNot Nothing AndAlso selectedRules.Contains(rule.Name) Then _
                        childNode.Checked = True
                Next
            End If
        Next
    End Sub

    Public ReadOnly Property SelectedRules As List(Of RulesBase)
        Get
            Dim retval As New List(Of RulesBase)
            For Each nd As TreeNode In treRules.Nodes
                ' A parent's own check mark is ignored; only its children count.
                If nd.Nodes.Count > 0 Then
                    For Each childNode As TreeNode In nd.Nodes
                        If childNode.Checked Then retval.Add(CType(childNode.Tag, RulesBase))
                    Next
                Else
                    If nd.Tag IsNot Nothing AndAlso nd.Checked Then retval.Add(CType(nd.Tag, RulesBase))
                End If
            Next
            Return retval
        End Get
    End Property

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
