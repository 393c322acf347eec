Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono's settings provider writes every setting on Save, and one still at its default (never
        ' set) as empty text, which later starts read instead of the default: it is handed the
        ' default's text here. Reading PropertyValue first marks a setting never read as defaulted.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                If value.PropertyValue IsNot Nothing AndAlso value.UsingDefaultValue Then value.SerializedValue = value.Property.DefaultValue
            Next
        End Sub
    End Class
End Namespace
