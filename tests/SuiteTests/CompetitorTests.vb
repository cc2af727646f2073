Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

Public Class CompetitorTests

    ''' <summary>A new tournament, and the competitors window that frmMain shows first.</summary>
    Private Shared Function NewCompetitorsForm() As frmCompetitors
        ' Resets the shared sRules, sManager, sWeightClasses and sRankClasses before the form is
        ' built, so each test starts from a new Manager and not from the state an earlier test
        ' left behind.
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        sManager = New Manager(True)
        sWeightClasses = New List(Of String) From {"Light", "Open"}
        sRankClasses = New List(Of String) From {"Novice"}
        ' The window is shown without being modal. It therefore has no message loop of its own,
        ' and WithDialogs, which only counts modal forms, never answers it.
        Dim frm As New frmCompetitors
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Runs action; every modal dialog it opens meanwhile is handed once to answer, which closes it. A dialog is answered
    ''' only once it runs its own message loop (Mono pumps messages, and so ticks the timer, while it shows the dialog).
    ''' </summary>
    Private Shared Sub WithDialogs(action As Action, answer As Action(Of Form))
        ' The timer keeps ticking while an answered dialog stays open, for example after a refused
        ' OK or while a delayed timer waits. This set makes sure each Form instance is handed to
        ' answer at most once.
        Dim answered As New HashSet(Of Form)
        ' A Windows Forms timer ticks only while messages are pumped. The Using block disposes it
        ' when action returns, so it cannot answer dialogs opened by a later call.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' Each modal dialog runs a nested loop, so the stack holds one
                                   ' RunLoop frame per open dialog. For example, if the editor
                                   ' opens a club dialog, two frames and two visible modal forms
                                   ' match. A dialog that is visible but has not yet entered its
                                   ' loop gives a mismatch, and that tick is skipped.
                                   Dim loops = New Diagnostics.StackTrace().GetFrames().Count(Function(f) f.GetMethod().Name = "RunLoop")
                                   ' modal.Last is taken as the newest dialog, the one whose loop
                                   ' is innermost.
                                   Dim modal = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList
                                   ' BeginInvoke runs answer from the dialog's own loop after Tick
                                   ' returns. Any modal dialog that answer opens in turn therefore
                                   ' nests inside that dialog rather than inside the timer
                                   ' handler. answered.Add returns False for a form that was
                                   ' already handed over.
                                   If modal.Count > 0 AndAlso loops = modal.Count AndAlso answered.Add(modal.Last) Then modal.Last.BeginInvoke(Sub() answer(modal.Last))
                               End Sub
            ' Started before action, because action blocks for as long as the dialogs it opens
            ' stay open.
            t.Start()
            action()
        End Using
    End Sub

    Private Shared Function Listed(frm As frmCompetitors) As String
        ' One entry per row in display order: the item text, a space, then sub-item 1, joined by
        ' ";". For example, "Tanaka Yuki;Tanaka Aiko". An empty list gives "".
        Return String.Join(";", frm.lvwPlayers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))
    End Function

    <Fact> Public Sub CompetitorAddedWithANewClubIsListed()
        Dim frm = NewCompetitorsForm()
        Dim clubDialogs = 0
        ' The club dialog opens from inside the editor's OK click. Its loop nests two deep, so it
        ' is answered while the editor's PerformClick is still blocked.
        WithDialogs(AddressOf frm.btnAddPlayer.PerformClick,
                    Sub(dlg)
                        If TypeOf dlg Is frmClubData Then
                            clubDialogs += 1
                            DirectCast(dlg, frmClubData).txtCity.Text = "Tokyo"
                            ' Only the first club dialog is confirmed. Any later one is closed
                            ' without OK but still counted, so the assertion on clubDialogs
                            ' catches a second request for the same club.
                            If clubDialogs = 1 Then DirectCast(dlg, frmClubData).btnOK.PerformClick() Else dlg.Close()
                        ElseIf TypeOf dlg Is frmEditCompetitor Then
                            Dim ed = DirectCast(dlg, frmEditCompetitor)
                            ' Enter multiple: the new club is asked for with the first competitor only.
                            ed.btnEnterMultiple.Checked = True
                            ' With Enter multiple checked, each OK saves one competitor and keeps
                            ' the editor open. Cancel afterwards closes it.
                            For Each first In {"Yuki", "Aiko"}
                                ed.txtLastName.Text = "Tanaka"
                                ed.txtFirstName.Text = first
                                ed.txtAge.Text = "24"
                                ed.txtWeight.Text = "70"
                                ed.cboGender.SelectedIndex = 0
                                ' Only Yuki's entry types the club. Aiko's entry keeps whatever
                                ' the club box holds after Yuki is saved.
                                If first = "Yuki" Then ed.cboClub.Text = "Kodokan"
                                ed.btnOK.PerformClick()
                            Next
                            ed.btnCancel.PerformClick()
                        End If
                    End Sub)
        Assert.Equal("Tanaka Yuki;Tanaka Aiko", Listed(frm))
        Dim c = sManager.DB.Competitor.First
        ' The first competitor's club row must carry both the name typed in the editor and the
        ' city typed in the club dialog.
        Assert.Equal("Kodokan Tokyo 24 70", String.Join(" ", c.ClubDataRow.Club, c.ClubDataRow.City, c.Age, c.Weight))
        Assert.Equal(1, clubDialogs)
        frm.Close()
    End Sub

    <Fact> Public Sub TeamWithOnlyAClubIsAddedUnderTheClubsName()
        Dim frm = NewCompetitorsForm()
        Dim club = sManager.DB.ClubData.NewClubDataRow
        club.Club = "Kodokan"
        sManager.DB.ClubData.AddClubDataRow(club)
        WithDialogs(AddressOf frm.btnAddPlayer.PerformClick,
                    Sub(dlg)
                        Dim ed = DirectCast(dlg, frmEditCompetitor)
                        ed.btnEnterMultiple.Checked = True
                        ed.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Team
                        ed.cboClub.SelectedItem = club
                        ed.btnOK.PerformClick()
                        ed.btnCancel.PerformClick()
                    End Sub)
        ' A team entered with only a club is listed with the club's name as its item text and an
        ' empty sub-item, which gives the trailing space.
        Assert.Equal("Kodokan ", Listed(frm))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Adds a competitor straight through the Manager, with no dialog.
    ''' </summary>
    Private Shared Function AddCompetitor(first As String, last As String, Optional isTeam As Boolean = False) As TournamentDB.CompetitorRow
        Dim c = sManager.NewCompetitor()
        c.FirstName = first
        c.LastName = last
        c.Age = 20
        ' Players.Count is read before AddPlayer, so weights run 70, 71, 72 and so on in the order
        ' of adding.
        c.Weight = 70 + sManager.Players.Count
        c.Gender = JudoTimer.Messaging.Common.eGender.Male
        c.IsTeam = isTeam
        sManager.AddPlayer(c)
        Return c
    End Function

    ''' <summary>A division holding the named new competitors, added through the competitors window's Add division.</summary>
    Private Shared Function AddDivision(frm As frmCompetitors, description As String, ParamArray names As String()) As Division
        ' The dialog is answered with a description only.
        WithDialogs(AddressOf frm.btnAddDivision.PerformClick,
                    Sub(dlg)
                        DirectCast(dlg, frmEditDivision).txtDesc.Text = description
                        DirectCast(dlg, frmEditDivision).btnOK.PerformClick()
                    End Sub)
        ' Single throws if no division, or more than one, has this description. Descriptions
        ' within one test must therefore differ.
        Dim div = sManager.Divisions.Values.Single(Function(d) d.Description = description)
        For Each name In names
            ' Passing the current count as the index appends, so the division holds the names in
            ' the order given.
            div.AddPlayerID(div.PlayerIDs.Count, AddCompetitor(name, "X").ID)
        Next
        Return div
    End Function

    Private Shared Function DivisionNode(frm As frmCompetitors, div As Division) As TreeNode
        ' The division's node is found by reference through its Tag. It must be a top-level node.
        Return frm.treDivisions.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag Is div)
    End Function

    Private Shared Function Members(frm As frmCompetitors, div As Division) As String
        ' Joins the first names in the tree under the division, then "/" and the first names in
        ' PlayerIDs order. One assertion thus checks that the view and the model agree.
        Return String.Join(",", DivisionNode(frm, div).Nodes.Cast(Of TreeNode).Select(Function(n) CType(n.Tag, TournamentDB.CompetitorRow).FirstName)) & "/" &
               String.Join(",", div.PlayerIDs.Select(Function(id) sManager.Players(id).FirstName))
    End Function

    <Fact> Public Sub CompetitorEditedThenDeletedFromTheList()
        Dim frm = NewCompetitorsForm()
        Dim c = AddCompetitor("Ann", "Abe")
        ' Edit and Delete act on the selected item, so a selection is made first.
        frm.lvwPlayers.Items(0).Selected = True
        ' An edit refused for its age and then cancelled leaves the competitor as it was.
        WithDialogs(AddressOf frm.btnEditPlayer.PerformClick,
                    Sub(dlg)
                        Dim ed = DirectCast(dlg, frmEditCompetitor)
                        ed.txtLastName.Text = "Zed"
                        ' A non-numeric age makes OK refuse to save. Cancel then closes the
                        ' editor, and the typed last name must not reach the row.
                        ed.txtAge.Text = "x"
                        ed.btnOK.PerformClick()
                        ed.btnCancel.PerformClick()
                    End Sub)
        Assert.Equal("Abe Ann/Abe", Listed(frm) & "/" & c.LastName)
        WithDialogs(AddressOf frm.btnEditPlayer.PerformClick,
                    Sub(dlg)
                        DirectCast(dlg, frmEditCompetitor).txtFirstName.Text = "Anna"
                        DirectCast(dlg, frmEditCompetitor).btnOK.PerformClick()
                    End Sub)
        Assert.Equal("Abe Anna", Listed(frm))
        ' Setting DialogResult on a modal form closes it with that result, and OK confirms the
        ' delete.
        WithDialogs(AddressOf frm.btnDeletePlayer.PerformClick, Sub(dlg) dlg.DialogResult = DialogResult.OK)
        Assert.Equal("", Listed(frm))
        Assert.Equal(0, sManager.Players.Count)
        frm.Close()
    End Sub

    <Fact> Public Sub PhotoFromAFileAndFromTheWebcamAreKept()
        Dim frm = NewCompetitorsForm()
        ' Writes a blank 30 by 40 PNG to the temp folder as the photo file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "fma-photo.png")
        Using bmp As New Bitmap(30, 40)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Dim c = AddCompetitor("Ann", "Abe")
        frm.lvwPlayers.Items(0).Selected = True
        Dim shown As Size
        WithDialogs(AddressOf frm.btnEditPlayer.PerformClick,
                    Sub(dlg)
                        Dim ed = DirectCast(dlg, frmEditCompetitor)
                        ' Setting the file name loads the picture into PictureBox1. Its size is
                        ' read at once, before the video replaces it.
                        ed.txtPhotoFileName.Text = file
                        shown = ed.PictureBox1.Image.Size
                        ed.btnShowPhoto.Checked = True
                        ed.btnStartStopVideo.PerformClick()
                        ' The capture waits for the live picture while the dialog runs.
                        Dim later As New Timer With {.Interval = 1000}
                        AddHandler later.Tick, Sub()
                                                   ' The timer is disposed inside its own first tick,
                                                   ' so the capture and OK run once, one second after
                                                   ' the video starts.
                                                   later.Dispose()
                                                   ed.btnCaptureImage.PerformClick()
                                                   ed.btnOK.PerformClick()
                                               End Sub
                        later.Start()
                    End Sub)
        ' The shown image has the file's own pixel size.
        Assert.Equal(New Size(30, 40), shown)
        Assert.Equal(file, c.PhotoFileName)
        ' Photo holds the image as a base64 string. It must decode to a bitmap.
        Using ms As New IO.MemoryStream(Convert.FromBase64String(c.Photo)), photo As New Bitmap(ms)
            Assert.True(photo.Width > 0)
        End Using
        IO.File.Delete(file)
        frm.Close()
    End Sub

    <Fact> Public Sub ExistingCompetitorSelectedInTheDialogIsTheOneSaved()
        Dim frm = NewCompetitorsForm()
        AddCompetitor("Ann", "Abe")
        ' Ben is created inside the Open division, so he is the one existing competitor who has a
        ' division.
        Dim ben = sManager.Players(AddDivision(frm, "Open", "Ben").PlayerIDs(0))
        Dim shown As String = Nothing, divisions = 0
        WithDialogs(AddressOf frm.btnAddPlayer.PerformClick,
                    Sub(dlg)
                        If TypeOf dlg Is frmSelectCompetitor Then
                            Dim sel = DirectCast(dlg, frmSelectCompetitor)
                            ' Row 1 of the selection grid is read as shown text before it is
                            ' picked.
                            shown = sel.grdCompetitors.Rows(1).Cells(0).FormattedValue & " " & sel.grdCompetitors.Rows(1).Cells(1).FormattedValue
                            sel.grdCompetitors.Rows(1).Selected = True
                            sel.btnOK.PerformClick()
                        ElseIf TypeOf dlg Is frmEditCompetitor Then
                            Dim ed = DirectCast(dlg, frmEditCompetitor)
                            ' Picked again, as to see a change made at the master.
                            ed.mnuSelectExisting.PerformClick()
                            ed.mnuSelectExisting.PerformClick()
                            divisions = ed.lstDivisions.Items.Count
                            ed.txtWeight.Text = "88"
                            ed.btnOK.PerformClick()
                        End If
                    End Sub)
        Assert.Equal("Ben X", shown)
        ' The editor lists the picked competitor's one division.
        Assert.Equal(1, divisions)
        ' The count stays at 2, and the weight lands on Ben's own row. Saving therefore updated
        ' the selected competitor and created no new one.
        Assert.Equal(2, sManager.Players.Count)
        Assert.Equal(88D, ben.Weight)
        frm.Close()
    End Sub

    <Fact> Public Sub ListSortsByTheClickedColumnAndHidesAndShowsColumns()
        Dim frm = NewCompetitorsForm()
        AddCompetitor("Cy", "Abe")
        AddCompetitor("Ann", "Cole")
        AddCompetitor("Ben", "Bo")
        ' ListView exposes no public way to click a header, so its protected OnColumnClick is
        ' invoked to raise ColumnClick as a header click would.
        Dim click = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Column 1 holds first names. The first click sorts them up, giving Ann, Ben, Cy, and the
        ' second click on the same column reverses them.
        click.Invoke(frm.lvwPlayers, {New ColumnClickEventArgs(1)})
        Assert.Equal("Cole Ann;Bo Ben;Abe Cy", Listed(frm))
        click.Invoke(frm.lvwPlayers, {New ColumnClickEventArgs(1)})
        Assert.Equal("Abe Cy;Bo Ben;Cole Ann", Listed(frm))
        ' Puts the pointer over the list at the same point where the menu is then opened.
        Cursor.Position = frm.lvwPlayers.PointToScreen(New Point(5, 5))
        For Each hide In {True, False}
            frm.CompetitorContextMenuStrip.Show(frm.lvwPlayers, 5, 5)
            ' Item 1 toggles column 1. The first pass must set its width to 0 and the second must
            ' restore it.
            frm.CompetitorContextMenuStrip.Items(1).PerformClick()
            ' The menu is closed after each click, so the next Show opens it afresh.
            frm.CompetitorContextMenuStrip.Close()
            Assert.Equal(hide, frm.lvwPlayers.Columns(1).Width = 0)
        Next
        frm.Close()
    End Sub

    <Fact> Public Sub ClubsAreListedAddedEditedAndDeleted()
        ' Opened and closed only to reset the shared state.
        NewCompetitorsForm().Close()
        sManager.DB.ClubData.AddClubDataRow("Kodokan", "", "", "", "", "", "", "")
        Using clubs As New frmClubs
            clubs.Show()
            Assert.Equal("Kodokan", clubs.lvwClubs.Items(0).Text)
            WithDialogs(AddressOf clubs.btnAddClub.PerformClick,
                        Sub(dlg)
                            DirectCast(dlg, frmClubData).txtClub.Text = "Budokwai"
                            DirectCast(dlg, frmClubData).btnOK.PerformClick()
                        End Sub)
            ' City is typed into the clubs window's own box while Kodokan is selected. Selecting
            ' Budokwai next and deleting it must leave Kodokan's city saved.
            clubs.lvwClubs.Items(0).Selected = True
            clubs.txtCity.Text = "Tokyo"
            clubs.lvwClubs.Items(1).Selected = True
            clubs.btnDeleteClub.PerformClick()
            clubs.btnClose.PerformClick()
        End Using
        Assert.Equal("Kodokan Tokyo", String.Join(";", sManager.DB.ClubData.Select(Function(c) c.Club & " " & c.City)))
    End Sub

    ''' <summary>The error ep shows for c, if its icon (under Mono a small window in c's parent) can be seen beside c; else "".</summary>
    Private Shared Function ErrorShown(ep As ErrorProvider, c As Control) As String
        ' c's bounds are widened by 20 pixels on each side and clipped to the parent's client
        ' area. The error icon must lie wholly inside that strip. Otherwise "" is returned even
        ' when the provider holds text, so callers check that an error is shown, not merely set.
        Dim beside = Rectangle.Intersect(Rectangle.Inflate(c.Bounds, 20, 0), c.Parent.ClientRectangle)
        Return If(c.Parent.Controls.Cast(Of Control).Any(Function(w) w.GetType.Name = "ErrorWindow" AndAlso w.Visible AndAlso beside.Contains(w.Bounds)), ep.GetError(c), "")
    End Function

    <Fact> Public Sub DivisionsAreAddedEditedAndDeleted()
        Dim frm = NewCompetitorsForm()
        Dim div = AddDivision(frm, "Boys")
        frm.treDivisions.SelectedNode = DivisionNode(frm, div)
        Dim blankRefused = ""
        WithDialogs(AddressOf frm.btnEditDivision.PerformClick,
                    Sub(dlg)
                        Dim ed = DirectCast(dlg, frmEditDivision)
                        ed.txtDesc.Text = ""
                        ed.btnOK.PerformClick()
                        ' Read while the dialog is still open, since the blank description kept OK
                        ' from closing it.
                        blankRefused = ErrorShown(ed.ErrorProvider1, ed.txtDesc)
                        ed.txtDesc.Text = "Boys Open"
                        ed.btnOK.PerformClick()
                    End Sub)
        Assert.Equal(FightManager.My.Resources.Error_DescriptionCannotBeBlank, blankRefused)
        Assert.Equal("Boys Open", DivisionNode(frm, div).Text)
        ' The confirmation is answered with OK. Both the Manager and the tree must then be empty.
        WithDialogs(AddressOf frm.btnDeleteDivision.PerformClick, Sub(dlg) dlg.DialogResult = DialogResult.OK)
        Assert.Empty(sManager.Divisions)
        Assert.Equal(0, frm.treDivisions.Nodes.Count)
        frm.Close()
    End Sub

    <Fact> Public Sub WeightTableAddsOneDivisionPerRow()
        Dim frm = NewCompetitorsForm()
        WithDialogs(AddressOf frm.btnAddDivision.PerformClick,
                    Sub(dlg)
                        If TypeOf dlg Is frmWeights Then
                            Dim grid = DirectCast(dlg, frmWeights).grdWeights
                            TypeRow(grid, 0, "140", 1, "158", 2, "Light")
                            TypeRow(grid, 0, "158", 1, "180", 2, "Heavy")
                            ' Cancel closes the weights window without undoing the typed rows, as
                            ' the assertion expects two divisions.
                            DirectCast(dlg, frmWeights).btnCancel.PerformClick()
                        ElseIf TypeOf dlg Is frmEditDivision Then
                            Dim ed = DirectCast(dlg, frmEditDivision)
                            ' With Enter multiple checked, OK leaves the dialog open, so Cancel
                            ' closes it. With multiple weights checked, the rows typed into the
                            ' weights table become one division each.
                            ed.chkEnterMultiple.Checked = True
                            ed.chkMultiWeights.Checked = True
                            ed.btnWeights.PerformClick()
                            ed.txtDesc.Text = "Boys"
                            ed.btnOK.PerformClick()
                            ed.btnCancel.PerformClick()
                        End If
                    End Sub)
        ' Each division is written as MinWeight-MaxWeight WeightClass and the strings are sorted,
        ' so the order of adding does not matter.
        Assert.Equal("140-158 Light;158-180 Heavy", String.Join(";", sManager.Divisions.Values.Select(Function(d) d.MinWeight & "-" & d.MaxWeight & " " & d.WeightClass).OrderBy(Function(t) t)))
        frm.Close()
    End Sub

    <Fact> Public Sub CompetitorsDraggedIntoADivisionSortedRemovedAndSubstituted()
        Dim frm = NewCompetitorsForm()
        Dim div = AddDivision(frm, "Open", "Cy", "Ann")
        Dim ben = AddCompetitor("Ben", "X")
        ' The drag from the list carries a DragItem with the competitors; it is dropped on the division's node.
        Dim drag = frm.GetType.GetNestedType("DragItem", Reflection.BindingFlags.NonPublic)
        Dim item = Activator.CreateInstance(drag)
        CType(drag.GetField("Players").GetValue(item), IList).Add(ben)
        ' Node bounds are in tree client coordinates. DragEventArgs carries screen coordinates, so
        ' the point is converted, and 2 pixels are added so it falls inside the node.
        Dim at = frm.treDivisions.PointToScreen(DivisionNode(frm, div).Bounds.Location)
        Dim drop = frm.GetType.GetMethod("treDivisions_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        drop.Invoke(frm, {frm.treDivisions, New DragEventArgs(New DataObject(item), 0, at.X + 2, at.Y + 2, DragDropEffects.All, DragDropEffects.Copy)})
        ' The dropped competitor goes first, ahead of Cy and Ann, in both the tree and PlayerIDs.
        Assert.Equal("Ben,Cy,Ann/Ben,Cy,Ann", Members(frm, div))
        frm.treDivisions.SelectedNode = DivisionNode(frm, div)
        frm.mnuDivSortByFirstName.PerformClick()
        Assert.Equal("Ann,Ben,Cy/Ann,Ben,Cy", Members(frm, div))
        ' After the sort, node 2 is Cy, the one removed.
        frm.treDivisions.SelectedNode = DivisionNode(frm, div).Nodes(2)
        WithDialogs(AddressOf frm.mnuDivCtxRemoveCompetitor.PerformClick, Sub(dlg) dlg.DialogResult = DialogResult.OK)
        Assert.Equal("Ann,Ben/Ann,Ben", Members(frm, div))
        AddCompetitor("Dee", "X")
        ' Node 0 is Ann, who is replaced by Dee in the same position.
        frm.treDivisions.SelectedNode = DivisionNode(frm, div).Nodes(0)
        WithDialogs(AddressOf frm.mnuDivCtxSubstituteCompetitor.PerformClick,
                    Sub(dlg)
                        Dim subst = DirectCast(dlg, frmSubstitute)
                        subst.cboCompetitor.SelectedItem = subst.cboCompetitor.Items.Cast(Of TournamentDB.CompetitorRow).Single(Function(p) p.FirstName = "Dee")
                        subst.btnOK.PerformClick()
                    End Sub)
        Assert.Equal("Dee,Ben/Dee,Ben", Members(frm, div))
        frm.Close()
    End Sub

    <Fact> Public Sub TeamVsTeamSetupPairsTheTeamsMembers()
        Dim frm = NewCompetitorsForm()
        ' Set up from Add division: the division is added after the wizard.
        Dim div As New Division With {.Description = "Reds v Blues", .BracketType = JudoTimer.Messaging.Common.eBracketType.TeamVsTeam, .CompetitorsAreTeams = True}
        div.Row.Rules = sRules
        ' The two teams are competitors with IsTeam set and no first name. They are added before
        ' the wizard opens so its team combos hold them in this order.
        AddCompetitor("", "Reds", True)
        AddCompetitor("", "Blues", True)
        Dim ann = AddCompetitor("Ann", "A"), ben = AddCompetitor("Ben", "B")
        Using tvt As New frmSetupTeamVsTeam(div)
            tvt.Show()
            ' Next with no team chosen stays on the first step and shows the error beside
            ' cboTeamA.
            tvt.btnNext.PerformClick()
            Assert.Equal(FightManager.My.Resources.Error_MustSelectTeam, ErrorShown(tvt.ErrorProvider1, tvt.cboTeamA))
            tvt.cboTeamA.SelectedIndex = 0
            tvt.cboTeamB.SelectedIndex = 1
            tvt.btnNext.PerformClick()
            tvt.lstAvailableCompetitors.Items.Cast(Of ListViewItem).Single(Function(i) i.Tag Is ann).Selected = True
            tvt.btnAddToTeamA.PerformClick()
            tvt.lstAvailableCompetitors.Items.Cast(Of ListViewItem).Single(Function(i) i.Tag Is ben).Selected = True
            tvt.btnAddToTeamB.PerformClick()
            tvt.btnNext.PerformClick()
            ' Team B's drop-down closed without a pick: refused.
            TypeRow(tvt.dgvMatches, tvt.colPlayerA.Index, ann.ID, tvt.colPlayerB.Index, "")
            tvt.btnFinish.PerformClick()
            ' Finish is refused, and the error is set on the row.
            Assert.Equal("Match needs two competitors", tvt.dgvMatches.Rows(0).ErrorText)
            tvt.dgvMatches.CurrentCell = tvt.dgvMatches(tvt.colPlayerB.Index, 0)
            tvt.dgvMatches.BeginEdit(True)
            Dim combo = DirectCast(tvt.dgvMatches.EditingControl, ComboBox)
            combo.DroppedDown = True
            ' The open list is as tall as its player.
            Dim list = DirectCast(GetType(ComboBox).GetField("listbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(combo), Control)
            Assert.True(list.ClientSize.Height >= combo.GetItemHeight(0))
            combo.DroppedDown = False
            combo.SelectedItem = ben
            tvt.dgvMatches.EndEdit()
            tvt.btnFinish.PerformClick()
        End Using
        ' frmMatches exists before the division is added, so its list must pick up the new
        ' division's one match.
        Using matches As New frmMatches
            sManager.AddDivision(div)
            Assert.Equal(1, matches.lvwMatches.Items.Count)
        End Using
        Assert.Equal("Reds/Blues", CType(div.Bracket, BracketTeamVsTeam).TeamA.TeamCompetitorRecord.LastName & "/" & CType(div.Bracket, BracketTeamVsTeam).TeamB.TeamCompetitorRecord.LastName)
        ' Each fight pairs a team A member with a team B member, matching Ann and Ben as assigned
        ' in the wizard.
        Assert.Equal("Ann/Ben", String.Join(";", div.Fights.Select(Function(f) sManager.Players(f.Player1ID).FirstName & "/" & sManager.Players(f.Player2ID).FirstName)))
        frm.Close()
    End Sub

    <Fact> Public Sub CompetitorsImportedFromACsvFileThroughTheColumnMapping()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "fma-import.csv")
        ' Weights come with units. The assertion expects 40kg stored as 88.2 and 95 lbs as 95, so
        ' kilograms are turned into pounds (40 × 2.2046 ≈ 88.2). F and M become Female and Male.
        IO.File.WriteAllText(file, "First Name,Last Name,Age,Weight,Gender,Belt,Team,Phone" & vbLf & "Ann,Abe,12,40kg,F,Yellow,Kodokan,555-1" & vbLf & "Ben,Bo,13,95 lbs,M,Orange,Budokwai,555-2")
        ' frmMain starts no web server here: WebServerTests has its own on the same port.
        Dim appSettings = FightManager.My.MySettings.Default, webPort = appSettings.WebPort
        appSettings.WebPort = 0
        Dim main As New frmMain
        ' The setting is restored right after the window is built, so the shared value is not left
        ' changed for later tests.
        appSettings.WebPort = webPort
        Dim mapping As String = Nothing
        ' The private import step is invoked by reflection with the file path. It opens the
        ' column-mapping dialog.
        WithDialogs(Sub() main.GetType.GetMethod("ImportCompetitorsStep1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {file}),
                    Sub(dlg)
                        Dim settings = DirectCast(dlg, frmImportSettings)
                        ' Each mapping row is read as CSV header = field, from the texts the grid
                        ' shows.
                        mapping = String.Join(",", settings.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).FormattedValue & "=" & r.Cells(1).FormattedValue))
                        ' Phone is unmapped by choosing the blank field in its cell.
                        settings.DataGridView1.CurrentCell = settings.DataGridView1.Rows(7).Cells(1)
                        settings.DataGridView1.BeginEdit(False)
                        DirectCast(settings.DataGridView1.EditingControl, ComboBox).SelectedIndex = 0
                        settings.DataGridView1.EndEdit()
                        settings.btnOK.PerformClick()
                    End Sub)
        Assert.Equal("First Name=First Name,Last Name=Last Name,Age=Age,Weight=Weight,Gender=Gender,Belt=Rank,Team=Club,Phone=Phone", mapping)
        Assert.Equal("Ann Abe 12 88.2 Female Kodokan;Ben Bo 13 95 Male Budokwai", String.Join(";", sManager.DB.Competitor.Select(Function(c) String.Join(" ", c.FirstName, c.LastName, c.Age, c.Weight, c.Gender, c.Club))))
        Assert.True(sManager.DB.Competitor.All(Function(c) c.IsPhoneNumberNull))
        ' Each distinct Team value becomes a new club row, which gives two here.
        Assert.Equal(2, sManager.DB.ClubData.Count)
        IO.File.Delete(file)
    End Sub

    <Fact> Public Sub DivisionWithAnAmpersandInItsWeightClassOpensAgainWithItsOwnDescription()
        Dim frm = NewCompetitorsForm()
        Dim div = AddDivision(frm, "Open", "Ann", "Ben")
        div.WeightClass = "Light & Middle"
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "fma-division.tmd")
        ' The division is saved with a weight class holding an ampersand and then loaded into a
        ' new Manager.
        sManager.Save(file, Manager.eFileFormat.V60)
        frm.Close()
        sManager = New Manager(True)
        ' Any dialog that the load opens is closed unanswered.
        WithDialogs(Sub() sManager.Load(file), Sub(dlg) dlg.Close())
        div = sManager.Divisions.Values.Single
        ' Gender is changed on the loaded division before Description is read, so the assertion
        ' also covers the description after that change.
        div.Gender = JudoTimer.Messaging.Common.eGender.Female
        Assert.Equal("Open Light & Middle", div.Description & " " & div.WeightClass)
        IO.File.Delete(file)
    End Sub

    <Fact> Public Sub MixedDivisionFitsMenAndWomenAlike()
        Dim frm = NewCompetitorsForm()
        Dim div = AddDivision(frm, "Open")
        div.Gender = JudoTimer.Messaging.Common.eGender.Mixed
        ' The division's own RankGeneral is passed, so only gender varies. A Mixed division must
        ' give ExactFit for a man and a woman of the same age and weight.
        Assert.Equal("ExactFit ExactFit", String.Join(" ", {JudoTimer.Messaging.Common.eGender.Male, JudoTimer.Messaging.Common.eGender.Female}.Select(Function(g) div.CheckEligability(20, g, 70, div.RankGeneral))))
        frm.Close()
    End Sub

    <Fact> Public Sub DivisionMenuOffersTheDivisionsOfTheCompetitorsRank()
        Dim frm = NewCompetitorsForm()
        AddDivision(frm, "Novices").RankGeneral = JudoTimer.Messaging.Common.eRankGeneral.Novice
        Dim advanced = AddDivision(frm, "Advanced")
        advanced.RankGeneral = JudoTimer.Messaging.Common.eRankGeneral.Advanced
        Dim offered As List(Of Object) = Nothing
        WithDialogs(AddressOf frm.btnAddPlayer.PerformClick,
                    Sub(dlg)
                        Dim ed = DirectCast(dlg, frmEditCompetitor)
                        ed.txtAge.Text = "20"
                        ed.txtWeight.Text = "70"
                        ed.cboGender.SelectedIndex = 0
                        ' Rank items are tuples whose first item is the rank value, so the one
                        ' matching the Advanced division is picked.
                        ed.cboRankGeneral.SelectedItem = ed.cboRankGeneral.Items.Cast(Of Tuple(Of Short, String)).Single(Function(r) r.Item1 = advanced.RankGeneral)
                        ed.btnAddDivision.ShowDropDown()
                        ' Items are read while the drop-down is open. The first item is skipped,
                        ' and the rest carry the offered divisions in their Tag.
                        offered = ed.btnAddDivision.DropDownItems.Cast(Of ToolStripItem).Skip(1).Select(Function(i) i.Tag).ToList
                        ed.btnAddDivision.HideDropDown()
                        ed.btnCancel.PerformClick()
                    End Sub)
        ' Only the division of the competitor's rank is offered. The Novices division is left out.
        Assert.Equal({advanced}, offered)
        frm.Close()
    End Sub

    <Fact> Public Sub DivisionLeftWithOneCompetitorKeepsNoMatches()
        Dim frm = NewCompetitorsForm()
        Dim div = AddDivision(frm, "Open", "Ann", "Ben")
        Assert.NotEmpty(div.Fights)
        frm.treDivisions.SelectedNode = DivisionNode(frm, div).Nodes(1)
        WithDialogs(AddressOf frm.mnuDivCtxRemoveCompetitor.PerformClick, Sub(dlg) dlg.DialogResult = DialogResult.OK)
        Assert.Equal("Ann/Ann", Members(frm, div))
        ' Removed rows stay in the DataTable in the Deleted state until changes are accepted, so
        ' they are filtered out. No live fight row may remain for a one-competitor division.
        Assert.Empty(sManager.DB.Fight.Where(Function(f) f.RowState <> DataRowState.Deleted))
        frm.Close()
    End Sub

    <Fact> Public Sub StartedDivisionRefusesANewCompetitorAndStaysAsItWas()
        Dim frm = NewCompetitorsForm()
        Dim div = AddDivision(frm, "Open", "Ann", "Ben", "Cy")
        ' Ending a fight with an ippon for player 1 makes the division started before the new
        ' competitor is offered.
        Dim f = div.Fights(0)
        f.Player1Score.Ippon = 1
        sManager.EndFight(f, False)
        Dim dee = AddCompetitor("Dee", "X")
        ' The add must throw. WithDialogs closes any dialog shown during the failed add, and the
        ' checks that follow require the division and its link table to be unchanged.
        WithDialogs(Sub() Assert.ThrowsAny(Of Exception)(Sub() div.AddPlayerID(0, dee.ID)), Sub(dlg) dlg.Close())
        Assert.Equal("Ann,Ben,Cy/Ann,Ben,Cy", Members(frm, div))
        Assert.Null(sManager.DB.CompetitorDivisionLink.FindByDivIDPlayerID(div.ID, dee.ID))
        frm.Close()
    End Sub

    <Fact> Public Sub DivisionsAreListedOnceWhenAFileIsLoadedAgain()
        Dim frm = NewCompetitorsForm()
        AddDivision(frm, "Open", "Ann")
        ' A second file-loaded notice must rebuild the tree without adding the division's node
        ' twice.
        frm.OnFileLoaded()
        Assert.Equal(1, frm.treDivisions.Nodes.Count)
        frm.Close()
    End Sub

End Class
