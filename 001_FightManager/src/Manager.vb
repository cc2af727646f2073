Imports JudoTimer.Messaging.TournamentDB
Imports JudoTimer.Messaging
Imports System.Xml
Imports System.IO
Imports System.ServiceModel
Imports System.ServiceModel.Discovery

<Serializable()>
Partial Public Class Manager
    Implements IDataSetSync

    ''' <summary>
    ''' Raised by AddPlayer after the row is attached to the Competitor table and stored in Players.
    ''' </summary>
    Public Delegate Sub PlayerAddedEventHandler(ByVal player As CompetitorRow)
    Public Event PlayerAdded As PlayerAddedEventHandler
    ''' <summary>
    ''' Raised by RemovePlayer at its end, after the player has been taken out of every division,
    ''' out of Players and out of Teams.
    ''' </summary>
    Public Delegate Sub PlayerDeletingEventHandler(ByVal player As CompetitorRow)
    Public Event PlayerDeleting As PlayerDeletingEventHandler

    ''' <summary>
    ''' Raised by RaiseDivisionChanged with the bracket the division had before the change, after
    ''' the fight list and mat statuses have been recomputed.
    ''' </summary>
    Public Delegate Sub DivisionChangedEventHandler(ByVal div As Division, ByVal oldBracket As BracketBase)
    Public Event DivisionChanged As DivisionChangedEventHandler
    ''' <summary>
    ''' DivisionDeleting fires while the division is still in Divisions and its row is not yet
    ''' deleted. DivisionDeleted fires after both are gone and the fight list is rebuilt.
    ''' </summary>
    Public Delegate Sub DivisionDeletingEventHandler(ByVal div As Division)
    Public Event DivisionDeleting As DivisionDeletingEventHandler
    Public Delegate Sub DivisionDeletedEventHandler(ByVal div As Division)
    Public Event DivisionDeleted As DivisionDeletedEventHandler
    Public Delegate Sub DivisionAddedEventHandler(ByVal div As Division)
    Public Event DivisionAdded As DivisionAddedEventHandler

    ''' <summary>
    ''' FightStarted comes from BeginFight. FightEnded comes from SetWinner and from the Swiss draw
    ''' path in EndFight. FightChanged fires for any fight whose players, sides, status or scores
    ''' were changed by this class.
    ''' </summary>
    Public Delegate Sub FightStartedEventHandler(ByVal fight As FightRow)
    Public Delegate Sub FightEndedEventHandler(ByVal fight As FightRow)
    Public Delegate Sub FightChangedEventHandler(ByVal f As FightRow)
    Public Event FightStarted As FightStartedEventHandler
    Public Event FightEnded As FightEndedEventHandler
    Public Event FightChanged As FightChangedEventHandler

    ''' <summary>
    ''' Raised by Clear and again at the end of a successful Load. Because Load calls Clear,
    ''' listeners see it twice per file opened.
    ''' </summary>
    Public Delegate Sub FileLoadedEventHandler()
    Public Event FileLoaded As FileLoadedEventHandler
    ''' <summary>
    ''' Save writes the hand-built legacy XML only for V60. Every other stored value uses the
    ''' DataSet's own XML. Load sets the value from the root element it finds.
    ''' </summary>
    Public Enum eFileFormat
        AsLoaded = 0 'Use the format that was most recently used to save or load.
        V60 = 6
        V70 = 7
    End Enum

    ''' <summary>
    ''' Raised only by the NumberOfMats setter, including when Load raises the mat count to fit the
    ''' fights in a file.
    ''' </summary>
    Public Delegate Sub NumberOfMatsChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event NumberOfMatsChanged As NumberOfMatsChangedEventHandler

    ''' <summary>
    ''' Used for user-facing notices; EndFight sends one with medal items when a division becomes
    ''' complete.
    ''' </summary>
    Public Delegate Sub MessageEventHandler(sender As Object, e As MessageEventArgs)
    Public Event Message As MessageEventHandler

    ''' <summary>
    ''' Keyed by competitor ID; it mirrors the Competitor table rows and is rebuilt by Load. The
    ''' list below holds a Team wrapper for each competitor added with IsTeam set.
    ''' </summary>
    Private mPlayers As New Dictionary(Of String, CompetitorRow)
    Private mTeams As New List(Of Team)
    ''' <summary>
    ''' Keyed by Division.ID. Each Division wraps a row of the Division table and owns its bracket.
    ''' </summary>
    Private mDivisions As New Dictionary(Of String, Division)
    ''' <summary>
    ''' Fights in tournament order. UpdateFightList refills it from the Fight table and renumbers
    ''' OrderWithinTournament from 1. Shuffle replaces the list object itself, so callers must not
    ''' keep a reference to it.
    ''' </summary>
    Private mFightList As New List(Of FightRow)
    ''' <summary>
    ''' The four dictionaries below are keyed by mat number. A mat with no entry reads as "" through
    ''' the properties. The current fight is set by BeginFight; the other three are filled by
    ''' UpdateFightStatuses.
    ''' </summary>
    Private mCurFightID As New Dictionary(Of Integer, String)
    Private mOnTheMatFightID As New Dictionary(Of Integer, String)
    Private mOnDeckFightID As New Dictionary(Of Integer, String)
    Private mInTheHoleFightID As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Reads through sManager rather than mDB, so it returns the row of whichever manager sManager
    ''' points to. On a client the constructor sets sManager to this instance.
    ''' </summary>
    Public ReadOnly Property TournamentInfo As TournamentInfoRow
        Get
            ' The first read on an empty table has a side effect: it adds the single row, dated
            ' today, with the mat count from the settings. Every later read returns row 0.
            If sManager.DB.TournamentInfo.Rows.Count = 0 Then
                Dim r = sManager.DB.TournamentInfo.NewTournamentInfoRow
                r._Date = Now.Date
                r.NumberOfMats = My.Settings.NumberOfMats
                sManager.DB.TournamentInfo.AddTournamentInfoRow(r)
                Return r
            Else
                Return sManager.DB.TournamentInfo(0)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Used only by the keep-alive handler, which pushes an on-the-mat update through it.
    ''' </summary>
    Private WithEvents mChannel As EventDispatcher

    ''' <summary>
    ''' The whole tournament lives in this typed DataSet. The dictionaries and lists above are
    ''' indexes over its rows. New or loaded data is written as V70 unless a V60 file is loaded or
    ''' requested.
    ''' </summary>
    Private mDB As New TournamentDB
    Private mFileFormat As eFileFormat = eFileFormat.V70
    ''' <summary>
    ''' The interval of 60000 ms is one minute. Each Elapsed event calls
    ''' mChannel.RaiseOnTheMatUpdated.
    ''' </summary>
    Private WithEvents mKeepAliveTimer As New System.Timers.Timer(60000)
    ''' <summary>
    ''' Guards the mat-slot dictionaries and the fight start/end paths. EndFight(id, ...) takes it
    ''' and then calls EndFight(f, ...), which takes it again; SyncLock is re-entrant on the same
    ''' thread, so this nesting does not block.
    ''' </summary>
    Private mSyncLock As New Object
    ''' <summary>
    ''' Records the security settings chosen for the host as strings, keyed "SecurityMode" and
    ''' "ClientCredentialType".
    ''' </summary>
    Private mBindingProperties As New Dictionary(Of String, String)
    Private mServiceHost As ServiceHost
    Private WithEvents mDSSync As DataSetSynchronizer
    ''' <summary>
    ''' mClient is assigned only when this station is not the master. The RaiseDBRowChanged methods
    ''' test mClient, not this flag, to decide which way a change travels.
    ''' </summary>
    Private mIsMasterServer As Boolean
    Private WithEvents mClient As TournamentManagerClient


    ''' <summary>
    ''' A master station hosts the tournament service over net.tcp and advertises it by UDP
    ''' discovery. Any other station finds the master, connects as a client and copies the reference
    ''' tables from it. Both roles then create a DataSetSynchronizer over mDB and register the
    ''' tables it must watch.
    ''' </summary>
    Public Sub New(isMasterServer As Boolean)
        Dim PortNumber As Integer = My.Settings.ServerPort

        ' Seeds the three default age ranges before any file or server data arrives, so
        ' AgeCategory is never empty at start-up.
        SetDefaultAgeCategories()


        mIsMasterServer = isMasterServer
        If isMasterServer Then
            'Start the service
            JudoTimer.Messaging.Common.WriteLog("Starting master service")

            ' Both the transport security mode and the client credential type are None, so
            ' connections are unauthenticated and unencrypted. The chosen values are recorded in
            ' mBindingProperties.
            Dim secMode As SecurityMode = SecurityMode.None
            Dim credentialMode As TcpClientCredentialType = TcpClientCredentialType.None
            mBindingProperties("SecurityMode") = secMode.ToString
            mBindingProperties("ClientCredentialType") = credentialMode.ToString

            ' The second argument enables a reliable session on the TCP binding.
            Dim tcpBinding As New NetTcpBinding(secMode, True)
            tcpBinding.Security.Transport.ClientCredentialType = credentialMode
            tcpBinding.OpenTimeout = TimeSpan.FromMinutes(1)
            tcpBinding.ReceiveTimeout = TimeSpan.FromMinutes(1)
            ' 16777216 bytes is 16 × 1024 × 1024, or 16 MiB. The message size and the string and
            ' array quotas all get this limit, because GetTable sends a whole table in one
            ' message.
            tcpBinding.MaxReceivedMessageSize = 16777216
            tcpBinding.ReaderQuotas.MaxStringContentLength = 16777216
            tcpBinding.ReaderQuotas.MaxArrayLength = 16777216
            ' Any failure while building or opening the host is logged and swallowed. The
            ' constructor still goes on to create mDSSync, so the station keeps running even when
            ' the service did not open.
            Try
                Dim Address As String = String.Format("net.tcp://{0}:{1}", My.Settings.ServerHost, PortNumber)
                JudoTimer.Messaging.Common.WriteLog("Trying to bind to address " & Address)
                Dim addresses As New List(Of Uri)
                addresses.Add(New Uri(Address))
                ' WCF creates TournamentManagerService instances itself from this type. The
                ' manager does not pass itself to the host here.
                mServiceHost = New ServiceHost(GetType(TournamentManagerService), addresses.ToArray)
                mServiceHost.AddServiceEndpoint(GetType(ITournamentManager), tcpBinding, "TournamentManager")

                ' Discovery is optional: the service opens without it, and clients fall back to the host they know.
                Try
                    ' Enable the ServiceDiscoveryBehavior for the service
                    Dim discoveryBehavior = New System.ServiceModel.Discovery.ServiceDiscoveryBehavior()
                    ' The discovery behaviour plus the UDP endpoint let clients locate this host
                    ' with a DiscoveryClient FindCriteria for ITournamentManager, as the client
                    ' branch below does.
                    mServiceHost.Description.Behaviors.Add(discoveryBehavior)

                    ' Add UDP discovery endpoint
                    Dim udpEndpoint = New System.ServiceModel.Discovery.UdpDiscoveryEndpoint()
                    mServiceHost.AddServiceEndpoint(udpEndpoint)
                Catch ex As Exception
                    JudoTimer.Messaging.Common.WriteAudit(ex)
                End Try
                ' Open must come after every endpoint and behaviour has been added, because a
                ' ServiceHost description cannot be changed once it is open.
                mServiceHost.Open()
                JudoTimer.Messaging.Common.WriteLog("Service successfully opened on " & Address)
            Catch ex As Exception
                JudoTimer.Messaging.Common.WriteAudit(ex)
            End Try
            mDSSync = New DataSetSynchronizer(mDB, Me, isMasterServer)
        Else

            ' This is the fallback address: the same port on localhost. It is used when discovery
            ' throws or finds nothing.
            Dim serviceAddress As New EndpointAddress(String.Format("net.tcp://{0}:{1}/TournamentManager", "localhost", PortNumber))
            JudoTimer.Messaging.Common.WriteLog("Looking for master service")
            Try
                ' Search for the service using UDP discovery
                Dim finder = New System.ServiceModel.Discovery.DiscoveryClient(New System.ServiceModel.Discovery.UdpDiscoveryEndpoint())
                ' Find blocks until the search duration ends, so a client start-up waits here even
                ' when no master is running.
                Dim response = finder.Find(New System.ServiceModel.Discovery.FindCriteria(GetType(ITournamentManager)))

                ' Get the service endpoint from the discovery response
                If response.Endpoints.Count > 0 Then
                    ' When several masters answer, only the first endpoint returned is used.
                    serviceAddress = response.Endpoints(0).Address
                    JudoTimer.Messaging.Common.WriteLog("Found master service: " & serviceAddress.Uri.ToString)
                End If
            Catch ex As Exception
                JudoTimer.Messaging.Common.WriteAudit(ex)
            End Try

            JudoTimer.Messaging.Common.WriteLog("Creating client instance : " & serviceAddress.Uri.ToString)
            ' The client gets the shared default binding; the server side configured its own
            ' binding above.
            mClient = TournamentManagerClient.CreateInstance(TournamentManagerClient.DefaultBinding, serviceAddress)
            ' The divisions loaded below read the tournament through sManager, which is this station's manager.
            sManager = Me
            ' Created only after sManager is set, because the tables loaded next fire row events.
            ' Those events reach this manager's handlers, which build Division objects that read
            ' through sManager.
            mDSSync = New DataSetSynchronizer(mDB, Me, isMasterServer)
            Try
                ' The tables are pulled in this order, with competitors and divisions before the
                ' link table that joins them. A single Try covers all seven, so one failing call
                ' skips every table after it, and the failure is only logged.
                mDSSync.LoadTable(mClient.GetTable(mDB.Competitor.TableName))
                mDSSync.LoadTable(mClient.GetTable(mDB.Division.TableName))
                mDSSync.LoadTable(mClient.GetTable(mDB.ClubData.TableName))
                mDSSync.LoadTable(mClient.GetTable(mDB.RankCategories.TableName))
                mDSSync.LoadTable(mClient.GetTable(mDB.Ranks.TableName))
                mDSSync.LoadTable(mClient.GetTable(mDB.AgeCategory.TableName))
                mDSSync.LoadTable(mClient.GetTable(mDB.CompetitorDivisionLink.TableName))
            Catch ex As Exception
                JudoTimer.Messaging.Common.WriteAudit(ex)
            End Try
        End If

        ' Both roles watch the same six tables. RankCategories is loaded on a client above but is
        ' not in this list.
        mDSSync.WatchTable(mDB.Competitor.TableName)
        mDSSync.WatchTable(mDB.Division.TableName)
        mDSSync.WatchTable(mDB.ClubData.TableName)
        mDSSync.WatchTable(mDB.Ranks.TableName)
        mDSSync.WatchTable(mDB.AgeCategory.TableName)
        mDSSync.WatchTable(mDB.CompetitorDivisionLink.TableName)
    End Sub

    ''' <summary>
    ''' Returns the live dictionary. Adding or removing through it bypasses AddPlayer and
    ''' RemovePlayer and their events.
    ''' </summary>
    Public ReadOnly Property Players As Dictionary(Of String, CompetitorRow)
        Get
            Return mPlayers
        End Get
    End Property

    Public ReadOnly Property Teams As List(Of Team)
        Get
            Return mTeams
        End Get
    End Property

    Public ReadOnly Property Divisions As Dictionary(Of String, Division)
        Get
            Return mDivisions
        End Get
    End Property

    ''' <summary>
    ''' This is the class's default property, so manager(mat) reads the on-the-mat fight ID for that
    ''' mat. The setter notifies the service only when the stored value actually changes, so writing
    ''' the same ID again sends nothing.
    ''' </summary>
    Default Public Property OnTheMatFightID(MatNumber As Integer) As String
        Get
            SyncLock mSyncLock
                If mOnTheMatFightID.ContainsKey(MatNumber) Then
                    Return mOnTheMatFightID.Item(MatNumber)
                Else
                    Return ""
                End If
            End SyncLock
        End Get
        Set(value As String)
            SyncLock mSyncLock
                If Not mOnTheMatFightID.ContainsKey(MatNumber) OrElse mOnTheMatFightID(MatNumber) <> value Then
                    mOnTheMatFightID(MatNumber) = value
                    TournamentManagerService.RaiseOnTheMatChanged()
                End If
            End SyncLock
        End Set
    End Property

    ''' <summary>
    ''' Read without mSyncLock. The value is written under the lock by BeginFight and cleared by
    ''' EndFight; it is "" for a mat that has no current fight.
    ''' </summary>
    Public ReadOnly Property CurrentFightID(MatNumber As Integer) As String
        Get
            If mCurFightID.ContainsKey(MatNumber) Then
                Return mCurFightID(MatNumber)
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property FightList As List(Of FightRow)
        Get
            Return mFightList
        End Get
    End Property

    ''' <summary>
    ''' The getter reads the TournamentInfo row, creating it if needed. The setter writes both the
    ''' user setting and the tournament row, so the value is saved in the file and also used as the
    ''' default for new tournaments.
    ''' </summary>
    Public Property NumberOfMats As Integer
        Get
            Return TournamentInfo.NumberOfMats
        End Get
        Set(value As Integer)
            My.Settings.NumberOfMats = value
            TournamentInfo.NumberOfMats = value
            RaiseEvent NumberOfMatsChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' An unknown or empty ID returns without raising anything. The event is raised after the lock
    ''' is released, so handlers do not run while mSyncLock is held.
    ''' </summary>
    Public Sub BeginFight(ByVal id As String)
        Dim f As FightRow = Nothing
        SyncLock mSyncLock
            f = FindFight(id)
            If f Is Nothing Then Exit Sub
            mCurFightID(f.MatNumber) = f.ID
        End SyncLock

        RaiseEvent FightStarted(f)
    End Sub

    ''' <summary>
    ''' Settles a finished fight from the scores already stored on it. It clears the mat's current
    ''' fight, stamps both competitors' last match time, and asks the division's rules for the
    ''' winner. A win goes through SetWinner. Finally it announces the placings if this fight
    ''' completed the division.
    ''' </summary>
    Public Sub EndFight(ByVal f As FightRow, ByVal bUpdateLastMatchTimes As Boolean)
        If f Is Nothing Then Return
        SyncLock mSyncLock
            ' Throws if the fight's division is not registered in Divisions.
            Dim d = mDivisions(f.DivID)
            ' Captured before the result is applied. The completion message is therefore sent only
            ' by the fight that turns the division from unfinished to finished, not by later
            ' re-scores.
            Dim wasComplete As Boolean = d.IsDone
            'The fight is over so clear it out.
            If f.ID = CurrentFightID(f.MatNumber) Then
                mCurFightID(f.MatNumber) = ""
            End If
            If mPlayers.ContainsKey(f.Player1ID) Then mPlayers(f.Player1ID).LastMatchTime = Now
            If mPlayers.ContainsKey(f.Player2ID) Then mPlayers(f.Player2ID).LastMatchTime = Now

            'determine the winner based on the scores.
            Dim winner = d.Row.Rules.DetermineWinner(f.Player1Score, f.Player2Score)

            If winner = 1 Then
                SetWinner(f, f.Player1ID)
            ElseIf winner = 2 Then
                SetWinner(f, f.Player2ID)
            Else
                ' A double HikiWake in a Swiss bracket counts as a finished draw: the fight is
                ' marked done without a winner, and tie-breakers are rechecked. Any other
                ' no-winner result leaves the fight's status as it was.
                If f.Player1Score.Status = JudoTimer.Messaging.Score.eStatus.HikiWake AndAlso
                    f.Player2Score.Status = JudoTimer.Messaging.Score.eStatus.HikiWake AndAlso
                    d.BracketType = JudoTimer.Messaging.Common.eBracketType.Swiss Then

                    f.Status = FightRow.eStatus.Done
                    d.CheckTieBreakerMatches()
                    RaiseEvent FightEnded(f)
                    d.RaiseChangedEvent(d.Bracket)
                    gChangesMade = True
                End If
            End If

            'Check if the division is now complete.
            Dim winners = d.Bracket.GetWinners
            ' winners and WinnerRanks are parallel lists; each placing gives the medal for the
            ' winner at the same index. For example, winners A, B, C, D with ranks 1, 2, 3, 3 give
            ' gold to A, silver to B and bronze to C and D; a rank of 4 or more gets an item with
            ' no medal.
            If d.IsDone And Not wasComplete AndAlso winners IsNot Nothing Then
                Dim args As New MessageEventArgs(d.Description, MessageEventArgs.MessageIcon.DivisionComplete)
                args.Division = d
                Dim placings = d.Bracket.WinnerRanks
                For idx = 0 To winners.Count - 1
                    Dim name = GetPlayerName(winners.Item(idx))
                    Select Case placings(idx)
                        Case 1
                            args.Items.Add(New MessageEventArgs.Item(name, MessageEventArgs.MessageIcon.MedalGold))
                        Case 2
                            args.Items.Add(New MessageEventArgs.Item(name, MessageEventArgs.MessageIcon.MedalSilver))
                        Case 3
                            args.Items.Add(New MessageEventArgs.Item(name, MessageEventArgs.MessageIcon.MedalBronze))
                        Case Else
                            args.Items.Add(New MessageEventArgs.Item(name))
                    End Select
                Next
                RaiseMessageEvent(args)
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Stores the timer's scores on the fight and then settles it. It returns quietly for an empty
    ''' or unknown ID.
    ''' </summary>
    Public Sub EndFight(ByVal id As String, ByVal Player1Score As Score, ByVal Player2Score As Score)
        If String.IsNullOrEmpty(id) Then Return
        SyncLock mSyncLock
            Dim f = FindFight(id)
            If f Is Nothing Then Return
            ' The timer may report the two sides the other way round from the fight row. Scores
            ' are swapped only when both player IDs match crosswise. Example: row P1 = X, P2 = Y;
            ' call with Player1Score for Y and Player2Score for X; then X's score lands in
            ' Player1Score. In every other case the scores are copied in the order given.
            If f.Player1ID = Player2Score.PlayerID And f.Player2ID = Player1Score.PlayerID Then
                f.Player1Score.Copy(Player2Score)
                f.Player2Score.Copy(Player1Score)
            Else
                f.Player1Score.Copy(Player1Score)
                f.Player2Score.Copy(Player2Score)
            End If
            EndFight(f, True)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Records the winner of f and moves both competitors on to the fights that f feeds. In those
    ''' fights it replaces the "W-&lt;id&gt;"/"L-&lt;id&gt;" placeholder, or the competitor a
    ''' previous result had placed there. It recurses through byes, closes out the fights of a
    ''' competitor who cancelled, and then marks f done.
    ''' </summary>
    Private Sub SetWinner(ByVal f As FightRow, ByVal Winner As String)
        If f Is Nothing Then Return
        Dim d = mDivisions(f.DivID)
        ' Saved before the new winner is written, so a re-scored fight can find and replace the
        ' competitors it advanced last time. f.Loser is read again further down, after Winner is
        ' set, as the new loser.
        Dim OldWinner As String = f.Winner
        Dim OldLoser As String = f.Loser


        If mPlayers.ContainsKey(f.Player1ID) Then mPlayers(f.Player1ID).LastMatchTime = Now
        If mPlayers.ContainsKey(f.Player2ID) Then mPlayers(f.Player2ID).LastMatchTime = Now

        If Winner <> OldWinner Then f.Winner = Winner

        'Set the winner's next fight.
        If f.WinnerToFight <> "" Then
            Dim changed = False
            Dim f2 = d.Bracket(f.WinnerToFight)
            ' Handles a changed result. Example: A won earlier and was placed as f2.Player1; the
            ' fight is now given to B, so f2.Player1 becomes B.
            If OldWinner <> "" Then
                If f2.Player1ID = OldWinner Then
                    f2.Player1ID = f.Winner
                    changed = True
                End If
                If f2.Player2ID = OldWinner Then
                    f2.Player2ID = f.Winner
                    changed = True
                End If
            End If
            ' Handles the first result: the slot still holds the placeholder "W-" plus this
            ' fight's ID.
            If f2.Player1ID = "W-" & f.ID Then
                f2.Player1ID = f.Winner
                changed = True
            End If
            If f2.Player2ID = "W-" & f.ID Then
                f2.Player2ID = f.Winner
                changed = True
            End If
            ' A new competitor may change which side should wear blue, so the sides of f2 are
            ' rechecked.
            CheckPlayerSides(f2)

            ' VB's And binds tighter than Or, so this reads: (flag is 1 and Player1 did not win)
            ' or (flag is 2 and Player2 did not win). Only then is the tie-breaker fight f2
            ' flagged as needed.
            If f2.TieBreaker AndAlso (f.NeedTieBreakerIfPlayerNWins = 1 And f.Winner <> f.Player1ID Or f.NeedTieBreakerIfPlayerNWins = 2 And f.Winner <> f.Player2ID) Then
                f2.Status = FightRow.eStatus.Need_TieBreaker
                changed = True
            End If

            ' A competitor who meets a bye wins that fight at once. The recursion repeats this
            ' down a chain of byes until it reaches a fight with a real or pending opponent.
            If f2.Player1ID = "Bye" Or f2.Player2ID = "Bye" Then
                'This is the recursive part.
                SetWinner(f2, f.Winner)
            ElseIf f2.DivisionRow.CompetitorsAreTeams AndAlso Not f2.Player1ID.StartsWith("W-") AndAlso Not f2.Player1ID.StartsWith("L-") AndAlso f2.Player2ID.StartsWith("W-") Then
                If Not f2.Player2ID.StartsWith("L-") Then
                End If
            End If


            ' Raised after any recursion, so fights further along a bye chain report their change
            ' before f2 does.
            If changed Then
                RaiseEvent FightChanged(f2)
            End If
        End If

        'Set the loser's next fight.
        If f.LoserToFight <> "" Then
            ' Mirrors the winner block for the loser's next fight, such as a repechage or bronze
            ' bout, using "L-" placeholders and OldLoser.
            Dim changed = False
            Dim f2 = d.Bracket(f.LoserToFight)
            If OldLoser <> "" Then
                If f2.Player1ID = OldLoser Then
                    f2.Player1ID = f.Loser
                    changed = True
                End If
                If f2.Player2ID = OldLoser Then
                    f2.Player2ID = f.Loser
                    changed = True
                End If
            End If
            If f2.Player1ID = "L-" & f.ID Then
                f2.Player1ID = f.Loser
                changed = True
            End If
            If f2.Player2ID = "L-" & f.ID Then
                f2.Player2ID = f.Loser
                changed = True
            End If
            CheckPlayerSides(f2)

            If f2.TieBreaker AndAlso (f.NeedTieBreakerIfPlayerNWins = 1 And f.Winner <> f.Player1ID Or f.NeedTieBreakerIfPlayerNWins = 2 And f.Winner <> f.Player2ID) Then
                f2.Status = FightRow.eStatus.Need_TieBreaker
                changed = True
            End If

            ' The same bye rule applies here: the loser of f goes through f2 as its winner.
            If f2.Player1ID = "Bye" Or f2.Player2ID = "Bye" Then
                'Since the loser got a Bye, the loser wins that fight.
                SetWinner(f2, f.Loser)
            ElseIf f2.DivisionRow.CompetitorsAreTeams Then
                If Not f2.Player1ID.StartsWith("W-") AndAlso Not f2.Player1ID.StartsWith("L-") AndAlso f2.Player2ID.StartsWith("W-") Then
                    If Not f2.Player2ID.StartsWith("L-") Then
                    End If
                End If
            End If

            ' Raised only when this block changed a slot or the tie-breaker status of f2.
            If changed Then
                RaiseEvent FightChanged(f2)
            End If
        End If

        'If a competitor cancelled, close out their remaining fights as well.
        Dim isEmpty_CancelFight As String = ""
        If f.Player1Score.Status = JudoTimer.Messaging.Score.eStatus.CancelFight Then isEmpty_CancelFight = f.Player1Score.PlayerID
        If f.Player2Score.Status = JudoTimer.Messaging.Score.eStatus.CancelFight Then isEmpty_CancelFight = f.Player2Score.PlayerID
        If isEmpty_CancelFight <> "" Then
            Dim emptyScore As Score = New Score With {.Status = JudoTimer.Messaging.Score.eStatus.FusenGachi}
            Dim CancelFightScore As Score = New Score With {.Status = JudoTimer.Messaging.Score.eStatus.NoShow}

            ' Fights already marked done are left alone, so earlier results of the cancelling
            ' competitor stand.
            For Each f2 In d.Bracket.Fights
                If f2.Status = FightRow.eStatus.Done Then Continue For

                If f2.Player1ID = isEmpty_CancelFight Then
                    f2.Status = FightRow.eStatus.Done
                    f2.SetScores(CancelFightScore, emptyScore)
                    RaiseEvent FightChanged(f2)
                End If
                If f2.Player2ID = isEmpty_CancelFight Then
                    f2.Status = FightRow.eStatus.Done
                    f2.SetScores(emptyScore, CancelFightScore)
                    RaiseEvent FightChanged(f2)
                End If
            Next
        End If


        ' Marked done only after the forwarding above. The tie-breaker check, the FightEnded event
        ' and the bracket refresh then all see the final state.
        f.Status = FightRow.eStatus.Done

        d.CheckTieBreakerMatches()
        RaiseEvent FightEnded(f)
        d.RaiseChangedEvent(d.Bracket)
        gChangesMade = True
    End Sub


    ''' <summary>
    ''' Repairs a fight that is marked done but has no scores by resetting it. It then turns a
    ''' competitor's NoShow, Injured or HadToLeave status into a finished walkover for the opponent.
    ''' This sets scores and status only; it does not call SetWinner, so no one is advanced by this
    ''' method.
    ''' </summary>
    Public Sub CheckFightStatus(ByVal f As FightRow)
        If f.Status = FightRow.eStatus.Done AndAlso f.Player1Score.HasNoScore AndAlso f.Player2Score.HasNoScore Then
            'This fight is supposed to be complete but there are no scores.  That is bad.  So reset the fight.
            ResetFight(f)
        End If


        'Check if either player's status have been changed.
        If mPlayers.ContainsKey(f.Player1ID) AndAlso mPlayers.ContainsKey(f.Player2ID) Then

            Select Case mPlayers(f.Player1ID).Status
                Case Enums.CompetitorStatus.NoShow
                    f.Status = FightRow.eStatus.Done
                    f.SetScores(JudoTimer.Messaging.Score.eStatus.NoShow, JudoTimer.Messaging.Score.eStatus.FusenGachi)
                    RaiseEvent FightChanged(f)
                Case Enums.CompetitorStatus.Injured
                    f.Status = FightRow.eStatus.Done
                    f.SetScores(JudoTimer.Messaging.Score.eStatus.InjuredWithdrawn, JudoTimer.Messaging.Score.eStatus.FusenGachi)
                    RaiseEvent FightChanged(f)
                Case Enums.CompetitorStatus.HadToLeave
                    f.Status = FightRow.eStatus.Done
                    f.SetScores(JudoTimer.Messaging.Score.eStatus.Blank, JudoTimer.Messaging.Score.eStatus.FusenGachi)
                    RaiseEvent FightChanged(f)
            End Select

            Select Case mPlayers(f.Player2ID).Status
                Case Enums.CompetitorStatus.NoShow
                    f.Status = FightRow.eStatus.Done
                    f.SetScores(JudoTimer.Messaging.Score.eStatus.FusenGachi, JudoTimer.Messaging.Score.eStatus.NoShow)
                    RaiseEvent FightChanged(f)
                Case Enums.CompetitorStatus.Injured
                    f.Status = FightRow.eStatus.Done
                    f.SetScores(JudoTimer.Messaging.Score.eStatus.FusenGachi, JudoTimer.Messaging.Score.eStatus.InjuredWithdrawn)
                    RaiseEvent FightChanged(f)
                Case Enums.CompetitorStatus.HadToLeave
                    f.Status = FightRow.eStatus.Done
                    f.SetScores(JudoTimer.Messaging.Score.eStatus.FusenGachi, JudoTimer.Messaging.Score.eStatus.Blank)
                    RaiseEvent FightChanged(f)
            End Select
        End If

        ' When a fight carries a child division and both sides are real competitors, the two team
        ' records become TeamA and TeamB of the child's team-vs-team bracket. The cast throws if
        ' the child's bracket is another type, and both IDs must be in Players.
        If Not String.IsNullOrEmpty(f.ChildDivisionID) AndAlso Not f.Player1ID.StartsWith("W-") AndAlso Not f.Player1ID.StartsWith("L-") AndAlso Not f.Player2ID.StartsWith("W-") AndAlso Not f.Player2ID.StartsWith("L-") Then
            Dim TvTBracket = CType(mDivisions(f.ChildDivisionID).Bracket, BracketTeamVsTeam)
            TvTBracket.TeamA.TeamCompetitorRecord = mPlayers(f.Player1ID)
            TvTBracket.TeamB.TeamCompetitorRecord = mPlayers(f.Player2ID)
        End If

    End Sub

    ''' <summary>
    ''' An empty or unknown ID makes FindFight return Nothing, and the overload below then does
    ''' nothing.
    ''' </summary>
    Public Sub ResetFight(ByVal FightID As String)
        ResetFight(FindFight(FightID))
    End Sub

    ''' <summary>
    ''' Returns a fight to Normal and clears its winner. In the fights it fed directly, it puts the
    ''' "W-&lt;id&gt;"/"L-&lt;id&gt;" placeholders back. Only a slot that still holds the old winner
    ''' or loser is changed, and fights further down the bracket keep their results. The scores stay
    ''' on the row.
    ''' </summary>
    Public Sub ResetFight(ByVal f As FightRow)
        If f Is Nothing Then Return
        f.Status = FightRow.eStatus.Normal
        If f.Winner <> "" Then
            Dim winner = f.Winner, loser = f.Loser
            f.Winner = ""
            Dim f2 = FindFight(f.WinnerToFight)

            If f2 IsNot Nothing Then
                If f2.Player1ID = winner Then f2.Player1ID = "W-" & f.ID
                If f2.Player2ID = winner Then f2.Player2ID = "W-" & f.ID
                CheckPlayerSides(f2)
                RaiseEvent FightChanged(f2)
            End If

            f2 = FindFight(f.LoserToFight)
            If f2 IsNot Nothing Then
                If f2.Player1ID = loser Then f2.Player1ID = "L-" & f.ID
                If f2.Player2ID = loser Then f2.Player2ID = "L-" & f.ID
                CheckPlayerSides(f2)
                RaiseEvent FightChanged(f2)
            End If
        End If

        RaiseEvent FightChanged(f)
        gChangesMade = True
    End Sub


    ''' <summary>
    ''' Does nothing for a division with no ID. Otherwise it rebuilds the fight order. If the
    ''' division's mat has no valid on-the-mat fight, it fills the slot of the first unfinished,
    ''' non-tie-breaker fight in tournament order, which may be on a different mat.
    ''' UpdateFightStatuses then recomputes every mat, and the event carries the old bracket.
    ''' </summary>
    Public Sub RaiseDivisionChanged(ByVal div As Division, oldBracket As BracketBase)
        If Not String.IsNullOrEmpty(div.ID) Then
            UpdateFightList()
            If FindFight(sManager.OnTheMatFightID(div.MatNumber)) Is Nothing And mFightList.Count > 0 Then
                For Each f In mFightList
                    If f.Status <> FightRow.eStatus.Done And f.Status <> FightRow.eStatus.Need_TieBreaker Then
                        OnTheMatFightID(f.MatNumber) = f.ID
                        Exit For
                    End If
                Next
            End If
            gChangesMade = True
            UpdateFightStatuses()
            RaiseEvent DivisionChanged(div, oldBracket)
            gChangesMade = True
        End If
    End Sub


    ''' <summary>
    ''' Toggles SwapSides so that a competitor wearing a blue gi on the right moves to the left.
    ''' This happens when the right player has a blue gi and the left one is a placeholder or has no
    ''' blue gi. It does nothing once a winner is set, when the right side is a placeholder, or when
    ''' the left ID is not a known player.
    ''' </summary>
    Public Sub CheckPlayerSides(f As FightRow, Optional ByVal bRaiseEventIfChanged As Boolean = False)
        If f.Winner = "" AndAlso Not (f.RightPlayerID.StartsWith("W-") Or f.RightPlayerID.StartsWith("L-")) Then
            If mPlayers.ContainsKey(f.RightPlayerID) Then
                Dim rightPlayer = Players(f.RightPlayerID)
                If rightPlayer IsNot Nothing And rightPlayer.HasBlueGi Then
                    If Not (f.LeftPlayerID.StartsWith("W-") Or f.LeftPlayerID.StartsWith("L-")) Then
                        If Not mPlayers.ContainsKey(f.LeftPlayerID) Then Exit Sub
                        Dim leftPlayer = mPlayers(f.LeftPlayerID)
                        If leftPlayer IsNot Nothing And leftPlayer.HasBlueGi Then
                            Exit Sub
                        End If
                    End If

                    f.SwapSides = Not f.SwapSides
                    If bRaiseEventIfChanged Then
                        RaiseEvent FightChanged(f)
                    End If
                    ' A fight on the mat is shown live, so displays are told about the new sides
                    ' even when no event was requested.
                    If f.Status = FightRow.eStatus.OnTheMat Then
                        TournamentManagerService.RaiseOnTheMatChanged()
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub RaiseOnTheMatChanged()
        TournamentManagerService.RaiseOnTheMatChanged()
    End Sub


    ''' <summary>
    ''' A new row from NewCompetitor is still detached and is attached here. A row that is already
    ''' in the table, such as one arriving through the synchronizer, is not added twice. Storing by
    ''' ID means a second call for the same ID replaces the entry.
    ''' </summary>
    Public Sub AddPlayer(ByVal player As CompetitorRow)
        If player.RowState = DataRowState.Detached Then
            mDB.Competitor.AddCompetitorRow(player)
        End If
        mPlayers(player.ID) = player
        If player.IsTeam Then
            mTeams.Add(New Team(player))
        End If
        gChangesMade = True
        RaiseEvent PlayerAdded(player)
    End Sub

    ''' <summary>
    ''' Removes the competitor from every division first, then from the index and the team list.
    ''' Team matching is by reference to this row. The Competitor row itself is not deleted here.
    ''' </summary>
    Public Sub RemovePlayer(ByVal player As CompetitorRow)
        For Each div In mDivisions.Values
            div.RemovePlayerID(player.ID, True)
        Next
        If mPlayers.ContainsKey(player.ID) Then mPlayers.Remove(player.ID)
        For Each t In mTeams
            If t.TeamCompetitorRecord Is player Then
                ' Exit For is required: continuing a For Each after removing from the same list
                ' throws InvalidOperationException.
                mTeams.Remove(t)
                Exit For
            End If
        Next
        gChangesMade = True
        RaiseEvent PlayerDeleting(player)
    End Sub


    ''' <summary>
    ''' Attaches a detached row, registers the division and generates its bracket. It then rebuilds
    ''' the fight order so the new fights get tournament numbers.
    ''' </summary>
    Public Sub AddDivision(ByVal div As Division)
        If div.Row.RowState = DataRowState.Detached Then
            mDB.Division.AddDivisionRow(div.Row)
        End If
        mDivisions(div.ID) = div
        div.GenerateBracket()
        UpdateFightList()
        gChangesMade = True
        RaiseEvent DivisionAdded(div)
    End Sub

    ''' <summary>
    ''' The order matters: listeners of DivisionDeleting still find the division registered and its
    ''' row intact. The fight list is rebuilt after Delete so the removed fights drop out of it.
    ''' </summary>
    Public Sub RemoveDivision(ByVal div As Division)
        RaiseEvent DivisionDeleting(div)
        If mDivisions.ContainsKey(div.ID) Then mDivisions.Remove(div.ID)
        div.Delete()
        UpdateFightList()
        gChangesMade = True
        RaiseEvent DivisionDeleted(div)
    End Sub

    ''' <summary>
    ''' A primary-key lookup on the Fight table. An empty or null ID returns Nothing instead of
    ''' reaching FindByID.
    ''' </summary>
    Public Function FindFight(ByVal id As String) As FightRow
        If String.IsNullOrEmpty(id) Then
            Return Nothing
        Else
            Return mDB.Fight.FindByID(id)
        End If
    End Function

    ''' <summary>
    ''' Refills the ordered fight list from the Fight table, skipping deleted rows, and renumbers it
    ''' without gaps from 1.
    ''' </summary>
    Public Sub UpdateFightList()
        mFightList.Clear()
        For Each f In mDB.Fight
            If f.RowState = DataRowState.Deleted Then Continue For
            If f.IsOrderWithinTournamentNull Then
                ' A fight with no order is given the table count plus the number collected so far,
                ' so it normally sorts after already numbered fights. Example: 10 rows with 4
                ' collected gives 14.
                f.OrderWithinTournament = mDB.Fight.Count + mFightList.Count
            End If
            mFightList.Add(f)
        Next
        mFightList.Sort(New SortFightByOrderWithinTournament)


        ' Closes gaps after sorting. For example, orders 3, 7, 14 become 1, 2, 3. Only rows whose
        ' number differs are written.
        Dim lastNum As Integer = 1
        For Each f In mFightList
            If f.OrderWithinTournament <> lastNum Then
                f.OrderWithinTournament = lastNum
            End If
            lastNum += 1
        Next
    End Sub

    ''' <summary>
    ''' Turns a slot value into display text. "W-&lt;fightID&gt;" and "L-&lt;fightID&gt;" resolve to
    ''' the decided competitor's name, or else to "winner/loser of Match N" (or of an unknown
    ''' match). "Bye" and any two-character ID are returned as they are. A known ID gives the full
    ''' name, and anything else gives "".
    ''' </summary>
    Public Function GetPlayerName(ByVal playerid As String, Optional order As JudoTimer.Messaging.Common.eNameOrder = JudoTimer.Messaging.Common.eNameOrder.ByPreference) As String
        Dim result As String = ""
        If String.IsNullOrEmpty(playerid) Then Return ""
        If playerid.StartsWith("W-") Or playerid.StartsWith("L-") Then
            Dim f = FindFight(playerid.Substring(2))
            Dim ref As String
            If f Is Nothing Then
                ref = "unknown match"
            Else
                ref = My.Resources.Match & " " & f.MatchNum.ToString
            End If
            If playerid.StartsWith("W-") Then
                ' Recurses with the same order, so a chain of placeholders resolves through
                ' several decided fights.
                If f IsNot Nothing AndAlso Not f.IsWinnerNull AndAlso Not String.IsNullOrEmpty(f.Winner) Then
                    Return GetPlayerName(f.Winner, order)
                Else
                    result = String.Format(My.Resources.WinnerOfX, ref)
                End If
            Else
                If f IsNot Nothing AndAlso Not String.IsNullOrEmpty(f.Loser) Then
                    Return GetPlayerName(f.Loser, order)
                Else
                    result = String.Format(My.Resources.LoserOfX, ref)
                End If
            End If
            Return result
        ElseIf playerid = "Bye" Or playerid.Length = 2 Then
            'They are in a bye or just the player's sequence number (P2)
            Return playerid
        ElseIf mPlayers.ContainsKey(playerid) Then
            ' GetFullName receives False for LastFirst, True for the other explicit orders, and
            ' the NameFormatFirstLast setting for ByPreference.
            Dim bLastNameFirst As Boolean = order <> JudoTimer.Messaging.Common.eNameOrder.LastFirst
            If order = JudoTimer.Messaging.Common.eNameOrder.ByPreference Then bLastNameFirst = My.MySettings.Default.NameFormatFirstLast
            Return mPlayers(playerid).GetFullName(bLastNameFirst)
        End If
        Return result
    End Function


    ''' <summary>
    ''' Returns 99 when the ID is empty or unknown, the same value as the top of the default Seniors
    ''' range.
    ''' </summary>
    Public Function GetPlayerAge(ByVal playerid As String) As Integer
        If String.IsNullOrEmpty(playerid) Then
            Return 99
        End If
        If mPlayers.ContainsKey(playerid) Then
            Return mPlayers(playerid).Age
        End If
        Return 99
    End Function


    ''' <summary>
    ''' Resets the tournament: indexes, lists and every DataSet table are emptied and the default
    ''' age ranges are seeded again. FileLoaded lets the views drop their rows, and the change flag
    ''' is cleared because nothing is left to save.
    ''' </summary>
    Public Sub Clear()
        mPlayers.Clear()
        mDivisions.Clear()
        mTeams.Clear()
        mFightList.Clear()
        ' The tables go back to a new tournament's, so a second file opened is not read on top of the first,
        ' and the windows drop the rows they showed.
        mDB.Clear()
        SetDefaultAgeCategories()
        RaiseEvent FileLoaded()
        gChangesMade = False
    End Sub


    Public ReadOnly Property FileFormat As eFileFormat
        Get
            Return mFileFormat
        End Get
    End Property
    ''' <summary>
    ''' AsLoaded keeps the format last used; any other value becomes the remembered format for later
    ''' saves. A failure is logged and shown to the user, and it leaves gChangesMade set, because
    ''' the flag is cleared only after a successful write.
    ''' </summary>
    Public Sub Save(ByVal filename As String, ByVal Format As eFileFormat)
        Try
            If Format <> eFileFormat.AsLoaded Then
                mFileFormat = Format
            End If
            ' The legacy layout is a FightManager root holding each competitor's and each
            ' division's own XML, then a FightOrder list of fight IDs in the current order.
            ' ReadSub reads this layout back.
            If mFileFormat = eFileFormat.V60 Then
                Using sw As New StreamWriter(filename)
                sw.WriteLine("<FightManager>")
                For Each p In mPlayers.Values
                    sw.WriteLine(p.GetXML)
                Next

                For Each d In mDivisions.Values
                    sw.WriteLine(d.GetXML)
                Next
                sw.WriteLine("  <FightOrder>")
                For Each f In mFightList
                    sw.WriteLine(String.Format("    <FightID>{0}</FightID>", f.ID))
                Next
                sw.WriteLine("  </FightOrder>")
                sw.WriteLine("</FightManager>")
                sw.Close()
                End Using
            Else
                ' Every other format writes the whole DataSet, all tables, in DataSet XML.
                mDB.WriteXml(filename)
            End If
            gChangesMade = False
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            MessageBox.Show(ex.Message, My.Resources._Error, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes every fight's status from tournament order and fills the three mat slots. Fights
    ''' with a winner or a bye become Done; Done and Need_TieBreaker fights are skipped; the rest
    ''' queue per mat. The first three in each queue become OnTheMat, OnDeck and InTheHole, and
    ''' later ones Normal.
    ''' </summary>
    Public Sub UpdateFightStatuses()
        'Assign the winners to the next fight.
        Dim mOrderWithinMat As New Dictionary(Of Integer, List(Of FightRow))


        ' The filter "True" selects every current row; deleted rows are excluded by Select's
        ' default row state. The sort is ascending by OrderWithinTournament.
        For Each f As FightRow In mDB.Fight.Select("True", mDB.Fight.OrderWithinTournamentColumn.ColumnName & " ASC")
            ' A key is created for every mat that has any fight, finished or not. A mat whose
            ' fights are all done therefore gets an empty queue, and its slots are cleared below.
            If Not mOrderWithinMat.ContainsKey(f.MatNumber) Then
                mOrderWithinMat(f.MatNumber) = New List(Of FightRow)
            End If
            If f.Winner <> "" Or f.Player1ID = "Bye" Or f.Player2ID = "Bye" Then
                f.Status = FightRow.eStatus.Done
            ElseIf f.Status = FightRow.eStatus.Need_TieBreaker Then
            ElseIf f.Status = FightRow.eStatus.Done Then
            Else
                mOrderWithinMat(f.MatNumber).Add(f)
            End If
        Next

        For Each matNum In mOrderWithinMat.Keys
            For idx = 0 To mOrderWithinMat(matNum).Count - 1
                Dim f = mOrderWithinMat(matNum).Item(idx)
                Select Case idx
                    Case 0 'The first fight is the one on the Mat.
                        f.Status = FightRow.eStatus.OnTheMat
                        Me.OnTheMatFightID(f.MatNumber) = f.ID
                    Case 1 'The second fight is On-Deck.
                        f.Status = FightRow.eStatus.OnDeck
                        Me.OnDeckFightID(f.MatNumber) = f.ID
                    Case 2 'The third fight is In-the Hole (well it really is just in the bracket but...)
                        f.Status = FightRow.eStatus.InTheHole
                        Me.InTheHoleFightID(f.MatNumber) = f.ID
                    Case Else 'All other fights are just pending, to be shown in other brackets
                        f.Status = FightRow.eStatus.Normal
                End Select
            Next
            ' Clears the slots a short queue cannot fill. Example: a mat with pending fights a and
            ' b gets a on the mat, b on deck, and an empty in-the-hole slot.
            If mOrderWithinMat(matNum).Count < 3 Then
                Me.InTheHoleFightID(matNum) = ""
            End If
            If mOrderWithinMat(matNum).Count < 2 Then
                Me.OnDeckFightID(matNum) = ""
            End If
            If mOrderWithinMat(matNum).Count < 1 Then
                Me.OnTheMatFightID(matNum) = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads a tournament file of either format into a cleared manager. Any error is logged and
    ''' shown to the user.
    ''' </summary>
    Public Sub Load(ByVal filename As String)
        ' Constraints are turned off so rows that refer to parents appearing later in the file, or
        ' not at all, can still be loaded.
        mDB.EnforceConstraints = False

        Try
            ' The whole file is parsed before Clear runs, so a file that is not valid XML throws
            ' here and leaves the open tournament untouched.
            Dim sr As New StreamReader(filename)
            Dim doc As New XmlDocument
            Dim xmlText As String = sr.ReadToEnd
            sr.Close()
            doc.LoadXml(xmlText)

            Clear()

            ' A FightManager root means the V60 layout. Competitors and divisions are rebuilt from
            ' their XML, and FightOrder gives the sequence. Without a FightOrder, fights are
            ' numbered division by division from 0.
            If doc.ChildNodes(0).Name = "FightManager" Then
                mFileFormat = eFileFormat.V60
                ReadSub(doc.ChildNodes(0))
                'Add the Fight Order.
                If mFightList.Count = 0 Then
                    For Each d In Divisions.Values
                        For Each f In d.Fights
                            f.OrderWithinTournament = mFightList.Count
                            mFightList.Add(f)
                        Next
                    Next
                End If
            Else
                mFileFormat = eFileFormat.V70
                ' These tables were just re-seeded with defaults or hold the master's rows.
                ' ReadXml merges into existing rows, so they are emptied first to keep the file's
                ' rows from sitting beside the defaults.
                mDB.TournamentInfo.Rows.Clear()
                mDB.AgeCategory.Rows.Clear()
                mDB.RankCategories.Rows.Clear()
                mDB.Ranks.Rows.Clear()
                mDB.ReadXml(filename)

                If mDB.TournamentInfo.Count > 0 Then
                    With mDB.TournamentInfo(0)
                        ' The file's rule set becomes both the saved setting and the active rules
                        ' object.
                        If Not .IsRulesNull Then
                            My.Settings.Rules = .Rules
                            sRules = RulesBase.GetInstance(.Rules)
                        End If
                        If .IsNumberOfMatsNull Then .NumberOfMats = My.Settings.NumberOfMats
                    End With
                End If

                ' A file without age categories gets one category per distinct AgeGroup name of
                ' its divisions. Divisions with null ages or a 0–0 range are skipped. Example: two
                ' divisions both named Youth, aged 0–15, give a single row.
                If mDB.AgeCategory.Count = 0 Then
                    For Each div In mDB.Division
                        If Not div.IsMinAgeNull AndAlso Not div.IsMaxAgeNull AndAlso Not (div.MinAge = 0 And div.MaxAge = 0) AndAlso mDB.AgeCategory.FindByName(div.AgeGroup) Is Nothing Then
                            mDB.AgeCategory.AddAgeCategoryRow(div.AgeGroup, div.MinAge, div.MaxAge)
                        End If
                    Next
                End If

                If mDB.RankCategories.Count = 0 Then
                    AddDefaultRankCategories()
                End If

                ' Rebuilds the indexes from the loaded rows; a null IsTeam is treated as False.
                For Each p In mDB.Competitor
                    mPlayers(p.ID) = p
                    If p.IsIsTeamNull Then p.IsTeam = False
                    If p.IsTeam Then
                        mTeams.Add(New Team(p))
                    End If
                Next

                For Each d In mDB.Division
                    Dim d2 As New Division(d)
                    mDivisions(d2.ID) = d2
                    If d.IsNoGiNull Then d.NoGi = False
                Next

                'Fix ranks
                For Each r In mDB.Ranks
                    If r.IsCategoryNameNull Then
                        If r.Advanced Then
                            r.CategoryName = "Advanced"
                        Else
                            r.CategoryName = "Novice"
                        End If
                    End If
                Next

                'Check the NumberOfMats from the Mat Number of each fight.
                For Each f In mDB.Fight
                    If Not f.IsMatNumberNull AndAlso f.MatNumber > sManager.NumberOfMats Then
                        sManager.NumberOfMats = f.MatNumber
                    End If
                Next

                ' Older files keep the coach in a column named "Default Coach". Its values are
                ' copied to DefaultCoach and the column is dropped, so the next save writes only
                ' the new column.
                If mDB.ClubData.Columns.Contains("Default Coach") Then
                    For Each cl In mDB.ClubData
                        If Not cl.IsNull("Default Coach") Then
                            cl.DefaultCoach = CStr(cl.Item("Default Coach"))
                        End If
                    Next
                    mDB.ClubData.Columns.Remove("Default Coach")
                End If

                UpdateFightList()

            End If

            ' Raised a second time here (Clear already raised it) so views rebuild from the loaded
            ' data.
            RaiseEvent FileLoaded()
            gChangesMade = False

        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the legacy XML, recursing into a nested FightManager. Duplicate competitor or division
    ''' IDs make Add throw, which aborts the whole load. FightOrder must come after the divisions,
    ''' as Save writes it, because FindFight needs their fight rows to exist. Unknown fight IDs are
    ''' skipped, and orders start at 0.
    ''' </summary>
    Private Sub ReadSub(ByVal MainNode As XmlNode)
        For Each n As XmlNode In MainNode.ChildNodes
            Select Case n.Name
                Case "FightManager"
                    ReadSub(n)
                Case "Competitor"
                    ' NewCompetitor gives the row a fresh GUID, which LoadFromXML can overwrite
                    ' with the ID stored in the file.
                    Dim p = NewCompetitor()
                    p.LoadFromXML(n)
                    mPlayers.Add(p.ID, p)
                    mDB.Competitor.AddCompetitorRow(p)
                Case "Division"
                    Dim d As New Division(n)
                    mDivisions.Add(d.ID, d)
                Case "FightOrder"
                    For Each x As XmlNode In n.ChildNodes
                        If x.Name = "FightID" Then
                            Dim f = FindFight(x.InnerText)
                            If f IsNot Nothing Then
                                f.OrderWithinTournament = mFightList.Count
                                mFightList.Add(f)
                            End If
                        End If
                    Next

            End Select
        Next
    End Sub

#Region "Add Defaults"
    ''' <summary>
    ''' Does nothing when any category exists. Otherwise it adds Novice, Intermediate and Advanced
    ''' with sort orders 1, 2 and 3.
    ''' </summary>
    Public Sub AddDefaultRankCategories()
        If DB.RankCategories.Count <= 0 Then
            AddRankCategoryRow(1, JudoTimer.Messaging.Common.eRankGeneral.Novice)
            AddRankCategoryRow(2, JudoTimer.Messaging.Common.eRankGeneral.Intermediate)
            AddRankCategoryRow(3, JudoTimer.Messaging.Common.eRankGeneral.Advanced)
        End If
    End Sub

    Private Sub AddRankCategoryRow(sortOrder As Integer, rank As JudoTimer.Messaging.Common.eRankGeneral)
        ' Each row gets the enum name, the sort order, the enum's description text and the enum
        ' value as a Short.
        mDB.RankCategories.AddRankCategoriesRow(rank.ToString, sortOrder, GetEnumDescription(rank), CShort(rank))
    End Sub

    ''' <summary>
    ''' Replaces the Ranks table with 20 judo ranks. Their call order gives sort indexes 0 to 19,
    ''' from white belt up. Ranks whose last flag is True go into the last rank category; the rest
    ''' go into the first.
    ''' </summary>
    Public Sub SetDefaultRanksJudo()
        If sManager.DB.RankCategories.Count = 0 Then AddDefaultRankCategories()
        mDB.Ranks.Rows.Clear()
        AddRankRow(My.Resources.Color_White, Color.White, True, True, False)
        AddRankRow(My.Resources.Color_Yellow, Color.Yellow, True, True, False)
        AddRankRow(My.Resources.Color_Yellow_1Stripe, Color.Yellow, True, False, False, 1, Color.Orange)
        AddRankRow(My.Resources.Color_Orange, Color.Orange, True, False, False)
        AddRankRow(My.Resources.Color_Orange_1Stripe, Color.Orange, True, False, False, 1, Color.Green)
        AddRankRow(My.Resources.Color_Green, Color.Green, True, True, False)
        AddRankRow(My.Resources.Color_Blue, Color.Blue, True, False, False)
        AddRankRow(My.Resources.Color_Purple, Color.Purple, True, False, False)
        AddRankRow(My.Resources.Rank_Sankyu, Color.FromArgb(64, 0, 0), True, True, True)
        AddRankRow(My.Resources.Rank_Nikyu, Color.FromArgb(64, 0, 0), True, True, True, 1, Color.Black)
        AddRankRow(My.Resources.Rank_Ikyu, Color.FromArgb(64, 0, 0), True, True, True, 2, Color.Black)
        AddRankRow(My.Resources.Rank_Shodan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_Nidan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_Sandan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_YoDan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_GoDan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_RokyuDan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_SichiDan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_HachiDan, Color.Black, False, True, True)
        AddRankRow(My.Resources.Rank_KuDan, Color.Black, False, True, True)
    End Sub
    ''' <summary>
    ''' Replaces all age categories with three contiguous ranges: 0–15, 16–34 and 35–99.
    ''' </summary>
    Public Sub SetDefaultAgeCategories()
        mDB.AgeCategory.Rows.Clear()
        mDB.AgeCategory.AddAgeCategoryRow(GetEnumDescription(JudoTimer.Messaging.Common.eAgeGroup.Youth), 0, 15)
        mDB.AgeCategory.AddAgeCategoryRow(GetEnumDescription(JudoTimer.Messaging.Common.eAgeGroup.Adults), 16, 34)
        mDB.AgeCategory.AddAgeCategoryRow(GetEnumDescription(JudoTimer.Messaging.Common.eAgeGroup.Seniors), 35, 99)
    End Sub

    ''' <summary>
    ''' A plain belt has no stripes; its stripe colour is set to the belt colour.
    ''' </summary>
    Private Sub AddRankRow(name As String, rankColor As Color, kids As Boolean, adults As Boolean, advanced As Boolean)
        AddRankRow(name, rankColor, kids, adults, advanced, 0, rankColor)
    End Sub
    ''' <summary>
    ''' The sort index is the row count before adding, so ranks are numbered in the order they are
    ''' added. Colours are stored as HTML strings, for example Color.White as "White" and
    ''' FromArgb(64, 0, 0) as "#400000".
    ''' </summary>
    Private Sub AddRankRow(name As String, rankColor As Color, kids As Boolean, adults As Boolean, advanced As Boolean, numStripes As Integer, stripeColor As Color)
        Dim sortIndex As Integer = mDB.Ranks.Count
        If sManager.DB.RankCategories.Count = 0 Then AddDefaultRankCategories()
        ' The first category row is the default. Advanced ranks take the last row, which after
        ' AddDefaultRankCategories is Advanced.
        Dim rankCat = sManager.DB.RankCategories.Item(0)
        If advanced Then rankCat = sManager.DB.RankCategories.Item(sManager.DB.RankCategories.Count - 1)
        mDB.Ranks.AddRanksRow(sortIndex, name, ColorTranslator.ToHtml(rankColor), ColorTranslator.ToHtml(stripeColor), numStripes, kids, adults, advanced, rankCat)
    End Sub

#End Region

    ''' <summary>
    ''' Takes the order from a ListView whose item Tags hold FightRows, numbering from 0 in display
    ''' order.
    ''' </summary>
    Private Sub SetFightOrder(ByVal items As ListView.ListViewItemCollection)
        mFightList.Clear()
        For Each lvi As ListViewItem In items
            Dim f As FightRow = lvi.Tag
            f.OrderWithinTournament = mFightList.Count
            mFightList.Add(f)
        Next
        gChangesMade = True
    End Sub

    Public Enum ShuffleAlgorithm
        Original = 0
        KeepRoundsTogether = 1
        KeepDivisionsTogether = 2
    End Enum

    ''' <summary>
    ''' Rebuilds the tournament order. Finished fights stay first, in their current order; then, for
    ''' each mat from 1 to NumberOfMats, ShuffleSub appends that mat's pending fights. Orders are
    ''' renumbered from 1, and the mat slots are recomputed.
    ''' </summary>
    Public Sub Shuffle(ByVal alg As ShuffleAlgorithm, ByVal orderByClause As List(Of Common.OrderByValue))
        Dim lst As New List(Of FightRow)
        For Each f In mFightList
            If f.Status = FightRow.eStatus.Done Then
                lst.Add(f)
            End If
        Next

        ' An exception is logged, and mFightList and the mat statuses are left as they were,
        ' because the list is only replaced at the end.
        Try
            Dim numMats = sManager.NumberOfMats

            For matNum = 1 To numMats
                lst.AddRange(ShuffleSub(alg, orderByClause, matNum))
            Next

            For idx = 0 To lst.Count - 1
                lst(idx).OrderWithinTournament = idx + 1
            Next

            mFightList = lst
            UpdateFightStatuses()
            gChangesMade = True
        Catch ex As Exception
            JudoTimer.Messaging.Common.WriteAudit(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Orders one mat's pending fights with the chosen algorithm. It gathers the divisions assigned
    ''' to the mat, the largest fight count of any one division and the total number of fights. When
    ''' order-by fields are given, the divisions are sorted by them first.
    ''' </summary>
    Private Function ShuffleSub(ByVal alg As ShuffleAlgorithm, ByVal orderByClause As List(Of Common.OrderByValue), ByVal matNum As Integer) As List(Of FightRow)
        Dim result As New List(Of FightRow)
        Dim highestMatchNumber As Integer = 0
        Dim divList As New List(Of Division)
        Dim maxRounds As Integer = 0
        For Each div In mDivisions.Values
            If div.MatNumber = matNum Then
                Dim NoGi As Boolean
                If Not div.Row.IsNoGiNull Then
                    NoGi = div.Row.NoGi
                Else
                    NoGi = False
                End If
                maxRounds = Math.Max(maxRounds, div.Fights.Count)
                divList.Add(div)
                highestMatchNumber += div.Fights.Count
            End If
        Next

        If orderByClause.Count > 0 Then
            divList.Sort(New SortDivByLen(orderByClause))
            For Each d In divList
            Next
        End If

        ' Interleaves divisions fight by fight, skipping finished fights. Example: A has a1, a2,
        ' a3 and B has b1, b2; the order is a1, b1, a2, b2, a3.
        If alg = ShuffleAlgorithm.Original Then
            'This is the original algoritm.
            For r = 0 To maxRounds - 1
                For Each div In divList
                    If r >= div.Fights.Count Then Continue For
                    Dim f = div.Fights.Item(r)
                    If f.Status = FightRow.eStatus.Done Then Continue For
                    result.Add(f)
                Next
            Next
        ElseIf alg = ShuffleAlgorithm.KeepDivisionsTogether Then
            ' Keeps each division's fights together but holds back a fight that would follow the
            ' last placed fight too closely. A fight is too close if it shares a competitor with
            ' it, is fed by it or feeds it, or waits on a held fight. Held fights wait in a FIFO
            ' queue, and leftovers go at the end.
            Dim hold As New Queue(Of FightRow)
            Dim lastF As FightRow = Nothing
            mHeldMatches.Clear()

            For Each div In divList
                For Each f In div.Fights
                    ' Only the front of the queue is tested, so one held fight that still cannot
                    ' follow keeps every fight behind it waiting too.
                    Do While hold.Count > 0
                        If Not FightsCanBeConsecutive(lastF, hold.Peek) Then Exit Do
                        Dim f2 = hold.Dequeue()
                        mHeldMatches.Remove(f2.ID)
                        result.Add(f2)
                        lastF = f2
                    Loop

                    'Check if we should add the fight to the held queue.
                    If f.Status <> FightRow.eStatus.Done Then
                        If FightsCanBeConsecutive(lastF, f) AndAlso Not FightDependsOnHeldFight(f) Then
                            'This wil be the next fight.
                            result.Add(f)
                            lastF = f
                        Else
                            'One of the competitors is currently in one of the held fights
                            hold.Enqueue(f)
                            mHeldMatches.Add(f.ID)
                        End If
                    End If
                Next
            Next
            'Now move all from the hold list to the result list.
            Do While hold.Count > 0
                result.Add(hold.Dequeue)
            Loop
        ElseIf alg = ShuffleAlgorithm.KeepRoundsTogether Then
            'This will use a FIFO approach.  The fights get sorted into a queue and each queue gets shuffled appropriately. 
            Dim opf As New Dictionary(Of Division, Integer)
            For Each div In mDivisions.Values
                opf(div) = 0
            Next

            Dim curRound As Integer = 1
            ' Each pass takes from every division either one fight (Swiss, round robin, team vs
            ' team) or as many fights as belong to the current round. A finished fight is skipped
            ' and lowers the target count. Example: an elimination bracket with rounds of 4, 2 and
            ' 1 fights gives 4, then 2, then 1 per pass.
            Do While result.Count < highestMatchNumber
                For Each div In divList
                    If div.Fights.Count = 0 Then Continue For

                    Dim maxP As Integer = Math.Log(div.Fights.Count, 2) - 2

                    'Now add the next x fights of the division (where x is determined by the div.Fights.Count)
                    Dim maxOPF As Integer = 0
                    Select Case div.BracketType
                        Case JudoTimer.Messaging.Common.eBracketType.Swiss, JudoTimer.Messaging.Common.eBracketType.RoundRobin, JudoTimer.Messaging.Common.eBracketType.TeamVsTeam
                            maxOPF = 1
                        Case Else
                            'We need to see what fights are allowed to be added in this round.
                            For Each f In div.Fights
                                If f.Round = curRound Then maxOPF += 1
                            Next
                    End Select
                    ' A division with no fights in the current round still contributes one fight,
                    ' so every pass moves each division forward.
                    If maxOPF = 0 Then maxOPF = 1
                    For idx = 0 To maxOPF - 1
                        If opf.Item(div) < div.Fights.Count Then
                            Dim f = div.Fights.Item(opf.Item(div))
                            If Not f.Status = FightRow.eStatus.Done Then
                                result.Add(f)
                            Else
                                highestMatchNumber -= 1
                            End If
                            opf.Item(div) += 1
                        End If
                    Next
                Next
                curRound += 1
            Loop
        End If

        Return result
    End Function


    Public ReadOnly Property DB() As TournamentDB
        Get
            Return mDB
        End Get
    End Property

    ''' <summary>
    ''' The row gets a new GUID and stays detached until AddPlayer attaches it.
    ''' </summary>
    Public Function NewCompetitor() As CompetitorRow
        Dim result = mDB.Competitor.NewCompetitorRow
        result.ID = Guid.NewGuid.ToString
        Return result
    End Function

    ''' <summary>
    ''' Unlike the competitor and division factories, the fight row is attached to the table at
    ''' once.
    ''' </summary>
    Public Function NewFight(ByVal divid As String) As FightRow
        Dim f = mDB.Fight.NewFightRow
        f.ID = Guid.NewGuid.ToString
        f.DivID = divid
        mDB.Fight.AddFightRow(f)
        Return f
    End Function

    ''' <summary>
    ''' Detached until AddDivision attaches it.
    ''' </summary>
    Public Function NewDivisionRow() As DivisionRow
        Dim div = mDB.Division.NewDivisionRow
        div.ID = Guid.NewGuid.ToString
        Return div
    End Function



    Public Sub RaiseMessageEvent(e As MessageEventArgs)
        RaiseEvent Message(Me, e)
    End Sub
    ''' <summary>
    ''' Once a minute, pushes the current on-the-mat state through mChannel.
    ''' </summary>
    Private Sub mKeepAliveTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles mKeepAliveTimer.Elapsed
        mChannel.RaiseOnTheMatUpdated()
    End Sub

    ''' <summary>
    ''' Always reports "Server"; values assigned to it are ignored.
    ''' </summary>
    Public Property DataSetSyncManagerID() As String Implements IDataSetSync.DataSetSyncManagerID
        Get
            Return "Server"
        End Get
        Set(value As String)

        End Set
    End Property
    Public Event DBRowChanged(sender As Object, e As DBRowChangeEventArgs) Implements IDataSetSync.DBRowChanged

    ''' <summary>
    ''' A client raises the change locally. The master broadcasts it to its connected clients
    ''' through the service.
    ''' </summary>
    Public Sub RaiseDBRowChangedOnClient(e As DBRowChangeEventArgs) Implements IDataSetSync.RaiseDBRowChangedOnClient
        If mClient IsNot Nothing Then
            RaiseEvent DBRowChanged(Me, e)
        Else
            TournamentManagerService.RaiseTournamentDBRowChangedOnClients(e)
        End If
    End Sub
    ''' <summary>
    ''' A client sends the change up to the master. The master, having no client, raises it locally.
    ''' </summary>
    Public Sub RaiseDBRowChangedOnServer(e As DBRowChangeEventArgs) Implements IDataSetSync.RaiseDBRowChangedOnServer
        If mClient IsNot Nothing Then 'Do not use mDSSync.IsMasterServer since that is always true at first.
            mClient.RaiseDBRowChangedOnServer(e)
        Else
            RaiseEvent DBRowChanged(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Changes pushed by the master are re-raised as this manager's own DBRowChanged.
    ''' </summary>
    Private Sub mClient_DBRowChanged(sender As Object, e As DBRowChangeEventArgs) Handles mClient.DBRowChanged
        RaiseEvent DBRowChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Rows added by the synchronizer are indexed like local additions. A division is wrapped and
    ''' its bracket generated, and a competitor goes through AddPlayer. These rows are already
    ''' attached, so neither is added to its table again.
    ''' </summary>
    Private Sub mDSSync_RowAdded(Sender As Object, e As System.Data.DataRowChangeEventArgs) Handles mDSSync.RowAdded
        If e.Row.Table.TableName = mDB.Division.TableName Then
            AddDivision(New Division(CType(e.Row, DivisionRow)))
        ElseIf e.Row.Table.TableName = mDB.Competitor.TableName Then
            AddPlayer(e.Row)
        End If
    End Sub

    ''' <summary>
    ''' Runs before the row is deleted, so its ID can still be read to unregister the division or
    ''' remove the competitor.
    ''' </summary>
    Private Sub mDSSync_RowDeleting(Sender As Object, e As System.Data.DataRowChangeEventArgs) Handles mDSSync.RowDeleting
        If e.Row.Table.TableName = mDB.Division.TableName Then
            Dim d As DivisionRow = e.Row
            If mDivisions.ContainsKey(d.ID) Then
                Dim d2 = mDivisions(d.ID)
                RemoveDivision(d2)
            End If
        ElseIf e.Row.Table.TableName = mDB.Competitor.TableName Then
            RemovePlayer(e.Row)
        End If
    End Sub

    ''' <summary>
    ''' Keeps IDs that start with "Rank" equal to "Rank" plus the sort order, for example sort order
    ''' 3 gives "Rank3", and a null order gives "Rank". Changing the ID raises RowChanged again, but
    ''' by then the ID matches and nothing further is written.
    ''' </summary>
    Private Sub mRankCategories_RowChanged(sender As Object, e As DataRowChangeEventArgs) Handles mRankCategories.RowChanged
        Dim r As RankCategoriesRow = e.Row
        If r.ID.StartsWith("Rank") Then
            Dim newName As String = "Rank" & If(r.IsSortOrderNull, "", r.SortOrder.ToString)
            If r.ID <> newName Then r.ID = newName
        End If
    End Sub

    ''' <summary>
    ''' Sorts fights by ascending OrderWithinTournament; UpdateFightList uses it before renumbering.
    ''' </summary>
    Private Class SortFightByOrderWithinTournament
        Implements IComparer(Of FightRow)
        Public Function Compare(ByVal x As FightRow, ByVal y As FightRow) As Integer Implements System.Collections.Generic.IComparer(Of FightRow).Compare
            Return x.OrderWithinTournament.CompareTo(y.OrderWithinTournament)
        End Function
    End Class
    ''' <summary>
    ''' Compares divisions by the order-by fields in turn, and the first field that differs decides.
    ''' Example: Age ascending then Weight with an odd direction; two divisions with the same
    ''' minimum age and weights 30 and 40 put the 40 division first.
    ''' </summary>
    Private Class SortDivByLen
        Implements IComparer(Of Division)
        Private mOrderBy As List(Of Common.OrderByValue)
        Public Sub New(orderBy As List(Of Common.OrderByValue))
            mOrderBy = orderBy
        End Sub


        Public Function Compare(ByVal x As Division, ByVal y As Division) As Integer Implements System.Collections.Generic.IComparer(Of Division).Compare
            For Each ov In mOrderBy
                Dim result As Integer
                Select Case ov.Field
                    Case Common.OrderByField.Age
                        result = x.MinAge.CompareTo(y.MinAge)
                    Case Common.OrderByField.Gender
                        result = x.Gender.CompareTo(y.Gender)
                    Case Common.OrderByField.Weight
                        result = x.MinWeight.CompareTo(y.MinWeight)
                    Case Common.OrderByField.NumberOfMatches
                        result = x.Fights.Count.CompareTo(y.Fights.Count)
                    Case Common.OrderByField.Rank
                        result = x.RankGeneralOrder.CompareTo(y.RankGeneralOrder)
                    Case Common.OrderByField.Gi_NoGi
                        result = 0 - x.Row.NoGi.CompareTo(y.Row.NoGi) 'Default is GI first.
                    Case Else
                        result = 0
                End Select

                If result <> 0 Then
                    ' An odd Direction value reverses the comparison for that field only.
                    If ov.Direction Mod 2 <> 0 Then result = -result 'Odd directions are descending
                    Return result
                End If
            Next
            Return 0
        End Function

    End Class


#Region "Held Matches"
    ''' <summary>
    ''' IDs of the fights currently in the KeepDivisionsTogether hold queue. ShuffleSub clears it at
    ''' the start and updates it whenever it enqueues or dequeues a fight.
    ''' </summary>
    Private mHeldMatches As New HashSet(Of String)
    ''' <summary>
    ''' True for a placeholder "W-&lt;id&gt;" or "L-&lt;id&gt;" whose fight is being held; a real
    ''' competitor ID gives False.
    ''' </summary>
    Private Function PlayerIsHeldFight(player As String) As Boolean
        If player.StartsWith("L-") OrElse player.StartsWith("W-") Then
            Return mHeldMatches.Contains(player.Substring(2))
        End If
        Return False
    End Function
    ''' <summary>
    ''' A fight whose LeftPlayerID or Player2ID waits on a held fight must itself be held, so it is
    ''' not placed before the fight that decides its competitor.
    ''' </summary>
    Private Function FightDependsOnHeldFight(f As FightRow) As Boolean
        If PlayerIsHeldFight(f.LeftPlayerID) OrElse PlayerIsHeldFight(f.Player2ID) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' With no previous fight, any fight may follow. Two fights may not run back to back if they
    ''' share a competitor, or if either one has a slot ending with the other's ID, meaning a
    ''' "W-"/"L-" placeholder fed by it.
    ''' </summary>
    Private Shared Function FightsCanBeConsecutive(ByVal f1 As FightRow, ByVal f2 As FightRow) As Boolean
        If f1 Is Nothing Or f1 Is Nothing Then Return True
        If f1.Player1ID = f2.Player1ID OrElse f1.Player1ID = f2.Player2ID OrElse f1.Player2ID = f2.Player1ID OrElse f1.Player2ID = f2.Player2ID Then Return False
        If f1.Player1ID.EndsWith(f2.ID) Or f1.Player2ID.EndsWith(f2.ID) Then Return False
        If f2.Player1ID.EndsWith(f1.ID) Or f2.Player2ID.EndsWith(f1.ID) Then Return False
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Works like the on-the-mat slot: unknown mats read "", and only a real change notifies the
    ''' service.
    ''' </summary>
    Public Property OnDeckFightID(MatNumber As Integer) As String
        Get
            SyncLock mSyncLock
                If mOnDeckFightID.ContainsKey(MatNumber) Then
                    Return mOnDeckFightID.Item(MatNumber)
                Else
                    Return ""
                End If
            End SyncLock
        End Get
        Set(value As String)
            SyncLock mSyncLock
                If Not mOnDeckFightID.ContainsKey(MatNumber) OrElse mOnDeckFightID(MatNumber) <> value Then
                    mOnDeckFightID(MatNumber) = value
                    TournamentManagerService.RaiseOnTheMatChanged()
                End If
            End SyncLock
        End Set
    End Property

    ''' <summary>
    ''' Same rules as the on-deck slot; UpdateFightStatuses clears it on mats with fewer than three
    ''' pending fights.
    ''' </summary>
    Public Property InTheHoleFightID(MatNumber As Integer) As String
        Get
            SyncLock mSyncLock
                If mInTheHoleFightID.ContainsKey(MatNumber) Then
                    Return mInTheHoleFightID.Item(MatNumber)
                Else
                    Return ""
                End If
            End SyncLock
        End Get
        Set(value As String)
            SyncLock mSyncLock
                If Not mInTheHoleFightID.ContainsKey(MatNumber) OrElse mInTheHoleFightID(MatNumber) <> value Then
                    mInTheHoleFightID(MatNumber) = value
                    TournamentManagerService.RaiseOnTheMatChanged()
                End If
            End SyncLock
        End Set
    End Property

#Region "DataSet Sync"
    ''' <summary>
    ''' Declared WithEvents so that mRankCategories_RowChanged receives this table's row changes.
    ''' </summary>
    Private WithEvents mRankCategories As RankCategoriesDataTable
#End Region

End Class
