Imports System.ComponentModel
Imports MyControls.NativeMethods
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.FightLib

Imports JudoTimer.Messaging.Common
Imports JudoTimer.Messaging.Enums
Imports JudoTimer.Messaging.FightLib.CommonDefinitions
Imports JudoTimer.Messaging.TournamentDB

Public Class frmCompetitors

#Region " ListView Columns "
    ''' <summary>
    ''' Values are sub-item indexes from CreatePlayerListViewItem. Club, city and state (6 to 8)
    ''' have no member, so both sorters treat those columns as equal.
    ''' </summary>
    Private Enum ColumnID
        LastName = 0
        FirstName = 1
        Gender = 2
        Weight = 3
        Age = 4
        RankGeneral = 5
    End Enum
    ''' <summary>
    ''' Values are positions in ImageList1, whose keys the designer sets in this order from user.png
    ''' to user_red.png. Reordering the images means renumbering here.
    ''' </summary>
    Private Enum IconID
        User = 0
        Group = 1
        MedalBronze = 2
        MedalSilver = 3
        MedalGold = 4
        Female = 5
        StarBronze = 6
        StarSilver = 7
        StarGold = 8
        Warning = 9
        RedX = 10
        RedError = 11
        Club = 12
        Clubs = 13
        UserGray = 14
        UserRed = 15
    End Enum
#End Region

    ''' <summary>
    ''' OnFileLoaded uses this to call itself back through Invoke.
    ''' </summary>
    Public Delegate Sub DelegateVoidNoParms()

#Region " Construction / Initialization "
    ' -------------------------------------------------------------------------------- 
    ' Standard form constructor.  Initialize controls and form attributues 
    ' -------------------------------------------------------------------------------- 
    Sub New()
        ' This call is required by the Windows Form Designer. 
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call. 
        lvwPlayers.OwnerDraw = True
    End Sub

    ''' <summary>
    ''' These subscriptions keep the list and tree in step with sManager and the link table. The
    ''' ListSorter set at the end is required by ColumnClick, which casts the sorter to ListSorter.
    ''' Direction 1 is ascending.
    ''' </summary>
    Private Sub frmCompetitors_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        AddHandler sManager.FileLoaded, AddressOf OnFileLoaded
        AddHandler sManager.PlayerAdded, AddressOf OnAddCompetitor
        AddHandler sManager.DivisionAdded, AddressOf OnAddDivision
        AddHandler sManager.DivisionChanged, AddressOf OnDivisionChanged
        AddHandler sManager.DB.CompetitorDivisionLink.CompetitorDivisionLinkRowChanged, AddressOf OnAddCompetitorDivLink
        AddHandler sManager.DB.Competitor.CompetitorRowChanged, AddressOf OnCompetitorChanged

        mnuDivCtxAdjustWeightClasses.Visible = False

        ' Sort the list view by last name initially
        lvwPlayers.ListViewItemSorter = New ListSorter(ColumnID.LastName, 1)
    End Sub
#End Region

