Imports System.ServiceModel

Public Interface ITournamentManagerCallbacks
    <OperationContract(IsOneWay:=True)>
    Sub OnOnTheMatUpdated()
    <OperationContract(IsOneWay:=True)>
    Sub OnTournamentDBRowChange(ByVal e As DBRowChangeEventArgs)
    <OperationContract(IsOneWay:=True)>
    Sub OnMessage(ByVal msg As String, ByVal TextColor As Drawing.Color)
    ''' <summary>
    ''' One-way like the notifications: under Mono the service takes a callback's reply for a new
    ''' request and the waiting call swallows the client's next one. A lost client still fails the send.
    ''' </summary>
    <OperationContract(IsOneWay:=True)>
    Sub GetID()
End Interface
