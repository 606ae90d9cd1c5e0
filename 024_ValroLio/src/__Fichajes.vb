' Serves as the shared context for the time-tracking library: it holds an authentication object
' that supplies the configuration and the connection, and from these it exposes the databases,
' settings read from configuration, and helper managers created on demand. Both constructors set
' up log4net from the executable's configuration file before creating the authentication object,
' so logging is ready first. Jornadas, Errores, Marcajes, Accesos and Terminales each receive this
' instance and are cached on first access, so they all share one connection and one configuration.
' The remaining methods show the rows of a SQL query in a grid window over one of the available
' databases.
Imports NorsaNia.__Identificacion
Imports JalriLix
Imports System.Configuration
Imports SW
Imports StrExtensiones

Public Class __Fichajes
#Region "Datos Gestión Fichajes"

    Private _Auth As StrAuth.__Auth
    ''' <summary>
    ''' Cached connection to the AdvSoft database, built on the first read of AdvSoftDB and reused
    ''' afterwards.
    ''' </summary>
    Private _AdvDB As __DB
    Private _SystemConfiguration As System.Configuration.Configuration = Nothing
    ''' <summary>
    ''' These managers stay Nothing until their property is first read.
    ''' </summary>
    Private _Jornadas As __Jornadas
    Private _Errores As __Errores
    Private _Marcajes As __Marcajes
    Private _Accesos As __Accesos
    Private _Terminales As __Terminales
#End Region


#Region "Constructor"
    Private Sub InicializarVariables()
        'Todo lo que hay que inicializar aquí siempre que se cree o esa nueva instancia(convertir codigo antiguo a un nueva instancia de esta clase)

    End Sub

    ''' <summary>
    ''' Passes Me to the authentication object.
    ''' </summary>
    Public Sub New()
        IniLog()
        _Auth = New StrAuth.__Auth(Me)
        InicializarVariables()
    End Sub

    ''' <summary>
    ''' Builds the authentication object from this assembly's name and the parent's authentication,
    ''' so it is tied to an existing session instead of starting its own.
    ''' </summary>
    Public Sub New(ByVal AuthParent_ As StrAuth.__Auth)
        IniLog()
        _Auth = New StrAuth.__Auth(Me.GetType().Assembly.GetName().Name, AuthParent_)
        InicializarVariables()
    End Sub

#End Region

#Region "Configuración"
    ''' <summary>
    ''' Opens the running executable's configuration (no user level) only once and caches it. IniLog
    ''' reads this path during construction, so the file is opened before _Auth exists.
    ''' </summary>
    Public ReadOnly Property ConfigFilePath As String
        Get
            If (_SystemConfiguration Is Nothing) Then
                _SystemConfiguration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            End If
            Return _SystemConfiguration.FilePath
        End Get
    End Property


    Public ReadOnly Property Config As StrConfig.__Config
        Get
            ' Returns Nothing when there is no authentication object. The settings below then
            ' throw inside their Try blocks and fall back to their defaults.
            If _Auth Is Nothing Then Return Nothing
            Return _Auth.Config
        End Get
    End Property

#End Region

#Region "Acceso a Conexiones y DB"
    Public ReadOnly Property Auth As StrAuth.__Auth
        Get
            Return _Auth
        End Get
    End Property
    Public ReadOnly Property Conexion As NorsaNia.__Conexion
        Get
            If _Auth Is Nothing Then Return Nothing
            Return _Auth.Conexion
        End Get
    End Property
    ''' <summary>
    ''' A nonzero numeric id takes priority. For example, Id 15 gives "15", while Id 0 falls back to
    ''' the user's Codigo. Without a connection the result is an empty string.
    ''' </summary>
    Public ReadOnly Property Usuario() As String
        Get
            If Conexion Is Nothing Then Return ""
            If Conexion.Identificacion.Usuario.Id <> 0 Then
                Return Conexion.Identificacion.Usuario.Id.ToString
            Else
                Return Conexion.Identificacion.Usuario.Codigo
            End If
        End Get
    End Property
    Public ReadOnly Property DB() As __DB
        Get
            If Conexion Is Nothing Then Return Nothing
            Return Conexion.Db()
        End Get
    End Property
    Public ReadOnly Property SistemaDB() As __DB
        Get
            If Conexion Is Nothing Then Return Nothing
            Return Conexion.Db(NorsaNia.__Conexion.BasesDeDatos.Sistema)
        End Get
    End Property
