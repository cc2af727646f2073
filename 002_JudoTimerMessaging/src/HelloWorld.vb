''' <summary>
''' Remotable object whose d method always returns a fixed greeting string.
''' </summary>
Public Class HelloWorld
Inherits MarshalByRefObject
Public Function d() As String
Return "Hello World!"
End Function
End Class
