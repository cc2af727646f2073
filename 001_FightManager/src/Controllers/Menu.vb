' Echoes every submitted form field back as an HTML list. When both height and width are sent, it
' also records the client's screen size in the session.
Imports System.Drawing
Imports System.Net
Imports System.Text

Namespace Controllers
Public Class Menu
    Inherits Page

	Public Overrides Function ProcessRequest(request As System.Net.HttpListenerRequest, session As Session) As String
		Dim htmlBuilder As New StringBuilder()
		htmlBuilder.Append("<html><body><ul>")
		Dim parts = ReadForm(request)
		If parts.ContainsKey("height") AndAlso parts.ContainsKey("width") Then
			Dim sz As New Size
			Dim v = parts("height")
			Dim iv = sz.Height
			' TryParse writes 0 into iv when the text isn't a valid integer, so a bad value sets
			' that dimension to 0.
			Integer.TryParse(v, iv)
			sz.Height = iv
			v = parts("width")
			iv = sz.Width
			Integer.TryParse(v, iv)
			sz.Width = iv

			session.ScreenSize = sz
		End If
		For Each p In parts.Keys
			htmlBuilder.Append(String.Format("<li>{0} = {1}", WebUtility.HtmlEncode(p), WebUtility.HtmlEncode(parts(p))))
		Next

		htmlBuilder.Append("</ul></body></html>")

		Return htmlBuilder.ToString
	End Function

End Class
End Namespace
