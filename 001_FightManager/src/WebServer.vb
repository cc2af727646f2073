Imports System.Net

Public Class WebServer
    Private _listener As HttpListener
    Private _prefix As String
    Private _virtualDirectory As String
    Private _thread As Threading.Thread
    Private _Sessions As New Concurrent.ConcurrentDictionary(Of String, Session)
    Private _DocFolders As New List(Of String)
    Private _Pages As New List(Of Page)

    Public Sub New()
        _virtualDirectory = "/TournamentManager/"
        ' The "+" host binds every host name on the WebPort setting's port, and HttpListener requires the
        ' prefix to end with "/", as the virtual directory does.
        _prefix = String.Format("http://+:{0}{1}", My.Settings.WebPort, _virtualDirectory)

        _DocFolders.Add("WebPages")
        _DocFolders.Add("Scripts")
        _DocFolders.Add("Content")

        ' Every concrete Page subclass in this assembly is created here, so each needs a public
        ' parameterless constructor or this constructor throws.
        Dim ts = Me.GetType.Assembly.GetTypes
        For Each t In ts
            If t.IsSubclassOf(GetType(Page)) AndAlso Not t.IsAbstract Then
                Dim p = TryCast(Activator.CreateInstance(t), Page)
                If p IsNot Nothing Then Pages.Add(p)
            End If
        Next
    End Sub

    Public Sub Start()
        Try
            If HttpListener.IsSupported = False Then Return
            'Make sure web port is not the root function port
            If My.Settings.WebPort <= 0 OrElse My.Settings.WebPort = My.Settings.ServerPort Then Return

            _listener = New HttpListener
            _listener.Prefixes.Add(_prefix)
            _listener.Start()
            ' Accepting runs on its own thread, and each request goes to the thread pool so a slow
            ' page does not hold up the next accept.
            _thread = New Threading.Thread(AddressOf Me.Listen)
            _thread.Name = "WebServer"
            _thread.Start()

        Catch ex As Exception
            ' A listener that failed to start (the port is taken) is dropped, so Stop has nothing to stop.
            _listener = Nothing
        End Try

    End Sub
    Public Sub [Stop]()
        If _listener IsNot Nothing Then
            _listener.Stop()
            _listener = Nothing
        End If
        ' Listen ends by itself once the listener is dropped; Abort (which can crash Mono) is left for a thread that does not.
        If _thread IsNot Nothing AndAlso Not _thread.Join(2000) Then
            _thread.Abort()
        End If
    End Sub

    Private ReadOnly Property Pages() As List(Of Page)
        Get
            Return _Pages
        End Get
    End Property

    Private Sub Listen()
        ' Stop drops the listener; the thread then ends here rather than spinning until it is aborted.
        While _listener IsNot Nothing
            Try
                Dim ctx = _listener.GetContext()
                Threading.ThreadPool.QueueUserWorkItem(AddressOf Me.processRequest, ctx)
            Catch ex As Threading.ThreadAbortException
                Exit While
            Catch ex As Exception
            End Try
        End While
    End Sub

    Private Sub TraceRequest(ByVal context As HttpListenerContext)

        For Each v In context.Request.Headers
        Next
        For Each v As Cookie In context.Request.Cookies
        Next

    End Sub

    Private Sub processRequest(ByVal obj As Object)
        Dim context As HttpListenerContext = CType(obj, HttpListenerContext)
        Try
            TraceRequest(context)

            Dim path = context.Request.Url.AbsolutePath
            ' For example, "/TournamentManager/Scripts/app.js" becomes "Scripts/app.js", and the
            ' site root becomes "".
            path = path.Replace(_virtualDirectory, "")

            ' Page paths are checked before files, and sessions are only created for page
            ' requests.
            For Each p In Pages
                If p.Path = path Then
                    Dim id = GetSessionID(context)
                    ' Requests carrying the same cookie value share one Session, and an unknown
                    ' value gets a new one.
                    Dim s = _Sessions.GetOrAdd(id, Function(key) New Session)
                    p.ProcessRequest(context, s)
                    Return
                End If
            Next

            Dim filePath = FindFile(path)
            Dim ostream = context.Response.OutputStream
            If String.IsNullOrEmpty(filePath) Then
                'File not found
                context.Response.StatusCode = 404
            Else
                Dim fi As New IO.FileInfo(filePath)
                context.Response.ContentType = GetMimeType(filePath)
                Dim data = IO.File.ReadAllBytes(filePath)
                ' The length is set before the body is written.
                context.Response.ContentLength64 = data.Length
                ' The status goes before the body too: once the body is written the headers are sent.
                context.Response.StatusCode = 200
                ostream.Write(data, 0, data.Length)
            End If

            ostream.Close()
        Catch ex As ObjectDisposedException
            ' Mono's listener has already answered and closed the response (411 for a POST without a body).
        Catch ex As Exception
            context.Response.StatusCode = 500
            context.Response.OutputStream.Close()
        End Try
    End Sub

    Private Function GetMimeType(ByVal filename As String) As String
        Dim re As String
        ' Extensions are compared case-insensitively, and any unlisted type is sent as text/html.
        Dim ext = IO.Path.GetExtension(filename).ToLower
        Select Case ext
            Case ".html", ".htm" : re = "text/html"
            Case ".css" : re = "text/css"
            Case ".js" : re = "application/javascript"
            Case ".json", ".map" : re = "application/json"
            Case ".jpg", ".jpeg" : re = "image/jpeg"
            Case ".png" : re = "image/png"

            Case Else
                re = "text/html"
        End Select
        Return re
    End Function

    Private Function FindFile(ByVal path As String) As String
        ' An empty path serves the start page.
        If path = "" Then path = "index.html"
        Dim exePath = My.Application.Info.DirectoryPath
        'Remove /bin/Debug
        If exePath.EndsWith("\bin\Debug") Then
            exePath = exePath.Replace("\bin\Debug", "")
        End If
        ' Folders are tried in order, and the first existing file wins.
        For Each folder In _DocFolders
            Dim webPath = exePath & "\" & folder
            Dim filePath As String

            ' A request like "Scripts/app.js" maps into Scripts itself, while a bare "index.html"
            ' is tried in each folder.
            If path.StartsWith(folder & "/") Then
                filePath = IO.Path.Combine(webPath, path.Substring(folder.Length + 1))
            Else
                filePath = IO.Path.Combine(webPath, path)
            End If

            ' Combine returns a rooted path unchanged, so the prefix check drops results outside
            ' the folder.
            If filePath.StartsWith(webPath) AndAlso IO.File.Exists(filePath) Then
                Return filePath
            End If
        Next
        Return Nothing
    End Function

    Private Function GetSessionID(ByVal context As HttpListenerContext) As String
        'Check for cookie
        For Each v As Cookie In context.Request.Cookies
            If v.Name = "SessionID" Then
                Return v.Value
            End If
        Next

        Dim ck As New Cookie("SessionID", Guid.NewGuid.ToString)
        ck.HttpOnly = True
        ' The cookie path limits the cookie to this app's URLs.
        ck.Path = _virtualDirectory
        context.Response.Cookies.Add(ck)
        Return ck.Value
    End Function


End Class
