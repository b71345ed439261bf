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

        ''' <summary>
        ''' Mono's bindings follow a value only through an event named after it with "Changed", not
        ''' through PropertyChanged: each bound value has one, raised when the value changes.
        ''' </summary>
        Public Event サブフォルダもChanged As EventHandler
        Public Event 位置xChanged As EventHandler
        Public Event 位置yChanged As EventHandler
        Public Event 窓幅Changed As EventHandler
        Public Event 窓高Changed As EventHandler
        Public Event 窓塗りChanged As EventHandler
        Public Event 窓色Changed As EventHandler
        Public Event 背景が前Changed As EventHandler
        Public Event 額縁密着Changed As EventHandler
        Public Event 生成フォルダChanged As EventHandler
        Public Event jpg画像品質Changed As EventHandler
        Public Event 画像種別Changed As EventHandler

        Private Sub MySettings_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles Me.PropertyChanged
            Dim 通知 As System.Reflection.FieldInfo = GetType(MySettings).GetField(e.PropertyName & "ChangedEvent", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
            If 通知 IsNot Nothing Then CType(通知.GetValue(Me), EventHandler)?.Invoke(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
