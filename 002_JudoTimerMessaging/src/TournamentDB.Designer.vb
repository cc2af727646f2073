Option Strict Off
Option Explicit On

<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TournamentDB"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class TournamentDB
    Inherits Global.System.Data.DataSet
    
    Private tableCompetitor As CompetitorDataTable
    
    Private tableClubData As ClubDataDataTable
    
    Private tableDivision As DivisionDataTable
    
    Private tableCompetitorDivisionLink As CompetitorDivisionLinkDataTable
    
    Private tableFight As FightDataTable
    
    Private tableScore As ScoreDataTable
    
    Private tableTournamentInfo As TournamentInfoDataTable
    
    Private tableReferees As RefereesDataTable
    
    Private tableAccidentReport As AccidentReportDataTable
    
    Private tableTeamCompetitors As TeamCompetitorsDataTable
    
    Private tableFightView As FightViewDataTable
    
    Private tableRanks As RanksDataTable
    
    Private tableAgeCategory As AgeCategoryDataTable
    
    Private tableCupPoints As CupPointsDataTable
    
    Private tableRankCategories As RankCategoriesDataTable
    
    Private tableWeightClass As WeightClassDataTable
    
    Private relationFK_Team_TeamCompetitors As Global.System.Data.DataRelation
    
    Private relationFK_Competitor_TeamCompetitors As Global.System.Data.DataRelation
    
    Private relationCompetitor_CompetitorDivisionLink As Global.System.Data.DataRelation
    
    Private relationDivision_CompetitorDivisionLink As Global.System.Data.DataRelation
    
    Private relationFight_Score As Global.System.Data.DataRelation
    
    Private relationFight_AccidentReport As Global.System.Data.DataRelation
    
    Private relationCompetitor_AccidentReport As Global.System.Data.DataRelation
    
    Private relationDivision_Fight As Global.System.Data.DataRelation
    
    Private relationClubData_Competitor As Global.System.Data.DataRelation
    
    Private relationFight_ChildDivision As Global.System.Data.DataRelation
    
    Private relationAgeCategory_WeightClass As Global.System.Data.DataRelation
    
    Private relationRankCategories_Ranks As Global.System.Data.DataRelation
    
    Private relationRankCategories_Division As Global.System.Data.DataRelation
    
    Private relationRankCategories_Competitor As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Competitor")) Is Nothing) Then
                MyBase.Tables.Add(New CompetitorDataTable(ds.Tables("Competitor")))
            End If
            If (Not (ds.Tables("ClubData")) Is Nothing) Then
                MyBase.Tables.Add(New ClubDataDataTable(ds.Tables("ClubData")))
            End If
            If (Not (ds.Tables("Division")) Is Nothing) Then
                MyBase.Tables.Add(New DivisionDataTable(ds.Tables("Division")))
            End If
            If (Not (ds.Tables("CompetitorDivisionLink")) Is Nothing) Then
                MyBase.Tables.Add(New CompetitorDivisionLinkDataTable(ds.Tables("CompetitorDivisionLink")))
            End If
            If (Not (ds.Tables("Fight")) Is Nothing) Then
                MyBase.Tables.Add(New FightDataTable(ds.Tables("Fight")))
            End If
            If (Not (ds.Tables("Score")) Is Nothing) Then
                MyBase.Tables.Add(New ScoreDataTable(ds.Tables("Score")))
            End If
            If (Not (ds.Tables("TournamentInfo")) Is Nothing) Then
                MyBase.Tables.Add(New TournamentInfoDataTable(ds.Tables("TournamentInfo")))
            End If
            If (Not (ds.Tables("Referees")) Is Nothing) Then
                MyBase.Tables.Add(New RefereesDataTable(ds.Tables("Referees")))
            End If
            If (Not (ds.Tables("AccidentReport")) Is Nothing) Then
                MyBase.Tables.Add(New AccidentReportDataTable(ds.Tables("AccidentReport")))
            End If
            If (Not (ds.Tables("TeamCompetitors")) Is Nothing) Then
                MyBase.Tables.Add(New TeamCompetitorsDataTable(ds.Tables("TeamCompetitors")))
            End If
            If (Not (ds.Tables("FightView")) Is Nothing) Then
                MyBase.Tables.Add(New FightViewDataTable(ds.Tables("FightView")))
            End If
            If (Not (ds.Tables("Ranks")) Is Nothing) Then
                MyBase.Tables.Add(New RanksDataTable(ds.Tables("Ranks")))
            End If
            If (Not (ds.Tables("AgeCategory")) Is Nothing) Then
                MyBase.Tables.Add(New AgeCategoryDataTable(ds.Tables("AgeCategory")))
            End If
            If (Not (ds.Tables("CupPoints")) Is Nothing) Then
                MyBase.Tables.Add(New CupPointsDataTable(ds.Tables("CupPoints")))
            End If
            If (Not (ds.Tables("RankCategories")) Is Nothing) Then
                MyBase.Tables.Add(New RankCategoriesDataTable(ds.Tables("RankCategories")))
            End If
            If (Not (ds.Tables("WeightClass")) Is Nothing) Then
                MyBase.Tables.Add(New WeightClassDataTable(ds.Tables("WeightClass")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Competitor() As CompetitorDataTable
        Get
            Return Me.tableCompetitor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ClubData() As ClubDataDataTable
        Get
            Return Me.tableClubData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Division() As DivisionDataTable
        Get
            Return Me.tableDivision
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CompetitorDivisionLink() As CompetitorDivisionLinkDataTable
        Get
            Return Me.tableCompetitorDivisionLink
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Fight() As FightDataTable
        Get
            Return Me.tableFight
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Score() As ScoreDataTable
        Get
            Return Me.tableScore
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TournamentInfo() As TournamentInfoDataTable
        Get
            Return Me.tableTournamentInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Referees() As RefereesDataTable
        Get
            Return Me.tableReferees
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccidentReport() As AccidentReportDataTable
        Get
            Return Me.tableAccidentReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TeamCompetitors() As TeamCompetitorsDataTable
        Get
            Return Me.tableTeamCompetitors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FightView() As FightViewDataTable
        Get
            Return Me.tableFightView
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Ranks() As RanksDataTable
        Get
            Return Me.tableRanks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AgeCategory() As AgeCategoryDataTable
        Get
            Return Me.tableAgeCategory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CupPoints() As CupPointsDataTable
        Get
            Return Me.tableCupPoints
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RankCategories() As RankCategoriesDataTable
        Get
            Return Me.tableRankCategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WeightClass() As WeightClassDataTable
        Get
            Return Me.tableWeightClass
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As TournamentDB = CType(MyBase.Clone,TournamentDB)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Competitor")) Is Nothing) Then
                MyBase.Tables.Add(New CompetitorDataTable(ds.Tables("Competitor")))
            End If
            If (Not (ds.Tables("ClubData")) Is Nothing) Then
                MyBase.Tables.Add(New ClubDataDataTable(ds.Tables("ClubData")))
            End If
            If (Not (ds.Tables("Division")) Is Nothing) Then
                MyBase.Tables.Add(New DivisionDataTable(ds.Tables("Division")))
            End If
            If (Not (ds.Tables("CompetitorDivisionLink")) Is Nothing) Then
                MyBase.Tables.Add(New CompetitorDivisionLinkDataTable(ds.Tables("CompetitorDivisionLink")))
            End If
            If (Not (ds.Tables("Fight")) Is Nothing) Then
                MyBase.Tables.Add(New FightDataTable(ds.Tables("Fight")))
            End If
            If (Not (ds.Tables("Score")) Is Nothing) Then
                MyBase.Tables.Add(New ScoreDataTable(ds.Tables("Score")))
            End If
            If (Not (ds.Tables("TournamentInfo")) Is Nothing) Then
                MyBase.Tables.Add(New TournamentInfoDataTable(ds.Tables("TournamentInfo")))
            End If
            If (Not (ds.Tables("Referees")) Is Nothing) Then
                MyBase.Tables.Add(New RefereesDataTable(ds.Tables("Referees")))
            End If
            If (Not (ds.Tables("AccidentReport")) Is Nothing) Then
                MyBase.Tables.Add(New AccidentReportDataTable(ds.Tables("AccidentReport")))
            End If
            If (Not (ds.Tables("TeamCompetitors")) Is Nothing) Then
                MyBase.Tables.Add(New TeamCompetitorsDataTable(ds.Tables("TeamCompetitors")))
            End If
            If (Not (ds.Tables("FightView")) Is Nothing) Then
                MyBase.Tables.Add(New FightViewDataTable(ds.Tables("FightView")))
            End If
            If (Not (ds.Tables("Ranks")) Is Nothing) Then
                MyBase.Tables.Add(New RanksDataTable(ds.Tables("Ranks")))
            End If
            If (Not (ds.Tables("AgeCategory")) Is Nothing) Then
                MyBase.Tables.Add(New AgeCategoryDataTable(ds.Tables("AgeCategory")))
            End If
            If (Not (ds.Tables("CupPoints")) Is Nothing) Then
                MyBase.Tables.Add(New CupPointsDataTable(ds.Tables("CupPoints")))
            End If
            If (Not (ds.Tables("RankCategories")) Is Nothing) Then
                MyBase.Tables.Add(New RankCategoriesDataTable(ds.Tables("RankCategories")))
            End If
            If (Not (ds.Tables("WeightClass")) Is Nothing) Then
                MyBase.Tables.Add(New WeightClassDataTable(ds.Tables("WeightClass")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCompetitor = CType(MyBase.Tables("Competitor"),CompetitorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCompetitor) Is Nothing) Then
                Me.tableCompetitor.InitVars
            End If
        End If
        Me.tableClubData = CType(MyBase.Tables("ClubData"),ClubDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClubData) Is Nothing) Then
                Me.tableClubData.InitVars
            End If
        End If
        Me.tableDivision = CType(MyBase.Tables("Division"),DivisionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivision) Is Nothing) Then
                Me.tableDivision.InitVars
            End If
        End If
        Me.tableCompetitorDivisionLink = CType(MyBase.Tables("CompetitorDivisionLink"),CompetitorDivisionLinkDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCompetitorDivisionLink) Is Nothing) Then
                Me.tableCompetitorDivisionLink.InitVars
            End If
        End If
        Me.tableFight = CType(MyBase.Tables("Fight"),FightDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFight) Is Nothing) Then
                Me.tableFight.InitVars
            End If
        End If
        Me.tableScore = CType(MyBase.Tables("Score"),ScoreDataTable)
        If (initTable = true) Then
            If (Not (Me.tableScore) Is Nothing) Then
                Me.tableScore.InitVars
            End If
        End If
        Me.tableTournamentInfo = CType(MyBase.Tables("TournamentInfo"),TournamentInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTournamentInfo) Is Nothing) Then
                Me.tableTournamentInfo.InitVars
            End If
        End If
        Me.tableReferees = CType(MyBase.Tables("Referees"),RefereesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReferees) Is Nothing) Then
                Me.tableReferees.InitVars
            End If
        End If
        Me.tableAccidentReport = CType(MyBase.Tables("AccidentReport"),AccidentReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAccidentReport) Is Nothing) Then
                Me.tableAccidentReport.InitVars
            End If
        End If
        Me.tableTeamCompetitors = CType(MyBase.Tables("TeamCompetitors"),TeamCompetitorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTeamCompetitors) Is Nothing) Then
                Me.tableTeamCompetitors.InitVars
            End If
        End If
        Me.tableFightView = CType(MyBase.Tables("FightView"),FightViewDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFightView) Is Nothing) Then
                Me.tableFightView.InitVars
            End If
        End If
        Me.tableRanks = CType(MyBase.Tables("Ranks"),RanksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRanks) Is Nothing) Then
                Me.tableRanks.InitVars
            End If
        End If
        Me.tableAgeCategory = CType(MyBase.Tables("AgeCategory"),AgeCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgeCategory) Is Nothing) Then
                Me.tableAgeCategory.InitVars
            End If
        End If
        Me.tableCupPoints = CType(MyBase.Tables("CupPoints"),CupPointsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCupPoints) Is Nothing) Then
                Me.tableCupPoints.InitVars
            End If
        End If
        Me.tableRankCategories = CType(MyBase.Tables("RankCategories"),RankCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRankCategories) Is Nothing) Then
                Me.tableRankCategories.InitVars
            End If
        End If
        Me.tableWeightClass = CType(MyBase.Tables("WeightClass"),WeightClassDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWeightClass) Is Nothing) Then
                Me.tableWeightClass.InitVars
            End If
        End If
        Me.relationFK_Team_TeamCompetitors = Me.Relations("FK_Team_TeamCompetitors")
        Me.relationFK_Competitor_TeamCompetitors = Me.Relations("FK_Competitor_TeamCompetitors")
        Me.relationCompetitor_CompetitorDivisionLink = Me.Relations("Competitor_CompetitorDivisionLink")
        Me.relationDivision_CompetitorDivisionLink = Me.Relations("Division_CompetitorDivisionLink")
        Me.relationFight_Score = Me.Relations("Fight_Score")
        Me.relationFight_AccidentReport = Me.Relations("Fight_AccidentReport")
        Me.relationCompetitor_AccidentReport = Me.Relations("Competitor_AccidentReport")
        Me.relationDivision_Fight = Me.Relations("Division_Fight")
        Me.relationClubData_Competitor = Me.Relations("ClubData_Competitor")
        Me.relationFight_ChildDivision = Me.Relations("Fight_ChildDivision")
        Me.relationAgeCategory_WeightClass = Me.Relations("AgeCategory_WeightClass")
        Me.relationRankCategories_Ranks = Me.Relations("RankCategories_Ranks")
        Me.relationRankCategories_Division = Me.Relations("RankCategories_Division")
        Me.relationRankCategories_Competitor = Me.Relations("RankCategories_Competitor")
    End Sub
    
End Class
