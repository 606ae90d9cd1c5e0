Namespace My

    ''' <summary>My.Settings: the library's Settings class (Settings.Designer.vb).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.StrFileToDB.Settings
            Get
                Return Global.StrFileToDB.Settings.Default
            End Get
        End Property
    End Module

End Namespace
