Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a setting that still holds its default (never set since the start) as an
        ''' empty value, which reads back as an empty colour or font. Each such setting is handed
        ''' its default text here, so that it is saved as that default.
        ''' </summary>
        Private Sub KeepDefaultsOnSave(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                If value.UsingDefaultValue Then value.SerializedValue = value.Property.DefaultValue
            Next
        End Sub

    End Class
End Namespace
