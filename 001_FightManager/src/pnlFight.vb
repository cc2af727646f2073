''' <summary>
''' Declares the pnlFight class, which adds no members or behavior here.
''' </summary>
Public Class pnlFight

End Class
