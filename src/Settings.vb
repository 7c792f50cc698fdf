Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Under Mono, Save writes a setting that was never assigned as an empty value, and one
        ''' first read after a Save comes back empty instead of its default. Each setting is
        ''' assigned its own value first, so the defaults ("NotSet" among them) are kept.
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
