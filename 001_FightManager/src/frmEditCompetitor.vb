' Provides a dialog that creates a new competitor or edits an existing one, including club, rank,
' divisions and a photo taken from a file, a drag-and-drop or a live camera. Load fills the combos
' from the tournament database and, when a row was passed in, SetCompetitor copies that row into
' the controls. btnOK_Click validates the controls, writes them back to the row, registers a new
' competitor and links it to the listed divisions. In enter-multiple mode the form then clears
' itself for the next entry instead of closing. The camera path runs StartVideo, then NewFrame
' events, then Paint, then capture into mCurPhotoBytes, which OK later stores on the row as
' Base64.
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.Enums

Imports Touchless.Vision.Camera
Imports Touchless.Vision.Contracts
Imports System.IO
Imports System.Runtime.InteropServices

Public Class frmEditCompetitor
    ''' <summary>
    ''' Row being edited; Nothing while entering a new competitor, and set back to Nothing after
    ''' each add in enter-multiple mode or after a failed new entry.
    ''' </summary>
    Private mCompetitor As JudoTimer.Messaging.TournamentDB.CompetitorRow
    ''' <summary>
    ''' Owning list form, used only to open the division editor for the selected division.
    ''' </summary>
    Private mCompetitorsForm As frmCompetitors
    Public Event AddCompetitor(sender As frmEditCompetitor, player As JudoTimer.Messaging.TournamentDB.CompetitorRow)


    ''' <summary>
    ''' Horizontal distance between the show-photo button and the photo pane, measured at load
    ''' before the pane is hidden, so toggling the pane adds or removes exactly pane width plus this
    ''' gap.
    ''' </summary>
    Private mGap As Integer
    Private Sub frmEditCompetitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any running camera before the form goes away; StopVideo does nothing to the camera
        ' when none was started.
        Me.StopVideo()
        If Me.mCurPhotoBytes IsNot Nothing Then Me.mCurPhotoBytes.Dispose()

        ' Detaches the club table handlers that Load attached, so the shared table stops calling
        ' into a closed form.
        RemoveHandler Common.sManager.DB.ClubData.ClubDataRowChanged, AddressOf Me.OnClubRowChange
        RemoveHandler Common.sManager.DB.ClubData.ClubDataRowDeleting, AddressOf Me.OnClubRowChange

    End Sub

    ''' <summary>
    ''' Keeps the club combo in step with the shared club table: a deleted row is removed, and any
    ''' other change adds the row only if it is not already listed, so repeated change events never
    ''' duplicate an entry.
    ''' </summary>
    Private Sub OnClubRowChange(sender As Object, e As JudoTimer.Messaging.TournamentDB.ClubDataRowChangeEvent)
        If e.Action = DataRowAction.Delete Then
            Me.cboClub.Items.Remove(e.Row)
        Else
            If Not Me.cboClub.Items.Contains(e.Row) Then
                Me.cboClub.Items.Add(e.Row)
            End If
        End If
    End Sub

    Private Sub frmEditCompetitor_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    End Sub
    Private Sub frmEditCompetitor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Subscribed here and removed in FormClosing, so the pairing must stay symmetrical.
        AddHandler Common.sManager.DB.ClubData.ClubDataRowChanged, AddressOf Me.OnClubRowChange
        AddHandler Common.sManager.DB.ClubData.ClubDataRowDeleting, AddressOf Me.OnClubRowChange


        ' The enter-multiple toggle only makes sense for new entries on a normal station;
        ' satellite stations force it on further down.
        Me.btnEnterMultiple.Visible = Me.mCompetitor Is Nothing AndAlso Not Common.sIsSatelliteCheckInStation


        Me.cboType.EnumType = GetType(JudoTimer.Messaging.Common.IndividualOrTeam)
        Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Individual

        ' Guarantees the rank list is not empty before the rank combos are bound to it.
        If Common.sManager.DB.Ranks.Count = 0 Then
            Common.sManager.SetDefaultRanksJudo()
        End If

        ' Rank categories are listed by SortOrder; each entry is a (IDNum, Name) tuple, which is
        ' why ValueMember and DisplayMember are Item1 and Item2.
        For Each rank In (From r In Common.sManager.DB.RankCategories Order By r.SortOrder)
            Me.cboRankGeneral.Items.Add(New Tuple(Of Short, String)(rank.IDNum, rank.Name))
        Next

        Me.cboRankGeneral.ValueMember = "Item1"
        Me.cboRankGeneral.DisplayMember = "Item2"
        Me.cboStatus.EnumType = GetType(JudoTimer.Messaging.Enums.CompetitorStatus)

        ' Default status is checked in, switched to pre-registered when the tournament date is
        ' still ahead of today.
        Me.cboStatus.SelectedItem = CompetitorStatus.CheckedIn

        If Common.sManager.TournamentInfo._Date.Date > Today Then
            Me.cboStatus.SelectedItem = CompetitorStatus.PreRegistered
        End If


        ' Club rows themselves are the items, so OnClubRowChange and the club lookups compare
        ' rows, with the Club column used for display and value.
        For Each Club As DataRow In Common.sManager.DB.ClubData.Rows
            Me.cboClub.Items.Add(Club)
        Next
        Me.cboClub.DisplayMember = "Club"
        Me.cboClub.ValueMember = "Club"
        Me.cboClub.SelectedItem = Nothing


        Me.cboGender.Items.Clear()
        Me.cboGender.AddValue(JudoTimer.Messaging.Common.eGender.Male)
        Me.cboGender.AddValue(JudoTimer.Messaging.Common.eGender.Female)

        Me.cboRank.DataSource = Common.sManager.DB.Ranks
        Me.cboRank.DropDownStyle = ComboBoxStyle.DropDownList
        ' Runs after every combo is filled, because SetCompetitor selects items by matching
        ' against those lists.
        If Me.mCompetitor IsNot Nothing Then
            SetCompetitor(Me.mCompetitor)
        End If

        Me.MenuStrip1.Visible = Common.sIsSatelliteCheckInStation
        ' Mono lays out a tool strip panel whose only strip is hidden over and over, and the dialog never gets painted.
        Me.ToolStripContainer1.TopToolStripPanelVisible = Common.sIsSatelliteCheckInStation

        ' Satellite check-in stations always stay in enter-multiple mode with the toggle hidden;
        ' the form grows by the menu height so the menu does not eat into the fields.
        If Common.sIsSatelliteCheckInStation Then
            Me.btnEnterMultiple.Checked = True
            Me.btnEnterMultiple.Visible = False
            Me.Height += Me.MenuStrip1.Height
        End If

        If Me.btnEnterMultiple.Checked Then
            Me.btnOK.Text = My.Resources.Add
            Me.btnCancel.Text = My.Resources.Close
        Else
            Me.btnOK.Text = My.Resources.OK
            Me.btnCancel.Text = My.Resources.Close
        End If

        ' Measured while the pane is still laid out, before ShowPhotoPane shrinks the form.
        mGap = gbxPhoto.Left - btnShowPhoto.Right
        ShowPhotoPane(False)

        Me.PictureBox1.AllowDrop = True

        ' Camera enumeration is skipped in the designer; any failure while listing cameras is only
        ' logged, leaving the combo empty and the start button disabled.
        If Not Me.DesignMode Then
            Try
                For Each cam In CameraService.AvailableCameras
                    Me.cboCamera.Items.Add(cam)
                Next
            Catch ex As Exception
                JudoTimer.Messaging.Common.WriteAudit(ex)
            End Try
            ' Capture and settings need a running frame source, so they stay disabled until
            ' StartVideo succeeds.
            Me.btnCaptureImage.Enabled = False
            Me.btnVideoSettings.Enabled = False


            If Me.cboCamera.Items.Count > 0 Then
                Me.cboCamera.SelectedIndex = 0
            Else
                Me.btnStartStopVideo.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies a competitor row into the controls and makes it the row OK will edit; the type combo
    ''' is locked because an existing row cannot switch between individual and team.
    ''' </summary>
    Private Sub SetCompetitor(competitor As JudoTimer.Messaging.TournamentDB.CompetitorRow)
        Me.mCompetitor = competitor
        If competitor.IsTeam Then
            Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Team
        Else
            Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Individual
        End If

        Me.cboType.Enabled = False

        Me.cboStatus.SelectedItem = Me.mCompetitor.Status


        Me.txtLastName.Text = competitor.LastName
        Me.txtFirstName.Text = competitor.FirstName
        ' Teams may carry the mixed gender, so that value is added before the row's gender is
        ' selected.
        If competitor.IsTeam Then Me.cboGender.AddValue(JudoTimer.Messaging.Common.eGender.Mixed) 'Mixed
        Me.cboGender.SelectedItem = competitor.Gender
        If Not competitor.IsAgeNull Then Me.txtAge.Text = competitor.Age.ToString
        If Not competitor.IsWeightNull Then Me.txtWeight.Text = competitor.Weight.ToString

        If Not competitor.IsPhoneNumberNull Then Me.txtPhone.Text = competitor.PhoneNumber
        If Not competitor.IsEmailAddressNull Then Me.txtEmail.Text = competitor.EmailAddress

        ' Setting the file name text fires txtPhotoFileName_TextChanged, which loads the file;
        ' ShowPhoto then prefers a stored Base64 photo if the row has one.
        If Not competitor.IsPhotoFileNameNull Then Me.txtPhotoFileName.Text = competitor.PhotoFileName
        Me.ShowPhoto()

        Dim rankGeneral As Short = competitor.RankGeneralNum
        Dim rankFound As Boolean = False

        ' Rank names are compared case-insensitively with spaces removed, so "Yellow Belt" on the
        ' row matches a list entry "yellowbelt".
        For Each rankCombo As DataRowView In Me.cboRank.Items
            If CType(rankCombo.Row, JudoTimer.Messaging.TournamentDB.RanksRow).Name.ToLower.Replace(" ", "") = competitor.Rank.ToLower.Replace(" ", "") Then
                Me.cboRank.SelectedItem = rankCombo
                rankFound = True
                Exit For
            End If
        Next
        ' A rank text that matches no list entry is kept by switching the combo to editable mode
        ' and showing the text as typed.
        If Not rankFound Then
            Me.cboRank.DropDownStyle = ComboBoxStyle.DropDown
            Me.cboRank.Text = competitor.Rank
        End If

        ' Applied after the rank text, because selecting a specific rank in cboRank also moves the
        ' general rank combo to that rank's category.
        RankComboValue = rankGeneral

        Me.txtNotes.Text = competitor.Notes
        Me.btnBlueGi.Checked = competitor.HasBlueGi

        ' Club is matched by name against the listed rows; with no match the combo stays empty.
        Me.cboClub.SelectedItem = Nothing
        If competitor.ClubDataRow IsNot Nothing Then
            For Each c As JudoTimer.Messaging.TournamentDB.ClubDataRow In Me.cboClub.Items
                If c.Club = competitor.Club Then
                    Me.cboClub.SelectedItem = c
                    Exit For
                End If
            Next
        End If

        ' A competitor picked again, or after another, lists only its own divisions.
        Me.lstDivisions.Items.Clear()
        ' Each link row whose division exists is shown as the manager's Division object, which is
        ' what OK iterates and compares later.
        For Each divisionLink In competitor.GetCompetitorDivisionLinkRows
            If divisionLink.DivisionRow IsNot Nothing Then
                Me.lstDivisions.Items.Add(Common.sManager.Divisions.Item(divisionLink.DivisionRow.ID))
            End If
        Next
    End Sub


    ''' <summary>
    ''' CompetitorsForm is kept for division editing; player is Nothing for a new entry, which also
    ''' decides whether the enter-multiple toggle is offered.
    ''' </summary>
    Sub New(ByVal CompetitorsForm As frmCompetitors, Optional ByVal player As JudoTimer.Messaging.TournamentDB.CompetitorRow = Nothing)
        Me.mCompetitorsForm = CompetitorsForm
        Me.mCompetitor = player
        ' This call is required by the designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.cboRank.AutoCompleteMode = AutoCompleteMode.Append
        Me.cboRankGeneral.AutoCompleteMode = AutoCompleteMode.Append
        Me.cboGender.AutoCompleteMode = AutoCompleteMode.Append
        Me.cboClub.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.txtPhotoFileName.AutoCompleteMode = AutoCompleteMode.Suggest

        Me.btnEnterMultiple.Visible = player Is Nothing

        If Common.sIsSatelliteCheckInStation Then Me.ShowInTaskbar = True
    End Sub

    ''' <summary>
    ''' True when the enter-multiple toggle is hidden on a normal station, which the constructor
    ''' does when a row was passed in; the setter ignores its value.
    ''' </summary>
    Public Property ExistingCompetitor As Boolean
        Get
            Return Not Me.btnEnterMultiple.Visible AndAlso Not Common.sIsSatelliteCheckInStation
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Live item collection of the division list, holding Division objects; OK links the competitor
    ''' to each of them.
    ''' </summary>
    Public ReadOnly Property SelectedDivisions As ListBox.ObjectCollection
        Get
            Return Me.lstDivisions.Items
        End Get
    End Property

    ''' <summary>
    ''' Validates every field in one pass, setting or clearing an error icon per control so all
    ''' problems show at once, then either commits the row or rolls it back.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Captured before a new row is created, so later steps can tell editing from adding.
        Dim isExisting As Boolean = Me.mCompetitor IsNot Nothing

        Dim Err As Boolean = False
        If Me.mCompetitor Is Nothing Then
            Me.mCompetitor = Common.sManager.NewCompetitor
        End If
        ' Only an existing row is put into edit mode; a new row is not yet in the table, so
        ' discarding it is enough on failure.
        If isExisting Then Me.mCompetitor.BeginEdit()
        Me.mCompetitor.LastName = Me.txtLastName.Text
        Me.mCompetitor.FirstName = Me.txtFirstName.Text

        Err = False
        Me.ErrorProvider1.SetIconAlignment(Me.txtLastName, ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconAlignment(Me.txtAge, ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconAlignment(Me.txtWeight, ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconAlignment(Me.cboGender, ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconAlignment(Me.cboRankGeneral, ErrorIconAlignment.MiddleLeft)

        ' No gender is an error for an individual, but a team silently becomes mixed.
        If Me.cboGender.SelectedIndex = -1 Then
            If Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Individual Then
                Err = True
                Me.ErrorProvider1.SetError(Me.cboGender, My.Resources.SelectGender)
            Else
                Me.mCompetitor.Gender = JudoTimer.Messaging.Common.eGender.Mixed 'Team
                Me.ErrorProvider1.SetError(Me.cboGender, Nothing)
            End If
        Else
            Me.ErrorProvider1.SetError(Me.cboGender, Nothing)
            Me.mCompetitor.Gender = Me.cboGender.SelectedItem
        End If

        ' Age and weight are required and parsed only for individuals; a team row keeps whatever
        ' those columns held. Example: weight "72.5" parses, "72kg" marks an error.
        If Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Individual Then
            Dim age As Integer
            If Integer.TryParse(Me.txtAge.Text, age) Then
                Me.mCompetitor.Age = age
                Me.ErrorProvider1.SetError(Me.txtAge, Nothing)
            Else
                Me.ErrorProvider1.SetError(Me.txtAge, My.Resources.InvalidAge)
                Err = True
            End If

            Dim weight As Decimal
            If Decimal.TryParse(Me.txtWeight.Text, weight) Then
                Me.mCompetitor.Weight = weight
                Me.ErrorProvider1.SetError(Me.txtWeight, Nothing)
            Else
                Me.ErrorProvider1.SetError(Me.txtWeight, My.Resources.InvalidWeight)
                Err = True
            End If
        End If

        ' A general rank category is required; the value comes from the selected tuple through
        ' RankComboValue.
        If Me.cboRankGeneral.SelectedIndex = -1 Then
            Err = True
            Me.ErrorProvider1.SetError(Me.cboRankGeneral, My.Resources.SelectRank)
        Else
            Me.ErrorProvider1.SetError(Me.cboRankGeneral, Nothing)
            Me.mCompetitor.RankGeneralNum = Me.RankComboValue
        End If
        ' The rank text is stored as shown, so free text typed into the editable combo is saved
        ' too.
        Me.mCompetitor.Rank = Me.cboRank.Text
        Me.mCompetitor.Notes = Me.txtNotes.Text
        Me.mCompetitor.HasBlueGi = Me.btnBlueGi.Checked
        Me.mCompetitor.PhoneNumber = Me.txtPhone.Text
        Me.mCompetitor.EmailAddress = Me.txtEmail.Text
        Me.mCompetitor.PhotoFileName = Me.txtPhotoFileName.Text

        ' Only a photo captured or flipped in this session replaces the stored Base64 image;
        ' otherwise the row's existing Photo is left alone.
        If Me.mCurPhotoBytes IsNot Nothing Then
            Me.mCompetitor.Photo = Convert.ToBase64String(Me.mCurPhotoBytes.ToArray, Base64FormattingOptions.InsertLineBreaks)
        End If


        Me.mCompetitor.IsTeam = Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Team
        Me.mCompetitor.Status = Me.cboStatus.SelectedItem
        ' A listed club stores its row name; typed text is stored as is and, when not empty,
        ' offers a club dialog whose OK adds a new club row with that name. Cancelling that dialog
        ' still keeps the typed name on the competitor.
        If Me.cboClub.SelectedItem IsNot Nothing Then
            Me.mCompetitor.Club = CType(Me.cboClub.SelectedItem, JudoTimer.Messaging.TournamentDB.ClubDataRow).Club
        Else
            Me.mCompetitor.Club = Me.cboClub.Text
            If Me.cboClub.Text <> "" Then
                Dim ClubRow As JudoTimer.Messaging.TournamentDB.ClubDataRow = Common.sManager.DB.ClubData.NewClubDataRow
                ClubRow.Club = cboClub.Text
                Dim frmClub As New frmClubData(ClubRow)
                Dim res As DialogResult = frmClub.ShowDialog(Me)
                If res = Windows.Forms.DialogResult.OK Then
                    Common.sManager.DB.ClubData.AddClubDataRow(ClubRow)
                End If
            End If
        End If

        ' A team with no name entered is named after its club.
        If Me.mCompetitor.IsTeam And String.IsNullOrEmpty(Me.txtLastName.Text) Then Me.txtLastName.Text = Me.mCompetitor.Club : Me.mCompetitor.LastName = Me.mCompetitor.Club

        Me.ErrorProvider1.SetError(Me.txtLastName, "")
        ' A name needs a first or a last part; a new competitor whose first and last names both
        ' exactly match an existing player is rejected as a duplicate.
        If Me.mCompetitor.LastName.Length = 0 And Me.mCompetitor.FirstName.Length = 0 Then
            Me.ErrorProvider1.SetError(Me.txtLastName, My.Resources.Error_CompetitorMustHaveName)
            Err = True
        Else
            If Not isExisting Then
                For Each player In Common.sManager.Players.Values
                    If player.FirstName = Me.mCompetitor.FirstName And player.LastName = Me.mCompetitor.LastName Then
                        Me.ErrorProvider1.SetError(Me.txtLastName, My.Resources.Error_DuplicateCompetitor)
                        Err = True
                    End If
                Next
            End If
        End If
        If Err Then
            ' A new row that fails validation is dropped, so the next OK builds a fresh one from
            ' NewCompetitor; an existing row's edit is undone.
            If isExisting Then Me.mCompetitor.CancelEdit() Else Me.mCompetitor = Nothing
            Exit Sub
        End If
        ' Commits the edit only after validation passes, so a failed OK leaves the row's old
        ' values.
        If isExisting Then Me.mCompetitor.EndEdit()

        ' New rows are registered only when a trimmed name remains, so a name of spaces only
        ' passes the length test above yet is not added.
        If Not isExisting AndAlso (Me.txtLastName.Text.Trim.Length > 0 Or Me.txtFirstName.Text.Trim.Length > 0) Then
            Common.sManager.AddPlayer(Me.mCompetitor)
        End If

        ' Links the competitor to each listed division it is not yet linked to, appending it at
        ' the end of that division's player order (position equals the current count, for example
        ' 4 when four players are already in).
        For Each d As Division In Me.SelectedDivisions
            If Common.sManager.DB.CompetitorDivisionLink.FindByDivIDPlayerID(d.ID, Me.mCompetitor.ID) Is Nothing Then
                d.AddPlayerID(d.PlayerIDs.Count, Me.mCompetitor.ID)
            End If
        Next

        ' In enter-multiple mode the form resets for the next competitor instead of closing;
        ' dropping mCompetitor makes the next OK build a fresh row.
        If Me.btnEnterMultiple.Checked Then
            If Me.mCurPhotoBytes IsNot Nothing Then Me.mCurPhotoBytes.Dispose()

            Me.mCurPhotoBytes = Nothing
            Me.mCompetitor = Nothing

            Me.txtLastName.Text = ""
            Me.txtFirstName.Text = ""
            Me.txtAge.Text = ""
            Me.txtWeight.Text = ""
            Me.cboRank.Text = ""
            Me.txtNotes.Text = ""
            Me.txtEmail.Text = ""
            Me.txtPhone.Text = ""
            Me.txtPhotoFileName.Text = ""
            Me.btnBlueGi.Checked = False
            Me.lstDivisions.Items.Clear()

            Me.btnRemoveDivision.Enabled = False
            Me.mnuCtxEditDivision.Enabled = False

            Me.cboClub.SelectedItem = Nothing
            Me.cboClub.Text = "" ' Mono's combo keeps typed text when its selection is cleared.

            Me.cboType.Enabled = True
            Me.btnOK.Text = My.Resources.Add
            Me.txtLastName.Focus()
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Any selection change enables removing or editing the selected division.
    ''' </summary>
    Private Sub lstDivisions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDivisions.SelectedIndexChanged
        Me.btnRemoveDivision.Enabled = True
        Me.mnuCtxEditDivision.Enabled = True
    End Sub

    ''' <summary>
    ''' The first drop-down item has no Tag and means "new division"; every other item carries its
    ''' Division in Tag.
    ''' </summary>
    Private Sub btnAddDivision_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAddDivision.DropDownItemClicked
        Dim division As Division = Nothing

        If e.ClickedItem.Tag Is Nothing Then
            division = New Division
            division.BracketType = frmEditDivision.DefaultBracketType
            division.ScoringSystem = frmEditDivision.DefaultScoringSystem
            division.CompetitorsAreTeams = Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Team

            ' A new team division starts with open limits: all ranks, ages 1 to 99, weights 1 to
            ' 999, and the team's gender.
            If division.CompetitorsAreTeams Then
                division.RankGeneral = JudoTimer.Messaging.Common.eRankGeneral.AllRanks
                division.MaxAge = 99
                division.MaxWeight = 999
                division.MinAge = 1
                division.MinWeight = 1
                division.Gender = Me.cboGender.SelectedItem
            End If

            Dim f As New frmEditDivision(division, False)
            Dim res As DialogResult
            res = f.ShowDialog(Me)
            ' A new division is added to the manager only when its editor returns OK; cancelling
            ' leaves the list unchanged.
            If res = Windows.Forms.DialogResult.OK Then
                'add division to the sManager
                Common.sManager.AddDivision(division)
            Else
                Exit Sub
            End If
        Else
            division = e.ClickedItem.Tag
        End If

        ' A division already in the list is not added twice.
        If Not Me.lstDivisions.Items.Contains(division) Then Me.lstDivisions.Items.Add(division)
    End Sub

    ''' <summary>
    ''' Rebuilds the division menu each time it opens, from the current age, weight, gender, general
    ''' rank and type, so eligibility reflects the latest edits.
    ''' </summary>
    Private Sub btnAddDivision_DropDownOpening(sender As Object, e As EventArgs) Handles btnAddDivision.DropDownOpening
        btnAddDivision.DropDownItems.Clear()
        btnAddDivision.DropDownItems.Add(My.Resources._NewDivision_, Me.ImageList1.Images(0))

        ' Unparsable age or weight leaves 0, and no gender means mixed, for the eligibility test.
        Dim age As Integer = 0
        Dim weight As Decimal = 0
        Integer.TryParse(Me.txtAge.Text, age)
        Decimal.TryParse(Me.txtWeight.Text, weight)
        Dim gender As JudoTimer.Messaging.Common.eGender = JudoTimer.Messaging.Common.eGender.Mixed
        If Me.cboGender.SelectedItem IsNot Nothing Then gender = CType(Me.cboGender.SelectedItem, JudoTimer.Messaging.Common.eGender)
        Dim rankGen As Integer = Me.RankComboValue
        ' The type combo's value as an integer: 0 takes the eligibility path below, 1 enables team
        ' divisions.
        Dim teamIndiv As Integer = CType(Me.cboType.SelectedItem, Integer)
        Dim divisionsFound As List(Of ToolStripItem) = New List(Of ToolStripItem)

        ' Rebuilt on every opening: weight classes are grouped under a key of min age, general
        ' rank and gender text concatenated, each list sorted ascending; age ranges hold one min
        ' age per age group, the last division seen in a group setting it, sorted ascending.
        Me.mWeightClasses.Clear()
        Me.mAgeRanges.Clear()
        Dim div As New Dictionary(Of String, Integer)
        'Populate age groups and mWeightClasses
        For Each d As Division In Common.sManager.Divisions.Values
            div.Item(d.AgeGroup) = d.MinAge
            Dim key As String = d.MinAge.ToString & d.RankGeneral.ToString & d.Gender.ToString

            If Not Me.mWeightClasses.ContainsKey(key) Then Me.mWeightClasses(key) = New List(Of Decimal)
            Me.mWeightClasses(key).Add(d.MinWeight)
        Next
        For Each keyword As String In Me.mWeightClasses.Keys
            Me.mWeightClasses(keyword).Sort()
        Next
        For Each key As String In div.Keys
            Me.mAgeRanges.Add(div.Item(key))
        Next
        Me.mAgeRanges.Sort()

        For Each d As Division In Common.sManager.Divisions.Values
            Dim img As Image = Me.ImageList1.Images(2)  'default
            If d.CompetitorsAreTeams Then img = Me.ImageList1.Images(3) 'team

            ' For an individual, eligible divisions get the highlight image and ineligible ones
            ' are hidden unless Ctrl is held while the menu opens, in which case they are listed
            ' too.
            If teamIndiv = 0 And Not d.CompetitorsAreTeams Then
                Select Case d.CheckEligability(age, gender, weight, CType(rankGen, Short))
                    Case Eligibility.Eligible
                        img = Me.ImageList1.Images(1)
                    Case Eligibility.NotEligible
                        If Control.ModifierKeys <> Keys.Control Then
                            Continue For
                        End If

                        img = Me.ImageList1.Images(1) 'error
                End Select
            End If

            Dim mnu As New ToolStripMenuItem(d.Description, img)
            ' Items are listed regardless of type but only clickable when the division's team flag
            ' matches the competitor type.
            mnu.Enabled = (d.CompetitorsAreTeams = (teamIndiv = 1))

            mnu.Tag = d
            ' A division that already has players shows its count, for example "Description (3)".
            If d.PlayerIDs.Count > 0 Then
                mnu.Text &= String.Format(" ({0})", d.PlayerIDs.Count)
            End If
            divisionsFound.Add(mnu)
        Next
        Me.btnAddDivision.DropDownItems.AddRange(divisionsFound.ToArray)
    End Sub


    ''' <summary>
    ''' Removes the selected division and disables the remove and edit commands until another item
    ''' is selected.
    ''' </summary>
    Private Sub btnRemoveDivision_Click(sender As Object, e As EventArgs) Handles btnRemoveDivision.Click
        Me.btnRemoveDivision.Enabled = False
        Me.mnuCtxEditDivision.Enabled = False
        Me.lstDivisions.Items.Remove(Me.lstDivisions.SelectedItem)
    End Sub

    ''' <summary>
    ''' Button captions follow the mode: "Add" and "Close" while entering several, "OK" and "Cancel"
    ''' otherwise.
    ''' </summary>
    Private Sub btnEnterMultiple_Click(sender As Object, e As EventArgs) Handles btnEnterMultiple.Click
        If Me.btnEnterMultiple.Checked Then
            Me.btnOK.Text = My.Resources.Add
            Me.btnCancel.Text = My.Resources.Close
        Else
            Me.btnOK.Text = My.Resources.OK
            Me.btnCancel.Text = My.Resources.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Opens the owning form's division editor for the selected division, if any.
    ''' </summary>
    Private Sub mnuCtxEditDivision_Click(sender As Object, e As EventArgs) Handles mnuCtxEditDivision.Click
        Dim division As Division = CType(Me.lstDivisions.SelectedItem, Division)
        If division Is Nothing Then Exit Sub
        Me.mCompetitorsForm.EditDivision(division)
    End Sub

    ''' <summary>
    ''' After a new club is saved, its entry is selected by name; this relies on OnClubRowChange
    ''' having already put the new row into the combo, and leaves the selection unchanged when no
    ''' entry matches.
    ''' </summary>
    Private Sub btnAddClub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddClub.Click
        Dim f As New frmClubData(Nothing)
        If f.ShowDialog(Me) = DialogResult.OK Then
            For Each club As JudoTimer.Messaging.TournamentDB.ClubDataRow In Me.cboClub.Items
                If club.Club = f.ClubRow.Club Then
                    Me.cboClub.SelectedItem = club
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Switching type reshapes the form: individuals drop the mixed gender and the extra all-ranks
    ''' entry, teams add them and disable the per-person fields.
    ''' </summary>
    Private Sub cboType_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedValueChanged
        If Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Individual Then
            If Me.cboGender.SelectedItem IsNot Nothing AndAlso Me.cboGender.SelectedItem = JudoTimer.Messaging.Common.eGender.Mixed Then Me.cboGender.SelectedItem = JudoTimer.Messaging.Common.eGender.Male
            If Me.cboGender.Items.Count = 3 Then Me.cboGender.Items.Remove(2)

            ' All-ranks has no entry in the individual list, so it is replaced by advanced before
            ' the extra entry is removed.
            If Me.RankComboValue = JudoTimer.Messaging.Common.eRankGeneral.AllRanks Then Me.RankComboValue = JudoTimer.Messaging.Common.eRankGeneral.Advanced

            ' The all-ranks tuple is the one appended after the categories, so it sits at index
            ' equal to the category count.
            If Me.cboRankGeneral.Items.Count = Common.sManager.DB.RankCategories.Count + 1 Then
                Me.cboRankGeneral.Items.RemoveAt(Common.sManager.DB.RankCategories.Count)
            End If

        Else
            If Me.cboGender.Items.Count = 2 Then Me.cboGender.AddValue(JudoTimer.Messaging.Common.eGender.Mixed)
            If Me.cboRankGeneral.Items.Count = Common.sManager.DB.RankCategories.Count Then
                Me.cboRankGeneral.Items.Add(New Tuple(Of Short, String)(JudoTimer.Messaging.Common.eRankGeneral.AllRanks, Common.GetEnumDescription(JudoTimer.Messaging.Common.eRankGeneral.AllRanks)))
            End If
            ' When editing, the row's own gender and general rank are restored once the team
            ' values exist in the lists.
            If Me.mCompetitor IsNot Nothing Then
                Me.cboGender.SelectedItem = Me.mCompetitor.Gender
                Me.RankComboValue = Me.mCompetitor.RankGeneralNum
            End If

            If Me.cboGender.SelectedItem Is Nothing Then Me.cboGender.SelectedItem = JudoTimer.Messaging.Common.eGender.Mixed
            If Me.cboRankGeneral.SelectedIndex = -1 Then
                Me.RankComboValue = JudoTimer.Messaging.Common.eRankGeneral.AllRanks
            End If
        End If

        Dim individual As Boolean = Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Individual
        Me.txtAge.Enabled = individual
        Me.txtWeight.Enabled = individual
        Me.cboRank.Enabled = individual
        Me.btnBlueGi.Enabled = individual
        Me.txtFirstName.Enabled = individual

        ' A team's last name mirrors the club: the selected row's name, or the typed club text
        ' when none is selected.
        If Not individual Then
            Me.txtLastName.Text = ""
            Me.txtFirstName.Text = ""
            If Me.cboClub.SelectedItem IsNot Nothing Then
                Me.txtLastName.Text = CType(Me.cboClub.SelectedItem, JudoTimer.Messaging.TournamentDB.ClubDataRow).Club
            Else
                Me.txtLastName.Text = Me.cboClub.Text
            End If
        End If

        ' Divisions already listed are cleared on every type change.
        Me.btnRemoveDivision.Enabled = False
        Me.mnuCtxEditDivision.Enabled = False
        Me.lstDivisions.Items.Clear()
    End Sub

    ''' <summary>
    ''' General rank as a category IDNum: the selected tuple's first item, or the combo's
    ''' SelectedValue when nothing is selected.
    ''' </summary>
    Private Property RankComboValue As Int16
        Get
            Dim t As Tuple(Of Int16, String) = Me.cboRankGeneral.SelectedItem
            If t IsNot Nothing Then
                Return t.Item1
            Else
                Return CType(Me.cboRankGeneral.SelectedValue, Int16)
            End If
        End Get
        Set(value As Int16)
            ' All-ranks is mapped to advanced when the list holds only the categories, that is,
            ' without the appended all-ranks entry; a value with no matching tuple leaves the
            ' selection as it was.
            If value = JudoTimer.Messaging.Common.eRankGeneral.AllRanks And Me.cboRankGeneral.Items.Count = Common.sManager.DB.RankCategories.Count Then value = JudoTimer.Messaging.Common.eRankGeneral.Advanced
            For Each rank As Tuple(Of Int16, String) In Me.cboRankGeneral.Items
                If rank.Item1 = value Then Me.cboRankGeneral.SelectedItem = rank
            Next
        End Set
    End Property


    ''' <summary>
    ''' Fires on the camera combo's selection change; for a team it refills the last name from the
    ''' club as cboType_SelectedValueChanged does.
    ''' </summary>
    Private Sub cboClub_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCamera.SelectedIndexChanged
        If Me.cboType.SelectedItem = JudoTimer.Messaging.Common.IndividualOrTeam.Team Then
            Me.txtLastName.Text = ""
            Me.txtFirstName.Text = ""
            If Me.cboClub.SelectedItem IsNot Nothing Then
                Me.txtLastName.Text = CType(Me.cboClub.SelectedItem, JudoTimer.Messaging.TournamentDB.ClubDataRow).Club
            Else
                Me.txtLastName.Text = Me.cboClub.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws each rank entry as a 25-pixel belt swatch with stripes, followed by the rank name.
    ''' Entries that are not bound rank rows are not drawn here.
    ''' </summary>
    Private Sub cboRank_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cboRank.DrawItem
        If Me.cboRank.Items(e.Index).GetType Is GetType(DataRowView) Then
            Dim rank As JudoTimer.Messaging.TournamentDB.RanksRow = CType(CType(Me.cboRank.Items(e.Index), DataRowView).Row, JudoTimer.Messaging.TournamentDB.RanksRow)

            e.DrawBackground()

            ' Swatch inset by 2 pixels from the item's top-left, fixed 25 pixels wide; a missing
            ' main color draws white.
            Dim rec As New Rectangle(e.Bounds.X + 2, e.Bounds.Top + 2, 25, e.Bounds.Height - 4)

            Using b As New SolidBrush(If(rank.IsMainColorNull, Color.White, ColorTranslator.FromHtml(rank.MainColor)))
                e.Graphics.FillRectangle(b, rec)
            End Using

            If rank.NumStripes > 0 Then
                Using b As New SolidBrush(If(rank.IsStripeColorNull, Color.White, ColorTranslator.FromHtml(rank.StripeColor)))
                    ' Stripes are spread evenly over the swatch width. Example: width 25 and 2
                    ' stripes give spacing 25 \ 3 = 8, so 3-pixel stripes start 8 and 16 pixels
                    ' from the left edge.
                    For i As Integer = 1 To rank.NumStripes
                        Dim locX As Integer = rec.X + (i * (rec.Width \ (rank.NumStripes + 1)))
                        e.Graphics.FillRectangle(b, locX, rec.Y, 3, rec.Height)
                    Next
                End Using
            End If
            e.Graphics.DrawRectangle(Pens.Black, rec)

            Using b As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(rank.Name, e.Font, b, New RectangleF(e.Bounds.X + rec.Width + 3, e.Bounds.Y + 1, e.Bounds.Width, e.Bounds.Height))
            End Using


            e.DrawFocusRectangle()
        End If
    End Sub

    ''' <summary>
    ''' Picking a specific rank moves the general rank combo to that rank's category, when the rank
    ''' has one.
    ''' </summary>
    Private Sub cboRank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRank.SelectedIndexChanged
        If Me.cboRank.SelectedItem IsNot Nothing AndAlso Me.cboRank.SelectedItem.GetType Is GetType(DataRowView) Then
            Dim rank As JudoTimer.Messaging.TournamentDB.RanksRow = CType(CType(Me.cboRank.SelectedItem, DataRowView).Row, JudoTimer.Messaging.TournamentDB.RanksRow)
            If rank.RankCategoriesRow IsNot Nothing Then
                Me.RankComboValue = rank.RankCategoriesRow.IDNum
            End If
        End If
    End Sub
    Private Sub SetRankGeneralCombo(ByVal value As Int16)

    End Sub

    ''' <summary>
    ''' The width change follows btnShowPhoto.Checked, not the show argument, adding or removing
    ''' pane width plus mGap each call. Example: a 200-pixel pane and a 10-pixel gap change the
    ''' width by 210.
    ''' </summary>
    Private Sub ShowPhotoPane(show As Boolean)
        Me.gbxPhoto.Visible = show
        If Me.btnShowPhoto.Checked Then
            Me.Width += Me.gbxPhoto.Width + Me.mGap
        Else
            Me.Width -= Me.gbxPhoto.Width + Me.mGap
        End If
    End Sub

    Private Sub btnShowPhoto_CheckedChanged(sender As Object, e As EventArgs) Handles btnShowPhoto.CheckedChanged
        ShowPhotoPane(Me.btnShowPhoto.Checked)
    End Sub

    ''' <summary>
    ''' Offers png and jpg files, starting from the current file name; choosing one sets the text,
    ''' which loads the preview.
    ''' </summary>
    Private Sub btnSelectPhoto_Click(sender As Object, e As EventArgs) Handles btnSelectPhoto.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Image Files (*.jpg, *.png)|*.png;*.jpg"
        ofd.FileName = Me.txtPhotoFileName.Text

        If ofd.ShowDialog(Me) = DialogResult.OK Then
            Me.txtPhotoFileName.Text = ofd.FileName
        End If
    End Sub

    ''' <summary>
    ''' Chooses the preview source in order: a photo captured in this session, the row's Base64
    ''' photo, the row's photo file (loaded by the text change handler), then the placeholder image.
    ''' </summary>
    Private Sub ShowPhoto()
        If mCurPhotoBytes IsNot Nothing Then
            ' The stream was just written, so it is rewound before decoding.
            mCurPhotoBytes.Position = 0
            Me.PictureBox1.Image = New Bitmap(Me.mCurPhotoBytes, True)
            Me.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        ElseIf Me.mCompetitor IsNot Nothing Then
            If Me.mCompetitor.IsPhotoNull OrElse Me.mCompetitor.Photo.Length = 0 Then
                If Not Me.mCompetitor.IsPhotoFileNameNull Then
                    Me.txtPhotoFileName.Text = Me.mCompetitor.PhotoFileName
                Else
                    Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.InitialImage)
                End If
            Else
                ' A Base64 string that will not decode into an image is logged, shown as the error
                ' image, and its message is put in the tooltip.
                Try
                    Using ms As New MemoryStream(Convert.FromBase64String(Me.mCompetitor.Photo))
                        Me.PictureBox1.Image = New Bitmap(ms, True)
                    End Using
                Catch ex As Exception
                    JudoTimer.Messaging.Common.WriteAudit(ex)
                    Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.ErrorImage)
                    Me.ToolTip1.SetToolTip(Me.PictureBox1, ex.Message)
                End Try
            End If
        Else
            Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.InitialImage)
        End If
    End Sub

    ''' <summary>
    ''' Previews the named file: empty text shows the placeholder, a missing file shows the error
    ''' image, and a load failure also puts the message in the tooltip.
    ''' </summary>
    Private Sub txtPhotoFileName_TextChanged(sender As Object, e As EventArgs) Handles txtPhotoFileName.TextChanged
        Try
            Me.ToolTip1.SetToolTip(Me.PictureBox1, "Drag & Drop Image Here")
            If String.IsNullOrEmpty(Me.txtPhotoFileName.Text) Then
                Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.InitialImage)
            ElseIf File.Exists(Me.txtPhotoFileName.Text) Then
                Me.PictureBox1.Image = New Bitmap(Me.txtPhotoFileName.Text)
            Else
                Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.ErrorImage)
            End If
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            Me.PictureBox1.Image = New Bitmap(Me.PictureBox1.ErrorImage)
            Me.ToolTip1.SetToolTip(Me.PictureBox1, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the dropped image and records its path; setting the text then reloads it through the
    ''' text change handler.
    ''' </summary>
    Private Sub PictureBox1_DragDrop(sender As Object, e As DragEventArgs) Handles PictureBox1.DragDrop
        Dim fn As String = GetDragDropFilename(e)
        If fn IsNot Nothing Then
            Me.PictureBox1.Image = New Bitmap(fn)
            Me.txtPhotoFileName.Text = fn
        End If
    End Sub

    ''' <summary>
    ''' The copy cursor is shown only for drops GetDragDropFilename would accept.
    ''' </summary>
    Private Sub PictureBox1_DragEnter(sender As Object, e As DragEventArgs) Handles PictureBox1.DragEnter
        If GetDragDropFilename(e) IsNot Nothing Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Accepts a drag only when copying is allowed and it carries exactly one file name ending in
    ''' .jpg or .png (any case); otherwise returns Nothing.
    ''' </summary>
    Private Function GetDragDropFilename(ByVal e As DragEventArgs) As String
        If (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy Then
            Dim files As Array = e.Data.GetData("FileNameW")
            If Not files Is Nothing AndAlso files.Length = 1 AndAlso files.GetValue(0).GetType Is GetType(String) Then
                Dim file = CStr(files.GetValue(0))
                Select Case Path.GetExtension(file).ToLower
                    Case ".jpg", ".png"
                        Return file
                End Select
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Non-Nothing only while video is running; its NewFrame events feed OnImageCaptured, and the
    ''' start/stop button tests it.
    ''' </summary>
    Private WithEvents mFrameSource As CameraFrameSource


    ''' <summary>
    ''' Toggles video, then enables capture and settings only if a frame source now exists, so a
    ''' failed start leaves them disabled.
    ''' </summary>
    Private Sub btnStartStopVideo_Click(sender As Object, e As EventArgs) Handles btnStartStopVideo.Click
        If Me.mFrameSource Is Nothing Then
            StartVideo()
        Else
            StopVideo()
        End If
        Me.btnCaptureImage.Enabled = Me.mFrameSource IsNot Nothing
        Me.btnVideoSettings.Enabled = Me.mFrameSource IsNot Nothing
    End Sub

    ''' <summary>
    ''' Opens the selected camera at twice the preview box size and 20 frames per second, then
    ''' paints frames through DrawLatestImage; failures are logged and mFrameSource may remain set.
    ''' </summary>
    Private Sub StartVideo()
        Try
            Dim c As Touchless.Vision.Camera.Camera = CType(Me.cboCamera.SelectedItem, Touchless.Vision.Camera.Camera)
            Me.mFrameSource = New CameraFrameSource(c)
            Me.mFrameSource.Camera.CaptureHeight = Me.PictureBox1.Height * 2
            Me.mFrameSource.Camera.CaptureWidth = Me.PictureBox1.Width * 2
            Me.mFrameSource.Camera.Fps = 20
            Me.mFrameSource.StartFrameCapture()
            Me.btnStartStopVideo.Text = "Stop"
            AddHandler Me.PictureBox1.Paint, AddressOf DrawLatestImage

        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Releases the camera, detaches the frame painter, then restores the stored photo and repaints
    ''' so the last video frame disappears.
    ''' </summary>
    Private Sub StopVideo()
        If Me.mFrameSource IsNot Nothing Then
            Me.mFrameSource.StopFrameCapture()
            Me.mFrameSource.Camera.Dispose()
            Me.mFrameSource = Nothing
            RemoveHandler Me.PictureBox1.Paint, AddressOf DrawLatestImage
        End If

        ShowPhoto()
        Me.PictureBox1.Invalidate()
        Me.btnStartStopVideo.Text = "Start"
    End Sub


    ''' <summary>
    ''' Latest camera frame, read by the painter and by capture.
    ''' </summary>
    Dim mLatestFrame As Drawing.Bitmap

    ''' <summary>
    ''' Center-crops the frame to the preview box's aspect ratio before stretching it over the box.
    ''' Example: a 640x480 frame in a 150x150 box gives fracWidth 480, so the source is the middle
    ''' 480x480 starting at x 80.
    ''' </summary>
    Private Sub DrawLatestImage(sender As Object, e As PaintEventArgs)
        If mLatestFrame IsNot Nothing Then
            Dim fracWidth As Double = ((mLatestFrame.Height * PictureBox1.Width) / CDbl(PictureBox1.Height))
            Dim srcRect As Drawing.Rectangle
            If mLatestFrame.Width > fracWidth Then
                srcRect = New Rectangle((mLatestFrame.Width - fracWidth) / 2, 0, fracWidth, mLatestFrame.Height)
            Else
                ' A frame not wider than the box ratio is trimmed top and bottom instead. Example:
                ' 640x480 into 200x150 gives fracHeight 480, the whole frame.
                Dim fracHeight As Double = ((mLatestFrame.Width * PictureBox1.Height) / CDbl(PictureBox1.Width))
                srcRect = New Rectangle(0, (mLatestFrame.Height - fracHeight) / 2, mLatestFrame.Width, fracHeight)
            End If
            e.Graphics.DrawImage(mLatestFrame, New Rectangle(0, 0, PictureBox1.Width, PictureBox1.Height), srcRect, GraphicsUnit.Pixel)
        End If

    End Sub

    ''' <summary>
    ''' Stores each new frame, mirrored when the flip toggle is on, and requests a repaint of the
    ''' preview.
    ''' </summary>
    Private Sub OnImageCaptured(ByVal frameSource As IFrameSource, ByVal frame As Frame, ByVal fps As Double) Handles mFrameSource.NewFrame
        mLatestFrame = frame.Image
        If Me.mFlipImage Then mLatestFrame.RotateFlip(RotateFlipType.RotateNoneFlipX)
        Me.PictureBox1.Invalidate()
    End Sub

    Private Sub btnVideoSettings_Click(sender As Object, e As EventArgs) Handles btnVideoSettings.Click
        If Me.mFrameSource IsNot Nothing Then Me.mFrameSource.Camera.ShowPropertiesDialog()
    End Sub

    ''' <summary>
    ''' JPEG bytes of the photo captured or flipped in this session; Nothing until then. OK stores
    ''' it on the row as Base64 and the form disposes it on close or reset.
    ''' </summary>
    Dim mCurPhotoBytes As IO.MemoryStream
    Dim mFlipImage As Boolean
    ''' <summary>
    ''' Filled by the division drop-down each time it opens; not read elsewhere in this form.
    ''' </summary>
    Dim mWeightClasses As Dictionary(Of String, List(Of Decimal)) = New Dictionary(Of String, List(Of Decimal))
    Dim mAgeRanges As List(Of Integer) = New List(Of Integer)

    ''' <summary>
    ''' Saves the same center crop the preview shows as a JPEG in mCurPhotoBytes, replacing any
    ''' earlier capture, then stops video so ShowPhoto displays the result.
    ''' </summary>
    Private Sub btnCaptureImage_Click(sender As Object, e As EventArgs) Handles btnCaptureImage.Click

        If Me.mLatestFrame IsNot Nothing Then
            Dim fracWidth As Double = ((mLatestFrame.Height * PictureBox1.Width) / CDbl(PictureBox1.Height))
            Dim srcRect As Drawing.Rectangle
            If mLatestFrame.Width > fracWidth Then
                srcRect = New Rectangle((mLatestFrame.Width - fracWidth) / 2, 0, fracWidth, mLatestFrame.Height)
            Else
                Dim fracHeight As Double = ((mLatestFrame.Width * PictureBox1.Height) / CDbl(PictureBox1.Width))
                srcRect = New Rectangle(0, (mLatestFrame.Height - fracHeight) / 2, mLatestFrame.Width, fracHeight)
            End If

            Using b As New Bitmap(srcRect.Width, srcRect.Height)
                Using g As Graphics = Graphics.FromImage(b)
                    g.DrawImage(Me.mLatestFrame, New Rectangle(0, 0, srcRect.Width, srcRect.Height), srcRect, GraphicsUnit.Pixel)
                End Using
                If Me.mCurPhotoBytes IsNot Nothing Then Me.mCurPhotoBytes.Dispose()
                Me.mCurPhotoBytes = New IO.MemoryStream
                b.Save(Me.mCurPhotoBytes, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using

            StopVideo()
            ShowPhoto()
        End If

    End Sub

    ''' <summary>
    ''' Toggles mirroring of live frames; with video stopped and a captured photo present, it also
    ''' mirrors the stored JPEG once and redisplays it.
    ''' </summary>
    Private Sub btnFlipImage_Click(sender As Object, e As EventArgs) Handles btnFlipImage.Click
        mFlipImage = Not mFlipImage
        If Me.mFrameSource Is Nothing And Me.mCurPhotoBytes IsNot Nothing Then
            Me.mCurPhotoBytes.Position = 0
            Using bmp As New Bitmap(Me.mCurPhotoBytes)
                bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
                If Me.mCurPhotoBytes IsNot Nothing Then Me.mCurPhotoBytes.Dispose()
                Me.mCurPhotoBytes = New IO.MemoryStream
                bmp.Save(Me.mCurPhotoBytes, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using
            ShowPhoto()
        End If

    End Sub

    ''' <summary>
    ''' Closing without OK leaves an existing row untouched, since its edits are only written in
    ''' btnOK_Click.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads a chosen existing competitor into the form, so the next OK edits that row instead of
    ''' adding a new one.
    ''' </summary>
    Private Sub mnuSelectExisting_Click(sender As Object, e As EventArgs) Handles mnuSelectExisting.Click
        Using f As New frmSelectCompetitor
            Dim r As DialogResult = f.ShowDialog(Me)
            If r = Windows.Forms.DialogResult.OK Then
                Me.SetCompetitor(f.Competitor)
                Me.btnOK.Text = My.Resources.OK
            End If
        End Using
    End Sub


End Class
