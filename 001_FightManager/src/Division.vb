' Wraps one DivisionRow of the TournamentDB dataset, together with an ordered list of competitor
' IDs and a BracketBase that owns the division's fights. A division is built from defaults, copied
' from another division's settings, read from a Division XML element, or rebuilt from an existing
' row; GetXML writes the element layout that the XML constructor reads. Setters write straight to
' the row, and the classification setters regenerate the description unless a custom one was set.
' Changing players or bracket type rebuilds the bracket through GenerateBracket and then raises
' BracketChanged and sManager.RaiseDivisionChanged. CompetitorDivisionLink rows in sManager.DB
' mirror mPlayerIDs, and after each edit their SortNum is reset to the player's index in that
' list.
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.Common

''' <summary>
''' A division is one tournament for one group of competitors.
''' </summary>
Public Class Division

    ''' <summary>
    ''' Sorts players in ascending order of their seeding number
    ''' </summary>
    Private Class SortPlayerLink
        Implements IComparer(Of TournamentDB.CompetitorDivisionLinkRow)

        ''' <summary>
        ''' Compares SortNum only, so two links with equal SortNum compare as equal and their
        ''' relative order is left to the sort routine.
        ''' </summary>
        Public Function Compare(ByVal x As TournamentDB.CompetitorDivisionLinkRow, ByVal y As TournamentDB.CompetitorDivisionLinkRow) As Integer Implements System.Collections.Generic.IComparer(Of TournamentDB.CompetitorDivisionLinkRow).Compare
            Return x.SortNum.CompareTo(y.SortNum)
        End Function

    End Class

    ''' <summary>
    ''' Orders fight rows by ascending MatchNum only.
    ''' </summary>
    Private Class SortFightByOrderWithinDivision
        Implements IComparer(Of TournamentDB.FightRow)

        Public Function Compare(x As TournamentDB.FightRow, y As TournamentDB.FightRow) As Integer Implements IComparer(Of TournamentDB.FightRow).Compare
            Return x.MatchNum.CompareTo(y.MatchNum)
        End Function
    End Class

    ''' <summary>
    ''' oldBracket is the bracket in place before the change; when only the mat number changes, it
    ''' is the same bracket that is still in use.
    ''' </summary>
    Public Event BracketChanged(sender As Division, oldBracket As BracketBase)
    Public Event Deleting()
    ''' <summary>
    ''' Competitor IDs in seeding order. After edits, each link row's SortNum is set to the player's
    ''' 0-based index in this list.
    ''' </summary>
    Private mPlayerIDs As New List(Of String)
    ''' <summary>
    ''' Stays Nothing until a constructor or GenerateBracket allocates it; the Fights and Bracket
    ''' getters build it on first use.
    ''' </summary>
    Private mBracket As BracketBase
    Private mCustomDescription As Boolean ' If true, a custom description was set by the user (so we won't auto-generate the description)

    ''' <summary>
    ''' Backing row that holds every persisted setting; most properties read and write it directly.
    ''' </summary>
    Private mRow As TournamentDB.DivisionRow

    ''' <summary>
    ''' Any exception is swallowed, so the object keeps whatever was set before the failing step.
    ''' </summary>
    Public Sub New()
        Try
            mRow = sManager.NewDivisionRow
            mRow.BracketType = My.MySettings.Default.DefaultBracketType
            If sRules IsNot Nothing Then mRow.Rules = sRules
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies classification and bracket settings only; ID is set to "" and no players, link rows
    ''' or fights are copied. With an empty ID, the BracketType setter changes only the row.
    ''' </summary>
    Public Sub New(ByVal rhs As Division)
        mRow = sManager.DB.Division.NewDivisionRow
        mRow.ID = ""
        If Not rhs.mRow.IsGenderStrNull Then mRow.GenderStr = rhs.mRow.GenderStr
        If Not rhs.mRow.IsAgeGroupNull Then mRow.AgeGroup = rhs.mRow.AgeGroup
        If Not rhs.mRow.IsRankGeneralNumNull Then mRow.RankGeneralNum = rhs.mRow.RankGeneralNum
        If Not rhs.mRow.IsWeightClassNull Then mRow.WeightClass = rhs.mRow.WeightClass
        If Not rhs.mRow.IsDescriptionNull Then mRow.Description = rhs.mRow.Description
        If Not rhs.mRow.IsBracketTypeNull Then mRow.BracketType = rhs.mRow.BracketType
        If Not rhs.mRow.IsRequestedBracketTypeNull Then mRow.RequestedBracketType = rhs.mRow.RequestedBracketType
        If Not rhs.mRow.IsMinAgeNull Then mRow.MinAge = rhs.mRow.MinAge
        If Not rhs.mRow.IsMaxAgeNull Then mRow.MaxAge = rhs.mRow.MaxAge
        If Not rhs.mRow.IsMinWeightNull Then mRow.MinWeight = rhs.mRow.MinWeight
        If Not rhs.mRow.IsMaxWeightNull Then mRow.MaxWeight = rhs.mRow.MaxWeight
        ' These two values are read through rhs's properties rather than its row fields.
        If Not rhs.mRow.IsCompetitorsAreTeamsNull Then mRow.CompetitorsAreTeams = rhs.CompetitorsAreTeams
        If Not rhs.mRow.IsScoringSystemNull Then mRow.ScoringSystem = rhs.ScoringSystem
        If Not rhs.mRow.IsRulesNameNull Then mRow.Rules = rhs.mRow.Rules
        mRow.MatNumber = rhs.mRow.MatNumber
        ' The flag is computed after copying: a description that equals what the generator would
        ' produce for the copied settings counts as generated and will follow later setter
        ' changes.
        mCustomDescription = (Me.Description <> Me.DefaultDescription) And Not String.IsNullOrEmpty(Me.Description)
    End Sub

    ''' <summary>
    ''' Child elements are handled in document order and unknown names are ignored. ID must come
    ''' before Player and Fight, and BracketType before Fight and Bracket, because those branches
    ''' read ID and BracketType as already loaded.
    ''' </summary>
    Public Sub New(ByVal MainNode As System.Xml.XmlNode)
        mRow = sManager.NewDivisionRow
        ' -1 marks "not present in the XML" so that it can fall back to BracketType after the
        ' loop.
        mRow.RequestedBracketType = -1

        For Each Node As Xml.XmlNode In MainNode.ChildNodes
            Select Case Node.Name
                Case "ID"
                    mRow.ID = Node.InnerText
                Case "Gender"
                    mRow.GenderStr = Node.InnerText
                Case "AgeGroup"
                    mRow.AgeGroup = Node.InnerText
                Case "RankGeneral"
                    ' Enum.Parse accepts either a member name or a numeric string and throws on
                    ' anything else; GetXML writes RankGeneral as a number.
                    mRow.RankGeneralNum = CType(System.Enum.Parse(GetType(eRankGeneral), Node.InnerText), Int16)
                Case "BracketType"
                    mRow.BracketType = CType(System.Enum.Parse(GetType(eBracketType), Node.InnerText), Integer)
                Case "RequestedBracketType"
                    mRow.RequestedBracketType = CType(System.Enum.Parse(GetType(eBracketType), Node.InnerText), Integer)
                Case "WeightClass"
                    mRow.WeightClass = Node.InnerText
                Case "Descriptoin"   ' typo in an earlier version
                    mRow.Description = Node.InnerText
                Case "MinAge"
                    ' An empty element leaves the row's existing value; non-numeric text makes
                    ' Integer.Parse throw and aborts the load.
                    If Not String.IsNullOrEmpty(Node.InnerText) Then
                        mRow.MinAge = Integer.Parse(Node.InnerText)
                    End If
                Case "MaxAge"
                    If Not String.IsNullOrEmpty(Node.InnerText) Then
                        mRow.MaxAge = Integer.Parse(Node.InnerText)
                    End If
                Case "MinWeight"
                    If Not String.IsNullOrEmpty(Node.InnerText) Then
                        mRow.MinWeight = Integer.Parse(Node.InnerText)
                    End If
                Case "MaxWeight"
                    If Not String.IsNullOrEmpty(Node.InnerText) Then
                        mRow.MaxWeight = Integer.Parse(Node.InnerText)
                    End If
                Case "MatNumber"
                    If Not String.IsNullOrEmpty(Node.InnerText) Then
                        mRow.MatNumber = Integer.Parse(Node.InnerText)
                    End If
                Case "Player"
                    ' Link rows get 1-based SortNum here, for example 1, 2, 3 for three players,
                    ' while the edit methods later write 0-based indexes.
                    mPlayerIDs.Add(Node.InnerText)
                    Dim r = sManager.DB.CompetitorDivisionLink.NewCompetitorDivisionLinkRow
                    r.DivID = ID
                    r.PlayerID = Node.InnerText
                    r.SortNum = mPlayerIDs.Count
                    sManager.DB.CompetitorDivisionLink.AddCompetitorDivisionLinkRow(r)
                Case "Fight"
                    ' The bracket is allocated on the first Fight or Bracket element; if
                    ' AllocBracket returns Nothing, the Fight elements are skipped.
                    If mBracket Is Nothing Then mBracket = BracketBase.AllocBracket(BracketType, Me)
                    If mBracket IsNot Nothing Then
                        Dim fight = sManager.NewFight(ID)
                        fight.LoadFromXML(Node)
                        mBracket.AddFight(fight)
                    End If
                Case "Bracket"
                    If mBracket Is Nothing Then mBracket = BracketBase.AllocBracket(BracketType, Me)
                    mBracket.Load(Node)
            End Select
        Next
        ' RequestedBracketType is not written by GetXML, so after a reload it equals the stored
        ' BracketType.
        If mRow.RequestedBracketType = -1 Then
            mRow.RequestedBracketType = mRow.BracketType
        End If
        ' A mat number of 0 is treated as unset.
        If mRow.MatNumber = 0 Then mRow.MatNumber = 1 ' default it to Mat 1.
        mCustomDescription = Not String.IsNullOrEmpty(mRow.Description) AndAlso mRow.Description <> DefaultDescription
    End Sub

    ''' <summary>
    ''' Missing values are normalized in the supplied row itself, so loading changes the row's
    ''' contents.
    ''' </summary>
    Public Sub New(ByVal row As TournamentDB.DivisionRow)
        mRow = row
        mCustomDescription = (Not mRow.IsDescriptionNull) AndAlso (mRow.Description <> DefaultDescription)
        If mRow.RequestedBracketType = -1 Then
            mRow.RequestedBracketType = mRow.BracketType
        End If
        If mRow.MatNumber = 0 Then mRow.MatNumber = 1
        If mRow.IsCompetitorsAreTeamsNull Then
            mRow.CompetitorsAreTeams = False
        End If
        If mRow.IsScoringSystemNull Then
            mRow.ScoringSystem = 0
        End If

        Dim PlayerLinks = mRow.GetCompetitorDivisionLinkRows
        ' Links are keyed by SortNum, and a colliding SortNum is bumped until it is free, which
        ' also rewrites the stored row. Example: links A, B, C with SortNum 0, 0, 1 give A=0, B=1,
        ' C=2, so the order is A, B, C.
        Dim t As New SortedList(Of Integer, String)
        For Each link As TournamentDB.CompetitorDivisionLinkRow In PlayerLinks
            While t.ContainsKey(link.SortNum)
                link.SortNum += 1
            End While
            t.Add(link.SortNum, link.PlayerID)
        Next
        mPlayerIDs.AddRange(t.Values)

        ' mBracket is Nothing in a newly constructed object, so a bracket is allocated here
        ' whenever AllocBracket returns one. The stored fights are added in MatchNum order before
        ' OnLoad runs.
        If mBracket Is Nothing Then mBracket = BracketBase.AllocBracket(BracketType, Me)
        For Each fight In mRow.GetFightRows().OrderBy(Function(r) r.MatchNum)
            mBracket.AddFight(fight)
        Next
        mBracket.OnLoad()
    End Sub

    ''' <summary>
    ''' Writes ID and BracketType before the Player and Fight elements, and the fights before the
    ''' Bracket element, which is the order the XML constructor relies on.
    ''' </summary>
    Public Function GetXML() As String
        Dim sb As New System.Text.StringBuilder
        Dim tmp As String
        ' & is escaped first so that the &lt; and &gt; added next are not escaped a second time.
        ' The free-text values below are escaped as they are written.
        tmp = mRow.Description.Replace("&", "&amp;")
        tmp = tmp.Replace("<", "&lt;")
        ' Example: "A & <B>" becomes "A &amp; &lt;B&gt;".
        tmp = tmp.Replace(">", "&gt;")

        sb.AppendLine("<Division>")
        sb.AppendLine(String.Format("   <ID>{0}</ID>", System.Security.SecurityElement.Escape(mRow.ID)))
        sb.AppendLine(String.Format("   <Gender>{0}</Gender>", mRow.GenderStr))
        sb.AppendLine(String.Format("   <AgeGroup>{0}</AgeGroup>", System.Security.SecurityElement.Escape(mRow.AgeGroup)))
        ' RankGeneral is an Int16, so this writes a number such as 3, which Enum.Parse reads back
        ' on load.
        sb.AppendLine(String.Format("   <RankGeneral>{0}</RankGeneral>", Me.RankGeneral.ToString))
        sb.AppendLine(String.Format("   <WeightClass>{0}</WeightClass>", System.Security.SecurityElement.Escape(mRow.WeightClass)))
        sb.AppendLine(String.Format("   <Descriptoin>{0}</Descriptoin>", tmp))
        ' The numeric bounds are written even when 0; on load, 0 ends up stored as 0.
        sb.AppendLine(String.Format("   <MinAge>{0}</MinAge>", mRow.MinAge))
        sb.AppendLine(String.Format("   <MaxAge>{0}</MaxAge>", mRow.MaxAge))
        sb.AppendLine(String.Format("   <MinWeight>{0}</MinWeight>", mRow.MinWeight))
        sb.AppendLine(String.Format("   <MaxWeight>{0}</MaxWeight>", mRow.MaxWeight))
        sb.AppendLine(String.Format("   <MatNumber>{0}</MatNumber>", mRow.MatNumber))
        ' Written as the enum member name, which the XML constructor parses back with Enum.Parse.
        sb.AppendLine(String.Format("   <BracketType>{0}</BracketType>", Me.BracketType.ToString))
        For Each player As String In mPlayerIDs
            sb.AppendLine(String.Format("   <Player>{0}</Player>", System.Security.SecurityElement.Escape(player)))
        Next
        If mBracket IsNot Nothing Then
            For Each fight In Me.mBracket.Fights
                ' Each fight supplies its own markup, and it is appended unchanged.
                sb.Append(fight.GetXML)
            Next
            sb.AppendLine("   <Bracket>")
            sb.AppendLine(mBracket.GetXML)
            sb.AppendLine("   </Bracket>")
        End If

        sb.AppendLine("</Division>")

        Return sb.ToString
    End Function

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ID() As String
        Get
            Return mRow.ID
        End Get
    End Property

    ''' <summary>
    ''' Composite sort key: age midpoint × 100000 + gender × 1000 + weight × 10 + rank number.
    ''' Example: ages 10–12 give 11, weights 40–45 give 42.5 and so 425, rank 3 gives 1100428 +
    ''' gender × 1000.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property SortOrder() As Integer
        Get
            Dim w As Decimal = 0
            ' When only one bound is set, the other is 0, so Math.Max picks the bound that is set.
            If Me.MinWeight <> 0 And Me.MaxWeight <> 0 Then
                w = (Me.MinWeight + Me.MaxWeight) / 2
            Else
                w = Math.Max(Me.MinWeight, Me.MaxWeight)
            End If
            Dim a As Integer = 0
            If Me.MinAge <> 0 And Me.MaxAge <> 0 Then
                ' Integer division, for example ages 10 and 13 give 11.
                a = (Me.MinAge + Me.MaxAge) \ 2
            Else
                a = Math.Max(Me.MinAge, Me.MaxAge)
            End If
            Return (a * 100000) + (Me.Gender * 1000) + CInt(w * 10) + mRow.RankGeneralNum
        End Get
    End Property

    <System.ComponentModel.Category("Description")> _
    Public Property Gender() As eGender
        Get
            ' A null gender string means Mixed; any other value must be an eGender name, or
            ' Enum.Parse throws.
            If mRow.IsGenderStrNull Then
                Return eGender.Mixed
            Else
                Return CType(System.Enum.Parse(GetType(eGender), mRow.GenderStr), eGender)
            End If
        End Get
        Set(ByVal value As eGender)
            mRow.GenderStr = value.ToString
            ' The description follows the classification only while it is not custom;
            ' GenerateDescription also clears the custom flag.
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    <System.ComponentModel.Category("Description")> _
    <System.ComponentModel.DisplayName("Age Group")> _
    Public Property AgeGroup() As String
        Get
            Return mRow.AgeGroup
        End Get
        Set(ByVal value As String)
            mRow.AgeGroup = value
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    <System.ComponentModel.Category("Description")> _
    <System.ComponentModel.DisplayName("Rank (General)")> _
    Public Property RankGeneral() As Int16
        Get
            Return mRow.RankGeneralNum
        End Get
        Set(ByVal value As Int16)
            mRow.RankGeneralNum = value
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    Public ReadOnly Property RankGeneralDescription() As String
        Get
            ' "?" when the row has no related rank category or that category has no name.
            If mRow.RankCategoriesRow Is Nothing OrElse mRow.RankCategoriesRow.IsNameNull Then
                Return "?"
            Else
                Return mRow.RankCategoriesRow.Name
            End If
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property RankGeneralOrder() As Integer
        Get
            If mRow.RankCategoriesRow IsNot Nothing Then
                ' Falls back to 99 when no rank category row is related.
                Return mRow.RankCategoriesRow.SortOrder
            Else
                Return 99
            End If
        End Get
    End Property

    <System.ComponentModel.Category("Description")> _
    <System.ComponentModel.DisplayName("Weight Class")> _
    Public Property WeightClass() As String
        Get
            Return mRow.WeightClass
        End Get
        Set(ByVal value As String)
            mRow.WeightClass = value
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    <System.ComponentModel.Category("Description")> _
    <System.ComponentModel.DisplayName("Weight - Min")> _
    Public Property MinWeight() As Decimal
        Get
            Return mRow.MinWeight
        End Get
        Set(ByVal value As Decimal)
            mRow.MinWeight = value
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    <System.ComponentModel.Category("Description")> _
    <System.ComponentModel.DisplayName("Weight - Max")> _
    Public Property MaxWeight() As Decimal
        Get
            Return mRow.MaxWeight
        End Get
        Set(ByVal value As Decimal)
            mRow.MaxWeight = value
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    <System.ComponentModel.Category("Description")> _
    <System.ComponentModel.DisplayName("Age - Min")> _
    Public Property MinAge() As Integer
        Get
            Return mRow.MinAge
        End Get
        Set(ByVal value As Integer)
            mRow.MinAge = value
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    <System.ComponentModel.Category("Description")> _
    <System.ComponentModel.DisplayName("Age - Max")> _
    Public Property MaxAge() As Integer
        Get
            Return mRow.MaxAge
        End Get
        Set(ByVal value As Integer)
            mRow.MaxAge = value
            If Not mCustomDescription Then GenerateDescription()
        End Set
    End Property

    Public Property MatNumber() As Integer
        Get
            Return mRow.MatNumber
        End Get
        Set(ByVal value As Integer)
            ' The new mat number is copied to every fight of the current bracket, and both change
            ' events are raised with that same bracket. With no bracket, only the row changes and
            ' no event is raised.
            mRow.MatNumber = value
            If mBracket IsNot Nothing Then
                For Each f In Me.mBracket.Fights
                    f.MatNumber = value
                Next
                RaiseEvent BracketChanged(Me, mBracket)
                sManager.RaiseDivisionChanged(Me, mBracket)
            End If
        End Set
    End Property

    Public Property CompetitorsAreTeams() As Boolean
        Get
            ' A null column reads as False.
            If mRow.IsCompetitorsAreTeamsNull Then
                Return False
            Else
                Return mRow.CompetitorsAreTeams
            End If
        End Get
        Set(ByVal value As Boolean)
            mRow.CompetitorsAreTeams = value
        End Set
    End Property

