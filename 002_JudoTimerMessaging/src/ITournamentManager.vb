' WCF service contract through which clients reach the tournament manager inside a required
' session, with ITournamentManagerCallbacks as the duplex callback channel. Most operations are
' one-way, so callers get neither results nor service faults back from them. Only GetFight and
' GetTable wait for a reply.
Imports JudoTimer.Common
Imports System.ServiceModel

<ServiceContract(SessionMode:=SessionMode.Required, CallbackContract:=GetType(ITournamentManagerCallbacks))>
Public Interface ITournamentManager
    <OperationContract(IsOneWay:=True)>
    Sub InitializeClient(ByVal clientID As String)
    <OperationContract(IsOneWay:=True)>
    Sub BeginFight(ByVal id As String)
    <OperationContract(IsOneWay:=True)>
    Sub EndFight(ByVal id As String, ByVal Player1ScoreXML As String, ByVal Player2ScoreXML As String)
    <OperationContract()>
    Function GetFight(ByVal matNumber As Integer, ByVal depth As FightQueuePosition) As Fight
    <OperationContract(IsOneWay:=True)>
    Sub SendMessage(ByVal msg As String, TextColor As Drawing.Color)
    <OperationContract(IsOneWay:=True)>
    Sub TerminateClient(ByVal clientID As String)
    <OperationContract(IsOneWay:=True)>
    Sub OnTournamentDBRowChange(e As DBRowChangeEventArgs)
    <OperationContract()>
    Function GetTable(tableName As String) As String
End Interface
