' Shows an object's properties as expandable children in a property grid, sorted alphabetically by
' name. When the object's type carries a CategoryAttribute, only properties in that same category
' are kept. GlobalizedObject subclasses supply their own descriptors.
Imports System.ComponentModel
Imports MyControls

Public Class PropertySorter
    Inherits ExpandableObjectConverter

    Public Overrides Function GetPropertiesSupported(context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetProperties(context As ITypeDescriptorContext, value As Object, attributes() As Attribute) As PropertyDescriptorCollection
        Dim newAttributes As Attribute = Attribute.GetCustomAttribute(value.GetType(), GetType(CategoryAttribute))
        If newAttributes IsNot Nothing Then
            ' Grows the array by one slot so the type's category is added to the caller's filter
            ' attributes.
            ReDim Preserve attributes(attributes.Length)
            attributes(attributes.Length - 1) = newAttributes
        End If

        Dim result As PropertyDescriptorCollection
        If value.GetType.IsSubclassOf(GetType(GlobalizedObject)) Then
            result = DirectCast(value, GlobalizedObject).GetProperties(attributes)
        Else
            result = TypeDescriptor.GetProperties(value, attributes)
        End If

        Dim propertyNames As New List(Of String)

        If newAttributes IsNot Nothing Then
            Dim filteredPropertyDescriptors As New PropertyDescriptorCollection(Nothing, False)
            For Each propDesc As PropertyDescriptor In result
                For Each attr As Attribute In propDesc.Attributes
                    ' Matching is by exact attribute type, so a subclass of CategoryAttribute
                    ' never matches, and the category text must be equal.
                    If attr.GetType Is GetType(CategoryAttribute) AndAlso DirectCast(attr, CategoryAttribute).Category = DirectCast(newAttributes, CategoryAttribute).Category Then
                        filteredPropertyDescriptors.Add(propDesc)
                    End If
                Next
            Next
            result = filteredPropertyDescriptors
        End If

        For Each prop As PropertyDescriptor In result
            propertyNames.Add(prop.Name)
        Next
        propertyNames.Sort()

        ' The explicit name order sorts the collection, e.g. Width, Color, Alpha becomes Alpha,
        ' Color, Width.
        Return result.Sort(propertyNames.ToArray)

    End Function
End Class
