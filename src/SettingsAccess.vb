''' <summary>
''' Gives project code access to the application's default settings instance.
''' </summary>
<HideModuleName(), DebuggerNonUserCode()> _
Friend Module SettingsAccess
    Friend Function GetSettings() As My.MySettings
        Return My.MySettings.Default
    End Function
End Module
