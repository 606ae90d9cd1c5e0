' Builds the permission context for one application and drives its navigation menu. A constructor
' resolves or clones an identification and opens a connection over the principal, system and
' master databases. Identity values are then exposed through that connection, and the table
' objects are created lazily, each bound to this instance. RellenarMenus fills an accordion
' control from trees and branches in the system tables. Non-administrators only see trees and
' branches granted through their profile's roles, and deeper branch levels load on demand through
' DesplegarItemsMenu. A popup menu, built on the first fill, lets administrators create, edit,
' delete, cut and paste branches, and every change that reports success rebuilds the menu.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Navigation

Imports DorraLor

Imports NorsaNia.__Maestro
Imports StrConfig
Imports NorsaNia

Imports SW

Imports StrExtensiones
Imports StrTextExtractor

Partial Public Class __Auth

    ''' <summary>
    ''' Offset added to a tree id before it is stored in a group element's Tag, so tree groups and
    ''' branch items can share the Tag field. Any tag above this value is a tree and the rest are
    ''' branch ids. For example, tree 3 gets tag 10000003, and DameIdArbol maps it back to 3. A
    ''' branch id above this value would be classified as a tree by EsArbol.
    ''' </summary>
    Public Const K_INCREMENTA_TAG_ARBOL As Integer = 10000000

