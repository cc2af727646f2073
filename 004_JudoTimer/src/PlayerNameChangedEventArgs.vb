Public Class PlayerNameChangedEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Spieler 1 oder 2 (Siehe <see cref="PlayerNum"></see>)
    ''' </summary>
    Property PlayerNum() As Integer

    ''' <summary>
    ''' Namen von Spieler 1 oder 2
    ''' </summary>
    Property Name() As String

    ''' <summary>
    ''' Name holds the field's new text as passed, including empty or Nothing.
    ''' </summary>
    Sub New(num As Integer, name As String)

        Me.PlayerNum = num
        Me.Name = name

    End Sub

End Class
