Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono's settings provider writes as empty every setting still at its default value when Save
        ' runs: setting each one to its own value first keeps it in user.config.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Configuracao As System.Configuration.SettingsProperty In Me.Properties
                Me(Configuracao.Name) = Me(Configuracao.Name)
            Next
        End Sub

    End Class

End Namespace