#Region "CONSTRUCTORES"

    ''' <summary>
    ''' The command-line key is passed in the user slot with an empty password. CrearIdentificacion
    ''' throws rather than returning Nothing, so an unauthenticated start surfaces as an exception
    ''' from this constructor and no connection is left behind.
    ''' </summary>
    Public Sub New(Optional ByVal app_ As System.Object = Nothing, Optional ByVal modoInicio As __Identificacion.ModosInicio = __Identificacion.ModosInicio.LineaComandos, Optional claveLineaComandos As String = "")

        Dim ident As __Identificacion = CrearIdentificacion(app_, claveLineaComandos, "", modoInicio)
        If Not ident Is Nothing Then
            InicializarConexion(ident)
        End If

    End Sub

    ' Esta sobrecarga añade un mecanismo para forzar la entrada de los objetos a través de una base de datos de auth común
    Public Sub New(ByVal Aplicacion_ As String, ByVal Auth_ As __Auth)
        ' Chains to the cloning constructor with the other instance's identification. The new
        ' instance gets its own connection, built from a clone made for the given application
        ' name.
        Me.New(Aplicacion_, Auth_.Identificacion)

    End Sub

    ' Esta aplicación es el típico clon de la información de identificación que se pasa de unos módulos a otros 
    Public Sub New(ByVal aplicacion_ As String, ByVal identificacion_ As __Identificacion)

        ' The connection below is built on the clone, not on identificacion_.
        Dim identificacionClonada = identificacion_.Clonar(aplicacion_)

        If Not InicializarConexion(identificacionClonada) Then
            Throw New Exception("Error iniciando Conexión")
        End If

    End Sub

    ' Cuando ya tengo instanciado un objeto de conexión quiero construir un auth para después buscar el objeto identificación que me r
    Public Sub New(ByVal conexion_ As NorsaNia.__Conexion)
        ' Only stores the given connection; no databases are read here. Identificacion and every
        ' identity property then come from conexion_.Identificacion.
        _cnx = conexion_
    End Sub

    ''' <summary>
    ''' The application is identified by the running assembly's name, or by the assembly of app_
    ''' when one is given. app_ is also registered in ClasesInstanciadas, so a later reflective
    ''' launch of a class from the same assembly can reuse that object instead of constructing a new
    ''' one.
    ''' </summary>
    Private Function CrearIdentificacion(Optional ByVal app_ As System.Object = Nothing, Optional ByVal usuario_ As String = "", Optional ByVal password_ As String = "", Optional ByVal modoInicio As __Identificacion.ModosInicio = __Identificacion.ModosInicio.LineaComandos) As __Identificacion

        Dim ensamblado_ As String = My.Application.Info.AssemblyName

        If Not app_ Is Nothing Then
            AnyadirClaseInstanciada(app_)
            ensamblado_ = app_.GetType.Assembly.GetName.Name
        End If

        ' A Nothing result means authentication failed, and it is turned into an exception so
        ' callers never receive an empty identification.
        Dim identifica As __Identificacion = NorsaNia.__Identificacion.__CrearIdentificacion(ensamblado_, usuario_, password_, Nothing, modoInicio)
        If identifica Is Nothing Then
            Throw New Exception("Usuario no autenticado.")
        End If

        Return identifica

    End Function

    ''' <summary>
    ''' Returns the user's profile for the current environment and application. When no user row is
    ''' found, the lookup converts the missing value to 0 and the environment's profile for the
    ''' application is used instead. Without an application id, the identification's own profile is
    ''' returned.
    ''' </summary>
    Private Function DimeIdPerfilAplicacion__OLD() As Integer

        Dim IdPerfilAplicacion_ As Integer
        If Me.IdAplicacion > 0 Then
            Dim WhereCarga As String = "FechaAnulacion IS NULL" & vbNewLine
            WhereCarga &= "AND IdUsuario = " & Me.IdUsuarioParaPermisos & vbNewLine
            WhereCarga &= "AND IdEntorno = " & Me.IdEntorno & vbNewLine
            WhereCarga &= "AND IdAplicacion = " & Me.IdAplicacion & vbNewLine
            IdPerfilAplicacion_ = Me.DBS.A_Integer(Me.PerfilesUsuario.ValorCampo_C(WhereCarga, "IdPerfilAplicacion"))
            ' The empty Then keeps any positive id; only 0 or below falls back to the environment
            ' lookup.
            If IdPerfilAplicacion_ > 0 Then
            Else
                Dim WhereCarga_ As String = "FechaAnulacion IS NULL" & vbNewLine
                WhereCarga_ &= "AND IdAplicacion = " & Me.IdAplicacion & vbNewLine
                WhereCarga_ &= "AND IdEntorno = " & Me.IdEntorno & vbNewLine
                IdPerfilAplicacion_ = Me.DBS.A_Integer(Me.PerfilesEntorno.ValorCampo_C(WhereCarga_, "IdPerfilAplicacion"))
            End If
        Else
            IdPerfilAplicacion_ = Me.Identificacion.IdPerfil
        End If

        Return IdPerfilAplicacion_

    End Function

    ''' <summary>
    ''' Listing structure handed to every connection this class builds in InicializarConexion.
    ''' </summary>
    Private Shared Function __EstructuraDatosListados() As EstructuraDatosMaestros
        Return NorsaNia.__Listados.__EstructuraListadosAuth()
    End Function

    ''' <summary>
    ''' Reads the DB, DBS and DBM settings from the identification's configuration and replaces _cnx
    ''' with a new connection over them. Both missing-object checks throw, so the function either
    ''' throws or returns True.
    ''' </summary>
    Private Function InicializarConexion(ByVal identificacion_ As __Identificacion) As Boolean

        If identificacion_ Is Nothing Then
            Throw New Exception("No se ha iniciado el objeto  'Identificacion'")
        End If

        If identificacion_.Config Is Nothing Then
            Throw New Exception("No se ha iniciado el objeto 'Config'")
        End If

        Dim dbPrincipal As SW.__DB = NorsaNia.__Identificacion.__LeerConfig_Db(identificacion_.Config, NorsaNia.__Conexion.BasesDeDatos.DB)
        Dim dbSistema As SW.__DB = NorsaNia.__Identificacion.__LeerConfig_Db(identificacion_.Config, NorsaNia.__Conexion.BasesDeDatos.DBS)
        Dim dbMaestro As SW.__DB = NorsaNia.__Identificacion.__LeerConfig_Db(identificacion_.Config, NorsaNia.__Conexion.BasesDeDatos.DBM)

        _cnx = New NorsaNia.__Conexion(dbPrincipal, identificacion_, dbSistema, dbMaestro, "", __EstructuraDatosListados(), "")
        Return True

    End Function

#End Region

    ''' <summary>
    ''' Connection that most of the class depends on. It stays Nothing until a constructor sets it.
    ''' </summary>
    Private _cnx As NorsaNia.__Conexion

    ''' <summary>
    ''' Returns Nothing when no connection exists. Most properties below dereference the result
    ''' directly, so they require a connection; only Autenticado and DB test for Nothing first.
    ''' </summary>
    Public ReadOnly Property Identificacion As __Identificacion
        Get
            If Conexion Is Nothing Then
                Return Nothing
            Else
                Return Conexion.Identificacion
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reports False when there is no identification, instead of throwing.
    ''' </summary>
    Public ReadOnly Property Autenticado As Boolean
        Get
            If Identificacion Is Nothing Then
                Return False
            Else
                Return Identificacion.Usuario.Autenticado
            End If
        End Get
    End Property

    Public ReadOnly Property EsAdministrador As Boolean
        Get
            Return Identificacion.Usuario.Administrador
        End Get
    End Property

    ''' <summary>
    ''' Uses the user's own domain, falling back to the configured domain when the user's domain is
    ''' empty. For example, a user with domain "" gets Identificacion.DominioConfig.
    ''' </summary>
    Public ReadOnly Property Dominio As String
        Get
            ' La administración de permisos también la hace el usuario de máuina [desde Auth]
            Dim dom = Identificacion.Usuario.Dominio
            If dom = "" Then
                Return Identificacion.DominioConfig
            End If
            Return dom

        End Get
    End Property

    Public ReadOnly Property IdUsuarioParaPermisos As Integer
        Get
            Return Identificacion.IdUsuarioParaPermisos
        End Get
    End Property

    Public ReadOnly Property UsuarioParaPermisos As String
        Get
            Return Identificacion.UsuarioParaPermisos
        End Get
    End Property

    Public ReadOnly Property IdEntorno As Integer
        Get
            Return Identificacion.IdEntorno
        End Get
    End Property

    Public ReadOnly Property Entorno As String
        Get
            Return Identificacion.Entorno
        End Get
    End Property

    Public ReadOnly Property IdAplicacion As Integer
        Get
            Return Identificacion.IdAplicacion
        End Get
    End Property

    Public ReadOnly Property Aplicacion As String
        Get
            Return Identificacion.Aplicacion
        End Get
    End Property

    ''' <summary>
    ''' This profile id is what RellenarMenus uses in its SQL to decide which branches and trees a
    ''' non-administrator sees.
    ''' </summary>
    Public ReadOnly Property IdPerfilAplicacion As Integer
        Get
            Return Identificacion.IdPerfil()
        End Get
    End Property

    Public ReadOnly Property Perfil As String
        Get
            Return Identificacion.Perfil
        End Get
    End Property

    Public ReadOnly Property EmpleadoParaPermisos As String
        Get
            Return Identificacion.EmpleadoParaPermisos
        End Get
    End Property

    Public ReadOnly Property EmpleadoAD As String
        Get
            Return Identificacion.Usuario.EmpleadoAD
        End Get
    End Property

    ''' <summary>
    ''' DBS comes from the identification, while DB comes from the connection. The menu code below
    ''' formats SQL values through DBS.SQL and converts column values with DBS helpers.
    ''' </summary>
    Public ReadOnly Property DBS As SW.__DB
        Get
            Return Identificacion.DbSistema
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other properties, DB checks _cnx and returns Nothing when no connection has been
    ''' set.
    ''' </summary>
    Public ReadOnly Property DB As SW.__DB
        Get
            If _cnx Is Nothing Then Return Nothing
            Return _cnx.DB
        End Get
    End Property

    Public ReadOnly Property Conexion As NorsaNia.__Conexion
        Get
            Return _cnx
        End Get
    End Property

    Public ReadOnly Property Config As __Config
        Get
            Return Identificacion.Config
        End Get
    End Property

    ''' <summary>
    ''' Each table object from here on is created on the first read with this instance as owner,
    ''' then reused. None of them are reassigned when a different connection is set.
    ''' </summary>
    Private _Usuarios As __Usuarios
    Public ReadOnly Property Usuarios As __Usuarios
        Get
            If _Usuarios Is Nothing Then
                _Usuarios = New __Usuarios(Me)
            End If
            Return _Usuarios
        End Get
    End Property

    Private _PerfilesAplicacion As __PerfilesAplicacion
    Public ReadOnly Property PerfilesAplicacion As __PerfilesAplicacion
        Get
            If _PerfilesAplicacion Is Nothing Then
                _PerfilesAplicacion = New __PerfilesAplicacion(Me)
            End If
            Return _PerfilesAplicacion
        End Get
    End Property

    Private _PerfilesEntorno As __PerfilesEntorno
    Public ReadOnly Property PerfilesEntorno As __PerfilesEntorno
        Get
            If _PerfilesEntorno Is Nothing Then
                _PerfilesEntorno = New __PerfilesEntorno(Me)
            End If
            Return _PerfilesEntorno
        End Get
    End Property

    Private _Parametros As __Parametros
    Public ReadOnly Property Parametros As __Parametros
        Get
            If _Parametros Is Nothing Then
                _Parametros = New __Parametros(Me)
            End If
            Return _Parametros
        End Get
    End Property


    Private _StrTrazabilidad As __StrTrazabilidad
    Public ReadOnly Property StrTrazabilidad As __StrTrazabilidad
        Get

            If _StrTrazabilidad Is Nothing Then
                _StrTrazabilidad = New __StrTrazabilidad(Me)
            End If

            Return _StrTrazabilidad

        End Get
    End Property

    Private _AuditoriaRamas As __AuditoriaRamas
    Public ReadOnly Property AuditoriaRamas As __AuditoriaRamas
        Get
            If _AuditoriaRamas Is Nothing Then
                _AuditoriaRamas = New __AuditoriaRamas(Me)
            End If
            Return _AuditoriaRamas
        End Get
    End Property

    Private _Entornos As __Entornos
    Public ReadOnly Property Entornos As __Entornos
        Get
            If _Entornos Is Nothing Then
                _Entornos = New __Entornos(Me)
            End If
            Return _Entornos
        End Get
    End Property

    Private _Aplicaciones As __Aplicaciones
    Public ReadOnly Property Aplicaciones As __Aplicaciones
        Get
            If _Aplicaciones Is Nothing Then
                _Aplicaciones = New __Aplicaciones(Me)
            End If
            Return _Aplicaciones
        End Get
    End Property

    Private _PerfilesUsuario As __PerfilesUsuario
    Public ReadOnly Property PerfilesUsuario As __PerfilesUsuario
        Get
            If _PerfilesUsuario Is Nothing Then
                _PerfilesUsuario = New __PerfilesUsuario(Me)
            End If
            Return _PerfilesUsuario
        End Get
    End Property

    Private _Formularios As __Formularios
    Public ReadOnly Property Formularios As __Formularios
        Get
            If _Formularios Is Nothing Then
                _Formularios = New __Formularios(Me)
            End If
            Return _Formularios
        End Get
    End Property

    Private _Arboles As __Arboles
    Public ReadOnly Property Arboles As __Arboles
        Get
            If _Arboles Is Nothing Then
                _Arboles = New __Arboles(Me)
            End If
            Return _Arboles
        End Get
    End Property

    Private _Ramas As __Ramas
    Public ReadOnly Property Ramas As __Ramas
        Get
            If _Ramas Is Nothing Then
                _Ramas = New __Ramas(Me)
            End If
            Return _Ramas
        End Get
    End Property

    Private _Roles As __Roles
    Public ReadOnly Property Roles As __Roles
        Get
            If _Roles Is Nothing Then
                _Roles = New __Roles(Me)
            End If
            Return _Roles
        End Get
    End Property

    Private _RamasRol As __RamasRol
    Public ReadOnly Property RamasRol As __RamasRol
        Get
            If _RamasRol Is Nothing Then
                _RamasRol = New __RamasRol(Me)
            End If
            Return _RamasRol
        End Get
    End Property

    Private _ParametrosRama As __ParametrosRama
    Public ReadOnly Property ParametrosRama As __ParametrosRama
        Get
            If _ParametrosRama Is Nothing Then
                _ParametrosRama = New __ParametrosRama(Me)
            End If
            Return _ParametrosRama
        End Get
    End Property

    Private _ParametrosFormulario As __ParametrosFormulario
    Public ReadOnly Property ParametrosFormulario As __ParametrosFormulario
        Get
            If _ParametrosFormulario Is Nothing Then
                _ParametrosFormulario = New __ParametrosFormulario(Me)
            End If
            Return _ParametrosFormulario
        End Get
    End Property

    Private _RolesPerfil As __RolesPerfil
    Public ReadOnly Property RolesPerfil As __RolesPerfil
        Get
            If _RolesPerfil Is Nothing Then
                _RolesPerfil = New __RolesPerfil(Me)
            End If
            Return _RolesPerfil
        End Get
    End Property

#Region "AUTENTICACION Y DICCIONARIO"

    ''' <summary>
    ''' Delegates to the identification using the domain resolved by Dominio. If the call throws,
    ''' the result is False and mensajeError receives the exception message. An ordinary False
    ''' return leaves mensajeError untouched.
    ''' </summary>
    Public Function Autenticar(ByVal Usuario_ As String, ByVal Password_ As String, Optional ByRef mensajeError As String = "") As Boolean
        Try
            Return Identificacion.Autenticar(Usuario_, Password_, Dominio)
        Catch ex As Exception
            mensajeError = ex.Message
            Return False
        End Try
    End Function

    Public Function WinPantallaDiccionario(ByVal base_ As NorsaNia.__Conexion.BasesDeDatos) As Boolean
        Return Conexion.WinPantallaDiccionario(Config, base_)
    End Function

    ''' <summary>
    ''' RellenarMenus calls this as recovery when its menu query fails. The notice is shown before
    ''' the system dictionary screen opens, and any error is displayed and turned into False.
    ''' </summary>
    Public Function WinPantallaDiccionarioSistema() As Boolean
        Try
            Util.DarMensaje("GENERE LOS OBJETOS DESDE EL DICCIONARIO")
            Return Identificacion.WinPantallaDiccionarioSistema()
        Catch ex As Exception
            Util.MostrarError(ex)
            Return False
        Finally
        End Try
    End Function

