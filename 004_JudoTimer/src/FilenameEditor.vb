' Gives a property-grid editor that opens a modal file picker seeded with the current value, and
' returns the chosen path, or the unchanged value if the dialog is not confirmed.
Imports System.Drawing.Design
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class FilenameEditor
    Inherits UITypeEditor

    Public Overrides Function GetEditStyle(context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function

    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As System.IServiceProvider, value As Object) As Object
        Dim wavFile As New OpenFileDialog

        ' Only properties whose name begins with "Sound" get the wav filter; all others show the
        ' dialog's default listing.
        If context.PropertyDescriptor.Name.StartsWith("Sound") Then wavFile.Filter = My.Resources.Sound_Files & " (*.wav)|*.wav;*.WAV"

        wavFile.FileName = CStr(value)
        If wavFile.ShowDialog = DialogResult.OK Then
            Return wavFile.FileName
        Else
            Return value
        End If
    End Function
End Class
