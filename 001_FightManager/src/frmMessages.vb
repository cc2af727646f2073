' Shows messages raised by sManager as a tree, with one top-level node per message event. Each
' event's first item becomes the root and its later items become children, and every node keeps
' the event args in its Tag. The constructor subscribes to sManager.Message, and a user close only
' hides the form, so messages keep arriving while it is not shown. Delete removes a whole
' top-level entry, and double-clicking any node opens the bracket form for that event's division.
Imports JudoTimer.Messaging

Public Class frmMessages

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.TreeViewEventArgs) _
        Handles TreeView1.AfterSelect
        btnDelete.Enabled = Not e.Node Is Nothing
    End Sub

    Private Sub frmMessages_FormClosing(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                        Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' Hiding instead of closing keeps the form alive, along with its subscription to
            ' sManager.Message; other close reasons are allowed through.
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        AddHandler sManager.Message, AddressOf Me_Message
    End Sub

    Private Sub Me_Message(ByVal sender As Object, ByVal e As MessageEventArgs)
        Dim root As TreeNode = Nothing
        For Each Message In e.Items
            Dim node As New TreeNode(Message.Text)
            node.Tag = e
            node.ImageIndex = Message.Icon
            node.SelectedImageIndex = Message.Icon
            ' With items A, B and C, A becomes the root and B and C become its children, so one
            ' event always forms a single top-level entry.
            If root Is Nothing Then
                root = node
            Else
                root.Nodes.Add(node)
            End If
        Next
        root.ExpandAll()
        Me.TreeView1.Nodes.Add(root)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Node = Me.TreeView1.SelectedNode
        If Not Node Is Nothing Then
            ' Climbs to the top-level node, so selecting any child still deletes the whole message
            ' entry.
            While Not Node.Parent Is Nothing
                Node = Node.Parent
            End While
            Node.Remove()
        End If
        btnDelete.Enabled = Not Me.TreeView1.SelectedNode Is Nothing
    End Sub

    Private Function GetNodeEventArgs(ByVal node As TreeNode) As MessageEventArgs
        ' Level 0 marks a top-level node; its Tag holds the MessageEventArgs for that entry.
        While node.Level <> 0
            node = node.Parent
        End While
        Return CType(node.Tag, MessageEventArgs)
    End Function

    Private Sub OpenDivision(node As TreeNode)
        Dim Division As Division = GetNodeEventArgs(node).Division
        If Not Division Is Nothing Then
            ' The bracket form is created once and cached on the Division, so later double-clicks
            ' reactivate the same MDI child.
            If Division.Form Is Nothing Then
                Division.Form = New frmBracket(Division)
                Division.Form.MdiParent = Me.MdiParent
            End If
            sMainForm.SetActiveMdiChild(Division.Form)
        End If
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        If Not GetNodeEventArgs(e.Node).Division Is Nothing Then OpenDivision(e.Node)
    End Sub
End Class