#End Region

#Region "MENUS"

    ''' <summary>
    ''' _strAccordionControl is bound only by the first RellenarMenus call. _hi holds the hit
    ''' information of the last right click on an element, and every click handler reads its Tag to
    ''' know which tree or branch the command targets.
    ''' </summary>
    Private _strAccordionControl As StrAccordionControl

    Private _hi As AccordionControlHitInfo
    Private _barManager As BarManager = Nothing
    Private _menu As DevExpress.XtraBars.PopupMenu = Nothing
    Private _barheaderItemMain As New BarHeaderItem
    ''' <summary>
    ''' The items are created with _barManager still Nothing. They only join a menu when
    ''' InstanciarPopupEdicionMenus adds them to the popup.
    ''' </summary>
    Private _itemNuevo As New BarButtonItem(_barManager, "Nuevo")
    Private _itemEditar As New BarButtonItem(_barManager, "Editar")
    Private _itemBorrar As New BarButtonItem(_barManager, "Borrar")
    Private _barheaderItemAdmin As New BarHeaderItem
    Private _itemAdminRamas As New BarButtonItem(_barManager, "Administrar Permisos Ramas")
    Private _itemAdminParams As New BarButtonItem(_barManager, "Administrar Parámetros Rama")
    Private _itemVerPermisosRama As New BarButtonItem(_barManager, "Ver Permisos Rama")
    Private _itemAuditoriaRama As New BarButtonItem(_barManager, "Auditoria Rama")
    Private _barheaderItemCopyPaste As New BarHeaderItem
    Private _itemCortar As New BarButtonItem(_barManager, "Cortar")
    Private _itemPegar As New BarButtonItem(_barManager, "Pegar")
    Private _items As BarItem()
    ''' <summary>
    ''' Id of the branch waiting to be pasted; 0 means nothing has been cut.
    ''' </summary>
    Private _CortarMenu As Integer = 0

    ''' <summary>
    ''' Presets the new branch's placement from the right-clicked element. A tree tag gives a filter
    ''' on that tree's IdArbol, so the branch is created at tree root level. A branch tag gives that
    ''' branch's tree plus IdRamaPadre equal to the branch, so the new one becomes its child. With
    ''' no tag, the filter stays empty. The menu is rebuilt only when the dialog returns OK.
    ''' </summary>
    Private Sub BarButtonNuevo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim Filtro As String = ""

            Dim idPadre As Integer
            If Not _hi.ItemInfo.Element.Tag Is Nothing Then
                idPadre = _hi.ItemInfo.Element.Tag.ToString.A_Integer
                If EsArbol(idPadre) Then
                    idPadre = DameIdArbol(idPadre)
                    Filtro &= "IdArbol = " & Me.DBS.SQL.A_Numero(idPadre)
                Else
                    Dim idArbol As Integer = CType(Me.Ramas.ValorCampo(idPadre, "IdArbol"), Object).ToString.A_Integer
                    Filtro &= "     IdArbol = " & Me.DBS.SQL.A_Numero(idArbol)
                    Filtro &= " AND IdRamaPadre = " & Me.DBS.SQL.A_Numero(idPadre)
                End If
            End If

            Dim dr = Me.Ramas.WinPantallaNuevo(, , , , Filtro)
            If dr <> DialogResult.OK Then
            Else
                RellenarMenus(_strAccordionControl)
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Edits the clicked element and requires it to carry a Tag. A tree tag opens the tree editor
    ''' for the decoded tree id. A branch tag opens the branch editor, filtered to the branch's own
    ''' tree and parent. The menu is rebuilt only on OK.
    ''' </summary>
    Private Sub BarButtonEditar_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim id As Integer = _hi.ItemInfo.Element.Tag.ToString.A_Integer
            If EsArbol(id) Then
                id = DameIdArbol(id)

                Dim dr = Me.Arboles.WinPantallaEditar(id)
                If dr <> DialogResult.OK Then
                Else
                    RellenarMenus(_strAccordionControl)
                End If

            Else
                Dim idArbol As Integer = CType(Me.Ramas.ValorCampo(id, "IdArbol"), Object).ToString.A_Integer
                Dim IdPadre = CType(Me.Ramas.ValorCampo(id, "IdRamaPadre"), Object).ToString.A_Integer
                Dim Filtro As String = "IdArbol = " & Me.DBS.SQL.A_Numero(idArbol)
                Filtro &= " AND IdRamaPadre = " & Me.DBS.SQL.A_Numero(IdPadre)

                Dim dr = Me.Ramas.WinPantallaEditar(id, Filtro)
                If dr <> DialogResult.OK Then
                Else
                    RellenarMenus(_strAccordionControl)
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Deletion is refused while anything hangs from the element. For a tree this means any branch
    ''' with its IdArbol; for a branch it means any branch whose IdRamaPadre is that branch. The
    ''' menu is rebuilt only when BorrarWin reports a deletion.
    ''' </summary>
    Private Sub BarButtonBorrar_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            If _hi.ItemInfo.Element.Tag Is Nothing Then
                Return
            End If
            Dim id As Integer = _hi.ItemInfo.Element.Tag.ToString.A_Integer

            If EsArbol(id) Then
                Dim where_ = "IdArbol = " & Me.DBS.SQL.A_Numero(DameIdArbol(id))
                If Ramas.DataRow_C(where_) IsNot Nothing Then
                    MessageBox.Show("No se permite el borrado porque ese elemento ya tiene hijos." & vbNewLine & "Elimine primero sus hijos")
                    Return
                End If

            Else
                Dim where_ = "IdRamaPadre = " & Me.DBS.SQL.A_Numero(id)
                If Ramas.DataRow_C(where_) IsNot Nothing Then
                    MessageBox.Show("No se permite el borrado porque ese elemento ya tiene hijos." & vbNewLine & "Elimine primero sus hijos")
                    Return
                End If

            End If


            Dim Borrado_ As Boolean = False
            If EsArbol(id) Then
                If Arboles.BorrarWin(DameIdArbol(id), True) Then
                    Borrado_ = True
                End If
            Else
                If Ramas.BorrarWin(id, True) Then
                    Borrado_ = True
                End If

            End If

            If Borrado_ Then
                RellenarMenus(_strAccordionControl)
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the branch administration form modally for this instance.
    ''' </summary>
    Private Sub BarButtonAdminRamas_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim pf As New frmAdminRamas(Me)
            Dim dr As DialogResult = pf.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Hands the clicked branch id to the parameter editor, owned by the form that hosts the
    ''' accordion.
    ''' </summary>
    Private Sub BarButtonAdminParams_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim id As Integer = _hi.ItemInfo.Element.Tag.ToString.A_Integer
            Dim filtro = "IdRama=" & id
            Ramas.TratamientoParametros(id, _strAccordionControl.FindForm())
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Lists every profile and user of the current environment that reaches this branch. The join
    ''' follows branch, role links, roles, profile roles, profiles, user profiles and users, ordered
    ''' by profile and then user. The grid opens over the accordion's parent form.
    ''' </summary>
    Private Sub BarButtonVerPermisosRama_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim idRama = _hi.ItemInfo.Element.Tag.ToString.A_Integer

            Dim sql As String = ""
            sql &= "SELECT " & vbNewLine
            sql &= "PA.Perfil, PA.Nombre AS NombrePerfil" & vbNewLine
            sql &= ",US.Usuario, US.Nombre AS NombreUsuario" & vbNewLine
            sql &= ",RO.Rol, RO.Nombre AS NombreRol" & vbNewLine
            sql &= "FROM S_Ramas RA" & vbNewLine
            sql &= "JOIN S_RamasRol RR ON RR.IdRama = RA.IdRama " & vbNewLine
            sql &= "JOIN S_Roles RO ON RO.IdRol = RR.IdRol" & vbNewLine
            sql &= "JOIN S_RolesPerfil RP ON RP.IdRol = RO.IdRol" & vbNewLine
            sql &= "JOIN S_PerfilesAplicacion PA ON PA.IdPerfilAplicacion = RP.IdPerfilAplicacion" & vbNewLine
            sql &= "JOIN S_PerfilesUsuario PU ON PU.IdPerfilAplicacion = PA.IdPerfilAplicacion " & vbNewLine
            sql &= "JOIN S_Entornos E ON E.IdEntorno = PU.IdEntorno AND E.IdEntorno = " & Me.IdEntorno & vbNewLine
            sql &= "JOIN S_Usuarios US ON US.IdUsuario = PU.IdUsuario" & vbNewLine
            sql &= "WHERE RA.IdRama = " & idRama & vbNewLine
            sql &= "ORDER BY PA.Perfil, US.Usuario " & vbNewLine

            Dim drRama = Ramas.DataRow(idRama)
            ' Uses the branch name in the title, so the branch row must exist.
            Dim Titulo As String = "Permisos Rama " & idRama & " - " & Me.DBS.A_Texto(drRama("Nombre"))
            Dim CodigoBusqueda As String = "PermisosRama"
            Dim Filtro As String = ""
            If Not DBS Is Nothing Then
                XtraGridManager.MostrarGrid_Listado(Titulo, sql, Filtro, DBS, , , CodigoBusqueda, , CType(_strAccordionControl.Parent, System.Windows.Forms.Form))
            Else
                Util.DarMensaje("Conexión BBDD no inicializada")
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the branch's audit rows, newest first, in the same kind of grid used for permissions.
    ''' </summary>
    Private Sub BarButtonAuditoriaRama_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim idRama = _hi.ItemInfo.Element.Tag.ToString.A_Integer
            Dim Filtro As String = "IdRama=" & idRama

            Dim sql As String = ""
            sql &= "SELECT " & vbNewLine
            sql &= "*" & vbNewLine
            sql &= "FROM S_AuditoriaRamas AUR" & vbNewLine
            sql &= "WHERE AUR.IdRama = " & idRama & vbNewLine
            sql &= "ORDER BY AUR.Fecha DESC " & vbNewLine
            Dim drRama = Ramas.DataRow(idRama)
            Dim Titulo As String = "Auditoría Rama " & idRama & " - " & Me.DBS.A_Texto(drRama("Nombre"))
            Dim CodigoBusqueda As String = "AuditoriaRama"
            Dim FiltroLibre As String = ""
            If Not DBS Is Nothing Then
                XtraGridManager.MostrarGrid_Listado(Titulo, sql, FiltroLibre, DBS, , , CodigoBusqueda, , CType(_strAccordionControl.Parent, System.Windows.Forms.Form))
            Else
                Util.DarMensaje("Conexión BBDD no inicializada")
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Trees cannot be cut. The cut branch id is kept in _CortarMenu, and Paste is enabled until a
    ''' paste completes.
    ''' </summary>
    Private Sub BarButtonCortar_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim id As Integer = _hi.ItemInfo.Element.Tag.ToString.A_Integer
            If EsArbol(id) Then
                Throw New Exception("No se puede cortar un árbol")
            End If

            _CortarMenu = 0
            _itemPegar.Enabled = False
            _CortarMenu = id
            _itemPegar.Enabled = True
            Util.DarMensaje("Nodo " & id & " enviado al portapapeles interno")

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Moves the cut branch under the clicked element. The target must differ from the cut branch.
    ''' On a tree, the branch becomes a root of that tree, with IdRamaPadre set to Nothing. On a
    ''' branch, it becomes that branch's child in the same tree. In both cases ActualizarArbolHijos
    ''' is then called for the moved branch. Afterwards the clipboard is cleared and the accordion
    ''' rebuilds its menus.
    ''' </summary>
    Private Sub BarButtonPegar_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim id As Integer = _hi.ItemInfo.Element.Tag.ToString.A_Integer
            Dim IdAPegar As Integer = 0

            If _CortarMenu = 0 Then
                Throw New Exception("No hay nada pendiente para pegar")
            Else
                IdAPegar = _CortarMenu
            End If

            If id = IdAPegar Then
                Throw New Exception("No se puede pegar un elemento sobre sí mismo")
            End If

            Dim IdArbol As Integer = 0
            If EsArbol(id) Then
                IdArbol = DameIdArbol(id)
                Ramas.Actualizar(IdAPegar, {"IdArbol", "IdRamaPadre"}, {IdArbol, Nothing})
                Ramas.ActualizarArbolHijos(IdAPegar)
            Else
                ' Walks up from the target through IdRamaPadre to stop a branch being pasted
                ' inside its own subtree. For example, with cut branch 5 and target 9, where 9's
                ' parent is 7 and 7's parent is 5, the walk visits 9, 7, 5 and throws. The walk
                ' ends at a parent of 0, and the vistos list stops it if the stored parents form a
                ' loop.
                Dim ancestro As Integer = id
                Dim vistos As New List(Of Integer)
                Do While ancestro > 0 AndAlso Not vistos.Contains(ancestro)
                    If ancestro = IdAPegar Then
                        Throw New Exception("No se puede pegar un elemento sobre uno de sus descendientes")
                    End If
                    vistos.Add(ancestro)
                    ancestro = Me.DBS.A_Integer(Ramas.ValorCampo(ancestro, "IdRamaPadre"))
                Loop
                IdArbol = Me.DBS.A_Integer(Ramas.ValorCampo(id, "IdArbol"))
                Ramas.Actualizar(IdAPegar, {"IdArbol", "IdRamaPadre"}, {IdArbol, id})
                Ramas.ActualizarArbolHijos(IdAPegar)
            End If

            _CortarMenu = 0
            _itemPegar.Enabled = False
            _strAccordionControl.RellenarMenus(Me)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Hit information is kept only when the click lands on an element, and the popup opens at that
    ''' point on screen. _menu exists only after RellenarMenus has run once.
    ''' </summary>
    Public Sub WinMostrarPopUpMenu(ByVal e As MouseEventArgs)

        Try
            _hi = _strAccordionControl.CalcHitInfo(e.Location)
            If _hi.IsInElement Then

                _hi = _strAccordionControl.CalcHitInfo(e.Location)

                '// Display a popup menu at the position pointed to by the mouse pointer.
                _menu.ShowPopup(_strAccordionControl.PointToScreen(e.Location))
            Else
                'NO ES UN ITEM
            End If


        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only elements with a positive tag that is not a tree offset are launched; clicks on tree
    ''' groups do nothing here.
    ''' </summary>
    Public Sub WinAbrirFormulario(ByVal element As AccordionControlElement)
        Try
            If Not element.Tag Is Nothing Then
                If element.Tag.ToString.A_Integer > 0 Then
                    Dim IdArbol As Integer = element.Tag.ToString.A_Integer
                    If Not EsArbol(IdArbol) Then
                        LanzarFormulario(IdArbol)
                    End If
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads a branch's children the first time it is expanded, returning True then and False on
    ''' later calls. The branch id is passed as the parent id with tree 0, so ProcesarRamasArbol
    ''' filters on IdRamaPadre alone. _ListElemDesplegados is cleared by every RellenarMenus call,
    ''' so a rebuilt menu loads its children again.
    ''' </summary>
    Public Function DesplegarItemsMenu(ByVal elem As AccordionControlElement) As Boolean
        Dim sublevel As Integer = 0
        Dim idElem As Integer = Me.DBS.A_Integer(elem.Tag)

        If Not _ListElemDesplegados.Contains(idElem) Then

            elem.AccordionControl.Parent.Cursor = Cursors.WaitCursor
            ' ProcesarRamasArbol catches its own errors, so the cursor below is always restored.
            ProcesarRamasArbol(sublevel, elem, idElem)

            _ListElemDesplegados.Add(idElem)
            elem.AccordionControl.Parent.Cursor = Cursors.Default
            Return True

        Else
            Return False

        End If
    End Function

    ''' <summary>
    ''' Tags strictly above the offset are trees. For example, 10000003 is tree 3, while 10000000
    ''' itself counts as a branch.
    ''' </summary>
    Private Function EsArbol(ByVal identificador As Integer) As Boolean
        If identificador > K_INCREMENTA_TAG_ARBOL Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function DameIdArbol(ByVal identificador As Integer) As Integer
        Return identificador - K_INCREMENTA_TAG_ARBOL
    End Function

