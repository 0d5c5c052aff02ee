Namespace My
    Partial Friend NotInheritable Class MySettings
        ''' <summary>
        ''' Saves every setting. Mono's provider writes a setting that was never set as empty, so each
        ''' is set to its value first and a save keeps the ones not changed.
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
