' Localizes the names, descriptions and categories that a property grid shows for an object's
' properties, reading them from the entry assembly's PropertiesAndEnums resources.
' GlobalizedObject answers type-descriptor queries for itself. When asked for properties, it wraps
' each ordinary descriptor in a GlobalizedPropertyDescriptor. The wrapper forwards every value
' operation to the descriptor it wraps and replaces only the three display texts, falling back to
' the wrapped texts when no resource string exists. Each wrapper caches its texts and drops that
' cache when the thread's UI culture changes, so a language switch shows on the next read.
Imports System
Imports System.ComponentModel
Imports System.Reflection
Imports System.Resources
Imports System.Threading

''' <summary>
''' Wraps one existing descriptor: only DisplayName, Description and Category come from resources,
''' and everything else is passed through unchanged.
''' </summary>
Public Class GlobalizedPropertyDescriptor
    Inherits PropertyDescriptor
    Private mBasePropertyDescriptor As PropertyDescriptor
    Private mRm As ResourceManager
    ''' <summary>
    ''' Cached texts; Nothing means not yet looked up for the culture held in mLCID.
    ''' </summary>
    Private mDescription, mDisplayName, mCategory As String
    Private mLCID As Integer
    Private mPrefix As String

    ''' <summary>
    ''' The resource base name is the entry assembly's simple name plus .PropertiesAndEnums, so for
    ''' an executable named App the strings come from App.PropertiesAndEnums and its satellite
    ''' assemblies.
    ''' </summary>
    Public Sub New(type As Type,
               ByVal basePropertyDescriptor As PropertyDescriptor)

        MyBase.New(basePropertyDescriptor)
        Me.mBasePropertyDescriptor = basePropertyDescriptor
        Dim ass As Assembly = Assembly.GetEntryAssembly()
        Dim assName As New AssemblyName(ass.FullName)
        Dim baseName As String = assName.Name & ".PropertiesAndEnums"
        Me.mRm = New ResourceManager(baseName, Assembly.GetEntryAssembly())
        mLCID = Thread.CurrentThread.CurrentUICulture.LCID
        mPrefix = type.Name & "_"
        ' A type named KeyboardSettingsWrapper borrows its base type's keys, so with a base type
        ' named Settings property P is read from Settings_P rather than KeyboardSettingsWrapper_P.
        If mPrefix = "KeyboardSettingsWrapper_" Then
            mPrefix = type.BaseType.Name & "_"
        End If

    End Sub 'New

    Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
        Return Me.mBasePropertyDescriptor.CanResetValue(component)
    End Function
    Public Overrides ReadOnly Property ComponentType As Type
        Get
            Return Me.mBasePropertyDescriptor.ComponentType
        End Get
    End Property
    ''' <summary>
    ''' Called at the start of each text getter, so a culture switch needs no notification; it
    ''' clears all three cached texts at once.
    ''' </summary>
    Private Sub TestCulture()
        If Thread.CurrentThread.CurrentUICulture.LCID <> mLCID Then
            mDisplayName = Nothing : mDescription = Nothing : mCategory = Nothing
            mLCID = Thread.CurrentThread.CurrentUICulture.LCID
        End If
    End Sub
    Public Overrides ReadOnly Property DisplayName As String
        Get
            TestCulture()
            If (mDisplayName Is Nothing) Then
                ' GetString uses the current UI culture with fallback to parent cultures and
                ' returns Nothing for a missing key; for type Options and property Width the key
                ' is Options_Width.
                Me.mDisplayName = Me.mRm.GetString(Me.mPrefix & Me.mBasePropertyDescriptor.Name)
                ' The fallback text is cached like a found one, so the lookup is not repeated
                ' until the culture changes.
                If mDisplayName Is Nothing Then mDisplayName = mBasePropertyDescriptor.DisplayName
            End If
            Return Me.mDisplayName
        End Get
    End Property
    Public Overrides ReadOnly Property Description As String
        Get
            TestCulture()
            If (mDescription Is Nothing) Then
                ' The description key appends Description to the display-name key, e.g.
                ' Options_WidthDescription.
                Me.mDescription = Me.mRm.GetString(Me.mPrefix & Me.mBasePropertyDescriptor.Name & "Description")
                If mDescription Is Nothing Then mDescription = mBasePropertyDescriptor.Description
            End If
            Return Me.mDescription
        End Get
    End Property
    Public Overrides ReadOnly Property Category As String
        Get
            TestCulture()
            If (mCategory Is Nothing) Then
                ' Category keys have no type prefix and are shared by all types: category Layout
                ' is looked up as Category_Layout.
                Me.mCategory = Me.mRm.GetString("Category_" & mBasePropertyDescriptor.Category)
                If mCategory Is Nothing Then mCategory = mBasePropertyDescriptor.Category
            End If
            Return Me.mCategory
        End Get
    End Property
    ''' <summary>
    ''' Reading, writing, resetting and serializing go to the wrapped descriptor, so the wrapper
    ''' changes only what is displayed.
    ''' </summary>
    Public Overrides Function GetValue(ByVal component As Object) As Object
        Return Me.mBasePropertyDescriptor.GetValue(component)
    End Function
    Public Overrides ReadOnly Property IsReadOnly As Boolean
        Get
            Return Me.mBasePropertyDescriptor.IsReadOnly
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return Me.mBasePropertyDescriptor.Name
        End Get
    End Property
    Public Overrides ReadOnly Property PropertyType As Type
        Get
            Return Me.mBasePropertyDescriptor.PropertyType
        End Get
    End Property
    Public Overrides Sub ResetValue(ByVal component As Object)
        Me.mBasePropertyDescriptor.ResetValue(component)
    End Sub
    Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
        Return Me.mBasePropertyDescriptor.ShouldSerializeValue(component)
    End Function
    Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
        Me.mBasePropertyDescriptor.SetValue(component, value)
    End Sub

