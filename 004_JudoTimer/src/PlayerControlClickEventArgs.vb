Public Class PlayerControlClickEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Spieler 1 oder 2 (Siehe <see cref="PlayerNum"></see>)
    ''' </summary>
    Property PlayerNum() As Integer

    ''' <summary>
    ''' ID des Controls auf der Spielerkarte
    ''' </summary>
    Property ControlID() As Common.ControlID

    Property MouseEventArgs() As MouseEventArgs

    ''' <summary>
    ''' The sender parameter carries the clicked element's ControlID, not the raising object; mouse
    ''' details are kept as received.
    ''' </summary>
    Sub New(player As Integer, sender As Common.ControlID, e As System.Windows.Forms.MouseEventArgs)

        Me.PlayerNum = player
        Me.ControlID = sender
        Me.MouseEventArgs = e

    End Sub


End Class
