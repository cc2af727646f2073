Option Strict On

Imports System.Xml
Imports System.Runtime.Serialization

''' <summary>
''' Fields marked DataMember make up the DataContract form of a score. Serializable covers binary
''' serialization, which takes every instance field, including _ShidoType and _HasTanto, which have
''' no DataMember mark.
''' </summary>
<DataContract()> _
<Serializable()> Public Class Score
    Inherits MarshalByRefObject

    ''' <summary>
    ''' Filled from the PlayerID attribute or child element when a score is read from XML. The
    ''' ScoreRow constructor never sets it.
    ''' </summary>
    <DataMember()> Private mPlayerID As String
    <DataMember()> Private mName As String
    <DataMember()> Private mAdvantage As Integer
    <DataMember()> Private mPoints As Integer
    <DataMember()> Private mTsukiAri As Integer
    <DataMember()> Private mYuko As Integer
    <DataMember()> Private mWazaAri As Integer
    <DataMember()> Private mIppon As Integer
    <DataMember()> Private mIppon2 As Integer
    <DataMember()> Private mIppon3 As Integer
    <DataMember()> Private mShido As Integer
    <DataMember()> Private mChui As Integer
    ''' <summary>
    ''' The Status setter refills this field, but both the XML and the row constructors can load a
    ''' stored text that differs from what GetStatusText would give.
    ''' </summary>
    <DataMember()> Private mStatusText As String
    ''' <summary>
    ''' GetXML does not write this flag, the XML constructor does not read it, and Reset does not
    ''' clear it.
    ''' </summary>
    <DataMember()> Private mOsaekomi As Boolean
    <DataMember()> Private mforfeit As Boolean
    <DataMember()> Private mStatus As eStatus


    ''' <summary>
    ''' GetStatusText casts a value to ShortStatus by its number. The first eleven members, Blank
    ''' through DisqualifiedDueToPreviousHansokuMake, must therefore stay in the same order as
    ''' ShortStatus. Members after those have no short form.
    ''' </summary>
    <ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> Public Enum eStatus
        <ComponentModel.Description("")> Blank
        <ComponentModel.Description("Win by forfeit or default before the match")> FusenGachi
        <ComponentModel.Description("Hansoku-Make (Direct, disqualified from whole tournament)")> HansokuMakeDirect
        <ComponentModel.Description("Hansoku-Make (Disqualified from this match only)")> HansokuMake4Shidos
        <ComponentModel.Description("Player is injured. Match holding for medical attention.")> InjuredHolding
        <ComponentModel.Description("Player is injured and cannot continue.  Match over.")> InjuredWithdrawn
        <ComponentModel.Description("Win by withdrawal of injured opponent")> KikenGachi
        <ComponentModel.Description("Win by judge's decision")> YuseiGachi
        <ComponentModel.Description("Win due to opponent getting Hansoku-Make")> HansokuGachi
        <ComponentModel.Description("Win due to Waza-Ari plus opponent getting 3 shidos")> SogoGachi
        <ComponentModel.Description("Disqualified due to previous Hansoku-Make")> DisqualifiedDueToPreviousHansokuMake
        <ComponentModel.Description("Score tied - draw")> HikiWake
        <ComponentModel.Description("Sono-mama")> Sonomama
        <ComponentModel.Description("Toketa")> Toketa
        <ComponentModel.Description("Hatten")> Hatten
        <ComponentModel.Description("Mugen")> Mugen
        <ComponentModel.Description("Ijo")> Ijo
        <ComponentModel.Description("Win")> Win
        <ComponentModel.Description("Competitor cancelled; remaining matches forfeited")> CancelFight
        <ComponentModel.Description("Competitor did not show up")> NoShow
        <ComponentModel.Description("Decision reversed")> Reversed
    End Enum

    ''' <summary>
    ''' Mirrors eStatus member for member, by number and by name, up to
    ''' DisqualifiedDueToPreviousHansokuMake. Its Description attributes hold the short labels used
    ''' for StatusText.
    ''' </summary>
    <ComponentModel.TypeConverter(GetType(MyControls.ResourceEnumConverter))> Private Enum ShortStatus
        <ComponentModel.Description("")> Blank
        <ComponentModel.Description("Fusen-Gachi")> FusenGachi
        <ComponentModel.Description("Hansoku-Make (Direct)")> HansokuMakeDirect
        <ComponentModel.Description("Hansoku-Make")> HansokuMake4Shidos
        <ComponentModel.Description("Injured (Holding)")> InjuredHolding
        <ComponentModel.Description("Injured (Withdraw)")> InjuredWithdrawn
        <ComponentModel.Description("Kiken-Gachi")> KikenGachi
        <ComponentModel.Description("Yusei-Gachi")> YuseiGachi
        <ComponentModel.Description("Hansoku-Gachi")> HansokuGachi
        <ComponentModel.Description("Sogo-Gachi")> SogoGachi
        <ComponentModel.Description("Disqualified")> DisqualifiedDueToPreviousHansokuMake
    End Enum

    ''' <summary>
    ''' Picks a status text in this order: the rules' dedicated text, then a TextOverrides entry
    ''' keyed by the short name, then the ShortStatus converter. For example, KikenGachi with no
    ''' rules text gives the override for "KikenGachi" if one exists, otherwise the converter's text
    ''' for ShortStatus.KikenGachi. HikiWake with an empty rules text is beyond ShortStatus, so it
    ''' goes to GetScoreDescription.
    ''' </summary>
    Private Shared Function GetStatusText(ByVal value As eStatus) As String
        If value = eStatus.Blank Then
            Return String.Empty
        Else
            ' Try to get from rules first
            Dim key As String = Nothing
            Dim shortValue As ShortStatus
            ' Only seven statuses have a dedicated rules text. Every other status, and every
            ' status when no rules are loaded, leaves key as Nothing and falls through.
            If Common.gCurrentRules IsNot Nothing Then
                Select Case value
                    Case eStatus.FusenGachi
                        key = Common.gCurrentRules.TextFusenGachi
                    Case eStatus.HansokuMakeDirect
                        key = Common.gCurrentRules.TextHansakuMakeDirect
                    Case eStatus.HansokuMake4Shidos
                        key = Common.gCurrentRules.TextHansakuMake4Shidos
                    Case eStatus.KikenGachi
                        key = Common.gCurrentRules.TextKikenGachi
                    Case eStatus.YuseiGachi
                        key = Common.gCurrentRules.TextYuseiGachi
                    Case eStatus.HansokuGachi
                        key = Common.gCurrentRules.TextHansokuGachi
                    Case eStatus.HikiWake
                        key = Common.gCurrentRules.TextHikiWake
                End Select
            End If

            ' A rules text that is an empty string counts as absent, so it cannot blank out the
            ' label.
            If Not String.IsNullOrEmpty(key) Then
                Return key
            Else
                ' Otherwise check TextOverrides by status name, then the short description
                shortValue = CType(value, ShortStatus)
                ' Statuses with no short form (the timer's and those added later) use their own text.
                If Not [Enum].IsDefined(GetType(ShortStatus), shortValue) Then Return GetScoreDescription(value)
                ' The key is the ShortStatus name, which is spelled the same as the eStatus name.
                ' The same override entry therefore serves both this method and
                ' GetScoreDescription.
                If Common.gCurrentRules?.TextOverrides IsNot Nothing AndAlso Common.gCurrentRules.TextOverrides.ContainsKey(shortValue.ToString()) Then
                    Return Common.gCurrentRules.TextOverrides(shortValue.ToString())
                Else
                    ' Runs the ResourceEnumConverter attached to ShortStatus, so the conversion
                    ' goes through the short-form enum, not the long eStatus descriptions.
                    Return System.ComponentModel.TypeDescriptor.GetConverter(GetType(ShortStatus)).ConvertToString(shortValue)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Gets the display description for a status enum value
    ''' </summary>
    Public Shared Function GetScoreDescription(ByVal value As eStatus) As String
        ' Blank is returned as an empty string before any lookup. Other values try TextOverrides
        ' under the full eStatus name, then the converter attached to eStatus.
        If value = eStatus.Blank Then Return String.Empty

        ' Check if rules provides an override (keyed by enum name)
        If Common.gCurrentRules?.TextOverrides IsNot Nothing AndAlso Common.gCurrentRules.TextOverrides.ContainsKey(value.ToString()) Then
            Return Common.gCurrentRules.TextOverrides(value.ToString())
        End If

        ' Return default description from enum attribute
        Return System.ComponentModel.TypeDescriptor.GetConverter(value.GetType()).ConvertToString(value)
    End Function

    ''' <summary>
    ''' ClearShidos builds the four-slot shido array. ClearShido(rules) only recolours an existing
    ''' array, so every constructor has to run this first.
    ''' </summary>
    Public Sub New()
        ClearShidos()
    End Sub

    ''' <summary>
    ''' Going through the Status property also fills StatusText from the rules loaded at
    ''' construction time.
    ''' </summary>
    Public Sub New(ByVal status As eStatus)
        Me.Status = status
        ClearShidos()
    End Sub

    ''' <summary>
    ''' A null column leaves that field at its default. PlayerID is not read from the row, and
    ''' Status is assigned without a null check.
    ''' </summary>
    Public Sub New(ByVal row As TournamentDB.ScoreRow)
        ClearShidos()
        If Not row.IsAdvantageNull Then Advantage = row.Advantage
        If Not row.IsChuiNull Then Chui = row.Chui
        If Not row.IsforfeitNull Then forfeit = row.forfeit
        If Not row.IsIppon2Null Then Ippon2 = row.Ippon2
        If Not row.IsIppon3Null Then Ippon3 = row.Ippon3
        If Not row.IsIpponNull Then Ippon = row.Ippon
        If Not row.IsNameNull Then Name = row.Name
        If Not row.IsPointsNull Then Points = row.Points
        If Not row.IsShidoNull Then Shido = row.Shido
        Status = row.Status
        ' This runs after Status because the Status setter overwrites StatusText. A non-null
        ' stored text therefore replaces the computed one.
        If Not row.IsStatusTextNull Then StatusText = row.StatusText
        If Not row.IsTsukiAriNull Then TsukiAri = row.TsukiAri
        If Not row.IsWazaAriNull Then WazaAri = row.WazaAri
        If Not row.IsYukoNull Then Yuko = row.Yuko
    End Sub

    ''' <summary>
    ''' Writes the fields directly. This bypasses the range checks in the property setters and the
    ''' Status setter, so StatusText is never recomputed, and the order of child elements does not
    ''' change the result.
    ''' </summary>
    Public Sub New(ByVal RootNode As XmlNode)
        Dim xnPlayerID As XmlNode
        ClearShidos()
        ' The attribute is read first. A PlayerID child element, if present, is read later in the
        ' loop and replaces it.
        xnPlayerID = RootNode.Attributes.GetNamedItem("PlayerID")
        If xnPlayerID IsNot Nothing Then
            mPlayerID = xnPlayerID.InnerText
        End If
        For Each node As XmlNode In RootNode.ChildNodes
            Select Case node.Name
                Case "PlayerID"
                    mPlayerID = node.InnerText

                Case "Name"
                    mName = node.InnerText

                Case "Status"
                    Try
                        ' Enum.Parse accepts the member names that GetXML writes. On failure the
                        ' error is audited and mStatus keeps its previous value, which is Blank
                        ' unless an earlier Status element set it.
                        mStatus = CType(System.Enum.Parse(GetType(eStatus), node.InnerText), eStatus)
                    Catch ex As Exception
                        Common.WriteAudit(ex)
                    End Try

                Case "StatusText"
                    mStatusText = node.InnerText

                Case "TsukiAri"
                    ' TryParse writes 0 into the field when the text is not a valid integer, so a
                    ' bad value clears the count instead of keeping the old one.
                    Integer.TryParse(node.InnerText, mTsukiAri)

                Case "Yuko"
                    Integer.TryParse(node.InnerText, mYuko)

                Case "WazaAri"
                    Integer.TryParse(node.InnerText, mWazaAri)

                ' The element names Ipon, Ipon2 and Ipon3 match the spelling GetXML writes, so any
                ' rename has to change both methods.
                Case "Ipon"
                    Integer.TryParse(node.InnerText, mIppon)

                Case "Ipon2"
                    Integer.TryParse(node.InnerText, mIppon2)

                Case "Ipon3"
                    Integer.TryParse(node.InnerText, mIppon3)

                Case "Shido"
                    Integer.TryParse(node.InnerText, mShido)

                Case "Chui"
                    Integer.TryParse(node.InnerText, mChui)

                Case "forfeit"
                    Boolean.TryParse(node.InnerText, mforfeit)

                Case "Advantage"
                    Integer.TryParse(node.InnerText, mAdvantage)

                Case "Points"
                    Integer.TryParse(node.InnerText, mPoints)

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds one Score element as text. Counts of zero are left out, and the XML constructor reads
    ''' a missing element as 0, so those values survive a round trip. Osaekomi, ShidoType and
    ''' HasTanto are not written. PlayerID is written as a child element, not as an attribute.
    ''' </summary>
    Public Function GetXML() As String
        Dim outputString As New System.Text.StringBuilder

        outputString.AppendLine("<Score>")
        ' SecurityElement.Escape replaces characters such as &, < and quotes, so names containing
        ' them still give well-formed XML.
        outputString.AppendLine(String.Format("<PlayerID>{0}</PlayerID>", System.Security.SecurityElement.Escape(mPlayerID)))
        outputString.AppendLine(String.Format("<Name>{0}</Name>", System.Security.SecurityElement.Escape(mName)))
        outputString.AppendLine(String.Format("<Status>{0}</Status>", mStatus.ToString))
        outputString.AppendLine(String.Format("<StatusText>{0}</StatusText>", System.Security.SecurityElement.Escape(mStatusText)))
        If Points > 0 Then
            outputString.AppendLine(String.Format("<Points>{0}</Points>", Points.ToString))
        End If
        If mTsukiAri > 0 Then
            outputString.AppendLine(String.Format("<TsukiAri>{0}</TsukiAri>", mTsukiAri.ToString))
        End If
        If mYuko > 0 Then
            outputString.AppendLine(String.Format("<Yuko>{0}</Yuko>", mYuko.ToString))
        End If
        If mWazaAri > 0 Then
            outputString.AppendLine(String.Format("<WazaAri>{0}</WazaAri>", mWazaAri.ToString))
        End If
        If mIppon > 0 Then
            outputString.AppendLine(String.Format("<Ipon>{0}</Ipon>", mIppon.ToString))
        End If
        If mIppon2 > 0 Then
            outputString.AppendLine(String.Format("<Ipon2>{0}</Ipon2>", mIppon2.ToString))
        End If
        If mIppon3 > 0 Then
            outputString.AppendLine(String.Format("<Ipon3>{0}</Ipon3>", mIppon3.ToString))
        End If
        If mShido > 0 Then
            outputString.AppendLine(String.Format("<Shido>{0}</Shido>", mShido.ToString))
        End If
        If mChui > 0 Then
            outputString.AppendLine(String.Format("<Chui>{0}</Chui>", mChui.ToString))
        End If
        ' Always written, as True or False, which Boolean.TryParse reads back in the XML
        ' constructor.
        outputString.AppendLine(String.Format("<forfeit>{0}</forfeit>", mforfeit.ToString))
        If mAdvantage > 0 Then
            outputString.AppendLine(String.Format("<Advantage>{0}</Advantage>", mAdvantage))
        End If
        outputString.AppendLine("</Score>")
        Return outputString.ToString
    End Function

    ''' <summary>
    ''' Clears every count through its property and sets Status to Blank, which also empties
    ''' StatusText through GetStatusText. PlayerID, Name, Osaekomi and HasTanto keep their values.
    ''' ClearShido needs the shido array that a constructor already built.
    ''' </summary>
    Public Sub Reset(ByVal rules As RulesBase)

        Ippon = 0
        Ippon2 = 0
        Ippon3 = 0
        Chui = 0
        Yuko = 0
        TsukiAri = 0
        WazaAri = 0
        Shido = 0
        StatusText = ""
        Status = eStatus.Blank
        Points = 0
        Advantage = 0
        forfeit = False
        ClearShido(rules)
    End Sub

    ''' <summary>
    ''' Hands out the score's own array, so writing an element through this property changes this
    ''' score.
    ''' </summary>
    Public Property ShidoType() As Enums.ShidoType()
        Get
            Return Me._ShidoType
        End Get
        Set(value As Enums.ShidoType())
            Me._ShidoType = value
        End Set
    End Property
    Private _ShidoType() As Enums.ShidoType
    Public Property PlayerID() As String
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mPlayerID
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As String)
            mPlayerID = value
        End Set
    End Property

    Public Property Name() As String
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mName
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Public Property Koka() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return 0
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)

        End Set
    End Property

    ''' <summary>
    ''' Only values from 0 to 9 are stored. Anything else is silently ignored and the previous count
    ''' stays.
    ''' </summary>
    Public Property Yuko() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mYuko
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 And value < 10 Then mYuko = value
        End Set
    End Property

    Public Property TsukiAri() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mTsukiAri
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            ' This and the other count setters below drop negative values without error and keep
            ' the old count.
            If value >= 0 Then mTsukiAri = value
        End Set
    End Property

    Public Property HasTanto As Boolean
        Get
            Return Me._HasTanto
        End Get
        Set(value As Boolean)
            Me._HasTanto = value
        End Set
    End Property
    Private _HasTanto As Boolean

    Public Property Points() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mPoints
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            ' Unlike the counts, Points accepts any value, including negative ones.
            mPoints = value
        End Set
    End Property


    Public Property WazaAri() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mWazaAri
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 Then mWazaAri = value
        End Set
    End Property

    Public Property Ippon() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mIppon
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 Then mIppon = value
        End Set
    End Property

    Public Property Ippon2() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mIppon2
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 Then mIppon2 = value
        End Set
    End Property
    Public Property Ippon3() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mIppon3
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 Then mIppon3 = value
        End Set
    End Property


    Public Property Shido() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mShido
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 Then mShido = value
        End Set
    End Property

    Public Property Chui() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mChui
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 Then mChui = value
        End Set
    End Property


    Public Property Advantage() As Integer
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mAdvantage
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Integer)
            If value >= 0 Then mAdvantage = value
        End Set
    End Property

    Public Property Osaekomi() As Boolean
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mOsaekomi
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Boolean)
            mOsaekomi = value
        End Set
    End Property
    Public Property forfeit() As Boolean
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mforfeit
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As Boolean)
            mforfeit = value
        End Set
    End Property

    Public Property StatusText() As String
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return mStatusText
        End Get
        <System.Diagnostics.DebuggerStepThrough()> Set(ByVal value As String)
            mStatusText = value
        End Set
    End Property

    ''' <summary>
    ''' Every assignment recomputes StatusText from the current rules. Setting a status again, even
    ''' the same one, replaces any custom text.
    ''' </summary>
    Public Property Status() As eStatus
        Get
            Return mStatus
        End Get
        Set(ByVal value As eStatus)
            mStatus = value
            mStatusText = GetStatusText(value)
        End Set
    End Property


    ''' <summary>
    ''' Points, Advantage and Chui are not considered. The VB string comparison treats Nothing as
    ''' equal to "", so a null StatusText counts as empty. And evaluates every operand.
    ''' </summary>
    Public ReadOnly Property HasNoScore As Boolean
        <System.Diagnostics.DebuggerStepThrough()> Get
            Return Not mforfeit And mStatusText = "" And mShido = 0 And mIppon = 0 And mIppon2 = 0 And mIppon3 = 0 And mWazaAri = 0 And mYuko = 0 And mTsukiAri = 0
        End Get
    End Property

    ''' <summary>
    ''' Fixed results for forfeit wins, hansoku wins and disqualifications. Every other status,
    ''' including KikenGachi and YuseiGachi, is scored from the counts.
    ''' </summary>
    Public ReadOnly Property CompositeScore As Double
        Get
            Select Case mStatus
                Case eStatus.FusenGachi
                    Return 1
                Case eStatus.HansokuGachi
                    Return 1
                Case eStatus.HansokuMake4Shidos
                    Return 0
                Case eStatus.HansokuMakeDirect
                    Return 0
                Case eStatus.DisqualifiedDueToPreviousHansokuMake
                    Return 0
                Case Else
                    ' Each yuko is worth half the one before it, so the yuko total stays below 0.5
                    ' and never reaches one waza-ari. For example, Yuko 2 adds 0.25 + 0.125 =
                    ' 0.375.
                    Dim factor As Double = 0.25
                    Dim i As Integer
                    Dim total As Double = 0

                    For i = 1 To mYuko
                        total += factor
                        factor /= 2
                    Next
                    ' VB's / divides as Double, so WazaAri 1 adds 0.5 and Points 25 adds 0.25. For
                    ' example, Ippon 0, WazaAri 1, Yuko 2 and Points 0 give 0.875.
                    Return mIppon + (mWazaAri / 2) + total + mPoints / 100
            End Select

        End Get
    End Property

    Public Sub ClearShidos()
        ' Always four slots, with the third marked red, which matches a three-shido limit before
        ' any rules are applied.
        _ShidoType = {Enums.ShidoType.None, Enums.ShidoType.None, Enums.ShidoType.None_red, Enums.ShidoType.None}
        Shido = 0
    End Sub

    ''' <summary>
    ''' Marks red the slot at index NumberOfShidosForHansakuMake − 1. For example, a limit of 3
    ''' marks index 2. If the limit is below 1 or above the array length, no slot is red.
    ''' </summary>
    Public Sub ClearShido(rules As RulesBase)
        Shido = 0
        For i = 0 To ShidoType.Length - 1
            ShidoType(i) = Enums.ShidoType.None
            If i = (rules.NumberOfShidosForHansakuMake - 1) Then
                ShidoType(i) = Enums.ShidoType.None_red
            End If
        Next
    End Sub

    ''' <summary>
    ''' Name, PlayerID, StatusText, Shido, Chui and Advantage are ignored. Two different direct-win
    ''' statuses compare equal when their counts match.
    ''' </summary>
    Public Shared Operator =(lhs As Score, rhs As Score) As Boolean
        Return lhs.IsDirectWin = rhs.IsDirectWin AndAlso
            lhs.IsDirectLoss = rhs.IsDirectLoss AndAlso
            lhs.mPoints = rhs.mPoints AndAlso
            lhs.mIppon = rhs.mIppon AndAlso
            lhs.mIppon2 = rhs.mIppon2 AndAlso
            lhs.mIppon3 = rhs.mIppon3 AndAlso
            lhs.mWazaAri = rhs.mWazaAri AndAlso
            lhs.mTsukiAri = rhs.mTsukiAri AndAlso
            lhs.mYuko = rhs.mYuko
    End Operator
    ''' <summary>
    ''' Only these four statuses count as a direct win. SogoGachi and Win do not.
    ''' </summary>
    Public ReadOnly Property IsDirectWin As Boolean
        Get
            Select Case mStatus
                Case eStatus.FusenGachi : Return True
                Case eStatus.HansokuGachi : Return True
                Case eStatus.KikenGachi : Return True
                Case eStatus.YuseiGachi : Return True
                Case Else : Return False
            End Select
        End Get
    End Property
    Public ReadOnly Property IsDirectLoss As Boolean
        Get
            Select Case mStatus
                Case eStatus.HansokuMakeDirect : Return True
                Case eStatus.InjuredWithdrawn : Return True
                Case Else : Return False
            End Select
        End Get
    End Property

    ''' <summary>
    ''' VB requires = and &lt;&gt; to be defined as a pair. This one simply negates =.
    ''' </summary>
    Public Shared Operator <>(lhs As Score, rhs As Score) As Boolean
        Return Not rhs = lhs
    End Operator
    Public Shared Operator <(lhs As Score, rhs As Score) As Boolean
        ' The status checks come before any count. A direct loss on the left, or a direct win on
        ' the right, makes lhs smaller whatever the counts are.
        If lhs.IsDirectLoss Or rhs.IsDirectWin Then
            Return True
        ElseIf rhs.IsDirectLoss Or lhs.IsDirectWin Then
            Return False
        End If
        ' After the status checks, the counts are compared one at a time, most significant first.
        ' The first difference decides.
        If lhs.mPoints < rhs.mPoints Then Return True
        If lhs.mPoints > rhs.mPoints Then Return False
        If lhs.mIppon < rhs.mIppon Then Return True
        If lhs.mIppon > rhs.mIppon Then Return False
        If lhs.mIppon2 < rhs.mIppon2 Then Return True
        If lhs.mIppon2 > rhs.mIppon2 Then Return False
        If lhs.mIppon3 < rhs.mIppon3 Then Return True
        If lhs.mIppon3 > rhs.mIppon3 Then Return False
        If lhs.mWazaAri < rhs.mWazaAri Then Return True
        If lhs.mWazaAri > rhs.mWazaAri Then Return False
        ' Yuko and TsukiAri are compared as a sum first, then TsukiAri alone breaks a tie. For
        ' example, Yuko 1 / TsukiAri 0 against Yuko 0 / TsukiAri 1 gives equal sums, so lhs is
        ' smaller.
        If lhs.mYuko + lhs.mTsukiAri < rhs.mYuko + rhs.mTsukiAri Then Return True
        If lhs.mYuko + lhs.mTsukiAri > rhs.mYuko + rhs.TsukiAri Then Return False
        If lhs.mTsukiAri < rhs.mTsukiAri Then Return True
        If lhs.mTsukiAri > rhs.mTsukiAri Then Return False
        ' Scores that are equal on every compared field are not less than each other.
        Return False

    End Operator

    ''' <summary>
    ''' Defined by swapping the operands of &lt;, which keeps the two operators consistent.
    ''' </summary>
    Public Shared Operator >(lhs As Score, rhs As Score) As Boolean
        Return rhs < lhs

    End Operator
End Class
