Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a setting that still holds its default as empty text, and the next start
        ''' reads that text as the value. Setting each such value to itself makes Mono write it.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As System.Configuration.SettingsPropertyValue In PropertyValues
                If Value.UsingDefaultValue Then Value.PropertyValue = Value.PropertyValue
            Next
        End Sub

    End Class

End Namespace
