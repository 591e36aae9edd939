''' <summary>
''' The forms read and write the program's settings (My.Settings) through this module.
''' </summary>
Friend Module SettingsAccessor

    Friend ReadOnly Property Settings() As My.MySettings
        Get
            Return My.Settings
        End Get
    End Property

End Module
