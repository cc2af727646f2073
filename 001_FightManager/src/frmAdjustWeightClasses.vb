' Groups every division held by sManager into one combo entry per gender, age group and general
' rank, and preselects the entry matching InitialDiv when one is set. Selecting an entry gathers
' the competitor rows of all players across that entry's divisions. InitialDiv must be assigned
' before the form loads for the preselection to happen.
Imports System.ComponentModel
Imports JudoTimer.Messaging


Public Class frmAdjustWeightClasses
    Private _InitialDiv As Division
    ''' <summary>
    ''' One combo entry: the first division creates it and later divisions with the same display
    ''' text are appended to Divisions.
    ''' </summary>
    Private Class PrivData
        Public Gender As JudoTimer.Messaging.Common.eGender
        Public Age As String
        Public Rank As Short
        Public Display As String
        Public Divisions As New List(Of Division)
        Public Sub New(ByVal div As Division)
            Dim conGen As TypeConverter
            Dim conRank As TypeConverter

            conGen = TypeDescriptor.GetConverter(GetType(JudoTimer.Messaging.Common.eGender))
            conRank = TypeDescriptor.GetConverter(GetType(JudoTimer.Messaging.Common.eRankGeneral))
            Gender = div.Gender
            Age = div.AgeGroup
            Rank = div.RankGeneral
            ' Display serves as both the combo text and the dictionary key, so divisions that
            ' differ only in other fields, such as weight, share one entry.
            Display = String.Format("{0} / {1} / {2}", conGen.ConvertToString(Gender), Age, conRank.ConvertToString(Rank))

            Divisions.Add(div)
        End Sub
        Public Overrides Function ToString() As String
            Return Display
        End Function
    End Class

    Public Property InitialDiv As Division
        Get
            Return _InitialDiv
        End Get
        Set(value As Division)
            _InitialDiv = value
        End Set
    End Property

    Private Sub frmAdjustWeightClasses_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim data As New Dictionary(Of String, PrivData)
        Dim pDat As PrivData

        For Each div In sManager.Divisions.Values
            pDat = New PrivData(div)
            ' Only the first division for a key adds a combo item; later ones just join its
            ' Divisions list.
            If data.ContainsKey(pDat.Display) Then
                data.Item(pDat.Display).Divisions.Add(div)
            Else
                data.Item(pDat.Display) = pDat
                cboGender.Items.Add(pDat)
                If Not (InitialDiv Is Nothing) Then
                    ' Matching uses the raw fields rather than Display, and setting SelectedIndex
                    ' here raises SelectedIndexChanged while Load is still running.
                    If div.AgeGroup = InitialDiv.AgeGroup AndAlso div.Gender = InitialDiv.Gender AndAlso div.RankGeneral = InitialDiv.RankGeneral Then
                        cboGender.SelectedIndex = cboGender.Items.Count - 1
                    End If
                End If

            End If
        Next
    End Sub

    Private Sub cboGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGender.SelectedIndexChanged
        Dim cp As PrivData
        cp = CType(cboGender.SelectedItem, PrivData)
        Dim ids As HashSet(Of JudoTimer.Messaging.TournamentDB.CompetitorRow)

        If cp IsNot Nothing Then
            ids = New HashSet(Of TournamentDB.CompetitorRow)
            ' Player IDs missing from sManager.Players are skipped, and the HashSet keeps a player
            ' listed in several divisions only once.
            For Each div In cp.Divisions
                For Each playerId As String In div.PlayerIDs
                    If sManager.Players.ContainsKey(playerId) Then
                        ids.Add(sManager.Players.Item(playerId))
                    End If
                Next
            Next
        End If
    End Sub
End Class
