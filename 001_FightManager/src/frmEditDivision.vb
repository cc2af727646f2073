' Edits one tournament division, or creates several in a row, through a dialog. The constructor
' keeps the target division plus a copy, and Load fills the combo boxes from the manager's
' database, the rule sets and the weight classes. Each control change calls UpdateDivision on the
' copy and writes the copy's description back into the description box, leaving the real division
' alone. OK copies the form into the real division: in single mode the dialog closes, and in
' multi-entry mode it adds the division to the manager, once per weight-table row if that option
' is used, and stays open with a fresh division. Shared fields remember the last bracket type and
' scoring system between dialogs.
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.Common
Imports JudoTimer.Messaging.Enums

Public Class frmEditDivision
    ''' <summary>
    ''' Division that OK writes into. In multi-entry mode it is replaced by a new Division after
    ''' every add.
    ''' </summary>
    Private mDivision As Division
    ''' <summary>
    ''' Scratch copy that every change handler writes into, so the description can be refreshed
    ''' without touching mDivision before OK.
    ''' </summary>
    Private mTempDiv As Division
    Private mIsExistingDiv As Boolean
    ''' <summary>
    ''' Nothing until the weights dialog has been used; btnOK reads its Min, Max and Description
    ''' columns.
    ''' </summary>
    Private mWeightTable As DataTable

    ''' <summary>
    ''' Shared across dialogs; UpdateDivision stores every bracket type here except TeamVsTeam.
    ''' </summary>
    Private Shared sDefaultBracketType As eBracketType = eBracketType.RoundRobin
    ''' <summary>
    ''' Overwritten by each UpdateDivision call; DefaultScoringSystem only returns it when sRules is
    ''' Nothing.
    ''' </summary>
    Private Shared sDefaultScoringSystem As ScoreSystem = ScoreSystem.Judo

    ''' <summary>
    ''' The mat list is only filled when there is more than one mat, e.g. 3 mats gives items 1, 2,
    ''' 3. Otherwise the mat controls are hidden, so cboMat.SelectedItem stays Nothing and
    ''' UpdateDivision leaves MatNumber alone. Multi-entry is offered only for new divisions.
    ''' </summary>
    Public Sub New(ByVal div As Division, ByVal existing As Boolean)
        mIsExistingDiv = existing
        mDivision = div
        mTempDiv = New Division(div)  'Update from this Temporary division so that the description is already set correctly when the user changes settings
        InitializeComponent()

        cboAgeGroup.AutoCompleteMode = AutoCompleteMode.Append
        cboWeight.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cboMat.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        ' Runs before Load reads sManager.DB.RankCategories to build the rank list.
        sManager.AddDefaultRankCategories()

        If sManager.NumberOfMats > 1 Then
            For nMats As Integer = 1 To sManager.NumberOfMats
                cboMat.Items.Add(nMats)
            Next
        Else
            lblMat.Visible = False
            cboMat.Visible = False
        End If

        chkEnterMultiple.Visible = Not existing
    End Sub

    Public Shared ReadOnly Property DefaultBracketType() As eBracketType
        Get
            Return sDefaultBracketType
        End Get
    End Property

    ''' <summary>
    ''' The active rules' layout takes priority over the remembered scoring system.
    ''' </summary>
    Public Shared ReadOnly Property DefaultScoringSystem() As ScoreSystem
        Get
            If sRules IsNot Nothing Then
                Return sRules.Layout
            Else
                Return sDefaultScoringSystem
            End If
        End Get
    End Property

    ''' <summary>
    ''' Setting SelectedItem here can fire the change handlers, which already run UpdateDivision on
    ''' mTempDiv while the form is still loading.
    ''' </summary>
    Private Sub frmEditDivision_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cboGender.EnumType = GetType(eGender)
        cboGender.SelectedItem = mDivision.Gender

        cboDivType.EnumType = GetType(IndividualOrTeam)
        If mDivision.CompetitorsAreTeams Then
            cboDivType.SelectedItem = IndividualOrTeam.Team
        Else
            cboDivType.SelectedItem = IndividualOrTeam.Individual
        End If

        Dim it As Tuple(Of Short, String)
        For Each cat As TournamentDB.AgeCategoryRow In sManager.DB.AgeCategory
            ' Fields of a deleted DataRow cannot be read, so these rows are skipped before Name is
            ' touched.
            If cat.RowState = DataRowState.Deleted Then Continue For
            cboAgeGroup.Items.Add(cat)

            If cat.Name = mDivision.AgeGroup Then cboAgeGroup.SelectedItem = cat
        Next
        cboAgeGroup.DisplayMember = "Name"
        ' Setting Text keeps an age group typed earlier visible even when no table row matches it.
        cboAgeGroup.Text = mDivision.AgeGroup

        ' 0 and 999 are treated as "no limit" and leave the box empty, matching the defaults
        ' UpdateDivision starts from.
        If mDivision.MinAge > 0 Then txtMinAge.Text = mDivision.MinAge.ToString
        If mDivision.MaxAge > 0 And mDivision.MaxAge < 999 Then txtMaxAge.Text = mDivision.MaxAge.ToString

        For Each rl As RulesBase In RulesBase.GetAllRules()
            cboRules.Items.Add(rl)
        Next

        cboWeight.Text = mDivision.WeightClass
        If mDivision.MinWeight > 0 Then txtMinWeight.Text = mDivision.MinWeight.ToString
        If mDivision.MaxWeight > 0 And mDivision.MaxWeight < 999 Then txtMaxWeight.Text = mDivision.MaxWeight.ToString

        'List the rank categories and then add the general rank entry
        For Each cat As TournamentDB.RankCategoriesRow In sManager.DB.RankCategories.OrderBy(Function(r) r.SortOrder)
            ' Each entry pairs the category id (Item1, the value) with its name (Item2, the
            ' display text).
            it = New Tuple(Of Short, String)(cat.IDNum, cat.Name)
            cboRank.Items.Add(it)
            If cat.IDNum = mDivision.RankGeneral Then cboRank.SelectedItem = it
        Next
        ' The general all-ranks entry goes last with id 1, and is selected when RankGeneral is 1.
        it = New Tuple(Of Short, String)(1, GetEnumDescription(eRankGeneral.AllRanks))
        cboRank.Items.Add(it)
        cboRank.ValueMember = "Item1"
        cboRank.DisplayMember = "Item2"
        If mDivision.RankGeneral = 1 Then cboRank.SelectedItem = it

        ' Weight classes are added after Text was set, so the division's own weight-class text
        ' stays in the box.
        For Each weight As String In sWeightClasses
            cboWeight.Items.Add(weight)
        Next

        cboBracketType.EnumType = GetType(eBracketType)
        cboBracketType.SelectedItem = mDivision.BracketType
        If mDivision.Row.FightRow IsNot Nothing Then cboBracketType.Enabled = False   'Can't change the bracket type once matches have been imported
        ' Match setup applies only to team-versus-team brackets.
        btnSetupMatches.Visible = (mDivision.BracketType = eBracketType.TeamVsTeam)
        chkNoGi.Visible = False

        For Each rl As RulesBase In cboRules.Items
            ' Rules are matched by Name rather than by reference. The no-gi box is shown only when
            ' the matched rules allow no-gi matches.
            If rl.Name = mDivision.Row.Rules.Name Then
                cboRules.SelectedItem = rl
                If rl.NoGiMatchesAllowed Then
                    chkNoGi.Checked = mDivision.Row.NoGi
                    chkNoGi.Visible = True
                End If
                Exit For
            End If
        Next

        ' Set after every combo is filled, so any description the change handlers produced during
        ' loading is replaced by the stored one.
        txtDesc.Text = mDivision.Description

        For Each i As Integer In cboMat.Items
            If i = mDivision.Row.MatNumber Then cboMat.SelectedItem = i
        Next

        ' Once matches have started, both the bracket type and the individual/team choice are
        ' locked.
        If mDivision.MatchesStarted Then
            cboBracketType.Enabled = False
            cboDivType.Enabled = False
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' mDivision is updated before the blank-description check, so it already holds the form
        ' values even when the dialog stays open with an error.
        UpdateDivision(mDivision)
        mDivision.Description = txtDesc.Text

        If txtDesc.Text.Length = 0 Then
            ' Placed here: Mono scales the icon placed in InitializeComponent a second time with the form.
            ErrorProvider1.SetIconAlignment(txtDesc, ErrorIconAlignment.MiddleLeft)
            ErrorProvider1.SetError(txtDesc, My.Resources.Error_DescriptionCannotBeBlank)
            Return
        End If

        ' Multi-entry never closes the dialog; OK acts as an Add button and each press adds one or
        ' more divisions.
        If chkEnterMultiple.Checked Then
            'If multiweights table is selected and the weights have been entered by the user then we will
            ' automatically add these


            If chkMultiWeights.Checked AndAlso mWeightTable IsNot Nothing Then


                ' For each row the form values are reapplied, then the row's weights override
                ' them, with null becoming 0. For example, rows (0, 60, "-60") and (60, 66, "-66")
                ' add two divisions that differ only in weights and class. The description then
                ' comes from DefaultDescription, not from the text box.
                For Each r As DataRow In mWeightTable.Rows
                    UpdateDivision(mDivision)

                    'Update the weights from the table
                    If r.IsNull("Min") Then
                        mDivision.MinWeight = 0
                    Else
                        mDivision.MinWeight = CInt(r("Min"))
                    End If

                    If r.IsNull("Max") Then
                        mDivision.MaxWeight = 0
                    Else
                        mDivision.MaxWeight = CInt(r("Max"))
                    End If

                    If Not r.IsNull("Description") Then
                        mDivision.WeightClass = r("Description").ToString
                    End If

                    mDivision.Description = mDivision.DefaultDescription
                    sManager.AddDivision(mDivision)

                    Dim newDiv As New Division
                    ' UpdateDivision never sets ScoringSystem, so copying it here is what carries
                    ' it to the next division.
                    newDiv.ScoringSystem = mDivision.ScoringSystem
                    newDiv.BracketType = mDivision.BracketType
                    newDiv.Row.Rules = mDivision.Row.Rules
                    mDivision = newDiv
                Next

            Else
                'Add normally
                sManager.AddDivision(mDivision)

                Dim newDiv As New Division
                newDiv.ScoringSystem = mDivision.ScoringSystem
                newDiv.BracketType = mDivision.BracketType
                newDiv.Row.Rules = mDivision.Row.Rules
                mDivision = newDiv
            End If

        Else
            ' Single edit: the caller sees OK and uses mDivision, which now holds the form values.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every form value into Div. VB passes the properties to TryParse by copy-in/copy-out,
    ''' so the parsed numbers land in them.
    ''' </summary>
    Private Sub UpdateDivision(ByVal Div As Division)
        Div.Description = txtDesc.Text
        Div.Gender = CInt(cboGender.SelectedItem)
        Div.AgeGroup = cboAgeGroup.Text
        Div.MinAge = 0
        Div.MaxAge = 999
        Div.MinWeight = 0
        Div.MaxWeight = 999

        Integer.TryParse(txtMinAge.Text, Div.MinAge)
        Integer.TryParse(txtMaxAge.Text, Div.MaxAge)
        Decimal.TryParse(txtMinWeight.Text, Div.MinWeight)
        Decimal.TryParse(txtMaxWeight.Text, Div.MaxWeight)

        Div.WeightClass = cboWeight.Text

        If cboRules.SelectedItem IsNot Nothing Then
            Div.Row.Rules = CType(cboRules.SelectedItem, RulesBase)
            If Div.Row.Rules.NoGiMatchesAllowed Then
                Div.Row.NoGi = chkNoGi.Checked
            Else
                Div.Row.NoGi = False
            End If
        End If

        If cboRank.SelectedItem IsNot Nothing Then
            Div.RankGeneral = CType(cboRank.SelectedItem, Tuple(Of Short, String)).Item1
        End If

        ' TeamVsTeam is never stored as the shared default bracket type.
        Div.BracketType = CInt(cboBracketType.SelectedItem)
        If Div.BracketType <> eBracketType.TeamVsTeam Then sDefaultBracketType = Div.BracketType
        ' SelectedIndex 1 is read as Team, which relies on the order the combo lists the
        ' IndividualOrTeam values.
        Div.CompetitorsAreTeams = cboDivType.SelectedIndex = 1
        If cboMat.SelectedItem IsNot Nothing Then Div.MatNumber = CInt(cboMat.SelectedItem)



        ' No control sets ScoringSystem, so this records the division's existing value as the
        ' shared default.
        sDefaultScoringSystem = Div.ScoringSystem

    End Sub

    ''' <summary>
    ''' cbo_Validated also handles this event, so the description is refreshed twice per gender
    ''' change.
    ''' </summary>
    Private Sub cboGender_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGender.SelectedIndexChanged
        'Just update the description so it's always current
        UpdateDivision(mTempDiv)
        txtDesc.Text = mTempDiv.Description
    End Sub

    ''' <summary>
    ''' A table row fills both age boxes from its limits. Otherwise the selected index is compared
    ''' against eAgeGroup values, and an empty box means no limit.
    ''' </summary>
    Private Sub cboAgeGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgeGroup.SelectedIndexChanged

        Dim AgeCat As TournamentDB.AgeCategoryRow = TryCast(cboAgeGroup.SelectedItem, TournamentDB.AgeCategoryRow)
        If AgeCat IsNot Nothing Then
            'This is a valid age Category
            txtMinAge.Text = AgeCat.MinAge.ToString
            txtMaxAge.Text = AgeCat.MaxAge.ToString
        Else
            Select Case cboAgeGroup.SelectedIndex
                Case eAgeGroup.Adults
                    txtMinAge.Text = "16"
                    txtMaxAge.Text = "34"
                Case eAgeGroup.Youth
                    txtMinAge.Text = ""
                    txtMaxAge.Text = "15"
                Case eAgeGroup.Seniors
                    txtMinAge.Text = "35"
                    txtMaxAge.Text = ""
            End Select
        End If

        ' Runs after the age boxes change, so the description reflects the new limits.
        UpdateDivision(mTempDiv)
        txtDesc.Text = mTempDiv.Description
    End Sub

    ''' <summary>
    ''' Shared handler that refreshes the description after edits to several combos and the no-gi
    ''' box.
    ''' </summary>
    Private Sub cbo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgeGroup.Validating, cboWeight.Validating, cboGender.SelectedIndexChanged, cboRank.Validating, cboAgeGroup.SelectedIndexChanged, cboWeight.SelectedIndexChanged, cboRules.SelectedIndexChanged, cboRank.SelectedIndexChanged, chkNoGi.CheckedChanged
        UpdateDivision(mTempDiv)
        txtDesc.Text = mTempDiv.Description
    End Sub

    Private Sub txtMaxAge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxAge.GotFocus, txtMinAge.GotFocus, txtMinWeight.GotFocus, txtMaxWeight.GotFocus
        ' Selecting all lets typing replace the old number.
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' All four boxes, weights included, are parsed as integers, so a decimal weight shows an
    ''' error. e.Cancel is never set, so focus can still leave the box.
    ''' </summary>
    Private Sub txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMaxAge.Validating, txtMinAge.Validating, txtMinWeight.Validating, txtMaxWeight.Validating
        Dim txt As TextBox = CType(sender, TextBox)
        If txt.Text = "" Then ErrorProvider1.SetError(txt, "") : Return

        Try
            Integer.Parse(txt.Text)
            ErrorProvider1.SetError(txt, "")
        Catch ex As Exception
            ErrorProvider1.SetError(txt, ex.Message)
        End Try

    End Sub

    Private Sub txt_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxAge.Validated, txtMinAge.Validated, txtMinWeight.Validated, txtMaxWeight.Validated
        UpdateDivision(mTempDiv)
        txtDesc.Text = mTempDiv.Description
    End Sub

    Private Sub cboBracketType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBracketType.SelectedIndexChanged
        btnSetupMatches.Visible = (DirectCast(cboBracketType.SelectedItem, eBracketType) = eBracketType.TeamVsTeam)
    End Sub

    Private Sub cboDivType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDivType.SelectedIndexChanged
    End Sub

    Private Sub btnSetupMatches_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupMatches.Click
        ' Match setup works on the real division, not on the scratch copy.
        Dim frm As New frmSetupTeamVsTeam(mDivision)
        frm.ShowDialog()
    End Sub

    Private Sub cboRules_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRules.SelectedIndexChanged
        Dim rl As RulesBase = CType(cboRules.SelectedItem, RulesBase)
        ' When the rules forbid no-gi the box is hidden, and UpdateDivision forces NoGi to False.
        If rl IsNot Nothing Then chkNoGi.Visible = rl.NoGiMatchesAllowed
    End Sub

    Private Sub chkEnterMultiple_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEnterMultiple.CheckedChanged
        ' The weight-table controls exist only in multi-entry mode.
        If chkEnterMultiple.Checked Then btnOK.Text = My.Resources.Add Else btnOK.Text = My.Resources.OK
        chkMultiWeights.Visible = chkEnterMultiple.Checked
        btnWeights.Visible = chkEnterMultiple.Checked
    End Sub

    Private Sub chkMultiWeights_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMultiWeights.CheckedChanged
        btnWeights.Enabled = chkMultiWeights.Checked
    End Sub

    Private Sub btnWeights_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWeights.Click
        ' The current table (Nothing the first time) is passed in, and frm.Table is taken back
        ' however the dialog was closed.
        Using frm As New frmWeights(mWeightTable)
            frm.ShowDialog(Me)
            mWeightTable = frm.Table
        End Using
    End Sub

    Private Sub chkNoGi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkNoGi.Click

    End Sub
End Class
