Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Design
Imports System.IO
Imports System.Reflection


''' <summary>
''' Exposes application settings to a property grid. Each property reads and writes My.Settings
''' directly with no checks or caching, so an edit is visible to the rest of the program at once.
''' Nothing in this class calls Save.
''' </summary>
<TypeConverterAttribute(GetType(PropertySorter))>
Public Class SettingsMetaData
    Inherits MyControls.GlobalizedObject

    ''' <summary>
    ''' DefaultValue only tells the property grid which value counts as default: it is shown
    ''' non-bold and Reset restores it. It does not set My.Settings, so it has to match the
    ''' setting's own default by hand.
    ''' </summary>
    <DisplayName("Player 1 Background Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "RoyalBlue")>
    Public Property Color00_Player1Background As Color
        Get
            Return My.Settings.Color_Player1
        End Get
        Set(value As Color)
            My.Settings.Color_Player1 = value
        End Set
    End Property

    <DisplayName("Player 1 Text Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "Black")>
    Public Property Color00_Player1Text As Color
        Get
            ' Like every getter in this class, this reads the setting again on each call and keeps
            ' no copy, so a change made through My.Settings anywhere else shows up the next time
            ' the grid asks for the value.
            Return My.Settings.Color_Player1Text
        End Get
        Set(value As Color)
            ' The new color is assigned straight to the setting, so any code that reads
            ' My.Settings.Color_Player1Text afterwards gets it without any notification step from
            ' this class.
            My.Settings.Color_Player1Text = value
        End Set
    End Property

    ''' <summary>
    ''' The string "White" is turned into the named Color.White by the Color type converter. Color
    ''' equality also compares whether a color is named, so a stored color built from the same ARGB
    ''' numbers is not equal to it and the grid keeps showing the entry as changed.
    ''' </summary>
    <DisplayName("Player 2 Background Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "White")>
    Public Property Color01_Player2Background As Color
        Get
            Return My.Settings.Color_Player2
        End Get
        Set(value As Color)
            My.Settings.Color_Player2 = value
        End Set
    End Property

    <DisplayName("Player 2 Text Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "Black")>
    Public Property Color01_Player2Text As Color
        Get
            Return My.Settings.Color_Player2Text
        End Get
        Set(value As Color)
            My.Settings.Color_Player2Text = value
        End Set
    End Property

    ''' <summary>
    ''' The match timer, osaekomi timer and score colors all default to Red, but each maps to its
    ''' own setting, so changing one leaves the other two as they were.
    ''' </summary>
    <DisplayName("Match Timer Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "Red")>
    Public Property Color02_MatchTimer As Color
        Get
            Return My.Settings.Color_MatchTimer
        End Get
        Set(value As Color)
            My.Settings.Color_MatchTimer = value
        End Set
    End Property

    <DisplayName("Osaekomi Timer Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "Red")>
    Public Property Color03_OsaekomiTimer As Color
        Get
            Return My.Settings.Color_OsaekomiTimer
        End Get
        Set(value As Color)
            My.Settings.Color_OsaekomiTimer = value
        End Set
    End Property

    <DisplayName("Score Display Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "Red")>
    Public Property Color04_Score As Color
        Get
            Return My.Settings.Color_Score
        End Get
        Set(value As Color)
            My.Settings.Color_Score = value
        End Set
    End Property

    ''' <summary>
    ''' The default string must be a color name or format the Color type converter accepts. A
    ''' misspelt name would make the attribute fail to produce a usable default instead of picking a
    ''' close color.
    ''' </summary>
    <DisplayName("LED Background Color")>
    <Category("Colors")>
    <DefaultValue(GetType(Color), "DarkSlateGray")>
    Public Property Color05_DigitBackgrounds As Color
        Get
            Return My.Settings.Color_LED_Background
        End Get
        Set(value As Color)
            My.Settings.Color_LED_Background = value
        End Set
    End Property

    ''' <summary>
    ''' The 0-100 range in the description is not enforced by this setter.
    ''' </summary>
    <DisplayName("LED Background Color")>
    <Category("Colors")>
    <Description("Brightness of the non-lit LED segments (0-100)")>
    <DefaultValue(GetType(Integer), "25")>
    Public Property Color06_OffSegmentBrightness As Integer
        Get
            Return My.Settings.Color_LED_OffSegmentBrightness
        End Get
        Set(value As Integer)
            My.Settings.Color_LED_OffSegmentBrightness = value
        End Set
    End Property

    ''' <summary>
    ''' The Byte type only limits this to 0-255. Nothing here holds it to the 0-100 given in the
    ''' description.
    ''' </summary>
    <DisplayName("Hilight Opacity")>
    <Category("Colors")>
    <Description("Opacity of the highlight on LED displays (0-100)")>
    <DefaultValue(GetType(Byte), "24")>
    Public Property Color07_HighlightOpacity As Byte
        Get
            ' The default is built with GetType(Byte) so the grid holds a Byte 24. The grid
            ' compares the default with the current value by equality, and a boxed Integer 24
            ' never equals a Byte 24, so a plain DefaultValue(24) would leave the entry always
            ' shown as changed.
            Return My.Settings.Color_LED_HighlightOpacity
        End Get
        Set(value As Byte)
            ' The grid's Byte converter turns the typed text into a Byte before this setter runs.
            ' For example, typing 300 is refused with an error and leaves the stored value
            ' unchanged, while 150 passes through.
            My.Settings.Color_LED_HighlightOpacity = value
        End Set
    End Property

    ''' <summary>
    ''' The defaults of the two player-side flags differ: False here and True for the secondary
    ''' display. Resetting both in the grid therefore leaves them with opposite values rather than
    ''' the same.
    ''' </summary>
    <Category("Display")>
    <DisplayName("Main Display Player 1 on right")>
    <DefaultValue(GetType(Boolean), "False")>
    Public Property Display_MPlayer1OnRight() As Boolean
        Get
            Return My.Settings.Display_MainDispPlayerOneOnRight
        End Get
        Set(value As Boolean)
            My.Settings.Display_MainDispPlayerOneOnRight = value
        End Set
    End Property

    <Category("Display")>
    <DisplayName("Secondary Display Player 1 on right")>
    <DefaultValue(GetType(Boolean), "True")>
    Public Property Display_SPlayer1OnRight() As Boolean
        Get
            ' Reads a setting separate from the main-display flag, so the two displays can be set
            ' independently.
            Return My.Settings.Display_SecondDispPlayerOneOnRight
        End Get
        Set(value As Boolean)
            My.Settings.Display_SecondDispPlayerOneOnRight = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as entered, with no check that a monitor with this number exists.
    ''' </summary>
    <Category("Display")>
    <DisplayName("Secondary Display Monitor")>
    <DefaultValue(GetType(Integer), "2")>
    Public Property Display_SecondaryDisplayMonitor As Integer
        Get
            Return My.Settings.Display_SecondDisplayScreen
        End Get
        Set(value As Integer)
            My.Settings.Display_SecondDisplayScreen = value
        End Set
    End Property

    ''' <summary>
    ''' Each of the four margin properties maps to its own setting with default 0. Negative or very
    ''' large values are stored as entered, because no property here checks them.
    ''' </summary>
    <Category("Display")>
    <DisplayName("Secondary Display Margin Top")>
    <DefaultValue(GetType(Integer), "0")>
    Public Property Display_SecondaryDisplayMarginTop As Integer
        Get
            Return My.Settings.Display_2ndDispMargin_Top
        End Get
        Set(value As Integer)
            My.Settings.Display_2ndDispMargin_Top = value
        End Set
    End Property

    <Category("Display")>
    <DisplayName("Secondary Display Margin Bottom")>
    <DefaultValue(GetType(Integer), "0")>
    Public Property Display_SecondaryDisplayMarginBottom As Integer
        Get
            Return My.Settings.Display_2ndDispMargin_Bottom
        End Get
        Set(value As Integer)
            My.Settings.Display_2ndDispMargin_Bottom = value
        End Set
    End Property

    <Category("Display")>
    <DisplayName("Secondary Display Margin Left")>
    <DefaultValue(GetType(Integer), "0")>
    Public Property Display_SecondaryDisplayMarginLeft As Integer
        Get
            Return My.Settings.Display_2ndDispMargin_Left
        End Get
        Set(value As Integer)
            My.Settings.Display_2ndDispMargin_Left = value
        End Set
    End Property

    <Category("Display")>
    <DisplayName("Secondary Display Margin Right")>
    <DefaultValue(GetType(Integer), "0")>
    Public Property Display_SecondaryDisplayMarginRight As Integer
        Get
            Return My.Settings.Display_2ndDispMargin_Right
        End Get
        Set(value As Integer)
            My.Settings.Display_2ndDispMargin_Right = value
        End Set
    End Property

    ''' <summary>
    ''' This and the next property map to two separate settings, so either key can start or stop the
    ''' clock. Setting both to the same key is not prevented.
    ''' </summary>
    <Category("Keyboard")>
    <DisplayName("Start/Stop Match Clock (1)")>
    <Description("Key to start and stop the match clock (toggle).  There are two settings for this so that it can be mapped to two different keys.")>
    <DefaultValue(GetType(Keys), "Space")>
    Public Property Keyboard_01a_StartStop() As Keys
        Get
            ' The setting names do not follow the property names. Keyboard_StartStop backs the
            ' "(1)" entry and Keyboard_StartStopMainTimer backs the "(2)" entry, so a rename on
            ' either side must keep this pairing.
            Return My.Settings.Keyboard_StartStop
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_StartStop = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Start/Stop Match Clock (2)")>
    <Description("Key to start and stop the match clock (toggle).  There are two settings for this so that it can be mapped to two different keys.")>
    <DefaultValue(GetType(Keys), "F5")>
    Public Property Keyboard_01b_StartStop2() As Keys
        Get
            ' The (2) entry defaults to F5 while the (1) entry defaults to Space, so after a Reset
            ' both keys toggle the match clock.
            Return My.Settings.Keyboard_StartStopMainTimer
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_StartStopMainTimer = value
        End Set
    End Property

    ''' <summary>
    ''' The default "None" becomes Keys.None, so this action has no key until the user picks one in
    ''' the grid. The same holds for every property below whose default is "None".
    ''' </summary>
    <Category("Keyboard")>
    <DisplayName("Mate")>
    <Description("Key for Mate (stop clock)")>
    <DefaultValue(GetType(Keys), "None")>
    Public Property Keyboard_02_Mate() As Keys
        Get
            Return My.Settings.Keyboard_Mate
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Mate = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Start/Stop Osaekomi Timer")>
    <Description("Key to start and stop the osaekomi clock (toggle)")>
    <DefaultValue(GetType(Keys), "F6")>
    Public Property Keyboard_03a_StartStopOsaekomi() As Keys
        Get
            Return My.Settings.Keyboard_StartStopOsaekomi
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_StartStopOsaekomi = value
        End Set
    End Property

    ''' <summary>
    ''' The default "B" becomes the letter key Keys.B. Together with "N" for player 2, both osaekomi
    ''' starts sit on adjacent letter keys by default.
    ''' </summary>
    <Category("Keyboard")>
    <DisplayName("Osaekomi Player 1")>
    <Description("Key to start Osaekomi (pin) timer for player 1")>
    <DefaultValue(GetType(Keys), "B")>
    Public Property Keyboard_03b_OsaekomiPlayer1() As Keys
        Get
            Return My.Settings.Keyboard_Player1Osaekomi
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1Osaekomi = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Osaekomi Player 2")>
    <Description("Key to start Osaekomi (pin) timer for player 2")>
    <DefaultValue(GetType(Keys), "N")>
    Public Property Keyboard_03c_OsaekomiPlayer2() As Keys
        Get
            Return My.Settings.Keyboard_Player2Osaekomi
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2Osaekomi = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Osaekomi Toketa")>
    <Description("Key to stop Osaekomi (pin) timer")>
    <DefaultValue(GetType(Keys), "None")>
    Public Property Keyboard_04_OsaekomiToketa() As Keys
        Get
            Return My.Settings.Keyboard_OsaekomiToketa
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_OsaekomiToketa = value
        End Set
    End Property

    ''' <summary>
    ''' "Decimal" names the Keys member for the numeric keypad decimal key, not the period key on
    ''' the main keyboard.
    ''' </summary>
    <Category("Keyboard")>
    <DisplayName("Osaekomi Reset")>
    <Description("Key to reset Osaekomi (pin) timer")>
    <DefaultValue(GetType(Keys), "Decimal")>
    Public Property Keyboard_05_OsaekomiReset() As Keys
        Get
            Return My.Settings.Keyboard_OsaekomiReset
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_OsaekomiReset = value
        End Set
    End Property

    ''' <summary>
    ''' The Keys converter reads the default "1" as the top-row digit key D1, not NumPad1. The
    ''' defaults "2", "3" and "7" to "9" below are read the same way.
    ''' </summary>
    <Category("Keyboard")>
    <DisplayName("Player 1 Ippon Up")>
    <Description("Key to add Ippon to player 1's score")>
    <DefaultValue(GetType(Keys), "1")>
    Public Property Keyboard_Player1_00IpponUp() As Keys
        Get
            Return My.Settings.Keyboard_Player1Ippon
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1Ippon = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Waza-Ari Up")>
    <Description("Key to add Waza-Ari to player 1's score")>
    <DefaultValue(GetType(Keys), "2")>
    Public Property Keyboard_Player1_10WazaAriUp() As Keys
        Get
            Return My.Settings.Keyboard_Player1WazaAriUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1WazaAriUp = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Yuko Up")>
    <Description("Key to add Yuko to player 1's score")>
    <DefaultValue(GetType(Keys), "3")>
    Public Property Keyboard_Player1_20YukoUp() As Keys
        Get
            Return My.Settings.Keyboard_Player1YukoUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1YukoUp = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Shido Up")>
    <Description("Key to add Shido to player 1's score")>
    <DefaultValue(GetType(Keys), "S")>
    Public Property Keyboard_Player1_40ShidoUp() As Keys
        Get
            ' "S" becomes the plain letter key. The matching Down entry uses Ctrl+S, so the two
            ' differ only by the Control modifier.
            Return My.Settings.Keyboard_Player1ShidoUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1ShidoUp = value
        End Set
    End Property

    ''' <summary>
    ''' The default string goes through the Keys type converter, so it must be a form that converter
    ''' accepts, such as Ctrl+1.
    ''' </summary>
    <Category("Keyboard")>
    <DisplayName("Player 1 Ippon Down")>
    <Description("Key to subtract Ippon to player 1's score")>
    <DefaultValue(GetType(Keys), "Ctrl+1")>
    Public Property Keyboard_Player1_01IpponDown() As Keys
        Get
            ' Keys values are flags, so Ctrl+1 is stored as one value that combines Control with
            ' D1. Ippon Up and Ippon Down for a player therefore differ only by the Control bit:
            ' D1 versus Control Or D1.
            Return My.Settings.Keyboard_Player1IpponDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1IpponDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Waza-Ari Down")>
    <Description("Key to subtract Waza-Ari from player 1's score")>
    <DefaultValue(GetType(Keys), "Ctrl+2")>
    Public Property Keyboard_Player1_11WazaAriDown() As Keys
        Get
            Return My.Settings.Keyboard_Player1WazaAriDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1WazaAriDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Yuko Down")>
    <Description("Key to subtract Yuko from player 1's score")>
    <DefaultValue(GetType(Keys), "Ctrl+3")>
    Public Property Keyboard_Player1_21YukoDown() As Keys
        Get
            Return My.Settings.Keyboard_Player1YukoDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1YukoDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Shido Down")>
    <Description("Key to subtract Shido from player 1's score")>
    <DefaultValue(GetType(Keys), "Ctrl+S")>
    Public Property Keyboard_Player1_41ShidoDown() As Keys
        Get
            Return My.Settings.Keyboard_Player1ShidoDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1ShidoDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Ippon Up")>
    <Description("Key to add Ippon to player 2's score")>
    <DefaultValue(GetType(Keys), "7")>
    Public Property Keyboard_Player2_00Ippon() As Keys
        Get
            ' The property name lacks the "Up" ending the other Up entries have, but it maps to
            ' the Ippon-up setting for player 2, as its display name says.
            Return My.Settings.Keyboard_Player2Ippon
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2Ippon = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Waza-Ari Up")>
    <Description("Key to add Waza-Ari to player 2's score")>
    <DefaultValue(GetType(Keys), "8")>
    Public Property Keyboard_Player2_10WazaAriUp() As Keys
        Get
            Return My.Settings.Keyboard_Player2WazaAriUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2WazaAriUp = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Yuko Up")>
    <Description("Key to add Yuko to player 2's score")>
    <DefaultValue(GetType(Keys), "9")>
    Public Property Keyboard_Player2_20YukoUp() As Keys
        Get
            Return My.Settings.Keyboard_Player2YukoUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2YukoUp = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Shido Up")>
    <Description("Key to add Shido to player 2's score")>
    <DefaultValue(GetType(Keys), "K")>
    Public Property Keyboard_Player2_40ShidoUp() As Keys
        Get
            ' "K" and its Down partner Ctrl+K follow the same plain-key and Control-key pairing as
            ' player 1's S and Ctrl+S.
            Return My.Settings.Keyboard_Player2ShidoUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2ShidoUp = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Ippon Down")>
    <Description("Key to subtract Ippon to player 2's score")>
    <DefaultValue(GetType(Keys), "Ctrl+7")>
    Public Property Keyboard_Player2_01IpponDown() As Keys
        Get
            Return My.Settings.Keyboard_Player2IpponDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2IpponDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Waza-Ari Down")>
    <Description("Key to subtract Waza-Ari from player 2's score")>
    <DefaultValue(GetType(Keys), "Ctrl+8")>
    Public Property Keyboard_Player2_11WazaAriDown() As Keys
        Get
            Return My.Settings.Keyboard_Player2WazaAriDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2WazaAriDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Yuko Down")>
    <Description("Key to subtract Yuko from player 2's score")>
    <DefaultValue(GetType(Keys), "Ctrl+9")>
    Public Property Keyboard_Player2_21YukoDown() As Keys
        Get
            Return My.Settings.Keyboard_Player2YukoDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2YukoDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Shido Down")>
    <Description("Key to subtract Shido from player 2's score")>
    <DefaultValue(GetType(Keys), "Ctrl+K")>
    Public Property Keyboard_Player2_41ShidoDown() As Keys
        Get
            Return My.Settings.Keyboard_Player2ShidoDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2ShidoDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Tsuki-Ari Up")>
    <Description("Key to add Tsuki-Ari to player 1's score")>
    <DefaultValue(GetType(Keys), "None")>
    Public Property Keyboard_Player1_30TsukiAriUp() As Keys
        Get
            ' All four Tsuki-Ari properties default to None, so these score changes have no key
            ' until one is assigned.
            Return My.Settings.Keyboard_Player1TsukiAriUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1TsukiAriUp = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 1 Tsuki-Ari Down")>
    <Description("Key to subtract Tsuki-Ari from player 1's score")>
    <DefaultValue(GetType(Keys), "None")>
    Public Property Keyboard_Player1_31TsukiAriDown() As Keys
        Get
            Return My.Settings.Keyboard_Player1TsukiAriDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player1TsukiAriDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Tsuki-Ari Up")>
    <Description("Key to add Tsuki-Ari to player 2's score")>
    <DefaultValue(GetType(Keys), "None")>
    Public Property Keyboard_Player2_30TsukiAriUp() As Keys
        Get
            Return My.Settings.Keyboard_Player2TsukiAriUp
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2TsukiAriUp = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Player 2 Tsuki-Ari Down")>
    <Description("Key to subtract Tsuki-Ari from player 2's score")>
    <DefaultValue(GetType(Keys), "None")>
    Public Property Keyboard_Player2_31TsukiAriDown() As Keys
        Get
            Return My.Settings.Keyboard_Player2TsukiAriDown
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Player2TsukiAriDown = value
        End Set
    End Property

    <Category("Keyboard")>
    <DisplayName("Reset")>
    <Description("Key to reset clock and scores")>
    <DefaultValue(GetType(Keys), "Ctrl+R")>
    Public Property Keyboard_Reset() As Keys
        Get
            ' The default Ctrl+R is stored as Control combined with R. The plain R key has no
            ' default action among the properties in this class.
            Return My.Settings.Keyboard_Reset
        End Get
        Set(ByVal value As Keys)
            My.Settings.Keyboard_Reset = value
        End Set
    End Property

    ''' <summary>
    ''' The Sound_ prefix and DefaultSound are both required by GetSoundProperty and
    ''' GetDefaultSoundFileName. A blank value means the default sound is used.
    ''' </summary>
    <Category("Sound")>
    <DisplayName("End-of-Match Sound")>
    <Description("Filename of .WAV file to play when timer expires (leave blank to use default buzzer sound).")>
    <DefaultSound("buzzer1.wav")>
    <Editor(GetType(FilenameEditor), GetType(UITypeEditor))>
    Public Property Sound_EndOfMatch() As String
        Get
            ' Returns the raw stored text, which may be blank or name a missing file. Callers that
            ' need a path to play go through GetSoundFileName, which substitutes the bundled file
            ' in those cases.
            Return My.Settings.Sound_EndOfMatch
        End Get
        Set(value As String)
            My.Settings.Sound_EndOfMatch = value
        End Set
    End Property

    <Category("Sound")>
    <DisplayName("Osaekomi Waza Ari Sound")>
    <Description("Filename of .WAV file to play when osaekomi timer reaches 20 seconds (Freestyle judo rules only).")>
    <DefaultSound("ping.wav")>
    <Editor(GetType(FilenameEditor), GetType(UITypeEditor))>
    Public Property Sound_OsaekomiWazaAri() As String
        Get
            ' Getter and setter must stay public instance members. GetSoundProperty searches only
            ' public instance properties and GetSoundFileName reads this value through reflection.
            Return My.Settings.Sound_OsaekomiWazaAri
        End Get
        Set(value As String)
            My.Settings.Sound_OsaekomiWazaAri = value
        End Set
    End Property

    ''' <summary>
    ''' The property is found by name: "Sound_" plus the enum member name, so an id named EndOfMatch
    ''' maps to Sound_EndOfMatch. Renaming a Sound_ property or an enum member breaks this, and a
    ''' lookup that finds nothing returns Nothing to callers that use it at once.
    ''' </summary>
    Private Shared Function GetSoundProperty(id As Common.SoundID) As PropertyInfo
        ' An enum ToString gives the member name only for a defined value. An undefined number
        ' such as 7 gives "Sound_7", which matches no property. Both Instance and Public are
        ' needed: leaving out either makes GetProperty find no public instance property. The name
        ' match is case-sensitive.
        Return GetType(SettingsMetaData).GetProperty("Sound_" & id.ToString(), BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.GetProperty)
    End Function

    ''' <summary>
    ''' Bundled sounds are looked up in a Resources folder beside the assembly holding this code,
    ''' for example ...\Resources\buzzer1.wav. The result is not checked for existence.
    ''' </summary>
    Public Shared Function GetDefaultSoundFileName(id As Common.SoundID) As String
        ' Location is the full path of the loaded assembly file and GetDirectoryName strips the
        ' file name. The backslash is added by hand on both sides so the folder string ends in a
        ' separator and a bare file name can be appended.
        Dim folder As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location) & "\Resources\"

        ' Every property GetSoundProperty can find must carry DefaultSound, because attrs(0) is
        ' read without a length check.
        Dim attrs As Object() = GetSoundProperty(id).GetCustomAttributes(GetType(DefaultSoundAttribute), True)
        ' GetCustomAttributes returns an Object array, so the element is cast back to
        ' DefaultSoundAttribute before its name is read. For the OsaekomiWazaAri id this yields
        ' the Resources folder followed by ping.wav.
        Return folder & CType(attrs(0), DefaultSoundAttribute).DefaultSound

    End Function

    ''' <summary>
    ''' Uses the user's file only when the setting is non-blank and the file is there right now. A
    ''' blank setting or a deleted or moved file falls back to the bundled default without any
    ''' error. A relative path is checked against the current directory.
    ''' </summary>
    Public Shared Function GetSoundFileName(id As Common.SoundID) As String
        ' GetValue needs an instance. Every instance reads the same My.Settings, so a fresh one
        ' sees the current values.
        Dim x As New SettingsMetaData
        ' CStr of a Nothing property value gives Nothing rather than throwing, and the
        ' IsNullOrEmpty test below treats that the same as a blank string.
        Dim v As String = CStr(GetSoundProperty(id).GetValue(x, Nothing))
        ' AndAlso skips File.Exists for a blank value. File.Exists returns False rather than
        ' throwing for malformed or inaccessible paths, so such a value also falls back. For
        ' example, a setting of a single space is not empty, fails File.Exists and leads to the
        ' bundled file.
        If (Not String.IsNullOrEmpty(v)) AndAlso File.Exists(v) Then
            Return v
        Else
            ' The bundled path is returned without an existence check. If the Resources file is
            ' missing, the failure only shows up where the sound is played.
            Return GetDefaultSoundFileName(id)
        End If
    End Function

    ''' <summary>
    ''' This and the other network properties have no DefaultValue, so the grid has no default to
    ''' compare them with.
    ''' </summary>
    <Category("Network")>
    <DisplayName("Enabled")>
    <Description("Set to True to communicate with Judo Tournament Manager")>
    Public Property Network_Enabled As Boolean
        Get
            ' No DefaultValue means the grid cannot offer Reset for this entry.
            Return My.Settings.NetworkEnabled
        End Get
        Set(value As Boolean)
            My.Settings.NetworkEnabled = value
        End Set
    End Property

    <Category("Network")>
    <DisplayName("Manager Host")>
    <Description("Host name or IP Address of computer running Judo Tournament Manager")>
    Public Property Network_Manager_Host As String
        Get
            ' Stored as free text. This setter does not resolve the host name or parse the
            ' address.
            Return My.Settings.ManagerHost
        End Get
        Set(value As String)
            My.Settings.ManagerHost = value
        End Set
    End Property

    ''' <summary>
    ''' The grid accepts any Integer here, including values that are not valid port numbers.
    ''' </summary>
    <Category("Network")>
    <DisplayName("Manager Port")>
    <Description("Port number of the Judo Tournament Manager service (default = 8080)")>
    <DefaultValue(8080)>
    Public Property Network_Manager_Port As Integer
        Get
            ' DefaultValue(8080) creates an Integer, which matches the property type, so a stored
            ' 8080 compares equal and shows as the default.
            Return My.Settings.ManagerPort
        End Get
        Set(value As Integer)
            My.Settings.ManagerPort = value
        End Set
    End Property

    <Category("Network")>
    <DisplayName("My IP Address")>
    <Description("Host name or IP Address of this computer")>
    Public Property Network_MyIP As String
        Get
            ' Like the manager host, this address is stored as plain text with no format check.
            Return My.Settings.NetworkMyIP
        End Get
        Set(value As String)
            My.Settings.NetworkMyIP = value
        End Set
    End Property

    ''' <summary>
    ''' No range check is made here. Zero or negative mat numbers are stored as entered.
    ''' </summary>
    <Category("Network")>
    <DisplayName("Mat Number")>
    <Description("Mat number for multiple-mat tournaments (default = 1)")>
    <DefaultValue(1)>
    Public Property Network_MatNumber As Integer
        Get
            Return My.Settings.MatNumber
        End Get
        Set(value As Integer)
            ' DefaultValue(1) is an Integer like the property, so a stored 1 shows as the default
            ' in the grid.
            My.Settings.MatNumber = value
        End Set
    End Property

    ''' <summary>
    ''' A public parameterless constructor is needed by GetSoundFileName, which creates a throwaway
    ''' instance.
    ''' </summary>
    Public Sub New()
    End Sub
End Class


''' <summary>
''' Adds no members and exposes the same settings as SettingsMetaData under its own type.
''' </summary>
<Category("Keyboard")>
<TypeConverterAttribute(GetType(PropertySorter))>
Public Class KeyboardSettingsWrapper
    Inherits SettingsMetaData

End Class

''' <summary>
''' Names the bundled file for a sound property. It is appended to the Resources folder path, so it
''' must be a bare file name with no leading backslash.
''' </summary>
<AttributeUsage(AttributeTargets.Property)>
Public Class DefaultSoundAttribute
    Inherits Attribute

    ''' <summary>
    ''' Holds the bare file name that GetDefaultSoundFileName appends to the Resources folder.
    ''' </summary>
    Private mDefault As String
    ''' <summary>
    ''' Attribute arguments must be constants, so each sound property's bundled file name is fixed
    ''' at compile time. AttributeUsage leaves AllowMultiple at its default of False, so a property
    ''' carries at most one DefaultSound and attrs(0) is that one.
    ''' </summary>
    Public Sub New(DefaultSound As String)
        mDefault = DefaultSound
    End Sub

    ''' <summary>
    ''' GetCustomAttributes builds new attribute objects on each call. A value assigned through this
    ''' setter at run time therefore does not carry into later lookups by GetDefaultSoundFileName.
    ''' </summary>
    Public Property DefaultSound As String
        <DebuggerStepThrough>
        Get
            ' DebuggerStepThrough makes the debugger step over this trivial accessor instead of
            ' stopping inside it.
            Return mDefault
        End Get

        <DebuggerStepThrough>
        Set(Value As String)
            ' Only this setter and the constructor write the field, and neither checks the name
            ' for a leading backslash or folder part.
            mDefault = Value
        End Set
    End Property
End Class
