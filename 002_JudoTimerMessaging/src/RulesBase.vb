' Holds one judo or jiu-jitsu rule set (timings, score values, penalty thresholds, allowed
' techniques and result texts) and applies it when a score is added or removed, when composite
' points are computed and when a winner is picked. A shared registry keyed by Name is filled on
' first use, first with one instance of each concrete subclass in the assembly and then with Rules
' elements from the per-user Rules.xml. A file entry updates a same-named entry in place or adds a
' new plain RulesBase. LoadXML and SaveXml map private fields to XML elements by name, so the
' field names form the file format. AdjustScore handles each score level and routes penalties to
' AdjustShido, which calls AdjustScore on the opponent's score to award or withdraw points.
Imports System.Text
Imports System.Windows.Forms
Imports System.Xml
Imports MyControls.ShellAPI
Imports System.IO
Imports System.ComponentModel
''' <summary>
''' Concrete subclasses need a public parameterless constructor, because GetAllRules creates one of
''' each through Activator.CreateInstance.
''' </summary>
Public Class RulesBase

   ''' <summary>
   ''' These events are raised only through the Friend Raise methods below. No property setter
   ''' raises them, so code that changes Layout, MatchTime or other rules must call the matching
   ''' method for listeners to update.
   ''' </summary>
   Public Event MatchTimeChanged(ByVal rules As RulesBase)
   Public Event LayoutChanged(ByVal rules As RulesBase)
   Public Event RulesChanged(ByVal rules As RulesBase)

#Region "Private Fields"

   ''' <summary>
   ''' Each field's name without the leading underscore is its XML element name in SaveXml and
   ''' LoadXML. Renaming a field changes the file format, and older files' values for it are then
   ''' silently skipped.
   ''' </summary>
   Private _Name As String
   Private _Description As String
   Private _Family As String

   ''' <summary>
   ''' _Layout decides whether AdjustShido gives the opponent anything for a shido; only Judo and
   ''' JiuJitsu layouts do.
   ''' </summary>
   Private _Layout As Messaging.Enums.ScoreSystem
   Private _Gender As Messaging.Enums.GenderAllowed
   Private _Rank As Messaging.Enums.RankAllowed
   Private _MinAge As Integer
   Private _MaxAge As Messaging.Enums.GenderAllowed
   Private _MatchTime As TimeSpan
   Private _MinTimeBetweenMatches As TimeSpan
   Private _TieBreakerRoundTime As TimeSpan
   Private _NumNormalRounds As Integer
   Private _NoGiMatchesAllowed As Boolean

   Private _UsesOsaekomiTimer As Boolean
   Private _OsaekomiIpponTime As TimeSpan
   Private _OsaekomiWazaAriTime As TimeSpan
   Private _OsaekomiYukoTime As TimeSpan
   Private _OsaekomiKokaTime As TimeSpan

   Private _UsesGoldenScoreTime As Boolean
   Private _GoldenScoreRoundIsSuddenDeath As Boolean
   ''' <summary>
   ''' AdjustScore compares the waza-ari count against this value. Only the protected constructor
   ''' sets it to 2, so rules built from XML without this element keep 0.
   ''' </summary>
   Private _NumberOfWazaAriForAwasetiIppon As Integer
   ''' <summary>
   ''' A value of 0 or less skips the threshold check at the start of AdjustShido's increase branch.
   ''' </summary>
   Private _NumberOfShidosForHansakuMake As Integer
   ''' <summary>
   ''' Neither constructor shown sets this, so it stays 0 unless set, and 0 switches off leg-grab
   ''' counting in AdjustShido.
   ''' </summary>
   Private _NumberOfLegGrabsForHansakuMake As Integer
   Private _UsesKoka As Boolean
   Private _UsesYuko As Boolean
   Private _UsesTsukiAri As Boolean
   Private _UsesAdvantage As Boolean
   Private _UsesPenalties As Boolean
   Private _PenaltyAwardsPointsToOpponant As Boolean
   Private _UsesPointsBelowIppon As Boolean
   Private _IpponGivesPoints As Boolean
   Private _ResetScoresOnGoldenScoreRound As Boolean
   Private _ResetShidoOnGoldenScoreRound As Boolean
   Private _IpponStopsClock As Boolean
   Private _CanGetIpponByOsaekomi As Boolean
   Private _AutoAwardScoreOnToketta As Boolean
   ''' <summary>
   ''' Lifts the one-ippon cap that AdjustScore and AdjustShido check before incrementing Ippon.
   ''' </summary>
   Private _CanHaveMoreThanOneIppon As Boolean
   Private _NumberOfRounds As Integer
   Private _WazaAriAwaseteIpponEndsMatch As Boolean
   ''' <summary>
   ''' Backs PromoteWazaAriAwasetiIpponToIppon; the XML element name follows this field, not the
   ''' property.
   ''' </summary>
   Private _Promote2WazaAriToIppon As Boolean

   ''' <summary>
   ''' Point values of 0 or less fall back to 10, 7 and 5 in CalculateCompositePoints and
   ''' PointsSummaryDescription. IpponPoints is also the step AdjustScore uses for Ippon2 and
   ''' Ippon3.
   ''' </summary>
   Private _IpponPoints As Integer
   Private _WazaAriPoints As Integer
   Private _YukoPoints As Integer
   Private _KokaPoints As Integer
   Private _ShidoPoints As Integer
   Private _ChuiPoints As Integer
   Private _YuseiGachiPoints As Integer

   Private _ChokesAllowed As Boolean
   Private _ArmBarsAllowed As Boolean
   Private _LegLocksAllowed As Boolean

   Private _MinimumAgeForChokes As Integer
   Private _MinimumAgeForArmLocks As Integer
   Private _MinimumAgeForLegLocks As Integer

   Private _TextHansakuMake4Shidos As String
   Private _TextFusenGachi As String
   Private _TextHansakuMakeDirect As String
   Private _TextKikenGachi As String
   Private _TextYuseiGachi As String
   Private _TextHansokuGachi As String
   Private _TextHikiWake As String

   ''' <summary>
   ''' Created in SetDefaults. LoadXML handles no dictionary fields, so this is not restored from
   ''' XML.
   ''' </summary>
   Private _TextOverrides As Dictionary(Of String, String)

#End Region

   ''' <summary>
   ''' Process-wide registry of rule sets keyed by Name. GetAllRules fills it once, and GetInstance,
   ''' AddOrUpdateRules and AddRules read or replace entries. Each caller gets the same stored
   ''' object, so edits to it are seen everywhere.
   ''' </summary>
   Private Shared sInstances As New Dictionary(Of String, RulesBase)

   ''' <summary>
   ''' Runs first in every constructor, so each instance starts with these flags and a non-null
   ''' TextOverrides. The XML constructor gets only these values, not the extra defaults of the
   ''' protected constructor.
   ''' </summary>
   Private Sub SetDefaults()
      'Set all the defaults
      _UsesOsaekomiTimer = True
      _UsesGoldenScoreTime = True
      _UsesYuko = True
      _UsesPenalties = True
      _PenaltyAwardsPointsToOpponant = True
      _ResetScoresOnGoldenScoreRound = True
      _ResetShidoOnGoldenScoreRound = True
      _CanGetIpponByOsaekomi = True
      _WazaAriAwaseteIpponEndsMatch = True
      _NumberOfRounds = 1

      _TextOverrides = New Dictionary(Of String, String)
   End Sub

   ''' <summary>
   ''' Used by subclasses. Name becomes the runtime type's assembly-qualified name, which is the key
   ''' GetAllRules stores the instance under and GetInstance(Of T) looks up.
   ''' </summary>
   Protected Sub New(ByVal layout As Enums.ScoreSystem, ByVal description As String)
      SetDefaults()
      _Name = Me.GetType().AssemblyQualifiedName
      _Description = description
      _Layout = layout

      'Some common defaults
      _NumNormalRounds = 1
      _OsaekomiIpponTime = TimeSpan.FromSeconds(25)
      _OsaekomiWazaAriTime = TimeSpan.FromSeconds(20)
      _OsaekomiYukoTime = TimeSpan.FromSeconds(15)
      _OsaekomiKokaTime = TimeSpan.FromSeconds(10)
      _MinTimeBetweenMatches = TimeSpan.FromMinutes(10)
      _GoldenScoreRoundIsSuddenDeath = True
      _MaxAge = 100
      _Gender = Enums.GenderAllowed.Both
      _Rank = Enums.RankAllowed.All
      _ChokesAllowed = True
      _ArmBarsAllowed = True
      _NoGiMatchesAllowed = False
      NumberOfWazaAriForAwasetiIppon = 2
      NumberOfShidosForHansakuMake = 3
   End Sub


   ''' <summary>
   ''' Builds a rule set purely from XML: Name, Description and every other field come from child
   ''' elements. Anything absent keeps its SetDefaults value or the type's zero, e.g. all osaekomi
   ''' times are zero. Parse errors propagate to the caller.
   ''' </summary>
   Public Sub New(ByVal node As XmlNode)
      SetDefaults()
      LoadXML(node)
   End Sub

   ''' <summary>
   ''' Copy constructor, shallow copy
   ''' </summary>
   ''' <param name="rhs">Object to copy member value from</param>
   Public Sub New(ByVal rhs As RulesBase)
      ' Overwrites the SetDefaults values with every non-public instance field that reflection on
      ' this object's type returns. Reference-type fields end up shared with rhs rather than
      ' cloned.
      SetDefaults()
      For Each fi As System.Reflection.FieldInfo In Me.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.GetField)
         fi.SetValue(Me, fi.GetValue(rhs))
      Next
   End Sub

   ''' <summary>
   ''' Any control that shows these objects through ToString displays Description.
   ''' </summary>
   Public Overrides Function ToString() As String
      Return Me.Description
   End Function

   ''' <summary>
   ''' Loads the registry on first use. An unknown name returns the registered RulesUSAJudo2010
   ''' instance; if that type is not registered either, the dictionary indexer throws
   ''' KeyNotFoundException.
   ''' </summary>
   Public Shared Function GetInstance(ByVal name As String) As RulesBase
      If sInstances.Count = 0 Then
         GetAllRules()
      End If

      If sInstances.ContainsKey(name) Then
         Return sInstances(name)
      End If

      ' The registered instance, so that the rules lists (which hold the registered ones) can select it.
      Return sInstances(GetType(Messaging.RulesUSAJudo2010).AssemblyQualifiedName)
   End Function


   ''' <summary>
   ''' The key is T's assembly-qualified name, matching the Name the protected constructor gives
   ''' subclass instances. A type whose instance Name was changed, or that is not registered, gets
   ''' the fallback instance.
   ''' </summary>
   Public Shared Function GetInstance(Of T As RulesBase)() As RulesBase
      Return GetInstance(GetType(T).AssemblyQualifiedName)
   End Function


   ''' <summary>
   ''' Visual Basic lets only the declaring class raise an event, so these Friend helpers are how
   ''' other code in the assembly fires them.
   ''' </summary>
   Friend Sub RaiseLayoutChanged()
      RaiseEvent LayoutChanged(Me)
   End Sub
   Friend Sub RaiseRulesChanged()
      RaiseEvent RulesChanged(Me)
   End Sub
   Friend Sub RaiseMatchTimeChanged()
      RaiseEvent MatchTimeChanged(Me)
   End Sub

   ''' <summary>
   ''' Maps each child element to the RulesBase field named underscore plus the element name and
   ''' parses its text by field type: strings as is, TimeSpan via TimeSpan.Parse (e.g. 00:04:00),
   ''' Boolean via Boolean.Parse (True/False), Integer via Integer.Parse, enums by member name.
   ''' Elements with no field and fields of other types are skipped. Fields with no element keep
   ''' their current value, which lets AddOrUpdateRules layer a file entry over an existing
   ''' instance. A bad value throws, and fields before it stay set.
   ''' </summary>
   Public Sub LoadXML(ByVal node As XmlNode)
      For Each X As XmlNode In node.ChildNodes
         Dim fi As Reflection.FieldInfo = GetType(RulesBase).GetField("_" & X.Name, Reflection.BindingFlags.GetField Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
         If fi IsNot Nothing Then
            If fi.FieldType Is GetType(String) Then
               fi.SetValue(Me, X.InnerText)
            ElseIf fi.FieldType Is GetType(TimeSpan) Then
               fi.SetValue(Me, TimeSpan.Parse(X.InnerText))
            ElseIf fi.FieldType Is GetType(Boolean) Then
               fi.SetValue(Me, Boolean.Parse(X.InnerText))
            ElseIf fi.FieldType Is GetType(Integer) Then
               fi.SetValue(Me, Integer.Parse(X.InnerText))
            ElseIf fi.FieldType.IsEnum Then
               ' The text "Both" is accepted for RankAllowed by mapping it to "All". This mapping
               ' also rewrites the caller's XmlNode text.
               If fi.FieldType Is GetType(Enums.RankAllowed) And X.InnerText = "Both" Then
                  X.InnerText = "All"
               End If
               fi.SetValue(Me, [Enum].Parse(fi.FieldType, X.InnerText))
            End If
         End If
      Next
   End Sub

   ''' <summary>
   ''' Writes one Rules element with a child for each non-delegate private instance field declared
   ''' on RulesBase; fields declared only in subclasses are not written. Each child is named without
   ''' the underscore and holds the value's ToString, so LoadXML can read it back. Event backing
   ''' fields are delegates and are left out. A null field becomes an empty element. Wrapping the
   ''' output in the RulesSet root that GetAllRules requires is left to the caller.
   ''' </summary>
   Public Sub SaveXml(ByVal writer As XmlWriter)
      writer.WriteStartElement("Rules")
      For Each fi As System.Reflection.FieldInfo In GetType(RulesBase).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.GetField)
         If fi.FieldType.BaseType IsNot GetType(System.MulticastDelegate) Then
            If fi.GetValue(Me) Is Nothing Then
               writer.WriteElementString(fi.Name.Substring(1), "") ' remove the prefix "_" 
            Else
               writer.WriteElementString(fi.Name.Substring(1), fi.GetValue(Me).ToString) ' remove the prefix "_" 
            End If
         End If
      Next
      writer.WriteEndElement()
   End Sub

   ''' <summary>
   ''' Path is Rules.xml in a ObveMex folder under the roaming application data folder; the folder
   ''' is created as a side effect. Returns Nothing when the shell returns an empty path.
   ''' </summary>
   Public Shared Function GetRulesFileName() As String
      Dim strFilePath As New StringBuilder(500)
      ' Success is judged by whether the buffer received any text, not by the call's return value.
      ' The builder's 500-character capacity is the buffer the API writes into.
      SHGetFolderPath(IntPtr.Zero, SpecialFolderType.ApplicationData, IntPtr.Zero, 0, strFilePath)
      If strFilePath.Length > 0 Then
         Dim strFolder As String = Path.Combine(strFilePath.ToString, "ObveMex")
         If Not Directory.Exists(strFolder) Then
            Directory.CreateDirectory(strFolder)
         End If
         Return Path.Combine(strFolder, "Rules.xml")
      End If
      Return Nothing
   End Function

   ''' <summary>
   ''' Fills the registry only while it is empty, then returns a new list holding its values, which
   ''' callers can change without touching the registry. Built-in subclasses are registered first,
   ''' so a Rules.xml entry whose Name matches one is merged into that object instead of replacing
   ''' it. Any exception here is written to the audit log and ends loading with whatever was
   ''' registered so far. Once anything is registered, no later call reloads.
   ''' </summary>
   Public Shared Function GetAllRules() As List(Of RulesBase)
      If sInstances.Count = 0 Then
         Try
            ' get all rules defined in code
            For Each ty As Type In GetType(RulesBase).Assembly.GetTypes()
               If ty.IsSubclassOf(GetType(RulesBase)) And Not ty.IsAbstract And ty.Name <> "RulesBase" Then
                  ' The protected constructor has already set Name to the type's
                  ' assembly-qualified name, which becomes the key.
                  Dim rules As RulesBase = Activator.CreateInstance(ty)
                  sInstances(rules.Name) = rules
               End If
            Next

            ' A missing file or an empty shell path leaves only the built-in rule sets.
            Dim fname As String = RulesBase.GetRulesFileName()
            If fname IsNot Nothing AndAlso File.Exists(fname) Then
               Dim doc As New XmlDocument
               doc.Load(fname)

               ' Only Rules elements directly under a top-level RulesSet element are read.
               ' AddOrUpdateRules catches its own exceptions, so one bad entry does not stop the
               ' others.
               For Each rs As XmlNode In doc.ChildNodes
                  If rs.Name = "RulesSet" Then
                     For Each r As XmlNode In rs.ChildNodes
                        If r.Name = "Rules" Then
                           AddOrUpdateRules(r)
                        End If
                     Next
                  End If
               Next
            End If
         Catch ex As Exception
            WriteAudit(ex)
         End Try
      End If

      Dim values As New List(Of RulesBase)
      For Each Rules As RulesBase In sInstances.Values
         values.Add(Rules)
      Next
      Return values
   End Function


   ''' <summary>
   ''' Converts the XElement to an XmlDocument so the XmlNode overload does the work, taking the
   ''' document's first child as the Rules element.
   ''' </summary>
   Public Shared Function AddOrUpdateRules(ByVal elem As XElement) As RulesBase
      ' Get XmlNode from XElement
      Using reader As XmlReader = elem.CreateReader
         Dim doc As New XmlDocument
         doc.Load(reader)
         Return RulesBase.AddOrUpdateRules(doc.FirstChild)
      End Using
   End Function


   ''' <summary>
   ''' Parses node into a throwaway RulesBase only to learn its Name. If that Name is registered,
   ''' the XML is loaded again into the existing object: every holder sees the change, and fields
   ''' absent from the XML keep their values. Otherwise the new plain RulesBase is registered.
   ''' Returns the registered instance, or Nothing when Name is missing or empty or parsing throws.
   ''' A throw is audited and may leave the existing object partly updated.
   ''' </summary>
   Public Shared Function AddOrUpdateRules(ByVal node As XmlNode) As RulesBase
      Try
         Dim r As New RulesBase(node)
         If Not String.IsNullOrEmpty(r.Name) Then
            If sInstances.ContainsKey(r.Name) Then
               sInstances(r.Name).LoadXML(node)
            Else
               sInstances(r.Name) = r
            End If

            Return sInstances(r.Name)
         End If
      Catch ex As Exception
         WriteAudit(ex)
      End Try

      Return Nothing
   End Function


   ''' <summary>
   ''' Adds or replaces the entry under rules.Name without merging, and raises no event. A replaced
   ''' instance stays with whoever already holds it. A Nothing Name makes the dictionary throw.
   ''' </summary>
   Public Shared Sub AddRules(ByVal rules As RulesBase)
      sInstances(rules.Name) = rules
   End Sub

