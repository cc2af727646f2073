' Edits one contestant's score row in a panel. The Rules setter must run first: it fills each
' selector with counts running down to zero, fills the status list, and hides controls the rules
' do not use. The Score setter then shows the row's values in those controls.
' UpdateScoreFromControls writes the selections back into the same row and reads mRules, so Rules
' and Score must both be set before calling it.
Imports JudoTimer.Messaging

Public Class pnlScore

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Set only through Rules and read again in UpdateScoreFromControls to decide whether TsukiAri
    ''' is written back.
    ''' </summary>
    Private mRules As RulesBase

    Public WriteOnly Property Rules() As RulesBase
        Set(ByVal value As RulesBase)
            mRules = value
            ' Filling the lists is skipped in the designer, but the visibility changes below run
            ' in both modes.
            If Me.DesignMode = False Then
                Dim status As JudoTimer.Messaging.Score.eStatus
                cboStatus.Items.Clear()
                ' Each enum value is wrapped in a StatusInfo, so the list shows a description but
                ' still holds the enum value.
                For Each status In [Enum].GetValues(GetType(JudoTimer.Messaging.Score.eStatus))
                    cboStatus.Items.Add(New StatusInfo(status))
                Next
                txtYuko.Items.Clear()
                ' Counting down puts the highest value first. Yuko gets 16 entries, 15 through 0,
                ' and a stored value outside a list's range has no matching entry.
                For i As Integer = 15 To 0 Step -1
                    txtYuko.Items.Add(i)
                Next
                txtTsukiAri.Items.Clear()
                For i As Integer = 15 To 0 Step -1
                    txtTsukiAri.Items.Add(i)
                Next
                txtWazaAri.Items.Clear()
                For i As Integer = 20 To 0 Step -1
                    txtWazaAri.Items.Add(i)
                Next
                txtIppon.Items.Clear()
                For i As Integer = 9 To 0 Step -1
                    txtIppon.Items.Add(i)
                Next
                txtShido.Items.Clear()
                For i As Integer = 4 To 0 Step -1
                    txtShido.Items.Add(i)
                Next
                txtAdvantage.Items.Clear()
                For i As Integer = 9 To 0 Step -1
                    txtAdvantage.Items.Add(i)
                Next
                txtPoints.Items.Clear()
                For i As Integer = 99 To 0 Step -1
                    txtPoints.Items.Add(i)
                Next
            End If

            ' Or evaluates both sides. Either condition swaps the judo panel for the jiu-jitsu
            ' panel at the same spot. UpdateScoreFromControls later checks that panel's visibility
            ' to choose where Ippon comes from.
            If value.Layout = Enums.ScoreSystem.JiuJitsu Or mRules.UsesPointsBelowIppon() Then
                pnlJudo.Visible = False 'ausblennde des UDPanel
                pnlJiuJitsu.Location = pnlJudo.Location
                pnlJiuJitsu.Visible = True 'checkBox anzeigen
                If Not mRules.UsesAdvantage Then
                    Me.lblAdvantage.Visible = False
                    Me.txtAdvantage.Visible = False
                    btnWinBySubmission.Text = My.Resources.WinByIppon
                End If
            End If

            ' Yuko and TsukiAri are hidden by the rules alone, whatever the layout.
            If Not mRules.UsesYuko Then
                lblYuko.Visible = False
                txtYuko.Visible = False
            End If

             If Not mRules.UsesTsukiAri Then
                lblTsukiAri.Visible = False
                txtTsukiAri.Visible = False
            End If
        End Set
    End Property

    Private mScore As TournamentDB.ScoreRow
    Public Property Score() As TournamentDB.ScoreRow
        Get
            Return mScore
        End Get
        Set(ByVal value As TournamentDB.ScoreRow)
            mScore = value
            ' A Nothing row clears the reference but leaves the controls showing earlier values.
            If value Is Nothing Then
                Exit Property
            End If

            lblPlayerName.Text = mScore.Name
            txtIppon.SelectedItem = mScore.Ippon
            txtWazaAri.SelectedItem = mScore.WazaAri
            txtYuko.SelectedItem = mScore.Yuko
            txtShido.SelectedItem = mScore.Shido

            ' Null columns are skipped, so their controls keep whatever was selected before.
            If mScore.IsTsukiAriNull = False Then
                txtTsukiAri.SelectedItem = mScore.TsukiAri
            End If

            If mScore.IsAdvantageNull = False Then
                txtAdvantage.SelectedItem = mScore.Advantage
            End If

            If mScore.IsPointsNull = False Then
                txtPoints.SelectedItem = mScore.Points
            End If
            ' Any Ippon above zero checks the box. A stored 2 therefore comes back as 1 if saved
            ' through the jiu-jitsu panel.
            btnWinBySubmission.Checked = (mScore.Ippon > 0)

            ' Matches by enum value because the items are wrappers. With no match, the current
            ' selection stays.
            For Each si As StatusInfo In cboStatus.Items
                If si.Value = mScore.Status Then
                    cboStatus.SelectedItem = si
                    Exit For
                End If
            Next
        End Set
    End Property

    Public Sub UpdateScoreFromControls()
        ' Points and Advantage are written even when their controls are hidden.
        mScore.WazaAri = txtWazaAri.SelectedItem
        mScore.Yuko = txtYuko.SelectedItem
        mScore.Shido = txtShido.SelectedItem
        mScore.Points = txtPoints.SelectedItem
        mScore.Advantage = txtAdvantage.SelectedItem
        If mRules.UsesTsukiAri Then
            mScore.TsukiAri = txtTsukiAri.SelectedItem
        End If

        If pnlJiuJitsu.Visible = True Then
            If btnWinBySubmission.Checked Then mScore.Ippon = 1 Else mScore.Ippon = 0
        Else
            mScore.Ippon = txtIppon.SelectedItem
        End If
        ' A status must be selected, or the cast yields Nothing and reading Value fails.
        mScore.Status = CType(cboStatus.SelectedItem, StatusInfo).Value
    End Sub

    Private Class StatusInfo
        Public Value As JudoTimer.Messaging.Score.eStatus

        Sub New(ByVal status As JudoTimer.Messaging.Score.eStatus)
            Value = status
        End Sub
        ''' <summary>
        ''' Gives the text the status list displays for each entry.
        ''' </summary>
        Public Overrides Function toString() As String
            Return JudoTimer.Messaging.Score.GetScoreDescription(Value)
        End Function
    End Class
End Class
