' Adds behaviour to a DataSet's typed competitor and club rows: typed access to columns and to
' related parent and child rows, DBNull tests and setters, and conversion of a competitor to and
' from a small XML fragment. Column reads go through the owning table's cached column objects, and
' parent or child rows are found by looking up a relation by name in the table's relation
' collections. GetXML writes one element per non-null column, and LoadFromXML reads those element
' names back, so the two must agree on tag names and value formats. The Gender, Status and rank
' helpers turn raw stored values into enums or display values, with a fixed default when a value
' or its parent row is missing.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization

Partial Public Class TournamentDB
    Inherits DataSet
    
    Partial Public Class CompetitorRow
        Inherits DataRow
        
        ''' <summary>
        ''' A DBNull in the Photo column fails the String cast, and the resulting
        ''' InvalidCastException is rethrown as a StrongTypingException naming the column, so
        ''' callers test IsPhotoNull before reading. The setter goes through the DataRow indexer, so
        ''' the table's column constraints and change events apply to it.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Photo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompetitor.PhotoColumn),String)
                     
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Photo' in table 'Competitor' is DBNull.", e)
                     
                End Try
                 
            End Get
            Set
                Me(Me.tableCompetitor.PhotoColumn) = value
                 
            End Set
        End Property
        
        ''' <summary>
        ''' Same read pattern as Photo for an Integer column: DBNull raises StrongTypingException.
        ''' The Status property below wraps this column and returns a default when it is null, so
        ''' code that only needs the enum value can use Status instead.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property StatusNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCompetitor.StatusNumColumn),Integer)
                     
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusNum' in table 'Competitor' is DBNull.", e)
                     
                End Try
                 
            End Get
            Set
                Me(Me.tableCompetitor.StatusNumColumn) = value
                 
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the "ClubData_Competitor" relation from this row to its parent club row. It
        ''' yields Nothing when no club row has a key matching this row's foreign-key value. The
        ''' setter uses SetParentRow, which copies the parent's key values into this row's
        ''' foreign-key columns.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ClubDataRow() As ClubDataRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ClubData_Competitor")),ClubDataRow)
                 
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ClubData_Competitor"))
                 
            End Set
        End Property
        
        ''' <summary>
        ''' Same parent lookup through "RankCategories_Competitor". RankGeneralDescription and
        ''' RankGeneralSortOrder read through this property and fall back to defaults when it
        ''' returns Nothing.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RankCategoriesRow() As RankCategoriesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("RankCategories_Competitor")),RankCategoriesRow)
                 
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("RankCategories_Competitor"))
                 
            End Set
        End Property
        
        ''' <summary>
        ''' This and each Is...Null function below test the column for DBNull. GetXML checks these
        ''' before writing each optional element, so a null column produces no element at all.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.LastNameColumn)
             
        End Function
        
        ''' <summary>
        ''' Writes DBNull, which is the only value IsLastNameNull reports as null; assigning an
        ''' empty string leaves the column non-null.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLastNameNull()
            Me(Me.tableCompetitor.LastNameColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.FirstNameColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFirstNameNull()
            Me(Me.tableCompetitor.FirstNameColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' LoadFromXML skips Age when the element's text is empty, so after loading, this reports
        ''' whatever null state the column already had.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAgeNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.AgeColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAgeNull()
            Me(Me.tableCompetitor.AgeColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' The same empty-text skip in LoadFromXML applies to Weight, so an empty Weight element
        ''' never changes this result.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsWeightNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.WeightColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetWeightNull()
            Me(Me.tableCompetitor.WeightColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' In the XML this column travels under the tag "BlueGi", not "HasBlueGi"; GetXML writes
        ''' that name and LoadFromXML matches it.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsHasBlueGiNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.HasBlueGiColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetHasBlueGiNull()
            Me(Me.tableCompetitor.HasBlueGiColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' The Gender property reads a null here as Mixed and does not throw.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGenderStrNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.GenderStrColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGenderStrNull()
            Me(Me.tableCompetitor.GenderStrColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' GetXML leaves out the RankGeneral element when this is True; LoadFromXML has no
        ''' empty-text guard for that element.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRankGeneralNumNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.RankGeneralNumColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRankGeneralNumNull()
            Me(Me.tableCompetitor.RankGeneralNumColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRankNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.RankColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRankNull()
            Me(Me.tableCompetitor.RankColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.NotesColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNotesNull()
            Me(Me.tableCompetitor.NotesColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsClubNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.ClubColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetClubNull()
            Me(Me.tableCompetitor.ClubColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' LoadFromXML assigns Date.MinValue to LastMatchTime before reading any element, so after
        ''' a load this returns False even if the XML had no LastMatchTime element.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLastMatchTimeNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.LastMatchTimeColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLastMatchTimeNull()
            Me(Me.tableCompetitor.LastMatchTimeColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' IsTeam, PhotoFileName, PhoneNumber, EmailAddress, Photo, StatusNum and Club are neither
        ''' written by GetXML nor read by LoadFromXML, so a round trip through XML leaves those
        ''' columns untouched.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIsTeamNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.IsTeamColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIsTeamNull()
            Me(Me.tableCompetitor.IsTeamColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPhotoFileNameNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.PhotoFileNameColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPhotoFileNameNull()
            Me(Me.tableCompetitor.PhotoFileNameColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPhoneNumberNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.PhoneNumberColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPhoneNumberNull()
            Me(Me.tableCompetitor.PhoneNumberColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEmailAddressNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.EmailAddressColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEmailAddressNull()
            Me(Me.tableCompetitor.EmailAddressColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPhotoNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.PhotoColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPhotoNull()
            Me(Me.tableCompetitor.PhotoColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' The Status getter calls this first so that a null column yields CheckedIn instead of a
        ''' StrongTypingException.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsStatusNumNull() As Boolean
            Return Me.IsNull(Me.tableCompetitor.StatusNumColumn)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetStatusNumNull()
            Me(Me.tableCompetitor.StatusNumColumn) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' The relation is looked up by name. If the DataSet has no relation with that name, the
        ''' lookup gives Nothing and the function returns an empty array (an upper bound of -1 means
        ''' zero elements) instead of throwing. Otherwise GetChildRows returns the child rows whose
        ''' foreign key matches this row's key, cast to the typed array.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetTeamCompetitorsRows() As TeamCompetitorsRow()
            If (Me.Table.ChildRelations("FK_Team_TeamCompetitors") Is Nothing) Then
                Return New TeamCompetitorsRow(-1) {}
                 
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Team_TeamCompetitors")),TeamCompetitorsRow())
                 
            End If
            
        End Function
        
        ''' <summary>
        ''' The competitor table has a second relation to TeamCompetitors. This function follows
        ''' "FK_Competitor_TeamCompetitors", while GetTeamCompetitorsRows follows
        ''' "FK_Team_TeamCompetitors", so the two can return different rows for the same competitor.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetTeamCompetitorsRowsByFK_Competitor_TeamCompetitors() As TeamCompetitorsRow()
            If (Me.Table.ChildRelations("FK_Competitor_TeamCompetitors") Is Nothing) Then
                Return New TeamCompetitorsRow(-1) {}
                 
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Competitor_TeamCompetitors")),TeamCompetitorsRow())
                 
            End If
            
        End Function
        
        ''' <summary>
        ''' Same lookup pattern: an empty array when the "Competitor_CompetitorDivisionLink"
        ''' relation is absent, otherwise the matching link rows.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetCompetitorDivisionLinkRows() As CompetitorDivisionLinkRow()
            If (Me.Table.ChildRelations("Competitor_CompetitorDivisionLink") Is Nothing) Then
                Return New CompetitorDivisionLinkRow(-1) {}
                 
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Competitor_CompetitorDivisionLink")),CompetitorDivisionLinkRow())
                 
            End If
            
        End Function
        
        ''' <summary>
        ''' Same lookup pattern for the "Competitor_AccidentReport" relation.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetAccidentReportRows() As AccidentReportRow()
            If (Me.Table.ChildRelations("Competitor_AccidentReport") Is Nothing) Then
                Return New AccidentReportRow(-1) {}
                 
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Competitor_AccidentReport")),AccidentReportRow())
                 
            End If
            
        End Function
        
        ''' <summary>
        ''' Fills this row from MainNode's child elements, matched by exact, case-sensitive element
        ''' name. Unknown elements are ignored, and a repeated element overwrites the earlier value.
        ''' Parse errors throw partway through the loop, leaving the columns set so far already
        ''' changed. Elements that are absent leave their columns as they were, except
        ''' LastMatchTime.
        ''' </summary>
        Public Sub LoadFromXML(ByVal MainNode As Xml.XmlNode)
            ' Setting LastMatchTime before the loop means a missing or empty LastMatchTime element
            ' leaves Date.MinValue instead of the value the row held before the load.
            LastMatchTime = Date.MinValue
            For Each Node As Xml.XmlNode In (MainNode.ChildNodes)
                Select Case Node.Name
                    Case "ID"
                        ' InnerText has already decoded entities, so text that GetXML escaped (for
                        ' example "&amp;") comes back as the original "&".
                        ID = Node.InnerText
                    Case "LastName"
                        LastName = Node.InnerText
                    Case "FirstName"
                        FirstName = Node.InnerText
                    Case "Age"
                        ' An empty Age element leaves Age unchanged instead of making
                        ' Integer.Parse throw. Non-numeric text such as "ten" still throws
                        ' FormatException.
                        If (Not (String.IsNullOrEmpty(Node.InnerText))) Then
                            Age = Integer.Parse(Node.InnerText)
                        End If
                    Case "BlueGi"
                        If (Not (String.IsNullOrEmpty(Node.InnerText))) Then
                            ' Boolean.Parse accepts "True" or "False" in any letter case, which
                            ' covers the text GetXML writes for HasBlueGi.
                            HasBlueGi = Boolean.Parse(Node.InnerText)
                        End If
                    Case "Weight"
                        If (Not (String.IsNullOrEmpty(Node.InnerText))) Then
                            ' Decimal.Parse reads the text with the current culture's number
                            ' format, and GetXML formats Weight with the current culture as well.
                            Weight = Decimal.Parse(Node.InnerText)
                        End If
                    Case "Gender"
                        ' The raw text is stored without checking; invalid text only fails later,
                        ' when the Gender property parses GenderStr.
                        GenderStr = Node.InnerText
                    Case "RankGeneral"
                        ' Enum.Parse accepts either a member name or a numeric string. GetXML
                        ' writes RankGeneralNum as digits, so for example "3" parses to the enum
                        ' value 3, which is then cast to Short. This case has no empty-text guard,
                        ' so an empty RankGeneral element makes Enum.Parse throw
                        ' ArgumentException.
                        RankGeneralNum = CType([Enum].Parse(GetType(Common.eRankGeneral), Node.InnerText),Short)
                    Case "Rank"
                        Rank = Node.InnerText
                    Case "Notes"
                        Notes = Node.InnerText
                    Case "LastMatchTime"
                        If (Not (String.IsNullOrEmpty(Node.InnerText))) Then
                            ' Date.Parse reads the text with the current culture, matching the
                            ' culture that LastMatchTime.ToString used in GetXML.
                            LastMatchTime = Date.Parse(Node.InnerText)
                        End If
                End Select
            Next
            
        End Sub
        
        ''' <summary>
        ''' Builds a &lt;Competitor&gt; fragment with one indented line per non-null column, in a
        ''' fixed order. LoadFromXML matches elements by name, so it does not depend on that order.
        ''' </summary>
        Public Function GetXML() As String
            Dim Builder As Text.StringBuilder = New Text.StringBuilder
            ' Notes is entity-escaped here; the other text columns are escaped as they are written,
            ' and numbers, dates and booleans go into the markup as formatted.
            Dim strNotes As String = ""
            If (Not (IsNotesNull)) Then
                strNotes = Notes
                ' The ampersand must be replaced first; otherwise the "&" inside "&lt;" and "&gt;"
                ' would be escaped again. For example, "a<b & c" becomes "a&lt;b &amp; c", whereas
                ' reversing the order would give "a&amp;lt;b ...".
                strNotes = strNotes.Replace("&", "&amp;")
                strNotes = strNotes.Replace("<", "&lt;")
                strNotes = strNotes.Replace(">", "&gt;")
            End If
            Builder.AppendLine("<Competitor>")
            ' SecurityElement.Escape replaces <, >, &, double quote and apostrophe with entity
            ' references. For example, "A&B" is written as "A&amp;B".
            Builder.AppendLine(String.Format("   <ID>{0}</ID>", Global.System.Security.SecurityElement.Escape(ID)))
            If (Not (IsLastNameNull)) Then
                Builder.AppendLine(String.Format("   <LastName>{0}</LastName>", Global.System.Security.SecurityElement.Escape(LastName)))
            End If
            If (Not (IsFirstNameNull)) Then
                Builder.AppendLine(String.Format("   <FirstName>{0}</FirstName>", Global.System.Security.SecurityElement.Escape(FirstName)))
            End If
            If (Not (IsAgeNull)) Then
                ' Age and Weight are written as String.Format renders them in the current culture;
                ' numbers need no entity escaping.
                Builder.AppendLine(String.Format("   <Age>{0}</Age>", Age))
            End If
            If (Not (IsWeightNull)) Then
                Builder.AppendLine(String.Format("   <Weight>{0}</Weight>", Weight))
            End If
            If (Not (IsGenderStrNull)) Then
                Builder.AppendLine(String.Format("   <Gender>{0}</Gender>", Global.System.Security.SecurityElement.Escape(GenderStr)))
            End If
            If (Not (IsRankGeneralNumNull)) Then
                ' RankGeneralNum.ToString writes the number, not an enum member name.
                ' LoadFromXML's Enum.Parse accepts that numeric form.
                Builder.AppendLine(String.Format("   <RankGeneral>{0}</RankGeneral>", RankGeneralNum.ToString))
            End If
            If (Not (IsRankNull)) Then
                Builder.AppendLine(String.Format("   <Rank>{0}</Rank>", Global.System.Security.SecurityElement.Escape(Rank)))
            End If
            If (Not (IsHasBlueGiNull)) Then
                ' A Boolean formats as "True" or "False", which Boolean.Parse reads back.
                Builder.AppendLine(String.Format("   <BlueGi>{0}</BlueGi>", HasBlueGi))
            End If
            If (Not (IsLastMatchTimeNull)) Then
                ' Date.ToString with no format uses the current culture's general date and time
                ' pattern. That pattern keeps seconds but not fractions of a second, so a round
                ' trip through XML drops the sub-second part.
                Builder.AppendLine(String.Format("   <LastMatchTime>{0}</LastMatchTime>", LastMatchTime.ToString))
            End If
            If (Not (IsNotesNull)) Then
                ' strNotes was entity-escaped at the top of the method, so it is not passed
                ' through SecurityElement.Escape again.
                Builder.AppendLine(String.Format("   <Notes>{0}</Notes>", strNotes))
            End If
            Builder.AppendLine("</Competitor>")
            Return Builder.ToString
            
        End Function
        
        ''' <summary>
        ''' Maps GenderStr to eGender by member name, and reads DBNull as Mixed. Text that is
        ''' neither a member name nor a number makes Enum.Parse throw ArgumentException. The setter
        ''' stores the member name, so the value round-trips through GenderStr and GetXML's Gender
        ''' element.
        ''' </summary>
        Public Property Gender() As Common.eGender
            
            Get
                If (IsGenderStrNull) Then
                    Return Common.eGender.Mixed
                End If
                Return CType([Enum].Parse(GetType(Common.eGender), GenderStr),Common.eGender)
                
            End Get
            
            Set(value As Common.eGender)
                GenderStr = value.ToString
            End Set
            
        End Property
        
        Public ReadOnly Property RankGeneralDescription() As String
            
            Get
                ' Returns "?" both when no rank category row is linked and when the linked row's
                ' Name is null, so callers cannot tell the two cases apart from the result.
                If (((Me.RankCategoriesRow Is Nothing)  _
                            OrElse Me.RankCategoriesRow.IsNameNull)) Then
                    Return "?"
                End If
                Return Me.RankCategoriesRow.Name
                
            End Get
            
        End Property
        
        Public ReadOnly Property RankGeneralSortOrder() As Integer
            
            Get
                ' Returns 99 when there is no linked rank category row or its SortOrder is null;
                ' otherwise it returns the linked row's SortOrder.
                If (((Me.RankCategoriesRow Is Nothing)  _
                            OrElse Me.RankCategoriesRow.IsSortOrderNull)) Then
                    Return 99
                End If
                Return Me.RankCategoriesRow.SortOrder
                
            End Get
            
        End Property
        
        ''' <summary>
        ''' With FirstName "Ann" and LastName "Lee", True gives "Ann Lee" and False gives "Lee,
        ''' Ann". The first name counts as missing when it is either null or an empty string.
        ''' </summary>
        Public Function GetFullName(ByVal bNameOrderFirstLast As Boolean) As String
            If ((IsFirstNameNull = False) _
                        AndAlso (FirstName <> "")) Then
                If (bNameOrderFirstLast) Then
                    Return FirstName & " " & LastName
                Else
                    Return LastName & ", " & FirstName
                End If
                
            Else
                ' If the first name is missing, only LastName is returned, with no separator, for
                ' example "Lee" rather than "Lee, ".
                Return LastName
            End If
            
        End Function
        
        ''' <summary>
        ''' A null StatusNum is reported as CheckedIn. Otherwise the stored Integer is converted to
        ''' CompetitorStatus without a range check, so a number with no named member comes back as
        ''' that raw enum value. The setter stores the enum's underlying integer.
        ''' </summary>
        Public Property Status() As Enums.CompetitorStatus
            
            Get
                If (IsStatusNumNull) Then
                    Return Enums.CompetitorStatus.CheckedIn
                End If
                Return StatusNum
                
            End Get
            
            Set(value As Enums.CompetitorStatus)
                StatusNum = value
            End Set
            
        End Property
        
        ''' <summary>
        ''' Always uses first-name-first order, by calling GetFullName(True).
        ''' </summary>
        Public ReadOnly Property FullName() As String
            
            Get
                Return Me.GetFullName(True)
                
            End Get
            
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ClubDataRow
        Inherits DataRow
        
        ''' <summary>
        ''' The table creates the row and passes it a DataRowBuilder. Me.Table is only available
        ''' after MyBase.New, so the typed table is cached after that call; the column properties
        ''' below read their column objects from tableClubData.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableClubData = CType(Me.Table,ClubDataDataTable)
             
        End Sub
        
        ''' <summary>
        ''' Unlike the other ClubDataRow properties, Club has no null check and no Try block. A
        ''' DBNull value therefore fails the String cast with a plain InvalidCastException.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Club() As String
            Get
                Return CType(Me(Me.tableClubData.ClubColumn),String)
                 
            End Get
            Set
                Me(Me.tableClubData.ClubColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns String.Empty for DBNull, so a null address and an empty one look the same
        ''' through this property; IsAddress1Null tells them apart.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Address1() As String
            Get
                If (Me.IsAddress1Null) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClubData.Address1Column),String)
                End If
                 
            End Get
            Set
                Me(Me.tableClubData.Address1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same empty-string fallback as Address1, keyed on IsAddress2Null.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Address2() As String
            Get
                If (Me.IsAddress2Null) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClubData.Address2Column),String)
                End If
                 
            End Get
            Set
                Me(Me.tableClubData.Address2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same empty-string fallback for City.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property City() As String
            Get
                If (Me.IsCityNull) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClubData.CityColumn),String)
                End If
                 
            End Get
            Set
                Me(Me.tableClubData.CityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same empty-string fallback for State.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property State() As String
            Get
                If (Me.IsStateNull) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClubData.StateColumn),String)
                End If
                 
            End Get
            Set
                Me(Me.tableClubData.StateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same empty-string fallback for PostalCode.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PostalCode() As String
            Get
                If (Me.IsPostalCodeNull) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClubData.PostalCodeColumn),String)
                End If
                 
            End Get
            Set
                Me(Me.tableClubData.PostalCodeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same empty-string fallback for Country.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Country() As String
            Get
                If (Me.IsCountryNull) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClubData.CountryColumn),String)
                End If
                 
            End Get
            Set
                Me(Me.tableClubData.CountryColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same empty-string fallback for DefaultCoach.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DefaultCoach() As String
            Get
                If (Me.IsDefaultCoachNull) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClubData.DefaultCoachColumn),String)
                End If
                 
            End Get
            Set
                Me(Me.tableClubData.DefaultCoachColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Address1's getter calls this to pick between String.Empty and the stored text.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableClubData.Address1Column)
             
        End Function
        
        ''' <summary>
        ''' Writing DBNull makes IsAddress1Null return True, and Address1 then reads as
        ''' String.Empty.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAddress1Null()
            Me(Me.tableClubData.Address1Column) = Global.System.Convert.DBNull
             
        End Sub
        
        ''' <summary>
        ''' Address2's getter relies on this test in the same way.
        ''' </summary>
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableClubData.Address2Column)
             
        End Function
        
        <DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAddress2Null()
            Me(Me.tableClubData.Address2Column) = Global.System.Convert.DBNull
             
        End Sub
        
    End Class
    
End Class
