' Shows every club row from the tournament database in a list and lets the user edit the selected
' club's fields in text boxes. mCurClub holds the row being edited. UpdateRecord copies the text
' boxes back into that row whenever the selection changes and when the form closes. Changing the
' selection loads the new row into the text boxes. Adding and deleting clubs keep the list items
' and the rows in step, with each item's Tag holding its row.
Imports JudoTimer.Messaging

Public Class frmClubs
    Private mCurClub As TournamentDB.ClubDataRow

    Private Sub frmClubs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The fields stay disabled until a club is selected, so nothing can be typed without a
        ' target row.
        EnableControls(False)
        For Each c As TournamentDB.ClubDataRow In Common.sManager.DB.ClubData
            Dim lvi As New ListViewItem(c.Club)
            lvi.Tag = c
            Me.lvwClubs.Items.Add(lvi)
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        UpdateRecord()
        Me.Close()
    End Sub

    Private Sub lvwClubs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvwClubs.SelectedIndexChanged
        ' Removing or deselecting the item fires this handler with no selection; it returns before
        ' UpdateRecord, so the fields are only disabled.
        If Me.lvwClubs.SelectedItems.Count = 0 Then
            EnableControls(False)
            Exit Sub
        End If
        ' Saves the edits into the previous row before mCurClub is pointed at the new one;
        ' reversing these steps would write the old text into the newly selected club.
        UpdateRecord()
        mCurClub = CType(Me.lvwClubs.SelectedItems(0).Tag, TournamentDB.ClubDataRow)
        ' Clearing is needed because null fields are skipped below, so the previous club's values
        ' would otherwise stay visible.
        ClearControls()
        Me.txtClub.Text = mCurClub.Club
        If mCurClub.IsAddress1Null = False Then
            Me.txtAddress1.Text = mCurClub.Address1
        End If
        If mCurClub.IsAddress2Null = False Then
            Me.txtAddress2.Text = mCurClub.Address2
        End If
        If mCurClub.IsCityNull = False Then
            Me.txtCity.Text = mCurClub.City
        End If
        If mCurClub.IsStateNull = False Then
            Me.txtState.Text = mCurClub.State
        End If
        If mCurClub.IsPostalCodeNull = False Then
            Me.txtPostalCode.Text = mCurClub.PostalCode
        End If
        If mCurClub.IsCountryNull = False Then
            Me.txtCountry.Text = mCurClub.Country
        End If
        If mCurClub.IsDefaultCoachNull = False Then
            Me.txtDefaultCoach.Text = mCurClub.DefaultCoach
        End If
        EnableControls(True)
    End Sub

    Private Sub EnableControls(ByVal bEnable As Boolean)
        Me.txtClub.Enabled = bEnable
        Me.txtAddress1.Enabled = bEnable
        Me.txtAddress2.Enabled = bEnable
        Me.txtCity.Enabled = bEnable
        Me.txtState.Enabled = bEnable
        Me.txtPostalCode.Enabled = bEnable
        Me.txtCountry.Enabled = bEnable
        Me.txtDefaultCoach.Enabled = bEnable
    End Sub

    Private Sub ClearControls()
        Me.txtClub.Text = String.Empty
        Me.txtAddress1.Text = String.Empty
        Me.txtAddress2.Text = String.Empty
        Me.txtCity.Text = String.Empty
        Me.txtState.Text = String.Empty
        Me.txtPostalCode.Text = String.Empty
        Me.txtCountry.Text = String.Empty
        Me.txtDefaultCoach.Text = String.Empty
    End Sub

    Private Sub UpdateRecord()
        Try
            If mCurClub Is Nothing = True Then
                Exit Sub
            End If
            ' Every field is written, so a field that was null before and left blank becomes an
            ' empty string.
            mCurClub.Club = Me.txtClub.Text
            mCurClub.Address1 = Me.txtAddress1.Text
            mCurClub.Address2 = Me.txtAddress2.Text
            mCurClub.City = Me.txtCity.Text
            mCurClub.State = Me.txtState.Text
            mCurClub.PostalCode = Me.txtPostalCode.Text
            mCurClub.Country = Me.txtCountry.Text
            mCurClub.DefaultCoach = Me.txtDefaultCoach.Text
        Catch ex As Exception
            ' Failures are logged to the audit and not rethrown, so closing or switching clubs
            ' still goes ahead.
            JudoTimer.Messaging.Common.WriteAudit(ex)
        End Try
    End Sub

    Private Sub btnAddClub_Click(sender As Object, e As EventArgs) Handles btnAddClub.Click
        Using frm As New frmClubData(Nothing)
            If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim lvi As New ListViewItem(frm.ClubRow.Club)
            lvi.Tag = frm.ClubRow
            ' Selecting the new item raises SelectedIndexChanged, which saves the previous club
            ' and loads this one.
            Me.lvwClubs.Items.Add(lvi).Selected = True
        End Using
    End Sub

    Private Sub btnDeleteClub_Click(sender As Object, e As EventArgs) Handles btnDeleteClub.Click
        If Me.lvwClubs.SelectedItems.Count = 0 Then Exit Sub
        ' Cleared first so that no later UpdateRecord writes into the row deleted on the next
        ' line.
        mCurClub = Nothing
        CType(Me.lvwClubs.SelectedItems(0).Tag, TournamentDB.ClubDataRow).Delete()
        Me.lvwClubs.SelectedItems(0).Remove()
        ClearControls()
    End Sub

End Class
