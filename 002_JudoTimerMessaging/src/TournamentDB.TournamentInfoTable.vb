' Defines typed DataTable classes nested in the TournamentDB DataSet: a schema helper for
' ScoreDataTable, the complete TournamentInfoDataTable with nine columns, and part of
' RefereesDataTable. Each public constructor sets the table name and calls InitClass between
' BeginInit and EndInit, which creates the columns and caches them in private fields. The
' deserialization constructor and Clone instead call InitVars, which looks the cached fields up
' again by column name. New rows come out of NewRow as TournamentInfoRow through
' NewRowFromBuilder, and base row events are passed on as typed events. GetTypedTableSchema is the
' XML schema provider named by the class attribute.
Option Strict Off
Option Explicit On

Partial Public Class TournamentDB
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ScoreDataTable
        Inherits Global.System.Data.TypedTableBase(Of ScoreRow)
        
        ''' <summary>
        ''' Builds the XML schema type used when a ScoreDataTable is serialized. The type is a
        ''' sequence of two wildcard elements plus two fixed attributes naming the dataset namespace
        ''' and the table type. As a side effect it adds the whole TournamentDB schema to xs, unless
        ''' a byte-identical schema for the same target namespace is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh TournamentDB instance is created only to read its Namespace and its
            ' serializable schema; it is not kept after the call.
            Dim ds As TournamentDB = New TournamentDB()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard takes elements from the XML Schema namespace, from zero up to an
            ' unbounded count, so an inline schema may be present or absent.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard is for the diffgram namespace. MinOccurs is 1 and MaxOccurs is
            ' left at its default of 1, so exactly one diffgram element is expected.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace value comes from the dataset, so both attributes tie this table
            ' type to TournamentDB.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ScoreDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when xs already holds a schema for the same target namespace is a byte
            ' comparison needed; otherwise control goes straight to the Add at the end.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for every candidate schema, so it is truncated to zero
                        ' before each write to keep old bytes from mixing into the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A candidate whose written length differs from the dataset schema is
                        ' skipped without reading any bytes. For example, 4000 bytes against 4012
                        ' bytes moves straight to the next candidate.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads one byte from each stream per pass. The loop has an empty body
                            ' and stops at the end of s1 or at the first pair of differing bytes.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When s1 has been read to its end, the candidate is treated as the
                            ' same schema and the method returns without adding to xs.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit: after the early
                    ' Return, after the loop ends, or when a schema write throws.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no candidate matched in the comparison
            ' above, so the dataset schema is added to the set.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TournamentInfoDataTable
        Inherits Global.System.Data.TypedTableBase(Of TournamentInfoRow)
        
        ''' <summary>
        ''' Each column field is filled either by InitClass, which creates the columns, or by
        ''' InitVars, which finds existing columns by name. The column properties return these
        ''' fields directly.
        ''' </summary>
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnSubTitle As Global.System.Data.DataColumn
        
        Private columnHostClub As Global.System.Data.DataColumn
        
        Private columnDate As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnMedic As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Holds the column named exactly "SacntioningBody". The column name, property name and
        ''' parameter name all use this spelling, so a rename must change all of them together.
        ''' </summary>
        Private columnSacntioningBody As Global.System.Data.DataColumn
        
        Private columnRules As Global.System.Data.DataColumn
        
        Private columnNumberOfMats As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates an empty table named "TournamentInfo". BeginInit and EndInit bracket the column
        ''' setup done by InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TournamentInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an untyped table. CaseSensitive, Locale and Namespace
        ''' are copied only when they differ from those of the table's DataSet, so otherwise the
        ''' values follow the owning dataset. table.DataSet is read directly, so the source table
        ''' must belong to a DataSet. No columns are created here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Used when a serialized table is read back. The base constructor restores the columns,
        ''' and InitVars then points the cached fields at those restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns its cached field. The field is Nothing until InitClass or
        ''' InitVars has run, and stays Nothing if InitVars finds no column with that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SubTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HostClubColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHostClub
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MedicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SacntioningBodyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSacntioningBody
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RulesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRules
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NumberOfMatsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfMats
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides Count from designer property grids. The value is simply the
        ''' number of rows in the Rows collection.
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
        ''' Indexes Rows by position, so an index out of range throws from the collection. The cast
        ''' succeeds because NewRowFromBuilder makes every row of this table a TournamentInfoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TournamentInfoRow
            Get
                Return CType(Me.Rows(index),TournamentInfoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised only by the OnRow overrides below, after the matching
        ''' base event. Each handler receives the row already cast to TournamentInfoRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event TournamentInfoRowChanging As TournamentInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event TournamentInfoRowChanged As TournamentInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event TournamentInfoRowDeleting As TournamentInfoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event TournamentInfoRowDeleted As TournamentInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created earlier, normally by NewTournamentInfoRow. The Rows collection
        ''' rejects a row that belongs to another table or that is already in this one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddTournamentInfoRow(ByVal row As TournamentInfoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates and adds a row in one call. Arguments are placed by position, so their order
        ''' must match the order in which InitClass adds the columns. For example, the sixth value
        ''' (Medic) lands in the sixth column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddTournamentInfoRow(ByVal Title As String, ByVal SubTitle As String, ByVal HostClub As String, ByVal _Date As Date, ByVal Location As String, ByVal Medic As String, ByVal SacntioningBody As String, ByVal Rules As String, ByVal NumberOfMats As Integer) As TournamentInfoRow
            Dim rowTournamentInfoRow As TournamentInfoRow = CType(Me.NewRow,TournamentInfoRow)
            ' _Date carries a leading underscore because Date is a Visual Basic keyword; its value
            ' goes into the "Date" column as the fourth item.
            Dim columnValuesArray() As Object = New Object() {Title, SubTitle, HostClub, _Date, Location, Medic, SacntioningBody, Rules, NumberOfMats}
            ' Assigning ItemArray fills all nine columns at once, before the row is added to the
            ' table.
            rowTournamentInfoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTournamentInfoRow)
            Return rowTournamentInfoRow
        End Function
        
        ''' <summary>
        ''' The base Clone copies the table structure into an instance obtained from CreateInstance.
        ''' InitVars then makes the clone's column fields refer to the columns now in the clone's
        ''' own collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TournamentInfoDataTable = CType(MyBase.Clone,TournamentInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base operations such as Clone produce a TournamentInfoDataTable rather than a
        ''' plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TournamentInfoDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each column by its name. If a column is missing, the string indexer returns
        ''' Nothing and the matching property then returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnSubTitle = MyBase.Columns("SubTitle")
            Me.columnHostClub = MyBase.Columns("HostClub")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnMedic = MyBase.Columns("Medic")
            Me.columnSacntioningBody = MyBase.Columns("SacntioningBody")
            Me.columnRules = MyBase.Columns("Rules")
            Me.columnNumberOfMats = MyBase.Columns("NumberOfMats")
        End Sub
        
        ''' <summary>
        ''' Defines the table schema. The order of the Add calls fixes each column's ordinal: Title
        ''' is 0, and so on to NumberOfMats at 8. The ItemArray used in AddTournamentInfoRow depends
        ''' on this order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnSubTitle = New Global.System.Data.DataColumn("SubTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubTitle)
            Me.columnHostClub = New Global.System.Data.DataColumn("HostClub", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHostClub)
            ' Only the Date column carries extended properties. They record the property name,
            ' field name and user column name used for this column's members.
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "DateColumn")
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnDate")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            MyBase.Columns.Add(Me.columnDate)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnMedic = New Global.System.Data.DataColumn("Medic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedic)
            Me.columnSacntioningBody = New Global.System.Data.DataColumn("SacntioningBody", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSacntioningBody)
            Me.columnRules = New Global.System.Data.DataColumn("Rules", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRules)
            Me.columnNumberOfMats = New Global.System.Data.DataColumn("NumberOfMats", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfMats)
            ' Date values are stored and serialized as local times. The mode is set while the
            ' table has no rows.
            Me.columnDate.DateTimeMode = Global.System.Data.DataSetDateTime.Local
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's columns. It joins the table only when passed to
        ''' AddTournamentInfoRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewTournamentInfoRow() As TournamentInfoRow
            Return CType(Me.NewRow,TournamentInfoRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this method, so every row made by the table is a
        ''' TournamentInfoRow. This is what lets the CType casts in Item and the event overrides
        ''' succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TournamentInfoRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class it holds, so the type matches what
        ''' NewRowFromBuilder creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TournamentInfoRow)
        End Function
        
        ''' <summary>
        ''' Runs the base handling first, so the untyped RowChanged event fires before the typed
        ''' one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' TournamentInfoRowChangedEvent is the delegate field behind the event. When it is
            ' Nothing no handler is attached, and no typed event args object is created.
            If (Not (Me.TournamentInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent TournamentInfoRowChanged(Me, New TournamentInfoRowChangeEvent(CType(e.Row,TournamentInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for the event raised before a change is committed: the base handling runs
        ''' first, then the typed handlers, which receive the same Action as the untyped event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TournamentInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent TournamentInfoRowChanging(Me, New TournamentInfoRowChangeEvent(CType(e.Row,TournamentInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes on the base RowDeleted notification as TournamentInfoRowDeleted, but only when a
        ''' handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TournamentInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TournamentInfoRowDeleted(Me, New TournamentInfoRowChangeEvent(CType(e.Row,TournamentInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes on RowDeleting as TournamentInfoRowDeleting after the base handling, with the row
        ''' cast to TournamentInfoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TournamentInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TournamentInfoRowDeleting(Me, New TournamentInfoRowChangeEvent(CType(e.Row,TournamentInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once, rather than marking it deleted,
        ''' so no deleted row stays behind for later change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveTournamentInfoRow(ByVal row As TournamentInfoRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Works like the ScoreDataTable version, differing only in the fixed tableTypeName. When
        ''' several tables are described into the same set, the byte comparison below keeps the
        ''' shared TournamentDB schema from being added twice.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TournamentDB = New TournamentDB()
            ' Wildcard for an optional, repeatable inline schema, processed laxly so unknown
            ' content is accepted.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Wildcard for the single required diffgram element, also processed laxly.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The fixed tableTypeName identifies this class in the schema, while the namespace
            ' attribute carries the TournamentDB namespace.
            attribute2.FixedValue = "TournamentInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A set that already holds this target namespace triggers the byte comparison against
            ' each schema stored for it.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' The buffer is emptied before each candidate schema is written into it,
                        ' so lengths and bytes reflect only the current candidate.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Only candidates of equal written length are compared byte by byte; any
                        ' others are skipped.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams together and stops at the end of s1 or at the
                            ' first differing byte.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so the type is returned
                            ' and xs is left unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed here on every exit path, including the early return.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' No matching schema was found, so the dataset schema joins the set before the type is
            ' returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RefereesDataTable
        Inherits Global.System.Data.TypedTableBase(Of RefereesRow)
        
        ''' <summary>
        ''' Creates an empty table named "Referees", with its columns built by InitClass between
        ''' BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Referees"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies CaseSensitive, Locale and Namespace from the source table only where they differ
        ''' from its DataSet, and always copies Prefix and MinimumCapacity. The source table must
        ''' belong to a DataSet because table.DataSet is read directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores the deserialized table, and InitVars then reconnects the
        ''' column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached Name column reference, which InitClass or InitVars sets.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached IsHeadRef column reference, which is filled in the same way as the
        ''' Name column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IsHeadRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsHeadRef
            End Get
        End Property
        
    End Class
    
End Class
