Imports MyControls
Imports System.ComponentModel.TypeConverter
Imports System.Text

''' <summary>
''' Holds the program's shared enums, a background debug log and XML settings persistence. WriteLog
''' and WriteAudit format entries and queue them under mLogLock. The first entry starts a single
''' LogWriter thread, which drains the queue into a file opened in append mode, and LogShutdown ends
''' that thread. SaveSettings writes a settings object's writable properties and an optional rules
''' set to XML. LoadSettings reads that file back into the settings object and returns the rules it
''' finds.
''' </summary>
Public Module Common
    Public gCurrentRules As RulesBase

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum IndividualOrTeam
        Individual
        Team
    End Enum

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum FightQueuePosition
        Test = -1
        <System.ComponentModel.Description("On the Mat")> OnTheMat = 0
        <System.ComponentModel.Description("On Deck")> OnDeck = 1
        <System.ComponentModel.Description("In the Hole")> InTheHole = 2
    End Enum

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum eRankGeneral
        ''' <summary>
        ''' Values are explicit and out of declaration order (AllRanks 1, Advanced 2, Intermediate
        ''' 3), so any stored number depends on these exact assignments rather than on position.
        ''' </summary>
        Novice = 0
        Intermediate = 3
        Advanced = 2
        <System.ComponentModel.Description("All Ranks")> AllRanks = 1
    End Enum

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum eAgeGroup
        Adults
        Youth
        Seniors
        Masters
        Juvenile
    End Enum

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum eGender
        Male
        Female
        Mixed
    End Enum

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum eBracketType
        <System.ComponentModel.Description("Single Elimination")> SingleElimination
        <System.ComponentModel.Description("Double Elimination")> DoubleElimination
        <System.ComponentModel.Description("Best 2 out of 3")> Best2OutOf3
        <System.ComponentModel.Description("Round Robin")> RoundRobin
        Exhibition
        <System.ComponentModel.Description("Team vs. Team")> TeamVsTeam
        <System.ComponentModel.Description("Double KO, 8-person")> DoubleKO8
        <System.ComponentModel.Description("Double KO, 16-person")> DoubleKO16
        <System.ComponentModel.Description("Double Pool (6-8 people)")> DoublePool
        <System.ComponentModel.Description("Double KO, 32-person")> DoubleKO32
        Swiss
        <System.ComponentModel.Description("Sequential")> Sequencial
    End Enum

    Public Function BracketTypeText(ByVal bracket As eBracketType) As String
        ' The converter comes from the TypeConverter attribute on eBracketType, so the text is
        ' whatever ResourceEnumConverter produces, not the raw member name.
        Return System.ComponentModel.TypeDescriptor.GetConverter(bracket).ConvertToString(bracket)
    End Function

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum eNameOrder
        ByPreference
        <System.ComponentModel.Description("First Last")> FirstLast
        <System.ComponentModel.Description("Last, First")> LastFirst
    End Enum

    <System.ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> _
    Public Enum eErrorLevel
        None
        Warning
        Critical
    End Enum

    ''' <summary>
    ''' Recurses into inner exceptions, so a chain of three exceptions gives three separate log
    ''' entries, outermost first.
    ''' </summary>
    Public Sub WriteAudit(ByVal ex As Exception)
        WriteLog(ex.Message, ex.StackTrace)
        If ex.InnerException IsNot Nothing Then
            WriteAudit(ex.InnerException)
        End If
    End Sub

    Public Sub WriteLog(msg As String)
        WriteLog(msg, Nothing)
    End Sub

    Private mLogLock As New Object
    Dim mLogCancel As Boolean
    ''' <summary>
    ''' Auto-reset, so several signals before the writer wakes count as one; that is enough because
    ''' each wake drains the whole queue.
    ''' </summary>
    Dim mLogAutoResetEvent As System.Threading.AutoResetEvent
    Private mLogQueue As System.Collections.Generic.Queue(Of String)
    Private mLogThread As System.Threading.Thread
    ''' <summary>
    ''' The entry is the timestamp, " - ", the message and a line break, then each line of details
    ''' indented by seven spaces; details of two lines yield a three-line entry.
    ''' </summary>
    Public Sub WriteLog(msg As String, details As String)
        Dim logMsg As New StringBuilder
        logMsg.Append(DateAndTime.Now.ToString())
        logMsg.Append(" - ")
        logMsg.AppendLine(msg)
        If details IsNot Nothing Then
            Using str As New System.IO.StringReader(details)
                Dim line As String = str.ReadLine
                Do While (line IsNot Nothing)
                    logMsg.Append("       ")
                    logMsg.AppendLine(line)
                    line = str.ReadLine
                Loop
            End Using
        End If
        SyncLock mLogLock
            ' The first entry creates the queue, the event and the writer thread inside the lock,
            ' so concurrent first calls cannot start two writers.
            If (mLogQueue Is Nothing) Then
                mLogQueue = New System.Collections.Generic.Queue(Of String)
                mLogAutoResetEvent = New System.Threading.AutoResetEvent(False)
                mLogThread = New System.Threading.Thread(AddressOf LogWriter)
                mLogThread.Start()
            End If
            mLogQueue.Enqueue(logMsg.ToString())
            mLogAutoResetEvent.Set()
        End SyncLock
    End Sub

    ''' <summary>
    ''' The Set wakes the writer so it sees the flag; if nothing was ever logged the event is
    ''' Nothing and no writer thread exists.
    ''' </summary>
    Public Sub LogShutdown()
        mLogCancel = True
        If mLogAutoResetEvent IsNot Nothing Then
            mLogAutoResetEvent.Set()
        End If
    End Sub

    Private Sub LogWriter(ByVal obj As Object)
        Dim stream As System.IO.StreamWriter = Nothing
        Dim auditfile As String = Nothing
        Dim path As New StringBuilder(500)
        ' The folder comes from the shell by numeric id; if nothing comes back, auditfile stays
        ' Nothing.
        MyControls.ShellAPI.SHGetFolderPath(IntPtr.Zero, 26, IntPtr.Zero, 0, path)
        If path.Length > 0 Then
            Dim subpath As String = System.IO.Path.Combine(path.ToString(), "ObveMex")
            If Not System.IO.Directory.Exists(subpath) Then
                System.IO.Directory.CreateDirectory(subpath)
            End If
            auditfile = System.IO.Path.Combine(subpath, My.Application.Info.Description & " Debug.txt")
        End If
        Do Until mLogCancel
            ' Waits 60 seconds while no file is open and 5 seconds while one is; True means the
            ' event was signalled, False means a timeout.
            If mLogAutoResetEvent.WaitOne(If(stream Is Nothing, 60000, 5000)) Then
                If stream Is Nothing Then
                    stream = New System.IO.StreamWriter(auditfile, True, Encoding.UTF8)
                End If
                ' Draining under the lock keeps WriteLog from enqueuing mid-drain; each entry
                ' already ends in a line break, hence Write rather than WriteLine.
                SyncLock mLogLock
                    Do While (mLogQueue.Count > 0)
                        Dim msg As String = mLogQueue.Dequeue()
                        stream.Write(msg)
                    Loop
                    stream.Flush()
                End SyncLock
            ElseIf Not stream Is Nothing Then
                stream.Close()
                stream = Nothing
            End If
        Loop
        If stream IsNot Nothing Then
            stream.Close()
        End If
    End Sub

    Public Sub SaveSettings(ByVal mysettings As System.Configuration.ApplicationSettingsBase, ByVal rules As RulesBase, ByVal filename As String)
        Dim settings As New System.Xml.XmlWriterSettings
        settings.Encoding = New System.Text.UTF8Encoding(False)
        settings.CloseOutput = True
        settings.Indent = True
        Dim writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(filename, settings)
        Try
        writer.WriteStartDocument()
        writer.WriteStartElement("Settings")
        ' Only writable public instance properties are saved; the names skipped below belong to
        ' ApplicationSettingsBase itself rather than to user settings.
        For Each p As System.Reflection.PropertyInfo In mysettings.GetType.GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.GetProperty)
            If p.CanWrite Then
                Select Case p.Name
                    Case "Item", "Context", "Properties", "PropertyValues", "Providers", "SettingsKey", "IsSynchronized"
                        ' skip these...
                    Case Else
                        If p.PropertyType Is GetType(System.Drawing.Color) Then
                            Dim c As System.Drawing.Color = CType(p.GetValue(mysettings, Nothing), System.Drawing.Color)
                            ' Alpha is dropped: R=255, G=128, B=0 becomes #FF8000, which
                            ' ColorTranslator.FromHtml reads back in LoadSettings.
                            writer.WriteElementString(p.Name, String.Format("#{0:X2}{1:X2}{2:X2}", c.R, c.G, c.B))
                        Else
                            ' Other types are stored as their ToString text, so each must be a
                            ' type LoadSettings can parse back from that text.
                            writer.WriteElementString(p.Name, p.GetValue(mysettings, Nothing).ToString())
                        End If
                End Select
            End If
        Next
        ' Rules go after all properties, inside a RulesSet element, with the content written by
        ' the rules object itself.
        If rules IsNot Nothing Then
            writer.WriteStartElement("RulesSet")
            rules.SaveXml(writer)
            writer.WriteEndElement()
        End If
        writer.WriteEndElement()
        writer.WriteEndDocument()
        Finally
            ' CloseOutput is set, so closing the writer also closes the file when writing fails.
            writer.Close()
        End Try
    End Sub

    Public Const PORT As Integer = 8080

    Public Function LoadSettings(ByVal settings As System.Configuration.ApplicationSettingsBase, ByVal filename As String) As RulesBase
        Dim root As System.Xml.Linq.XElement = System.Xml.Linq.XElement.Load(filename)
        For Each el As System.Xml.Linq.XElement In root.Elements
            ' Each child element is matched to the settings property of the same name; unmatched
            ' names are ignored unless the name is RulesSet.
            Dim p As System.Reflection.PropertyInfo = settings.GetType.GetProperty(el.Name.LocalName)
            If Not p Is Nothing Then
                Dim val As Object
                ' A value that fails to parse throws out of the loop, leaving the earlier
                ' properties already set.
                If p.PropertyType Is GetType(System.Drawing.Color) Then
                    val = System.Drawing.ColorTranslator.FromHtml(el.Value)
                ElseIf p.PropertyType Is GetType(Byte) Then
                    val = Byte.Parse(el.Value)
                ElseIf p.PropertyType Is GetType(Integer) Then
                    val = Integer.Parse(el.Value)
                ElseIf p.PropertyType Is GetType(TimeSpan) Then
                    val = TimeSpan.Parse(el.Value)
                ElseIf p.PropertyType Is GetType(Boolean) Then
                    val = Boolean.Parse(el.Value)
                ElseIf p.PropertyType Is GetType(Decimal) Then
                    val = [Decimal].Parse(el.Value)
                ElseIf p.PropertyType Is GetType(System.Windows.Forms.Keys) Then
                    val = System.Enum.Parse(GetType(System.Windows.Forms.Keys), el.Value)
                Else
                    ' Any other type gets the raw string, which matches String settings written
                    ' via ToString.
                    val = el.Value
                End If
                p.SetValue(settings, val, Nothing)
            ElseIf el.Name.LocalName = "RulesSet" Then
                Return RulesBase.AddOrUpdateRules(el.Element("Rules"))
            End If
        Next
        ' Reached when the file has no RulesSet element.
        Return Nothing
    End Function

End Module
