' Declares the fields behind FMain's window, which inherits from Form: status bar panels, a
' MenuStrip with a large tree of menu items and separators, toolbar buttons, side, MDI and message
' panels, and a few private state flags and object references. Every control field is Friend
' WithEvents, so any FMain method with a Handles clause naming a field runs when that control
' raises the event, and other code in the same assembly can reach the controls directly. Partial
' declarations of FMain compile into one class, so the private fields at the end are shared by
' every FMain member. The DevExpress.XtraEditors import is what lets the unqualified SimpleButton
' fields resolve.
Imports DevExpress.XtraEditors
Imports SW
Imports StrLib

Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SB As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' SBP_Conexion through SBP_Info, together with SBP_Delegacion, SGM_Msg and SBP_Ficha further
    ''' down, are StatusBarPanel objects. A panel is drawn only after it is added to a StatusBar's
    ''' Panels collection and that bar has ShowPanels set to True. Otherwise the bar shows its own
    ''' Text and the panels stay invisible even though their fields hold live objects.
    ''' </summary>
    Friend WithEvents SBP_Conexion As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SBP_Usuario As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SBP_Puesto As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SBP_Fecha As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SBP_Info As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' Declaring a menu item field puts nothing on screen. An item appears only once it is added to
    ''' MenuStrip1.Items or to some parent item's DropDownItems, and that collection, not the field
    ''' name, decides where it sits in the menu tree.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Field names keep their accented characters exactly as typed, so every Handles clause and
    ''' reference must use the same Unicode spelling. ConexionPropiedadesMenuItem, for example, is
    ''' unaccented and is a separate member.
    ''' </summary>
    Friend WithEvents ConexiónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Assigning a new object to a WithEvents field detaches Handles-bound handlers from the old
    ''' object and attaches them to the new one. Assigning Nothing detaches them. Replacing a
    ''' control at run time therefore carries its handlers along, and renaming a field requires
    ''' updating every Handles clause that names it, or the class no longer builds.
    ''' </summary>
    Friend WithEvents CambiarUsuarioMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The numbers in the separator names do not follow menu order and have gaps; for example, 4 is
    ''' followed by 7 and then 5. Each is a distinct field. A ToolStripSeparator cannot be selected,
    ''' so it only draws a divider between neighbouring items.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConexionPropiedadesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarBaseDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MantenimientoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosBásicosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArtículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TercerosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreciosYTarifasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OperacionesDeRegistroDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UtilidadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CálculoDeLetraDeNIFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculoDeDCDeCuentasBancariasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TemporizadorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Generic names such as ToolStripMenuItem1, ToolStripMenuItem3, ToolStripMenuItem4 and
    ''' ToolStripMenuItem5 say nothing about their command. Before changing or removing one, find
    ''' the method whose Handles clause names it and the collection it is added to.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnvíoDeEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MensajesInstantaneosEnRedWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuAdministrador As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MantenimientoDeUsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraciónDePuestosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasculasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EtiquetadorasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TiposDeBásculasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeEtiquetadorasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EtiquetasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrizacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UtilidadesDelAdministradorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciarStrGeneradorArchivosMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciarStrSincroMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertarRegistrosPegandoDesdeExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefinicionDeTraspasosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefinicionExportacionArchivosTextoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualizarProgramaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprobarBaseDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfertasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuevaOfertaDeProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDeOfertasDeProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoPedidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasListaDePedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecepcionPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlbaranesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasNuevoAlbaranMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDeAlbaranesDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaDeElementosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeguimientoDePartidasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevaFacturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDeFacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenConTrazabilidadMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenKjMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransformacionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EscandallosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EscandallosTeoricosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaDeMateriaPrimaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDeProductoTerminadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefiniciónYSeguimientoDePartidasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlDeTiemposDeOperacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PartesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartesDeDespieceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartesDeFileteadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartesDePulidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The trailing 1 on OfertasToolStripMenuItem1, PedidosToolStripMenuItem1 and
    ''' AlbaranesToolStripMenuItem1 keeps each field distinct from the same-named field without the
    ''' digit. The two are independent items with their own handlers and menu positions, so editing
    ''' one does not affect the other.
    ''' </summary>
    Friend WithEvents OfertasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PedidosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasNuevoPedidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoPedidoBarquetasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VentasListaDePedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VentasListaDeArticulosAPrepararMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlbaranesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoAlbaránToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDeAlbaranesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlbVPackingMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' FacturasToolStripMenuItem1, NuevaFacturaToolStripMenuItem1 and
    ''' ListaDeFacturasToolStripMenuItem1 are separate objects from FacturasToolStripMenuItem,
    ''' NuevaFacturaToolStripMenuItem and ListaDeFacturasToolStripMenuItem declared earlier. Check
    ''' which field a handler names before changing behaviour behind a visible menu entry.
    ''' </summary>
    Friend WithEvents FacturasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevaFacturaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasAlbVAgruparMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDeFacturasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TPVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PocketPCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoCorreoElectrónicoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TareasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ControlDeTiemposToolStripMenuItem is a different field from
    ''' ControlDeTiemposDeOperacionesToolStripMenuItem above, despite the shared prefix.
    ''' </summary>
    Friend WithEvents ControlDeTiemposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ProgramasMenu and ProgramasMenuItem differ only by their suffix, and both are
    ''' ToolStripMenuItem fields. A Handles clause or lookup must name the exact one meant.
    ''' </summary>
    Friend WithEvents ProgramasMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentanaMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaPrincipalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaginaWebStr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeStrTrazabilidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdministradorA3MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarApuntesDeCarteraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem's Checked state toggles on its own only when CheckOnClick is True. With
    ''' CheckOnClick off, a handler must set Checked for items such as MostrarBarraVerticalMenu,
    ''' MostrarPanelMdi or MostrarBuscadorMenuItem to show a tick.
    ''' </summary>
    Friend WithEvents MostrarBarraVerticalMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A SplitContainer holds its content in Panel1 and Panel2. Hiding one side is done through
    ''' Panel1Collapsed or Panel2Collapsed, which gives the whole area to the other panel.
    ''' </summary>
    Friend WithEvents SplitPanelIzda As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelIzdaSup As System.Windows.Forms.Panel
    ''' <summary>
    ''' BPanelIzqCerrar is a standard Windows Forms Button, whereas BOffice and BBuscar are
    ''' DevExpress SimpleButtons. Their appearance properties differ, although both raise Click.
    ''' </summary>
    Friend WithEvents BPanelIzqCerrar As System.Windows.Forms.Button
    ''' <summary>
    ''' RaP_Deposito, RadioButton1 and RadioButton2 are RadioButtons. With AutoCheck on, which is
    ''' the default, checking one unchecks the others in the same parent container. Moving any of
    ''' them to another container therefore changes which buttons exclude each other.
    ''' </summary>
    Friend WithEvents RaP_Deposito As System.Windows.Forms.RadioButton
    Friend WithEvents EdiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdiImportarPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSM_Nexus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NexusEfectosVMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarACobradorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecepciónDeEfectosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NexusEfectosCMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NexusListaEfectosCMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator52 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NexusListaEfectosVMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlEnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DevolucionEnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' TSB_MatanzaPorcinoResumen is a ToolStripButton, not a menu item. Like TSB_PreciosPrimera,
    ''' TSB_Planificacion, TSB_MatanzaClasificacion, TsbMatanzaPorcinoPartidas and ToolStripButton3,
    ''' it appears only once added to some ToolStrip's Items collection. Because Visual Basic names
    ''' are case-insensitive, a new field must differ from these by more than letter case.
    ''' </summary>
    Friend WithEvents TSB_MatanzaPorcinoResumen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LinksMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator55 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MatanzaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepositoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntradaADepósitoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepoCliSalidaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator56 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaDocumentosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaPorPesadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaldosPorArtículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosPorArtículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosDeUnClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator57 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TarifasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneraciónDeFacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepoListaFacturasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator58 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfiguraciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepoConceptosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepoArticulosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepoPaisesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator59 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DepoTiposDeDepositoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepoTiposDeMovimientosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator60 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DepoConfiguracionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarAsientosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator62 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator64 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComparativosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator65 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GenerarFacturasDeAlmacenamientoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_PreciosPrimera As System.Windows.Forms.ToolStripButton
    Friend WithEvents NexusActualizarRiesgoClientesMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The three Ventana layout items are independent ToolStripMenuItems. Nothing in their
    ''' declarations links them, so any mutual behaviour comes only from their handlers.
    ''' </summary>
    Friend WithEvents VentanaHorizontalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentanaVerticalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentanaCascadaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConexionRemotaConStrMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator66 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DescargasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator67 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Planificacion As System.Windows.Forms.ToolStripButton
    Friend WithEvents IniciarPelveDorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BizerbaImportarRegistrosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Log As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsbMatanzaPorcinoPartidas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator68 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EquivalenciasDeCamposDeNexusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator69 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfeCNuevaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaOfeVMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackUpDatabaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarEmpresaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator70 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' From here on, field types such as StatusBarPanel, ToolStripMenuItem and RadioButton are
    ''' written unqualified, while earlier fields use full System.Windows.Forms names. The
    ''' unqualified ones depend on namespace imports, so a same-named type added to an imported
    ''' namespace such as SW or StrLib would make them ambiguous.
    ''' </summary>
    Friend WithEvents SBP_Delegacion As StatusBarPanel
    Friend WithEvents EmpresaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogCfgMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' LogMenuItem, LogCfgMenuItem, TSM_Log and LogMaestrosMenuItem are four distinct items whose
    ''' names share "Log". Search by the exact field name when tracing what each one runs.
    ''' </summary>
    Friend WithEvents LogMenuItem As ToolStripMenuItem
    Friend WithEvents MostrarPanelMdi As ToolStripMenuItem
    ''' <summary>
    ''' A FlowLayoutPanel places its children in the order of its Controls collection, wrapping
    ''' according to FlowDirection and WrapContents. The order in which controls are added to
    ''' PanelMdi therefore decides where they appear, and removing one shifts every later child.
    ''' </summary>
    Friend WithEvents PanelMdi As FlowLayoutPanel
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    ''' <summary>
    ''' Timer is written unqualified, so the class it names, and with it the event it raises and the
    ''' thread that event runs on, depends on the imported namespaces.
    ''' </summary>
    Friend WithEvents TimerMdi As Timer
    Friend WithEvents TSM_CapturarPantalla As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator63 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator71 As ToolStripSeparator
    Friend WithEvents TSB_MatanzaClasificacion As ToolStripButton
    ''' <summary>
    ''' SGM_Msg is a StatusBarPanel despite its SGM_ prefix, unlike the SBP_ panels. Searches for
    ''' the SBP_ prefix will not find it.
    ''' </summary>
    Friend WithEvents SGM_Msg As StatusBarPanel
    ''' <summary>
    ''' BMensajeVer, LMensaje, LInfoMensajes and BMensajeNuevo appear inside PanelMsg only if added
    ''' to its Controls collection. In that case, hiding or disabling PanelMsg hides or disables
    ''' them too, whatever their own Visible or Enabled values are.
    ''' </summary>
    Friend WithEvents PanelMsg As Panel
    Friend WithEvents BMensajeVer As Button
    Friend WithEvents LMensaje As Label
    Friend WithEvents LInfoMensajes As Label
    Friend WithEvents BMensajeNuevo As Button
    Friend WithEvents HojasDeControlDeTransporteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScicListaAlbaranesVentaMenuItem1 As ToolStripMenuItem
    Friend WithEvents ScicNuevoAlbaranDevolucionMenuItem As ToolStripMenuItem
    Friend WithEvents ScicNuevoAlbaranFicticioMenuItem As ToolStripMenuItem
    Friend WithEvents ScicEdiOrdersMenuItem As ToolStripMenuItem
    Friend WithEvents ScicEdiDesadvMenuItem As ToolStripMenuItem
    Friend WithEvents ScicNuevoMovInternoMenuItem As ToolStripMenuItem
    Friend WithEvents ScicGenerarAbonosPorConsumoMenuItem As ToolStripMenuItem
    Friend WithEvents ScicConfiguracionVentasMenuItem As ToolStripMenuItem
    Friend WithEvents ScicPocketPCExportarMenuItem As ToolStripMenuItem
    Friend WithEvents ScicPocketPCImportarMenuItem As ToolStripMenuItem
    Friend WithEvents LocalizacionMenuItem As ToolStripMenuItem
    Friend WithEvents LocalizacionZonasMenuItem As ToolStripMenuItem
    Friend WithEvents LocalizacionMercadosMenuItem As ToolStripMenuItem
    Friend WithEvents SectoresLocalizacionMenuItem As ToolStripMenuItem
    Friend WithEvents LocalizacionZonasNielsenMenuItem As ToolStripMenuItem
    Friend WithEvents DespiecesMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator89 As ToolStripSeparator
    Friend WithEvents DefinicionEtiquetasMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A search for the Almacen prefix matches neither AmacenPosicionesMenuItem nor
    ''' AlamcenEtiquetasDeUbicacionMenuItem. Use these exact names in Handles clauses and
    ''' references, because a corrected spelling would name a different, undeclared member.
    ''' </summary>
    Friend WithEvents AmacenPosicionesMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator90 As ToolStripSeparator
    Friend WithEvents AlamcenEtiquetasDeUbicacionMenuItem As ToolStripMenuItem
    Friend WithEvents AlmacenEtiquetasDePosicionMenuItem As ToolStripMenuItem
    Friend WithEvents DefinicionInformesMenuItem As ToolStripMenuItem
    Friend WithEvents VentasEnvasesMenuItem As ToolStripMenuItem
    Friend WithEvents TransformacionTiposDeCajaMenuItem As ToolStripMenuItem
    Friend WithEvents VentasMotivosModificacionAlbaranesMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosEquivalenciasMenuItem As ToolStripMenuItem
    Friend WithEvents EstructurasCodigosBarrasMenuItem As ToolStripMenuItem
    Friend WithEvents CondicionesCompraVentaMenuItem As ToolStripMenuItem
    Friend WithEvents VentasAlbChecksMenuItem As ToolStripMenuItem
    Friend WithEvents UnidadesDeMedidaMenuItem As ToolStripMenuItem
    Friend WithEvents ObservacionesPredefinidasMenuItem As ToolStripMenuItem
    Friend WithEvents ComprasObservacionesRecepcionMenuItem As ToolStripMenuItem
    Friend WithEvents DepositosOrigenMenuItem As ToolStripMenuItem
    Friend WithEvents ClasificacionRecepcionMenuItem As ToolStripMenuItem
    Friend WithEvents ObservacionesPredefinidasDesgloseMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator91 As ToolStripSeparator
    Friend WithEvents LogMaestrosMenuItem As ToolStripMenuItem
    Friend WithEvents TrazabilidadMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator92 As ToolStripSeparator
    Friend WithEvents AlmacenMecaluxMenuItem As ToolStripMenuItem
    Friend WithEvents SnapMenuItem As ToolStripMenuItem
    Friend WithEvents AdministradorFichasMenuItem As ToolStripMenuItem
    Friend WithEvents SBP_Ficha As StatusBarPanel
    Friend WithEvents ProductividadMenuItem As ToolStripMenuItem
    Friend WithEvents EventosMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosAlmacenesMaestroMenuItem As ToolStripMenuItem
    Friend WithEvents DatosBasicosAlmacenesTiposMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As ToolStripSeparator
    Friend WithEvents ClasificadoresMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator45 As ToolStripSeparator
    Friend WithEvents ImportarXMLDeDocumentosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator98 As ToolStripSeparator
    Friend WithEvents A3ErpCarteraMenuItem As ToolStripMenuItem
    Friend WithEvents VehiculosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator99 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator100 As ToolStripSeparator
    Friend WithEvents CambiarMotorInformesMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents AlmacenPorSaldosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As ToolStripSeparator
    Friend WithEvents LíneasCalculadasEnAlbaranesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExpedientesMenuItem As ToolStripMenuItem
    Friend WithEvents DefinicionMaestrosMenuItem As ToolStripMenuItem
    Friend WithEvents CasacionAlbaranesMenuItem As ToolStripMenuItem
    Friend WithEvents ImportarDeSGIMenuItem As ToolStripMenuItem
    Friend WithEvents EdiImportarRecadvMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator101 As ToolStripSeparator
    Friend WithEvents AsientosDesdeExcelMenuItem As ToolStripMenuItem
    Friend WithEvents StrMailMenuItem As ToolStripMenuItem
    Friend WithEvents ZalsaNiaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator102 As ToolStripSeparator
    Friend WithEvents MrpMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The Informes fields read as one group, but each is a standalone field. Only
    ''' InformesMenuItem's DropDownItems collection makes them its children, and any of them could
    ''' sit elsewhere in the tree.
    ''' </summary>
    Friend WithEvents InformesMenuItem As ToolStripMenuItem
    Friend WithEvents InformesReportsMenuItem As ToolStripMenuItem
    Friend WithEvents InformesEmailMenuItem As ToolStripMenuItem
    Friend WithEvents InformesDashboardMenuItem As ToolStripMenuItem
    Friend WithEvents InformesListadosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator103 As ToolStripSeparator
    ''' <summary>
    ''' InformesDefinirMenuItem, DefinicionInformesMenuItem and
    ''' IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem are three separate
    ''' items. Changing one leaves the other two untouched.
    ''' </summary>
    Friend WithEvents InformesDefinirMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' TareasMenuItem is a separate field from TareasToolStripMenuItem declared earlier. The two
    ''' can sit in different menus and run different handlers.
    ''' </summary>
    Friend WithEvents TareasMenuItem As ToolStripMenuItem
    Friend WithEvents GridsMenuItem As ToolStripMenuItem
    Friend WithEvents ReglasFormatoGridsMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Despite its MenuItem suffix, FormulasSeparadorMenuItem is a ToolStripSeparator, so it cannot
    ''' be selected and carries no command. Unlike the numbered separators, it has a descriptive
    ''' name that code can refer to directly.
    ''' </summary>
    Friend WithEvents FormulasSeparadorMenuItem As ToolStripSeparator
    Friend WithEvents FormulasMenuItem As ToolStripMenuItem
    Friend WithEvents ParteCYEMenuItem As ToolStripMenuItem
    Friend WithEvents GraficoCYEMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator104 As ToolStripSeparator
    Friend WithEvents OrdenesCYEMenuItem As ToolStripMenuItem
    Friend WithEvents AdministradorBBDDMenuItem As ToolStripMenuItem
    Friend WithEvents DalteTixMenuItem As ToolStripMenuItem
    Friend WithEvents StrDbSchemaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator96 As ToolStripSeparator
    Friend WithEvents EnviarEmailDeTestMenuItem As ToolStripMenuItem
    Friend WithEvents TiposDeTransformacionMenuItem As ToolStripMenuItem
    Friend WithEvents EjecutarSqlMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator105 As ToolStripSeparator
    Friend WithEvents DiccionarioMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator106 As ToolStripSeparator
    Friend WithEvents SqlPredefinidasMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents VisitasMenuItem As ToolStripMenuItem
    Friend WithEvents StrExceleratorMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' DespieceMenuItem and DespiecesMenuItem differ by one letter and are distinct items. Confirm
    ''' which one a handler names before editing it.
    ''' </summary>
    Friend WithEvents DespieceMenuItem As ToolStripMenuItem
    Friend WithEvents TiposDeRegistrosMenuItem As ToolStripMenuItem
    Friend WithEvents EnvioCartaPagoEmailMenuItem As ToolStripMenuItem
    Friend WithEvents MotivosDevolucionMenuItem As ToolStripMenuItem
    Friend WithEvents TransformacionTiposPaletMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator107 As ToolStripSeparator
    Friend WithEvents CambiosVersionMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator108 As ToolStripSeparator
    Friend WithEvents ContratosCompraMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator109 As ToolStripSeparator
    Friend WithEvents ContratosVentaMenuItem As ToolStripMenuItem
    Friend WithEvents MostrarBuscadorMenuItem As ToolStripMenuItem
    Friend WithEvents DiagramasMenuItem As ToolStripMenuItem
    Friend WithEvents StrTextMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator110 As ToolStripSeparator
    Friend WithEvents StrOfficeMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator111 As ToolStripSeparator
    ''' <summary>
    ''' SimpleButton resolves through the DevExpress.XtraEditors import. It raises Click like a
    ''' standard Button, but its look follows DevExpress appearance and skin settings rather than
    ''' the FlatStyle property used by Windows Forms buttons.
    ''' </summary>
    Friend WithEvents BOffice As SimpleButton
    Friend WithEvents BBuscar As SimpleButton
    Friend WithEvents LotesMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator112 As ToolStripSeparator
    Friend WithEvents GestionCambiosMenuItem As ToolStripMenuItem
    Friend WithEvents GenerarHtmlMenuItem As ToolStripMenuItem
    Friend WithEvents GenerarExcelMenuItem As ToolStripMenuItem
