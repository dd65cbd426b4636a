Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes an empty value for each setting not read since the
        ''' settings were loaded, so every setting is set again before saving.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Impostazione As System.Configuration.SettingsProperty In Me.Properties
                Me.Item(Impostazione.Name) = Me.Item(Impostazione.Name)
            Next
        End Sub
    End Class
End Namespace