#Region "File Loaded Event Handling"
    ''' <summary>
    ''' Always builds nine sub-items in column order: last name, first name, gender, weight, age,
    ''' rank, club, city and state. EditPlayer rewrites them by index 0 to 8, so this order must
    ''' stay. Null fields show as "".
    ''' </summary>
    Private Function CreatePlayerListViewItem(player As CompetitorRow) As ListViewItem
        ' add player to the score table -- create a listview item to go in the listview 
        Dim lvi As New ListViewItem(player.LastName)
        lvi.SubItems.Add(player.FirstName)
        If player.IsGenderStrNull Then
            lvi.SubItems.Add("")
        Else
            lvi.SubItems.Add(player.Gender.ToString)
        End If

        If player.IsWeightNull Then
            lvi.SubItems.Add("")
        Else
            lvi.SubItems.Add(player.Weight.ToString)
        End If
        If player.IsAgeNull Then
            lvi.SubItems.Add("")
        Else
            lvi.SubItems.Add(player.Age.ToString)
        End If
        If player.IsRankGeneralNumNull Then
            lvi.SubItems.Add("")
        Else
            lvi.SubItems.Add(player.RankGeneralDescription)
        End If
        If player.ClubDataRow Is Nothing Then
            lvi.SubItems.Add("")
            lvi.SubItems.Add("")
            lvi.SubItems.Add("")
        Else
            lvi.SubItems.Add(player.ClubDataRow.Club)
            lvi.SubItems.Add(If(player.ClubDataRow.IsCityNull, "", player.ClubDataRow.City))
            lvi.SubItems.Add(If(player.ClubDataRow.IsStateNull, "", player.ClubDataRow.State))
        End If

        lvi.ImageIndex = GetPlayerIcon(player)
        lvi.Tag = player
        Return lvi
    End Function

    Private Function GetPlayerIcon(player As CompetitorRow) As IconID
        ' A null IsTeam is written back as False into the row itself. Rows that pass through here
        ' can then be read without a null test.
        If player.IsIsTeamNull Then player.IsTeam = False
        ' The team icon wins over any status. For individuals, WithDraw is grey, Default, NoShow
        ' and LateArrival are red, and every other status gets the plain user icon.
        Select Case player.IsTeam
            Case True
                Return IconID.Club
            Case Else
                Select Case player.Status
                    Case CompetitorStatus.HadToLeave
                        Return IconID.UserGray
                    Case CompetitorStatus.Disqualified,
                         CompetitorStatus.NoShow,
                         CompetitorStatus.LateArrival
                        Return IconID.UserRed
                End Select
                Return IconID.User
        End Select
    End Function

    Public Sub OnFileLoaded()
        ' When this is raised off the UI thread, the handler calls itself through Invoke and
        ' returns, so the list and tree are only touched on the UI thread.
        If Me.InvokeRequired Then
            Dim d As New DelegateVoidNoParms(AddressOf OnFileLoaded)
            Me.Invoke(d)
            Exit Sub
        End If

        '---------main player list----------------
        lvwPlayers.Items.Clear()
        treDivisions.Nodes.Clear()
        For Each player As CompetitorRow In sManager.DB.Competitor
            lvwPlayers.Items.Add(CreatePlayerListViewItem(player))
        Next

        '---------rank categories for divisions----------------
        If sManager.DB.RankCategories.Count = 0 Then
            ' A file without rank categories gets the defaults before any division is shown.
            sManager.AddDefaultRankCategories()
        End If

        ' Mono sorts each added node while a sorter is set; the sorter is set again below.
        treDivisions.TreeViewNodeSorter = Nothing
        For Each div As Division In sManager.Divisions.Values
            ' Add division to the tree view
            Dim node As New TreeNode
            node.Text = div.Description
            node.Tag = div
            node.ImageIndex = IconID.Group
            ' A finished division gets the gold star, but the team icon assigned next takes
            ' precedence for a team division.
            If div.IsDone Then node.ImageIndex = IconID.StarGold
            If div.CompetitorsAreTeams Then node.ImageIndex = IconID.Clubs
            node.SelectedImageIndex = node.ImageIndex
            node.ToolTipText = GetDivisionToolTip(div)
            treDivisions.Nodes.Add(node)

            ' Add its players to the tree view 
            For Each pid As String In div.PlayerIDs
                ' A division entry whose competitor is not loaded is skipped, so the tree can show
                ' fewer nodes than the division lists.
                If sManager.Players.ContainsKey(pid) Then
                    Dim player As CompetitorRow = sManager.Players.Item(pid)
                    Dim playerNode As New TreeNode(player.GetFullName(My.MySettings.Default.NameFormatFirstLast))
                    playerNode.Tag = player
                    SetDivisionPlayerIcon(playerNode, div, player)
                    node.Nodes.Add(playerNode)
                End If
            Next
        Next
        ' A sorter with no node orders the divisions only. Competitors compare by index and keep
        ' their stored order.
        treDivisions.TreeViewNodeSorter = New TreeSorter
        treDivisions.Sort()

        'after all the population is loaded, update the colors etc.
        UpdateCompetitorRows()
    End Sub
#End Region

#Region " Main Toolbar - Players "
    Public ReadOnly Property MainToolStrip As ToolStrip
        Get
            Return ToolStrip1
        End Get
    End Property

    Private Sub btnAddPlayer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPlayer.Click
        Using frm As New frmEditCompetitor(Me, Nothing)
            frm.ExistingCompetitor = False
            frm.ShowDialog(Me)
        End Using

    End Sub

    Private Sub btnDeletePlayer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeletePlayer.Click
        DeletedSelectedPlayers()
    End Sub

    Private Sub lvwPlayers_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lvwPlayers.ColumnClick
        Dim lsorter = CType(lvwPlayers.ListViewItemSorter, ListSorter)

        ' Clicking the sorted column again flips the sign, 1 to -1 and back. A new column always
        ' starts ascending.
        If e.Column = lsorter.SortCol Then
            lsorter.SortDirection *= -1
        Else
            lsorter.SortCol = e.Column
            lsorter.SortDirection = 1
        End If

        lvwPlayers.Sort()
    End Sub

    Private Sub btnEditPlayer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditPlayer.Click, lvwPlayers.ItemActivate
        ' This handles both the button and row activation. Anything but exactly one selected row
        ' is ignored.
        If lvwPlayers.SelectedItems.Count <> 1 Then Exit Sub
        EditPlayer(lvwPlayers.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' A bound of 0 means open. Example: MinAge 0 and MaxAge 12 give the up-to-12 text, 13 and 0
    ''' give the 13-and-up text, and both 0 give no age line. Any exception yields an empty tooltip.
    ''' </summary>
    Private Function GetDivisionToolTip(div As Division) As String
        Try
            'get bracket type description.
            Dim toolTipString = BracketTypeText(div.BracketType)

            If div.MinAge = 0 And div.MaxAge <> 0 Then      'use 0 to x format
                toolTipString &= vbNewLine & My.Resources.Age & ": " & String.Format(My.Resources.Range_Up_to_X, div.MaxAge)
            ElseIf div.MinAge <> 0 And div.MaxAge = 0 Then  'use x and up format
                toolTipString &= vbNewLine & My.Resources.Age & ": " & String.Format(My.Resources.Range_X_and_Up, div.MinAge)
            ElseIf div.MinAge <> 0 And div.MaxAge <> 0 Then 'use x - y format
                toolTipString &= vbNewLine & My.Resources.Age & ": " & String.Format(My.Resources.Range_X_to_Y, div.MinAge, div.MaxAge)
            End If

            If div.MinWeight = 0 And div.MaxWeight <> 0 Then        'use 0 to x 
                Dim Range = String.Format("{0} {1}", div.MaxWeight, My.MySettings.Default.WeightUnits)
                toolTipString &= vbNewLine & My.Resources.Weight & ": " & String.Format(My.Resources.Range_Up_to_X, Range)
            ElseIf div.MinWeight <> 0 And div.MaxWeight = 0 Then    'use x and up
                Dim Range = String.Format("{0} {1}", div.MinWeight, My.MySettings.Default.WeightUnits)
                toolTipString &= vbNewLine & My.Resources.Weight & ": " & String.Format(My.Resources.Range_X_and_Up, Range)
            ElseIf div.MinWeight <> 0 And div.MaxWeight <> 0 Then   'use x - y
                ' Units follow the upper bound only. Example: 30 to 35 with units kg formats
                ' Range_X_to_Y with 30 and "35 kg".
                Dim Range = String.Format("{0} {1}", div.MaxWeight, My.MySettings.Default.WeightUnits)
                toolTipString &= vbNewLine & My.Resources.Weight & ": " & String.Format(My.Resources.Range_X_to_Y, div.MinWeight, Range)
            Else
                ' The WeightClass text is used only when neither weight bound is set.
                If Not div.WeightClass.Trim = "" Then
                    toolTipString &= vbNewLine & My.Resources.Weight & ": " & div.WeightClass
                End If
            End If
            Return toolTipString
        Catch ex As Exception
            Return ""
        End Try
    End Function


#End Region

#Region " Main Toolbar - Divisions "

    Private Sub btnAddDivision_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddDivision.Click
        ' Allow the user to add a division
        Dim div As New Division
        ' The division gets the dialog defaults and the current rules before editing. If the
        ' dialog is not confirmed, it is dropped and never reaches sManager.
        div.BracketType = frmEditDivision.DefaultBracketType
        div.ScoringSystem = frmEditDivision.DefaultScoringSystem
        div.Row.Rules = sRules

        Using frm As New frmEditDivision(div, False)
            If frm.ShowDialog(Me) = DialogResult.OK Then
                sManager.AddDivision(div)
            End If
        End Using
    End Sub

    Private Sub btnDeleteDivision_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteDivision.Click
        Dim Node As TreeNode = treDivisions.SelectedNode
        If Node Is Nothing Then Exit Sub
        ' Only division nodes (level 0) are handled. Competitor nodes are ignored.
        If Node.Level <> 0 Then Exit Sub

        Dim div = CType(Node.Tag, Division)
        If MessageBox.Show(String.Format(My.Resources.DeleteDivision, div.Description), My.Resources.Confirm, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub

        sManager.RemoveDivision(div)
        Node.Remove()
        ' Only a row that is still attached is removed from the Division table. A detached row is
        ' not in it.
        If div.Row.RowState <> DataRowState.Detached Then sManager.DB.Division.RemoveDivisionRow(div.Row)
        gChangesMade = True
    End Sub

    Private Sub btnEditDivision_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditDivision.Click
        Dim Node As TreeNode = treDivisions.SelectedNode
        If Node Is Nothing Then Exit Sub
        If Node.Level <> 0 Then Exit Sub

        EditDivision(Node)
    End Sub
#End Region

#Region " Players (ListView) Manipulation Functions "

    Private Sub DeletedSelectedPlayers()
        Try
            Dim sPrompt As String

            ' Several rows get the generic prompt and one row gets the competitor's name. With
            ' nothing selected, SelectedItems(0) throws into the catch, so the button and Delete
            ' key call this only with a selection.
            If lvwPlayers.SelectedIndices.Count > 1 Then
                sPrompt = My.Resources.DeleteSelectedCompetitors
            Else
                Dim player = CType(lvwPlayers.SelectedItems(0).Tag, CompetitorRow)
                sPrompt = String.Format(My.Resources.DeleteName, player.GetFullName(True))
            End If
            If MessageBox.Show(sPrompt, My.Resources.Confirm, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub

            ' Changes are flagged before the loop, so a failure partway through still marks the
            ' file as changed.
            gChangesMade = True
            For Each lvi As ListViewItem In lvwPlayers.SelectedItems
                Dim player = CType(lvi.Tag, CompetitorRow)

                ' Remove player from any divisions it might be in
                For Each node As TreeNode In treDivisions.Nodes
                    Dim div As Division = CType(node.Tag, Division)

                    For Each Childnode As TreeNode In node.Nodes
                        If Childnode.Tag Is player Then
                            Childnode.Remove()
                            ' Only the first matching node in each division is removed.
                            Exit For
                        End If
                    Next
                Next

                ' Remove player from player array and flag its row for deletion
                Dim p2 As CompetitorRow = CType(lvi.Tag, CompetitorRow)
                sManager.RemovePlayer(p2)
                p2.Delete()
                lvi.Tag = Nothing
                lvwPlayers.Items.Remove(lvi)
            Next

        Catch excp As Exception
            JudoTimer.Messaging.Common.WriteAudit(excp)
            MessageBox.Show(excp.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' -------------------------------------------------------------------------------- 
    '  Allow the user to edit the selected competitor -- supports editing the 
    '  competitors attributes as well as adding/removing from divisions
    ' -------------------------------------------------------------------------------- 
    Private Sub EditPlayer(ByVal lvi As ListViewItem)
        Try
            Dim player As CompetitorRow = CType(lvi.Tag, CompetitorRow)

            Using frm As New frmEditCompetitor(Me, player)
                ' Divisions that currently hold the player are preselected in the dialog.
                For Each node As TreeNode In treDivisions.Nodes
                    Dim div As Division = CType(node.Tag, Division)
                    For Each childnode As TreeNode In node.Nodes
                        If childnode.Tag Is player Then
                            frm.SelectedDivisions.Add(div)
                        End If
                    Next
                Next

                frm.ExistingCompetitor = True
                If frm.ShowDialog(Me) = DialogResult.OK Then
                    ' Update competitor attributes in its listview item 
                    gChangesMade = True
                    lvi.SubItems(ColumnID.LastName).Text = player.LastName
                    lvi.SubItems(ColumnID.FirstName).Text = player.FirstName

                    If Not player.IsGenderStrNull Then lvi.SubItems(ColumnID.Gender).Text = player.Gender.ToString

                    If Not player.IsWeightNull Then lvi.SubItems(ColumnID.Weight).Text = player.Weight.ToString

                    If Not player.IsAgeNull Then lvi.SubItems(ColumnID.Age).Text = player.Age.ToString

                    lvi.SubItems(ColumnID.RankGeneral).Text = player.RankGeneralDescription

                    If player.ClubDataRow Is Nothing Then
                        lvi.SubItems(6).Text = ""
                        lvi.SubItems(7).Text = ""
                        lvi.SubItems(8).Text = ""
                    Else
                        lvi.SubItems(6).Text = player.ClubDataRow.Club
                        lvi.SubItems(7).Text = If(player.ClubDataRow.IsCityNull, "", player.ClubDataRow.City)
                        lvi.SubItems(8).Text = If(player.ClubDataRow.IsStateNull, "", player.ClubDataRow.State)
                    End If

                    ' Check if the player has been added/removed from a division 
                    Dim newdivs As New Dictionary(Of String, Boolean)
                    ' The dialog's choice is keyed by division ID. A division in the tree but not
                    ' chosen loses the player, and a chosen one without a node gains it.
                    For Each div As Division In frm.SelectedDivisions
                        newdivs.Item(div.Row.ID) = True
                    Next

                    For Each node As TreeNode In treDivisions.Nodes
                        Dim div As Division = CType(node.Tag, Division)
                        Dim playerInDiv = False
                        For Each childnode As TreeNode In node.Nodes
                            If childnode.Tag Is player Then
                                playerInDiv = True
                                If newdivs.ContainsKey(div.ID) Then
                                    ' Kept memberships get a fresh icon, since an edited weight or
                                    ' age can change eligibility.
                                    SetDivisionPlayerIcon(childnode, div, player)
                                Else
                                    div.RemovePlayerID(player.ID, True)
                                    childnode.Remove()
                                End If
                                Exit For
                            End If
                        Next

                        If frm.SelectedDivisions.Contains(div) And playerInDiv = False Then
                            ' AddPlayerToDivision throws once the division's matches have started.
                            ' The catch reports it, and divisions handled earlier in the loop keep
                            ' their changes.
                            AddPlayerToDivision(player, node)
                        End If
                    Next
                    UpdateCompetitorRows()
                End If
            End Using

        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            MessageBox.Show(ex.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "DB Mgr Events"
    Private Sub OnAddCompetitor(player As CompetitorRow)
        ' Add the newly added player to the competitor list
        lvwPlayers.Items.Add(CreatePlayerListViewItem(player))
        UpdateCompetitorRows()
        gChangesMade = True
    End Sub

    ''' <summary>A competitor changed at a check-in station gets its list item rewritten, as EditPlayer does for a change made here.</summary>
    Private Sub OnCompetitorChanged(sender As Object, e As CompetitorRowChangeEvent)
        If e.Action <> DataRowAction.Change Then Exit Sub
        For Each lvi As ListViewItem In lvwPlayers.Items
            If lvi.Tag Is e.Row Then
                Dim changed = CreatePlayerListViewItem(e.Row)
                For i = 0 To changed.SubItems.Count - 1
                    lvi.SubItems(i).Text = changed.SubItems(i).Text
                Next
            End If
        Next
    End Sub

    Private Sub OnAddCompetitorDivLink(sender As Object, e As CompetitorDivisionLinkRowChangeEvent)
        For Each divNode As TreeNode In treDivisions.Nodes

            ' Divisions are matched here by row ID, not by object.
            If CType(divNode.Tag, Division).Row.ID = e.Row.DivID Then
                Try
                    ' do not duplicate. 
                    For Each playerNode As TreeNode In divNode.Nodes
                        ' A player the division already shows returns at once, which also skips
                        ' UpdateCompetitorRows at the end.
                        If CType(playerNode.Tag, CompetitorRow).ID = e.Row.PlayerID Then Exit Sub
                    Next

                    AddPlayerToDivision(e.Row.CompetitorRow, divNode)
                Catch ex As Exception
                    JudoTimer.Messaging.Common.WriteAudit(ex)
                    MessageBox.Show(ex.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' Only the first division with that ID is handled.
                Exit For
            End If
        Next
        UpdateCompetitorRows()
    End Sub

    Private Sub OnAddDivision(div As Division)
        ' Add the division to the tree view
        Dim Node As New TreeNode
        Node.Text = div.Description
        Node.Tag = div
        Node.ImageIndex = IconID.Group
        If div.CompetitorsAreTeams Then Node.ImageIndex = IconID.Clubs
        Node.SelectedImageIndex = Node.ImageIndex
        Node.ToolTipText = GetDivisionToolTip(div)
        treDivisions.Nodes.Add(Node)
        ' Team-vs-team divisions list their two teams, taken from the bracket rather than from the
        ' division's player IDs.
        If div.BracketType = eBracketType.TeamVsTeam Then
            'add the team nodes as children. 
            AddTeamNodesToDivNode(div, Node)
        End If
        treDivisions.TreeViewNodeSorter = New TreeSorter
        treDivisions.Sort()
        gChangesMade = True
    End Sub

    Private Sub OnDivisionChanged(div As Division, oldBracket As BracketBase)
        'find the node, and mark it as done if it is done
        For Each Node As TreeNode In treDivisions.Nodes
            ' The division is matched by reference to the Division object.
            If Node.Tag Is div Then
                If div.IsDone Then
                    Node.ImageIndex = IconID.StarGold
                Else
                    Node.ImageIndex = IconID.Group
                End If
                If div.CompetitorsAreTeams Then Node.ImageIndex = IconID.Clubs
                Node.SelectedImageIndex = Node.ImageIndex
                Exit For
            End If
        Next
        UpdateCompetitorRows()
    End Sub
#End Region

#Region " Players (ListView) Maintenance Functions "
    ''' <summary>
    ''' Marks rows red for a competitor in no division or alone in one. The link count includes the
    ''' competitor itself, so 1 means nobody else is there.
    ''' </summary>
    Private Sub UpdateCompetitorRows()
        For Each lvi As ListViewItem In lvwPlayers.Items
            Dim player As CompetitorRow = CType(lvi.Tag, CompetitorRow)

            Dim DefaultForeColor As Color = lvwPlayers.ForeColor
            Dim ToolTipText As String = String.Empty
            Dim InASingleCompDiv As Boolean = False

            ' Only links with a division row count as membership. When several divisions hold only
            ' this competitor, the last one checked names the tooltip.
            For Each comdl As CompetitorDivisionLinkRow In player.GetCompetitorDivisionLinkRows
                If Not comdl.DivisionRow Is Nothing Then
                    InASingleCompDiv = True
                    If comdl.DivisionRow.GetCompetitorDivisionLinkRows.Length = 1 Then
                        DefaultForeColor = Color.Red
                        ToolTipText = "Competitor is the only one in " & comdl.DivisionRow.Description
                    End If
                End If
            Next

            If Not InASingleCompDiv Then
                DefaultForeColor = Color.Red
                ToolTipText = "Competitor is not in any divisions"
            End If

            'set icon
            Dim PlayerIcon = GetPlayerIcon(player)
            ' The icon is refreshed here too, so a status change shows without rebuilding the
            ' item.
            If Not lvi.ImageIndex = PlayerIcon Then lvi.ImageIndex = PlayerIcon

            If Not lvi.ForeColor = DefaultForeColor Then
                lvi.ForeColor = DefaultForeColor
                lvi.SubItems(1).ForeColor = DefaultForeColor
                lvi.ToolTipText = ToolTipText
            End If
        Next
    End Sub

#End Region

#Region " Divisions (treeview) Manipulation Functions "
    ' -------------------------------------------------------------------------------- 
    '  Add the two teams of a team-vs-team division as child nodes 
    ' -------------------------------------------------------------------------------- 
    Private Sub AddTeamNodesToDivNode(div As Division, Node As TreeNode)
        ' Only teams that exist in the bracket are added. Each node's Tag is the team's competitor
        ' record, matching other code that casts level-1 tags to CompetitorRow.
        ' A division without its two teams yet has no bracket.
        If div.BracketType = eBracketType.TeamVsTeam AndAlso div.Bracket IsNot Nothing Then
            Dim b = CType(div.Bracket, BracketTeamVsTeam)
            If Not b.TeamA Is Nothing Then
                ' Add the first Team to the division 
                Dim newNode As New TreeNode
                newNode.Text = b.TeamA.TeamCompetitorRecord.FullName
                newNode.Tag = b.TeamA.TeamCompetitorRecord
                newNode.ImageIndex = IconID.Club
                newNode.SelectedImageIndex = newNode.ImageIndex
                Node.Nodes.Add(newNode)
            End If
            If Not b.TeamB Is Nothing Then
                ' Add the second Team to the division 
                Dim newNode As New TreeNode
                newNode.Text = b.TeamB.TeamCompetitorRecord.FullName
                newNode.Tag = b.TeamB.TeamCompetitorRecord
                newNode.ImageIndex = IconID.Club
                newNode.SelectedImageIndex = newNode.ImageIndex
                Node.Nodes.Add(newNode)
            End If
        End If
    End Sub

    ' -------------------------------------------------------------------------------- 
    '  Allow an item to be dragged into the two split panels 
    ' -------------------------------------------------------------------------------- 
    Private Sub SplitContainer1_DragEnter( _
        ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.DragEventArgs) Handles _
        SplitContainer1.DragEnter, SplitContainer1.Panel1.DragEnter, SplitContainer1.Panel2.DragEnter

        Dim ctrl As Control = CType(sender, Control)

        ' Let the ImageList bitwise combine the drag image with the arrow cursor. 
        If e.Data.GetDataPresent(GetType(DragItem)) Then
            Dim p As New Point(e.X, e.Y)
            p = PointToClient(p)
            ' ImageList_DragEnter takes coordinates relative to the window whose handle it gets,
            ' here the form. That is why the form's PointToClient is used, not the control's.
            ImageList_DragEnter(Handle, p.X, p.Y)
        End If

        ' Return the cursor back to its default when dragging over this control. 
        e.Effect = DragDropEffects.None
    End Sub

    Private Sub SplitContainer1_DragLeave( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles _
        SplitContainer1.DragLeave, SplitContainer1.Panel1.DragLeave, SplitContainer1.Panel2.DragLeave

        Dim ctrl As Control = CType(sender, Control)

        ImageList_DragLeave(Handle)
    End Sub
#End Region

#Region " Players (listview) Events "
    ' are we currently dragging anything within the control? 
    Private mbDragDropInProgress As Boolean = False
    ' helper object to allow for dragging with image tiles in listview 
    Private Shared mDragHelperInitialized As Boolean = False
    ' main helper class  to allow for dragging with image tiles in listview 
    Private mDragHelper As MyControls.NativeMethods = Nothing
    ' image tile adorner used when  dragging 
    Private mImageListDrag As New ImageList

    ' -------------------------------------------------------------------------------- 
    '  Allow the drag of a player icon from the player list, so it can be put in a division 
    ' -------------------------------------------------------------------------------- 
    Private Sub lvwPlayers_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwPlayers.DragEnter
        ' Let the ImageList bitwise combine the drag image with the arrow cursor. 
        Dim ctrl As Control = CType(sender, Control)

        If e.Data.GetDataPresent(GetType(DragItem)) Then
            Dim p As New Point(e.X, e.Y)
            p = PointToClient(p)
            ImageList_DragEnter(Handle, p.X, p.Y)
        End If

        ' Return the cursor back to its default when dragging over this control. 
        e.Effect = DragDropEffects.None
    End Sub

    Private Sub lvwPlayers_DragLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwPlayers.DragLeave
        Dim ctrl As Control = CType(sender, Control)

        ImageList_DragLeave(Handle)
    End Sub

    Private Sub lvwPlayers_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvwPlayers.ItemDrag
        ' if necessary, initialize the helper class that will allow us to listview items on drag 
        If Not mDragHelperInitialized Then
            ' The flag is Shared, so Init runs once per process no matter how many of these forms
            ' exist.
            mDragHelperInitialized = True
            Init()
        End If

        ' if we are currently in the middle of a drag operation, end it now 
        If mbDragDropInProgress Then
            ' A drag image left over from an earlier gesture is ended before a new one begins.
            ImageList_EndDrag()
        End If

        mbDragDropInProgress = True

        Dim lvi As ListViewItem = CType(e.Item, ListViewItem)
        Dim player As CompetitorRow = CType(lvi.Tag, CompetitorRow)

        ' create a dragged image representation of the selected item -- draw the 
        ' competitor icon, and then the competitor name 
        mImageListDrag.Images.Clear()
        Dim iHeight As Integer = lvi.Bounds.Height
        Dim iWidth As Integer = lvi.SubItems(0).Bounds.Width

        ' Width is capped at 100 pixels, and height follows the row. The icon is drawn at 0,0 and
        ' the name starts at x 17, to the right of it.
        If iWidth > 100 Then iWidth = 100       ' don't allow image width to exceed 100 pixels 
        mImageListDrag.ImageSize = New Size(iWidth, iHeight)
        Dim bmp As New Bitmap(iWidth, iHeight)

        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(ImageList1.Images(IconID.User), 0, 0)
            g.DrawString(player.GetFullName(My.MySettings.Default.NameFormatFirstLast), lvi.Font, Brushes.Black, 17, 1)
        End Using
        mImageListDrag.Images.Add(bmp)

        ' calculate the offset of the cursor within the listview item 
        Dim p As Point
        p = lvwPlayers.PointToClient(MousePosition)

        Dim offsetX As Integer = p.X - lvi.Bounds.Left
        Dim offsetY As Integer = p.Y - lvi.Bounds.Top

        With lvwPlayers
            offsetX -= 8
            offsetY -= 32
        End With

        ' transition to drag an image through the control 
        If Not ImageList_BeginDrag(mImageListDrag.Handle, 0, offsetX, offsetY) Then
            ' When BeginDrag fails, no drag starts but mbDragDropInProgress stays True. The next
            ' ItemDrag then ends the stale drag first.
            Exit Sub
        End If

        ' begin the DragDrop system: pass in an object to package with the drag data payload. 
        Dim dDrag As New DragItem
        ' Every selected row is dragged, not only the row under the cursor. If nothing is
        ' selected, the dragged row alone is sent. Node stays Nothing, which the tree handlers
        ' read as a copy from the list.
        For Each i As ListViewItem In lvwPlayers.SelectedItems
            dDrag.Players.Add(CType(i.Tag, CompetitorRow))
        Next
        If dDrag.Players.Count = 0 Then dDrag.Players.Add(player)

        ' DoDragDrop blocks until the drag ends, so the drag image is hidden only once the drop or
        ' cancel is complete.
        DoDragDrop(dDrag, DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link)

        ' make the drag image disappear when the process is complete 
        ImageList_DragShowNolock(False)

    End Sub

    Private Sub lvwPlayers_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _
        SplitContainer1.Panel1.DragOver, SplitContainer1.Panel2.DragOver, SplitContainer1.DragOver, lvwPlayers.DragOver
        ' signal that you cannot drop into the player list; this will force the cursor to become "crossed out" 
        Dim ctrl As Control = CType(sender, Control)

        ' None over the list and both panels leaves the tree as the only drop target. The drag
        ' image still follows the cursor in form coordinates.
        e.Effect = DragDropEffects.None

        ' update the location of the drag image. 
        Dim p As New Point(e.X, e.Y)
        p = PointToClient(p)

        ImageList_DragMove(p.X, p.Y)
    End Sub

    Private Sub lvwPlayers_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwPlayers.DragDrop
        ' kills the drag image that was torn away from the treeview 
        ImageList_EndDrag()
        ' The drag image and the in-progress flag are cleared even though the list never takes the
        ' data.
        ImageList_DragShowNolock(False)
        mbDragDropInProgress = False
    End Sub

    Private Sub lvwPlayers_GiveFeedback(ByVal sender As System.Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles lvwPlayers.GiveFeedback
        ' The default drag cursors are turned off. The ImageList drag image shows the dragged item
        ' instead.
        e.UseDefaultCursors = False
    End Sub


    Private Sub lvwPlayers_DoubleClick(sender As Object, e As EventArgs) Handles lvwPlayers.DoubleClick
    End Sub

    Private Sub lvwPlayers_ItemActivate(sender As Object, e As EventArgs) Handles lvwPlayers.ItemActivate
    End Sub

    ' -------------------------------------------------------------------------------- 
    ' Delete selected players from the table
    ' -------------------------------------------------------------------------------- 
    Private Sub lvwPlayers_KeyDown(sender As Object, e As KeyEventArgs) Handles lvwPlayers.KeyDown
        If lvwPlayers.SelectedIndices.Count > 0 And e.KeyCode = Keys.Delete Then

            DeletedSelectedPlayers()
        End If
    End Sub

    ' -------------------------------------------------------------------------------- 
    ' Change status of delete button depending if the user selection 
    ' -------------------------------------------------------------------------------- 
    Private Sub lvwPlayers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwPlayers.SelectedIndexChanged
        ' Delete works on any selection, while Edit needs exactly one row.
        btnDeletePlayer.Enabled = lvwPlayers.SelectedItems.Count > 0
        btnEditPlayer.Enabled = lvwPlayers.SelectedItems.Count = 1

        If lvwPlayers.SelectedItems.Count = 1 Then
            ' Single player selected in the listview. Change forecolor of nodes in treeview
            ' to indicate which divisions this player is part of 
            Dim player = CType(lvwPlayers.SelectedItems(0).Tag, CompetitorRow)
            ' A tree selection on some other node is cleared so the tree does not show an
            ' unrelated selection, when the selection is made in the list: a division selected in
            ' the tree selects its players here, and must stay selected for its menu and buttons.
            If lvwPlayers.Focused AndAlso (Not treDivisions.SelectedNode Is Nothing) AndAlso (Not treDivisions.SelectedNode.Tag Is player) Then
                treDivisions.SelectedNode = Nothing
            End If
            ' loop all divisions in the treeview 
            For Each node As TreeNode In treDivisions.Nodes
                node.BackColor = treDivisions.BackColor
                node.ForeColor = treDivisions.ForeColor
                ' look for a competitor node with this competitor 
                For Each childnode As TreeNode In node.Nodes
                    If childnode.Tag Is player Then
                        ' Divisions holding the selected player get menu-bar colors. All divisions
                        ' were reset to the tree's colors just before.
                        node.BackColor = SystemColors.MenuBar
                        node.ForeColor = SystemColors.MenuText
                    End If
                Next
            Next
        Else
            For Each node As TreeNode In treDivisions.Nodes
                node.BackColor = treDivisions.BackColor
                node.ForeColor = treDivisions.ForeColor
            Next
        End If
    End Sub

#End Region

#Region " Divisions (treeview) Events "
    Private Sub treDivisions_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treDivisions.AfterSelect
        ' Delete, edit and bracket apply to divisions only.
        btnDeleteDivision.Enabled = e.Node.Level = 0
        btnEditDivision.Enabled = e.Node.Level = 0
        btnShowBracket.Enabled = e.Node.Level = 0


        'reset all colors.
        For Each Node As TreeNode In treDivisions.Nodes
            Node.BackColor = treDivisions.BackColor
            Node.ForeColor = treDivisions.ForeColor
        Next

        ' Now select the appropriate competitors in the competitor list
        If e.Node.Level = 0 Then
            Dim div As Division = CType(e.Node.Tag, Division)
            For Each lvi As ListViewItem In lvwPlayers.Items
                Dim player As CompetitorRow = CType(lvi.Tag, CompetitorRow)
                ' Selecting a division selects all its players in the list, matched by ID.
                ' Selecting a competitor selects its row, matched by reference.
                lvi.Selected = div.PlayerIDs.Contains(player.ID)
            Next
        Else
            For Each lvi As ListViewItem In lvwPlayers.Items
                lvi.Selected = lvi.Tag Is e.Node.Tag
            Next
        End If
    End Sub

    Private Sub treDivisions_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treDivisions.DragDrop
        Try
            ' kills the drag image that was torn away from the treeview 
            ImageList_EndDrag()

            ' data no longer in drag transit. 
            mbDragDropInProgress = False

            ' e.X and e.Y are screen coordinates. GetNodeAt needs tree client coordinates.
            Dim p As Point = treDivisions.PointToClient(New Point(e.X, e.Y))
            Dim DestNode As TreeNode = treDivisions.GetNodeAt(p)
            Dim SourceNodes As New List(Of CompetitorRow)

            Dim SourceNode As TreeNode = Nothing

            ' get the players and their source node from the data object
            If e.Data.GetDataPresent(GetType(DragItem)) Then
                Dim dDrag As DragItem = CType(e.Data.GetData(GetType(DragItem)), DragItem)
                ' SourceNodes is the payload's own list, not a copy, so the removals below change
                ' the DragItem itself. DragOver works on a copy instead.
                SourceNodes = dDrag.Players
                SourceNode = dDrag.Node
            End If

            ' dropping a node onto itself does nothing.
            If SourceNode Is DestNode Then
                ' A list drag released over empty tree space has both SourceNode and DestNode set
                ' to Nothing, so it also ends here.
                Refresh()
                Exit Sub
            End If

            ' Dragging one or more players into a division
            If Not DestNode Is Nothing AndAlso Not SourceNodes Is Nothing AndAlso SourceNodes.Count > 0 Then
                ' Dropping on a division or child of a division
                Dim DivNode As TreeNode = DestNode
                ' Any node under the cursor resolves to its top-level division, so dropping on a
                ' competitor targets that competitor's division.
                While DivNode.Parent IsNot Nothing
                    DivNode = DivNode.Parent
                End While

                Dim Div As Division = CType(DivNode.Tag, Division)
                ' e.Effect serves as the accept flag for the rest of this handler. It is reset to
                ' None below when no player is left to add.
                e.Effect = DragDropEffects.Copy

                'get division type (man or team) check it against what is coming in.. only accept matching pool entities
                Dim InvalidFitList As New List(Of CompetitorRow)
                ' A TeamVsTeam bracket takes teams even when CompetitorsAreTeams is not set. A
                ' competitor is kept only when its IsTeam equals this flag.
                Dim DivIsForTeams As Boolean = (Div.CompetitorsAreTeams Or Div.BracketType = eBracketType.TeamVsTeam)
                For Each sc In SourceNodes
                    If sc.IsTeam <> DivIsForTeams Then InvalidFitList.Add(sc)
                Next
                For Each sc In InvalidFitList
                    SourceNodes.Remove(sc)
                Next

                'remove competitors that are already in the destination division.
                If SourceNode Is Nothing OrElse SourceNode.Parent IsNot DivNode Then
                    ' This filter runs only for drops from the list or from another division. In a
                    ' reorder the dragged player is by definition already in the division.
                    For Each childNode As TreeNode In DivNode.Nodes
                        'in a sequencial bracket only the first position counts as already present.
                        If SourceNodes.Contains(CType(childNode.Tag, CompetitorRow)) AndAlso (childNode.Index = 0 Or Not Div.BracketType = eBracketType.Sequencial) Then
                            SourceNodes.Remove(CType(childNode.Tag, CompetitorRow))
                        End If
                    Next
                End If

                'disallow if no content valid to drop.
                If SourceNodes.Count = 0 Then e.Effect = DragDropEffects.None
                If Not e.Effect = DragDropEffects.None Then

                    ' Remove the nodes from their source division 
                    If (Not SourceNode Is Nothing) AndAlso (Not SourceNode.Parent Is Nothing) Then
                        Dim SourceDiv As Division = CType(SourceNode.Parent.Tag, Division)
                        ' scrubAll is True only when the player leaves for another division. A
                        ' reorder inside the same division passes False.
                        Dim scrubAll As Boolean = Not SourceNode.Parent Is DivNode
                        For Each player In SourceNodes
                            SourceDiv.RemovePlayerID(player.ID, scrubAll)
                        Next
                        ' The old node is removed before the players are added back. Otherwise
                        ' AddPlayerToDivision would find the player still in the division and
                        ' return that node, and a reorder inside one division would move nothing.
                        ' Removing it first also makes DestNode.Index count without the old node.
                        SourceNode.Remove()
                    End If

                    ' Add the players to the destination division.
                    For Each f As CompetitorRow In SourceNodes
                        ' Each added node becomes the next anchor, so several dragged players land
                        ' one after another in drag order. Example: dropping A and B on the
                        ' division node puts A at index 0 and B at index 1.
                        DestNode = AddPlayerToDivision(f, DivNode, DestNode)
                    Next
                End If
            Else
                e.Effect = DragDropEffects.None
            End If

            ' Clear the highlighted node if necessary.
            If Not mHighlightedNode Is Nothing Then
                ' Invalidating the marker rectangle erases the line drawn in DragOver.
                treDivisions.Invalidate(mDragDropHighlightRect)
                mHighlightedNode = Nothing
            End If

            ' refresh the colors of the competitor list 
            UpdateCompetitorRows()
            Exit Sub

        Catch excp As Exception
            JudoTimer.Messaging.Common.WriteAudit(excp)
            MessageBox.Show(excp.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function AddPlayerToDivision(player As CompetitorRow, DivNode As TreeNode, Optional DestNode As TreeNode = Nothing) As TreeNode
        Dim div As Division = CType(DivNode.Tag, Division)

        ' Check if the player is already included in the division.
        For Each childnode As TreeNode In DivNode.Nodes
            ' The existing node is returned so callers can use it as the next insertion anchor.
            If childnode.Tag Is player Then
                Return childnode
            End If
        Next
        ' A player already in the division returns above, so a started division refuses only a new
        ' player.
        If div.MatchesStarted Then Throw New Exception(My.Resources.Error_CannotChangeBracketOnceMatchesStarted)

        ' Establish new player. 
        Dim playerNode As New TreeNode(player.GetFullName(My.MySettings.Default.NameFormatFirstLast))
        playerNode.Tag = player
        SetDivisionPlayerIcon(playerNode, div, player)

        ' Get the insertion index for the player. 
        If DestNode Is Nothing Then
            ' With no target given, the player goes after the last competitor, or to the top of an
            ' empty division.
            If DivNode.Nodes.Count > 0 Then
                DestNode = DivNode.LastNode
            Else
                DestNode = DivNode
            End If
        End If

        ' Add the player to the division. Mono also sorts on Insert while a sorter is set, so the sorter is
        ' put aside until the node is in place.
        Dim sorter = DivNode.TreeView.TreeViewNodeSorter
        DivNode.TreeView.TreeViewNodeSorter = Nothing
        DivNode.TreeView.Sorted = False

        ' A drop on the division node itself puts the player at the top. A drop on a competitor
        ' puts it right after that competitor, which is where DragOver draws its marker line.
        If DestNode.Level = 0 Then
            DivNode.Nodes.Insert(0, playerNode)
            div.AddPlayerID(0, player.ID)

        Else
            Dim i = DestNode.Index + 1
            DivNode.Nodes.Insert(i, playerNode)
            ' The division's ID list takes the same index as the new node, so the stored player
            ' order follows the tree. Example: DestNode at index 2 puts both the node and the ID
            ' at position 3.
            div.AddPlayerID(playerNode.Index, player.ID)

        End If
        ' Sorted was switched off just before the Insert calls because a sorted TreeView ignores
        ' the index passed to Insert and places the node by its sorter. It is switched back on
        ' once the node sits at the chosen position.
        DivNode.TreeView.TreeViewNodeSorter = sorter
        DivNode.TreeView.Sorted = True

        ' Ensure that the newly created node is visible to
        ' the user.
        DivNode.Expand()

        'confirm change
        gChangesMade = True
        Return playerNode

    End Function

    Private Sub treDivisions_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treDivisions.DragEnter
        If e.Data.GetDataPresent(GetType(DragItem)) Then
            Dim p As New Point(e.X, e.Y)
            p = PointToClient(p)
            ImageList_DragEnter(Handle, p.X, p.Y)
        End If
        e.Effect = DragDropEffects.None
    End Sub

    ''' <summary>
    ''' Leaving the tree erases the insertion marker and repaints the form, so no marker or drag
    ''' image remains.
    ''' </summary>
    Private Sub treDivisions_DragLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles treDivisions.DragLeave
        ' Clear the highlighted node if necessary.
        If Not mHighlightedNode Is Nothing Then
            treDivisions.Invalidate(mDragDropHighlightRect)
            mHighlightedNode = Nothing
        End If

        ImageList_DragLeave(Handle)
        Me.Refresh()
    End Sub

    Private Sub treDivisions_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles treDivisions.DragOver
        ' This method is called repeatedly as the data is dragged over the control.
        Dim pt As New Point(e.X, e.Y)
        ' GetNodeAt uses tree coordinates, while ImageList_DragMove below uses form coordinates.
        Dim DestNode As TreeNode = treDivisions.GetNodeAt(treDivisions.PointToClient(pt))

        ' Will store the dragged competitors.
        Dim CompetitorList As List(Of CompetitorRow)
        Dim sourceNode As TreeNode = Nothing

        Dim dlist = e.Data.GetFormats

        ' dDrag will be the object, and sourceNode the treenode inside the packet.
        If e.Data.GetDataPresent(GetType(DragItem)) Then

            ' Get the drag object stored on that node.
            Dim dDrag As DragItem = CType(e.Data.GetData(GetType(DragItem)), DragItem)


            ' Work on a copy, so the dragged data itself stays intact...
            If dDrag.Players IsNot Nothing Then CompetitorList = New List(Of CompetitorRow)(dDrag.Players)

            ' And this is the original treenode that's being dragged.
            sourceNode = dDrag.Node

            ' Moves the drag image.
            pt = PointToClient(pt)
            ImageList_DragMove(pt.X, pt.Y)

            Dim HighlitedDraggedOver As Boolean = False
            ' Parameter must not be null.
            If Not DestNode Is Nothing AndAlso Not CompetitorList Is Nothing AndAlso CompetitorList.Count > 0 Then

                'Dropping on a divsion or a child of a division expand the node to reveal its players
                Dim DivNode As TreeNode = DestNode
                While DivNode.Parent IsNot Nothing
                    DivNode = DivNode.Parent
                End While
                ' Only one division is auto-expanded at a time. Hovering another collapsed
                ' division collapses the last one the drag opened, and divisions the user had
                ' already expanded are left alone.
                If Not DivNode.IsExpanded Then
                    If Not mAutoExpandedNode Is Nothing Then
                        mAutoExpandedNode.Collapse()
                        mAutoExpandedNode = Nothing
                    End If
                    DivNode.Expand()
                    mAutoExpandedNode = DivNode
                End If

                ' Provide the appropriate cursor.
                If Not sourceNode Is Nothing Then
                    ' The effect is Move for a drag out of a division and Copy for a drag from the
                    ' competitor list. Only a tree drag carries a source node.
                    e.Effect = DragDropEffects.Move
                Else
                    e.Effect = DragDropEffects.Copy
                End If

                Dim Div = CType(DivNode.Tag, Division)

                ' Drag to a new location.
                If (Not mHighlightedNode Is Nothing) And Not mHighlightedNode Is DestNode Then
                    ' Erase the old highlighted node. Invalidate will force an UpdateWindow call.
                    ImageList_DragShowNolock(False)
                    ' The drag image is hidden while the tree repaints so the repaint does not
                    ' draw over it. HighlitedDraggedOver records that it is already hidden, so the
                    ' later branches do not hide it a second time.
                    HighlitedDraggedOver = True
                    treDivisions.Refresh()
                    mHighlightedNode = Nothing
                End If

                'Prevent unvalid drags (source nodes only on player level)
                If SourceNode Is Nothing OrElse SourceNode.Parent IsNot DivNode Then
                    'remove competitors that are already in the division
                    For Each childNode As TreeNode In DivNode.Nodes
                        If CompetitorList.Contains(CType(childNode.Tag, CompetitorRow)) Then
                            CompetitorList.Remove(CType(childNode.Tag, CompetitorRow))
                        End If
                    Next
                End If

                'Prevent invalid drags depending on whether the division is a team bracket or a man bracket
                Dim NumberOfPossibleDropMembers = CompetitorList.Count
                ' Players already in the division have been removed above, except in a reorder
                ' inside that division. This count drops the rest whose team flag does not match
                ' the division, and zero refuses the drop.
                For Each f As CompetitorRow In CompetitorList
                    If Not f.IsTeam = (Div.CompetitorsAreTeams Or Div.BracketType = eBracketType.TeamVsTeam) Then NumberOfPossibleDropMembers -= 1
                Next

                ' Nothing valid to drop.
                If NumberOfPossibleDropMembers = 0 Then
                    mHighlightedNode = Nothing
                    e.Effect = DragDropEffects.None
                    ' If the old marker was erased above, the drag image hidden for that repaint
                    ' is shown again.
                    If HighlitedDraggedOver = True Then ImageList_DragShowNolock(True)
                Else

                    ' Set rectangle of node to be highlighted and highlight if not already
                    mDragDropHighlightRect = New Rectangle(DestNode.Bounds.X, DestNode.Bounds.Y, DestNode.Bounds.Width + 1, DestNode.Bounds.Height)
                    ' The rectangle is pushed down by half a node height, and the line goes
                    ' another half below that, so it sits on the node's lower edge. Example: Y 40
                    ' and height 18 give rect.Y 49 and a line at y 58.
                    mDragDropHighlightRect.Y += mDragDropHighlightRect.Height \ 2
                    If Not mHighlightedNode Is DestNode AndAlso Not e.Effect = DragDropEffects.None Then

                        ' Show target node highlighted with a target line across the new location
                        If HighlitedDraggedOver = False Then ImageList_DragShowNolock(False)
                        mHighlightedNode = DestNode
                        Dim y As Integer = mDragDropHighlightRect.Y + (mDragDropHighlightRect.Height \ 2)
                        ' The marker is drawn straight onto the control and the control's own
                        ' painting does not keep it. The next Refresh or Invalidate of that area
                        ' erases it, which is how an old marker is cleared.
                        Dim gr As Graphics = treDivisions.CreateGraphics
                        gr.DrawLine(Pens.DarkGreen, mDragDropHighlightRect.Left, y, mDragDropHighlightRect.Right, y)
                        ' Short ticks from y - 2 to y + 2 close off both ends of the line.
                        gr.DrawLine(Pens.DarkGreen, mDragDropHighlightRect.Left, y - 2, mDragDropHighlightRect.Left, y + 2)
                        gr.DrawLine(Pens.DarkGreen, mDragDropHighlightRect.Right, y - 2, mDragDropHighlightRect.Right, y + 2)
                        gr.Dispose()

                        ImageList_DragShowNolock(True)
                        e.Effect = DragDropEffects.Copy
                        If Not sourceNode Is Nothing Then e.Effect = DragDropEffects.Move
                    End If
                End If
            Else
                ' Set the cursor to the no-drop type.
                e.Effect = DragDropEffects.None
                If Not mHighlightedNode Is Nothing Then
                    If HighlitedDraggedOver = False Then ImageList_DragShowNolock(False)
                    treDivisions.Refresh()
                    ' Force the highlight rectangle to be invalidated and
                    ' the mHiglightedNode to be cleared when cursor is moved away.
                    mDragDropHighlightRect = New Rectangle
                    ' An empty rectangle and a Nothing node make the next hover over a valid node
                    ' draw the marker again.
                    mHighlightedNode = Nothing
                    ImageList_DragShowNolock(True)
                End If
            End If

        End If
    End Sub
    Private Sub treDivisions_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles treDivisions.ItemDrag
        ' helper object to allow for dragging with image tiles in listview 
        If Not mDragHelperInitialized Then
            mDragHelperInitialized = True
            Init()
        End If
        If mbDragDropInProgress Then ImageList_EndDrag()
        ' The flag is cleared here and set again only after BeginDrag succeeds.
        mbDragDropInProgress = False

        ' Set the drag node and initiate the DragDrop
        Dim Node As TreeNode = CType(e.Item, TreeNode)

        'Only activate drag of players in a division, not the division node itself.
        If Not Node.Level = 1 Then Exit Sub

        ' Only competitor nodes (level 1) reach this point. A division node never starts a drag.
        Dim player = CType(Node.Tag, CompetitorRow)

        ' Calculate the size of the dragged image. 
        mImageListDrag.Images.Clear()

        Dim Height As Integer = Node.Bounds.Height
        Dim Width As Integer = Node.Bounds.Width + 30 'allow space for both the indent and an increase in size
        If Width > 100 Then Width = 100
        mImageListDrag.ImageSize = New Size(Width, Height)
        Dim bmp As New Bitmap(Width, Height)

        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(ImageList1.Images(IconID.User), 0, 0)
            g.DrawString(player.GetFullName(My.MySettings.Default.NameFormatFirstLast), treDivisions.Font, Brushes.Black, 17, 1)
        End Using
        mImageListDrag.Images.Add(bmp)

        ' calculate the offset of the cursor within the node 
        Dim p As Point = treDivisions.PointToClient(MousePosition)

        Dim offsetX As Integer = p.X - Node.Bounds.Left
        Dim offsetY As Integer = p.Y - Node.Bounds.Top

        ' transition to drag an image through the control 
        offsetX += 16
        offsetY -= 32

        If Not ImageList_BeginDrag(mImageListDrag.Handle, 0, offsetX, offsetY) Then Exit Sub
        ' begin the DragDrop system. Create a data structure to hold the dragged node and its player. 
        Dim dDrag As New DragItem
        ' Node lets the drop handler find the source division and take the player out of it.
        dDrag.Node = Node
        dDrag.Players.Add(player)

        ' Remember we are dragging.
        mbDragDropInProgress = True

        ' Begin dragging data. 
        DoDragDrop(dDrag, DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link)

        ' Drag ended. Make the drag image disappear.
        ImageList_DragShowNolock(False)
    End Sub

    Private Sub treDivisions_QueryContinueDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles treDivisions.QueryContinueDrag, lvwPlayers.QueryContinueDrag
        ' Make sure the user hasn't dragged outside the form's window.
        Dim o As Control = CType(sender, Control)
        If Not o Is Nothing Then
            Dim f As Form = o.FindForm
            Dim ptOriginScreen As Point = SystemInformation.WorkingArea.Location
            If MousePosition.X - ptOriginScreen.X < f.DesktopBounds.Left Or
               MousePosition.X - ptOriginScreen.X > f.DesktopBounds.Right Or
               MousePosition.Y - ptOriginScreen.Y < f.DesktopBounds.Top Or
               MousePosition.Y - ptOriginScreen.Y > f.DesktopBounds.Bottom Then
            End If
        End If
    End Sub


    Private Sub treDivisions_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles treDivisions.KeyDown
        ' In the event that the user hit the delete key while having a treenode
        ' selected, we'll delete the division or remove the competitor from its division.
        If treDivisions.SelectedNode IsNot Nothing Then
            If e.KeyCode = Keys.Delete Then
                Dim NodeSelected As TreeNode = treDivisions.SelectedNode
                If NodeSelected.Level = 0 Then
                    DeleteDivision(NodeSelected)
                Else
                    RemoveCompetitor(NodeSelected)
                End If
            End If
        End If
    End Sub


    Private Sub treDivisions_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treDivisions.NodeMouseClick
        ' Right-click selects the node so the context menu commands, which read SelectedNode, act
        ' on the clicked node.
        If e.Button = MouseButtons.Right Then treDivisions.SelectedNode = e.Node
    End Sub

    Private Sub treDivisions_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles treDivisions.NodeMouseDoubleClick
        OpenDivision(e.Node)
    End Sub

    Private Sub DivisionContextMenuStrip_Opening(sender As Object, e As CancelEventArgs) Handles DivisionContextMenuStrip.Opening
        Dim Node As TreeNode = treDivisions.SelectedNode
        If Node Is Nothing Then
            ' With nothing selected, the menu is not shown.
            e.Cancel = True
            Exit Sub
        End If

        mnuDivCtxOpen.Visible = Node.Level = 0                  ' open the division -- don't show for a competitor
        mnuDivCtxEdit.Visible = Node.Level = 0                  ' edit the division -- don't show for a competitor
        mnuDivCtxDelete.Visible = Node.Level = 0                ' delete the division -- don't show for a competitor
        mnuDivCtxRemoveCompetitor.Visible = Node.Level = 1      ' remove competitor from the division -- don't show on a division node 
        mnuDivCtxSubstituteCompetitor.Visible = Node.Level = 1
        mnuDivCtxSortBy.Visible = Node.Level = 0                ' sort the division -- don't show on a player
    End Sub

    Private Sub mnuDivCtxDelete_Click(sender As Object, e As EventArgs) Handles mnuDivCtxDelete.Click
        DeleteDivision(treDivisions.SelectedNode)
    End Sub

    Private Sub mnuDivCtxEdit_Click(sender As Object, e As EventArgs) Handles mnuDivCtxEdit.Click
        EditDivision(treDivisions.SelectedNode)
    End Sub

    Private Sub mnuDivCtxAdjustWeightClasses_Click(sender As Object, e As EventArgs) Handles mnuDivCtxAdjustWeightClasses.Click
        AdjustWeightClasses(treDivisions.SelectedNode)
    End Sub

    Private Sub mnuDivCtxOpen_Click(sender As Object, e As EventArgs) Handles mnuDivCtxOpen.Click, btnShowBracket.Click
        OpenDivision(treDivisions.SelectedNode)
    End Sub

    Private Sub mnuDivCtxRemoveCompetitor_Click(sender As Object, e As EventArgs) Handles mnuDivCtxRemoveCompetitor.Click
        RemoveCompetitor(treDivisions.SelectedNode)
    End Sub

    Private Sub mnuSubstituteCompetitor_Click(sender As Object, e As EventArgs) Handles mnuDivCtxSubstituteCompetitor.Click
        Dim SelectedDivision As TreeNode = treDivisions.SelectedNode
        If SelectedDivision Is Nothing Then Exit Sub
        If SelectedDivision.Level = 1 Then         ' players

            ' The dialog gets the competitor node. After it closes, the icon is rebuilt from the
            ' node's Tag whatever the result, so any change the dialog makes there is shown.
            Using frm As New frmSubstitute(SelectedDivision)
                frm.ShowDialog(Me)
            End Using

            'set the image visually.
            Dim Div = CType(SelectedDivision.Parent.Tag, Division)
            Dim Player = CType(SelectedDivision.Tag, CompetitorRow)
            SetDivisionPlayerIcon(SelectedDivision, Div, Player)
        End If
    End Sub

#End Region

#Region " Divisions (treeview) Manipulation Functions "
    ' -------------------------------------------------------------------------------- 
    '  Delete the selected division 
    ' -------------------------------------------------------------------------------- 
    Private Sub DeleteDivision(node As TreeNode)
        If node Is Nothing Then Exit Sub
        If node.Level <> 0 Then Exit Sub

        Dim div = CType(node.Tag, Division)
        If MessageBox.Show(String.Format(My.Resources.DeleteDivision, div.Description), My.Resources.Confirm, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub

        sManager.RemoveDivision(div)
        node.Remove()
        If div.Row.RowState <> DataRowState.Detached Then sManager.DB.Division.RemoveDivisionRow(div.Row)
        gChangesMade = True
    End Sub

    ' -------------------------------------------------------------------------------- 
    '  Remove the competitor from the selected division
    ' -------------------------------------------------------------------------------- 
    Private Sub RemoveCompetitor(node As TreeNode)
        Try
            If node Is Nothing Then Exit Sub
            If Not (node.Level = 1) Then Exit Sub   'remove player from division only works when selected at the .player level

            Dim player = CType(node.Tag, CompetitorRow)
            Dim div = CType(node.Parent.Tag, Division)
            If MessageBox.Show( _
                String.Format(My.Resources.RemoveFromDivision, player.GetFullName(My.MySettings.Default.NameFormatFirstLast), div.Description), _
                My.Resources.Confirm, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                div.RemovePlayerID(player.ID, True)
                node.Remove()
                gChangesMade = True
            End If
            ' Rows are recolored even when the removal is cancelled.
            UpdateCompetitorRows()
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            MessageBox.Show(ex.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' -------------------------------------------------------------------------------- 
    '  Open the selected division 
    ' -------------------------------------------------------------------------------- 
    Private Sub OpenDivision(node As TreeNode)
        If node Is Nothing Then Exit Sub
        If node.Level <> 0 Then Exit Sub

        Dim div As Division = CType(node.Tag, Division)
        ' Each division has one bracket form, created on first open and reused later. It becomes a
        ' child of this form's MDI parent, which must be frmMain for the cast below.
        If div.Form Is Nothing Then
            div.Form = New frmBracket(div)
            div.Form.MdiParent = MdiParent
        End If
        CType(MdiParent, frmMain).SetActiveMdiChild(div.Form)
    End Sub
    Public Sub AdjustWeightClasses(node As TreeNode)
        If node Is Nothing Then Exit Sub
        If node.Level <> 0 Then Exit Sub


        Using frm As New frmAdjustWeightClasses
            frm.InitialDiv = CType(node.Tag, Division)
            frm.ShowDialog(Me)
        End Using
    End Sub

    Public Sub EditDivision(div As Division)
        For Each node As TreeNode In treDivisions.Nodes
            ' The node is found by reference, and every match is edited.
            If (Not node Is Nothing) AndAlso (node.Tag Is div) Then EditDivision(node)
        Next
    End Sub

    ' -------------------------------------------------------------------------------- 
    '  Edit a division 
    ' -------------------------------------------------------------------------------- 
    Private Sub EditDivision(node As TreeNode)
        If node Is Nothing Then Exit Sub
        If node.Level <> 0 Then Exit Sub

        Dim div = CType(node.Tag, Division)
        Using frm As New frmEditDivision(div, True)
            If frm.ShowDialog(Me) = DialogResult.OK Then
                ' BeginUpdate holds redraw while the children and the sort change.
                treDivisions.BeginUpdate()
                'confirm change
                gChangesMade = True
                node.Text = div.Description
                node.ToolTipText = GetDivisionToolTip(div)
                If div.BracketType = eBracketType.TeamVsTeam Then
                    ' Team nodes come from the bracket, so they are rebuilt rather than updated.
                    node.Nodes.Clear()
                    AddTeamNodesToDivNode(div, node)
                Else
                    ' Refresh the icons of the players in the division 
                    For Each playerNode As TreeNode In node.Nodes
                        Dim player = CType(playerNode.Tag, CompetitorRow)
                        SetDivisionPlayerIcon(playerNode, div, player)
                    Next
                End If
                ' New limits or text can move the division, so divisions are re-sorted. Players
                ' keep their order.
                treDivisions.TreeViewNodeSorter = New TreeSorter
                treDivisions.Sort()

                ' Reselecting keeps the edited division selected after the sort.
                treDivisions.SelectedNode = node
                treDivisions.EndUpdate()

            End If
        End Using
    End Sub

    Public Sub SetDivisionPlayerIcon(node As TreeNode, Div As Division, player As CompetitorRow)
        Dim ErrorText = Div.GetEligabilityMessage(player)
        ' An eligibility warning overrides the team or user icon. The message becomes the tooltip,
        ' and an empty message clears it.
        If Not String.IsNullOrEmpty(ErrorText) Then
            node.ImageIndex = IconID.Warning
        ElseIf player.IsTeam Then
            node.ImageIndex = IconID.Club
        Else
            node.ImageIndex = IconID.User
        End If
        node.SelectedImageIndex = node.ImageIndex
        node.ToolTipText = ErrorText
    End Sub

    Public Sub SetTreeIcons()
        For Each Node As TreeNode In treDivisions.Nodes
            Dim Div = CType(Node.Tag, Division)
            For Each ChildNode As TreeNode In Node.Nodes
                Dim Player = CType(ChildNode.Tag, CompetitorRow)
                SetDivisionPlayerIcon(ChildNode, Div, Player)
            Next
        Next
    End Sub

    Private Sub mnuDivExpandAll_Click(sender As Object, e As EventArgs) Handles mnuDivExpandAll.Click
        treDivisions.ExpandAll()
    End Sub

    Private Sub mnuDivCollapseAll_Click(sender As Object, e As EventArgs) Handles mnuDivCollapseAll.Click
        treDivisions.CollapseAll()
    End Sub


#End Region

#Region " Divison (treeview) Sort Functions "
    ' -------------------------------------------------------------------------------- 
    '  Sort the competitors of the selected division and store the new order 
    ' -------------------------------------------------------------------------------- 
    Private Sub SortDivCompetitors(ByCol As ColumnID)
        Try
            Dim Node As TreeNode = treDivisions.SelectedNode
            ' This sorter reorders only the selected division's competitors. Every other node
            ' compares by index and stays in place.
            treDivisions.TreeViewNodeSorter = New TreeSorter(Node, ByCol)
            treDivisions.Sort()
            treDivisions.SelectedNode = Node

            Dim PlayerIDs As New List(Of String)
            For Each ChildNode As TreeNode In treDivisions.SelectedNode.Nodes
                PlayerIDs.Add(CType(ChildNode.Tag, CompetitorRow).ID)
            Next
            ' The new order is stored in the division so it outlasts this view.
            CType(treDivisions.SelectedNode.Tag, Division).SetPlayerOrder(PlayerIDs)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuDivSortByFirstName_Click(sender As Object, e As EventArgs) Handles mnuDivSortByFirstName.Click
        SortDivCompetitors(ColumnID.FirstName)
    End Sub

    Private Sub mnuDivSortByLastName_Click(sender As Object, e As EventArgs) Handles mnuDivSortByLastName.Click
        SortDivCompetitors(ColumnID.LastName)
    End Sub

    Private Sub mnuDivSortByAge_Click(sender As Object, e As EventArgs) Handles mnuDivSortByAge.Click
        SortDivCompetitors(ColumnID.Age)
    End Sub

    Private Sub mnuDivSortByWeight_Click(sender As Object, e As EventArgs) Handles mnuDivSortByWeight.Click
        SortDivCompetitors(ColumnID.Weight)
    End Sub

    Private Class TreeSorter
        Implements System.Collections.IComparer

        Private mNodeToSort As TreeNode
        Private mSortCol As ColumnID
        ''' <summary>
        ''' Direction is never changed after construction, so division sorts are always ascending.
        ''' </summary>
        Private mSortOrder As Integer = 1

        Public Sub New(Optional node As TreeNode = Nothing, Optional SortField As ColumnID = ColumnID.LastName)
            mNodeToSort = node
            mSortCol = SortField
        End Sub

        ''' <summary>
        ''' The TreeView compares siblings only, so x and y share a parent.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Dim xNode As TreeNode = CType(x, TreeNode)
            Dim yNode As TreeNode = CType(y, TreeNode)

            'Order the divisions by: 1) NoGi 2) Gender 3) Min age 4) Rank 5) Min weight 6) Text
            If (Not mNodeToSort Is Nothing) And Not xNode.Parent Is mNodeToSort Then Return xNode.Index.CompareTo(yNode.Index)
            If mNodeToSort Is Nothing Then
                If xNode.Level = 0 Then            'Sort the divisions
                    Dim xDiv = CType(xNode.Tag, Division)
                    Dim yDiv = CType(yNode.Tag, Division)
                    If Not xDiv.Row.IsNoGiNull AndAlso Not yDiv.Row.IsNoGiNull AndAlso xDiv.Row.NoGi <> yDiv.Row.NoGi Then Return xDiv.Row.NoGi.CompareTo(yDiv.Row.NoGi)
                    If xDiv.Gender <> yDiv.Gender Then Return xDiv.Gender.CompareTo(yDiv.Gender)
                    If xDiv.MinAge <> yDiv.MinAge Then Return xDiv.MinAge.CompareTo(yDiv.MinAge)
                    ' RankGeneral decides whether two ranks differ, and RankGeneralOrder decides
                    ' their order.
                    If xDiv.RankGeneral <> yDiv.RankGeneral Then Return xDiv.RankGeneralOrder.CompareTo(yDiv.RankGeneralOrder)
                    If Not xDiv.MinWeight = yDiv.MinWeight Then Return xDiv.MinWeight.CompareTo(yDiv.MinWeight)
                    Return xNode.Text.CompareTo(yNode.Text)
                Else            'Keep the players in their current order
                    Return xNode.Index.CompareTo(yNode.Index)
                End If

            End If

            ' Compare the competitors based on the selected sort column 
            Dim xc As CompetitorRow = CType(xNode.Tag, CompetitorRow)
            Dim yc As CompetitorRow = CType(yNode.Tag, CompetitorRow)

            ' Gender ignores the direction and always sorts ascending. A column without a case
            ' leaves the Select and returns 0, treating the nodes as equal.
            Select Case mSortCol
                Case ColumnID.LastName
                    Return String.Compare(xc.LastName, yc.LastName) * mSortOrder
                Case ColumnID.FirstName
                    Return String.Compare(xc.FirstName, yc.FirstName) * mSortOrder
                Case ColumnID.Gender
                    Return xc.Gender.CompareTo(yc.Gender)
                Case ColumnID.Weight
                    Return mSortOrder * xc.Weight.CompareTo(yc.Weight)
                Case ColumnID.Age
                    Return mSortOrder * xc.Age.CompareTo(yc.Age)
                Case ColumnID.RankGeneral
                    Return mSortOrder * xc.RankGeneralSortOrder.CompareTo(yc.RankGeneralSortOrder)
            End Select
        End Function

    End Class
#End Region

#Region " Competitor (listview) Sort Functions "
    Private Class ListSorter
        Implements System.Collections.IComparer

        Private mSortCol As Integer
        Private mSortOrder As Integer

        Public Property SortCol As Integer
            Get
                Return mSortCol
            End Get
            Set(value As Integer)
                mSortCol = value
            End Set
        End Property

        ''' <summary>
        ''' Expected values are 1 and -1. Each comparison result is multiplied by this value.
        ''' </summary>
        Public Property SortDirection As Integer
            Get
                Return mSortOrder
            End Get
            Set(value As Integer)
                mSortOrder = value
            End Set
        End Property

        Public Sub New(Col As Integer, Direction As Integer)
            mSortCol = Col
            mSortOrder = Direction
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim xc As CompetitorRow = CType(CType(x, ListViewItem).Tag, CompetitorRow)
            Dim yc As CompetitorRow = CType(CType(y, ListViewItem).Tag, CompetitorRow)

            Select Case mSortCol
                Case ColumnID.LastName
                    Return String.Compare(xc.LastName, yc.LastName) * mSortOrder
                Case ColumnID.FirstName
                    Return String.Compare(xc.FirstName, yc.FirstName) * mSortOrder
                Case ColumnID.Gender
                    ' Gender ignores the direction here as well.
                    Return xc.Gender.CompareTo(yc.Gender)
                Case ColumnID.Weight
                    Return mSortOrder * xc.Weight.CompareTo(yc.Weight)
                Case ColumnID.Age
                    Return mSortOrder * xc.Age.CompareTo(yc.Age)
                Case ColumnID.RankGeneral
                    Return mSortOrder * xc.RankGeneralSortOrder.CompareTo(yc.RankGeneralSortOrder)
            End Select
        End Function
    End Class
#End Region

#Region " Drag-n-Drop of tree views functions "
    ' -------------------------------------------------------------------------------- 
    ' Dragging a Node: 
    ' 1. Set the drag node and initiate the DragDrop 
    ' -------------------------------------------------------------------------------- 
    Private mHighlightedNode As TreeNode = Nothing
    ''' <summary>
    ''' This is the area invalidated to erase the drop marker.
    ''' </summary>
    Private mDragDropHighlightRect As Rectangle = New Rectangle
    ''' <summary>
    ''' This is the division a drag expanded, so it can be collapsed when another is hovered.
    ''' </summary>
    Private mAutoExpandedNode As TreeNode = Nothing
    ''' <summary>
    ''' Node is set only for drags out of a division. Players is never Nothing, since it is created
    ''' with the item.
    ''' </summary>
    Private Class DragItem
        Public Node As TreeNode
        Public Players As New List(Of CompetitorRow)
    End Class
#End Region

#Region " ListView drawing "
    Private Sub lvwPlayers_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lvwPlayers.DrawSubItem
        If e.ColumnIndex = ColumnID.RankGeneral Then
            Dim player = CType(e.Item.Tag, CompetitorRow)

            For Each rank As RanksRow In sManager.DB.Ranks
                ' Ranks match by name ignoring case and spaces, so "Black Belt" matches
                ' "blackbelt".
                If rank.Name.ToLower.Replace(" ", "") = player.Rank.ToLower.Replace(" ", "") Then    'Match removes spaces and lower case
                    e.DrawBackground()
                    ' The swatch is 25 pixels wide and inset 2 pixels from the left.
                    Dim rect As New Rectangle(e.Bounds.X + 2, e.Bounds.Top + 1, 25, e.Bounds.Height - 4)
                    ' Rank colors are HTML color strings read through ColorTranslator.
                    Using br As New SolidBrush(If(rank.IsMainColorNull, Color.White, ColorTranslator.FromHtml(rank.MainColor)))
                        e.Graphics.FillRectangle(br, rect)
                    End Using

                    If rank.NumStripes > 0 Then
                        Using br As New SolidBrush(If(rank.IsStripeColorNull, Color.White, ColorTranslator.FromHtml(rank.StripeColor)))
                            For i = 1 To rank.NumStripes
                                ' Stripes are spaced by integer division. Example: 2 stripes on a
                                ' 25-pixel swatch give 25 \ 3 = 8, so 3-pixel stripes at x offsets
                                ' 8 and 16.
                                Dim xpos = rect.X + (i * (rect.Width \ (rank.NumStripes + 1)))
                                e.Graphics.FillRectangle(br, xpos, rect.Y, 3, rect.Height)
                            Next
                        End Using
                    End If

                    e.Graphics.DrawRectangle(Pens.Black, rect)
                    If e.Bounds.Width > rect.Width + 4 Then             'Only draw text if big enough.

                        Using br As New SolidBrush(e.SubItem.ForeColor)
                            e.Graphics.DrawString(e.SubItem.Text, e.SubItem.Font, br, New RectangleF(e.Bounds.X + rect.Width + 3, e.Bounds.Y + 1, e.Bounds.Width - rect.Width - 3, e.Bounds.Height))
                        End Using
                    End If

                    Exit Sub
                End If
            Next
            ' if it falls here...return as usual.
        End If
        ' No matching rank, or any other column, falls back to default drawing.
        e.DrawDefault = True
    End Sub

    Private Sub lvwPlayers_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lvwPlayers.DrawColumnHeader
        ' With OwnerDraw on, headers are drawn only because this handler asks for default drawing.
        e.DrawDefault = True

    End Sub

    Private Sub treDivisions_DrawNode(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs) Handles treDivisions.DrawNode
        ' Default drawing stays on unless a highlight below replaces it. With the tree unfocused
        ' and no player selected, nothing else is drawn.
        e.DrawDefault = True

        'If the tree is not focused and no player is selected, we don't need to draw anything.
        If treDivisions.Focused = False Then
            'are none of them selected?
            If Not lvwPlayers.SelectedItems.Count > 0 Then Exit Sub
        End If


        If treDivisions.Focused Then
            'highlight the selected node.
            If e.Node.IsSelected Then e.Graphics.FillRectangle(Brushes.AliceBlue, e.Bounds)
        Else
            'treeDivision is not focused and one or more players have been selected. 
            Dim SelectedPlayer = CType(lvwPlayers.SelectedItems(0).Tag, CompetitorRow)      'choose only the first selected player for listview
            Dim HighlightNode As Boolean = False
            If Not e.Node.Tag Is Nothing AndAlso e.Node.Tag.GetType Is GetType(Division) Then
                ' A collapsed division is highlighted when it holds the first selected player. An
                ' expanded one is not, since its player node carries the highlight instead.
                HighlightNode = CType(e.Node.Tag, Division).PlayerIDs.Contains(SelectedPlayer.ID) And Not e.Node.IsExpanded
            Else
                HighlightNode = e.Node.Tag Is SelectedPlayer
            End If
            If HighlightNode Then
                e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
                ' The highlighted text uses the list's font, not the tree's.
                e.Graphics.DrawString(e.Node.Text, lvwPlayers.Font, SystemBrushes.HighlightText, e.Bounds.Location)
                e.DrawDefault = False
            End If
        End If
    End Sub
#End Region

#Region "Context Menu With Columns on Players Listview"
    Private mContextMenuItem As ListViewItem
    Private Sub CompetitorContextMenuStrip_Opening(sender As Object, e As CancelEventArgs) Handles CompetitorContextMenuStrip.Opening
        Dim MousePos = lvwPlayers.PointToClient(MousePosition)
        Dim test = lvwPlayers.HitTest(MousePos)
        If MousePos.Y < 20 Then
            ' The menu is rebuilt on every opening. Near the top it lists the columns, with a tick
            ' for each visible one.
            CompetitorContextMenuStrip.Items.Clear()
            'mouse is anywhere in column header
            For Each c As ColumnHeader In lvwPlayers.Columns
                Dim Colum = New ToolStripMenuItem(c.Text)
                Colum.Checked = c.Width > 0
                Colum.Tag = c    'point to the column itself, so we can change width on the columns collection.
                ' Visible widths are saved in Tag so hiding and showing a column restores its
                ' width.
                If c.Width > 0 Then
                    'Store the width as a tag.
                    c.Tag = c.Width
                End If
                AddHandler Colum.Click, AddressOf mnuColumn_Click
                CompetitorContextMenuStrip.Items.Add(Colum)
            Next
            e.Cancel = False
            Exit Sub
        End If
        If test.Item Is Nothing Then
            ' A right-click on empty list space shows no menu.
            e.Cancel = True
            Exit Sub
        End If
        'MousePos is inside a player row now.
        CompetitorContextMenuStrip.Items.Clear()
        CompetitorContextMenuStrip.Items.Add(mnuEditCompetitor)
        mnuEditCompetitor.Visible = True
        ' The row under the cursor is remembered, since it can differ from the selection.
        mContextMenuItem = test.Item
        e.Cancel = False
    End Sub

    Private Sub mnuEditCompetitor_Click(sender As Object, e As EventArgs) Handles mnuEditCompetitor.Click
        EditPlayer(mContextMenuItem)
    End Sub

    Private Sub mnuColumn_Click(sender As Object, e As EventArgs)
        Dim c = CType(CType(sender, ToolStripMenuItem).Tag, ColumnHeader)
        If c.Width > 0 Then
            'Store the width as a tag.
            c.Tag = c.Width
            c.Width = 0
        Else
            ' A column hidden without a stored width comes back at 100. Otherwise Tag gives the
            ' width, and CInt also reads the designer's string Tags, so "50" becomes 50.
            If c.Tag Is Nothing Then
                c.Width = 100
            Else
                c.Width = CInt(c.Tag)
            End If
        End If
    End Sub


#End Region


End Class
