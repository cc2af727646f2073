Imports System.Runtime.Remoting
Imports System.Threading

''' <summary>
''' Remoted object whose public methods, when called, re-raise the call as local events. Each method
''' catches and logs handler failures so they do not propagate back to the caller.
''' </summary>
Public Class EventDispatcher
    Inherits MarshalByRefObject

    ''' <summary>
    ''' The fight is passed ByRef so a handler can fill it in; with several handlers, the last
    ''' assignment wins.
    ''' </summary>
    Public Event GetFightEvent(ByRef f As Fight, ByVal MatNum As Integer, depth As FightQueuePosition)
    Public Event BeginFightEvent(ByVal id As String)
    Public Event EndFightEvent(ByVal id As String, ByVal Player1Score As Score, ByVal Player2Score As Score)
    Public Event Message(ByVal msg As String, ByVal TextColor As System.Drawing.Color)
    Public Event OnTheMatUpdated()

    Public Sub BeginFight(ByVal id As String)
        Try
            RaiseEvent BeginFightEvent(id)
        Catch ex As System.Exception
            WriteAudit(ex)
        End Try
    End Sub

    Public Sub EndFight(ByVal id As String, ByVal Player1ScoreXML As String, ByVal Player2ScoreXML As String)
        Try
            Dim xml As New System.Xml.XmlDocument
            xml.LoadXml(Player1ScoreXML)
            ' Each score is rebuilt from the first child node of its parsed XML document before
            ' the event is raised.
            Dim s1 As New Score(xml.ChildNodes.Item(0))
            xml = New System.Xml.XmlDocument
            xml.LoadXml(Player2ScoreXML)
            Dim s2 As New Score(xml.ChildNodes.Item(0))
            RaiseEvent EndFightEvent(id, s1, s2)
        Catch ex As System.Exception
            WriteAudit(ex)
        End Try
    End Sub

    Public Function GetFight(ByVal MatNumber As Integer, ByVal depth As FightQueuePosition) As Fight
        Dim f As Fight = Nothing
        Try
            ' With no handler attached, f stays Nothing and is returned as is.
            RaiseEvent GetFightEvent(f, MatNumber, depth)
        Catch ex As System.Exception
            WriteAudit(ex)
            Return Nothing
        End Try
        Return f
    End Function

    Public Function GetFight(MatNumber As Integer) As Fight
        Return GetFight(MatNumber, FightQueuePosition.OnTheMat)
    End Function

    Public Sub SendMessage(ByVal msg As String, ByVal TextColor As System.Drawing.Color)
        Try
            Dim h As [Delegate]
            ' Handlers are called one at a time from a snapshot of the invocation list, so
            ' removing one mid-loop is fine. A handler that throws is logged and unsubscribed, so
            ' later messages skip it.
            For Each h In Me.MessageEvent.GetInvocationList()
                Try
                    h.Method.Invoke(h.Target, New Object() {msg, TextColor})
                Catch ex As System.Exception
                    WriteAudit(ex)
                    Me.MessageEvent = CType([Delegate].Remove(Me.MessageEvent, h), MessageEventHandler)
                End Try
            Next
        Catch ex As System.Exception
            WriteAudit(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hands the work to the thread pool and returns at once, so handlers run on a pool thread.
    ''' </summary>
    Public Sub RaiseOnTheMatUpdated()
        ' this method is called from the timer process, as such we cannot block for any extended time
        ThreadPool.QueueUserWorkItem(AddressOf RaiseOnTheMatUpdatedBackgroundThread, Nothing)
    End Sub

    Private Sub RaiseOnTheMatUpdatedBackgroundThread(ByVal obj As Object)
        Try
            For Each h As [Delegate] In Me.OnTheMatUpdatedEvent.GetInvocationList()
                Try
                    h.Method.Invoke(h.Target, Nothing)
                Catch ex As System.Exception
                    WriteAudit(ex)
                    ' Same per-handler isolation as SendMessage: a failing handler is logged and
                    ' removed.
                    Me.OnTheMatUpdatedEvent = CType([Delegate].Remove(Me.OnTheMatUpdatedEvent, h), OnTheMatUpdatedEventHandler)
                End Try
            Next
        Catch ex As System.Exception
            WriteAudit(ex)
        End Try
    End Sub

    ' so that it will never time out
    Public Overrides Function InitializeLifetimeService() As Object
        ' Returning Nothing gives an infinite lease, so the remoting infrastructure never collects
        ' this object.
        Return Nothing
    End Function
End Class