End Class 'GlobalizedPropertyDescriptor

''' <summary>
''' A derived object's properties appear with localized texts wherever they are read through
''' TypeDescriptor, because those queries reach this ICustomTypeDescriptor. All members other than
''' the GetProperties overloads and GetPropertyOwner return the default answer.
''' </summary>
Public Class GlobalizedObject
    Implements ICustomTypeDescriptor

    ''' <summary>
    ''' Built on the first parameterless GetProperties call and reused for the object's lifetime.
    ''' </summary>
    Private mGlobalizedProps As PropertyDescriptorCollection
    Public Sub New()
    End Sub
    Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
        ' The True argument bypasses custom type descriptors, so these calls read the type's own
        ' metadata instead of re-entering this class and recursing.
        Return TypeDescriptor.GetAttributes(Me, True)
    End Function
    Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
        Return TypeDescriptor.GetClassName(Me, True)
    End Function
    Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
        Return TypeDescriptor.GetComponentName(Me, True)
    End Function
    Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
        Return TypeDescriptor.GetConverter(Me, True)
    End Function
    Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
        Return TypeDescriptor.GetDefaultEvent(Me, True)
    End Function
    Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
        Return TypeDescriptor.GetDefaultProperty(Me, True)
    End Function
    Public Function GetEditor(ByVal editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
        Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
    End Function
    Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, True)
    End Function
    Public Function GetEvents(ByVal attributes() As Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, attributes, True)
    End Function
    Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        If Me.mGlobalizedProps Is Nothing Then
            Dim baseProps As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Me, True)
            Me.mGlobalizedProps = New PropertyDescriptorCollection(Nothing)
            For Each oProp As PropertyDescriptor In baseProps
                ' Me.GetType() is the derived runtime type, so the resource keys use the derived
                ' class name.
                Me.mGlobalizedProps.Add(New GlobalizedPropertyDescriptor(Me.GetType(), oProp))
            Next
        End If
        Return Me.mGlobalizedProps
    End Function
    ''' <summary>
    ''' Filtered requests, such as a grid asking only for browsable properties, are wrapped anew on
    ''' each call, because the result depends on the attributes passed.
    ''' </summary>
    Public Function GetProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        Dim baseProps As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Me, attributes, True)
        Dim globalizedProps As New PropertyDescriptorCollection(Nothing)
        For Each oProp As PropertyDescriptor In baseProps
            globalizedProps.Add(New GlobalizedPropertyDescriptor(Me.GetType(), oProp))
        Next
        Return globalizedProps
    End Function
    ''' <summary>
    ''' Every descriptor handed out belongs to this instance, so it is the component passed to
    ''' GetValue and SetValue.
    ''' </summary>
    Public Function GetPropertyOwner(ByVal pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
        Return Me
    End Function
End Class 'GlobalizedObject

''' <summary>
''' Carries a short text for an enum or property. ToString returns that text.
''' </summary>
<AttributeUsage(AttributeTargets.Enum Or AttributeTargets.Property)> _
Public Class ShortNameAttribute
    Inherits Attribute

    Private mShortName As String
    Public Sub New(ByVal shortName As String)
        Me.mShortName = shortName
    End Sub

    Public ReadOnly Property ShortName As String
        Get
            Return Me.mShortName
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return mShortName
    End Function

End Class 'ShortNameAttribute
