' Acts as the central context object for the application. It holds an __Auth created by its
' constructors, exposes the current connection and its common (dbComunes) and company (dbE)
' databases through it, and creates helper objects on first use, passing itself to most of them.
' The work station (Puesto) and production process (Proceso) are resolved lazily from forced
' values, configuration parameters or the S_Puestos table. ParametroConfiguracion reads TB_CONFIG
' values matched by user, station and profile and caches them until IniciarParametros is set
' again. ConectarEmpresa checks access, drops any previous company connection and loads company
' settings, while DesconectarEmpresa and ReiniciarEmpresa clear cached state so it is rebuilt on
' the next read.
Imports SW
Imports DevExpress.XtraEditors
Imports NorsaNia
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports StrAuth
Imports System.Reflection
Imports StrLib
Imports StrPrint
Imports SW.Util
Imports System.ComponentModel
Imports DevExpress.XtraTreeList
Imports System.Data.SqlClient
Imports System.IO
Imports StrGeneradorArchivos
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports StrDibal
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.DXErrorProvider
Imports StrConfig
Imports StrSincro
Imports DrameZa
Imports StrTextExtractor
Imports StrExtensiones

Imports DevExpress.XtraEditors.Controls
Imports System.Runtime.InteropServices.ComTypes


Partial Public Class __Core

    Public FuncionWinNuevoPedido As WinNuevoPedido
    Public FuncionWinPantallaReagrupaciones As WinPantallaReagrupaciones
    Public FuncionWinPantallaOperacionesLector As WinPantallaOperacionesLector
    Public FuncionWinPantallaPesajePalet As WinPantallaPesajePalet
    Public Property DelegadosGenerados As Boolean


    Private Property _v_permisos As __Permisos
    ''' <summary>
    ''' Built on first read with this core instance and kept from then on; neither ReiniciarEmpresa
    ''' nor DesconectarEmpresa clears it.
    ''' </summary>
    Public ReadOnly Property Permisos() As __Permisos
        Get
            If _v_permisos Is Nothing Then _v_permisos = New __Permisos(Me)
            Return _v_permisos
        End Get
    End Property
    Private _tablas As __Tablas
    Public ReadOnly Property Tablas() As __Tablas
        Get
            If _tablas Is Nothing Then _tablas = New __Tablas()
            Return _tablas
        End Get
    End Property

    ''' <summary>
    ''' Logical table name; ParametroConfiguracion passes it through ColocarPrefijoTabla of the
    ''' company database before querying.
    ''' </summary>
    Const tablaConfig = "TB_CONFIG"
    ''' <summary>
    ''' Assigned only in the constructors, each of which creates a new __Auth, so the properties
    ''' that delegate to it read whatever connection that object holds.
    ''' </summary>
    Private ReadOnly _auth As __Auth

    ''' <summary>
    ''' Copies each argument into a new DatosTrazabilidad without validation or conversion.
    ''' </summary>
    Public Function DimeDatosTrazabilidad(PaisOri As String, PaisCri As String, PaisMat As String, PaisDes As String, NRS_Mat As String, NRS_Des As String, FechaNac As Date, FechaMat As Date, FechaDes As Date, LoteMat As String, LoteDes As String, halal As Boolean) As DatosTrazabilidad

        Dim o = New DatosTrazabilidad()
        o.PaisOri = PaisOri
        o.PaisCri = PaisCri
        o.PaisMat = PaisMat
        o.PaisDes = PaisDes


        o.NRS_Mat = NRS_Mat
        o.NRS_Des = NRS_Des

        o.FechaMat = FechaMat
        o.FechaDes = FechaDes

        o.FechaNac = FechaNac

        o.LoteMat = LoteMat
        o.LoteDes = LoteDes


        o.halal = halal

        Return o
    End Function

    Public ReadOnly Property Auth() As __Auth
        Get
            Return Me._auth
        End Get
    End Property
    Public ReadOnly Property Identificacion() As __Identificacion
        Get
            Return _auth.Identificacion
        End Get
    End Property
#Region "Conexión a servidores y parámetros de configuración "

    ''' <summary>
    ''' Returns the connection's __PIN object; the message box is only a notice, and Nothing is
    ''' still returned, so callers must check the result themselves.
    ''' </summary>
    Public ReadOnly Property Pin(Optional DarMensajeSiEsNothing As Boolean = True) As NorsaNia.__PIN
        Get
            Dim z = Me.Conexion.Pin()
            If z Is Nothing Then
                If DarMensajeSiEsNothing Then
                    MsgBox("No hay objeto de la clase __PIN para la conexión y el usuario actual")
                End If

            End If
            Return z
        End Get
    End Property
    Public ReadOnly Property CommandTimeoutDefecto As Integer
        Get

            ' The timeout comes from the local configuration file, not from TB_CONFIG; a value
            ' that converts to 0 falls back to 60, which ConectarEmpresa passes to the company
            ' __DB.
            Dim tiempo = SL.Sistema.Archivo.Configuracion.LeerParametro("CommandTimeOut").A_Integer
            If tiempo = 0 Then tiempo = 60
            Return tiempo
        End Get
    End Property
#End Region
#Region "Formatos de monedas y pesos "
    Public ReadOnly Property MonedaPts As String
        Get
            Return "PTS"
        End Get
    End Property
    Public ReadOnly Property MonedaEur As String
        Get
            Return "EUR"
        End Get
    End Property
    ''' <summary>
    ''' No decimals: 1234567.5 formats as 1,234,568, with the group separator taken from the current
    ''' culture.
    ''' </summary>
    Public ReadOnly Property FormatoPts As String
        Get
            Return "#,###,###,##0"
        End Get
    End Property
    ''' <summary>
    ''' Always two decimals: 1234567.5 formats as 1,234,567.50.
    ''' </summary>
    Public ReadOnly Property FormatoEur As String
        Get
            Return "#,###,###,##0.00"
        End Get
    End Property
