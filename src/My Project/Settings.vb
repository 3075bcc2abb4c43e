Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono saves a setting that still holds its default as empty, so each is set before a save.
        Private Sub MySettings_SettingsSaving(sender As Object, e As ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each setting As Configuration.SettingsProperty In Properties
                Item(setting.Name) = Item(setting.Name)
            Next
        End Sub
    End Class
End Namespace
