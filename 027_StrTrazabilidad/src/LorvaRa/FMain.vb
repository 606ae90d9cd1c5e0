' The main MDI window of the application. Nearly every menu item and side-panel button hands
' control to a screen-launching helper, usually passing this form as the owner, and any exception
' is shown through Util.MostrarError. ComprobarPermisos sets which menus and side-panel radio
' buttons are visible or enabled, based on activated modules, profile permissions and
' configuration parameters. ActivarBarra then shows the one side toolbar that matches the checked
' radio button. The auto-hide section keeps three fields, z_AutoOcultarActivado, z_OcultarPanel
' and z_OcultarPanelFecha. The mouse handlers write these fields and Timer1 reads them to collapse
' the left panel once the pointer has been away from it for more than half a second.
Option Explicit On

Imports System.Web.Services
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports StrTrazabilidad.StrT
Imports SW
Imports StrSquare
Imports StrExtensiones

Namespace LorvaRa
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the database synchronisation form as a modal dialog. Any exception is caught and
    ''' shown, so it never reaches the menu.
    ''' </summary>
    Private Sub ComprobarBaseDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprobarBaseDeDatosToolStripMenuItem.Click
        Try
            Dim LForm As New FSincronizarBBDD
            LForm.ShowDialog()
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

    Private Sub ListaDeElementosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_Rol.Click, TSB_Rol.Click, ListaDeElementosToolStripMenuItem.Click
        Doc.Elementos.PantallaLista(Me, FElementosLista.tiposRegistros.Todos)
    End Sub

    ''' <summary>
    ''' The True flag matches the side-panel ComprasFraLista button. The False call in
    ''' ListaDeFacturasToolStripMenuItem1_Click matches VentasFraLista, so this flag is the only
    ''' thing that picks which invoice list opens.
    ''' </summary>
    Private Sub ListaDeFacturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDeFacturasToolStripMenuItem.Click
        Doc.Fra.PantallaLista(True, Me)
    End Sub

    Private Sub AcercaDeLorvaRaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeStrTrazabilidadToolStripMenuItem.Click
        Info.PantallaAcercaDe()
    End Sub

    Private Sub SeguimientoDePartidasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeguimientoDePartidasToolStripMenuItem.Click
        ModIniciarPantallas.IniciarPartidas(Me)
    End Sub

    ''' <summary>
    ''' The grid opens only when a database object exists and Conectar returns True. Otherwise the
    ''' click does nothing and shows no message.
    ''' </summary>
    Private Sub ProgramasMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramasMenu.Click
        Try
            If _Sesion.Db IsNot Nothing Then
                If _Sesion.Db.Conectar Then
                    Dim fgr As New FGrDatos
                    ' Rows are sorted by ORDEN first, and CODIGO only breaks ties between equal
                    ' ORDEN values.
                    fgr.MostrarLista(_Sesion.Db, "SELECT * FROM TB_PROGRAMAS ORDER BY ORDEN,CODIGO", "Programas externos")
                End If
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

    Private Sub NuevoCorreoElectrónicoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoCorreoElectrónicoToolStripMenuItem.Click
        _ST.Core.Utilidades.W_PantallaNuevoEMail("")
    End Sub

    Private Sub TareasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TareasToolStripMenuItem.Click
        ModIniciarPantallas.IniciarTareas(Me)
    End Sub

    ''' <summary>
    ''' This handler and ControlDeTiemposDeOperacionesToolStripMenuItem_Click make the same call, so
    ''' both menu entries open the same screen.
    ''' </summary>
    Private Sub ControlDeTiemposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlDeTiemposToolStripMenuItem.Click
        ClControlTiempos.IniciarPantalla(Me)
    End Sub

    Private Sub EscandallosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EscandallosToolStripMenuItem.Click
        Datos.Produccion.PantallaEscandallos(Me)
    End Sub

    Private Sub PartesDeDespieceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartesDeDespieceToolStripMenuItem.Click
        ' The one-letter code is the only difference between the three parts menus ("D", "F",
        ' "P"). Adding a new kind of part means adding a handler with its own code.
        Doc.Partes.MostrarPantallaLista(Me, "D")
    End Sub

    Private Sub PartesDeFileteadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartesDeFileteadoToolStripMenuItem.Click
        Doc.Partes.MostrarPantallaLista(Me, "F")
    End Sub

    Private Sub PartesDePulidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartesDePulidoToolStripMenuItem.Click
        Doc.Partes.MostrarPantallaLista(Me, "P")
    End Sub

    Private Sub ControlDeTiemposDeOperacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlDeTiemposDeOperacionesToolStripMenuItem.Click
        ClControlTiempos.IniciarPantalla(Me)
    End Sub

    Private Sub DefiniciónDeProcesosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransformacionProcesos.Click
        Operaciones.Procesos.Iniciar(Me)
    End Sub

    Private Sub DefiniciónYSeguimientoDePartidasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefiniciónYSeguimientoDePartidasToolStripMenuItem.Click
        ModIniciarPantallas.IniciarPartidas(Me)
    End Sub

    Private Sub ListaDeProductoTerminadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDeProductoTerminadoToolStripMenuItem.Click
        Doc.Elementos.PantallaLista(Me, FElementosLista.tiposRegistros.Producido)
    End Sub

    Private Sub ListaDeMateriaPrimaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDeMateriaPrimaToolStripMenuItem.Click
        Doc.Elementos.PantallaLista(Me, FElementosLista.tiposRegistros.Transformado)
    End Sub

    Private Sub EscandallosTeóricosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EscandallosTeoricosMenuItem.Click
        ' The same screen is reachable from EscandalloTeoricoButton_Click in the side panel.
        ModIniciarPantallas.IniciarEscandallosTeoricos(Me)
    End Sub

    Private Sub NuevoPedidoBarquetasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoPedidoBarquetasToolStripMenuItem.Click
        Try
            ' Unlike most launchers here, this call is wrapped so that a failure opening the order
            ' screen is shown instead of propagating.
            ModIniciarPantallas.IniciarNuevoPedidoBarquetas(Me)
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

    Private Sub ListaDeFacturasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ListaDeFacturasToolStripMenuItem1.Click
        Doc.Fra.PantallaLista(False, Me)
    End Sub

    Private Sub PocketPCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PocketPCToolStripMenuItem.Click
        ModIniciarPantallas.IniciarPocketPc(Me)
    End Sub

    Private Sub NuevaFacturaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevaFacturaToolStripMenuItem.Click
        ' Passes True, as ComprasFraNueva_Click does. VentasFraNuevo_Click passes False.
        Doc.Fra.PantallaNueva(True)
    End Sub

    Private Sub VentasAlbVAgruparMenuItem_Click(sender As Object, e As EventArgs) Handles VentasAlbVAgruparMenuItem.Click
        Doc.AlbV.MostrarPantallaAgruparAlbV(Me)
    End Sub

    Private Sub TPVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TPVToolStripMenuItem.Click
        ' Unlike VentasFraTpv_Click, this entry runs ComprobarPermisos again after Doc.TPV.Iniciar
        ' returns, so menu visibility is recalculated at that point.
        Doc.TPV.Iniciar()
        ComprobarPermisos()
    End Sub

    Private Sub MensajesInstantaneosEnRedWindowsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MensajesInstantaneosEnRedWindowsToolStripMenuItem.Click
        Try
            Dim LForm As New FMensajesInstantaneos
            LForm.ShowDialog()
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

    Private Sub EnvíoDeEmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnvíoDeEmailToolStripMenuItem.Click
        Utilidades.NuevoEmail()
    End Sub

    Private Sub EtiquetasMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EtiquetasMenuItem.Click
        Etiquetas.PantallaLista(Me)
    End Sub

    Private Sub MantenimientoDeUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MantenimientoDeUsuariosToolStripMenuItem.Click
        _ST.Seguridad.PantallaSeguridad(Me)
    End Sub

    ''' <summary>
    ''' Searches MdiChildren in order and returns the first child whose Name equals Nombre exactly.
    ''' It returns Nothing when there is no match, and also after showing an error if the
    ''' enumeration throws.
    ''' </summary>
    Private Function DimeHijo(ByVal Nombre As String) As System.Windows.Forms.Form
        Try
            Dim hijo As System.Windows.Forms.Form
            For Each hijo In MdiChildren
                If hijo.Name = Nombre Then
                    Return hijo
                End If
            Next
            Return Nothing
        Catch ex As Exception : Util.MostrarError(ex) : Return Nothing : End Try
    End Function

    Private Sub PaginaWebStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaginaWebStr.Click
        CalriRia.__Core.__Utilidades.__W_www_Explorar("www.empresa-software.example")
    End Sub

