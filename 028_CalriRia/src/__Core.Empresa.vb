' Builds the application's data dictionary and gives access to the company's master tables.
' CargarDiccionario reads a base XML dictionary from the application folder. It then layers on the
' company's complement files, which a common database lists in Orden sequence. The Empresa,
' Sistema and SGI properties create their objects on first read, passing this core so they can
' reach back into it. Inside __Empresa, each master-table property also builds its object once,
' from the core or only its connection, and then reuses it; a few take their table names from
' configuration with fallbacks. __Empresa also holds SQL helpers that return the first row or
' value, currency defaults, and three nested master classes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq.Expressions
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraExport.Helpers
Imports StrControles
Imports StrExtensiones.Extensiones
Imports StrLib.Extensiones
Imports NorsaNia
Imports SW
Partial Public Class __Core

    ''' <summary>
    ''' Returns the merged dictionary, or Nothing when anything throws, so callers must check for
    ''' Nothing. A missing base file is raised as an exception and therefore also ends in Nothing
    ''' after the error is shown. A missing complement file only shows a message and the loop goes
    ''' on, so the result can silently lack some complements.
    ''' </summary>
    Function CargarDiccionario(empresa As String) As SW.__Diccionario
        Try
            ' obtener la ruta del archivo de diccionario a cargar 
            Dim ruta As String
            ruta = My.Application.Info.DirectoryPath + "\Empresa.XmlDiccionario"   ' utilizar el guardado en el sistema de archivos

            ' The base file is a hard precondition: without it no complement is loaded, because
            ' the complements are imported into the object that the base file fills.
            If Not File.Exists(ruta) Then
                Throw New Exception("Archivo de diccionario no encontrado: " + ruta)
            End If

            ' cargar el archivo de diccionario
            Dim Diccionario As New SW.__Diccionario
            ' The base must be read before any complement is imported, so that each complement is
            ' applied on top of the base content rather than replaced by it.
            Diccionario.Leer(ruta)

            ' cargar el archivo de diccionario de cada empresa del maestro de empresas de las DB Comunes
            Dim sql = "SELECT Diccionario FROM D_Diccionarios"
            ' The company code is inserted into the SQL text through PonComillas; the query runs
            ' against dbComunes, the common database, not the company database.
            sql += " WHERE Empresa=" + dbComunes.SQL.PonComillas(empresa)
            ' Ordering by Orden fixes the sequence in which complements are imported, so a
            ' complement with a higher Orden is applied after the lower ones.
            sql += " ORDER BY Orden"
            Dim datos As DataTable = dbComunes.DataTable(sql)
            ' A query with no rows leaves the loop empty and the base dictionary is returned
            ' alone.
            If datos IsNot Nothing Then
                For Each rdatos As DataRow In datos.Rows()
                    ' The first column holds a file path, read as text; a DBNull value becomes an
                    ' empty string and then fails the File.Exists check below.
                    Dim ruta_dic As String = rdatos.Item(0).ToString
                    If File.Exists(ruta_dic) Then
                        Diccionario.ImportarComplemento(ruta_dic)
                    Else
                        ' Each missing complement pops up its own blocking message box and is
                        ' skipped; loading continues with the next row.
                        MsgBox("No existe el archivo de diccionario: " + ruta_dic)
                    End If
                Next
            End If

            Return Diccionario
        Catch ex As Exception
            ' Shows the exception with an empty extra text and turns the failure into a Nothing
            ' result instead of propagating it.
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Created on first read and kept in _v_Empresa, so every later read returns the same instance;
    ''' Me is passed so the company object can use this core's connection and configuration.
    ''' </summary>
    Public ReadOnly Property Empresa() As __Empresa
        Get
            If _v_Empresa Is Nothing Then
                _v_Empresa = New __Empresa(Me)
            End If
            Return _v_Empresa
        End Get
    End Property

    ''' <summary>
    ''' Same create-once pattern as Empresa, keeping the instance in _Sistema.
    ''' </summary>
    Public ReadOnly Property Sistema() As __Sistema
        Get
            If _Sistema Is Nothing Then
                _Sistema = New __Sistema(Me)
            End If
            Return _Sistema
        End Get
    End Property

    ''' <summary>
    ''' Same create-once pattern, keeping the instance in _SGI.
    ''' </summary>
    Public ReadOnly Property SGI() As __SGI
        Get
            If _SGI Is Nothing Then
                _SGI = New __SGI(Me)
            End If
            Return _SGI
        End Get
    End Property

    Partial Public Class __Empresa
        ''' <summary>
        ''' Each field backs one property below and stays Nothing until that property is first read.
        ''' The WithEvents fields can be named in Handles clauses of this partial class to receive
        ''' events of those objects.
        ''' </summary>
        Private _almacen As __Almacen
        Private _ArticulosCentro As __ArticulosCentro
        Private WithEvents _v_ArticulosTercero As __ArticulosTercero
        Private _ArtVariantes As __ArtVariantes
        Private _Centros As __Centros
        Private _centrosCoste As __CentrosCoste
        Private _tiposContrato As __TiposContrato
        Private _contratos As __Contratos
        Private _cuarteos As __Cuarteos
        Private _delegaciones As __Delegaciones
        Private _despieces As __Despieces
        Private _docs As __Docs
        Private _edi As __EDI
        Private _CanalesEnvioDoc As __CanalesEnvioDoc
        Private _envases As __Envases
        Private _liquidaciones As __Liquidaciones
        Private _marcas As __Marcas
        Private _operaciones As __Operaciones
        Private _personal As __Personal
        Private _rutas As __Rutas
        Private _vehiculos As __Vehiculos
        Private WithEvents _v_MatP As __MatP
        Private _Etiquetas As __Etiquetas
        Private WithEvents _v_MatV As __MatV
        Private _motivosDevolucion As __MotivosDevolucion
        Private _ProduccionElementos As __ProduccionElementos
        Private _contadores As __Contadores
        Private _ProduccionAgrupaciones As __ProduccionAgrupaciones
        Private _ProduccionTiposCaja As __ProduccionTiposCaja
        Private _ProduccionTiposPalet As __ProduccionTiposPalet
        Private _Tarifas As __Tarifas
        Private _Terceros As __Terceros
        Private _TiposTercero As __TiposTercero
        Private WithEvents _v_Ubicaciones As __Ubicaciones
        Private _unidades As __Unidades
        Private _visitas As __Visitas
        Private _paises As __Paises
        Private _provincias As __Provincias
        Private _siglas As __Siglas
        Private WithEvents _v_Clientes As __Clientes

        ''' <summary>
        ''' The core passed to the constructor; every property builds its object from it or from its
        ''' Conexion, so it must be set before any property is read.
        ''' </summary>
        Private _core As __Core

        Private WithEvents _v_Familias As __Familias
        Private WithEvents _vArticulos As __Articulos
        Private WithEvents _vArticulosClases As __ArticulosClases
        Private WithEvents _vArticulosTipos As __ArticulosTipos
        Private WithEvents _vArticulosTiposEscandallo As __ArticulosTiposEscandallo
        Private WithEvents _vArticulosSustitutivos As __ArticulosSustitutivos
        Private _Produccion As __Produccion
        Private WithEvents _v_ProduccionLineas As __ProduccionLineas
        Private WithEvents _v_ProduccionTurnos As __ProduccionTurnos
        Private WithEvents _v_ProduccionZonas As __ProduccionZonas
        Private _Formulas As __Formulas

        ''' <summary>
        ''' Built on first access with the core and reused afterwards; the remaining master
        ''' properties follow this same pattern.
        ''' </summary>
        Public ReadOnly Property Almacen() As __Almacen
            Get
                If _almacen Is Nothing Then
                    _almacen = New __Almacen(_core)
                End If
                Return _almacen
            End Get
        End Property

        Public ReadOnly Property ArticulosCentro() As __ArticulosCentro
            Get
                If _ArticulosCentro Is Nothing Then
                    _ArticulosCentro = New __ArticulosCentro(_core)
                End If
                Return _ArticulosCentro
            End Get
        End Property

        Public ReadOnly Property ArticulosTercero() As __ArticulosTercero
            Get
                If _v_ArticulosTercero Is Nothing Then
                    _v_ArticulosTercero = New __ArticulosTercero(_core)
                End If
                Return _v_ArticulosTercero
            End Get
        End Property

        Public ReadOnly Property ArtVariantes() As __ArtVariantes
            Get
                If _ArtVariantes Is Nothing Then
                    ' Unlike most siblings, this object receives only the core's connection, not
                    ' the core itself.
                    _ArtVariantes = New __ArtVariantes(_core.Conexion)
                End If
                Return _ArtVariantes
            End Get
        End Property

        Public ReadOnly Property Centros() As __Centros
            Get
                If _Centros Is Nothing Then
                    _Centros = New __Centros(_core)
                End If
                Return _Centros
            End Get
        End Property

        Public ReadOnly Property CentrosCoste() As __CentrosCoste
            Get
                If _centrosCoste Is Nothing Then
                    _centrosCoste = New __CentrosCoste(_core)
                End If
                Return _centrosCoste
            End Get
        End Property

        Public ReadOnly Property Contratos() As __Contratos
            Get
                If _contratos Is Nothing Then
                    _contratos = New __Contratos(_core)
                End If
                Return _contratos
            End Get
        End Property

        Public ReadOnly Property TiposContrato() As __TiposContrato
            Get
                If _tiposContrato Is Nothing Then
                    _tiposContrato = New __TiposContrato(_core.Conexion)
                End If
                Return _tiposContrato
            End Get
        End Property

        Public ReadOnly Property Cuarteos() As __Cuarteos
            Get
                If _cuarteos Is Nothing Then
                    _cuarteos = New __Cuarteos(_core)
                End If
                Return _cuarteos
            End Get
        End Property

        Public ReadOnly Property Delegaciones() As __Delegaciones
            Get
                If _delegaciones Is Nothing Then
                    _delegaciones = New __Delegaciones(_core)
                End If
                Return _delegaciones
            End Get
        End Property

        Public ReadOnly Property Despieces() As __Despieces
            Get
                If _despieces Is Nothing Then
                    _despieces = New __Despieces(_core)
                End If
                Return _despieces
            End Get
        End Property

        Public ReadOnly Property Docs() As __Docs
            Get
                If _docs Is Nothing Then
                    _docs = New __Docs(_core)
                End If
                Return _docs
            End Get
        End Property

        Public ReadOnly Property EDI() As __EDI
            Get
                If _edi Is Nothing Then
                    _edi = New __EDI(_core.Conexion)
                End If
                Return _edi
            End Get
        End Property

        Public ReadOnly Property CanalesEnvioDoc() As __CanalesEnvioDoc
            Get
                If _CanalesEnvioDoc Is Nothing Then
                    _CanalesEnvioDoc = New __CanalesEnvioDoc(_core)
                End If
                Return _CanalesEnvioDoc
            End Get
        End Property

        Public ReadOnly Property Envases() As __Envases
            Get
                If _envases Is Nothing Then
                    _envases = New __Envases(_core)
                End If
                Return _envases
            End Get
        End Property

        Public ReadOnly Property Liquidaciones() As __Liquidaciones
            Get
                If _liquidaciones Is Nothing Then
                    _liquidaciones = New __Liquidaciones(_core.Conexion)
                End If
                Return _liquidaciones
            End Get
        End Property

        Public ReadOnly Property Marcas() As __Marcas
            Get
                If _marcas Is Nothing Then
                    _marcas = New __Marcas(_core)
                End If
                Return _marcas
            End Get
        End Property

        Public ReadOnly Property Operaciones() As __Operaciones
            Get
                If _operaciones Is Nothing Then
                    _operaciones = New __Operaciones(_core)
                End If
                Return _operaciones
            End Get
        End Property

        Public ReadOnly Property Personal() As __Personal
            Get
                If _personal Is Nothing Then
                    _personal = New __Personal(_core)
                End If
                Return _personal
            End Get
        End Property

        Public ReadOnly Property Rutas() As __Rutas
            Get
                If _rutas Is Nothing Then
                    _rutas = New __Rutas(_core)
                End If
                Return _rutas
            End Get
        End Property

        Public ReadOnly Property Vehiculos() As __Vehiculos
            Get
                If _vehiculos Is Nothing Then
                    _vehiculos = New __Vehiculos(_core)
                End If
                Return _vehiculos
            End Get
        End Property

        Public ReadOnly Property MatP() As __MatP
            Get
                If _v_MatP Is Nothing Then
                    _v_MatP = New __MatP(_core)
                End If
                Return _v_MatP
            End Get
        End Property

        Public ReadOnly Property Etiquetas() As __Etiquetas
            Get
                If _Etiquetas Is Nothing Then
                    _Etiquetas = New __Etiquetas(_core)
                End If
                Return _Etiquetas
            End Get
        End Property

        Public ReadOnly Property MatV() As __MatV
            Get
                If _v_MatV Is Nothing Then
                    _v_MatV = New __MatV(_core)
                End If
                Return _v_MatV
            End Get
        End Property

        Public ReadOnly Property MotivosDevolucion() As __MotivosDevolucion
            Get
                If _motivosDevolucion Is Nothing Then
                    _motivosDevolucion = New __MotivosDevolucion(_core)
                End If
                Return _motivosDevolucion
            End Get
        End Property

        ''' <summary>
        ''' Chooses the elements table by name. With usarDatosProcesados True the result is always
        ''' "ElemProc". Otherwise it is the TablaId configuration parameter, and when that is empty
        ''' it is "ELEM_RECEPCION". For example, with TablaId unset, TablaElementos(False) returns
        ''' "ELEM_RECEPCION".
        ''' </summary>
        Function TablaElementos(Optional usarDatosProcesados As Boolean = False) As String
            If usarDatosProcesados Then
                Return "ElemProc"
            Else
                Dim tabla As String = _core.ParametroConfiguracion("TablaId")
                If tabla = "" Then tabla = "ELEM_RECEPCION"
                Return tabla
            End If
        End Function

        Public ReadOnly Property ProduccionElementos() As __ProduccionElementos
            Get
                If _ProduccionElementos Is Nothing Then
                    ' The table name is resolved only once, at creation; a later change of the
                    ' TablaId parameter does not reach the cached instance.
                    _ProduccionElementos = New __ProduccionElementos(_core, TablaElementos(False))
                End If
                Return _ProduccionElementos
            End Get
        End Property

        Public ReadOnly Property Contadores() As __Contadores
            Get
                If _contadores Is Nothing Then
                    _contadores = New __Contadores(_core)
                End If
                Return _contadores
            End Get
        End Property

        Public ReadOnly Property ProduccionAgrupaciones() As __ProduccionAgrupaciones
            Get
                If _ProduccionAgrupaciones Is Nothing Then
                    _ProduccionAgrupaciones = New __ProduccionAgrupaciones(_core)
                End If
                Return _ProduccionAgrupaciones
            End Get
        End Property

        Public ReadOnly Property ProduccionTiposCaja() As __ProduccionTiposCaja
            Get
                If _ProduccionTiposCaja Is Nothing Then
                    _ProduccionTiposCaja = New __ProduccionTiposCaja(_core.Conexion)
                End If
                Return _ProduccionTiposCaja
            End Get
        End Property

        Public ReadOnly Property ProduccionTiposPalet() As __ProduccionTiposPalet
            Get
                If _ProduccionTiposPalet Is Nothing Then
                    _ProduccionTiposPalet = New __ProduccionTiposPalet(_core.Conexion)
                End If
                Return _ProduccionTiposPalet
            End Get
        End Property

        Public ReadOnly Property Tarifas() As __Tarifas
            Get
                If _Tarifas Is Nothing Then
                    _Tarifas = New __Tarifas(_core)
                End If
                Return _Tarifas
            End Get
        End Property

        Public ReadOnly Property Terceros() As __Terceros
            Get
                If _Terceros Is Nothing Then
                    _Terceros = New __Terceros(_core)
                End If
                Return _Terceros
            End Get
        End Property

        Public ReadOnly Property TiposTercero() As __TiposTercero
            Get
                If _TiposTercero Is Nothing Then
                    _TiposTercero = New __TiposTercero(_core)
                End If
                Return _TiposTercero
            End Get
        End Property

        Public ReadOnly Property Ubicaciones() As __Ubicaciones
            Get
                If _v_Ubicaciones Is Nothing Then
                    _v_Ubicaciones = New __Ubicaciones(_core)
                End If
                Return _v_Ubicaciones
            End Get
        End Property

        Public ReadOnly Property Unidades() As __Unidades
            Get
                If _unidades Is Nothing Then
                    _unidades = New __Unidades(_core.Conexion)
                End If
                Return _unidades
            End Get
        End Property

        Public ReadOnly Property Visitas() As __Visitas
            Get
                If _visitas Is Nothing Then
                    ' No fallback here: the TablaVisitas parameter is passed as read, even when it
                    ' is empty.
                    Dim tabla As String = _core.ParametroConfiguracion("TablaVisitas")
                    _visitas = New __Visitas(_core.Conexion, tabla)
                End If
                Return _visitas
            End Get
        End Property

        Public ReadOnly Property Paises() As __Paises
            Get
                If _paises Is Nothing Then
                    ' Uses a fixed table name, "L_Paises", with no configuration lookup.
                    _paises = New __Paises(_core.Conexion, "L_Paises")
                End If
                Return _paises
            End Get
        End Property

        Public ReadOnly Property Provincias() As __Provincias
            Get
                If _provincias Is Nothing Then
                    ' Resolves the table in three steps: the TablaProvincias parameter; if empty,
                    ' the BaseDatosSistema parameter; if that is also empty, the common database's
                    ' name. For example, with both parameters empty and a common database named
                    ' Comunes, the table becomes "Comunes..L_Provincias", a SQL Server three-part
                    ' name with the default schema.
                    Dim tabla As String = _core.ParametroConfiguracion("TablaProvincias")
                    If tabla = "" Then
                        Dim baseDatos As String = _core.ParametroConfiguracion("BaseDatosSistema")
                        If baseDatos = "" Then baseDatos = _core.dbComunes.Info.Database
                        tabla = baseDatos + "..L_Provincias"
                    End If
                    _provincias = New __Provincias(_core.Conexion, tabla)
                End If
                Return _provincias
            End Get
        End Property

        Public ReadOnly Property Siglas() As __Siglas
            Get
                If _siglas Is Nothing Then
                    ' Same three-step resolution as Provincias, using TablaSiglas and ending in
                    ' "<database>..L_Siglas".
                    Dim tabla As String = _core.ParametroConfiguracion("TablaSiglas")
                    If tabla = "" Then
                        Dim baseDatos As String = _core.ParametroConfiguracion("BaseDatosSistema")
                        If baseDatos = "" Then baseDatos = _core.dbComunes.Info.Database
                        tabla = baseDatos + "..L_Siglas"
                    End If
                    _siglas = New __Siglas(_core.Conexion, tabla)
                End If
                Return _siglas
            End Get
        End Property

        Public ReadOnly Property Clientes() As __Clientes
            Get
                If _v_Clientes Is Nothing Then
                    _v_Clientes = New __Clientes(_core)
                End If
                Return _v_Clientes
            End Get
        End Property

        '=============================================
        Private _moneda As String
        Private _FormatoMoneda As String
        ''' <summary>
        ''' A fresh field is Nothing, which VB's string "=" treats as equal to "". So the first read
        ''' sets "EUR" and also the default currency format, and every later read returns "EUR".
        ''' </summary>
        Public ReadOnly Property Moneda() As String
            Get
                If _moneda = "" Then
                    _moneda = "EUR"
                    _FormatoMoneda = "#,###,###,##0.00"
                End If
                Return _moneda
            End Get
        End Property

        ''' <summary>
        ''' Works independently of Moneda: reading FormatoMoneda first still yields the default
        ''' format, which shows whole units with thousands separators and two decimals.
        ''' </summary>
        Public ReadOnly Property FormatoMoneda() As String
            Get
                If _FormatoMoneda = "" Then
                    _FormatoMoneda = "#,###,###,##0.00"
                End If
                Return _FormatoMoneda
            End Get
        End Property
        '==============================

        Public ReadOnly Property UsarPartesProduccion() As Boolean
            Get
                ' Read from configuration on every access, not cached, so a change in the
                ' UsarPartesProd parameter takes effect immediately.
                Return _core.ParametroConfiguracion("UsarPartesProd").A_Boolean
            End Get
        End Property

        Public ReadOnly Property CarpetaDocs() As String
            Get
                ' Not cached: each read checks the RutaVinculos parameter first and falls back to
                ' the core's RutaStrDocs parameter only when it is empty.
                Dim carpeta As String = SL.Sistema.Archivo.Configuracion.LeerParametro("RutaVinculos")
                If carpeta = "" Then carpeta = _core.ParametroConfiguracion("RutaStrDocs")
                Return carpeta
            End Get
        End Property

        Private WithEvents _PropiedadesControl As __PropiedadesControl
        ''' <summary>
        ''' Created only when the core already has a company database (dbE); until then this returns
        ''' Nothing and retries on the next read. The user code and profile are captured at
        ''' creation, so a later login change does not update the cached object.
        ''' </summary>
        Public ReadOnly Property PropiedadesControl() As __PropiedadesControl
            Get
                If _PropiedadesControl Is Nothing Then
                    If _core.dbE IsNot Nothing Then
                        _PropiedadesControl = New __PropiedadesControl(_core.Conexion, _core.Identificacion.Usuario.Codigo, _core.Conexion.Identificacion.Perfil,
                            "UT_PropiedadesControl", "CTR", "", "Nombre",
                            "UsuarioCrea", "FechaCrea",
                            "UsuarioAnulacion", "FechaAnulacion",
                            "UsuarioModifica", "FechaModifica",
                            "Observaciones", "Propiedades de controles")
                    End If
                End If
                Return _PropiedadesControl
            End Get
        End Property

        ''' <summary>
        ''' The core is stored before LeerTablas runs, so LeerTablas can already use _core.
        ''' </summary>
        Sub New(core_ As __Core)
            _core = core_
            LeerTablas()
        End Sub


        ''' <summary>
        ''' Concatenates the parts verbatim into a query and returns its row through the other
        ''' overload. For example, campos "NOMBRE", tabla "T", condicion "ID=5" and orden "NOMBRE"
        ''' give "SELECT NOMBRE FROM T WHERE ID=5 ORDER BY NOMBRE". Callers must quote values
        ''' themselves, and condicion must be a non-empty predicate because WHERE is always written.
        ''' </summary>
        Function Datarow(campos As String, tabla As String, condicion As String, Optional orden As String = "") As DataRow
            Dim sql As String = "SELECT " + campos + " FROM " + tabla + " WHERE " + condicion
            If orden <> "" Then
                sql += " ORDER BY " + orden
            End If
            Return Datarow(sql)
        End Function
        Function Datarow(ssql As String) As DataRow
            ' Runs against the company database dbE, not the common one, and returns whatever
            ' DimeDataRow yields for the query.
            Return _core.dbE.DimeDataRow(ssql)
        End Function


        ''' <summary>
        ''' Returns the first column of the row as text, or "" when there is no row. A missing row
        ''' and an empty or NULL value therefore look the same to the caller.
        ''' </summary>
        Function valorCampo(campo As String, tabla As String, condicion As String, Optional orden As String = "") As String

            Dim tr As DataRow = Datarow(campo, tabla, condicion, orden)
            If tr Is Nothing Then Return ""
            ' A DBNull value also becomes "" through ToString.
            Return tr.Item(0).ToString
        End Function

        ''' <summary>
        ''' Integer version of valorCampo: 0 when no row is found, otherwise the first column
        ''' converted by A_Integer. A missing row cannot be told apart from a stored zero.
        ''' </summary>
        Function valorCampo_int(campo As String, tabla As String, condicion As String, Optional orden As String = "") As Integer
            Dim tr As DataRow = Datarow(campo, tabla, condicion, orden)
            If tr Is Nothing Then Return 0
            Return tr.Item(0).ToString.A_Integer
        End Function

        ''' <summary>
        ''' Auto-properties with no default; each is Nothing until assigned.
        ''' </summary>
        Public Property TablaCentros As String
        Public Property TablaTerceros As String
        Public Property TablaPT As String

        ''' <summary>
        ''' The customer's own code, name, EAN and box units of an article, keyed by third party and
        ''' article (TB_DESCRIP_ARTICULOS), and the same per centre (TB_DESCRIP_ARTICULOS2).
        ''' </summary>
        Public Class __ArticulosTercero : Inherits NorsaNia.__Maestro
            Private _core As __Core
            Public Sub New(core_ As __Core)
                ' The master uses the composite key COD_TERCERO plus COD_ARTICULO with no separate
                ' id column. NOMBRE is the name field, OBSERVACION the notes field, and the
                ' standard create, modify and annul audit columns are included.
                MyBase.New(core_.Conexion, "ArticulosTercero", Crear_DD("TB_DESCRIP_ARTICULOS", "DA", "", "COD_TERCERO,COD_ARTICULO", "NOMBRE", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "OBSERVACION", True, 15), "Artículos de tercero", 300)
                _core = core_
            End Sub
        End Class

        Public Class __ArticulosCentro : Inherits NorsaNia.__Maestro
            Private _core As __Core
            Public Sub New(core_ As __Core)
                ' Same structure as __ArticulosTercero, but on TB_DESCRIP_ARTICULOS2, with
                ' COD_CENTRO added between third party and article in the key.
                MyBase.New(core_.Conexion, "ArticulosCentro", Crear_DD("TB_DESCRIP_ARTICULOS2", "DC", "", "COD_TERCERO,COD_CENTRO,COD_ARTICULO", "NOMBRE", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "OBSERVACION", True, 15), "Artículos de centro", 300)
                _core = core_
            End Sub
        End Class

        ''' <summary>
        ''' Variants of an article (TB_ART_VARIANTES), each valid between VigenteDesde and
        ''' VigenteHasta when those are given.
        ''' </summary>
        Public Class __ArtVariantes : Inherits NorsaNia.__Maestro
            Public Sub New(cnx As NorsaNia.__Conexion)
                ' Unlike the two classes above, rows are identified by the single column Id rather
                ' than by a composite key.
                MyBase.New(cnx, "ArtVariantes", Crear_DD("TB_ART_VARIANTES", "AV", "Id", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Variantes de artículo", 300)
            End Sub

            ''' <summary>
            ''' The Id of the variant picked among those of the article valid on fecha; 0 when there is
            ''' none or the choice is cancelled.
            ''' </summary>
            Public Function WinPantallaSeleccionarVariante(codArticulo As String, fecha As Date) As Integer
                Try
                    ' Annulled variants, those with FechaAnulacion set, are never offered.
                    Dim sql As String = "SELECT Id,Nombre FROM TB_ART_VARIANTES WHERE FechaAnulacion IS NULL"
                    sql &= " AND CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
                    ' Both bounds are inclusive, and a NULL bound is open. A variant whose
                    ' VigenteHasta equals fecha is still listed, and one with both dates NULL is
                    ' valid on any date.
                    sql &= " AND (VigenteDesde IS NULL OR VigenteDesde<=" & _DB.SQL.A_Fecha(fecha) & ")"
                    sql &= " AND (VigenteHasta IS NULL OR VigenteHasta>=" & _DB.SQL.A_Fecha(fecha) & ")"
                    sql &= " ORDER BY Id"
                    ' Opens a selection screen over the query rows, titled with the article code;
                    ' the choice comes back as a single text value.
                    Dim seleccion As String = _DB.WPantalla_Seleccion(sql, "Variante de " & codArticulo, "", "", False, 1)
                    ' The Id is taken from the returned text with VCad and the "~" separator and
                    ' converted by A_Integer.
                    Return SL.Datos.VCad(seleccion, "~").A_Integer
                Catch ex As Exception
                    ' An error shows a message and returns 0, the same value as no selection, so
                    ' callers cannot tell the two cases apart.
                    SW.Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function
        End Class
    End Class


End Class
