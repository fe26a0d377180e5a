Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono の設定プロバイダは、代入されずに既定値のままの設定を空の値で保存するため、保存の前にすべての値を代入し直す
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                ' Reading PropertyValue yields the stored or default value, and writing it back
                ' marks the entry changed, so the provider serializes its actual contents.
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class

End Namespace
