Namespace Global
    ''' <summary>
    ''' The settings store that My.Settings of this assembly reads.
    ''' </summary>
    Friend NotInheritable Class SettingsStore
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As SettingsStore = CType(Synchronized(New SettingsStore()), SettingsStore)
    End Class
End Namespace
