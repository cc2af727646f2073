Public Class PlayerNameFocusEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Spieler 1 oder 2 (Siehe <see cref="PlayerNum"></see>)
    ''' </summary>
    Property PlayerNum() As Integer

    ''' <summary>
    ''' Namensfeld fokussiert?
    ''' </summary>
    Property Focus() As Boolean

    ''' <summary>
    ''' Focus is True when the name field gained focus, False when it lost it.
    ''' </summary>
    Sub New(num As Integer, focus As Boolean)

        Me.PlayerNum = num
        Me.Focus = focus

    End Sub

End Class
