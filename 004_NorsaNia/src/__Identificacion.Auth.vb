Imports System.Security.Cryptography

''' <summary>
''' The identification of the programs that read their databases and users from a settings file
''' (StrConfig.__Config): the connections of each database, the sign-in of the application's
''' user, and the change of application or environment.
''' </summary>
Partial Public Class __Identificacion

    ''' <summary>
    ''' The database of a slot read from the settings: TipoConexion, Cadena and NombreConexion for
    ''' the principal one, with the suffix DBS or DBM for the system and master ones. Nothing when
    ''' the settings give no connection string.
    ''' </summary>
    Public Shared Function __LeerConfig_Db(config As StrConfig.__Config, base As __Conexion.BasesDeDatos) As SW.__DB
        If config Is Nothing Then Return Nothing
        Dim sufijo As String = ""
        Select Case base
            Case __Conexion.BasesDeDatos.Sistema : sufijo = "DBS"
            Case __Conexion.BasesDeDatos.DBM : sufijo = "DBM"
        End Select
        Dim cadena As String = config.LeerClave("Cadena" & sufijo, "", False)
        If cadena = "" Then Return Nothing
        Dim tipo As SL.__DB.TiposConexion = SL.__DB.__DimeTipoConexion(config.LeerClave("TipoConexion" & sufijo, "SQL", False))
        Return New SW.__DB(tipo, cadena, config.LeerClave("NombreConexion" & sufijo, base.ToString, False))
    End Function

    ''' <summary>
    ''' The identification of an application from its settings (read from the program's
    ''' Entorno, ArchivoSQL and ArchivoINI parameters when none are given): users in S_Usuarios of
    ''' the system database. A user given on the command line is taken as signed in; otherwise the
    ''' user is asked. Nothing when nobody signs in.
    ''' </summary>
    Public Shared Function __CrearIdentificacion(aplicacion As String, Optional usuario As String = "", Optional password As String = "", Optional config As StrConfig.__Config = Nothing,
                                                 Optional modoInicio As ModosInicio = ModosInicio.LineaComandos) As __Identificacion
        If config Is Nothing Then
            Dim leer = Function(p As String) SL.Sistema.Archivo.Configuracion.LeerParametro(p)
            config = New StrConfig.__Config(aplicacion, leer("Entorno"), leer("ArchivoSQL"), leer("ArchivoINI"))
        End If
        Dim dbs As SW.__DB = __LeerConfig_Db(config, __Conexion.BasesDeDatos.Sistema)
        If dbs Is Nothing Then dbs = __LeerConfig_Db(config, __Conexion.BasesDeDatos.Principal)
        If dbs Is Nothing OrElse Not dbs.Conectar() Then Throw New Exception("No se ha podido conectar con la base de datos del sistema de " & aplicacion)
        Dim d As EvdebexIdentificacion__OLD = Nothing
        d.TablaUsuarios = "S_Usuarios" : d.CampoIdUsuario = "IdUsuario" : d.CampoUsuario = "Usuario" : d.CampoNombreUsuario = "Nombre" : d.CampoPassword = "Password"
        d.Usuario = usuario
        If modoInicio <> ModosInicio.LineaComandos Then d.Password = password
        Dim ident As New __Identificacion(dbs, d, config)
        ident.DominioConfig = config.LeerClave("Dominio", "", False)
        ident.Entorno = config.Env
        ident.CambiarAplicacion(aplicacion)
        If Not ident.Usuario.Autenticado AndAlso Not ident.WinAutenticar() Then Return Nothing
        Return ident
    End Function

    ''' <summary>Asks for user and password (and domain) until they sign in or the user cancels.</summary>
    Public Function WinAutenticar() As Boolean
        Do
            Dim u As String = InputBox("Usuario", Aplicacion, _usuario.Codigo).Trim
            If u = "" Then Return False
            Dim p As String = InputBox("Contraseña de " & u, Aplicacion)
            If Autenticar(u, p, DominioConfig) Then Return True
            SW.Util.DarMensaje("Usuario o contraseña incorrectos")
        Loop
    End Function

    ''' <summary>
    ''' Sets the application (and its id from S_Aplicaciones, when the table has it) whose permissions apply,
    ''' given by its name or its program's AssemblyName (as the hub's buttons hand it on).
    ''' </summary>
    Public Function CambiarAplicacion(aplicacion_ As String) As Boolean
        Aplicacion = If(aplicacion_, "")
        Dim dt As DataTable = If(_db Is Nothing, Nothing, __Consulta.Tabla(_db, "SELECT IdAplicacion, Aplicacion FROM S_Aplicaciones WHERE Aplicacion=@p0 OR AssemblyName=@p0 ORDER BY CASE WHEN Aplicacion=@p0 THEN 0 ELSE 1 END", Aplicacion))
        IdAplicacion = If(dt Is Nothing OrElse dt.Rows.Count = 0, 0, SL.__DB.__A_Integer(dt.Rows(0)(0)))
        If IdAplicacion > 0 Then Aplicacion = dt.Rows(0)(1).ToString
        LeerPerfilAplicacion()
        BorrarCache()
        Return True
    End Function

    ''' <summary>
    ''' The same signed-in user for another application, with that application's settings
    ''' (&lt;App&gt;_&lt;Entorno&gt;.ini beside this one's) and so its own databases.
    ''' </summary>
    Public Function Clonar(aplicacion_ As String) As __Identificacion
        Dim c As __Identificacion = DirectCast(MemberwiseClone(), __Identificacion)
        If _config IsNot Nothing Then c._config = New StrConfig.__Config(aplicacion_, _config.Env, _config.ArchivoSQL, IO.Path.GetDirectoryName(_config.Archivo))
        c._cachePermisos = New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
        c._permisosEntidades = Nothing
        c.CambiarAplicacion(aplicacion_)
        Return c
    End Function

    ''' <summary>Users signed in by their password (not by the domain) may change it.</summary>
    Public ReadOnly Property PuedeCambiarPasswordLocal As Boolean
        Get
            Return _usuario.Autenticado AndAlso _usuario.Dominio = "" AndAlso _d.CampoPassword <> ""
        End Get
    End Property

    ''' <summary>An administrator sets a new password for a user (the signed-in one when none is given).</summary>
    Public Function WinPantallaRestaurarPasswordLocal(Optional usuario As String = "", Optional idUsuario As Integer = 0) As Boolean
        If usuario = "" AndAlso idUsuario = 0 Then usuario = _usuario.Codigo
        If usuario <> _usuario.Codigo AndAlso Not _usuario.Administrador Then Return False
        Dim nueva As String = InputBox("Nueva contraseña de " & If(usuario <> "", usuario, idUsuario.ToString), Aplicacion)
        If nueva = "" Then Return False
        Dim donde As String = If(usuario <> "" OrElse _d.CampoIdUsuario = "", _d.CampoUsuario & "=@p1", _d.CampoIdUsuario & "=@p2")
        Return __Consulta.Ejecutar(_db, "UPDATE " & _d.TablaUsuarios & " SET " & _d.CampoPassword & "=@p0 WHERE " & donde, nueva, usuario, idUsuario) > 0
    End Function

    ''' <summary>The data dictionary of the system database.</summary>
    Public Function WinPantallaDiccionarioSistema() As Boolean
        If _db Is Nothing Then
            SW.Util.DarMensaje("La base de datos del sistema no tiene diccionario")
            Return False
        End If
        ' Without a dictionary file the window shows the tables the database itself reports.
        Return SW.__Diccionario.__w_Mostrar(_db.Diccionario, Nothing, _db)
    End Function

    ''' <summary>A short code a user can start a program with instead of his name: eight hexadecimal digits derived from the user and the program.</summary>
    Public Shared Function __CodigoAccesoRapido(usuario As String, Optional programa As String = "") As String
        Using sha As SHA256 = SHA256.Create()
            Dim h As Byte() = sha.ComputeHash(Text.Encoding.UTF8.GetBytes(If(usuario, "").ToUpperInvariant & "|" & If(programa, "")))
            Return BitConverter.ToString(h, 0, 4).Replace("-", "")
        End Using
    End Function

End Class
