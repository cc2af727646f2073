' Represents one timer or score event of a fight. Its time is taken from the local clock when it
' is created. GetXML writes it as an XML string, and the XmlNode constructor reads that shape
' back. Score is optional: the two-argument constructor leaves it Nothing, and GetXML then writes
' no Score element.
Imports System.Text

<Serializable()>
Public Class TimerEvent
    Inherits MarshalByRefObject

    Public Enum eEventType
        MainTimeReset
        MainTimeStart
        MainTimeStop
        OsaekomiTimeReset
        OsaekomiTimeStart
        OsaekomiTimeStop
        Player1ScoreChange
        Player2ScoreChange
    End Enum

    Private mFightID As String
    Private mTicks As Long
    Private mEventType As eEventType
    Private mScore As Score

    Public Sub New(FightID As String, EventType As eEventType, score As Score)
        mFightID = FightID
        ' Now.Ticks counts 100-nanosecond intervals of local time, so two events created within
        ' one tick get equal values.
        mTicks = Now.Ticks
        mEventType = EventType
        mScore = score
    End Sub
    Public Sub New(FightID As String, EventType As eEventType)
        mFightID = FightID
        mTicks = Now.Ticks
        mEventType = EventType
    End Sub
    Public Sub New(rhs As TimerEvent)
        mFightID = rhs.mFightID
        mTicks = rhs.mTicks
        mEventType = rhs.mEventType
        ' This copies the reference, so the copy and rhs share one Score object.
        mScore = rhs.Score
    End Sub
    Public Sub New(RootNode As Xml.XmlNode)
        ' Children with other names, including whitespace nodes, fall through the Select. A
        ' missing child leaves its default: Nothing, 0, or MainTimeReset, the first enum value.
        For Each n As Xml.XmlNode In RootNode.ChildNodes
            Select Case n.Name
                Case "FightID"
                    mFightID = n.InnerText
                Case "Ticks"
                    ' If parsing fails, TryParse sets mTicks to 0.
                    Long.TryParse(n.InnerText, mTicks)
                Case "EventType"
                    Try
                        ' Enum.Parse is case-sensitive and also accepts numeric text. On failure
                        ' the error is audited and mEventType keeps its previous value.
                        mEventType = [Enum].Parse(GetType(eEventType), n.InnerText)
                    Catch ex As Exception
                        WriteAudit(ex)
                    End Try
                Case "Score"
                    mScore = New Score(n)
            End Select
        Next
    End Sub

    Public Function GetXML() As String
        Dim sb = New StringBuilder
        sb.AppendLine("<TimerEvent>")
        ' AppendFormat adds no line break, so FightID and Ticks share a line, which the reader
        ' ignores.
        sb.AppendFormat("<FightID>{0}</FightID>", mFightID)
        sb.AppendLine(String.Format("<Ticks>{0}</Ticks>", mTicks))
        sb.AppendLine(String.Format("<EventType>{0}</EventType>", mEventType.ToString))
        If mScore IsNot Nothing Then
            sb.AppendLine(mScore.GetXML)
        End If
        sb.AppendLine("</TimerEvent>")
        Return sb.ToString
    End Function

    Public Property FightID As String
        <DebuggerStepThrough> Get
            Return mFightID
        End Get
        <DebuggerStepThrough> Set(value As String)
            mFightID = value
        End Set
    End Property
    Public Property Ticks As Long
        <DebuggerStepThrough> Get
            Return mTicks
        End Get
        <DebuggerStepThrough> Set(value As Long)
            mTicks = value
        End Set
    End Property
    Public Property EventType As eEventType
        <DebuggerStepThrough> Get
            Return mEventType
        End Get
        <DebuggerStepThrough> Set(value As eEventType)
            mEventType = value
        End Set
    End Property
    Public Property Score As Score
        <DebuggerStepThrough> Get
            Return mScore
        End Get
        <DebuggerStepThrough> Set(value As Score)
            mScore = value
        End Set
    End Property
End Class
