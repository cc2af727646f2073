Option Strict Off
Option Explicit On

Partial Public Class TournamentDB
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CompetitorDivisionLinkRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PlayerID() As String
            Get
                Return CType(Me(Me.tableCompetitorDivisionLink.PlayerIDColumn),String)
            End Get
            Set
                Me(Me.tableCompetitorDivisionLink.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SortNum() As Integer
            Get
                Return CType(Me(Me.tableCompetitorDivisionLink.SortNumColumn),Integer)
            End Get
            Set
                Me(Me.tableCompetitorDivisionLink.SortNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CompetitorRow() As CompetitorRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Competitor_CompetitorDivisionLink")),CompetitorRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Competitor_CompetitorDivisionLink"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DivisionRow() As DivisionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Division_CompetitorDivisionLink")),DivisionRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Division_CompetitorDivisionLink"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class FightRow
        Inherits Global.System.Data.DataRow
        
        Private tableFight As FightDataTable
        
        Private mPlayer1Score As ScoreRow
        
        Private mPlayer2Score As ScoreRow
        
        Private mErrorLevel As Common.eErrorLevel
        
        Private mErrorMessage As String
        
        Private mStatus As eStatus
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFight = CType(Me.Table,FightDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableFight.IDColumn),String)
            End Get
            Set
                Me(Me.tableFight.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DivID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFight.DivIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DivID' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.DivIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Player1ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFight.Player1IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player1ID' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.Player1IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Player2ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFight.Player2IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Player2ID' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.Player2IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SwapSides() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableFight.SwapSidesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SwapSides' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.SwapSidesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Winner() As String
            Get
                If Me.IsWinnerNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFight.WinnerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFight.WinnerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property WinnerToFight() As String
            Get
                If Me.IsWinnerToFightNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFight.WinnerToFightColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFight.WinnerToFightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LoserToFight() As String
            Get
                If Me.IsLoserToFightNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFight.LoserToFightColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFight.LoserToFightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Index() As Integer
            Get
                If Me.IsIndexNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableFight.IndexColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableFight.IndexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MatchNum() As Integer
            Get
                If Me.IsMatchNumNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableFight.MatchNumColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableFight.MatchNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Round() As Integer
            Get
                If Me.IsRoundNull Then
                    Return 1
                Else
                    Return CType(Me(Me.tableFight.RoundColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableFight.RoundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MatNumber() As Integer
            Get
                If Me.IsMatNumberNull Then
                    Return 1
                Else
                    Return CType(Me(Me.tableFight.MatNumberColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableFight.MatNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TieBreaker() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableFight.TieBreakerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TieBreaker' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.TieBreakerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NeedTieBreakerIfPlayerNWins() As Short
            Get
                If Me.IsNeedTieBreakerIfPlayerNWinsNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableFight.NeedTieBreakerIfPlayerNWinsColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableFight.NeedTieBreakerIfPlayerNWinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Duration() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFight.DurationColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Duration' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.DurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OrderWithinDivision() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFight.OrderWithinDivisionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderWithinDivision' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.OrderWithinDivisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OrderWithinTournament() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFight.OrderWithinTournamentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderWithinTournament' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.OrderWithinTournamentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BracketData() As String
            Get
                Try 
                    Return CType(Me(Me.tableFight.BracketDataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BracketData' in table 'Fight' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFight.BracketDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ChildDivisionID() As String
            Get
                If Me.IsChildDivisionIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFight.ChildDivisionIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFight.ChildDivisionIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DivisionRow() As DivisionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Division_Fight")),DivisionRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Division_Fight"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDivIDNull() As Boolean
            Return Me.IsNull(Me.tableFight.DivIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDivIDNull()
            Me(Me.tableFight.DivIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPlayer1IDNull() As Boolean
            Return Me.IsNull(Me.tableFight.Player1IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPlayer1IDNull()
            Me(Me.tableFight.Player1IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPlayer2IDNull() As Boolean
            Return Me.IsNull(Me.tableFight.Player2IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPlayer2IDNull()
            Me(Me.tableFight.Player2IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSwapSidesNull() As Boolean
            Return Me.IsNull(Me.tableFight.SwapSidesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSwapSidesNull()
            Me(Me.tableFight.SwapSidesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsWinnerNull() As Boolean
            Return Me.IsNull(Me.tableFight.WinnerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetWinnerNull()
            Me(Me.tableFight.WinnerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsWinnerToFightNull() As Boolean
            Return Me.IsNull(Me.tableFight.WinnerToFightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetWinnerToFightNull()
            Me(Me.tableFight.WinnerToFightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLoserToFightNull() As Boolean
            Return Me.IsNull(Me.tableFight.LoserToFightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLoserToFightNull()
            Me(Me.tableFight.LoserToFightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIndexNull() As Boolean
            Return Me.IsNull(Me.tableFight.IndexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIndexNull()
            Me(Me.tableFight.IndexColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMatchNumNull() As Boolean
            Return Me.IsNull(Me.tableFight.MatchNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMatchNumNull()
            Me(Me.tableFight.MatchNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRoundNull() As Boolean
            Return Me.IsNull(Me.tableFight.RoundColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRoundNull()
            Me(Me.tableFight.RoundColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMatNumberNull() As Boolean
            Return Me.IsNull(Me.tableFight.MatNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMatNumberNull()
            Me(Me.tableFight.MatNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTieBreakerNull() As Boolean
            Return Me.IsNull(Me.tableFight.TieBreakerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTieBreakerNull()
            Me(Me.tableFight.TieBreakerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNeedTieBreakerIfPlayerNWinsNull() As Boolean
            Return Me.IsNull(Me.tableFight.NeedTieBreakerIfPlayerNWinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNeedTieBreakerIfPlayerNWinsNull()
            Me(Me.tableFight.NeedTieBreakerIfPlayerNWinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDurationNull() As Boolean
            Return Me.IsNull(Me.tableFight.DurationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDurationNull()
            Me(Me.tableFight.DurationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOrderWithinDivisionNull() As Boolean
            Return Me.IsNull(Me.tableFight.OrderWithinDivisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOrderWithinDivisionNull()
            Me(Me.tableFight.OrderWithinDivisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOrderWithinTournamentNull() As Boolean
            Return Me.IsNull(Me.tableFight.OrderWithinTournamentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOrderWithinTournamentNull()
            Me(Me.tableFight.OrderWithinTournamentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBracketDataNull() As Boolean
            Return Me.IsNull(Me.tableFight.BracketDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBracketDataNull()
            Me(Me.tableFight.BracketDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsChildDivisionIDNull() As Boolean
            Return Me.IsNull(Me.tableFight.ChildDivisionIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetChildDivisionIDNull()
            Me(Me.tableFight.ChildDivisionIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetScoreRows() As ScoreRow()
            If (Me.Table.ChildRelations("Fight_Score") Is Nothing) Then
                Return New ScoreRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Fight_Score")),ScoreRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetAccidentReportRows() As AccidentReportRow()
            If (Me.Table.ChildRelations("Fight_AccidentReport") Is Nothing) Then
                Return New AccidentReportRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Fight_AccidentReport")),AccidentReportRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetDivisionRows() As DivisionRow()
            If (Me.Table.ChildRelations("Fight_ChildDivision") Is Nothing) Then
                Return New DivisionRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Fight_ChildDivision")),DivisionRow())
            End If
        End Function
    End Class
    
End Class
