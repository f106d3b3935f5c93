Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono saves a setting that still holds its default as empty text, which the next start
        ''' can't read back: each value is set to itself first, so that it is written out.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Wert As System.Configuration.SettingsPropertyValue In PropertyValues
                Wert.PropertyValue = Wert.PropertyValue
            Next
        End Sub

    End Class

End Namespace
