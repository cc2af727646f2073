Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.12.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NameFormatFirstLast() As Boolean
            Get
                Return CType(Me("NameFormatFirstLast"),Boolean)
            End Get
            Set
                Me("NameFormatFirstLast") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DefaultBracketType() As Integer
            Get
                Return CType(Me("DefaultBracketType"),Integer)
            End Get
            Set
                Me("DefaultBracketType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8080")>  _
        Public Property ServerPort() As Integer
            Get
                Return CType(Me("ServerPort"),Integer)
            End Get
            Set
                Me("ServerPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("lbs")>  _
        Public Property WeightUnits() As String
            Get
                Return CType(Me("WeightUnits"),String)
            End Get
            Set
                Me("WeightUnits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BackgroundType() As String
            Get
                Return CType(Me("BackgroundType"),String)
            End Get
            Set
                Me("BackgroundType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BackgroundImage() As String
            Get
                Return CType(Me("BackgroundImage"),String)
            End Get
            Set
                Me("BackgroundImage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")>  _
        Public Property BackgroundColor1() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("BackgroundColor1")
                If (value Is Nothing) Then
                    Return CType(Nothing,Drawing.Color)
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("BackgroundColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property BackgroundColor2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("BackgroundColor2")
                If (value Is Nothing) Then
                    Return CType(Nothing,Drawing.Color)
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("BackgroundColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property BackgroundLightness() As Integer
            Get
                Return CType(Me("BackgroundLightness"),Integer)
            End Get
            Set
                Me("BackgroundLightness") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property AuxForeground() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("AuxForeground")
                If (value Is Nothing) Then
                    Return CType(Nothing,Drawing.Color)
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("AuxForeground") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property AuxForeground2() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("AuxForeground2")
                If (value Is Nothing) Then
                    Return CType(Nothing,Drawing.Color)
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("AuxForeground2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("600")>  _
        Public Property AuxHeight() As Decimal
            Get
                Return CType(Me("AuxHeight"),Decimal)
            End Get
            Set
                Me("AuxHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800")>  _
        Public Property AuxWidth() As Decimal
            Get
                Return CType(Me("AuxWidth"),Decimal)
            End Get
            Set
                Me("AuxWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AuxTop() As Decimal
            Get
                Return CType(Me("AuxTop"),Decimal)
            End Get
            Set
                Me("AuxTop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AuxLeft() As Decimal
            Get
                Return CType(Me("AuxLeft"),Decimal)
            End Get
            Set
                Me("AuxLeft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property AuxScreen() As Integer
            Get
                Return CType(Me("AuxScreen"),Integer)
            End Get
            Set
                Me("AuxScreen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Language() As String
            Get
                Return CType(Me("Language"),String)
            End Get
            Set
                Me("Language") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property NumberOfMats() As Integer
            Get
                Return CType(Me("NumberOfMats"),Integer)
            End Get
            Set
                Me("NumberOfMats") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Rules() As String
            Get
                Return CType(Me("Rules"),String)
            End Get
            Set
                Me("Rules") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property TimeBetweenFrames() As Integer
            Get
                Return CType(Me("TimeBetweenFrames"),Integer)
            End Get
            Set
                Me("TimeBetweenFrames") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DodgerBlue")>  _
        Public Property Player1Color() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Player1Color")
                If (value Is Nothing) Then
                    Return CType(Nothing,Drawing.Color)
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Player1Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property Player2Color() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("Player2Color")
                If (value Is Nothing) Then
                    Return CType(Nothing,Drawing.Color)
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("Player2Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("OliveDrab")>  _
        Public Property HeadingBGColor() As Global.System.Drawing.Color
            Get
                Dim value As Object = Me("HeadingBGColor")
                If (value Is Nothing) Then
                    Return CType(Nothing,Drawing.Color)
                Else
                    Return CType(value,Global.System.Drawing.Color)
                End If
            End Get
            Set
                Me("HeadingBGColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property ImportTextEncoding() As Integer
            Get
                Return CType(Me("ImportTextEncoding"),Integer)
            End Get
            Set
                Me("ImportTextEncoding") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8081")>  _
        Public Property WebPort() As Integer
            Get
                Return CType(Me("WebPort"),Integer)
            End Get
            Set
                Me("WebPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DoubleKOOption() As Integer
            Get
                Return CType(Me("DoubleKOOption"),Integer)
            End Get
            Set
                Me("DoubleKOOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("localhost")>  _
        Public Property ServerHost() As String
            Get
                Return CType(Me("ServerHost"),String)
            End Get
            Set
                Me("ServerHost") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.FightManager.My.MySettings
            Get
                Return Global.FightManager.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
