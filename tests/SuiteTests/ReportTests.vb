Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

''' <summary>
''' Each scenario takes the running frmMain and returns a "|"-joined transcript of what it saw. One
''' Assert.Equal then checks every step, and a mismatch shows which step went differently.
''' </summary>
Public Class ReportTests

    ''' <summary>Adds to the open tournament one round-robin division of three club members.</summary>
    Private Shared Function ClubDivision() As Division
        Return AddDivision("Men's Open", {"Ann Abe Kano", "Ben Bo Kano", "Cy Cole Budo"})
    End Function

    ''' <summary>Fights every match of the division, the competitor on the first side winning by ippon.</summary>
    Private Shared Sub FightAll(div As Division)
        ' The fights are copied to a list before any of them ends, so ending a fight does not
        ' disturb the loop over the division's fights.
        For Each f In div.Fights.ToList
            ' Only the first side ever scores. In the Messages scenario this gives the order Cy
            ' Cole gold, Ann Abe silver, Ben Bo bronze.
            f.Player1Score.Ippon = 1
            sManager.EndFight(f, False)
        Next
    End Sub

    ''' <summary>Pumps the program's messages until done is true or five seconds have passed.</summary>
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        ' On timeout this returns without failing; the caller's transcript then records whatever
        ' state was reached.
        Dim until = Date.Now.AddSeconds(5)
        While Date.Now < until AndAlso Not done()
            ' The test runs on the UI thread itself, so DoEvents is what lets timers, paints and
            ' posted messages run while it waits.
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function SlideShow(main As frmMain) As String
        FightAll(ClubDivision())
        main.btnReports.PerformClick()
        ' DirectCast throws InvalidCastException if the Reports button left some other MDI child
        ' active.
        Dim frm = DirectCast(main.ActiveMdiChild, frmReports)
        Dim said As New List(Of String)
        ' SelectedItems(0) throws when nothing is selected. The group name plus the text
        ' identifies a slide even when titles repeat across groups.
        Dim selected = Function() frm.lstSlides.SelectedItems(0).Group.Name & ":" & frm.lstSlides.SelectedItems(0).Text
        ' Each group is recorded as header=count. The expected value is Status Screens=1,
        ' Brackets=1, Results=1, Rank=5.
        said.Add(String.Join(",", frm.lstSlides.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header & "=" & g.Items.Count)))
        frm.btnFirst.PerformClick()
        said.Add(selected())
        ' First and Next go from the bracket to the club rankings, Prev returns, and Last is
        ' expected to land on the bracket again.
        frm.btnNext.PerformClick()
        said.Add(selected())
        frm.btnPrev.PerformClick()
        said.Add(selected())
        frm.btnLast.PerformClick()
        said.Add(selected())
        ' Mirror to aux: the hidden aux window is painted with the slide and shown.
        frm.btnAuxDisplay.PerformClick()
        ' The aux picture is set asynchronously, so the test waits for it before recording
        ' visibility.
        WaitFor(Function() sAuxDisplay.PictureBox1.Image IsNot Nothing)
        said.Add("aux " & sAuxDisplay.Visible & " " & (sAuxDisplay.PictureBox1.Image IsNot Nothing))
        ' Auto-play goes on to the next checked slide, after the frame time.
        frm.tmrFrameTimer.Interval = 200
        ' Only item 0 is checked, so the slide auto-play moves to must be grpBrackets:Men's Open.
        frm.lstSlides.Items(0).Checked = True
        ' The main window's tool strip, where frmMain merged the child's, shows Pause while playing and Play after.
        Dim shown = Function() String.Join(" ", {frm.btnPlay, frm.btnPause}.Where(Function(b) main.ToolStrip1.GetItemAt(b.Bounds.X + b.Width \ 2, b.Bounds.Y + b.Height \ 2) Is b).Select(Function(b) b.Name))
        frm.btnPlay.PerformClick()
        WaitFor(Function() frm.lstSlides.Items(0).Selected)
        said.Add("play " & selected() & " " & shown())
        frm.btnPause.PerformClick()
        ' Not Enabled is True only once the frame timer has stopped.
        said.Add("paused " & (Not frm.tmrFrameTimer.Enabled) & " " & shown())
        ' The views can be switched from every slide.
        For Each slide As ListViewItem In frm.lstSlides.Items
            slide.Selected = True
            main.btnCompetitors.PerformClick()
            main.btnReports.PerformClick()
        Next
        said.Add(main.ActiveMdiChild.Name)
        Return String.Join("|", said)
    End Function

    <Fact> Public Sub SlideShowListsEveryReportStepsThroughThemAndMirrorsToTheAuxWindow()
        Assert.Equal("Status Screens=1,Brackets=1,Results=1,Rank=5|" &
                     "grpBrackets:Men's Open|grpRankings:Club Rankings (By Age and Gender)|grpBrackets:Men's Open|grpBrackets:Men's Open|" &
                     "aux True True|play grpBrackets:Men's Open btnPause|paused True btnPlay|frmReports", InProgram(AddressOf SlideShow, closeUnansweredDialogs:=True))
    End Sub

    ''' <summary>
    ''' Every second pixel in each direction is compared, a quarter of them: for 160x120 that is
    ''' 4800 comparisons. b is assumed to be at least as large as a.
    ''' </summary>
    Private Shared Function Differs(a As Bitmap, b As Bitmap) As Boolean
        For y = 0 To a.Height - 1 Step 2
            For x = 0 To a.Width - 1 Step 2
                If a.GetPixel(x, y).ToArgb <> b.GetPixel(x, y).ToArgb Then Return True
            Next
        Next
        Return False
    End Function

    Private Shared Function Transitions(main As frmMain) As String
        ' The division's bracket is the page each transition draws toward.
        Dim bracket = ClubDivision().Bracket
        Dim said As New List(Of String)
        ' The transitions frmReports offers, in its order.
        For Each tran As Transition In {New TransitionFade, New TransitionWipeLeftToRight, New TransitionWipeRightToLeft, New TransitionWipeTopToBottom,
                                        New TransitionWipeBottomToTop, New TransitionWipeCenterIn, New TransitionWipeCenterOut, New TransitionDissolve}
            Dim box As New PictureBox With {.Size = New Size(160, 120), .Image = New Bitmap(160, 120)}
            Using g = Graphics.FromImage(box.Image)
                g.Clear(Color.Red)
            End Using
            ' New Bitmap(box.Image) copies the red image before the transition starts drawing into
            ' the box.
            Dim oldPage = New Bitmap(box.Image), frame As New Bitmap(160, 120), newPage As New Bitmap(160, 120)
            ' Sampling at 700 ms of a 2000 ms transition catches a frame about a third of the way
            ' through.
            tran.Duration = 2000
            Dim running = tran.Start(New List(Of PictureBox) From {box}, bracket, 1)
            Thread.Sleep(700)
            box.DrawToBitmap(frame, New Rectangle(0, 0, 160, 120))
            ' The box is drawn again after stopping, and that drawing is taken as the new page.
            running.StopTransition(False)
            box.DrawToBitmap(newPage, New Rectangle(0, 0, 160, 120))
            ' The frame lies between the pages: it differs from both, and the new page differs from the old.
            said.Add(tran.Name & " " & Differs(newPage, oldPage) & Differs(frame, oldPage) & Differs(frame, newPage))
        Next
        Return String.Join("|", said)
    End Function

    <Fact> Public Sub EachTransitionDrawsFramesBetweenTheOldAndTheNewPage()
        Assert.Equal("Fade TrueTrueTrue|Wipe left to right TrueTrueTrue|Wipe right to left TrueTrueTrue|Wipe top to bottom TrueTrueTrue|" &
                     "Wipe bottom to top TrueTrueTrue|Wipe center in TrueTrueTrue|Wipe center out TrueTrueTrue|Dissolve TrueTrueTrue", InProgram(AddressOf Transitions))
    End Sub

    ''' <summary>Runs action; each modal dialog it opens meanwhile is handed to answer, which closes it.</summary>
    Private Shared Sub WithDialog(action As Action, answer As Action(Of Form))
        ' A Windows.Forms timer ticks on the UI thread, and the modal dialog's own message loop
        ' pumps it while action is still blocked inside ShowDialog.
        Using t As New Windows.Forms.Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   Dim dlg = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   ' The timer stops at the first modal form it finds, so answer
                                   ' runs once per WithDialog call.
                                   If dlg IsNot Nothing Then t.Stop() : answer(dlg)
                               End Sub
            t.Start()
            ' Action returns only after answer has closed the dialog, so results read after
            ' WithDialog already reflect it.
            action()
        End Using
    End Sub

    Private Shared Function TournamentProperties(main As frmMain) As String
        Dim said As New List(Of String)
        WithDialog(AddressOf main.mnuTouramentProperties.PerformClick,
                   Sub(dlg)
                       Dim frm = DirectCast(dlg, frmTournamentInfo)
                       ' RowCount - 1 leaves out each grid's new-row line. The expected counts are
                       ' 20 ranks, 3 rank categories and 3 age categories.
                       said.Add(String.Format("ranks {0} rank categories {1} age categories {2}", frm.grdRanks.RowCount - 1, frm.dgvRankCategories.RowCount - 1, frm.dgvAgeCategories.RowCount - 1))
                       frm.txtTitle.Text = "Spring Open"
                       frm.txtNumMats.Value = 2
                       frm.tabPages.SelectedTab = frm.tabReferees
                       TypeRow(frm.dgvReferees, frm.colRefName.Index, "Ref One")
                       frm.dgvReferees(frm.colHeadRef.Index, 0).Value = True
                       frm.tabPages.SelectedTab = frm.TabPage2
                       TypeRow(frm.DataGridView1, frm.colPlace.Index, "1", frm.colPoints.Index, "10")
                       frm.tabPages.SelectedTab = frm.TabPage1
                       TypeRow(frm.dgvAgeCategories, 0, "Masters", 1, "30", 2, "40")
                       ' Choosing rules with a name different from sRules makes the change
                       ' visible. The expected "rules True" needs the tournament, the setting and
                       ' sRules to name the same rules after OK.
                       frm.cboRules.SelectedItem = frm.cboRules.Items.Cast(Of RulesBase).First(Function(r) r.Name <> sRules.Name)
                       frm.btnOK.PerformClick()
                   End Sub)
        Dim masters = sManager.DB.AgeCategory.FindByName("Masters")
        said.Add(String.Format("{0} mats {1} rules {2} referees {3} cup points for 1st {4} masters {5}-{6}", sManager.TournamentInfo.Title, sManager.NumberOfMats,
                               sManager.TournamentInfo.Rules = sRules.Name AndAlso FightManager.My.Settings.Rules = sRules.Name, String.Join(",", sManager.DB.Referees.Select(Function(r) r.Name & " " & r.IsHeadRef)), sManager.DB.CupPoints.FindByPlace(1).Points, masters.MinAge, masters.MaxAge))
        ' Cancel drops what was typed.
        WithDialog(AddressOf main.mnuTouramentProperties.PerformClick,
                   Sub(dlg)
                       Dim frm = DirectCast(dlg, frmTournamentInfo)
                       ' FormattedValue is boxed, so Equals(True, …) compares it without a cast.
                       ' Reopening the dialog shows whether the head-referee flag was kept.
                       said.Add("head referee " & Equals(True, frm.dgvReferees(frm.colHeadRef.Index, 0).FormattedValue))
                       frm.txtTitle.Text = "Autumn Open"
                       frm.tabPages.SelectedTab = frm.tabReferees
                       TypeRow(frm.dgvReferees, frm.colRefName.Index, "Ref Two")
                       frm.btnCancel.PerformClick()
                   End Sub)
        ' The expected "Spring Open referees 1" shows that Cancel kept the saved title and dropped
        ' Ref Two.
        said.Add(sManager.TournamentInfo.Title & " referees " & sManager.DB.Referees.Count)
        Return String.Join("|", said)
    End Function

    <Fact> Public Sub TournamentPropertiesKeepTitleMatsRulesRefereesAndCupPoints()
        Assert.Equal("ranks 20 rank categories 3 age categories 3|Spring Open mats 2 rules True referees Ref One True cup points for 1st 10 masters 30-40|head referee True|Spring Open referees 1",
                     InProgram(AddressOf TournamentProperties))
    End Sub

    Private Shared Function Preferences(main As frmMain) As String
        Dim said As New List(Of String)
        Dim settings = FightManager.My.Settings
        ' The values go into an Object array and are restored with CBool/CInt at the end, so saved
        ' preferences do not carry into later tests.
        Dim old = {settings.NameFormatFirstLast, settings.NumberOfMats, settings.ServerPort}
        ' Expected to read localhost:8080 on both starts, which holds only if the port restored at
        ' the end was saved.
        said.Add("service " & settings.ServerHost & ":" & settings.ServerPort)
        WithDialog(AddressOf main.mnuPreferences.PerformClick,
                   Sub(dlg)
                       Dim frm = DirectCast(dlg, frmPrefs)
                       said.Add("rules " & (frm.PnlRulesEditor1.SelectedRules Is sRules))
                       frm.btnRules.PerformClick()
                       ' DoEvents lets the tab switch take effect before the selected tab is read.
                       Application.DoEvents()
                       said.Add("rules tab " & (frm.tabPages.SelectedTab Is frm.tabRules) & " " & (frm.PnlRulesEditor1.SelectedRules Is sRules))
                       frm.btnDisplay.PerformClick()
                       frm.btnLastFirst.Checked = True
                       frm.txtNumMats.Value = 3
                       frm.btnNetwork.PerformClick()
                       frm.btnLastFirst.Checked = True
                       frm.txtNumMats.Value = 3
                       frm.txtServerPort.Text = "8091"
                       frm.btnOK.PerformClick()
                   End Sub)
        ' Mats are read from both the setting and sManager, to see that OK also applies the change
        ' to the open tournament. The expected first last False comes from btnLastFirst.
        said.Add(String.Format("first last {0} mats {1} {2} port {3}", settings.NameFormatFirstLast, settings.NumberOfMats, sManager.NumberOfMats, settings.ServerPort))
        settings.NameFormatFirstLast = CBool(old(0))
        settings.NumberOfMats = CInt(old(1))
        settings.ServerPort = CInt(old(2))
        ' Saving the restored values means the next start reads the originals, not 3 mats and port
        ' 8091.
        settings.Save()
        Return String.Join("|", said)
    End Function

    <Fact> Public Sub PreferencesShowTheRulesAndAreSavedAndApplied()
        ' Started twice, with settings kept in a folder of the test's own: the second start reads what the first saved.
        Dim data = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Dim folder = Path.Combine(Path.GetTempPath, "fmp-test-data")
        ' Settings go to a temporary folder that the Finally block removes, after putting the
        ' variable back as it was.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", folder)
        Try
            ' Both starts expect the same transcript, which holds only if the second start reads
            ' back the values the first one restored and saved.
            For Each start In {1, 2}
                Assert.Equal("service localhost:8080|rules True|rules tab True True|first last False mats 3 3 port 8091", InProgram(AddressOf Preferences))
            Next
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", data)
            Directory.Delete(folder, True)
        End Try
    End Sub

    Private Shared Function Messages(main As frmMain) As String
        Dim said As New List(Of String)
        Dim div = ClubDivision()
        FightAll(div)
        ' Opened for the first time after the division is completed.
        main.mnuMessages.PerformClick()
        ' First throws if mnuMessages did not open a frmMessages.
        Dim frm = Application.OpenForms.OfType(Of frmMessages).First
        Dim root = frm.TreeView1.Nodes(0)
        ' The node's ImageIndex is cast to MessageIcon to name the medal shown beside each
        ' competitor.
        said.Add(root.Text & ": " & String.Join(",", root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & " " & CType(n.ImageIndex, MessageEventArgs.MessageIcon).ToString)))
        ' Double-click opens the division's bracket.
        GetType(frmMessages).GetMethod("TreeView1_NodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.TreeView1, New TreeNodeMouseClickEventArgs(root.Nodes(0), MouseButtons.Left, 2, 0, 0)})
        said.Add("bracket " & (TypeOf main.ActiveMdiChild Is frmBracket AndAlso main.ActiveMdiChild Is div.Form))
        ' Delete removes the whole message, also from one of its lines.
        frm.TreeView1.SelectedNode = root.Nodes(1)
        frm.btnDelete.PerformClick()
        said.Add("left " & frm.TreeView1.Nodes.Count)
        Return String.Join("|", said)
    End Function

    <Fact> Public Sub MessagesListDivisionResultsOpenTheBracketAndAreDeleted()
        Assert.Equal("Men's Open: Cy Cole MedalGold,Ann Abe MedalSilver,Ben Bo MedalBronze|bracket True|left 0", InProgram(AddressOf Messages))
    End Sub

    Private Shared Function Rules(main As frmMain) As String
        Dim said As New List(Of String)
        Dim exported = Path.Combine(Path.GetTempPath, "fmc-test.rules")
        WithDialog(AddressOf main.mnuRules.PerformClick,
                   Sub(dlg)
                       ' Find searches recursively by name; (0) throws IndexOutOfRangeException if
                       ' no such control exists.
                       Dim editor = DirectCast(dlg.Controls.Find("pnlRules", True)(0), pnlRulesEditor)
                       Dim tools = DirectCast(editor.Controls.Find("ToolStrip1", True)(0), ToolStrip)
                       editor.SelectedRules = sRules
                       ' Add copies the chosen rules and selects the copy.
                       tools.Items.Find("btnAdd", True)(0).PerformClick()
                       Dim copy = editor.SelectedRules
                       ' The copy's description is expected to be "Copy of " followed by the
                       ' description of the rules named in the settings.
                       said.Add(copy.Description & " " & RulesBase.GetAllRules.Contains(copy))
                       ' Export all writes every set (as mnuExportAll does with the file chosen), Save writes them where they are loaded from.
                       editor.SaveRules(exported)
                       DirectCast(tools.Items.Find("btnSave", True)(0), ToolStripSplitButton).PerformButtonClick()
                       ' The export is checked for the copy's description, and the saved rules
                       ' file for its name.
                       said.Add(String.Format("exported {0} saved {1}", File.ReadAllText(exported).Contains(copy.Description), File.ReadAllText(RulesBase.GetRulesFileName).Contains(copy.Name)))
                       ' A file that is not well-formed XML offers no rules to import, and none are added.
                       File.WriteAllText(exported, "<RulesSet><Rules>")
                       Dim count = RulesBase.GetAllRules.Count
                       Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                       ' Unlike WithDialog, this timer never stops, so it answers the file dialog
                       ' first and then frmRulesSelect. Last always finds a form, because the
                       ' rules dialog itself is modal and visible.
                       Using t As New Windows.Forms.Timer With {.Interval = 100}
                           AddHandler t.Tick, Sub()
                                                  Dim shown = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Modal AndAlso f.Visible)
                                                  If shown.GetType.Name = "DialogForm" Then
                                                      ' Mono's open file dialog: the path typed into its file name box, then Open.
                                                      shown.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = exported
                                                      shown.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                                  ElseIf TypeOf shown Is frmRulesSelect Then
                                                      ' The expected "import choices 0" means the
                                                      ' malformed file yielded no rule sets to pick from.
                                                      said.Add("import choices " & DirectCast(shown, frmRulesSelect).treRules.Nodes.Count)
                                                      DirectCast(shown, frmRulesSelect).btnCancel.PerformClick()
                                                  End If
                                              End Sub
                           t.Start()
                           tools.Items.Find("btnImport", True)(0).PerformClick()
                       End Using
                       said.Add("added " & (RulesBase.GetAllRules.Count - count))
                       ' Closing the rules dialog ends its modal loop, which lets WithDialog's
                       ' action return.
                       dlg.Close()
                   End Sub)
        File.Delete(exported)
        Return String.Join("|", said)
    End Function

    <Fact> Public Sub RulesAreCopiedExportedAndSaved()
        ' The rules file is kept in a folder of the test's own.
        Dim config = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim folder = Path.Combine(Path.GetTempPath, "fmc-test-config")
        ' Both the rules file and the export stay under this folder, which the Finally block
        ' removes.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", folder)
        Try
            Assert.Equal("Copy of " & RulesBase.GetInstance(FightManager.My.Settings.Rules).Description & " True|exported True saved True|import choices 0|added 0", InProgram(AddressOf Rules))
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
            Directory.Delete(folder, True)
        End Try
    End Sub

    Private Shared Function AuxWindowSizeAndPosition(main As frmMain) As String
        Dim settings = FightManager.My.Settings
        Dim old = {settings.AuxWidth, settings.AuxHeight, settings.AuxLeft, settings.AuxTop}
        main.mnuOpenAuxWindow.PerformClick()
        ' The size and position window is found in OpenForms and driven directly, without
        ' WithDialog, so it does not block the test.
        main.mnuAuxWindowPos.PerformClick()
        Dim frm = Application.OpenForms.OfType(Of frmWindowSizePos).First
        ' DoEvents lets the window finish loading before its values are changed.
        Application.DoEvents()
        frm.numWidth.Value = 640
        frm.numHeight.Value = 480
        frm.numLeft.Value = 10
        frm.numTop.Value = 20
        ' The aux window is expected to take the new size and place while the dialog is still
        ' open.
        Dim said = String.Format("aux {0} {1} {2}", sAuxDisplay.Visible, sAuxDisplay.Size, sAuxDisplay.Location)
        frm.btnCancel.PerformClick()
        ' The expected "saved 640 480 10 20" means Cancel does not undo the values already applied
        ' to the settings.
        said &= String.Format("|saved {0} {1} {2} {3}", settings.AuxWidth, settings.AuxHeight, settings.AuxLeft, settings.AuxTop)
        settings.AuxWidth = old(0) : settings.AuxHeight = old(1) : settings.AuxLeft = old(2) : settings.AuxTop = old(3)
        settings.Save()
        Return said
    End Function

    <Fact> Public Sub AuxWindowIsSizedAndPlacedAndTheSettingsKept()
        Assert.Equal("aux True {Width=640, Height=480} {X=10,Y=20}|saved 640 480 10 20", InProgram(AddressOf AuxWindowSizeAndPosition))
    End Sub

    Private Shared Function PortTypedBeforeSwitchingTabs(main As frmMain) As String
        Dim settings = FightManager.My.Settings, old = settings.ServerPort
        WithDialog(AddressOf main.mnuPreferences.PerformClick,
                   Sub(dlg)
                       Dim frm = DirectCast(dlg, frmPrefs)
                       frm.btnNetwork.PerformClick()
                       frm.txtServerPort.Text = "8093"
                       ' The port is typed on the Network tab, then the Display tab is shown
                       ' before OK; the typed port must still be saved.
                       frm.btnDisplay.PerformClick()
                       frm.btnOK.PerformClick()
                   End Sub)
        Dim saved = settings.ServerPort
        settings.ServerPort = old
        settings.Save()
        Return "port " & saved
    End Function

    <Fact> Public Sub PreferencesTypedBeforeSwitchingTabsAreSaved()
        Assert.Equal("port 8093", InProgram(AddressOf PortTypedBeforeSwitchingTabs))
    End Sub

    Private Shared Function LastPage(main As frmMain) As String
        ' The expected transcript shows this four-person double-elimination bracket renders as 3
        ' pages.
        AddDivision("Men's Open", {"Ann Abe", "Ben Bo", "Cy Cole", "Dan Dorn"}, JudoTimer.Messaging.Common.eBracketType.DoubleElimination)
        main.btnReports.PerformClick()
        Dim frm = DirectCast(main.ActiveMdiChild, frmReports)
        Dim item = frm.lstSlides.Groups("grpBrackets").Items(0)
        item.Selected = True
        frm.btnLast.PerformClick()
        ' mCurPage is private and read through reflection. "pages 3 shown 3" means Last leaves it
        ' equal to PageCount.
        Return "pages " & CType(item.Tag, Renderable).PageCount & " shown " & GetType(frmReports).GetField("mCurPage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    <Fact> Public Sub LastShowsTheLastPageOfTheLastSlide()
        Assert.Equal("pages 3 shown 3", InProgram(AddressOf LastPage, closeUnansweredDialogs:=True))
    End Sub

    Private Shared Function SmallAuxWindowOffScreen(main As frmMain) As String
        Dim settings = FightManager.My.Settings
        Dim old = {settings.AuxWidth, settings.AuxHeight, settings.AuxLeft, settings.AuxTop}
        main.mnuOpenAuxWindow.PerformClick()
        ' A 200x150 window at (-50,-20) lies partly off the top-left of the screen.
        sAuxDisplay.Bounds = New Rectangle(-50, -20, 200, 150)
        main.mnuAuxWindowPos.PerformClick()
        Dim frm = Application.OpenForms.OfType(Of frmWindowSizePos).First
        ' The expected "400x300 at 0,0" shows the dialog opening with those values instead of the
        ' window's actual bounds.
        Dim said = String.Format("{0}x{1} at {2},{3}", frm.numWidth.Value, frm.numHeight.Value, frm.numLeft.Value, frm.numTop.Value)
        frm.btnCancel.PerformClick()
        settings.AuxWidth = old(0) : settings.AuxHeight = old(1) : settings.AuxLeft = old(2) : settings.AuxTop = old(3)
        settings.Save()
        Return said
    End Function

    <Fact> Public Sub AuxWindowSizeAndPositionOpensForASmallWindowPartlyOffScreen()
        Assert.Equal("400x300 at 0,0", InProgram(AddressOf SmallAuxWindowOffScreen, closeUnansweredDialogs:=True))
    End Sub

End Class
