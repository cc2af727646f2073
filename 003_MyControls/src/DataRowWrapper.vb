' Presents a DataRow to TypeDescriptor-based consumers such as property grids. Each
' ICustomTypeDescriptor member forwards to TypeDescriptor for the wrapped row. The two property
' methods keep only descriptors whose names match a column of the row's table. GetPropertyOwner
' hands back the row, so those descriptors act on it rather than on the wrapper.
Imports System.ComponentModel
Public Class DataRowWrapper : Implements ICustomTypeDescriptor

    ''' <summary>
    ''' Set only by the constructor and dereferenced by every member; the property methods also read
    ''' its Table, so the wrapper needs a real row.
    ''' </summary>
    Private mRow As DataRow
    ''' <summary>
    ''' Cache for the parameterless GetProperties, built on its first call and returned unchanged
    ''' afterwards, so columns added or removed later are not reflected.
    ''' </summary>
    Private mProps As PropertyDescriptorCollection

    Public Sub New(ByVal row As DataRow)
        mRow = row
    End Sub

    ''' <summary>
    ''' Passing True makes TypeDescriptor skip any custom descriptor on the row and report its
    ''' type's own metadata; the forwarding members below all do the same.
    ''' </summary>
    Public Function GetAttributes() As System.ComponentModel.AttributeCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetAttributes
        Return TypeDescriptor.GetAttributes(mRow, True)
    End Function

    Public Function GetClassName() As String Implements System.ComponentModel.ICustomTypeDescriptor.GetClassName
        Return TypeDescriptor.GetClassName(mRow, True)
    End Function

    Public Function GetComponentName() As String Implements System.ComponentModel.ICustomTypeDescriptor.GetComponentName
        Return TypeDescriptor.GetComponentName(mRow, True)
    End Function

    Public Function GetConverter() As System.ComponentModel.TypeConverter Implements System.ComponentModel.ICustomTypeDescriptor.GetConverter
        Return TypeDescriptor.GetConverter(mRow, True)
    End Function

    Public Function GetDefaultEvent() As System.ComponentModel.EventDescriptor Implements System.ComponentModel.ICustomTypeDescriptor.GetDefaultEvent
        Return TypeDescriptor.GetDefaultEvent(mRow, True)
    End Function

    Public Function GetDefaultProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.ICustomTypeDescriptor.GetDefaultProperty
        Return TypeDescriptor.GetDefaultProperty(mRow, True)
    End Function

    Public Function GetEditor(ByVal editorBaseType As System.Type) As Object Implements System.ComponentModel.ICustomTypeDescriptor.GetEditor
        Return TypeDescriptor.GetEditor(mRow, editorBaseType, True)
    End Function

    Public Function GetEvents() As System.ComponentModel.EventDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(mRow, True)
    End Function

    Public Function GetEvents(ByVal attributes() As System.Attribute) As System.ComponentModel.EventDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(mRow, attributes, True)
    End Function

    Public Function GetProperties() As System.ComponentModel.PropertyDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetProperties
        Dim props As PropertyDescriptorCollection
        Dim prop As PropertyDescriptor

        ' Later calls return this same collection instance, so a caller that changes it changes
        ' what every later call sees.
        If mProps Is Nothing Then
            props = TypeDescriptor.GetProperties(mRow, True)
            mProps = New PropertyDescriptorCollection(Nothing)
            For Each prop In props
                ' The descriptors come from the DataRow type, so a column keeps one only if it
                ' shares that property's name; with columns Id and RowError, only the RowError
                ' descriptor survives.
                If mRow.Table.Columns.Contains(prop.Name) Then mProps.Add(prop)
            Next
        End If
        Return mProps
    End Function

    ''' <summary>
    ''' Applies the same name filter to the attribute-filtered descriptors, but rebuilds the result
    ''' on each call instead of using mProps.
    ''' </summary>
    Public Function GetProperties(ByVal attributes() As System.Attribute) As System.ComponentModel.PropertyDescriptorCollection Implements System.ComponentModel.ICustomTypeDescriptor.GetProperties
        Dim props As PropertyDescriptorCollection
        Dim prop As PropertyDescriptor
        Dim filtered As New PropertyDescriptorCollection(Nothing)
        props = TypeDescriptor.GetProperties(mRow, attributes, True)
        For Each prop In props
            If mRow.Table.Columns.Contains(prop.Name) Then filtered.Add(prop)
        Next
        Return filtered
    End Function

    ''' <summary>
    ''' Every descriptor gets the row as its owner, which is the component the forwarded descriptors
    ''' were obtained from.
    ''' </summary>
    Public Function GetPropertyOwner(ByVal pd As System.ComponentModel.PropertyDescriptor) As Object Implements System.ComponentModel.ICustomTypeDescriptor.GetPropertyOwner
        Return mRow
    End Function

End Class
