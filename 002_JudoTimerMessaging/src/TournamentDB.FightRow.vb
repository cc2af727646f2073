' Adds XML reading and writing, side and loser helpers, and score-row access to the typed Fight
' rows, plus typed column accessors for Score rows. LoadFromXML fills a fight's columns from child
' elements. It turns each matching Score element into a new Score-table row through ConvertScore
' and caches it as player 1's or player 2's score. GetXML writes the columns back and appends
' those cached scores. Player1Score and Player2Score find or create the Score row keyed by fight
' ID and player ID, and SetScores writes through them, so a fight row must belong to a table
' inside a TournamentDB first.
Partial Public Class TournamentDB
    Inherits Global.System.Data.DataSet

    Partial Public Class FightRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Reads one fight element, matching each child by element name; unknown children are
        ''' ignored, and a missing child leaves its column as it was. MatNumber is set to 1 first,
        ''' so a fight without a MatNumber element still lands on mat 1, while a later MatNumber
        ''' element overwrites it. Children are handled in document order, so Player1ID and
        ''' Player2ID must come before any Score element for that score to be matched; GetXML writes
        ''' them in that order.
        ''' </summary>
        Public Sub LoadFromXML(ByVal MainNode As System.Xml.XmlNode)
            Me.MatNumber = 1
            For Each Node As System.Xml.XmlNode In MainNode.ChildNodes
                Dim name As String = Node.Name
                Select Case name
                    Case "ID"
                        ' ID, DivID and the player IDs are stored as the inner text, with entities
                        ' already decoded by the XML parser. This matches the escaping GetXML
                        ' applies to DivID and the player IDs.
                        Me.ID = Node.InnerText
                    Case "DivID"
                        Me.DivID = Node.InnerText
                    Case "Player1ID"
                        Me.Player1ID = Node.InnerText
                    Case "Player2ID"
                        Me.Player2ID = Node.InnerText
                    Case "Winner"
                        ' Winner is stored as given, with no check that it equals either player
                        ' ID; Loser treats any value other than Player1ID as a player 2 win.
                        Me.Winner = Node.InnerText
                    Case "WinnerToFight"
                        Me.WinnerToFight = Node.InnerText
                    Case "LoserToFight"
                        Me.LoserToFight = Node.InnerText
                    Case "Index"
                        ' Empty text keeps the current value instead of failing. Non-numeric text
                        ' makes Integer.Parse throw FormatException, and values outside the Int32
                        ' range throw OverflowException; either one leaves the columns read so far
                        ' already set on the row.
                        If Not String.IsNullOrEmpty(Node.InnerText) Then
                            Index = Integer.Parse(Node.InnerText)
                        End If
                    Case "MatchNum"
                        If Not String.IsNullOrEmpty(Node.InnerText) Then
                            MatchNum = Integer.Parse(Node.InnerText)
                        End If
                    Case "Round"
                        If Not String.IsNullOrEmpty(Node.InnerText) Then
                            Round = Integer.Parse(Node.InnerText)
                        End If
                    Case "MatNumber"
                        If Not String.IsNullOrEmpty(Node.InnerText) Then
                            ' Overrides the default of 1 set at the top; an empty MatNumber
                            ' element keeps mat 1.
                            MatNumber = Integer.Parse(Node.InnerText)
                        End If
                    Case "SwapSides"
                        If Not String.IsNullOrEmpty(Node.InnerText) Then
                            ' Boolean.Parse accepts True or False in any case with surrounding
                            ' spaces, which covers the True/False text GetXML writes; anything
                            ' else, such as 1 or yes, throws FormatException.
                            SwapSides = Boolean.Parse(Node.InnerText)
                        End If
                    Case "TieBreaker"
                        If Not String.IsNullOrEmpty(Node.InnerText) Then
                            TieBreaker = Boolean.Parse(Node.InnerText)
                        End If
                    Case "NeedTieBreakerIfPlayerNWins"
                        If Not String.IsNullOrEmpty(Node.InnerText) Then
                            ' The column is a Short, so text outside -32768 to 32767 throws
                            ' OverflowException here.
                            NeedTieBreakerIfPlayerNWins = Short.Parse(Node.InnerText)
                        End If
                    Case "Score"
                        ' The Score element is parsed into a Score object and kept only if its
                        ' PlayerID equals one of the two player IDs read so far; a score for
                        ' neither player is dropped and adds no row. Each kept score becomes a new
                        ' Score-table row through ConvertScore and replaces the cached row for
                        ' that side.
                        Dim nodeScore As New Score(Node)
                        If nodeScore.PlayerID = Me.Player1ID Then
                            Me.mPlayer1Score = ConvertScore(nodeScore)
                        End If
                        If nodeScore.PlayerID = Me.Player2ID Then
                            Me.mPlayer2Score = ConvertScore(nodeScore)
                        End If
                End Select
            Next
        End Sub
        ''' <summary>
        ''' Builds one Fight element as indented text. ID, DivID and both player IDs are always
        ''' written, and every other column is written only when it is not null. On reading back,
        ''' LoadFromXML leaves those unwritten columns untouched, except MatNumber, which it
        ''' defaults to 1. Booleans come out as True or False, the form Boolean.Parse reads back.
        ''' </summary>
        Public Function GetXML() As String
            Dim SB As New System.Text.StringBuilder
            SB.AppendLine("<Fight>")
            SB.AppendLine(String.Format("   <ID>{0}</ID>", Me.ID))
            ' SecurityElement.Escape turns &, <, >, quote and apostrophe into entities, so those
            ' characters in DivID, the player IDs and Winner come back intact through InnerText;
            ' ID, WinnerToFight and LoserToFight are written as they stand.
            SB.AppendLine(String.Format("   <DivID>{0}</DivID>", System.Security.SecurityElement.Escape(Me.DivID)))
            SB.AppendLine(String.Format("   <Player1ID>{0}</Player1ID>", System.Security.SecurityElement.Escape(Me.Player1ID)))
            SB.AppendLine(String.Format("   <Player2ID>{0}</Player2ID>", System.Security.SecurityElement.Escape(Me.Player2ID)))
            ' A fight with no result yet has a null Winner and so serializes without a Winner
            ' element.
            If Not Me.IsWinnerNull Then SB.AppendLine(String.Format("   <Winner>{0}</Winner>", System.Security.SecurityElement.Escape(Me.Winner)))
            If Not Me.IsWinnerToFightNull Then SB.AppendLine(String.Format("   <WinnerToFight>{0}</WinnerToFight>", Me.WinnerToFight))
            If Not Me.IsLoserToFightNull Then SB.AppendLine(String.Format("   <LoserToFight>{0}</LoserToFight>", Me.LoserToFight))
            If Not Me.IsIndexNull Then SB.AppendLine(String.Format("   <Index>{0}</Index>", Me.Index))
            If Not Me.IsMatchNumNull Then SB.AppendLine(String.Format("   <MatchNum>{0}</MatchNum>", Me.MatchNum))
            If Not Me.IsRoundNull Then SB.AppendLine(String.Format("   <Round>{0}</Round>", Me.Round))
            If Not Me.IsMatNumberNull Then SB.AppendLine(String.Format("   <MatNumber>{0}</MatNumber>", Me.MatNumber))
            If Not Me.IsSwapSidesNull Then SB.AppendLine(String.Format("   <SwapSides>{0}</SwapSides>", Me.SwapSides))
            If Not Me.IsTieBreakerNull Then SB.AppendLine(String.Format("   <TieBreaker>{0}</TieBreaker>", Me.TieBreaker))
            If Not Me.IsNeedTieBreakerIfPlayerNWinsNull Then SB.AppendLine(String.Format("   <NeedTieBreakerIfPlayerNWins>{0}</NeedTieBreakerIfPlayerNWins>", Me.NeedTieBreakerIfPlayerNWins))
            ' The cached fields are tested rather than the Player1Score property, because the
            ' property would find or create a Score row, so only scores already loaded or touched
            ' are written. A cached row with an empty PlayerID is skipped. Once the field is set,
            ' Player1Score just returns it, and its GetXML supplies the Score element.
            If mPlayer1Score IsNot Nothing AndAlso Me.mPlayer1Score.PlayerID <> "" Then SB.AppendLine(Me.Player1Score.GetXML())
            If mPlayer2Score IsNot Nothing AndAlso Me.mPlayer2Score.PlayerID <> "" Then SB.AppendLine(Me.Player2Score.GetXML())
            SB.AppendLine("</Fight>")
            Return SB.ToString
        End Function

        ''' <summary>
        ''' ErrorLevel, ErrorMessage and Status live in fields, not table columns, so GetXML does
        ''' not write them, LoadFromXML does not set them, and they are not part of the DataSet's
        ''' data.
        ''' </summary>
        Public Property ErrorLevel() As Common.eErrorLevel
            Get
                Return Me.mErrorLevel
            End Get
            Set(ByVal value As Common.eErrorLevel)
                Me.mErrorLevel = value
            End Set
        End Property
        Public Property ErrorMessage() As String
            Get
                Return Me.mErrorMessage
            End Get
            Set(ByVal value As String)
                Me.mErrorMessage = value
            End Set
        End Property

#Region " Status "
        ''' <summary>
        ''' Members carry no explicit values, so Normal is 0 and Need_TieBreaker is 6; reordering or
        ''' inserting members changes which member any stored or compared integer form maps to.
        ''' </summary>
        Enum eStatus
            Normal
            OnTheMat
            OnDeck
            InTheHole
            Done
            Unnecessary
            Need_TieBreaker
        End Enum
        ''' <summary>
        ''' Plain getter and setter over a field; nothing in this class updates it when Winner or
        ''' the scores change.
        ''' </summary>
        Public Property Status() As eStatus
            Get
                Return Me.mStatus
            End Get
            Set(ByVal value As eStatus)
                Me.mStatus = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Gives the player shown on the left: player 1 unless SwapSides is explicitly True.
        ''' IsSwapSidesNull is checked first, so an unset column counts as not swapped without
        ''' reading the column. For example, Player1ID P7, Player2ID P9 and SwapSides True give left
        ''' P9; null or False give left P7.
        ''' </summary>
        Public ReadOnly Property LeftPlayerID() As String
            Get
                If Not Me.IsSwapSidesNull AndAlso Me.SwapSides Then
                    Return Me.Player2ID
                Else
                    Return Me.Player1ID
                End If
            End Get
        End Property
        ''' <summary>
        ''' Uses the same test as LeftPlayerID with the players reversed, so the two always return
        ''' different slots; with SwapSides True the example above gives right P7.
        ''' </summary>
        Public ReadOnly Property RightPlayerID() As String
            Get
                If Not Me.IsSwapSidesNull AndAlso Me.SwapSides Then
                    Return Me.Player1ID
                Else
                    Return Me.Player2ID
                End If
            End Get
        End Property
        ''' <summary>
        ''' Returns an empty string when no winner is recorded, whether null or empty. Otherwise
        ''' only a Winner equal to Player1ID yields Player2ID, and any other value, including one
        ''' matching neither player, yields Player1ID. With players P7 and P9, Winner P9 gives P7
        ''' and Winner P7 gives P9.
        ''' </summary>
        Public ReadOnly Property Loser() As String
            Get
                If Me.IsWinnerNull OrElse Me.Winner = "" Then
                    Return ""
                ElseIf Me.Winner = Me.Player1ID Then
                    Return Me.Player2ID
                Else
                    Return Me.Player1ID
                End If
            End Get
        End Property
        ''' <summary>
        ''' On first read, looks up the Score row for this fight's ID and Player1ID. If none exists,
        ''' creates one with just FightID and PlayerID set, adds it to the Score table and caches
        ''' it. Later reads return the cached row without searching again, so changing Player1ID
        ''' afterwards does not move the score. The row's table must belong to a TournamentDB for
        ''' the DataSet cast and the Score table access to work.
        ''' </summary>
        Public ReadOnly Property Player1Score() As ScoreRow
            Get
                If Me.mPlayer1Score Is Nothing Then
                    Dim scoreTable As ScoreDataTable = CType(Me.Table.DataSet, TournamentDB).Score
                    Me.mPlayer1Score = scoreTable.FindByFightIDPlayerID(Me.ID, Me.Player1ID)
                    If Me.mPlayer1Score Is Nothing Then
                        Me.mPlayer1Score = scoreTable.NewScoreRow
                        Me.mPlayer1Score.FightID = Me.ID
                        Me.mPlayer1Score.PlayerID = Me.Player1ID
                        ' Added straight away so that a later FindByFightIDPlayerID for the same
                        ' fight and player returns this row rather than another one being made.
                        scoreTable.AddScoreRow(Me.mPlayer1Score)
                    End If
                End If
                Return Me.mPlayer1Score
            End Get
        End Property
        ''' <summary>
        ''' Same find-or-create and caching as Player1Score, keyed on Player2ID and using its own
        ''' cached field.
        ''' </summary>
        Public ReadOnly Property Player2Score() As ScoreRow
            Get
                If Me.mPlayer2Score Is Nothing Then
                    Dim scoreTable As ScoreDataTable = CType(Me.Table.DataSet, TournamentDB).Score
                    Me.mPlayer2Score = scoreTable.FindByFightIDPlayerID(Me.ID, Me.Player2ID)
                    If Me.mPlayer2Score Is Nothing Then
                        Me.mPlayer2Score = scoreTable.NewScoreRow
                        Me.mPlayer2Score.FightID = Me.ID
                        Me.mPlayer2Score.PlayerID = Me.Player2ID
                        scoreTable.AddScoreRow(Me.mPlayer2Score)
                    End If
                End If
                Return Me.mPlayer2Score
            End Get
        End Property
        ''' <summary>
        ''' Copies a parsed Score into a brand-new Score-table row for this fight, taking FightID
        ''' from this row rather than from the Score. It never searches for an existing row with the
        ''' same fight and player, and it adds the row before returning it, so each call grows the
        ''' table by one. Chui, Ippon2, Ippon3 and TsukiAri are not copied and keep whatever the new
        ''' row starts with.
        ''' </summary>
        Public Function ConvertScore(ByVal mscore As Score) As ScoreRow
            Dim ScoreTable As ScoreDataTable = CType(Me.Table.DataSet, TournamentDB).Score
            Dim newRow As ScoreRow = ScoreTable.NewScoreRow
            newRow.FightID = Me.ID
            newRow.PlayerID = mscore.PlayerID
            newRow.Ippon = mscore.Ippon
            newRow.Name = mscore.Name
            newRow.Shido = mscore.Shido
            ' The status enum is stored as its member name text rather than its number, so
            ' StatusRaw reads back as a name.
            newRow.StatusRaw = mscore.Status.ToString
            newRow.StatusText = mscore.StatusText
            newRow.WazaAri = mscore.WazaAri
            newRow.Yuko = mscore.Yuko
            newRow.forfeit = mscore.forfeit
            newRow.Advantage = mscore.Advantage
            newRow.Points = mscore.Points
            ScoreTable.AddScoreRow(newRow)
            Return newRow
        End Function

        ''' <summary>
        ''' Writes each Score into this fight's score rows through Player1Score and Player2Score, so
        ''' the rows are found or created first; player 1 is written before player 2.
        ''' </summary>
        Public Sub SetScores(ByVal p1Score As Score, ByVal p2Score As Score)
            Me.Player1Score.Copy(p1Score)
            Me.Player2Score.Copy(p2Score)
        End Sub
        ''' <summary>
        ''' Status-only overload: wraps each status in a new Score built from it, then copies it as
        ''' the other overload does.
        ''' </summary>
        Public Sub SetScores(ByVal p1Score As Score.eStatus, ByVal p2Score As Score.eStatus)
            Me.Player1Score.Copy(New Score(p1Score))
            Me.Player2Score.Copy(New Score(p2Score))
        End Sub
    End Class

    Partial Public Class ScoreRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Rows are built by the table through a DataRowBuilder rather than by callers, hence
        ''' Friend. The owning table is cached as a ScoreDataTable so that every accessor below can
        ''' reach its column objects without casting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableScore = CType(Me.Table, ScoreDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property FightID() As String
            Get
                ' FightID and PlayerID are the pair that Player1Score and Player2Score search on
                ' and set on a new row. Neither getter checks for DBNull, so a null value surfaces
                ' as an InvalidCastException from the cast rather than as a StrongTypingException.
                Return CType(Me(Me.tableScore.FightIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableScore.FightIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property PlayerID() As String
            Get
                Return CType(Me(Me.tableScore.PlayerIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableScore.PlayerIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property StatusRaw() As String
            Get
                Try
                    ' Holds the status name written by ConvertScore. A DBNull column fails the
                    ' cast and is rethrown as StrongTypingException, so test IsStatusRawNull first
                    ' when the column may be unset.
                    Return CType(Me(Me.tableScore.StatusRawColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusRaw' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableScore.StatusRawColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property StatusText() As String
            Get
                ' Unlike the throwing getters, a null column reads as an empty string, so callers
                ' need no null check.
                If Me.IsStatusTextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableScore.StatusTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableScore.StatusTextColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Name() As String
            Get
                ' A null column reads as Nothing, not as the empty string StatusText gives. VB's =
                ' operator treats the two alike, but calling a member such as Length on the result
                ' throws.
                If Me.IsNameNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableScore.NameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableScore.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Yuko() As Integer
            Get
                Try
                    ' Score counts such as this one are read by casting the stored value, and a
                    ' DBNull column throws StrongTypingException. Rows from NewScoreRow that never
                    ' had the column set can therefore throw here if the column starts as DBNull.
                    Return CType(Me(Me.tableScore.YukoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Yuko' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.YukoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property WazaAri() As Integer
            Get
                Try
                    Return CType(Me(Me.tableScore.WazaAriColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WazaAri' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.WazaAriColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Ippon() As Integer
            Get
                Try
                    Return CType(Me(Me.tableScore.IpponColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ippon' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.IpponColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Shido() As Integer
            Get
                Try
                    Return CType(Me(Me.tableScore.ShidoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Shido' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.ShidoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property forfeit() As Boolean
            Get
                Try
                    ' Boolean flag copied from the Score's forfeit value by ConvertScore; reading
                    ' it while it is DBNull throws, as the integer getters do.
                    Return CType(Me(Me.tableScore.forfeitColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'forfeit' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableScore.forfeitColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Points() As Integer
            Get
                Try
                    ' Points and Advantage are copied by ConvertScore, so rows made there hold the
                    ' source values; the find-or-create score properties do not set them.
                    Return CType(Me(Me.tableScore.PointsColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Points' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.PointsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Advantage() As Integer
            Get
                Try
                    Return CType(Me(Me.tableScore.AdvantageColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advantage' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.AdvantageColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Chui() As Integer
            Get
                Try
                    ' Chui, Ippon2, Ippon3 and TsukiAri are never set by ConvertScore or by the
                    ' find-or-create properties, so rows made there hold only what the column
                    ' starts with, and DBNull makes these getters throw.
                    Return CType(Me(Me.tableScore.ChuiColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Chui' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.ChuiColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Ippon2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableScore.Ippon2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ippon2' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.Ippon2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Ippon3() As Integer
            Get
                Try
                    Return CType(Me(Me.tableScore.Ippon3Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ippon3' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.Ippon3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property TsukiAri() As Integer
            Get
                Try
                    Return CType(Me(Me.tableScore.TsukiAriColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TsukiAri' in table 'Score' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableScore.TsukiAriColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property FightRow() As FightRow
            Get
                ' Navigates the Fight_Score relation to the owning fight row, and GetParentRow
                ' returns Nothing when no fight row matches this row's key columns. The setter
                ' goes through SetParentRow, which copies the parent's key values into this row's
                ' related columns.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Fight_Score")), FightRow)
            End Get
            Set(ByVal value As FightRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("Fight_Score"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsStatusRawNull() As Boolean
            ' Call this before reading StatusRaw to avoid the StrongTypingException its getter
            ' raises on DBNull.
            Return Me.IsNull(Me.tableScore.StatusRawColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetStatusRawNull()
            ' Convert.DBNull is DBNull.Value, the marker the IsNull checks look for; after this,
            ' reading StatusRaw throws until a value is set again.
            Me(Me.tableScore.StatusRawColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsStatusTextNull() As Boolean
            ' StatusText already reads a null column as an empty string, so this check is the way
            ' to tell null apart from a stored empty string.
            Return Me.IsNull(Me.tableScore.StatusTextColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetStatusTextNull()
            Me(Me.tableScore.StatusTextColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableScore.NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetNameNull()
            Me(Me.tableScore.NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsYukoNull() As Boolean
            ' Yuko through Points each have a check-and-clear pair like this one; clearing a value
            ' makes its getter throw until a number is stored again.
            Return Me.IsNull(Me.tableScore.YukoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetYukoNull()
            Me(Me.tableScore.YukoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsWazaAriNull() As Boolean
            Return Me.IsNull(Me.tableScore.WazaAriColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetWazaAriNull()
            Me(Me.tableScore.WazaAriColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsIpponNull() As Boolean
            Return Me.IsNull(Me.tableScore.IpponColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetIpponNull()
            Me(Me.tableScore.IpponColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsShidoNull() As Boolean
            Return Me.IsNull(Me.tableScore.ShidoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetShidoNull()
            Me(Me.tableScore.ShidoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsforfeitNull() As Boolean
            Return Me.IsNull(Me.tableScore.forfeitColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetforfeitNull()
            Me(Me.tableScore.forfeitColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsPointsNull() As Boolean
            ' Test this before reading Points on rows from Player1Score or Player2Score, which
            ' never set it.
            Return Me.IsNull(Me.tableScore.PointsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetPointsNull()
            Me(Me.tableScore.PointsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

End Class
