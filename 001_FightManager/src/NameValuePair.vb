''' <summary>A value listed in a ComboBox under a display name.</summary>
Public Class NameValuePair(Of T)
    ''' <summary>
    ''' Both fields are set only in the constructor, so a pair never changes what it holds after it
    ''' is built.
    ''' </summary>
    Private ReadOnly mName As String
    Private ReadOnly mValue As T

    Public Sub New(name As String, value As T)
        mName = name
        mValue = value
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return mName
        End Get
    End Property

    Public ReadOnly Property Value As T
        Get
            Return mValue
        End Get
    End Property

    ''' <summary>
    ''' A ComboBox with no DisplayMember shows each item's ToString, so the list shows the name; a
    ''' Nothing name returns Nothing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mName
    End Function
End Class