#End Region

#Region "Parámetros Dependientes de la Configuración"

    ''' <summary>
    ''' Each setting reads its key with a default. If the value cannot be read or converted, it
    ''' returns the same default. For example, AdvSqlTimeOut = "120" gives 120, while "abc" makes
    ''' CInt throw and the result is 300.
    ''' </summary>
    Public ReadOnly Property AdvSoftSqlTimeOut As Integer
        Get
            Dim ReturnValue As Integer
            Try
                ReturnValue = CInt(Config.LeerClave("AdvSqlTimeOut", "300", True))
            Catch ex As Exception
                ReturnValue = 300
            End Try
            Return ReturnValue
        End Get
    End Property
    ''' <summary>
    ''' The connection is built once, so later edits to the AdvSoft keys in configuration only take
    ''' effect on a new instance.
    ''' </summary>
    Public ReadOnly Property AdvSoftDB() As __DB
        Get
            If _AdvDB Is Nothing Then
                _AdvDB = AdvSoftDameDBn()
            End If
            Return _AdvDB
        End Get
    End Property
    Public ReadOnly Property AdvSoftEmpresa() As Integer
        Get
            Dim ReturnValue As Integer
            Try
                ReturnValue = CInt(Config.LeerClave("AdvEmpresa", "6", True))
            Catch ex As Exception
                ReturnValue = 6
            End Try
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Returned exactly as stored. A comma-separated list is not split or checked here, and the
    ''' same is true for the terminal and turnstile lists below.
    ''' </summary>
    Public ReadOnly Property AdvSoftEmpresasSincro As String
        Get

            Dim ReturnValue As String
            Try
                ReturnValue = Config.LeerClave("AdvEmpresasSincro", "6", True)
            Catch ex As Exception
                ReturnValue = "6"
            End Try
            Return ReturnValue
        End Get
    End Property
    Public ReadOnly Property AdvSoftDiasSincro() As Integer
        Get
            Dim ReturnValue As Integer
            Try
                ReturnValue = CInt(Config.LeerClave("AdvDiasSincro", "3", True))
            Catch ex As Exception
                ReturnValue = 3
            End Try
            Return ReturnValue
        End Get
    End Property

    Public ReadOnly Property AdvSoftTornosPerimetro As String
        Get

            Dim ReturnValue As String
            Try
                ReturnValue = Config.LeerClave("AdvTornosPerimetro", "4201, 4202, 4203, 4204, 4205", True)
            Catch ex As Exception
                ReturnValue = "4201, 4202, 4203, 4204, 4205"
            End Try
            Return ReturnValue
        End Get
    End Property
    Public ReadOnly Property AdvSoftTerminalesTeletrabajo As String
        Get

            Dim ReturnValue As String
            Try
                ReturnValue = Config.LeerClave("AdvTerminalesTeletrabajo", "90", True)
            Catch ex As Exception
                ReturnValue = "90"
            End Try
            Return ReturnValue
        End Get
    End Property

    Public ReadOnly Property AdvSoftTerminalesInspeccion As String
        Get

            Dim ReturnValue As String
            Try
                ReturnValue = Config.LeerClave("AdvTerminalesInspeccion", "4132, 4133", True)
            Catch ex As Exception
                ReturnValue = "4132, 4133"
            End Try
            Return ReturnValue
        End Get
    End Property

    Public ReadOnly Property DiasPrevision As Integer
        Get
            Dim ReturnValue As Integer
            Try
                ReturnValue = CInt(Config.LeerClave("DiasPrevision", "10", True))
            Catch ex As Exception
                ReturnValue = 10
            End Try
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Default, parameterised property. Each read builds a new Email object whose server, sender
    ''' and recipients come from configuration. It uses the caller's logger, or this class's own
    ''' logger when the caller passes Nothing. Unlike the other settings, there is no Try here, so
    ''' an error while reading configuration reaches the caller.
    ''' </summary>
    Default Protected Friend ReadOnly Property EmailMarcajesDI(ByVal Log_ As JalriLix.ILogger) As Email
        Get
            Dim MiLog As JalriLix.ILogger = Log_
            If MiLog Is Nothing Then MiLog = Log
            Dim e As New ValroLio.Email(MiLog)
            With e
                .SmtpServer = Config.LeerClave("MarcajesDI_mailSmtpServer", "172.20.50.12", True)
                .mailFrom = Config.LeerClave("MarcajesDI_mailFrom", "ValroLio@correo.example", True)
                .mailTo = Config.LeerClave("MarcajesDI_mailTo", "soporte@correo.example,desarrollo@correo.example", True)
            End With
            Return e

        End Get
    End Property

    Public ReadOnly Property Sede As String
        Get
            Dim ReturnValue As String

            Try
                ReturnValue = Config.LeerClave("Sede", "BUN", True)
            Catch ex As Exception
                ReturnValue = "BUN"
            End Try
            Return ReturnValue
        End Get
    End Property

#End Region

#Region "Transaccion"
    ''' <summary>
    ''' Both members work on DB, so they need an open connection. Without one, DB is Nothing and the
    ''' call fails.
    ''' </summary>
    Public ReadOnly Property TransaccionHay As Boolean
        Get
            Return Me.DB.HayTransaccion
        End Get
    End Property
    ''' <summary>
    ''' Hands the state string straight to the main database's Transaccion, which interprets it.
    ''' </summary>
    Public Function Transaccion(ByVal State As String) As Boolean
        Return Me.DB.Transaccion(State)
    End Function
