Namespace StrTrazabilidad
Partial Class FElementosLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarCompletoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirListaActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaListaActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.UlitmaSqlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirInformeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ElementoActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualEditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualBorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualListaProcesosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_MostrarIncidencias = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.DividorElementoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarPesoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerPaletMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelAnularMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelProvisionalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelDefinitivaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelCambiarArticuloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarUbicacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarFechaRec = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_CambiarFechaEntrada = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarFechaProd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_SelCambiarFechaOrigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarFechaDestino = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_SelCambiarMarca = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionCambiarOperarioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarSerie = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarSerieOrigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarSerieDestino = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarLote = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarLoteOrigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarLoteDestino = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarLote2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarLote2Origen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarLote2Destino = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarPrecio = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarPrecioCompra = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarPrecioTransf = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarPrecioOtrosCostes = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarPrecioVenta = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarPaisOrigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelCambiarPaisCrianza = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelCambiarValorDeCampoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelCambiarValorDeCampoProcesadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarTablaDatosProcesadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_SelMarcarComoFinalizados = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_SelMarcarComoPteFinalizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.BloquearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesbloquearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarTrazabilidadSGIMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SacarEtiquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelElementoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElementoDespieceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.SacarEtiCajaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SacarEtiPaletMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarDestinoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionAsignarATransformacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionAsignarAMermasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionAsignarAAlbaranVentaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionAsignarPreciosDeTarifaDeVentaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionPasarADepositoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesasignarDelPaletMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesasignarTransformacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.DesasignarDeAlbaranVentaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoverDeAlbVMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarArchivoDeExpediciónMECALUXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionBackupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionPaletMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarAPedidoDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionPaletsAsignarPedidoCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionGenerarArchivoMECALUXMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarOperarioMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_BorrarElementosEscaneando = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarDatosDeListaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarArchivoConFiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_VerOrigen = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VerDestino = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Dividir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSC_TablaDatos = New System.Windows.Forms.ToolStripComboBox()
        Me.TSL_Tabla = New System.Windows.Forms.ToolStripLabel()
        Me.TST_Tabla = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.PanelTop2 = New System.Windows.Forms.Panel()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabLista = New System.Windows.Forms.TabPage()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LInfoFiltro = New System.Windows.Forms.Label()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.GrAgrupacionDatos = New System.Windows.Forms.GroupBox()
        Me.ChAgruparTipoRegistro = New System.Windows.Forms.CheckBox()
        Me.ChAgruparArtPalet = New System.Windows.Forms.CheckBox()
        Me.ChAgruparArtCaja = New System.Windows.Forms.CheckBox()
        Me.ChAgruparLote2Origen = New System.Windows.Forms.CheckBox()
        Me.ChAgruparLote2Destino = New System.Windows.Forms.CheckBox()
        Me.ChAgruparLoteOrigen = New System.Windows.Forms.CheckBox()
        Me.ChAgruparLoteDestino = New System.Windows.Forms.CheckBox()
        Me.ChAgruparProveedor = New System.Windows.Forms.CheckBox()
        Me.ChAgruparCliente = New System.Windows.Forms.CheckBox()
        Me.ChAgruparMarca = New System.Windows.Forms.CheckBox()
        Me.CHAgruparOperario = New System.Windows.Forms.CheckBox()
        Me.ChAgruparFechaPref = New System.Windows.Forms.CheckBox()
        Me.ChAgruparFechaCaducidad = New System.Windows.Forms.CheckBox()
        Me.ChAgruparDestino = New System.Windows.Forms.CheckBox()
        Me.ChAgruparOrigen = New System.Windows.Forms.CheckBox()
        Me.ChAgruparFechaExpedicion = New System.Windows.Forms.CheckBox()
        Me.ChAgruparFechaEntradaTransformacion = New System.Windows.Forms.CheckBox()
        Me.ChAgruparFechaProduccion = New System.Windows.Forms.CheckBox()
        Me.ChAgruparFechaRecepcion = New System.Windows.Forms.CheckBox()
        Me.ChAgruparPalet = New System.Windows.Forms.CheckBox()
        Me.ChAgruparCaja = New System.Windows.Forms.CheckBox()
        Me.ChAgruparUbicacion = New System.Windows.Forms.CheckBox()
        Me.ChAgruparArticulo = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.RaAgrupados = New System.Windows.Forms.RadioButton()
        Me.RaSinAgrupar = New System.Windows.Forms.RadioButton()
        Me.TabFiltro = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TFichaDac = New System.Windows.Forms.TextBox()
        Me.LFichaDac = New System.Windows.Forms.Label()
        Me.TIdContainer = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TIdOrigen = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BMarca = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TMarca = New System.Windows.Forms.TextBox()
        Me.LMarca = New System.Windows.Forms.Label()
        Me.CoFinalizado = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TFPrefHasta = New System.Windows.Forms.TextBox()
        Me.TFPrefDesde = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.BFPrefHasta = New System.Windows.Forms.Button()
        Me.BFPrefDesde = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TFCadHasta = New System.Windows.Forms.TextBox()
        Me.TFCadDesde = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.BFCadHasta = New System.Windows.Forms.Button()
        Me.BFCadDesde = New System.Windows.Forms.Button()
        Me.CoPrecios = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.TSeriePr = New System.Windows.Forms.TextBox()
        Me.BSeriePr = New System.Windows.Forms.Button()
        Me.LLote = New System.Windows.Forms.Label()
        Me.TLote2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LSeries = New System.Windows.Forms.Label()
        Me.GrPaises = New System.Windows.Forms.GroupBox()
        Me.TNrsDes = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TPaisDes = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TPaisOri = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TPaisCri = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GrAgrupacion = New System.Windows.Forms.GroupBox()
        Me.TDespiece = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.BDespiece = New System.Windows.Forms.Button()
        Me.TPalet = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TPartidaT = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TGrupoCaja = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.BPartida = New System.Windows.Forms.Button()
        Me.GrMatanza = New System.Windows.Forms.GroupBox()
        Me.TMatVLinea = New System.Windows.Forms.TextBox()
        Me.LMatVLinea = New System.Windows.Forms.Label()
        Me.TMatVId = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TNrsMat = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TPaisMat = New System.Windows.Forms.TextBox()
        Me.TCrotalPropio = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TCrotal = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TIdMatanza = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TNumeroMatanza = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TFechaMatanzaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaMatanzaDesde = New System.Windows.Forms.TextBox()
        Me.LFecha_5 = New System.Windows.Forms.Label()
        Me.LFecha_4 = New System.Windows.Forms.Label()
        Me.BFechaMatanzaHasta = New System.Windows.Forms.Button()
        Me.BFechaMatanzaDesde = New System.Windows.Forms.Button()
        Me.GrProduccion = New System.Windows.Forms.GroupBox()
        Me.BOrigenProceso = New System.Windows.Forms.Button()
        Me.TOrigenProceso = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.BOrigenTipoTransf = New System.Windows.Forms.Button()
        Me.TOrigenTipoTransf = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.BLineaOrigen = New System.Windows.Forms.Button()
        Me.TLineaOrigen = New System.Windows.Forms.TextBox()
        Me.LLineaOrigen = New System.Windows.Forms.Label()
        Me.BCodArticuloPalet = New System.Windows.Forms.Button()
        Me.TCodArticuloPalet = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.BCodArticuloCaja = New System.Windows.Forms.Button()
        Me.TCodArticuloCaja = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TParteOrigen = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TLote2Origen = New System.Windows.Forms.TextBox()
        Me.TFechaProduccionHasta = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TFechaProduccionDesde = New System.Windows.Forms.TextBox()
        Me.TLoteOrigen = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BSeriePrOrigen = New System.Windows.Forms.Button()
        Me.TSeriePrOrigen = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.BFechaProduccionHasta = New System.Windows.Forms.Button()
        Me.BFechaProduccionDesde = New System.Windows.Forms.Button()
        Me.GrVentas = New System.Windows.Forms.GroupBox()
        Me.GrFechasCierre = New System.Windows.Forms.GroupBox()
        Me.TFechaVentaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaVentaDesde = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BFechaVentaHasta = New System.Windows.Forms.Button()
        Me.BFechaVentaDesde = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TPedidoVenta = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.GrEntrTransformacion = New System.Windows.Forms.GroupBox()
        Me.BDestinoProceso = New System.Windows.Forms.Button()
        Me.TDestinoProceso = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.BDestinoTipoTransf = New System.Windows.Forms.Button()
        Me.TDestinoTipoTransf = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.BLineaDestino = New System.Windows.Forms.Button()
        Me.TLineaDestino = New System.Windows.Forms.TextBox()
        Me.LLineaDestino = New System.Windows.Forms.Label()
        Me.TSublote = New System.Windows.Forms.TextBox()
        Me.LSublote = New System.Windows.Forms.Label()
        Me.TLote2Destino = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.BSeriePrDestino = New System.Windows.Forms.Button()
        Me.TParteDestino = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TSeriePrDestino = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TLoteDestino = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TOperario = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BOperario = New System.Windows.Forms.Button()
        Me.TFechaEntradaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaEntradaDesde = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BFechaEntradaHasta = New System.Windows.Forms.Button()
        Me.BFechaEntradaDesde = New System.Windows.Forms.Button()
        Me.ChEscaner = New System.Windows.Forms.CheckBox()
        Me.GrCompra = New System.Windows.Forms.GroupBox()
        Me.FrFechas = New System.Windows.Forms.GroupBox()
        Me.TFechaRecepcionHasta = New System.Windows.Forms.TextBox()
        Me.TFechaRecepcionDesde = New System.Windows.Forms.TextBox()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.BFechaRecepcionDesde = New System.Windows.Forms.Button()
        Me.BFechaRecepcionHasta = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TPartida = New System.Windows.Forms.TextBox()
        Me.TPedidoCompra = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BProveedor = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GrGeneral = New System.Windows.Forms.GroupBox()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.TTipoRegistro = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.CoBloqueado = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ChAgrupacion = New System.Windows.Forms.CheckBox()
        Me.ChVenta = New System.Windows.Forms.CheckBox()
        Me.ChProduccion = New System.Windows.Forms.CheckBox()
        Me.ChEntrTransformacion = New System.Windows.Forms.CheckBox()
        Me.ChCompras = New System.Windows.Forms.CheckBox()
        Me.ChMatanza = New System.Windows.Forms.CheckBox()
        Me.GrFiltros = New System.Windows.Forms.GroupBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTipoArticulo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BTipoArticulo = New System.Windows.Forms.Button()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TCodPedidoDepo = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TFechaUbicaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaUbicaDesde = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.BFechaUbicaHasta = New System.Windows.Forms.Button()
        Me.BFechaUbicaDesde = New System.Windows.Forms.Button()
        Me.TUbicacion = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BUbicacion = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.CoDestinoDetalle = New System.Windows.Forms.ComboBox()
        Me.CoOrigenDetalle = New System.Windows.Forms.ComboBox()
        Me.CoDestino = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TCodCorto = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CoOrigen = New System.Windows.Forms.ComboBox()
        Me.GrEstado = New System.Windows.Forms.GroupBox()
        Me.ChDeposito = New System.Windows.Forms.CheckBox()
        Me.RaUbicaTodos = New System.Windows.Forms.RadioButton()
        Me.RaUbicaVendido = New System.Windows.Forms.RadioButton()
        Me.RaUbicaAlmacen = New System.Windows.Forms.RadioButton()
        Me.RaUbicaProducido = New System.Windows.Forms.RadioButton()
        Me.RaUbicaTransf = New System.Windows.Forms.RadioButton()
        Me.RaUbicaRecepcion = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TFechaCreacionHasta = New System.Windows.Forms.TextBox()
        Me.BPuesto = New System.Windows.Forms.Button()
        Me.TFechaCreacionDesde = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TPuesto = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.BFechaCreacionHasta = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BFechaCreacionDesde = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BUsuario = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DeclararLotesEnSGIMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.PanelInf.SuspendLayout()
        Me.PanelTop2.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabLista.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        Me.GrAgrupacionDatos.SuspendLayout()
        Me.TabFiltro.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrPaises.SuspendLayout()
        Me.GrAgrupacion.SuspendLayout()
        Me.GrMatanza.SuspendLayout()
        Me.GrProduccion.SuspendLayout()
        Me.GrVentas.SuspendLayout()
        Me.GrFechasCierre.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GrEntrTransformacion.SuspendLayout()
        Me.GrCompra.SuspendLayout()
        Me.FrFechas.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GrGeneral.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        CType(Me.TTipoRegistro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFiltros.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrEstado.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoToolStripMenuItem, Me.ImprimirMenuItem, Me.ElementoActualMenuItem, Me.SeleccionMenuItem, Me.SeleccionPaletMenuItem, Me.HerramientasMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1184, 24)
        Me.MenuStrip1.TabIndex = 43
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListadoToolStripMenuItem
        '
        Me.ListadoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.CopiarCompletoMenuItem, Me.ToolStripSeparator8, Me.ImprimirListaActualMenuItem, Me.VistaPreviaListaActualMenuItem, Me.ToolStripSeparator13, Me.UlitmaSqlMenuItem, Me.ToolStripSeparator21, Me.CerrarPantallaMenuItem})
        Me.ListadoToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListadoToolStripMenuItem.Name = "ListadoToolStripMenuItem"
        Me.ListadoToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.ListadoToolStripMenuItem.Text = "Listado"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'CopiarCompletoMenuItem
        '
        Me.CopiarCompletoMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarCompletoMenuItem.Name = "CopiarCompletoMenuItem"
        Me.CopiarCompletoMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.CopiarCompletoMenuItem.Text = "Copiar listado completo"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(222, 6)
        '
        'ImprimirListaActualMenuItem
        '
        Me.ImprimirListaActualMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirListaActualMenuItem.Name = "ImprimirListaActualMenuItem"
        Me.ImprimirListaActualMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImprimirListaActualMenuItem.Text = "Imprimir listado actual"
        '
        'VistaPreviaListaActualMenuItem
        '
        Me.VistaPreviaListaActualMenuItem.Image = My.Resources.Imagenes.PrintPreviewHS
        Me.VistaPreviaListaActualMenuItem.Name = "VistaPreviaListaActualMenuItem"
        Me.VistaPreviaListaActualMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.VistaPreviaListaActualMenuItem.Text = "Vista previa listado actual"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(222, 6)
        '
        'UlitmaSqlMenuItem
        '
        Me.UlitmaSqlMenuItem.Name = "UlitmaSqlMenuItem"
        Me.UlitmaSqlMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.UlitmaSqlMenuItem.Text = "Ultima SQL"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(222, 6)
        '
        'CerrarPantallaMenuItem
        '
        Me.CerrarPantallaMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarPantallaMenuItem.Name = "CerrarPantallaMenuItem"
        Me.CerrarPantallaMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.CerrarPantallaMenuItem.Text = "Cerrar pantalla de elementos"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirInformeMenuItem, Me.ToolStripSeparator14})
        Me.ImprimirMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ImprimirMenuItem.Text = "Informes"
        '
        'ImprimirInformeMenuItem
        '
        Me.ImprimirInformeMenuItem.Name = "ImprimirInformeMenuItem"
        Me.ImprimirInformeMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.ImprimirInformeMenuItem.Text = "Imprimir informe (StrInformes)"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(234, 6)
        '
        'ElementoActualMenuItem
        '
        Me.ElementoActualMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualEditarMenuItem, Me.ToolStripSeparator4, Me.ActualBorrarMenuItem, Me.ToolStripSeparator5, Me.ActualListaProcesosMenuItem, Me.TSM_MostrarIncidencias, Me.ToolStripSeparator17, Me.DividorElementoToolStripMenuItem, Me.CambiarPesoToolStripMenuItem, Me.ToolStripSeparator35, Me.VerPaletMenuItem})
        Me.ElementoActualMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ElementoActualMenuItem.Name = "ElementoActualMenuItem"
        Me.ElementoActualMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.ElementoActualMenuItem.Text = "Elemento actual"
        '
        'ActualEditarMenuItem
        '
        Me.ActualEditarMenuItem.Image = My.Resources.Imagenes.openHS
        Me.ActualEditarMenuItem.Name = "ActualEditarMenuItem"
        Me.ActualEditarMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ActualEditarMenuItem.Text = "Editar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(174, 6)
        '
        'ActualBorrarMenuItem
        '
        Me.ActualBorrarMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.ActualBorrarMenuItem.Name = "ActualBorrarMenuItem"
        Me.ActualBorrarMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ActualBorrarMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(174, 6)
        '
        'ActualListaProcesosMenuItem
        '
        Me.ActualListaProcesosMenuItem.Name = "ActualListaProcesosMenuItem"
        Me.ActualListaProcesosMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ActualListaProcesosMenuItem.Text = "Lista de procesos"
        '
        'TSM_MostrarIncidencias
        '
        Me.TSM_MostrarIncidencias.Name = "TSM_MostrarIncidencias"
        Me.TSM_MostrarIncidencias.Size = New System.Drawing.Size(177, 22)
        Me.TSM_MostrarIncidencias.Text = "Mostrar incidencias"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(174, 6)
        '
        'DividorElementoToolStripMenuItem
        '
        Me.DividorElementoToolStripMenuItem.Name = "DividorElementoToolStripMenuItem"
        Me.DividorElementoToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.DividorElementoToolStripMenuItem.Text = "Dividir elemento"
        '
        'CambiarPesoToolStripMenuItem
        '
        Me.CambiarPesoToolStripMenuItem.Name = "CambiarPesoToolStripMenuItem"
        Me.CambiarPesoToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.CambiarPesoToolStripMenuItem.Text = "Cambiar peso"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(174, 6)
        '
        'VerPaletMenuItem
        '
        Me.VerPaletMenuItem.Name = "VerPaletMenuItem"
        Me.VerPaletMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.VerPaletMenuItem.Text = "Ver palet"
        '
        'SeleccionMenuItem
        '
        Me.SeleccionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelAnularMenuItem, Me.ToolStripSeparator2, Me.CambiarToolStripMenuItem, Me.ToolStripSeparator3, Me.SacarEtiquetasToolStripMenuItem, Me.ToolStripSeparator20, Me.AsignarDestinoMenuItem, Me.ToolStripSeparator27, Me.ToolStripMenuItem2, Me.ToolStripSeparator22, Me.PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem, Me.ToolStripSeparator23, Me.GenerarArchivoDeExpediciónMECALUXToolStripMenuItem, Me.ToolStripSeparator24, Me.ExportarToolStripMenuItem})
        Me.SeleccionMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SeleccionMenuItem.Name = "SeleccionMenuItem"
        Me.SeleccionMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SeleccionMenuItem.Text = "Selección"
        '
        'SelAnularMenuItem
        '
        Me.SelAnularMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.SelAnularMenuItem.Name = "SelAnularMenuItem"
        Me.SelAnularMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.SelAnularMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(316, 6)
        '
        'CambiarToolStripMenuItem
        '
        Me.CambiarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelProvisionalMenuItem, Me.SelDefinitivaMenuItem, Me.ToolStripSeparator7, Me.SelCambiarArticuloMenuItem, Me.SelCambiarUbicacionMenuItem, Me.ToolStripMenuItem1, Me.TSB_SelCambiarMarca, Me.SeleccionCambiarOperarioMenuItem, Me.TSM_SelCambiarSerie, Me.TSM_SelCambiarLote, Me.TSM_SelCambiarLote2, Me.TSM_SelCambiarPrecio, Me.TSM_SelCambiarPaisOrigen, Me.TSM_SelCambiarPaisCrianza, Me.ToolStripSeparator1, Me.SelCambiarValorDeCampoMenuItem, Me.ToolStripSeparator30, Me.SelCambiarValorDeCampoProcesadosMenuItem, Me.ModificarTablaDatosProcesadosMenuItem, Me.ToolStripSeparator19, Me.TSM_SelMarcarComoFinalizados, Me.TSM_SelMarcarComoPteFinalizar, Me.ToolStripSeparator28, Me.BloquearToolStripMenuItem, Me.DesbloquearToolStripMenuItem, Me.ToolStripSeparator34, Me.AsignarTrazabilidadSGIMenuItem})
        Me.CambiarToolStripMenuItem.Name = "CambiarToolStripMenuItem"
        Me.CambiarToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.CambiarToolStripMenuItem.Text = "Cambiar"
        '
        'SelProvisionalMenuItem
        '
        Me.SelProvisionalMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.SelProvisionalMenuItem.Name = "SelProvisionalMenuItem"
        Me.SelProvisionalMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SelProvisionalMenuItem.Text = "Pasar a provisional"
        '
        'SelDefinitivaMenuItem
        '
        Me.SelDefinitivaMenuItem.Name = "SelDefinitivaMenuItem"
        Me.SelDefinitivaMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SelDefinitivaMenuItem.Text = "Pasar a definitiva"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(336, 6)
        '
        'SelCambiarArticuloMenuItem
        '
        Me.SelCambiarArticuloMenuItem.Name = "SelCambiarArticuloMenuItem"
        Me.SelCambiarArticuloMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SelCambiarArticuloMenuItem.Text = "Artículo"
        '
        'SelCambiarUbicacionMenuItem
        '
        Me.SelCambiarUbicacionMenuItem.Name = "SelCambiarUbicacionMenuItem"
        Me.SelCambiarUbicacionMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SelCambiarUbicacionMenuItem.Text = "Ubicación"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_SelCambiarFechaRec, Me.TSM_CambiarFechaEntrada, Me.TSM_SelCambiarFechaProd, Me.ToolStripSeparator18, Me.TSM_SelCambiarFechaOrigen, Me.TSM_SelCambiarFechaDestino})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(339, 22)
        Me.ToolStripMenuItem1.Text = "Fechas"
        '
        'TSM_SelCambiarFechaRec
        '
        Me.TSM_SelCambiarFechaRec.Name = "TSM_SelCambiarFechaRec"
        Me.TSM_SelCambiarFechaRec.Size = New System.Drawing.Size(402, 22)
        Me.TSM_SelCambiarFechaRec.Text = "Fecha recepción (FechaRec)"
        '
        'TSM_CambiarFechaEntrada
        '
        Me.TSM_CambiarFechaEntrada.Name = "TSM_CambiarFechaEntrada"
        Me.TSM_CambiarFechaEntrada.Size = New System.Drawing.Size(402, 22)
        Me.TSM_CambiarFechaEntrada.Text = "Fecha entrada a transformación (Fecha_Entrada,FechaDestino)"
        '
        'TSM_SelCambiarFechaProd
        '
        Me.TSM_SelCambiarFechaProd.Name = "TSM_SelCambiarFechaProd"
        Me.TSM_SelCambiarFechaProd.Size = New System.Drawing.Size(402, 22)
        Me.TSM_SelCambiarFechaProd.Text = "Fecha producción (Fecha_Prod)"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(399, 6)
        '
        'TSM_SelCambiarFechaOrigen
        '
        Me.TSM_SelCambiarFechaOrigen.Name = "TSM_SelCambiarFechaOrigen"
        Me.TSM_SelCambiarFechaOrigen.Size = New System.Drawing.Size(402, 22)
        Me.TSM_SelCambiarFechaOrigen.Text = "Fecha origen"
        '
        'TSM_SelCambiarFechaDestino
        '
        Me.TSM_SelCambiarFechaDestino.Name = "TSM_SelCambiarFechaDestino"
        Me.TSM_SelCambiarFechaDestino.Size = New System.Drawing.Size(402, 22)
        Me.TSM_SelCambiarFechaDestino.Text = "Fecha destino"
        '
        'TSB_SelCambiarMarca
        '
        Me.TSB_SelCambiarMarca.Name = "TSB_SelCambiarMarca"
        Me.TSB_SelCambiarMarca.Size = New System.Drawing.Size(339, 22)
        Me.TSB_SelCambiarMarca.Text = "Marca"
        '
        'SeleccionCambiarOperarioMenuItem
        '
        Me.SeleccionCambiarOperarioMenuItem.Name = "SeleccionCambiarOperarioMenuItem"
        Me.SeleccionCambiarOperarioMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SeleccionCambiarOperarioMenuItem.Text = "Operario"
        '
        'TSM_SelCambiarSerie
        '
        Me.TSM_SelCambiarSerie.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_SelCambiarSerieOrigen, Me.TSM_SelCambiarSerieDestino})
        Me.TSM_SelCambiarSerie.Name = "TSM_SelCambiarSerie"
        Me.TSM_SelCambiarSerie.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelCambiarSerie.Text = "Serie producción"
        '
        'TSM_SelCambiarSerieOrigen
        '
        Me.TSM_SelCambiarSerieOrigen.Name = "TSM_SelCambiarSerieOrigen"
        Me.TSM_SelCambiarSerieOrigen.Size = New System.Drawing.Size(205, 22)
        Me.TSM_SelCambiarSerieOrigen.Text = "Serie producción origen"
        '
        'TSM_SelCambiarSerieDestino
        '
        Me.TSM_SelCambiarSerieDestino.Name = "TSM_SelCambiarSerieDestino"
        Me.TSM_SelCambiarSerieDestino.Size = New System.Drawing.Size(205, 22)
        Me.TSM_SelCambiarSerieDestino.Text = "Serie producción destino"
        '
        'TSM_SelCambiarLote
        '
        Me.TSM_SelCambiarLote.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_SelCambiarLoteOrigen, Me.TSM_SelCambiarLoteDestino})
        Me.TSM_SelCambiarLote.Name = "TSM_SelCambiarLote"
        Me.TSM_SelCambiarLote.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelCambiarLote.Text = "Lote"
        '
        'TSM_SelCambiarLoteOrigen
        '
        Me.TSM_SelCambiarLoteOrigen.Name = "TSM_SelCambiarLoteOrigen"
        Me.TSM_SelCambiarLoteOrigen.Size = New System.Drawing.Size(139, 22)
        Me.TSM_SelCambiarLoteOrigen.Text = "Lote origen"
        '
        'TSM_SelCambiarLoteDestino
        '
        Me.TSM_SelCambiarLoteDestino.Name = "TSM_SelCambiarLoteDestino"
        Me.TSM_SelCambiarLoteDestino.Size = New System.Drawing.Size(139, 22)
        Me.TSM_SelCambiarLoteDestino.Text = "Lote destino"
        '
        'TSM_SelCambiarLote2
        '
        Me.TSM_SelCambiarLote2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_SelCambiarLote2Origen, Me.TSM_SelCambiarLote2Destino})
        Me.TSM_SelCambiarLote2.Name = "TSM_SelCambiarLote2"
        Me.TSM_SelCambiarLote2.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelCambiarLote2.Text = "Lote2"
        '
        'TSM_SelCambiarLote2Origen
        '
        Me.TSM_SelCambiarLote2Origen.Name = "TSM_SelCambiarLote2Origen"
        Me.TSM_SelCambiarLote2Origen.Size = New System.Drawing.Size(145, 22)
        Me.TSM_SelCambiarLote2Origen.Text = "Lote2 origen"
        '
        'TSM_SelCambiarLote2Destino
        '
        Me.TSM_SelCambiarLote2Destino.Name = "TSM_SelCambiarLote2Destino"
        Me.TSM_SelCambiarLote2Destino.Size = New System.Drawing.Size(145, 22)
        Me.TSM_SelCambiarLote2Destino.Text = "Lote2 destino"
        '
        'TSM_SelCambiarPrecio
        '
        Me.TSM_SelCambiarPrecio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_SelCambiarPrecioCompra, Me.TSM_SelCambiarPrecioTransf, Me.TSM_SelCambiarPrecioOtrosCostes, Me.TSM_SelCambiarPrecioVenta})
        Me.TSM_SelCambiarPrecio.Name = "TSM_SelCambiarPrecio"
        Me.TSM_SelCambiarPrecio.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelCambiarPrecio.Text = "Precios"
        '
        'TSM_SelCambiarPrecioCompra
        '
        Me.TSM_SelCambiarPrecioCompra.Name = "TSM_SelCambiarPrecioCompra"
        Me.TSM_SelCambiarPrecioCompra.Size = New System.Drawing.Size(192, 22)
        Me.TSM_SelCambiarPrecioCompra.Text = "Precio de compra"
        '
        'TSM_SelCambiarPrecioTransf
        '
        Me.TSM_SelCambiarPrecioTransf.Name = "TSM_SelCambiarPrecioTransf"
        Me.TSM_SelCambiarPrecioTransf.Size = New System.Drawing.Size(192, 22)
        Me.TSM_SelCambiarPrecioTransf.Text = "Coste/kg deshuesador"
        '
        'TSM_SelCambiarPrecioOtrosCostes
        '
        Me.TSM_SelCambiarPrecioOtrosCostes.Name = "TSM_SelCambiarPrecioOtrosCostes"
        Me.TSM_SelCambiarPrecioOtrosCostes.Size = New System.Drawing.Size(192, 22)
        Me.TSM_SelCambiarPrecioOtrosCostes.Text = "Coste/kg otros"
        '
        'TSM_SelCambiarPrecioVenta
        '
        Me.TSM_SelCambiarPrecioVenta.Name = "TSM_SelCambiarPrecioVenta"
        Me.TSM_SelCambiarPrecioVenta.Size = New System.Drawing.Size(192, 22)
        Me.TSM_SelCambiarPrecioVenta.Text = "Precio de venta"
        '
        'TSM_SelCambiarPaisOrigen
        '
        Me.TSM_SelCambiarPaisOrigen.Name = "TSM_SelCambiarPaisOrigen"
        Me.TSM_SelCambiarPaisOrigen.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelCambiarPaisOrigen.Text = "Pais de origen"
        '
        'TSM_SelCambiarPaisCrianza
        '
        Me.TSM_SelCambiarPaisCrianza.Name = "TSM_SelCambiarPaisCrianza"
        Me.TSM_SelCambiarPaisCrianza.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelCambiarPaisCrianza.Text = "Pais de crianza"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(336, 6)
        '
        'SelCambiarValorDeCampoMenuItem
        '
        Me.SelCambiarValorDeCampoMenuItem.Name = "SelCambiarValorDeCampoMenuItem"
        Me.SelCambiarValorDeCampoMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SelCambiarValorDeCampoMenuItem.Text = "Valor de campo"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(336, 6)
        '
        'SelCambiarValorDeCampoProcesadosMenuItem
        '
        Me.SelCambiarValorDeCampoProcesadosMenuItem.Name = "SelCambiarValorDeCampoProcesadosMenuItem"
        Me.SelCambiarValorDeCampoProcesadosMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SelCambiarValorDeCampoProcesadosMenuItem.Text = "Campo en tabla de procesados"
        '
        'ModificarTablaDatosProcesadosMenuItem
        '
        Me.ModificarTablaDatosProcesadosMenuItem.Name = "ModificarTablaDatosProcesadosMenuItem"
        Me.ModificarTablaDatosProcesadosMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.ModificarTablaDatosProcesadosMenuItem.Text = "Modificar tabla de datos de elementos procesados"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(336, 6)
        '
        'TSM_SelMarcarComoFinalizados
        '
        Me.TSM_SelMarcarComoFinalizados.Name = "TSM_SelMarcarComoFinalizados"
        Me.TSM_SelMarcarComoFinalizados.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelMarcarComoFinalizados.Text = "Marcar como finalizados"
        '
        'TSM_SelMarcarComoPteFinalizar
        '
        Me.TSM_SelMarcarComoPteFinalizar.Name = "TSM_SelMarcarComoPteFinalizar"
        Me.TSM_SelMarcarComoPteFinalizar.Size = New System.Drawing.Size(339, 22)
        Me.TSM_SelMarcarComoPteFinalizar.Text = "Marcar como pte. finalizar"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(336, 6)
        '
        'BloquearToolStripMenuItem
        '
        Me.BloquearToolStripMenuItem.Name = "BloquearToolStripMenuItem"
        Me.BloquearToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.BloquearToolStripMenuItem.Text = "Bloquear"
        '
        'DesbloquearToolStripMenuItem
        '
        Me.DesbloquearToolStripMenuItem.Name = "DesbloquearToolStripMenuItem"
        Me.DesbloquearToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.DesbloquearToolStripMenuItem.Text = "Desbloquear"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(336, 6)
        '
        'AsignarTrazabilidadSGIMenuItem
        '
        Me.AsignarTrazabilidadSGIMenuItem.Name = "AsignarTrazabilidadSGIMenuItem"
        Me.AsignarTrazabilidadSGIMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.AsignarTrazabilidadSGIMenuItem.Text = "Asignar trazabilidad SGI"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(316, 6)
        '
        'SacarEtiquetasToolStripMenuItem
        '
        Me.SacarEtiquetasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DelElementoToolStripMenuItem, Me.ElementoDespieceToolStripMenuItem, Me.ToolStripSeparator31, Me.SacarEtiCajaMenuItem, Me.SacarEtiPaletMenuItem})
        Me.SacarEtiquetasToolStripMenuItem.Name = "SacarEtiquetasToolStripMenuItem"
        Me.SacarEtiquetasToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.SacarEtiquetasToolStripMenuItem.Text = "Imprimir etiquetas"
        '
        'DelElementoToolStripMenuItem
        '
        Me.DelElementoToolStripMenuItem.Name = "DelElementoToolStripMenuItem"
        Me.DelElementoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DelElementoToolStripMenuItem.Text = "Del elemento"
        '
        'ElementoDespieceToolStripMenuItem
        '
        Me.ElementoDespieceToolStripMenuItem.Name = "ElementoDespieceToolStripMenuItem"
        Me.ElementoDespieceToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ElementoDespieceToolStripMenuItem.Text = "Elemento + Despiece"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(182, 6)
        '
        'SacarEtiCajaMenuItem
        '
        Me.SacarEtiCajaMenuItem.Name = "SacarEtiCajaMenuItem"
        Me.SacarEtiCajaMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SacarEtiCajaMenuItem.Text = "De la caja"
        '
        'SacarEtiPaletMenuItem
        '
        Me.SacarEtiPaletMenuItem.Name = "SacarEtiPaletMenuItem"
        Me.SacarEtiPaletMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SacarEtiPaletMenuItem.Text = "Del palet"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(316, 6)
        '
        'AsignarDestinoMenuItem
        '
        Me.AsignarDestinoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionAsignarATransformacionMenuItem, Me.SeleccionAsignarAMermasMenuItem, Me.ToolStripSeparator33, Me.SeleccionAsignarAAlbaranVentaMenuItem, Me.SeleccionAsignarPreciosDeTarifaDeVentaMenuItem, Me.ToolStripSeparator9, Me.SeleccionPasarADepositoMenuItem})
        Me.AsignarDestinoMenuItem.Name = "AsignarDestinoMenuItem"
        Me.AsignarDestinoMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.AsignarDestinoMenuItem.Text = "Asignar destino"
        '
        'SeleccionAsignarATransformacionMenuItem
        '
        Me.SeleccionAsignarATransformacionMenuItem.Name = "SeleccionAsignarATransformacionMenuItem"
        Me.SeleccionAsignarATransformacionMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.SeleccionAsignarATransformacionMenuItem.Text = "Asignar a transformación (entrada a transformación)"
        '
        'SeleccionAsignarAMermasMenuItem
        '
        Me.SeleccionAsignarAMermasMenuItem.Name = "SeleccionAsignarAMermasMenuItem"
        Me.SeleccionAsignarAMermasMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.SeleccionAsignarAMermasMenuItem.Text = "Asignar a mermas"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(348, 6)
        '
        'SeleccionAsignarAAlbaranVentaMenuItem
        '
        Me.SeleccionAsignarAAlbaranVentaMenuItem.Name = "SeleccionAsignarAAlbaranVentaMenuItem"
        Me.SeleccionAsignarAAlbaranVentaMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.SeleccionAsignarAAlbaranVentaMenuItem.Text = "Asignar a albarán de venta"
        '
        'SeleccionAsignarPreciosDeTarifaDeVentaMenuItem
        '
        Me.SeleccionAsignarPreciosDeTarifaDeVentaMenuItem.Name = "SeleccionAsignarPreciosDeTarifaDeVentaMenuItem"
        Me.SeleccionAsignarPreciosDeTarifaDeVentaMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.SeleccionAsignarPreciosDeTarifaDeVentaMenuItem.Text = "Asignar precios de tarifa de venta"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(348, 6)
        '
        'SeleccionPasarADepositoMenuItem
        '
        Me.SeleccionPasarADepositoMenuItem.Name = "SeleccionPasarADepositoMenuItem"
        Me.SeleccionPasarADepositoMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.SeleccionPasarADepositoMenuItem.Text = "Pasar a depósito"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(316, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesasignarDelPaletMenuItem, Me.DesasignarTransformacionMenuItem, Me.ToolStripSeparator29, Me.DesasignarDeAlbaranVentaMenuItem, Me.MoverDeAlbVMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(319, 22)
        Me.ToolStripMenuItem2.Text = "Desasignar"
        '
        'DesasignarDelPaletMenuItem
        '
        Me.DesasignarDelPaletMenuItem.Name = "DesasignarDelPaletMenuItem"
        Me.DesasignarDelPaletMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.DesasignarDelPaletMenuItem.Text = "Desasignar del palet"
        '
        'DesasignarTransformacionMenuItem
        '
        Me.DesasignarTransformacionMenuItem.Name = "DesasignarTransformacionMenuItem"
        Me.DesasignarTransformacionMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.DesasignarTransformacionMenuItem.Text = "Desasignar de materia prima de transformación"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(321, 6)
        '
        'DesasignarDeAlbaranVentaMenuItem
        '
        Me.DesasignarDeAlbaranVentaMenuItem.Name = "DesasignarDeAlbaranVentaMenuItem"
        Me.DesasignarDeAlbaranVentaMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.DesasignarDeAlbaranVentaMenuItem.Text = "Desasignar de albarán de venta"
        '
        'MoverDeAlbVMenuItem
        '
        Me.MoverDeAlbVMenuItem.Name = "MoverDeAlbVMenuItem"
        Me.MoverDeAlbVMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.MoverDeAlbVMenuItem.Text = "Mover a otro pedido de venta"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(316, 6)
        '
        'PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem
        '
        Me.PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem.Name = "PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem"
        Me.PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem.Text = "Pegar valores de campos pegando desde Excel"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(316, 6)
        '
        'GenerarArchivoDeExpediciónMECALUXToolStripMenuItem
        '
        Me.GenerarArchivoDeExpediciónMECALUXToolStripMenuItem.Name = "GenerarArchivoDeExpediciónMECALUXToolStripMenuItem"
        Me.GenerarArchivoDeExpediciónMECALUXToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.GenerarArchivoDeExpediciónMECALUXToolStripMenuItem.Text = "Generar archivo de expedición MECALUX"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(316, 6)
        '
        'ExportarToolStripMenuItem
        '
        Me.ExportarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionBackupMenuItem, Me.DeclararLotesEnSGIMenuItem})
        Me.ExportarToolStripMenuItem.Name = "ExportarToolStripMenuItem"
        Me.ExportarToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ExportarToolStripMenuItem.Text = "Exportar"
        '
        'SeleccionBackupMenuItem
        '
        Me.SeleccionBackupMenuItem.Name = "SeleccionBackupMenuItem"
        Me.SeleccionBackupMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SeleccionBackupMenuItem.Text = "Mover registros a la tabla de back-up"
        '
        'SeleccionPaletMenuItem
        '
        Me.SeleccionPaletMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarAPedidoDeVentaToolStripMenuItem, Me.SeleccionPaletsAsignarPedidoCompraMenuItem, Me.ToolStripSeparator32, Me.SeleccionGenerarArchivoMECALUXMenuItem})
        Me.SeleccionPaletMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SeleccionPaletMenuItem.Name = "SeleccionPaletMenuItem"
        Me.SeleccionPaletMenuItem.Size = New System.Drawing.Size(119, 20)
        Me.SeleccionPaletMenuItem.Text = "Selección de palets"
        Me.SeleccionPaletMenuItem.Visible = False
        '
        'AsignarAPedidoDeVentaToolStripMenuItem
        '
        Me.AsignarAPedidoDeVentaToolStripMenuItem.Name = "AsignarAPedidoDeVentaToolStripMenuItem"
        Me.AsignarAPedidoDeVentaToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarAPedidoDeVentaToolStripMenuItem.Text = "Asignar a pedido de venta"
        '
        'SeleccionPaletsAsignarPedidoCompraMenuItem
        '
        Me.SeleccionPaletsAsignarPedidoCompraMenuItem.Name = "SeleccionPaletsAsignarPedidoCompraMenuItem"
        Me.SeleccionPaletsAsignarPedidoCompraMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.SeleccionPaletsAsignarPedidoCompraMenuItem.Text = "Asignar a pedido de compra"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(288, 6)
        '
        'SeleccionGenerarArchivoMECALUXMenuItem
        '
        Me.SeleccionGenerarArchivoMECALUXMenuItem.Name = "SeleccionGenerarArchivoMECALUXMenuItem"
        Me.SeleccionGenerarArchivoMECALUXMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.SeleccionGenerarArchivoMECALUXMenuItem.Text = "Generar archivo de expedición MECALUX"
        '
        'HerramientasMenuItem
        '
        Me.HerramientasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarOperarioMenu, Me.TSM_BorrarElementosEscaneando, Me.ToolStripSeparator16, Me.ModificarDatosDeListaActualToolStripMenuItem, Me.ToolStripSeparator26, Me.GenerarArchivoConFiltroActualToolStripMenuItem})
        Me.HerramientasMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.HerramientasMenuItem.Name = "HerramientasMenuItem"
        Me.HerramientasMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.HerramientasMenuItem.Text = "Herramientas"
        '
        'AsignarOperarioMenu
        '
        Me.AsignarOperarioMenu.Name = "AsignarOperarioMenu"
        Me.AsignarOperarioMenu.Size = New System.Drawing.Size(327, 22)
        Me.AsignarOperarioMenu.Text = "Asignar operario mediante escaneo de etiquetas"
        '
        'TSM_BorrarElementosEscaneando
        '
        Me.TSM_BorrarElementosEscaneando.Name = "TSM_BorrarElementosEscaneando"
        Me.TSM_BorrarElementosEscaneando.Size = New System.Drawing.Size(327, 22)
        Me.TSM_BorrarElementosEscaneando.Text = "Borrar elementos escaneando ID"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(324, 6)
        '
        'ModificarDatosDeListaActualToolStripMenuItem
        '
        Me.ModificarDatosDeListaActualToolStripMenuItem.Name = "ModificarDatosDeListaActualToolStripMenuItem"
        Me.ModificarDatosDeListaActualToolStripMenuItem.Size = New System.Drawing.Size(327, 22)
        Me.ModificarDatosDeListaActualToolStripMenuItem.Text = "Modificar datos de lista actual"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(324, 6)
        '
        'GenerarArchivoConFiltroActualToolStripMenuItem
        '
        Me.GenerarArchivoConFiltroActualToolStripMenuItem.Name = "GenerarArchivoConFiltroActualToolStripMenuItem"
        Me.GenerarArchivoConFiltroActualToolStripMenuItem.Size = New System.Drawing.Size(327, 22)
        Me.GenerarArchivoConFiltroActualToolStripMenuItem.Text = "Generar archivo con filtro actual"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator12, Me.TSB_Editar, Me.ToolStripSeparator11, Me.TSB_VerOrigen, Me.TSB_VerDestino, Me.ToolStripSeparator6, Me.TSB_Dividir, Me.ToolStripSeparator15, Me.TSB_Borrar, Me.ToolStripSeparator25, Me.TSC_TablaDatos, Me.TSL_Tabla, Me.TST_Tabla, Me.ToolStripSeparator10, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(1184, 25)
        Me.TS1.TabIndex = 44
        Me.TS1.Text = "ToolStrip1"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
End Namespace
