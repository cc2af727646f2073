Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Net.Sockets
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Remoting
Imports System.Runtime.Serialization.Formatters

<System.Serializable()> _
Public Class Client
    Implements IDisposable

    Private mChannel As System.Runtime.Remoting.Channels.Tcp.TcpChannel
    Private mUrl As String

    Public Sub New(ByVal ServerHost As String, ByVal ServerPort As Integer, ClientIP As String)
        mUrl = String.Format("tcp://{0}:{1}/", ServerHost, ServerPort)

        Dim clientProvider As New BinaryClientFormatterSinkProvider()
        Dim serverProvider As New BinaryServerFormatterSinkProvider()
        serverProvider.TypeFilterLevel = TypeFilterLevel.Low
        Dim props As New Hashtable
        props("port") = 0
        props("name") = System.Guid.NewGuid().ToString
        If String.IsNullOrEmpty(ClientIP) Then
            ClientIP = My.Computer.Name
        End If
        props.Item("machineName") = ClientIP
        props("typeFilterLevel") = TypeFilterLevel.Low
        mChannel = New System.Runtime.Remoting.Channels.Tcp.TcpChannel(props, clientProvider, serverProvider)
        ChannelServices.RegisterChannel(mChannel, False)
    End Sub

    Public Function GetChannel() As EventDispatcher
        Return CType( _
            Activator.GetObject(GetType(EventDispatcher), mUrl & "Channel"), EventDispatcher)
    End Function

    Public Sub Close()
        If mChannel IsNot Nothing Then
            mChannel = Nothing
        End If
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