#End Region

#Region "Jornadas"
    ''' <summary>
    ''' Clase con las rutinas para gestionar Modelos de Jornada, Jornadas, Incidencias
    ''' y otros elementos relacionados
    ''' </summary>
    Public ReadOnly Property Jornadas As __Jornadas
        Get
            If _Jornadas Is Nothing Then
                ' Receives Me, so it works through the same connection and configuration as this
                ' instance.
                _Jornadas = New ValroLio.__Jornadas(Me)
            End If
            Return _Jornadas
        End Get
    End Property
#End Region

#Region "Errores"
    ''' <summary>
    ''' Clase que gestiona los errores que detectamos tanto en la
    ''' Integración del programa Fichajes en Anteproyectos, como en las
    ''' rutinas que gestionan los elementos de cálculo de Jornadas, 
    ''' Bolsas de Horas, etc.
    ''' </summary>
    Public ReadOnly Property Errores As __Errores
        Get
            If _Errores Is Nothing Then
                _Errores = New ValroLio.__Errores(Me)
            End If
            Return _Errores
        End Get
    End Property
#End Region

#Region "Marcajes y Accesos"
    Public ReadOnly Property Marcajes As __Marcajes
        Get
            If _Marcajes Is Nothing Then
                _Marcajes = New __Marcajes(Me)
            End If
            Return _Marcajes
        End Get
    End Property
    Public ReadOnly Property Accesos As __Accesos
        Get
            If _Accesos Is Nothing Then
                _Accesos = New __Accesos(Me)
            End If
            Return _Accesos
        End Get
    End Property
#End Region

#Region "Terminales"
    Public ReadOnly Property Terminales As __Terminales
        Get
            If _Terminales Is Nothing Then
                _Terminales = New __Terminales(Me)
            End If
            Return _Terminales
        End Get
    End Property
#End Region

#Region "Log"
    Private _log As JalriLix.ILogger = Nothing
    Private ReadOnly Property Log As JalriLix.ILogger
        Get
            ' The first read sets log4net as LoggerManager's current factory. That setting is
            ' process-wide, not limited to this instance. The logger is then created for the
            ' __Fichajes type.
            If _log Is Nothing Then
                LoggerManager.SetCurrent(New Log4NetLoggerFactory)
                _log = LoggerManager.GetLogger(Of __Fichajes)()
            End If
            Return _log
        End Get
    End Property
#End Region

