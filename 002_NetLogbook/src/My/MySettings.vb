Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono's settings provider writes a setting that was not changed as an empty value, so the
        ' next start would read "" in place of its default: each value is set again before saving.
        Private Sub WriteUnchangedValues(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
