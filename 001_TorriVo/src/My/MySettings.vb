Namespace My
    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting that was not changed in this run as an empty
        ''' value, which then replaces its default. Each setting is set to its own value before the
        ''' save, so every one is written as it is.
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub

    End Class
End Namespace
