''' <summary>
''' Edits a club's details in a dialog: an existing ClubDataRow fills the text boxes for editing,
''' while Nothing means OK creates and adds a new club row. On OK the text box values are copied
''' into the row, which ClubRow then exposes, so callers should read ClubRow after the dialog
''' returns OK.
''' </summary>
Public Class frmClubData

    Private mRow As JudoTimer.Messaging.TournamentDB.ClubDataRow

    Public Sub New(ByVal data As JudoTimer.Messaging.TournamentDB.ClubDataRow)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mRow = data
        ' A Nothing row means add mode, so the boxes stay blank.
        If (mRow IsNot Nothing) Then
            txtClub.Text = mRow.Club
            txtAddress1.Text = mRow.Address1
            txtAddress2.Text = mRow.Address2
            txtCity.Text = mRow.City
            txtState.Text = mRow.State
            txtPostalCode.Text = mRow.PostalCode
            txtCountry.Text = mRow.Country
            txtDefaultCoach.Text = mRow.DefaultCoach
        End If
    End Sub

    Public ReadOnly Property ClubRow() As JudoTimer.Messaging.TournamentDB.ClubDataRow
        Get
            Return mRow
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' An empty club name makes OK do nothing and leaves the dialog open.
        If (Not String.IsNullOrEmpty(txtClub.Text)) Then
            Try
                If (mRow Is Nothing) Then
                    ' Only add the club if the user entered one.
                    If (Common.sManager.DB.ClubData.FindByClub(txtClub.Text) IsNot Nothing) Then
                        Return
                    End If
                    mRow = Common.sManager.DB.ClubData.NewClubDataRow()
                    ' The name is set before AddClubDataRow so the row carries it when it joins
                    ' the table.
                    mRow.Club = txtClub.Text
                    Common.sManager.DB.ClubData.AddClubDataRow(mRow)
                End If

                mRow.Club = txtClub.Text
                mRow.Address1 = txtAddress1.Text
                mRow.Address2 = txtAddress2.Text
                mRow.City = txtCity.Text
                mRow.State = txtState.Text
                mRow.PostalCode = txtPostalCode.Text
                mRow.Country = txtCountry.Text
                mRow.DefaultCoach = txtDefaultCoach.Text

                DialogResult = System.Windows.Forms.DialogResult.OK
                Close()
            Catch ex As Exception
                ' Errors are audited and shown, and the dialog stays open so the user can retry.
                JudoTimer.Messaging.Common.WriteAudit(ex)
                MessageBox.Show(ex.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
