' Lets a user grant, deny and revoke permissions on one action and element for users, profiles and
' roles. The constructor stores the permission target, and Load fills the header boxes and then
' calls Rellenar to fill five grids. The user, profile and role grids list only entities with no
' permission row yet for this target. The granted and denied grids show the existing rows. Every
' button writes through _identificacion and then refills all grids, so the lists always show what
' is still assignable. Each grid manager is created on its first fill and reused after that.
Imports StrExtensiones

Public Class FrmPermisos
    ''' <summary>
    ''' Supplies the database connection, the table and field descriptors, the application and
    ''' environment ids, and the write operations. Every query and change in the form goes through
    ''' it.
    ''' </summary>
    Dim _identificacion As __Identificacion
    ''' <summary>
    ''' These grid managers stay Nothing until their Rellenar method first runs. After that they are
    ''' kept, so later refills reuse the same manager for the same grid.
    ''' </summary>
    Dim _strGridUsuarios As DorraLor.XtraGridManager
    Dim _strGridPerfiles As DorraLor.XtraGridManager
    Dim _strGridRoles As DorraLor.XtraGridManager
    Dim _strGridConcedidos As DorraLor.XtraGridManager
    Dim _strGridDenegados As DorraLor.XtraGridManager
    ''' <summary>
    ''' Together these four fields identify the permission target. When _idElemento is 0, the
    ''' queries match the element by the _elemento text instead of by id.
    ''' </summary>
    Dim _maestro As String
    Dim _accion As String
    Dim _idElemento As Integer
    Dim _elemento As String

    Public Sub New(ByVal identificacion_ As __Identificacion, maestro_ As String, accion_ As String, idElemento_ As Integer, Optional elemento_ As String = "")

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        _identificacion = identificacion_
        _maestro = maestro_
        _accion = accion_
        _idElemento = idElemento_
        _elemento = elemento_

    End Sub

    Private Sub FrmPermisos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Everything in Load, including the first Rellenar, is inside one Try. If any image or
            ' text step throws, the error is shown through SW.Util.MostrarError and the grids are
            ' left unfilled.
            SW.__Imagenes.__ColocarImagenSvg(BBI_Cerrar, SW.__Imagenes.ClavesSvgStr.Cerrar, Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BCondederMas, SW.__Imagenes.ClavesSvgStr.Permiso_Conceder, CType(2, DevExpress.XtraEditors.ImageLocation), Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BConcederMenos, SW.__Imagenes.ClavesSvgStr.Permiso_Denegar, CType(2, DevExpress.XtraEditors.ImageLocation), Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BDenegarMenos, SW.__Imagenes.ClavesSvgStr.Permiso_Conceder, CType(2, DevExpress.XtraEditors.ImageLocation), Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BDenegarMas, SW.__Imagenes.ClavesSvgStr.Permiso_Denegar, CType(2, DevExpress.XtraEditors.ImageLocation), Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BConcederTodos, SW.__Imagenes.ClavesSvgStr.Permiso_Todos_Conceder, CType(2, DevExpress.XtraEditors.ImageLocation), Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BDenegarTodos, SW.__Imagenes.ClavesSvgStr.Permiso_Todos_Denegar, CType(2, DevExpress.XtraEditors.ImageLocation), Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BBI_Info, SW.__Imagenes.ClavesSvgStr.Info, Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BSI_Herramientas, SW.__Imagenes.ClavesSvgStr.Extras, Nothing, "{Images}")
            SW.__Imagenes.__ColocarImagenSvg(BBI_ComprobarEstructura, SW.__Imagenes.ClavesSvgStr.Herramientas, Nothing, "{Images}")

            TAplicacion.Text = _identificacion.Aplicacion
            TEntorno.Text = _identificacion.Entorno
            TMaestro.Text = _maestro
            ' Underscores become spaces only for display. All queries and writes use _accion
            ' unchanged.
            TAccion.Text = _accion.Replace("_", " ")
            Dim elemento As String
            ' Builds the element label from the id and the text. For example, id 15 and text
            ' "Ventas" give "(15) Ventas", id 0 with text "Ventas" gives "Ventas", and id 0 with
            ' empty text gives an empty box.
            If _idElemento <> 0 Then
                elemento = "(" + _idElemento.ToString + ") "
            Else
                elemento = ""
            End If
            If _elemento <> "" Then elemento += _elemento
            TElemento.Text = elemento

            Rellenar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Refills every grid from the database. Users are filled first. The profile and role tabs are
    ''' hidden when their table descriptor has an empty Tabla. Returns True whatever the individual
    ''' fills return, because those methods report their own errors.
    ''' </summary>
    Private Function Rellenar() As Boolean
        RellenarUsuarios()
        If _identificacion.TablaPerfiles.Tabla = "" Then
            XtraTabPagePerfiles.PageVisible = False
        Else
            RellenarPerfiles()
        End If
        RellenarPerfiles()
        If _identificacion.TablaRoles.Tabla = "" Then
            XtraTabPageRoles.PageVisible = False
        Else
            RellenarRoles()
        End If
        ' The granted list is filled before the denied list. Each call creates its own grid
        ' manager on first use, which DtSeleccionPermisos relies on later.
        RellenarPermisos(False)
        RellenarPermisos(True)
        Return True
    End Function

    ''' <summary>
    ''' Returns False without touching any grid when DbSistema is Nothing. The last two arguments to
    ''' DimeSqlListaPermisos are Not denegado and denegado, so exactly one of them is True.
    ''' </summary>
    Private Function RellenarPermisos(denegado As Boolean) As Boolean
        Try

            If _identificacion.DbSistema Is Nothing Then Return False
            If denegado Then
                If _strGridDenegados Is Nothing Then
                    ' Unlike the entity grids, the permission grids are bound to the database name
                    ' that DbSistema reports.
                    _strGridDenegados = New DorraLor.XtraGridManager(GridDenegado, _identificacion.DbSistema, "PermisosListaDenegados", _identificacion.DbSistema.Info.Database, "")
                End If
            Else
                If _strGridConcedidos Is Nothing Then
                    _strGridConcedidos = New DorraLor.XtraGridManager(GridConcedido, _identificacion.DbSistema, "PermisosListaConcedido", _identificacion.DbSistema.Info.Database, "")
                End If
            End If
            Dim sql = _identificacion.DimeSqlListaPermisos("", _accion, _idElemento, _elemento, Not (denegado), denegado)
            If denegado Then
                Return _strGridDenegados.RellenaLista(sql)
            Else
                Return _strGridConcedidos.RellenaLista(sql)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' When DimeSqlListaUsuarios returns "" because there are no fields or no users table, the grid
    ''' is emptied instead of queried.
    ''' </summary>
    Private Function RellenarUsuarios() As Boolean
        Try
            If _strGridUsuarios Is Nothing Then
                _strGridUsuarios = New DorraLor.XtraGridManager(GridUsuarios, _identificacion.DbSistema, "PermisosListaUsuarios", "Evdebex", "")
            End If
            Dim sql = DimeSqlListaUsuarios("{Id,Codigo,Nombre}", "{OmitirAnulados}")
            If sql = "" Then
                Return _strGridUsuarios.VaciarLista()
            Else
                Return _strGridUsuarios.RellenaLista(sql)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a query listing users that have no PermisosEntidades row for this action and element
    ''' in the current environment and application. The placeholders {Id,Codigo,Nombre}, {Id},
    ''' {Codigo}, {Nombre} and {OmitirAnulados} are expanded with the configured field names.
    ''' </summary>
    Private Function DimeSqlListaUsuarios(Optional campos As String = "{Id,Codigo,Nombre}", Optional filtro As String = "{OmitirAnulados}") As String
        campos = campos.Replace("{Id,Codigo,Nombre}", "U." + _identificacion.TablaUsuarios.CampoId + ",U." + _identificacion.TablaUsuarios.CampoCodigo + ",U." + _identificacion.TablaUsuarios.CampoNombre)
        campos = campos.Replace("{Id}", "U." + _identificacion.TablaUsuarios.CampoId)
        campos = campos.Replace("{Codigo}", "U." + _identificacion.TablaUsuarios.CampoCodigo)
        campos = campos.Replace("{Nombre}", "U." + _identificacion.TablaUsuarios.CampoNombre).Trim()
        ' {OmitirAnulados} drops users whose FechaAnulacion is set. An empty filter becomes "0=0"
        ' so the WHERE clause stays valid.
        filtro = filtro.Replace("{OmitirAnulados}", "U.FechaAnulacion IS NULL")
        If String.IsNullOrWhiteSpace(filtro) Then filtro = "0=0"
        'Formatear campos
        If String.IsNullOrWhiteSpace(campos) OrElse String.IsNullOrWhiteSpace(_identificacion.TablaUsuarios.Tabla) Then Return ""
        ' These steps remove empty field names. For example, with CampoId empty,
        ' "U.,U.Codigo,U.Nombre" becomes ",U.Codigo,U.Nombre" and then "U.Codigo,U.Nombre". An
        ' empty middle field gives "U.Id,,U.Nombre", which becomes "U.Id,U.Nombre".
        campos = campos.Replace("U.,", ",")
        campos = campos.Replace(",,", ",")
        If campos.Substring(0, 1) = "," Then campos = campos.Substring(1)
        ' The trailing space handles an empty last field. For example, "U.Id,U.Codigo,U." becomes
        ' "U.Id,U.Codigo, " here and then "U.Id,U.Codigo " after the trailing ", " is cut.
        campos += " "
        campos = campos.Replace("U. ", " ")
        If campos.Substring(campos.Length - 2) = ", " Then campos = campos.Substring(0, campos.Length - 2) + " "
        Dim sql = "Select " + campos + "FROM " + _identificacion.TablaUsuarios.Tabla + " U" + Chr(13) + Chr(10)
        ' The LEFT JOIN combined with the final "PE.IdPermiso IS NULL" keeps only users with no
        ' matching permission row. Users are joined by IdEntidad when an id field is configured,
        ' and otherwise by their code against PE.Entidad.
        sql += " LEFT JOIN " + _identificacion.PermisosEntidades.Tabla + " PE ON  PE.TipoEntidad='U'"
        If _identificacion.TablaUsuarios.CampoId = "" Then
            sql += " AND PE.Entidad=U." + _identificacion.TablaUsuarios.CampoCodigo
        Else
            sql += " AND PE.IdEntidad=U." + _identificacion.TablaUsuarios.CampoId
        End If
        sql += " AND PE.IdEntorno=" + _identificacion.IdEntorno.ToString
        sql += " AND PE.IdAplicacion=" + _identificacion.IdAplicacion.ToString
        sql += " AND PE.Accion=" + _accion.SQL_EntreComillas("'")
        ' An _idElemento of 0 means the element is matched by name. Any other value means it is
        ' matched by id, in the same way as in the permission writes.
        If _idElemento = 0 Then
            sql += " AND PE.Elemento=" + _elemento.SQL_EntreComillas("'")
        Else
            sql += " AND PE.IdElemento=" + _idElemento.ToString
        End If
        sql += "WHERE " + filtro + " AND PE.IdPermiso IS NULL"
        Return sql
    End Function

    ''' <summary>
    ''' Works like DimeSqlListaUsuarios with alias P and TipoEntidad 'P'. The difference is that
    ''' profiles are also restricted to the current application when IdAplicacion is not 0.
    ''' </summary>
    Public Function DimeSqlListaPerfiles(Optional campos As String = "{Id,Codigo,Nombre}", Optional filtro As String = "{OmitirAnulados}") As String
        campos = campos.Replace("{Id,Codigo,Nombre}", "P." + _identificacion.TablaPerfiles.CampoId + ",P." + _identificacion.TablaPerfiles.CampoCodigo + ",P." + _identificacion.TablaPerfiles.CampoNombre)
        campos = campos.Replace("{Id}", "P." + _identificacion.TablaPerfiles.CampoId)
        campos = campos.Replace("{Codigo}", "P." + _identificacion.TablaPerfiles.CampoCodigo)
        campos = campos.Replace("{Nombre}", "P." + _identificacion.TablaPerfiles.CampoNombre).Trim()
        filtro = filtro.Replace("{OmitirAnulados}", "P.FechaAnulacion IS NULL")
        If String.IsNullOrWhiteSpace(filtro) Then filtro = "0=0"
        'Formatear campos
        If String.IsNullOrWhiteSpace(campos) OrElse String.IsNullOrWhiteSpace(_identificacion.TablaPerfiles.Tabla) Then Return ""
        campos = campos.Replace("P.,", ",")
        campos = campos.Replace(",,", ",")
        If campos.Substring(0, 1) = "," Then campos = campos.Substring(1)
        campos += " "
        campos = campos.Replace("P. ", " ")
        If campos.Substring(campos.Length - 2) = ", " Then campos = campos.Substring(0, campos.Length - 2) + " "
        Dim sql = "Select " + campos + "FROM " + _identificacion.TablaPerfiles.Tabla + " P" + Chr(13) + Chr(10)
        sql += " LEFT JOIN " + _identificacion.PermisosEntidades.Tabla + " PE ON  PE.TipoEntidad='P'"
        If _identificacion.TablaPerfiles.CampoId = "" Then
            sql += " AND PE.Entidad=P." + _identificacion.TablaPerfiles.CampoCodigo
        Else
            sql += " AND PE.IdEntidad=P." + _identificacion.TablaPerfiles.CampoId
        End If
        sql += " AND PE.IdEntorno=" + _identificacion.IdEntorno.ToString
        sql += " AND PE.IdAplicacion=" + _identificacion.IdAplicacion.ToString
        sql += " AND PE.Accion=" + _accion.SQL_EntreComillas("'")
        If _idElemento = 0 Then
            sql += " AND PE.Elemento=" + _elemento.SQL_EntreComillas("'")
        Else
            sql += " AND PE.IdElemento=" + _idElemento.ToString
        End If
        sql += "WHERE " + filtro + " AND PE.IdPermiso IS NULL"
        ' When IdAplicacion is 0, profiles from every application are listed.
        If _identificacion.IdAplicacion <> 0 Then sql += " AND P.IdAplicacion=" + _identificacion.IdAplicacion.ToString
        Return sql
    End Function


    ''' <summary>
    ''' Works like DimeSqlListaUsuarios with alias R and TipoEntidad 'R'. The application condition
    ''' is added to the filter itself, so it also applies to a filter passed in by the caller.
    ''' </summary>
    Public Function DimeSqlListaRoles(Optional campos As String = "{Id,Codigo,Nombre}", Optional filtro As String = "{OmitirAnulados}") As String
        campos = campos.Replace("{Id,Codigo,Nombre}", "R." + _identificacion.TablaRoles.CampoId + ",R." + _identificacion.TablaRoles.CampoCodigo + ",R." + _identificacion.TablaRoles.CampoNombre)
        campos = campos.Replace("{Id}", "R." + _identificacion.TablaRoles.CampoId)
        campos = campos.Replace("{Codigo}", "R." + _identificacion.TablaRoles.CampoCodigo)
        campos = campos.Replace("{Nombre}", "R." + _identificacion.TablaRoles.CampoNombre).Trim()
        filtro = filtro.Replace("{OmitirAnulados}", "R.FechaAnulacion IS NULL")
        If String.IsNullOrWhiteSpace(filtro) Then filtro = "0=0"
        ' This is added even when IdAplicacion is 0, giving "R.IdAplicacion=0". An empty filter
        ' ends up as "0=0 AND R.IdAplicacion=...".
        filtro += " AND R.IdAplicacion=" + _identificacion.IdAplicacion.ToString
        'Formatear campos
        If String.IsNullOrWhiteSpace(campos) OrElse String.IsNullOrWhiteSpace(_identificacion.TablaRoles.Tabla) Then Return ""
        campos = campos.Replace("R.,", ",")
        campos = campos.Replace(",,", ",")
        If campos.Substring(0, 1) = "," Then campos = campos.Substring(1)
        campos += " "
        campos = campos.Replace("R. ", " ")
        If campos.Substring(campos.Length - 2) = ", " Then campos = campos.Substring(0, campos.Length - 2) + " "
        Dim sql = "Select " + campos + "FROM " + _identificacion.TablaRoles.Tabla + " R" + Chr(13) + Chr(10)
        sql += " LEFT JOIN " + _identificacion.PermisosEntidades.Tabla + " PE ON  PE.TipoEntidad='R'"
        If _identificacion.TablaRoles.CampoId = "" Then
            sql += " AND PE.Entidad=R." + _identificacion.TablaRoles.CampoCodigo
        Else
            sql += " AND PE.IdEntidad=R." + _identificacion.TablaRoles.CampoId
        End If
        sql += " AND PE.IdEntorno=" + _identificacion.IdEntorno.ToString
        sql += " AND PE.IdAplicacion=" + _identificacion.IdAplicacion.ToString
        sql += " AND PE.Accion=" + _accion.SQL_EntreComillas("'")
        If _idElemento = 0 Then
            sql += " AND PE.Elemento=" + _elemento.SQL_EntreComillas("'")
        Else
            sql += " AND PE.IdElemento=" + _idElemento.ToString
        End If
        sql += "WHERE " + filtro + " AND PE.IdPermiso IS NULL"
        Return sql
    End Function

    ''' <summary>
    ''' Same pattern as RellenarUsuarios. An empty query, when the profile table or its fields are
    ''' not configured, empties the grid.
    ''' </summary>
    Private Function RellenarPerfiles() As Boolean
        Try
            If _strGridPerfiles Is Nothing Then
                _strGridPerfiles = New DorraLor.XtraGridManager(GridPerfiles, _identificacion.DbSistema, "PermisosListaPerfiles", "Evdebex", "")
            End If
            Dim sql = DimeSqlListaPerfiles("{Id,Codigo,Nombre}", "{OmitirAnulados}")
            If sql = "" Then
                Return _strGridPerfiles.VaciarLista()
            Else
                Return _strGridPerfiles.RellenaLista(sql)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as RellenarUsuarios, using the role query and grid.
    ''' </summary>
    Private Function RellenarRoles() As Boolean
        Try
            If _strGridRoles Is Nothing Then
                _strGridRoles = New DorraLor.XtraGridManager(GridRoles, _identificacion.DbSistema, "PermisosListaRoles", "Evdebex", "")
            End If
            Dim sql = DimeSqlListaRoles("{Id,Codigo,Nombre}", "{OmitirAnulados}")
            If sql = "" Then
                Return _strGridRoles.VaciarLista()
            Else
                Return _strGridRoles.RellenaLista(sql)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Cerrar()
    End Sub

    ''' <summary>
    ''' F11 closes the form, and every other key is ignored. Any exception here is swallowed without
    ''' a message.
    ''' </summary>
    Private Sub FrmPermisos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F11
                    Cerrar()
                Case Else
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the cache of _identificacion before closing. Returns False without showing an error
    ''' if either step throws.
    ''' </summary>
    Private Function Cerrar() As Boolean
        Try
            _identificacion.BorrarCache()
            Me.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the rows selected in the granted or denied grid. RellenarPermisos must have created
    ''' the grid manager first, because the field is read with no Nothing check.
    ''' </summary>
    Private Function DtSeleccionPermisos(denegado As Boolean) As DataTable
        If denegado Then
            Return _strGridDenegados.Seleccion
        Else
            Return _strGridConcedidos.Seleccion
        End If
    End Function

    ''' <summary>
    ''' Chooses the grid of the visible tab and reports its entity type through tipoEntidad. Returns
    ''' Nothing and leaves tipoEntidad untouched when no known tab is selected.
    ''' </summary>
    Private Function DtSeleccionEntidades(ByRef tipoEntidad As __PermisosEntidades.TiposEntidades) As DataTable
        Try
            If XtraTabC.SelectedTabPage Is XtraTabPageUsuarios Then
                tipoEntidad = __PermisosEntidades.TiposEntidades.Usuarios
                Return _strGridUsuarios.Seleccion
            End If
            If XtraTabC.SelectedTabPage Is XtraTabPagePerfiles Then
                tipoEntidad = __PermisosEntidades.TiposEntidades.Perfiles
                Return _strGridPerfiles.Seleccion
            End If
            If XtraTabC.SelectedTabPage Is XtraTabPageRoles Then
                tipoEntidad = __PermisosEntidades.TiposEntidades.Roles
                Return _strGridRoles.Seleccion
            End If
            Return Nothing
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    Private Function AsignarPermisos(denegar As Boolean, Optional todos As Boolean = False) As Boolean
        Try
            Dim tipoEntidad As __PermisosEntidades.TiposEntidades
            Dim dt As DataTable = DtSeleccionEntidades(tipoEntidad)
            If todos Then
                _identificacion.AsignarPermiso(_maestro, _accion, _idElemento, _elemento, tipoEntidad, -1, "*", denegar)
            Else
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    For Each dr As DataRow In dt.Rows
                        Dim entidadIdentificador As String = ""
                        Dim entidadId As Integer
                        Select Case tipoEntidad
                            Case __PermisosEntidades.TiposEntidades.Usuarios
                                ' Users and profiles are passed by code when their id field is
                                ' empty, leaving entidadId at 0. Otherwise they are passed by id
                                ' with an empty identifier. Roles are always passed by id.
                                If _identificacion.TablaUsuarios.CampoId = "" Then entidadIdentificador = dr(_identificacion.TablaUsuarios.CampoCodigo).ToString Else entidadId = _identificacion.DbSistema.A_Integer(dr(_identificacion.TablaUsuarios.CampoId))
                            Case __PermisosEntidades.TiposEntidades.Perfiles
                                If _identificacion.TablaPerfiles.CampoId = "" Then entidadIdentificador = dr(_identificacion.TablaPerfiles.CampoCodigo).ToString Else entidadId = _identificacion.DbSistema.A_Integer(dr(_identificacion.TablaPerfiles.CampoId))
                            Case __PermisosEntidades.TiposEntidades.Roles
                                entidadId = _identificacion.DbSistema.A_Integer(dr(_identificacion.TablaRoles.CampoId))
                        End Select
                        _identificacion.AsignarPermiso(_maestro, _accion, _idElemento, _elemento, tipoEntidad, entidadId, entidadIdentificador, denegar)
                    Next
                End If
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        Finally
            Rellenar()
        End Try
    End Function

    ''' <summary>
    ''' Reads the IdPermiso column of each selected row in the granted or denied grid and revokes
    ''' it. The grids are refilled only when something was selected. If a revoke throws partway
    ''' through, the earlier rows stay revoked and no refill happens.
    ''' </summary>
    Private Function RevocarPermisos(denegado As Boolean) As Boolean
        Try
            Dim dt As DataTable = DtSeleccionPermisos(denegado)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    Dim idPermiso As Integer = _identificacion.DbSistema.A_Integer(dr("IdPermiso"))
                    _identificacion.PermisosEntidades.RevocarPermiso(idPermiso)
                Next
                Rellenar()
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' BCondederMas grants to the selected entities. BDenegarMas denies them. BConcederMenos and
    ''' BDenegarMenos revoke from the granted and denied lists.
    ''' </summary>
    Private Sub BCondederMas_Click(sender As Object, e As EventArgs) Handles BCondederMas.Click
        AsignarPermisos(False)
    End Sub

    Private Sub BDenegarMas_Click(sender As Object, e As EventArgs) Handles BDenegarMas.Click
        AsignarPermisos(True)
    End Sub

    Private Sub BConcederMenos_Click(sender As Object, e As EventArgs) Handles BConcederMenos.Click
        RevocarPermisos(False)
    End Sub

    Private Sub BDenegarMenos_Click(sender As Object, e As EventArgs) Handles BDenegarMenos.Click
        RevocarPermisos(True)
    End Sub

    ''' <summary>
    ''' Shows the precedence rules as text only. None of the shown code here applies them.
    ''' </summary>
    Private Sub BBI_Info_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Info.ItemClick
        Try
            Dim msg = "DEFINICIÓN DE PERMISOS" + Chr(13) + Chr(10) +
                      "----------------------" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                      "Si no se indican permisos:  TODOS los usuarios tienen acceso" + Chr(13) + Chr(10) +
                      "Los permisos de USUARIO tienen prioridad sobre los permisos del ROL" + Chr(13) + Chr(10) +
                      "Los permisos del ROL tienen prioridad sobre los permisos del PERFIL" + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                      "Los permisos de un usuario, rol o perfil específico tienen prioridad sobre el permiso aplicado a TODOS."
            MsgBox(msg)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Passes Nothing to ComprobarEstructura. Shows "OK" on True and an error text otherwise.
    ''' </summary>
    Private Sub BBI_ComprobarEstructura_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ComprobarEstructura.ItemClick
        Try
            If _identificacion.ComprobarEstructura(Nothing) Then
                SW.Util.DarMensaje("OK")
            Else
                MsgBox("Hubo errores comprobando la estructura")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BConcederTodos_Click(sender As Object, e As EventArgs) Handles BConcederTodos.Click
        AsignarPermisos(False, True)
    End Sub

    Private Sub BDenegarTodos_Click(sender As Object, e As EventArgs) Handles BDenegarTodos.Click
        AsignarPermisos(True, True)
    End Sub
End Class
