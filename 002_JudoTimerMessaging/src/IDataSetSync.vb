' Contract for relaying data row changes, made up of an ID, the DBRowChanged event, and raise
' methods for the client and server sides.
Imports MyControls

Public Interface IDataSetSync
    Event DBRowChanged(ByVal sender As Object, ByVal e As DBRowChangeEventArgs)

    Property DataSetSyncManagerID As String
    Sub RaiseDBRowChangedOnClient(ByVal e As DBRowChangeEventArgs)
    Sub RaiseDBRowChangedOnServer(ByVal e As DBRowChangeEventArgs)
End Interface
