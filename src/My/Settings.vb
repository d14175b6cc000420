Namespace My

    'This class allows you to handle specific events on the settings class:
    ' The SettingChanging event is raised before a setting's value is changed.
    ' The PropertyChanged event is raised after a setting's value is changed.
    ' The SettingsLoaded event is raised after the setting values are loaded.
    ' The SettingsSaving event is raised before the setting values are saved.
    Partial Friend NotInheritable Class MySettings

        ' Mono saves a setting that still holds its default only once it has been set: it writes
        ' the background colour that was only read as empty, and drops the order items that Form1
        ' changes in place. Both are set before each save.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            background_color = background_color
            order_items = order_items
        End Sub
    End Class
End Namespace