#End Region

#Region "MENU BBDD"

    ''' <summary>
    ''' _DatatableMenus holds every non-cancelled branch of the application's trees, loaded once per
    ''' RellenarMenus and then filtered in memory for each level. _ListElemDesplegados records the
    ''' branch ids whose children are already loaded.
    ''' </summary>
    Private _DatatableMenus As DataTable
    Private _ListElemDesplegados As List(Of Integer) = New List(Of Integer)

    ''' <summary>
    ''' PermisoRama is 1 when any role of the current profile is linked to the branch, and NULL
    ''' otherwise. If the query fails, the system dictionary screen is offered and the query is
    ''' retried once; a second failure is shown to the user. Later calls keep drawing on the control
    ''' bound by the first call, whichever control is passed.
    ''' </summary>
    Public Sub RellenarMenus(ByVal strAccordionControl As StrAccordionControl)
        Try
            Dim sqlMenus As String
            sqlMenus = "SELECT RA.IdRama, RA.IdArbol, RA.IdRamaPadre, RA.IdFormulario" & vbNewLine _
                   & "     ,RA.IdFormulario, RA.TipoAccion, RA.Accion " & vbNewLine _
                   & "     ,RA.Nombre, RA.Orden" & vbNewLine _
                   & "     ,RA.Imagen" & vbNewLine _
                   & "     ,(SELECT MAX(1) FROM S_RolesPerfil RP JOIN S_RamasRol RR On RR.IdRol = RP.IdRol And RR.IdRama = RA.IdRama WHERE RP.IdPerfilAplicacion = " & Me.IdPerfilAplicacion & ") AS PermisoRama " & vbNewLine _
                   & "FROM S_Arboles A " & vbNewLine _
                   & "JOIN S_Ramas RA ON RA.IdArbol = A.IdArbol" & vbNewLine _
                   & "WHERE RA.FechaAnulacion IS NULL " & vbNewLine _
                   & "  AND A.IdAplicacion = " & Me.IdAplicacion & vbNewLine
            Try
                _DatatableMenus = Ramas.CalculaDT(sqlMenus)
            Catch ex As Exception
                WinPantallaDiccionarioSistema()
                _DatatableMenus = Ramas.CalculaDT(sqlMenus)
            End Try

            If _strAccordionControl Is Nothing Then
                _strAccordionControl = strAccordionControl
                ' The popup and its handlers are created only together with the first binding, so
                ' repeated rebuilds do not attach the click handlers twice.
                InstanciarPopupEdicionMenus()
            End If

            _strAccordionControl.Clear()
            _ListElemDesplegados.Clear()

            Dim parent As AccordionControlElement
            ' This first table is replaced in both branches below. Administrators get every
            ' non-cancelled tree of the application ordered by Orden. Other users get only the
            ' trees holding at least one branch linked to their profile's roles.
            Dim dtArboles = Arboles.DataTable("*", "{OmitirAnulados}", "Orden")
            If Me.EsAdministrador Then
                Dim sql_ As String = ""
                sql_ &= "{OmitirAnulados}" & vbNewLine
                sql_ &= "AND IdAplicacion = " & Me.IdAplicacion
                dtArboles = Arboles.DataTable("*", sql_, "Orden")
            Else
                Dim sqlArbol As String = ""
                sqlArbol &= "SELECT DISTINCT AR.IdArbol,AR.Nombre, AR.Imagen" & vbNewLine
                sqlArbol &= "FROM S_RolesPerfil RP" & vbNewLine
                sqlArbol &= "JOIN S_RamasRol RR ON RR.IdRol = RP.IdRol" & vbNewLine
                sqlArbol &= "JOIN S_Ramas RA ON RA.IdRama = RR.IdRama" & vbNewLine
                sqlArbol &= "JOIN S_Arboles AR ON AR.IdArbol = RA.IdArbol" & vbNewLine
                sqlArbol &= "WHERE RP.IdPerfilAplicacion = " & Me.IdPerfilAplicacion & vbNewLine
                sqlArbol &= "  AND AR.IdAplicacion = " & Me.IdAplicacion & vbNewLine
                dtArboles = Arboles.CalculaDT(sqlArbol)
            End If

            For Each rowArbol As DataRow In dtArboles.Rows
                'Elementos Raíz(Aquellos que tienen  sublevel = IdArbol)
                parent = _strAccordionControl.AddGroup
                parent.Style = ElementStyle.Group
                parent.Expanded = True
                parent.Text = rowArbol("Nombre").ToString
                ' The tag is the tree id plus the offset, which is what EsArbol and DameIdArbol
                ' decode.
                parent.Tag = rowArbol("IdArbol").ToString.A_Integer + K_INCREMENTA_TAG_ARBOL
                Dim Imagen_ As String = Me.DBS.A_Texto(rowArbol("Imagen"))
                If Imagen_ <> "" Then
                    parent.ImageOptions.SvgImage = Me.Conexion.Imagenes.DimeImagenSvg(Imagen_)
                End If
                ' Only root branches are added here; deeper levels arrive through
                ' DesplegarItemsMenu.
                ProcesarRamasArbol(rowArbol("IdArbol"), parent, 0)
            Next

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' With a parent id, rows are selected by IdRamaPadre alone. Otherwise the rows are the tree's
    ''' roots, whose parent is 0 or NULL. Rows are ordered by Orden, and administrators see every
    ''' row while others see only rows with PermisoRama 1.
    ''' </summary>
    Private Sub ProcesarRamasArbol(ByVal IdArbol As Integer, ByVal padre As AccordionControlElement, Optional ByVal IdRamaPadre As Integer = 0)
        Try
            Dim where As String = ""
            Dim orderBy As String = "Orden"
            If IdRamaPadre > 0 Then
                where &= " IdRamaPadre = " & IdRamaPadre 'recursivo
            Else
                where &= "IdArbol = " & IdArbol & " AND (IdRamaPadre = 0 OR IdRamaPadre IS NULL)"
            End If

            For Each dr As DataRow In _DatatableMenus.Select(where, orderBy)
                If Me.EsAdministrador OrElse Me.DBS.A_Integer(dr("PermisoRama")) = 1 Then
                    Dim Imagen As String = Me.DBS.A_Texto(dr("Imagen"))
                    ' A branch with an action type becomes an item. A branch with neither action
                    ' nor form becomes a group that can hold children. A branch with a form
                    ' becomes an item.
                    If Not IsDBNull(dr("TipoAccion")) AndAlso Me.DBS.A_Texto(dr("TipoAccion"), "") <> "" Then
                        NuevoElementoAccordion(padre, Me.DBS.A_Integer(dr("IdRama")), Me.DBS.A_Texto(dr("Nombre")), ElementStyle.Item, Imagen)
                    Else
                        If IsDBNull(dr("IdFormulario")) Then
                            NuevoElementoAccordion(padre, Me.DBS.A_Integer(dr("IdRama")), Me.DBS.A_Texto(dr("Nombre")), ElementStyle.Group, Imagen)
                        Else
                            NuevoElementoAccordion(padre, Me.DBS.A_Integer(dr("IdRama")), Me.DBS.A_Texto(dr("Nombre")), ElementStyle.Item, Imagen)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds a collapsed child with a default icon chosen by style and the branch id as Tag. A
    ''' non-empty image name then replaces the icon with an SVG from the connection's image store.
    ''' </summary>
    Private Sub NuevoElementoAccordion(ByVal padre_ As AccordionControlElement, ByVal IdRama_ As Integer, ByVal Nombre_ As String, ByVal ElementStyle_ As ElementStyle, Optional ByVal Imagen_ As String = "")
        Dim ele = padre_.Elements.Add
        ele.Style = ElementStyle_
        ele.Expanded = False
        ele.Text = Nombre_
        Select Case ElementStyle_
            Case ElementStyle.Group
                ele.Image = My.Resources.open_16x16
            Case Else
                ele.Image = My.Resources.window_16x16
        End Select

        ele.Tag = IdRama_
        If Imagen_ <> "" Then
            ele.ImageOptions.SvgImage = Me.Conexion.Imagenes.DimeImagenSvg(Imagen_)
        End If

    End Sub

