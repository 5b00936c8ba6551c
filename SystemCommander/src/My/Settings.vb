Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's settings provider writes a setting that holds its default, or that was not read in this
        ' run, as an empty value, so it would come back empty after a restart. Each value is read and set
        ' again before saving, so every one is written as it stands.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class

End Namespace
