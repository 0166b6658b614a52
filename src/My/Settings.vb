Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's settings provider saves a setting that was not assigned in this run as an empty
        ' value, which the next run can't read back. Assigning each its own value keeps them all.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class

End Namespace