#Region "MDI"

    ''' <summary>
    ''' InitializeComponent runs first so that the designer-created controls exist before the form
    ''' is passed to the SW.Form helpers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)
        SW.Form.AmpliarSystemMenu(Me)
    End Sub

    Private Sub GenerarApuntesDeCarteraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarApuntesDeCarteraToolStripMenuItem.Click
        Try
            Dim LForm As New FNexusCartera
            ' Unlike the modal dialogs opened elsewhere, this form becomes a non-modal MDI child
            ' of this window.
            LForm.MdiParent = Me
            LForm.Show()
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

#End Region

#Region "PANEL IZQUIERDA"

    ''' <summary>
    ''' Each block below gates one area. A module must usually be activated first, and then the
    ''' profile permission decides. Menu items and their side-panel radio buttons are kept in step.
    ''' The return value is never assigned.
    ''' </summary>
    Public Function ComprobarPermisos() As Boolean
        Try
            '' OPERACIONES
            '
            MatanzaMenuItem.Visible = True

            ' AndAlso means the permission is only checked when the module is active. An inactive
            ' module hides the item whatever the profile allows.
            Dim permisoMatanzaPorcino As Boolean = _ST.Modulos.EstaActivado("Matanza_Porcino") AndAlso _ST.Core.Permisos.TienePermisos("ACCESO_MATANZA_PORCINO")

            MatanzaPorcinoMenuItem.Visible = permisoMatanzaPorcino
            ' The pig-slaughter radio button follows the same flag as its menu item. Its Visible
            ' value survives panel collapsing, because VisualizacionControlesBarraIzquierda only
            ' toggles its Enabled.
            RaP_MatanzaPorcino.Visible = permisoMatanzaPorcino

            Dim permisoMatanzaVacuno As Boolean = _ST.Modulos.EstaActivado("Matanza_Vacuno") AndAlso _ST.Core.Permisos.TienePermisos("ACCESO_MATANZA_VACUNO")

            MatanzaVacunoMenuItem.Visible = permisoMatanzaVacuno

            ' The parent Matanza menu ends up visible only if at least one of the two slaughter
            ' sub-items is visible. This replaces the unconditional True set above.
            If permisoMatanzaPorcino Or permisoMatanzaVacuno Then MatanzaMenuItem.Visible = True Else MatanzaMenuItem.Visible = False

            '' CYE
            '
            If _ST.Modulos.EstaActivado("Prod_CYE") Then
                CYEMenuItem.Visible = True
                CYESeparadorMenuItem.Visible = True
            Else
                CYEMenuItem.Visible = False
                CYESeparadorMenuItem.Visible = False
            End If

            '' FÓRMULAS
            '
            If _ST.Modulos.EstaActivado("Prod_Formulas") Then
                FormulasMenuItem.Visible = True
                FormulasSeparadorMenuItem.Visible = True
            Else
                FormulasMenuItem.Visible = False
                FormulasSeparadorMenuItem.Visible = False
            End If

            '' DEPÓSITO
            '
            If _ST.Modulos.EstaActivado("Deposito") Then
                ' Here the profile-based overload of TienePermisos is used, whereas the slaughter
                ' checks call it with only the permission name.
                DepositoMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO")
            Else
                DepositoMenuItem.Visible = False
            End If
            ' The Deposito radio button depends only on the DepositoActivar parameter as an
            ' integer, not on the module or the permission. A value of 0 hides it, and any other
            ' value such as 1 shows it.
            RaP_Deposito.Visible = _ST.Core.ParametroConfiguracion("DepositoActivar").A_Integer() <> 0


            '' NEXUS
            '
            If _ST.Modulos.EstaActivado("a3ERP") Then
                ' With the a3ERP module active, each Nexus entry is checked against its own
                ' permission. Without the module, all three are hidden regardless of permissions.
                TSM_Nexus.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_NEXUS")
                NexusEfectosVMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "NEXUS_CARTERA_V")
                NexusEfectosCMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "NEXUS_CARTERA_C")
            Else
                TSM_Nexus.Visible = False
                NexusEfectosVMenuItem.Visible = False
                NexusEfectosCMenuItem.Visible = False
            End If

            '' CONFIGURACIÓN
            '
            MantenimientoMenuItem.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DATOS_BASICOS")
            ' Enabled and Visible both come from the same permission, so a denied area disappears
            ' rather than being greyed out.
            MantenimientoMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DATOS_BASICOS")

            '' COMPRAS
            '
            ComprasMenuItem.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_COMPRAS")
            ComprasMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_COMPRAS")
            ' The radio button copies the menu's Enabled into both its own Enabled and Visible, so
            ' the side panel hides exactly the areas the menu hides.
            RaP_Compras.Enabled = ComprasMenuItem.Enabled
            RaP_Compras.Visible = ComprasMenuItem.Enabled

            '' ALMACEN
            '
            AlmacenMenuItem.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ALMACEN")
            AlmacenMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ALMACEN")
            RaP_Almacen.Enabled = AlmacenMenuItem.Enabled
            RaP_Almacen.Visible = AlmacenMenuItem.Enabled

            '' TRANSFORMACIONES
            '
            TransformacionToolStripMenuItem.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TRANSFORMACION")
            TransformacionToolStripMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TRANSFORMACION")
            RaP_Transformacion.Enabled = TransformacionToolStripMenuItem.Enabled
            RaP_Transformacion.Visible = TransformacionToolStripMenuItem.Enabled

            '' VENTAS
            '
            VentasToolStripMenuItem.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_VENTAS")
            VentasToolStripMenuItem.Visible = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_VENTAS")
            RaP_Ventas.Enabled = VentasToolStripMenuItem.Enabled
            RaP_Ventas.Visible = VentasToolStripMenuItem.Enabled

            '' ADMINISTRADOR
            '
            If _ST.Core.Permisos.TienePermisos("ACCESO_ADMIN") Or _ST.Core.Sistema.EsAdministrador(True, "") Then
                MenuAdministrador.Enabled = True
            Else
                MenuAdministrador.Enabled = False
            End If

            ' Runs only after every visibility setting above has been applied. If an earlier step
            ' throws, it is skipped and the error is shown instead.
            RellenaDatosPie()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    Private Sub MostrarBarraVerticalMenu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MostrarBarraVerticalMenu.CheckedChanged
        Try
            ' This handler is the single place that links the checkbox to the left panel's
            ' visibility.
            SplitPanelIzda.Visible = MostrarBarraVerticalMenu.Checked
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

    Private Sub MostrarBarraVerticalMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MostrarBarraVerticalMenu.Click
        ' Toggling Checked raises CheckedChanged, which is what actually shows or hides the panel.
        MostrarBarraVerticalMenu.Checked = Not MostrarBarraVerticalMenu.Checked
    End Sub

    Private Sub BPanelIzqCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPanelIzqCerrar.Click
        ' Setting Checked to False rather than hiding the panel directly keeps the menu checkbox
        ' in step with the panel.
        MostrarBarraVerticalMenu.Checked = False
    End Sub

    Private Sub ArticulosButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArticulosButton.Click, ArtículosToolStripMenuItem.Click
        Datos.Articulos.PantallaLista(Me)
    End Sub

