Namespace My

    'This class allows you to handle specific events on the settings class:
    ' The SettingsSaving event is raised before the setting values are saved.
    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes every setting, and writes one still at its default as an
        ''' empty value that the next start cannot read back. Each value is set to itself first, so
        ''' it is written as it stands.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class
End Namespace
