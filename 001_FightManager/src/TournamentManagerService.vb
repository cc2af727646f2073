Imports System.Timers
Imports JudoTimer.Messaging
Imports System.ServiceModel
Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Each call gets a new service instance (PerCall), so the client registry and the lock are Shared
''' fields. Reentrant allows calls back to clients while an operation is still running.
''' </summary>
<ServiceBehavior(ConcurrencyMode:=ConcurrencyMode.Reentrant, _
                 InstanceContextMode:=InstanceContextMode.PerCall, _
                 AddressFilterMode:=AddressFilterMode.Any)> _
Public Class TournamentManagerService
    Implements ITournamentManager

    Private Delegate Sub BeginFightDelegate(ByVal id As String)

    ''' <summary>
    ''' Holds the duplex callback channels, keyed by client ID. InitializeClient fills it. The
    ''' broadcast helpers read it. RemoveClient drops an entry when a callback throws or when
    ''' TerminateClient is called.
    ''' </summary>
    Private Shared sClients As New ConcurrentDictionary(Of String, ITournamentManagerCallbacks)
    ''' <summary>
    ''' Serializes EndFight and GetFight, so a fight result is not applied while GetFight is
    ''' building a reply from the same fight data.
    ''' </summary>
    Private Shared sSyncLock As Object = New Object

    ''' <summary>
    ''' Fires every 30000 ms (30 s) after InitializeClient first starts it. Later Start calls only
    ''' keep the timer enabled; they do not restart the interval.
    ''' </summary>
    Private Shared WithEvents mHartbeatTimer As New System.Timers.Timer(30000)


    ''' <summary>
    ''' Keys returns a snapshot, so clients can be removed while this loop runs. Each ping gets its
    ''' own thread-pool item, so one slow or dead client does not hold up the others.
    ''' </summary>
    Private Shared Sub mHartbeatTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mHartbeatTimer.Elapsed
        For Each clientID In sClients.Keys
            ThreadPool.QueueUserWorkItem(AddressOf Hartbeat, clientID)
        Next
    End Sub


    ''' <summary>
    ''' GetID is called only as a liveness probe, and its return value is ignored. Any exception,
    ''' such as a faulted or timed-out channel, is audited and the client is removed. A client
    ''' already removed fails TryGetValue and is skipped.
    ''' </summary>
    Private Shared Sub Hartbeat(ByVal obj As Object)
        Dim ClientID As String = obj
        Dim cb As ITournamentManagerCallbacks = Nothing
        Try
            If sClients.TryGetValue(ClientID, cb) Then
                cb.GetID()
            End If
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(New Exception("Client heartbeat failed - removing client", ex))
            RemoveClient(ClientID)
        End Try
    End Sub

    ''' <summary>
    ''' Marshals the fight start onto sMainForm's UI thread. BeginInvoke does not wait, so the
    ''' remote caller is not blocked by UI work.
    ''' </summary>
    Public Sub BeginFight(ByVal id As String) Implements ITournamentManager.BeginFight
        If sMainForm.InvokeRequired Then
            sMainForm.BeginInvoke(New BeginFightDelegate(AddressOf sManager.BeginFight), id)
        Else
            sManager.BeginFight(id)
        End If
    End Sub

    ''' <summary>
    ''' Each score XML string is parsed into its own XmlDocument before the lock is taken, and the
    ''' first child node goes to the Score constructor. Malformed XML throws from LoadXml back to
    ''' the caller, and no fight is ended.
    ''' </summary>
    Public Sub EndFight(ByVal fight As String, ByVal Player1ScoreXML As String, ByVal Player2ScoreXML As String) Implements ITournamentManager.EndFight
        Dim doc As New System.Xml.XmlDocument()
        doc.LoadXml(Player1ScoreXML)
        Dim Player1Score As New JudoTimer.Messaging.Score(doc.ChildNodes(0))
        doc = New System.Xml.XmlDocument()
        doc.LoadXml(Player2ScoreXML)
        Dim Player2Score As New JudoTimer.Messaging.Score(doc.ChildNodes(0))
        Dim sw As Stopwatch = Stopwatch.StartNew
        ' Unlike BeginFight, this uses Invoke, which waits for the UI thread while still holding
        ' sSyncLock. The result is fully applied before GetFight can run, and the measured time
        ' includes that wait.
        SyncLock sSyncLock
            If sMainForm.InvokeRequired Then
                sMainForm.Invoke(New EndFightDelegate(AddressOf sManager.EndFight), fight, Player1Score, Player2Score)
            Else
                sManager.EndFight(fight, Player1Score, Player2Score)
            End If
        End SyncLock
        sw.Stop()
        Debugger.Log(0, "Info", String.Format("Time to handle EndFight: {0} ms", sw.ElapsedMilliseconds))
    End Sub

    Private Delegate Sub EndFightDelegate(ByVal fight As String, ByVal Player1Score As JudoTimer.Messaging.Score, ByVal Player2Score As JudoTimer.Messaging.Score)

    Public Event GetFightEvent(ByRef f As JudoTimer.Messaging.Fight, ByVal MatNum As Integer, ByVal depth As JudoTimer.Messaging.Common.FightQueuePosition)

    ''' <summary>
    ''' Depth 0 looks up the fight on the mat, 1 the fight on deck and 2 the fight in the hole for
    ''' matNumber. Depth -1 only queues an on-the-mat refresh for every client and returns the
    ''' placeholder fight, as does any other value.
    ''' </summary>
    Public Function GetFight(ByVal matNumber As Integer, ByVal depth As JudoTimer.Messaging.Common.FightQueuePosition) As JudoTimer.Messaging.Fight Implements ITournamentManager.GetFight
        SyncLock sSyncLock
            Dim fightRow As TournamentDB.FightRow = Nothing
            Dim result As JudoTimer.Messaging.Fight
            Select Case CInt(depth)
                Case 0
                    fightRow = sManager.FindFight(sManager(matNumber))
                Case 1
                    fightRow = sManager.FindFight(sManager.OnDeckFightID(matNumber))
                Case 2
                    fightRow = sManager.FindFight(sManager.InTheHoleFightID(matNumber))
                Case -1
                    RaiseOnTheMatChanged()
            End Select
            result = New JudoTimer.Messaging.Fight()
            ' With no fight found, the caller still gets a non-null Fight: empty IDs, age 99 for
            ' both players, the default player names and scoring system 0.
            If fightRow Is Nothing Then
                result.ID = ""
                result.Player1ID = ""
                result.Player2ID = ""
                result.Player1Age = 99
                result.Player2Age = 99
                result.Player1Name = My.Resources.Player1
                result.Player2Name = My.Resources.Player2
                result.ScoreSystemNum = 0
            Else
                result.ID = fightRow.ID
                result.Player1ID = fightRow.LeftPlayerID
                result.Player2ID = fightRow.RightPlayerID
                result.Player1Age = sManager.GetPlayerAge(result.Player1ID)
                result.Player2Age = sManager.GetPlayerAge(result.Player2ID)
                result.Player1Name = sManager.GetPlayerName(result.Player1ID)
                result.Player2Name = sManager.GetPlayerName(result.Player2ID)
                result.ScoreSystemNum = fightRow.DivisionRow.ScoringSystem
                result.RulesName = fightRow.DivisionRow.Rules.Name
                ' A duration set on the division wins over the rules' match time. For example, a
                ' 4-minute division duration gives 240 seconds. If neither is set, MatchDuration
                ' keeps its default.
                If Not fightRow.DivisionRow.IsMatchDurationNull() Then
                    result.MatchDuration = fightRow.DivisionRow.MatchDuration.TotalSeconds
                ElseIf fightRow.DivisionRow.Rules IsNot Nothing Then
                    result.MatchDuration = fightRow.DivisionRow.Rules.MatchTime.TotalSeconds
                End If
                result.DivisionName = fightRow.DivisionRow.Description
            End If
            Return result
        End SyncLock
    End Function

    ''' <summary>
    ''' Errors from the server-side handlers are audited and swallowed, so they are not returned to
    ''' the client that reported the change.
    ''' </summary>
    Public Sub OnTournamentDBRowChange(ByVal e As JudoTimer.Messaging.DBRowChangeEventArgs) Implements ITournamentManager.OnTournamentDBRowChange
        Try
            sManager.RaiseDBRowChangedOnServer(e)
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Stores the caller's callback channel. Registering an existing ID replaces its earlier
    ''' channel. Exceptions are swallowed with no audit, so a failed registration is silent.
    ''' </summary>
    Public Sub InitializeClient(ByVal clientID As String) Implements ITournamentManager.InitializeClient
        Try
            Dim cb As ITournamentManagerCallbacks = OperationContext.Current.GetCallbackChannel(Of ITournamentManagerCallbacks)
            sClients(clientID) = cb
            mHartbeatTimer.Start()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The message is shown locally through the UI thread; the colour is not passed there. Text and
    ''' colour are then queued for each registered client separately.
    ''' </summary>
    Public Sub SendMessage(ByVal msg As String, ByVal TextColor As System.Drawing.Color) Implements ITournamentManager.SendMessage
        If sMainForm.InvokeRequired Then
            sMainForm.BeginInvoke(New Action(Of MessageEventArgs)(AddressOf sManager.RaiseMessageEvent), New MessageEventArgs(msg))
        Else
            sManager.RaiseMessageEvent(New MessageEventArgs(msg))
        End If
        For Each c As String In sClients.Keys
            ThreadPool.QueueUserWorkItem(AddressOf SendMessageBackground, New Tuple(Of String, String, System.Drawing.Color)(c, msg, TextColor))
        Next
    End Sub
    ''' <summary>
    ''' The tuple holds the client ID, the text and the colour. If the callback fails, the message
    ''' is lost for that client and the client is removed.
    ''' </summary>
    Private Shared Sub SendMessageBackground(ByVal obj As Object)
        Dim args As Tuple(Of String, String, System.Drawing.Color) = obj
        Dim cb As ITournamentManagerCallbacks = Nothing
        Try
            If sClients.TryGetValue(args.Item1, cb) Then
                cb.OnMessage(args.Item2, args.Item3)
            End If
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            RemoveClient(args.Item1)
        End Try
    End Sub


    Public Sub TerminateClient(ByVal clientID As String) Implements ITournamentManager.TerminateClient
        Try
            RemoveClient(clientID)
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared, so server code can notify clients without a service instance. Each client gets its
    ''' own thread-pool item.
    ''' </summary>
    Public Shared Sub RaiseOnTheMatChanged()
        For Each c As String In sClients.Keys
            ThreadPool.QueueUserWorkItem(AddressOf RaiseOnTheMatChangedBackground, c)
        Next
    End Sub
    Private Shared Sub RaiseOnTheMatChangedBackground(ByVal obj As Object)
        Dim clientID As String = obj
        Dim cb As ITournamentManagerCallbacks = Nothing
        Try
            If sClients.TryGetValue(clientID, cb) Then
                cb.OnOnTheMatUpdated()
            End If
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            RemoveClient(clientID)
        End Try
    End Sub

    ''' <summary>
    ''' An unknown ID is harmless because TryRemove just returns False. The log line is still
    ''' written.
    ''' </summary>
    Private Shared Sub RemoveClient(ByVal clientID As String)
        JudoTimer.Messaging.Common.WriteLog("Removing DBSync client id=" & clientID)
        Dim cb As ITournamentManagerCallbacks = Nothing
        sClients.TryRemove(clientID, cb)
    End Sub

    ''' <summary>
    ''' All queued items share the same event-args instance, one tuple per client.
    ''' </summary>
    Public Shared Sub RaiseTournamentDBRowChangedOnClients(ByVal e As DBRowChangeEventArgs)
        For Each c As String In sClients.Keys
            ThreadPool.QueueUserWorkItem(AddressOf RaiseTournamentDBRowChangedBackground, New Tuple(Of String, DBRowChangeEventArgs)(c, e))
        Next
    End Sub

    Private Shared Sub RaiseTournamentDBRowChangedBackground(ByVal obj As Object)
        Dim clientID_Args As Tuple(Of String, DBRowChangeEventArgs) = obj
        Dim cb As ITournamentManagerCallbacks = Nothing
        Try
            If sClients.TryGetValue(clientID_Args.Item1, cb) Then
                cb.OnTournamentDBRowChange(clientID_Args.Item2)
            End If
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            RemoveClient(clientID_Args.Item1)
        End Try
    End Sub

    ''' Returns a table as XML. This allows replication of tables on client computers.
    Public Function GetTable(ByVal tableName As String) As String Implements JudoTimer.Messaging.ITournamentManager.GetTable
        ' An unknown table name gives Nothing from the DataSet's table collection, and this
        ' returns an empty string.
        Dim sht As DataTable = sManager.DB.Tables(tableName)
        If sht Is Nothing Then
            Return String.Empty
        End If
        Dim sb As New System.Text.StringBuilder
        Dim xmlSettings As New System.Xml.XmlWriterSettings()
        xmlSettings.OmitXmlDeclaration = True
        ' Output has no XML declaration and takes the form
        ' <DataSetName><TableName><Column>value</Column>…</TableName>…</DataSetName>, with one
        ' TableName element per row.
        Dim xmlWriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(sb, xmlSettings)

        ' Create the root element.
        xmlWriter.WriteStartElement(sht.DataSet.DataSetName)


        For Each row As DataRow In sht.Rows
            xmlWriter.WriteStartElement(row.Table.TableName)

            For Each column As DataColumn In row.Table.Columns
                ' Null fields are left out instead of written empty, so a reader can tell DBNull
                ' apart from an empty string.
                If Not row.IsNull(column) Then
                    ' Values come from ToString, so dates and numbers follow the current culture's
                    ' formatting.
                    xmlWriter.WriteElementString(column.ColumnName, row(column).ToString())
                End If
            Next
            xmlWriter.WriteEndElement()
        Next

        xmlWriter.WriteEndElement() ' Close root element.

        ' Flush pushes the writer's buffered output into sb; without it the returned string could
        ' be cut short.
        xmlWriter.Flush()

        Return sb.ToString()
    End Function

End Class
