Namespace My

    Partial Friend NotInheritable Class MySettings

        'Mono writes an empty value for every setting that still holds its default, which loses the
        'defaults (Version, rectime...) on the next start. Setting each one to its own value before
        'the save keeps them.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each setting As Global.System.Configuration.SettingsProperty In Me.Properties
                If setting.Attributes.Contains(GetType(Global.System.Configuration.UserScopedSettingAttribute)) Then Me(setting.Name) = Me(setting.Name)
            Next
        End Sub
    End Class
End Namespace
