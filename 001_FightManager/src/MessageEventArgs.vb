''' <summary>
''' Holds one or more event messages, each a text paired with an icon. Either constructor starts the
''' list with exactly one item. Items returns that same list, so handlers can append more messages.
''' Division is an optional extra that can be set after construction.
''' </summary>
Public Class MessageEventArgs
    Inherits EventArgs

    Private mItems As List(Of Item)

#Region "Nested Classes"

    Public Enum MessageIcon
        None
        Warning
        [Error]
        DivisionComplete
        MedalGold
        MedalSilver
        MedalBronze
        OnTheMat

    End Enum

    Public Class Item

#Region "Properties and Constructors"

        Public Property Text As String
        Public Property Icon As MessageIcon

        Public Sub New(ByVal message As String, ByVal icon As MessageIcon)
            Me.Text = message
            Me.Icon = icon

        End Sub

        Public Sub New(ByVal message As String)
            Me.Text = message
            Me.Icon = MessageIcon.None

        End Sub

#End Region ' Properties and Constructors

    End Class ' Item

#End Region ' Nested Classes

#Region "Properties and Constructors"

    ''' <summary>
    ''' Returns the live list, not a copy, so items added through it become part of this event's
    ''' messages.
    ''' </summary>
    Public ReadOnly Property Items As List(Of Item)
        Get
            Return mItems
        End Get
    End Property

    Public Sub New(ByVal message As String)
        mItems = New List(Of Item)
        mItems.Add(New Item(message))

    End Sub

    Public Sub New(ByVal message As String, ByVal icon As MessageIcon)
        mItems = New List(Of Item)
        mItems.Add(New Item(message, icon))

    End Sub

    Public Property Division As Division

#End Region ' Properties and Constructors

End Class
