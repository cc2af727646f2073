' Builds and runs the report slideshow: it lists status screens, brackets, division results and
' club rankings as slides, shows the selected slide's pages on a preview box and on an auxiliary
' display, and makes list thumbnails. Manager and settings events add, remove or repaint slides.
' Every page change goes through RenderPage, which starts a Transition over all registered
' canvases and keeps it so it can be stopped. Thumbnails are made one at a time through queued
' BeginInvoke calls. A slide-in panel for transition settings is animated by a timer state
' machine.
Imports System.Drawing.Imaging
Imports JudoTimer.Messaging
Imports JudoTimer.XMLCommon
Imports System.Threading
Imports ImageHelpers

Public Class frmReports
    ''' <summary>
    ''' Double-buffered painter for a PictureBox with two bitmaps of the box's size. Each Paint
    ''' draws into one buffer and shows it, then switches to the other, so the image being drawn is
    ''' never the one on screen.
    ''' </summary>
    Private Class Canvas
        Implements IDisposable


        Public Ctrl As PictureBox
        Public Img(1) As Image
        Public Gr(1) As Graphics
        Public Args As RenderArgs
        Public Cycle As Integer

        ''' <summary>
        ''' If the box has zero width or height, the constructor returns before building buffers or
        ''' Args, and Paint then does nothing.
        ''' </summary>
        Public Sub New(box As PictureBox, PageNum As Integer, Optional bLastFrame As Boolean = False)
            Me.Ctrl = box
            If box.Height = 0 Or box.Width = 0 Then Return

            For I As Integer = 0 To 1
                Img(I) = New Bitmap(box.Width, box.Height, PixelFormat.Format32bppRgb)
                Gr(I) = Graphics.FromImage(Img(I))
            Next


            Cycle = 0
            ' Args is made with the first buffer's Graphics; Paint swaps in the current buffer's
            ' Graphics before each draw.
            Args = New RenderArgs(sManager, Gr(0), New Rectangle(0, 0, box.Width, box.Height), PageNum)
            Args.LastFrame = bLastFrame
        End Sub

        ''' <summary>
        ''' Draws the background and then the content into the buffer at index Cycle, hands that
        ''' bitmap to the control, and resizes the control to match it.
        ''' </summary>
        Public Sub Paint(slide As Renderable)
            If Args Is Nothing Then Return

            Args.SetGraphics(Gr(Cycle))

            slide.PaintBackground(Args)
            slide.OnPaint(Args)

            Ctrl.Image = Img(Cycle)
            Ctrl.Size = Img(Cycle).Size

            ' Cycle alternates 0, 1, 0, so the next Paint reuses the buffer that is not on screen.
            Cycle = (Cycle + 1) Mod 2
        End Sub

#Region "IDisposable Support"
        Private disposedValue As Boolean = False ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' Graphics objects are always disposed, but a bitmap still assigned to Ctrl.Image is
            ' kept so the control goes on showing the last painted frame.
            If Not Me.disposedValue Then
                If disposing Then
                    For I As Integer = 0 To 1
                        If Gr(I) IsNot Nothing Then Gr(I).Dispose()
                        Gr(I) = Nothing
                        If Ctrl.Image IsNot Img(I) And Img(I) IsNot Nothing Then Img(I).Dispose()
                    Next

                    If Args IsNot Nothing Then Args.Dispose()
                    Ctrl = Nothing
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Picture boxes that every transition draws into. The preview is always present, and the aux
    ''' display box is added only while btnAuxDisplay is checked (see btnAuxDisplay_Click).
    ''' </summary>
    Private mCanvases As New List(Of PictureBox)
    ''' <summary>
    ''' Page to open on the next selection change. Zero means none, and the selection handler resets
    ''' it to zero once used.
    ''' </summary>
    Private mNextPage As Integer
    ''' <summary>
    ''' 1-based page of the selected slide currently shown.
    ''' </summary>
    Private mCurPage As Object = 1
    Enum ReportGroup
        StatusScreens
        Brackets
        Results
        Rankings
    End Enum

    ''' <summary>
    ''' Main entry when the form loads. It registers both canvases, names the list groups, fills the
    ''' slide list from current data, sorts it, and fills the transition combo before hooking
    ''' manager and settings events.
    ''' </summary>
    Private mThumbnailQueue As New Queue(Of Renderable)

    Private Sub frmReports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mCanvases.Add(sAuxDisplay.PictureBox1)
        mCanvases.Add(imgPreview)

        With lstSlides
            ' Group keys are "grp" followed by a ReportGroup name, which is how AddReport finds
            ' the group for each slide.
            .Groups("grpStatusScreens").Header = My.Resources.Resources.StatusScreens
            .Groups("grpBrackets").Header = My.Resources.Resources.Brackets
            .Groups("grpResults").Header = My.Resources.Resources.Results
            .Groups("grpRankings").Header = My.Resources.Resources.Rank
        End With

        AddHandler sAuxDisplay.PictureBox1.Resize, New EventHandler(AddressOf imgPreview_Resize)

        For Each report As rptUpcomingMatches In gUpcomingMatches
            AddReport(report, ReportGroup.StatusScreens)
        Next

        For Each div As Division In sManager.Divisions.Values
            If div.Bracket IsNot Nothing Then
                AddReport(div.Bracket, ReportGroup.Brackets)
                If div.Bracket.GetWinners IsNot Nothing Then AddReport(New rptDivisionResults(div), ReportGroup.Results)
            End If
        Next

        ' Brings the number of status screen slides in line with the current mat count before the
        ' rankings are added.
        OnNumberOfMatchesChanged(Me, EventArgs.Empty)

        AddReport(New rptClubRankings(rptClubRankings.RankBy.TotalPoints, rptClubRankings.GroupBy.Age, Nothing), ReportGroup.Rankings)
        AddReport(New rptClubRankings(rptClubRankings.RankBy.TotalPoints, rptClubRankings.GroupBy.Gender, Nothing), ReportGroup.Rankings)
        AddReport(New rptClubRankings(rptClubRankings.RankBy.TotalPoints, rptClubRankings.GroupBy.AgeAndGender, Nothing), ReportGroup.Rankings)
        AddReport(New rptClubRankings(rptClubRankings.RankBy.MedalCount), ReportGroup.Rankings)
        ' Adds one medal-count ranking per class returned by GetClasses, after the four fixed
        ' ranking slides.
        For Each cls As String In rptClubRankings.GetClasses
            AddReport(New rptClubRankings(rptClubRankings.RankBy.MedalCount, cls), ReportGroup.Rankings)
        Next

        ' ListSorter orders by group name and then by slide name.
        lstSlides.ListViewItemSorter = New ListSorter
        lstSlides.Sorting = SortOrder.Ascending
        lstSlides.Sort()

        cboTransition.Items.Add(New TransitionFade)
        cboTransition.Items.Add(New TransitionWipeLeftToRight)
        cboTransition.Items.Add(New TransitionWipeRightToLeft)
        cboTransition.Items.Add(New TransitionWipeTopToBottom)
        cboTransition.Items.Add(New TransitionWipeBottomToTop)
        cboTransition.Items.Add(New TransitionWipeCenterIn)
        cboTransition.Items.Add(New TransitionWipeCenterOut)
        cboTransition.Items.Add(New TransitionDissolve)

        ' The first transition (fade) is the default used by RenderPage when a slide gives no page
        ' transition.
        cboTransition.SelectedIndex = 0
        pnlTransitionControls.Visible = False
        pnlTransitionControls.Top = btnTransitions.Parent.Top
        btnTransitions.Tag = pnlTransitionControls
        ' Each child control of the panel shares the panel's enter and leave handlers, so moving
        ' onto a child does not count as leaving the panel.
        For Each Obj As Control In pnlTransitionControls.Controls
            AddHandler Obj.MouseEnter, AddressOf pnlTransitionControls_MouseEnter
            AddHandler Obj.MouseLeave, AddressOf pnlTransitionControls_MouseLeave
        Next

        AddHandler sManager.DivisionChanged, AddressOf OnDivisionChanged
        AddHandler sManager.DivisionDeleting, AddressOf OnDivisionDelete
        AddHandler sManager.NumberOfMatsChanged, AddressOf OnNumberOfMatchesChanged
        AddHandler sManager.FileLoaded, AddressOf OnFileLoaded
        AddHandler My.Settings.PropertyChanged, AddressOf OnSettingsChanged


        AddHandler sAuxDisplay.PictureBox1.Resize, AddressOf imgPreview_Resize

        ' The setting is in seconds and the timer wants milliseconds; for example, 5 becomes 5000.
        tmrFrameTimer.Interval = My.Settings.TimeBetweenFrames * 1000

    End Sub

    Public ReadOnly Property MainToolStrip As ToolStrip

        Get
            Return ToolStrip1
        End Get
    End Property

    ''' <summary>
    ''' Makes the status screen slides match sManager.NumberOfMats, one per mat. Example: with 2
    ''' reports and 4 mats, reports 3 and 4 are created and added. Going from 4 to 2, reports are
    ''' removed from the end, so the slides for mats 1 and 2 stay.
    ''' </summary>
    Private Sub OnNumberOfMatchesChanged(sender As Object, e As EventArgs)
        ' check if new number is greator than number of reports
        Do While gUpcomingMatches.Count < sManager.NumberOfMats
            Dim report As New rptUpcomingMatches(gUpcomingMatches.Count + 1)
            gUpcomingMatches.Add(report)
            AddReport(report, ReportGroup.StatusScreens)
        Loop

        Do While gUpcomingMatches.Count > sManager.NumberOfMats
            Dim I As Integer = gUpcomingMatches.Count - 1
            Dim report As rptUpcomingMatches = gUpcomingMatches(I)
            gUpcomingMatches.RemoveAt(I)
            DeleteReport(report)
        Loop

        ' relabel all reports
        For Each item As ListViewItem In lstSlides.Groups("grpStatusScreens").Items
            ' Names are read again from each report so every list label matches its current name.
            item.Text = CType(item.Tag, Renderable).Name
        Next
    End Sub

    ''' <summary>
    ''' Responds to settings changes: mat count resizes the status screens, frame time resets the
    ''' autoplay timer, and any Background setting repaints at once.
    ''' </summary>
    Private Sub OnSettingsChanged(sender As Object, e As ComponentModel.PropertyChangedEventArgs)
        If e.PropertyName = "NumberOfMats" AndAlso sManager.NumberOfMats <> gUpcomingMatches.Count Then

            OnNumberOfMatchesChanged(sender, e)
        End If

        If e.PropertyName = "TimeBetweenFrames" Then
            tmrFrameTimer.Interval = My.Settings.TimeBetweenFrames * 1000
        End If

        If e.PropertyName.StartsWith("Background") Then
            ' The selected slide is drawn directly onto each canvas's current image with no
            ' transition, so a background change shows without waiting.
            If lstSlides.SelectedItems.Count > 0 Then
                Dim item As Renderable = lstSlides.SelectedItems(0).Tag
                For Each box As PictureBox In mCanvases
                    If box.Image Is Nothing Then
                        box.Image = New Bitmap(box.Width, box.Height, PixelFormat.Format32bppRgb)
                    End If

                    Using g As Graphics = Graphics.FromImage(box.Image)
                        Using Args As New RenderArgs(sManager, g, New Rectangle(0, 0, box.Width, box.Height), mCurPage)
                            item.PaintBackground(Args)
                            item.OnPaint(Args)
                        End Using
                    End Using

                    box.Invalidate()
                Next
            End If

            ' Restarting Timer2 on each background change puts off the full thumbnail rebuild
            ' until 3 seconds after the last change.
            Timer2.Stop()
            Timer2.Interval = 3000
            Timer2.Start()
        End If
    End Sub


    ''' <summary>
    ''' Wraps a report in a list item, links the two both ways (Tag and ReportListViewItem), and
    ''' listens for its repaint requests.
    ''' </summary>
    Private Sub AddReport(item As Renderable, group As ReportGroup)
        Dim listItem As New ListViewItem(item.Name)
        With listItem
            item.ReportListViewItem = listItem
            .Tag = item
            .Group = lstSlides.Groups("grp" & group.ToString)
            ' Index 0 is the shared placeholder image. RenderThumbnailUI treats an index above 0
            ' as this item's own image slot.
            .ImageIndex = 0
            .StateImageIndex = 0
            lstSlides.Items.Add(listItem)
            AddHandler item.PaintNeededEvent, AddressOf OnItemNeedsRepaint
            ' Thumbnails are drawn on the UI thread in turn: libgdiplus (Mono) crashes when text is drawn on several threads at once.
            BeginInvoke(New WaitCallback(AddressOf RenderThumbnailBackground), item)
        End With
    End Sub

    ''' <summary>
    ''' Removes the first list item whose Tag is this report, then stops, which also avoids changing
    ''' the collection while still looping over it. The thumbnail image stays in ImageList1.
    ''' </summary>
    Private Sub DeleteReport(item As Renderable)
        For Each Listitem As ListViewItem In lstSlides.Items
            If Listitem.Tag Is item Then
                RemoveHandler item.PaintNeededEvent, AddressOf OnItemNeedsRepaint
                lstSlides.Items.Remove(Listitem)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Goes forward one page. On the slide's last page it instead selects the next list item, and
    ''' the selection handler then opens that item at page 1. On the last page of the last item it
    ''' does nothing.
    ''' </summary>
    Public Sub NextPage()
        If lstSlides.SelectedItems.Count = 0 Then Return
        Dim item As ListViewItem = lstSlides.SelectedItems(0)
        Dim slide As Renderable = item.Tag
        If mCurPage = slide.PageCount Then
            If item.Index <> lstSlides.Items.Count - 1 Then
                item.Selected = False
                item = lstSlides.Items.Item(item.Index + 1)
                item.Selected = True
            End If
        Else
            mCurPage += 1
            ' True lets RenderPage use the slide's own transition for this page.
            RenderPage(slide, mCurPage, True)
        End If

    End Sub

    ''' <summary>
    ''' Goes back one page. On page 1 it moves to the previous list item and sets mNextPage so the
    ''' selection handler opens that item on its last page. On page 1 of the first item it does
    ''' nothing.
    ''' </summary>
    Public Sub PrevPage()
        If lstSlides.SelectedItems.Count = 0 Then Return
        Dim item As ListViewItem = lstSlides.SelectedItems(0)
        Dim slide As Renderable = item.Tag
        If mCurPage = 1 Then
            If item.Index = 0 Then
                Return
            Else
                item = lstSlides.Items.Item(item.Index - 1)
                slide = item.Tag
                mNextPage = slide.PageCount
                item.Selected = True
            End If
        Else
            mCurPage -= 1
        End If
        RenderPage(slide, mCurPage, False)
    End Sub

    Private Sub frmReports_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Left
                PrevPage()
            Case Keys.Right, Keys.Space
                NextPage()
        End Select
    End Sub


    ''' <summary>
    ''' Left click goes forward and right click goes back, matching the arrow and space keys in
    ''' PreviewKeyDown.
    ''' </summary>
    Private Sub imgPreview_Click(sender As Object, e As MouseEventArgs) Handles imgPreview.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            PrevPage()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            NextPage()
        End If
    End Sub

    Private Sub imgPreview_Paint(sender As Object, e As PaintEventArgs) Handles imgPreview.Paint
    End Sub

    Private Sub lstSlides_Resize(sender As Object, e As EventArgs) Handles lstSlides.Resize
        If lstSlides.Columns.Count > 0 Then
            ' Keeps the single column just inside the client width so slide names use the full
            ' width.
            lstSlides.Columns(0).Width = lstSlides.ClientSize.Width - 4
        End If
    End Sub

    ''' <summary>
    ''' Any selection change stops the running transition, then opens the new slide on page 1, or on
    ''' mNextPage when PrevPage or btnLast set it.
    ''' </summary>
    Private Sub lstSlides_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSlides.SelectedIndexChanged
        CancelRendering()
        If mNextPage Then
            mCurPage = mNextPage
            mNextPage = 0
        Else
            mCurPage = 1
        End If
        If lstSlides.SelectedItems.Count = 0 Then Return
        Dim item As Renderable = lstSlides.SelectedItems(0).Tag
        RenderPage(item, mCurPage, False)
    End Sub

    ''' <summary>
    ''' Workers of the transition now drawing to the canvases; kept so a later render or selection
    ''' change can stop it.
    ''' </summary>
    Private mTransitionInProgress As Transition.WorkerCollection

    Private Sub CancelRendering()
        If mTransitionInProgress IsNot Nothing Then
            mTransitionInProgress.StopTransition(True)
        End If
    End Sub

    ''' <summary>
    ''' Called when a report asks to be repainted. The canvases are redrawn only if that report is
    ''' the selected slide, and its thumbnail is always queued.
    ''' </summary>
    Private Sub OnItemNeedsRepaint(item As Renderable)
        If lstSlides.SelectedItems.Contains(item.ReportListViewItem) Then
            RenderPage(item, mCurPage, False)
        End If

        ' always queue thumbnail renders
        BeginInvoke(New WaitCallback(AddressOf RenderThumbnailBackground), item)
    End Sub

    ''' <summary>
    ''' One-shot timer started by OnSettingsChanged: it stops itself and queues a thumbnail for
    ''' every slide.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        For Each listViewItem As ListViewItem In lstSlides.Items
            Dim item As Renderable = listViewItem.Tag
            BeginInvoke(New WaitCallback(AddressOf RenderThumbnailBackground), item)
        Next
    End Sub

    ''' <summary>
    ''' After a file loads, bracket and result slides are rebuilt from the new divisions, while
    ''' status screens and rankings are kept. The items are copied to a list first because
    ''' DeleteReport changes lstSlides.Items.
    ''' </summary>
    Private Sub OnFileLoaded()
        For Each listItem In lstSlides.Items.Cast(Of ListViewItem).Where(Function(i) TypeOf i.Tag Is BracketBase OrElse TypeOf i.Tag Is rptDivisionResults).ToList
            DeleteReport(listItem.Tag)
        Next
        For Each div As Division In sManager.Divisions.Values
            If div.Bracket IsNot Nothing Then
                AddReport(div.Bracket, ReportGroup.Brackets)
                If div.Bracket.GetWinners IsNot Nothing Then AddReport(New rptDivisionResults(div), ReportGroup.Results)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Keeps the list in step with a changed division. It adds a results slide once the bracket has
    ''' winners and the division has none yet, moves a replaced bracket's list item over to the new
    ''' bracket, and repaints it. It adds the bracket as a new slide if no item holds it.
    ''' </summary>
    Private Sub OnDivisionChanged(div As Division, oldBracket As BracketBase)
        Try
            If div.Bracket Is Nothing Then Return

            Dim foundItem As Boolean = False
            If lstSlides.Groups("grp" & ReportGroup.Results.ToString) IsNot Nothing Then

                For Each listitem As ListViewItem In lstSlides.Groups("grp" & ReportGroup.Results.ToString).Items
                    ' Each item in the Results group is cast to rptDivisionResults, as only
                    ' AddReport calls with ReportGroup.Results put items there.
                    If CType(listitem.Tag, rptDivisionResults).Division Is div Then foundItem = True
                Next
            End If
            If foundItem = False AndAlso div.Bracket.GetWinners IsNot Nothing Then
                AddReport(New rptDivisionResults(div), ReportGroup.Results)
                lstSlides.Sort()
            End If

            For Each listitem As ListViewItem In lstSlides.Items
                If listitem.Tag Is oldBracket Then
                    ' im not sure this is going to work...
                    listitem.Tag = div.Bracket
                    div.Bracket.ReportListViewItem = listitem
                End If
                ' Return stops the search at the first item tied to the bracket, so the AddReport
                ' below runs only when none matched.
                If listitem.Tag Is div.Bracket Then
                    OnItemNeedsRepaint(div.Bracket)
                    Return
                End If
            Next

            ' if we reached here we did not find it
            AddReport(div.Bracket, ReportGroup.Brackets)

        Catch ex As Exception
            WriteAudit(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the bracket slide is removed here; a results slide for the division stays in the list.
    ''' </summary>
    Private Sub OnDivisionDelete(div As Division)
        DeleteReport(div.Bracket)
    End Sub

    ''' <summary>
    ''' Starts drawing a page on all canvases. A slide's own page transition is asked for only when
    ''' stepping forward past page 1; otherwise, or when the slide gives none, the transition chosen
    ''' in cboTransition is used. Any running transition is stopped first so two never draw to the
    ''' same canvases.
    ''' </summary>
    Private Sub RenderPage(slide As Renderable, PageNum As Integer, bSteppingForward As Boolean)
        Try
            Dim Transision As Transition = Nothing

            If bSteppingForward And PageNum > 1 Then
                Transision = slide.GetPageTransition(PageNum)
            End If

            If Transision Is Nothing Then
                Transision = cboTransition.SelectedItem
            End If

            If mTransitionInProgress IsNot Nothing Then
                mTransitionInProgress.StopTransition(True)
            End If
            mTransitionInProgress = Transision.Start(mCanvases, slide, PageNum)

        Catch ex As Exception
            WriteAudit(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Makes a thumbnail at the image list's size, then queues a second BeginInvoke to place it, so
    ''' each step is its own message and the UI stays responsive between slides.
    ''' </summary>
    Private Sub RenderThumbnailBackground(obj As Object)
        Try
            Dim slide As Renderable = obj
            Dim MyImg As Image = slide.CreateThumbnail(ImageList1.ImageSize)
            BeginInvoke(New RenderThumbnailUIDelegate(AddressOf RenderThumbnailUI), slide, MyImg)
        Catch ex As Exception
            WriteAudit(ex)
        End Try
    End Sub

    Private Delegate Sub RenderThumbnailUIDelegate(slide As Renderable, img As Image)

    ''' <summary>
    ''' The first thumbnail for an item is added to the end of ImageList1 and that index is stored
    ''' on the item; later thumbnails replace the same slot. Example: with 3 images in the list, a
    ''' new item gets index 3, and then image 3 is overwritten on each repaint.
    ''' </summary>
    Private Sub RenderThumbnailUI(slide As Renderable, img As Image)
        Try
            With slide.ReportListViewItem
                If .ImageIndex > 0 Then
                    ImageList1.Images(.ImageIndex) = img
                Else
                    Dim i As Integer = ImageList1.Images.Count
                    ImageList1.Images.Add(img)
                    .ImageIndex = i
                End If
                lstSlides.Invalidate()
            End With
        Catch ex As Exception
            WriteAudit(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Always returns False.
    ''' </summary>
    Private Function ThumbnailAbort() As Boolean
        Return False
    End Function


    Private Sub cboTransition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTransition.SelectedIndexChanged
        ' The property grid edits the chosen transition object itself, so changes take effect on
        ' the next RenderPage.
        grdTransitionProperties.SelectedObject = cboTransition.SelectedItem
    End Sub

    ''' <summary>
    ''' Panel that is showing or sliding. mNextPanel is shown after the current one finishes hiding.
    ''' mLockPanel keeps a clicked-open panel from closing when the mouse leaves.
    ''' </summary>
    Private mCurPanel As Control
    Private mNextPanel As Control
    Private mLockPanel As Boolean

    Private Enum PanelAnimationState
        None
        Showing
        Hiding
        SpringLoaded
        Locked
    End Enum

    Private mPanelPosition As Integer

    ''' <summary>
    ''' Clicking toggles the panel: it hides it if it is current, swaps it in if another is current,
    ''' or shows it locked open. The panel to use comes from the button's Tag, set in Load.
    ''' </summary>
    Private Sub btnTransitions_Click(sender As Object, e As EventArgs) Handles btnTransitions.Click
        Dim panel As Control = sender.Tag

        If mCurPanel Is panel Then
            HidePanel(panel)
        ElseIf mCurPanel IsNot Nothing Then
            mNextPanel = panel
            HidePanel(mCurPanel)
            mLockPanel = True
        Else
            mLockPanel = True
            ShowPanel(panel)
        End If
    End Sub

    Private mCurPanelState As PanelAnimationState


    ''' <summary>
    ''' Slides the panel down 10 pixels every 10 ms in tmrTransitionPopup_Tick until it is back
    ''' behind the toolbar's parent.
    ''' </summary>
    Private Sub HidePanel(panel As Control)
        mCurPanel = panel
        mCurPanelState = PanelAnimationState.Hiding
        tmrTransitionPopup.Interval = 10
        tmrTransitionPopup.Start()
    End Sub

    ''' <summary>
    ''' A hidden panel starts with its top at the parent's top and slides up one tick at a time.
    ''' Interval 1 asks for ticks as fast as the timer allows.
    ''' </summary>
    Private Sub ShowPanel(panel As Control)
        mCurPanel = panel
        If Not mCurPanel.Visible Then
            mCurPanel.Top = btnTransitions.Parent.Top
            mCurPanel.Visible = True
        End If

        mCurPanelState = PanelAnimationState.Showing
        tmrTransitionPopup.Interval = 1
        tmrTransitionPopup.Start()
    End Sub

    ''' <summary>
    ''' Animation state machine. Showing ends when the panel's bottom meets the parent's top: with
    ''' parent top 400 and height 150, Top steps 390, 380 and on to 250, after 15 ticks. Hiding ends
    ''' once Top is back at 400 or more.
    ''' </summary>
    Private Sub tmrTransitionPopup_Tick(sender As Object, e As EventArgs) Handles tmrTransitionPopup.Tick
        If mCurPanel Is Nothing Then Return
        Select Case mCurPanelState
            Case PanelAnimationState.Hiding
                mCurPanel.Top += 10
                If mCurPanel.Top < btnTransitions.Parent.Top Then Return

                ' When a different panel was asked for while this one hid, it is shown now, so
                ' only one panel is ever out at a time.
                If mNextPanel IsNot Nothing Then
                    ShowPanel(mNextPanel)
                Else
                    tmrTransitionPopup.Stop()
                    mCurPanel.Visible = False
                    mCurPanel = Nothing
                    mCurPanelState = PanelAnimationState.None
                End If
            Case PanelAnimationState.Showing
                mCurPanel.Top = Math.Max(mCurPanel.Top - 10, btnTransitions.Parent.Top - mCurPanel.Height)
                If mCurPanel.Top <= btnTransitions.Parent.Top - mCurPanel.Height Then
                    tmrTransitionPopup.Stop()
                    ' A locked panel stays open. An unlocked one (opened by hover) becomes
                    ' SpringLoaded and closes once the cursor is found outside it.
                    If mLockPanel Then
                        mCurPanelState = PanelAnimationState.None
                    Else
                        mCurPanelState = PanelAnimationState.SpringLoaded
                    End If
                End If
            Case PanelAnimationState.SpringLoaded
                ' Reached only when MouseLeave restarted the timer with a 1-second interval, so
                ' the panel closes a second after the cursor leaves it.
                If mCurPanel IsNot Nothing Then
                    Dim r As Rectangle = mCurPanel.RectangleToScreen(mCurPanel.ClientRectangle)
                    Dim pt As Point = Cursor.Position
                    If Not r.Contains(pt) Then
                        HidePanel(mCurPanel)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' While spring-loaded, coming back in cancels the pending close. Otherwise, hovering a button
    ''' that has a panel in its Tag opens that panel unlocked, or swaps it in for the current one.
    ''' </summary>
    Private Sub pnlTransitionControls_MouseEnter(sender As Object, e As EventArgs) Handles pnlTransitionControls.MouseEnter, btnTransitions.MouseEnter
        If mCurPanelState = PanelAnimationState.SpringLoaded Then
            tmrTransitionPopup.Stop()
        Else
            Dim ctrl As Control = sender
            If ctrl.GetType Is GetType(Button) Then
                Dim newpanel As Control = ctrl.Tag
                If newpanel IsNot mCurPanel Then
                    mLockPanel = False
                    If mCurPanel Is Nothing Then
                        ShowPanel(newpanel)
                    Else
                        mNextPanel = newpanel
                        HidePanel(mCurPanel)
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The leave event fires when moving between the panel's own children, so the cursor is tested
    ''' against the panel's screen bounds before the delayed close starts.
    ''' </summary>
    Private Sub pnlTransitionControls_MouseLeave(sender As Object, e As EventArgs) Handles pnlTransitionControls.MouseLeave, btnTransitions.MouseLeave
        If mCurPanelState = PanelAnimationState.SpringLoaded Then
            If Not mCurPanel.RectangleToScreen(mCurPanel.ClientRectangle).Contains(Cursor.Position) Then
                tmrTransitionPopup.Stop()
                tmrTransitionPopup.Interval = 1000
                tmrTransitionPopup.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drag-resize state for the panel title. mbResizing is also used by imgPreview_Resize and
    ''' btnAuxDisplay_Click as a guard against re-entry.
    ''' </summary>
    Private mStartY As Integer
    Private mStartH As Integer
    Private mbResizing As Integer

    Private Sub lblTranstionsTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles lblTranstionsTitle.MouseDown
        If e.Button = MouseButtons.Left AndAlso mCurPanel IsNot Nothing Then
            mStartY = Cursor.Position.Y
            mStartH = mCurPanel.Height
            mbResizing = True
        End If
    End Sub

    ''' <summary>
    ''' Dragging the title upward makes the panel taller and keeps its bottom at the parent's top.
    ''' Example: starting at height 150 with cursor Y 300, moving to Y 260 gives height 190 and Top
    ''' = parent top minus 190.
    ''' </summary>
    Private Sub lblTranstionsTitle_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTranstionsTitle.MouseMove
        If mbResizing Then
            mCurPanel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            mCurPanel.Height = mStartH + mStartY - Cursor.Position.Y
            mCurPanel.Top = btnTransitions.Parent.Top - mCurPanel.Height
        End If
    End Sub

    Private Sub lblTranstionsTitle_MouseUp(sender As Object, e As MouseEventArgs) Handles lblTranstionsTitle.MouseUp
        mbResizing = False
    End Sub

    ''' <summary>
    ''' Redraws the selected slide at the new size with a one-off Canvas marked as the last frame.
    ''' The guard stops a nested redraw, since Canvas.Paint sets the control's Size, which can raise
    ''' Resize again; resizes during a panel drag are skipped as well.
    ''' </summary>
    Private Sub imgPreview_Resize(sender As Object, e As EventArgs) Handles imgPreview.Resize
        ' force a repaint with current renderable
        If mbResizing Then Return
        If lstSlides.SelectedItems.Count = 0 Then Return
        Dim item As Renderable = lstSlides.SelectedItems(0).Tag
        Dim paintCanvas As New Canvas(CType(sender, PictureBox), mCurPage, True)
        mbResizing = True
        paintCanvas.Paint(item)
        mbResizing = False
        ' Dispose keeps the bitmap the box is now showing, so the redrawn frame stays visible.
        paintCanvas.Dispose()
    End Sub

    Private Sub lblTranstionsTitle_Paint(sender As Object, e As PaintEventArgs) Handles lblTranstionsTitle.Paint
        Dim ctrl As Control = sender
        Dim c As Color = SystemColors.ActiveCaption
        ' Gradient end colour is the caption colour darkened to 70% per channel; for example, R
        ' 200 becomes 140.
        c = Color.FromArgb(c.R * 0.7, c.G * 0.7, c.B * 0.7)
        Using brush As New Drawing2D.LinearGradientBrush(ctrl.Bounds, SystemColors.ActiveCaption, c, Drawing2D.LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(brush, ctrl.Bounds)
        End Using
        Using textBrush As New SolidBrush(ctrl.ForeColor)
            e.Graphics.DrawString(ctrl.Text, ctrl.Font, textBrush, New RectangleF(0, 0, ctrl.Width, ctrl.Height))
        End Using
    End Sub

    Private Sub btnAuxDisplay_Click(sender As Object, e As EventArgs) Handles btnAuxDisplay.Click
        ' The canvas list is rebuilt each time, with the preview always first and the aux display
        ' added only while checked.
        mCanvases.Clear()
        mCanvases.Add(imgPreview)
        If btnAuxDisplay.Checked Then
            mCanvases.Add(sAuxDisplay.PictureBox1)
            If lstSlides.SelectedItems.Count <> 0 Then

                If sAuxDisplay.Visible Then
                    Dim item As Renderable = lstSlides.SelectedItems(0).Tag
                    RenderPage(item, mCurPage, False)
                Else
                    ' When the aux display is hidden, it is shown (its Load sizes it and clears its
                    ' picture) and then painted once so it does not appear blank. Later changes reach it through mCanvases.
                    sAuxDisplay.Visible = True
                    Dim item As Renderable = lstSlides.SelectedItems(0).Tag
                    Dim paintCanvas As New Canvas(sAuxDisplay.PictureBox1, mCurPage, True)
                    mbResizing = True
                    paintCanvas.Paint(item)
                    mbResizing = False
                    paintCanvas.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' With nothing selected it picks the first slide in the list; otherwise it picks the first
    ''' slide of the selected slide's group.
    ''' </summary>
    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        If lstSlides.SelectedItems.Count = 0 Then
            lstSlides.Items.Item(0).Selected = True
        Else
            lstSlides.SelectedItems(0).Group.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the last slide of the current group and opens it on its last page through
    ''' mNextPage.
    ''' </summary>
    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        If lstSlides.SelectedItems.Count = 0 Then Return
        Dim grp As ListViewGroup = lstSlides.SelectedItems(0).Group
        Dim item As ListViewItem = grp.Items(grp.Items.Count - 1)
        Dim slide As Renderable = item.Tag
        ' The current selection is cleared first, so selecting the last item always raises a
        ' selection change.
        lstSlides.SelectedItems.Clear()
        mNextPage = slide.PageCount
        item.Selected = True
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        PrevPage()
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        NextPage()
    End Sub

    ''' <summary>
    ''' Starts autoplay and swaps the Play button for Pause.
    ''' </summary>
    Private Sub btnPlay_Click(sender As Object, e As EventArgs) Handles btnPlay.Click
        tmrFrameTimer.Enabled = True
        ToolStrip1.SuspendLayout()
        btnPlay.Visible = False
        btnPause.Visible = True
        ToolStrip1.ResumeLayout()
        ' Mono lays out only the buttons' owner, this ToolStrip1, and not frmMain's tool strip that shows them once merged.
        btnPause.GetCurrentParent.PerformLayout()
    End Sub

    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click
        tmrFrameTimer.Enabled = False
        ToolStrip1.SuspendLayout()
        btnPause.Visible = False
        btnPlay.Visible = True
        ToolStrip1.ResumeLayout()
        btnPlay.GetCurrentParent.PerformLayout()
    End Sub

    ''' <summary>
    ''' Autoplay step. It moves through the pages of the selected slide, and after the last page it
    ''' goes to the next checked slide, wrapping to the start of the list. The second loop includes
    ''' the current item, so if it is the only checked slide it is selected again and plays from
    ''' page 1. With no checked slide, autoplay stays on the last page.
    ''' </summary>
    Private Sub tmrFrameTimer_Tick(sender As Object, e As EventArgs) Handles tmrFrameTimer.Tick
        If lstSlides.SelectedItems.Count = 0 Then Return
        Dim item As ListViewItem = lstSlides.SelectedItems(0)
        Dim slide As Renderable = item.Tag

        If mCurPage = slide.PageCount Then
            Dim pageItem As ListViewItem = item
            For I As Integer = pageItem.Index + 1 To lstSlides.Items.Count - 1
                item = lstSlides.Items(I)
                If item.Checked Then
                    pageItem.Selected = False
                    item.Selected = True
                    Return
                End If
            Next
            For I As Integer = 0 To pageItem.Index
                item = lstSlides.Items(I)
                If item.Checked Then
                    pageItem.Selected = False
                    item.Selected = True
                    Return
                End If
            Next
        Else
            mCurPage += 1
            RenderPage(slide, mCurPage, True)
        End If

    End Sub

    ''' <summary>
    ''' Sorts first by group name and then by slide name, both compared as strings, so slides inside
    ''' each group are alphabetical.
    ''' </summary>
    Private Class ListSorter
        Implements IComparer

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim a As ListViewItem = x
            Dim b As ListViewItem = y

            If a.Group IsNot b.Group Then
                Return a.Group.Name.CompareTo(b.Group.Name)
            End If
            Dim r1 As Renderable = a.Tag
            Dim r2 As Renderable = b.Tag
            Return String.Compare(r1.Name, r2.Name)
        End Function
    End Class

End Class
