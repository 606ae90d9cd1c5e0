' Gives code in the My namespace the shorthand My.Settings, which always returns the shared
' Settings.Default instance.
Namespace My
    ''' <summary>My.Settings: the settings class of Settings.Designer.vb.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings As Global.CalneTia.Settings
            Get
                Return Global.CalneTia.Settings.Default
            End Get
        End Property
    End Module
End Namespace