#Region "MENÚ BARRA IZQUIERDA"

    ''' <summary>
    ''' All toolbars are hidden and the title cleared first. Then the first checked radio button
    ''' wins, in this fixed order: Compras, Almacen, Transformacion, Ventas, Deposito,
    ''' MatanzaPorcino. If none is checked, the title stays empty and every toolbar stays hidden.
    ''' Deposito sets only the title because it has no toolbar.
    ''' </summary>
    Private Function ActivarBarra() As Boolean
        Try
            LTituloBarra.Text = ""

            TS_Compras.Visible = False
            TS_Almacen.Visible = False
            TS_Transformacion.Visible = False
            TS_Ventas.Visible = False
            TS_MatanzaPorcino.Visible = False

            If RaP_Compras.Checked Then
                LTituloBarra.Text = "COMPRAS"
                TS_Compras.Visible = True
            ElseIf RaP_Almacen.Checked Then
                LTituloBarra.Text = "ALMACEN"
                TS_Almacen.Visible = True
            ElseIf RaP_Transformacion.Checked Then
                LTituloBarra.Text = "TRANSFORMACION"
                TS_Transformacion.Visible = True
            ElseIf RaP_Ventas.Checked Then
                LTituloBarra.Text = "VENTAS"
                TS_Ventas.Visible = True
            ElseIf RaP_Deposito.Checked Then
                LTituloBarra.Text = "DEPOSITO"
            ElseIf RaP_MatanzaPorcino.Checked Then
                LTituloBarra.Text = "MATANZA PORCINO"
                ' The first-price button is hidden whenever the OcultarPrecioPrimera parameter is
                ' true. It is re-evaluated on each activation, so a parameter change takes effect
                ' the next time this radio button is checked.
                TSB_PreciosPrimera.Visible = Not _ST.Core.ParametroConfiguracion("OcultarPrecioPrimera").A_Boolean()
                TS_MatanzaPorcino.Visible = True
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function

    ''' <summary>
    ''' Switching radio buttons raises CheckedChanged on both the old one and the new one.
    ''' ActivarBarra runs twice, but each run rebuilds the bar from scratch, so the second run gives
    ''' the final state.
    ''' </summary>
    Private Sub RaP_Compras_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaP_MatanzaPorcino.CheckedChanged, RaP_Ventas.CheckedChanged, RaP_Compras.CheckedChanged, RaP_Transformacion.CheckedChanged, RaP_Almacen.CheckedChanged, RaP_Deposito.CheckedChanged
        ActivarBarra()
    End Sub

    '' ARTICULOS
    '

    Private Sub TarifasButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TarifasButton.Click, PreciosYTarifasToolStripMenuItem.Click
        StrT.Datos.Tarifas.PantallaLista(Me)
    End Sub

    Private Sub ComprasFraNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasFraNueva.Click
        Doc.Fra.PantallaNueva(True)
    End Sub

    Private Sub ComprasFraLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasFraLista.Click
        Doc.Fra.PantallaLista(True, Me)
    End Sub

    '' TERCEROS
    '
    Private Sub TercerosButton_ButtonClick(sender As System.Object, e As EventArgs) Handles TercerosButton.ButtonClick, TercerosToolStripMenuItem.Click
        ' Opens the third-party list with no type code. The supplier and client entries below pass
        ' "P" and "C".
        Datos.Terceros.PantallaLista(Me)
    End Sub

    Private Sub ProveedoresMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProveedoresMenuItem.Click
        Datos.Terceros.PantallaLista(Me, "P")
    End Sub

    Private Sub ClienteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClienteMenuItem.Click
        Datos.Terceros.PantallaLista(Me, "C")
    End Sub

    '' OPERACIONES
    '
    Private Sub ProductividadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductividadButton.Click
        Operaciones.PantallaProductividad(Me)
    End Sub

    '' UTILIDADES
    '
    Private Sub CalculadoraMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculadoraMenuItem.Click, CalculadoraButton.Click
        ' Both the menu item and the side-panel button open the calculator.
        App.AbrirCalculadora()
    End Sub

    Private Sub ComprasAlbListaElementos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasAlbListaElementos.Click
        ' Same list screen as the element menus, filtered to the Recepcion record type.
        Doc.Elementos.PantallaLista(Me, FElementosLista.tiposRegistros.Recepcion)
    End Sub

    Private Sub MatanzaPorcinoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatanzaPorcinoButton.Click, MatPRomaneoMenuItem.Click
        ' Se tiene que reiniciar la aplicación para ver el programa de romaneo correctamente
        If _ST.Core.ParametroConfiguracion("MatP_Reiniciar").A_Boolean Then
            ' Starts a new instance of the same executable rather than opening the screen in this
            ' process, and this instance keeps running. Chr(34) quotes the path so that spaces
            ' survive. The resulting command looks like "<dir>\<assembly>.exe" USUARIO:<user>
            ' PUESTO:<post> INICIAR:MATANZA:PORCINO. AppWinStyle.MinimizedFocus starts that window
            ' minimized with focus.
            Shell(Chr(34) & My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe" & Chr(34) & " " & "USUARIO:" & _ST.Usuario & " PUESTO:" & _ST.Core.Puesto & " INICIAR:MATANZA:PORCINO", AppWinStyle.MinimizedFocus)
        Else
            ' When MatP_Reiniciar is false, the slaughter list opens inside this window instead.
            ClMatanzaPorcino.MostrarLista(Me)
        End If
    End Sub

    Private Sub OperacionesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperacionesButton.Click, OperacionesDeRegistroDeDatosToolStripMenuItem.Click
        ' The menu item and the side-panel button share this handler.
        Operaciones.Iniciar(Me)
    End Sub

    Private Sub VentasFraNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasFraNuevo.Click, NuevaFacturaToolStripMenuItem1.Click
        ' False is the sales counterpart of the True passed by the purchase-invoice entries.
        Doc.Fra.PantallaNueva(False)
    End Sub

    Private Sub VentasFraAgruparAlb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasFraAgruparAlb.Click
        Doc.AlbV.MostrarPantallaAgruparAlbV(Me)
    End Sub

    Private Sub VentasFraTpv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasFraTpv.Click
        ' Starts the TPV like TPVToolStripMenuItem_Click, but without running ComprobarPermisos
        ' afterwards.
        Doc.TPV.Iniciar()
    End Sub

    Private Sub VentasPedPocketPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasPedPocketPC.Click
        ModIniciarPantallas.IniciarPocketPc(Me)
    End Sub

    Private Sub VentasFraLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasFraLista.Click
        Doc.Fra.PantallaLista(False, Me)
    End Sub


    '' PRODUCCION
    '
    Private Sub EscandallosButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EscandallosButton.Click
        Datos.Produccion.PantallaEscandallos(Me)
    End Sub

    Private Sub MPButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPButton.Click
        ' Opens raw material filtered to today's entry date. Format "d" produces the current
        ' culture's short date pattern from _ST.Core.DimeFecha, so the filter text changes with
        ' the machine's regional settings.
        Doc.Elementos.PantallaLista(Me, FElementosLista.tiposRegistros.Transformado, "FechaEntrada=" & Format(_ST.Core.DimeFecha, "d"))
    End Sub

    Private Sub PTButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PTButton.Click
        ' Same approach for finished product, filtered on FechaProduccion instead of FechaEntrada.
        Doc.Elementos.PantallaLista(Me, FElementosLista.tiposRegistros.Producido, "FechaProduccion=" & Format(_ST.Core.DimeFecha, "d"))
    End Sub

    Private Sub EscandalloTeoricoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EscandalloTeoricoButton.Click
        ModIniciarPantallas.IniciarEscandallosTeoricos(Me)
    End Sub

    Private Sub TransformacionPartidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransformacionPartidas.Click
        ModIniciarPantallas.IniciarPartidas(Me)
    End Sub


    '' ALMACEN
    '
    Private Sub AlmacenKjSolicitud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlmacenKjSolicitud.Click
        ModIniciarPantallas.IniciarAlmacenKJOrder(Me)
    End Sub

    Private Sub AlmacenKjListado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlmacenKjListado.Click
        Datos.Almacen.KJ.PantallaListadoStock(Me)
    End Sub

    Private Sub TS_Almacen_VisibleChanged(sender As Object, e As EventArgs) Handles TS_Almacen.VisibleChanged
        Try
            If TS_Almacen.Visible Then
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

#End Region

#End Region

#Region "OCULTAR PANEL IZQUIERDA"

    Private Sub BPanelOcultar_Click(sender As System.Object, e As System.EventArgs) Handles BPanelOcultar.Click, BPanelMostrar.Click
        ' One handler serves both buttons, because AutoOcultarPanel toggles the mode and swaps
        ' which of the two buttons is visible.
        AutoOcultarPanel()
    End Sub

    ''' <summary>
    ''' Flips auto-hide mode. BPanelOcultar is visible while auto-hide is on, and BPanelMostrar
    ''' while it is off. Timer1 polls only while auto-hide is on, so switching it off stops any
    ''' further collapsing. Errors are ignored.
    ''' </summary>
    Private Function AutoOcultarPanel() As Boolean
        Try
            z_AutoOcultarActivado = Not z_AutoOcultarActivado

            BPanelOcultar.Visible = z_AutoOcultarActivado
            BPanelMostrar.Visible = Not z_AutoOcultarActivado

            If BPanelMostrar.Visible Then Timer1.Stop() Else Timer1.Start()
        Catch
        End Try
    End Function

    Private Sub SplitPanelIzda_MouseEnter(sender As Object, e As EventArgs)
        Try
            ' Entering any control in the panel cancels a pending collapse armed by MouseLeave.
            z_OcultarPanel = False
        Catch
        End Try
    End Sub

    Private Sub SplitPanelIzda_MouseLeave(sender As Object, e As EventArgs)
        Try
            ' A collapse is armed only when auto-hide is on (BPanelOcultar visible) and the panel
            ' is expanded. The leave time is stored for OcultarPanel's half-second delay.
            If BPanelOcultar.Visible AndAlso PanelIzdaSup.Visible Then

                z_OcultarPanel = True
                z_OcultarPanelFecha = Now
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' These handlers have no Handles clause; this method attaches them. It recurses through every
    ''' descendant of ControlPadre, so moving between nested controls keeps clearing the flag. Each
    ''' call attaches the handlers again, so calling it twice on the same tree fires every handler
    ''' twice.
    ''' </summary>
    Private Function ColocarEventoPanel(ControlPadre As Control) As Boolean
        Try
            For Each Controlhijo As Control In ControlPadre.Controls
                AddHandler Controlhijo.MouseLeave, AddressOf SplitPanelIzda_MouseLeave
                AddHandler Controlhijo.MouseEnter, AddressOf SplitPanelIzda_MouseEnter
                AddHandler Controlhijo.MouseMove, AddressOf SplitPanelIzda_MouseMove

                ColocarEventoPanel(Controlhijo)
            Next
        Catch
        End Try
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' Each tick just polls OcultarPanel, and the timer interval sets how often the
            ' half-second delay is checked.
            OcultarPanel()
        Catch
        End Try
    End Sub

    Private Sub TimerMdi_Tick(sender As Object, e As EventArgs) Handles TimerMdi.Tick
        Try
            ' Runs ComprobarMdi once and then stops the timer. If ComprobarMdi throws, the empty
            ' Catch skips Stop, and the timer fires again on its next interval.
            ComprobarMdi()
            TimerMdi.Stop()
        Catch
        End Try
    End Sub

    Private Function OcultarPanel() As Boolean
        Try
            ' And evaluates both sides. The panel collapses only when a leave has been armed and
            ' the upper panel is still visible.
            If z_OcultarPanel And PanelIzdaSup.Visible Then
                ' Example: leaving at time t and ticking at t+0.3 s exits without change. A tick
                ' at t+0.6 s collapses the panel, unless MouseEnter or MouseMove has cleared the
                ' flag in between.
                If SL.Datos.Fecha.Diferencia_Segundos(z_OcultarPanelFecha, Now) > 0.5 Then
                    VisualizacionControlesBarraIzquierda(False)
                    ' The expanded width is kept in Tag before narrowing to a 25-pixel strip, so
                    ' it can be restored later.
                    SplitPanelIzda.Tag = SplitPanelIzda.Width
                    SplitPanelIzda.Width = 25
                    ' Clearing the flag makes the collapse happen once per leave instead of on
                    ' every tick.
                    z_OcultarPanel = False
                Else
                    Exit Function
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Mostrar True restores the toolbar through ActivarBarra, so only the checked area's toolbar
    ''' comes back. Mostrar False hides every toolbar.
    ''' </summary>
    Private Function VisualizacionControlesBarraIzquierda(Mostrar As Boolean) As Boolean
        Try
            BarraSuperiorIzq.Visible = Mostrar
            PanelIzdaSup.Visible = Mostrar
            TS_MostrarPanel.Visible = Not Mostrar

            If Mostrar Then
                ActivarBarra()
            Else
                TS_Compras.Visible = Mostrar
                TS_Almacen.Visible = Mostrar
                TS_Transformacion.Visible = Mostrar
                TS_Ventas.Visible = Mostrar
                TS_MatanzaPorcino.Visible = Mostrar
            End If

            ' Four radio buttons are shown or hidden, but MatanzaPorcino and Deposito are only
            ' enabled or disabled. This keeps the Visible values that ComprobarPermisos and the
            ' DepositoActivar parameter gave them.
            RaP_Compras.Visible = Mostrar
            RaP_Almacen.Visible = Mostrar
            RaP_Transformacion.Visible = Mostrar
            RaP_Ventas.Visible = Mostrar
            RaP_MatanzaPorcino.Enabled = Mostrar
            RaP_Deposito.Enabled = Mostrar
            Return True
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function

    Private Sub SplitPanelIzda_MouseMove(sender As Object, e As MouseEventArgs)
        Try
            ' Moving over any wired control clears the flag, so returning to the panel within half
            ' a second cancels the collapse.
            z_OcultarPanel = False
        Catch
        End Try
    End Sub

#End Region

End Class
End Namespace
