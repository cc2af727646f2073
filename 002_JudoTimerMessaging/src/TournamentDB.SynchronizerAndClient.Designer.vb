Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml


Partial Public Class TournamentDB
    Inherits Global.System.Data.DataSet
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub TournamentInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As TournamentInfoRowChangeEvent)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub WeightClassRowChangeEventHandler(ByVal sender As Object, ByVal e As WeightClassRowChangeEvent)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub RefereesRowChangeEventHandler(ByVal sender As Object, ByVal e As RefereesRowChangeEvent)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub ScoreRowChangeEventHandler(ByVal sender As Object, ByVal e As ScoreRowChangeEvent)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub TeamCompetitorsRowChangeEventHandler(ByVal sender As Object, ByVal e As TeamCompetitorsRowChangeEvent)
    
End Class
<DataContract()>
Public Class DBRowChangeEventArgs
    Inherits System.EventArgs
    <DataMember()> _
    Private mXml As String
    <DataMember()> _
    Private mAction As DataRowAction
    <DataMember()> _
    Private mInstigator As String

    Public Sub New()

    End Sub
    Public Sub New(ByVal instigator As String, ByVal row As DataRow, ByVal action As DataRowAction)
        Dim sb As New System.Text.StringBuilder
        Dim settings As New Xml.XmlWriterSettings
        settings.OmitXmlDeclaration = True
        Dim writer As Xml.XmlWriter = Xml.XmlWriter.Create(sb, settings)
        writer.WriteStartElement(row.Table.TableName)
        For Each column As DataColumn In row.Table.Columns
            If Not row.IsNull(column) Then
                writer.WriteElementString(column.ColumnName.Replace(" ", ""), row(column).ToString)
            End If
        Next
        writer.WriteEndElement()
        writer.Flush()
        mXml = sb.ToString
        mAction = action
        mInstigator = instigator
    End Sub
    Public ReadOnly Property Action() As DataRowAction
        Get
            Return mAction
        End Get
    End Property
    Public ReadOnly Property RowXml() As String
        Get
            Return mXml
        End Get
    End Property
    Public ReadOnly Property Instigator As String
        Get
            Return mInstigator
        End Get
    End Property
End Class
Public Class DataSetSynchronizer

#Region "Declarations"
    Private mDataSet As DataSet
    Private WithEvents mSync As IDataSetSync
    Private mID As String = Guid.NewGuid.ToString
    Private mIsServer As Boolean
    Private mInternalRowChange As DataRow
#End Region

#Region "Constructor"
    Public Sub New(ByVal ds As DataSet, ByVal syncronizer As IDataSetSync, ByVal isServer As Boolean)
        mDataSet = ds
        mSync = syncronizer
        mIsServer = isServer
    End Sub
#End Region

