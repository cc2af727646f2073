' Keeps one team's members in a dictionary keyed by member ID, taking them from TeamCompetitors
' link rows or, when there are none, from all non-team players of the team's club. Handlers on the
' shared tables update the dictionary for new players, club changes and deleted links.
' AddCompetitor and RemoveCompetitor change both the dictionary and the link table.
Imports JudoTimer.Messaging.TournamentDB

Public Class Team

    Private mTeamCompetitorRec As CompetitorRow
    Private mCompetitors As Dictionary(Of String, CompetitorRow) = New Dictionary(Of String, CompetitorRow)

    Public Sub New(ByVal rec As CompetitorRow)
        mTeamCompetitorRec = rec
        For Each member As TeamCompetitorsRow In rec.GetTeamCompetitorsRowsByFK_Competitor_TeamCompetitors()
            ' Links to missing rows or to teams are skipped, and Add throws if two links carry the
            ' same MemberID.
            If Not member.CompetitorRow Is Nothing AndAlso Not member.CompetitorRow.IsTeam Then
                mCompetitors.Add(member.MemberID, member.CompetitorRow)
            End If
        Next

        ' Members found by club are held only in memory, with no link rows created. Both clubs
        ' must be non-empty, so a team without a club gets none.
        If mCompetitors.Count = 0 Then
            For Each memberRec As CompetitorRow In Common.sManager.Players.Values
                If Not memberRec.IsTeam AndAlso Not memberRec.IsClubNull AndAlso Not rec.IsClubNull AndAlso Not String.IsNullOrEmpty(memberRec.Club) AndAlso Not String.IsNullOrEmpty(rec.Club) AndAlso memberRec.Club = rec.Club Then
                    mCompetitors.Add(memberRec.ID, memberRec)
                End If
            Next
        End If

        AddHandler Common.sManager.DB.TeamCompetitors.TeamCompetitorsRowDeleting, AddressOf OnTeamPlayerRowDelete
        AddHandler Common.sManager.DB.Competitor.TableNewRow, AddressOf OnNewPlayer
        AddHandler Common.sManager.DB.Competitor.CompetitorRowChanging, AddressOf OnPlayerChanging
    End Sub

    Private Sub OnNewPlayer(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs)
        Dim newPlayer As CompetitorRow = DirectCast(e.Row, CompetitorRow)
        If newPlayer.Club = mTeamCompetitorRec.Club AndAlso Not String.IsNullOrEmpty(mTeamCompetitorRec.Club) Then
            AddCompetitor(newPlayer)
        End If
    End Sub

    Private Sub OnPlayerChanging(ByVal sender As Object, ByVal e As CompetitorRowChangeEvent)
        ' Only edits of existing rows have both versions, and only a real Club change acts. For
        ' team club A, a player moving from A to B is removed, and a non-team player moving from B
        ' to A is added.
        If e.Row.HasVersion(DataRowVersion.Current) AndAlso e.Row.HasVersion(DataRowVersion.Proposed) AndAlso Not String.IsNullOrEmpty(mTeamCompetitorRec.Club) AndAlso e.Row("Club", DataRowVersion.Current).ToString <> e.Row("Club", DataRowVersion.Proposed).ToString Then
            ' Something has changed
            If e.Row("Club", DataRowVersion.Current).ToString = mTeamCompetitorRec.Club Then
                If mCompetitors.ContainsKey(e.Row.ID) Then
                    RemoveCompetitor(e.Row)
                End If
            ElseIf e.Row("Club", DataRowVersion.Proposed).ToString = mTeamCompetitorRec.Club AndAlso Not e.Row.IsTeam Then
                AddCompetitor(e.Row)
            End If
        End If
    End Sub

    Private Sub OnTeamPlayerRowDelete(ByVal sender As Object, ByVal e As TeamCompetitorsRowChangeEvent)
        ' Every Team receives every link deletion, so the TeamID test ignores other teams. When
        ' RemoveCompetitor deletes a link, the key is already gone.
        If e.Row.TeamID = mTeamCompetitorRec.ID AndAlso mCompetitors.ContainsKey(e.Row.MemberID) Then
            mCompetitors.Remove(e.Row.MemberID)
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return mTeamCompetitorRec.LastName
    End Function

    ''' <summary>
    ''' A player who is already linked leaves everything unchanged. Otherwise a link row is added
    ''' and the indexer stores the player without throwing on duplicates.
    ''' </summary>
    Public Sub AddCompetitor(ByVal player As CompetitorRow)

        For Each onTeamRec As TeamCompetitorsRow In mTeamCompetitorRec.GetTeamCompetitorsRows
            If onTeamRec.MemberID = player.ID Then
                ' Already in team
                Exit Sub
            End If
        Next

        ' Add to team table if not already added
        Dim rec As TeamCompetitorsRow = Common.sManager.DB.TeamCompetitors.NewTeamCompetitorsRow
        rec.TeamID = mTeamCompetitorRec.ID
        rec.MemberID = player.ID
        Common.sManager.DB.TeamCompetitors.AddTeamCompetitorsRow(rec)

        mCompetitors(player.ID) = player
    End Sub

    Public Sub RemoveCompetitor(ByVal player As CompetitorRow)
        If mCompetitors.ContainsKey(player.ID) Then
            mCompetitors.Remove(player.ID)
        End If

        For Each mRec As TeamCompetitorsRow In mTeamCompetitorRec.GetTeamCompetitorsRows
            If mRec.MemberID = player.ID Then
                ' Deleting the link raises the deleting event handled by OnTeamPlayerRowDelete.
                mRec.Delete()
                Exit Sub
            End If
        Next

    End Sub

    Public ReadOnly Property Club As String
        Get
            Return mTeamCompetitorRec.Club
        End Get
    End Property

    Public Property TeamCompetitorRecord As CompetitorRow
        Get
            Return mTeamCompetitorRec
        End Get
        Set(value As CompetitorRow)
            mTeamCompetitorRec = value
            ' Refills by club only when the list is empty and the new record has a club; a
            ' non-empty list is kept as it is.
            If Competitors.Count = 0 And Not String.IsNullOrEmpty(value.Club) Then
                For Each comp As CompetitorRow In Common.sManager.Players.Values
                    If Not comp.IsTeam AndAlso comp.Club = value.Club Then
                        mCompetitors.Add(comp.ID, comp)
                    End If
                Next
            End If
        End Set
    End Property

    Public Property Competitors As Dictionary(Of String, CompetitorRow)
        Get
            Return mCompetitors
        End Get
        Set(value As Dictionary(Of String, CompetitorRow))
            mCompetitors = value
        End Set
    End Property

End Class
