' Exposes the project settings as My.Settings by returning the shared MySettings.Default instance,
' so every caller works on the same settings object.
Namespace My
    <Global.Microsoft.VisualBasic.HideModuleName(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
