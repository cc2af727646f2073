Option Strict Off
Option Explicit On

Partial Public Class TournamentDB
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ScoreRow
        Inherits Global.System.Data.DataRow
        
        Private tableScore As ScoreDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAdvantageNull() As Boolean
            Return Me.IsNull(Me.tableScore.AdvantageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAdvantageNull()
            Me(Me.tableScore.AdvantageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsChuiNull() As Boolean
            Return Me.IsNull(Me.tableScore.ChuiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetChuiNull()
            Me(Me.tableScore.ChuiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIppon2Null() As Boolean
            Return Me.IsNull(Me.tableScore.Ippon2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIppon2Null()
            Me(Me.tableScore.Ippon2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIppon3Null() As Boolean
            Return Me.IsNull(Me.tableScore.Ippon3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIppon3Null()
            Me(Me.tableScore.Ippon3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTsukiAriNull() As Boolean
            Return Me.IsNull(Me.tableScore.TsukiAriColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTsukiAriNull()
            Me(Me.tableScore.TsukiAriColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public ReadOnly Property HasNoScore() As Boolean
            Get
                If IsDirectWin Then
                    Return False
                ElseIf IsDirectLoss Then
                    Return False
                ElseIf Not IsPointsNull() AndAlso Points <> 0 Then
                    Return False
                ElseIf Not IsAdvantageNull() AndAlso Advantage <> 0 Then
                    Return False
                ElseIf Not IsYukoNull() AndAlso Yuko <> 0 Then
                    Return False
                ElseIf Not IsWazaAriNull() AndAlso WazaAri <> 0 Then
                    Return False
                ElseIf Not IsIpponNull() AndAlso Ippon <> 0 Then
                    Return False
                ElseIf Not IsIppon2Null() AndAlso Ippon2 <> 0 Then
                    Return False
                ElseIf Not IsIppon3Null() AndAlso Ippon3 <> 0 Then
                    Return False
                ElseIf Not IsShidoNull() AndAlso Shido <> 0 Then
                    Return False
                ElseIf Not IsChuiNull() AndAlso Chui <> 0 Then
                    Return False
                ElseIf Not IsforfeitNull() AndAlso forfeit Then
                    Return False
                ElseIf Not IsStatusTextNull() AndAlso Not String.IsNullOrEmpty(StatusText) Then
                    Return False
                Else
                    Return True
                End If
            End Get
        End Property
        
        Public Sub Copy(ByVal rhs As ScoreRow)
            For i As Integer = 0 To rhs.ItemArray.Length - 1
                Me(i) = rhs(i)
            Next
        End Sub
        
        Public Sub Copy(ByVal rhs As JudoTimer.Messaging.Score)
            PlayerID = rhs.PlayerID
            Name = rhs.Name
            Yuko = rhs.Yuko
            WazaAri = rhs.WazaAri
            Ippon = rhs.Ippon
            Ippon2 = rhs.Ippon2
            Ippon3 = rhs.Ippon3
            Shido = rhs.Shido
            Chui = rhs.Chui
            StatusText = rhs.StatusText
            forfeit = rhs.forfeit
            Status = rhs.Status
            Points = rhs.Points
            Advantage = rhs.Advantage
        End Sub
        
        Public Sub Reset()
            Yuko = 0
            WazaAri = 0
            Ippon = 0
            Ippon2 = 0
            Ippon3 = 0
            Shido = 0
            Chui = 0
            Points = 0
            Advantage = 0
            StatusText = ""
            forfeit = False
            Status = JudoTimer.Messaging.Score.eStatus.Blank
        End Sub
        
        Public Property Status() As JudoTimer.Messaging.Score.eStatus
            Get
                Dim result As JudoTimer.Messaging.Score.eStatus
                If IsStatusRawNull() Then
                    result = JudoTimer.Messaging.Score.eStatus.Blank
                ElseIf [Enum].IsDefined(GetType(JudoTimer.Messaging.Score.eStatus), StatusRaw) Then
                    result = CType([Enum].Parse(GetType(JudoTimer.Messaging.Score.eStatus), StatusRaw), JudoTimer.Messaging.Score.eStatus)
                End If
                Return result
            End Get
            Set(ByVal value As JudoTimer.Messaging.Score.eStatus)
                StatusRaw = value.ToString()
            End Set
        End Property
        
        Private ReadOnly Property IsDirectWin() As Boolean
            Get
                Select Case Status
                    Case JudoTimer.Messaging.Score.eStatus.FusenGachi
                        Return True
                    Case JudoTimer.Messaging.Score.eStatus.HansokuGachi
                        Return True
                    Case JudoTimer.Messaging.Score.eStatus.KikenGachi
                        Return True
                    Case JudoTimer.Messaging.Score.eStatus.YuseiGachi
                        Return True
                    Case Else
                        Return False
                End Select
            End Get
        End Property
        
        Private ReadOnly Property IsDirectLoss() As Boolean
            Get
                Select Case Status
                    Case JudoTimer.Messaging.Score.eStatus.HansokuMakeDirect
                        Return True
                    Case JudoTimer.Messaging.Score.eStatus.InjuredWithdrawn
                        Return True
                    Case JudoTimer.Messaging.Score.eStatus.DisqualifiedDueToPreviousHansokuMake
                        Return True
                    Case Else
                        Return False
                End Select
            End Get
        End Property
        
        Public Function GetXML() As String
            Dim sb As New System.Text.StringBuilder()
            sb.AppendLine("<Score>")
            sb.AppendLine(String.Format("<PlayerID>{0}</PlayerID>", PlayerID))
            If Not IsNameNull() Then
                sb.AppendLine(String.Format("<Name>{0}</Name>", System.Security.SecurityElement.Escape(Name)))
            End If
            If Not IsStatusRawNull() Then
                sb.AppendLine(String.Format("<Status>{0}</Status>", StatusRaw))
            End If
            If Not IsStatusTextNull() Then
                sb.AppendLine(String.Format("<StatusText>{0}</StatusText>", System.Security.SecurityElement.Escape(StatusText)))
            End If
            sb.AppendLine(String.Format("<Yuko>{0}</Yuko>", Yuko))
            sb.AppendLine(String.Format("<WazaAri>{0}</WazaAri>", WazaAri))
            sb.AppendLine(String.Format("<Ipon>{0}</Ipon>", Ippon))
            If Not IsIppon2Null() Then
                sb.AppendLine(String.Format("<Ippon2>{0}</Ippon2>", Ippon2))
            End If
            If Not IsIppon3Null() Then
                sb.AppendLine(String.Format("<Ippon3>{0}</Ippon3>", Ippon3))
            End If
            sb.AppendLine(String.Format("<Shido>{0}</Shido>", Shido.ToString()))
            If Not IsChuiNull() Then
                sb.AppendLine(String.Format("<Chui>{0}</Chui>", Chui))
            End If
            sb.AppendLine(String.Format("<forfeit>{0}</forfeit>", forfeit.ToString()))
            sb.AppendLine("</Score>")
            Return sb.ToString()
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TournamentInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableTournamentInfo As TournamentInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTournamentInfo = CType(Me.Table,TournamentInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Title() As String
            Get
                If Me.IsTitleNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTournamentInfo.TitleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTournamentInfo.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SubTitle() As String
            Get
                If Me.IsSubTitleNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTournamentInfo.SubTitleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTournamentInfo.SubTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property HostClub() As String
            Get
                If Me.IsHostClubNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTournamentInfo.HostClubColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTournamentInfo.HostClubColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property _Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTournamentInfo.DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'TournamentInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTournamentInfo.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Location() As String
            Get
                If Me.IsLocationNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTournamentInfo.LocationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTournamentInfo.LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Medic() As String
            Get
                If Me.IsMedicNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTournamentInfo.MedicColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTournamentInfo.MedicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SacntioningBody() As String
            Get
                If Me.IsSacntioningBodyNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTournamentInfo.SacntioningBodyColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTournamentInfo.SacntioningBodyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Rules() As String
            Get
                Try 
                    Return CType(Me(Me.tableTournamentInfo.RulesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rules' in table 'TournamentInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTournamentInfo.RulesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NumberOfMats() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTournamentInfo.NumberOfMatsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfMats' in table 'TournamentInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTournamentInfo.NumberOfMatsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.TitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTitleNull()
            Me(Me.tableTournamentInfo.TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSubTitleNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.SubTitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSubTitleNull()
            Me(Me.tableTournamentInfo.SubTitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsHostClubNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.HostClubColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetHostClubNull()
            Me(Me.tableTournamentInfo.HostClubColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub Set_DateNull()
            Me(Me.tableTournamentInfo.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLocationNull()
            Me(Me.tableTournamentInfo.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMedicNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.MedicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMedicNull()
            Me(Me.tableTournamentInfo.MedicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSacntioningBodyNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.SacntioningBodyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSacntioningBodyNull()
            Me(Me.tableTournamentInfo.SacntioningBodyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRulesNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.RulesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRulesNull()
            Me(Me.tableTournamentInfo.RulesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNumberOfMatsNull() As Boolean
            Return Me.IsNull(Me.tableTournamentInfo.NumberOfMatsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNumberOfMatsNull()
            Me(Me.tableTournamentInfo.NumberOfMatsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RefereesRow
        Inherits Global.System.Data.DataRow
        
        Private tableReferees As RefereesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReferees = CType(Me.Table,RefereesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableReferees.NameColumn),String)
            End Get
            Set
                Me(Me.tableReferees.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsHeadRef() As String
            Get
                Try 
                    Return CType(Me(Me.tableReferees.IsHeadRefColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsHeadRef' in table 'Referees' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReferees.IsHeadRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIsHeadRefNull() As Boolean
            Return Me.IsNull(Me.tableReferees.IsHeadRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIsHeadRefNull()
            Me(Me.tableReferees.IsHeadRefColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class AccidentReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableAccidentReport As AccidentReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAccidentReport = CType(Me.Table,AccidentReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAccidentReport.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'AccidentReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccidentReport.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FightID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAccidentReport.FightIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FightID' in table 'AccidentReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccidentReport.FightIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InjuredPlayerID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAccidentReport.InjuredPlayerIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InjuredPlayerID' in table 'AccidentReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccidentReport.InjuredPlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Medic() As String
            Get
                If Me.IsMedicNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAccidentReport.MedicColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAccidentReport.MedicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Referee() As String
            Get
                If Me.IsRefereeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAccidentReport.RefereeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAccidentReport.RefereeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Judge1() As String
            Get
                If Me.IsJudge1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAccidentReport.Judge1Column),String)
                End If
            End Get
            Set
                Me(Me.tableAccidentReport.Judge1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Judge2() As String
            Get
                If Me.IsJudge2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAccidentReport.Judge2Column),String)
                End If
            End Get
            Set
                Me(Me.tableAccidentReport.Judge2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAccidentReport.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAccidentReport.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TransportedToMedicalFacility() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAccidentReport.TransportedToMedicalFacilityColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransportedToMedicalFacility' in table 'AccidentRe"& _ 
                            "port' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAccidentReport.TransportedToMedicalFacilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MedicalFacility() As String
            Get
                If Me.IsMedicalFacilityNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAccidentReport.MedicalFacilityColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAccidentReport.MedicalFacilityColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