#Region "Pantallas y Previews"
    ''' <summary>
    ''' Shows the query in a grid window over the main database. It returns True once the grid call
    ''' finishes. Any exception is shown to the user and turned into False instead of being thrown.
    ''' </summary>
    Public Function WinPantallaEjecutarSQL_DB(ByVal Form_ As System.Windows.Forms.Form, ByVal SQL As String, ByVal Titulo As String) As Boolean
        Try
            ' The grid name is a hash of the SQL text, so identical query text always produces the
            ' same name.
            Dim NombreGridSQL As String = SQL.STR_Hash(SQL)
            Dim NombreGridXtraGrid As String = ""
            DorraLor.XtraGridManager.MostrarGrid_Listado(Titulo, SQL, NombreGridXtraGrid, DB, "", "Evdebex", NombreGridSQL, False, Form_)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public Function WinPantallaEjecutarSQL_SistemaDB(ByVal Form_ As System.Windows.Forms.Form, ByVal SQL As String, ByVal Titulo As String) As Boolean
        Try
            Dim NombreGridSQL As String = SQL.STR_Hash(SQL)
            Dim NombreGridXtraGrid As String = ""
            DorraLor.XtraGridManager.MostrarGrid_Listado(Titulo, SQL, NombreGridXtraGrid, SistemaDB, "", "Evdebex", NombreGridSQL, False, Form_)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public Function WinPantallaEjecutarSQL_AdvSoftDB(ByVal Form_ As System.Windows.Forms.Form, ByVal SQL As String, ByVal Titulo As String) As Boolean
        Try
            Dim NombreGridSQL As String = SQL.STR_Hash(SQL)
            Dim NombreGridXtraGrid As String = ""
            DorraLor.XtraGridManager.MostrarGrid_Listado(Titulo, SQL, NombreGridXtraGrid, AdvSoftDB, "", "Evdebex", NombreGridSQL, False, Form_)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other three methods, this one builds a new database object from the given
    ''' connection type, connection string and timeout on every call, and does not cache it.
    ''' </summary>
    Public Function WinPantallaEjecutarSQL(ByVal Form_ As System.Windows.Forms.Form, ByVal TipoConexion As String, ByVal Cadena As String, ByVal TimeOut As Integer, ByVal SQL As String, ByVal Titulo As String) As Boolean
        Try
            Dim oDB As __DB = DameDB(TipoConexion, Cadena, TimeOut)
            Dim NombreGridSQL As String = SQL.STR_Hash(SQL)
            Dim NombreGridXtraGrid As String = ""
            DorraLor.XtraGridManager.MostrarGrid_Listado(Titulo, SQL, NombreGridXtraGrid, oDB, "", "Evdebex", NombreGridSQL, False, Form_)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
#End Region

#Region "Funciones Auxliary Privadas"
    Private Sub IniLog()
        ' Reads the log4net settings from the executable's own .config file. This also fills the
        ' _SystemConfiguration cache as a side effect.
        log4net.Config.XmlConfigurator.Configure(New System.IO.FileInfo(Me.ConfigFilePath))
    End Sub


    Private Function DameDB(tipoConexion As String, Cadena As String, TimeOut As Integer) As __DB
        ' Converts the connection type name with __DimeTipoConexion and passes the connection
        ' string and timeout through unchanged.
        Return New __DB(SL.__DB.__DimeTipoConexion(tipoConexion), Cadena, "-", Nothing, "", "", TimeOut, "")
    End Function
    ''' <summary>
    ''' Reads the timeout, connection type and connection string from configuration, each with its
    ''' own default, and builds the AdvSoft database from them. AdvSoftDB calls this only once and
    ''' caches the result.
    ''' </summary>
    Private Function AdvSoftDameDBn() As __DB
        ' Recogemos SqlTimeOut de la configuración
        Dim SqlTimeOutn As Integer = AdvSoftSqlTimeOut

        ' Recogemos los datos de conexion a SQL de la configuración
        Dim TipoConexionn As String = Config.LeerClave("AdvTipoConexion", "SQL", True)
        Dim Cadenan As String = Config.LeerClave("AdvCadena", "Server=sqlserver.example\INSTANCIA;Database=ADVSOFT;User=AdvSoft;Password=<password>", True)

        ' Calculamos Cadena Conexion
        Return DameDB(TipoConexionn, Cadenan, SqlTimeOutn)
    End Function
#End Region

End Class