#Region "Main Methods"
    Public Sub WatchTable(ByVal tableName As String)
        AddHandler mDataSet.Tables(tableName).RowChanged, AddressOf OnRowChanged
        AddHandler mDataSet.Tables(tableName).RowDeleting, AddressOf OnRowDeleted
    End Sub

    Private Sub OnRowChanged(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        If e.Row IsNot mInternalRowChange Then
            mSync.RaiseDBRowChangedOnServer(New DBRowChangeEventArgs(mID, e.Row, e.Action))
        End If
    End Sub
    Private Sub OnRowDeleted(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        If e.Row IsNot mInternalRowChange Then
            mSync.RaiseDBRowChangedOnServer(New DBRowChangeEventArgs(mID, e.Row, e.Action))
        End If
    End Sub
    Private Sub mSync_DBRowChanged(ByVal sender As Object, ByVal e As DBRowChangeEventArgs) Handles mSync.DBRowChanged
        If e.Instigator <> mID Then
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(e.RowXml)
            Dim n As Xml.XmlNode = doc.ChildNodes(0)
            LoadRow(n, e.Action)
        End If
        If mIsServer Then
            mSync.RaiseDBRowChangedOnClient(e)
        End If
    End Sub
    Private Sub LoadRow(ByVal rowNode As Xml.XmlNode, ByVal action As DataRowAction)
        If mDataSet.Tables.Contains(rowNode.Name) Then
            Dim tab As DataTable = mDataSet.Tables(rowNode.Name)
            Dim values As New Dictionary(Of String, String)
            For Each n As Xml.XmlNode In rowNode.ChildNodes
                values(n.Name) = n.InnerText
            Next
            Dim rowKey As New List(Of Object)
            For Each pkCol As DataColumn In tab.PrimaryKey
                If values.ContainsKey(pkCol.ColumnName.Replace(" ", "")) Then
                    rowKey.Add(ComponentModel.TypeDescriptor.GetConverter(pkCol.DataType).ConvertFromString(values(pkCol.ColumnName.Replace(" ", ""))))
                Else
                    rowKey.Add(DBNull.Value)
                End If
            Next
            Dim trow As DataRow = tab.Rows.Find(rowKey.ToArray)
            If trow IsNot Nothing Then
                mInternalRowChange = trow
                If action = DataRowAction.Delete Then
                    RaiseEvent RowDeleting(Me, New System.Data.DataRowChangeEventArgs(trow, action))
                    trow.Delete()
                Else
                    RaiseEvent RowChanging(Me, New System.Data.DataRowChangeEventArgs(trow, DataRowAction.Change))
                    UpdateRow(trow, values)
                    RaiseEvent RowChanged(Me, New System.Data.DataRowChangeEventArgs(trow, DataRowAction.Change))
                End If
                mInternalRowChange = Nothing
            ElseIf action <> DataRowAction.Delete Then
                trow = tab.NewRow
                mInternalRowChange = trow
                UpdateRow(trow, values)
                Try
                    tab.Rows.Add(trow)
                Catch ex As Exception
                    Common.WriteAudit(ex)
                End Try
                If trow.RowState <> DataRowState.Detached Then RaiseEvent RowAdded(Me, New System.Data.DataRowChangeEventArgs(trow, DataRowAction.Add))
                mInternalRowChange = Nothing
            End If
        End If
    End Sub
    Public Sub LoadTable(ByVal tableXml As String)
        Try
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(tableXml)
            Dim tableNode As Xml.XmlNode = doc.ChildNodes(0)
            For Each c As Xml.XmlNode In tableNode.ChildNodes
                LoadRow(c, DataRowAction.Change)
            Next
        Catch ex As Exception
            Common.WriteAudit(ex)
        End Try
    End Sub
    Public Class DivisionRowEventArgs
        Inherits EventArgs
        Public Property Row As TournamentDB.DivisionRow
        Friend Sub New(ByVal row As DataRow)
            Me.Row = row
        End Sub
    End Class
    Public Class CompetitorRowEventArgs
        Inherits EventArgs
        Public Property Row As TournamentDB.CompetitorRow
        Friend Sub New(ByVal row As DataRow)
            Me.Row = row
        End Sub
    End Class

    Public Event RowAdded(ByVal Sender As Object, ByVal e As DataRowChangeEventArgs)
    Public Event RowDeleting(ByVal Sender As Object, ByVal e As DataRowChangeEventArgs)
    Public Event RowChanging(ByVal Sender As Object, ByVal e As DataRowChangeEventArgs)
    Public Event RowChanged(ByVal Sender As Object, ByVal e As DataRowChangeEventArgs)
#End Region

#Region "Helper Methods"

    Private Sub UpdateRow(ByVal row As DataRow, ByVal newValues As Dictionary(Of String, String))
        row.BeginEdit()
        For Each col As DataColumn In row.Table.Columns
            If newValues.ContainsKey(col.ColumnName.Replace(" ", "")) Then
                Dim strVal As String = newValues(col.ColumnName.Replace(" ", ""))
                row(col) = ComponentModel.TypeDescriptor.GetConverter(col.DataType).ConvertFromString(strVal)
            Else
                row(col) = DBNull.Value
            End If
        Next
        row.EndEdit()
    End Sub

#End Region


End Class
Public Class TournamentManagerClient
    Inherits System.ServiceModel.DuplexClientBase(Of ITournamentManager)
    Implements IDataSetSync

#Region "Callbacks"
    Private Class Callbacks
        Implements ITournamentManagerCallbacks

        Public Event OnTheMatChanged(sender As Object, e As EventArgs)
        Public Event TournamentDBRowChange(sender As Object, e As DBRowChangeEventArgs)
        Public Event Message(msg As String, TextColor As Drawing.Color)
        Private mID As String
        Public Sub New(ByVal id As String)
            mID = id
        End Sub
        Public Sub OnOnTheMatUpdated() Implements ITournamentManagerCallbacks.OnOnTheMatUpdated
            RaiseEvent OnTheMatChanged(Me, New EventArgs)
        End Sub

        Public Sub OnTournamentDBRowChange(e As DBRowChangeEventArgs) Implements ITournamentManagerCallbacks.OnTournamentDBRowChange
            RaiseEvent TournamentDBRowChange(Me, e)
        End Sub

        Public Sub OnMessage(msg As String, TextColor As Drawing.Color) Implements ITournamentManagerCallbacks.OnMessage
            RaiseEvent Message(msg, TextColor)
        End Sub

        Public Sub GetID() Implements ITournamentManagerCallbacks.GetID
        End Sub

    End Class
    Private WithEvents mCallbacks As Callbacks
#End Region


    Private mID As String
    Public Event OnTheMatChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event Message(msg As String, TextColor As Drawing.Color)

#Region "Constructors/Instantiation"

    Private Sub New(ByVal callbacks As Callbacks, ByVal binding As System.ServiceModel.Channels.Binding, ByVal endpt As System.ServiceModel.EndpointAddress)
        MyBase.New(New ServiceModel.InstanceContext(callbacks), binding, endpt)
    End Sub
    Public Shared Function CreateInstance(ByVal binding As System.ServiceModel.Channels.Binding, ByVal endpt As System.ServiceModel.EndpointAddress) As TournamentManagerClient
        Dim id As String = Guid.NewGuid.ToString
        Common.WriteLog("Tournament Manager client created: ID = " & id)
        Dim callbacks As New Callbacks(id)
        Dim tmc As New TournamentManagerClient(callbacks, binding, endpt)
        tmc.mCallbacks = callbacks
        tmc.mID = id
        tmc.Channel.InitializeClient(id)
        Return tmc
    End Function

    Public Shared ReadOnly Property DefaultBinding As ServiceModel.NetTcpBinding
        Get
            Dim tcpBinding As New ServiceModel.NetTcpBinding(ServiceModel.SecurityMode.None, True)
            tcpBinding.Security.Transport.ClientCredentialType = ServiceModel.TcpClientCredentialType.Certificate
            tcpBinding.MaxReceivedMessageSize = 16777216
            tcpBinding.ReaderQuotas.MaxStringContentLength = 16777216
            tcpBinding.ReaderQuotas.MaxArrayLength = 16777216

            tcpBinding.OpenTimeout = TimeSpan.FromSeconds(10)
            tcpBinding.ReceiveTimeout = TimeSpan.FromSeconds(4)
            tcpBinding.SendTimeout = TimeSpan.FromSeconds(4)
            Return tcpBinding
        End Get
    End Property
#End Region

#Region "Methods"
    Public Event DBRowChanged(ByVal sender As Object, ByVal e As DBRowChangeEventArgs) Implements IDataSetSync.DBRowChanged


    Private Sub mCallbacks_OnTheMatChanged(sender As Object, e As EventArgs) Handles mCallbacks.OnTheMatChanged
        RaiseEvent OnTheMatChanged(Me, e)
    End Sub
    Private Sub mCallbacks_TournamentDBRowChange(sender As Object, e As EventArgs) Handles mCallbacks.TournamentDBRowChange
        RaiseEvent DBRowChanged(Me, e)
    End Sub
    Private Sub mCallbacks_Message(msg As String, TextColor As Drawing.Color) Handles mCallbacks.Message
        RaiseEvent Message(msg, TextColor)
    End Sub
    Public Sub BeginFight(id As String)
        Me.Channel.BeginFight(id)
    End Sub

    Public Sub EndFight(id As String, player1ScoreXML As String, player2ScoreXML As String)
        Me.Channel.EndFight(id, player1ScoreXML, player2ScoreXML)
    End Sub

    Public Function GetFight(matNumber As Integer, depth As Common.FightQueuePosition) As Fight
        Return Me.Channel.GetFight(matNumber, depth)
    End Function

    Public Sub SendMessage(msg As String, textColor As System.Drawing.Color)
        Me.Channel.SendMessage(msg, textColor)
    End Sub
    Public Sub TerminateClient()
        Me.Channel.TerminateClient(mID)
    End Sub
    ''' <summary>
    ''' Under Mono a duplex session's Close waits out its whole timeout for a reply that never comes,
    ''' so the connection is dropped instead.
    ''' </summary>
    Public Shadows Sub Close()
        Abort()
    End Sub

    Public Function GetTable(tablename As String) As String
        Return Channel.GetTable(tablename)
    End Function

    Public Property DataSetSyncManagerID As String Implements IDataSetSync.DataSetSyncManagerID

    Public Sub RaiseDBRowChangedOnServer(e As DBRowChangeEventArgs) Implements IDataSetSync.RaiseDBRowChangedOnServer
        Channel.OnTournamentDBRowChange(e)
    End Sub

    Public Sub RaiseDBRowChangedOnClient(e As DBRowChangeEventArgs) Implements IDataSetSync.RaiseDBRowChangedOnClient
        RaiseEvent DBRowChanged(Me, e)
    End Sub
#End Region

End Class
