' Lets the user view and edit the accident report for one fight, using the shared sManager
' database. The constructor finds or creates the report row and loads its values into the form's
' controls. The OK handler writes the controls back into that row and adds the row to the
' AccidentReport table only if it was newly created. Cancel closes without touching the row,
' because values are copied only in the OK handler.
Imports JudoTimer.Messaging.TournamentDB

Public Class frmAccidentReport

    Public Sub New(ByVal fightRow As FightRow)

        ' This call is required by the designer.
        InitializeComponent()

        ' If a fight has several report rows, the loop keeps the last one.
        For Each ar In fightRow.GetAccidentReportRows
            mReportRow = ar
        Next

        If mReportRow Is Nothing Then
            ' The new row stays detached from the table until OK is pressed, so abandoning the
            ' form leaves the database unchanged.
            mReportRow = sManager.DB.AccidentReport.NewAccidentReportRow()
            mReportRow.FightID = fightRow.ID
            If Not sManager.TournamentInfo.IsMedicNull Then
                mReportRow.Medic = sManager.TournamentInfo.Medic

            End If
            mIsNewRow = True
        End If

        ' Only players found in sManager.Players are offered, so the list can hold zero, one or
        ' two competitors.
        If sManager.Players.ContainsKey(fightRow.Player1ID) Then
            txtCompetitor.Items.Add(sManager.Players(fightRow.Player1ID))
        End If

        If sManager.Players.ContainsKey(fightRow.Player2ID) Then
            txtCompetitor.Items.Add(sManager.Players(fightRow.Player2ID))
        End If

        txtCompetitor.DisplayMember = "FullName"
        txtCompetitor.ValueMember = "ID"

        FillInReferees(txtReferee)
        FillInReferees(txtJudge1)
        FillInReferees(txtJudge2)

        ' The selection matches by the same object taken from sManager.Players, which was the
        ' object added to the list above.
        If Not mReportRow.IsInjuredPlayerIDNull AndAlso sManager.Players.ContainsKey(mReportRow.InjuredPlayerID) Then
            txtCompetitor.SelectedItem = sManager.Players(mReportRow.InjuredPlayerID)
        End If

        If Not mReportRow.IsMedicNull Then
            txtMedic.Text = mReportRow.Medic
        End If

        If Not mReportRow.IsRefereeNull Then
            txtReferee.Text = mReportRow.Referee
        End If


        If Not mReportRow.IsJudge1Null Then
            txtJudge1.Text = mReportRow.Judge1
        End If

        If Not mReportRow.IsJudge2Null Then
            txtJudge2.Text = mReportRow.Judge2
        End If


        If Not mReportRow.IsDescriptionNull Then
            txtDescription.Text = mReportRow.Description
        End If

        If Not mReportRow.IsTransportedToMedicalFacilityNull AndAlso mReportRow.TransportedToMedicalFacility Then
            ' Setting Checked raises CheckedChanged, whose handler enables the facility and
            ' transport boxes.
            chkTransportedToMedicalFacility.Checked = True
            If Not mReportRow.IsMedicalFacilityNull Then
                txtMedicalFacility.Text = mReportRow.MedicalFacility
            End If
            If Not mReportRow.IsTransportedByNull Then
                txtTransportedBy.Text = mReportRow.TransportedBy
            End If

        Else
            ' With no recorded transport, the two boxes are set to match the checkbox state here,
            ' because no change event fires.
            txtMedicalFacility.Enabled = chkTransportedToMedicalFacility.Checked
            txtTransportedBy.Enabled = chkTransportedToMedicalFacility.Checked
        End If


    End Sub

    Private Sub FillInReferees(ByVal cbo As ComboBox)
        For Each ref In sManager.DB.Referees
            cbo.Items.Add(ref)
        Next
    End Sub

    Private mReportRow As AccidentReportRow
    Private mIsNewRow As Boolean

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click


        ' Description is written before the competitor check. For an existing row it is kept even
        ' when nothing else is saved. For a new row it is lost with the detached row.
        mReportRow.Description = txtDescription.Text

        If txtCompetitor.SelectedItem Is Nothing Then
            Me.Close()

            Exit Sub
        End If

        mReportRow.InjuredPlayerID = DirectCast(txtCompetitor.SelectedItem, CompetitorRow).ID
        mReportRow.Medic = txtMedic.Text
        mReportRow.Referee = txtReferee.Text
        mReportRow.Judge1 = txtJudge1.Text
        mReportRow.Judge2 = txtJudge2.Text

        mReportRow.TransportedToMedicalFacility = chkTransportedToMedicalFacility.Checked
        mReportRow.TransportedBy = txtTransportedBy.Text
        mReportRow.MedicalFacility = txtMedicalFacility.Text

        ' Existing rows are already in the table and are updated in place, so only a new, detached
        ' row is added.
        If mReportRow.RowState = DataRowState.Detached Then
            sManager.DB.AccidentReport.AddAccidentReportRow(mReportRow)
        End If

        Me.Close()
    End Sub

    Private Sub chkTransportedToMedicalFacility_CheckedChanged(sender As Object, e As EventArgs) Handles chkTransportedToMedicalFacility.CheckedChanged
        txtMedicalFacility.Enabled = chkTransportedToMedicalFacility.Checked
        txtTransportedBy.Enabled = chkTransportedToMedicalFacility.Checked
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
