' Builds an in-memory tournament database as a typed DataSet with sixteen tables: competitors,
' clubs, divisions, competitor-division links, fights, scores, referees, accident reports, team
' membership, ranks, age and weight categories, cup points and more. InitClass creates every
' table, then adds two cascading foreign-key constraints on team membership and a set of
' navigation relations that carry no constraints. GetTypedDataSetSchema supplies the XML schema
' for XML serialization and skips adding a schema that is already present byte for byte. The
' nested CompetitorDataTable exposes each Competitor column as a property, gives indexed access to
' rows and adds rows.
Partial Public Class TournamentDB
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        ' The DataSetName becomes the root element name when the DataSet is written to or read
        ' from XML.
        Me.DataSetName = "TournamentDB"
        Me.Prefix = ""
        ' GetTypedDataSetSchema copies this namespace into the wildcard element it returns, so any
        ' change here also changes which XML elements that wildcard accepts.
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        ' With constraints enforced, the two foreign keys added below are checked on every change.
        ' For example, a TeamCompetitors row whose MemberID or TeamID matches no Competitor.ID
        ' causes a ConstraintException, while a null key passes the check.
        Me.EnforceConstraints = true
        ' IncludeSchema writes the full table and relation schema alongside the data whenever this
        ' DataSet is serialized, so the receiver can rebuild the same structure.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCompetitor = New CompetitorDataTable()
        MyBase.Tables.Add(Me.tableCompetitor)
        Me.tableClubData = New ClubDataDataTable()
        MyBase.Tables.Add(Me.tableClubData)
        Me.tableDivision = New DivisionDataTable()
        MyBase.Tables.Add(Me.tableDivision)
        Me.tableCompetitorDivisionLink = New CompetitorDivisionLinkDataTable()
        MyBase.Tables.Add(Me.tableCompetitorDivisionLink)
        Me.tableFight = New FightDataTable()
        MyBase.Tables.Add(Me.tableFight)
        Me.tableScore = New ScoreDataTable()
        MyBase.Tables.Add(Me.tableScore)
        Me.tableTournamentInfo = New TournamentInfoDataTable()
        MyBase.Tables.Add(Me.tableTournamentInfo)
        Me.tableReferees = New RefereesDataTable()
        MyBase.Tables.Add(Me.tableReferees)
        Me.tableAccidentReport = New AccidentReportDataTable()
        MyBase.Tables.Add(Me.tableAccidentReport)
        Me.tableTeamCompetitors = New TeamCompetitorsDataTable()
        MyBase.Tables.Add(Me.tableTeamCompetitors)
        Me.tableFightView = New FightViewDataTable()
        MyBase.Tables.Add(Me.tableFightView)
        Me.tableRanks = New RanksDataTable()
        MyBase.Tables.Add(Me.tableRanks)
        Me.tableAgeCategory = New AgeCategoryDataTable()
        MyBase.Tables.Add(Me.tableAgeCategory)
        Me.tableCupPoints = New CupPointsDataTable()
        MyBase.Tables.Add(Me.tableCupPoints)
        Me.tableRankCategories = New RankCategoriesDataTable()
        MyBase.Tables.Add(Me.tableRankCategories)
        Me.tableWeightClass = New WeightClassDataTable()
        MyBase.Tables.Add(Me.tableWeightClass)
        ' A single variable is reused for both constraints. Each constraint object is added to the
        ' child table before its rules are set, and the rules still apply because they are changed
        ' on that same object.
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Team_TeamCompetitors", New Global.System.Data.DataColumn() {Me.tableCompetitor.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTeamCompetitors.MemberIDColumn})
        Me.tableTeamCompetitors.Constraints.Add(fkc)
        ' With AcceptRejectRule.None, calling AcceptChanges or RejectChanges on a Competitor row
        ' does not cascade to its TeamCompetitors rows, so those rows keep their own row state.
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        ' Deleting a Competitor row deletes every TeamCompetitors row whose MemberID equals its
        ' ID. For example, a competitor with ID 7 who is listed in two teams loses both membership
        ' rows.
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        ' Changing a Competitor ID from 7 to 12 rewrites every MemberID of 7 to 12, so membership
        ' rows follow the renumbered competitor and do not break the constraint.
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Competitor_TeamCompetitors", New Global.System.Data.DataColumn() {Me.tableCompetitor.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTeamCompetitors.TeamIDColumn})
        Me.tableTeamCompetitors.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        ' This cascade works on the team side: deleting a Competitor row that is referenced as
        ' TeamID 7 removes every membership row of team 7. A team with three members loses all
        ' three rows.
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_Team_TeamCompetitors = New Global.System.Data.DataRelation("FK_Team_TeamCompetitors", New Global.System.Data.DataColumn() {Me.tableCompetitor.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTeamCompetitors.MemberIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Team_TeamCompetitors)
        Me.relationFK_Competitor_TeamCompetitors = New Global.System.Data.DataRelation("FK_Competitor_TeamCompetitors", New Global.System.Data.DataColumn() {Me.tableCompetitor.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTeamCompetitors.TeamIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Competitor_TeamCompetitors)
        Me.relationCompetitor_CompetitorDivisionLink = New Global.System.Data.DataRelation("Competitor_CompetitorDivisionLink", New Global.System.Data.DataColumn() {Me.tableCompetitor.IDColumn}, New Global.System.Data.DataColumn() {Me.tableCompetitorDivisionLink.PlayerIDColumn}, false)
        Me.Relations.Add(Me.relationCompetitor_CompetitorDivisionLink)
        Me.relationDivision_CompetitorDivisionLink = New Global.System.Data.DataRelation("Division_CompetitorDivisionLink", New Global.System.Data.DataColumn() {Me.tableDivision.IDColumn}, New Global.System.Data.DataColumn() {Me.tableCompetitorDivisionLink.DivIDColumn}, false)
        Me.Relations.Add(Me.relationDivision_CompetitorDivisionLink)
        ' Score rows hang off a fight through FightID, so a fight's scores come from the Fight
        ' row's child rows on this relation.
        Me.relationFight_Score = New Global.System.Data.DataRelation("Fight_Score", New Global.System.Data.DataColumn() {Me.tableFight.IDColumn}, New Global.System.Data.DataColumn() {Me.tableScore.FightIDColumn}, false)
        Me.Relations.Add(Me.relationFight_Score)
        Me.relationFight_AccidentReport = New Global.System.Data.DataRelation("Fight_AccidentReport", New Global.System.Data.DataColumn() {Me.tableFight.IDColumn}, New Global.System.Data.DataColumn() {Me.tableAccidentReport.FightIDColumn}, false)
        Me.Relations.Add(Me.relationFight_AccidentReport)
        Me.relationCompetitor_AccidentReport = New Global.System.Data.DataRelation("Competitor_AccidentReport", New Global.System.Data.DataColumn() {Me.tableCompetitor.IDColumn}, New Global.System.Data.DataColumn() {Me.tableAccidentReport.InjuredPlayerIDColumn}, false)
        Me.Relations.Add(Me.relationCompetitor_AccidentReport)
        ' Each Fight row points to its division through DivID. Deleting a division leaves its
        ' fights in place because this relation has no constraint.
        Me.relationDivision_Fight = New Global.System.Data.DataRelation("Division_Fight", New Global.System.Data.DataColumn() {Me.tableDivision.IDColumn}, New Global.System.Data.DataColumn() {Me.tableFight.DivIDColumn}, false)
        Me.Relations.Add(Me.relationDivision_Fight)
        ' The join key is the club text column on both sides, not a numeric ID. Renaming
        ' ClubData.Club does not update Competitor.Club, so existing competitors stop matching the
        ' renamed club.
        Me.relationClubData_Competitor = New Global.System.Data.DataRelation("ClubData_Competitor", New Global.System.Data.DataColumn() {Me.tableClubData.ClubColumn}, New Global.System.Data.DataColumn() {Me.tableCompetitor.ClubColumn}, false)
        Me.Relations.Add(Me.relationClubData_Competitor)
        ' The direction is from Fight.ChildDivisionID as parent to Division.ID as child. A
        ' Division row finds the fights that name it as their ChildDivisionID through its parent
        ' rows on this relation.
        Me.relationFight_ChildDivision = New Global.System.Data.DataRelation("Fight_ChildDivision", New Global.System.Data.DataColumn() {Me.tableFight.ChildDivisionIDColumn}, New Global.System.Data.DataColumn() {Me.tableDivision.IDColumn}, false)
        Me.Relations.Add(Me.relationFight_ChildDivision)
        ' Weight classes attach to an age category by the category's Name text, so the names must
        ' match exactly for navigation to find them.
        Me.relationAgeCategory_WeightClass = New Global.System.Data.DataRelation("AgeCategory_WeightClass", New Global.System.Data.DataColumn() {Me.tableAgeCategory.NameColumn}, New Global.System.Data.DataColumn() {Me.tableWeightClass.AgeCategoryColumn}, false)
        Me.Relations.Add(Me.relationAgeCategory_WeightClass)
        Me.relationRankCategories_Ranks = New Global.System.Data.DataRelation("RankCategories_Ranks", New Global.System.Data.DataColumn() {Me.tableRankCategories.IDColumn}, New Global.System.Data.DataColumn() {Me.tableRanks.CategoryNameColumn}, false)
        Me.Relations.Add(Me.relationRankCategories_Ranks)
        Me.relationRankCategories_Division = New Global.System.Data.DataRelation("RankCategories_Division", New Global.System.Data.DataColumn() {Me.tableRankCategories.IDNumColumn}, New Global.System.Data.DataColumn() {Me.tableDivision.RankGeneralNumColumn}, false)
        Me.Relations.Add(Me.relationRankCategories_Division)
        ' Divisions and competitors share the same parent column, RankCategories.IDNum, through
        ' their RankGeneralNum columns, so both can be grouped under the same rank category
        ' number.
        Me.relationRankCategories_Competitor = New Global.System.Data.DataRelation("RankCategories_Competitor", New Global.System.Data.DataColumn() {Me.tableRankCategories.IDNumColumn}, New Global.System.Data.DataColumn() {Me.tableCompetitor.RankGeneralNumColumn}, false)
        Me.Relations.Add(Me.relationRankCategories_Competitor)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeCompetitor() As Boolean
        ' ShouldSerialize returning False tells design-time serialization not to write this table
        ' property. Each of the sixteen tables has a matching function that returns False, so the
        ' tables persist through the DataSet's own schema and data rather than property by
        ' property.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeClubData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeDivision() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeCompetitorDivisionLink() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeFight() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeScore() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeTournamentInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeReferees() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeAccidentReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeTeamCompetitors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeFightView() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRanks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeAgeCategory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeCupPoints() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeRankCategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeWeightClass() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only Remove actions re-run InitVars. Add and Refresh notifications fall through without
        ' any change.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A temporary instance is created only to read its namespace and schema. It is not kept
        ' after this function returns.
        Dim ds As TournamentDB = New TournamentDB()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The returned type is a sequence holding one wildcard element limited to this DataSet's
        ' namespace. The real structure is described by dsSchema, which ends up in xs.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs already holds schemas under the same target namespace, each one is compared byte
        ' for byte with this DataSet's schema so that an identical copy is not added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' This DataSet's schema is written once into s1. Each candidate schema is then
                ' written into s2 and compared against it.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' Setting the length to zero empties s2 before each candidate, so leftover
                    ' bytes from a longer earlier schema cannot affect the comparison.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Comparing lengths first skips the byte loop for any candidate of a different
                    ' size.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Both streams advance one byte per test, and the loop stops at the end of
                        ' s1 or at the first mismatch. For example, two 500-byte schemas that
                        ' differ at index 120 leave s1.Position at 121, which is not 500, so that
                        ' candidate is rejected.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched. The type is then
                        ' returned without adding dsSchema, and the Finally block still closes
                        ' both streams.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' This line runs when no schema with the target namespace exists or when none matched byte
        ' for byte, so this DataSet's schema is registered before the wildcard type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CompetitorDataTable
        Inherits Global.System.Data.TypedTableBase(Of CompetitorRow)
        
        ''' <summary>
        ''' The table is named Competitor before InitClass runs, and BeginInit and EndInit wrap the
        ''' setup so it completes as one initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Competitor"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies settings from an existing table into a new, empty one; no columns or rows are
        ''' copied here. The table passed in must belong to a DataSet, because its DataSet is read
        ''' on the very next lines.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are set only when the source table differs from
            ' its DataSet. When they are equal, this table keeps taking those values from whatever
            ' DataSet it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, so two culture objects with the same
            ' name count as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, whether or not they match the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the table's schema and rows from the serialized data.
            ' InitVars then runs, after the columns have been restored.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' This column is the parent key for the team constraints, the division link, the accident
        ''' report relation and both membership relations, so changing its values affects all of
        ''' those children.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AgeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property WeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HasBlueGiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHasBlueGi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GenderStrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGenderStr
            End Get
        End Property
        
        ''' <summary>
        ''' This is the child side of the RankCategories_Competitor relation. Its values are matched
        ''' against RankCategories.IDNum.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RankGeneralNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRankGeneralNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        ''' <summary>
        ''' This is the child side of the ClubData_Competitor relation, which matches on exact club
        ''' text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ClubColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClub
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LastMatchTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastMatchTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IsTeamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsTeam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PhotoFileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhotoFileName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PhoneNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EmailAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmailAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PhotoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property StatusNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusNum
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids. It returns Rows.Count, which
        ''' is 0 for an empty table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The row is cast to CompetitorRow, which assumes every row in this table is of that type.
        ''' An index outside 0 to Count - 1 raises an error from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CompetitorRow
            Get
                Return CType(Me.Rows(index),CompetitorRow)
            End Get
        End Property
        
        ''' <summary>
        ''' This event and the three that follow use the typed CompetitorRowChangeEventHandler, so
        ''' handlers receive Competitor rows without casting.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CompetitorRowChanging As CompetitorRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CompetitorRowChanged As CompetitorRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CompetitorRowDeleting As CompetitorRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CompetitorRowDeleted As CompetitorRowChangeEventHandler
        
        ''' <summary>
        ''' The row must be a detached row created from this table. Rows.Add throws if the row
        ''' already belongs to a table, and with constraints enforced the new row is checked when it
        ''' is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddCompetitorRow(ByVal row As CompetitorRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
    
End Class