#Region "Bracket"

    ''' <summary>Returns the bracket's BracketType
    ''' <para>Sets the new bracket type, and regenerates the fights</para></summary>
    <System.ComponentModel.Category("Description")> _
    Public Property BracketType() As eBracketType
        Get
            Return CType(mRow.BracketType, eBracketType)
        End Get
        Set(ByVal value As eBracketType)
            If CInt(mRow.BracketType) = CInt(value) Then Return
            ' Once any fight has a winner, asking for a different type throws.
            If MatchesStarted Then
                If CInt(value) = mRow.BracketType Then Return
                Throw New Exception("Cannot change the bracket type once the fights have started")
            End If
            ' Both the requested and the actual type are set; GenerateBracket later copies the
            ' requested type back into BracketType before it may switch between round robin and
            ' best 2 of 3.
            mRow.RequestedBracketType = CInt(value)
            mRow.BracketType = CInt(value)
            Dim current As BracketBase = mBracket
            ' Clearing the bracket forces a full rebuild. With a bracket still present, a team
            ' match would only have its fights renumbered.
            mBracket = Nothing
            ' With an empty ID, only the row changes and no events are raised; the Fights and
            ' Bracket getters build the bracket later.
            If Not String.IsNullOrEmpty(Me.ID) Then
                GenerateBracket()
                RaiseEvent BracketChanged(Me, current)
                sManager.RaiseDivisionChanged(Me, current)
            End If
        End Set
    End Property

    Public Property ScoringSystem() As Enums.ScoreSystem
        Get
            ' A null column reads as Judo.
            If mRow.IsScoringSystemNull Then
                Return Enums.ScoreSystem.Judo
            Else
                Return CType(mRow.ScoringSystem, Enums.ScoreSystem)
            End If
        End Get
        Set(value As Enums.ScoreSystem)
            mRow.ScoringSystem = value
        End Set
    End Property

