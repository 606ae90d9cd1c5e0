''' <summary>
''' The signed-in user of a program: who he is (user, profile, environment, application), how he
''' was authenticated (password in the users table or the Active Directory domain), whom he
''' impersonates, and the permissions granted or denied to users, profiles and roles.
''' </summary>
Partial Public Class __Identificacion

    ''' <summary>Tables and fields of users and profiles, as the programs describe them.</summary>
    Public Structure EvdebexIdentificacion__OLD
        Dim TablaUsuarios As String
        Dim CampoIdUsuario As String
        Dim CampoUsuario As String
        Dim CampoNombreUsuario As String
        Dim CampoPerfilUsuario As String
        Dim CampoPassword As String
        Dim TablaPerfiles As String
        Dim CampoIdPerfil As String
        Dim CampoPerfil As String
        Dim CampoNombrePerfil As String
        Dim CampoPin As String
        Dim Usuario As String
        Dim Password As String
        Dim Dominio As String
    End Structure

    Public Enum ModosInicio
        Normal
        LineaComandos
        ActiveDirectory
    End Enum

    ''' <summary>A table of users, profiles or roles with its id, code and name fields.</summary>
    Public Class EvdebexTabla
        Public Property Tabla As String = ""
        Public Property CampoId As String = ""
        Public Property CampoCodigo As String = ""
        Public Property CampoNombre As String = ""
        Public Sub New(tabla_ As String, campoId_ As String, campoCodigo_ As String, campoNombre_ As String)
            Tabla = If(tabla_, "") : CampoId = If(campoId_, "") : CampoCodigo = If(campoCodigo_, "") : CampoNombre = If(campoNombre_, "")
        End Sub
    End Class

    ''' <summary>The signed-in user, and the one he impersonates.</summary>
    Public Class EvdebexUsuario
        Public Property Id As Integer
        Public Property Codigo As String = ""
        Public Property Nombre As String = ""
        Public Property Administrador As Boolean
        Public Property Autenticado As Boolean
        Public Property Empleado As String = ""
        Public Property EmpleadoAD As String = ""
        Public Property Dominio As String = ""
        Public Property SuplantadoId As Integer
        Public Property SuplantadoCodigo As String = ""
        Public Property SuplantadoEmpleado As String = ""
    End Class

    Private ReadOnly _db As SW.__DB
    Private ReadOnly _d As EvdebexIdentificacion__OLD
    Private _config As StrConfig.__Config
    Private ReadOnly _usuario As New EvdebexUsuario
    Private _perfil As String = ""
    Private _idPerfil As Integer
    Private _permisosEntidades As __PermisosEntidades
    Private _cachePermisos As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)

    Public Property IdEntorno As Integer
    Public Property Entorno As String = ""
    Public Property IdAplicacion As Integer
    Public Property Aplicacion As String = ""
    ''' <summary>Active Directory domain used when the user gives none.</summary>
    Public Property DominioConfig As String = ""
    Public Property TablaRoles As New EvdebexTabla("", "", "", "")

    ''' <summary>
    ''' Reads the user of d from its table. With a password (or a domain) the user is authenticated
    ''' against it; a user given without password is taken as signed in by the program; user {Preguntar} is asked for.
    ''' </summary>
    Public Sub New(dbSistema As SW.__DB, d As EvdebexIdentificacion__OLD, Optional config As StrConfig.__Config = Nothing)
        _db = dbSistema
        _d = d
        _config = config
        Aplicacion = My.Application.Info.AssemblyName
        If Not String.IsNullOrEmpty(d.Usuario) AndAlso d.Usuario <> "{Preguntar}" Then
            If String.IsNullOrEmpty(d.Password) AndAlso String.IsNullOrEmpty(d.Dominio) Then
                _usuario.Autenticado = LeerUsuario(d.Usuario)
            Else
                Autenticar(d.Usuario, d.Password, d.Dominio)
            End If
        ElseIf d.Usuario = "{Preguntar}" Then
            WinAutenticar()
        End If
    End Sub

    Public ReadOnly Property Usuario As EvdebexUsuario
        Get
            Return _usuario
        End Get
    End Property

    Public ReadOnly Property DbSistema As SW.__DB
        Get
            Return _db
        End Get
    End Property

    Public ReadOnly Property Config As StrConfig.__Config
        Get
            Return _config
        End Get
    End Property

    Public ReadOnly Property Perfil As String
        Get
            Return _perfil
        End Get
    End Property

    Public ReadOnly Property IdPerfil As Integer
        Get
            Return _idPerfil
        End Get
    End Property

    Public ReadOnly Property TablaUsuarios As EvdebexTabla
        Get
            Return New EvdebexTabla(_d.TablaUsuarios, _d.CampoIdUsuario, _d.CampoUsuario, _d.CampoNombreUsuario)
        End Get
    End Property

    Public ReadOnly Property TablaPerfiles As EvdebexTabla
        Get
            Return New EvdebexTabla(_d.TablaPerfiles, _d.CampoIdPerfil, _d.CampoPerfil, _d.CampoNombrePerfil)
        End Get
    End Property

    Public ReadOnly Property PermisosEntidades As __PermisosEntidades
        Get
            If _permisosEntidades Is Nothing Then _permisosEntidades = New __PermisosEntidades(Me)
            Return _permisosEntidades
        End Get
    End Property

#Region "Autenticación"

    ''' <summary>Loads the user's row (id, name, profile, administrator flag). False when the user does not exist.</summary>
    Private Function LeerUsuario(codigo As String) As Boolean
        If _db Is Nothing OrElse String.IsNullOrEmpty(_d.TablaUsuarios) Then Return False
        Dim dt As DataTable = __Consulta.Tabla(_db, "SELECT * FROM " & _d.TablaUsuarios & " WHERE " & _d.CampoUsuario & "=@p0", codigo)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
        Dim r As DataRow = dt.Rows(0)
        _usuario.Codigo = r(_d.CampoUsuario).ToString
        If _d.CampoIdUsuario <> "" Then _usuario.Id = SL.__DB.__A_Integer(r(_d.CampoIdUsuario))
        If _d.CampoNombreUsuario <> "" Then _usuario.Nombre = SL.__DB.__A_Texto(r(_d.CampoNombreUsuario))
        If dt.Columns.Contains("Administrador") Then _usuario.Administrador = SL.__DB.__A_Boolean(r("Administrador"))
        If dt.Columns.Contains("Empleado") Then _usuario.Empleado = SL.__DB.__A_Texto(r("Empleado"))
        If _d.CampoPerfilUsuario <> "" Then _perfil = SL.__DB.__A_Texto(r(_d.CampoPerfilUsuario))
        If _perfil <> "" AndAlso _d.TablaPerfiles <> "" Then
            Dim p As DataTable = __Consulta.Tabla(_db, "SELECT * FROM " & _d.TablaPerfiles & " WHERE " & _d.CampoPerfil & "=@p0", _perfil)
            If p IsNot Nothing AndAlso p.Rows.Count > 0 Then
                If _d.CampoIdPerfil <> "" Then _idPerfil = SL.__DB.__A_Integer(p.Rows(0)(_d.CampoIdPerfil))
                If p.Columns.Contains("Administrador") AndAlso SL.__DB.__A_Boolean(p.Rows(0)("Administrador")) Then _usuario.Administrador = True
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Authenticates a user: against the Active Directory domain when one is given (or set in
    ''' DominioConfig), else against the password of the users table. The user must exist in the
    ''' users table either way.
    ''' </summary>
    Public Function Autenticar(usuario As String, password As String, Optional dominio As String = "") As Boolean
        _usuario.Autenticado = False
        If String.IsNullOrEmpty(dominio) Then dominio = DominioConfig
        Dim ok As Boolean
        If Not String.IsNullOrEmpty(dominio) Then
            Dim empleadoAD As String = ""
            Try
                ok = ActiveDirectoryAuthenticator.__AutenticarAD(dominio, usuario, password, empleadoAD)
            Catch ex As Exception
                ' A rejected password is reported by the directory as an error.
                Trace.WriteLine("AD: " & ex.Message)
                ok = False
            End Try
            If ok Then
                _usuario.Dominio = dominio
                _usuario.EmpleadoAD = empleadoAD
            End If
        Else
            If _db Is Nothing OrElse String.IsNullOrEmpty(_d.CampoPassword) Then Return False
            Dim dt As DataTable = __Consulta.Tabla(_db, "SELECT " & _d.CampoPassword & " FROM " & _d.TablaUsuarios & " WHERE " & _d.CampoUsuario & "=@p0", usuario)
            ok = dt IsNot Nothing AndAlso dt.Rows.Count = 1 AndAlso SL.__DB.__A_Texto(dt.Rows(0)(0)) = If(password, "")
        End If
        If ok Then ok = LeerUsuario(usuario)
        _usuario.Autenticado = ok
        If ok Then LeerPerfilAplicacion()
        BorrarCache()
        Return ok
    End Function

    Public ReadOnly Property HaySuplantacion As Boolean
        Get
            Return _usuario.SuplantadoCodigo <> ""
        End Get
    End Property

    Public ReadOnly Property UsuarioParaPermisos As String
        Get
            Return If(HaySuplantacion, _usuario.SuplantadoCodigo, _usuario.Codigo)
        End Get
    End Property

    Public ReadOnly Property IdUsuarioParaPermisos As Integer
        Get
            Return If(HaySuplantacion, _usuario.SuplantadoId, _usuario.Id)
        End Get
    End Property

    Public ReadOnly Property EmpleadoParaPermisos As String
        Get
            Return If(HaySuplantacion, _usuario.SuplantadoEmpleado, _usuario.Empleado)
        End Get
    End Property

    ''' <summary>An administrator acts with the permissions of another user. False when that user does not exist.</summary>
    Public Function SuplantarUsuario(usuario As String, Optional idUsuario As Integer = 0) As Boolean
        If Not _usuario.Administrador Then Return False
        Dim dt As DataTable = __Consulta.Tabla(_db, "SELECT * FROM " & _d.TablaUsuarios & " WHERE " & _d.CampoUsuario & "=@p0", usuario)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
        _usuario.SuplantadoCodigo = usuario
        _usuario.SuplantadoId = If(idUsuario <> 0, idUsuario, If(_d.CampoIdUsuario <> "", SL.__DB.__A_Integer(dt.Rows(0)(_d.CampoIdUsuario)), 0))
        _usuario.SuplantadoEmpleado = If(dt.Columns.Contains("Empleado"), SL.__DB.__A_Texto(dt.Rows(0)("Empleado")), "")
        BorrarCache()
        Return True
    End Function

    Public Function CancelarSuplantacion() As Boolean
        _usuario.SuplantadoCodigo = ""
        _usuario.SuplantadoId = 0
        _usuario.SuplantadoEmpleado = ""
        BorrarCache()
        Return True
    End Function

#End Region

#Region "Permisos"

    Public Function BorrarCache() As Boolean
        _cachePermisos.Clear()
        Return True
    End Function

    ''' <summary>Permission rows of an action (all elements), read once until BorrarCache.</summary>
    Private Function FilasPermiso(accion As String) As DataTable
        If _cachePermisos.ContainsKey(accion) Then Return _cachePermisos(accion)
        Dim dt As DataTable = Nothing
        If _db IsNot Nothing Then
            dt = __Consulta.Tabla(_db, "SELECT * FROM " & PermisosEntidades.Tabla & " WHERE IdEntorno=@p0 AND IdAplicacion=@p1 AND Accion=@p2", IdEntorno, IdAplicacion, accion)
        End If
        _cachePermisos(accion) = dt
        Return dt
    End Function

    ''' <summary>
    ''' Whether the user may do an action on an element (by id, or by name when the id is 0).
    ''' Without permission rows everyone may. Otherwise the row of the user wins over the row of
    ''' his role, and that over the row of his profile; a row for one entity wins over the row for
    ''' all ("*"). When no row reaches him, he may only if the action was only denied to others.
    ''' </summary>
    Public Function TienePermiso(accion As String, idElemento As Integer, elemento As String) As Boolean
        If _usuario.Administrador AndAlso Not HaySuplantacion Then Return True
        Dim dt As DataTable = FilasPermiso(accion)
        If dt Is Nothing Then Return True
        Dim filas = dt.Rows.Cast(Of DataRow).Where(Function(r) If(idElemento <> 0, SL.__DB.__A_Integer(r("IdElemento")) = idElemento, SL.__DB.__A_Texto(r("Elemento")) = elemento)).ToList
        If filas.Count = 0 Then Return True
        Dim mejor As DataRow = Nothing, mejorPrioridad As Integer = -1
        For Each r As DataRow In filas
            Dim p As Integer = Prioridad(r)
            If p > mejorPrioridad Then mejorPrioridad = p : mejor = r
        Next
        ' No row reaches the user: he may unless the action was granted to someone (then only they may).
        If mejor Is Nothing Then Return filas.All(Function(r) SL.__DB.__A_Boolean(r("Denegado")))
        Return Not SL.__DB.__A_Boolean(mejor("Denegado"))
    End Function

    ''' <summary>How closely a permission row fits the user: -1 when it does not reach him.</summary>
    Private Function Prioridad(r As DataRow) As Integer
        Dim tipo As String = SL.__DB.__A_Texto(r("TipoEntidad"))
        Dim id As Integer = SL.__DB.__A_Integer(r("IdEntidad"))
        Dim entidad As String = SL.__DB.__A_Texto(r("Entidad"))
        Dim todos As Boolean = id = -1 OrElse entidad = "*"
        Dim base As Integer
        Dim coincide As Boolean
        Select Case tipo
            Case "U"
                base = 4
                coincide = If(id > 0, id = IdUsuarioParaPermisos, String.Equals(entidad, UsuarioParaPermisos, StringComparison.OrdinalIgnoreCase))
            Case "R"
                base = 2
                coincide = False
            Case "P"
                base = 0
                coincide = If(id > 0, id = _idPerfil, String.Equals(entidad, _perfil, StringComparison.OrdinalIgnoreCase))
            Case Else
                Return -1
        End Select
        If todos Then Return base
        If coincide Then Return base + 1
        Return -1
    End Function

    ''' <summary>The permissions of the user on a master, one per action of __Maestro.Acciones.</summary>
    Public Function PermisosMaestro(nombreMaestro As String) As __Permisos.EvdebexPermiso
        Dim p As __Permisos.EvdebexPermiso = __Permisos.PermisoTotal
        Dim e As String = "M_" & nombreMaestro
        p.ver = TienePermiso(__Maestro.Acciones.Ver.ToString, 0, e)
        p.crear = TienePermiso(__Maestro.Acciones.Crear.ToString, 0, e)
        p.actualizar = TienePermiso(__Maestro.Acciones.Actualizar.ToString, 0, e)
        p.anular = TienePermiso(__Maestro.Acciones.Anular.ToString, 0, e)
        p.borrar = TienePermiso(__Maestro.Acciones.Borrar.ToString, 0, e)
        p.activar = TienePermiso(__Maestro.Acciones.Activar.ToString, 0, e)
        p.verVinculos = TienePermiso(__Maestro.Acciones.VerVinculos.ToString, 0, e)
        p.crearVinculos = TienePermiso(__Maestro.Acciones.CrearVinculos.ToString, 0, e)
        p.borrarVinculos = TienePermiso(__Maestro.Acciones.BorrarVinculos.ToString, 0, e)
        p.copiar = TienePermiso(__Maestro.Acciones.Copiar.ToString, 0, e)
        p.imprimir = TienePermiso(__Maestro.Acciones.Imprimir.ToString, 0, e)
        Return p
    End Function

    ''' <summary>Removes the rows whose element (id in campoIdElemento, or name in campoElemento) the user may not act on.</summary>
    Public Function EliminaRegistrosSinPermisos(dt As DataTable, accion As String, campoIdElemento As String, campoElemento As String, Optional mostrarMensaje As Boolean = False) As DataTable
        If dt Is Nothing Then Return Nothing
        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
            Dim r As DataRow = dt.Rows(i)
            Dim id As Integer = If(campoIdElemento <> "", SL.__DB.__A_Integer(r(campoIdElemento)), 0)
            Dim el As String = If(campoElemento <> "", SL.__DB.__A_Texto(r(campoElemento)), "")
            If Not TienePermiso(accion, id, el) Then dt.Rows.Remove(r)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' SQL of the permission rows of an action and element, with the name of each entity, for the
    ''' granted rows, the denied rows or both.
    ''' </summary>
    Public Function DimeSqlListaPermisos(campos As String, accion As String, idElemento As Integer, elemento As String, concedidos As Boolean, denegados As Boolean) As String
        If campos = "" Then campos = "PE.IdPermiso,PE.TipoEntidad,PE.IdEntidad,PE.Entidad,PE.Denegado"
        Dim sql As String = "SELECT " & campos & " FROM " & PermisosEntidades.Tabla & " PE" &
                            " WHERE PE.IdEntorno=" & IdEntorno & " AND PE.IdAplicacion=" & IdAplicacion &
                            " AND PE.Accion=" & _db.SQL.PonComillas(accion)
        If idElemento <> 0 Then sql &= " AND PE.IdElemento=" & idElemento Else sql &= " AND PE.Elemento=" & _db.SQL.PonComillas(elemento)
        If concedidos AndAlso Not denegados Then sql &= " AND COALESCE(PE.Denegado,0)=0"
        If denegados AndAlso Not concedidos Then sql &= " AND PE.Denegado=1"
        Return sql & " ORDER BY PE.TipoEntidad,PE.Entidad"
    End Function

    ''' <summary>Grants or denies an action to one entity (entidadId -1 or "*" for all of its type), replacing its earlier row.</summary>
    Public Function AsignarPermiso(maestro As String, accion As String, idElemento As Integer, elemento As String, tipoEntidad As __PermisosEntidades.TiposEntidades,
                                   entidadId As Integer, entidadIdentificador As String, denegar As Boolean) As Boolean
        Dim tipo As String = __PermisosEntidades.Letra(tipoEntidad)
        Dim t As String = PermisosEntidades.Tabla
        __Consulta.Ejecutar(_db, "DELETE FROM " & t & " WHERE IdEntorno=@p0 AND IdAplicacion=@p1 AND Accion=@p2 AND IdElemento=@p3 AND Elemento=@p4 AND TipoEntidad=@p5 AND IdEntidad=@p6 AND Entidad=@p7",
                            IdEntorno, IdAplicacion, accion, idElemento, If(elemento, ""), tipo, entidadId, If(entidadIdentificador, ""))
        Dim res As Integer = _db.NuevoRegistro(t, {"IdEntorno", "IdAplicacion", "Maestro", "Accion", "IdElemento", "Elemento", "TipoEntidad", "IdEntidad", "Entidad", "Denegado", "UsuarioCrea", "FechaCrea"},
                                               {IdEntorno, IdAplicacion, If(maestro, ""), accion, idElemento, If(elemento, ""), tipo, entidadId, If(entidadIdentificador, ""), denegar, _usuario.Codigo, Now})
        BorrarCache()
        Return res <> 0
    End Function

    Public Function ComprobarEstructura(Optional listaLog As ListBox = Nothing) As Boolean
        Return __EstructuraFramework.ComprobarPermisos(_db, PermisosEntidades.Tabla, listaLog)
    End Function

#End Region

End Class
