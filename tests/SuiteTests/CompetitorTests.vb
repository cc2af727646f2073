Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

Public Class CompetitorTests

    ''' <summary>A new tournament, and the competitors window that frmMain shows first.</summary>
    Private Shared Function NewCompetitorsForm() As frmCompetitors
        sRules = RulesBase.GetInstance(FightManager.My.MySettings.Default.Rules)
        sManager = New Manager(True)
        Dim frm As New frmCompetitors
        frm.Show()
        Return frm
    End Function

    ''' <summary>Runs action; every modal dialog it opens meanwhile is handed once to answer, which closes it.</summary>
    Private Shared Sub WithDialogs(action As Action, answer As Action(Of Form))
        Dim answered As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Dim dlg = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If dlg IsNot Nothing AndAlso answered.Add(dlg) Then dlg.BeginInvoke(Sub() answer(dlg))
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    Private Shared Function Listed(frm As frmCompetitors) As String
        Return String.Join(";", frm.lvwPlayers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))
    End Function

    <Fact> Public Sub CompetitorAddedWithANewClubIsListed()
        Dim frm = NewCompetitorsForm()
        WithDialogs(AddressOf frm.btnAddPlayer.PerformClick,
                    Sub(dlg)
                        If TypeOf dlg Is frmClubData Then
                            DirectCast(dlg, frmClubData).txtCity.Text = "Tokyo"
                            DirectCast(dlg, frmClubData).btnOK.PerformClick()
                        ElseIf TypeOf dlg Is frmEditCompetitor Then
                            Dim ed = DirectCast(dlg, frmEditCompetitor)
                            ed.txtLastName.Text = "Tanaka"
                            ed.txtFirstName.Text = "Yuki"
                            ed.txtAge.Text = "24"
                            ed.txtWeight.Text = "70"
                            ed.cboGender.SelectedIndex = 0
                            ed.cboClub.Text = "Kodokan"
                            ed.btnOK.PerformClick()
                        End If
                    End Sub)
        Assert.Equal("Tanaka Yuki", Listed(frm))
        Dim c = sManager.DB.Competitor.Single
        Assert.Equal("Kodokan Tokyo 24 70", String.Join(" ", c.ClubDataRow.Club, c.ClubDataRow.City, c.Age, c.Weight))
        frm.Close()
    End Sub

End Class
