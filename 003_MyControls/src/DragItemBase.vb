''' <summary>
''' Acts as a drag-and-drop data object that carries itself. Every format it reports or accepts is
''' the full name of its runtime type, and GetData returns the instance only for exactly that
''' format. Because Me.GetType is used, a subclass advertises its own name rather than DragItemBase.
''' The SetData members do nothing, so the payload cannot be replaced.
''' </summary>
Public Class DragItemBase : Implements IDataObject

    Public Function GetData(ByVal format As String) As Object Implements System.Windows.Forms.IDataObject.GetData

        ' For a subclass N.Card, GetData("N.Card") returns the object, and any other string,
        ' including the base class name, returns Nothing.
        Return If(format = Me.GetType.FullName, Me, Nothing)

    End Function

    Public Function GetData(ByVal format As String, ByVal autoConvert As Boolean) As Object Implements System.Windows.Forms.IDataObject.GetData

        Return If(format = Me.GetType.FullName, Me, Nothing)

    End Function

    Public Function GetData(ByVal format As System.Type) As Object Implements System.Windows.Forms.IDataObject.GetData

        ' Compares with Is, so only the exact runtime type matches; asking for DragItemBase or an
        ' interface it implements gives Nothing.
        Return If(format Is Me.GetType, Me, Nothing)

    End Function

    Public Function GetDataPresent(ByVal format As String) As Boolean Implements System.Windows.Forms.IDataObject.GetDataPresent

        Return format = Me.GetType.FullName

    End Function

    Public Function GetDataPresent(ByVal format As String, ByVal autoConvert As Boolean) As Boolean Implements System.Windows.Forms.IDataObject.GetDataPresent

        Return format = Me.GetType.FullName

    End Function

    Public Function GetDataPresent(ByVal format As System.Type) As Boolean Implements System.Windows.Forms.IDataObject.GetDataPresent

        Return format Is Me.GetType

    End Function

    Public Function GetFormats() As String() Implements System.Windows.Forms.IDataObject.GetFormats
        Return GetFormats(True)
    End Function

    ''' <summary>
    ''' autoConvert is ignored. The list always holds the single type name that GetDataPresent
    ''' accepts.
    ''' </summary>
    Public Function GetFormats(ByVal autoConvert As Boolean) As String() Implements System.Windows.Forms.IDataObject.GetFormats

        Dim t As Type = Me.GetType
        Return New String() {t.FullName}

    End Function

    Public Sub SetData(ByVal data As Object) Implements System.Windows.Forms.IDataObject.SetData

    End Sub

    Public Sub SetData(ByVal format As String, ByVal autoConvert As Boolean, ByVal data As Object) Implements System.Windows.Forms.IDataObject.SetData

    End Sub

    Public Sub SetData(ByVal format As String, ByVal data As Object) Implements System.Windows.Forms.IDataObject.SetData

    End Sub

    Public Sub SetData(ByVal format As System.Type, ByVal data As Object) Implements System.Windows.Forms.IDataObject.SetData

    End Sub
End Class
