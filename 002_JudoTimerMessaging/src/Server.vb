Option Strict On

Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp

Public Class Server
    Private mChannel As TcpChannel


    ''' <summary>
    ''' Opens a TCP remoting channel on PortNum using binary formatting at TypeFilterLevel.Full on
    ''' both the channel properties and the server sink. It passes a Nothing client provider, then
    ''' publishes one shared EventDispatcher instance under the URI "Channel".
    ''' </summary>
    Public Sub New(ByVal PortNum As Integer)
        Dim props As New Hashtable
        Dim ServerProv As New BinaryServerFormatterSinkProvider
        Dim ClientProv As BinaryClientFormatterSinkProvider = Nothing

        props("port") = PortNum
        props("typeFilterLevel") = TypeFilterLevel.Full
        ServerProv.TypeFilterLevel = TypeFilterLevel.Full

        mChannel = New TcpChannel(props, ClientProv, ServerProv)
        ChannelServices.RegisterChannel(mChannel, False)

        RemotingConfiguration.RegisterWellKnownServiceType _
          (GetType(EventDispatcher), "Channel", WellKnownObjectMode.Singleton)
    End Sub

    Public Shared Sub RegisterService(ByVal name As String, ByVal ServiceType As Type, ByVal ObjectMode As WellKnownObjectMode)
        RemotingConfiguration.RegisterWellKnownServiceType(ServiceType, name, ObjectMode)
    End Sub

    ''' <summary>
    ''' Same as the overload above, but always registers the service as a Singleton.
    ''' </summary>
    Public Shared Sub RegisterService(ByVal name As String, ByVal ServiceType As Type)
        RemotingConfiguration.RegisterWellKnownServiceType(ServiceType, name, WellKnownObjectMode.Singleton)
    End Sub

End Class