#End Region

#Region "MENUS COPY - PASTE"

    ''' <summary>
    ''' Hosts the bar manager on the accordion's parent form and builds the popup with three
    ''' captioned sections. Non-administrators keep the menu, but every command in it is disabled.
    ''' For administrators, Paste starts disabled until something is cut.
    ''' </summary>
    Private Sub InstanciarPopupEdicionMenus()

        Try
            If _barManager Is Nothing Then
                _barManager = New BarManager
                _barManager.Form = _strAccordionControl.Parent
            End If

            If _menu Is Nothing Then
                _menu = New PopupMenu(_barManager)
                _barheaderItemMain.Caption = "Principal"
                _barheaderItemAdmin.Caption = "Opciones Avanzadas"
                _barheaderItemCopyPaste.Caption = "Cortar / Pegar"
            End If

            ' Cargar Comandos
            AddHandler _itemNuevo.ItemClick, AddressOf BarButtonNuevo_ItemClick
            AddHandler _itemEditar.ItemClick, AddressOf BarButtonEditar_ItemClick
            AddHandler _itemBorrar.ItemClick, AddressOf BarButtonBorrar_ItemClick
            AddHandler _itemAdminRamas.ItemClick, AddressOf BarButtonAdminRamas_ItemClick
            AddHandler _itemAdminParams.ItemClick, AddressOf BarButtonAdminParams_ItemClick
            AddHandler _itemVerPermisosRama.ItemClick, AddressOf BarButtonVerPermisosRama_ItemClick
            AddHandler _itemAuditoriaRama.ItemClick, AddressOf BarButtonAuditoriaRama_ItemClick
            AddHandler _itemCortar.ItemClick, AddressOf BarButtonCortar_ItemClick
            AddHandler _itemPegar.ItemClick, AddressOf BarButtonPegar_ItemClick

            ' The order of this array is the order of entries in the popup, with each header
            ' preceding its commands.
            _items = New BarItem() {_barheaderItemMain, _itemNuevo, _itemEditar, _itemBorrar _
                                    , _barheaderItemAdmin, _itemAdminRamas, _itemAdminParams _
                                    , _itemVerPermisosRama, _itemAuditoriaRama _
                                    , _barheaderItemCopyPaste, _itemCortar, _itemPegar}

            _menu.AddItems(_items)

            If Not Me.EsAdministrador Then
                _itemNuevo.Enabled = False
                _itemEditar.Enabled = False
                _itemBorrar.Enabled = False
                _itemAdminRamas.Enabled = False
                _itemAdminParams.Enabled = False
                _itemVerPermisosRama.Enabled = False
                _itemAuditoriaRama.Enabled = False
                _itemCortar.Enabled = False
                _itemPegar.Enabled = False
            Else
                ' Al desplegar está deshabilitado
                _itemPegar.Enabled = False

            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try


    End Sub

#End Region

    ''' <summary>
    ''' Named action types compared with the TipoAccion column when a branch is launched. The
    ''' private constructor limits them to these three values, each exposed as a plain string for
    ''' use in Select Case.
    ''' </summary>
    Public Class TiposAccion
        Private ReadOnly Key As String

        Public Shared ReadOnly SQL As String = New TiposAccion("SQL").ToString()
        Public Shared ReadOnly HTML As String = New TiposAccion("HTML").ToString()
        Public Shared ReadOnly URL As String = New TiposAccion("URL").ToString()

        Private Sub New(ByVal key_ As String)
            Key = key_
        End Sub

        Public Overrides Function ToString() As String
            Return Key
        End Function
    End Class

End Class
