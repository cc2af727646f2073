Imports JudoTimer.Messaging

Public Class frmSubstitute
    Private mDiv As Division
    Private mOrigCompetitor As TournamentDB.CompetitorRow
    Private mNode As TreeNode

    Public Sub New(ByVal node As TreeNode)
        ' The node's parent must carry the Division in its Tag, and the node itself the competitor
        ' row being replaced.
        mDiv = node.Parent.Tag
        mOrigCompetitor = node.Tag
        mNode = node

        InitializeComponent()
    End Sub

    Private Sub frmSubstitute_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' populate the list of competitors
        BindingSource1.DataSource = sManager.DB
        BindingSource1.DataMember = "Competitor"

        ' collect the competitors who may replace the current one
        Dim comps As New List(Of TournamentDB.CompetitorRow)

        For Each comp In sManager.DB.Competitor
            If String.IsNullOrEmpty(TestCompetitor(comp)) Then
                comps.Add(comp)
            End If
        Next

        If comps.Count = 0 Then
            MessageBox.Show("There are no elegable competitors to substitute", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If

        ' Replaces the designer's BindingSource binding, so the list shows only eligible rows.
        cboCompetitor.DataSource = comps
        cboCompetitor.DisplayMember = "FullName"

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' replace the competitor
        Dim newCompetitor = CType(cboCompetitor.SelectedItem, TournamentDB.CompetitorRow)

        ' only replace if somebody is selected
        If newCompetitor IsNot Nothing Then
            ' setup tag and text of node
            mNode.Tag = newCompetitor
            mNode.Text = newCompetitor.FullName

            ' replace player in list of players
            For i = 0 To mDiv.PlayerIDs.Count - 1
                If mDiv.PlayerIDs(i) = mOrigCompetitor.ID Then
                    mDiv.PlayerIDs(i) = newCompetitor.ID
                End If
            Next

            ' replace in the link database
            Dim link = sManager.DB.CompetitorDivisionLink.FindByDivIDPlayerID(mDiv.ID, mOrigCompetitor.ID)
            ' A missing link row is skipped; the bracket and fights are still updated.
            If link IsNot Nothing Then
                link.PlayerID = newCompetitor.ID
            End If

            ' replace player in all fights
            For Each fgt In mDiv.Fights
                If fgt.Player1ID = mOrigCompetitor.ID Then
                    fgt.Player1ID = newCompetitor.ID
                End If

                If fgt.Player2ID = mOrigCompetitor.ID Then
                    fgt.Player2ID = newCompetitor.ID
                End If

                ' The winner is stored as an ID too, so finished fights stay credited to whoever
                ' holds this place.
                If fgt.Winner = mOrigCompetitor.ID Then
                    fgt.Winner = newCompetitor.ID
                End If
            Next

            ' update the bracket
            mDiv.RaiseChangedEvent(mDiv.Bracket)
        End If

        ' Closes whether or not anyone was selected.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cboCompetitor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCompetitor.SelectedIndexChanged
        ' set the validation messages; the designer's binding to the whole table shows DataRowViews until Load replaces it
        If TypeOf cboCompetitor.SelectedItem IsNot TournamentDB.CompetitorRow Then Exit Sub
        Dim comp = CType(cboCompetitor.SelectedItem, TournamentDB.CompetitorRow)
        ' An empty message clears the error icon.
        ErrorProvider1.SetError(cboCompetitor, mDiv.GetEligabilityMessage(comp))
    End Sub

    ''' <summary>
    ''' Returns an empty string when the player may take the place, otherwise the reason they
    ''' cannot. A null player counts as eligible.
    ''' </summary>
    Private Function TestCompetitor(ByVal player As TournamentDB.CompetitorRow) As String
        If player Is Nothing Then
            Return String.Empty
        End If

        ' check if this is the same player
        If player Is mOrigCompetitor Then
            Return "Cannot replace player with themselves"
        End If

        ' check if player is in our division
        If mDiv.PlayerIDs.Contains(player.ID) Then
            Return "Selected player is already in this division"
        End If

        Return String.Empty
    End Function
End Class
