' Declares a Windows Forms window class, visible only inside its assembly, and its fields. The
' controls are a mix of standard Windows Forms types, DevExpress editors, grids, tab pages, split
' containers and a layout control, and components from the CalriRia and WS_STR namespaces. Every
' control is declared WithEvents, so any method with a matching Handles clause is attached to
' whichever instance the field currently holds. The fields after the controls keep state for the
' form's lifetime: strings, flags, counters, a DataTable, two grid managers and several component
' references. All of these start at their type's default value until some code assigns them.
#Region "Imports"
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports NorsaNia.StrFormularios
Imports StrProduccion
Imports StrSquare
Imports StrTrazabilidad.StrT.Utilidades
Imports CalriRia
Imports CalriRia.StrT.Embebidos_y_Drivers
Imports StrVNC

#End Region

Namespace StrTrazabilidad
Partial Friend Class FOpPesaje
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A component placed in this IContainer is disposed together with the container, so disposing
    ''' the container once releases every component registered in it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents means that assigning a new Label to this field detaches Handles-bound handlers
    ''' from the old instance and attaches them to the new one. Setting the field to Nothing
    ''' detaches them all. The same holds for every WithEvents field below.
    ''' </summary>
    Friend WithEvents LLFecha As System.Windows.Forms.Label
    Friend WithEvents LDestino As System.Windows.Forms.Label
    ''' <summary>
    ''' Plain ComboBox, so its items and SelectedIndex start empty and -1. Code that reads
    ''' SelectedItem before anything is loaded or chosen gets Nothing.
    ''' </summary>
    Friend WithEvents CoDestino As System.Windows.Forms.ComboBox
    Friend WithEvents CoOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents PictF5 As System.Windows.Forms.PictureBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents LNombreArticulo As System.Windows.Forms.Label
    Friend WithEvents LInfoDestino As System.Windows.Forms.Label
    Friend WithEvents LInfoOrigen As System.Windows.Forms.Label
    Friend WithEvents LDetalleDestino As System.Windows.Forms.Label
    Friend WithEvents LDetalleOrigen As System.Windows.Forms.Label
    Friend WithEvents CoDetalleDestino As System.Windows.Forms.ComboBox
    Friend WithEvents CoDetalleOrigen As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A ListView shows columns only from its Columns collection, so the ColumnHeader fields below
    ''' take effect only once they are added to some ListView.
    ''' </summary>
    Friend WithEvents LVArticulos As System.Windows.Forms.ListView
    Friend WithEvents TCodArticulo As System.Windows.Forms.TextBox
    Friend WithEvents ColCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColNombre As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColUd1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColKg1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColUd2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColKg2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColUd3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColKg3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LTotalUd As System.Windows.Forms.Label
    Friend WithEvents LTotalKg As System.Windows.Forms.Label
    Friend WithEvents LInfoKj As System.Windows.Forms.Label
    Friend WithEvents LParte As System.Windows.Forms.Label
    Friend WithEvents LSerie As System.Windows.Forms.Label
    Friend WithEvents LTotalPesadas As System.Windows.Forms.Label
    Friend WithEvents BEtiDireccion As System.Windows.Forms.Button
    Friend WithEvents LTotalArticuloUd As System.Windows.Forms.Label
    Friend WithEvents LTotalArticuloPesadas As System.Windows.Forms.Label
    Friend WithEvents LTotalArticuloKg As System.Windows.Forms.Label
    Friend WithEvents LClasificacion As System.Windows.Forms.Label
    Friend WithEvents ColLinea As System.Windows.Forms.ColumnHeader
    Friend WithEvents LLArticulo As System.Windows.Forms.Label
    Friend WithEvents TLineaAlbaran As System.Windows.Forms.TextBox
    Friend WithEvents LLineaAlbaran As System.Windows.Forms.Label
    ''' <summary>
    ''' A MenuStrip hosts ToolStripMenuItems. Each item raises Click independently, and nested items
    ''' show as drop-downs of their parent item.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarFamiliaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PesadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RepetirUltimaEtiquetaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RepetirEtiquetasDelDespieceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PesadasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MostarUltimaPesadaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MostrarListaDePesadasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MostrarPesadasDelPedidoActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator is purely visual. It raises no useful Click and only groups the
    ''' neighbouring menu items.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegistrarInicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EtiquetaDirClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarFechaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarUbicacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A single ToolTip component serves any number of controls. Text is attached per control with
    ''' SetToolTip, so one instance is enough for the whole form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CambiarLoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The identifier contains an accented letter, which Visual Basic accepts. Every reference and
    ''' Handles clause must spell it exactly the same way.
    ''' </summary>
    Friend WithEvents CambiarLoteAlfanuméricolote2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarMarcaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoClasificacion As System.Windows.Forms.ComboBox
    Friend WithEvents BCodArticulo As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EscanearEtiquetasProveedorMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A standard CheckBox has ThreeState False by default, so Checked is only True or False unless
    ''' that property is changed.
    ''' </summary>
    Friend WithEvents ChProvisional As System.Windows.Forms.CheckBox
    Friend WithEvents CoEstado As System.Windows.Forms.ComboBox
    Friend WithEvents LClienteNombre As System.Windows.Forms.Label
    Friend WithEvents LLCliente As System.Windows.Forms.Label
    Friend WithEvents ChAgruparPorDespiece As System.Windows.Forms.CheckBox
    Friend WithEvents LDespiece As System.Windows.Forms.Label
    Friend WithEvents TDespiece As System.Windows.Forms.TextBox
    Friend WithEvents BDespiece As System.Windows.Forms.Button
    Friend WithEvents EtiquetadoDePiezasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BDespiecePadre As System.Windows.Forms.Button
    Friend WithEvents LDespiecePadre As System.Windows.Forms.Label
    Friend WithEvents TDespiecePadre As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarPesadaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarFechaMatanzaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaletsAbiertosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EtiquetaTotalesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LDespieceNombre As System.Windows.Forms.Label
    Friend WithEvents LDespiecePadreNombre As System.Windows.Forms.Label
    Friend WithEvents ModificarPesadaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarDespieceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChEtiTotalesDespiece As System.Windows.Forms.CheckBox
    Friend WithEvents BFechaMatanza As System.Windows.Forms.Button
    Friend WithEvents TFechaMatanza As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ChAgruparPorArticulo As System.Windows.Forms.CheckBox
    Friend WithEvents GrEtiTotales As System.Windows.Forms.GroupBox
    Friend WithEvents TEtiTotales As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BEtiTotales As System.Windows.Forms.Button
    Friend WithEvents ChPreguntarNumeroAnimal As System.Windows.Forms.CheckBox
    Friend WithEvents ChAlbCClasificacion As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarFechaProduccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A second ListView, independent of LVArticulos. Its own ColumnHeader fields follow.
    ''' </summary>
    Friend WithEvents LVP As System.Windows.Forms.ListView
    Friend WithEvents ColCanal As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColPeso As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColCrotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChDescontarOriginal As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSeriePr As System.Windows.Forms.Button
    Friend WithEvents TSeriePr As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LCodPalet As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LCodCaja As System.Windows.Forms.Label
    Friend WithEvents TEtiPalet As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BEtiPalet As System.Windows.Forms.Button
    Friend WithEvents TEtiCaja As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BEtiCaja As System.Windows.Forms.Button
    Friend WithEvents ChPreguntarCrotal As System.Windows.Forms.CheckBox
    Friend WithEvents ChRecuperarCursorIdOrigen As System.Windows.Forms.CheckBox
    Friend WithEvents ChClasificacion As System.Windows.Forms.CheckBox
    Friend WithEvents BProveedor As System.Windows.Forms.Button
    Friend WithEvents TProveedor As System.Windows.Forms.TextBox
    Friend WithEvents LProveedor As System.Windows.Forms.Label
    Friend WithEvents ListaIncidenciasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LAgrupacion As System.Windows.Forms.Label
    Friend WithEvents CambiarParteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChMoverContadorPalet As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Panels and group boxes only contain other controls. Hiding or disabling one of them affects
    ''' every child placed inside it.
    ''' </summary>
    Friend WithEvents PanelTop1 As System.Windows.Forms.Panel
    Friend WithEvents LFecha As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LOrigen As Label
    Friend WithEvents LCliente As Label
    Friend WithEvents PanelTop2 As Panel
    Friend WithEvents TLote2 As TextBox
    Friend WithEvents LLote2 As Label
    Friend WithEvents BLote As Button
    Friend WithEvents TLote As TextBox
    Friend WithEvents LLote As Label
    Friend WithEvents TMarca As TextBox
    Friend WithEvents LMarca As Label
    Friend WithEvents LTInterno As Label
    Friend WithEvents CoTerceroInterno As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents LLDestino As Label
    Friend WithEvents LLOrigen As Label
    Friend WithEvents BMarca As Button
    Friend WithEvents LTotalCajaUd As Label
    Friend WithEvents LTotalCajaPesadas As Label
    Friend WithEvents LTotalCajaKg As Label
    Friend WithEvents PanelAgrupaciones As Panel
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents LTotalTitulo As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents LTotalPaletUd As Label
    Friend WithEvents LTotalPaletKg As Label
    Friend WithEvents LTotalPaletPesadas As Label
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabEtiqueta As TabPage
    Friend WithEvents TabAgrupaciones As TabPage
    Friend WithEvents TabCrotales As TabPage
    Friend WithEvents GrReagrupacion As GroupBox
    Friend WithEvents LReagrupacion As Label
    Friend WithEvents GrDatosProcesados As GroupBox
    Friend WithEvents ChEtiquetarConDatosProcesados As CheckBox
    Friend WithEvents ChGenerarDatosProcesados As CheckBox
    Friend WithEvents CambiarFechaCaducidadMenuItem As ToolStripMenuItem
    Friend WithEvents BFechaCaducidad2 As Button
    Friend WithEvents TFechaCaducidad2 As TextBox
    Friend WithEvents LFechaCaducidad2 As Label
    Friend WithEvents OperacionesMenuItem As ToolStripMenuItem
    Friend WithEvents GrabarRegistrosAPesoFijoMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents CapturarArticuloParteLectorMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TCrotalPropio As TextBox
    Friend WithEvents TCrotal As TextBox
    Friend WithEvents GrIdOrigen As GroupBox
    Friend WithEvents ChIdOrigenNoDividir As CheckBox
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents MostrarEntradaTransfMenuItem As ToolStripMenuItem
    Friend WithEvents GrTrazabilidadAnimal As GroupBox
    Friend WithEvents ChPesajePorOrdenEntrada As CheckBox
    Friend WithEvents BEan128 As Button
    Friend WithEvents LClasificador As Label
    Friend WithEvents CoEtiquetadoraPalet As ComboBox
    Friend WithEvents CoEtiquetadoraCaja As ComboBox
    Friend WithEvents CoEtiquetadoraTotales As ComboBox
    Friend WithEvents ChPreguntarNumeroEtiquetas As CheckBox
    ''' <summary>
    ''' The accented letter in this identifier must also be matched exactly wherever the field is
    ''' referenced.
    ''' </summary>
    Friend WithEvents PesajePorNLíneaParteMenuItem As ToolStripMenuItem
    Friend WithEvents PanelInf As Panel
    Friend WithEvents PanelCentral As Panel
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents PesajePorTipoMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop. Handlers
    ''' can therefore touch controls directly, but no Tick arrives while that thread is busy.
    ''' Enabled is False until set, so the timer does not fire on its own.
    ''' </summary>
    Friend WithEvents TimerArticulo As System.Windows.Forms.Timer
    Friend WithEvents LEstadoArticulo As Label
    Friend WithEvents ChFiltrarArticulosPorSerie As CheckBox
    Friend WithEvents BBorrarSsccCaja As Button
    Friend WithEvents BBorrarSsccPalet As Button
    Friend WithEvents PesajePorVozMenuItem As ToolStripMenuItem
    Friend WithEvents BIncidencia As Button
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents PesajePorClasificadorMenuItem As ToolStripMenuItem
    Friend WithEvents FlejadoModBusMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents LectorDeCajasYDeEtiPiezaMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A DevExpress CheckEdit, not a Windows Forms CheckBox. Its state is read through Checked or
    ''' EditValue, and its change event is CheckedChanged on the DevExpress control.
    ''' </summary>
    Friend WithEvents ChMantenerTipoCaja As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LParte2 As Label
    ''' <summary>
    ''' DevExpress SimpleButton raises Click like a standard Button, so Handles clauses use the same
    ''' event name.
    ''' </summary>
    Friend WithEvents BCambiarParte As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTransmitirParte As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Visor1 As CalriRia.StrVisor
    ''' <summary>
    ''' A SplitContainerControl exposes two panels separated by a movable splitter. Controls must be
    ''' placed in one of those panels, not directly on the container.
    ''' </summary>
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LLTiposPosiblesCaja As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTiposPosiblesCaja As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelPalet As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents SplitCVisor As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LInfoCom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BGrabar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LProceso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTipoTransformacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FinalizarRecepcionMenuItem As ToolStripMenuItem
    Friend WithEvents BFinRecepcion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents IniciarPuntoIdEcmMenuItem As ToolStripMenuItem
    Friend WithEvents StrEtiquetado1 As CalriRia.StrEtiquetado
    Friend WithEvents WS_StrDatos1 As WS_STR.WS_StrDatos
    Friend WithEvents PanelAgrupacionCajas As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label6 As Label
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDelegacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LEmpresa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPuesto As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A DevExpress GridControl shows exactly one view at a time, the one assigned to its MainView.
    ''' GridView1 and TileView1 can both exist while only one is displayed.
    ''' </summary>
    Friend WithEvents GridResumen As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' XtraTabControl pages are XtraTabPage objects. Only the selected page's child controls are
    ''' visible at any moment.
    ''' </summary>
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageArticulo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageResumen As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageDespiece As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageVariables As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageTrazabilidad As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageTactil As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageDetalle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageProcesados As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageParte As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LProveedorNombre As System.Windows.Forms.Label
    Friend WithEvents ChParteCompleto As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDesglosar As CheckBox
    Friend WithEvents TileView1 As DevExpress.XtraGrid.Views.Tile.TileView
    Friend WithEvents FlowLayoutPanelTactil As FlowLayoutPanel
    Friend WithEvents BTactil As Button
    Friend WithEvents PanelResumen As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChResumenMarca As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChResumenSSCCCaja As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChResumenSSCCPalet As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChResumenLote As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChResumenArticulo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChResumenFiltroPuesto As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControlTrazabilidad As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' A second GridControl, separate from GridResumen. GridView2 and TileView2 share the same rule
    ''' that only the view set as MainView is displayed.
    ''' </summary>
    Friend WithEvents GridDetalle As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TileView2 As DevExpress.XtraGrid.Views.Tile.TileView
    Friend WithEvents BBorrarPesada As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GrupoArticulosMenuItem As ToolStripMenuItem
    Friend WithEvents PanelGrupos As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BTipoGrupoArt As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A DevExpress LayoutControl arranges its items inside a root LayoutControlGroup. Items must
    ''' be added through that group rather than as plain child controls to take part in the layout.
    ''' </summary>
    Friend WithEvents LayoutTipos As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlTiposGroupRoot As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ChDeclararEnSGI As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents GenerarRistraPiezasMenuItem As ToolStripMenuItem
    Friend WithEvents GenerarRistraHijasMenuItem As ToolStripMenuItem

#Region "VARIABLES LOCALES"
    ''' <summary>
    ''' Typed by its full namespace, because DorraLor is not among the file's Imports. Nothing until
    ''' assigned, so any call through it before assignment raises NullReferenceException.
    ''' </summary>
    Private _strGridResumen As DorraLor.XtraGridManager
    Private _strGridDetalle As DorraLor.XtraGridManager
    Private _frmDatosOrigen As FDatosOrigen
    ''' <summary>
    ''' Visual Basic's = treats a Nothing String as equal to "". A test such as _tipoGrupoArticulos
    ''' = "" is therefore True before assignment, while _tipoGrupoArticulos Is Nothing distinguishes
    ''' the two cases. This applies to every String field here.
    ''' </summary>
    Private _tipoGrupoArticulos As String
    Private _grupoArticulos As String
    ''' <summary>
    ''' Integer field starting at 0. Any division or loop bound that uses it sees 0 until code
    ''' assigns a count.
    ''' </summary>
    Private _NTipos As Integer
    ''' <summary>
    ''' Public field with no accessor or locking. Any code holding a reference to the form can
    ''' change it, and it starts as False.
    ''' </summary>
    Public _escaneandoTorres As Boolean

    Private KJ_BBDD As SW.__DB
    Private _HayCambioArticulo As Boolean
    Private _PlantillaStrGeneradorArchivos As String
    Private _CambiandoArticuloManualmente As Boolean
    ''' <summary>
    ''' Public and unvalidated, so any caller can set it to any string or to Nothing. Code reading
    ''' it must handle both.
    ''' </summary>
    Public tipoCajaForzado As String

    Private _Operacion As TiposOperacion
    ''' <summary>
    ''' Public DataTable that stays Nothing until assigned. Reading Rows or Columns before then
    ''' raises NullReferenceException, and an assigned table can still have zero rows.
    ''' </summary>
    Public z_DataForm As DataTable
    Public _AlmacenMecalux As Boolean
    ''' <summary>
    ''' The public string fields from here on can be written from outside the form at any time.
    ''' Their values are only as consistent as the callers that set them.
    ''' </summary>
    Public _CodPedidoCompra As String
    Public _EsNuevoPedidoCompra As Boolean
    Public _CodProveedor As String
    Public _TipoProveedor As String
    Public _CodCentroProveedor As String
    Public _NombreProveedor As String
    Public _NombreCentroProveedor As String
    Public _UbicacionMP As String
    Public _PartidaT As String
    Public _Reagrupacion As String
    Public _CodArticulos As String
    Public z_Crotal As String
    Private _EtiquetadoDesactivado As Boolean
    Private _RegIva As String
    Private _PonerIva As Boolean
    Private _PonerRe As Boolean
    ''' <summary>
    ''' Integer starting at 0, so 0 cannot be told apart from "not yet set" without a separate flag.
    ''' </summary>
    Private _NumeroCanal As Integer
    Private _CentroCosteDestino As String
    Public z_CodDeposito As String
    Public _CodPedidoVenta As String
    Private _CodCliente As String
    Private _TipoCliente As String
    Private _CodCentroCliente As String
    Private _NombreCliente As String
    Private _NombreCentroCliente As String
    ''' <summary>
    ''' Boolean starting as False. Behaviour tied to it applies only after some code explicitly sets
    ''' it True.
    ''' </summary>
    Public _FinalizarAlCerrar As Boolean
    Public _Familia As String
    Private _SalmueraCodigo As String
    Private _SalmueraArticulo As String
    ''' <summary>
    ''' A Double starting at 0. Because it is binary floating point, a value such as 0.1 + 0.2
    ''' compared with = against 0.3 gives False, so equality tests on computed quantities need a
    ''' tolerance.
    ''' </summary>
    Private _SalmueraCantidad As Double
    Private _SalmueraUd As String
    Private _ParteTipo As String
    Private _AlbVExpeBultosComoUd As Boolean
    Private _usuarioRev As String
    Private _puestoRev As String
    ''' <summary>
    ''' Public String. Comparisons with = against "" also succeed while it is Nothing, as with the
    ''' other String fields.
    ''' </summary>
    Public _Estado As String
    Public _UltimoId As String
    Private _UltimaEtiqueta As String
    Private _NombreLayoutArticulos As String
    Private _FechaNacimiento As String
    Private _Sexo As String
    Private _ClasificadorCodigo As String
    ''' <summary>
    ''' Nothing until assigned. The type's name is used as it stands, and members called through
    ''' this field need the field to be set first.
    ''' </summary>
    Private _FlejadoModBusTCP As __FlejadoModBus
    Private _ClasificadorModBusTCP As __ClasificadorModBus
    Private _LaEtiquetaDePiezaLlevaPeso As Boolean
    Public _IniciarPuntoIdECM As Boolean
    ''' <summary>
    ''' An auto-implemented property without an access modifier, so in a class it is Public. The
    ''' compiler creates a hidden backing field named _UltimoPesoNeto, so no other member may use
    ''' that name. Its value starts at 0.0.
    ''' </summary>
    Property UltimoPesoNeto As Double
    ''' <summary>
    ''' Boolean starting as False, so any behaviour it switches stays off until code sets it True.
    ''' </summary>
    Private _IgnorarTaraArticulo As Boolean
    Private _OrdenProd As String
    ''' <summary>
    ''' Private Boolean starting as False. Nothing in these declarations links it to TimerArticulo,
    ''' so any link to the timer exists only through code that reads it.
    ''' </summary>
    Private _anularTimer As Boolean
#End Region

End Class
End Namespace
