''' <summary>
''' Carries the details of one fight as a plain serializable object: an ID, two players' names, ages
''' and IDs, a score system number, a rules name, a duration and a division name. It is marked both
''' Serializable and DataContract. The DataMember attributes sit on the private fields, so either
''' serializer copies the fields directly. The properties are simple accessors over those fields
''' with no checks.
''' </summary>
<Serializable(), System.Runtime.Serialization.DataContract()> _
Public Class Fight
    ''' <summary>
    ''' No Name is given to DataMember, so the serialized member names are the field names; renaming
    ''' a field changes the serialized form.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> Private mID As String
    <System.Runtime.Serialization.DataMember()> Private mPlayer1Name As String
    <System.Runtime.Serialization.DataMember()> Private mPlayer2Name As String
    <System.Runtime.Serialization.DataMember()> Private mPlayer1Age As Integer
    <System.Runtime.Serialization.DataMember()> Private mPlayer2Age As Integer
    <System.Runtime.Serialization.DataMember()> Private mPlayer1ID As String
    <System.Runtime.Serialization.DataMember()> Private mPlayer2ID As String
    ''' <summary>
    ''' Stored as a bare integer with no range check.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> Private mScoreSystemNum As Integer
    <System.Runtime.Serialization.DataMember()> Private mRulesName As String
    ''' <summary>
    ''' Backs MatchDuration, but the serialized name is mDuration, not the property name.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> Private mDuration As Integer
    <System.Runtime.Serialization.DataMember()> Private mDivisionName As String

    ''' <summary>
    ''' DebuggerStepThrough on each accessor makes the debugger step over it rather than into it.
    ''' </summary>
    Public Property ID() As String
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mID
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As String)
            mID = Value
        End Set
    End Property

    ''' <summary>
    ''' The Player1 and Player2 values are independent; nothing here checks that the two sides
    ''' differ or that names, ages and IDs belong together.
    ''' </summary>
    Public Property Player1Name() As String
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mPlayer1Name
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As String)
            mPlayer1Name = Value
        End Set
    End Property

    Public Property Player2Name() As String
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mPlayer2Name
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As String)
            mPlayer2Name = Value
        End Set
    End Property

    Public Property Player1Age() As Integer
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mPlayer1Age
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As Integer)
            mPlayer1Age = Value
        End Set
    End Property

    Public Property Player2Age() As Integer
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mPlayer2Age
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As Integer)
            mPlayer2Age = Value
        End Set
    End Property

    Public Property Player1ID() As String
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mPlayer1ID
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As String)
            mPlayer1ID = Value
        End Set
    End Property

    Public Property Player2ID() As String
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mPlayer2ID
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As String)
            mPlayer2ID = Value
        End Set
    End Property

    Public Property ScoreSystemNum() As Integer
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mScoreSystemNum
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As Integer)
            mScoreSystemNum = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the rules name travels with the fight, not a rules object.
    ''' </summary>
    Public Property RulesName() As String
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mRulesName
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As String)
            mRulesName = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as MatchDuration but stored in mDuration; no unit or range is enforced here.
    ''' </summary>
    Public Property MatchDuration() As Integer
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mDuration
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As Integer)
            mDuration = Value
        End Set
    End Property

    ''' <summary>
    ''' An unset division name stays Nothing.
    ''' </summary>
    Public Property DivisionName() As String
        <System.Diagnostics.DebuggerStepThrough()> _
        Get
            Return mDivisionName
        End Get
        <System.Diagnostics.DebuggerStepThrough()> _
        Set(ByVal Value As String)
            mDivisionName = Value
        End Set
    End Property

End Class
