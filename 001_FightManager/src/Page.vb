' Serves pages over HttpListener. A request enters through the context overload of ProcessRequest,
' which splits it into request and response, and the string overload that subclasses override
' builds the text sent back as UTF-8. Helpers read posted forms, in either a JSON-like or a
' URL-encoded shape, into a string dictionary, and turn rows, dictionaries and lists into JSON.
' JSONify and CopyRowToDictionary call each other for rows, and a per-thread set stops a row from
' being written inside itself.
Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' Having no constructor of its own, it runs the parameterless base constructor, so its Path is
''' "DefaultPage" and it answers with the base Hello world page.
''' </summary>
Public Class DefaultPage
    Inherits Page
End Class

Public MustInherit Class Page
    Private _Path As String

    Protected Sub New(ByVal path As String)
        Me._Path = path
    End Sub

    Protected Sub New()
        ' Uses the most derived class name, not Page.
        Me._Path = Me.GetType().Name
    End Sub

    Public ReadOnly Property Path As String
        Get
            Return Me._Path
        End Get
    End Property

    Public Overridable Sub ProcessRequest(ByVal context As HttpListenerContext, ByVal session As Session)
        Me.ProcessRequest(context.Request, context.Response, session)
    End Sub

    Public Overridable Sub ProcessRequest(ByVal request As HttpListenerRequest, ByVal response As HttpListenerResponse, ByVal session As Session)

        Try
            Dim text As String = Me.ProcessRequest(request, session)
            Dim bytes As Byte() = UTF8Encoding.UTF8.GetBytes(text)
            ' The length comes from the encoded byte count, not the character count, because UTF-8
            ' may use several bytes per character.
            response.ContentLength64 = bytes.Length
            Dim output As Stream = response.OutputStream
            output.Write(bytes, 0, bytes.Length)
            output.Close()
        Catch ex As Exception
            ' Any exception from the page or the write ends the response as a bare 500 with no
            ' body.
            response.StatusCode = 500
            response.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A body starting with "{" is read as a flat JSON object: the braces are cut off, SplitCSV
    ''' splits the pairs, each pair splits on its first colon, and quotes are trimmed, so every
    ''' value arrives as a string and a repeated key keeps its last value. Any other body is parsed
    ''' as URL-encoded fields, and an empty body gives an empty dictionary.
    ''' </summary>
    Protected Function ReadForm(ByVal request As HttpListenerRequest) As Dictionary(Of String, String)

        Using reader = New System.IO.StreamReader(request.InputStream)
            Dim result = New Dictionary(Of String, String)()
            Dim body = reader.ReadToEnd()
            If body.StartsWith("{") Then
                ' json format form data
                body = body.Trim()
                body = body.Substring(1, body.Length - 2)
                Dim items As IEnumerable(Of String) = SplitCSV(body)
                For Each item As String In items
                    ' Limiting the split to two pieces keeps later colons in the value, so a:12:30
                    ' gives key a and value 12:30.
                    Dim fields = item.Split(New Char() {":"c}, 2)
                    If fields.Length = 2 Then
                        result(fields(0).Trim().Trim(New Char() {""""c})) = fields(1).Trim().Trim(New Char() {""""c})
                    End If
                Next
            Else
                Dim form = System.Web.HttpUtility.ParseQueryString(body)
                For Each key As String In form.AllKeys
                    ' ParseQueryString files a field that has no "=" under a Nothing key, and such
                    ' fields are skipped.
                    If Not key Is Nothing Then
                        result(key) = form.Item(key)
                    End If
                Next
            End If
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Works in two passes. First, every non-null column goes in under its column name, so a
    ''' missing key means DBNull. Second, the public properties of the row's runtime type are added,
    ''' except DataRow's own members and the names recorded from the columns.
    ''' </summary>
    Protected Sub CopyRowToDictionary(ByVal row As System.Data.DataRow, ByVal dict As Dictionary(Of String, Object))
        Dim toIgnore As New HashSet(Of String)
        Dim c As System.Data.DataColumn
        For Each c In row.Table.Columns
            toIgnore.Add(c.ColumnName)
            toIgnore.Add("Is" & c.ColumnName & "Null")
            If Not row.IsNull(c) Then
                dict(c.ColumnName) = row(c)
            End If
        Next

        Dim props As System.Reflection.PropertyInfo() = row.GetType().GetProperties(System.Reflection.BindingFlags.GetProperty Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
        Dim p As System.Reflection.PropertyInfo
        For Each p In props
            If p.Name <> "Item" AndAlso p.Name <> "Table" AndAlso p.Name <> "ItemArray" AndAlso p.Name <> "RowState" AndAlso p.Name <> "RowError" AndAlso p.Name <> "HasErrors" AndAlso Not toIgnore.Contains(p.Name) Then
                dict(p.Name) = p.GetValue(row, Nothing)
            End If
        Next
    End Sub

    ' write handler specific code by overriding this
    Public Overridable Function ProcessRequest(ByVal request As HttpListenerRequest, ByVal session As Session) As String
        session.CallCount += 1
        Return String.Format("<HTML><BODY> Hello world! {0} - called {1} times</BODY></HTML>", Date.Now.ToString, session.CallCount)
    End Function

    ''' <summary>
    ''' Splits on commas outside double quotes and drops the quote marks, so "a":"x,y","b":1 yields
    ''' a:x,y and b:1. A backslash makes the next character literal, with n, r and t becoming line
    ''' feed, carriage return and tab, and an escaped quote is kept without toggling quoting. The
    ''' last piece is always added.
    ''' </summary>
    Private Function SplitCSV(text As String) As IEnumerable(Of String)
        Dim result As New List(Of String)()
        Dim running As New System.Text.StringBuilder()
        Dim inString As Boolean = False
        Dim wasEscaped As Boolean = False
        For cIdx As Integer = 0 To text.Length - 1
            Dim c As Char = text.Chars(cIdx)
            If (wasEscaped) Then
                Select Case c
                    Case "\"c
                        running.Append(c)
                    Case "n"c
                        running.Append(ControlChars.Lf)
                    Case "r"c
                        running.Append(ControlChars.Cr)
                    Case "t"c
                        running.Append(ControlChars.Tab)
                    Case Else
                        running.Append(c)
                End Select
                wasEscaped = False
            Else
                Select Case c
                    Case "\"c
                        wasEscaped = True
                    Case """"c
                        inString = Not inString
                    Case ","c
                        If (inString) Then
                            running.Append(c)
                        Else
                            result.Add(running.ToString())
                            running.Clear()
                        End If
                    Case Else
                        running.Append(c)
                End Select
            End If
        Next
        result.Add(running.ToString())
        Return result
    End Function

    ''' <summary>
    ''' Each thread has its own set, so concurrent requests writing the same row do not see each
    ''' other's entries.
    ''' </summary>
    <ThreadStatic> Private Shared mRowsBeingWritten As HashSet(Of Object)

    ''' <summary>
    ''' Branch order matters: Boolean and String are tested before the numeric test, so True prints
    ''' as true and the string "12" stays quoted.
    ''' </summary>
    Protected Sub JSONify(sb As System.Text.StringBuilder, value As Object)
        If (value Is Nothing) Then
            sb.Append("null")
        ElseIf (GetType(Dictionary(Of String, Object)).IsAssignableFrom(value.GetType())) Then
            Dim dict As Dictionary(Of String, Object) = value

            sb.Append("{")
            Dim comma As Boolean = True
            For Each key As String In dict.Keys
                If Not comma Then
                    sb.Append(",")
                End If
                comma = False
                sb.Append(String.Format("""{0}"":", key))
                JSONify(sb, dict(key))
            Next
            sb.Append("}")
        ElseIf (GetType(System.Collections.IList).IsAssignableFrom(value.GetType())) Then
            Dim list As System.Collections.IList = value
            sb.Append("[")
            For i = 0 To list.Count - 1
                If (i <> 0) Then
                    sb.Append(",")
                End If
                JSONify(sb, list(i))
            Next
            sb.Append("]")
        ElseIf (value.GetType().IsEnum()) Then
            sb.Append(String.Format("""{0}""", JSONSanatize(Common.GetEnumDescription(value))))
        ElseIf (GetType(System.Data.DataRow).IsAssignableFrom(value.GetType())) Then
            ' A row met again inside itself (a fight's Player1Score row leads back to the fight) is
            ' written as null, so the accessors cannot recurse without end.
            If mRowsBeingWritten Is Nothing Then mRowsBeingWritten = New HashSet(Of Object)
            ' Add returns False for a row already on the current path. The row is removed once it
            ' has been written, so it can still appear in sibling positions.
            If Not mRowsBeingWritten.Add(value) Then
                sb.Append("null")
                Return
            End If
            Dim dict As New Dictionary(Of String, Object)
            CopyRowToDictionary(value, dict)
            JSONify(sb, dict)
            mRowsBeingWritten.Remove(value)
        ElseIf (value.GetType() Is GetType(Boolean)) Then
            sb.Append(If(CBool(value), "true", "false"))
        ElseIf (value.GetType() Is GetType(String)) Then
            sb.Append(String.Format("""{0}""", JSONSanatize(CStr(value))))
        ElseIf (value.GetType() Is GetType(Date)) Then
            ' The "O" format gives round-trip ISO 8601 text.
            value = CDate(value).ToString("O")
            sb.Append(String.Format("""{0}""", value))
        ElseIf IsNumeric(value) Then
            sb.Append(value.ToString())
        Else
            ' Anything else, such as a division's Rules (a RulesBase), is written as its quoted text.
            sb.Append(String.Format("""{0}""", JSONSanatize(value.ToString())))
        End If
    End Sub

    Protected Function JSONSanatize(value As String) As String
        ' Backslashes are doubled first. Done later, this step would also double the backslashes
        ' added for tabs and quotes, turning a tab into \\t.
        Return value.Replace("\", "\\").Replace("""", "\""").Replace(ControlChars.Cr, "\r").Replace(ControlChars.Lf, "\n").Replace(ControlChars.Tab, "\t")
    End Function

End Class

''' <summary>
''' Per-client state passed to every ProcessRequest call; the default page counts calls in
''' CallCount.
''' </summary>
Public Class Session
    Public Property CallCount As Integer

    Public Property ScreenSize As System.Drawing.Size
End Class