#End Region

    <System.ComponentModel.Category("Description")> _
    Public Property Description() As String
        Get
            Return mRow.Description
        End Get
        Set(ByVal value As String)
            Dim old As String
            If mRow.IsDescriptionNull Then old = "" Else old = mRow.Description
            mRow.Description = value
            ' Setting the text to empty or to the generated text clears the custom flag, so later
            ' setter changes regenerate it again.
            mCustomDescription = Not String.IsNullOrEmpty(value) AndAlso value <> DefaultDescription
            ' Events are raised only when the text actually changes and a bracket exists;
            ' RaiseChangedEvent also rechecks tie breakers.
            If (value <> old) AndAlso (mBracket IsNot Nothing) Then RaiseChangedEvent(mBracket)
        End Set
    End Property

    Public ReadOnly Property PlayerIDs() As List(Of String)
        Get
            ' The live list is returned, not a copy; changes made through it do not update link
            ' rows or rebuild the bracket.
            Return mPlayerIDs
        End Get
    End Property

    Public ReadOnly Property Row() As TournamentDB.DivisionRow
        Get
            Return mRow
        End Get
    End Property

    Public ReadOnly Property MatchesStarted() As Boolean
        Get
            ' True as soon as any fight in the current bracket has a non-empty Winner; false when
            ' there is no bracket.
            If mBracket Is Nothing Then Return False
            For Each fight In mBracket.Fights
                If fight.Winner <> "" Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    Public ReadOnly Property Fights() As List(Of TournamentDB.FightRow)
        Get
            ' Any exception during lazy generation is caught and reported as Nothing, so callers
            ' must handle a Nothing result.
            Try
                ' Create now in case a serious error prevents it from being created during form loading.
                If mBracket Is Nothing Then GenerateBracket()

                ' Nothing when generation failed or built no bracket, for example a division
                ' other than a team match with fewer than two players.
                If mBracket Is Nothing Then
                    Return Nothing
                Else
                    Return mBracket.Fights
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>Returns the BracketBase for this division.
    ''' The purpose of this property is to make data binding more convenient</summary>
    Public ReadOnly Property Bracket() As BracketBase
        Get
            ' Generation errors are swallowed here, and whatever mBracket holds afterwards is
            ' returned, possibly Nothing.
            Try
                ' Create now in case a serious error prevents it from being created during form loading.
                If mBracket Is Nothing Then GenerateBracket()
            Catch ex As Exception

            End Try
            Return mBracket
        End Get
    End Property

    ''' <summary>Returns true if all fights have been awarded, and no winners can change</summary>
    Public ReadOnly Property IsDone() As Boolean
        Get
            ' False with no bracket or no fights; otherwise true only when each fight is Done or
            ' Unnecessary.
            If mBracket Is Nothing Then Return False
            If Fights.Count = 0 Then Return False
            For Each fight In Fights
                If fight.Status <> TournamentDB.FightRow.eStatus.Done And fight.Status <> TournamentDB.FightRow.eStatus.Unnecessary Then
                    Return False
                End If
            Next
            Return True
        End Get
    End Property

    Public Property Form() As frmBracket
        Get
            Return mForm
        End Get
        Set(ByVal value As frmBracket)
            mForm = value
        End Set
    End Property
    ''' <summary>
    ''' Declared WithEvents so that mForm_Disposed can handle the form's Disposed event.
    ''' </summary>
    Private WithEvents mForm As frmBracket = Nothing

    Public Function CheckEligability(ByVal competitor As TournamentDB.CompetitorRow) As Enums.Eligibility
        ' Forwards the competitor's age, gender, weight and rank number to the overload below.
        Return CheckEligability(competitor.Age, competitor.Gender, competitor.Weight, competitor.RankGeneralNum)
    End Function
    Public Function GetEligabilityMessage(ByVal player As TournamentDB.CompetitorRow) As String
        ' Collects one message per failed check and joins them with CRLF, returning vbNullString
        ' when none fail. A null weight or age skips its checks, and a maximum of 0 means no upper
        ' limit.
        Dim messages As New List(Of String)
        If Not player.IsWeightNull Then
            If player.Weight < Me.MinWeight Then
                messages.Add(String.Format(My.Resources.Warning_CompetitorTooLight, player.Weight, Me.MinWeight))
            End If
            If player.Weight > Me.MaxWeight And Me.MaxWeight > 0 Then
                messages.Add(String.Format(My.Resources.Warning_CompetitorTooHeavy, player.Weight, Me.MaxWeight))
            End If
        End If

        If Not player.IsAgeNull Then
            If player.Age < Me.MinAge Then
                messages.Add(String.Format(My.Resources.Warning_CompetitorTooYoung, player.Age, Me.MinAge))
            End If

            If player.Age > Me.MaxAge And MaxAge > 0 Then
                messages.Add(String.Format(My.Resources.Warning_CompetitorTooOld, player.Age, Me.MaxAge))
            End If
        End If

        If player.Gender <> Me.Gender And Me.Gender <> eGender.Mixed Then
            messages.Add(My.Resources.Warning_CompetitorWrongGender)
        End If

        ' AllRanks accepts every rank; otherwise the rank number must match exactly.
        If Me.RankGeneral <> eRankGeneral.AllRanks AndAlso player.RankGeneralNum <> Me.RankGeneral Then
            messages.Add(String.Format(My.Resources.Warning_CompetitorWrongRank, player.RankGeneralDescription, Me.RankGeneralDescription))
        End If

        If messages.Count = 0 Then Return vbNullString Else Return String.Join(vbCrLf, messages)
    End Function
    ''' <summary>
    ''' Checks age, gender, rank and weight, and counts each exact fit as a hard match. A mismatch
    ''' in a tolerated direction (next age category, a female in a male division, lower rank,
    ''' lighter weight) lowers the result to Eligible; any other mismatch returns NotEligible at
    ''' once. Fewer than two hard matches also gives NotEligible.
    ''' </summary>
    Public Function CheckEligability(ByVal competitorAge As Integer, ByVal competitorGender As eGender, ByVal competitorWeight As Decimal, ByVal competitorRank As Int16) As Enums.Eligibility
        Dim hardMatches As Integer = 0
        Dim result As Enums.Eligibility = Enums.Eligibility.ExactFit

        If competitorAge >= Me.MinAge And (competitorAge <= Me.MaxAge Or Me.MaxAge = 0) Then
            hardMatches += 1
        Else
            Dim targetMinAge As Integer = -1

            ' Age mismatch: every AgeCategory minimum in the database is collected and sorted
            ' ascending.
            Dim minAges As New List(Of Integer)
            For Each ageCategory As TournamentDB.AgeCategoryRow In sManager.DB.AgeCategory
                minAges.Add(ageCategory.MinAge)
            Next
            minAges.Sort()

            ' Under 26, the target is the smallest category minimum above the competitor's age.
            ' Example: minimums 8, 11, 14, 17 and age 12 give 14, so only a division starting at
            ' 14 fits.
            If competitorAge < 26 Then
                For i = 0 To minAges.Count - 1
                    If minAges(i) > competitorAge Then
                        targetMinAge = minAges(i)
                        Exit For
                    End If
                Next
            Else
                ' At 26 or older, the target is the minimum just below the largest one not above
                ' the age. Example: 21, 30, 35 and age 40 give 30. If no minimum is at or below
                ' the age, or the match is the first one, the target stays -1.
                For i = minAges.Count - 1 To 0 Step -1
                    If minAges(i) <= competitorAge Then
                        If i > 0 Then
                            targetMinAge = minAges(i - 1)
                        End If
                        Exit For
                    End If
                Next
            End If

            If Me.MinAge = targetMinAge Then
                result = Enums.Eligibility.Eligible
            Else
                Return Enums.Eligibility.NotEligible
            End If
        End If

        ' A Mixed division accepts any gender; a female competitor in another gender's division is
        ' only Eligible, and every other mismatch is rejected.
        If competitorGender = Me.Gender Or Me.Gender = eGender.Mixed Then
            hardMatches += 1
        Else
            If competitorGender = eGender.Female Then
                result = Enums.Eligibility.Eligible
            Else
                Return Enums.Eligibility.NotEligible
            End If
        End If

        If competitorRank = RankGeneral Or RankGeneral = eRankGeneral.AllRanks Then
            hardMatches += 1
        Else
            ' Rank numbers are compared numerically: a lower number than the division's is
            ' tolerated, a higher one is rejected.
            If competitorRank < RankGeneral Then
                result = Enums.Eligibility.Eligible
            Else
                Return Enums.Eligibility.NotEligible
            End If
        End If

        ' A maximum of 0 means no upper limit; a lighter competitor is tolerated, a heavier one is
        ' rejected.
        If (competitorWeight >= MinWeight And (competitorWeight <= MaxWeight Or MaxWeight = 0)) Then
            hardMatches += 1
        Else
            If competitorWeight < MinWeight Then
                result = Enums.Eligibility.Eligible
            Else
                Return Enums.Eligibility.NotEligible
            End If
        End If

        ' Example: a female competitor who is also lighter, but fits age and rank exactly, has two
        ' hard matches and gets Eligible; if her rank is also lower, only one match remains and
        ' she is NotEligible.
        If hardMatches < 2 Then
            Return Enums.Eligibility.NotEligible
        Else
            Return result
        End If
    End Function

    Public Sub AddPlayerID(ByVal index As Integer, ByVal val As String)
        ' A duplicate ID is ignored. A team-vs-team division accepts additions even after fights
        ' have winners.
        If mPlayerIDs.Contains(val) Then Return
        If BracketType <> eBracketType.TeamVsTeam AndAlso MatchesStarted Then Throw New Exception(My.Resources.Error_CannotChangeBracketOnceMatchesStarted)
        ' An index at or past the end appends the player.
        If index < mPlayerIDs.Count Then
            mPlayerIDs.Insert(index, val)
        Else
            mPlayerIDs.Add(val)
        End If
        ' An existing link row for this player is kept as it is; a new one gets the requested
        ' index as its SortNum until the renumbering below.
        Dim r = sManager.DB.CompetitorDivisionLink.FindByDivIDPlayerID(ID, val)
        If r Is Nothing Then
            r = sManager.DB.CompetitorDivisionLink.NewCompetitorDivisionLinkRow
            r.DivID = ID
            r.PlayerID = val
            r.SortNum = index
            sManager.DB.CompetitorDivisionLink.AddCompetitorDivisionLinkRow(r)
        End If
        For Each link In mRow.GetCompetitorDivisionLinkRows
            ' IndexOf gives -1 for any link whose player is not in the list.
            link.SortNum = mPlayerIDs.IndexOf(link.PlayerID)
        Next
        ' For team-vs-team divisions this returns without rebuilding.
        RecomputeBracket()
    End Sub

    ''' <summary>Removes a player from the division (once before the bracket is computed)</summary>
    Public Sub RemovePlayerID(ByVal val As String, Optional ByVal bRecomputeBracket As Boolean = True)
        ' Unlike AddPlayerID, this refuses once any fight has a winner, whatever the bracket type.
        ' Removing an ID that is not present leaves the list unchanged. Passing False keeps the
        ' current bracket until RecomputeBracket is called.
        If MatchesStarted Then Throw New Exception(My.Resources.Error_CannotChangeBracketOnceMatchesStarted)
        mPlayerIDs.Remove(val)

        Dim r = sManager.DB.CompetitorDivisionLink.FindByDivIDPlayerID(ID, val)
        If r IsNot Nothing Then r.Delete()
        For Each link In mRow.GetCompetitorDivisionLinkRows
            link.SortNum = mPlayerIDs.IndexOf(link.PlayerID)
        Next
        If bRecomputeBracket Then RecomputeBracket()
    End Sub

    ''' <summary>
    ''' Replaces the player list with the competitor IDs of the two team records, in the order TeamA
    ''' then TeamB. No started-fights check is made, the bracket is not rebuilt and no events are
    ''' raised.
    ''' </summary>
    Public Sub UpdatePlayerList(ByVal bracket As BracketTeamVsTeam)
        Dim t As New Dictionary(Of String, Boolean)

        'Start by adding all the players in the division to the dictionary.  This way if the same
        'player is in more than one team, they are still only added once
        If bracket.TeamA IsNot Nothing Then t(bracket.TeamA.TeamCompetitorRecord.ID) = True
        ' Using the ID as the dictionary key means the same team on both sides is added only once.
        If bracket.TeamB IsNot Nothing Then t(bracket.TeamB.TeamCompetitorRecord.ID) = True

        'Delete all the current players
        For Each key In mPlayerIDs
            Dim r = sManager.DB.CompetitorDivisionLink.FindByDivIDPlayerID(ID, key)
            If r IsNot Nothing Then r.Delete()
        Next
        mPlayerIDs.Clear()

        'Add all the new players
        Dim sortNum As Integer = 1
        For Each key In t.Keys
            Dim r = sManager.DB.CompetitorDivisionLink.NewCompetitorDivisionLinkRow
            r.DivID = ID
            r.PlayerID = key
            ' New links get 1, 2, … here; the loop below then resets them to 0-based indexes, for
            ' example 1, 2 become 0, 1.
            r.SortNum = sortNum
            sortNum += 1
            sManager.DB.CompetitorDivisionLink.AddCompetitorDivisionLinkRow(r)
            mPlayerIDs.Add(key)
        Next

        'Update the ordering as necessary
        For Each link In mRow.GetCompetitorDivisionLinkRows
            link.SortNum = mPlayerIDs.IndexOf(link.PlayerID)
        Next
    End Sub

    Public Sub SetPlayerOrder(ByVal players As List(Of String))
        If MatchesStarted Then Throw New Exception(My.Resources.Error_CannotChangeBracketOnceMatchesStarted)
        ' The caller's list object is adopted without copying, so later changes the caller makes
        ' to it also change this division's order.
        mPlayerIDs = players
        For Each link In mRow.GetCompetitorDivisionLinkRows
            ' Links for players missing from the new list get -1; players in the list without a
            ' link row get none created.
            link.SortNum = mPlayerIDs.IndexOf(link.PlayerID)
        Next
        RecomputeBracket()
    End Sub

    Public Sub RecomputeBracket()
        ' Team matches (their fights come from the Team vs Team setup) are never rebuilt here, even when the players change.
        If BracketType = eBracketType.TeamVsTeam Then Return
        ' This check is outside the Try, so the caller receives the exception; failures during
        ' generation are only written to the audit and can leave mBracket as Nothing.
        If MatchesStarted() Then Throw New Exception(My.Resources.Error_CannotChangeBracketOnceMatchesStarted)
        Try
            Dim old = mBracket
            ' Clearing the bracket makes GenerateBracket build a new one, and the old one is
            ' passed to the events.
            mBracket = Nothing
            GenerateBracket()
            RaiseChangedEvent(old)
        Catch ex As Exception
            WriteAudit(ex)
        End Try
    End Sub

    ''' <summary>If there is a tie breaker match in this bracket, but the winners are known,
    ''' then delete all tiebreaker matches and assign the winner</summary>
    Public Sub CheckTieBreakerMatches()
        If mBracket Is Nothing Then Return
        ' Runs only when the bracket reports its winners: every tie-breaker fight that is not Done
        ' is marked Unnecessary.
        If mBracket.GetWinners() IsNot Nothing Then
            For Each fight In mBracket.Fights
                If fight.TieBreaker And fight.Status <> TournamentDB.FightRow.eStatus.Done Then
                    fight.Status = TournamentDB.FightRow.eStatus.Unnecessary
                End If
            Next
            If mRow.FightRow IsNot Nothing Then
                ' The fight row related to this division row is ended through sManager, passing
                ' False.
                sManager.EndFight(mRow.FightRow, False)
            End If
        End If
    End Sub


    Public Sub RaiseChangedEvent(ByVal oldBracket As BracketBase)
        ' The bracket is generated if needed and tie breakers are settled before the events run;
        ' the division's own event is raised before the manager's.
        If mBracket Is Nothing Then GenerateBracket()
        CheckTieBreakerMatches()
        RaiseEvent BracketChanged(Me, oldBracket)
        sManager.RaiseDivisionChanged(Me, oldBracket)
    End Sub

    Private Sub GenerateDescription()
        ' Overwrites any custom text and clears the custom flag.
        mRow.Description = Me.DefaultDescription
        mCustomDescription = False
    End Sub

    Public ReadOnly Property DefaultDescription() As String
        Get
            Dim ret As String = String.Empty

            ' Youth status comes from the AgeCategory row with this name when one exists (a
            ' minimum age under 17); otherwise the age group name is compared with Youth.
            Dim isKids As Boolean = Me.AgeGroup = eAgeGroup.Youth.ToString
            Dim dbAgeGroup = sManager.DB.AgeCategory.FindByName(Me.AgeGroup)
            If dbAgeGroup IsNot Nothing Then
                isKids = dbAgeGroup.MinAge < 17
            End If
            ' Example for a kids division: Male with ages 8–10 gives "Boys (8-10)", followed by
            ' the rank and weight parts below.
            If isKids Then
                Select Case Me.Gender
                    Case eGender.Male
                        ret = "Boys"
                    Case eGender.Female
                        ret = "Girls"
                    Case eGender.Mixed
                        ret = Common.GetEnumDescription(eAgeGroup.Youth)
                End Select

                If Me.MinAge > 0 And Me.MaxAge > 0 Then
                    ret &= String.Format(" ({0}-{1})", Me.MinAge, Me.MaxAge)
                End If
            Else
                ' Seniors gets its enum description as a prefix, and any other name except Adults,
                ' Masters and Juvenile is used as it stands. Masters and Juvenile are appended
                ' after the gender word instead, for example "Women's Masters".
                If Me.AgeGroup = eAgeGroup.Seniors.ToString Then
                    ret = Common.GetEnumDescription(eAgeGroup.Seniors) & " "
                ElseIf Me.AgeGroup <> eAgeGroup.Adults.ToString And Me.AgeGroup <> eAgeGroup.Masters.ToString And Me.AgeGroup <> eAgeGroup.Juvenile.ToString Then
                    ret = Me.AgeGroup & " "
                End If

                Select Case Me.Gender
                    Case eGender.Male
                        ret += "Men's"
                    Case eGender.Female
                        ret += "Women's"
                    Case eGender.Mixed
                        ret += My.Resources.Mixed
                End Select
                If Me.AgeGroup = eAgeGroup.Masters.ToString() Or Me.AgeGroup = eAgeGroup.Juvenile.ToString() Then
                    ret &= " " & Me.AgeGroup
                End If
            End If

            ' Separates the age and gender part from the rank part; a rank category without a name
            ' leaves only this space.
            ret &= " "

            If Me.RankGeneral = eRankGeneral.AllRanks Then
                ret &= My.Resources.Rank_AllRanks
            Else
                If mRow.RankCategoriesRow IsNot Nothing AndAlso Not mRow.RankCategoriesRow.IsNameNull Then
                    ret &= mRow.RankCategoriesRow.Name
                End If
            End If

            ' A weight class name takes priority. Otherwise the bounds give " 30 and below", a
            ' range such as " 40-45", or the resource text for a minimum only; with neither bound,
            ' only a space is added.
            If String.IsNullOrEmpty(Me.Row.WeightClass) Then
                If Me.Row.IsMinWeightNull OrElse Me.Row.MinWeight = 0 Then
                    If Me.Row.IsMaxWeightNull OrElse Me.Row.MaxWeight = 0 Then
                        ret &= String.Format(" {0}", mRow.WeightClass)
                    Else
                        ret &= String.Format(" {0} and below", Me.Row.MaxWeight)
                    End If
                Else
                    If Me.Row.IsMaxWeightNull OrElse Me.Row.MaxWeight = 0 Then
                        ret &= String.Format(" " & My.Resources.Range_X_and_Up, Me.Row.MinWeight)
                    Else
                        ret &= String.Format(" {0}-{1}", Me.Row.MinWeight, Me.Row.MaxWeight)
                    End If
                End If
            Else
                ret &= String.Format(" {0}", mRow.WeightClass)
            End If

            ' The gi suffix appears only when the rules allow no-gi matches and the row's NoGi
            ' value is set.
            If Not Me.Row.Rules Is Nothing AndAlso Me.Row.Rules.NoGiMatchesAllowed AndAlso Not Me.Row.IsNoGiNull Then
                If Me.Row.NoGi Then
                    ret &= " - no gi"
                Else
                    ret &= " - gi"
                End If
            End If

            Return ret
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' Returns the stored description, not DefaultDescription.
        Return Me.Description
    End Function

    Public Sub GenerateBracket()
        ' A team-vs-team division may regenerate after fights have winners; any other type throws.
        If MatchesStarted() AndAlso Row.BracketType <> eBracketType.TeamVsTeam Then
            Throw New Exception(My.Resources.Error_CannotChangeBracketOnceMatchesStarted)
        End If
        ' The actual type is reset from the requested type before the player-count switch below,
        ' so that switch is worked out again on each call.
        mRow.BracketType = mRow.RequestedBracketType

        ' Fight rows of this division, collected before any are deleted so that their order
        ' numbers can be reused.
        Dim iFights = mRow.GetChildRows("Division_Fight")
        ' In case we already have a schedule for this bracket, copy it over.
        Dim orderNums As New List(Of Integer)
        ' An existing team match keeps its fights. Only their order numbers are collected here
        ' and reapplied below.
        If Me.BracketType = eBracketType.TeamVsTeam AndAlso mBracket IsNot Nothing Then
            ' An existing team match keeps its fights; only their order numbers are collected
            ' here.
            For Each f As TournamentDB.FightRow In iFights
                If Not f.IsOrderWithinTournamentNull Then orderNums.Add(f.OrderWithinTournament)
            Next
        ElseIf mPlayerIDs.Count > 1 Or mRow.BracketType = eBracketType.TeamVsTeam Then
            ' With exactly two players, round robin becomes best 2 of 3. With more than two,
            ' best 2 of 3 becomes round robin. The requested type is left as it was.
            If mPlayerIDs.Count = 2 And Me.BracketType = eBracketType.RoundRobin Then mRow.BracketType = eBracketType.Best2OutOf3
            ' Example: RoundRobin requested with 2 players becomes Best2OutOf3; Best2OutOf3 with 5
            ' players becomes RoundRobin.
            If mPlayerIDs.Count > 2 And Me.BracketType = eBracketType.Best2OutOf3 Then mRow.BracketType = eBracketType.RoundRobin
            mBracket = BracketBase.AllocBracket(Me.BracketType, Me)
            For Each f As TournamentDB.FightRow In iFights
                If Not f.IsOrderWithinTournamentNull Then orderNums.Add(f.OrderWithinTournament)
                ' Each old fight's order number is recorded before the fight row is deleted.
                f.Delete()
            Next


            ' GenerateBracket will re-create the fights
            mBracket.GenerateBracket(mPlayerIDs)
        Else
            ' Fewer than two players and not a team match means nothing is built. mBracket keeps its
            ' current value, which is Nothing when called from RecomputeBracket or the BracketType
            ' setter.
            For Each f As TournamentDB.FightRow In iFights
                ' The old fights are removed and no new bracket is built.
                f.Delete()
            Next
            Return
        End If
        Dim idx As Integer = 0
        For Each fight In mBracket.Fights
            ' Each fight takes the division's mat number.
            fight.MatNumber = mRow.MatNumber ' Update the mat number to match the division
            If idx < orderNums.Count Then
                ' Old order numbers are reused by position. Example: old orders 5, 6, 7 and four
                ' new fights give 5, 6, 7 for the first three.
                fight.OrderWithinTournament = orderNums(idx)
            Else
                ' Fights beyond the old count are numbered from the fight table's row count plus
                ' their position in the bracket.
                fight.OrderWithinTournament = fight.Table.Rows.Count + idx
            End If
            idx += 1
        Next
    End Sub

    Public Sub Delete()
        ' Deleting is raised before any row is deleted; link rows in CompetitorDivisionLink are
        ' not removed here.
        RaiseEvent Deleting()
        For Each r As TournamentDB.FightRow In mRow.GetChildRows("Division_Fight")
            r.Delete()
        Next
        mRow.Delete()
    End Sub

    Private Sub mForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mForm.Disposed
        ' Clears the reference so that Form returns Nothing once the window has been disposed.
        mForm = Nothing
    End Sub
End Class
