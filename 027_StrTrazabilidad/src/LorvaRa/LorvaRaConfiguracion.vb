Imports CalriRia.ModGlobal
Imports SW.Util

Namespace LorvaRa
''' <summary>
''' Instance members load the menu design at construction and serve record editing, company lookup
''' and session closing, while the Shared members do the schema checks, seeding and lookups without
''' needing an instance; the nested __Seguridad class groups the user and profile helpers.
''' </summary>
Public Class StrTrazabilidadConfiguracion
#Region " Constructor"

    Public Property Nombre As String



    ''' <summary>
    ''' Stays Nothing when Menus.xml is absent next to the executable, because CargarStrMenus only
    ''' creates it inside its File.Exists branch; code reading it must allow for Nothing.
    ''' </summary>
    Friend StrMenus As StrMenuDesign.ClStrMenuDesign

    ''' <summary>
    ''' Loading the menus here means a missing or unreadable Menus.xml never makes construction
    ''' fail: CargarStrMenus catches its own exceptions and the constructor discards its Boolean
    ''' result.
    ''' </summary>
    Public Sub New()
        CargarStrMenus()
    End Sub

    ''' <summary>
    ''' Returns the result of ClStrMenuDesign.LeerArchivo when Menus.xml exists, and the default
    ''' False when it does not or when an exception is caught and shown by MostrarError; if
    ''' LeerArchivo throws, StrMenus already holds the new object.
    ''' </summary>
    Private Function CargarStrMenus() As Boolean
        Try
            Dim Archivo As String
            ' The path is built from the application's install directory, so the result does not
            ' depend on the process's current working directory.
            Archivo = My.Application.Info.DirectoryPath & "\Menus.xml"

            If System.IO.File.Exists(Archivo) Then
                StrMenus = New StrMenuDesign.ClStrMenuDesign
                ' Assigning to the function name sets the return value, and Exit Function leaves
                ' with it before the end of the Try block.
                CargarStrMenus = StrMenus.LeerArchivo(Archivo)
                Exit Function
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
#End Region

#Region " Metodos"

    ''' <summary>
    ''' Opens FEdicion modally on the common database with the given title, name, field list, table
    ''' and uniqueness condition, and returns True only when the dialog closes with OK; Cancel or
    ''' any other result leaves the default False.
    ''' </summary>
    Public Function EditarRegistro(titulo As String, nombre As String, campos As String, tabla As String, condicionUnica As String) As Boolean
        Dim Frm As New DorraLor.FEdicion(_ST.Core.dbComunes, titulo, nombre, campos, tabla, condicionUnica)
        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            EditarRegistro = True
        Else
        End If
    End Function

    ''' <summary>
    ''' Takes the common database from cnx and writes progress to FF's ListaLog and ListaLogResumen;
    ''' FF is passed ByRef but never reassigned here. False comes from a missing or unconnectable
    ''' common database or from the outer Catch; a failed common schema check only adds a log line
    ''' and the method still reaches Return True.
    ''' </summary>
    Public Shared Function __ComprobarEstructura(cnx As NorsaNia.__Conexion, ByRef FF As FComprobarBBDD) As Boolean
        ' Comprobar estructura de las BBDD
        ' Devuelve true si ha ido bien
        Try
            Dim dbC = cnx.DbComunes
            ' OrElse short-circuits, so Conectar is never called on a Nothing database; this early
            ' exit writes nothing to either log list.
            If dbC Is Nothing OrElse dbC.Conectar = False Then Return False
            ' Comprobar la estructura
            Dim Estructura As New SL.__Estructura
            ' The connection type comes from _ST.Core.dbComunes, while the database name and the
            ' final check use dbC from cnx; every IncrementarCampos call below passes this T.
            Dim T = _ST.Core.dbComunes.TipoConexion
            Dim dbo As String = ""
            ' dbo starts empty, so the first test always holds and the schema name becomes "dbo"
            ' only for SQL Server; other connection types pass an empty schema to every
            ' IncrementarTablas call.
            If dbo = "" AndAlso T = SL.__DB.TiposConexion.SQLSERVER Then dbo = "dbo"
            ' The database name, not a connection, is what each IncrementarTablas call receives;
            ' the connection itself first reaches the schema code in
            ' Estructura.ComprobarEstructura, after all tables are declared.
            Dim BaseDatos As String = dbC.Info.Database

            DarMensaje("Sistema: " & BaseDatos)
            ' IncrementarTablas takes the database, schema, table name and a comma-separated key
            ' list, and returns a handle; each IncrementarCampos call on that handle declares one
            ' column with the connection type, name, SQL type, numeric size arguments and optional
            ' flags, and the shorter calls rely on the method's optional defaults.
            Dim E = Estructura.IncrementarTablas(BaseDatos, dbo, "T_Modulos", "IdModulo")
            E.IncrementarCampos(T, "IdModulo", "INT", 0, 0, 0, True, "", True, True)
            E.IncrementarCampos(T, "Modulo", "VARCHAR", 25, 0, 0, False, "", False, False, True)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 60, 0, 0, False)
            E.IncrementarCampos(T, "CodigoActivacion", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Activado", "BIT", 0, 0, 0, False)

            ' The same audit group of creation, cancellation and modification user and date
            ' columns, plus an Observacion or Observaciones text, recurs in most tables below,
            ' usually with 20-character user columns.
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            ' E is cleared between tables and then reassigned by the next IncrementarTablas, so
            ' each group of column calls must follow the call whose handle it uses; a column call
            ' placed after a clearing and before the next table would run on Nothing and fall into
            ' the outer Catch.
            E = Nothing

            ' Keyed by Id with the same argument pattern as IdModulo in T_Modulos, holding
            ' Version, Fecha and Equipo.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "T_Version", "Id")
            E.IncrementarCampos(T, "Id", "INT", 0, 0, 0, True, "", True, True)
            E.IncrementarCampos(T, "Version", "VARCHAR", 30, 0, 0)
            E.IncrementarCampos(T, "Fecha", "DATETIME")
            E.IncrementarCampos(T, "Equipo", "VARCHAR", 100, 0, 0)

            E = Nothing

            ' Currency table keyed by a five-character code, the same width as MonedaDefecto in
            ' T_Empresas and Moneda in L_Paises and T_MonedasCambio.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "T_Monedas", "Moneda")
            E.IncrementarCampos(T, "Moneda", "VARCHAR", 5, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Abreviatura", "VARCHAR", 5, 0, 0, False)
            E.IncrementarCampos(T, "CodigoIso", "VARCHAR", 3, 0, 0, False)
            E.IncrementarCampos(T, "CodigoIsoAlfa", "VARCHAR", 3, 0, 0, False)
            E.IncrementarCampos(T, "FormatoImportes", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FormatoPrecios", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "CambioPts", "float", 0, 0, 0, False)
            E.IncrementarCampos(T, "CambioEur", "float", 0, 0, 0, False)
            E.IncrementarCampos(T, "FechaCambio", "Datetime", 0, 0, 0, False)
            E.IncrementarCampos(T, "Genero", "VARCHAR", 1, 0, 0, False)
            E.IncrementarCampos(T, "ParteEnteraSingular", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "ParteEnteraPlural", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "ParteDecimalSingular", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "ParteDecimalPlural", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing
            ' The key list "Moneda,FechaCambio" names two columns, and both are declared with the
            ' flag pattern the single key columns use, so a currency can hold one exchange-rate
            ' row per change date.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "T_MonedasCambio", "Moneda,FechaCambio")
            E.IncrementarCampos(T, "Moneda", "VARCHAR", 5, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "FechaCambio", "Datetime", 0, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "CambioPts", "float", 0, 0, 0, False)
            E.IncrementarCampos(T, "CambioEur", "float", 0, 0, 0, False)
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0, False)

            E = Nothing

            ' Company registry: NoComprobarEstructura decides which companies the loop below
            ' checks, and Nombre, Conexion, Servidor, BaseDatos, Usuario and Password are the six
            ' columns __DimeDatos reads by position to return or build a company connection
            ' string.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "T_Empresas", "Empresa")
            E.IncrementarCampos(T, "Empresa", "VARCHAR", 20, 0, 0, True, "", True)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Orden", "INT")
            E.IncrementarCampos(T, "Conexion", "VARCHAR", 250, 0, 0)
            E.IncrementarCampos(T, "Servidor", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "BaseDatos", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "Password", "VARCHAR", 20, 0, 0)
            ' Read through NULLIF(NoComprobarEstructura,0) IS NULL further down, so NULL and 0
            ' both mean the company is checked and only a set flag excludes it.
            E.IncrementarCampos(T, "NoComprobarEstructura", "BIT")

            E.IncrementarCampos(T, "Alias", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Siglas", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "RazonSocial", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "SiglaF", "VARCHAR", 2, 0, 0)
            E.IncrementarCampos(T, "DireccionF", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "Direccion2F", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "CodPostalF", "VARCHAR", 15, 0, 0)
            E.IncrementarCampos(T, "PoblacionF", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "CodProvinciaF", "VARCHAR", 4, 0, 0)
            E.IncrementarCampos(T, "CodPaisF", "VARCHAR", 4, 0, 0)
            E.IncrementarCampos(T, "Nif", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "ContactoF", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "TelefonoF", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FaxF", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "EmailF", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "wwwF", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "TelF", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "MovilF", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "RegMercantilF", "VARCHAR", 120, 0, 0)
            E.IncrementarCampos(T, "Ean", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "RegSanitario", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "DelegacionDefecto", "VARCHAR", 3, 0, 0)
            E.IncrementarCampos(T, "MonedaDefecto", "VARCHAR", 5, 0, 0)
            E.IncrementarCampos(T, "FormatoPeso", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "BaseDatosBak", "VARCHAR", 20, 0, 0)

            E.IncrementarCampos(T, "TipoProDefecto", "VARCHAR", 2, 0, 0)
            E.IncrementarCampos(T, "TipoCliDefecto", "VARCHAR", 2, 0, 0)

            E.IncrementarCampos(T, "BaseDatosNexus", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "EmpresaNexus", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "ConexionNexus", "VARCHAR", 250, 0, 0)
            E.IncrementarCampos(T, "TipoContableNexus", "VARCHAR", 3, 0, 0)
            E.IncrementarCampos(T, "CampoTipoContableCliNexus", "VARCHAR", 25, 0, 0)
            E.IncrementarCampos(T, "CampoTipoContableProNexus", "VARCHAR", 25, 0, 0)

            E.IncrementarCampos(T, "Observacion", "TEXT")

            E.IncrementarCampos(T, "ColorFondo", "INT")
            E.IncrementarCampos(T, "ImagenFondo", "VARCHAR", 255, 0, 0)
            E.IncrementarCampos(T, "ImagenLogo", "VARCHAR", 255, 0, 0)
            E.IncrementarCampos(T, "ImagenSello", "VARCHAR", 255, 0, 0)

            E.IncrementarCampos(T, "TarifaCompra", "VARCHAR", 12, 0, 0)
            E.IncrementarCampos(T, "TarifaVenta", "VARCHAR", 12, 0, 0)
            E.IncrementarCampos(T, "TarifaCFecha", "VARCHAR", 3, 0, 0)
            E.IncrementarCampos(T, "TarifaVFecha", "VARCHAR", 3, 0, 0)
            E.IncrementarCampos(T, "FormaPagoCompra", "VARCHAR", 12, 0, 0)
            E.IncrementarCampos(T, "FormaPagoVenta", "VARCHAR", 12, 0, 0)
            E.IncrementarCampos(T, "TipoIvaCompra", "VARCHAR", 8, 0, 0)
            E.IncrementarCampos(T, "TipoIvaVenta", "VARCHAR", 8, 0, 0)
            E.IncrementarCampos(T, "RegIvaCompra", "VARCHAR", 8, 0, 0)
            E.IncrementarCampos(T, "RegIvaVenta", "VARCHAR", 8, 0, 0)

            E.IncrementarCampos(T, "FechaMaxima", "DATETIME", 0, 0, 0, False)
            E.IncrementarCampos(T, "FechaMinima", "DATETIME", 0, 0, 0, False)
            E.IncrementarCampos(T, "DiasFechaMaxima", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "DiasFechaMinima", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Traspasos", "BIT", 0, 0, 0, False)

            E = Nothing

            ' G_Maestros is declared again, column for column, in every company database by
            ' __ComprobarEstructuraHija, so a change here leaves the two copies different unless
            ' it is repeated there.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "G_Maestros", "Maestro")
            E.IncrementarCampos(T, "Maestro", "VARCHAR", 30, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Sistema", "BIT", 0, 0, 0, False)

            E.IncrementarCampos(T, "Crear", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Anular", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Activar", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Borrar", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Actualizar", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Total", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Frecuencia", "FLOAT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Ultimo", "Datetime", 0, 0, 0, False)

            E = Nothing

            'Departamentos
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "S_Departamentos", "Departamento")
            ' Departments keyed by a 20-character code, the width of Departamento in S_Usuarios.
            E.IncrementarCampos(T, "Departamento", "VARCHAR", 20, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Responsable", "VARCHAR", 20, 0, 0, False)

            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Seguridad
            '==========
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "S_Usuarios", "Usuario")
            ' S_Usuarios supplies the columns the __Usuario helpers read by name: Descripcion,
            ' EmpresaDefecto, AccesoSeguridad, UltimoEstado, Password and Perfil; renaming any of
            ' them breaks the string-built queries in that class.
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Password", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "Perfil", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Mostrar", "BIT", 0, 0, 0, False)
            E.IncrementarCampos(T, "EmpresaDefecto", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "AccesoSeguridad", "BIT", 0, 0, 0, False)
            ' TEXT because GuardarUltimoEstado stores several CRLF-separated key=value lines here,
            ' the last one holding the form state as XML, which AplicarUltimoEstado parses back.
            E.IncrementarCampos(T, "UltimoEstado", "TEXT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Pin", "VARCHAR", 8, 0, 0, False)
            E.IncrementarCampos(T, "Departamento", "VARCHAR", 20, 0, 0, False)

            E.IncrementarCampos(T, "UsuarioWindows", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "EMail", "VARCHAR", 80, 0, 0)
            E.IncrementarCampos(T, "EMailSmtpServidor", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "EMailSmtpPuerto", "INT")
            E.IncrementarCampos(T, "EMailSmtpSSL", "BIT")
            E.IncrementarCampos(T, "EMailSmtpUsuario", "VARCHAR", 80, 0, 0)
            E.IncrementarCampos(T, "EMailSmtpPassword", "VARCHAR", 30, 0, 0)

            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' The two-column key Usuario,Empresa allows one Perfil per user and company pair.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "S_Acceso", "Usuario,Empresa")
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Empresa", "VARCHAR", 20, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Perfil", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Session rows: SesionFinalizar stamps Hasta, computes Duracion_s from Desde and
            ' Hasta, and fills Empresa when still NULL, each time selecting the row by Id.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "S_Sesiones", "Id")
            E.IncrementarCampos(T, "Id", "INT", 0, 0, 0, True, "", True, True)
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "Empresa", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "Perfil", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "Equipo", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Puesto", "VARCHAR", 3, 0, 0)
            E.IncrementarCampos(T, "Desde", "DATETIME")
            E.IncrementarCampos(T, "Hasta", "DATETIME")
            ' Filled with DATEDIFF(s,Desde,Hasta) by SesionFinalizar; when Desde is NULL that
            ' result, and so this column, stays NULL.
            E.IncrementarCampos(T, "Duracion_s", "INT")
            E.IncrementarCampos(T, "Desde_SQL", "DATETIME") ' informacion de la BD

            E = Nothing

            'Perfiles
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "S_Perfiles", "Perfil")
            ' One BIT column per permission follows; the string AccesoSeguridad passes to
            ' TienePermisos is the same text as the Adm_Acceso_Usuarios column declared below.
            E.IncrementarCampos(T, "Perfil", "VARCHAR", 20, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E.IncrementarCampos(T, "Acceso_Datos_Basicos", "BIT")
            E.IncrementarCampos(T, "Acceso_Matanza", "BIT")
            E.IncrementarCampos(T, "Acceso_Compras", "BIT")
            E.IncrementarCampos(T, "Acceso_Transformacion", "BIT")
            E.IncrementarCampos(T, "Acceso_Ventas", "BIT")
            E.IncrementarCampos(T, "Acceso_Admin", "BIT")
            E.IncrementarCampos(T, "Acceso_Terceros", "BIT")
            E.IncrementarCampos(T, "Acceso_Articulos", "BIT")
            E.IncrementarCampos(T, "Acceso_Tarifas", "BIT")
            E.IncrementarCampos(T, "Acceso_Pesaje", "BIT")
            E.IncrementarCampos(T, "Acceso_TPV", "BIT")

            E.IncrementarCampos(T, "Acceso_Productividad", "BIT")
            E.IncrementarCampos(T, "Acceso_Recepcion", "BIT")
            E.IncrementarCampos(T, "Acceso_Expediciones", "BIT")
            E.IncrementarCampos(T, "Acceso_Almacen", "BIT")

            E.IncrementarCampos(T, "Alm_Ubicacion", "BIT")
            E.IncrementarCampos(T, "Desp_ET", "BIT")
            E.IncrementarCampos(T, "Desp_PZ", "BIT")
            E.IncrementarCampos(T, "Desp_PT", "BIT")
            E.IncrementarCampos(T, "CYE_ET", "BIT")
            E.IncrementarCampos(T, "CYE_Barquetas", "BIT")
            E.IncrementarCampos(T, "CYE_Encajado", "BIT")

            ' This name is what AccesoSeguridad hands to _ST.Core.Permisos.TienePermisos as the
            ' last way to grant user administration.
            E.IncrementarCampos(T, "Adm_Acceso_Usuarios", "BIT")
            E.IncrementarCampos(T, "Adm_Acceso_Empresa", "BIT")

            E.IncrementarCampos(T, "Acceso_Matanza_Vacuno", "BIT")
            E.IncrementarCampos(T, "Matanza_V_Admin", "BIT")
            E.IncrementarCampos(T, "Matanza_V_Liq", "BIT")
            E.IncrementarCampos(T, "Matanza_V_Analisis", "BIT")
            E.IncrementarCampos(T, "Matanza_V_Partidas", "BIT")
            E.IncrementarCampos(T, "Matanza_V_Romaneos", "BIT")
            E.IncrementarCampos(T, "Matanza_V_Op_Orden", "BIT")
            E.IncrementarCampos(T, "Matanza_V_Op_Clasificacion", "BIT")

            E.IncrementarCampos(T, "Acceso_Matanza_Porcino", "BIT")
            E.IncrementarCampos(T, "Matanza_P_Planificacion", "BIT")
            E.IncrementarCampos(T, "Matanza_P_Registro", "BIT")
            E.IncrementarCampos(T, "Matanza_P_Clasificacion", "BIT")
            E.IncrementarCampos(T, "Matanza_P_Liquidaciones", "BIT")

            E.IncrementarCampos(T, "Etiquetas", "BIT")

            E.IncrementarCampos(T, "Articulos_Nuevo", "BIT")
            E.IncrementarCampos(T, "Articulos_Editar", "BIT")
            E.IncrementarCampos(T, "Articulos_Borrar", "BIT")
            E.IncrementarCampos(T, "Articulos_Despiece", "BIT")

            E.IncrementarCampos(T, "Terceros_Nuevo", "BIT")
            E.IncrementarCampos(T, "Terceros_Editar", "BIT")
            E.IncrementarCampos(T, "Terceros_Borrar", "BIT")

            E.IncrementarCampos(T, "Tarifas_Nuevo", "BIT")
            E.IncrementarCampos(T, "Tarifas_Editar", "BIT")
            E.IncrementarCampos(T, "Tarifas_Borrar", "BIT")

            E.IncrementarCampos(T, "OfeC_Lista", "BIT")
            E.IncrementarCampos(T, "OfeC_Nuevo", "BIT")
            E.IncrementarCampos(T, "OfeC_Editar", "BIT")
            E.IncrementarCampos(T, "OfeC_Borrar", "BIT")
            E.IncrementarCampos(T, "OfeV_Lista", "BIT")
            E.IncrementarCampos(T, "OfeV_Nuevo", "BIT")
            E.IncrementarCampos(T, "OfeV_Editar", "BIT")
            E.IncrementarCampos(T, "OfeV_Borrar", "BIT")

            E.IncrementarCampos(T, "PedC_Lista", "BIT")
            E.IncrementarCampos(T, "PedC_Nuevo", "BIT")
            E.IncrementarCampos(T, "PedC_Editar", "BIT")
            E.IncrementarCampos(T, "PedC_Borrar", "BIT")
            E.IncrementarCampos(T, "PedV_Lista", "BIT")
            E.IncrementarCampos(T, "PedV_Nuevo", "BIT")
            E.IncrementarCampos(T, "PedV_Editar", "BIT")
            E.IncrementarCampos(T, "PedV_Borrar", "BIT")

            E.IncrementarCampos(T, "AlbC_Lista", "BIT")
            E.IncrementarCampos(T, "AlbC_Nuevo", "BIT")
            E.IncrementarCampos(T, "AlbC_Editar", "BIT")
            E.IncrementarCampos(T, "AlbC_Borrar", "BIT")
            E.IncrementarCampos(T, "AlbV_Lista", "BIT")
            E.IncrementarCampos(T, "AlbV_Nuevo", "BIT")
            E.IncrementarCampos(T, "AlbV_Editar", "BIT")
            E.IncrementarCampos(T, "AlbV_Borrar", "BIT")

            E.IncrementarCampos(T, "FraC_Lista", "BIT")
            E.IncrementarCampos(T, "FraC_Nueva", "BIT")
            E.IncrementarCampos(T, "FraC_Editar", "BIT")
            E.IncrementarCampos(T, "FraC_Borrar", "BIT")
            E.IncrementarCampos(T, "FraC_Exportar", "BIT")
            E.IncrementarCampos(T, "FraV_Lista", "BIT")
            E.IncrementarCampos(T, "FraV_Nueva", "BIT")
            E.IncrementarCampos(T, "FraV_Editar", "BIT")
            E.IncrementarCampos(T, "FraV_Borrar", "BIT")
            E.IncrementarCampos(T, "FraV_Exportar", "BIT")

            E.IncrementarCampos(T, "Acceso_Nexus", "BIT")
            E.IncrementarCampos(T, "Nexus_Cartera_C", "BIT")
            E.IncrementarCampos(T, "Nexus_Cartera_V", "BIT")
            E.IncrementarCampos(T, "Nexus_FraC", "BIT")
            E.IncrementarCampos(T, "Nexus_FraV", "BIT")

            E.IncrementarCampos(T, "Acceso_Deposito", "BIT")
            E.IncrementarCampos(T, "Deposito_Consultas", "BIT")
            E.IncrementarCampos(T, "Deposito_Entradas", "BIT")
            E.IncrementarCampos(T, "Deposito_Salidas", "BIT")
            E.IncrementarCampos(T, "Deposito_Facturacion", "BIT")


            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Workstations keyed by a three-character Puesto code, the same width used for Puesto
            ' in S_Sesiones and S_PuntosRed.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "S_Puestos", "Puesto")
            E.IncrementarCampos(T, "Puesto", "VARCHAR", 3, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "Equipo", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "IP", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "UsuarioWindows", "VARCHAR", 30, 0, 0, False)
            E.IncrementarCampos(T, "SistemaOperativo", "VARCHAR", 30, 0, 0, False)
            E.IncrementarCampos(T, "Marca", "VARCHAR", 30, 0, 0, False)
            E.IncrementarCampos(T, "Modelo", "VARCHAR", 30, 0, 0, False)
            E.IncrementarCampos(T, "NumeroSerie", "VARCHAR", 30, 0, 0, False)
            E.IncrementarCampos(T, "FechaCompra", "DATETIME", 0, 0, 0, False)
            E.IncrementarCampos(T, "PrecioCompra", "FLOAT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Observacion", "TEXT")
            E.IncrementarCampos(T, "UbicacionesAdmitidas", "VARCHAR", 30, 0, 0, False)

            E.IncrementarCampos(T, "Proceso", "VARCHAR", 15, 0, 0, False)
            E.IncrementarCampos(T, "VncPassword", "VARCHAR", 15, 0, 0, False)


            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Keyed by Codigo; Usuario and Puesto have the widths of the S_Usuarios and S_Puestos
            ' keys.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "S_PuntosRed", "Codigo")
            E.IncrementarCampos(T, "Codigo", "VARCHAR", 12, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Regleta", "VARCHAR", 12, 0, 0, False)
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "Puesto", "VARCHAR", 3, 0, 0, False)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E = Nothing

            ' L_Zonas through L_Provincias declare location lookups; Zona here has the
            ' two-character width later used for Zona in L_Provincias.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Zonas", "Zona")
            E.IncrementarCampos(T, "Zona", "VARCHAR", 2, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)

            E = Nothing

            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Siglas", "Sigla")
            E.IncrementarCampos(T, "Sigla", "VARCHAR", 4, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E = Nothing

            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Festivos", "IdFestivo")
            E.IncrementarCampos(T, "IdFestivo", "INT", 0, 0, 0, True, "", True, True, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)

            ' Fecha is DATE, with no time part, unlike the DATETIME audit columns; Comunidad has
            ' the eight-character width of the L_Comunidades key.
            E.IncrementarCampos(T, "Fecha", "DATE", 0, 0, 0, False, "", False)
            E.IncrementarCampos(T, "Comunidad", "VARCHAR", 8, 0, 0)
            E.IncrementarCampos(T, "Nacional", "BIT")
            E.IncrementarCampos(T, "Repetir", "BIT")


            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E.IncrementarCampos(T, "Observaciones", "TEXT")

            E = Nothing

            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Comunidades", "Comunidad")
            E.IncrementarCampos(T, "Comunidad", "VARCHAR", 8, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Pais", "VARCHAR", 4, 0, 0, False)
            E.IncrementarCampos(T, "Simogan", "VARCHAR", 2, 0, 0, False)
            E.IncrementarCampos(T, "CodPaisOrigen", "VARCHAR", 3, 0, 0, False)

            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Keyed by Localidad; Pais and Provincia have the four-character widths of the
            ' L_Paises and L_Provincias keys.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Localidades", "Localidad")
            E.IncrementarCampos(T, "Localidad", "VARCHAR", 15, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Poblacion", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "CodPostal", "VARCHAR", 15, 0, 0, False)
            E.IncrementarCampos(T, "Pais", "VARCHAR", 4, 0, 0, False)
            E.IncrementarCampos(T, "Provincia", "VARCHAR", 4, 0, 0, False)
            E.IncrementarCampos(T, "km", "DECIMAL", 9, 4, 0, False)

            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Idiomas", "Idioma")
            E.IncrementarCampos(T, "Idioma", "VARCHAR", 8, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")


            E = Nothing

            ' Keyed by a four-character Pais code, with BIT flags for origin, rearing, slaughter
            ' and cutting countries and a set of translated names.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Paises", "Pais")
            E.IncrementarCampos(T, "Pais", "VARCHAR", 4, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Moneda", "VARCHAR", 5, 0, 0, False)
            E.IncrementarCampos(T, "CodIsoAlfa", "VARCHAR", 5, 0, 0, False)
            E.IncrementarCampos(T, "CodIsoNum", "VARCHAR", 5, 0, 0, False)
            E.IncrementarCampos(T, "CodAduana", "VARCHAR", 6, 0, 0, False)

            E.IncrementarCampos(T, "PaisOrigen", "BIT", 0, 0, 0, False)
            E.IncrementarCampos(T, "PaisCrianza", "BIT", 0, 0, 0, False)
            E.IncrementarCampos(T, "PaisMatanza", "BIT", 0, 0, 0, False)
            E.IncrementarCampos(T, "PaisDespiece", "BIT", 0, 0, 0, False)

            E.IncrementarCampos(T, "Prefijo", "VARCHAR", 6, 0, 0, False)
            E.IncrementarCampos(T, "CodPaisOrigen", "VARCHAR", 3, 0, 0, False)
            E.IncrementarCampos(T, "PrefijoNif", "VARCHAR", 6, 0, 0, False)

            E.IncrementarCampos(T, "Ingles", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Frances", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Portugues", "VARCHAR", 50, 0, 0, False)

            E.IncrementarCampos(T, "Aleman", "VARCHAR", 50, 0, 0, False)

            ' NVARCHAR stores Unicode text, which Russian and Chinese names need; the other
            ' translated names are VARCHAR.
            E.IncrementarCampos(T, "Ruso", "NVARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Chino", "NVARCHAR", 50, 0, 0, False)


            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")

            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")

            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Keyed by Pais and Provincia together, so the same Provincia code can repeat under
            ' different countries.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "L_Provincias", "Pais,Provincia")
            E.IncrementarCampos(T, "Pais", "VARCHAR", 4, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Provincia", "VARCHAR", 4, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Nombre2", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Comunidad", "VARCHAR", 8, 0, 0, False)
            E.IncrementarCampos(T, "CodAlfa", "VARCHAR", 2, 0, 0, False)
            E.IncrementarCampos(T, "CodPostal", "VARCHAR", 2, 0, 0, False)
            E.IncrementarCampos(T, "Prefijo", "VARCHAR", 3, 0, 0, False)
            E.IncrementarCampos(T, "Zona", "VARCHAR", 2, 0, 0, False)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' VAT types keyed by an eight-character TIPIVA code, the width also used by
            ' TipoIvaCompra and TipoIvaVenta in T_Empresas and by the old and new codes in
            ' D_CORRESP_IVA.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_TIPOS_IVA", "TIPIVA")
            E.IncrementarCampos(T, "TIPIVA", "VARCHAR", 8, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "DESCRIPCION", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "TIPO", "VARCHAR", 1, 0, 0, False)
            E.IncrementarCampos(T, "P_IVA", "DECIMAL", 0, 9, 4, False)
            E.IncrementarCampos(T, "P_RE", "DECIMAL", 0, 9, 4, False)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Numeric Id with the same flag pattern as other auto-numbered Id columns; each row
            ' pairs an old and a new TIPIVA code with FECHA_CAMBIO.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_CORRESP_IVA", "ID")
            E.IncrementarCampos(T, "ID", "INT", 0, 0, 0, True, "", True, True)
            E.IncrementarCampos(T, "FECHA_CAMBIO", "DATETIME")
            E.IncrementarCampos(T, "TIPIVA_NUEVO", "VARCHAR", 8, 0, 0)
            E.IncrementarCampos(T, "TIPIVA_VIEJO", "VARCHAR", 8, 0, 0)

            E = Nothing

            ' Operation types keyed by TIPOP, with BIT flags LLEVA_IVA, LLEVA_RE, IVAIMP and
            ' IVAINTRA and three one-character CLAVE_ columns.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_TIPOS_OPERACION", "TIPOP")
            E.IncrementarCampos(T, "TIPOP", "VARCHAR", 8, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "DESCRIPCION", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "R_S", "VARCHAR", 1, 0, 0, False)
            E.IncrementarCampos(T, "LLEVA_IVA", "BIT")
            E.IncrementarCampos(T, "LLEVA_RE", "BIT")
            E.IncrementarCampos(T, "IVAIMP", "BIT")
            E.IncrementarCampos(T, "IVAINTRA", "BIT")
            E.IncrementarCampos(T, "OBSERVACION", "TEXT")
            E.IncrementarCampos(T, "CLAVE_347", "VARCHAR", 1, 0, 0)
            E.IncrementarCampos(T, "CLAVE_349", "VARCHAR", 1, 0, 0)
            E.IncrementarCampos(T, "CLAVE_340", "VARCHAR", 1, 0, 0)

            E = Nothing

            ' TipoFra is a single character; the audit user columns here are 12 characters wide
            ' rather than 20.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_Tipos_Factura", "TipoFra")
            E.IncrementarCampos(T, "TipoFra", "VARCHAR", 1, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Compra", "BIT")
            E.IncrementarCampos(T, "Venta", "BIT")
            E.IncrementarCampos(T, "Orden", "INT")
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 12, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 12, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 12, 0, 0)
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' D_IrpfTipos, D_IrpfClaves and D_IrpfSubClaves follow; both Id keys below use True,
            ' "", True, False, False instead of the True, "", True, True pattern of the
            ' auto-numbered Id columns.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_IrpfTipos", "TipoIrpf")
            E.IncrementarCampos(T, "TipoIrpf", "VARCHAR", 3, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_IrpfClaves", "Id")
            E.IncrementarCampos(T, "Id", "INT", 0, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Codigo", "VARCHAR", 1, 0, 0)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 250, 0, 0)
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_IrpfSubClaves", "Id")
            E.IncrementarCampos(T, "Id", "INT", 0, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Codigo", "VARCHAR", 2, 0, 0)
            E.IncrementarCampos(T, "Descripcion", "VARCHAR", 250, 0, 0)
            ' INT like the Id of D_IrpfClaves, to which subkey rows point by value.
            E.IncrementarCampos(T, "Id_ClaveIrpf", "INT")
            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "Observacion", "TEXT")

            E = Nothing

            ' Help entries read back by __DefinirAyuda ordered by Menu and Orden; those two
            ' columns also pass True in the seventh position even though the key list names only
            ' Id.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_Ayuda", "Id")
            E.IncrementarCampos(T, "Id", "INT", 0, 0, 0, True, "", True, True)
            E.IncrementarCampos(T, "Menu", "VARCHAR", 30, 0, 0, True)
            E.IncrementarCampos(T, "Orden", "INT", 0, 0, 0, True)
            E.IncrementarCampos(T, "Titulo", "VARCHAR", 100, 0, 0)
            E.IncrementarCampos(T, "Archivo", "VARCHAR", 200, 0, 0)

            E = Nothing

            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_Bancos", "Codigo")
            E.IncrementarCampos(T, "Codigo", "VARCHAR", 4, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Swift", "VARCHAR", 11, 0, 0, False)

            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")
            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")
            E.IncrementarCampos(T, "Observaciones", "TEXT")

            E = Nothing
            ' Keyed by a ten-character Codigo; ISql and Formatos are TEXT, and Usuario and Perfil
            ' have the widths of the S_Usuarios and S_Perfiles keys.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_Listados", "Codigo")
            E.IncrementarCampos(T, "Codigo", "VARCHAR", 10, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Tipo", "VARCHAR", 10, 0, 0, False)
            E.IncrementarCampos(T, "Usuario", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "Perfil", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "NuevaPantalla", "BIT")
            E.IncrementarCampos(T, "TablaDinamica", "BIT")
            E.IncrementarCampos(T, "ISql", "TEXT")
            E.IncrementarCampos(T, "Formatos", "TEXT")

            E.IncrementarCampos(T, "Orden", "INT", 0, 0, 0, False)

            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")

            E.IncrementarCampos(T, "Observaciones", "TEXT")

            E = Nothing

            ' Keyed by an auto-numbered Id; Filtro is TEXT and Tabla holds up to 30 characters.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_Filtros", "Id")
            E.IncrementarCampos(T, "Id", "INT", 0, 0, 0, True, "", True, True)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Tabla", "VARCHAR", 30, 0, 0)
            E.IncrementarCampos(T, "Filtro", "TEXT", 0, 0, 0)
            E.IncrementarCampos(T, "Orden", "INT", 0, 0, 0)
            E = Nothing


            ' Keyed by an auto-numbered Id; Empresa has the 20-character width of the T_Empresas
            ' key.
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "D_Diccionarios", "Id")
            E.IncrementarCampos(T, "Id", "INT", 0, 0, 0, True, "", True, True)
            E.IncrementarCampos(T, "Empresa", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "Diccionario", "VARCHAR", 255, 0, 0)
            E.IncrementarCampos(T, "Orden", "INT", 0, 0, 0)
            E = Nothing

            ' Fichas
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "UT_Fichas", "Ficha", "")
            ' The IncrementarTablas call for UT_Fichas passes a fifth, empty argument that the
            ' other tables omit.
            E.IncrementarCampos(T, "Ficha", "VARCHAR", 20, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Tipo", "VARCHAR", 20, 0, 0)
            E.IncrementarCampos(T, "Tama_Ancho", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Tama_Alto", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Posicion_X", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Posicion_Y", "VARCHAR", 50, 0, 0)
            E.IncrementarCampos(T, "Anchor", "INT")

            E.IncrementarCampos(T, "UsuarioCrea", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaCrea", "DATETIME")
            E.IncrementarCampos(T, "UsuarioModifica", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaModifica", "DATETIME")

            E.IncrementarCampos(T, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False)
            E.IncrementarCampos(T, "FechaAnulacion", "DATETIME")

            E.IncrementarCampos(T, "Observaciones", "TEXT")

            E = Nothing

            ' UT FichasLin
            E = Estructura.IncrementarTablas(BaseDatos, dbo, "UT_FichasLin", "Ficha,Linea")
            ' Keyed by Ficha and Linea; Ficha has the 20-character width of the UT_Fichas key.
            E.IncrementarCampos(T, "Ficha", "VARCHAR", 20, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Linea", "INT", 0, 0, 0, True, "", True, False, False)
            E.IncrementarCampos(T, "Orden", "INT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Grupo", "VARCHAR", 50, 0, 0, False)

            E.IncrementarCampos(T, "Nombre", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Titulo", "VARCHAR", 50, 0, 0, False)
            E.IncrementarCampos(T, "Control", "VARCHAR", 25, 0, 0, False)
            E.IncrementarCampos(T, "Valor", "TEXT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Enabled", "BIT", 0, 0, 0, False)
            E.IncrementarCampos(T, "Observaciones", "TEXT", 0, 0, 0, False)

            E = Nothing

            ' The array starts with one empty entry and whatever it holds after
            ' ComprobarEstructura is appended to ListaLog; when the check fails only a fixed error
            ' line is logged instead.
            Dim Lineas As String() = New String() {""}
            If Estructura.ComprobarEstructura(dbC, Lineas) Then
                SW.Form.Control.List.AgregarLineas(FF.ListaLog, Lineas)
            Else
                FF.ListaLog.Items.Add("ERROR Comprobando la estructura de la base principal")
            End If
            ' The log database structure is checked only when _ST.Log is set, and no log line
            ' records whether it ran.
            If _ST.Log IsNot Nothing Then _ST.Log.ComprobarEstructura()

            ' Its own Try means a failure checking the connection structure is shown but does not
            ' stop the summary line, the company loop or the seeding.
            Try
                'Conexion
                _ST.Core.Conexion.ComprobarEstructura(FF.ListaLog)
            Catch ex As Exception
                MostrarError(ex)
            End Try
            ' Added whether or not the main check succeeded; Refresh repaints the list during the
            ' long run.
            FF.ListaLogResumen.Items.Add("Base de datos de configuración general comprobada")
            FF.ListaLogResumen.Refresh()

            Dim SQL As String

            SQL = "SELECT Empresa FROM T_Empresas"
            ' NULLIF turns 0 into NULL: a NULL flag stays NULL and the company is checked, 0
            ' becomes NULL and is checked, 1 stays 1 and the company is skipped.
            SQL = SQL & " WHERE NULLIF(NoComprobarEstructura,0) IS NULL"
            SQL = SQL & " ORDER BY Empresa"
            ' Queried on dbC; Nothing or zero rows skip the loop and the method goes straight to
            ' seeding the common data.
            Dim dt = dbC.DataTable(SQL)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Else
                ' hay empresas
                For Each Rw As DataRow In dt.Rows
                    ' Only the first column, the company code, is used, as text for DarMensaje,
                    ' both log lines and __ComprobarEstructuraHija.
                    Dim c = Rw.Item(0).ToString
                    DarMensaje("Empresa: " & c)
                    FF.ListaLog.Items.Add("")
                    FF.ListaLog.Items.Add("Empresa:" & c)
                    FF.ListaLog.Refresh()
                    ' The result is ignored, so a company that fails to resolve, connect or check
                    ' only affects its own log lines and the loop moves on to the next code.
                    __ComprobarEstructuraHija(cnx, c, FF)
                Next
            End If

            ' Runs after all companies; its result is ignored and its own Catch keeps exceptions
            ' from reaching here, so Return True follows.
            __ComprobarDatosMinimosComunes(dbC)


            ' Reached even when the common schema check failed, since that only adds a log line;
            ' False comes only from the early exit or the outer Catch, where the function ends
            ' without a Return and yields the default.
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


#Region " Datos Mínimos"

    ''' <summary>
    ''' Company seeding: when TiposRegistros.xml exists beside the executable and P_TiposRegistros
    ''' in db has no rows, the whole file is imported; an existing row or a missing file leaves the
    ''' database unchanged, and True is returned in both cases.
    ''' </summary>
    Friend Shared Function __ComprobarDatosMinimosEmpresa(db As SW.__DB) As Boolean
        Try
            Dim file As String = My.Application.Info.DirectoryPath & "\TiposRegistros.xml"
            If System.IO.File.Exists(file) Then
                ' ver si ya se han cargado previamente
                Dim i As Integer = StrExtensiones.Extensiones.A_Integer(db.DimeValorCampo("SELECT count(*) FROM P_TiposRegistros"))
                ' The import runs only on a count of zero, so after the first import later runs
                ' see rows and skip it.
                If i = 0 Then
                    StrT.Datos.ImportarArchivoXml(db, file)
                End If

            End If

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Each reference file is imported only when it exists and the matching collection under
    ''' _ST.Core.Sistema reports zero records; files are tested independently, a missing file just
    ''' skips its step, and an exception ends the remaining steps with the default False.
    ''' </summary>
    Public Shared Function __ComprobarDatosMinimosComunes(dbC As SW.__DB) As Boolean
        Try

            Dim file As String = My.Application.Info.DirectoryPath & "\Comunidades.xml"

            file = My.Application.Info.DirectoryPath & "\TiposOperacion.xml"
            If System.IO.File.Exists(file) Then
                If _ST.Core.Sistema.TiposOperacion.NumeroRegistros = 0 Then
                    StrT.Datos.ImportarArchivoXml(dbC, file)
                End If
            End If

            file = My.Application.Info.DirectoryPath & "\TiposFactura.xml"
            If System.IO.File.Exists(file) Then
                If _ST.Core.Sistema.TiposFactura.NumeroRegistros = 0 Then
                    StrT.Datos.ImportarArchivoXml(dbC, file)
                End If
            End If

            file = My.Application.Info.DirectoryPath & "\TiposIva.xml"
            If System.IO.File.Exists(file) Then
                If _ST.Core.Sistema.TiposIva.NumeroRegistros = 0 Then
                    StrT.Datos.ImportarArchivoXml(dbC, file)
                End If
            End If

            file = My.Application.Info.DirectoryPath & "\CorrespondenciaTiposIva.xml"
            If System.IO.File.Exists(file) Then
                ' The correspondence count is read through TiposIva.CorrespondenciaIva, after the
                ' VAT types file has had its own turn.
                If _ST.Core.Sistema.TiposIva.CorrespondenciaIva.NumeroRegistros = 0 Then
                    StrT.Datos.ImportarArchivoXml(dbC, file)
                End If
            End If

            file = My.Application.Info.DirectoryPath & "\Monedas.xml"
            If System.IO.File.Exists(file) Then
                If _ST.Core.Sistema.Monedas.NumeroRegistros = 0 Then
                    StrT.Datos.ImportarArchivoXml(dbC, file)
                    ' Shown only in the run that imports the currencies, because later runs find
                    ' records and skip this branch; MsgBox blocks the check until the user closes
                    ' it.
                    MsgBox("En caso de que los precios puedan ir a 3 decimales, debe entrar a definir los formatos de moneda en: Selección de empresa-Datos comunes-Monedas")
                End If
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Opens an editable grid over all D_Ayuda rows ordered by Menu then Orden; returns True once
    ''' the grid call returns and False if it throws.
    ''' </summary>
    Public Shared Function __DefinirAyuda(dbC As SW.__DB) As Boolean
        Try
            Dim sql As String
            sql = "Select * from D_Ayuda Order by Menu,Orden"
            DorraLor.XtraGridManager.MostrarGrid_Edicion("Definición de archivos de ayuda", sql, dbC, True)
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Instance form of __DimeDatos that queries _ST.DbComunes; the ByRef outputs are passed
    ''' straight through.
    ''' </summary>
    Public Function DimeDatos(Empresa As String, Optional ByRef RespNombre As String = "", Optional ByRef RespConexion As String = "", Optional ByRef RespServidor As String = "", Optional ByRef RespBaseDatos As String = "") As Boolean
        Return __DimeDatos(_ST.DbComunes, Empresa, RespNombre, RespConexion, RespServidor, RespBaseDatos)
    End Function

    ''' <summary>
    ''' Looks up one company in T_Empresas on dbC and returns its name, connection string, server
    ''' and database through ByRef arguments. True means a row was found; False means no row,
    ''' leaving the outputs as passed, or an exception, when some outputs may already be set.
    ''' </summary>
    Public Shared Function __DimeDatos(dbC As SW.__DB, Empresa As String, Optional ByRef RespNombre As String = "", Optional ByRef RespConexion As String = "", Optional ByRef RespServidor As String = "", Optional ByRef RespBaseDatos As String = "") As Boolean
        Try
            Dim Sql As String
            Dim RsT As Object()

            ' PonComillas wraps the company code for the WHERE clause; the six columns come back
            ' in this select order and are read by index below.
            Sql = "SELECT Nombre,Conexion,Servidor,BaseDatos,Usuario,Password FROM T_Empresas WHERE Empresa=" & dbC.SQL.PonComillas(Empresa)

            RsT = dbC.DimeValorCampos(Sql)
            If RsT IsNot Nothing Then
                Dim Usuario As String = ""
                Dim password As String = ""

                RespNombre = RsT(0).ToString
                RespConexion = RsT(1).ToString
                RespServidor = RsT(2).ToString
                RespBaseDatos = RsT(3).ToString

                Usuario = RsT(4).ToString
                password = RsT(5).ToString

                ' A stored Conexion is returned unchanged; only when it is empty and both Servidor
                ' and BaseDatos are set is a string built. With Servidor "SRV1", BaseDatos "EMP01"
                ' and no Usuario the result is "database=EMP01;server=SRV1;Integrated
                ' Security=SSPI;", while Usuario "u1" gives
                ' "database=EMP01;server=SRV1;user=u1;password=" followed by the stored password
                ' and ";".
                If RespConexion = "" And RespServidor <> "" And RespBaseDatos <> "" Then
                    RespConexion = "database=" & RespBaseDatos & ";server=" & RespServidor

                    If Usuario = "" Then
                        RespConexion = RespConexion & ";Integrated Security=SSPI;"
                    Else
                        RespConexion = RespConexion & ";user=" & Usuario & ";password=" & password & ";"
                    End If
                End If
                ' True even when RespConexion is still empty, as when Conexion is blank and
                ' Servidor or BaseDatos is blank too; callers check the string themselves.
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
    ''' Checks one company database: it resolves the connection with __DimeDatos on the common
    ''' database, connects as SQL Server, checks connection and control-property structures,
    ''' declares company tables, document tables and views on a fresh __Estructura, checks them,
    ''' then the dictionary and several module structures, seeds data and rebuilds ElemProc. Returns
    ''' True only after a successful connection; a missing company row, an empty connection string
    ''' or a caught exception give the default False.
    ''' </summary>
    Private Shared Function __ComprobarEstructuraHija(cnx As NorsaNia.__Conexion, Empresa As String, ByRef FF As FComprobarBBDD) As Boolean
        ' Comprobar estructura
        Try
            Dim BaseDatos As String = ""
            Dim NombreEmpresa As String = ""
            Dim Conexion As String = ""
            Dim Servidor As String = ""

            If __DimeDatos(cnx.DbComunes, Empresa, NombreEmpresa, Conexion, Servidor, BaseDatos) Then
                ' An empty connection string ends the method without any log line.
                If Conexion <> "" Then

                    ' The company connection type is fixed to SQL Server whatever type the common
                    ' database uses, and TT is passed to every column declaration in this method.
                    Dim TT As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SQLSERVER
                    Dim DB As New SW.__DB(TT, Conexion)
                    If DB.Conectar() Then
                        FF.ListaLogResumen.Items.Add("· Empresa " & Empresa)

                        ' Conexion
                        Dim ConexionEmpresa As New NorsaNia.__Conexion(DB, cnx.Identificacion, cnx.DbComunes)
                        If ConexionEmpresa IsNot Nothing Then
                            ' Checks the structure of the company connection wrapper built from
                            ' the new database plus the identification and common database of cnx.
                            ConexionEmpresa.ComprobarEstructura()

                            ' Control properties live in UT_PropiedadesControl, described with the
                            ' same audit column names the declared tables use and ending with
                            ' Observaciones.
                            Dim Pcontrol As New NorsaNia.__PropiedadesControl(ConexionEmpresa, "", "", "UT_PropiedadesControl", "CTR", "", "Nombre", _
                                                                               "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion", _
                                                                               "UsuarioModifica", "FechaModifica", "Observaciones", "Propiedades de controles")
                            Pcontrol.ComprobarEstructura(FF.ListaLog)
                        End If

                        Dim Estructura As New SL.__Estructura
                        Dim dbo As String = ""
                        ' TT is SQL Server from its declaration above, so dbo always becomes "dbo"
                        ' here.
                        If dbo = "" AndAlso TT = SL.__DB.TiposConexion.SQLSERVER Then dbo = "dbo"
                        Dim E As SL.__Estructura.EstructuraTabla

                        ' Same G_Maestros declaration as in the common database, repeated here so
                        ' each company database has its own copy.
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "G_Maestros", "Maestro")
                        E.IncrementarCampos(TT, "Maestro", "VARCHAR", 30, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Sistema", "BIT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "Crear", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Anular", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Activar", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Borrar", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Actualizar", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Total", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Frecuencia", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Ultimo", "Datetime", 0, 0, 0, False)
                        E = Nothing

                        'mb_sexos
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_Sexos", "Sexo")
                        ' The key column passes only the seventh flag, unlike the longer True, "",
                        ' True, False, False form that most keyed tables in this file use.
                        E.IncrementarCampos(TT, "Sexo", "VARCHAR", 2, 0, 0, True)
                        E.IncrementarCampos(TT, "Descripcion", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Simogan", "VARCHAR", 2, 0, 0, False)
                        E = Nothing

                        'mv_razas
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_Razas", "Raza")
                        E.IncrementarCampos(TT, "Raza", "VARCHAR", 4, 0, 0, True)
                        E.IncrementarCampos(TT, "Descripcion", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Simogan", "VARCHAR", 4, 0, 0, False)
                        E.IncrementarCampos(TT, "UsuarioCrea", "VARCHAR", 20, 0, 0, False)
                        E.IncrementarCampos(TT, "FechaCrea", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioModifica", "VARCHAR", 20, 0, 0, False)
                        E.IncrementarCampos(TT, "FechaModifica", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False)
                        E.IncrementarCampos(TT, "FechaAnulacion", "DATETIME")
                        E.IncrementarCampos(TT, "Observacion", "TEXT")
                        E = Nothing

                        ' MV_Estados
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_Estados", "Estado")
                        E.IncrementarCampos(TT, "Estado", "VARCHAR", 10, 0, 0, True)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Orden", "INT", 0, 0, 0, False)
                        E = Nothing

                        ' MV_EstadoVet
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_EstadoVet", "Estado")
                        E.IncrementarCampos(TT, "Estado", "VARCHAR", 3, 0, 0, True)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Orden", "INT", 0, 0, 0, False)
                        E = Nothing


                        ' Partidas
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_Partidas", "Id")
                        ' Auto-numbered Id with the same flags as other Id columns; Empresa is
                        ' four characters wide here, not the 20 of the T_Empresas key, and the
                        ' numbering fields Ejercicio, Serie and Numero follow.
                        E.IncrementarCampos(TT, "Id", "INT", 0, 0, 0, True, "", True, True)
                        E.IncrementarCampos(TT, "Empresa", "VARCHAR", 4, 0, 0, False)
                        E.IncrementarCampos(TT, "Delegacion", "VARCHAR", 2, 0, 0, False)


                        E.IncrementarCampos(TT, "Ejercicio", "VARCHAR", 4, 0, 0, False)
                        E.IncrementarCampos(TT, "Serie", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "Numero", "INT")
                        E.IncrementarCampos(TT, "Fecha", "DATETIME")
                        E.IncrementarCampos(TT, "Explotacion", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "Guia", "VARCHAR", 30, 0, 0, False)

                        E.IncrementarCampos(TT, "TipoTercero", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "CodTercero", "VARCHAR", 12, 0, 0, False)
                        E.IncrementarCampos(TT, "CodCentro", "VARCHAR", 8, 0, 0, False)


                        E.IncrementarCampos(TT, "Estado", "VARCHAR", 1, 0, 0, False)  ' R=Recibido, P=PesoComprobado, C=Ok para clasificar

                        E.IncrementarCampos(TT, "FechaCierre", "DATETIME")

                        E.IncrementarCampos(TT, "FechaExportacion", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioExportacion", "VARCHAR", 10, 0, 0, False)

                        E.IncrementarCampos(TT, "FechaAnulacion", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioAnulacion", "VARCHAR", 10, 0, 0, False)
                        E.IncrementarCampos(TT, "MotivoAnulacion", "VARCHAR", 50, 0, 0, False)

                        E.IncrementarCampos(TT, "N_Animales", "INT")
                        E.IncrementarCampos(TT, "FechaCrea", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioCrea", "VARCHAR", 10, 0, 0, False)

                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        ' Para las líneas de liquidación de matadero
                        E.IncrementarCampos(TT, "TipoLiquidacion", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "FechaLiquidacion", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioLiquidacion", "VARCHAR", 10, 0, 0, False)
                        E.IncrementarCampos(TT, "EmpresaMatadero", "VARCHAR", 4, 0, 0, False)

                        ' cuando es de maquila
                        E.IncrementarCampos(TT, "FraVMatanza", "VARCHAR", 25, 0, 0, False)
                        E.IncrementarCampos(TT, "FraCCueros", "VARCHAR", 25, 0, 0, False)
                        E.IncrementarCampos(TT, "FraCSubproductos", "VARCHAR", 25, 0, 0, False)

                        ' Para las líneas de Liquidación a proveedor
                        E.IncrementarCampos(TT, "EsMaquila", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "RealizarCompra", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "TipoLiquidacionC", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "FechaLiquidacionC", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioLiquidacionC", "VARCHAR", 10, 0, 0, False)


                        E.IncrementarCampos(TT, "EntradorTipo", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "EntradorCodigo", "VARCHAR", 12, 0, 0, False)
                        E.IncrementarCampos(TT, "EntradorCentro", "VARCHAR", 8, 0, 0, False)

                        E.IncrementarCampos(TT, "EmpresaCompra", "VARCHAR", 4, 0, 0, False)
                        E.IncrementarCampos(TT, "FraCCanales", "VARCHAR", 25, 0, 0, False)


                        E.IncrementarCampos(TT, "FraVCanales", "VARCHAR", 25, 0, 0, False)

                        E.IncrementarCampos(TT, "FraCMatanza", "VARCHAR", 25, 0, 0, False)
                        E.IncrementarCampos(TT, "FraVCueros", "VARCHAR", 25, 0, 0, False)
                        E.IncrementarCampos(TT, "FraVSubproductos", "VARCHAR", 25, 0, 0, False)

                        ' PesoNeto_SD, NetoDecomisado, PesoNeto and PesoNetoConOreo are declared
                        ' with the same names and types on MV_PartidasLin.
                        E.IncrementarCampos(TT, "PesoNeto_SD", "FLOAT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "NetoDecomisado", "FLOAT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "PesoNeto", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "PesoNetoConOreo", "FLOAT", 0, 0, 0, False)

                        ' Para autofacturación
                        E.IncrementarCampos(TT, "TteTipo", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "TteCodigo", "VARCHAR", 12, 0, 0, False)
                        E.IncrementarCampos(TT, "TteCentro", "VARCHAR", 8, 0, 0, False)
                        E.IncrementarCampos(TT, "TteConductor", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "TteConductorNif", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "TteMatricula", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "TtePrecintoRemolque", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "TteMatriculaRemolque", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "TteObservacion", "TEXT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "CodigoAutorizacion", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "Comercial", "VARCHAR", 5, 0, 0, False)
                        E.IncrementarCampos(TT, "TteUnidades", "INT")
                        E.IncrementarCampos(TT, "TtePrecio", "FLOAT")
                        E.IncrementarCampos(TT, "TteImporte", "FLOAT")

                        E = Nothing


                        'Partidas lin
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_PartidasLin", "Id,Linea")
                        ' Keyed by Id and Linea, where Id has the same INT type as MV_Partidas.Id
                        ' and Linea numbers rows under one Id.
                        E.IncrementarCampos(TT, "Id", "INT", 0, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Linea", "INT", 0, 0, 0, True, "", True, False, False)

                        E.IncrementarCampos(TT, "Crotal", "VARCHAR", 15, 0, 0, False)

                        'doble crotal para los que lo requieran
                        E.IncrementarCampos(TT, "Crotal2", "VARCHAR", 15, 0, 0, False)

                        ' Seven characters, the same width as Codigo in MV_LiquidacionLinea and
                        ' CodArticulo in MV_ClasifEdad.
                        E.IncrementarCampos(TT, "CodArticulo", "VARCHAR", 7, 0, 0, False)

                        E.IncrementarCampos(TT, "FechaNacimiento", "DATETIME")
                        E.IncrementarCampos(TT, "Sexo", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "Raza", "VARCHAR", 4, 0, 0, False)
                        E.IncrementarCampos(TT, "CrotalMadre", "VARCHAR", 15, 0, 0, False)

                        E.IncrementarCampos(TT, "PaisOri", "VARCHAR", 3, 0, 0, False)
                        E.IncrementarCampos(TT, "ExplotacionNacimiento", "VARCHAR", 15, 0, 0, False)

                        E.IncrementarCampos(TT, "CodTerceroNacimiento", "VARCHAR", 12, 0, 0, False)

                        'Ultima explotación 05/2011 --> puede ser un campo ajeno que integremos
                        E.IncrementarCampos(TT, "UltimaExplotacion", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "CodTerceroUltimaExpl", "VARCHAR", 12, 0, 0, False)

                        'Pais de crianza 04/2011(es distinto al nacimiento
                        E.IncrementarCampos(TT, "PaisCri", "VARCHAR", 3, 0, 0, False)

                        E.IncrementarCampos(TT, "FechaCrea", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioCrea", "VARCHAR", 10, 0, 0, False)
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E.IncrementarCampos(TT, "FechaMatanza", "DATETIME")
                        E.IncrementarCampos(TT, "OrdenMatanza", "INT", 0, 0, 0, False)

                        ' Precinto1 to Precinto3 are INT, so a value written with leading zeros
                        ' would not keep them.
                        E.IncrementarCampos(TT, "Precinto1", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Precinto2", "INT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "Precinto3", "INT", 0, 0, 0, False)


                        E.IncrementarCampos(TT, "FechaClasificacion", "DATETIME")
                        E.IncrementarCampos(TT, "FechaClasificacion_SH", "DATETIME")
                        E.IncrementarCampos(TT, "UsuarioClasificacion", "VARCHAR", 10, 0, 0, False)

                        E.IncrementarCampos(TT, "TipoClasificacion", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "Clasificacion", "VARCHAR", 10, 0, 0, False)
                        E.IncrementarCampos(TT, "ClasifColor", "VARCHAR", 5, 0, 0, False)
                        ' EdadDias is INT and EdadMeses FLOAT; ClasifEdad has the five-character
                        ' width of MV_ClasifEdad.Codigo and LinClasifEdad is INT like
                        ' MV_ClasifEdad.Linea.
                        E.IncrementarCampos(TT, "EdadDias", "INT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "EdadMeses", "FLOAT")
                        E.IncrementarCampos(TT, "ClasifEdad", "VARCHAR", 5, 0, 0, False)
                        E.IncrementarCampos(TT, "LinClasifEdad", "INT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "Tara", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "PesoBruto", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "PesoNeto_SD", "FLOAT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "NetoDecomisado", "FLOAT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "PesoNeto", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "PorcOreo", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "PesoNetoConOreo", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "IdElem", "VARCHAR", 13, 0, 0, False)
                        'seguro
                        E.IncrementarCampos(TT, "Seguro", "VARCHAR", 3, 0, 0, False)


                        '' Datos de liquidación a proveedor
                        E.IncrementarCampos(TT, "FechaApartado", "DATETIME")

                        E.IncrementarCampos(TT, "PrecioCompra", "FLOAT")
                        E.IncrementarCampos(TT, "Especial", "BIT")
                        E.IncrementarCampos(TT, "HigadoNoApto", "BIT")
                        E.IncrementarCampos(TT, "ResultadoAnalisis", "VARCHAR", 1, 0, 0, False)
                        E.IncrementarCampos(TT, "ClasifInterna", "VARCHAR", 5, 0, 0, False)
                        E.IncrementarCampos(TT, "ClasifInternaT", "VARCHAR", 5, 0, 0, False)


                        E.IncrementarCampos(TT, "DocDib", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "DocHoja", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "DocDeclaracion", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "DocGuia", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "DocConduce", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "DocAutorizacion", "BIT", 0, 0, 0, False)

                        E.IncrementarCampos(TT, "MarcaPelo", "VARCHAR", 10, 0, 0, False)
                        E.IncrementarCampos(TT, "NumeroPelo", "VARCHAR", 10, 0, 0, False)
                        E.IncrementarCampos(TT, "Estado", "VARCHAR", 10, 0, 0, False)
                        E.IncrementarCampos(TT, "CodPaisOrigen", "VARCHAR", 3, 0, 0, False)
                        E.IncrementarCampos(TT, "CodProvincia", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "EsPrecioAlzado", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "ImporteCompra", "FLOAT", 0, 0, 0, False)

                        '  EstadoVet
                        E.IncrementarCampos(TT, "EstadoVet", "VARCHAR", 3, 0, 0, False)

                        E.IncrementarCampos(TT, "BajaAnteMortem", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check1", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check2", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check3", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check4", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check5", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check6", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check7", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check8", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check9", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Check10", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_FechaCalculo", "DATETIME", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_PartesVendidas", "VARCHAR", 20, 0, 0, False)
                        E.IncrementarCampos(TT, "V_PesoVentaPack", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_ImpVentaPack", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_PrVentaPack", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_PesoVenta", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_ImpVenta", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_PrVenta", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_Merma", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "V_Obs", "VARCHAR", 20, 0, 0, False)
                        E.IncrementarCampos(TT, "V_DesvPeso", "FLOAT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "Intervenida", "BIT", 0, 0, 0, False)

                        'Sacrificio rito
                        E.IncrementarCampos(TT, "Rito", "VARCHAR", 12, 0, 0, False)


                        E = Nothing

                        ' Keyed by a 15-character Tipo, the width of Tipo in MV_LiquidacionLinea
                        ' and of TipoLiquidacion in MV_Partidas.
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_TiposLiquidacion", "Tipo")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        ' 20/10/2009
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        ' 08/2010
                        E.IncrementarCampos(TT, "EmpresaMatadero", "VARCHAR", 4, 0, 0, False)
                        E.IncrementarCampos(TT, "EsMaquila", "BIT", 0, 0, 0, False)
                        E.IncrementarCampos(TT, "EmpresaCompra", "VARCHAR", 4, 0, 0, False)

                        ' 01/2012 Para clasificar en un formulario "planificador"
                        E.IncrementarCampos(TT, "AgruparLiquidaciones", "BIT", 0, 0, 0, False)

                        E = Nothing

                        ' Lines keyed by Tipo and Codigo, so each settlement type can list several
                        ' seven-character codes, ordered by Orden.
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_LiquidacionLinea", "Tipo,Codigo")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Codigo", "VARCHAR", 7, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Orden", "INT", 0, 0, 0, False)
                        ' 20/10/2009
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E.IncrementarCampos(TT, "Precio", "FLOAT")
                        E.IncrementarCampos(TT, "PesoDesde", "FLOAT")
                        E.IncrementarCampos(TT, "PesoHasta", "FLOAT")


                        ' Formulas are stored as text of up to 255 characters; nothing in this
                        ' file evaluates them.
                        E.IncrementarCampos(TT, "FormulaCantidad", "VARCHAR", 255, 0, 0, False)
                        E.IncrementarCampos(TT, "FormulaPeso", "VARCHAR", 255, 0, 0, False)

                        '26/09/2012
                        E.IncrementarCampos(TT, "TipoPrecio", "INT")
                        'para poder facturar unificadamente animales con peso (canales) y sin peso (ganado)
                        E.IncrementarCampos(TT, "TipoFra", "VARCHAR", 2, 0, 0, False)

                        'condicion para lanzar el despiece que damos de alta automáticamente
                        E.IncrementarCampos(TT, "CondicionLinea", "VARCHAR", 255, 0, 0, False)

                        E = Nothing

                        ' y clasificación 
                        '-------------------------
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_TiposClasificacion", "Tipo")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        ' 20/10/2009
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E = Nothing

                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_Clasificacion", "Tipo,Codigo")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Codigo", "VARCHAR", 5, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Orden", "INT", 0, 0, 0, False)
                        ' 20/10/2009
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E = Nothing

                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_ClasificacionInterna", "Tipo,Codigo")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Codigo", "VARCHAR", 5, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Orden", "INT", 0, 0, 0, False)
                        ' 20/10/2009
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E = Nothing

                        ' Four-column key Tipo, Clasificacion, Especial, PesoHasta, including a
                        ' BIT and a FLOAT: rows for type "A", class "R" and Especial 0 with
                        ' PesoHasta 250 and 300 can coexist, while a second row matching all four
                        ' cannot.
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_Precios", "Tipo,Clasificacion,Especial,PesoHasta")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Clasificacion", "VARCHAR", 10, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Especial", "BIT", 0, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "PesoHasta", "FLOAT", 0, 0, 0, True, "", True, False, False)

                        E.IncrementarCampos(TT, "Precio", "FLOAT", 0, 0, 0, False)

                        '22/04/2009
                        E.IncrementarCampos(TT, "ClasifInterna", "VARCHAR", 5, 0, 0, False)
                        E = Nothing

                        ' clasificacion detallada
                        '--------------------------
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_ClasifGrasa", "Tipo,Codigo")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Codigo", "VARCHAR", 5, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Orden", "INT", 0, 0, 0, False)
                        ' 20/10/2009
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E = Nothing

                        ' clasificación detallada, color
                        '-------------------------
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_ClasifColor", "Tipo,Codigo")
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Codigo", "VARCHAR", 5, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Orden", "INT", 0, 0, 0, False)
                        ' 20/10/2009
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E = Nothing

                        ' clasificación detallada, edad
                        '-------------------------
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_ClasifEdad", "Tipo,Linea")
                        ' Keyed by Tipo and Linea, so the same Codigo may appear on several lines,
                        ' for instance split by Sexo, Pais or MesesHasta.
                        E.IncrementarCampos(TT, "Tipo", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Linea", "INT", 0, 0, 0, True, "", True, False, False)

                        E.IncrementarCampos(TT, "Codigo", "VARCHAR", 5, 0, 0, False)
                        E.IncrementarCampos(TT, "Nombre", "VARCHAR", 50, 0, 0, False)
                        E.IncrementarCampos(TT, "Sexo", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "Pais", "VARCHAR", 3, 0, 0, False)
                        E.IncrementarCampos(TT, "MesesHasta", "INT", 0, 0, 0, False)
                        '-16/12/2008
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E.IncrementarCampos(TT, "CodArticulo", "VARCHAR", 7, 0, 0, False)

                        ' para poder seleccionar  hembra (saber ver por el macho de canal
                        E.IncrementarCampos(TT, "X_Sexo", "VARCHAR", 2, 0, 0, False)
                        E = Nothing
                        'incidencias

                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_IncidenciasEvdebex", "Incidencia")
                        ' Incidence codes keyed by a 15-character Incidencia, the width also used
                        ' in MV_Incidencias.
                        E.IncrementarCampos(TT, "Incidencia", "VARCHAR", 15, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Descripcion", "VARCHAR", 50, 0, 0, False)
                        ''16/12/2008
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        E = Nothing

                        ' Three-column key, so one line can carry several incidences but each at
                        ' most once.
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "MV_Incidencias", "Id,Linea,Incidencia")
                        E.IncrementarCampos(TT, "Id", "INT", 0, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Linea", "INT", 0, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Incidencia", "VARCHAR", 15, 0, 0, True, "", True, False, False)

                        E.IncrementarCampos(TT, "Descripcion", "VARCHAR", 50, 0, 0, False)
                        '16/12/2008
                        E.IncrementarCampos(TT, "Observacion", "TEXT")

                        '30/01/2012
                        E.IncrementarCampos(TT, "NetoDecomisado", "FLOAT", 0, 0, 0, False)
                        E = Nothing

                        'Configuraciones
                        E = Estructura.IncrementarTablas(BaseDatos, dbo, "CFG_Deposito", "Empresa,Delegacion")
                        ' One configuration row per company and delegation; Empresa is four
                        ' characters, as in MV_Partidas.
                        E.IncrementarCampos(TT, "Empresa", "VARCHAR", 4, 0, 0, True, "", True, False, False)
                        E.IncrementarCampos(TT, "Delegacion", "VARCHAR", 2, 0, 0, True, "", True, False, False)

                        E.IncrementarCampos(TT, "AlbVEntradaSerie", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "AlbVSalidaSerie", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "AlbVEntradaFormato", "VARCHAR", 15, 0, 0, False)
                        E.IncrementarCampos(TT, "AlbVSalidaFormato", "VARCHAR", 15, 0, 0, False)

                        E.IncrementarCampos(TT, "TipoTerceroDefecto", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "TipoDepositoDefecto", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "FraVSerieDefecto", "VARCHAR", 2, 0, 0, False)
                        E.IncrementarCampos(TT, "AjustarPeriodosFechaFra", "BIT", 0, 0, 0, False)
                        E = Nothing

                        ' Carga la estructura de documentos (y la define si no existe)
                        StrT.Doc.CargarEstructura(Estructura, BaseDatos, "DocOfeCCab", "DocOfeCLin", "DocOfeCRes")
                        ' These helpers receive the same Estructura object, so the document tables
                        ' they add are checked together with the tables above in the single
                        ' ComprobarEstructura call below.
                        StrT.Doc.CargarEstructura(Estructura, BaseDatos, "DocOfeVCab", "DocOfeVLin", "DocOfeVRes")

                        StrT.Doc.AlbV.ControlTte.CargarEstructura(Estructura, BaseDatos)

                        Dim Txt As String
                        'Elem rec
                        Txt = "SELECT * FROM ELEM_RECEPCION WHERE Origen='Recepcion'"
                        ' Each view is a filter over ELEM_RECEPCION by Origen, Destino or both;
                        ' ElemAlmMp, for example, keeps only rows meeting both the ElemRec and
                        ' ElemAlm conditions, Origen 'Recepcion' and Destino 'Almacen'.
                        Estructura.IncrementarVistas(BaseDatos, dbo, "ElemRec", Txt, "")

                        ' Elem MP
                        Txt = "SELECT * FROM ELEM_RECEPCION WHERE Destino='Transformacion'"
                        Estructura.IncrementarVistas(BaseDatos, dbo, "ElemMp", Txt, "")

                        'ElemPT
                        Txt = "SELECT * FROM ELEM_RECEPCION WHERE Origen='Transformacion'"
                        Estructura.IncrementarVistas(BaseDatos, dbo, "ElemPt", Txt, "")

                        ' elemexpe
                        Txt = "SELECT * FROM ELEM_RECEPCION WHERE Destino='Expedicion'"
                        Estructura.IncrementarVistas(BaseDatos, dbo, "ElemExpe", Txt, "")

                        'elem Almacen
                        Txt = "SELECT * FROM ELEM_RECEPCION WHERE Destino='Almacen'"
                        Estructura.IncrementarVistas(BaseDatos, dbo, "ElemAlm", Txt, "")

                        ' ElemAlmMp
                        Txt = "SELECT * FROM ELEM_RECEPCION WHERE Origen='Recepcion' AND Destino='Almacen'"
                        Estructura.IncrementarVistas(BaseDatos, dbo, "ElemAlmMp", Txt, "")

                        ' ElemAlmPt
                        Txt = "SELECT * FROM ELEM_RECEPCION WHERE Origen='Transformacion' AND Destino='Almacen'"
                        Estructura.IncrementarVistas(BaseDatos, dbo, "ElemAlmPt", Txt, "")


                        ' Comprobando estructura
                        Dim errores As String() = New String() {""}
                        ' One errores array is passed to both the structure check and the
                        ' dictionary check and added to ListaLog once, after both.
                        If Estructura.ComprobarEstructura(DB, errores) Then
                            Try
                                ' TB_PERFILES is dropped only after a successful check, and any
                                ' error, such as the view not existing, is swallowed so the rest
                                ' of the pass continues.
                                DB.EjecutarSql("DROP VIEW TB_PERFILES", False)
                            Catch ex As Exception

                            End Try

                        Else
                            'errores
                            FF.ListaLogResumen.Items.Add("· HAY ERRORES COMPROBANDO BASE - " & Empresa)
                        End If

                        ' Comprobar diccionario
                        Dim Dicc = _ST.Core.CargarDiccionario(Empresa)
                        ' A Nothing dictionary skips both the dictionary check and the ElemProc
                        ' rebuild below.
                        If Dicc IsNot Nothing Then
                            If Dicc.ComprobarEstructura(DB, errores) Then

                            Else
                                'errores
                                FF.ListaLogResumen.Items.Add("· HAY ERRORES COMPROBANDO - " & Empresa)
                            End If
                        End If

                        SW.Form.Control.List.AgregarLineas(FF.ListaLog, errores)

                        ' The ControlImpresion, ClSincro, __PIN, __Dashboard and __CargaDeMaestros
                        ' checks then run on the company database in this order, and none of their
                        ' results is examined.
                        DrameZa.ControlImpresion.ComprobarEstructura(DB, FF.ListaLog)

                        StrSincro.ClSincro.ComprobarEstructura(DB, FF.ListaLog)

                        NorsaNia.__PIN.__ComprobarEstructuraPin(DB, "S_PIN")

                        ZalsaNia.__Dashboard.__ComprobarEstructura(DB, FF.ListaLog)

                        'Maestros
                        NorsaNia.__CargaDeMaestros.__ComprobarEstructura(DB, Nothing)

                        ' Datos mínimos
                        __ComprobarDatosMinimosEmpresa(DB)

                        ' comprobar y actualizar infraestructura
                        '======================
                        If Dicc IsNot Nothing Then
                        Dim Sql As String
                        ' The view is dropped first and any error, for instance when it does not
                        ' exist yet, is ignored, so the CREATE below does not fail on an existing
                        ' view.
                        Sql = "DROP VIEW ElemProc"

                        Try
                            DB.EjecutarSql(Sql, False)
                        Catch ex As Exception

                        End Try


                        ' ElemProc is rebuilt from the dictionary's field lists: each
                        ' ELEM_RECEPCION field becomes E.field, or COALESCE(P.field,E.field)
                        ' aliased back to field when ELEM_PROC has the same name ignoring case,
                        ' and ID always comes from E. With fields ID, Peso and Lote and only Peso
                        ' in ELEM_PROC the text is "CREATE VIEW ElemProc AS SELECT
                        ' E.ID,COALESCE(P.Peso,E.Peso) Peso,E.Lote FROM ELEM_RECEPCION E LEFT JOIN
                        ' ELEM_PROC P ON P.ID=E.ID".
                        Sql = "CREATE VIEW ElemProc AS SELECT "
                        Dim i As Integer = 0
                        Dim IE As Integer = 0
                        For Each camp As SL.__Diccionario.DiccTabla.DiccCampo In Dicc.DimeTabla("dbo.ELEM_RECEPCION").Campos
                            If camp.Campo <> "" Then
                                ' i counts only fields with a name, so a comma goes before every
                                ' emitted field but the first and blank dictionary entries add
                                ' none.
                                If i > 0 Then Sql &= ","

                                Select Case camp.Campo.ToUpper()
                                    ' ID is matched case-insensitively through ToUpper and taken
                                    ' only from E, which keeps the join column out of COALESCE.
                                    Case "ID"
                                        Sql &= "E." & camp.Campo
                                    Case Else
                                        ' verificar que el campo está en el proc
                                        Dim Encontrado As Boolean = False
                                        ' Linear search of ELEM_PROC's fields for each reception
                                        ' field; Exit For stops at the first match, so IE counts
                                        ' matched reception fields rather than individual matches.
                                        For Each campP As SL.__Diccionario.DiccTabla.DiccCampo In Dicc.DimeTabla("dbo.ELEM_PROC").Campos
                                            If campP.Campo.ToUpper = camp.Campo.ToUpper Then
                                                Encontrado = True
                                                IE += 1
                                                Exit For
                                            End If
                                        Next
                                        If Encontrado = True Then
                                            Sql = Sql & "COALESCE(P." & camp.Campo & ",E." & camp.Campo & ") " & camp.Campo
                                        Else
                                            Sql &= "E." & camp.Campo
                                        End If
                                End Select
                                i += 1
                            End If
                        Next
                        ' LEFT JOIN keeps every reception row; where ELEM_PROC has no row for that
                        ' ID all P columns are NULL and COALESCE falls back to the E value.
                        Sql = Sql & " FROM ELEM_RECEPCION E LEFT JOIN ELEM_PROC P ON P.ID=E.ID"


                        Try
                            ' The view is created only when at least one field is shared with
                            ' ELEM_PROC; with none, the earlier DROP leaves the database without
                            ' ElemProc.
                            If IE > 0 Then DB.EjecutarSql(Sql)
                        Catch ex As Exception
                            MostrarError(ex)
                        End Try
                        End If


                        ' Logged whenever the connection succeeded, also after any error lines
                        ' added to the summary above.
                        FF.ListaLogResumen.Items.Add("· OK - " & Empresa)

                        Return True
                    Else
                        ' Reached when Conectar returns False; of the paths that end in False,
                        ' this is the only one that writes to the summary list.
                        FF.ListaLogResumen.Items.Add("***** Error conectando empresa " & Empresa)
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Closes the current session row in three ordered updates: Hasta first, because the duration
    ''' update reads it, then Duracion_s, then Empresa; with IdSesion 0 or less nothing is written
    ''' and the function returns the default False.
    ''' </summary>
    Public Function SesionFinalizar() As Boolean
        If _ST.Core.IdSesion > 0 Then
            Dim Sql As String

            ' A_Fecha formats Now for the SQL text of the common database, and the row is selected
            ' by IdSesion.
            Sql = "UPDATE S_Sesiones SET Hasta=" & _ST.Core.dbComunes.SQL.A_Fecha(Now, True) & " WHERE Id=" & _ST.Core.IdSesion.ToString
            _ST.Core.dbComunes.EjecutarSql(Sql)

            ' DATEDIFF in seconds between the stored Desde and the Hasta just written; Desde
            ' 10:00:00 and Hasta 10:30:15 give 1815.
            Sql = "UPDATE S_Sesiones SET Duracion_s=DATEDIFF(s,Desde,Hasta) WHERE Id=" & _ST.Core.IdSesion.ToString
            _ST.Core.dbComunes.EjecutarSql(Sql)

            ' WHERE Empresa IS NULL keeps a company already recorded on the session and fills in
            ' the current company code only when none is there.
            Sql = "UPDATE S_Sesiones SET Empresa=" & _ST.Core.dbComunes.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " WHERE Empresa IS NULL AND Id=" & _ST.Core.IdSesion.ToString
            _ST.Core.dbComunes.EjecutarSql(Sql)

            Return True
        End If
    End Function

#End Region

#Region " Seguridad"
    ''' <summary>
    ''' Groups user and profile helpers behind two lazily created instances.
    ''' </summary>
    Public Class __Seguridad
        Private _usuario As __Usuario
        Public ReadOnly Property Usuario As __Usuario
            Get
                ' Created on first access and then reused; neither __Usuario nor __Perfil holds
                ' fields, so one instance of each serves every caller.
                If _usuario Is Nothing Then _usuario = New __Usuario
                Return _usuario

            End Get
        End Property

        Private _perfil As __Perfil
        Public ReadOnly Property Perfil As __Perfil
            Get
                If _perfil Is Nothing Then _perfil = New __Perfil
                Return _perfil
            End Get
        End Property

        ''' <summary>
        ''' Opens FUsuarios only when AccesoSeguridad grants the current user access; with no parent
        ''' form it is modal, otherwise it becomes a non-modal MDI child of FormularioPadre, and a
        ''' denial has already been reported by AccesoSeguridad.
        ''' </summary>
        Public Function PantallaSeguridad(Optional ByRef FormularioPadre As Windows.Forms.Form = Nothing) As Boolean
            Try
                If Usuario.AccesoSeguridad(_ST.Usuario) = True Then
                    Dim frm As New FUsuarios

                    If FormularioPadre Is Nothing Then
                        frm.ShowDialog()
                    Else
                        frm.MdiParent = FormularioPadre
                        frm.Show()
                    End If
                End If

            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        Public Class __Usuario
            ''' <summary>
            ''' Stores the user's last action in S_Usuarios.UltimoEstado as CRLF-separated key=value
            ''' lines: Accion, Fecha, any extra variables, then Form with the form state as XML
            ''' text. Form must stay last, because AplicarUltimoEstado takes everything from that
            ''' line to the end as XML. With no pending action the stored state is set to NULL, and
            ''' only when one is present, so an already empty state costs no UPDATE.
            ''' </summary>
            Public Function GuardarUltimoEstado() As Boolean
                Try
                    Dim Estado As String = ""
                    If _Sesion.UltimoEstado_Accion <> "" Then
                        Dim TextoEstado As String
                        TextoEstado = "Accion=" & _Sesion.UltimoEstado_Accion
                        ' Format "G" uses the current culture's general date and time, and
                        ' AplicarUltimoEstado reads it back with CDate, which also uses the
                        ' current culture.
                        TextoEstado &= vbCrLf & "Fecha=" & Format(Now, "G")

                        ' UltimoEstado_Variables is inserted as it stands, so it must already be
                        ' key=value lines such as Familia, CodPedidoVenta or Reagrupacion for the
                        ' reader to pick them up.
                        If _Sesion.UltimoEstado_Variables <> "" Then TextoEstado &= vbCrLf & _Sesion.UltimoEstado_Variables
                        TextoEstado &= vbCrLf & "Form=" & SL.Datos.XML.A_TextoXML(DorraLor.__XtraForm.GuardarEstado(_Sesion.UltimoEstado_Form), True)
                        ' Quoted with PonComillas for direct use in the SET clause, while the NULL
                        ' branch sets the unquoted literal.
                        Estado = _ST.Core.dbComunes.SQL.PonComillas(TextoEstado)
                    Else
                        If UltimoEstado(_ST.Usuario) <> "" Then
                            Estado = "NULL"
                        End If
                    End If

                    If Estado <> "" Then
                        Dim mi_SQL As String
                        mi_SQL = "UPDATE S_Usuarios "
                        mi_SQL = mi_SQL & " SET UltimoEstado=" & Estado
                        mi_SQL = mi_SQL & " WHERE Usuario=" & _ST.Core.dbComunes.SQL.PonComillas(_ST.Usuario)
                        _ST.Core.dbComunes.EjecutarSql(mi_SQL)
                    End If

                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Restores the last saved action when it is less than eight hours old: the stored text
            ''' is split line by line into known keys up to the Form line, every MDI child except
            ''' FMain and FOperaciones is closed, the form XML becomes a DataTable, and Accion ET_PV
            ''' or PT restarts the matching operation with it. A missing Fecha line leaves Fecha at
            ''' DateTime's default, far in the past, so nothing is restored.
            ''' </summary>
            Public Function AplicarUltimoEstado() As Boolean
                Dim Fecha As DateTime
                Try
                    Dim Estado As String = UltimoEstado(_ST.Usuario)

                    If Estado <> "" Then
                        Dim Accion As String = ""
                        Dim XMLForms As String = ""
                        Dim Familia As String = ""
                        Dim CodPedidoVenta As String = ""
                        Dim Reagrupacion As String = ""

                        Do
                            Dim UltimaLinea As Boolean = False
                            Dim Linea As String
                            ' InStr is 1-based and finds the CR of a CRLF; for "Accion=PT" &
                            ' vbCrLf & "Fecha=...", p is 10, Substring(0, 9) yields "Accion=PT"
                            ' and Substring(11) starts after the LF at "Fecha=...".
                            Dim p As Integer = InStr(Estado, vbCrLf)

                            If p > 0 Then
                                Linea = Estado.Substring(0, p - 1)
                                Estado = Estado.Substring(p + 1)
                            Else
                                Linea = Estado
                                UltimaLinea = True
                            End If

                            If Linea <> "" Then
                                Dim campo As String
                                ' campo holds the key found with VCad and is matched against the
                                ' known names; Linea is then stored as that key's value, and
                                ' unknown keys are ignored.
                                campo = SL.Datos.VCad(Linea, "=")
                                Select Case campo
                                    Case "Accion"
                                        Accion = Linea

                                    Case "Fecha"
                                        Fecha = CDate(Linea)

                                    Case "Familia"
                                        Familia = Linea

                                    Case "CodPedidoVenta"
                                        CodPedidoVenta = Linea

                                    Case "Reagrupacion"
                                        Reagrupacion = Linea

                                    ' The Form line and all remaining text are kept whole as XML
                                    ' and parsing stops, which is why GuardarUltimoEstado writes
                                    ' Form last.
                                    Case "Form"
                                        XMLForms = Linea & vbCrLf & Estado
                                        UltimaLinea = True


                                End Select

                            End If
                            If UltimaLinea = True Then Exit Do
                        Loop
                        If Accion <> "" Then
                            ' A Fecha eight or more hours old, or never set, skips the restore and
                            ' leaves open forms untouched.
                            If DateDiff(DateInterval.Hour, Fecha, Now) < 8 Then

                                If _ST.FrmMain IsNot Nothing Then
                                    ' Closing comes before the DataTable is built, so an Accion
                                    ' other than ET_PV and PT still closes the children but starts
                                    ' nothing.
                                    For Each FF As System.Windows.Forms.Form In _ST.FrmMain.MdiChildren
                                        Select Case FF.Name
                                            Case "FMain", "FOperaciones"
                                            Case Else
                                                FF.Close()
                                        End Select
                                    Next
                                End If

                                Dim dt As DataTable

                                ' The XML kept from the Form line becomes the DataTable that both
                                ' restart calls receive.
                                dt = SL.Datos.XML.A_DataTable(XMLForms)

                                Select Case Accion
                                    Case "ET_PV"
                                        StrT.Operaciones.EntradaTransformacion.IniciarCanales(dt)

                                    Case "PT"
                                        StrT.Operaciones.Produccion.Iniciar(CodPedidoVenta, Familia, "", "", Reagrupacion, dt)

                                End Select

                            End If

                        End If
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try

            End Function

            ''' <summary>
            ''' Opens a selection over Usuario and Descripcion of S_Usuarios, qualified with the
            ''' common database name as "database..S_Usuarios" so it resolves from any current
            ''' database; returns what Utilidades.Seleccionar returns, or "" on error.
            ''' </summary>
            Public Function Seleccionar(Optional ByRef CasillaTexto As System.Windows.Forms.TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
                Try
                    Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "Usuario,Descripcion", _ST.DbComunes.Info.Database & "..S_Usuarios", _
                                                           "Usuario,Descripcion", "", "Usuario", "Seleccione usuario", Multiseleccion)
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Returns "" when no current user is set, otherwise that user's EmpresaDefecto column.
            ''' </summary>
            Public Function EmpresaDefecto() As String
                Try
                    If _ST.Usuario Is Nothing Then Return ""

                    Return EmpresaDefecto(_ST.Usuario)
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            Public Function EmpresaDefecto(ByVal Usuario As String) As String
                Return DimeValorCampo(Usuario, "EmpresaDefecto")
            End Function

            ''' <summary>
            ''' Grants in this order: administrator, then the user's own AccesoSeguridad flag, then
            ''' the Adm_Acceso_Usuarios profile permission. A user with no row returns False at once
            ''' without a message; a known user with no grant gets the error message and the default
            ''' False.
            ''' </summary>
            Public Function AccesoSeguridad(ByVal Usuario As String) As Boolean
                Try
                    If _ST.Core.Sistema.EsAdministrador = True Then Return True

                    Dim R As Object() = DimeValorCampos(Usuario, "AccesoSeguridad")

                    If R Is Nothing Then Return False
                    If _ST.Core.dbComunes.A_Boolean(R(0)) = True Then Return True

                    ' permisos del usuario
                    If _ST.Core.Permisos.TienePermisos("Adm_Acceso_Usuarios") = True Then Return True

                    MostrarError(New Exception("No tiene permisos para la administración de usuarios"))

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            Public Function UltimoEstado(ByVal Usuario As String) As String
                Return DimeValorCampo(Usuario, "UltimoEstado")
            End Function

            Public Function Nombre() As String
                Return Nombre(_ST.Usuario)
            End Function

            ''' <summary>
            ''' An empty Descripcion, as for a user with no row, returns the code itself for SYSTEM
            ''' and STR, which Datos also serves without a row, and "" for anyone else.
            ''' </summary>
            Public Function Nombre(ByVal Usuario As String) As String
                Try
                    Dim R As String
                    R = DimeValorCampo(Usuario, "Descripcion")
                    If R = "" Then ' SYSTEM o STR  
                        If Usuario = "SYSTEM" Or Usuario = "STR" Then
                            Return Usuario
                        Else
                            Return ""
                        End If
                    Else
                        Return R
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try

            End Function

            ''' <summary>
            ''' Returns Nothing for an empty code without querying, otherwise the whole S_Usuarios
            ''' row from DimeDataRow.
            ''' </summary>
            Public Function DataRow(ByVal Usuario As String) As System.Data.DataRow
                If Usuario = "" Then Return Nothing
                Dim Sql As String
                Sql = "SELECT * FROM S_Usuarios "
                Sql = Sql & " WHERE Usuario=" & _ST.Core.dbComunes.SQL.PonComillas(Usuario)
                Return _ST.Core.dbComunes.DimeDataRow(Sql)

            End Function

            ''' <summary>
            ''' Campos goes into the select list as written, so "Perfil,Descripcion" returns two
            ''' values in that order; an empty user or field text returns Nothing without a query,
            ''' and DimeValorCampo and AccesoSeguridad build on this.
            ''' </summary>
            Public Function DimeValorCampos(ByVal Usuario As String, ByVal Campos As String) As Object()
                Try
                    If Usuario = "" Or Campos = "" Then Return Nothing

                    Dim Sql As String
                    Sql = "SELECT " & Campos & " FROM S_Usuarios "
                    Sql = Sql & " WHERE Usuario=" & _ST.Core.dbComunes.SQL.PonComillas(Usuario)
                    Return _ST.Core.dbComunes.DimeValorCampos(Sql)
                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try

            End Function


            ''' <summary>
            ''' Returns the first value as text, or "" when there is no row; EmpresaDefecto,
            ''' UltimoEstado and Nombre read single fields this way.
            ''' </summary>
            Public Function DimeValorCampo(ByVal Usuario As String, ByVal Campo As String) As String
                Try
                    Dim R As Object() = DimeValorCampos(Usuario, Campo)
                    If R Is Nothing Then Return ""
                    Return R(0).ToString
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' COUNT(Usuario) counts rows with a non-NULL code; a missing result or an exception
            ''' yields the default 0.
            ''' </summary>
            Public Function NumeroUsuarios() As Integer
                Try
                    Dim Sql As String
                    Sql = "SELECT COUNT(Usuario) FROM S_Usuarios "
                    Dim R As Object() = _ST.Core.dbComunes.DimeValorCampos(Sql)
                    If R IsNot Nothing Then Return _ST.Core.dbComunes.A_Integer(R(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Fills Password, Perfil and Descripcion from the user's row and returns True. A row
            ''' always takes precedence; only when none exists do SYSTEM and STR get built-in
            ''' values, STR's password depending on the date. Any other missing user or an empty
            ''' code returns False, and errors show the SQL text in a message box.
            ''' </summary>
            Public Function Datos(ByVal Usuario As String, Optional ByRef Password As String = "", Optional ByRef Perfil As String = "", Optional ByRef Descripcion As String = "") As Boolean
                Dim Sql As String = ""
                Try
                    If Usuario <> "" Then
                        Sql = "SELECT Password,Perfil,Descripcion FROM s_Usuarios WHERE Usuario=" & _ST.Core.dbComunes.SQL.PonComillas(Usuario)
                        Dim R As Object() = _ST.Core.dbComunes.DimeValorCampos(Sql)
                        If R IsNot Nothing Then
                            Password = R(0).ToString
                            Perfil = R(1).ToString
                            Descripcion = R(2).ToString
                            Return True
                        Else
                            Select Case Usuario
                                Case "SYSTEM"
                                    Password = "<SYSTEM_PASSWORD>"
                                    Descripcion = "STR"
                                    Perfil = "STR"
                                    Return True
                                Case "STR"
                                    Password = "<STR_PASSWORD_PREFIX>" & Format(DateAdd(DateInterval.Day, 1, Now), "dd")
                                    Descripcion = "STR"
                                    Perfil = "STR"
                                    Return True

                            End Select

                        End If
                    End If
                Catch ex As Exception
                    MsgBox(Sql & vbCrLf & ex.ToString)
                End Try
            End Function
        End Class


        Public Class __Perfil

            ''' <summary>
            ''' Opens FPerfil with an empty _Perfil for a new profile and returns whatever _Perfil
            ''' holds after the dialog closes; True is returned however the dialog was closed.
            ''' </summary>
            Public Function PantallaNuevo(Optional ByRef RespPerfil As String = "") As Boolean
                Try
                    Dim F As New FPerfil
                    F._Perfil = ""
                    F.ShowDialog()
                    RespPerfil = F._Perfil
                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Same form preset to the given profile; the dialog result is not read, so True means
            ''' only that the form opened and closed without an exception.
            ''' </summary>
            Public Function PantallaEditar(ByVal Perfil As String) As Boolean
                Try
                    Dim F As New FPerfil
                    F._Perfil = Perfil
                    F.ShowDialog()
                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function


            ''' <summary>
            ''' Name of the profile held by _ST.Core.Identificacion, looked up through
            ''' Sistema.Perfiles.DimeNombre.
            ''' </summary>
            Public Function Nombre() As String
                Return _ST.Core.Sistema.Perfiles.DimeNombre(_ST.Core.Identificacion.Perfil)
            End Function

            ''' <summary>
            ''' Same selection pattern as __Usuario.Seleccionar, over Perfil and Descripcion of
            ''' S_Perfiles in the common database.
            ''' </summary>
            Public Function Seleccionar(Optional ByRef CasillaTexto As System.Windows.Forms.TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
                Try
                    Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "Perfil,Descripcion", _ST.DbComunes.Info.Database & "..S_Perfiles", _
                                                           "Perfil,Descripcion", "", "Perfil", "Seleccione perfil", Multiseleccion)
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function
        End Class

    End Class

#End Region

End Class
End Namespace
