Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a value still at its default as an empty one, which reads back as "", 0 or an
        ''' empty colour at the next start. Each value is set to itself so that it is written as it is.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each p As System.Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
        End Sub
    End Class
End Namespace