#End Region

#Region "Campos mios"
    ''' <summary>
    ''' _FormCargado starts as False when FMain is constructed and keeps that value until some FMain
    ''' member sets it. Because all Partial declarations form one class, every FMain member that
    ''' reads it sees the same flag.
    ''' </summary>
    Private _FormCargado As Boolean

    ''' <summary>
    ''' z_OcultarPanel and z_AutoOcultarActivado are plain Booleans that start as False. Being
    ''' private, they can be read or changed only by FMain's own members.
    ''' </summary>
    Private z_OcultarPanel As Boolean
    ''' <summary>
    ''' z_OcultarPanelFecha starts at the default Date value, the earliest date the type can hold. A
    ''' comparison against Now before the field is first assigned therefore treats it as far in the
    ''' past; for example, Now minus this value is a very large positive TimeSpan.
    ''' </summary>
    Private z_OcultarPanelFecha As Date
    Private z_AutoOcultarActivado As Boolean

    ''' <summary>
    ''' The reference is qualified with the LorvaRa namespace and starts as Nothing. Any member that
    ''' reads it before it is assigned must handle Nothing, or a member access on it throws
    ''' NullReferenceException.
    ''' </summary>
    Private _FichaUsuarioContenedor As LorvaRa.ClFichaContenedor

    ''' <summary>
    ''' The type is StrOffice.__Apps, used as named. Like the field above, it starts as Nothing, so
    ''' a member call on it before assignment throws NullReferenceException.
    ''' </summary>
    Private _office As StrOffice.__Apps
#End Region

End Class
End Namespace
