' Lets the user edit a fight's scores in two panels that use the division's rules, loading player
' scores in swapped order when the fight's SwapSides is set. On OK, each panel updates its score
' from its controls, and then the shared manager either resets or ends the fight.
Imports System.Windows.Forms
Imports JudoTimer.Messaging.TournamentDB
Imports JudoTimer.Messaging

Public Class frmEditMatch
	Private mFight As FightRow

	Sub New(ByVal fight As FightRow)
		mFight = fight

		' This call is required by the designer.
		InitializeComponent()
		
		' Add any initialization after the InitializeComponent() call.
		Panel1.Rules = mFight.DivisionRow.Rules
		Panel2.Rules = mFight.DivisionRow.Rules

		If fight.SwapSides Then
			Panel2.Score = fight.Player1Score
			Panel1.Score = fight.Player2Score
		Else
			Panel1.Score = fight.Player1Score
			Panel2.Score = fight.Player2Score
		End If


	End Sub

	Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
		DialogResult = DialogResult.OK
		Panel1.UpdateScoreFromControls()
		Panel2.UpdateScoreFromControls()
		' The fight is reset only when neither player has a score and player 1's status is not
		' Reversed; in every other case it is ended.
		If mFight.Player1Score.HasNoScore And mFight.Player2Score.HasNoScore AndAlso mFight.Player1Score.Status <> JudoTimer.Messaging.Score.eStatus.Reversed Then
			Common.sManager.ResetFight(mFight)
		Else
			'always complete the fight........
			Common.sManager.EndFight(mFight, False)
		End If
		Close()
	End Sub

	Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
		DialogResult = DialogResult.Cancel
		Close()
	End Sub
End Class
