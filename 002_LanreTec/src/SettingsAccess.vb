''' <summary>
''' Returns the application's shared default settings instance, My.MySettings.Default.
''' </summary>
<HideModuleName(), DebuggerNonUserCode()>
Friend Module SettingsAccess

  Friend Function GetSettings() As My.MySettings
    Return My.MySettings.Default
  End Function

End Module
