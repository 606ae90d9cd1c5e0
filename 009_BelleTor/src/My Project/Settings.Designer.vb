Namespace My
    ''' <summary>The program's settings: Version is the one whose settings were last upgraded (FMain_Load).</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Version() As String
            Get
                Return CType(Me("Version"), String)
            End Get
            Set(value As String)
                Me("Version") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.BelleTor.My.MySettings
            Get
                Return Global.BelleTor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
