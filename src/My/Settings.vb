Namespace My
    Partial Friend NotInheritable Class MySettings
        ''' <summary>
        ''' Mono's settings provider writes a setting that still has its default value as an empty
        ''' value. Assigning each value to itself marks it as set, so it is written with its value.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each tValue As System.Configuration.SettingsPropertyValue In PropertyValues
                tValue.PropertyValue = tValue.PropertyValue
            Next
        End Sub
    End Class
End Namespace
