Partial Class FAlbVEditar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAlbVEditar))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Rellenar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Envases = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Opciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.EnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PermitirNuevasLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermitirCambiarClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermitirCambiarConceptoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermitirCambiarTipoDeIvaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermitirCambiarDtoLineaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermitirCambiarLoteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerDetalleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReordenarLíneasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReordenarPorCodigoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReordenarPorConceptoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NumeroDtosLinMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditarRegistrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistroCabeceraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistroLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistroResumenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncidenciasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirAlbaranMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirPesadasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirEtiDireccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfiguraciónDeImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Expediciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.PesajeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LectorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpeIDMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpMercanciaColgadaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ObtenerEtiDireccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TSL_Riesgo = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_GrabarDejandoAbierto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Info = New System.Windows.Forms.ToolStripLabel()
        Me.GrCabecera = New System.Windows.Forms.GroupBox()
        Me.GrExpedicion = New System.Windows.Forms.GroupBox()
        Me.BExpMercanciaColgada = New System.Windows.Forms.Button()
        Me.BEtiDireccion = New System.Windows.Forms.Button()
        Me.BExpedicionId = New System.Windows.Forms.Button()
        Me.BExpedicionLector = New System.Windows.Forms.Button()
        Me.BExpedicionPesaje = New System.Windows.Forms.Button()
        Me.FrTotales = New System.Windows.Forms.GroupBox()
        Me.LTotalKg = New System.Windows.Forms.Label()
        Me.LLTotalKg = New System.Windows.Forms.Label()
        Me.LImpRE = New System.Windows.Forms.Label()
        Me.BTotal = New System.Windows.Forms.Button()
        Me.LImpIva = New System.Windows.Forms.Label()
        Me.L_L_29 = New System.Windows.Forms.Label()
        Me.LImpTotal = New System.Windows.Forms.Label()
        Me.LImpBase = New System.Windows.Forms.Label()
        Me.L_L_26 = New System.Windows.Forms.Label()
        Me.LImpDesc = New System.Windows.Forms.Label()
        Me.L_L_25 = New System.Windows.Forms.Label()
        Me.LImpBruto = New System.Windows.Forms.Label()
        Me.L_L_24 = New System.Windows.Forms.Label()
        Me.FrTipicos = New System.Windows.Forms.GroupBox()
        Me.LArticulos = New System.Windows.Forms.ListBox()
        Me.ChVerPrecios = New System.Windows.Forms.CheckBox()
        Me.GrDepartamento = New System.Windows.Forms.GroupBox()
        Me.BTerceroInterno = New System.Windows.Forms.Button()
        Me.BCentroCoste = New System.Windows.Forms.Button()
        Me.TCentroCoste = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TTerceroInterno = New System.Windows.Forms.TextBox()
        Me.LTerceroInterno = New System.Windows.Forms.Label()
        Me.GrTercero = New System.Windows.Forms.GroupBox()
        Me.ImBloqueo = New System.Windows.Forms.PictureBox()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.L_L_9 = New System.Windows.Forms.Label()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.LLTercero = New System.Windows.Forms.Label()
        Me.GrFechas = New System.Windows.Forms.GroupBox()
        Me.LFechaConformacion = New System.Windows.Forms.Label()
        Me.LFechaCierre = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.L_L_0 = New System.Windows.Forms.Label()
        Me.GrDocumento = New System.Windows.Forms.GroupBox()
        Me.LCodPedidoOri = New System.Windows.Forms.Label()
        Me.CoTipoExpedicion = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LFacturado = New System.Windows.Forms.Label()
        Me.TDelegacion = New System.Windows.Forms.TextBox()
        Me.BEstado = New System.Windows.Forms.Button()
        Me.CoPrioridad = New System.Windows.Forms.ComboBox()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LCodDia = New System.Windows.Forms.Label()
        Me.TRefTercero = New System.Windows.Forms.TextBox()
        Me.L_L_20 = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.LNumero = New System.Windows.Forms.Label()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.LCodPedido = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabCabecera = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TPreparacionPrev = New System.Windows.Forms.TextBox()
        Me.BPreparacionPrev = New System.Windows.Forms.Button()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TCierrePrev = New System.Windows.Forms.TextBox()
        Me.BCierrePrev = New System.Windows.Forms.Button()
        Me.GrAcceso = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TIdAcceso = New System.Windows.Forms.TextBox()
        Me.BIdAcceso = New System.Windows.Forms.Button()
        Me.GrAlmacen = New System.Windows.Forms.GroupBox()
        Me.SL_Almacen = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LAlmacen = New System.Windows.Forms.Label()
        Me.GrMarca = New System.Windows.Forms.GroupBox()
        Me.CoTipoMarca = New System.Windows.Forms.ComboBox()
        Me.LTipoMarca = New System.Windows.Forms.Label()
        Me.ChMarca = New System.Windows.Forms.CheckBox()
        Me.GrTrazabilidad = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.BLote = New System.Windows.Forms.Button()
        Me.GrOtrosDatos = New System.Windows.Forms.GroupBox()
        Me.ChControlEnvases = New System.Windows.Forms.CheckBox()
        Me.CoTipoAlb = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.LImportePuntoVerde = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TRefArreglo = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TRestitucion = New System.Windows.Forms.TextBox()
        Me.ChRestitucion = New System.Windows.Forms.CheckBox()
        Me.LRectificativo = New System.Windows.Forms.Label()
        Me.ChRectificativo = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TPack = New System.Windows.Forms.TextBox()
        Me.BPack = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TAduana = New System.Windows.Forms.TextBox()
        Me.BAduana = New System.Windows.Forms.Button()
        Me.GrComercial = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TVehiculo = New System.Windows.Forms.TextBox()
        Me.BVehiculo = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TComercialInterno = New System.Windows.Forms.TextBox()
        Me.BComercialInterno = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TAgente3 = New System.Windows.Forms.TextBox()
        Me.BAgente3 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TAgente2 = New System.Windows.Forms.TextBox()
        Me.BAgente2 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TRepartidor = New System.Windows.Forms.TextBox()
        Me.BRepartidor = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TRuta = New System.Windows.Forms.TextBox()
        Me.BRuta = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TAgente = New System.Windows.Forms.TextBox()
        Me.BAgente = New System.Windows.Forms.Button()
        Me.GrCondiciones = New System.Windows.Forms.GroupBox()
        Me.ChNoFacturable = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TPDescuento = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TPDtoComercial = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TPDtoEspecial = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TPDtoPromocion = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TPDtoProntoPago = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LRegIva = New System.Windows.Forms.Label()
        Me.CoTipoOperacionVenta = New System.Windows.Forms.ComboBox()
        Me.LTransportista = New System.Windows.Forms.Label()
        Me.BTransporte = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.BTarifa = New System.Windows.Forms.Button()
        Me.L_L_18 = New System.Windows.Forms.Label()
        Me.L_L_22 = New System.Windows.Forms.Label()
        Me.LCambio_0 = New System.Windows.Forms.Label()
        Me.LCambio_1 = New System.Windows.Forms.Label()
        Me.L_L_16 = New System.Windows.Forms.Label()
        Me.CoDivisa = New System.Windows.Forms.ComboBox()
        Me.L_L_21 = New System.Windows.Forms.Label()
        Me.TTransporte = New System.Windows.Forms.TextBox()
        Me.L_L_14 = New System.Windows.Forms.Label()
        Me.TFPago = New System.Windows.Forms.TextBox()
        Me.BCondiciones = New System.Windows.Forms.Button()
        Me.TCondiciones = New System.Windows.Forms.TextBox()
        Me.TDiaPago = New System.Windows.Forms.TextBox()
        Me.BFPago = New System.Windows.Forms.Button()
        Me.TabLineas = New System.Windows.Forms.TabPage()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.BLineas = New System.Windows.Forms.Button()
        Me.CoCodigo = New System.Windows.Forms.ComboBox()
        Me.StrGrLineas = New StrControles.StrGrid()
        Me.GridDetalleLinea = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Detalle2RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Detalle2CopiarLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CambiarLinea = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ModificarPesadasLinea = New System.Windows.Forms.ToolStripButton()
        Me.BFiltrar = New System.Windows.Forms.Button()
        Me.TabResumen = New System.Windows.Forms.TabPage()
        Me.GridResumen = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.TSB_ResumenRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ResumenCopiarLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.LTotalUds = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.LTotalKgs = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LImpReEur = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.LImpIvaEur = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LImpTotalEur = New System.Windows.Forms.Label()
        Me.LImpBaseEur = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.LImpDescEur = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LImpBrutoEur = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabDetalle = New System.Windows.Forms.TabPage()
        Me.GridDetalle = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Detalle1RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Detalle1Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerSegunPacking = New System.Windows.Forms.ToolStripButton()
        Me.TabObservacion = New System.Windows.Forms.TabPage()
        Me.SplitObs1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LObsPedido = New DevExpress.XtraEditors.LabelControl()
        Me.SplitObs2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TObsExpedicion = New System.Windows.Forms.TextBox()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LObsExpedicion = New DevExpress.XtraEditors.LabelControl()
        Me.TObsInternas = New System.Windows.Forms.TextBox()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TabCalidad = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.THigieneCamion = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TTempCamion = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TTempExp = New System.Windows.Forms.TextBox()
        Me.TabPagePedidoOriginal = New System.Windows.Forms.TabPage()
        Me.GridLineasOri = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.RaPedidoOriginalDetallado = New DevExpress.XtraEditors.RadioGroup()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LFacturaEvdebex = New System.Windows.Forms.Label()
        Me.LFactura = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LAnulacionMotivo = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LAnulacionFecha = New System.Windows.Forms.Label()
        Me.LAnulacionUsuario = New System.Windows.Forms.Label()
        Me.LMotivoModificacion = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ChExportado = New System.Windows.Forms.CheckBox()
        Me.LFechaModificacion = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LModificadoPor = New System.Windows.Forms.Label()
        Me.LExportacionFecha = New System.Windows.Forms.Label()
        Me.LExportacionUsuario = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LExpedicionFecha = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LExpedicionUsuario = New System.Windows.Forms.Label()
        Me.ChConformado = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LConformacionFecha = New System.Windows.Forms.Label()
        Me.LConformacionUsuario = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LFechaCrea = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LUsuario = New System.Windows.Forms.Label()
        Me.GrDireccion = New System.Windows.Forms.GroupBox()
        Me.LDireccion = New System.Windows.Forms.Label()
        Me.MenuPrecios = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MostrarTarifaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarUltimosPreciosDelClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarUltimosPreciostodosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.AplicarPrecioDeTarifaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.GrCabecera.SuspendLayout()
        Me.GrExpedicion.SuspendLayout()
        Me.FrTotales.SuspendLayout()
        Me.FrTipicos.SuspendLayout()
        Me.GrDepartamento.SuspendLayout()
        Me.GrTercero.SuspendLayout()
        CType(Me.ImBloqueo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFechas.SuspendLayout()
        Me.GrDocumento.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabCabecera.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GrAcceso.SuspendLayout()
        Me.GrAlmacen.SuspendLayout()
        CType(Me.SL_Almacen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrMarca.SuspendLayout()
        Me.GrTrazabilidad.SuspendLayout()
        Me.GrOtrosDatos.SuspendLayout()
        Me.GrComercial.SuspendLayout()
        Me.GrCondiciones.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabLineas.SuspendLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.GridDetalleLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        Me.TabResumen.SuspendLayout()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabDetalle.SuspendLayout()
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.TabObservacion.SuspendLayout()
        CType(Me.SplitObs1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitObs1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitObs1.Panel1.SuspendLayout()
        CType(Me.SplitObs1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitObs1.Panel2.SuspendLayout()
        Me.SplitObs1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SplitObs2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitObs2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitObs2.Panel1.SuspendLayout()
        CType(Me.SplitObs2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitObs2.Panel2.SuspendLayout()
        Me.SplitObs2.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.TabCalidad.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPagePedidoOriginal.SuspendLayout()
        CType(Me.GridLineasOri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.RaPedidoOriginalDetallado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLog.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrDireccion.SuspendLayout()
        Me.MenuPrecios.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Rellenar, Me.ToolStripSeparator8, Me.TSB_Envases, Me.TSB_Opciones, Me.ToolStripSeparator7, Me.TSB_Imprimir, Me.ToolStripSeparator6, Me.TSB_Expediciones, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.TSL_Riesgo, Me.ToolStripSeparator5, Me.TSB_Cancelar, Me.TSB_GrabarDejandoAbierto, Me.ToolStripSeparator22, Me.TSB_Grabar, Me.TSB_Cerrar, Me.ToolStripSeparator12, Me.TSL_Info})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Rellenar
        '
        Me.TSB_Rellenar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Rellenar.Image = My.Resources.Resources.Refresh_16x16
        Me.TSB_Rellenar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rellenar.Name = "TSB_Rellenar"
        Me.TSB_Rellenar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Rellenar.Text = "(F5) Refrescar datos"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Envases
        '
        Me.TSB_Envases.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Envases.Image = CType(resources.GetObject("TSB_Envases.Image"), System.Drawing.Image)
        Me.TSB_Envases.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Envases.Name = "TSB_Envases"
        Me.TSB_Envases.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Envases.Text = "Envases"
        Me.TSB_Envases.Visible = False
        '
        'TSB_Opciones
        '
        Me.TSB_Opciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnvasesMenuItem, Me.ToolStripSeparator2, Me.PermitirNuevasLineasMenuItem, Me.PermitirCambiarClienteMenuItem, Me.PermitirCambiarConceptoMenuItem, Me.PermitirCambiarTipoDeIvaMenuItem, Me.PermitirCambiarDtoLineaMenuItem, Me.PermitirCambiarLoteMenuItem, Me.ToolStripSeparator10, Me.VerDetalleMenuItem, Me.ToolStripSeparator4, Me.ReordenarLíneasToolStripMenuItem, Me.ToolStripSeparator11, Me.ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem, Me.NumeroDtosLinMenuItem, Me.ToolStripSeparator13, Me.EditarRegistrosMenuItem})
        Me.TSB_Opciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Opciones.Name = "TSB_Opciones"
        Me.TSB_Opciones.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Opciones.Text = "Opciones"
        '
        'EnvasesMenuItem
        '
        Me.EnvasesMenuItem.Image = CType(resources.GetObject("EnvasesMenuItem.Image"), System.Drawing.Image)
        Me.EnvasesMenuItem.Name = "EnvasesMenuItem"
        Me.EnvasesMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.EnvasesMenuItem.Text = "Envases"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(326, 6)
        '
        'PermitirNuevasLineasMenuItem
        '
        Me.PermitirNuevasLineasMenuItem.CheckOnClick = True
        Me.PermitirNuevasLineasMenuItem.Name = "PermitirNuevasLineasMenuItem"
        Me.PermitirNuevasLineasMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.PermitirNuevasLineasMenuItem.Text = "Permitir grabar nuevas líneas y editar artículos"
        Me.PermitirNuevasLineasMenuItem.Visible = False
        '
        'PermitirCambiarClienteMenuItem
        '
        Me.PermitirCambiarClienteMenuItem.Name = "PermitirCambiarClienteMenuItem"
        Me.PermitirCambiarClienteMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.PermitirCambiarClienteMenuItem.Text = "Permitir cambiar cliente"
        '
        'PermitirCambiarConceptoMenuItem
        '
        Me.PermitirCambiarConceptoMenuItem.CheckOnClick = True
        Me.PermitirCambiarConceptoMenuItem.Name = "PermitirCambiarConceptoMenuItem"
        Me.PermitirCambiarConceptoMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.PermitirCambiarConceptoMenuItem.Text = "Permitir cambiar concepto en las líneas"
        '
        'PermitirCambiarTipoDeIvaMenuItem
        '
        Me.PermitirCambiarTipoDeIvaMenuItem.CheckOnClick = True
        Me.PermitirCambiarTipoDeIvaMenuItem.Name = "PermitirCambiarTipoDeIvaMenuItem"
        Me.PermitirCambiarTipoDeIvaMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.PermitirCambiarTipoDeIvaMenuItem.Text = "Permitir cambiar tipo de iva"
        '
        'PermitirCambiarDtoLineaMenuItem
        '
        Me.PermitirCambiarDtoLineaMenuItem.CheckOnClick = True
        Me.PermitirCambiarDtoLineaMenuItem.Name = "PermitirCambiarDtoLineaMenuItem"
        Me.PermitirCambiarDtoLineaMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.PermitirCambiarDtoLineaMenuItem.Text = "Permitir cambiar descuento en líneas"
        '
        'PermitirCambiarLoteMenuItem
        '
        Me.PermitirCambiarLoteMenuItem.CheckOnClick = True
        Me.PermitirCambiarLoteMenuItem.Name = "PermitirCambiarLoteMenuItem"
        Me.PermitirCambiarLoteMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.PermitirCambiarLoteMenuItem.Text = "Permitir cambiar lote"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(326, 6)
        '
        'VerDetalleMenuItem
        '
        Me.VerDetalleMenuItem.CheckOnClick = True
        Me.VerDetalleMenuItem.Name = "VerDetalleMenuItem"
        Me.VerDetalleMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.VerDetalleMenuItem.Text = "Ver detalle de cada línea"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(326, 6)
        '
        'ReordenarLíneasToolStripMenuItem
        '
        Me.ReordenarLíneasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReordenarPorCodigoMenuItem, Me.ReordenarPorConceptoMenuItem})
        Me.ReordenarLíneasToolStripMenuItem.Name = "ReordenarLíneasToolStripMenuItem"
        Me.ReordenarLíneasToolStripMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.ReordenarLíneasToolStripMenuItem.Text = "Reordenar líneas"
        '
        'ReordenarPorCodigoMenuItem
        '
        Me.ReordenarPorCodigoMenuItem.Name = "ReordenarPorCodigoMenuItem"
        Me.ReordenarPorCodigoMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ReordenarPorCodigoMenuItem.Text = "Por código de artículo"
        '
        'ReordenarPorConceptoMenuItem
        '
        Me.ReordenarPorConceptoMenuItem.Name = "ReordenarPorConceptoMenuItem"
        Me.ReordenarPorConceptoMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ReordenarPorConceptoMenuItem.Text = "Por concepto"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(326, 6)
        '
        'ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem
        '
        Me.ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem.Name = "ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem"
        Me.ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem.Text = "Reemplazar datos de cabecera por los del cliente"
        '
        'NumeroDtosLinMenuItem
        '
        Me.NumeroDtosLinMenuItem.Name = "NumeroDtosLinMenuItem"
        Me.NumeroDtosLinMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.NumeroDtosLinMenuItem.Text = "Número de descuentos en líneas: 1"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(326, 6)
        '
        'EditarRegistrosMenuItem
        '
        Me.EditarRegistrosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarRegistroCabeceraMenuItem, Me.EditarRegistroLineasMenuItem, Me.EditarRegistroResumenMenuItem, Me.IncidenciasMenuItem})
        Me.EditarRegistrosMenuItem.Name = "EditarRegistrosMenuItem"
        Me.EditarRegistrosMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.EditarRegistrosMenuItem.Text = "Editar registros"
        '
        'EditarRegistroCabeceraMenuItem
        '
        Me.EditarRegistroCabeceraMenuItem.Name = "EditarRegistroCabeceraMenuItem"
        Me.EditarRegistroCabeceraMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EditarRegistroCabeceraMenuItem.Text = "Cabecera"
        '
        'EditarRegistroLineasMenuItem
        '
        Me.EditarRegistroLineasMenuItem.Name = "EditarRegistroLineasMenuItem"
        Me.EditarRegistroLineasMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EditarRegistroLineasMenuItem.Text = "Líneas"
        '
        'EditarRegistroResumenMenuItem
        '
        Me.EditarRegistroResumenMenuItem.Name = "EditarRegistroResumenMenuItem"
        Me.EditarRegistroResumenMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EditarRegistroResumenMenuItem.Text = "Resumen"
        '
        'IncidenciasMenuItem
        '
        Me.IncidenciasMenuItem.Name = "IncidenciasMenuItem"
        Me.IncidenciasMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.IncidenciasMenuItem.Text = "Incidencias"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirPedidoMenuItem, Me.ImprimirAlbaranMenuItem, Me.ImprimirPesadasMenuItem, Me.ToolStripSeparator21, Me.ImprimirEtiDireccionMenuItem, Me.ToolStripSeparator1, Me.ConfiguraciónDeImpresoraToolStripMenuItem})
        Me.TSB_Imprimir.Image = My.Resources.Resources.Print_16x16
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(32, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ImprimirPedidoMenuItem
        '
        Me.ImprimirPedidoMenuItem.Name = "ImprimirPedidoMenuItem"
        Me.ImprimirPedidoMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ImprimirPedidoMenuItem.Text = "Imprimir pedido"
        '
        'ImprimirAlbaranMenuItem
        '
        Me.ImprimirAlbaranMenuItem.Name = "ImprimirAlbaranMenuItem"
        Me.ImprimirAlbaranMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ImprimirAlbaranMenuItem.Text = "Imprimir albarán"
        '
        'ImprimirPesadasMenuItem
        '
        Me.ImprimirPesadasMenuItem.Name = "ImprimirPesadasMenuItem"
        Me.ImprimirPesadasMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ImprimirPesadasMenuItem.Text = "Imprimir lista de pesadas"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(231, 6)
        '
        'ImprimirEtiDireccionMenuItem
        '
        Me.ImprimirEtiDireccionMenuItem.Name = "ImprimirEtiDireccionMenuItem"
        Me.ImprimirEtiDireccionMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ImprimirEtiDireccionMenuItem.Text = "Imprimir etiqueta de dirección"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(231, 6)
        '
        'ConfiguraciónDeImpresoraToolStripMenuItem
        '
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Name = "ConfiguraciónDeImpresoraToolStripMenuItem"
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Text = "Configuración de impresora"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Expediciones
        '
        Me.TSB_Expediciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Expediciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PesajeMenuItem, Me.LectorMenuItem, Me.ExpeIDMenuItem, Me.ExpMercanciaColgadaMenuItem, Me.ToolStripSeparator20, Me.ObtenerEtiDireccionMenuItem})
        Me.TSB_Expediciones.Image = CType(resources.GetObject("TSB_Expediciones.Image"), System.Drawing.Image)
        Me.TSB_Expediciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Expediciones.Name = "TSB_Expediciones"
        Me.TSB_Expediciones.Size = New System.Drawing.Size(81, 22)
        Me.TSB_Expediciones.Text = "Expedición"
        '
        'PesajeMenuItem
        '
        Me.PesajeMenuItem.Image = CType(resources.GetObject("PesajeMenuItem.Image"), System.Drawing.Image)
        Me.PesajeMenuItem.Name = "PesajeMenuItem"
        Me.PesajeMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.PesajeMenuItem.Text = "(F5) Pesaje"
        '
        'LectorMenuItem
        '
        Me.LectorMenuItem.Image = My.Resources.Resources.BarCodeHS
        Me.LectorMenuItem.Name = "LectorMenuItem"
        Me.LectorMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.LectorMenuItem.Text = "(F6) Mediante lector"
        '
        'ExpeIDMenuItem
        '
        Me.ExpeIDMenuItem.Image = My.Resources.Resources.HtmlBalanceBracesHS
        Me.ExpeIDMenuItem.Name = "ExpeIDMenuItem"
        Me.ExpeIDMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ExpeIDMenuItem.Text = "(F7) Mediante ID"
        '
        'ExpMercanciaColgadaMenuItem
        '
        Me.ExpMercanciaColgadaMenuItem.Image = My.Resources.Resources.Gancho_16
        Me.ExpMercanciaColgadaMenuItem.Name = "ExpMercanciaColgadaMenuItem"
        Me.ExpMercanciaColgadaMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ExpMercanciaColgadaMenuItem.Text = "(F8) Mercancía colgada"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(228, 6)
        '
        'ObtenerEtiDireccionMenuItem
        '
        Me.ObtenerEtiDireccionMenuItem.Name = "ObtenerEtiDireccionMenuItem"
        Me.ObtenerEtiDireccionMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ObtenerEtiDireccionMenuItem.Text = "Obtener etiqueta de dirección"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(46, 22)
        Me.ToolStripLabel1.Text = "Crédito"
        '
        'TSL_Riesgo
        '
        Me.TSL_Riesgo.Name = "TSL_Riesgo"
        Me.TSL_Riesgo.Size = New System.Drawing.Size(10, 22)
        Me.TSL_Riesgo.Text = "."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'TSB_GrabarDejandoAbierto
        '
        Me.TSB_GrabarDejandoAbierto.Image = My.Resources.Resources.saveHS
        Me.TSB_GrabarDejandoAbierto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GrabarDejandoAbierto.Name = "TSB_GrabarDejandoAbierto"
        Me.TSB_GrabarDejandoAbierto.Size = New System.Drawing.Size(203, 22)
        Me.TSB_GrabarDejandoAbierto.Text = "Grabar, dejando abierto el pedido"
        Me.TSB_GrabarDejandoAbierto.Visible = False
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Resources.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(127, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar y cerrar"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Close_16x16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        Me.TSB_Cerrar.Visible = False
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Info
        '
        Me.TSL_Info.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(10, 22)
        Me.TSL_Info.Text = "."
        '
        'GrCabecera
        '
        Me.GrCabecera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCabecera.Controls.Add(Me.GrExpedicion)
        Me.GrCabecera.Controls.Add(Me.FrTotales)
        Me.GrCabecera.Controls.Add(Me.FrTipicos)
        Me.GrCabecera.Controls.Add(Me.GrDepartamento)
        Me.GrCabecera.Controls.Add(Me.GrTercero)
        Me.GrCabecera.Controls.Add(Me.GrFechas)
        Me.GrCabecera.Controls.Add(Me.GrDocumento)
        Me.GrCabecera.Location = New System.Drawing.Point(5, 28)
        Me.GrCabecera.Name = "GrCabecera"
        Me.GrCabecera.Size = New System.Drawing.Size(1005, 187)
        Me.GrCabecera.TabIndex = 2
        Me.GrCabecera.TabStop = False
        Me.GrCabecera.Text = "Datos de cabecera"
        '
        'GrExpedicion
        '
        Me.GrExpedicion.Controls.Add(Me.BExpMercanciaColgada)
        Me.GrExpedicion.Controls.Add(Me.BEtiDireccion)
        Me.GrExpedicion.Controls.Add(Me.BExpedicionId)
        Me.GrExpedicion.Controls.Add(Me.BExpedicionLector)
        Me.GrExpedicion.Controls.Add(Me.BExpedicionPesaje)
        Me.GrExpedicion.Location = New System.Drawing.Point(778, 20)
        Me.GrExpedicion.Name = "GrExpedicion"
        Me.GrExpedicion.Size = New System.Drawing.Size(147, 161)
        Me.GrExpedicion.TabIndex = 18
        Me.GrExpedicion.TabStop = False
        Me.GrExpedicion.Text = "Expedición"
        Me.GrExpedicion.Visible = False
        '
        'BExpMercanciaColgada
        '
        Me.BExpMercanciaColgada.BackColor = System.Drawing.SystemColors.Control
        Me.BExpMercanciaColgada.Cursor = System.Windows.Forms.Cursors.Default
        Me.BExpMercanciaColgada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BExpMercanciaColgada.Image = My.Resources.Resources.Gancho_16
        Me.BExpMercanciaColgada.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExpMercanciaColgada.Location = New System.Drawing.Point(6, 101)
        Me.BExpMercanciaColgada.Name = "BExpMercanciaColgada"
        Me.BExpMercanciaColgada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BExpMercanciaColgada.Size = New System.Drawing.Size(135, 29)
        Me.BExpMercanciaColgada.TabIndex = 20
        Me.BExpMercanciaColgada.TabStop = False
        Me.BExpMercanciaColgada.Text = "(F8) Merc. colgada"
        Me.BExpMercanciaColgada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BExpMercanciaColgada, "Usar esta opción para expedir mercancía que estando etiquetada, se vende parcialme" &
        "nte")
        Me.BExpMercanciaColgada.UseVisualStyleBackColor = False
        '
        'BEtiDireccion
        '
        Me.BEtiDireccion.BackColor = System.Drawing.SystemColors.Control
        Me.BEtiDireccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEtiDireccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEtiDireccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEtiDireccion.Location = New System.Drawing.Point(6, 130)
        Me.BEtiDireccion.Name = "BEtiDireccion"
        Me.BEtiDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEtiDireccion.Size = New System.Drawing.Size(135, 29)
        Me.BEtiDireccion.TabIndex = 19
        Me.BEtiDireccion.TabStop = False
        Me.BEtiDireccion.Text = "Etiqueta de dirección"
        Me.BEtiDireccion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BEtiDireccion, "Usar esta opción para expedir mercancía que estando etiquetada, se vende parcialme" &
        "nte")
        Me.BEtiDireccion.UseVisualStyleBackColor = False
        '
        'BExpedicionId
        '
        Me.BExpedicionId.BackColor = System.Drawing.SystemColors.Control
        Me.BExpedicionId.Cursor = System.Windows.Forms.Cursors.Default
        Me.BExpedicionId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BExpedicionId.Image = My.Resources.Resources.HtmlBalanceBracesHS
        Me.BExpedicionId.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExpedicionId.Location = New System.Drawing.Point(6, 72)
        Me.BExpedicionId.Name = "BExpedicionId"
        Me.BExpedicionId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BExpedicionId.Size = New System.Drawing.Size(135, 29)
        Me.BExpedicionId.TabIndex = 18
        Me.BExpedicionId.TabStop = False
        Me.BExpedicionId.Text = "(F7) Mediante ID"
        Me.BExpedicionId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BExpedicionId, "Usar esta opción para expedir mercancía que estando etiquetada, se vende parcialme" &
        "nte")
        Me.BExpedicionId.UseVisualStyleBackColor = False
        '
        'BExpedicionLector
        '
        Me.BExpedicionLector.BackColor = System.Drawing.SystemColors.Control
        Me.BExpedicionLector.Cursor = System.Windows.Forms.Cursors.Default
        Me.BExpedicionLector.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BExpedicionLector.Image = My.Resources.Resources.BarCodeHS
        Me.BExpedicionLector.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExpedicionLector.Location = New System.Drawing.Point(6, 43)
        Me.BExpedicionLector.Name = "BExpedicionLector"
        Me.BExpedicionLector.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BExpedicionLector.Size = New System.Drawing.Size(135, 29)
        Me.BExpedicionLector.TabIndex = 17
        Me.BExpedicionLector.TabStop = False
        Me.BExpedicionLector.Text = "(F6) Mediante lector"
        Me.BExpedicionLector.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BExpedicionLector, "Usar esta opción para mercancía etiquetada que no necesita ser pesada de nuevo")
        Me.BExpedicionLector.UseVisualStyleBackColor = False
        '
        'BExpedicionPesaje
        '
        Me.BExpedicionPesaje.BackColor = System.Drawing.SystemColors.Control
        Me.BExpedicionPesaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.BExpedicionPesaje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BExpedicionPesaje.Image = CType(resources.GetObject("BExpedicionPesaje.Image"), System.Drawing.Image)
        Me.BExpedicionPesaje.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BExpedicionPesaje.Location = New System.Drawing.Point(6, 14)
        Me.BExpedicionPesaje.Name = "BExpedicionPesaje"
        Me.BExpedicionPesaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BExpedicionPesaje.Size = New System.Drawing.Size(135, 29)
        Me.BExpedicionPesaje.TabIndex = 16
        Me.BExpedicionPesaje.TabStop = False
        Me.BExpedicionPesaje.Text = "(F5) Mediante pesaje"
        Me.BExpedicionPesaje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BExpedicionPesaje, "Usar esta opción para expedir mercancía que no tiene etiqueta")
        Me.BExpedicionPesaje.UseVisualStyleBackColor = False
        '
        'FrTotales
        '
        Me.FrTotales.BackColor = System.Drawing.SystemColors.Control
        Me.FrTotales.Controls.Add(Me.LTotalKg)
        Me.FrTotales.Controls.Add(Me.LLTotalKg)
        Me.FrTotales.Controls.Add(Me.LImpRE)
        Me.FrTotales.Controls.Add(Me.BTotal)
        Me.FrTotales.Controls.Add(Me.LImpIva)
        Me.FrTotales.Controls.Add(Me.L_L_29)
        Me.FrTotales.Controls.Add(Me.LImpTotal)
        Me.FrTotales.Controls.Add(Me.LImpBase)
        Me.FrTotales.Controls.Add(Me.L_L_26)
        Me.FrTotales.Controls.Add(Me.LImpDesc)
        Me.FrTotales.Controls.Add(Me.L_L_25)
        Me.FrTotales.Controls.Add(Me.LImpBruto)
        Me.FrTotales.Controls.Add(Me.L_L_24)
        Me.FrTotales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTotales.Location = New System.Drawing.Point(624, 20)
        Me.FrTotales.Name = "FrTotales"
        Me.FrTotales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTotales.Size = New System.Drawing.Size(148, 161)
        Me.FrTotales.TabIndex = 7
        Me.FrTotales.TabStop = False
        Me.FrTotales.Text = "Totales"
        '
        'LTotalKg
        '
        Me.LTotalKg.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalKg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalKg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTotalKg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTotalKg.Location = New System.Drawing.Point(47, 18)
        Me.LTotalKg.Name = "LTotalKg"
        Me.LTotalKg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTotalKg.Size = New System.Drawing.Size(97, 21)
        Me.LTotalKg.TabIndex = 16
        Me.LTotalKg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LLTotalKg
        '
        Me.LLTotalKg.AutoSize = True
        Me.LLTotalKg.BackColor = System.Drawing.SystemColors.Control
        Me.LLTotalKg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTotalKg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLTotalKg.Location = New System.Drawing.Point(7, 22)
        Me.LLTotalKg.Name = "LLTotalKg"
        Me.LLTotalKg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTotalKg.Size = New System.Drawing.Size(20, 13)
        Me.LLTotalKg.TabIndex = 15
        Me.LLTotalKg.Text = "Kg"
        '
        'LImpRE
        '
        Me.LImpRE.BackColor = System.Drawing.SystemColors.Control
        Me.LImpRE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpRE.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpRE.Location = New System.Drawing.Point(101, 110)
        Me.LImpRE.Name = "LImpRE"
        Me.LImpRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpRE.Size = New System.Drawing.Size(43, 21)
        Me.LImpRE.TabIndex = 14
        Me.LImpRE.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LImpRE, "Recargo de equivalencia")
        '
        'BTotal
        '
        Me.BTotal.BackColor = System.Drawing.SystemColors.Control
        Me.BTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTotal.Location = New System.Drawing.Point(5, 131)
        Me.BTotal.Name = "BTotal"
        Me.BTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTotal.Size = New System.Drawing.Size(40, 21)
        Me.BTotal.TabIndex = 11
        Me.BTotal.Text = "Total"
        Me.BTotal.UseVisualStyleBackColor = False
        '
        'LImpIva
        '
        Me.LImpIva.BackColor = System.Drawing.SystemColors.Control
        Me.LImpIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpIva.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpIva.Location = New System.Drawing.Point(47, 110)
        Me.LImpIva.Name = "LImpIva"
        Me.LImpIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpIva.Size = New System.Drawing.Size(54, 21)
        Me.LImpIva.TabIndex = 10
        Me.LImpIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LImpIva, "Iva")
        '
        'L_L_29
        '
        Me.L_L_29.AutoSize = True
        Me.L_L_29.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_29.Location = New System.Drawing.Point(6, 114)
        Me.L_L_29.Name = "L_L_29"
        Me.L_L_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_29.Size = New System.Drawing.Size(36, 13)
        Me.L_L_29.TabIndex = 9
        Me.L_L_29.Text = "Iva/re"
        '
        'LImpTotal
        '
        Me.LImpTotal.BackColor = System.Drawing.SystemColors.Control
        Me.LImpTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpTotal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpTotal.Location = New System.Drawing.Point(47, 131)
        Me.LImpTotal.Name = "LImpTotal"
        Me.LImpTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpTotal.Size = New System.Drawing.Size(97, 21)
        Me.LImpTotal.TabIndex = 12
        Me.LImpTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LImpBase
        '
        Me.LImpBase.BackColor = System.Drawing.SystemColors.Control
        Me.LImpBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpBase.Location = New System.Drawing.Point(47, 89)
        Me.LImpBase.Name = "LImpBase"
        Me.LImpBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpBase.Size = New System.Drawing.Size(97, 21)
        Me.LImpBase.TabIndex = 6
        Me.LImpBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_26
        '
        Me.L_L_26.AutoSize = True
        Me.L_L_26.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_26.Location = New System.Drawing.Point(6, 93)
        Me.L_L_26.Name = "L_L_26"
        Me.L_L_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_26.Size = New System.Drawing.Size(31, 13)
        Me.L_L_26.TabIndex = 5
        Me.L_L_26.Text = "Base"
        '
        'LImpDesc
        '
        Me.LImpDesc.BackColor = System.Drawing.SystemColors.Control
        Me.LImpDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpDesc.Location = New System.Drawing.Point(47, 68)
        Me.LImpDesc.Name = "LImpDesc"
        Me.LImpDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpDesc.Size = New System.Drawing.Size(97, 21)
        Me.LImpDesc.TabIndex = 4
        Me.LImpDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_25
        '
        Me.L_L_25.AutoSize = True
        Me.L_L_25.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_25.Location = New System.Drawing.Point(6, 72)
        Me.L_L_25.Name = "L_L_25"
        Me.L_L_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_25.Size = New System.Drawing.Size(35, 13)
        Me.L_L_25.TabIndex = 2
        Me.L_L_25.Text = "Desc."
        '
        'LImpBruto
        '
        Me.LImpBruto.BackColor = System.Drawing.SystemColors.Control
        Me.LImpBruto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpBruto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpBruto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpBruto.Location = New System.Drawing.Point(47, 47)
        Me.LImpBruto.Name = "LImpBruto"
        Me.LImpBruto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpBruto.Size = New System.Drawing.Size(97, 21)
        Me.LImpBruto.TabIndex = 1
        Me.LImpBruto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_24
        '
        Me.L_L_24.AutoSize = True
        Me.L_L_24.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_24.Location = New System.Drawing.Point(6, 51)
        Me.L_L_24.Name = "L_L_24"
        Me.L_L_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_24.Size = New System.Drawing.Size(32, 13)
        Me.L_L_24.TabIndex = 0
        Me.L_L_24.Text = "Bruto"
        '
        'FrTipicos
        '
        Me.FrTipicos.BackColor = System.Drawing.SystemColors.Control
        Me.FrTipicos.Controls.Add(Me.LArticulos)
        Me.FrTipicos.Controls.Add(Me.ChVerPrecios)
        Me.FrTipicos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrTipicos.Location = New System.Drawing.Point(778, 18)
        Me.FrTipicos.Name = "FrTipicos"
        Me.FrTipicos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipicos.Size = New System.Drawing.Size(220, 163)
        Me.FrTipicos.TabIndex = 64
        Me.FrTipicos.TabStop = False
        Me.FrTipicos.Text = "&Artículos típicos del cliente"
        Me.FrTipicos.Visible = False
        '
        'LArticulos
        '
        Me.LArticulos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LArticulos.BackColor = System.Drawing.SystemColors.Window
        Me.LArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulos.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LArticulos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LArticulos.ItemHeight = 14
        Me.LArticulos.Location = New System.Drawing.Point(4, 28)
        Me.LArticulos.Name = "LArticulos"
        Me.LArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulos.Size = New System.Drawing.Size(212, 130)
        Me.LArticulos.TabIndex = 65
        '
        'ChVerPrecios
        '
        Me.ChVerPrecios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChVerPrecios.AutoSize = True
        Me.ChVerPrecios.BackColor = System.Drawing.SystemColors.Control
        Me.ChVerPrecios.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChVerPrecios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChVerPrecios.Location = New System.Drawing.Point(134, 13)
        Me.ChVerPrecios.Name = "ChVerPrecios"
        Me.ChVerPrecios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChVerPrecios.Size = New System.Drawing.Size(79, 17)
        Me.ChVerPrecios.TabIndex = 64
        Me.ChVerPrecios.TabStop = False
        Me.ChVerPrecios.Text = "&Ver precios"
        Me.ChVerPrecios.UseVisualStyleBackColor = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
