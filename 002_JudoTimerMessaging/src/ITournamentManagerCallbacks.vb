Imports System.ServiceModel

Public Interface ITournamentManagerCallbacks
    <OperationContract(IsOneWay:=True)>
    Sub OnOnTheMatUpdated()
    <OperationContract(IsOneWay:=True)>
    Sub OnTournamentDBRowChange(ByVal e As DBRowChangeEventArgs)
    <OperationContract(IsOneWay:=True)>
    Sub OnMessage(ByVal msg As String, ByVal TextColor As Drawing.Color)
    ''' <summary>
    ''' Not one-way, unlike the notifications, so the server waits for the reply.
    ''' </summary>
    <OperationContract>
    Function GetID() As String
End Interface
