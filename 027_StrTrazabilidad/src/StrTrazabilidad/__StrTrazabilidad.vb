' Starts and keeps a traceability session. It reads up to 21 SQL Server connection definitions
' from the configuration, builds a CalriRia.__Core either from a chosen connection or from a given
' StrAuth.__Auth, identifies the user and workstation, and then connects to a company. At startup
' the path is a constructor, then IniciarPrograma, which calls LeerConfiguracion, possibly
' ConectarSistema (which uses DimeConexion and then IniciarVariablesSistema), then
' ComprobarEstructura and ConectarEmpresa. LeerConfiguracion must fill _Conexiones before anything
' indexes it. ConectarEmpresa needs a core whose Sistema is set. The shared state is _core,
' _Sesion, _Conexiones and _ConexionActual, and other code reaches this instance through _ST.
Imports SW.Util
Imports StrExtensiones
Imports NorsaNia

Namespace StrTrazabilidad
Public Class __StrTrazabilidad
    Dim _core As CalriRia.__Core

    Dim _StrProduccion As StrProduccion.__StrProduccion


    Dim _Modulos As ClModulos

    ''' <summary>
    ''' Holds the marker "{PendienteAsignar}" until ArchivoLog first resolves a real path and caches
    ''' it here.
    ''' </summary>
    Dim _archivoLog As String = "{PendienteAsignar}"

    ''' <summary>
    ''' User name taken from the command line. When it is non-empty, EsUsuarioDado is True, the
    ''' startup structure check is skipped, and, if the user is also authenticated, workstation
    ''' registration is skipped too.
    ''' </summary>
    Dim _usuarioDado As String
    Dim _ProgramaExterno As Boolean

    ''' <summary>
    ''' Stays Nothing until LeerConfiguracion sizes it to 21 entries (indices 0 to 20). Indexing it
    ''' through Conexiones or CadenaConexionSql before that raises a NullReferenceException.
    ''' </summary>
    Dim _Conexiones() As EvdebexConexion

    ''' <summary>
    ''' Index into _Conexiones. DimeConexion sets it once a non-empty connection string is found.
    ''' The value 0 also decides whether ConectarEmpresa resolves a default company.
    ''' </summary>
    Dim _ConexionActual As Integer

    Dim _Conectado As Boolean

    Dim _Departamento As String

    ''' <summary>
    ''' Created by ConectarEmpresa only when BloqueoUsuarioSeg is above zero. It is stopped and
    ''' dropped at the start of every company connection.
    ''' </summary>
    Dim _TimerBloqueoUsuario As Windows.Forms.Timer

    ''' <summary>
    ''' One configured SQL Server connection. An empty Usuario makes __CadenaConexionSql use
    ''' integrated security, and SqlPartner is an optional failover server.
    ''' </summary>
    Public Structure EvdebexConexion
        Dim Nombre As String
        Dim Instancia As String
        Dim Usuario As String
        Dim Password As String
        Dim BaseDatos As String
        Dim SqlPartner As String
    End Structure



    ' Ensamblado sin interface:

    Public Sub New(Optional IniciarFormularioMain As Boolean = False)
        ' Without a form, a default core is built first. IniciarPrograma then calls
        ' ConectarSistema only if that core has no Identificacion.
        If IniciarFormularioMain = False Then
            _core = New CalriRia.__Core
        End If
        ' True enables the branch in IniciarPrograma that may connect using the configured
        ' connections.
        IniciarPrograma(True)
    End Sub
    ' Ensamblado con interface:
    Public Property FrmMain As Form
    ''' <summary>
    ''' The core comes from the parent authentication object. IniciarPrograma is told not to connect
    ''' by itself, so it ends the process if this core lacks an Identificacion.
    ''' </summary>
    Public Sub New(authParent As StrAuth.__Auth)
        _core = New CalriRia.__Core(authParent)
        IniciarPrograma(False)
    End Sub
    ''' <summary>
    ''' Every failure path shows a message and ends the process with End, so the only value this
    ''' function returns is True.
    ''' </summary>
    Private Function IniciarPrograma(Optional iniciarConConfiguracionAntigua As Boolean = False) As Boolean
        Try
            ' Assigned first so that later code (GeneraDelegados, the timer tick,
            ' ColocaUsuarioDado) can reach this instance through _ST.
            _ST = Me
            ' Only this first log write passes False. Every later log write in this class passes
            ' True.
            If _GrabarLog Then SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-Iniciando StrTrazabilidad", False)

            If _GrabarLog Then
                ' GetCommandLineArgs puts the executable path at element 0, so the path is logged
                ' as a parameter as well.
                For Each sF As String In ParametrosInicioPrograma
                    SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "Parametro: " & sF, True)
                Next
            End If

            Dim puestoForzado As String = ""
            ' Whatever puestoForzado holds after this call is what ConectarSistema later stores in
            ' the core as PuestoForzado.
            _usuarioDado = ModInicio.UsuarioDado(ParametrosInicioPrograma, puestoForzado)
            If _GrabarLog Then SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-Usuario dado:" & _usuarioDado, True)

            If LeerConfiguracion() Then

                If iniciarConConfiguracionAntigua Then
                    If _core Is Nothing OrElse _core.Identificacion Is Nothing Then
                        Dim usuarioForzado = _usuarioDado
                        ' "{Preguntar}" makes DimeConexion look up the user assigned to this
                        ' machine in S_Puestos.
                        If usuarioForzado = "" Then usuarioForzado = "{Preguntar}"
                        ' ConexionActual is still 0 here, because LeerConfiguracion does not
                        ' change it. DimeConexion therefore opens the first configured connection
                        ' without showing the selection dialog.
                        If Not ConectarSistema(usuarioForzado, puestoForzado, ConexionActual) Then
                            MsgBox("Error iniciando la conexión del sistema")
                            End
                        End If
                    End If
                End If
                ' Both constructors reach this check. Without an identified core, nothing else can
                ' run, so the process ends.
                If _core Is Nothing OrElse _core.Identificacion Is Nothing Then
                    If _GrabarLog Then SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-Error creando CORE", True)
                    MsgBox("Error iniciando STR. Configuración incorrecta")
                    End
                End If

                ' A core given from outside (AUTH, StrAuth) has not set up the session's variables yet.
                If _Sesion Is Nothing AndAlso IniciarVariablesSistema() Then _Conectado = True

                ' The empty branch is deliberate: when a user is given on the command line, the
                ' structure check is skipped.
                If EsUsuarioDado Then
                Else
                    ComprobarEstructura()
                End If

                ' The result is not checked, so startup reports success even when no company gets
                ' connected.
                ConectarEmpresa()
                Return True
            Else
                MostrarError(New Exception("Hubo errores leyendo la configuración. Aplicación finalizada."))
                End
            End If

        Catch ex As Exception
            MostrarError(ex)
            End
        End Try
    End Function
    ''' <summary>
    ''' Any previous core is torn down first. numeroConexion -1 shows the connection selection
    ''' dialog, and any other value opens that configured entry directly.
    ''' </summary>
    Public Function ConectarSistema(Optional usuarioForzado As String = "", Optional puestoForzado As String = "", Optional numeroConexion As Integer = -1) As Boolean
        If _GrabarLog Then SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-Iniciando conexión", True)

        Desconectar()

        Dim c As __Conexion = DimeConexion(usuarioForzado, numeroConexion)
        ' Nothing covers both a cancelled dialog and a failed connection, which DimeConexion has
        ' already reported.
        If c Is Nothing Then Throw New Exception("Error conectando sistema")

        If _GrabarLog Then SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-Iniciando CORE", True)
        _core = New CalriRia.__Core(c)

        ' This must be set before IniciarVariablesSistema, because ComprobarPuestoEsNuevo reads
        ' Core.PuestoForzado to decide whether to register the machine.
        _core.PuestoForzado = puestoForzado
        If IniciarVariablesSistema() Then
            _Conectado = True
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Prefers empleado_ when it exists in S_Usuarios and falls back to usuario_. If neither
    ''' exists, _usuarioDado keeps its value. For example, empleado "E1" missing and usuario "U1"
    ''' present gives _usuarioDado = "U1". It returns True in every case.
    ''' </summary>
    Public Function ColocaUsuarioDado(usuario_ As String, empleado_ As String) As Boolean
        Dim drUsuarioExiste As DataRow
        ' Queries through the shared _ST reference rather than this instance's _core.
        drUsuarioExiste = ModGlobal._ST.Core.dbComunes.DimeDataRow("SELECT * FROM S_Usuarios WHERE Usuario = " & empleado_.SQL_EntreComillas)
        If Not drUsuarioExiste Is Nothing Then
            _usuarioDado = empleado_
        Else
            drUsuarioExiste = ModGlobal._ST.Core.dbComunes.DimeDataRow("SELECT * FROM S_Usuarios WHERE Usuario = " & usuario_.SQL_EntreComillas)
            If Not drUsuarioExiste Is Nothing Then _usuarioDado = usuario_
        End If
        Return True
    End Function
    Public Function ComprobarEstructura(Optional forzar As Boolean = False) As Boolean
        Try

            ' An upper bound of 0 means the only argument is the executable path. "app.exe" runs
            ' the check, while "app.exe usr" has a bound of 1 and skips it unless forzar is set.
            If forzar OrElse ParametrosInicioPrograma.GetUpperBound(0) = 0 Then    ' Ejecución normal. Se suele ejecutar programa con nombre de usuario
                ' FComprobarBBDD is shown modally, only when the system version reports a pending
                ' update.
                If _core.Sistema.Version.HayQueActualizar Then
                    Dim f As New FComprobarBBDD
                    f.ShowDialog()
                End If
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Replaces any previous session with a fresh one and reads the department for the current
    ''' Usuario. Both branches return True, and only an exception gives False.
    ''' </summary>
    Private Function IniciarVariablesSistema() As Boolean
        Try

            _Sesion = New StrT.Sesion
            _Sesion.StrConf = New StrTrazabilidadConfiguracion

            _Departamento = Seguridad.Usuario.DimeValorCampo(Usuario, "Departamento")

            ' A given, authenticated user skips workstation registration.
            If EsUsuarioDado And Autenticado Then
                Return True
            Else
                ComprobarPuestoEsNuevo()
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    Private Function ComprobarPuestoEsNuevo() As Boolean
        Try
            ' Workstation registration only runs when no workstation was given (PuestoForzado empty).
            If Core.PuestoForzado = "" Then

                ' Matches this machine's name against S_Puestos. The first column (Puesto) becomes
                ' the core's workstation.
                Dim OSql As Object() = Core.dbComunes.DimeValorCampos("SELECT Puesto,Usuario FROM S_Puestos WHERE Equipo=" & Core.dbComunes.SQL.PonComillas(Core.NombreMaquina))
                If OSql IsNot Nothing Then
                    Core.Puesto = OSql(0).ToString
                Else

                    MsgBox("Se está creando un nuevo puesto:")

                    OSql = Nothing
                    ' Takes the highest existing code and adds one, formatted to three digits. For
                    ' example, "041" becomes 41 + 1, which gives "042".
                    OSql = Core.dbComunes.DimeValorCampos("SELECT Puesto FROM S_Puestos ORDER BY Puesto DESC")
                    ' With an empty S_Puestos table no row is created and only an error is shown.
                    If OSql IsNot Nothing Then
                        Core.Puesto = Format(OSql(0).ToString.A_Integer + 1, "000")
                        ' The empty column and value lists are filled in one field at a time by
                        ' ColocarCampoINSERT.
                        Dim sql = "INSERT INTO S_Puestos () VALUES ()"
                        sql = Core.dbComunes.SQL.ColocarCampoINSERT(sql, "Puesto", Core.Puesto, True)
                        ' The description comes from an InputBox. Cancelling it returns an empty
                        ' string, which is stored as the name.
                        sql = Core.dbComunes.SQL.ColocarCampoINSERT(sql, "Nombre", InputBox("DESCRIPCION PUESTO"), True)
                        sql = Core.dbComunes.SQL.ColocarCampoINSERT(sql, "Usuario", Usuario, True)
                        sql = Core.dbComunes.SQL.ColocarCampoINSERT(sql, "Equipo", Core.NombreMaquina, True)

                        If Core.dbComunes.EjecutarSql(sql) Then
                        Else
                            MostrarError(New Exception("Error creando puesto:" & vbCrLf & sql))
                        End If
                    Else
                        MostrarError(New Exception("Error creando puesto"))
                    End If
                End If
            End If
            ' Returns True even when the insert failed, because failures are only displayed.
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Public ReadOnly Property Core As CalriRia.__Core
        Get
            Return _core
        End Get
    End Property
    Public ReadOnly Property Auth As StrAuth.__Auth
        Get
            If _core Is Nothing Then Return Nothing
            Return _core.Auth
        End Get
    End Property
    ''' <summary>
    ''' Re-read from the process arguments on every access.
    ''' </summary>
    Public ReadOnly Property ParametrosInicioPrograma As String()
        Get
            Return System.Environment.GetCommandLineArgs
        End Get
    End Property
    Public ReadOnly Property ArchivoLog As String
        Get
            ' Resolved once: it uses a "Log" subfolder of the application directory when that
            ' exists, and the application directory itself otherwise.
            If _archivoLog = "{PendienteAsignar}" Then
                Dim path As String = My.Application.Info.DirectoryPath & "\Log"
                If IO.Directory.Exists(path) Then
                Else
                    path = My.Application.Info.DirectoryPath
                End If
                _archivoLog = path & "\Log.txt"
            End If

            Return _archivoLog
        End Get
    End Property
    Public ReadOnly Property Conectado As Boolean
        Get
            Return _Conectado
        End Get
    End Property
    ''' <summary>
    ''' Conexion, Identificacion, Usuario, Perfil and Autenticado each walk the chain from the
    ''' core's Auth and return Nothing, "" or False when an earlier link is missing.
    ''' </summary>
    Public ReadOnly Property Conexion As __Conexion
        Get
            If Auth Is Nothing Then Return Nothing
            Return Auth.Conexion
        End Get
    End Property
    Public ReadOnly Property Identificacion As __Identificacion
        Get
            If Conexion Is Nothing Then Return Nothing
            Return Conexion.Identificacion
        End Get
    End Property
    Public ReadOnly Property Usuario As String
        Get
            If Identificacion Is Nothing Then Return ""
            Return Identificacion.Usuario.Codigo
        End Get
    End Property
    Public ReadOnly Property UsuarioDado As String
        Get
            Return _usuarioDado
        End Get
    End Property
    Public ReadOnly Property EmpresaDefecto As String
        Get
            ' The user's own default company wins. The "Empresa" configuration parameter is used
            ' only when that is empty.
            Dim s As String = Seguridad.Usuario.EmpresaDefecto
            If s = "" Then
                s = SL.Sistema.Archivo.Configuracion.LeerParametro("Empresa")
            End If
            Return s
        End Get
    End Property
    Public ReadOnly Property Perfil As String
        Get
            If Identificacion Is Nothing Then Return ""
            Return Identificacion.Perfil
        End Get
    End Property
    Public ReadOnly Property Autenticado As Boolean
        Get
            If Identificacion Is Nothing Then Return False
            Return Identificacion.Usuario.Autenticado
        End Get
    End Property
    Public ReadOnly Property Db As SW.__DB
        Get
            If _core Is Nothing Then Return Nothing
            Return _core.dbE
        End Get
    End Property
    Public ReadOnly Property DbComunes As SW.__DB
        Get
            If _core Is Nothing Then Return Nothing
            Return _core.dbComunes
        End Get
    End Property

    Dim _Empresa As __Empresa
    ''' <summary>
    ''' Created on first access and kept for the life of this instance.
    ''' </summary>
    Public ReadOnly Property Empresa As __Empresa
        Get
            If _Empresa Is Nothing Then _Empresa = New __Empresa
            Return _Empresa
        End Get
    End Property
    Dim _Seguridad As StrTrazabilidadConfiguracion.__Seguridad
    Public ReadOnly Property Seguridad As StrTrazabilidadConfiguracion.__Seguridad
        Get
            If _Seguridad Is Nothing Then _Seguridad = New StrTrazabilidadConfiguracion.__Seguridad
            Return _Seguridad
        End Get
    End Property

    Public ReadOnly Property EsUsuarioDado As Boolean
        Get
            If UsuarioDado <> "" Then Return True
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Built lazily from the core's connection. Desconectar clears it so it is rebuilt against the
    ''' next core.
    ''' </summary>
    Public ReadOnly Property Modulos As ClModulos
        Get
            If _Modulos Is Nothing Then _Modulos = New ClModulos(Core.Conexion)
            Return _Modulos
        End Get
    End Property

    Public ReadOnly Property Departamento As String
        Get
            Return _Departamento
        End Get
    End Property
    Public ReadOnly Property ProgramaExterno As Boolean
        Get
            Return _ProgramaExterno
        End Get
    End Property
    Public ReadOnly Property Eventos As __Eventos
        Get
            If Conexion Is Nothing Then Return Nothing
            Return Conexion.Eventos_P
        End Get
    End Property
    Public ReadOnly Property Log As DorraLor.__Log
        Get
            If Conexion Is Nothing Then Return Nothing
            Return Conexion.Log
        End Get
    End Property
    ''' <summary>
    ''' Default indexed property over _Conexiones. Valid indices are 0 to 20 once LeerConfiguracion
    ''' has run.
    ''' </summary>
    Default Public Property Conexiones(ByVal I As Integer) As EvdebexConexion
        Get
            Return _Conexiones(I)
        End Get
        Set(ByVal Value As EvdebexConexion)
            _Conexiones(I) = Value
        End Set
    End Property
    Public ReadOnly Property ConexionActual As Integer
        Get
            Return _ConexionActual
        End Get
    End Property
    ''' <summary>
    ''' Created lazily for the current core. Desconectar and ConectarEmpresa clear it so the next
    ''' access builds a new one.
    ''' </summary>
    Friend ReadOnly Property StrProduccion As StrProduccion.__StrProduccion
        Get
            If _StrProduccion Is Nothing Then _StrProduccion = New StrProduccion.__StrProduccion(Core)
            Return _StrProduccion
        End Get
    End Property
    ''' <summary>
    ''' After an exception the message is shown and the function falls through to its default return
    ''' value, False. That makes IniciarPrograma end the process.
    ''' </summary>
    Private Function LeerConfiguracion() As Boolean
        Try
            If _GrabarLog Then SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-Leyendo configuración", True)

            ' Any non-zero value turns ProgramaExterno on.
            _ProgramaExterno = SL.Sistema.Archivo.Configuracion.LeerParametro("ProgramaExterno").A_Integer
            If ProgramaExterno Then SW.Util.lanzarExcepcion = True

            Dim s As String = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlInstancia")
            ' Only the unsuffixed SqlInstancia key is required. The other 20 entries may stay
            ' empty.
            If s = "" Then
                MostrarError(New Exception("No se ha definido la configuración: SqlInstancia"))
                Return False
            Else
                ' ReDim with upper bound 20 gives 21 slots, indices 0 to 20.
                ReDim _Conexiones(20)
                For N As Integer = 0 To 20
                    Dim nS = N.ToString
                    ' Entry 0 reads keys with no suffix, such as "SqlInstancia", while entry 3
                    ' reads "SqlInstancia3". An entry whose instance or database is empty produces
                    ' an empty connection string later.
                    If N = 0 Then nS = ""
                    _Conexiones(N).Nombre = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlNombre" & nS)
                    _Conexiones(N).Instancia = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlInstancia" & nS)
                    _Conexiones(N).Usuario = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlUsuario" & nS)
                    _Conexiones(N).Password = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlPassword" & nS)
                    _Conexiones(N).BaseDatos = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlBBDD" & nS)
                    _Conexiones(N).SqlPartner = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlPartner" & nS)

                Next
                Return True
            End If
        Catch ex As Exception
            MostrarError(New Exception("Error en función: LeerConfiguracion()" & vbCrLf & ex.ToString))
        End Try
    End Function
    ''' <summary>
    ''' On OK the chosen index is written back through the ByRef argument. Cancel leaves it
    ''' untouched and returns False.
    ''' </summary>
    Public Function SeleccionarConexion(ByRef numeroConexion As Integer) As Boolean
        Try
            Dim fs As New FConexionSeleccionar
            If fs.ShowDialog() = Windows.Forms.DialogResult.OK Then
                numeroConexion = fs.z_Conexion
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cached objects are dropped first, then the connection, then the core, and finally the
    ''' session is replaced with an empty one.
    ''' </summary>
    Public Function Desconectar() As Boolean
        Try
            _Modulos = Nothing
            _StrProduccion = Nothing
            ' Conexion is read through the core's Auth, so this must run before _core is set to
            ' Nothing.
            If Not Conexion Is Nothing Then
                Core.Conexion.Desconectar()
            End If

            If Not _core Is Nothing Then
                Core.DesconectarSistema()
                _core = Nothing
            End If

            _Sesion = New StrT.Sesion

            _Conectado = False

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Public Function CadenaConexionSql() As String
        Return CadenaConexionSql(_ConexionActual)
    End Function
    Public Function CadenaConexionSql(numeroConexion As Integer) As String
        With _Conexiones(numeroConexion)
            Return __CadenaConexionSql(.Instancia, .BaseDatos, .Usuario, .Password, .SqlPartner)
        End With
    End Function
    ''' <summary>
    ''' An empty instance or database gives "". For example, server "SRV", database "DB1", no user
    ''' and partner "SRV2" give "database=DB1;server=SRV;Failover Partner=SRV2;Integrated
    ''' Security=SSPI;". With a user, the user and password replace SSPI.
    ''' </summary>
    Public Shared Function __CadenaConexionSql(instanciaSql As String, baseDatos As String, usuarioSql As String, passwordSql As String, Optional sqlPartner As String = "") As String
        If instanciaSql = "" Then Return ""
        If baseDatos = "" Then Return ""

        Dim partner As String = ""
        If sqlPartner <> "" Then partner = ";Failover Partner=" & sqlPartner

        If usuarioSql = "" Then
            Return "database=" & baseDatos & ";server=" & instanciaSql & partner & ";Integrated Security=SSPI;"
        Else
            Return "database=" & baseDatos & ";server=" & instanciaSql & partner & ";user=" & usuarioSql & ";password=" & passwordSql & ";"
        End If
    End Function

    Private Function DiccionarioSistema() As SW.__Diccionario
        ' The dictionary file is optional. When it is absent, Nothing is passed on to the system
        ' database.
        Dim archivo As String = My.Application.Info.DirectoryPath & "\Sistema.XmlDiccionario"
        If IO.File.Exists(archivo) Then
            Dim d As New SW.__Diccionario
            d.Leer(archivo)
            Return d
        Else
            Return Nothing
        End If
    End Function

    Private Function DimeConexion(Optional usuarioForzado As String = "", Optional numeroConexion As Integer = -1) As __Conexion
        Dim conexionSeleccionada As Integer
        Try
            ' -1 shows the selection dialog and recurses with the chosen index. Cancelling returns
            ' Nothing.
            If numeroConexion = -1 Then
                If SeleccionarConexion(conexionSeleccionada) Then
                    Return DimeConexion(usuarioForzado, conexionSeleccionada)
                End If
                Return Nothing
            End If

            Dim cadena As String = CadenaConexionSql(numeroConexion)
            If cadena = "" Then Throw New Exception("Cadena de conexión vacía. Cnx:" & numeroConexion)

            ' Set before connecting, so it holds the attempted number even when Conectar fails,
            ' and the error message below reports it.
            _ConexionActual = numeroConexion
            Dim dbSistema As New SW.__DB(SL.__DB.TiposConexion.SqlServer, cadena, _Conexiones(_ConexionActual).Nombre, DiccionarioSistema(), "", "", 45, "")
            If dbSistema.Conectar() Then
                Dim ident As __Identificacion
                ' The "{Preguntar}" marker is replaced by the user assigned to this machine. If
                ' none is found, the marker itself goes on to __IdentificacionStrTrazabilidad.
                If usuarioForzado = "{Preguntar}" Then
                    Dim sql As String = "SELECT Usuario FROM S_Puestos WHERE Equipo=" & dbSistema.SQL.PonComillas(My.Computer.Name)
                    Dim usuarioPuesto As String = dbSistema.DimeValorCampo(sql)
                    If Not String.IsNullOrWhiteSpace(usuarioPuesto) Then usuarioForzado = usuarioPuesto
                End If
                ident = CalriRia.__Core.__IdentificacionStrTrazabilidad(dbSistema, usuarioForzado)
                Return New __Conexion(Nothing, ident, dbSistema, Nothing, "G_Maestros", __Listados.__EstructuraListadosStrTrazabilidad(), "")
            End If

            ' Reached only when Conectar fails. The catch below shows the error and returns
            ' Nothing.
            Throw New Exception("Error conectando. Cnx:" & ConexionActual)
        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try
    End Function

    Private Function GeneraDelegados() As Boolean
        ' The DelegadosGenerados flag makes the assignments run once per core, even across
        ' repeated company connections.
        If _core.DelegadosGenerados = False Then
            _core.DelegadosGenerados = True


            _core.FuncionWinNuevoPedido = AddressOf StrT.Doc.Pedidos.PantallaNuevo
            _core.FuncionWinPantallaReagrupaciones = AddressOf StrT.Operaciones.Reagrupaciones.Iniciar
            _core.FuncionWinPantallaOperacionesLector = AddressOf _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector
            ' Reading the StrProduccion property here creates the instance if it does not exist
            ' yet.
            _core.FuncionWinPantallaPesajePalet = AddressOf StrProduccion.WinPantallaPesajePalets

        End If
        Return True

    End Function

    Friend Function ConectarEmpresa(Optional ByVal codigoEmpresa As String = "{EmpresaDefecto}") As Boolean
        If codigoEmpresa = "{EmpresaDefecto}" Then
            ' The default company is resolved only for connection 0. For any other connection, the
            ' "{EmpresaDefecto}" marker itself is passed on to Core.ConectarEmpresa.
            If _ConexionActual = 0 Then
                codigoEmpresa = EmpresaDefecto
                ' A missing default, or one the user cannot access, falls back to the selection
                ' dialog.
                If codigoEmpresa = "" OrElse Not _core.Sistema.Empresa.TieneAcceso(codigoEmpresa) Then
                    codigoEmpresa = "{SeleccionarEmpresa}"
                End If
            End If
        End If
        If codigoEmpresa = "{SeleccionarEmpresa}" Then codigoEmpresa = Me.Empresa.DimeEmpresa(FEmpresaSeleccionar.AccionesSeleccionEmpresa.CambioEmpresa, "Seleccione empresa")
        ' An empty code from the dialog aborts the connection.
        If codigoEmpresa = "" Then Return False

        If _GrabarLog Then SL.Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-Conectando empresa:" & codigoEmpresa, True)

        ' The previous company's lock timer is stopped before switching, so only one timer ever
        ' ticks.
        If Not _TimerBloqueoUsuario Is Nothing Then
            _TimerBloqueoUsuario.Enabled = False
            _TimerBloqueoUsuario = Nothing
        End If

        _StrProduccion = Nothing

        BorrarCache()

        ' Delegates, usage registration and company masters are set up only after the core has
        ' connected to the company.
        If Core.ConectarEmpresa(codigoEmpresa) Then
            GeneraDelegados()
            RegistroWeb()
            _Sesion.GeneraMaestrosEmpresa()
            Dim nsegBloqueo As Integer = _ST.Core.ParametroConfiguracion("BloqueoUsuarioSeg").A_Integer
            If nsegBloqueo > 0 Then
                _TimerBloqueoUsuario = New Windows.Forms.Timer
                ' The timer ticks at half the lock time. For example, 300 s gives 150 × 1000 =
                ' 150000 ms, so a lock happens after between 300 and about 450 s of inactivity.
                _TimerBloqueoUsuario.Interval = CInt(nsegBloqueo / 2) * 1000

                AddHandler _TimerBloqueoUsuario.Tick, AddressOf _TimerBloqueoUsuario_Tick
                _TimerBloqueoUsuario.Enabled = True
            End If
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Registers use only when an internet connection is detected. Exceptions are swallowed, and
    ''' without internet the function returns its default, False.
    ''' </summary>
    Private Function RegistroWeb() As Boolean
        Try
            Dim empresa As String = _core.Sistema.Empresa.Codigo
            If CalriRia.__Core.__HayConexionInternet Then
                Return StrL.Utils.RegistroUsoAplicacion("StrTraza", empresa, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            End If

        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' The timer is disabled while a tick runs, so a long authentication dialog cannot be
    ''' re-entered by further ticks.
    ''' </summary>
    Private Sub _TimerBloqueoUsuario_Tick(sender As Object, e As EventArgs)
        Try
            Try
                _TimerBloqueoUsuario.Enabled = False
                Dim MSegundos As Integer = SW.Sistema.SegundosInactividad

                If _ST Is Nothing OrElse _ST.Core Is Nothing Then Exit Sub
                Dim nsegBloqueo As Integer = _ST.Core.ParametroConfiguracion("BloqueoUsuarioSeg").A_Integer
                ' The inactivity count is compared directly against BloqueoUsuarioSeg, which is
                ' re-read on each tick, and an exceeded limit asks the current user to
                ' authenticate again.
                If MSegundos > nsegBloqueo Then
                    _core.Identificacion.WinAutenticar(Usuario)
                End If

            Catch ex As Exception

            End Try
        Finally
            ' The Finally block also runs after Exit Sub. It re-enables the timer unless
            ' ConectarEmpresa has cleared it.
            If _TimerBloqueoUsuario Is Nothing Then
            Else
                _TimerBloqueoUsuario.Enabled = True
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Clears the two cached article tables so data loaded for the previous company is not kept. It
    ''' always returns True.
    ''' </summary>
    Public Function BorrarCache() As Boolean

        StrT.Datos.Terceros.Articulos.z_DT_Articulos = Nothing

        StrT.Datos.Articulos.z_DT_Articulos = Nothing

        Return True
    End Function
End Class
End Namespace
