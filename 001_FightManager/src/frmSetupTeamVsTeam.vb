' Runs a three-step wizard that sets up a team-versus-team division: pick the two teams, assign
' individual competitors to each team, then edit the list of fights and their scores. Changing
' tabs calls that tab's Initialize routine, while Next and Finish first run the current tab's
' Validate routine. Fights are copied from the division into the in-memory mFights table, which
' feeds the grid through BindingSource1; edits to that table recompute weights, wins and points in
' mFights_ColumnChanged. Finish writes the rosters back, then creates, updates or deletes fights
' to match the table, renumbers them and tells the division it changed. mBracket, mTeamA and
' mTeamB carry state from one tab to the next.
Imports JudoTimer.Messaging

Public Class frmSetupTeamVsTeam
    ''' <summary>
    ''' Division being set up; Load switches its bracket type and Finish writes the results back to
    ''' it.
    ''' </summary>
    Private mDiv As Division
    ''' <summary>
    ''' Bracket of mDiv, cast in Load; it holds the two teams and the fight list that Finish
    ''' rebuilds.
    ''' </summary>
    Private mBracket As BracketTeamVsTeam
    ''' <summary>
    ''' Teams the player lists were last built for, so InitializeSelectPlayersTab can tell when the
    ''' team choice has changed and rebuild the lists.
    ''' </summary>
    Private mTeamA As Team
    Private mTeamB As Team
    ''' <summary>
    ''' Rows shown in dgvMatches, one per fight; WithEvents is what lets mFights_ColumnChanged react
    ''' to edits made in the grid.
    ''' </summary>
    Private WithEvents mFights As TournamentDB.FightViewDataTable

    Public Sub New(ByVal div As Division)
        MyBase.New()

        ' This call is required by the designer.
        mDiv = div
        InitializeComponent()

        ' The table is created here and only cleared and refilled later, so the grid's binding to
        ' this one instance holds for the life of the form.
        mFights = New TournamentDB.FightViewDataTable()
        ' Bound here, before the grid binds: Mono's grid maps its columns to the data only as it binds, so a
        ' source given later leaves them unbound. Unsorted: Mono's grid fails when setting the players moves a
        ' row of a view sorted by weight.
        BindingSource1.DataSource = mFights
        AddRowsAsTyped(dgvMatches, mFights)

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub frmSetupTeamVsTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the type first is what the cast on the next line relies on; CType throws if the
        ' bracket is not a BracketTeamVsTeam.
        mDiv.BracketType = JudoTimer.Messaging.Common.eBracketType.TeamVsTeam
        mBracket = CType(mDiv.Bracket, BracketTeamVsTeam)

        '
        '   Force the height of the banner control
        '
        If Not Me.DesignMode Then
            pnlBanner.Height = 59
        End If

        ' Maps each team's own competitor-record ID to the team; a duplicate ID leaves the last
        ' team with that ID in the map.
        Dim teams As New Dictionary(Of String, Team)
        For Each teamItem In Common.sManager.Teams
            cboTeamA.Items.Add(teamItem)
            cboTeamB.Items.Add(teamItem)
            teams.Item(teamItem.TeamCompetitorRecord.ID) = teamItem
        Next

        ' The first division player ID that names a team fills an empty TeamA, the next fills an
        ' empty TeamB, and any later matches are ignored.
        For Each competitorID In mDiv.PlayerIDs
            If teams.ContainsKey(competitorID) Then
                If mBracket.TeamA Is Nothing Then
                    mBracket.TeamA = teams(competitorID)
                ElseIf mBracket.TeamB Is Nothing Then
                    mBracket.TeamB = teams(competitorID)
                End If
            End If
        Next

        If mBracket.TeamA IsNot Nothing Then
            cboTeamA.SelectedItem = mBracket.TeamA
        End If

        If mBracket.TeamB IsNot Nothing Then
            cboTeamB.SelectedItem = mBracket.TeamB
        End If

        ' The change event in TabControl1_SelectedIndexChanged sets both navigation buttons again
        ' whenever the tab actually changes.
        btnPrev.Enabled = False

        ' Called directly because setting SelectedIndex to 0 while tab 0 is already shown raises
        ' no change event.
        InitializeSelectTeamsTab()

        ' Resumes at the furthest step that already validates. For example, a division that has
        ' fights, two distinct teams and a non-empty roster for each opens on the fights tab; with
        ' an empty roster it opens on the players tab.
        If mDiv.Fights.Count > 0 AndAlso ValidateSelectTeamsTab() Then
            InitializeSelectPlayersTab()
            If ValidateSelectPlayersTab() Then
                InitializeSelectFightsTab()
                TabControl1.SelectedIndex = 2
            Else
                TabControl1.SelectedIndex = 1
            End If
        Else
            TabControl1.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Runs on every tab change, including those from Prev, Next and Load, and rebuilds the new tab
    ''' from the current state.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        lblStepName.Text = TabControl1.SelectedTab.Text

        ' With three tabs, index 2 disables Next and enables Finish; index 0 disables Prev.
        btnNext.Enabled = TabControl1.SelectedIndex < TabControl1.TabCount - 1
        btnPrev.Enabled = TabControl1.SelectedIndex > 0

        btnFinish.Enabled = Not (btnNext.Enabled)
        Select Case TabControl1.SelectedIndex
            Case 0
                InitializeSelectTeamsTab()
            Case 1
                InitializeSelectPlayersTab()
            Case 2
                InitializeSelectFightsTab()
        End Select
        lblStepName.Text = TabControl1.SelectedTab.Text
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        ' Only the page being shown is validated; earlier pages were checked when Next left them.
        If ValidatePage(TabControl1.SelectedIndex) Then
            Finish()
            Me.Close()
        End If
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        TabControl1.SelectedIndex -= 1
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If ValidatePage(TabControl1.SelectedIndex) Then
            TabControl1.SelectedIndex += 1
        End If
    End Sub

    Private Function ValidatePage(ByVal page As Integer) As Boolean
        ' Clears every control's error first, so only the current page's errors remain visible.
        ErrorProvider1.Clear()

        Select Case page
            Case 0
                Return ValidateSelectTeamsTab()
            Case 1
                Return ValidateSelectPlayersTab()
            Case 2
                Return ValidateSelectFightsTab()
        End Select
        ' Any page index outside 0 to 2 passes without checks.
        Return True
    End Function

    Private Sub pnlBanner_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlBanner.Paint
        ' The gradient covers only the left half of the banner and fades from a fixed blue into
        ' the panel's own back color, which fills the whole panel first.
        Dim rect As New Rectangle(0, 0, pnlBanner.Width \ 2, pnlBanner.Height)
        Using backBrush As New SolidBrush(pnlBanner.BackColor)
            e.Graphics.FillRectangle(backBrush, pnlBanner.ClientRectangle)
        End Using
        Using gradientBrush As New Drawing2D.LinearGradientBrush(rect, Color.FromArgb(49, 59, 255), pnlBanner.BackColor, Drawing2D.LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(gradientBrush, rect)
        End Using

    End Sub

    '
    '   Tab 1: Select Teams
    '
    Private Sub InitializeSelectTeamsTab()
        ' Shows the bracket's current teams; assigning Nothing leaves a combo without a selection.
        cboTeamA.SelectedItem = mBracket.TeamA
        cboTeamB.SelectedItem = mBracket.TeamB
    End Sub
    Private Function ValidateSelectTeamsTab() As Boolean
        Dim isValid As Boolean = True
        ' Placed here: Mono scales the icons placed in InitializeComponent a second time with the form.
        ErrorProvider1.SetIconAlignment(cboTeamA, ErrorIconAlignment.MiddleLeft)
        ErrorProvider1.SetIconAlignment(cboTeamB, ErrorIconAlignment.MiddleLeft)
        If cboTeamA.SelectedItem Is Nothing Then
            '   must select a team a
            '
            isValid = False
            ErrorProvider1.SetError(cboTeamA, My.Resources.Error_MustSelectTeam)
        End If
        ' The sameness check runs only when B has a selection, and it compares by reference
        ' because both combos hold the same Team objects from sManager.Teams.
        If cboTeamB.SelectedItem Is Nothing Then
            '   must select a team b
            '
            isValid = False
            ErrorProvider1.SetError(cboTeamB, My.Resources.Error_MustSelectTeam)
        ElseIf cboTeamA.SelectedItem Is cboTeamB.SelectedItem Then
            '   teams cannot be the same
            '
            isValid = False
            ErrorProvider1.SetError(cboTeamA, My.Resources.Error_TeamsCannotBeSame)
            ErrorProvider1.SetError(cboTeamB, My.Resources.Error_TeamsCannotBeSame)
        End If

        Return isValid
    End Function

    '
    '   Tab 2:  Select Players
    '
    Private Sub InitializeSelectPlayersTab()
        ' Expects both combos to hold a team, which ValidateSelectTeamsTab confirms before Next
        ' leaves tab 0.
        Dim selectedTeamA As Team = CType(cboTeamA.SelectedItem, Team)
        Dim selectedTeamB As Team = CType(cboTeamB.SelectedItem, Team)
        ' A different team choice empties the lists so they are rebuilt for the chosen teams.
        If selectedTeamA IsNot mTeamA OrElse selectedTeamB IsNot mTeamB Then
            lstTeamA.Items.Clear()
            lstTeamB.Items.Clear()
            lstAvailableCompetitors.Items.Clear()
        End If
        mTeamA = selectedTeamA
        mTeamB = selectedTeamB

        ' The lists are filled only when all three are empty, that is, on first entry or after a
        ' team change cleared them; otherwise players the user has moved stay where they were when
        ' the tab is reopened.
        If lstAvailableCompetitors.Items.Count = 0 And lstTeamA.Items.Count = 0 And lstTeamB.Items.Count = 0 Then
            lstTeamA.Items.Clear()
            lstTeamB.Items.Clear()
            lstAvailableCompetitors.Items.Clear()

            ' Team entries are skipped. Each individual goes to team A's list if team A has them,
            ' otherwise to team B's if B has them, otherwise to the available list, so a player
            ' found in both teams lands on A.
            For Each player In Common.sManager.Players.Values
                If Not player.IsTeam Then
                    Dim item As New ListViewItem(Common.sManager.GetPlayerName(player.ID))
                    item.SubItems.Add(player.Club.ToString)
                    item.SubItems.Add(player.Weight.ToString)
                    item.SubItems.Add(player.Gender.ToString)
                    item.SubItems.Add(player.Age.ToString)
                    item.SubItems.Add(player.Rank.ToString)
                    ' The competitor row kept in Tag is what the fights tab and UpdateTeamPlayers
                    ' read back later.
                    item.Tag = player

                    If mTeamA.Competitors.ContainsKey(player.ID) Then
                        lstTeamA.Items.Add(item)
                    ElseIf mTeamB.Competitors.ContainsKey(player.ID) Then
                        lstTeamB.Items.Add(item)
                    Else
                        lstAvailableCompetitors.Items.Add(item)
                    End If
                End If
            Next player

        End If
        lblTeamA1.Text = mTeamA.TeamCompetitorRecord.LastName
        lblTeamB1.Text = mTeamB.TeamCompetitorRecord.LastName

    End Sub
    Private Function ValidateSelectPlayersTab() As Boolean
        Dim isValid As Boolean = True
        ' Clears only the two controls this check marks, so errors set by other tabs are not
        ' touched here.
        ErrorProvider1.SetError(lblTeamA1, "")
        ErrorProvider1.SetError(lstTeamB, "")
        ErrorProvider1.SetIconAlignment(lblTeamA1, ErrorIconAlignment.TopRight)
        ErrorProvider1.SetIconAlignment(lstTeamB, ErrorIconAlignment.TopLeft)

        If lstTeamA.Items.Count = 0 Then
            '   must add competitors to team
            '
            ErrorProvider1.SetError(lblTeamA1, My.Resources.Error_TeamMustHaveCompetitors)
            isValid = False
        End If
        If lstTeamB.Items.Count = 0 Then
            '   must add competitors to team
            '
            ErrorProvider1.SetError(lstTeamB, My.Resources.Error_TeamMustHaveCompetitors)
            isValid = False
        End If

        Return isValid
    End Function
    Private Sub btnAddToTeamA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddToTeamA.Click
        ' Each item is removed from the available list before it is added elsewhere, since a
        ' ListViewItem can belong to only one ListView at a time.
        For Each item As ListViewItem In lstAvailableCompetitors.SelectedItems
            item.Remove()
            lstTeamA.Items.Add(item)
        Next item
    End Sub

    Private Sub btnAddToTeamB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToTeamB.Click
        For Each item As ListViewItem In lstAvailableCompetitors.SelectedItems
            item.Remove()
            lstTeamB.Items.Add(item)
        Next item
    End Sub

    Private Sub btnRemoveFromTeamA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromTeamA.Click
        For Each item As ListViewItem In lstTeamA.SelectedItems
            item.Remove()
            lstAvailableCompetitors.Items.Add(item)
        Next item
    End Sub

    Private Sub btnRemoveFromTeamB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromTeamB.Click
        For Each item As ListViewItem In lstTeamB.SelectedItems
            item.Remove()
            lstAvailableCompetitors.Items.Add(item)
        Next item
    End Sub

    Private Sub lstAvailableCompetitors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAvailableCompetitors.SelectedIndexChanged
        ' Both add buttons follow the selection, so they can be used only while at least one
        ' available competitor is selected.
        btnAddToTeamA.Enabled = lstAvailableCompetitors.SelectedItems.Count > 0
        btnAddToTeamB.Enabled = lstAvailableCompetitors.SelectedItems.Count > 0
    End Sub
    Private Sub lstTeamA_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTeamA.SelectedIndexChanged
        btnRemoveFromTeamA.Enabled = lstTeamA.SelectedItems.Count > 0
    End Sub
    Private Sub lstTeamB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTeamB.SelectedIndexChanged
        btnRemoveFromTeamB.Enabled = lstTeamB.SelectedItems.Count > 0
    End Sub

    '
    '   Tab 3:  Select Fights
    '
    Private Sub InitializeSelectFightsTab()
        '
        '   Setup player A and player B combo box items
        '
        colPlayerA.Items.Clear()
        ' The player drop-downs offer only the competitors currently listed for each team on the
        ' players tab.
        For Each item As ListViewItem In lstTeamA.Items
            colPlayerA.Items.Add(CType(item.Tag, TournamentDB.CompetitorRow))
        Next item
        colPlayerA.Sorted = True
        ' Cells hold the competitor ID and display the full name; on Mono the editor and
        ' dgvMatches_CellFormatting take over these roles.
        colPlayerA.ValueMember = "ID"
        colPlayerA.DisplayMember = "FullName"

        colPlayerB.Items.Clear()
        For Each item As ListViewItem In lstTeamB.Items
            colPlayerB.Items.Add(CType(item.Tag, TournamentDB.CompetitorRow))
        Next item
        colPlayerB.Sorted = True
        colPlayerB.ValueMember = "ID"
        colPlayerB.DisplayMember = "FullName"

        ' Team totals are summed while the rows are built, then written to the total boxes at the
        ' end.
        Dim teamAWins As Integer = 0
        Dim teamBWins As Integer = 0
        Dim teamAPoints As Integer = 0
        Dim teamBPoints As Integer = 0

        ' The table is rebuilt from mDiv.Fights on every entry, so grid edits not yet applied by
        ' Finish are dropped when the tab is left and reopened.
        mFights.Clear()
        For Each fight In mDiv.Fights
            Dim row As TournamentDB.FightViewRow = mFights.NewFightViewRow()
            row.FightID = fight.ID
            row.PlayerA = fight.Player1ID
            ' Zero counts stay null so their cells show blank, as mFights_ColumnChanged also does
            ' after an edit.
            If fight.Player1Score.Ippon > 0 Then row.PlayerAIppon = fight.Player1Score.Ippon
            If fight.Player1Score.WazaAri > 0 Then row.PlayerAWazaAri = fight.Player1Score.WazaAri
            If fight.Player1Score.Yuko > 0 Then row.PlayerAYuko = fight.Player1Score.Yuko

            ' DetermineWinner's 1 or 2 names the winning side; any other value gives neither side
            ' a win.
            Dim winner = mDiv.Row.Rules.DetermineWinner(fight.Player1Score, fight.Player2Score)
            If winner = 1 Then
                row.PlayerAWin = 1
                ' Points are computed from the winner's side, its score first and the loser's
                ' second.
                row.PlayerAPoints = mBracket.ComputePoints(fight.Player1Score, fight.Player2Score)
                teamAWins += 1
                teamAPoints += row.PlayerAPoints
            End If

            row.PlayerB = fight.Player2ID
            If fight.Player2Score.Ippon > 0 Then row.PlayerBIppon = fight.Player2Score.Ippon
            If fight.Player2Score.WazaAri > 0 Then row.PlayerBWazaAri = fight.Player2Score.WazaAri
            If fight.Player2Score.Yuko > 0 Then row.PlayerBYuko = fight.Player2Score.Yuko
            If winner = 2 Then
                row.PlayerBWin = 1
                row.PlayerBPts = mBracket.ComputePoints(fight.Player2Score, fight.Player1Score)
                teamBWins += 1
                teamBPoints += row.PlayerBPts
            End If

            ' When both scores have YuseiGachi status, each side gets one point in its row and in
            ' its team total.
            If fight.Player1Score.Status = Score.eStatus.YuseiGachi And fight.Player2Score.Status = Score.eStatus.YuseiGachi Then
                row.PlayerAPoints = 1
                row.PlayerBPts = 1
                teamAPoints += 1
                teamBPoints += 1
            End If

            Try
                Dim player1 As TournamentDB.CompetitorRow = Common.sManager.Players(fight.Player1ID)
                Dim player2 As TournamentDB.CompetitorRow = Common.sManager.Players(fight.Player2ID)

                ' The average weight of the two players is shown to one decimal; 60 and 66 give
                ' "63.0" in the current culture's number format.
                row.Weight = ((player1.Weight + player2.Weight) / 2).ToString("N1")
            Catch ex As Exception
                ' A failed lookup, such as an ID missing from Players, is audited and leaves the
                ' weight blank without stopping the other rows.
                JudoTimer.Messaging.Common.WriteAudit(ex)
                row.SetWeightNull()
            End Try

            mFights.AddFightViewRow(row)
        Next
        ' Sorting is switched on here, after the rows are loaded.
        colWeight.SortMode = DataGridViewColumnSortMode.Automatic

        MoveTotalTextBoxes()

        lblTeamA2.Text = mTeamA.TeamCompetitorRecord.LastName
        lblTeamB2.Text = mTeamB.TeamCompetitorRecord.LastName
        txtTeamAPoints.Text = teamAPoints.ToString
        txtTeamBPoints.Text = teamBPoints.ToString
        txtTeamAWins.Text = teamAWins.ToString
        txtTeamBWins.Text = teamBWins.ToString
    End Sub
    Private Function ValidateSelectFightsTab() As Boolean
        '   Check the datagridview for errors
        '
        Dim isValid As Boolean = True
        ' Rows without a bound DataRowView are skipped. Every other row needs two non-empty player
        ' IDs, and any failing row shows its message through the row's error text.
        For Each row As DataGridViewRow In dgvMatches.Rows
            Dim rowview As DataRowView = CType(row.DataBoundItem, DataRowView)
            If rowview IsNot Nothing Then
                Dim fightRow As TournamentDB.FightViewRow = CType(rowview.Row, TournamentDB.FightViewRow)
                ' Under Mono a drop-down closed without a pick leaves its player empty rather than null.
                If fightRow.IsPlayerANull OrElse fightRow.IsPlayerBNull OrElse fightRow.PlayerA = "" OrElse fightRow.PlayerB = "" Then
                    row.ErrorText = "Match needs two competitors"
                    isValid = False
                Else
                    row.ErrorText = ""
                End If
            End If
        Next row
        Return isValid
    End Function

    ''' <summary>
    ''' Builds two lines, weight and age on the first and rank and gender on the second, with labels
    ''' taken from resources. When Rank is null or empty, RankGeneralDescription stands in for it.
    ''' </summary>
    Private Function GetPlayerStats(ByVal player As TournamentDB.CompetitorRow) As String
        Dim builder As New Text.StringBuilder
        builder.AppendLine(My.Resources.Weight & ": " & player.Weight & "    " & My.Resources.Age & ": " & player.Age)
        If player.IsRankNull OrElse String.IsNullOrEmpty(player.Rank) Then
            builder.Append(My.Resources.Rank & ": " & player.RankGeneralDescription)
        Else
            builder.Append(My.Resources.Rank & ": " & player.Rank)
        End If
        builder.Append("    " & My.Resources.Gender & ": " & player.Gender.ToString)

        Return builder.ToString
    End Function

    Private Sub dgvMatches_CellToolTipTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellToolTipTextNeededEventArgs) Handles dgvMatches.CellToolTipTextNeeded
        Try
            ' Index -1 is the header row; anything past RowCount is out of range and gets no
            ' tooltip.
            If e.RowIndex = -1 Or e.RowIndex > dgvMatches.RowCount - 1 Then
                Exit Sub
            End If

            Dim row As DataGridViewRow = dgvMatches.Rows(e.RowIndex)
            Dim rowview As DataRowView = CType(row.DataBoundItem, DataRowView)
            If rowview Is Nothing Then Exit Sub
            Dim fightRow As TournamentDB.FightViewRow = CType(rowview.Row, TournamentDB.FightViewRow)

            ' Player cells show that player's stats; the weight cell shows the absolute weight
            ' difference, so 60 against 66 gives 6.
            If (e.ColumnIndex = colPlayerA.Index) AndAlso (Not fightRow.IsPlayerANull) Then
                e.ToolTipText = GetPlayerStats(Common.sManager.Players(fightRow.PlayerA))
            ElseIf (e.ColumnIndex = colPlayerB.Index) AndAlso (Not fightRow.IsPlayerBNull) Then
                e.ToolTipText = GetPlayerStats(Common.sManager.Players(fightRow.PlayerB))
            ElseIf (e.ColumnIndex = colWeight.Index) AndAlso (Not fightRow.IsPlayerANull) AndAlso (Not fightRow.IsPlayerBNull) Then
                e.ToolTipText = String.Format(My.Resources.WeightDifference & ": {0}", Math.Abs(Common.sManager.Players(fightRow.PlayerA).Weight - Common.sManager.Players(fightRow.PlayerB).Weight))
            End If

        Catch ex As Exception
            ' A lookup failure, such as an unknown player ID, is audited and simply leaves the
            ' tooltip empty.
            JudoTimer.Messaging.Common.WriteAudit(ex)
        End Try
    End Sub


    Private Sub dgvMatches_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvMatches.EditingControlShowing
        ' Only player drop-downs are changed; other editors keep the grid's defaults.
        If e.Control.GetType Is GetType(DataGridViewComboBoxEditingControl) Then
            Dim ctrl As DataGridViewComboBoxEditingControl = CType(e.Control, DataGridViewComboBoxEditingControl)
            ctrl.DrawMode = DrawMode.OwnerDrawVariable
            ' Mono sizes the open list of items of varying height from MaxDropDownItems and ItemHeight, not from
            ' DropDownHeight: so up to five items of 40 px are shown, with a scroll bar past five.
            ctrl.MaxDropDownItems = 5
            ctrl.ItemHeight = 40
            ' Example: 3 players give a 120 px list, while 8 players stop at 200 px.
            ctrl.DropDownHeight = Math.Min(5, ctrl.Items.Count) * 40
            ' Mono's combo cell ignores the column's DisplayMember and ValueMember: the cell keeps the editor's
            ' text, so that text is the player's ID (the list draws the names), and the editor starts on the
            ' cell's player.
            ctrl.DisplayMember = "ID"
            ' Picks the first row whose ID equals the cell's value, or Nothing when the cell is
            ' empty or holds an unknown ID.
            ctrl.SelectedItem = ctrl.Items.Cast(Of TournamentDB.CompetitorRow).FirstOrDefault(Function(p) p.ID.Equals(dgvMatches.CurrentCell.Value))
            ' The grid reuses one editing control across edits, so the handlers are removed before
            ' being added again; otherwise each edit would attach a further copy.
            RemoveHandler ctrl.MeasureItem, AddressOf EditCtrl_MeasureItem
            RemoveHandler ctrl.DrawItem, AddressOf EditCtrl_DrawItem
            AddHandler ctrl.MeasureItem, AddressOf EditCtrl_MeasureItem
            AddHandler ctrl.DrawItem, AddressOf EditCtrl_DrawItem
        End If
    End Sub
    ''' <summary>
    ''' Height is the name's height plus the stats block at 80% font size plus 2 px. Width is the
    ''' wider of the name and the stats indented by 20 px. This layout must match EditCtrl_DrawItem.
    ''' </summary>
    Private Sub EditCtrl_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs)
        Dim ctrl As DataGridViewComboBoxEditingControl = CType(sender, DataGridViewComboBoxEditingControl)
        ' Indexes outside the item list keep the default size.
        If (e.Index < 0) Or (e.Index > ctrl.Items.Count - 1) Then Exit Sub

        Dim player As TournamentDB.CompetitorRow = CType(ctrl.Items(e.Index), TournamentDB.CompetitorRow)
        Dim sz As SizeF = e.Graphics.MeasureString(player.FullName, ctrl.Font)
        e.ItemHeight = sz.Height
        e.ItemWidth = sz.Width

        Using statsFont As New Font(ctrl.Font.FontFamily, ctrl.Font.Size * 0.8, FontStyle.Regular, ctrl.Font.Unit)
            sz = e.Graphics.MeasureString(GetPlayerStats(player), statsFont)
            e.ItemHeight += sz.Height + 2
            e.ItemWidth = Math.Max(e.ItemWidth, sz.Width + 20)
        End Using
    End Sub
    ''' <summary>
    ''' Draws the name at the top left and the stats 20 px in, just below the name, matching the
    ''' space EditCtrl_MeasureItem reserved.
    ''' </summary>
    Private Sub EditCtrl_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Dim ctrl As DataGridViewComboBoxEditingControl = CType(sender, DataGridViewComboBoxEditingControl)
        If (e.Index < 0) Or (e.Index > ctrl.Items.Count - 1) Then Exit Sub

        Dim player As TournamentDB.CompetitorRow = CType(ctrl.Items(e.Index), TournamentDB.CompetitorRow)
        Dim sz As SizeF = e.Graphics.MeasureString(player.FullName, ctrl.Font)

        Using foreBrush As New SolidBrush(e.ForeColor)
            Using backBrush As New SolidBrush(e.BackColor)
                ' Filling with the event's back color makes the selected item show its highlight.
                e.Graphics.FillRectangle(backBrush, e.Bounds)
                e.Graphics.DrawString(player.FullName, ctrl.Font, foreBrush, e.Bounds.Left, e.Bounds.Top)

                Using statsFont As New Font(ctrl.Font.FontFamily, ctrl.Font.Size * 0.8, FontStyle.Regular, ctrl.Font.Unit)
                    e.Graphics.DrawString(GetPlayerStats(player), statsFont, foreBrush, e.Bounds.Left + 20, e.Bounds.Top + sz.Height)
                End Using
            End Using
        End Using
    End Sub
    Private Sub dgvMatches_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvMatches.CellFormatting
        ' Mono's combo cell shows the player's ID that it holds; the grid shows the player's name.
        If (e.ColumnIndex = colPlayerA.Index Or e.ColumnIndex = colPlayerB.Index) AndAlso TypeOf e.Value Is String AndAlso Common.sManager.Players.ContainsKey(CStr(e.Value)) Then
            e.Value = Common.sManager.Players(CStr(e.Value)).FullName
            e.FormattingApplied = True
        End If
    End Sub
    Private Sub dgvMatches_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvMatches.CellValidating
    End Sub
    Private Sub dgvMatches_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMatches.CellValueChanged
    End Sub

    ''' <summary>
    ''' Fires after any column of any row is set, including sets made inside this handler; the score
    ''' cases below set a zero back to null, which re-enters the handler once with a null value that
    ''' ends the chain.
    ''' </summary>
    Private Sub mFights_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles mFights.ColumnChanged
        Dim fightView As TournamentDB.FightViewRow = CType(e.Row, TournamentDB.FightViewRow)

        Select Case e.Column.ColumnName
            Case "PlayerA", "PlayerB"
                '
                '   PlayerA change does not change another row
                '
                Try
                    ' The weight is recalculated only when both players are set and known, and is
                    ' blanked otherwise, so changing one player changes only this row.
                    If Not (fightView.IsPlayerANull) AndAlso Not (fightView.IsPlayerBNull) AndAlso
                            Common.sManager.Players.ContainsKey(fightView.PlayerA) AndAlso Common.sManager.Players.ContainsKey(fightView.PlayerB) Then
                        Dim player1 As TournamentDB.CompetitorRow = Common.sManager.Players(fightView.PlayerA)
                        Dim player2 As TournamentDB.CompetitorRow = Common.sManager.Players(fightView.PlayerB)

                        fightView.Weight = ((player1.Weight + player2.Weight) / 2).ToString("N1")
                    Else
                        fightView.SetWeightNull()
                    End If
                Catch ex As Exception
                    JudoTimer.Messaging.Common.WriteAudit(ex)
                    fightView.SetWeightNull()
                End Try

            Case "PlayerAYuko", _
                 "PlayerAWazaAri", _
                 "PlayerAIppon", _
                 "PlayerBYuko", _
                 "PlayerBWazaAri", _
                 "PlayerBIppon"
                ' Two scratch score rows hold this fight's counts for DetermineWinner and
                ' ComputePoints; they are created but never added to the table.
                Dim score1 As TournamentDB.ScoreRow = Common.sManager.DB.Score.NewScoreRow()
                Dim score2 As TournamentDB.ScoreRow = Common.sManager.DB.Score.NewScoreRow()

                ' A count of zero is copied into the scratch score and then set back to null, so
                ' the cell shows blank as in InitializeSelectFightsTab.
                If Not (fightView.IsPlayerAIpponNull) Then
                    score1.Ippon = fightView.PlayerAIppon
                    If fightView.PlayerAIppon = 0 Then
                        fightView.SetPlayerAIpponNull()
                    End If
                End If
                If Not (fightView.IsPlayerAWazaAriNull) Then
                    score1.WazaAri = fightView.PlayerAWazaAri
                    If fightView.PlayerAWazaAri = 0 Then
                        fightView.SetPlayerAWazaAriNull()
                    End If
                End If
                If Not (fightView.IsPlayerAYukoNull) Then
                    score1.Yuko = fightView.PlayerAYuko
                    If fightView.PlayerAYuko = 0 Then
                        fightView.SetPlayerAYukoNull()
                    End If
                End If

                If Not (fightView.IsPlayerBIpponNull) Then
                    score2.Ippon = fightView.PlayerBIppon
                    If fightView.PlayerBIppon = 0 Then
                        fightView.SetPlayerBIpponNull()
                    End If
                End If
                If Not (fightView.IsPlayerBWazaAriNull) Then
                    score2.WazaAri = fightView.PlayerBWazaAri
                    If fightView.PlayerBWazaAri = 0 Then
                        fightView.SetPlayerBWazaAriNull()
                    End If
                End If
                If Not (fightView.IsPlayerBYukoNull) Then
                    score2.Yuko = fightView.PlayerBYuko
                    If fightView.PlayerBYuko = 0 Then
                        fightView.SetPlayerBYukoNull()
                    End If
                End If

                ' Both sides' win and points are cleared before the winner is decided, so a
                ' previous result never survives an edit.
                fightView.SetPlayerBWinNull()
                fightView.SetPlayerBPtsNull()
                fightView.SetPlayerAWinNull()
                fightView.SetPlayerAPointsNull()
                Dim winner = mDiv.Row.Rules.DetermineWinner(score1, score2)
                If winner = 1 Then
                    fightView.PlayerAWin = 1
                    fightView.PlayerAPoints = mBracket.ComputePoints(score1, score2)
                    fightView.SetPlayerBWinNull()
                    fightView.SetPlayerBPtsNull()
                ElseIf winner = 2 Then
                    fightView.PlayerBWin = 1
                    fightView.PlayerBPts = mBracket.ComputePoints(score2, score1)
                    fightView.SetPlayerAWinNull()
                    fightView.SetPlayerAPointsNull()
                ElseIf Not score1.HasNoScore Then
                    fightView.PlayerAPoints = 1
                    fightView.PlayerBPts = 1
                Else
                    fightView.SetPlayerBWinNull()
                    fightView.SetPlayerBPtsNull()
                    fightView.SetPlayerAWinNull()
                    fightView.SetPlayerAPointsNull()
                End If


                ' Totals are summed again over every row rather than adjusted, so they always
                ' match the table. A row counts as a win for a side whenever its win cell is not
                ' null.
                Dim numWinsA As Integer = 0
                Dim numWinsB As Integer = 0
                Dim numPointsA As Integer = 0
                Dim numPointsB As Integer = 0
                For Each fightView In mFights
                    If Not (fightView.IsPlayerAWinNull) Then
                        numWinsA += 1
                    End If
                    If Not (fightView.IsPlayerBWinNull) Then
                        numWinsB += 1
                    End If
                    If Not (fightView.IsPlayerAPointsNull) Then
                        numPointsA += fightView.PlayerAPoints
                    End If
                    If Not (fightView.IsPlayerBPtsNull) Then
                        numPointsB += fightView.PlayerBPts
                    End If
                Next

                txtTeamAWins.Text = numWinsA.ToString
                txtTeamBWins.Text = numWinsB.ToString
                txtTeamAPoints.Text = numPointsA.ToString
                txtTeamBPoints.Text = numPointsB.ToString
        End Select
    End Sub

    Private Sub dgvMatches_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMatches.Resize
        ' Keeps the total boxes lined up with their columns when the grid changes size.
        MoveTotalTextBoxes()
    End Sub
    '
    '   Align the Total Win/Point Data Entry boxes with the appropriate columns
    '   in the datagridview
    '
    Private Sub MoveTotalTextBoxes()
        ' Skipped until the grid has columns, since the column rectangles would mean nothing
        ' before then.
        If dgvMatches.ColumnCount <> 0 Then
            ' GetColumnDisplayRectangle is relative to the grid, so the grid's Left is added to
            ' get form coordinates. A column that is not displayed gives an empty rectangle, which
            ' puts its box at the grid's left edge.
            txtTeamAWins.Left = dgvMatches.Left + dgvMatches.GetColumnDisplayRectangle(colWinsA.Index, False).Left
            txtTeamAPoints.Left = dgvMatches.Left + dgvMatches.GetColumnDisplayRectangle(colPointsA.Index, False).Left
            txtTeamBWins.Left = dgvMatches.Left + dgvMatches.GetColumnDisplayRectangle(colWinB.Index, False).Left
            txtTeamBPoints.Left = dgvMatches.Left + dgvMatches.GetColumnDisplayRectangle(colPointsB.Index, False).Left

            lblTeamA2.Left = dgvMatches.Left + dgvMatches.GetColumnDisplayRectangle(colPlayerA.Index, False).Left
            lblTeamB2.Left = dgvMatches.Left + dgvMatches.GetColumnDisplayRectangle(colPlayerB.Index, False).Left
        End If
    End Sub

    ''' <summary>
    ''' Writes the wizard's state back in this order: team rosters, then fights, then fight numbers,
    ''' then the division's player list, and finally the change event.
    ''' </summary>
    Private Sub Finish()
        '
        '   Update Team Players
        '
        UpdateTeamPlayers(mTeamA, lstTeamA)
        UpdateTeamPlayers(mTeamB, lstTeamB)

        '
        '   Manage fight records
        '
        Dim fight As TournamentDB.FightRow
        ' Starts with every fight the bracket has; each one a view row still claims is taken out,
        ' and those left are deleted below.
        Dim fights As New Dictionary(Of String, TournamentDB.FightRow)
        For Each fight In mBracket.Fights
            fights.Item(fight.ID) = fight
        Next
        For Each row In mFights
            ' A row missing either player is skipped, so its fight stays in the map and is
            ' deleted; a row with no FightID and a missing player is simply dropped.
            If Not (row.IsPlayerANull) AndAlso Not (row.IsPlayerBNull) Then
                If Not (row.IsFightIDNull) AndAlso Not String.IsNullOrEmpty(row.FightID) Then
                    '
                    '   Existing Fight
                    '
                    If fights.ContainsKey(row.FightID) Then fights.Remove(row.FightID)
                    ' The fight is looked up again through the manager by ID rather than taken
                    ' from the map.
                    fight = Common.sManager.FindFight(row.FightID)
                    UpdateFightRow(fight, row)
                Else
                    '
                    '   New Fight
                    '
                    fight = Common.sManager.NewFight(mDiv.ID)
                    UpdateFightRow(fight, row)
                    mBracket.AddFight(fight)
                End If
            End If
        Next row
        '
        '   fights not related to existing view row must be removed
        '
        For Each fight In fights.Values
            mBracket.RemoveFight(fight)
            fight.Delete()
        Next

        ' Fights are numbered from 1 in bracket order after all additions and removals, so the
        ' numbers have no gaps.
        Dim fightIndex As Integer = 1
        For Each fight In mBracket.Fights
            fight.Index = fightIndex
            fightIndex += 1
        Next
        '
        '   Update the competitors list
        '
        mDiv.UpdatePlayerList(mBracket)

        ' The change event is raised only when the division's row belongs to a table.
        If mDiv.Row.RowState <> DataRowState.Detached Then
            mDiv.RaiseChangedEvent(mBracket)
        End If
    End Sub
    ''' <summary>
    ''' Copies players and scores from the view row to the fight, with a null score cell written as
    ''' 0. A fight on the mat keeps its status; any other fight is reset when it lacks a player or
    ''' has no score on either side, and is ended otherwise.
    ''' </summary>
    Private Sub UpdateFightRow(ByVal fight As TournamentDB.FightRow, ByVal fightView As TournamentDB.FightViewRow)
        If fightView.IsPlayerANull Then
            fight.SetPlayer1IDNull()
        Else
            fight.Player1ID = fightView.PlayerA

            If fightView.IsPlayerAIpponNull Then
                fight.Player1Score.Ippon = 0
            Else
                fight.Player1Score.Ippon = fightView.PlayerAIppon
            End If
            If fightView.IsPlayerAWazaAriNull Then
                fight.Player1Score.WazaAri = 0
            Else
                fight.Player1Score.WazaAri = fightView.PlayerAWazaAri
            End If
            If fightView.IsPlayerAYukoNull Then
                fight.Player1Score.Yuko = 0
            Else
                fight.Player1Score.Yuko = fightView.PlayerAYuko
            End If
        End If

        If fightView.IsPlayerBNull Then
            fight.SetPlayer2IDNull()
        Else
            fight.Player2ID = fightView.PlayerB

            If fightView.IsPlayerBIpponNull Then
                fight.Player2Score.Ippon = 0
            Else
                fight.Player2Score.Ippon = fightView.PlayerBIppon
            End If
            If fightView.IsPlayerBWazaAriNull Then
                fight.Player2Score.WazaAri = 0
            Else
                fight.Player2Score.WazaAri = fightView.PlayerBWazaAri
            End If
            If fightView.IsPlayerBYukoNull Then
                fight.Player2Score.Yuko = 0
            Else
                fight.Player2Score.Yuko = fightView.PlayerBYuko
            End If
        End If

        If Not fight.Status = TournamentDB.FightRow.eStatus.OnTheMat Then
            If fight.IsPlayer1IDNull OrElse _
                fight.IsPlayer2IDNull OrElse _
                (fight.Player1Score.HasNoScore AndAlso
                fight.Player2Score.HasNoScore) Then
                '
                '   mFights does not contain a valid fight
                '
                Common.sManager.ResetFight(fight)
            Else
                Common.sManager.EndFight(fight, False)
            End If
        End If

    End Sub


    Private Sub UpdateTeamPlayers(ByVal theTeam As Team, ByVal lst As ListView)
        ' The bracket's teams are set from the combos on each call, so both calls from Finish
        ' leave the same pair.
        mBracket.TeamA = CType(cboTeamA.SelectedItem, Team)
        mBracket.TeamB = CType(cboTeamB.SelectedItem, Team)

        '
        '   Determine player's who are no longer on the team
        '
        Dim current As New Dictionary(Of String, TournamentDB.CompetitorRow)

        Dim player As TournamentDB.CompetitorRow
        For Each item As ListViewItem In lst.Items
            player = CType(item.Tag, TournamentDB.CompetitorRow)
            ' Players in the list who are not yet on the team are added first; current collects
            ' every listed ID for the removal pass.
            If Not theTeam.Competitors.ContainsKey(player.ID) Then theTeam.AddCompetitor(player)
            current.Item(player.ID) = player
        Next item
        '
        '   Build list of competitor that where in Team A but not longer are
        '
        Dim removed As New List(Of TournamentDB.CompetitorRow)
        For Each playerID In theTeam.Competitors.Keys
            If Not current.ContainsKey(playerID) Then
                removed.Add(theTeam.Competitors.Item(playerID))
            End If
        Next

        For Each player In removed
            theTeam.RemoveCompetitor(player)
        Next player

    End Sub

End Class