#Region "Properties"
   ''' <summary>
   ''' Name is the registry key; changing it on a registered instance does not move its dictionary
   ''' entry.
   ''' </summary>
   Public Property Name() As String
      Get
         Return _Name
      End Get
      Set(ByVal value As String)
         _Name = value
      End Set
   End Property

   <Browsable(False)>
   Public Property Description() As String
      Get
         Return _Description
      End Get
      Set(ByVal value As String)
         _Description = value
      End Set
   End Property

   <Browsable(False)>
   Public Property Family() As String
      Get
         Return _Family
      End Get
      Set(ByVal value As String)
         _Family = value
      End Set
   End Property

   <Browsable(False)>
   Public Property Layout() As Messaging.Enums.ScoreSystem
      Get
         Return _Layout
      End Get
      Set(ByVal value As Messaging.Enums.ScoreSystem)
         _Layout = value
      End Set
   End Property

   <Browsable(False)>
   Public Property Gender() As Messaging.Enums.GenderAllowed
      Get
         Return _Gender
      End Get
      Set(ByVal value As Messaging.Enums.GenderAllowed)
         _Gender = value
      End Set
   End Property

   <Browsable(False)>
   Public Property Rank() As Messaging.Enums.RankAllowed
      Get
         Return _Rank
      End Get
      Set(ByVal value As Messaging.Enums.RankAllowed)
         _Rank = value
      End Set
   End Property

   <Browsable(False)>
   Public Property MinAge() As Integer
      Get
         Return _MinAge
      End Get
      Set(ByVal value As Integer)
         _MinAge = value
      End Set
   End Property

   <Browsable(False)>
   Public Property MaxAge() As Messaging.Enums.GenderAllowed
      Get
         Return _MaxAge
      End Get
      Set(ByVal value As Messaging.Enums.GenderAllowed)
         _MaxAge = value
      End Set
   End Property

   <Browsable(False)>
   Public Property MatchTime() As TimeSpan
      Get
         Return _MatchTime
      End Get
      Set(ByVal value As TimeSpan)
         _MatchTime = value
      End Set
   End Property

   <Browsable(False)>
   Public Property MinTimeBetweenMatches() As TimeSpan
      Get
         Return _MinTimeBetweenMatches
      End Get
      Set(ByVal value As TimeSpan)
         _MinTimeBetweenMatches = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TieBreakerRoundTime() As TimeSpan
      Get
         Return _TieBreakerRoundTime
      End Get
      Set(ByVal value As TimeSpan)
         _TieBreakerRoundTime = value
      End Set
   End Property

   <Browsable(False)>
   Public Property NumNormalRounds() As Integer
      Get
         Return _NumNormalRounds
      End Get
      Set(ByVal value As Integer)
         _NumNormalRounds = value
      End Set
   End Property

   <Browsable(False)>
   Public Property NoGiMatchesAllowed() As Boolean
      Get
         Return _NoGiMatchesAllowed
      End Get
      Set(ByVal value As Boolean)
         _NoGiMatchesAllowed = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesOsaekomiTimer() As Boolean
      Get
         Return _UsesOsaekomiTimer
      End Get
      Set(ByVal value As Boolean)
         _UsesOsaekomiTimer = value
      End Set
   End Property

   <Browsable(False)>
   Public Property OsaekomiIpponTime() As TimeSpan
      Get
         Return _OsaekomiIpponTime
      End Get
      Set(ByVal value As TimeSpan)
         _OsaekomiIpponTime = value
      End Set
   End Property

   <Browsable(False)>
   Public Property OsaekomiWazaAriTime() As TimeSpan
      Get
         Return _OsaekomiWazaAriTime
      End Get
      Set(ByVal value As TimeSpan)
         _OsaekomiWazaAriTime = value
      End Set
   End Property

   <Browsable(False)>
   Public Property OsaekomiYukoTime() As TimeSpan
      Get
         Return _OsaekomiYukoTime
      End Get
      Set(ByVal value As TimeSpan)
         _OsaekomiYukoTime = value
      End Set
   End Property

   <Browsable(False)>
   Public Property OsaekomiKokaTime() As TimeSpan
      Get
         Return _OsaekomiKokaTime
      End Get
      Set(ByVal value As TimeSpan)
         _OsaekomiKokaTime = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesGoldenScoreTime() As Boolean
      Get
         Return _UsesGoldenScoreTime
      End Get
      Set(ByVal value As Boolean)
         _UsesGoldenScoreTime = value
      End Set
   End Property

   <Browsable(False)>
   Public Property GoldenScoreRoundIsSuddenDeath() As Boolean
      Get
         Return _GoldenScoreRoundIsSuddenDeath
      End Get
      Set(ByVal value As Boolean)
         _GoldenScoreRoundIsSuddenDeath = value
      End Set
   End Property


   <Browsable(False)>
   Public Property NumberOfWazaAriForAwasetiIppon() As Integer
      Get
         Return _NumberOfWazaAriForAwasetiIppon
      End Get
      Set(ByVal value As Integer)
         _NumberOfWazaAriForAwasetiIppon = value
      End Set
   End Property

   <Browsable(False)>
   Public Property NumberOfShidosForHansakuMake() As Integer
      Get
         Return _NumberOfShidosForHansakuMake
      End Get
      Set(ByVal value As Integer)
         _NumberOfShidosForHansakuMake = value
      End Set
   End Property

   <Browsable(False)>
   Public Property NumberOfLegGrabsForHansakuMake() As Integer
      Get
         Return _NumberOfLegGrabsForHansakuMake
      End Get
      Set(ByVal value As Integer)
         _NumberOfLegGrabsForHansakuMake = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesKoka() As Boolean
      Get
         Return _UsesKoka
      End Get
      Set(ByVal value As Boolean)
         _UsesKoka = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesYuko() As Boolean
      Get
         Return _UsesYuko
      End Get
      Set(ByVal value As Boolean)
         _UsesYuko = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesTsukiAri() As Boolean
      Get
         Return _UsesTsukiAri
      End Get
      Set(ByVal value As Boolean)
         _UsesTsukiAri = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesAdvantage() As Boolean
      Get
         Return _UsesAdvantage
      End Get
      Set(ByVal value As Boolean)
         _UsesAdvantage = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesPenalties() As Boolean
      Get
         Return _UsesPenalties
      End Get
      Set(ByVal value As Boolean)
         _UsesPenalties = value
      End Set
   End Property

   <Browsable(False)>
   Public Property PenaltyAwardsPointsToOpponant() As Boolean
      Get
         Return _PenaltyAwardsPointsToOpponant
      End Get
      Set(ByVal value As Boolean)
         _PenaltyAwardsPointsToOpponant = value
      End Set
   End Property

   <Browsable(False)>
   Public Property UsesPointsBelowIppon() As Boolean
      Get
         Return _UsesPointsBelowIppon
      End Get
      Set(ByVal value As Boolean)
         _UsesPointsBelowIppon = value
      End Set
   End Property

   <Browsable(False)>
   Public Property IpponGivesPoints() As Boolean
      Get
         Return _IpponGivesPoints
      End Get
      Set(ByVal value As Boolean)
         _IpponGivesPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property ResetScoresOnGoldenScoreRound() As Boolean
      Get
         Return _ResetScoresOnGoldenScoreRound
      End Get
      Set(ByVal value As Boolean)
         _ResetScoresOnGoldenScoreRound = value
      End Set
   End Property

   <Browsable(False)>
   Public Property ResetShidoOnGoldenScoreRound() As Boolean
      Get
         Return _ResetShidoOnGoldenScoreRound
      End Get
      Set(ByVal value As Boolean)
         _ResetShidoOnGoldenScoreRound = value
      End Set
   End Property

   <Browsable(False)>
   Public Property IpponStopsClock() As Boolean
      Get
         Return _IpponStopsClock
      End Get
      Set(ByVal value As Boolean)
         _IpponStopsClock = value
      End Set
   End Property

   <Browsable(False)>
   Public Property CanGetIpponByOsaekomi() As Boolean
      Get
         Return _CanGetIpponByOsaekomi
      End Get
      Set(ByVal value As Boolean)
         _CanGetIpponByOsaekomi = value
      End Set
   End Property

   <Browsable(False)>
   Public Property AutoAwardScoreOnToketta() As Boolean
      Get
         Return _AutoAwardScoreOnToketta
      End Get
      Set(ByVal value As Boolean)
         _AutoAwardScoreOnToketta = value
      End Set
   End Property

   <Browsable(False)>
   Public Property CanHaveMoreThanOneIppon() As Boolean
      Get
         Return _CanHaveMoreThanOneIppon
      End Get
      Set(ByVal value As Boolean)
         _CanHaveMoreThanOneIppon = value
      End Set
   End Property

   <Browsable(False)>
   Public Property NumberOfRounds() As Integer
      Get
         Return _NumberOfRounds
      End Get
      Set(ByVal value As Integer)
         _NumberOfRounds = value
      End Set
   End Property

   <Browsable(False)>
   Public Property WazaAriAwaseteIpponEndsMatch() As Boolean
      Get
         Return _WazaAriAwaseteIpponEndsMatch
      End Get
      Set(ByVal value As Boolean)
         _WazaAriAwaseteIpponEndsMatch = value
      End Set
   End Property

   <Browsable(False)>
   Public Property PromoteWazaAriAwasetiIpponToIppon() As Boolean
      <DebuggerStepThrough()>
      Get
         Return _Promote2WazaAriToIppon
      End Get
      Protected Friend Set(ByVal value As Boolean)
         _Promote2WazaAriToIppon = value
      End Set
   End Property

   <Browsable(False)>
   Public Property IpponPoints() As Integer
      Get
         Return _IpponPoints
      End Get
      Set(ByVal value As Integer)
         _IpponPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property WazaAriPoints() As Integer
      Get
         Return _WazaAriPoints
      End Get
      Set(ByVal value As Integer)
         _WazaAriPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property YukoPoints() As Integer
      Get
         Return _YukoPoints
      End Get
      Set(ByVal value As Integer)
         _YukoPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property KokaPoints() As Integer
      Get
         Return _KokaPoints
      End Get
      Set(ByVal value As Integer)
         _KokaPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property ShidoPoints() As Integer
      Get
         Return _ShidoPoints
      End Get
      Set(ByVal value As Integer)
         _ShidoPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property ChuiPoints() As Integer
      Get
         Return _ChuiPoints
      End Get
      Set(ByVal value As Integer)
         _ChuiPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property YuseiGachiPoints() As Integer
      Get
         Return _YuseiGachiPoints
      End Get
      Set(ByVal value As Integer)
         _YuseiGachiPoints = value
      End Set
   End Property

   <Browsable(False)>
   Public Property ChokesAllowed() As Boolean
      Get
         Return _ChokesAllowed
      End Get
      Set(ByVal value As Boolean)
         _ChokesAllowed = value
      End Set
   End Property

   <Browsable(False)>
   Public Property ArmBarsAllowed() As Boolean
      Get
         Return _ArmBarsAllowed
      End Get
      Set(ByVal value As Boolean)
         _ArmBarsAllowed = value
      End Set
   End Property

   <Browsable(False)>
   Public Property LegLocksAllowed() As Boolean
      Get
         Return _LegLocksAllowed
      End Get
      Set(ByVal value As Boolean)
         _LegLocksAllowed = value
      End Set
   End Property

   <Browsable(False)>
   Public Property MinimumAgeForChokes() As Integer
      Get
         Return _MinimumAgeForChokes
      End Get
      Set(ByVal value As Integer)
         _MinimumAgeForChokes = value
      End Set
   End Property

   <Browsable(False)>
   Public Property MinimumAgeForArmLocks() As Integer
      Get
         Return _MinimumAgeForArmLocks
      End Get
      Set(ByVal value As Integer)
         _MinimumAgeForArmLocks = value
      End Set
   End Property

   <Browsable(False)>
   Public Property MinimumAgeForLegLocks() As Integer
      Get
         Return _MinimumAgeForLegLocks
      End Get
      Set(ByVal value As Integer)
         _MinimumAgeForLegLocks = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextHansakuMake4Shidos() As String
      Get
         Return _TextHansakuMake4Shidos
      End Get
      Set(ByVal value As String)
         _TextHansakuMake4Shidos = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextFusenGachi() As String
      Get
         Return _TextFusenGachi
      End Get
      Set(ByVal value As String)
         _TextFusenGachi = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextHansakuMakeDirect() As String
      Get
         Return _TextHansakuMakeDirect
      End Get
      Set(ByVal value As String)
         _TextHansakuMakeDirect = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextKikenGachi() As String
      Get
         Return _TextKikenGachi
      End Get
      Set(ByVal value As String)
         _TextKikenGachi = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextYuseiGachi() As String
      Get
         Return _TextYuseiGachi
      End Get
      Set(ByVal value As String)
         _TextYuseiGachi = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextHansokuGachi() As String
      Get
         Return _TextHansokuGachi
      End Get
      Set(ByVal value As String)
         _TextHansokuGachi = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextHikiWake() As String
      Get
         Return _TextHikiWake
      End Get
      Set(ByVal value As String)
         _TextHikiWake = value
      End Set
   End Property

   <Browsable(False)>
   Public Property TextOverrides() As Dictionary(Of String, String)
      Get
         Return _TextOverrides
      End Get
      Set(ByVal value As Dictionary(Of String, String))
         _TextOverrides = value
      End Set
   End Property

