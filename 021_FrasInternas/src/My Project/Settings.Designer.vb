Namespace My
    ''' <summary>
    ''' The program's settings on this PC (FMain, tab Configuración): A3's SQL server and system
    ''' database, the accounting type, the SQL filter of the sales and the internal customer and supplier.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("localhost")>
        Public Property SqlServidor() As String
            Get
                Return CType(Me("SqlServidor"), String)
            End Get
            Set(value As String)
                Me("SqlServidor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SqlUsuario() As String
            Get
                Return CType(Me("SqlUsuario"), String)
            End Get
            Set(value As String)
                Me("SqlUsuario") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SqlPassword() As String
            Get
                Return CType(Me("SqlPassword"), String)
            End Get
            Set(value As String)
                Me("SqlPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("A3ERP")>
        Public Property BaseDatosSistema() As String
            Get
                Return CType(Me("BaseDatosSistema"), String)
            End Get
            Set(value As String)
                Me("BaseDatosSistema") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property TipoContable() As String
            Get
                Return CType(Me("TipoContable"), String)
            End Get
            Set(value As String)
                Me("TipoContable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SqlFiltro() As String
            Get
                Return CType(Me("SqlFiltro"), String)
            End Get
            Set(value As String)
                Me("SqlFiltro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ClienteInterno() As String
            Get
                Return CType(Me("ClienteInterno"), String)
            End Get
            Set(value As String)
                Me("ClienteInterno") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ProveedorInterno() As String
            Get
                Return CType(Me("ProveedorInterno"), String)
            End Get
            Set(value As String)
                Me("ProveedorInterno") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.FrasInternas.My.MySettings
            Get
                Return Global.FrasInternas.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
