Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Resources

''' <summary>
''' Shows each enum value by its localized text. The text is looked up in the running program's
''' PropertiesAndEnums resources under "EnumType_Member" (for example "eGender_Male"), the way
''' GlobalizedPropertyDescriptor looks up property names. A value without a resource string
''' shows its Description attribute, and one without a Description shows its name.
''' </summary>
Public Class ResourceEnumConverter
    Inherits EnumConverter

    Private mRm As ResourceManager

    Public Sub New(ByVal type As Type)
        MyBase.New(type)
        ' Resources come from the running program, not from the library that holds the enum.
        Dim ass As Assembly = Assembly.GetEntryAssembly()
        If ass IsNot Nothing Then
            Me.mRm = New ResourceManager(ass.GetName().Name & ".PropertiesAndEnums", ass)
        End If
    End Sub

    ''' <summary>
    ''' The text of one named value, or Nothing for a value the enum does not name.
    ''' </summary>
    Private Function GetValueText(ByVal value As Object) As String
        Dim name As String = [Enum].GetName(Me.EnumType, value)
        If name Is Nothing Then Return Nothing
        Dim text As String = Nothing
        If Me.mRm IsNot Nothing Then
            Try
                text = Me.mRm.GetString(Me.EnumType.Name & "_" & name)
            Catch ex As MissingManifestResourceException
                ' The program has no PropertiesAndEnums resources; don't ask again.
                Me.mRm = Nothing
            End Try
        End If
        If text Is Nothing Then
            Dim desc As DescriptionAttribute = CType(Attribute.GetCustomAttribute(Me.EnumType.GetField(name), GetType(DescriptionAttribute)), DescriptionAttribute)
            If desc IsNot Nothing Then text = desc.Description
        End If
        Return If(text, name)
    End Function

    Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
        If destinationType Is GetType(String) AndAlso value IsNot Nothing Then
            Dim text As String = GetValueText(value)
            If text IsNot Nothing Then Return text
        End If
        Return MyBase.ConvertTo(context, culture, value, destinationType)
    End Function

    ''' <summary>
    ''' Turns a shown text back into its value, so a PropertyGrid or combo box can set it.
    ''' </summary>
    Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object) As Object
        If TypeOf value Is String Then
            For Each v As Object In [Enum].GetValues(Me.EnumType)
                If GetValueText(v) = CStr(value) Then Return v
            Next
        End If
        Return MyBase.ConvertFrom(context, culture, value)
    End Function
End Class
