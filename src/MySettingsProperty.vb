Namespace My

<HideModuleName()>
<DebuggerNonUserCode()>
Friend Module MySettingsProperty

    ''' <summary>
    ''' Returns the one shared MySettings.Default object to every caller.
    ''' </summary>
    Friend Function Settings() As My.MySettings
        Return My.MySettings.Default
    End Function

End Module

End Namespace