#End Region

   ''' <summary>
   ''' Called when a score needs to be adjusted (added or subtracted)
   ''' </summary>
   ''' <param name="level">Type of Score to adjust</param>
   ''' <param name="dir">+1 = addition, -1 = subtraction</param>
   ''' <param name="playerScore">The score object to adjust</param>
   Public Overridable Sub AdjustScore(ByVal level As Enums.ScoreLevel, ByVal dir As Integer, ByVal playerScore As Score, ByVal otherPlayerScore As Score)
      ' Applies dir to the score field for level; AdjustShido passes 2 or -2 for Point. Yuko
      ' changes are dropped when UsesYuko is off, and Chui does nothing here.
      Select Case level
         Case Enums.ScoreLevel.Point
            playerScore.Points += dir
         Case Enums.ScoreLevel.Advantage
            playerScore.Advantage += dir
         Case Enums.ScoreLevel.Yuko
            If UsesYuko Then
               playerScore.Yuko += dir
            End If
         Case Enums.ScoreLevel.TsukiAri
            playerScore.TsukiAri += dir
         ' With the threshold at 2, the first waza-ari gives 1 and the second reaches 2. With
         ' promotion on, WazaAri resets to 0 and Ippon rises if the player has none or several are
         ' allowed; with it off, WazaAri becomes 2. Either way StatusText shows awasete ippon. A
         ' third waza-ari only sets the text again and leaves the count. On removal, Ippon > 0
         ' with WazaAri = 0 is treated as a promoted ippon and turned back into one waza-ari.
         Case Enums.ScoreLevel.WazaAri
            ' special method to control adjustments
            ' when doing awaseti ippon
            If dir = 1 Then
               ' increasing score
               If playerScore.WazaAri + 1 = NumberOfWazaAriForAwasetiIppon Then
                  ' convert to Ippon
                  If PromoteWazaAriAwasetiIpponToIppon Then
                     playerScore.WazaAri = 0
                     If playerScore.Ippon < 1 Or CanHaveMoreThanOneIppon Then
                        playerScore.Ippon += 1
                     End If
                  Else
                     ' merely adjust Waza-Ari Awaseti Ippon Score
                     playerScore.WazaAri += 1
                  End If
                  playerScore.StatusText = My.Resources.WazaAriAweseteIppon
               ElseIf playerScore.WazaAri + 1 < NumberOfWazaAriForAwasetiIppon Then
                  playerScore.WazaAri += 1
               ElseIf playerScore.WazaAri + 1 > NumberOfWazaAriForAwasetiIppon Then
                  playerScore.StatusText = My.Resources.WazaAriAweseteIppon
               End If
            Else
               ' decreasing score
               If playerScore.Ippon > 0 AndAlso playerScore.WazaAri = 0 Then
                  ' decrement Ippon
                  playerScore.Ippon -= 1
                  ' set waza-ari to last value
                  playerScore.WazaAri = 1
                  ' set status to empty so we can see the waza-ari under it
                  playerScore.StatusText = ""
               Else
                  playerScore.WazaAri -= 1
               End If
            End If
         ' An addition applies only if the player has no ippon or several are allowed. A removal
         ' always applies and resets Status to Blank.
         Case Enums.ScoreLevel.Ippon
            If playerScore.Ippon < 1 Or CanHaveMoreThanOneIppon Or dir < 0 Then
               playerScore.Ippon += dir
            End If
            If dir = -1 Then
               playerScore.Status = Score.eStatus.Blank
            End If

         ' Adds IpponPoints per step to both the tally and Points: with IpponPoints = 10, one
         ' addition gives Ippon2 = 10 and Points + 10. A removal is ignored once the tally is 0.
         Case Enums.ScoreLevel.Ippon2
            If dir > 0 OrElse playerScore.Ippon2 > 0 Then
               playerScore.Ippon2 += (IpponPoints * dir)
               playerScore.Points += (IpponPoints * dir)
            End If

         Case Enums.ScoreLevel.Ippon3
            If dir > 0 OrElse playerScore.Ippon3 > 0 Then
               playerScore.Ippon3 += (IpponPoints * dir)
               playerScore.Points += (IpponPoints * dir)
            End If

         ' Shido_Special marks the penalty as a leg grab for AdjustShido's leg-grab count.
         Case Enums.ScoreLevel.Shido, Enums.ScoreLevel.Shido_Special
            AdjustShido(dir, level = Enums.ScoreLevel.Shido_Special, playerScore, otherPlayerScore)

         Case Enums.ScoreLevel.Chui
            ' nothing is defined, need to override this method in a special class for it
            Exit Select

         Case Enums.ScoreLevel.clearShido
            ' The timer's shift-click on the shido lamps: all of this player's shidos go at once.
            playerScore.ClearShido(Me)

      End Select
   End Sub

   ''' <summary>
   ''' Adds (dir &gt; 0) or removes one shido and records its kind in the ShidoType slot for that
   ''' shido. It sets hansoku-make and hansoku-gachi statuses, and for Judo and JiuJitsu layouts it
   ''' awards or withdraws the matching score on otherPlayerScore through AdjustScore. Removing at
   ''' zero shidos does nothing.
   ''' </summary>
   Public Overridable Sub AdjustShido(ByVal dir As Integer, ByVal isSpecialPenalty As Boolean, ByVal playerScore As Score, ByVal otherPlayerScore As Score)
      If dir < 0 AndAlso playerScore.Shido = 0 Then
         Exit Sub
      End If

      Dim shidoType As Enums.ShidoType = If(dir > 0, Enums.ShidoType.None_red, Enums.ShidoType.None)

      ' check for Leg Grabs
      Dim legGrabCount As Integer = 0
      ' Counts leg-grab penalties already recorded in the slots, including one that gave
      ' hansoku-make.
      For Each st As Enums.ShidoType In playerScore.ShidoType
         If st = Enums.ShidoType.Shido_LegGrab OrElse st = Enums.ShidoType.HansakuMake_LegGrab Then
            legGrabCount += 1
         End If
      Next

      If dir > 0 Then
         ' increasing shido level
         shidoType = Enums.ShidoType.Shido
         ' see if we have a Shido/4-Shido Hansaku-Make
         ' this has to be number of shidos, not just an advanced shido
         If NumberOfShidosForHansakuMake > 0 AndAlso playerScore.Shido + 1 >= NumberOfShidosForHansakuMake Then
            ' make the hansaku make shido
            shidoType = Enums.ShidoType.HansakuMake
            ' Example with the threshold at 3: with two shidos, the third is recorded as
            ' HansakuMake and both statuses are set. With three already, the statuses are set
            ' again and the method returns before recording, counting or changing the opponent.
            playerScore.Status = Score.eStatus.HansokuMake4Shidos
            otherPlayerScore.Status = Score.eStatus.HansokuGachi
            If playerScore.Shido >= NumberOfShidosForHansakuMake Then
               Exit Sub
            End If
         End If

         ' Example with a leg-grab limit of 2: once two are recorded, any further shido only sets
         ' the statuses and returns. A leg-grab shido that brings the count to 2 is recorded as
         ' HansakuMake_LegGrab, overriding a HansakuMake kind chosen above.
         If NumberOfLegGrabsForHansakuMake > 0 Then
            ' there are a number of Leg Grabs needed for a Hansaku make
            ' so, has the conditions for a Hansaku-Make already been met
            ' then we cannot give any more shidos
            If legGrabCount >= NumberOfLegGrabsForHansakuMake Then
               playerScore.Status = Score.eStatus.HansokuMake4Shidos
               otherPlayerScore.Status = Score.eStatus.HansokuGachi
               Exit Sub
            End If
            ' continue since no hansaku-make has been issued, see if this is a Leg-Grab
            If (isSpecialPenalty) Then
               ' yes, this was a Leg-grab shido, bump the count
               legGrabCount += 1
               shidoType = Enums.ShidoType.Shido_LegGrab
            End If
            If legGrabCount >= NumberOfLegGrabsForHansakuMake Then
               ' this is a Hansaku-Make number of Leg-Grabs
               shidoType = Enums.ShidoType.HansakuMake_LegGrab
               playerScore.Status = Score.eStatus.HansokuMake4Shidos
               otherPlayerScore.Status = Score.eStatus.HansokuGachi
            End If
         End If

         ' The slot is written only while the count is inside the array, so shidos beyond its
         ' length are counted but not recorded.
         If playerScore.Shido < playerScore.ShidoType.Length Then
            playerScore.ShidoType(playerScore.Shido) = shidoType
         End If

         playerScore.Shido += 1


      Else
         ' decrement shido level
         If playerScore.Status = Score.eStatus.HansokuMake4Shidos Then
            ' Any removal lifts a HansokuMake4Shidos status and clears the opponent's status,
            ' whatever caused it.
            playerScore.Status = Score.eStatus.Blank
            otherPlayerScore.Status = Score.eStatus.Blank
         End If

         shidoType = Enums.ShidoType.None
         ' Example with the threshold at 3: removing the third shido writes None_red into slot 2;
         ' below the threshold the freed slot gets None.
         If playerScore.Shido >= NumberOfShidosForHansakuMake Then
            ' if this is a hansaku-make shido
            shidoType = Enums.ShidoType.None_red
         End If
         playerScore.Shido -= 1
         If playerScore.Shido < playerScore.ShidoType.Length Then
            playerScore.ShidoType(playerScore.Shido) = shidoType
         End If
      End If


      ' now handle the effect this has on the other player
      Select Case If(dir > 0, playerScore.Shido, playerScore.Shido + 2)
         ' The opponent adjustment is chosen by the shido count after an increase; a decrease from
         ' n shidos takes case n + 1, whose dir = -1 branch undoes case n. It applies only
         ' to the Standard and JiuJitsu layouts; other layouts get no opponent effect.
         Case 0
            ' do nothing

         Case 1
            ' Case 1 is reached only on an increase. In Judo with awards on, shidos 1, 2 and 3
            ' give the opponent a yuko, then swap it for a waza-ari, then swap that for an ippon
            ' with HansokuGachi. Removing them in reverse hits cases 4, 3 and 2, which restore the
            ' waza-ari, then the yuko, then nothing. JiuJitsu does the same with an advantage,
            ' then 2 points instead of it, then an ippon.
            If PenaltyAwardsPointsToOpponant Then
               Select Case Layout
                  Case Enums.ScoreSystem.Judo
                     ' 1 = 1 yuko to opponent
                     AdjustScore(Enums.ScoreLevel.Yuko, dir, otherPlayerScore, playerScore) ' adjust Yuko
                  Case Enums.ScoreSystem.JiuJitsu
                     ' 1 shido = 1 advantage
                     AdjustScore(Enums.ScoreLevel.Advantage, dir, otherPlayerScore, playerScore) ' adjust Advantage
               End Select
            End If

         Case 2
            If PenaltyAwardsPointsToOpponant Then
               Select Case Layout
                  Case Enums.ScoreSystem.Judo
                     ' 2 shido = 1 waza ari in place of the yuko
                     AdjustScore(Enums.ScoreLevel.Yuko, -1, otherPlayerScore, playerScore)
                     If dir = 1 Then
                        AdjustScore(Enums.ScoreLevel.WazaAri, 1, otherPlayerScore, playerScore)
                     End If
                  Case Enums.ScoreSystem.JiuJitsu
                     ' 2 shido = 2 points in place of the advantage
                     AdjustScore(Enums.ScoreLevel.Advantage, -1, otherPlayerScore, playerScore) ' Remove back previous 1 advantage
                     If dir = 1 Then
                        AdjustScore(Enums.ScoreLevel.Point, 2, otherPlayerScore, playerScore) ' give 2 point
                     End If
               End Select
            End If

         Case 3
            If PenaltyAwardsPointsToOpponant Then
               Select Case Layout
                  Case Enums.ScoreSystem.Judo
                     ' 3 shido = waza ari -> remove waza ari penalty and set ippon, else add yuko penalty
                     AdjustScore(Enums.ScoreLevel.WazaAri, -1, otherPlayerScore, playerScore) ' Remove back previous 1 waza ari
                     If dir = 1 Then
                        otherPlayerScore.Status = Score.eStatus.HansokuGachi
                        ' Ippon is changed directly here rather than through AdjustScore, so the
                        ' one-ippon cap is checked inline.
                        If otherPlayerScore.Ippon < 1 Or CanHaveMoreThanOneIppon Then
                           otherPlayerScore.Ippon += 1
                        End If
                     Else
                        AdjustScore(Enums.ScoreLevel.Yuko, 1, otherPlayerScore, playerScore) ' give 1 yuko
                     End If

                  Case Enums.ScoreSystem.JiuJitsu
                     If dir = 1 Then
                        otherPlayerScore.Status = Score.eStatus.HansokuGachi
                        If otherPlayerScore.Ippon < 1 Or CanHaveMoreThanOneIppon Then
                           otherPlayerScore.Ippon += 1
                        End If
                     Else
                        AdjustScore(Enums.ScoreLevel.Point, -2, otherPlayerScore, playerScore) ' remove 2 points
                        AdjustScore(Enums.ScoreLevel.Advantage, 1, otherPlayerScore, playerScore) ' give 1 advantage
                     End If
               End Select
            End If

         Case 4
            If dir = -1 AndAlso PenaltyAwardsPointsToOpponant Then
               If Layout = Enums.ScoreSystem.Judo Then
                  ' The undo writes the fields directly, so the restored waza-ari does not pass
                  ' through AdjustScore's waza-ari rules.
                  otherPlayerScore.WazaAri += 1 ' re-add back the Waza-Ari
                  otherPlayerScore.Ippon -= 1   ' remove the shido given Ippon
               ElseIf Layout = Enums.ScoreSystem.JiuJitsu Then
                  otherPlayerScore.Ippon -= 1
               End If
               otherPlayerScore.Status = Score.eStatus.Blank
            End If

         Case Else
            ' > 4
            ' do nothing in this case
      End Select

      ' a player who reaches the number of shidos for hansaku-make is marked as such
      If Layout = Enums.ScoreSystem.Judo OrElse Layout = Enums.ScoreSystem.JiuJitsu Then
         ' After the opponent effects, each increase that leaves the count at or over the
         ' threshold marks the player HansokuMake4Shidos for these two layouts.
         If dir = 1 AndAlso playerScore.Shido >= NumberOfShidosForHansakuMake Then
            playerScore.Status = Score.eStatus.HansokuMake4Shidos
         End If
      End If
   End Sub

   Public Overridable Function IsTieScore(ByVal player1Score As Score,
                                          ByVal player2Score As Score) As Boolean
      ' A tie is decided by Score's equality operator.
      Return (player1Score = player2Score)
   End Function

   ''' <summary>
   ''' Wraps the database row in a Score so the overridable Score overload does the work.
   ''' </summary>
   Public Function CalculateCompositePoints(ByVal score As TournamentDB.ScoreRow) As Integer
      Return CalculateCompositePoints(New Score(score))
   End Function

   ''' <summary>
   ''' Returns 0 for a direct loss and the YuseiGachi award when one is set. A direct win gives
   ''' ipponValue alone. Otherwise it sums Ippon, WazaAri and the combined Yuko plus TsukiAri counts
   ''' times their values: with the defaults, 1 waza-ari and 2 yuko give 7 + 2 × 5 = 17.
   ''' </summary>
   Public Overridable Function CalculateCompositePoints(ByVal score As Score) As Integer
      ' if the person loses, then he gets zero points
      If score.IsDirectLoss Then
         Return 0
      End If

      ' If he wins via Yusei-Gachi, then he also gets the Yusei-Gachi points
      If score.Status = Score.eStatus.YuseiGachi AndAlso YuseiGachiPoints > 0 Then
         Return YuseiGachiPoints
      End If

      ' Otherwise, he gets the point award for his scores
      Dim ipponValue As Integer = If(IpponPoints > 0, IpponPoints, 10)
      Dim wazaAriValue As Integer = If(WazaAriPoints > 0, WazaAriPoints, 7)
      Dim yukoValue As Integer = If(YukoPoints > 0, YukoPoints, 5)

      If score.IsDirectWin Then
         Return ipponValue
      Else
         Return score.Ippon * ipponValue _
            + score.WazaAri * wazaAriValue _
            + (score.Yuko + score.TsukiAri) * yukoValue
      End If
   End Function

   Public Function DetermineWinner(ByVal player1 As TournamentDB.ScoreRow, ByVal player2 As TournamentDB.ScoreRow) As Integer
      Return DetermineWinner(New Score(player1), New Score(player2))
   End Function

   ''' <summary>
   ''' Returns 1 or 2 for the winner and 0 for a tie. Direct results are checked first and in order,
   ''' so if both players have a direct win, or both a direct loss, player 1 is returned. Otherwise
   ''' Score's comparison operator decides.
   ''' </summary>
   Public Overridable Function DetermineWinner(ByVal player1 As Score, ByVal player2 As Score) As Integer
      ' if either is a direct win or loss, then it takes precedence
      If player1.IsDirectWin OrElse player2.IsDirectLoss Then
         Return 1
      End If

      If player2.IsDirectWin OrElse player1.IsDirectLoss Then
         Return 2
      End If

      ' Then, check for a tie
      If IsTieScore(player1, player2) Then
         Return 0
      End If

      Return If(player1 > player2, 1, 2)
   End Function

   ''' <summary>
   ''' Uses the same fallbacks as CalculateCompositePoints; keep the two in step so the summary
   ''' matches the points awarded.
   ''' </summary>
   Public Overridable ReadOnly Property PointsSummaryDescription As String
      Get
         Dim ipponValue As Integer = If(IpponPoints > 0, IpponPoints, 10)
         Dim wazaAriValue As Integer = If(WazaAriPoints > 0, WazaAriPoints, 7)
         Dim yukoValue As Integer = If(YukoPoints > 0, YukoPoints, 5)
         Return String.Format("Ippon = {0}, Waza Ari = {1}, Yuko = {2}", ipponValue, wazaAriValue, yukoValue)
      End Get
   End Property

End Class
