Namespace My
    ''' <summary>
    ''' The program's settings (user.config): A3's SQL server, system database, company, version and
    ''' user; the entry options; the window's place. Version is the one whose settings were last
    ''' upgraded (FMain.ComprobarVersion).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono's settings file writes a setting that still holds its default as an empty value, so
        ''' each one is set to what it holds before saving.
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Version() As String
            Get
                Return CType(Me("Version"), String)
            End Get
            Set(value As String)
                Me("Version") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("localhost")>
        Public Property Servidor() As String
            Get
                Return CType(Me("Servidor"), String)
            End Get
            Set(value As String)
                Me("Servidor") = value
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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Empresa() As String
            Get
                Return CType(Me("Empresa"), String)
            End Get
            Set(value As String)
                Me("Empresa") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("11")>
        Public Property VersionA3() As Integer
            Get
                Return CType(Me("VersionA3"), Integer)
            End Get
            Set(value As Integer)
                Me("VersionA3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Usuario() As String
            Get
                Return CType(Me("Usuario"), String)
            End Get
            Set(value As String)
                Me("Usuario") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Password() As String
            Get
                Return CType(Me("Password"), String)
            End Get
            Set(value As String)
                Me("Password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SolicitarPassword() As Boolean
            Get
                Return CType(Me("SolicitarPassword"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SolicitarPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property EsContable() As Boolean
            Get
                Return CType(Me("EsContable"), Boolean)
            End Get
            Set(value As Boolean)
                Me("EsContable") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CampoArtDefecto() As String
            Get
                Return CType(Me("CampoArtDefecto"), String)
            End Get
            Set(value As String)
                Me("CampoArtDefecto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property PedirDescripcionArticuloCero() As Boolean
            Get
                Return CType(Me("PedirDescripcionArticuloCero"), Boolean)
            End Get
            Set(value As Boolean)
                Me("PedirDescripcionArticuloCero") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ReferenciaProveedor() As Boolean
            Get
                Return CType(Me("ReferenciaProveedor"), Boolean)
            End Get
            Set(value As Boolean)
                Me("ReferenciaProveedor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ForzarEjercicio() As Boolean
            Get
                Return CType(Me("ForzarEjercicio"), Boolean)
            End Get
            Set(value As Boolean)
                Me("ForzarEjercicio") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property MilisegundosIntro() As Integer
            Get
                Return CType(Me("MilisegundosIntro"), Integer)
            End Get
            Set(value As Integer)
                Me("MilisegundosIntro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AbrirEnNexusAlGrabar() As Boolean
            Get
                Return CType(Me("AbrirEnNexusAlGrabar"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AbrirEnNexusAlGrabar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property VerAsiento() As Boolean
            Get
                Return CType(Me("VerAsiento"), Boolean)
            End Get
            Set(value As Boolean)
                Me("VerAsiento") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property VerCartera() As Boolean
            Get
                Return CType(Me("VerCartera"), Boolean)
            End Get
            Set(value As Boolean)
                Me("VerCartera") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property VentanaMaximizada() As Boolean
            Get
                Return CType(Me("VentanaMaximizada"), Boolean)
            End Get
            Set(value As Boolean)
                Me("VentanaMaximizada") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property VentanaPosicionX() As Integer
            Get
                Return CType(Me("VentanaPosicionX"), Integer)
            End Get
            Set(value As Integer)
                Me("VentanaPosicionX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property VentanaPosicionY() As Integer
            Get
                Return CType(Me("VentanaPosicionY"), Integer)
            End Get
            Set(value As Integer)
                Me("VentanaPosicionY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property VentanaAncho() As Integer
            Get
                Return CType(Me("VentanaAncho"), Integer)
            End Get
            Set(value As Integer)
                Me("VentanaAncho") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property VentanaAlto() As Integer
            Get
                Return CType(Me("VentanaAlto"), Integer)
            End Get
            Set(value As Integer)
                Me("VentanaAlto") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.DocusOCR.My.MySettings
            Get
                Return Global.DocusOCR.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
