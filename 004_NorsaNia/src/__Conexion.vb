Imports System.Globalization

''' <summary>
''' The databases a program works with (principal, system, master and log), the signed-in
''' identification, and the framework masters that live in them: events, predefined SQL, dates,
''' change management, alternative codes, listings, tasks, workflows and the master log.
''' </summary>
Public Class __Conexion

    ''' <summary>
    ''' Databases of a connection. Names used by the programs for the same database share its value:
    ''' the company (principal) database, the system (common) database, the master database, and the
    ''' log database.
    ''' </summary>
    Public Enum BasesDeDatos
        Principal = 0
        Empresa = 0
        dbEmpresa = 0
        Actual = 0
        DB = 0
        Aplicacion = 0
        bdSQl = 0
        Sistema = 1
        DBS = 1
        Comunes = 1
        dbComunes = 1
        StrTrazabilidad = 1
        Trazabilidad = 1
        Superior = 1
        Auxiliar = 1
        Config = 1
        SqlServer = 1
        DBM = 2
        dbServidor = 2
        Logs = 3
    End Enum

    Private ReadOnly _dbs As New Dictionary(Of BasesDeDatos, SW.__DB)
    Private ReadOnly _identificacion As __Identificacion
    Private ReadOnly _tablaLogMaestros As String
    Private ReadOnly _estructuraListados As __Maestro.EstructuraDatosMaestros
    Private ReadOnly _idioma As String
    Private _log As DorraLor.__Log
    Private _listados As __Listados
    Private _eventos As New Dictionary(Of BasesDeDatos, __Eventos)
    Private _sqlPredefinidas As New Dictionary(Of BasesDeDatos, __Maestro)
    Private _fechas As __Fechas
    Private _gestionCambios As __Maestro
    Private _codigosAlternativos As __CodigosAlternativos
    Private _imagenes As SW.__Imagenes
    Private _wf As WorkflowManager
    Private _tareas As __Tarea

    Public Sub New(dbPrincipal As SW.__DB, Optional identificacion As __Identificacion = Nothing, Optional dbSistema As SW.__DB = Nothing, Optional dbMaestro As SW.__DB = Nothing,
                   Optional tablaLogMaestros As String = "", Optional estructuraListados As __Maestro.EstructuraDatosMaestros = Nothing, Optional idioma As String = "")
        _identificacion = identificacion
        If dbPrincipal IsNot Nothing Then _dbs(BasesDeDatos.Principal) = dbPrincipal
        If dbSistema IsNot Nothing Then _dbs(BasesDeDatos.Sistema) = dbSistema
        If dbMaestro IsNot Nothing Then _dbs(BasesDeDatos.DBM) = dbMaestro
        _tablaLogMaestros = If(tablaLogMaestros, "")
        _estructuraListados = estructuraListados
        If String.IsNullOrEmpty(idioma) Then idioma = CultureInfo.CurrentUICulture.TwoLetterISOLanguageName
        _idioma = idioma
    End Sub

    ''' <summary>
    ''' The database given for a slot. The system slot falls back to the principal one and the
    ''' principal to the system one, the master slot to the system one, and the log slot to the one
    ''' that holds the master log.
    ''' </summary>
    Public ReadOnly Property Db(Optional base As BasesDeDatos = BasesDeDatos.Principal) As SW.__DB
        Get
            If _dbs.ContainsKey(base) Then Return _dbs(base)
            Select Case base
                Case BasesDeDatos.Principal
                    If _dbs.ContainsKey(BasesDeDatos.Sistema) Then Return _dbs(BasesDeDatos.Sistema)
                Case BasesDeDatos.Sistema, BasesDeDatos.DBM, BasesDeDatos.Logs
                    If _dbs.ContainsKey(BasesDeDatos.Sistema) Then Return _dbs(BasesDeDatos.Sistema)
                    If _dbs.ContainsKey(BasesDeDatos.Principal) Then Return _dbs(BasesDeDatos.Principal)
            End Select
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property DbComunes As SW.__DB
        Get
            Return Db(BasesDeDatos.Comunes)
        End Get
    End Property

    ''' <summary>Puts a database in a slot (e.g. the company database once chosen) and connects it.</summary>
    Public Function Conectar(base As BasesDeDatos, db As SW.__DB) As Boolean
        If db Is Nothing Then Return Desconectar(base)
        _dbs(base) = db
        ResetearMaestros()
        Return db.Conectar()
    End Function

    ''' <summary>Connects every database of the connection. False when one fails.</summary>
    Public Function Conectar() As Boolean
        Dim ok As Boolean = True
        For Each d As SW.__DB In _dbs.Values
            If Not d.Conectar() Then ok = False
        Next
        Return ok AndAlso _dbs.Count > 0
    End Function

    Public Function Desconectar(base As BasesDeDatos) As Boolean
        _dbs.Remove(base)
        ResetearMaestros()
        Return True
    End Function

    Public Function Desconectar() As Boolean
        _dbs.Clear()
        ResetearMaestros()
        Return True
    End Function

    ''' <summary>The framework masters are bound to a database, so they are built again after a change.</summary>
    Private Sub ResetearMaestros()
        _log = Nothing
        _listados = Nothing
        _eventos.Clear()
        _sqlPredefinidas.Clear()
        _fechas = Nothing
        _gestionCambios = Nothing
        _codigosAlternativos = Nothing
        _wf = Nothing
        _tareas = Nothing
    End Sub

    Public ReadOnly Property Conectado As Boolean
        Get
            Return _dbs.Count > 0 AndAlso _dbs.Values.All(Function(d) d.Conexion IsNot Nothing AndAlso d.Conexion.State = ConnectionState.Open)
        End Get
    End Property

    Public ReadOnly Property TipoConexion(Optional base As BasesDeDatos = BasesDeDatos.Principal) As SL.__DB.TiposConexion
        Get
            Dim d As SW.__DB = Db(base)
            If d Is Nothing Then Return SL.__DB.TiposConexion.Ninguno
            Return d.TipoConexion
        End Get
    End Property

    Public ReadOnly Property NombreConexion(Optional base As BasesDeDatos = BasesDeDatos.Principal) As String
        Get
            Dim d As SW.__DB = Db(base)
            If d Is Nothing Then Return ""
            If d.CnxNombre <> "" Then Return d.CnxNombre
            Return d.Info.Database
        End Get
    End Property

    Public ReadOnly Property Identificacion As __Identificacion
        Get
            Return _identificacion
        End Get
    End Property

    ''' <summary>Two-letter language of the screens ("es", "en" ...).</summary>
    Public ReadOnly Property Idioma As String
        Get
            Return _idioma
        End Get
    End Property

    Public ReadOnly Property TablaLogMaestros As String
        Get
            Return _tablaLogMaestros
        End Get
    End Property

    ''' <summary>The log of changes to masters, in the table given at construction; Nothing when none was given.</summary>
    Public ReadOnly Property Log As DorraLor.__Log
        Get
            If _log Is Nothing AndAlso _tablaLogMaestros <> "" AndAlso Db(BasesDeDatos.Logs) IsNot Nothing Then
                _log = New DorraLor.__Log(Db(BasesDeDatos.Logs))
                _log.TablaLog = _tablaLogMaestros
            End If
            If _log IsNot Nothing AndAlso _identificacion IsNot Nothing Then _log.Usuario = _identificacion.Usuario.Codigo
            Return _log
        End Get
    End Property

    ''' <summary>The listings master described at construction; Nothing when none was given.</summary>
    Public ReadOnly Property Listados As __Listados
        Get
            If _listados Is Nothing AndAlso Not String.IsNullOrEmpty(_estructuraListados.Tabla) Then
                _listados = New __Listados(Me, _estructuraListados)
            End If
            Return _listados
        End Get
    End Property

    ''' <summary>Events of the principal database.</summary>
    Public ReadOnly Property Eventos_P As __Eventos
        Get
            Return Eventos(BasesDeDatos.Principal)
        End Get
    End Property

    Public ReadOnly Property Eventos(base As BasesDeDatos) As __Eventos
        Get
            If Db(base) Is Nothing Then Return Nothing
            If Not _eventos.ContainsKey(base) Then _eventos(base) = New __Eventos(Me, base)
            Return _eventos(base)
        End Get
    End Property

    ''' <summary>Predefined SQL statements of a database (UT_SqlPredefinidas).</summary>
    Public ReadOnly Property SqlPredefinidas(Optional base As BasesDeDatos = BasesDeDatos.Principal) As __Maestro
        Get
            If Not _sqlPredefinidas.ContainsKey(base) Then
                _sqlPredefinidas(base) = New __Maestro(Me, "SqlPredefinidas", __Maestro.Crear_DD("UT_SqlPredefinidas", "SQP", "IdSql", "", "Nombre", "UsuarioCrea", "FechaCrea",
                                                      "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "SQL predefinidas", 0, base)
            End If
            Return _sqlPredefinidas(base)
        End Get
    End Property

    ''' <summary>Dates of the calendar (holidays and working days) in UT_Fechas.</summary>
    Public ReadOnly Property Fechas As __Fechas
        Get
            If _fechas Is Nothing Then _fechas = New __Fechas(Me, BasesDeDatos.Sistema)
            Return _fechas
        End Get
    End Property

    ''' <summary>Change requests on records of any master (UT_GestionCambios).</summary>
    Public ReadOnly Property GestionCambios As __Maestro
        Get
            If _gestionCambios Is Nothing AndAlso Db(BasesDeDatos.Principal) IsNot Nothing Then
                _gestionCambios = New __Maestro(Me, "GestionCambios", __Maestro.Crear_DD("UT_GestionCambios", "GC", "IdCambio", "", "Asunto", "UsuarioCrea", "FechaCrea",
                                                "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Gestión de cambios", 0)
            End If
            Return _gestionCambios
        End Get
    End Property

    Public ReadOnly Property CodigosAlternativos As __CodigosAlternativos
        Get
            If _codigosAlternativos Is Nothing Then _codigosAlternativos = New __CodigosAlternativos(Me)
            Return _codigosAlternativos
        End Get
    End Property

    Public ReadOnly Property Imagenes As SW.__Imagenes
        Get
            If _imagenes Is Nothing Then _imagenes = New SW.__Imagenes
            Return _imagenes
        End Get
    End Property

    Public ReadOnly Property WF As WorkflowManager
        Get
            If _wf Is Nothing Then _wf = New WorkflowManager(Me)
            Return _wf
        End Get
    End Property

    Public ReadOnly Property Tareas_P As __Tarea
        Get
            If _tareas Is Nothing AndAlso Db(BasesDeDatos.Principal) IsNot Nothing Then _tareas = New __Tarea(Me)
            Return _tareas
        End Get
    End Property

    ''' <summary>The PIN store of the signed-in user, in the system database; Nothing without identification.</summary>
    Public Function Pin() As __PIN
        If _identificacion Is Nothing OrElse Db(BasesDeDatos.Sistema) Is Nothing Then Return Nothing
        Return New __PIN(Db(BasesDeDatos.Sistema), _identificacion.Usuario.Codigo)
    End Function

    ''' <summary>Shows the data dictionary of a database.</summary>
    Public Function WinPantallaDiccionario(Optional config As Object = Nothing, Optional base As BasesDeDatos = BasesDeDatos.Principal) As Boolean
        Dim d As SW.__DB = Db(base)
        If d Is Nothing Then
            SW.Util.DarMensaje("La base de datos no tiene diccionario")
            Return False
        End If
        ' Without a dictionary file the window shows the tables the database itself reports.
        Return SW.__Diccionario.__w_Mostrar(d.Diccionario, Nothing, d)
    End Function

    Private ReadOnly _maestros As New Dictionary(Of String, __Maestro)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>Every master built on the connection is kept by name, so workflows and events can reach it.</summary>
    Friend Sub RegistrarMaestro(m As __Maestro)
        _maestros(m.NombreMaestro) = m
    End Sub

    ''' <summary>The master built on the connection with that name; Nothing when none was.</summary>
    Public Function DimeMaestro(nombreMaestro As String) As __Maestro
        Dim m As __Maestro = Nothing
        _maestros.TryGetValue(nombreMaestro, m)
        Return m
    End Function

    ''' <summary>Checks (and creates where missing) the framework tables of the connection.</summary>
    Public Function ComprobarEstructura(Optional listaLog As ListBox = Nothing) As Boolean
        Dim ok As Boolean = True
        Dim p As SW.__DB = Db(BasesDeDatos.Principal)
        If p Is Nothing Then Return False
        If Not __EstructuraFramework.Comprobar(p, listaLog) Then ok = False
        If Not WorkflowManager.__ComprobarEstructura(p, listaLog) Then ok = False
        If Not __MailManager.__ComprobarEstructura(p, listaLog) Then ok = False
        If Not DorraLor.__Vinculos.ComprobarEstructura(p) Then ok = False
        If Log IsNot Nothing AndAlso Not Log.ComprobarEstructura() Then ok = False
        Return ok
    End Function

End Class
