' Holds the state of one user session. It builds the company-level data objects, exposes them
' through read-only properties, and closes and reopens the user's session. The Friend accessors
' return Nothing until GeneraMaestrosEmpresa has run, and every object it builds shares the one
' connection taken from _ST.Core.Conexion. PantallaPreguntarUsuario saves the user's last state,
' closes the session through StrConf, authenticates again, then starts and logs a new core
' session. It ends the process if authentication fails or anything throws.
Option Explicit On
Imports System.Windows.Forms
Imports NorsaNia
Imports SW
Imports StrExtensiones
Imports StrTrazabilidad.Datos
Namespace StrTrazabilidad.StrT
Public Class Sesion
    Private _Fecha As Date
    ''' <summary>
    ''' Declared WithEvents so their events can be handled with Handles clauses. These fields are
    ''' assigned in GeneraMaestrosEmpresa.
    ''' </summary>
    Private WithEvents _TiposAuxiliar As __Maestro
    Private WithEvents _Domiciliaciones As __Domiciliaciones
    Private WithEvents _MatanzaRitos As __Maestro
    Private _CargaMaestros As __CargaDeMaestros
    Private WithEvents _PVPsCliente As __Maestro
    Private WithEvents _MRP As __MRP
    Private WithEvents _Almacen As Datos.__Almacen
    Private WithEvents _Produccion As Datos.__Produccion
    Private WithEvents _Matanza As __Matanza
    Private WithEvents _Depositos As __Depositos
    Private WithEvents _ContratosTarifa As __ContratosTarifa
    Private WithEvents _Expedientes As __Expedientes
    Private WithEvents _UtilidadProcesoArchivos As __UtilidadProcesoArchivos
    Private _PrinterSettings As Printing.PrinterSettings


    Public Property FichaUsuario() As ClFicha
    Public Property UltimoEstado_Accion() As String
    Public Property UltimoEstado_Variables() As String
    Public Property UltimoEstado_Form() As Form
    Public Property OmitirGrabarLog() As Boolean
    ''' <summary>
    ''' Shared, so it can be read without a Sesion instance. It returns Nothing while _ST.Core does
    ''' not exist, which PantallaPreguntarUsuario checks before restoring the user's state.
    ''' </summary>
    Friend Shared ReadOnly Property Db() As __DB
        Get
            If _ST.Core Is Nothing Then Return Nothing
            Return _ST.Core.dbE
        End Get
    End Property
    ''' <summary>
    ''' Cached value: 0 means not loaded yet, and a negative value means the delay is off.
    ''' </summary>
    Private _milisegundosTextchanged As Integer
    Public ReadOnly Property MilisegundosTextchanged() As Integer
        Get
            ' A negative cached value is reported as 0 and never reloaded.
            If _milisegundosTextchanged < 0 Then Return 0
            ' Loaded once on first use. If the parameter is missing or 0, then s becomes 700, that
            ' value is stored, and later reads return 700 without asking the core again. A
            ' negative parameter is stored as is, so the line above returns 0 from then on.
            If _milisegundosTextchanged = 0 Then
                Dim s As Integer = _ST.Core.ParametroConfiguracion("MilisegTextChanged").A_Integer
                If s = 0 Then s = 700
                _milisegundosTextchanged = s
            End If
            Return _milisegundosTextchanged
        End Get
    End Property

    Friend ReadOnly Property MRP() As __MRP
        Get
            Return _MRP
        End Get
    End Property
    Friend ReadOnly Property Depositos() As __Depositos
        Get
            Return _Depositos
        End Get
    End Property
    Friend ReadOnly Property ContratosTarifa() As __ContratosTarifa
        Get
            Return _ContratosTarifa
        End Get

    End Property
    Friend ReadOnly Property Expedientes() As __Expedientes
        Get
            Return _Expedientes
        End Get

    End Property

    Friend ReadOnly Property Domiciliaciones() As __Domiciliaciones
        Get
            Return _Domiciliaciones
        End Get
    End Property
    Friend ReadOnly Property Matanza() As __Matanza
        Get
            Return _Matanza
        End Get

    End Property
    Friend ReadOnly Property TiposAuxiliar() As __Maestro
        Get
            Return _TiposAuxiliar
        End Get
    End Property
    Friend ReadOnly Property CargaMaestros() As __CargaDeMaestros
        Get
            Return _CargaMaestros
        End Get
    End Property
    Friend ReadOnly Property UtilidadProcesoArchivos() As __UtilidadProcesoArchivos
        Get
            Return _UtilidadProcesoArchivos
        End Get
    End Property
    Friend ReadOnly Property MatanzaRitos() As __Maestro
        Get
            Return _MatanzaRitos
        End Get
    End Property
    Friend ReadOnly Property Produccion() As Datos.__Produccion
        Get
            Return _Produccion
        End Get
    End Property
    Friend ReadOnly Property Almacen() As Datos.__Almacen
        Get
            Return _Almacen
        End Get
    End Property
    Friend ReadOnly Property PVPsCliente() As __Maestro
        Get
            Return _PVPsCliente
        End Get
    End Property
    Protected Friend ReadOnly Property PrinterSettings() As Printing.PrinterSettings
        Get
            Return _PrinterSettings
        End Get
    End Property

    Friend ReadOnly Property DiccionarioEmpresa() As __Diccionario
        Get
            Return Db.Diccionario
        End Get
    End Property

    Public Property StrConf As StrTrazabilidadConfiguracion

    ''' <summary>
    ''' Each call creates a new FEdRegistro, passes it the shared Db, and returns whatever that form
    ''' reports.
    ''' </summary>
    Public Function NuevoRegistro(SSQL As String, Optional Titulo As String = "") As Boolean
        Return New FEdRegistro().NuevoRegistro(Db, SSQL, Titulo, Nothing)
    End Function
    Public Function EditarRegistro_(SSQL As String, Optional Titulo As String = "") As Boolean
        Return New FEdRegistro().EditarRegistro(Db, SSQL, Titulo, Nothing)
    End Function
    ''' <summary>
    ''' Needs StrConf to be set first. Otherwise the call throws before it can return True.
    ''' </summary>
    Public Function CerrarSesion() As Boolean
        StrConf.SesionFinalizar()
        Return True
    End Function
    Public Function PantallaPreguntarUsuario(EntrarDirecto As Boolean) As Boolean
        Try
            ' Saved before CerrarSesion so the outgoing user's state is stored while that session
            ' is still open.
            _ST.Seguridad.Usuario.GuardarUltimoEstado()
            ' Kept so the code can tell afterwards whether a different user signed in.
            Dim UsuarioAnterior As String = _ST.Usuario
            CerrarSesion()
            ' If authentication fails, End stops the whole application at once instead of
            ' returning False.
            If _ST.Core.Identificacion.WinAutenticar(_ST.Usuario, "") Then  'Inicio de sesión
                _ST.Core.SesionIniciar()
                ' A logging failure is shown to the user but does not stop the sign-in.
                Try
                    _ST.Log.Registrar("SESION", "", "INICIAR", _ST.Usuario, My.Application.Info.Version.ToString & " - " & Format(IO.File.GetLastWriteTime(Application.ExecutablePath), "d"))
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
                _ST.Core.IniciarParametros = True
                ' The saved state is restored only when a database is available and the user has
                ' changed. Signing in again as the same user leaves the current screen as it is.
                If Not Db Is Nothing AndAlso _ST.Usuario <> UsuarioAnterior Then
                    _ST.Seguridad.Usuario.AplicarUltimoEstado()
                End If
                Return True
            Else
                End
            End If
        Catch ex As Exception
            ' Any unexpected error is shown and then the application terminates.
            MostrarError(ex, "")
            End

        End Try
    End Function

    Public Function GeneraMaestrosEmpresa() As Boolean
        Try
            Dim conn As NorsaNia.__Conexion = _ST.Core.Conexion
            ' Each maestro gets a name, a column definition from __Maestro.Crear_DD, a title, 300
            ' and the company database. The three maestros differ in table, prefix, key and
            ' description columns, and the final Crear_DD number.
            _MatanzaRitos = New __Maestro(conn, "MatanzaRitos", __Maestro.Crear_DD("MV_Ritos", "MVR", "", "Rito", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 12), "", 300, __Conexion.BasesDeDatos.Empresa)
            _PVPsCliente = New __Maestro(conn, "PVPsCliente", __Maestro.Crear_DD("TB_PRECIOS_CLIENTE", "PVPC", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "PVPs de cliente", 300, __Conexion.BasesDeDatos.Empresa)
            _UtilidadProcesoArchivos = New __UtilidadProcesoArchivos(conn)
            _Matanza = New __Matanza(conn)
            _Almacen = New Datos.__Almacen(conn)
            _Produccion = New Datos.__Produccion(conn)
            _TiposAuxiliar = New __Maestro(conn, "TiposAuxiliar", __Maestro.Crear_DD("TB_ART_TIPOS_AUX", "AX", "", "TipoAux", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 10), "", 300, __Conexion.BasesDeDatos.Empresa)
            _CargaMaestros = New __CargaDeMaestros(conn)
            _MRP = New __MRP(conn)
            ' Uses the company collections from _ST.Core.Empresa, so those must already be loaded
            ' when this runs.
            _Depositos = New __Depositos(conn, _ST.Core.Empresa.Clientes, _ST.Core.Empresa.TiposTercero, _ST.Core.Empresa.Centros, _ST.Core.Empresa.Articulos)
            _Expedientes = New __Expedientes(conn)
            _ContratosTarifa = New __ContratosTarifa(conn)
            _Domiciliaciones = New __Domiciliaciones(conn)
            ' FichaUsuario is replaced only when the parameter is non-empty. Otherwise it keeps
            ' any earlier value.
            Dim FichaStr As String = _ST.Core.ParametroConfiguracion("FichaUsuario")
            If FichaStr <> "" Then
                FichaUsuario = New ClFicha(_ST.Core.Conexion, FichaStr)
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public ReadOnly Property sFecha() As String
        Get
            ' Formats the core's date, not the _Fecha field set in the constructor.
            Return Format(_ST.Core.Fecha, "d")
        End Get
    End Property
    Public Sub New()
        Try
            ' Format yields a string that is converted back to Date, so _Fecha holds today at
            ' midnight. If that conversion fails, the application ends.
            _Fecha = Format(Now, "d")
        Catch ex As Exception
            MostrarError(ex, "")
            End
        End Try
    End Sub


End Class
End Namespace
