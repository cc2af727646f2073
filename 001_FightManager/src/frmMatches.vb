' Shows every match of the tournament in one list ordered by tournament sequence, keeps it in step
' with the shared manager's fight and division events, and lets the user reorder, reassign, reset
' and open matches. Each list item carries a RowData tag pointing at its FightRow, and
' mFightListViewItems maps fight IDs to items so events that arrive by ID can find their item,
' including items the mat filter keeps out of the list. UpdateItem recomputes one item's icon,
' tooltip, error level, status text and colours from its row. Most handlers change data, have the
' manager recompute statuses, refresh items with UpdateItem and then call PushToAux so
' upcoming-match reports repaint. A timer advances mIconPhase so CheckFight can alternate two
' icons per item to make them blink, and handlers that can be raised off the UI thread marshal
' back with Invoke or BeginInvoke before taking mSyncLock.
Imports JudoTimer.Messaging
Imports System.Data.SqlClient
Imports System.ServiceModel

Public Class frmMatches
    ''' <summary>
    ''' Fight ID to list item, for every mat even when the filter keeps an item out of lvwMatches;
    ''' dependency checks look fights up here by the ID that follows a W- or L- prefix.
    ''' </summary>
    Private mFightListViewItems As New Dictionary(Of String, ListViewItem)
    Private mListItems As New List(Of ListViewItem)

    ''' <summary>
    ''' Advanced on each timer tick; its parity picks which of two icons a blinking item shows.
    ''' </summary>
    Private mIconPhase As Integer = 0
    ''' <summary>
    ''' Mat shown by the filter combo: 0 means all mats, any other value lists only fights whose
    ''' MatNumber equals it.
    ''' </summary>
    Private mCurMat As Integer = 0

    ''' <summary>
    ''' Serializes changes to lvwMatches and the ID map across the event handlers.
    ''' </summary>
    Private mSyncLock As New Object

    ''' <summary>
    ''' A member's position is used directly as a ListView image index, so the member order must
    ''' match the order of images in the list's image list.
    ''' </summary>
    Private Enum Images
        Normal
        CheckMark
        RedX
        RedCircleBang
        Warning
        NextMatch
        RedCircleX
        RedFlag
        TwoPeopleWarning
        NextMatchDark
        NextMatchWithZap
        Sleeping
    End Enum

    ''' <summary>
    ''' Signature used by the fight handlers to re-invoke themselves on the UI thread.
    ''' </summary>
    Public Delegate Sub FightDelegate(ByVal f As TournamentDB.FightRow)

    ' Simple business object (a DataRowView is better).
    Private Class RowData
        Public Row As TournamentDB.FightRow
        Public Item As ListViewItem
        Public FightID As String
        Public DivID As String

        Public Sub New(ByVal lvi As ListViewItem, ByVal row As TournamentDB.FightRow)
            Me.Item = lvi
            Me.Row = row
        End Sub
    End Class

    ' Implements the manual sorting of items by column.
    Private Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' Orders by OrderWithinTournament ascending. A row that is detached, deleted or has no
        ''' order sorts after the other row, with x checked first, so two such rows compare as 1.
        ''' Example: orders 3 and 7 give -1, so the 3 is listed first.
        ''' </summary>
        Public Function Compare(ByVal x As System.Object, ByVal y As System.Object) As Integer Implements System.Collections.IComparer.Compare
            Dim item1, item2 As TournamentDB.FightRow
            Dim result As Integer

            item1 = CType(CType(x, ListViewItem).Tag, RowData).Row
            item2 = CType(CType(y, ListViewItem).Tag, RowData).Row
            If item1.RowState = DataRowState.Detached OrElse item1.RowState = DataRowState.Deleted OrElse item1.IsOrderWithinTournamentNull Then
                result = 1
            ElseIf item2.RowState = DataRowState.Detached OrElse item2.RowState = DataRowState.Deleted OrElse item2.IsOrderWithinTournamentNull Then
                result = -1
            ElseIf item1.OrderWithinTournament = item2.OrderWithinTournament Then
                result = 0
            ElseIf item1.OrderWithinTournament < item2.OrderWithinTournament Then
                result = -1
            Else
                result = 1
            End If
            Return result
        End Function

    End Class

    ''' <summary>
    ''' Exposes the form's tool strip to code outside the form.
    ''' </summary>
    Public ReadOnly Property MainToolStrip As ToolStrip
        Get
            Return ToolStrip1
        End Get
    End Property

    ''' <summary>
    ''' Subscribes to the manager's events so the list follows changes made elsewhere; several
    ''' handlers check InvokeRequired because these events can be raised off the UI thread. The
    ''' comparer is installed so every later Sort call orders by tournament sequence.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        AddHandler Common.sManager.FightStarted, AddressOf OnFightStart
        AddHandler Common.sManager.FightEnded, AddressOf OnFightEnd
        AddHandler Common.sManager.FightChanged, AddressOf OnFightChanged
        AddHandler Common.sManager.DivisionChanged, AddressOf OnDivisionChanged
        ' A division can come with its fights (a team match set up before it was added).
        AddHandler Common.sManager.DivisionAdded, Sub(div) OnDivisionChanged(div, Nothing)
        AddHandler Common.sManager.DivisionDeleted, AddressOf OnDivisionDelete
        AddHandler Common.sManager.FileLoaded, AddressOf OnFileLoad
        ' Hooked on the typed table's deleting event, so the item is removed while the row can
        ' still be read.
        AddHandler Common.sManager.DB.Fight.FightRowDeleting, AddressOf OnFightRowDeleting
        AddHandler Common.sManager.NumberOfMatsChanged, AddressOf OnNumberOfMatsChanged

        Me.lvwMatches.ListViewItemSorter = New ListViewItemComparer

        Me.ContextMenuStrip1.Items.Remove(Me.mnuMatchData)

    End Sub

    Private Sub frmMatches_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        btnShowBracket.Checked = False
        btnShowBracket.Invalidate()
        lvwMatches.Focus()
    End Sub

    ''' <summary>
    ''' Results entry starts disabled until something is selected, then the mat column and mat
    ''' filter are set up from the current mat count before the columns are sized.
    ''' </summary>
    Private Sub frmMatches_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnEnterResults.Enabled = False
        Me.mnuEnterResults.Enabled = Me.btnEnterResults.Enabled
        OnNumberOfMatsChanged(Nothing, Nothing)

        ' Status is fixed at 100 pixels; the list width less 25 is split in thirds, and each
        ' player column gives up half of the fixed columns. Example: width 925, mat 40, number 50
        ' gives tw = 300 and fix = 190, so the match column is 300 and each player column 205.
        Dim PW As Integer = 100
        Dim fix As Integer = PW + colMat.Width + colNum.Width
        Dim tw As Integer = (lvwMatches.Width - 25) \ 3
        colMatch.Width = tw
        colStatus.Width = PW
        colPlayer1.Width = tw - (fix \ 2)
        colPlayer2.Width = tw - (fix \ 2)
    End Sub

    ''' <summary>
    ''' Recomputes one item from its fight row and writes back to the row itself: it may set Status
    ''' to Done and always rebuilds ErrorLevel and ErrorMessage. Order checks compare item
    ''' positions, so the item should be in lvwMatches and the list already sorted; an item outside
    ''' the list has Index -1, which makes any dependency count as out of order. Detached or deleted
    ''' rows are left untouched.
    ''' </summary>
    Public Sub UpdateItem(ByVal lvi As ListViewItem, Optional ByVal bIgnoreNextMatch As Boolean = False)
        Dim f As TournamentDB.FightRow
        Dim strStatus As String
        Dim iIcon As Integer
        Dim clrStatusColor As System.Drawing.Color
        Dim c As Color

        f = CType(lvi.Tag, RowData).Row
        If f.RowState <> DataRowState.Detached AndAlso f.RowState <> DataRowState.Deleted Then
            lvi.ToolTipText = ""
            ' A recorded winner or a bye on either side marks the fight Done before anything else
            ' is judged.
            If Not String.IsNullOrEmpty(f.Winner) Or f.Player1ID = "Bye" Or f.Player2ID = "Bye" Then
                f.Status = TournamentDB.FightRow.eStatus.Done
            End If
            iIcon = Images.Normal
            If Common.sManager.Divisions(f.DivID).IsDone Then
                c = Color.Gray
            Else
                c = Color.Black
            End If
            ' Match text turns gray once the whole division is finished; the rest of the row turns
            ' dark gray once this fight is done or unnecessary.
            If lvi.SubItems(colMatch.Index).ForeColor <> c Then lvi.SubItems(colMatch.Index).ForeColor = c
            If f.Status = TournamentDB.FightRow.eStatus.Done Or f.Status = TournamentDB.FightRow.eStatus.Unnecessary Then
                c = Color.DarkGray
            Else
                c = Color.Black
            End If
            If lvi.ForeColor <> c Then lvi.ForeColor = c

            ' Cleared on every pass, so a problem that has gone away stops showing.
            f.ErrorLevel = JudoTimer.Messaging.Common.eErrorLevel.None
            f.ErrorMessage = ""
            If f.Winner <> "" Then
                iIcon = Images.CheckMark
                lvi.ToolTipText = My.Resources.MatchOver
            ElseIf f.Status = TournamentDB.FightRow.eStatus.OnTheMat Then
                ' Even phases show the zap icon and odd ones the plain icon; the timer moves the
                ' phase.
                If mIconPhase Mod 2 = 0 Then
                    iIcon = Images.NextMatchWithZap
                Else
                    iIcon = Images.NextMatch
                End If
                lvi.ToolTipText = My.Resources.CurrentMatch
            ElseIf f.Status = TournamentDB.FightRow.eStatus.OnTheMat And Not bIgnoreNextMatch Then
                iIcon = Images.NextMatch
                lvi.ToolTipText = My.Resources.NextMatch
            Else
                ' Check to see if a dependency complains about this being out of order.
                If f.Player1ID.StartsWith("W-") Or f.Player1ID.StartsWith("L-") Then
                    If Not mFightListViewItems.ContainsKey(f.Player1ID.Substring(2)) OrElse (mFightListViewItems(f.Player1ID.Substring(2)).Index >= lvi.Index) Then
                        iIcon = Images.RedCircleBang
                        f.ErrorLevel = JudoTimer.Messaging.Common.eErrorLevel.Critical
                        f.ErrorMessage = My.Resources.Error_MatchOrder
                    End If
                End If
                If f.Player2ID.StartsWith("W-") Or f.Player2ID.StartsWith("L-") Then
                    If Not mFightListViewItems.ContainsKey(f.Player2ID.Substring(2)) OrElse (mFightListViewItems(f.Player2ID.Substring(2)).Index >= lvi.Index) Then
                        iIcon = Images.RedCircleBang
                        f.ErrorLevel = JudoTimer.Messaging.Common.eErrorLevel.Critical
                        f.ErrorMessage = My.Resources.Error_MatchOrder
                    End If
                End If
            End If
            ' Only items with no stronger mark are compared with the item directly above: a
            ' warning when this fight takes that fight's winner or loser, or when a real
            ' competitor other than Bye is in both. Example: the item above has Player2ID P7 and
            ' this one has Player1ID P7, so it gets the warning icon.
            If iIcon = Images.Normal OrElse iIcon = Images.NextMatch Then
                If lvi.Index > 0 Then
                    Dim f2 As TournamentDB.FightRow
                    f2 = CType(lvwMatches.Items(lvi.Index - 1).Tag, RowData).Row
                    If f.Player1ID.EndsWith(f2.ID) Or f.Player2ID.EndsWith(f2.ID) _
                        Or ((f.Player1ID = f2.Player1ID Or f.Player1ID = f2.Player2ID) And f.Player1ID <> "Bye") _
                        Or ((f.Player2ID = f2.Player1ID Or f.Player2ID = f2.Player2ID) And f.Player2ID <> "Bye") Then
                        f.ErrorMessage = My.Resources.Warning_BackToBackMatches
                        f.ErrorLevel = JudoTimer.Messaging.Common.eErrorLevel.Warning
                        iIcon = Images.Warning
                        ' An on-the-mat fight still switches to the next-match icon on even
                        ' phases, so it keeps blinking even with a warning.
                        If f.Status = TournamentDB.FightRow.eStatus.OnTheMat AndAlso mIconPhase Mod 2 = 0 Then
                            iIcon = Images.NextMatch
                        End If
                    End If
                End If
            End If
            lvi.ImageIndex = iIcon
            ' Error or warning text replaces the status tooltip whenever one was found.
            If f.ErrorLevel <> JudoTimer.Messaging.Common.eErrorLevel.None Then
                lvi.ToolTipText = f.ErrorMessage
            End If

            strStatus = FightStatusString(f)
            clrStatusColor = GetStatusColor(f)

            ' I change the values only when they are different because
            ' otherwise the control does more processing than necessary.
            If lvi.Text <> f.OrderWithinTournament.ToString Then
                lvi.Text = f.OrderWithinTournament.ToString
            End If

            Dim strMatch As String = String.Format(My.Resources.Match + " {0}, {1}", f.MatchNum, f.DivisionRow.Description)
            ' Cells 2, 4 and 5 are addressed by position while the others go through the column
            ' objects' Index, so both must agree with the cell order built in
            ' CreateFightListViewItem.
            If lvi.SubItems(2).Text <> strMatch Then
                lvi.SubItems(2).Text = strMatch
            End If
            ' Names follow LeftPlayerID and RightPlayerID, so a side swap shows here.
            If lvi.SubItems(4).Text <> Common.sManager.GetPlayerName(f.LeftPlayerID, 0) Then
                lvi.SubItems(4).Text = Common.sManager.GetPlayerName(f.LeftPlayerID, 0)
            End If
            If lvi.SubItems(5).Text <> Common.sManager.GetPlayerName(f.RightPlayerID, 0) Then
                lvi.SubItems(5).Text = Common.sManager.GetPlayerName(f.RightPlayerID, 0)
            End If
            If lvi.SubItems(colMat.Index).Text <> f.MatNumber.ToString Then
                lvi.SubItems(Me.colMat.Index).Text = f.MatNumber.ToString
            End If
            If lvi.SubItems(Me.colStatus.Index).Text <> strStatus Then
                lvi.SubItems(Me.colStatus.Index).Text = strStatus
            End If
            If lvi.SubItems(Me.colStatus.Index).BackColor <> clrStatusColor Then
                lvi.SubItems(Me.colStatus.Index).BackColor = clrStatusColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tints the status cell by mat, cycling six tints on MatNumber Mod 6, and darkens active
    ''' fights by scaling the reduced channels: 0.4 on the mat, 0.7 on deck, 0.9 in the hole, and 1
    ''' otherwise, which gives plain white. Example: mat 1 on the mat gives (102, 102, 255); mat 2
    ''' on deck gives about (178, 255, 178).
    ''' </summary>
    Private Function GetStatusColor(ByVal f As TournamentDB.FightRow) As Color

        Dim Mult As Single
        Dim ThisColor As Color

        Mult = 1
        Select Case f.Status
            Case TournamentDB.FightRow.eStatus.OnTheMat
                Mult = 0.4
            Case TournamentDB.FightRow.eStatus.OnDeck
                Mult = 0.7
            Case TournamentDB.FightRow.eStatus.InTheHole
                Mult = 0.9
        End Select
        Select Case f.MatNumber Mod 6
            Case 1 : ThisColor = Color.FromArgb(255 * Mult, 255 * Mult, 255)
            Case 2 : ThisColor = Color.FromArgb(255 * Mult, 255, 255 * Mult)
            Case 3 : ThisColor = Color.FromArgb(255, 255 * Mult, 255 * Mult)
            Case 4 : ThisColor = Color.FromArgb(255, 255, 255 * Mult)
            Case 5 : ThisColor = Color.FromArgb(255, 255 * Mult, 255)
            Case 0 : ThisColor = Color.FromArgb(255 * Mult, 255, 255)
        End Select
        Return ThisColor
    End Function

    ''' <summary>
    ''' Statuses other than those listed fall back to the enum name and Unnecessary shows as empty.
    ''' The three active states get the mat in brackets only when there are several mats. Example:
    ''' on deck on mat 3 of 4 gives the OnDeck text followed by " [3]".
    ''' </summary>
    Public Function FightStatusString(ByVal f As TournamentDB.FightRow) As String

        Dim MatString As String = String.Empty

        ' Only add a mat number if there is more than one mat in the tournament
        If Common.sManager.NumberOfMats > 1 Then
            MatString = " [" & f.MatNumber.ToString & "]"
        End If
        Select Case f.Status
            Case TournamentDB.FightRow.eStatus.Done
                Return My.Resources.Done
            Case TournamentDB.FightRow.eStatus.Unnecessary
                Return ""
            Case TournamentDB.FightRow.eStatus.OnTheMat
                Return My.Resources.OnTheMat & MatString
            Case TournamentDB.FightRow.eStatus.OnDeck
                Return My.Resources.OnDeck & MatString
            Case TournamentDB.FightRow.eStatus.InTheHole
                Return My.Resources.InTheHole & MatString
            Case Else
                Return f.Status.ToString
        End Select
    End Function

    ''' <summary>
    ''' Builds an item with six cells in column order (sequence, mat, match, status, left name,
    ''' right name) and stores it in the map under the fight ID, replacing any earlier entry. It
    ''' neither adds the item to the list nor calls UpdateItem.
    ''' </summary>
    Public Function CreateFightListViewItem(ByVal f As TournamentDB.FightRow) As ListViewItem
        Dim player1, player2 As String
        Dim strMatch As String
        Dim strSeq As String
        Dim lvi As ListViewItem

        player1 = Common.sManager.GetPlayerName(f.LeftPlayerID, 0)
        player2 = Common.sManager.GetPlayerName(f.RightPlayerID, 0)

        strMatch = String.Format(My.Resources.Match + " {0}, {1}", f.MatchNum, f.DivisionRow.Description)
        strSeq = f.OrderWithinTournament.ToString

        lvi = New ListViewItem(New String() {strSeq, f.MatNumber.ToString, strMatch, FightStatusString(f), player1, player2})
        lvi.Tag = New RowData(lvi, f)

        mFightListViewItems(f.ID) = lvi

        Return lvi
    End Function

    ''' <summary>
    ''' Brings a division's fights into the list: known items are refreshed, new ones created, and
    ''' each fight on the shown mat, or on any mat when there is no filter, is put in lvwMatches
    ''' unless it is already there. The list is then re-sorted and every mapped item refreshed so
    ''' order checks see final positions. Nothing happens when the division row is missing, detached
    ''' or deleted, or the division has no fights.
    ''' </summary>
    Public Sub OnDivisionChanged(ByVal div As Division, ByVal oldBracket As BracketBase)

        If div.Row IsNot Nothing AndAlso div.Row.RowState <> DataRowState.Detached AndAlso div.Row.RowState <> DataRowState.Deleted Then

            Dim i As Integer
            Dim lvi As ListViewItem
            If div.Fights IsNot Nothing Then


                SyncLock mSyncLock

                    lvwMatches.BeginUpdate()

                    For i = 0 To div.Fights.Count - 1
                        Dim f As TournamentDB.FightRow
                        f = div.Fights.Item(i)
                        Dim player1, player2 As String
                        Dim strMatch As String
                        Dim strSeq As String
                        Dim str As String
                        Dim strMat As String

                        player1 = Common.sManager.GetPlayerName(f.LeftPlayerID, 0)
                        player2 = Common.sManager.GetPlayerName(f.RightPlayerID, 0)

                        strMatch = String.Format(My.Resources.Match + " {0}, {1}", f.MatchNum, div.Description)
                        strSeq = (f.OrderWithinTournament + 1).ToString
                        str = ""
                        strMat = ""

                        If mFightListViewItems.ContainsKey(f.ID) Then
                            lvi = mFightListViewItems(f.ID)
                            ' Refreshed before the re-sort, so its order marks are rechecked by
                            ' the pass after sorting.
                            UpdateItem(lvi)
                        Else
                            lvi = CreateFightListViewItem(f)
                            mFightListViewItems(f.ID) = lvi
                        End If

                        If (f.MatNumber = mCurMat Or mCurMat = 0) And lvi.ListView IsNot lvwMatches Then
                            ' This is needed because it won't let a SVItem be in two controls
                            ' at the same time.
                            For Each ltvi As ListViewItem In lvwMatches.Items
                                ' When another item for the same fight is already listed, it takes
                                ' over the map entry, so the list keeps one item per fight.
                                If CType(ltvi.Tag, RowData).Row.ID = f.ID Then
                                    mFightListViewItems(f.ID) = ltvi
                                    lvi = ltvi
                                    Exit For
                                End If
                            Next
                            If lvi.ListView IsNot lvwMatches Then lvwMatches.Items.Add(lvi)
                        End If

                    Next
                    ' Marks unsaved changes, then re-sorts so the refresh below judges
                    ' dependencies on final positions.
                    Common.gChangesMade = True
                    lvwMatches.Sorting = SortOrder.Ascending
                    lvwMatches.Sort()

                    For Each lvi In mFightListViewItems.Values
                        UpdateItem(lvi)
                    Next
                    lvwMatches.EndUpdate()
                End SyncLock

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only re-sorts and refreshes what remains; items leave the list in OnFightRowDeleting.
    ''' </summary>
    Private Sub OnDivisionDelete(ByVal div As Division)
        lvwMatches.Sorting = SortOrder.Ascending
        lvwMatches.Sort()
        For Each ltvi In mFightListViewItems.Values
            UpdateItem(ltvi)
        Next
    End Sub

    ''' <summary>
    ''' Uses BeginInvoke, so the caller does not wait. The started fight gets the zap icon at once,
    ''' then each listed item is refreshed, which sets icons from row status, and the reports
    ''' repaint. Fights not in the map are ignored.
    ''' </summary>
    Public Sub OnFightStart(ByVal f As TournamentDB.FightRow)
        If f Is Nothing Then Return

        If Me.InvokeRequired Then
            Me.BeginInvoke(New FightDelegate(AddressOf OnFightStart), f)
            Return
        End If

        If mFightListViewItems.ContainsKey(f.ID) Then
            SyncLock mSyncLock
                Dim lvi As ListViewItem

                lvi = mFightListViewItems(f.ID)
                lvi.ImageIndex = Images.NextMatchWithZap
                lvi.ToolTipText = My.Resources.CurrentMatch
                For Each lvi In lvwMatches.Items
                    UpdateItem(lvi)
                Next
            End SyncLock
            PushToAux()
        End If
    End Sub

    ''' <summary>
    ''' Unlike OnFightStart, this waits for the UI thread through Invoke. It marks the fight's icon
    ''' done, has the manager recompute statuses and refreshes listed items through
    ''' UpdateStatusColumn, then takes the later of the two players' last match times plus the
    ''' minimum rest.
    ''' </summary>
    Public Sub OnFightEnd(ByVal f As TournamentDB.FightRow)

        If f Is Nothing Then Return

        If Me.InvokeRequired Then
            Me.Invoke(New FightDelegate(AddressOf OnFightEnd), f)
            Return
        End If

        If mFightListViewItems.ContainsKey(f.ID) Then
            SyncLock mSyncLock
                mFightListViewItems(f.ID).ImageIndex = Images.CheckMark

                UpdateStatusColumn()

                Dim dteLatest As Date = Date.MinValue
                ' A player not in the manager's table leaves the time at Date.MinValue.
                If Common.sManager.Players.ContainsKey(f.Player1ID) Then
                    dteLatest = Common.sManager.Players(f.Player1ID).LastMatchTime
                End If
                If Common.sManager.Players.ContainsKey(f.Player2ID) AndAlso _
                    Common.sManager.Players(f.Player2ID).LastMatchTime > dteLatest Then
                    dteLatest = Common.sManager.Players(f.Player2ID).LastMatchTime
                End If
                Dim dteDelay As Date = dteLatest + Common.sRules.MinTimeBetweenMatches
                If dteDelay > Now() Then

                End If
            End SyncLock
        End If
    End Sub

    Public Sub OnFightRowDeleting(ByVal sender As Object, ByVal e As TournamentDB.FightRowChangeEvent)
        If Me.InvokeRequired Then
            ' The handler is re-raised on the UI thread with the same arguments, and waited for, so the row
            ' can still be read before it is deleted.
            Me.Invoke(New TournamentDB.FightRowChangeEventHandler(AddressOf OnFightRowDeleting), New Object() {sender, e})
            Return
        End If

        SyncLock mSyncLock

            ' Removes the item from whichever list holds it and drops the map entry, so later
            ' events for this ID are ignored.
            If mFightListViewItems.ContainsKey(e.Row.ID) Then
                If mFightListViewItems(e.Row.ID).ListView IsNot Nothing Then mFightListViewItems(e.Row.ID).Remove()
                mFightListViewItems.Remove(e.Row.ID)
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Writes the name cells from Player1ID and Player2ID and sets the status colour; UpdateItem
    ''' then rewrites the name cells from the left and right IDs, so a swapped fight ends with its
    ''' names swapped. Fights not in the map are skipped, but the reports still repaint.
    ''' </summary>
    Public Sub OnFightChanged(ByVal f As TournamentDB.FightRow)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New FightDelegate(AddressOf OnFightChanged), f)
            Return
        End If

        SyncLock mSyncLock
            Dim lvi As ListViewItem
            If mFightListViewItems.ContainsKey(f.ID) Then
                lvi = mFightListViewItems(f.ID)
                lvi.SubItems(Me.colPlayer1.Index).Text = Common.sManager.GetPlayerName(f.Player1ID, 0)
                lvi.SubItems(Me.colPlayer2.Index).Text = Common.sManager.GetPlayerName(f.Player2ID, 0)
                lvi.SubItems(Me.colStatus.Index).BackColor = GetStatusColor(f)
                UpdateItem(lvi)
            End If
        End SyncLock

        PushToAux()
    End Sub

    ''' <summary>
    ''' Rebuilds the list after a load. Fights without a division row are deleted from the data and
    ''' from FightList; the others get fresh items. The chosen item is the last on-the-mat fight, or
    ''' else the first fight not done. When the manager finds no fight for its entry at index 1, the
    ''' chosen item becomes current on its own mat. AcceptChanges then commits every pending row
    ''' change, those deletions included.
    ''' </summary>
    Public Sub OnFileLoad()
        Dim lvi, lviSelectedItem As ListViewItem
        Dim lstToDelete As New List(Of TournamentDB.FightRow)

        ' Add all the matches to the listview
        lvwMatches.Items.Clear()
        ' The list is cleared but the map is not; CreateFightListViewItem overwrites each entry.
        For Each f As TournamentDB.FightRow In Common.sManager.FightList

            If f.DivisionRow Is Nothing Then
                lstToDelete.Add(f)
            Else
                lvi = CreateFightListViewItem(f)
                lvwMatches.Items.Add(lvi)

                If lviSelectedItem Is Nothing AndAlso f.Status <> TournamentDB.FightRow.eStatus.Done Then
                    lviSelectedItem = lvi
                End If
                If f.Status = TournamentDB.FightRow.eStatus.OnTheMat Then
                    lviSelectedItem = lvi
                End If
                ' Refreshed as each item is added, so order checks see only the items added so
                ' far; UpdateStatusColumn at the end refreshes them all again.
                UpdateItem(lvi)
            End If

        Next

        ' Delete the ones that don't belong to a division yet
        For Each f As TournamentDB.FightRow In lstToDelete
            ' Done in a second loop so FightList is not changed while the first loop enumerates
            ' it.
            CType(f, DataRow).Delete()
            Common.sManager.FightList.Remove(f)
        Next

        Common.sManager.DB.AcceptChanges()

        If Common.sManager.FindFight(Common.sManager(1)) Is Nothing And lviSelectedItem IsNot Nothing Then
            SetCurrentFight(lviSelectedItem)
        End If

        UpdateStatusColumn()
    End Sub

    ''' <summary>
    ''' With several mats the mat column is 40 wide and the combo lists a blank entry followed by 1
    ''' to N, so a combo index equals a mat number and index 0 means all mats. With one mat the
    ''' column gets zero width and the filter controls are hidden.
    ''' </summary>
    Public Sub OnNumberOfMatsChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Common.sManager.NumberOfMats > 1 Then
            colMat.Width = 40
            cboMatNumber.Items.Clear()
            cboMatNumber.Items.Add("")
            For i As Integer = 1 To Common.sManager.NumberOfMats
                cboMatNumber.Items.Add(i.ToString)
            Next
        Else
            colMat.Width = 0
        End If
        lblMatNumber.Visible = Common.sManager.NumberOfMats > 1
        cboMatNumber.Visible = Common.sManager.NumberOfMats > 1
    End Sub

    ''' <summary>
    ''' Owner drawing is handed back to the default rendering for headers and cells.
    ''' </summary>
    Private Sub lvwMatches_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lvwMatches.DrawColumnHeader
        e.DrawDefault = True
    End Sub

    Private Sub lvwMatches_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lvwMatches.DrawSubItem
        e.DrawDefault = True
    End Sub

    ''' <summary>
    ''' Statuses are recomputed first so each UpdateItem sees current values, then listed items are
    ''' refreshed and the reports repaint. Items kept out by the mat filter are not refreshed.
    ''' </summary>
    Private Sub UpdateStatusColumn()
        Common.sManager.UpdateFightStatuses()
        For Each lvi As ListViewItem In lvwMatches.Items
            UpdateItem(lvi)
        Next
        PushToAux()
    End Sub

    ''' <summary>
    ''' After a drag, gives the moved fight a new OrderWithinTournament taken from the item above
    ''' the target, and shifts every fight in between by one across the whole Fight table, hidden
    ''' mats included, so a gap-free sequence stays gap-free. Example: moving order 7 below order 2
    ''' gives 3, orders 3 to 6 become 4 to 7 and the fight takes 3; moving order 2 below order 7
    ''' gives 8, orders 3 to 7 become 2 to 6 and the fight takes 7.
    ''' </summary>
    Private Sub lvwMatches_OnItemsReordered(ByVal sender As Object, ByVal e As MyControls.ListViewExt2.ItemReorderedEventArgs) Handles lvwMatches.OnItemsReordered

        Dim f As TournamentDB.FightRow
        Dim order As Integer

        f = CType(e.Item.Tag, RowData).Row

        ' Allocate a new sequence number for the match within the tournament
        If e.TargetIndex > 0 Then
            order = CType(lvwMatches.Items(e.TargetIndex - 1).Tag, RowData).Row.OrderWithinTournament + 1
        Else
            order = 0
        End If

        If order < f.OrderWithinTournament Then
            ' Going up.  Make everything in between one higher than it was.
            For Each f0 As TournamentDB.FightRow In Common.sManager.DB.Fight
                If f0.OrderWithinTournament >= order And f0.OrderWithinTournament < f.OrderWithinTournament Then
                    f0.OrderWithinTournament += 1
                End If
            Next
        Else
            ' Going down.  Make everything in between one lower than it was
            For Each f0 As TournamentDB.FightRow In Common.sManager.DB.Fight
                If f0.OrderWithinTournament > f.OrderWithinTournament And f0.OrderWithinTournament < order Then
                    f0.OrderWithinTournament -= 1
                End If
            Next
            order -= 1
        End If
        ' Add in the new item
        f.OrderWithinTournament = order


        ' Allocate a new sequence number for all matches in this division
        lvwMatches.Sorting = SortOrder.Ascending
        ' The sort uses the new orders; the manager then rebuilds its fight list and statuses are
        ' recomputed for the new sequence.
        lvwMatches.Sort()

        Common.sManager.UpdateFightList()
        UpdateStatusColumn()
        Common.gChangesMade = True
    End Sub

    ''' <summary>
    ''' Before a drag is applied, checks that the fight stays below the fights feeding it through W-
    ''' or L- player IDs and above the fights its winner or loser goes to, comparing their positions
    ''' with the target index. Any breach writes a message to the status box and asks the user,
    ''' where OK lets the move go ahead and Cancel stops it. When several checks fail, the message
    ''' shown is from the last one.
    ''' </summary>
    Private Sub lvwMatches_OnItemsReordering(ByVal Sender As Object, ByVal e As MyControls.ListViewExt2.ItemReorderingEventArgs) Handles lvwMatches.ItemReordering

        Dim f As TournamentDB.FightRow
        Dim i As Integer

        f = CType(e.Item.Tag, RowData).Row

        txtStatus.Text = ""
        ' Example: Player1ID W-F3 with F3 at index 5 is refused for any target index of 5 or less.
        If (f.Player1ID.StartsWith("W-") Or f.Player1ID.StartsWith("L-")) AndAlso mFightListViewItems(f.Player1ID.Substring(2)).Index >= e.TargetIndex Then
            i = mFightListViewItems(f.Player1ID.Substring(2)).Index
            txtStatus.Text = String.Format("Cannot move match to be before a match that its dependent on ({0})", i)
            e.Cancel = True
        End If
        If (f.Player2ID.StartsWith("W-") Or f.Player2ID.StartsWith("L-")) AndAlso mFightListViewItems(f.Player2ID.Substring(2)).Index >= e.TargetIndex Then
            i = mFightListViewItems(f.Player2ID.Substring(2)).Index
            txtStatus.Text = String.Format("Cannot move match to be before a match that its dependent on ({0})", i)
            e.Cancel = True
        End If
        If f.WinnerToFight <> "" AndAlso mFightListViewItems(f.WinnerToFight).Index < e.TargetIndex Then
            i = mFightListViewItems(f.WinnerToFight).Index
            txtStatus.Text = String.Format("Cannot move match to be after a match that depends on it ({0})", i)
            e.Cancel = True
        End If
        If f.LoserToFight <> "" AndAlso mFightListViewItems(f.LoserToFight).Index < e.TargetIndex Then
            i = mFightListViewItems(f.LoserToFight).Index
            txtStatus.Text = String.Format("Cannot move match to be after a match that depends on it ({0})", i)
            e.Cancel = True
        End If

        If e.Cancel Then
            ' Cancel stays true only when the user picks Cancel in the box.
            e.Cancel = MessageBox.Show(txtStatus.Text & "." & vbCrLf & "Click OK to move it anyway or cancel to leave it where it was.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Private Sub btnSetNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetCurrentFight(lvwMatches.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' Makes the fight current on its own mat through the manager's mat-indexed property, then
    ''' refreshes the previously current item, if the map has it, and the new one. The old ID is
    ''' read before the assignment overwrites it.
    ''' </summary>
    Private Sub SetCurrentFight(ByVal lvi As ListViewItem)
        Dim f As TournamentDB.FightRow
        Dim lviPrev As ListViewItem

        f = CType(lvi.Tag, RowData).Row


        ' Remove the star icon from the previous match
        lviPrev = Nothing
        If Common.sManager(f.MatNumber) <> "" AndAlso mFightListViewItems.ContainsKey(Common.sManager(f.MatNumber)) Then
            lviPrev = mFightListViewItems(Common.sManager(f.MatNumber))
        End If
        Common.sManager(f.MatNumber) = f.ID
        If lviPrev IsNot Nothing Then UpdateItem(lviPrev)
        UpdateItem(lvi)

    End Sub

    ''' <summary>
    ''' Copies the player IDs and display names into both score objects before the edit dialog
    ''' opens, so the dialog shows current names. A selected item is needed; the button and menu are
    ''' enabled only when there is one.
    ''' </summary>
    Private Sub btnEnterResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterResults.Click, mnuEnterResults.Click

        Dim f As TournamentDB.FightRow

        f = CType(lvwMatches.SelectedItems.Item(0).Tag, RowData).Row

        f.Player1Score.PlayerID = f.Player1ID
        f.Player2Score.PlayerID = f.Player2ID

        f.Player1Score.Name = Common.sManager.GetPlayerName(f.Player1ID, 0)
        f.Player2Score.Name = Common.sManager.GetPlayerName(f.Player2ID, 0)

        Using frm As New frmEditMatch(f)
            frm.ShowDialog(Me)
        End Using


    End Sub

    ''' <summary>
    ''' After the manager reorders, the list is rebuilt in FightList order, reusing mapped items and
    ''' creating any that are missing. Every fight is added whatever its mat, and no Sort is called,
    ''' so the order follows FightList.
    ''' </summary>
    Private Sub btnShuffle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShuffleMatches.Click
        Using frmShuffle As New frmShuffleOptions
            If frmShuffle.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Common.sManager.Shuffle(frmShuffle.Algorithm, frmShuffle.OrderByClause)
                lvwMatches.Items.Clear()
                For Each f As TournamentDB.FightRow In Common.sManager.FightList
                    If mFightListViewItems.ContainsKey(f.ID) Then
                        If Not lvwMatches.Items.Contains(mFightListViewItems(f.ID)) Then
                            lvwMatches.Items.Add(mFightListViewItems(f.ID))
                        End If
                    Else
                        lvwMatches.Items.Add(CreateFightListViewItem(f))
                    End If
                Next
                UpdateStatusColumn()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Enables the actions when something is selected, then colours each row against the selected
    ''' fight. Match cells of the same division turn light steel blue and the others copy the mat
    ''' cell's colour. Player cells turn tan when the row feeds the selected fight, shares a
    ''' competitor with it, or takes its winner or loser. With nothing selected the IDs stay empty
    ''' and only the match cells are reset.
    ''' </summary>
    Private Sub lvwMatches_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwMatches.SelectedIndexChanged
        Dim f As TournamentDB.FightRow
        Dim divID As String = ""
        Dim fightID As String = ""
        Dim p1ID As String = ""
        Dim p2ID As String = ""
        Dim clrActiveDivision As Color = Color.LightSteelBlue
        Dim clrActiveFight As Color = Color.Tan

        If lvwMatches.SelectedItems.Count = 0 Then
            btnEnterResults.Enabled = False
            btnSwapPlayerSides.Enabled = False
            btnShowBracket.Enabled = False
        Else
            f = CType(lvwMatches.SelectedItems(0).Tag, RowData).Row
            divID = f.DivID
            fightID = f.ID
            p1ID = f.Player1ID
            p2ID = f.Player2ID
            ' Blanked so that byes do not count as a shared competitor.
            If p1ID = "Bye" Then p1ID = ""
            If p2ID = "Bye" Then p2ID = ""
            btnEnterResults.Enabled = True
            btnSwapPlayerSides.Enabled = True
            btnShowBracket.Enabled = True
        End If
        Me.mnuSwapPlayerSides.Enabled = Me.btnSwapPlayerSides.Enabled
        Me.mnuEnterResults.Enabled = Me.btnEnterResults.Enabled

        lvwMatches.BeginUpdate()
        For Each lvi As ListViewItem In lvwMatches.Items
            f = CType(lvi.Tag, RowData).Row
            If f.DivID = divID Then
                lvi.SubItems(Me.colMatch.Index).BackColor = clrActiveDivision
            Else
                lvi.SubItems(Me.colMatch.Index).BackColor = lvi.SubItems(1).BackColor
            End If

            Dim clr As Color = lvi.SubItems(Me.colPlayer1.Index).BackColor
            Dim c2 As Color = lvi.SubItems(Me.colPlayer2.Index).BackColor
            If fightID <> "" Then

                ' Highlight depending fights that are about to happen in a different color.
                If p1ID.EndsWith(f.ID) Or p2ID.EndsWith(f.ID) Then
                    clr = clrActiveFight
                    c2 = clrActiveFight
                End If

                ' Highlight players who might fight later in some "related" matches in a different color.
                If p1ID = f.Player1ID Or p2ID = f.Player1ID Or f.Player1ID.EndsWith(fightID) Then
                    clr = clrActiveFight
                End If
                If p1ID = f.Player2ID Or p2ID = f.Player2ID Or f.Player2ID.EndsWith(fightID) Then
                    c2 = clrActiveFight
                End If
            End If
            lvi.SubItems(Me.colPlayer1.Index).BackColor = clr
            lvi.SubItems(Me.colPlayer2.Index).BackColor = c2
        Next
        lvwMatches.EndUpdate()
    End Sub

    ''' <summary>
    ''' Each tick advances the blink phase and re-runs CheckFight on the listed items.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim lvi As ListViewItem

        mIconPhase += 1
        For Each lvi In lvwMatches.Items
            CheckFight(lvi)
        Next
    End Sub

    ''' <summary>
    ''' Builds a two-frame icon pair for blinking. Frame 1 reflects error level, done, on deck and
    ''' on the mat. Frame 0 matches it except that the mat's current fight shows the zap and a fight
    ''' whose players have not rested MinTimeBetweenMatches shows sleeping in both frames, with a
    ''' tooltip giving the time left. It reads ErrorLevel as UpdateItem last left it and does not
    ''' change the row.
    ''' </summary>
    Private Sub CheckFight(ByVal lvi As ListViewItem)
        Dim f As TournamentDB.FightRow
        Dim dteLatest As Date = Date.MinValue

        f = CType(lvi.Tag, RowData).Row

        If f.RowState <> DataRowState.Detached AndAlso f.RowState <> DataRowState.Deleted Then

            ' Index 0 is the frame for even phases and index 1 the frame for odd ones.
            Dim iError As Integer() = {Images.Normal, 0}

            Select Case f.ErrorLevel
                Case JudoTimer.Messaging.Common.eErrorLevel.Critical
                    iError(1) = Images.RedCircleBang
                Case JudoTimer.Messaging.Common.eErrorLevel.Warning
                    iError(1) = Images.Warning
                Case JudoTimer.Messaging.Common.eErrorLevel.None
                    iError(1) = Images.Normal
            End Select

            ' Now check to see if the match is over, etc.
            If f.Status = TournamentDB.FightRow.eStatus.Done Then
                iError(1) = Images.CheckMark
            End If

            ' With a current fight on this mat, on-deck fights also get the next-match icon;
            ' without one, only the on-the-mat fight does.
            If Common.sManager.CurrentFightID(f.MatNumber) <> "" Then
                If f.Status = TournamentDB.FightRow.eStatus.OnTheMat Or f.Status = TournamentDB.FightRow.eStatus.OnDeck Then
                    iError(1) = Images.NextMatch
                End If
            Else
                If f.Status = TournamentDB.FightRow.eStatus.OnTheMat Then
                    iError(1) = Images.NextMatch
                End If
            End If

            ' Only fights not yet done look at rest times: the later of the two players' last
            ' match times is used, and a missing player or null time leaves Date.MinValue, which
            ' never triggers the rest check.
            If f.Status <> TournamentDB.FightRow.eStatus.Done Then
                If Common.sManager.Players.ContainsKey(f.Player1ID) AndAlso Not Common.sManager.Players(f.Player1ID).IsLastMatchTimeNull Then
                    dteLatest = Common.sManager.Players(f.Player1ID).LastMatchTime
                End If
                If Common.sManager.Players.ContainsKey(f.Player2ID) AndAlso Not Common.sManager.Players(f.Player2ID).IsLastMatchTimeNull AndAlso _
                    Common.sManager.Players(f.Player2ID).LastMatchTime > dteLatest Then

                    dteLatest = Common.sManager.Players(f.Player2ID).LastMatchTime
                End If
            End If
            iError(0) = iError(1)
            If f.ID = Common.sManager.CurrentFightID(f.MatNumber) Then
                iError(0) = Images.NextMatchWithZap
            ElseIf dteLatest + Common.sRules.MinTimeBetweenMatches > Now() Then
                iError(0) = Images.Sleeping
                ' No longer blinks.
                iError(1) = Images.Sleeping
                lvi.ToolTipText = "One or both competitors has not had a " & Common.sRules.MinTimeBetweenMatches.Minutes & " minute break between matches"
                ' Example: with a 10 minute rule and a last match 3 min 20 s ago, the remaining
                ' span is 6:40 and the tooltip ends with (needs 6:40).
                Dim tsAmount As TimeSpan = Common.sRules.MinTimeBetweenMatches - (Now() - dteLatest)
                lvi.ToolTipText += " (needs " & tsAmount.Minutes & ":" & tsAmount.Seconds.ToString("00") & ")"
            End If

            ' The image changes only when it differs; leaving the sleeping icon clears its tooltip
            ' so old rest text does not stay.
            If lvi.ImageIndex <> iError(mIconPhase Mod 2) Then
                If lvi.ImageIndex = Images.Sleeping Then
                    lvi.ToolTipText = ""
                End If
                lvi.ImageIndex = iError(mIconPhase Mod 2)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Creates the division's bracket window on first use and parents it to the same MDI frame; the
    ''' form is kept on the Division, so later clicks bring back the same window.
    ''' </summary>
    Private Sub btnShowBracket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowBracket.Click
        If lvwMatches.SelectedItems.Count = 0 Then Return

        Dim f As TournamentDB.FightRow
        Dim d As Division

        f = CType(lvwMatches.SelectedItems(0).Tag, RowData).Row

        d = Common.sManager.Divisions(f.DivID)
        If d.Form Is Nothing Then
            d.Form = New frmBracket(d)
            d.Form.MdiParent = Me.MdiParent
        End If
        CType(Me.MdiParent, frmMain).SetActiveMdiChild(d.Form)

    End Sub

    ''' <summary>
    ''' Toggles which side each player stands on and rewrites the names from the left and right IDs.
    ''' When the fight is on the mat, the manager's on-the-mat change is raised as well.
    ''' </summary>
    Private Sub mnuSwapPlayerSides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapPlayerSides.Click, mnuSwapPlayerSides.Click

        If lvwMatches.SelectedItems.Count = 0 Then Return

        Dim f As TournamentDB.FightRow
        Dim lvi As ListViewItem

        lvi = lvwMatches.SelectedItems(0)

        f = CType(lvi.Tag, RowData).Row
        f.SwapSides = Not f.SwapSides

        lvi.SubItems(Me.colPlayer1.Index).Text = Common.sManager.GetPlayerName(f.LeftPlayerID, 0)
        lvi.SubItems(Me.colPlayer2.Index).Text = Common.sManager.GetPlayerName(f.RightPlayerID, 0)

        UpdateItem(lvi)
        If f.Status = TournamentDB.FightRow.eStatus.OnTheMat Then
            Common.sManager.RaiseOnTheMatChanged()
        End If
        Common.gChangesMade = True

        PushToAux()

    End Sub

    ''' <summary>
    ''' The manager resets the fight first; then the status goes back to Normal and both scores are
    ''' cleared. The menu entry is enabled only for Done fights.
    ''' </summary>
    Private Sub mnuResetMatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetMatch.Click
        If lvwMatches.SelectedItems.Count = 0 Then Return

        Dim f As TournamentDB.FightRow
        Dim lvi As ListViewItem

        lvi = lvwMatches.SelectedItems(0)

        f = CType(lvi.Tag, RowData).Row
        Common.sManager.ResetFight(f)
        f.Status = TournamentDB.FightRow.eStatus.Normal
        f.Player1Score.Reset()
        f.Player2Score.Reset()

        UpdateItem(lvi)
        Common.gChangesMade = True

    End Sub

    ''' <summary>
    ''' Mat entries whose text is a number get a check on the fight's mat and are hidden above the
    ''' tournament's mat count.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Me.mnuEnterResults.Enabled = lvwMatches.SelectedItems.Count <> 0
        Me.mnuSwapPlayerSides.Enabled = lvwMatches.SelectedItems.Count <> 0
        If lvwMatches.SelectedItems.Count > 0 Then
            Dim f As TournamentDB.FightRow = CType(lvwMatches.SelectedItems(0).Tag, RowData).Row
            Me.mnuResetMatch.Enabled = f.Status = TournamentDB.FightRow.eStatus.Done
            Me.mnuMat.Visible = Common.sManager.NumberOfMats > 1
            For Each m As ToolStripMenuItem In Me.mnuMat.DropDownItems
                Dim i As Integer
                If Integer.TryParse(m.Text, i) Then
                    m.Checked = f.MatNumber = i
                    m.Visible = Common.sManager.NumberOfMats >= i
                End If
            Next
        Else
            Me.mnuResetMatch.Enabled = False
            Me.mnuMat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Asks each open upcoming-matches report to repaint from the current data.
    ''' </summary>
    Private Sub PushToAux()
        For Each obj As rptUpcomingMatches In Common.gUpcomingMatches
            obj.RaiseNeedPaintEvent()
        Next
    End Sub

    ''' <summary>
    ''' Same split as on load, but the fixed share uses the status column's current width.
    ''' </summary>
    Private Sub frmMatches_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim fix As Integer = colStatus.Width + colMat.Width + colNum.Width
        Dim tw As Integer = (lvwMatches.Width - 25) \ 3
        colMatch.Width = tw
        colPlayer1.Width = tw - (fix \ 2)
        colPlayer2.Width = tw - (fix \ 2)
    End Sub

    ''' <summary>
    ''' Shared by all nine mat entries. It acts only when the clicked entry reports Checked, then
    ''' moves the selected fight to that mat, recomputes statuses and refreshes the listed items.
    ''' </summary>
    Private Sub mnuMat1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMat1.Click, mnuMat2.Click, mnuMat3.Click, mnuMat4.Click, mnuMat5.Click, mnuMat6.Click, mnuMat7.Click, mnuMat8.Click, mnuMat9.Click
        Dim mnu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)

        If mnu.Checked AndAlso lvwMatches.SelectedItems.Count <> 0 Then
            Dim lvi As ListViewItem = lvwMatches.SelectedItems(0)

            CType(lvi.Tag, RowData).Row.MatNumber = CInt(mnu.Text)
            Common.sManager.UpdateFightStatuses()

            For Each lvi In lvwMatches.Items
                UpdateItem(lvi)
            Next
            Common.gChangesMade = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the visible list from the map: index 0 (blank) or no selection keeps every fight,
    ''' any other index keeps only fights on that mat, and the result is re-sorted by tournament
    ''' order.
    ''' </summary>
    Private Sub cboMatNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMatNumber.SelectedIndexChanged
        SyncLock mSyncLock
            lvwMatches.BeginUpdate()
            Me.lvwMatches.Items.Clear()
            mCurMat = cboMatNumber.SelectedIndex
            If mCurMat < 0 Then mCurMat = 0
            For Each lvi As ListViewItem In mFightListViewItems.Values
                Dim f As TournamentDB.FightRow = CType(lvi.Tag, RowData).Row
                If mCurMat = 0 Or f.MatNumber = mCurMat Then
                    lvwMatches.Items.Add(lvi)
                End If
            Next
            lvwMatches.Sorting = SortOrder.Ascending
            lvwMatches.Sort()
            lvwMatches.EndUpdate()
        End SyncLock
    End Sub

    Private Sub mnuInjuryReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInjuryReport.Click
        If lvwMatches.SelectedItems.Count = 0 Then Return
        Dim f As TournamentDB.FightRow = DirectCast(lvwMatches.SelectedItems(0).Tag, RowData).Row
        ' Opened modeless, so the list stays usable while the report is open.
        Dim av As New frmAccidentReport(f)
        av.Show(Me)
    End Sub

    Private Sub mnuMatchData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMatchData.Click
        If lvwMatches.SelectedItems.Count = 0 Then Return
        Dim f As TournamentDB.FightRow = DirectCast(lvwMatches.SelectedItems(0).Tag, RowData).Row
        ' Shown as a modal dialog and disposed when it closes.
        Using rv As New frmRecordView(f)
            rv.ShowDialog(Me)
        End Using
    End Sub
End Class
