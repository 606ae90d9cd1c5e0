' Main ribbon window for an authenticated session. It holds a parent auth object for session-wide
' and administrative actions, and an application auth whose menus fill the accordion. On load it
' applies the skin and accordion state stored as XML in the accordion Tag, then builds the
' application bar and selects its first button. Each application button reuses or creates an auth
' for that application, caches it in AuthInstanciados, refills the accordion menus and rewrites
' the footer. Switching user replaces both auth references and clears the bar before rebuilding
' it.
Imports System.IO
Imports System.Xml.Serialization
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraBars.Ribbon

Public Class FrmMain

    ''' <summary>
    ''' Auth of the application currently selected on the bar. The application-level commands (menus
    ''' refresh, Config, Diccionario, TextExtractor, GestionCambios) act through it, and
    ''' itemApp_ItemClick replaces it on every selection.
    ''' </summary>
    Private _AuthApp As __Auth
    ''' <summary>
    ''' Session auth from the constructor or from a user switch. Admin checks, the application list,
    ''' the Usuarios/Entornos/Aplicaciones screens and DBS all go through it.
    ''' </summary>
    Private _AuthPadre As __Auth
    ''' <summary>
    ''' Tick counter for Timer_Tick. It is tested with Mod and grows by one per tick on both the
    ''' success and the failure path.
    ''' </summary>
    Private CiclosTimer As Decimal = 0
    ''' <summary>
    ''' Cache of one auth per application name, so selecting an application again reuses its auth
    ''' instead of building a new one. LimpiarBarraAplicaciones empties it on a user switch.
    ''' </summary>
    Private AuthInstanciados As New List(Of AuthInstanciado)
    Private Structure AuthInstanciado
        Public App As String
        Public Auth As __Auth
    End Structure

    ''' <summary>
    ''' Both references start as the same object; selecting an application later replaces only
    ''' _AuthApp.
    ''' </summary>
    Public Sub New(Auth_ As __Auth)
        Try
            Me.InitializeComponent()
            Me._AuthPadre = Auth_
            Me._AuthApp = Auth_
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Public ReadOnly Property DB____OLD As SW.__DB
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Reads through _AuthPadre on each call, so after a user switch it follows the new session;
    ''' RellenarBarraAplicaciones uses it for its A_Integer and A_Texto conversions.
    ''' </summary>
    Public ReadOnly Property DBS As SW.__DB
        Get
            Return Me._AuthPadre.DBS
        End Get
    End Property

#Region "Estructura de Tag con datos"
    ''' <summary>
    ''' XmlSerializer writes public fields, so these two fields are the whole payload stored in the
    ''' accordion Tag.
    ''' </summary>
    Public Structure StructureTagAccordion
        Public SkinName As String
        Public MinimizingState As AccordionControlState
    End Structure
#End Region

    Private Sub FrmPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' An unauthenticated session closes the form before anything reads Config or builds
            ' menus.
            If Me._AuthPadre.Autenticado = False Then
                Me.Close()
                Exit Sub
            End If

            Call SW.Form.Posicion.Recuperar(Me, "", True)

            Me.Text = Me._AuthPadre.Config.App & " " & My.Application.Info.Version.ToString

            ' The inner Try swallows a missing or malformed Tag XML, so the form still loads with
            ' the default skin and accordion state.
            Try
                If Not Me.strAccordionControl.Tag Is Nothing Then
                    Dim AccordionCData As StructureTagAccordion
                    AccordionCData = New StructureTagAccordion
                    Dim serializer As New XmlSerializer(AccordionCData.GetType)
                    AccordionCData = serializer.Deserialize(New StringReader(Me.strAccordionControl.Tag.ToString))
                    DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = AccordionCData.SkinName
                    strAccordionControl.OptionsMinimizing.State = AccordionCData.MinimizingState
                End If
            Catch ex As Exception
            End Try

            Call Me.InicializarFormulario()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The XML built here is passed as the value for the accordion's "Tag", the same property Load
    ''' deserializes. The three arrays pair by position: the control appears twice, once for "Tag"
    ''' and once for "Width".
    ''' </summary>
    Private Sub FrmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim AccordionCData As New StructureTagAccordion
            AccordionCData.SkinName = Me.LookAndFeel.ActiveSkinName
            AccordionCData.MinimizingState = strAccordionControl.OptionsMinimizing.State
            Dim serializer As New XmlSerializer(AccordionCData.GetType)
            Dim wr As New StringWriter
            serializer.Serialize(wr, AccordionCData)

            Call SW.Form.Posicion.Guardar(Me, "", True, {strAccordionControl, strAccordionControl}, {"Tag", "Width"}, {wr.ToString, strAccordionControl.Width})
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Uses _AuthApp, so it reloads the menus of whichever application is selected, not those of
    ''' the session auth.
    ''' </summary>
    Private Sub BBI_RefrescarMenus_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_RefrescarMenus.ItemClick
        Try
            Me.strAccordionControl.RellenarMenus(Me._AuthApp)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected application's configuration; BBI_ConfigSistema opens the session auth's
    ''' configuration instead.
    ''' </summary>
    Private Sub BBI_Config_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Config.ItemClick
        Try
            Me._AuthApp.Config.frmConfiguracion.ShowDialog(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Usuarios_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Usuarios.ItemClick
        Try
            Me._AuthPadre.Usuarios.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_Entornos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Entornos.ItemClick
        Try
            Me._AuthPadre.Entornos.WinPantallaMaestro(Me, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Aplicaciones_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Aplicaciones.ItemClick
        Try
            Me._AuthPadre.Aplicaciones.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The timer is stopped while the tick runs and restarted on both paths, so an exception cannot
    ''' leave it stopped. The thresholds 60, 300, 3600 and 86400 match the inline comments only if
    ''' one tick is one second. On the first tick CiclosTimer is 0, which satisfies every check.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        Try
            Timer.Stop()
            ' Any whole count Mod 1 is 0, so the date and time captions are refreshed on every
            ' tick.
            If CiclosTimer Mod 1 = 0 Then
                Me.BSI_Fecha.Caption = Format(Now, "dd/MM/yyyy")
                Me.BSI_Hora.Caption = Format(Now, "HH:mm")
            End If

            If CiclosTimer Mod 60 = 0 Then
            End If

            If CiclosTimer Mod 300 = 0 Then
                ' Llamada cada 5 minutos
            End If

            If CiclosTimer Mod (60 * 60) = 0 Then
                ' Llamada cada hora
            End If

            If CiclosTimer Mod (24 * 60 * 60) = 0 Then
                ' Llamada cada día
            End If

            CiclosTimer += 1
            Timer.Start()

        Catch ex As Exception
            CiclosTimer += 1
            Timer.Start()
        End Try

    End Sub


    ''' <summary>
    ''' The footer user and employee items both start a new login. A failed login ends the whole
    ''' process with End rather than only closing this form.
    ''' </summary>
    Private Sub BSI_Usuario_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BSI_Usuario.ItemClick, BSI_Empleado.ItemClick
        Try
            Dim AuthNuevo As New __Auth(Nothing)
            If AuthNuevo.Autenticado Then
                ' Salimos con el nuevo Auth autenticado
                Me._AuthPadre = AuthNuevo
                Me._AuthApp = AuthNuevo
                Me.RellenarPie(AuthNuevo)

                ' The bar must be cleared before InicializarFormulario, which only appends
                ' buttons. Otherwise the previous user's buttons would stay, and their cached
                ' auths would be reused.
                Me.LimpiarBarraAplicaciones()
                Me.InicializarFormulario()


            Else
                ' Matamos el programa
                End
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Enables the administrative commands only for administrators and shows the password item only
    ''' when local password changes are allowed. It then builds the application bar and, when rows
    ''' were found, simulates a click on the first link to select it.
    ''' </summary>
    Friend Sub InicializarFormulario()
        Try


            Dim EsAdmin As Boolean = Me._AuthPadre.EsAdministrador

            BBI_StrTextExtractor.Enabled = EsAdmin

            RPGBaseDeDatos.Enabled = EsAdmin
            BBI_Diccionario.Enabled = EsAdmin
            BBI_ConfigSistema.Enabled = EsAdmin
            BBI_Config.Enabled = EsAdmin
            BBI_Usuarios.Enabled = EsAdmin
            BBI_Entornos.Enabled = EsAdmin
            BBI_Aplicaciones.Enabled = EsAdmin
            BBI_GestionCambios.Enabled = EsAdmin
            If Me._AuthPadre.Identificacion.PuedeCambiarPasswordLocal Then
                BBI_CambiarPassword.Visibility = BarItemVisibility.Always
            Else
                BBI_CambiarPassword.Visibility = BarItemVisibility.Never
            End If


            If RellenarBarraAplicaciones() Then
                ' Index 0 is the first button RellenarBarraAplicaciones added, in the order of the
                ' Orden column.
                Dim EventoClick As New ItemClickEventArgs(Me.RPG_Aplicaciones.ItemLinks(0).Item, Me.RPG_Aplicaciones.ItemLinks(0))
                Call itemApp_ItemClick(Nothing, EventoClick)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#Region "Rellenar Pie"
    ''' <summary>
    ''' Rewrites the footer and title for the given auth. Administrators also see server and
    ''' database captions, taken as the first and second ';' segments of the connection string. For
    ''' example, "A;B;C" gives "A" and "B". A string with no ';' makes index 1 out of range, which
    ''' falls into the Catch and leaves the remaining captions unchanged.
    ''' </summary>
    Private Sub RellenarPie(Auth_ As __Auth)
        Try
            Dim Txt As String
            If Auth_.EsAdministrador Then
                Txt = " (Administrador)"

                Dim Sv As String = ""
                Dim BD As String = ""
                Sv = Auth_.DB.CnxCadena.Split(";")(0)
                BD = Auth_.DB.CnxCadena.Split(";")(1)

                Me.BSI_Servidor.Visibility = BarItemVisibility.Always
                Me.BSI_BBDD.Visibility = BarItemVisibility.Always
                Me.BSI_Servidor.Caption = Sv
                Me.BSI_BBDD.Caption = BD
            Else
                Txt = ""
                Me.BSI_Servidor.Visibility = BarItemVisibility.Never
                Me.BSI_BBDD.Visibility = BarItemVisibility.Never
            End If

            ' With impersonation, the user and employee captions show both the real and the
            ' impersonated codes.
            If Auth_.Identificacion.HaySuplantacion Then
                Me.BSI_Usuario.Caption = "Usuario: " & Auth_.Identificacion.Usuario.Codigo & " (suplantando a " & Auth_.Identificacion.Usuario.SuplantadoCodigo & ")" & Txt
                Me.BSI_Empleado.Caption = "Empleado: " & Auth_.Identificacion.Usuario.Empleado & " (suplantando a " & Auth_.Identificacion.Usuario.SuplantadoEmpleado & ")"
            Else
                Me.BSI_Usuario.Caption = "Usuario: " & Auth_.Identificacion.Usuario.Codigo & Txt
                Me.BSI_Empleado.Caption = "Empleado: " & Auth_.Identificacion.Usuario.Empleado
            End If

            Me.BSI_Entorno.Caption = "Entorno: " & Auth_.Entorno
            Me.BSI_Aplicacion.Caption = "App:" & Auth_.Aplicacion
            Me.BSI_Perfil.Caption = "Perfil: " & Auth_.Perfil

            ' Sets the title to the application name alone, without the version appended during
            ' Load.
            Me.Text = Auth_.Config.App
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region '---

    ''' <summary>
    ''' Appends one button per application row from one of three sources. Administrators get every
    ''' application row. Other users get their profile rows for the current environment. When
    ''' EmpleadoParaPermisos is set, a direct SQL query returns applications flagged AccesoEmpleado
    ''' plus those in the user's profiles. It returns True only when at least one row was read.
    ''' </summary>
    Private Function RellenarBarraAplicaciones() As Boolean
        Try
            ' The lines appended below start with AND, so they extend this filter string rather
            ' than replace it.
            Dim sqlW As String = "{OmitirAnulados}" & vbCrLf
            Dim Contador As Integer = 0

            If Me._AuthPadre.EsAdministrador Then
                Dim DTApps As DataTable
                DTApps = Me._AuthPadre.Aplicaciones.DataTable(, "{OmitirAnulados}", "Orden", False, False)

                For Each FilaApp As DataRow In DTApps.Rows
                    Dim IdA As Integer = DBS.A_Integer(FilaApp("IdAplicacion"))
                    Dim DescA As String = DBS.A_Texto(FilaApp("Aplicacion"), "")
                    Dim FicA As String = DBS.A_Texto(FilaApp("AssemblyName"), "")
                    Dim FicI As String = DBS.A_Texto(FilaApp("Imagen"), "")

                    ' Only the administrator branch falls back to the description when
                    ' AssemblyName is blank, so that button's Tag then holds the description.
                    If FicA.Trim = "" Then FicA = DescA
                    Dim App = Me.DameBotonApp(FicA, DescA, FicI)
                    If Not App Is Nothing Then
                        Me.RPG_Aplicaciones.ItemLinks.AddRange({App})
                    End If
                    ' Counts rows, not buttons: a row whose button could not be created still
                    ' counts toward the return value.
                    Contador += 1
                Next

            Else
                If Me._AuthPadre.EmpleadoParaPermisos = "" Then
                    sqlW &= "AND IdUsuario = " & Me._AuthPadre.IdUsuarioParaPermisos & vbCrLf
                    sqlW &= "AND IdEntorno = " & Me._AuthPadre.IdEntorno & vbCrLf
                    ' Filtered by user and environment. For example, IdUsuarioParaPermisos 5 and
                    ' IdEntorno 2 add "AND IdUsuario = 5" and "AND IdEntorno = 2".
                    Dim DTApp As DataTable = Me._AuthPadre.PerfilesUsuario.DataTable(,
                    sqlW, "Orden", False, False)

                    For Each Fila As DataRow In DTApp.Rows
                        Dim Id As Integer = DBS.A_Integer(Fila("IdAplicacion"))

                        ' Profile rows carry only the id, so each one needs its own lookup to get
                        ' the name, assembly and image.
                        Dim FilaApp As DataRow = Me._AuthPadre.Aplicaciones.DataRow(Id)
                        Dim Descripcion As String = DBS.A_Texto(FilaApp("Aplicacion"), "")
                        Dim Ficha As String = DBS.A_Texto(FilaApp("AssemblyName"), "")
                        Dim FiIma As String = DBS.A_Texto(FilaApp("Imagen"), "")
                        Dim App = Me.DameBotonApp(Ficha, Descripcion, FiIma)
                        If Not App Is Nothing Then
                            Me.RPG_Aplicaciones.ItemLinks.AddRange({App})
                        End If
                        Contador += 1
                    Next
                Else
                    ' Especial para cuando queremos ver el arbol de un empleado, sin cambiar de usuario
                    ' Aquí no nos interesan los permisos, sólo mostrar los menus del empleado
                    sqlW = ""
                    sqlW &= "SELECT *" & vbCrLf
                    sqlW &= "FROM S_Aplicaciones" & vbCrLf
                    sqlW &= "WHERE FechaAnulacion IS NULL " & vbCrLf

                    ' Las apps de Entorno + las apps de empleado
                    sqlW &= "AND (AccesoEmpleado = 1 OR IdAplicacion IN (SELECT IdAplicacion FROM S_PerfilesUsuario " & vbCrLf
                    sqlW &= "                                            WHERE IdUsuario = " & Me._AuthPadre.IdUsuarioParaPermisos & "  AND IdEntorno = " & Me._AuthPadre.IdEntorno & "))" & vbCrLf

                    sqlW &= "ORDER BY Orden"

                    ' Here sqlW is a complete SELECT statement, unlike the filter fragments the
                    ' other branches pass to DataTable.
                    Dim DT As DataTable = Me._AuthPadre.DBS.DataTable(sqlW, , , False)
                    For Each Fila As DataRow In DT.Rows
                        Dim Id As Integer = DBS.A_Integer(Fila("IdAplicacion"))
                        Dim Descripcion As String = DBS.A_Texto(Fila("Aplicacion"), "")
                        Dim Ficha As String = DBS.A_Texto(Fila("AssemblyName"), "")
                        Dim FiIma As String = DBS.A_Texto(Fila("Imagen"), "")
                        Dim App = Me.DameBotonApp(Ficha, Descripcion, FiIma)
                        If Not App Is Nothing Then
                            Me.RPG_Aplicaciones.ItemLinks.AddRange({App})
                        End If
                        Contador += 1
                    Next
                End If
            End If

            ' False makes InicializarFormulario skip the automatic first selection.
            If Contador = 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Item links are copied into a list before clearing, because clearing the links loses the
    ''' references to their items. Each item then has its click handler detached and is removed from
    ''' Ribbon.Items, so repeated rebuilds do not pile up buttons. The auth cache is emptied too, so
    ''' the next selection builds a fresh auth.
    ''' </summary>
    Friend Function LimpiarBarraAplicaciones() As Boolean
        Try
            Me.AuthInstanciados.Clear()
            Dim ItemsApp As New List(Of BarItem)
            For Each IAux As BarItemLink In Me.RPG_Aplicaciones.ItemLinks
                ItemsApp.Add(IAux.Item)
            Next
            Me.RPG_Aplicaciones.ItemLinks.Clear()
            For Each BB As BarItem In ItemsApp
                RemoveHandler BB.ItemClick, AddressOf itemApp_ItemClick
                Me.Ribbon.Items.Remove(BB)
            Next
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates a ribbon button whose Tag holds the application key. itemApp_ItemClick uses that Tag
    ''' to mark the pressed button, to look up the cache, and as the application name for a new
    ''' auth. Returns Nothing when creation fails; callers then skip adding it.
    ''' </summary>
    Private Function DameBotonApp(App_ As String, Caption_ As String, Imagen_ As String) As BarButtonItem
        Try
            Dim AppItem As BarButtonItem = Me.Ribbon.Items.CreateButton(Caption_)
            AppItem.Tag = App_
            AppItem.ImageIndex = 0
            AppItem.Id = Me.Ribbon.Manager.GetNewItemId()
            AppItem.GroupIndex = 0
            ' With no image name the built-in resource icon is used; otherwise the image is
            ' applied by name through the session connection.
            If Imagen_ = "" Then
                AppItem.ImageOptions.SvgImage = My.Resources.viewsettings
            Else
                Me._AuthPadre.Conexion.Imagenes.ColocarImagenSvg(AppItem, Imagen_, Nothing)
            End If


            ' Attached here and detached in LimpiarBarraAplicaciones, which keeps exactly one
            ' handler per live button.
            AddHandler AppItem.ItemClick, AddressOf itemApp_ItemClick
            Return AppItem

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Also called directly from InicializarFormulario with a Nothing sender, so only e.Item is
    ''' read.
    ''' </summary>
    Private Sub itemApp_ItemClick(sender As Object, e As ItemClickEventArgs)
        Try
            Dim AppItem As BarButtonItem = e.Item
            Dim DescApp As String = AppItem.Tag.ToString
            ' Marcar este y desmarcar los demás
            For Each IAux As BarButtonItemLink In Me.RPG_Aplicaciones.ItemLinks
                Dim BB As BarButtonItem = IAux.Item
                If BB.Tag.ToString = DescApp Then
                    BB.ButtonStyle = BarButtonStyle.Check
                    BB.Down = True
                Else
                    BB.ButtonStyle = BarButtonStyle.Default
                    BB.Down = False
                End If
            Next

            ' A cache hit needs the clicked Tag to equal the Config.App stored in AddAuthLista. On
            ' a hit the cached auth is switched to the application and becomes _AuthApp, and no
            ' new auth is built.
            For Each AuthI As AuthInstanciado In Me.AuthInstanciados
                If AuthI.App = DescApp Then
                    AuthI.Auth.Identificacion.CambiarAplicacion(AuthI.App)
                    Me.strAccordionControl.RellenarMenus(AuthI.Auth)
                    Me.RellenarPie(AuthI.Auth)
                    Me._AuthApp = AuthI.Auth
                    Exit Sub
                End If
            Next

            ' On a cache miss a new auth is built for this application with the session auth as
            ' parent. It is cached, then drives the menus, _AuthApp and the footer.
            Dim A As New __Auth(DescApp, Me._AuthPadre)
            Me.AddAuthLista(A)

            Me.strAccordionControl.RellenarMenus(A)
            Me._AuthApp = A
            Me.RellenarPie(A)

            If DescApp.ToLower = "StrTrazabilidad".ToLower Then

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Keys the cache by Config.App. If an entry with that name already exists, the new auth is not
    ''' stored and the first one is kept.
    ''' </summary>
    Private Sub AddAuthLista(Auth_ As __Auth)
        Try
            For Each I In Me.AuthInstanciados
                If I.App = Auth_.Config.App Then
                    ' Ya existe
                    Exit Sub
                End If
            Next

            Dim ANuevo As AuthInstanciado
            ANuevo.App = Auth_.Config.App
            ANuevo.Auth = Auth_
            Me.AuthInstanciados.Add(ANuevo)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Exit Sub
        End Try
    End Sub

    Private Sub BBI_Diccionario_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Diccionario.ItemClick
        Try
            ' No podemos editar porque hay un bug y quema la BBDD. La variable debería ser ReadOnly y el
            ' control de DA lo lee y los usa como si fuera el DataChanged para cambiar estructuras. Si lo único que
            ' quiero es ver, daría iguall.

            ' Cambiado permitiendo sólo la edición de la parte que no es estructura de BBDD que es lo que gestiona SW_Diccionario

            Call Me._AuthApp.Conexion.WinPantallaDiccionario(Me._AuthApp.Config)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The text extractor is built on the selected application's configuration, not the session's.
    ''' </summary>
    Private Sub BBI_StrTextExtractor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_StrTextExtractor.ItemClick
        Try
            Dim TextExtractor As New StrTextExtractor.__TextExtractor(Me._AuthApp.Config)
            TextExtractor.WinPantallaTextExtractor(False)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_DiccionarioSistema_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_DiccionarioSistema.ItemClick
        Try
            Me._AuthPadre.WinPantallaDiccionarioSistema()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_ConfigSistema_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ConfigSistema.ItemClick
        Try
            Me._AuthPadre.Config.frmConfiguracion.ShowDialog(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens only when the selected application's connection provides change management. An
    ''' application id of 0 passes an empty filter; any other id is passed as a filter, so 7 becomes
    ''' "IdApp=7".
    ''' </summary>
    Private Sub BBI_GestionCambios_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_GestionCambios.ItemClick
        Try
            If Not (Me._AuthApp.Conexion.GestionCambios Is Nothing) Then
                Dim SqlW_ As String
                Dim I As Integer = Me._AuthApp.IdAplicacion
                If I = 0 Then
                    SqlW_ = ""
                Else
                    SqlW_ = "IdApp=" & I.ToString
                End If
                Me._AuthApp.Conexion.GestionCambios.WinPantallaMaestro(Me, SqlW_)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_CambiarPassword_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_CambiarPassword.ItemClick
        Try

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