#End Region
#Region "Conexión a internet "


    ''' <summary>
    ''' Checks that a network adapter is up, then pings a public host with a 3000 ms timeout; any
    ''' exception, such as a failed name lookup, is reported as no connection.
    ''' </summary>
    Public Shared Function __HayConexionInternet() As Boolean
        Try
            If My.Computer.Network.IsAvailable Then
                If (My.Computer.Network.Ping(New Uri("http://www.google.es"), 3000)) Then
                    Return True
                Else
                    Return False
                End If

            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region
#Region "Conexión a la empresa actual, usuario actual y Demás parámetros"
    ''' <summary>
    ''' Holds 0 until SesionIniciar inserts a session row, and is reset to 0 at the start of every
    ''' SesionIniciar call.
    ''' </summary>
    Private _IdSesion As Integer
    Public ReadOnly Property IdSesion As Integer
        Get
            Return _IdSesion
        End Get
    End Property
    Private _cnxComunes As __Conexion
    Private _Sistema As __Sistema
    Private _SGI As __SGI
    ''' <summary>
    ''' Builds a second __Conexion over the common database once; the server database is passed only
    ''' when it is a different __DB object from the common one. DesconectarSistema clears it so it
    ''' is rebuilt on the next read.
    ''' </summary>
    Public ReadOnly Property CnxComunes___OLD As __Conexion
        Get
            If _cnxComunes Is Nothing Then

                Dim dbServidor As __DB = Nothing
                If Conexion.Db(__Conexion.BasesDeDatos.dbServidor) IsNot Conexion.Db(__Conexion.BasesDeDatos.dbComunes) Then
                    dbServidor = Conexion.Db(__Conexion.BasesDeDatos.dbServidor)
                End If

                _cnxComunes = New __Conexion(Me.dbComunes, Conexion.Identificacion, Nothing, dbServidor, Conexion.TablaLogMaestros, __Listados.__EstructuraListadosStrTrazabilidad(), "")
            End If

            Return _cnxComunes
        End Get
    End Property
    Public Function DesconectarSistema() As Boolean
        _cnxComunes = Nothing
        _Sistema = Nothing
        Return True
    End Function

    ''' <summary>
    ''' "Iniciar" is a sentinel meaning not loaded yet; DesconectarEmpresa restores it.
    ''' </summary>
    Private _TipoTransformacion As String = "Iniciar"
    Public ReadOnly Property TipoTransformacion As String
        Get
            If _TipoTransformacion = "Iniciar" Then
                ' Reading Proceso runs LeerProceso, whose assignment goes through the Proceso
                ' setter and fills _TipoTransformacion. The local variable is only there to
                ' trigger that.
                Dim s = Proceso
            End If
            Return _TipoTransformacion
        End Get
    End Property
    ''' <summary>
    ''' When not empty, takes priority over the configuration parameter and the S_Puestos table in
    ''' LeerProceso.
    ''' </summary>
    Public Property ProcesoForzado As String
    Private Property _Proceso As String = "Iniciar"
    Public Property Proceso() As String
        Get
            If _Proceso = "Iniciar" Then
                LeerProceso()
            End If
            Return _Proceso
        End Get
        Set(value As String)
            ' Setting the process also recomputes its transformation type from the TipoTr field of
            ' Empresa.Produccion.Procesos, so a company must be loaded before a non-empty value is
            ' set.
            _Proceso = value
            If _Proceso = "" Then
                _TipoTransformacion = ""
            Else
                _TipoTransformacion = Empresa.Produccion.Procesos.ValorCampo_s(_Proceso, "TipoTr", False)
            End If

        End Set
    End Property
    ''' <summary>
    ''' Order of sources: ProcesoForzado, then the "Proceso" configuration parameter, then the
    ''' S_Puestos row of the current station. If no row is found, Proceso stays "", which replaces
    ''' the sentinel, so later reads return "" without trying again.
    ''' </summary>
    Private Function LeerProceso() As Boolean
        If ProcesoForzado <> "" Then
            Proceso = ProcesoForzado
            Return True
        End If

        Proceso = ParametroConfiguracion("Proceso")
        If Proceso = "" Then
            ' Reading Puesto here may itself run LeerPuesto on first use.
            Dim s = "SELECT Proceso FROM S_Puestos WHERE Puesto=" & dbComunes.SQL.PonComillas(Puesto)
            Dim r = dbComunes.DimeValorCampos(s)
            If r IsNot Nothing Then
                Proceso = r(0).ToString
                Return True
            Else
                MsgBox("Equipo no encontrado: " & My.Computer.Name)
                Return False
            End If
        Else
            Return True
        End If

    End Function

    Public Property PuestoForzado As String
    ''' <summary>
    ''' Inserts one S_Sesiones row with six columns. The arrays are declared with upper bound 5, so
    ''' they hold indexes 0 to 5.
    ''' </summary>
    Public Function SesionIniciar() As Integer
        _IdSesion = 0

        Dim campos(5) As String, valores(5) As Object
        campos(0) = "Usuario"
        valores(0) = Identificacion.Usuario.Codigo
        campos(1) = "Empresa"
        valores(1) = Sistema.Empresa.Codigo
        campos(2) = "Perfil"

        If Conexion Is Nothing Then
            Dim s As String = "SELECT Perfil FROM S_Usuarios WHERE Usuario=" & dbComunes.SQL.PonComillas(Identificacion.Usuario.Codigo)
            Dim per As String = dbComunes.DimeValorCampo(s)
            valores(2) = per
        Else
            valores(2) = Conexion.Identificacion.Perfil
        End If

        campos(3) = "Equipo"
        valores(3) = System.Environment.MachineName

        campos(4) = "Puesto"
        valores(4) = Puesto

        campos(5) = "Desde"
        valores(5) = Now


        ' A positive result is taken as the new row Id. The follow-up update stores the database
        ' server's clock in Desde_SQL next to the client-side Now written in Desde. On failure, 0
        ' is returned and IdSesion stays 0.
        Dim idNuevaSesion = dbComunes.NuevoRegistro("S_Sesiones", campos, valores, "Id", Nothing)
        If idNuevaSesion > 0 Then
            Dim sqlSesion = "UPDATE S_Sesiones SET Desde_SQL=GETDATE() WHERE Id=" & idNuevaSesion.ToString
            dbComunes.EjecutarSql(sqlSesion, False)
            _IdSesion = idNuevaSesion
            Return idNuevaSesion
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Looks up the station by machine name in S_Puestos. When there is no row, it asks the user
    ''' with an InputBox and stores the answer, but still returns False.
    ''' </summary>
    Private Function LeerPuesto() As Boolean

        If PuestoForzado <> "" Then
            Puesto = PuestoForzado
            Return True
        End If

        Dim s = "SELECT Puesto,Usuario FROM S_Puestos WHERE Equipo=" & dbComunes.SQL.PonComillas(My.Computer.Name)
        Dim r = dbComunes.DimeValorCampos(s)
        If r IsNot Nothing Then
            Puesto = r(0).ToString
            Return True

        Else
            Puesto = InputBox("Nº DE PUESTO", "")
            Return False
        End If
    End Function
    Private _Puesto As String
    ''' <summary>
    ''' A forced station always wins. An empty value triggers LeerPuesto, and "000" is used if it is
    ''' still empty. A cached value that is not exactly three characters is replaced with "001". For
    ''' example, "12" read from the table is returned once as "12", then the next read turns it into
    ''' "001".
    ''' </summary>
    Public Property Puesto() As String
        Get

            If PuestoForzado <> "" Then
                _Puesto = PuestoForzado
                Return PuestoForzado
            End If

            If _Puesto = "" Then
                LeerPuesto()
                If _Puesto = "" Then
                    _Puesto = "000"
                End If

            Else
                If _Puesto.Length <> 3 Then
                    _Puesto = "001"
                End If
            End If

            Return _Puesto
        End Get
        Set(value As String)
            _Puesto = value
        End Set
    End Property
    Public Property Fecha As System.DateTime
    ''' <summary>
    ''' Fecha and Now are compared by their short date text. On the same day, the current time (Now)
    ''' is returned unless OmitirHoras is set. On any other day, Fecha is returned unchanged. For
    ''' example, with Fecha at today 08:00 and the clock at 10:30, the result is today 10:30; with
    ''' Fecha set to yesterday, the result is always yesterday's value.
    ''' </summary>
    Public Function DimeFecha(Optional OmitirHoras As Boolean = False) As DateTime
        Try
            If Format(Fecha, "d") = Format(Now, "d") Then
                If OmitirHoras Then
                    Return Fecha
                Else
                    Return Now
                End If
            Else
                Return Fecha
            End If

        Catch ex As Exception
            MostrarError(ex, "")
            Return Now
        End Try
    End Function
    Private _SeparadorDecimal As String

    ''' <summary>
    ''' Copied from SL.Sistema on the first read and reused while non-empty.
    ''' </summary>
    Public ReadOnly Property SeparadorDecimal As String
        Get
            If _SeparadorDecimal = "" Then
                _SeparadorDecimal = SL.Sistema.SeparadorDecimal
            End If
            Return _SeparadorDecimal
        End Get
    End Property

    Public ReadOnly Property NombreMaquina() As String
        Get
            Return Environment.MachineName
        End Get
    End Property

    ''' <summary>
    ''' With no parent, the search form opens modally. With a parent, it opens as a non-modal MDI
    ''' child, which requires the parent to be an MDI container; otherwise WinForms throws, and the
    ''' error is shown and False returned.
    ''' </summary>
    Public Function WinPantallaBuscador(formPadre As System.Windows.Forms.Form) As Boolean
        Try

            Dim otroForm As New FrmBuscador(Me)

            If formPadre Is Nothing Then
                otroForm.ShowDialog()
            Else
                otroForm.MdiParent = formPadre
                otroForm.Show()
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Nothing when there is no __Auth; dbComunes and dbE then also return Nothing, and
    ''' ParametroConfiguracion relies on this to return "".
    ''' </summary>
    Public ReadOnly Property Conexion() As __Conexion
        Get
            If _auth Is Nothing Then Return Nothing
            Return _auth.Conexion
        End Get
    End Property
    Public ReadOnly Property dbComunes() As __DB
        Get
            If Me.Conexion Is Nothing Then Return Nothing
            Return Me.Conexion.Db(__Conexion.BasesDeDatos.dbComunes)
        End Get
    End Property
    Public ReadOnly Property dbE() As __DB
        Get
            If Me.Conexion Is Nothing Then Return Nothing
            Return Me.Conexion.Db(__Conexion.BasesDeDatos.dbEmpresa)
        End Get
    End Property

    Private _FormatoPeso As String
    ''' <summary>
    ''' When empty, the value is taken from the "FormatoPeso" configuration parameter, with "0.00"
    ''' as the final default. ConectarEmpresa overwrites it with the company's own field, and an
    ''' empty company value makes the next read fall back to configuration again.
    ''' </summary>
    Public Property FormatoPeso As String
        Get
            If _FormatoPeso = "" Then
                _FormatoPeso = ParametroConfiguracion("FormatoPeso")
                If _FormatoPeso = "" Then
                    _FormatoPeso = "0.00"
                End If
            End If
            Return _FormatoPeso
        End Get
        Set(value As String)
            _FormatoPeso = value
        End Set
    End Property
    Private _Herramientas As __Herramientas
    Public ReadOnly Property Herramientas() As __Herramientas
        Get
            If _Herramientas Is Nothing Then

                _Herramientas = New __Herramientas(Me)

            End If

            Return _Herramientas
        End Get
    End Property
    ''' <summary>
    ''' The three constructors differ only in how __Auth is built: standalone, as a child of a
    ''' parent __Auth named after this assembly, or around an existing connection. Each starts Fecha
    ''' at the current time.
    ''' </summary>
    Sub New()
        _auth = New __Auth(Me)
        Me.Fecha = Now
    End Sub

    Sub New(ByVal AuthParent As __Auth)
        _auth = New __Auth(Me.GetType().Assembly.GetName.Name, AuthParent)
        Me.Fecha = Now
    End Sub

    Sub New(conexion_ As __Conexion)
        _auth = New __Auth(conexion_)
        Me.Fecha = Now
    End Sub

    Public ReadOnly Property CodigoAccesoRapido(usuario As String) As String
        Get
            ' Delegates to __Identificacion with the fixed application key "StrT".
            Return __Identificacion.__CodigoAccesoRapido(usuario, "StrT")

        End Get
    End Property
    ''' <summary>
    ''' Clears everything ReiniciarEmpresa clears, then also drops _Sistema.
    ''' </summary>
    Public Function ReiniciarSistema() As Boolean
        If ReiniciarEmpresa() Then
            _Sistema = Nothing
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Drops the lazily built helpers and the company object, and sets IniciarParametros so the
    ''' next ParametroConfiguracion call discards its cache. Always returns True.
    ''' </summary>
    Public Function ReiniciarEmpresa() As Boolean
        _Herramientas = Nothing
        _Utilidades = Nothing
        _v_Empresa = Nothing
        IniciarParametros = True
        Return True
    End Function
    Private _Utilidades As __Utilidades

    Public ReadOnly Property Utilidades() As __Utilidades
        Get
            If _Utilidades Is Nothing Then
                _Utilidades = New __Utilidades(Me)
            End If

            Return _Utilidades
        End Get
    End Property

    ''' <summary>
    ''' Describes where user and profile data live (S_Usuarios, S_Perfiles and their columns) for
    ''' the legacy identification structure, and sets a fixed password when a concrete user name is
    ''' given. Without an "ArchivoSQL" entry in the local configuration, the identification is built
    ''' directly. Otherwise, an empty or "{Preguntar}" user opens a login form in a loop that only
    ''' exits once a user authenticates; cancelling just shows the form again.
    ''' </summary>
    Public Shared Function __IdentificacionStrTrazabilidad(dbS As __DB, usuario As String) As __Identificacion
        Dim dIdent As NorsaNia.__Identificacion.EvdebexIdentificacion__OLD

        dIdent = Nothing
        dIdent.TablaUsuarios = "S_Usuarios"
        dIdent.CampoIdUsuario = ""
        dIdent.CampoUsuario = "Usuario"
        dIdent.CampoNombreUsuario = "Descripcion"
        dIdent.CampoPerfilUsuario = "Perfil"
        dIdent.CampoPassword = "Password"
        dIdent.TablaPerfiles = "S_Perfiles"
        dIdent.CampoIdPerfil = ""
        dIdent.CampoPerfil = "Perfil"
        dIdent.CampoNombrePerfil = "Descripcion"
        dIdent.CampoPin = "Pin"

        dIdent.Usuario = usuario

        If usuario <> "" AndAlso usuario <> "{Preguntar}" Then
            dIdent.Password = "<PASSWORD_USUARIO>"

        End If

        Dim archivoSQL As String = SL.Sistema.Archivo.Configuracion.LeerParametro("ArchivoSQL")
        If archivoSQL = "" Then
            Return New __Identificacion(dbS, dIdent, Nothing)
        Else
            Dim conf = New __Config("CalriRia", "", "", "", Nothing)

            Select Case dIdent.Usuario
                Case "", "{Preguntar}"

                    While True
                        Dim instancia = New FrmUsuarioPassword("")
                        Dim res = instancia.ShowDialog()
                        If res = DialogResult.OK Then
                            dIdent.Usuario = instancia.TUsuario.Text
                            dIdent.Password = instancia.TPassWord.Text

                            Dim u = dIdent.Usuario
                            If u <> "" AndAlso u <> "{Preguntar}" Then
                                Dim ident As New __Identificacion(dbS, dIdent, conf)
                                If ident.Usuario.Autenticado Then
                                    Return ident
                                End If
                            End If

                        End If
                    End While
                Case Else

            End Select
            ' A named user who fails authentication gets a message, and End then stops the whole
            ' application.
            Dim ident1 As New __Identificacion(dbS, dIdent, Nothing)
            If ident1.Usuario.Autenticado Then
                Return ident1
            Else
                Util.DarMensaje("Usuario no autenticado")
                End
                Return Nothing
            End If

        End If
    End Function
    ''' <summary>
    ''' Builds a SQL Server __DB named "StrTrazabilidad" from the given connection string, with
    ''' fixed credentials and a timeout of 45, then delegates to the overload above.
    ''' </summary>
    Public Shared Function __IdentificacionStrTrazabilidad(cadenaCnx As String, usuario As String) As NorsaNia.__Identificacion

        Dim dbs = New __DB(__DB.TiposConexion.SQLServer, cadenaCnx, "StrTrazabilidad", Nothing, "str", "<PASSWORD_SQL>", 45, "")

        Return __IdentificacionStrTrazabilidad(dbs, usuario)
    End Function
    Public Property IniciarParametros As Boolean

    ''' <summary>
    ''' Parallel cache of parameter names and values; entries occupy indexes 1 to _NumParametros.
    ''' </summary>
    Private _Parametros As String()
    Private _Valores As String()
    Private _NumParametros As Integer

    ''' <summary>
    ''' Returns "" when no company database is connected. Values already looked up, including empty
    ''' ones, come from the cache with a linear search. Otherwise the value is read from TB_CONFIG,
    ''' post-processed and appended to the cache.
    ''' </summary>
    Public Function ParametroConfiguracion(parametro As String) As String
        Try

            If dbE Is Nothing Then Return ""

            Dim valor As String = ""
            ' Set by ReiniciarEmpresa and DesconectarEmpresa, so every company switch starts with
            ' an empty cache.
            If IniciarParametros Then
                _NumParametros = 0
                _Parametros = New String(1) {}
                _Valores = New String(1) {}
                IniciarParametros = False
            End If
            For indice = 1 To _NumParametros
                If _Parametros(indice) = parametro Then
                    Return _Valores(indice)
                End If
            Next

            Dim sql As String
            ' Selects every row for the parameter whose user, station and profile either match the
            ' current ones or are "*". Single quotes are doubled in each value.
            sql = "SELECT * FROM " & dbE.SQL.ColocarPrefijoTabla(tablaConfig) & " WHERE PARAMETRO='" & Replace(parametro, "'", "''") & "'" &
                   " AND (USUARIO='" & Replace(Identificacion.Usuario.Codigo, "'", "''") & "' OR USUARIO='*')" &
                   " AND (PUESTO='" & Replace(Puesto, "'", "''") & "' OR PUESTO='*')" &
                   " AND (PERFIL='*' OR PERFIL='" & Replace(Identificacion.Perfil, "'", "''") & "')"

            Dim r As DataTable = dbE.DataTable(sql, Nothing, "Table", False)

            If r IsNot Nothing Then
                Dim col As Integer = 0
                Dim hayValorEspecifico As Boolean
                ' Rows are taken in database order. The first row gives the default. A row with a
                ' specific user wins at once. A station-specific row overrides earlier rows. A
                ' profile-specific row counts only if no station row has been seen. For example,
                ' with rows (user, station, profile, value) = (*,*,*,A), (*,P01,*,B), (*,*,ADM,C),
                ' the result is B; with C before B, the result is still B.
                For Each nuevo As DataRow In r.Rows


                    col += 1
                    Dim valor2 = nuevo("VALOR").ToString
                    If col = 1 Then
                        valor = valor2
                    End If

                    Dim usuario = nuevo("USUARIO").ToString
                    Dim perfil = nuevo("PERFIL").ToString
                    Dim puestoFila = nuevo("PUESTO").ToString

                    If usuario <> "*" Then
                        valor = valor2
                        Exit For
                    Else
                        If puestoFila <> "*" Then
                            hayValorEspecifico = True
                            valor = valor2

                        Else
                            If perfil <> "*" Then
                                If Not hayValorEspecifico Then
                                    valor = valor2

                                End If
                            End If


                        End If
                    End If

                Next

            End If

            If valor Is Nothing Then valor = ""
            ' The "{{.}}" placeholder is replaced by the system decimal separator, so numeric
            ' values can be stored independently of locale.
            If InStr(valor, "{{.}}") > 0 Then
                valor = valor.Replace("{{.}}", SL.Sistema.SeparadorDecimal)
            End If

            If valor <> "" Then
                ' A case-insensitive prefix of FILE:, FILE_UTF7: or FILE_UTF8: makes the rest of
                ' the value a file path whose content becomes the value, read with the default,
                ' UTF-7 or UTF-8 encoding. If the file does not exist, the path itself is
                ' returned. The value must be longer than the prefix.
                If valor.Length > 5 AndAlso valor.Substring(0, 5).ToUpper = "FILE:" Then
                    valor = valor.Substring(5)
                    If IO.File.Exists(valor) Then
                        valor = IO.File.ReadAllText(valor, System.Text.Encoding.Default)
                    End If
                ElseIf valor.Length > 10 AndAlso valor.Substring(0, 10).ToUpper = "FILE_UTF7:" Then
                    valor = valor.Substring(10)
                    If IO.File.Exists(valor) Then
                        valor = IO.File.ReadAllText(valor, System.Text.Encoding.UTF7)
                    End If
                ElseIf valor.Length > 10 AndAlso valor.Substring(0, 10).ToUpper = "FILE_UTF8:" Then
                    valor = valor.Substring(10)
                    If IO.File.Exists(valor) Then
                        valor = IO.File.ReadAllText(valor, System.Text.Encoding.UTF8)
                    End If
                End If
            End If

            ' The arrays grow by one element per new parameter; ReDim Preserve keeps the entries
            ' already cached.
            _NumParametros += 1
            ReDim Preserve _Parametros(_NumParametros)
            ReDim Preserve _Valores(_NumParametros)
            _Parametros(_NumParametros) = parametro
            _Valores(_NumParametros) = valor
            Return valor

        Catch e As Exception
            ' On an error, "" is returned and nothing is cached, so the next call queries again.
            MostrarError(e, "")
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' The prompt is passed ByRef, so the caller's variable receives the default text when it was
    ''' empty. "BLOQUEO" checks the entry against CodigoBloqueo; any other type checks it against
    ''' CodigoBorrado, where a configured "0" switches to a code built from a fixed prefix and
    ''' today's two-digit day. A wrong entry shows a message, while cancelling the input box returns
    ''' False silently.
    ''' </summary>
    Public Function ClaveAdministradorOK(Optional ByRef pregunta As String = "", Optional ByRef tipoClave As String = "") As Boolean
        Try

            Dim Clave As String = ""
            If pregunta = "" Then
                pregunta = "Código administrador:"
            End If

            If Util.StrInputBox(pregunta, Clave, False, False, "", False, False, False, True) Then

                Select Case tipoClave
                    Case "BLOQUEO"
                        Dim cod = ParametroConfiguracion("CodigoBloqueo")
                        If Clave = cod Then
                            Return True
                        End If
                    Case Else
                        Dim cod = ParametroConfiguracion("CodigoBorrado")
                        If cod = "0" Then
                            cod = "112" & Format(Now, "dd")
                        End If

                        If Clave = cod Then
                            Return True
                        End If

                End Select

                MsgBox("Clave incorrecta")

            End If

            Return False

        Catch e As Exception
            MostrarError(e, "")
            Return False
        End Try

    End Function

