Namespace StrTrazabilidad
Partial Class FOpPesaje
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOpPesaje))
        Me.LAgrupacion = New System.Windows.Forms.Label()
        Me.LLCliente = New System.Windows.Forms.Label()
        Me.LClienteNombre = New System.Windows.Forms.Label()
        Me.ChProvisional = New System.Windows.Forms.CheckBox()
        Me.LParte = New System.Windows.Forms.Label()
        Me.LSerie = New System.Windows.Forms.Label()
        Me.CoDetalleOrigen = New System.Windows.Forms.ComboBox()
        Me.LInfoOrigen = New System.Windows.Forms.Label()
        Me.LDetalleOrigen = New System.Windows.Forms.Label()
        Me.LInfoDestino = New System.Windows.Forms.Label()
        Me.CoOrigen = New System.Windows.Forms.ComboBox()
        Me.CoDetalleDestino = New System.Windows.Forms.ComboBox()
        Me.CoDestino = New System.Windows.Forms.ComboBox()
        Me.LDetalleDestino = New System.Windows.Forms.Label()
        Me.LDestino = New System.Windows.Forms.Label()
        Me.LLFecha = New System.Windows.Forms.Label()
        Me.ChRecuperarCursorIdOrigen = New System.Windows.Forms.CheckBox()
        Me.CoClasificacion = New System.Windows.Forms.ComboBox()
        Me.LClasificacion = New System.Windows.Forms.Label()
        Me.TLineaAlbaran = New System.Windows.Forms.TextBox()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.BCodArticulo = New System.Windows.Forms.Button()
        Me.LLineaAlbaran = New System.Windows.Forms.Label()
        Me.LVArticulos = New System.Windows.Forms.ListView()
        Me.ColCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColUd1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColKg1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColUd2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColKg2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColUd3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColKg3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColLinea = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GridResumen = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TileView1 = New DevExpress.XtraGrid.Views.Tile.TileView()
        Me.ChFiltrarArticulosPorSerie = New System.Windows.Forms.CheckBox()
        Me.GrIdOrigen = New System.Windows.Forms.GroupBox()
        Me.ChIdOrigenNoDividir = New System.Windows.Forms.CheckBox()
        Me.ChDescontarOriginal = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TCrotalPropio = New System.Windows.Forms.TextBox()
        Me.TCrotal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ChPreguntarNumeroAnimal = New System.Windows.Forms.CheckBox()
        Me.ChPreguntarCrotal = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LOrigen = New System.Windows.Forms.Label()
        Me.LProveedor = New System.Windows.Forms.Label()
        Me.BProveedor = New System.Windows.Forms.Button()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.ChClasificacion = New System.Windows.Forms.CheckBox()
        Me.BSeriePr = New System.Windows.Forms.Button()
        Me.TSeriePr = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ChAlbCClasificacion = New System.Windows.Forms.CheckBox()
        Me.BFechaMatanza = New System.Windows.Forms.Button()
        Me.TFechaMatanza = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GrDatosProcesados = New System.Windows.Forms.GroupBox()
        Me.ChEtiquetarConDatosProcesados = New System.Windows.Forms.CheckBox()
        Me.ChGenerarDatosProcesados = New System.Windows.Forms.CheckBox()
        Me.BTransmitirParte = New DevExpress.XtraEditors.SimpleButton()
        Me.LParte2 = New System.Windows.Forms.Label()
        Me.BCambiarParte = New DevExpress.XtraEditors.SimpleButton()
        Me.GrTrazabilidadAnimal = New System.Windows.Forms.GroupBox()
        Me.ChPesajePorOrdenEntrada = New System.Windows.Forms.CheckBox()
        Me.GrReagrupacion = New System.Windows.Forms.GroupBox()
        Me.LReagrupacion = New System.Windows.Forms.Label()
        Me.ChAgruparPorArticulo = New System.Windows.Forms.CheckBox()
        Me.ChEtiTotalesDespiece = New System.Windows.Forms.CheckBox()
        Me.LDespiecePadreNombre = New System.Windows.Forms.Label()
        Me.LDespieceNombre = New System.Windows.Forms.Label()
        Me.BDespiecePadre = New System.Windows.Forms.Button()
        Me.ChAgruparPorDespiece = New System.Windows.Forms.CheckBox()
        Me.LDespiecePadre = New System.Windows.Forms.Label()
        Me.TDespiece = New System.Windows.Forms.TextBox()
        Me.TDespiecePadre = New System.Windows.Forms.TextBox()
        Me.LDespiece = New System.Windows.Forms.Label()
        Me.BDespiece = New System.Windows.Forms.Button()
        Me.BBorrarSsccCaja = New System.Windows.Forms.Button()
        Me.LCodCaja = New System.Windows.Forms.Label()
        Me.GrEtiTotales = New System.Windows.Forms.GroupBox()
        Me.CoEtiquetadoraPalet = New System.Windows.Forms.ComboBox()
        Me.CoEtiquetadoraCaja = New System.Windows.Forms.ComboBox()
        Me.CoEtiquetadoraTotales = New System.Windows.Forms.ComboBox()
        Me.TEtiPalet = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BEtiPalet = New System.Windows.Forms.Button()
        Me.TEtiCaja = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BEtiCaja = New System.Windows.Forms.Button()
        Me.TEtiTotales = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.BEtiTotales = New System.Windows.Forms.Button()
        Me.BBorrarSsccPalet = New System.Windows.Forms.Button()
        Me.ChMoverContadorPalet = New System.Windows.Forms.CheckBox()
        Me.LCodPalet = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LNombreArticulo = New System.Windows.Forms.Label()
        Me.TCodArticulo = New System.Windows.Forms.TextBox()
        Me.LLArticulo = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LTotalArticuloUd = New System.Windows.Forms.Label()
        Me.LTotalArticuloPesadas = New System.Windows.Forms.Label()
        Me.LTotalArticuloKg = New System.Windows.Forms.Label()
        Me.LTotalPesadas = New System.Windows.Forms.Label()
        Me.LTotalKg = New System.Windows.Forms.Label()
        Me.LTotalUd = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LInfoKj = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionarFamiliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrupoArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionarDespieceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionarDatosDeOrigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MostrarEntradaTransfMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarFechaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarFechaMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarFechaProduccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarFechaCaducidadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarUbicacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarLoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarLoteAlfanuméricolote2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarMarcaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarParteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.FlejadoModBusMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrabarRegistrosAPesoFijoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarRistraPiezasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarRistraHijasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CapturarArticuloParteLectorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PesajePorNLíneaParteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.PesajePorTipoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PesajePorVozMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.PesajePorClasificadorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.LectorDeCajasYDeEtiPiezaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciarPuntoIdEcmMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PesadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepetirUltimaEtiquetaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepetirEtiquetasDelDespieceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtiquetaTotalesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EtiquetaDirClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EtiquetadoDePiezasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PesadasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarPesadaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostarUltimaPesadaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarListaDePesadasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarPesadasDelPedidoActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaletsAbiertosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistrarInicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaIncidenciasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.EscanearEtiquetasProveedorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarPesadaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinalizarRecepcionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BEan128 = New System.Windows.Forms.Button()
        Me.LVP = New System.Windows.Forms.ListView()
        Me.ColCanal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColPeso = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColCrotal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanelTop1 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LClasificador = New System.Windows.Forms.Label()
        Me.BFechaCaducidad2 = New System.Windows.Forms.Button()
        Me.TFechaCaducidad2 = New System.Windows.Forms.TextBox()
        Me.LFechaCaducidad2 = New System.Windows.Forms.Label()
        Me.LLDestino = New System.Windows.Forms.Label()
        Me.LLOrigen = New System.Windows.Forms.Label()
        Me.LCliente = New System.Windows.Forms.Label()
        Me.LFecha = New System.Windows.Forms.Label()
        Me.PanelTop2 = New System.Windows.Forms.Panel()
        Me.BMarca = New System.Windows.Forms.Button()
        Me.CoTerceroInterno = New System.Windows.Forms.ComboBox()
        Me.LTInterno = New System.Windows.Forms.Label()
        Me.TMarca = New System.Windows.Forms.TextBox()
        Me.LMarca = New System.Windows.Forms.Label()
        Me.TLote2 = New System.Windows.Forms.TextBox()
        Me.LLote2 = New System.Windows.Forms.Label()
        Me.BLote = New System.Windows.Forms.Button()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.LLote = New System.Windows.Forms.Label()
        Me.LTotalCajaUd = New System.Windows.Forms.Label()
        Me.LTotalCajaPesadas = New System.Windows.Forms.Label()
        Me.LTotalCajaKg = New System.Windows.Forms.Label()
        Me.PanelAgrupaciones = New System.Windows.Forms.Panel()
        Me.PanelAgrupacionCajas = New DevExpress.XtraEditors.PanelControl()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PanelPalet = New DevExpress.XtraEditors.PanelControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LTotalPaletUd = New System.Windows.Forms.Label()
        Me.LTotalPaletKg = New System.Windows.Forms.Label()
        Me.LTotalPaletPesadas = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LTotalTitulo = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabEtiqueta = New System.Windows.Forms.TabPage()
        Me.StrEtiquetado1 = New CalriRia.StrEtiquetado()
        Me.ChPreguntarNumeroEtiquetas = New System.Windows.Forms.CheckBox()
        Me.BEtiDireccion = New System.Windows.Forms.Button()
        Me.TabAgrupaciones = New System.Windows.Forms.TabPage()
        Me.TabCrotales = New System.Windows.Forms.TabPage()
        Me.ChMantenerTipoCaja = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LDelegacion = New DevExpress.XtraEditors.LabelControl()
        Me.LEmpresa = New DevExpress.XtraEditors.LabelControl()
        Me.LPuesto = New DevExpress.XtraEditors.LabelControl()
        Me.LTiposPosiblesCaja = New DevExpress.XtraEditors.LabelControl()
        Me.LProceso = New DevExpress.XtraEditors.LabelControl()
        Me.BIncidencia = New System.Windows.Forms.Button()
        Me.LLTiposPosiblesCaja = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoTransformacion = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelCentral = New System.Windows.Forms.Panel()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageArticulo = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelGrupos = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutTipos = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlTiposGroupRoot = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.BTipoGrupoArt = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageResumen = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelResumen = New DevExpress.XtraEditors.PanelControl()
        Me.ChResumenFiltroPuesto = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.ChResumenMarca = New DevExpress.XtraEditors.CheckEdit()
        Me.ChResumenSSCCCaja = New DevExpress.XtraEditors.CheckEdit()
        Me.ChResumenSSCCPalet = New DevExpress.XtraEditors.CheckEdit()
        Me.ChResumenLote = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.ChResumenArticulo = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPageDetalle = New DevExpress.XtraTab.XtraTabPage()
        Me.GridDetalle = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TileView2 = New DevExpress.XtraGrid.Views.Tile.TileView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BBorrarPesada = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageDespiece = New DevExpress.XtraTab.XtraTabPage()
        Me.ChDeclararEnSGI = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPageVariables = New DevExpress.XtraTab.XtraTabPage()
        Me.ChDesglosar = New System.Windows.Forms.CheckBox()
        Me.LProveedorNombre = New System.Windows.Forms.Label()
        Me.XtraTabPageTrazabilidad = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControlTrazabilidad = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraTabPageProcesados = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageTactil = New DevExpress.XtraTab.XtraTabPage()
        Me.FlowLayoutPanelTactil = New System.Windows.Forms.FlowLayoutPanel()
        Me.BTactil = New System.Windows.Forms.Button()
        Me.XtraTabPageParte = New DevExpress.XtraTab.XtraTabPage()
        Me.ChParteCompleto = New DevExpress.XtraEditors.CheckEdit()
        Me.LEstadoArticulo = New System.Windows.Forms.Label()
        Me.PictF5 = New System.Windows.Forms.PictureBox()
        Me.TimerArticulo = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitCVisor = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Visor1 = New CalriRia.StrVisor()
        Me.BFinRecepcion = New DevExpress.XtraEditors.SimpleButton()
        Me.LInfoCom = New DevExpress.XtraEditors.LabelControl()
        Me.BGrabar = New DevExpress.XtraEditors.SimpleButton()
        Me.WS_StrDatos1 = New StrTrazabilidad.WS_STR.WS_StrDatos()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrIdOrigen.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrTrazabilidadAnimal.SuspendLayout()
        Me.GrReagrupacion.SuspendLayout()
        Me.GrEtiTotales.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelTop1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelTop2.SuspendLayout()
        Me.PanelAgrupaciones.SuspendLayout()
        CType(Me.PanelAgrupacionCajas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAgrupacionCajas.SuspendLayout()
        CType(Me.PanelPalet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPalet.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabEtiqueta.SuspendLayout()
        Me.TabAgrupaciones.SuspendLayout()
        Me.TabCrotales.SuspendLayout()
        CType(Me.ChMantenerTipoCaja.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInf.SuspendLayout()
        Me.PanelCentral.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageArticulo.SuspendLayout()
        CType(Me.PanelGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGrupos.SuspendLayout()
        CType(Me.LayoutTipos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlTiposGroupRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageResumen.SuspendLayout()
        CType(Me.PanelResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelResumen.SuspendLayout()
        CType(Me.ChResumenFiltroPuesto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChResumenMarca.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChResumenSSCCCaja.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChResumenSSCCPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChResumenLote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChResumenArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageDetalle.SuspendLayout()
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraTabPageDespiece.SuspendLayout()
        CType(Me.ChDeclararEnSGI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageVariables.SuspendLayout()
        Me.XtraTabPageTrazabilidad.SuspendLayout()
        Me.XtraTabPageProcesados.SuspendLayout()
        Me.XtraTabPageTactil.SuspendLayout()
        Me.FlowLayoutPanelTactil.SuspendLayout()
        Me.XtraTabPageParte.SuspendLayout()
        CType(Me.ChParteCompleto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVisor.SuspendLayout()
        Me.SuspendLayout()
        '
        'LAgrupacion
        '
        Me.LAgrupacion.AutoSize = True
        Me.LAgrupacion.BackColor = System.Drawing.Color.Gray
        Me.LAgrupacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAgrupacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAgrupacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAgrupacion.Location = New System.Drawing.Point(460, 4)
        Me.LAgrupacion.Name = "LAgrupacion"
        Me.LAgrupacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAgrupacion.Size = New System.Drawing.Size(21, 20)
        Me.LAgrupacion.TabIndex = 33
        Me.LAgrupacion.Text = "--"
        '
        'LLCliente
        '
        Me.LLCliente.AutoSize = True
        Me.LLCliente.BackColor = System.Drawing.Color.Gray
        Me.LLCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLCliente.ForeColor = System.Drawing.Color.White
        Me.LLCliente.Location = New System.Drawing.Point(461, 32)
        Me.LLCliente.Name = "LLCliente"
        Me.LLCliente.Size = New System.Drawing.Size(59, 13)
        Me.LLCliente.TabIndex = 29
        Me.LLCliente.Text = "CLIENTE"
        '
        'LClienteNombre
        '
        Me.LClienteNombre.AutoSize = True
        Me.LClienteNombre.BackColor = System.Drawing.Color.Gray
        Me.LClienteNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClienteNombre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LClienteNombre.Location = New System.Drawing.Point(593, 31)
        Me.LClienteNombre.Name = "LClienteNombre"
        Me.LClienteNombre.Size = New System.Drawing.Size(96, 13)
        Me.LClienteNombre.TabIndex = 32
        Me.LClienteNombre.Text = "LClienteNombre"
        '
        'ChProvisional
        '
        Me.ChProvisional.AutoSize = True
        Me.ChProvisional.BackColor = System.Drawing.Color.Transparent
        Me.ChProvisional.Location = New System.Drawing.Point(551, 20)
        Me.ChProvisional.Name = "ChProvisional"
        Me.ChProvisional.Size = New System.Drawing.Size(77, 17)
        Me.ChProvisional.TabIndex = 28
        Me.ChProvisional.Text = "Provisional"
        Me.ChProvisional.UseVisualStyleBackColor = False
        '
        'LParte
        '
        Me.LParte.AutoSize = True
        Me.LParte.BackColor = System.Drawing.Color.Gray
        Me.LParte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LParte.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LParte.ForeColor = System.Drawing.Color.White
        Me.LParte.Location = New System.Drawing.Point(3, 30)
        Me.LParte.Name = "LParte"
        Me.LParte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LParte.Size = New System.Drawing.Size(115, 20)
        Me.LParte.TabIndex = 3
        Me.LParte.Text = "Parte PP-554"
        '
        'LSerie
        '
        Me.LSerie.AutoSize = True
        Me.LSerie.BackColor = System.Drawing.Color.Gray
        Me.LSerie.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSerie.ForeColor = System.Drawing.Color.White
        Me.LSerie.Location = New System.Drawing.Point(122, 30)
        Me.LSerie.Name = "LSerie"
        Me.LSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSerie.Size = New System.Drawing.Size(33, 20)
        Me.LSerie.TabIndex = 4
        Me.LSerie.Text = "XX"
        '
        'CoDetalleOrigen
        '
        Me.CoDetalleOrigen.DropDownWidth = 250
        Me.CoDetalleOrigen.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDetalleOrigen.Location = New System.Drawing.Point(163, 1)
        Me.CoDetalleOrigen.Name = "CoDetalleOrigen"
        Me.CoDetalleOrigen.Size = New System.Drawing.Size(164, 23)
        Me.CoDetalleOrigen.TabIndex = 8
        '
        'LInfoOrigen
        '
        Me.LInfoOrigen.AutoSize = True
        Me.LInfoOrigen.BackColor = System.Drawing.Color.Gray
        Me.LInfoOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoOrigen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LInfoOrigen.Location = New System.Drawing.Point(333, 6)
        Me.LInfoOrigen.Name = "LInfoOrigen"
        Me.LInfoOrigen.Size = New System.Drawing.Size(66, 13)
        Me.LInfoOrigen.TabIndex = 9
        Me.LInfoOrigen.Text = "InfoOrigen"
        '
        'LDetalleOrigen
        '
        Me.LDetalleOrigen.AutoSize = True
        Me.LDetalleOrigen.BackColor = System.Drawing.Color.Gray
        Me.LDetalleOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDetalleOrigen.ForeColor = System.Drawing.Color.White
        Me.LDetalleOrigen.Location = New System.Drawing.Point(61, 5)
        Me.LDetalleOrigen.Name = "LDetalleOrigen"
        Me.LDetalleOrigen.Size = New System.Drawing.Size(54, 13)
        Me.LDetalleOrigen.TabIndex = 7
        Me.LDetalleOrigen.Text = "PEDIDO"
        '
        'LInfoDestino
        '
        Me.LInfoDestino.AutoSize = True
        Me.LInfoDestino.BackColor = System.Drawing.Color.Gray
        Me.LInfoDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoDestino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LInfoDestino.Location = New System.Drawing.Point(333, 31)
        Me.LInfoDestino.Name = "LInfoDestino"
        Me.LInfoDestino.Size = New System.Drawing.Size(72, 13)
        Me.LInfoDestino.TabIndex = 14
        Me.LInfoDestino.Text = "InfoDestino"
        '
        'CoOrigen
        '
        Me.CoOrigen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoOrigen.Location = New System.Drawing.Point(66, 18)
        Me.CoOrigen.Name = "CoOrigen"
        Me.CoOrigen.Size = New System.Drawing.Size(90, 21)
        Me.CoOrigen.TabIndex = 6
        '
        'CoDetalleDestino
        '
        Me.CoDetalleDestino.CausesValidation = False
        Me.CoDetalleDestino.DropDownWidth = 250
        Me.CoDetalleDestino.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDetalleDestino.Location = New System.Drawing.Point(163, 27)
        Me.CoDetalleDestino.Name = "CoDetalleDestino"
        Me.CoDetalleDestino.Size = New System.Drawing.Size(164, 23)
        Me.CoDetalleDestino.TabIndex = 13
        '
        'CoDestino
        '
        Me.CoDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDestino.Location = New System.Drawing.Point(230, 18)
        Me.CoDestino.Name = "CoDestino"
        Me.CoDestino.Size = New System.Drawing.Size(120, 21)
        Me.CoDestino.TabIndex = 11
        '
        'LDetalleDestino
        '
        Me.LDetalleDestino.AutoSize = True
        Me.LDetalleDestino.BackColor = System.Drawing.Color.Gray
        Me.LDetalleDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDetalleDestino.ForeColor = System.Drawing.Color.White
        Me.LDetalleDestino.Location = New System.Drawing.Point(61, 32)
        Me.LDetalleDestino.Name = "LDetalleDestino"
        Me.LDetalleDestino.Size = New System.Drawing.Size(74, 13)
        Me.LDetalleDestino.TabIndex = 12
        Me.LDetalleDestino.Text = "UBICACION"
        '
        'LDestino
        '
        Me.LDestino.AutoSize = True
        Me.LDestino.BackColor = System.Drawing.Color.Transparent
        Me.LDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDestino.Location = New System.Drawing.Point(160, 21)
        Me.LDestino.Name = "LDestino"
        Me.LDestino.Size = New System.Drawing.Size(62, 13)
        Me.LDestino.TabIndex = 10
        Me.LDestino.Text = "DESTINO"
        '
        'LLFecha
        '
        Me.LLFecha.AutoSize = True
        Me.LLFecha.BackColor = System.Drawing.Color.Gray
        Me.LLFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLFecha.ForeColor = System.Drawing.Color.White
        Me.LLFecha.Location = New System.Drawing.Point(2, 10)
        Me.LLFecha.Name = "LLFecha"
        Me.LLFecha.Size = New System.Drawing.Size(47, 13)
        Me.LLFecha.TabIndex = 0
        Me.LLFecha.Text = "FECHA"
        '
        'ChRecuperarCursorIdOrigen
        '
        Me.ChRecuperarCursorIdOrigen.AutoSize = True
        Me.ChRecuperarCursorIdOrigen.BackColor = System.Drawing.Color.Transparent
        Me.ChRecuperarCursorIdOrigen.Enabled = False
        Me.ChRecuperarCursorIdOrigen.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ChRecuperarCursorIdOrigen.Location = New System.Drawing.Point(6, 19)
        Me.ChRecuperarCursorIdOrigen.Name = "ChRecuperarCursorIdOrigen"
        Me.ChRecuperarCursorIdOrigen.Size = New System.Drawing.Size(233, 17)
        Me.ChRecuperarCursorIdOrigen.TabIndex = 33
        Me.ChRecuperarCursorIdOrigen.TabStop = False
        Me.ChRecuperarCursorIdOrigen.Text = "Cambiar cursor a ID origen en cada pesada"
        Me.ChRecuperarCursorIdOrigen.UseVisualStyleBackColor = False
        '
        'CoClasificacion
        '
        Me.CoClasificacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoClasificacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoClasificacion.FormattingEnabled = True
        Me.CoClasificacion.Location = New System.Drawing.Point(3, 188)
        Me.CoClasificacion.Name = "CoClasificacion"
        Me.CoClasificacion.Size = New System.Drawing.Size(136, 28)
        Me.CoClasificacion.TabIndex = 27
        Me.CoClasificacion.Visible = False
        '
        'LClasificacion
        '
        Me.LClasificacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LClasificacion.AutoSize = True
        Me.LClasificacion.BackColor = System.Drawing.Color.Gray
        Me.LClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClasificacion.Location = New System.Drawing.Point(1, 172)
        Me.LClasificacion.Name = "LClasificacion"
        Me.LClasificacion.Size = New System.Drawing.Size(99, 13)
        Me.LClasificacion.TabIndex = 7
        Me.LClasificacion.Text = "CLASIFICACION"
        Me.LClasificacion.Visible = False
        '
        'TLineaAlbaran
        '
        Me.TLineaAlbaran.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLineaAlbaran.Location = New System.Drawing.Point(782, 11)
        Me.TLineaAlbaran.Name = "TLineaAlbaran"
        Me.TLineaAlbaran.Size = New System.Drawing.Size(42, 22)
        Me.TLineaAlbaran.TabIndex = 25
        Me.TLineaAlbaran.Visible = False
        '
        'CoEstado
        '
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEstado.Location = New System.Drawing.Point(284, 5)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Size = New System.Drawing.Size(41, 28)
        Me.CoEstado.TabIndex = 28
        Me.CoEstado.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CoEstado, "ESTADO DE CONSERVACION")
        '
        'BCodArticulo
        '
        Me.BCodArticulo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BCodArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodArticulo.Location = New System.Drawing.Point(237, 5)
        Me.BCodArticulo.Name = "BCodArticulo"
        Me.BCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodArticulo.Size = New System.Drawing.Size(41, 29)
        Me.BCodArticulo.TabIndex = 27
        Me.BCodArticulo.TabStop = False
        Me.BCodArticulo.Text = "..."
        Me.BCodArticulo.UseVisualStyleBackColor = False
        '
        'LLineaAlbaran
        '
        Me.LLineaAlbaran.AutoSize = True
        Me.LLineaAlbaran.BackColor = System.Drawing.Color.Silver
        Me.LLineaAlbaran.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLineaAlbaran.Location = New System.Drawing.Point(672, 15)
        Me.LLineaAlbaran.Name = "LLineaAlbaran"
        Me.LLineaAlbaran.Size = New System.Drawing.Size(104, 13)
        Me.LLineaAlbaran.TabIndex = 26
        Me.LLineaAlbaran.Text = "LINEA ALBARAN"
        Me.LLineaAlbaran.Visible = False
        '
        'LVArticulos
        '
        Me.LVArticulos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColCodigo, Me.ColNombre, Me.ColUd1, Me.ColKg1, Me.ColUd2, Me.ColKg2, Me.ColUd3, Me.ColKg3, Me.ColLinea})
        Me.LVArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVArticulos.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVArticulos.FullRowSelect = True
        Me.LVArticulos.GridLines = True
        Me.LVArticulos.HideSelection = False
        Me.LVArticulos.Location = New System.Drawing.Point(4, 67)
        Me.LVArticulos.MultiSelect = False
        Me.LVArticulos.Name = "LVArticulos"
        Me.LVArticulos.Size = New System.Drawing.Size(628, 154)
        Me.LVArticulos.TabIndex = 0
        Me.LVArticulos.UseCompatibleStateImageBehavior = False
        Me.LVArticulos.View = System.Windows.Forms.View.Details
        '
        'ColCodigo
        '
        Me.ColCodigo.Text = "Código"
        Me.ColCodigo.Width = 69
        '
        'ColNombre
        '
        Me.ColNombre.Text = "Articulo"
        Me.ColNombre.Width = 182
        '
        'ColUd1
        '
        Me.ColUd1.Text = "Ud"
        Me.ColUd1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColUd1.Width = 43
        '
        'ColKg1
        '
        Me.ColKg1.Text = "Kg"
        Me.ColKg1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColKg1.Width = 69
        '
        'ColUd2
        '
        Me.ColUd2.Text = "Ud obj"
        Me.ColUd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColUd2.Width = 76
        '
        'ColKg2
        '
        Me.ColKg2.Text = "Kg objetivo"
        Me.ColKg2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColKg2.Width = 96
        '
        'ColUd3
        '
        Me.ColUd3.Text = "Ud falta"
        Me.ColUd3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColUd3.Width = 72
        '
        'ColKg3
        '
        Me.ColKg3.Text = "Kg falta"
        Me.ColKg3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColKg3.Width = 83
        '
        'ColLinea
        '
        Me.ColLinea.Text = "Línea"
        '
        'GridResumen
        '
        Me.GridResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridResumen.Location = New System.Drawing.Point(4, 36)
        Me.GridResumen.MainView = Me.GridView1
        Me.GridResumen.Name = "GridResumen"
        Me.GridResumen.Size = New System.Drawing.Size(628, 185)
        Me.GridResumen.TabIndex = 7
        Me.GridResumen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.TileView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.ColumnFilterButton.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseFont = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseFont = True
        Me.GridView1.Appearance.CustomizationFormHint.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.CustomizationFormHint.Options.UseFont = True
        Me.GridView1.Appearance.Empty.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Empty.Options.UseFont = True
        Me.GridView1.Appearance.EvenRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.EvenRow.Options.UseFont = True
        Me.GridView1.Appearance.FixedLine.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.FixedLine.Options.UseFont = True
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView1.Appearance.HorzLine.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HorzLine.Options.UseFont = True
        Me.GridView1.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.OddRow.Options.UseFont = True
        Me.GridView1.Appearance.Preview.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Preview.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.RowSeparator.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.RowSeparator.Options.UseFont = True
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView1.Appearance.TopNewRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.TopNewRow.Options.UseFont = True
        Me.GridView1.GridControl = Me.GridResumen
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'TileView1
        '
        Me.TileView1.GridControl = Me.GridResumen
        Me.TileView1.Name = "TileView1"
        '
        'ChFiltrarArticulosPorSerie
        '
        Me.ChFiltrarArticulosPorSerie.AutoSize = True
        Me.ChFiltrarArticulosPorSerie.Location = New System.Drawing.Point(39, 66)
        Me.ChFiltrarArticulosPorSerie.Name = "ChFiltrarArticulosPorSerie"
        Me.ChFiltrarArticulosPorSerie.Size = New System.Drawing.Size(212, 17)
        Me.ChFiltrarArticulosPorSerie.TabIndex = 51
        Me.ChFiltrarArticulosPorSerie.Text = "Filtrar artículos por serie de producción"
        Me.ChFiltrarArticulosPorSerie.UseVisualStyleBackColor = True
        Me.ChFiltrarArticulosPorSerie.Visible = False
        '
        'GrIdOrigen
        '
        Me.GrIdOrigen.Controls.Add(Me.ChIdOrigenNoDividir)
        Me.GrIdOrigen.Controls.Add(Me.ChRecuperarCursorIdOrigen)
        Me.GrIdOrigen.Controls.Add(Me.ChDescontarOriginal)
        Me.GrIdOrigen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GrIdOrigen.Location = New System.Drawing.Point(379, 139)
        Me.GrIdOrigen.Name = "GrIdOrigen"
        Me.GrIdOrigen.Size = New System.Drawing.Size(249, 78)
        Me.GrIdOrigen.TabIndex = 50
        Me.GrIdOrigen.TabStop = False
        Me.GrIdOrigen.Text = "ID Origen"
        '
        'ChIdOrigenNoDividir
        '
        Me.ChIdOrigenNoDividir.AutoSize = True
        Me.ChIdOrigenNoDividir.BackColor = System.Drawing.Color.Transparent
        Me.ChIdOrigenNoDividir.Enabled = False
        Me.ChIdOrigenNoDividir.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ChIdOrigenNoDividir.Location = New System.Drawing.Point(6, 37)
        Me.ChIdOrigenNoDividir.Name = "ChIdOrigenNoDividir"
        Me.ChIdOrigenNoDividir.Size = New System.Drawing.Size(236, 17)
        Me.ChIdOrigenNoDividir.TabIndex = 34
        Me.ChIdOrigenNoDividir.TabStop = False
        Me.ChIdOrigenNoDividir.Text = "No dividir ID origen. Entra transf. completo."
        Me.ChIdOrigenNoDividir.UseVisualStyleBackColor = False
        '
        'ChDescontarOriginal
        '
        Me.ChDescontarOriginal.AutoSize = True
        Me.ChDescontarOriginal.BackColor = System.Drawing.Color.Transparent
        Me.ChDescontarOriginal.Enabled = False
        Me.ChDescontarOriginal.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ChDescontarOriginal.Location = New System.Drawing.Point(6, 56)
        Me.ChDescontarOriginal.Name = "ChDescontarOriginal"
        Me.ChDescontarOriginal.Size = New System.Drawing.Size(176, 17)
        Me.ChDescontarOriginal.TabIndex = 34
        Me.ChDescontarOriginal.Text = "Descontar kg del animal original"
        Me.ChDescontarOriginal.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TCrotalPropio)
        Me.GroupBox3.Controls.Add(Me.TCrotal)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.ChPreguntarNumeroAnimal)
        Me.GroupBox3.Controls.Add(Me.ChPreguntarCrotal)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(293, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(249, 124)
        Me.GroupBox3.TabIndex = 49
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "IDENTIFICACIÓN POR ANIMAL"
        '
        'TCrotalPropio
        '
        Me.TCrotalPropio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCrotalPropio.Location = New System.Drawing.Point(97, 92)
        Me.TCrotalPropio.Name = "TCrotalPropio"
        Me.TCrotalPropio.Size = New System.Drawing.Size(145, 22)
        Me.TCrotalPropio.TabIndex = 44
        '
        'TCrotal
        '
        Me.TCrotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCrotal.Location = New System.Drawing.Point(97, 66)
        Me.TCrotal.Name = "TCrotal"
        Me.TCrotal.Size = New System.Drawing.Size(145, 22)
        Me.TCrotal.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Crotal propio"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Crotal"
        '
        'ChPreguntarNumeroAnimal
        '
        Me.ChPreguntarNumeroAnimal.AutoSize = True
        Me.ChPreguntarNumeroAnimal.BackColor = System.Drawing.Color.Transparent
        Me.ChPreguntarNumeroAnimal.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ChPreguntarNumeroAnimal.Location = New System.Drawing.Point(26, 21)
        Me.ChPreguntarNumeroAnimal.Name = "ChPreguntarNumeroAnimal"
        Me.ChPreguntarNumeroAnimal.Size = New System.Drawing.Size(199, 17)
        Me.ChPreguntarNumeroAnimal.TabIndex = 29
        Me.ChPreguntarNumeroAnimal.Text = "Preguntar NUMERO DE SACRIFICIO"
        Me.ChPreguntarNumeroAnimal.UseVisualStyleBackColor = False
        '
        'ChPreguntarCrotal
        '
        Me.ChPreguntarCrotal.AutoSize = True
        Me.ChPreguntarCrotal.BackColor = System.Drawing.Color.Transparent
        Me.ChPreguntarCrotal.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ChPreguntarCrotal.Location = New System.Drawing.Point(26, 44)
        Me.ChPreguntarCrotal.Name = "ChPreguntarCrotal"
        Me.ChPreguntarCrotal.Size = New System.Drawing.Size(117, 17)
        Me.ChPreguntarCrotal.TabIndex = 42
        Me.ChPreguntarCrotal.Text = "Preguntar CROTAL"
        Me.ChPreguntarCrotal.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CoOrigen)
        Me.GroupBox2.Controls.Add(Me.LDestino)
        Me.GroupBox2.Controls.Add(Me.LOrigen)
        Me.GroupBox2.Controls.Add(Me.CoDestino)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 170)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(356, 47)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Operación"
        '
        'LOrigen
        '
        Me.LOrigen.AutoSize = True
        Me.LOrigen.BackColor = System.Drawing.Color.Transparent
        Me.LOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOrigen.Location = New System.Drawing.Point(5, 21)
        Me.LOrigen.Name = "LOrigen"
        Me.LOrigen.Size = New System.Drawing.Size(55, 13)
        Me.LOrigen.TabIndex = 1
        Me.LOrigen.Text = "ORIGEN"
        '
        'LProveedor
        '
        Me.LProveedor.AutoSize = True
        Me.LProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LProveedor.Location = New System.Drawing.Point(12, 94)
        Me.LProveedor.Name = "LProveedor"
        Me.LProveedor.Size = New System.Drawing.Size(84, 13)
        Me.LProveedor.TabIndex = 44
        Me.LProveedor.Text = "PROVEEDOR"
        '
        'BProveedor
        '
        Me.BProveedor.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.BProveedor.Enabled = False
        Me.BProveedor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BProveedor.Location = New System.Drawing.Point(238, 88)
        Me.BProveedor.Name = "BProveedor"
        Me.BProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BProveedor.Size = New System.Drawing.Size(38, 23)
        Me.BProveedor.TabIndex = 46
        Me.BProveedor.TabStop = False
        Me.BProveedor.Text = "..."
        Me.BProveedor.UseVisualStyleBackColor = False
        '
        'TProveedor
        '
        Me.TProveedor.Enabled = False
        Me.TProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TProveedor.Location = New System.Drawing.Point(149, 89)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Size = New System.Drawing.Size(88, 22)
        Me.TProveedor.TabIndex = 45
        '
        'ChClasificacion
        '
        Me.ChClasificacion.AutoSize = True
        Me.ChClasificacion.BackColor = System.Drawing.Color.Transparent
        Me.ChClasificacion.Location = New System.Drawing.Point(39, 150)
        Me.ChClasificacion.Name = "ChClasificacion"
        Me.ChClasificacion.Size = New System.Drawing.Size(163, 17)
        Me.ChClasificacion.TabIndex = 43
        Me.ChClasificacion.Text = "Clasificación en cada pesada"
        Me.ChClasificacion.UseVisualStyleBackColor = False
        '
        'BSeriePr
        '
        Me.BSeriePr.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BSeriePr.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSeriePr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeriePr.Location = New System.Drawing.Point(238, 38)
        Me.BSeriePr.Name = "BSeriePr"
        Me.BSeriePr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeriePr.Size = New System.Drawing.Size(38, 23)
        Me.BSeriePr.TabIndex = 38
        Me.BSeriePr.TabStop = False
        Me.BSeriePr.Text = "..."
        Me.BSeriePr.UseVisualStyleBackColor = False
        '
        'TSeriePr
        '
        Me.TSeriePr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSeriePr.Location = New System.Drawing.Point(149, 39)
        Me.TSeriePr.Name = "TSeriePr"
        Me.TSeriePr.Size = New System.Drawing.Size(88, 22)
        Me.TSeriePr.TabIndex = 37
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(130, 13)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "SERIE PRODUCCION"
        '
        'ChAlbCClasificacion
        '
        Me.ChAlbCClasificacion.AutoSize = True
        Me.ChAlbCClasificacion.Location = New System.Drawing.Point(39, 130)
        Me.ChAlbCClasificacion.Name = "ChAlbCClasificacion"
        Me.ChAlbCClasificacion.Size = New System.Drawing.Size(240, 17)
        Me.ChAlbCClasificacion.TabIndex = 30
        Me.ChAlbCClasificacion.Text = "Generar líneas de albarán según clasificación"
        Me.ChAlbCClasificacion.UseVisualStyleBackColor = True
        Me.ChAlbCClasificacion.Visible = False
        '
        'BFechaMatanza
        '
        Me.BFechaMatanza.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaMatanza.Location = New System.Drawing.Point(238, 10)
        Me.BFechaMatanza.Name = "BFechaMatanza"
        Me.BFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaMatanza.Size = New System.Drawing.Size(38, 23)
        Me.BFechaMatanza.TabIndex = 24
        Me.BFechaMatanza.TabStop = False
        Me.BFechaMatanza.Text = "..."
        Me.BFechaMatanza.UseVisualStyleBackColor = False
        '
        'TFechaMatanza
        '
        Me.TFechaMatanza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaMatanza.Location = New System.Drawing.Point(149, 11)
        Me.TFechaMatanza.Name = "TFechaMatanza"
        Me.TFechaMatanza.Size = New System.Drawing.Size(88, 22)
        Me.TFechaMatanza.TabIndex = 23
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "FECHA SACRIFICIO"
        '
        'GrDatosProcesados
        '
        Me.GrDatosProcesados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatosProcesados.Location = New System.Drawing.Point(15, 44)
        Me.GrDatosProcesados.Name = "GrDatosProcesados"
        Me.GrDatosProcesados.Size = New System.Drawing.Size(659, 162)
        Me.GrDatosProcesados.TabIndex = 2
        Me.GrDatosProcesados.TabStop = False
        Me.GrDatosProcesados.Text = "Datos procesados"
        Me.GrDatosProcesados.Visible = False
        '
        'ChEtiquetarConDatosProcesados
        '
        Me.ChEtiquetarConDatosProcesados.AutoSize = True
        Me.ChEtiquetarConDatosProcesados.Location = New System.Drawing.Point(212, 21)
        Me.ChEtiquetarConDatosProcesados.Name = "ChEtiquetarConDatosProcesados"
        Me.ChEtiquetarConDatosProcesados.Size = New System.Drawing.Size(194, 17)
        Me.ChEtiquetarConDatosProcesados.TabIndex = 1
        Me.ChEtiquetarConDatosProcesados.Text = "Etiquetar con los datos procesados"
        Me.ChEtiquetarConDatosProcesados.UseVisualStyleBackColor = True
        Me.ChEtiquetarConDatosProcesados.Visible = False
        '
        'ChGenerarDatosProcesados
        '
        Me.ChGenerarDatosProcesados.AutoSize = True
        Me.ChGenerarDatosProcesados.Location = New System.Drawing.Point(30, 21)
        Me.ChGenerarDatosProcesados.Name = "ChGenerarDatosProcesados"
        Me.ChGenerarDatosProcesados.Size = New System.Drawing.Size(147, 17)
        Me.ChGenerarDatosProcesados.TabIndex = 0
        Me.ChGenerarDatosProcesados.Text = "Grabar datos procesados"
        Me.ChGenerarDatosProcesados.UseVisualStyleBackColor = True
        '
        'BTransmitirParte
        '
        Me.BTransmitirParte.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BTransmitirParte.Appearance.Options.UseFont = True
        Me.BTransmitirParte.Enabled = False
        Me.BTransmitirParte.ImageOptions.Image = CType(resources.GetObject("BTransmitirParte.ImageOptions.Image"), System.Drawing.Image)
        Me.BTransmitirParte.Location = New System.Drawing.Point(237, 100)
        Me.BTransmitirParte.Name = "BTransmitirParte"
        Me.BTransmitirParte.Size = New System.Drawing.Size(265, 56)
        Me.BTransmitirParte.TabIndex = 5
        Me.BTransmitirParte.Text = "TRANSMITIR PARTE"
        '
        'LParte2
        '
        Me.LParte2.AutoSize = True
        Me.LParte2.BackColor = System.Drawing.Color.Transparent
        Me.LParte2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LParte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LParte2.ForeColor = System.Drawing.Color.Black
        Me.LParte2.Location = New System.Drawing.Point(19, 35)
        Me.LParte2.Name = "LParte2"
        Me.LParte2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LParte2.Size = New System.Drawing.Size(188, 31)
        Me.LParte2.TabIndex = 4
        Me.LParte2.Text = "Parte PP-554"
        '
        'BCambiarParte
        '
        Me.BCambiarParte.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BCambiarParte.Appearance.Options.UseFont = True
        Me.BCambiarParte.Location = New System.Drawing.Point(237, 25)
        Me.BCambiarParte.Name = "BCambiarParte"
        Me.BCambiarParte.Size = New System.Drawing.Size(265, 56)
        Me.BCambiarParte.TabIndex = 0
        Me.BCambiarParte.Text = "CAMBIAR PARTE"
        '
        'GrTrazabilidadAnimal
        '
        Me.GrTrazabilidadAnimal.Controls.Add(Me.ChPesajePorOrdenEntrada)
        Me.GrTrazabilidadAnimal.Location = New System.Drawing.Point(17, 120)
        Me.GrTrazabilidadAnimal.Name = "GrTrazabilidadAnimal"
        Me.GrTrazabilidadAnimal.Size = New System.Drawing.Size(330, 40)
        Me.GrTrazabilidadAnimal.TabIndex = 66
        Me.GrTrazabilidadAnimal.TabStop = False
        Me.GrTrazabilidadAnimal.Text = "Trazabilidad por animal"
        Me.GrTrazabilidadAnimal.Visible = False
        '
        'ChPesajePorOrdenEntrada
        '
        Me.ChPesajePorOrdenEntrada.AutoSize = True
        Me.ChPesajePorOrdenEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChPesajePorOrdenEntrada.Location = New System.Drawing.Point(20, 18)
        Me.ChPesajePorOrdenEntrada.Name = "ChPesajePorOrdenEntrada"
        Me.ChPesajePorOrdenEntrada.Size = New System.Drawing.Size(300, 17)
        Me.ChPesajePorOrdenEntrada.TabIndex = 65
        Me.ChPesajePorOrdenEntrada.Text = "FIFO  Pesaje por orden de entrada a transformar"
        Me.ChPesajePorOrdenEntrada.UseVisualStyleBackColor = True
        '
        'GrReagrupacion
        '
        Me.GrReagrupacion.Controls.Add(Me.LReagrupacion)
        Me.GrReagrupacion.Location = New System.Drawing.Point(353, 120)
        Me.GrReagrupacion.Name = "GrReagrupacion"
        Me.GrReagrupacion.Size = New System.Drawing.Size(201, 43)
        Me.GrReagrupacion.TabIndex = 64
        Me.GrReagrupacion.TabStop = False
        Me.GrReagrupacion.Text = "Reagrupación"
        '
        'LReagrupacion
        '
        Me.LReagrupacion.BackColor = System.Drawing.SystemColors.Control
        Me.LReagrupacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LReagrupacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LReagrupacion.ForeColor = System.Drawing.Color.Maroon
        Me.LReagrupacion.Location = New System.Drawing.Point(9, 19)
        Me.LReagrupacion.Name = "LReagrupacion"
        Me.LReagrupacion.Size = New System.Drawing.Size(177, 20)
        Me.LReagrupacion.TabIndex = 1
        Me.LReagrupacion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChAgruparPorArticulo
        '
        Me.ChAgruparPorArticulo.AutoSize = True
        Me.ChAgruparPorArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChAgruparPorArticulo.Location = New System.Drawing.Point(253, 10)
        Me.ChAgruparPorArticulo.Name = "ChAgruparPorArticulo"
        Me.ChAgruparPorArticulo.Size = New System.Drawing.Size(172, 17)
        Me.ChAgruparPorArticulo.TabIndex = 62
        Me.ChAgruparPorArticulo.Text = "Agrupar por cada artículo"
        Me.ChAgruparPorArticulo.UseVisualStyleBackColor = True
        '
        'ChEtiTotalesDespiece
        '
        Me.ChEtiTotalesDespiece.AutoSize = True
        Me.ChEtiTotalesDespiece.Checked = True
        Me.ChEtiTotalesDespiece.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChEtiTotalesDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChEtiTotalesDespiece.Location = New System.Drawing.Point(21, 27)
        Me.ChEtiTotalesDespiece.Name = "ChEtiTotalesDespiece"
        Me.ChEtiTotalesDespiece.Size = New System.Drawing.Size(242, 17)
        Me.ChEtiTotalesDespiece.TabIndex = 61
        Me.ChEtiTotalesDespiece.Text = "Sacar etiqueta de totales de despiece"
        Me.ChEtiTotalesDespiece.UseVisualStyleBackColor = True
        '
        'LDespiecePadreNombre
        '
        Me.LDespiecePadreNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDespiecePadreNombre.Location = New System.Drawing.Point(206, 81)
        Me.LDespiecePadreNombre.Name = "LDespiecePadreNombre"
        Me.LDespiecePadreNombre.Size = New System.Drawing.Size(299, 22)
        Me.LDespiecePadreNombre.TabIndex = 60
        '
        'LDespieceNombre
        '
        Me.LDespieceNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDespieceNombre.Location = New System.Drawing.Point(206, 55)
        Me.LDespieceNombre.Name = "LDespieceNombre"
        Me.LDespieceNombre.Size = New System.Drawing.Size(299, 22)
        Me.LDespieceNombre.TabIndex = 59
        '
        'BDespiecePadre
        '
        Me.BDespiecePadre.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BDespiecePadre.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDespiecePadre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDespiecePadre.Location = New System.Drawing.Point(171, 82)
        Me.BDespiecePadre.Name = "BDespiecePadre"
        Me.BDespiecePadre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDespiecePadre.Size = New System.Drawing.Size(33, 22)
        Me.BDespiecePadre.TabIndex = 58
        Me.BDespiecePadre.TabStop = False
        Me.BDespiecePadre.Text = "..."
        Me.BDespiecePadre.UseVisualStyleBackColor = False
        Me.BDespiecePadre.Visible = False
        '
        'ChAgruparPorDespiece
        '
        Me.ChAgruparPorDespiece.AutoSize = True
        Me.ChAgruparPorDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChAgruparPorDespiece.Location = New System.Drawing.Point(21, 10)
        Me.ChAgruparPorDespiece.Name = "ChAgruparPorDespiece"
        Me.ChAgruparPorDespiece.Size = New System.Drawing.Size(190, 17)
        Me.ChAgruparPorDespiece.TabIndex = 52
        Me.ChAgruparPorDespiece.Text = "Agrupar por tipo de despiece"
        Me.ChAgruparPorDespiece.UseVisualStyleBackColor = True
        Me.ChAgruparPorDespiece.Visible = False
        '
        'LDespiecePadre
        '
        Me.LDespiecePadre.AutoSize = True
        Me.LDespiecePadre.BackColor = System.Drawing.Color.Transparent
        Me.LDespiecePadre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDespiecePadre.Location = New System.Drawing.Point(14, 88)
        Me.LDespiecePadre.Name = "LDespiecePadre"
        Me.LDespiecePadre.Size = New System.Drawing.Size(40, 13)
        Me.LDespiecePadre.TabIndex = 56
        Me.LDespiecePadre.Text = "Padre"
        Me.LDespiecePadre.Visible = False
        '
        'TDespiece
        '
        Me.TDespiece.Enabled = False
        Me.TDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDespiece.Location = New System.Drawing.Point(77, 56)
        Me.TDespiece.Name = "TDespiece"
        Me.TDespiece.Size = New System.Drawing.Size(93, 22)
        Me.TDespiece.TabIndex = 54
        '
        'TDespiecePadre
        '
        Me.TDespiecePadre.Enabled = False
        Me.TDespiecePadre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDespiecePadre.Location = New System.Drawing.Point(77, 82)
        Me.TDespiecePadre.Name = "TDespiecePadre"
        Me.TDespiecePadre.Size = New System.Drawing.Size(93, 22)
        Me.TDespiecePadre.TabIndex = 57
        Me.TDespiecePadre.Visible = False
        '
        'LDespiece
        '
        Me.LDespiece.AutoSize = True
        Me.LDespiece.BackColor = System.Drawing.Color.Transparent
        Me.LDespiece.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDespiece.Location = New System.Drawing.Point(14, 61)
        Me.LDespiece.Name = "LDespiece"
        Me.LDespiece.Size = New System.Drawing.Size(60, 13)
        Me.LDespiece.TabIndex = 53
        Me.LDespiece.Text = "Despiece"
        '
        'BDespiece
        '
        Me.BDespiece.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDespiece.Location = New System.Drawing.Point(171, 56)
        Me.BDespiece.Name = "BDespiece"
        Me.BDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDespiece.Size = New System.Drawing.Size(33, 22)
        Me.BDespiece.TabIndex = 55
        Me.BDespiece.TabStop = False
        Me.BDespiece.Text = "..."
        Me.BDespiece.UseVisualStyleBackColor = False
        '
        'BBorrarSsccCaja
        '
        Me.BBorrarSsccCaja.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BBorrarSsccCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrarSsccCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrarSsccCaja.Image = My.Resources.Imagenes.DeleteHS
        Me.BBorrarSsccCaja.Location = New System.Drawing.Point(229, 5)
        Me.BBorrarSsccCaja.Name = "BBorrarSsccCaja"
        Me.BBorrarSsccCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrarSsccCaja.Size = New System.Drawing.Size(33, 22)
        Me.BBorrarSsccCaja.TabIndex = 60
        Me.BBorrarSsccCaja.TabStop = False
        Me.BBorrarSsccCaja.UseVisualStyleBackColor = False
        '
        'LCodCaja
        '
        Me.LCodCaja.BackColor = System.Drawing.SystemColors.Control
        Me.LCodCaja.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodCaja.ForeColor = System.Drawing.Color.Maroon
        Me.LCodCaja.Location = New System.Drawing.Point(82, 7)
        Me.LCodCaja.Name = "LCodCaja"
        Me.LCodCaja.Size = New System.Drawing.Size(139, 20)
        Me.LCodCaja.TabIndex = 1
        Me.LCodCaja.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GrEtiTotales
        '
        Me.GrEtiTotales.Controls.Add(Me.CoEtiquetadoraPalet)
        Me.GrEtiTotales.Controls.Add(Me.CoEtiquetadoraCaja)
        Me.GrEtiTotales.Controls.Add(Me.CoEtiquetadoraTotales)
        Me.GrEtiTotales.Controls.Add(Me.TEtiPalet)
        Me.GrEtiTotales.Controls.Add(Me.Label20)
        Me.GrEtiTotales.Controls.Add(Me.BEtiPalet)
        Me.GrEtiTotales.Controls.Add(Me.TEtiCaja)
        Me.GrEtiTotales.Controls.Add(Me.Label19)
        Me.GrEtiTotales.Controls.Add(Me.BEtiCaja)
        Me.GrEtiTotales.Controls.Add(Me.TEtiTotales)
        Me.GrEtiTotales.Controls.Add(Me.Label17)
        Me.GrEtiTotales.Controls.Add(Me.BEtiTotales)
        Me.GrEtiTotales.Location = New System.Drawing.Point(11, 166)
        Me.GrEtiTotales.Name = "GrEtiTotales"
        Me.GrEtiTotales.Size = New System.Drawing.Size(261, 90)
        Me.GrEtiTotales.TabIndex = 63
        Me.GrEtiTotales.TabStop = False
        Me.GrEtiTotales.Text = "Etiquetas de totales"
        '
        'CoEtiquetadoraPalet
        '
        Me.CoEtiquetadoraPalet.FormattingEnabled = True
        Me.CoEtiquetadoraPalet.Location = New System.Drawing.Point(198, 63)
        Me.CoEtiquetadoraPalet.Name = "CoEtiquetadoraPalet"
        Me.CoEtiquetadoraPalet.Size = New System.Drawing.Size(57, 24)
        Me.CoEtiquetadoraPalet.TabIndex = 67
        '
        'CoEtiquetadoraCaja
        '
        Me.CoEtiquetadoraCaja.FormattingEnabled = True
        Me.CoEtiquetadoraCaja.Location = New System.Drawing.Point(198, 40)
        Me.CoEtiquetadoraCaja.Name = "CoEtiquetadoraCaja"
        Me.CoEtiquetadoraCaja.Size = New System.Drawing.Size(57, 24)
        Me.CoEtiquetadoraCaja.TabIndex = 66
        '
        'CoEtiquetadoraTotales
        '
        Me.CoEtiquetadoraTotales.FormattingEnabled = True
        Me.CoEtiquetadoraTotales.Location = New System.Drawing.Point(198, 17)
        Me.CoEtiquetadoraTotales.Name = "CoEtiquetadoraTotales"
        Me.CoEtiquetadoraTotales.Size = New System.Drawing.Size(57, 24)
        Me.CoEtiquetadoraTotales.TabIndex = 65
        '
        'TEtiPalet
        '
        Me.TEtiPalet.Enabled = False
        Me.TEtiPalet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEtiPalet.Location = New System.Drawing.Point(65, 63)
        Me.TEtiPalet.Name = "TEtiPalet"
        Me.TEtiPalet.Size = New System.Drawing.Size(93, 22)
        Me.TEtiPalet.TabIndex = 63
        Me.TEtiPalet.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 62
        Me.Label20.Text = "Palet"
        '
        'BEtiPalet
        '
        Me.BEtiPalet.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BEtiPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEtiPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEtiPalet.Location = New System.Drawing.Point(159, 63)
        Me.BEtiPalet.Name = "BEtiPalet"
        Me.BEtiPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEtiPalet.Size = New System.Drawing.Size(33, 22)
        Me.BEtiPalet.TabIndex = 64
        Me.BEtiPalet.TabStop = False
        Me.BEtiPalet.Text = "..."
        Me.BEtiPalet.UseVisualStyleBackColor = False
        '
        'TEtiCaja
        '
        Me.TEtiCaja.Enabled = False
        Me.TEtiCaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEtiCaja.Location = New System.Drawing.Point(65, 40)
        Me.TEtiCaja.Name = "TEtiCaja"
        Me.TEtiCaja.Size = New System.Drawing.Size(93, 22)
        Me.TEtiCaja.TabIndex = 60
        Me.TEtiCaja.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "Caja"
        '
        'BEtiCaja
        '
        Me.BEtiCaja.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BEtiCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEtiCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEtiCaja.Location = New System.Drawing.Point(159, 40)
        Me.BEtiCaja.Name = "BEtiCaja"
        Me.BEtiCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEtiCaja.Size = New System.Drawing.Size(33, 22)
        Me.BEtiCaja.TabIndex = 61
        Me.BEtiCaja.TabStop = False
        Me.BEtiCaja.Text = "..."
        Me.BEtiCaja.UseVisualStyleBackColor = False
        '
        'TEtiTotales
        '
        Me.TEtiTotales.Enabled = False
        Me.TEtiTotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEtiTotales.Location = New System.Drawing.Point(65, 17)
        Me.TEtiTotales.Name = "TEtiTotales"
        Me.TEtiTotales.Size = New System.Drawing.Size(93, 22)
        Me.TEtiTotales.TabIndex = 57
        Me.TEtiTotales.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "Totales"
        '
        'BEtiTotales
        '
        Me.BEtiTotales.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BEtiTotales.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEtiTotales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEtiTotales.Location = New System.Drawing.Point(159, 17)
        Me.BEtiTotales.Name = "BEtiTotales"
        Me.BEtiTotales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEtiTotales.Size = New System.Drawing.Size(33, 22)
        Me.BEtiTotales.TabIndex = 58
        Me.BEtiTotales.TabStop = False
        Me.BEtiTotales.Text = "..."
        Me.BEtiTotales.UseVisualStyleBackColor = False
        '
        'BBorrarSsccPalet
        '
        Me.BBorrarSsccPalet.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BBorrarSsccPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrarSsccPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrarSsccPalet.Image = My.Resources.Imagenes.DeleteHS
        Me.BBorrarSsccPalet.Location = New System.Drawing.Point(229, 7)
        Me.BBorrarSsccPalet.Name = "BBorrarSsccPalet"
        Me.BBorrarSsccPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrarSsccPalet.Size = New System.Drawing.Size(33, 22)
        Me.BBorrarSsccPalet.TabIndex = 59
        Me.BBorrarSsccPalet.TabStop = False
        Me.BBorrarSsccPalet.UseVisualStyleBackColor = False
        '
        'ChMoverContadorPalet
        '
        Me.ChMoverContadorPalet.AutoSize = True
        Me.ChMoverContadorPalet.BackColor = System.Drawing.Color.Transparent
        Me.ChMoverContadorPalet.Location = New System.Drawing.Point(81, 29)
        Me.ChMoverContadorPalet.Name = "ChMoverContadorPalet"
        Me.ChMoverContadorPalet.Size = New System.Drawing.Size(208, 17)
        Me.ChMoverContadorPalet.TabIndex = 29
        Me.ChMoverContadorPalet.Text = "Mover contador palet en cada pesada"
        Me.ChMoverContadorPalet.UseVisualStyleBackColor = False
        Me.ChMoverContadorPalet.Visible = False
        '
        'LCodPalet
        '
        Me.LCodPalet.BackColor = System.Drawing.SystemColors.Control
        Me.LCodPalet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodPalet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodPalet.ForeColor = System.Drawing.Color.Maroon
        Me.LCodPalet.Location = New System.Drawing.Point(82, 7)
        Me.LCodPalet.Name = "LCodPalet"
        Me.LCodPalet.Size = New System.Drawing.Size(139, 20)
        Me.LCodPalet.TabIndex = 8
        Me.LCodPalet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(14, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "SSCC palet"
        '
        'LNombreArticulo
        '
        Me.LNombreArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreArticulo.BackColor = System.Drawing.Color.Yellow
        Me.LNombreArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreArticulo.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNombreArticulo.ForeColor = System.Drawing.Color.Black
        Me.LNombreArticulo.Location = New System.Drawing.Point(336, 6)
        Me.LNombreArticulo.Name = "LNombreArticulo"
        Me.LNombreArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreArticulo.Size = New System.Drawing.Size(297, 29)
        Me.LNombreArticulo.TabIndex = 2
        '
        'TCodArticulo
        '
        Me.TCodArticulo.BackColor = System.Drawing.Color.Yellow
        Me.TCodArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCodArticulo.Location = New System.Drawing.Point(126, 6)
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.Size = New System.Drawing.Size(110, 29)
        Me.TCodArticulo.TabIndex = 1
        '
        'LLArticulo
        '
        Me.LLArticulo.AutoSize = True
        Me.LLArticulo.BackColor = System.Drawing.Color.Silver
        Me.LLArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLArticulo.Location = New System.Drawing.Point(34, 11)
        Me.LLArticulo.Name = "LLArticulo"
        Me.LLArticulo.Size = New System.Drawing.Size(85, 17)
        Me.LLArticulo.TabIndex = 0
        Me.LLArticulo.Text = "ARTÍCULO"
        '
        'LInfo
        '
        Me.LInfo.AutoSize = True
        Me.LInfo.BackColor = System.Drawing.Color.Gray
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.Color.LawnGreen
        Me.LInfo.Location = New System.Drawing.Point(1, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(37, 13)
        Me.LInfo.TabIndex = 5
        Me.LInfo.Text = "Info.."
        '
        'LTotalArticuloUd
        '
        Me.LTotalArticuloUd.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalArticuloUd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalArticuloUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalArticuloUd.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalArticuloUd.Location = New System.Drawing.Point(149, 67)
        Me.LTotalArticuloUd.Name = "LTotalArticuloUd"
        Me.LTotalArticuloUd.Size = New System.Drawing.Size(72, 20)
        Me.LTotalArticuloUd.TabIndex = 10
        Me.LTotalArticuloUd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalArticuloPesadas
        '
        Me.LTotalArticuloPesadas.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalArticuloPesadas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalArticuloPesadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalArticuloPesadas.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalArticuloPesadas.Location = New System.Drawing.Point(81, 68)
        Me.LTotalArticuloPesadas.Name = "LTotalArticuloPesadas"
        Me.LTotalArticuloPesadas.Size = New System.Drawing.Size(57, 20)
        Me.LTotalArticuloPesadas.TabIndex = 8
        Me.LTotalArticuloPesadas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalArticuloKg
        '
        Me.LTotalArticuloKg.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalArticuloKg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LTotalArticuloKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalArticuloKg.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalArticuloKg.Location = New System.Drawing.Point(229, 63)
        Me.LTotalArticuloKg.Name = "LTotalArticuloKg"
        Me.LTotalArticuloKg.Size = New System.Drawing.Size(89, 30)
        Me.LTotalArticuloKg.TabIndex = 13
        Me.LTotalArticuloKg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalPesadas
        '
        Me.LTotalPesadas.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalPesadas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalPesadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalPesadas.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalPesadas.Location = New System.Drawing.Point(81, 37)
        Me.LTotalPesadas.Name = "LTotalPesadas"
        Me.LTotalPesadas.Size = New System.Drawing.Size(57, 20)
        Me.LTotalPesadas.TabIndex = 1
        Me.LTotalPesadas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalKg
        '
        Me.LTotalKg.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalKg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LTotalKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalKg.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalKg.Location = New System.Drawing.Point(229, 32)
        Me.LTotalKg.Name = "LTotalKg"
        Me.LTotalKg.Size = New System.Drawing.Size(89, 30)
        Me.LTotalKg.TabIndex = 5
        Me.LTotalKg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalUd
        '
        Me.LTotalUd.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalUd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalUd.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalUd.Location = New System.Drawing.Point(149, 36)
        Me.LTotalUd.Name = "LTotalUd"
        Me.LTotalUd.Size = New System.Drawing.Size(72, 20)
        Me.LTotalUd.TabIndex = 3
        Me.LTotalUd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Gray
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(83, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Registros"
        '
        'LInfoKj
        '
        Me.LInfoKj.AutoSize = True
        Me.LInfoKj.BackColor = System.Drawing.Color.Gray
        Me.LInfoKj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoKj.ForeColor = System.Drawing.Color.LawnGreen
        Me.LInfoKj.Location = New System.Drawing.Point(1, 17)
        Me.LInfoKj.Name = "LInfoKj"
        Me.LInfoKj.Size = New System.Drawing.Size(37, 13)
        Me.LInfoKj.TabIndex = 6
        Me.LInfoKj.Text = "Info.."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosToolStripMenuItem, Me.OperacionesMenuItem, Me.PesadasToolStripMenuItem, Me.PesadasMenuItem, Me.FinalizarRecepcionMenuItem, Me.CerrarMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 25)
        Me.MenuStrip1.TabIndex = 51
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarFamiliaToolStripMenuItem, Me.GrupoArticulosMenuItem, Me.SeleccionarDespieceMenuItem, Me.SeleccionarDatosDeOrigenToolStripMenuItem, Me.ToolStripSeparator11, Me.MostrarEntradaTransfMenuItem, Me.ToolStripSeparator7, Me.CambiarFechaMenuItem, Me.CambiarFechaMatanzaMenuItem, Me.CambiarFechaProduccionMenuItem, Me.CambiarFechaCaducidadMenuItem, Me.ToolStripSeparator8, Me.CambiarUbicacionMenuItem, Me.CambiarLoteToolStripMenuItem, Me.CambiarLoteAlfanuméricolote2ToolStripMenuItem, Me.CambiarMarcaToolStripMenuItem, Me.CambiarParteMenuItem, Me.ToolStripSeparator9, Me.FlejadoModBusMenuItem})
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(100, 21)
        Me.DatosToolStripMenuItem.Text = "F10 - Datos"
        '
        'SeleccionarFamiliaToolStripMenuItem
        '
        Me.SeleccionarFamiliaToolStripMenuItem.Name = "SeleccionarFamiliaToolStripMenuItem"
        Me.SeleccionarFamiliaToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.SeleccionarFamiliaToolStripMenuItem.Text = "Seleccionar familia"
        '
        'GrupoArticulosMenuItem
        '
        Me.GrupoArticulosMenuItem.Name = "GrupoArticulosMenuItem"
        Me.GrupoArticulosMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.GrupoArticulosMenuItem.Text = "Grupo de artículos"
        '
        'SeleccionarDespieceMenuItem
        '
        Me.SeleccionarDespieceMenuItem.Name = "SeleccionarDespieceMenuItem"
        Me.SeleccionarDespieceMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.SeleccionarDespieceMenuItem.Text = "Seleccionar despiece"
        '
        'SeleccionarDatosDeOrigenToolStripMenuItem
        '
        Me.SeleccionarDatosDeOrigenToolStripMenuItem.Name = "SeleccionarDatosDeOrigenToolStripMenuItem"
        Me.SeleccionarDatosDeOrigenToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.SeleccionarDatosDeOrigenToolStripMenuItem.Text = "Seleccionar datos de origen"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(377, 6)
        '
        'MostrarEntradaTransfMenuItem
        '
        Me.MostrarEntradaTransfMenuItem.Name = "MostrarEntradaTransfMenuItem"
        Me.MostrarEntradaTransfMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.MostrarEntradaTransfMenuItem.Text = "Mostrar lista de materia prima del lote actual"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(377, 6)
        '
        'CambiarFechaMenuItem
        '
        Me.CambiarFechaMenuItem.Name = "CambiarFechaMenuItem"
        Me.CambiarFechaMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarFechaMenuItem.Text = "Cambiar fecha"
        '
        'CambiarFechaMatanzaMenuItem
        '
        Me.CambiarFechaMatanzaMenuItem.Name = "CambiarFechaMatanzaMenuItem"
        Me.CambiarFechaMatanzaMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarFechaMatanzaMenuItem.Text = "Cambiar fecha de sacrificio"
        '
        'CambiarFechaProduccionMenuItem
        '
        Me.CambiarFechaProduccionMenuItem.Name = "CambiarFechaProduccionMenuItem"
        Me.CambiarFechaProduccionMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarFechaProduccionMenuItem.Text = "Cambiar fecha de producción"
        '
        'CambiarFechaCaducidadMenuItem
        '
        Me.CambiarFechaCaducidadMenuItem.Name = "CambiarFechaCaducidadMenuItem"
        Me.CambiarFechaCaducidadMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarFechaCaducidadMenuItem.Text = "Cambiar fecha de caducidad"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(377, 6)
        '
        'CambiarUbicacionMenuItem
        '
        Me.CambiarUbicacionMenuItem.Name = "CambiarUbicacionMenuItem"
        Me.CambiarUbicacionMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarUbicacionMenuItem.Text = "Cambiar ubicación"
        '
        'CambiarLoteToolStripMenuItem
        '
        Me.CambiarLoteToolStripMenuItem.Name = "CambiarLoteToolStripMenuItem"
        Me.CambiarLoteToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarLoteToolStripMenuItem.Text = "Cambiar lote"
        '
        'CambiarLoteAlfanuméricolote2ToolStripMenuItem
        '
        Me.CambiarLoteAlfanuméricolote2ToolStripMenuItem.Name = "CambiarLoteAlfanuméricolote2ToolStripMenuItem"
        Me.CambiarLoteAlfanuméricolote2ToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarLoteAlfanuméricolote2ToolStripMenuItem.Text = "Cambiar lote alfanumérico (lote2)"
        '
        'CambiarMarcaToolStripMenuItem
        '
        Me.CambiarMarcaToolStripMenuItem.Name = "CambiarMarcaToolStripMenuItem"
        Me.CambiarMarcaToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarMarcaToolStripMenuItem.Text = "Cambiar marca"
        '
        'CambiarParteMenuItem
        '
        Me.CambiarParteMenuItem.Name = "CambiarParteMenuItem"
        Me.CambiarParteMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.CambiarParteMenuItem.Text = "Cambiar parte"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(377, 6)
        '
        'FlejadoModBusMenuItem
        '
        Me.FlejadoModBusMenuItem.Name = "FlejadoModBusMenuItem"
        Me.FlejadoModBusMenuItem.Size = New System.Drawing.Size(380, 22)
        Me.FlejadoModBusMenuItem.Text = "Conexión Mod Bus a cinta y flejadora"
        '
        'OperacionesMenuItem
        '
        Me.OperacionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarRegistrosAPesoFijoMenuItem, Me.ToolStripSeparator5, Me.GenerarRistraPiezasMenuItem, Me.GenerarRistraHijasMenuItem, Me.ToolStripSeparator10, Me.CapturarArticuloParteLectorMenuItem, Me.PesajePorNLíneaParteMenuItem, Me.ToolStripSeparator12, Me.PesajePorTipoMenuItem, Me.PesajePorVozMenuItem, Me.ToolStripSeparator13, Me.PesajePorClasificadorMenuItem, Me.ToolStripSeparator14, Me.LectorDeCajasYDeEtiPiezaMenuItem, Me.IniciarPuntoIdEcmMenuItem})
        Me.OperacionesMenuItem.Name = "OperacionesMenuItem"
        Me.OperacionesMenuItem.Size = New System.Drawing.Size(105, 21)
        Me.OperacionesMenuItem.Text = "Operaciones"
        '
        'GrabarRegistrosAPesoFijoMenuItem
        '
        Me.GrabarRegistrosAPesoFijoMenuItem.Name = "GrabarRegistrosAPesoFijoMenuItem"
        Me.GrabarRegistrosAPesoFijoMenuItem.ShowShortcutKeys = False
        Me.GrabarRegistrosAPesoFijoMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.GrabarRegistrosAPesoFijoMenuItem.Text = "Grabar registros a peso fijo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(357, 6)
        '
        'GenerarRistraPiezasMenuItem
        '
        Me.GenerarRistraPiezasMenuItem.Name = "GenerarRistraPiezasMenuItem"
        Me.GenerarRistraPiezasMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.GenerarRistraPiezasMenuItem.Text = "Generar ristra de etiquetas de pieza"
        Me.GenerarRistraPiezasMenuItem.Visible = False
        '
        'GenerarRistraHijasMenuItem
        '
        Me.GenerarRistraHijasMenuItem.Name = "GenerarRistraHijasMenuItem"
        Me.GenerarRistraHijasMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.GenerarRistraHijasMenuItem.Text = "Generar ristra de etiquetas hijas"
        Me.GenerarRistraHijasMenuItem.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(357, 6)
        '
        'CapturarArticuloParteLectorMenuItem
        '
        Me.CapturarArticuloParteLectorMenuItem.Name = "CapturarArticuloParteLectorMenuItem"
        Me.CapturarArticuloParteLectorMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.CapturarArticuloParteLectorMenuItem.Text = "Capturar artículo + parte mediante lector"
        '
        'PesajePorNLíneaParteMenuItem
        '
        Me.PesajePorNLíneaParteMenuItem.Name = "PesajePorNLíneaParteMenuItem"
        Me.PesajePorNLíneaParteMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.PesajePorNLíneaParteMenuItem.Text = "Pesaje por nº de línea del parte"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(357, 6)
        '
        'PesajePorTipoMenuItem
        '
        Me.PesajePorTipoMenuItem.Name = "PesajePorTipoMenuItem"
        Me.PesajePorTipoMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.PesajePorTipoMenuItem.Text = "Pesaje por tipo de artículo"
        '
        'PesajePorVozMenuItem
        '
        Me.PesajePorVozMenuItem.Name = "PesajePorVozMenuItem"
        Me.PesajePorVozMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.PesajePorVozMenuItem.Text = "Pesaje por voz"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(357, 6)
        '
        'PesajePorClasificadorMenuItem
        '
        Me.PesajePorClasificadorMenuItem.Name = "PesajePorClasificadorMenuItem"
        Me.PesajePorClasificadorMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.PesajePorClasificadorMenuItem.Text = "Pesaje por clasificador"
        Me.PesajePorClasificadorMenuItem.Visible = False
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(357, 6)
        '
        'LectorDeCajasYDeEtiPiezaMenuItem
        '
        Me.LectorDeCajasYDeEtiPiezaMenuItem.Name = "LectorDeCajasYDeEtiPiezaMenuItem"
        Me.LectorDeCajasYDeEtiPiezaMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.LectorDeCajasYDeEtiPiezaMenuItem.Text = "Lector de cajas y de etiqueta de pieza"
        '
        'IniciarPuntoIdEcmMenuItem
        '
        Me.IniciarPuntoIdEcmMenuItem.Name = "IniciarPuntoIdEcmMenuItem"
        Me.IniciarPuntoIdEcmMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.IniciarPuntoIdEcmMenuItem.Text = "Iniciar Punto ID ECM"
        '
        'PesadasToolStripMenuItem
        '
        Me.PesadasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RepetirUltimaEtiquetaMenuItem, Me.RepetirEtiquetasDelDespieceToolStripMenuItem, Me.EtiquetaTotalesMenuItem, Me.ToolStripSeparator2, Me.EtiquetaDirClienteMenuItem, Me.ToolStripSeparator3, Me.EtiquetadoDePiezasToolStripMenuItem})
        Me.PesadasToolStripMenuItem.Name = "PesadasToolStripMenuItem"
        Me.PesadasToolStripMenuItem.Size = New System.Drawing.Size(85, 21)
        Me.PesadasToolStripMenuItem.Text = "&Etiquetas"
        '
        'RepetirUltimaEtiquetaMenuItem
        '
        Me.RepetirUltimaEtiquetaMenuItem.Name = "RepetirUltimaEtiquetaMenuItem"
        Me.RepetirUltimaEtiquetaMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.RepetirUltimaEtiquetaMenuItem.Text = "Repetir última etiqueta"
        '
        'RepetirEtiquetasDelDespieceToolStripMenuItem
        '
        Me.RepetirEtiquetasDelDespieceToolStripMenuItem.Name = "RepetirEtiquetasDelDespieceToolStripMenuItem"
        Me.RepetirEtiquetasDelDespieceToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.RepetirEtiquetasDelDespieceToolStripMenuItem.Text = "Repetir etiquetas del despiece"
        '
        'EtiquetaTotalesMenuItem
        '
        Me.EtiquetaTotalesMenuItem.Name = "EtiquetaTotalesMenuItem"
        Me.EtiquetaTotalesMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.EtiquetaTotalesMenuItem.Text = "Obtener etiqueta de totales"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(278, 6)
        '
        'EtiquetaDirClienteMenuItem
        '
        Me.EtiquetaDirClienteMenuItem.Name = "EtiquetaDirClienteMenuItem"
        Me.EtiquetaDirClienteMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.EtiquetaDirClienteMenuItem.Text = "Etiqueta de dirección"
        Me.EtiquetaDirClienteMenuItem.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(278, 6)
        '
        'EtiquetadoDePiezasToolStripMenuItem
        '
        Me.EtiquetadoDePiezasToolStripMenuItem.Name = "EtiquetadoDePiezasToolStripMenuItem"
        Me.EtiquetadoDePiezasToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.EtiquetadoDePiezasToolStripMenuItem.Text = "Etiquetado de piezas"
        '
        'PesadasMenuItem
        '
        Me.PesadasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificarPesadaMenuItem, Me.MostarUltimaPesadaMenuItem, Me.MostrarListaDePesadasMenuItem, Me.MostrarPesadasDelPedidoActualMenuItem, Me.PaletsAbiertosMenuItem, Me.ToolStripSeparator1, Me.RegistrarInicToolStripMenuItem, Me.ListaIncidenciasMenuItem, Me.ToolStripSeparator4, Me.EscanearEtiquetasProveedorMenuItem, Me.ToolStripSeparator6, Me.BorrarPesadaMenuItem})
        Me.PesadasMenuItem.Name = "PesadasMenuItem"
        Me.PesadasMenuItem.Size = New System.Drawing.Size(76, 21)
        Me.PesadasMenuItem.Text = "Pesadas"
        '
        'ModificarPesadaMenuItem
        '
        Me.ModificarPesadaMenuItem.Name = "ModificarPesadaMenuItem"
        Me.ModificarPesadaMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.ModificarPesadaMenuItem.Text = "Modificar pesada"
        '
        'MostarUltimaPesadaMenuItem
        '
        Me.MostarUltimaPesadaMenuItem.Name = "MostarUltimaPesadaMenuItem"
        Me.MostarUltimaPesadaMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.MostarUltimaPesadaMenuItem.Text = "Mostar última pesada"
        '
        'MostrarListaDePesadasMenuItem
        '
        Me.MostrarListaDePesadasMenuItem.Name = "MostrarListaDePesadasMenuItem"
        Me.MostrarListaDePesadasMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.MostrarListaDePesadasMenuItem.Text = "Mostrar lista de pesadas"
        '
        'MostrarPesadasDelPedidoActualMenuItem
        '
        Me.MostrarPesadasDelPedidoActualMenuItem.Name = "MostrarPesadasDelPedidoActualMenuItem"
        Me.MostrarPesadasDelPedidoActualMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.MostrarPesadasDelPedidoActualMenuItem.Text = "Mostrar pesadas del pedido actual"
        '
        'PaletsAbiertosMenuItem
        '
        Me.PaletsAbiertosMenuItem.Name = "PaletsAbiertosMenuItem"
        Me.PaletsAbiertosMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.PaletsAbiertosMenuItem.Text = "Mostrar palets abiertos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(419, 6)
        '
        'RegistrarInicToolStripMenuItem
        '
        Me.RegistrarInicToolStripMenuItem.Name = "RegistrarInicToolStripMenuItem"
        Me.RegistrarInicToolStripMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.RegistrarInicToolStripMenuItem.Text = "Registrar incidencia para la última pesada realizada"
        '
        'ListaIncidenciasMenuItem
        '
        Me.ListaIncidenciasMenuItem.Name = "ListaIncidenciasMenuItem"
        Me.ListaIncidenciasMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.ListaIncidenciasMenuItem.Text = "Lista de incidencias de la última pesada"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(419, 6)
        '
        'EscanearEtiquetasProveedorMenuItem
        '
        Me.EscanearEtiquetasProveedorMenuItem.Name = "EscanearEtiquetasProveedorMenuItem"
        Me.EscanearEtiquetasProveedorMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.EscanearEtiquetasProveedorMenuItem.Text = "Escanear etiquetas del proveedor"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(419, 6)
        '
        'BorrarPesadaMenuItem
        '
        Me.BorrarPesadaMenuItem.Name = "BorrarPesadaMenuItem"
        Me.BorrarPesadaMenuItem.Size = New System.Drawing.Size(422, 22)
        Me.BorrarPesadaMenuItem.Text = "Borrar pesada"
        '
        'FinalizarRecepcionMenuItem
        '
        Me.FinalizarRecepcionMenuItem.Name = "FinalizarRecepcionMenuItem"
        Me.FinalizarRecepcionMenuItem.Size = New System.Drawing.Size(145, 21)
        Me.FinalizarRecepcionMenuItem.Text = "Finalizar recepción"
        Me.FinalizarRecepcionMenuItem.Visible = False
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = CType(resources.GetObject("CerrarMenuItem.Image"), System.Drawing.Image)
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(178, 21)
        Me.CerrarMenuItem.Text = "F11 - Cerrar pantalla"
        '
        'BEan128
        '
        Me.BEan128.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BEan128.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEan128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEan128.Image = My.Resources.Imagenes.BarCodeHS
        Me.BEan128.Location = New System.Drawing.Point(12, 3)
        Me.BEan128.Name = "BEan128"
        Me.BEan128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEan128.Size = New System.Drawing.Size(53, 29)
        Me.BEan128.TabIndex = 36
        Me.BEan128.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BEan128, "Capturar datos de etiquetado desde un EAN128")
        Me.BEan128.UseVisualStyleBackColor = False
        '
        'LVP
        '
        Me.LVP.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColCanal, Me.ColPeso, Me.ColCrotal})
        Me.LVP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVP.FullRowSelect = True
        Me.LVP.GridLines = True
        Me.LVP.HideSelection = False
        Me.LVP.Location = New System.Drawing.Point(0, 0)
        Me.LVP.MultiSelect = False
        Me.LVP.Name = "LVP"
        Me.LVP.Size = New System.Drawing.Size(192, 74)
        Me.LVP.TabIndex = 52
        Me.LVP.TabStop = False
        Me.LVP.UseCompatibleStateImageBehavior = False
        Me.LVP.View = System.Windows.Forms.View.Details
        '
        'ColCanal
        '
        Me.ColCanal.Text = "Nº"
        Me.ColCanal.Width = 61
        '
        'ColPeso
        '
        Me.ColPeso.Text = "Peso"
        Me.ColPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColPeso.Width = 86
        '
        'ColCrotal
        '
        Me.ColCrotal.Text = "Crotal"
        Me.ColCrotal.Width = 165
        '
        'PanelTop1
        '
        Me.PanelTop1.BackColor = System.Drawing.Color.Gray
        Me.PanelTop1.Controls.Add(Me.LLFecha)
        Me.PanelTop1.Controls.Add(Me.Panel1)
        Me.PanelTop1.Controls.Add(Me.LFecha)
        Me.PanelTop1.Controls.Add(Me.LParte)
        Me.PanelTop1.Controls.Add(Me.LSerie)
        Me.PanelTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop1.Location = New System.Drawing.Point(0, 25)
        Me.PanelTop1.Name = "PanelTop1"
        Me.PanelTop1.Size = New System.Drawing.Size(1008, 59)
        Me.PanelTop1.TabIndex = 55
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LClasificador)
        Me.Panel1.Controls.Add(Me.BFechaCaducidad2)
        Me.Panel1.Controls.Add(Me.TFechaCaducidad2)
        Me.Panel1.Controls.Add(Me.LFechaCaducidad2)
        Me.Panel1.Controls.Add(Me.LLDestino)
        Me.Panel1.Controls.Add(Me.LLOrigen)
        Me.Panel1.Controls.Add(Me.LClienteNombre)
        Me.Panel1.Controls.Add(Me.LAgrupacion)
        Me.Panel1.Controls.Add(Me.LCliente)
        Me.Panel1.Controls.Add(Me.LLCliente)
        Me.Panel1.Controls.Add(Me.LDetalleOrigen)
        Me.Panel1.Controls.Add(Me.LDetalleDestino)
        Me.Panel1.Controls.Add(Me.CoDetalleDestino)
        Me.Panel1.Controls.Add(Me.LInfoDestino)
        Me.Panel1.Controls.Add(Me.LInfoOrigen)
        Me.Panel1.Controls.Add(Me.CoDetalleOrigen)
        Me.Panel1.Location = New System.Drawing.Point(181, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(824, 54)
        Me.Panel1.TabIndex = 2
        '
        'LClasificador
        '
        Me.LClasificador.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LClasificador.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClasificador.Location = New System.Drawing.Point(331, 2)
        Me.LClasificador.Name = "LClasificador"
        Me.LClasificador.Size = New System.Drawing.Size(121, 46)
        Me.LClasificador.TabIndex = 18
        Me.LClasificador.Text = "0"
        Me.LClasificador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LClasificador.Visible = False
        '
        'BFechaCaducidad2
        '
        Me.BFechaCaducidad2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BFechaCaducidad2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaCaducidad2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaCaducidad2.Location = New System.Drawing.Point(682, 20)
        Me.BFechaCaducidad2.Name = "BFechaCaducidad2"
        Me.BFechaCaducidad2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaCaducidad2.Size = New System.Drawing.Size(41, 29)
        Me.BFechaCaducidad2.TabIndex = 38
        Me.BFechaCaducidad2.TabStop = False
        Me.BFechaCaducidad2.Text = "..."
        Me.BFechaCaducidad2.UseVisualStyleBackColor = False
        Me.BFechaCaducidad2.Visible = False
        '
        'TFechaCaducidad2
        '
        Me.TFechaCaducidad2.BackColor = System.Drawing.Color.Yellow
        Me.TFechaCaducidad2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaCaducidad2.Location = New System.Drawing.Point(571, 19)
        Me.TFechaCaducidad2.Name = "TFechaCaducidad2"
        Me.TFechaCaducidad2.Size = New System.Drawing.Size(110, 29)
        Me.TFechaCaducidad2.TabIndex = 37
        Me.TFechaCaducidad2.Visible = False
        '
        'LFechaCaducidad2
        '
        Me.LFechaCaducidad2.AutoSize = True
        Me.LFechaCaducidad2.BackColor = System.Drawing.Color.Gray
        Me.LFechaCaducidad2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFechaCaducidad2.ForeColor = System.Drawing.Color.White
        Me.LFechaCaducidad2.Location = New System.Drawing.Point(464, 28)
        Me.LFechaCaducidad2.Name = "LFechaCaducidad2"
        Me.LFechaCaducidad2.Size = New System.Drawing.Size(105, 13)
        Me.LFechaCaducidad2.TabIndex = 36
        Me.LFechaCaducidad2.Text = "Fecha caducidad"
        Me.LFechaCaducidad2.Visible = False
        '
        'LLDestino
        '
        Me.LLDestino.AutoSize = True
        Me.LLDestino.BackColor = System.Drawing.Color.Gray
        Me.LLDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLDestino.ForeColor = System.Drawing.Color.White
        Me.LLDestino.Location = New System.Drawing.Point(3, 31)
        Me.LLDestino.Name = "LLDestino"
        Me.LLDestino.Size = New System.Drawing.Size(54, 13)
        Me.LLDestino.TabIndex = 35
        Me.LLDestino.Text = "Destino:"
        '
        'LLOrigen
        '
        Me.LLOrigen.AutoSize = True
        Me.LLOrigen.BackColor = System.Drawing.Color.Gray
        Me.LLOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLOrigen.ForeColor = System.Drawing.Color.White
        Me.LLOrigen.Location = New System.Drawing.Point(3, 5)
        Me.LLOrigen.Name = "LLOrigen"
        Me.LLOrigen.Size = New System.Drawing.Size(48, 13)
        Me.LLOrigen.TabIndex = 34
        Me.LLOrigen.Text = "Origen:"
        '
        'LCliente
        '
        Me.LCliente.BackColor = System.Drawing.Color.Gray
        Me.LCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCliente.ForeColor = System.Drawing.Color.Yellow
        Me.LCliente.Location = New System.Drawing.Point(521, 28)
        Me.LCliente.Name = "LCliente"
        Me.LCliente.Size = New System.Drawing.Size(74, 20)
        Me.LCliente.TabIndex = 33
        Me.LCliente.Text = "000000"
        '
        'LFecha
        '
        Me.LFecha.AutoSize = True
        Me.LFecha.BackColor = System.Drawing.Color.Gray
        Me.LFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFecha.ForeColor = System.Drawing.Color.Yellow
        Me.LFecha.Location = New System.Drawing.Point(56, 6)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(99, 20)
        Me.LFecha.TabIndex = 1
        Me.LFecha.Text = "01/01/2012"
        '
        'PanelTop2
        '
        Me.PanelTop2.BackColor = System.Drawing.Color.Gray
        Me.PanelTop2.Controls.Add(Me.BEan128)
        Me.PanelTop2.Controls.Add(Me.BMarca)
        Me.PanelTop2.Controls.Add(Me.CoTerceroInterno)
        Me.PanelTop2.Controls.Add(Me.LTInterno)
        Me.PanelTop2.Controls.Add(Me.TMarca)
        Me.PanelTop2.Controls.Add(Me.LMarca)
        Me.PanelTop2.Controls.Add(Me.TLote2)
        Me.PanelTop2.Controls.Add(Me.LLote2)
        Me.PanelTop2.Controls.Add(Me.BLote)
        Me.PanelTop2.Controls.Add(Me.TLote)
        Me.PanelTop2.Controls.Add(Me.LLote)
        Me.PanelTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop2.Location = New System.Drawing.Point(0, 84)
        Me.PanelTop2.Name = "PanelTop2"
        Me.PanelTop2.Size = New System.Drawing.Size(1008, 37)
        Me.PanelTop2.TabIndex = 56
        '
        'BMarca
        '
        Me.BMarca.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMarca.Location = New System.Drawing.Point(676, 4)
        Me.BMarca.Name = "BMarca"
        Me.BMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMarca.Size = New System.Drawing.Size(41, 29)
        Me.BMarca.TabIndex = 35
        Me.BMarca.TabStop = False
        Me.BMarca.Text = "..."
        Me.BMarca.UseVisualStyleBackColor = False
        '
        'CoTerceroInterno
        '
        Me.CoTerceroInterno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTerceroInterno.Location = New System.Drawing.Point(802, 8)
        Me.CoTerceroInterno.Name = "CoTerceroInterno"
        Me.CoTerceroInterno.Size = New System.Drawing.Size(162, 21)
        Me.CoTerceroInterno.TabIndex = 34
        '
        'LTInterno
        '
        Me.LTInterno.AutoSize = True
        Me.LTInterno.BackColor = System.Drawing.Color.Gray
        Me.LTInterno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTInterno.ForeColor = System.Drawing.Color.White
        Me.LTInterno.Location = New System.Drawing.Point(726, 12)
        Me.LTInterno.Name = "LTInterno"
        Me.LTInterno.Size = New System.Drawing.Size(75, 13)
        Me.LTInterno.TabIndex = 33
        Me.LTInterno.Text = "T.INTERNO"
        '
        'TMarca
        '
        Me.TMarca.BackColor = System.Drawing.Color.Yellow
        Me.TMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMarca.Location = New System.Drawing.Point(584, 4)
        Me.TMarca.Name = "TMarca"
        Me.TMarca.Size = New System.Drawing.Size(92, 29)
        Me.TMarca.TabIndex = 32
        '
        'LMarca
        '
        Me.LMarca.AutoSize = True
        Me.LMarca.BackColor = System.Drawing.Color.Gray
        Me.LMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMarca.ForeColor = System.Drawing.Color.White
        Me.LMarca.Location = New System.Drawing.Point(532, 12)
        Me.LMarca.Name = "LMarca"
        Me.LMarca.Size = New System.Drawing.Size(50, 13)
        Me.LMarca.TabIndex = 31
        Me.LMarca.Text = "MARCA"
        '
        'TLote2
        '
        Me.TLote2.BackColor = System.Drawing.Color.Yellow
        Me.TLote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote2.Location = New System.Drawing.Point(337, 4)
        Me.TLote2.Name = "TLote2"
        Me.TLote2.Size = New System.Drawing.Size(172, 29)
        Me.TLote2.TabIndex = 30
        '
        'LLote2
        '
        Me.LLote2.AutoSize = True
        Me.LLote2.BackColor = System.Drawing.Color.Gray
        Me.LLote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLote2.ForeColor = System.Drawing.Color.White
        Me.LLote2.Location = New System.Drawing.Point(288, 12)
        Me.LLote2.Name = "LLote2"
        Me.LLote2.Size = New System.Drawing.Size(46, 13)
        Me.LLote2.TabIndex = 29
        Me.LLote2.Text = "LOTE2"
        '
        'BLote
        '
        Me.BLote.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLote.Location = New System.Drawing.Point(244, 4)
        Me.BLote.Name = "BLote"
        Me.BLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLote.Size = New System.Drawing.Size(41, 29)
        Me.BLote.TabIndex = 28
        Me.BLote.TabStop = False
        Me.BLote.Text = "..."
        Me.BLote.UseVisualStyleBackColor = False
        '
        'TLote
        '
        Me.TLote.BackColor = System.Drawing.Color.Yellow
        Me.TLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote.Location = New System.Drawing.Point(140, 4)
        Me.TLote.Name = "TLote"
        Me.TLote.Size = New System.Drawing.Size(104, 29)
        Me.TLote.TabIndex = 2
        '
        'LLote
        '
        Me.LLote.AutoSize = True
        Me.LLote.BackColor = System.Drawing.Color.Gray
        Me.LLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLote.ForeColor = System.Drawing.Color.White
        Me.LLote.Location = New System.Drawing.Point(72, 12)
        Me.LLote.Name = "LLote"
        Me.LLote.Size = New System.Drawing.Size(65, 13)
        Me.LLote.TabIndex = 1
        Me.LLote.Text = "F4 - LOTE"
        '
        'LTotalCajaUd
        '
        Me.LTotalCajaUd.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalCajaUd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalCajaUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalCajaUd.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalCajaUd.Location = New System.Drawing.Point(149, 33)
        Me.LTotalCajaUd.Name = "LTotalCajaUd"
        Me.LTotalCajaUd.Size = New System.Drawing.Size(72, 20)
        Me.LTotalCajaUd.TabIndex = 20
        Me.LTotalCajaUd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalCajaPesadas
        '
        Me.LTotalCajaPesadas.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalCajaPesadas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalCajaPesadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalCajaPesadas.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalCajaPesadas.Location = New System.Drawing.Point(81, 34)
        Me.LTotalCajaPesadas.Name = "LTotalCajaPesadas"
        Me.LTotalCajaPesadas.Size = New System.Drawing.Size(57, 20)
        Me.LTotalCajaPesadas.TabIndex = 18
        Me.LTotalCajaPesadas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalCajaKg
        '
        Me.LTotalCajaKg.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalCajaKg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LTotalCajaKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalCajaKg.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalCajaKg.Location = New System.Drawing.Point(229, 29)
        Me.LTotalCajaKg.Name = "LTotalCajaKg"
        Me.LTotalCajaKg.Size = New System.Drawing.Size(89, 30)
        Me.LTotalCajaKg.TabIndex = 22
        Me.LTotalCajaKg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelAgrupaciones
        '
        Me.PanelAgrupaciones.BackColor = System.Drawing.Color.Gray
        Me.PanelAgrupaciones.Controls.Add(Me.PanelAgrupacionCajas)
        Me.PanelAgrupaciones.Controls.Add(Me.PanelPalet)
        Me.PanelAgrupaciones.Controls.Add(Me.LTotalArticuloPesadas)
        Me.PanelAgrupaciones.Controls.Add(Me.Label34)
        Me.PanelAgrupaciones.Controls.Add(Me.LTotalTitulo)
        Me.PanelAgrupaciones.Controls.Add(Me.Label32)
        Me.PanelAgrupaciones.Controls.Add(Me.Label31)
        Me.PanelAgrupaciones.Controls.Add(Me.Label30)
        Me.PanelAgrupaciones.Controls.Add(Me.Label11)
        Me.PanelAgrupaciones.Controls.Add(Me.LTotalArticuloUd)
        Me.PanelAgrupaciones.Controls.Add(Me.LTotalArticuloKg)
        Me.PanelAgrupaciones.Controls.Add(Me.LTotalPesadas)
        Me.PanelAgrupaciones.Controls.Add(Me.LTotalUd)
        Me.PanelAgrupaciones.Controls.Add(Me.LTotalKg)
        Me.PanelAgrupaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAgrupaciones.Location = New System.Drawing.Point(3, 3)
        Me.PanelAgrupaciones.Name = "PanelAgrupaciones"
        Me.PanelAgrupaciones.Size = New System.Drawing.Size(186, 68)
        Me.PanelAgrupaciones.TabIndex = 57
        '
        'PanelAgrupacionCajas
        '
        Me.PanelAgrupacionCajas.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelAgrupacionCajas.Appearance.Options.UseBackColor = True
        Me.PanelAgrupacionCajas.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelAgrupacionCajas.Controls.Add(Me.Label6)
        Me.PanelAgrupacionCajas.Controls.Add(Me.BBorrarSsccCaja)
        Me.PanelAgrupacionCajas.Controls.Add(Me.LCodCaja)
        Me.PanelAgrupacionCajas.Controls.Add(Me.LTotalCajaUd)
        Me.PanelAgrupacionCajas.Controls.Add(Me.LTotalCajaPesadas)
        Me.PanelAgrupacionCajas.Controls.Add(Me.Label35)
        Me.PanelAgrupacionCajas.Controls.Add(Me.LTotalCajaKg)
        Me.PanelAgrupacionCajas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelAgrupacionCajas.Location = New System.Drawing.Point(0, -92)
        Me.PanelAgrupacionCajas.Name = "PanelAgrupacionCajas"
        Me.PanelAgrupacionCajas.Size = New System.Drawing.Size(186, 61)
        Me.PanelAgrupacionCajas.TabIndex = 61
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(14, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "SSCC caja"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(8, 37)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(70, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "TOT. CAJA"
        '
        'PanelPalet
        '
        Me.PanelPalet.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelPalet.Appearance.Options.UseBackColor = True
        Me.PanelPalet.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelPalet.Controls.Add(Me.Label5)
        Me.PanelPalet.Controls.Add(Me.Label4)
        Me.PanelPalet.Controls.Add(Me.Label1)
        Me.PanelPalet.Controls.Add(Me.Label36)
        Me.PanelPalet.Controls.Add(Me.Label23)
        Me.PanelPalet.Controls.Add(Me.LTotalPaletUd)
        Me.PanelPalet.Controls.Add(Me.ChMoverContadorPalet)
        Me.PanelPalet.Controls.Add(Me.LTotalPaletKg)
        Me.PanelPalet.Controls.Add(Me.LTotalPaletPesadas)
        Me.PanelPalet.Controls.Add(Me.LCodPalet)
        Me.PanelPalet.Controls.Add(Me.BBorrarSsccPalet)
        Me.PanelPalet.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelPalet.Location = New System.Drawing.Point(0, -31)
        Me.PanelPalet.Name = "PanelPalet"
        Me.PanelPalet.Size = New System.Drawing.Size(186, 99)
        Me.PanelPalet.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(273, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "KG"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(169, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "UD"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(78, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Registros"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(6, 58)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 31)
        Me.Label36.TabIndex = 9
        Me.Label36.Text = "TOTALES PALETS"
        '
        'LTotalPaletUd
        '
        Me.LTotalPaletUd.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalPaletUd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalPaletUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalPaletUd.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalPaletUd.Location = New System.Drawing.Point(149, 69)
        Me.LTotalPaletUd.Name = "LTotalPaletUd"
        Me.LTotalPaletUd.Size = New System.Drawing.Size(72, 20)
        Me.LTotalPaletUd.TabIndex = 55
        Me.LTotalPaletUd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalPaletKg
        '
        Me.LTotalPaletKg.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalPaletKg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LTotalPaletKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalPaletKg.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalPaletKg.Location = New System.Drawing.Point(227, 65)
        Me.LTotalPaletKg.Name = "LTotalPaletKg"
        Me.LTotalPaletKg.Size = New System.Drawing.Size(89, 30)
        Me.LTotalPaletKg.TabIndex = 56
        Me.LTotalPaletKg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalPaletPesadas
        '
        Me.LTotalPaletPesadas.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalPaletPesadas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalPaletPesadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalPaletPesadas.ForeColor = System.Drawing.Color.Maroon
        Me.LTotalPaletPesadas.Location = New System.Drawing.Point(79, 70)
        Me.LTotalPaletPesadas.Name = "LTotalPaletPesadas"
        Me.LTotalPaletPesadas.Size = New System.Drawing.Size(57, 20)
        Me.LTotalPaletPesadas.TabIndex = 54
        Me.LTotalPaletPesadas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Gray
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(8, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 13)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "ARTICULO"
        '
        'LTotalTitulo
        '
        Me.LTotalTitulo.AutoSize = True
        Me.LTotalTitulo.BackColor = System.Drawing.Color.Gray
        Me.LTotalTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalTitulo.ForeColor = System.Drawing.Color.White
        Me.LTotalTitulo.Location = New System.Drawing.Point(6, 41)
        Me.LTotalTitulo.Name = "LTotalTitulo"
        Me.LTotalTitulo.Size = New System.Drawing.Size(42, 13)
        Me.LTotalTitulo.TabIndex = 6
        Me.LTotalTitulo.Text = "TODO"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Gray
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(273, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(24, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "KG"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Gray
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(179, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(25, 13)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "UD"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Gray
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(1, 1)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(264, 13)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "TOTALIZAR Y ETIQUETAR AGRUPACIONES"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabEtiqueta)
        Me.TabControl2.Controls.Add(Me.TabAgrupaciones)
        Me.TabControl2.Controls.Add(Me.TabCrotales)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(4, 4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(340, 291)
        Me.TabControl2.TabIndex = 58
        '
        'TabEtiqueta
        '
        Me.TabEtiqueta.BackColor = System.Drawing.Color.Gray
        Me.TabEtiqueta.Controls.Add(Me.StrEtiquetado1)
        Me.TabEtiqueta.Controls.Add(Me.ChPreguntarNumeroEtiquetas)
        Me.TabEtiqueta.Controls.Add(Me.GrEtiTotales)
        Me.TabEtiqueta.Controls.Add(Me.BEtiDireccion)
        Me.TabEtiqueta.Location = New System.Drawing.Point(4, 25)
        Me.TabEtiqueta.Name = "TabEtiqueta"
        Me.TabEtiqueta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEtiqueta.Size = New System.Drawing.Size(332, 262)
        Me.TabEtiqueta.TabIndex = 0
        Me.TabEtiqueta.Text = "F1 - Etiqueta"
        '
        'StrEtiquetado1
        '
        Me.StrEtiquetado1.Caption = "Etiqueta"
        Me.StrEtiquetado1.CodigoEtiqueta = "..."
        Me.StrEtiquetado1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StrEtiquetado1.Etiquetadora = 0
        Me.StrEtiquetado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiquetado1.Location = New System.Drawing.Point(3, 3)
        Me.StrEtiquetado1.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiquetado1.Name = "StrEtiquetado1"
        Me.StrEtiquetado1.Size = New System.Drawing.Size(326, 60)
        Me.StrEtiquetado1.TabIndex = 99
        '
        'ChPreguntarNumeroEtiquetas
        '
        Me.ChPreguntarNumeroEtiquetas.AutoSize = True
        Me.ChPreguntarNumeroEtiquetas.Checked = True
        Me.ChPreguntarNumeroEtiquetas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPreguntarNumeroEtiquetas.Location = New System.Drawing.Point(11, 72)
        Me.ChPreguntarNumeroEtiquetas.Name = "ChPreguntarNumeroEtiquetas"
        Me.ChPreguntarNumeroEtiquetas.Size = New System.Drawing.Size(214, 21)
        Me.ChPreguntarNumeroEtiquetas.TabIndex = 18
        Me.ChPreguntarNumeroEtiquetas.Text = "Preguntar nº de etiquetas"
        Me.ChPreguntarNumeroEtiquetas.UseVisualStyleBackColor = True
        Me.ChPreguntarNumeroEtiquetas.Visible = False
        '
        'BEtiDireccion
        '
        Me.BEtiDireccion.BackColor = System.Drawing.SystemColors.Control
        Me.BEtiDireccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEtiDireccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BEtiDireccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEtiDireccion.Location = New System.Drawing.Point(11, 109)
        Me.BEtiDireccion.Name = "BEtiDireccion"
        Me.BEtiDireccion.Size = New System.Drawing.Size(120, 31)
        Me.BEtiDireccion.TabIndex = 50
        Me.BEtiDireccion.TabStop = False
        Me.BEtiDireccion.Text = "Alt+F3  Dirección"
        Me.BEtiDireccion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEtiDireccion.UseVisualStyleBackColor = False
        Me.BEtiDireccion.Visible = False
        '
        'TabAgrupaciones
        '
        Me.TabAgrupaciones.Controls.Add(Me.PanelAgrupaciones)
        Me.TabAgrupaciones.Location = New System.Drawing.Point(4, 22)
        Me.TabAgrupaciones.Name = "TabAgrupaciones"
        Me.TabAgrupaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAgrupaciones.Size = New System.Drawing.Size(192, 74)
        Me.TabAgrupaciones.TabIndex = 1
        Me.TabAgrupaciones.Text = "Agrupaciones"
        Me.TabAgrupaciones.UseVisualStyleBackColor = True
        '
        'TabCrotales
        '
        Me.TabCrotales.Controls.Add(Me.LVP)
        Me.TabCrotales.Location = New System.Drawing.Point(4, 22)
        Me.TabCrotales.Name = "TabCrotales"
        Me.TabCrotales.Size = New System.Drawing.Size(192, 74)
        Me.TabCrotales.TabIndex = 2
        Me.TabCrotales.Text = "Crotales"
        Me.TabCrotales.UseVisualStyleBackColor = True
        '
        'ChMantenerTipoCaja
        '
        Me.ChMantenerTipoCaja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChMantenerTipoCaja.Location = New System.Drawing.Point(621, 8)
        Me.ChMantenerTipoCaja.Name = "ChMantenerTipoCaja"
        Me.ChMantenerTipoCaja.Properties.Caption = "Mantener tipo caja"
        Me.ChMantenerTipoCaja.Size = New System.Drawing.Size(114, 19)
        Me.ChMantenerTipoCaja.TabIndex = 95
        Me.ChMantenerTipoCaja.Visible = False
        '
        'PanelInf
        '
        Me.PanelInf.BackColor = System.Drawing.Color.Gray
        Me.PanelInf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelInf.Controls.Add(Me.LabelControl6)
        Me.PanelInf.Controls.Add(Me.LabelControl5)
        Me.PanelInf.Controls.Add(Me.LDelegacion)
        Me.PanelInf.Controls.Add(Me.LEmpresa)
        Me.PanelInf.Controls.Add(Me.LPuesto)
        Me.PanelInf.Controls.Add(Me.LTiposPosiblesCaja)
        Me.PanelInf.Controls.Add(Me.LProceso)
        Me.PanelInf.Controls.Add(Me.BIncidencia)
        Me.PanelInf.Controls.Add(Me.LLTiposPosiblesCaja)
        Me.PanelInf.Controls.Add(Me.LabelControl4)
        Me.PanelInf.Controls.Add(Me.ChMantenerTipoCaja)
        Me.PanelInf.Controls.Add(Me.LTipoTransformacion)
        Me.PanelInf.Controls.Add(Me.LabelControl1)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 692)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(1008, 37)
        Me.PanelInf.TabIndex = 59
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(158, 11)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl6.TabIndex = 107
        Me.LabelControl6.Text = "Puesto"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(59, 11)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl5.TabIndex = 106
        Me.LabelControl5.Text = "Delegación"
        '
        'LDelegacion
        '
        Me.LDelegacion.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LDelegacion.Appearance.Options.UseFont = True
        Me.LDelegacion.Location = New System.Drawing.Point(113, 5)
        Me.LDelegacion.Name = "LDelegacion"
        Me.LDelegacion.Size = New System.Drawing.Size(39, 24)
        Me.LDelegacion.TabIndex = 105
        Me.LDelegacion.Text = "000"
        Me.LDelegacion.ToolTip = "Delegación"
        '
        'LEmpresa
        '
        Me.LEmpresa.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LEmpresa.Appearance.Options.UseFont = True
        Me.LEmpresa.Location = New System.Drawing.Point(6, 5)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.Size = New System.Drawing.Size(41, 24)
        Me.LEmpresa.TabIndex = 104
        Me.LEmpresa.Text = "EMP"
        Me.LEmpresa.ToolTip = "Empresa"
        '
        'LPuesto
        '
        Me.LPuesto.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LPuesto.Appearance.Options.UseFont = True
        Me.LPuesto.Location = New System.Drawing.Point(194, 5)
        Me.LPuesto.Name = "LPuesto"
        Me.LPuesto.Size = New System.Drawing.Size(39, 24)
        Me.LPuesto.TabIndex = 103
        Me.LPuesto.Text = "000"
        '
        'LTiposPosiblesCaja
        '
        Me.LTiposPosiblesCaja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTiposPosiblesCaja.Location = New System.Drawing.Point(861, 11)
        Me.LTiposPosiblesCaja.Name = "LTiposPosiblesCaja"
        Me.LTiposPosiblesCaja.Size = New System.Drawing.Size(12, 13)
        Me.LTiposPosiblesCaja.TabIndex = 97
        Me.LTiposPosiblesCaja.Text = "..."
        '
        'LProceso
        '
        Me.LProceso.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LProceso.Appearance.Options.UseFont = True
        Me.LProceso.Location = New System.Drawing.Point(370, 16)
        Me.LProceso.Name = "LProceso"
        Me.LProceso.Size = New System.Drawing.Size(9, 13)
        Me.LProceso.TabIndex = 102
        Me.LProceso.Text = "..."
        '
        'BIncidencia
        '
        Me.BIncidencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BIncidencia.BackColor = System.Drawing.SystemColors.Control
        Me.BIncidencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BIncidencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIncidencia.Image = My.Resources.Imagenes.EditInformationHS
        Me.BIncidencia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BIncidencia.Location = New System.Drawing.Point(887, 5)
        Me.BIncidencia.Name = "BIncidencia"
        Me.BIncidencia.Size = New System.Drawing.Size(113, 29)
        Me.BIncidencia.TabIndex = 60
        Me.BIncidencia.Text = "&Incidencia"
        Me.BIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BIncidencia.UseVisualStyleBackColor = False
        Me.BIncidencia.Visible = False
        '
        'LLTiposPosiblesCaja
        '
        Me.LLTiposPosiblesCaja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LLTiposPosiblesCaja.Location = New System.Drawing.Point(741, 11)
        Me.LLTiposPosiblesCaja.Name = "LLTiposPosiblesCaja"
        Me.LLTiposPosiblesCaja.Size = New System.Drawing.Size(114, 13)
        Me.LLTiposPosiblesCaja.TabIndex = 96
        Me.LLTiposPosiblesCaja.Text = "Tipos posibles de caja:  "
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(261, 16)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl4.TabIndex = 101
        Me.LabelControl4.Text = "Proceso"
        '
        'LTipoTransformacion
        '
        Me.LTipoTransformacion.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LTipoTransformacion.Appearance.Options.UseFont = True
        Me.LTipoTransformacion.Location = New System.Drawing.Point(370, 3)
        Me.LTipoTransformacion.Name = "LTipoTransformacion"
        Me.LTipoTransformacion.Size = New System.Drawing.Size(9, 13)
        Me.LTipoTransformacion.TabIndex = 100
        Me.LTipoTransformacion.Text = "..."
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(261, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl1.TabIndex = 99
        Me.LabelControl1.Text = "Tipo transformacion"
        '
        'PanelCentral
        '
        Me.PanelCentral.BackColor = System.Drawing.Color.Silver
        Me.PanelCentral.Controls.Add(Me.XtraTabC)
        Me.PanelCentral.Controls.Add(Me.LEstadoArticulo)
        Me.PanelCentral.Controls.Add(Me.LLArticulo)
        Me.PanelCentral.Controls.Add(Me.TLineaAlbaran)
        Me.PanelCentral.Controls.Add(Me.TCodArticulo)
        Me.PanelCentral.Controls.Add(Me.CoEstado)
        Me.PanelCentral.Controls.Add(Me.PictF5)
        Me.PanelCentral.Controls.Add(Me.BCodArticulo)
        Me.PanelCentral.Controls.Add(Me.LNombreArticulo)
        Me.PanelCentral.Controls.Add(Me.LLineaAlbaran)
        Me.PanelCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCentral.Location = New System.Drawing.Point(4, 4)
        Me.PanelCentral.Name = "PanelCentral"
        Me.PanelCentral.Size = New System.Drawing.Size(642, 291)
        Me.PanelCentral.TabIndex = 60
        '
        'XtraTabC
        '
        Me.XtraTabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabC.Location = New System.Drawing.Point(4, 41)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageArticulo
        Me.XtraTabC.Size = New System.Drawing.Size(638, 250)
        Me.XtraTabC.TabIndex = 1
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageArticulo, Me.XtraTabPageResumen, Me.XtraTabPageDetalle, Me.XtraTabPageDespiece, Me.XtraTabPageVariables, Me.XtraTabPageTrazabilidad, Me.XtraTabPageProcesados, Me.XtraTabPageTactil, Me.XtraTabPageParte})
        '
        'XtraTabPageArticulo
        '
        Me.XtraTabPageArticulo.Controls.Add(Me.LVArticulos)
        Me.XtraTabPageArticulo.Controls.Add(Me.PanelGrupos)
        Me.XtraTabPageArticulo.Name = "XtraTabPageArticulo"
        Me.XtraTabPageArticulo.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageArticulo.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageArticulo.Text = "Artículo"
        '
        'PanelGrupos
        '
        Me.PanelGrupos.Controls.Add(Me.LayoutTipos)
        Me.PanelGrupos.Controls.Add(Me.BTipoGrupoArt)
        Me.PanelGrupos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelGrupos.Location = New System.Drawing.Point(4, 4)
        Me.PanelGrupos.Name = "PanelGrupos"
        Me.PanelGrupos.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelGrupos.Size = New System.Drawing.Size(628, 63)
        Me.PanelGrupos.TabIndex = 1
        Me.PanelGrupos.Visible = False
        '
        'LayoutTipos
        '
        Me.LayoutTipos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LayoutTipos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutTipos.Location = New System.Drawing.Point(82, 7)
        Me.LayoutTipos.Name = "LayoutTipos"
        Me.LayoutTipos.Padding = New System.Windows.Forms.Padding(5)
        Me.LayoutTipos.Root = Me.LayoutControlTiposGroupRoot
        Me.LayoutTipos.Size = New System.Drawing.Size(539, 49)
        Me.LayoutTipos.TabIndex = 1
        Me.LayoutTipos.Text = "LayoutControl1"
        '
        'LayoutControlTiposGroupRoot
        '
        Me.LayoutControlTiposGroupRoot.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlTiposGroupRoot.GroupBordersVisible = False
        Me.LayoutControlTiposGroupRoot.Name = "Root"
        Me.LayoutControlTiposGroupRoot.Padding = New DevExpress.XtraLayout.Utils.Padding(1, 1, 1, 1)
        Me.LayoutControlTiposGroupRoot.Size = New System.Drawing.Size(539, 49)
        Me.LayoutControlTiposGroupRoot.TextVisible = False
        '
        'BTipoGrupoArt
        '
        Me.BTipoGrupoArt.Dock = System.Windows.Forms.DockStyle.Left
        Me.BTipoGrupoArt.Location = New System.Drawing.Point(7, 7)
        Me.BTipoGrupoArt.Name = "BTipoGrupoArt"
        Me.BTipoGrupoArt.Size = New System.Drawing.Size(75, 49)
        Me.BTipoGrupoArt.TabIndex = 0
        '
        'XtraTabPageResumen
        '
        Me.XtraTabPageResumen.Controls.Add(Me.GridResumen)
        Me.XtraTabPageResumen.Controls.Add(Me.PanelResumen)
        Me.XtraTabPageResumen.Name = "XtraTabPageResumen"
        Me.XtraTabPageResumen.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageResumen.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageResumen.Text = "F6 - Resumen"
        '
        'PanelResumen
        '
        Me.PanelResumen.Controls.Add(Me.ChResumenFiltroPuesto)
        Me.PanelResumen.Controls.Add(Me.LabelControl3)
        Me.PanelResumen.Controls.Add(Me.ChResumenMarca)
        Me.PanelResumen.Controls.Add(Me.ChResumenSSCCCaja)
        Me.PanelResumen.Controls.Add(Me.ChResumenSSCCPalet)
        Me.PanelResumen.Controls.Add(Me.ChResumenLote)
        Me.PanelResumen.Controls.Add(Me.LabelControl2)
        Me.PanelResumen.Controls.Add(Me.ChResumenArticulo)
        Me.PanelResumen.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelResumen.Location = New System.Drawing.Point(4, 4)
        Me.PanelResumen.Name = "PanelResumen"
        Me.PanelResumen.Size = New System.Drawing.Size(628, 32)
        Me.PanelResumen.TabIndex = 8
        '
        'ChResumenFiltroPuesto
        '
        Me.ChResumenFiltroPuesto.Location = New System.Drawing.Point(486, 7)
        Me.ChResumenFiltroPuesto.Name = "ChResumenFiltroPuesto"
        Me.ChResumenFiltroPuesto.Properties.Caption = "Puesto"
        Me.ChResumenFiltroPuesto.Size = New System.Drawing.Size(57, 20)
        Me.ChResumenFiltroPuesto.TabIndex = 106
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(447, 10)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl3.TabIndex = 105
        Me.LabelControl3.Text = "Filtro:"
        '
        'ChResumenMarca
        '
        Me.ChResumenMarca.Location = New System.Drawing.Point(368, 7)
        Me.ChResumenMarca.Name = "ChResumenMarca"
        Me.ChResumenMarca.Properties.Caption = "Marca"
        Me.ChResumenMarca.Size = New System.Drawing.Size(57, 20)
        Me.ChResumenMarca.TabIndex = 104
        '
        'ChResumenSSCCCaja
        '
        Me.ChResumenSSCCCaja.Location = New System.Drawing.Point(290, 7)
        Me.ChResumenSSCCCaja.Name = "ChResumenSSCCCaja"
        Me.ChResumenSSCCCaja.Properties.Caption = "SSCC caja"
        Me.ChResumenSSCCCaja.Size = New System.Drawing.Size(77, 20)
        Me.ChResumenSSCCCaja.TabIndex = 103
        '
        'ChResumenSSCCPalet
        '
        Me.ChResumenSSCCPalet.Location = New System.Drawing.Point(201, 7)
        Me.ChResumenSSCCPalet.Name = "ChResumenSSCCPalet"
        Me.ChResumenSSCCPalet.Properties.Caption = "SSCC palet"
        Me.ChResumenSSCCPalet.Size = New System.Drawing.Size(83, 20)
        Me.ChResumenSSCCPalet.TabIndex = 102
        '
        'ChResumenLote
        '
        Me.ChResumenLote.Location = New System.Drawing.Point(150, 7)
        Me.ChResumenLote.Name = "ChResumenLote"
        Me.ChResumenLote.Properties.Caption = "Lote"
        Me.ChResumenLote.Size = New System.Drawing.Size(49, 20)
        Me.ChResumenLote.TabIndex = 101
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(5, 10)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl2.TabIndex = 100
        Me.LabelControl2.Text = "Agrupar por:"
        '
        'ChResumenArticulo
        '
        Me.ChResumenArticulo.EditValue = True
        Me.ChResumenArticulo.Location = New System.Drawing.Point(85, 7)
        Me.ChResumenArticulo.Name = "ChResumenArticulo"
        Me.ChResumenArticulo.Properties.Caption = "Artículo"
        Me.ChResumenArticulo.Size = New System.Drawing.Size(58, 20)
        Me.ChResumenArticulo.TabIndex = 99
        '
        'XtraTabPageDetalle
        '
        Me.XtraTabPageDetalle.Controls.Add(Me.GridDetalle)
        Me.XtraTabPageDetalle.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageDetalle.Name = "XtraTabPageDetalle"
        Me.XtraTabPageDetalle.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageDetalle.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageDetalle.Text = "Detalle"
        '
        'GridDetalle
        '
        Me.GridDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalle.Location = New System.Drawing.Point(4, 36)
        Me.GridDetalle.MainView = Me.GridView2
        Me.GridDetalle.Name = "GridDetalle"
        Me.GridDetalle.Size = New System.Drawing.Size(628, 185)
        Me.GridDetalle.TabIndex = 32
        Me.GridDetalle.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2, Me.TileView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.ColumnFilterButton.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.ColumnFilterButton.Options.UseFont = True
        Me.GridView2.Appearance.ColumnFilterButtonActive.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.ColumnFilterButtonActive.Options.UseFont = True
        Me.GridView2.Appearance.CustomizationFormHint.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.CustomizationFormHint.Options.UseFont = True
        Me.GridView2.Appearance.Empty.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.Empty.Options.UseFont = True
        Me.GridView2.Appearance.EvenRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.EvenRow.Options.UseFont = True
        Me.GridView2.Appearance.FixedLine.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.FixedLine.Options.UseFont = True
        Me.GridView2.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView2.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView2.Appearance.HorzLine.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.HorzLine.Options.UseFont = True
        Me.GridView2.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.OddRow.Options.UseFont = True
        Me.GridView2.Appearance.Preview.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.Preview.Options.UseFont = True
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.Appearance.RowSeparator.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.RowSeparator.Options.UseFont = True
        Me.GridView2.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView2.Appearance.TopNewRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.TopNewRow.Options.UseFont = True
        Me.GridView2.GridControl = Me.GridDetalle
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'TileView2
        '
        Me.TileView2.GridControl = Me.GridDetalle
        Me.TileView2.Name = "TileView2"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BBorrarPesada)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(4, 4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(628, 32)
        Me.PanelControl1.TabIndex = 31
        '
        'BBorrarPesada
        '
        Me.BBorrarPesada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBorrarPesada.ImageOptions.Image = CType(resources.GetObject("BBorrarPesada.ImageOptions.Image"), System.Drawing.Image)
        Me.BBorrarPesada.Location = New System.Drawing.Point(513, 4)
        Me.BBorrarPesada.Name = "BBorrarPesada"
        Me.BBorrarPesada.Size = New System.Drawing.Size(107, 23)
        Me.BBorrarPesada.TabIndex = 9
        Me.BBorrarPesada.Text = "Borrar pesada"
        '
        'XtraTabPageDespiece
        '
        Me.XtraTabPageDespiece.Controls.Add(Me.ChDeclararEnSGI)
        Me.XtraTabPageDespiece.Controls.Add(Me.ChAgruparPorDespiece)
        Me.XtraTabPageDespiece.Controls.Add(Me.ChEtiTotalesDespiece)
        Me.XtraTabPageDespiece.Controls.Add(Me.ChAgruparPorArticulo)
        Me.XtraTabPageDespiece.Controls.Add(Me.GrReagrupacion)
        Me.XtraTabPageDespiece.Controls.Add(Me.GrTrazabilidadAnimal)
        Me.XtraTabPageDespiece.Controls.Add(Me.TDespiece)
        Me.XtraTabPageDespiece.Controls.Add(Me.BDespiece)
        Me.XtraTabPageDespiece.Controls.Add(Me.LDespiece)
        Me.XtraTabPageDespiece.Controls.Add(Me.LDespiecePadreNombre)
        Me.XtraTabPageDespiece.Controls.Add(Me.TDespiecePadre)
        Me.XtraTabPageDespiece.Controls.Add(Me.LDespieceNombre)
        Me.XtraTabPageDespiece.Controls.Add(Me.LDespiecePadre)
        Me.XtraTabPageDespiece.Controls.Add(Me.BDespiecePadre)
        Me.XtraTabPageDespiece.Name = "XtraTabPageDespiece"
        Me.XtraTabPageDespiece.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageDespiece.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageDespiece.Text = "Despiece"
        '
        'ChDeclararEnSGI
        '
        Me.ChDeclararEnSGI.Location = New System.Drawing.Point(17, 175)
        Me.ChDeclararEnSGI.Name = "ChDeclararEnSGI"
        Me.ChDeclararEnSGI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChDeclararEnSGI.Properties.Appearance.Options.UseFont = True
        Me.ChDeclararEnSGI.Properties.Caption = "Declarar lotes en SGI"
        Me.ChDeclararEnSGI.Size = New System.Drawing.Size(192, 20)
        Me.ChDeclararEnSGI.TabIndex = 67
        '
        'XtraTabPageVariables
        '
        Me.XtraTabPageVariables.Controls.Add(Me.ChDesglosar)
        Me.XtraTabPageVariables.Controls.Add(Me.LProveedorNombre)
        Me.XtraTabPageVariables.Controls.Add(Me.GroupBox2)
        Me.XtraTabPageVariables.Controls.Add(Me.ChProvisional)
        Me.XtraTabPageVariables.Controls.Add(Me.GrIdOrigen)
        Me.XtraTabPageVariables.Controls.Add(Me.TProveedor)
        Me.XtraTabPageVariables.Controls.Add(Me.BProveedor)
        Me.XtraTabPageVariables.Controls.Add(Me.ChClasificacion)
        Me.XtraTabPageVariables.Controls.Add(Me.LProveedor)
        Me.XtraTabPageVariables.Controls.Add(Me.ChFiltrarArticulosPorSerie)
        Me.XtraTabPageVariables.Controls.Add(Me.GroupBox3)
        Me.XtraTabPageVariables.Controls.Add(Me.Label15)
        Me.XtraTabPageVariables.Controls.Add(Me.TFechaMatanza)
        Me.XtraTabPageVariables.Controls.Add(Me.BFechaMatanza)
        Me.XtraTabPageVariables.Controls.Add(Me.ChAlbCClasificacion)
        Me.XtraTabPageVariables.Controls.Add(Me.Label18)
        Me.XtraTabPageVariables.Controls.Add(Me.TSeriePr)
        Me.XtraTabPageVariables.Controls.Add(Me.BSeriePr)
        Me.XtraTabPageVariables.Name = "XtraTabPageVariables"
        Me.XtraTabPageVariables.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageVariables.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageVariables.Text = "Variables"
        '
        'ChDesglosar
        '
        Me.ChDesglosar.AutoSize = True
        Me.ChDesglosar.BackColor = System.Drawing.Color.Transparent
        Me.ChDesglosar.Location = New System.Drawing.Point(551, 43)
        Me.ChDesglosar.Name = "ChDesglosar"
        Me.ChDesglosar.Size = New System.Drawing.Size(73, 17)
        Me.ChDesglosar.TabIndex = 53
        Me.ChDesglosar.Text = "Desglosar"
        Me.ChDesglosar.UseVisualStyleBackColor = False
        '
        'LProveedorNombre
        '
        Me.LProveedorNombre.AutoSize = True
        Me.LProveedorNombre.BackColor = System.Drawing.Color.Transparent
        Me.LProveedorNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LProveedorNombre.Location = New System.Drawing.Point(36, 114)
        Me.LProveedorNombre.Name = "LProveedorNombre"
        Me.LProveedorNombre.Size = New System.Drawing.Size(19, 13)
        Me.LProveedorNombre.TabIndex = 52
        Me.LProveedorNombre.Text = "..."
        '
        'XtraTabPageTrazabilidad
        '
        Me.XtraTabPageTrazabilidad.Controls.Add(Me.XtraScrollableControlTrazabilidad)
        Me.XtraTabPageTrazabilidad.Name = "XtraTabPageTrazabilidad"
        Me.XtraTabPageTrazabilidad.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageTrazabilidad.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageTrazabilidad.Text = "Trazabilidad"
        '
        'XtraScrollableControlTrazabilidad
        '
        Me.XtraScrollableControlTrazabilidad.Appearance.BackColor = System.Drawing.Color.Silver
        Me.XtraScrollableControlTrazabilidad.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControlTrazabilidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControlTrazabilidad.Location = New System.Drawing.Point(4, 4)
        Me.XtraScrollableControlTrazabilidad.Name = "XtraScrollableControlTrazabilidad"
        Me.XtraScrollableControlTrazabilidad.Size = New System.Drawing.Size(628, 217)
        Me.XtraScrollableControlTrazabilidad.TabIndex = 0
        '
        'XtraTabPageProcesados
        '
        Me.XtraTabPageProcesados.Controls.Add(Me.GrDatosProcesados)
        Me.XtraTabPageProcesados.Controls.Add(Me.ChGenerarDatosProcesados)
        Me.XtraTabPageProcesados.Controls.Add(Me.ChEtiquetarConDatosProcesados)
        Me.XtraTabPageProcesados.Name = "XtraTabPageProcesados"
        Me.XtraTabPageProcesados.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageProcesados.Text = "Procesados"
        '
        'XtraTabPageTactil
        '
        Me.XtraTabPageTactil.Controls.Add(Me.FlowLayoutPanelTactil)
        Me.XtraTabPageTactil.Name = "XtraTabPageTactil"
        Me.XtraTabPageTactil.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageTactil.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageTactil.Text = "Táctil"
        '
        'FlowLayoutPanelTactil
        '
        Me.FlowLayoutPanelTactil.AutoScroll = True
        Me.FlowLayoutPanelTactil.Controls.Add(Me.BTactil)
        Me.FlowLayoutPanelTactil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelTactil.Location = New System.Drawing.Point(4, 4)
        Me.FlowLayoutPanelTactil.Name = "FlowLayoutPanelTactil"
        Me.FlowLayoutPanelTactil.Size = New System.Drawing.Size(628, 217)
        Me.FlowLayoutPanelTactil.TabIndex = 1
        '
        'BTactil
        '
        Me.BTactil.Location = New System.Drawing.Point(3, 3)
        Me.BTactil.Name = "BTactil"
        Me.BTactil.Size = New System.Drawing.Size(120, 75)
        Me.BTactil.TabIndex = 0
        Me.BTactil.Text = "00010 - LOMO DE CERDO AMERICANO"
        Me.BTactil.UseVisualStyleBackColor = True
        '
        'XtraTabPageParte
        '
        Me.XtraTabPageParte.Controls.Add(Me.ChParteCompleto)
        Me.XtraTabPageParte.Controls.Add(Me.LParte2)
        Me.XtraTabPageParte.Controls.Add(Me.BTransmitirParte)
        Me.XtraTabPageParte.Controls.Add(Me.BCambiarParte)
        Me.XtraTabPageParte.Name = "XtraTabPageParte"
        Me.XtraTabPageParte.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageParte.Size = New System.Drawing.Size(636, 225)
        Me.XtraTabPageParte.Text = "Parte"
        '
        'ChParteCompleto
        '
        Me.ChParteCompleto.Location = New System.Drawing.Point(25, 189)
        Me.ChParteCompleto.Name = "ChParteCompleto"
        Me.ChParteCompleto.Properties.Caption = "Ver todos los artículos del parte"
        Me.ChParteCompleto.Size = New System.Drawing.Size(199, 20)
        Me.ChParteCompleto.TabIndex = 6
        '
        'LEstadoArticulo
        '
        Me.LEstadoArticulo.AutoSize = True
        Me.LEstadoArticulo.BackColor = System.Drawing.Color.Silver
        Me.LEstadoArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEstadoArticulo.Location = New System.Drawing.Point(291, 13)
        Me.LEstadoArticulo.Name = "LEstadoArticulo"
        Me.LEstadoArticulo.Size = New System.Drawing.Size(58, 17)
        Me.LEstadoArticulo.TabIndex = 29
        Me.LEstadoArticulo.Text = "Estado"
        Me.LEstadoArticulo.Visible = False
        '
        'PictF5
        '
        Me.PictF5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF5.Image = CType(resources.GetObject("PictF5.Image"), System.Drawing.Image)
        Me.PictF5.Location = New System.Drawing.Point(4, 8)
        Me.PictF5.Name = "PictF5"
        Me.PictF5.Size = New System.Drawing.Size(24, 24)
        Me.PictF5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF5.TabIndex = 24
        Me.PictF5.TabStop = False
        '
        'TimerArticulo
        '
        Me.TimerArticulo.Interval = 700
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 121)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelCentral)
        Me.SplitContainerControl1.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainerControl1.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1008, 299)
        Me.SplitContainerControl1.SplitterPosition = 348
        Me.SplitContainerControl1.TabIndex = 62
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitCVisor
        '
        Me.SplitCVisor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitCVisor.IsSplitterFixed = True
        Me.SplitCVisor.Location = New System.Drawing.Point(0, 420)
        Me.SplitCVisor.Name = "SplitCVisor"
        '
        'SplitCVisor.Panel1
        '
        Me.SplitCVisor.Panel1.Controls.Add(Me.Visor1)
        Me.SplitCVisor.Panel1.Text = "Panel1"
        '
        'SplitCVisor.Panel2
        '
        Me.SplitCVisor.Panel2.Appearance.BackColor = System.Drawing.Color.Gray
        Me.SplitCVisor.Panel2.Appearance.Options.UseBackColor = True
        Me.SplitCVisor.Panel2.Controls.Add(Me.BFinRecepcion)
        Me.SplitCVisor.Panel2.Controls.Add(Me.CoClasificacion)
        Me.SplitCVisor.Panel2.Controls.Add(Me.LClasificacion)
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfoCom)
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfoKj)
        Me.SplitCVisor.Panel2.Controls.Add(Me.BGrabar)
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfo)
        Me.SplitCVisor.Panel2.Text = "Panel2"
        Me.SplitCVisor.Size = New System.Drawing.Size(1008, 272)
        Me.SplitCVisor.SplitterPosition = 856
        Me.SplitCVisor.TabIndex = 98
        Me.SplitCVisor.Text = "SplitContainerControl2"
        '
        'Visor1
        '
        Me.Visor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Visor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Visor1.Location = New System.Drawing.Point(0, 0)
        Me.Visor1.Logistica = Nothing
        Me.Visor1.MinimumSize = New System.Drawing.Size(849, 272)
        Me.Visor1.Name = "Visor1"
        Me.Visor1.NumeroCajas = 1
        Me.Visor1.PesoBrutoVisor = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Visor1.PesoManual = False
        Me.Visor1.Size = New System.Drawing.Size(856, 272)
        Me.Visor1.TabIndex = 61
        Me.Visor1.TipoCaja = ""
        Me.Visor1.TipoPalet = ""
        '
        'BFinRecepcion
        '
        Me.BFinRecepcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFinRecepcion.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BFinRecepcion.Appearance.Options.UseFont = True
        Me.BFinRecepcion.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BFinRecepcion.Location = New System.Drawing.Point(2, 222)
        Me.BFinRecepcion.Name = "BFinRecepcion"
        Me.BFinRecepcion.Size = New System.Drawing.Size(138, 47)
        Me.BFinRecepcion.TabIndex = 99
        Me.BFinRecepcion.Text = "FIN RECEPCION"
        Me.BFinRecepcion.Visible = False
        '
        'LInfoCom
        '
        Me.LInfoCom.Location = New System.Drawing.Point(66, 156)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(12, 13)
        Me.LInfoCom.TabIndex = 98
        Me.LInfoCom.Text = "..."
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BGrabar.Appearance.Options.UseFont = True
        Me.BGrabar.ImageOptions.Image = CType(resources.GetObject("BGrabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BGrabar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.BGrabar.Location = New System.Drawing.Point(2, 43)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(138, 113)
        Me.BGrabar.TabIndex = 33
        Me.BGrabar.Text = "(F9) GRABAR"
        '
        'WS_StrDatos1
        '
        Me.WS_StrDatos1.Credentials = Nothing
        Me.WS_StrDatos1.Url = "http://datos.example/ws/ws_strDatos.asmx"
        Me.WS_StrDatos1.UseDefaultCredentials = False
        '
        'FOpPesaje
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.PanelTop2)
        Me.Controls.Add(Me.PanelTop1)
        Me.Controls.Add(Me.SplitCVisor)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PanelInf)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FOpPesaje"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operaciones de pesaje"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrIdOrigen.ResumeLayout(False)
        Me.GrIdOrigen.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrTrazabilidadAnimal.ResumeLayout(False)
        Me.GrTrazabilidadAnimal.PerformLayout()
        Me.GrReagrupacion.ResumeLayout(False)
        Me.GrEtiTotales.ResumeLayout(False)
        Me.GrEtiTotales.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelTop1.ResumeLayout(False)
        Me.PanelTop1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTop2.ResumeLayout(False)
        Me.PanelTop2.PerformLayout()
        Me.PanelAgrupaciones.ResumeLayout(False)
        Me.PanelAgrupaciones.PerformLayout()
        CType(Me.PanelAgrupacionCajas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAgrupacionCajas.ResumeLayout(False)
        Me.PanelAgrupacionCajas.PerformLayout()
        CType(Me.PanelPalet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPalet.ResumeLayout(False)
        Me.PanelPalet.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabEtiqueta.ResumeLayout(False)
        Me.TabEtiqueta.PerformLayout()
        Me.TabAgrupaciones.ResumeLayout(False)
        Me.TabCrotales.ResumeLayout(False)
        CType(Me.ChMantenerTipoCaja.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInf.ResumeLayout(False)
        Me.PanelInf.PerformLayout()
        Me.PanelCentral.ResumeLayout(False)
        Me.PanelCentral.PerformLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageArticulo.ResumeLayout(False)
        CType(Me.PanelGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGrupos.ResumeLayout(False)
        CType(Me.LayoutTipos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlTiposGroupRoot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageResumen.ResumeLayout(False)
        CType(Me.PanelResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelResumen.ResumeLayout(False)
        Me.PanelResumen.PerformLayout()
        CType(Me.ChResumenFiltroPuesto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChResumenMarca.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChResumenSSCCCaja.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChResumenSSCCPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChResumenLote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChResumenArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageDetalle.ResumeLayout(False)
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraTabPageDespiece.ResumeLayout(False)
        Me.XtraTabPageDespiece.PerformLayout()
        CType(Me.ChDeclararEnSGI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageVariables.ResumeLayout(False)
        Me.XtraTabPageVariables.PerformLayout()
        Me.XtraTabPageTrazabilidad.ResumeLayout(False)
        Me.XtraTabPageProcesados.ResumeLayout(False)
        Me.XtraTabPageProcesados.PerformLayout()
        Me.XtraTabPageTactil.ResumeLayout(False)
        Me.FlowLayoutPanelTactil.ResumeLayout(False)
        Me.XtraTabPageParte.ResumeLayout(False)
        Me.XtraTabPageParte.PerformLayout()
        CType(Me.ChParteCompleto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
