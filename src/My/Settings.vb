Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider saves a setting that was not assigned in this run as an empty
        ''' value, so each one is assigned its own value before the save.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each item As System.Configuration.SettingsPropertyValue In PropertyValues
                item.PropertyValue = item.PropertyValue
            Next
        End Sub
    End Class
End Namespace