#Region "Empresa actual "

    ''' <summary>
    ''' Cleared by ReiniciarEmpresa and DesconectarEmpresa.
    ''' </summary>
    Private WithEvents _v_Empresa As __Empresa

    ''' <summary>
    ''' Shows a splash form that the Finally block always closes. With an empty code, the first
    ''' company by Orden and Empresa is used. The access check runs before the current company is
    ''' dropped, so a refused company leaves the previous connection in place.
    ''' </summary>
    Public Function ConectarEmpresa(codigoEmpresa As String) As Boolean
        Dim splash = New frmInicio
        splash.Show()
        splash.Refresh()
        Try

            Dim sql = "SELECT Conexion,Empresa from T_Empresas"
            If codigoEmpresa <> "" Then
                sql += " WHERE Empresa=" & dbComunes.SQL.PonComillas(codigoEmpresa)
            Else
                sql += " ORDER BY Orden,Empresa"
            End If
            Dim r = dbComunes.DimeDataRow(sql)

            If r Is Nothing Then Throw New Exception("Empresa no encontrada: " & codigoEmpresa)
            Dim emp = r(1).ToString
            Dim usu = Me.Identificacion.Usuario.Codigo
            Dim per As String = ""
            ' per is filled ByRef with the user's profile so that it can appear in the error
            ' message.
            If Not Sistema.Empresa.TieneAcceso(emp, usu, per) Then
                Throw New Exception("No tiene acceso a la empresa " & codigoEmpresa & vbCrLf &
                                    "Usuario:" & usu & vbCrLf &
                                    "Perfil:" & per)
            End If

            ' Clears the parameter cache, process, delegation and company code so that nothing
            ' from the previous company is reused.
            DesconectarEmpresa()

            Dim cnx = r(0).ToString
            Dim diccionario = CargarDiccionario(emp)
            Dim dbE = New __DB(__DB.TiposConexion.SQLServer, cnx, emp, diccionario, "", "", Me.CommandTimeoutDefecto, emp)
            If dbE.Conectar Then
                ' The company database must be registered before the parameter read below, because
                ' ParametroConfiguracion returns "" while dbE is Nothing.
                Me.Conexion.Conectar(__Conexion.BasesDeDatos.dbEmpresa, dbE)
                Sistema.Empresa.Codigo = emp

                ' A "Delegacion" configuration parameter overrides the company's default
                ' delegation; an empty result leaves the delegation as cleared.
                Dim pdelegacion = Me.ParametroConfiguracion("Delegacion")
                If pdelegacion = "" Then
                    pdelegacion = Sistema.Empresa.DimeDelegacionDefecto(emp)
                End If
                If pdelegacion <> "" Then
                    Sistema.Empresa.Delegacion = pdelegacion
                End If


                _FormatoPeso = Sistema.Empresa.DimeValorCampo(Sistema.Empresa.Codigo, "FormatoPeso", False)

                Return True
            Else
                Throw New Exception("Error conectando la base de datos de la empresa: " & emp)
            End If

        Catch ex As Exception
            MostrarError(ex, "")
            ' Any failure after the access check also disconnects, so no partly loaded company
            ' remains.
            DesconectarEmpresa()
            Return False
        Finally
            splash.Close()
        End Try

    End Function

    ''' <summary>
    ''' Restores the "Iniciar" sentinels so that Proceso and TipoTransformacion are read again after
    ''' the next connection.
    ''' </summary>
    Public Function DesconectarEmpresa() As Boolean
        Try
            IniciarParametros = True
            _Proceso = "Iniciar"
            _TipoTransformacion = "Iniciar"
            Sistema.Empresa.Delegacion = ""
            Sistema.Empresa.Codigo = ""
            Me.Conexion.Desconectar(__Conexion.BasesDeDatos.dbEmpresa)
            _v_Empresa = Nothing
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

#End Region
#End Region
End Class
