Namespace StrTrazabilidad
Partial Class FAlbCEditar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAlbCEditar))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Rellenar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Opciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.PermitirCambiarConceptoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PermitirCambiarTipoDeIvaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerCentroCostePorLinea = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerDetalleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MostrarDetalleDeMercanciaPrevistaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirAlbaránToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirPesadasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfiguraciónDeImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Incidencias = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_GenerarFactura = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Gastos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CierreParcial = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Info = New System.Windows.Forms.ToolStripLabel()
        Me.GrCabecera = New System.Windows.Forms.GroupBox()
        Me.GrExpediente = New System.Windows.Forms.GroupBox()
        Me.LContrato = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LCodPedidoOri = New System.Windows.Forms.Label()
        Me.LLCodPedidoOrigen = New System.Windows.Forms.Label()
        Me.LExpediente = New System.Windows.Forms.Label()
        Me.LLExpediente = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TRefOrigen = New System.Windows.Forms.TextBox()
        Me.BProvOrigen = New System.Windows.Forms.Button()
        Me.TProvOrigen = New System.Windows.Forms.TextBox()
        Me.LProvOrigen = New System.Windows.Forms.Label()
        Me.BTerceroInterno = New System.Windows.Forms.Button()
        Me.BCentroCoste = New System.Windows.Forms.Button()
        Me.TCentroCoste = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TTerceroInterno = New System.Windows.Forms.TextBox()
        Me.LTerceroInterno = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BEstado = New System.Windows.Forms.Button()
        Me.TDe = New System.Windows.Forms.TextBox()
        Me.LUsuario = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_L_13 = New System.Windows.Forms.Label()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.FrTotales = New System.Windows.Forms.GroupBox()
        Me.BTotal = New System.Windows.Forms.Button()
        Me.LImpIva = New System.Windows.Forms.Label()
        Me._L_L_29 = New System.Windows.Forms.Label()
        Me.LImpTotal = New System.Windows.Forms.Label()
        Me.LImpIrpf = New System.Windows.Forms.Label()
        Me._L_L_27 = New System.Windows.Forms.Label()
        Me.LImpBase = New System.Windows.Forms.Label()
        Me._L_L_26 = New System.Windows.Forms.Label()
        Me.LImpDesc = New System.Windows.Forms.Label()
        Me.LDesc = New System.Windows.Forms.Label()
        Me._L_L_25 = New System.Windows.Forms.Label()
        Me.LImpBruto = New System.Windows.Forms.Label()
        Me._L_L_24 = New System.Windows.Forms.Label()
        Me.GrTercero = New System.Windows.Forms.GroupBox()
        Me.BGenerico = New System.Windows.Forms.Button()
        Me.TPara = New System.Windows.Forms.TextBox()
        Me.L_L_12 = New System.Windows.Forms.Label()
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
        Me.L_L_2 = New System.Windows.Forms.Label()
        Me.GrFechas = New System.Windows.Forms.GroupBox()
        Me.LFechaCierre = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BFechaEntrega = New System.Windows.Forms.Button()
        Me.TFechaEntrega = New System.Windows.Forms.TextBox()
        Me.BFechaPedido = New System.Windows.Forms.Button()
        Me.TFechaPedido = New System.Windows.Forms.TextBox()
        Me.LFechaEntrega = New System.Windows.Forms.Label()
        Me.LFechaPedido = New System.Windows.Forms.Label()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.L_L_0 = New System.Windows.Forms.Label()
        Me.GrDocumento = New System.Windows.Forms.GroupBox()
        Me.TRefTercero = New System.Windows.Forms.TextBox()
        Me.L_L_20 = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.LNumero = New System.Windows.Forms.Label()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.LSerie = New System.Windows.Forms.Label()
        Me.LCodPedido = New System.Windows.Forms.Label()
        Me.TObserva = New System.Windows.Forms.TextBox()
        Me.L_L_22 = New System.Windows.Forms.Label()
        Me.L_L_16 = New System.Windows.Forms.Label()
        Me.L_L_18 = New System.Windows.Forms.Label()
        Me.L_L_21 = New System.Windows.Forms.Label()
        Me.L_L_14 = New System.Windows.Forms.Label()
        Me.LCambio_0 = New System.Windows.Forms.Label()
        Me.LCambio_1 = New System.Windows.Forms.Label()
        Me.TTransporte = New System.Windows.Forms.TextBox()
        Me.CoDivisa = New System.Windows.Forms.ComboBox()
        Me.TFPago = New System.Windows.Forms.TextBox()
        Me.BFPago = New System.Windows.Forms.Button()
        Me.TDiaPago = New System.Windows.Forms.TextBox()
        Me.TCondiciones = New System.Windows.Forms.TextBox()
        Me.BCondiciones = New System.Windows.Forms.Button()
        Me.L_L_28 = New System.Windows.Forms.Label()
        Me.L_L_30 = New System.Windows.Forms.Label()
        Me.L_L_31 = New System.Windows.Forms.Label()
        Me.L_L_34 = New System.Windows.Forms.Label()
        Me.TPaisOrigen = New System.Windows.Forms.TextBox()
        Me.TPaisCrianza = New System.Windows.Forms.TextBox()
        Me.TPaisSacrificio = New System.Windows.Forms.TextBox()
        Me.TNRSMatadero = New System.Windows.Forms.TextBox()
        Me.FrDespiece = New System.Windows.Forms.GroupBox()
        Me.TLoteDespiece = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TParte = New System.Windows.Forms.TextBox()
        Me.ChPreguntarNumOrden = New System.Windows.Forms.CheckBox()
        Me.TDespieceEti = New System.Windows.Forms.TextBox()
        Me.BDespieceEti = New System.Windows.Forms.Button()
        Me.TDespieceTipo = New System.Windows.Forms.TextBox()
        Me.BDespieceTipo = New System.Windows.Forms.Button()
        Me.L_L_35 = New System.Windows.Forms.Label()
        Me.L_L_33 = New System.Windows.Forms.Label()
        Me.L_L_32 = New System.Windows.Forms.Label()
        Me.ChDespiece = New System.Windows.Forms.CheckBox()
        Me.TEntrega_5 = New System.Windows.Forms.TextBox()
        Me.BDelEntrega = New System.Windows.Forms.Button()
        Me.TEntrega_4 = New System.Windows.Forms.TextBox()
        Me.TEntrega_3 = New System.Windows.Forms.TextBox()
        Me.TEntrega_2 = New System.Windows.Forms.TextBox()
        Me.TEntrega_1 = New System.Windows.Forms.TextBox()
        Me.TEntrega_0 = New System.Windows.Forms.TextBox()
        Me.TDelEntrega = New System.Windows.Forms.TextBox()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabCabecera = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LGenContacto = New System.Windows.Forms.Label()
        Me.TGenContacto = New System.Windows.Forms.TextBox()
        Me.TGenEmail = New System.Windows.Forms.TextBox()
        Me.LGenEmail = New System.Windows.Forms.Label()
        Me.LGenTelefono = New System.Windows.Forms.Label()
        Me.TGenTelefono = New System.Windows.Forms.TextBox()
        Me.TGenProvincia = New System.Windows.Forms.TextBox()
        Me.LGenProvincia = New System.Windows.Forms.Label()
        Me.LGenCodProvincia = New System.Windows.Forms.Label()
        Me.TGenCodProvincia = New System.Windows.Forms.TextBox()
        Me.LGenNif = New System.Windows.Forms.Label()
        Me.TGenNif = New System.Windows.Forms.TextBox()
        Me.LGenRazonSocial = New System.Windows.Forms.Label()
        Me.TGenRazonSocial = New System.Windows.Forms.TextBox()
        Me.LGenDireccion = New System.Windows.Forms.Label()
        Me.TGenPoblacion = New System.Windows.Forms.TextBox()
        Me.LGenCodPostal = New System.Windows.Forms.Label()
        Me.TGenCodPostal = New System.Windows.Forms.TextBox()
        Me.LGenPoblacion = New System.Windows.Forms.Label()
        Me.TGenDireccion = New System.Windows.Forms.TextBox()
        Me.GrAlmacen = New System.Windows.Forms.GroupBox()
        Me.SL_Almacen = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LAlmacen = New System.Windows.Forms.Label()
        Me.GrDatosBasicos = New System.Windows.Forms.GroupBox()
        Me.CoTipoOperacion = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GrLugarEntrega = New System.Windows.Forms.GroupBox()
        Me.GrDespiece = New System.Windows.Forms.GroupBox()
        Me.GrDatosOrigen = New System.Windows.Forms.GroupBox()
        Me.GrCondiciones = New System.Windows.Forms.GroupBox()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TPDescuento = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabLineas = New System.Windows.Forms.TabPage()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.BLineas = New System.Windows.Forms.Button()
        Me.CoCodigo = New System.Windows.Forms.ComboBox()
        Me.StrGrLineas = New StrControles.StrGrid()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.TOriPrecio = New DevExpress.XtraEditors.TextEdit()
        Me.LPreciosKo = New DevExpress.XtraEditors.LabelControl()
        Me.LPreciosOk = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecioTarifa = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecioContrato = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombreArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.TCodArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LCodArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.StrGrDetalle2 = New StrControles.StrGrid()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Detalle2RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Detalle2CopiarLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ImprimirDetalleLinea = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CambiarLinea = New System.Windows.Forms.ToolStripButton()
        Me.BFiltrar = New System.Windows.Forms.Button()
        Me.TabResumen = New System.Windows.Forms.TabPage()
        Me.StrGrResumen = New StrControles.StrGrid()
        Me.TabDetalle = New System.Windows.Forms.TabPage()
        Me.StrGrDetalle1 = New StrControles.StrGrid()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Detalle1RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Detalle1Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ImprimirDetalle = New System.Windows.Forms.ToolStripButton()
        Me.TabObservacion = New System.Windows.Forms.TabPage()
        Me.TabFirma = New System.Windows.Forms.TabPage()
        Me.GridFirmas = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LFirmasPtesParaFacturar = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LFirmasValidas = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LFirmasPendientesPedido = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BFirmaValidar = New DevExpress.XtraEditors.SimpleButton()
        Me.BFirmasComprobar = New DevExpress.XtraEditors.SimpleButton()
        Me.BFirmar = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPagePedidoOriginal = New System.Windows.Forms.TabPage()
        Me.GridLineasOri = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.RaPedidoOriginalDetallado = New DevExpress.XtraEditors.RadioGroup()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MePrecios = New System.Windows.Forms.ToolStripMenuItem()
        Me._MePreciosArt_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MePreciosArt_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.GrCabecera.SuspendLayout()
        Me.GrExpediente.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrTotales.SuspendLayout()
        Me.GrTercero.SuspendLayout()
        CType(Me.ImBloqueo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFechas.SuspendLayout()
        Me.GrDocumento.SuspendLayout()
        Me.FrDespiece.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabCabecera.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrAlmacen.SuspendLayout()
        CType(Me.SL_Almacen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDatosBasicos.SuspendLayout()
        Me.GrLugarEntrega.SuspendLayout()
        Me.GrDespiece.SuspendLayout()
        Me.GrDatosOrigen.SuspendLayout()
        Me.GrCondiciones.SuspendLayout()
        Me.TabLineas.SuspendLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.TOriPrecio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecioTarifa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecioContrato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        Me.TabResumen.SuspendLayout()
        Me.TabDetalle.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabObservacion.SuspendLayout()
        Me.TabFirma.SuspendLayout()
        CType(Me.GridFirmas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.TabPagePedidoOriginal.SuspendLayout()
        CType(Me.GridLineasOri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.RaPedidoOriginalDetallado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator8, Me.TSB_Rellenar, Me.TSB_Opciones, Me.ToolStripSeparator7, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Incidencias, Me.ToolStripSeparator6, Me.TSB_GenerarFactura, Me.ToolStripSeparator3, Me.TSB_Gastos, Me.ToolStripSeparator4, Me.TSB_Cancelar, Me.TSB_Grabar, Me.TSB_CierreParcial, Me.ToolStripSeparator5, Me.TSL_Info})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1184, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Rellenar
        '
        Me.TSB_Rellenar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Rellenar.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Rellenar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rellenar.Name = "TSB_Rellenar"
        Me.TSB_Rellenar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Rellenar.Text = "(F5) Refrescar datos"
        '
        'TSB_Opciones
        '
        Me.TSB_Opciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PermitirCambiarConceptoMenuItem, Me.PermitirCambiarTipoDeIvaMenuItem, Me.ToolStripSeparator10, Me.VerCentroCostePorLinea, Me.VerDetalleMenuItem, Me.ToolStripSeparator11, Me.MostrarDetalleDeMercanciaPrevistaToolStripMenuItem})
        Me.TSB_Opciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Opciones.Name = "TSB_Opciones"
        Me.TSB_Opciones.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Opciones.Text = "Opciones"
        '
        'PermitirCambiarConceptoMenuItem
        '
        Me.PermitirCambiarConceptoMenuItem.CheckOnClick = True
        Me.PermitirCambiarConceptoMenuItem.Name = "PermitirCambiarConceptoMenuItem"
        Me.PermitirCambiarConceptoMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.PermitirCambiarConceptoMenuItem.Text = "Permitir cambiar concepto en las líneas"
        '
        'PermitirCambiarTipoDeIvaMenuItem
        '
        Me.PermitirCambiarTipoDeIvaMenuItem.CheckOnClick = True
        Me.PermitirCambiarTipoDeIvaMenuItem.Name = "PermitirCambiarTipoDeIvaMenuItem"
        Me.PermitirCambiarTipoDeIvaMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.PermitirCambiarTipoDeIvaMenuItem.Text = "Permitir cambiar tipo de iva"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(278, 6)
        '
        'VerCentroCostePorLinea
        '
        Me.VerCentroCostePorLinea.CheckOnClick = True
        Me.VerCentroCostePorLinea.Name = "VerCentroCostePorLinea"
        Me.VerCentroCostePorLinea.Size = New System.Drawing.Size(281, 22)
        Me.VerCentroCostePorLinea.Text = "Centro de coste por línea"
        '
        'VerDetalleMenuItem
        '
        Me.VerDetalleMenuItem.CheckOnClick = True
        Me.VerDetalleMenuItem.Name = "VerDetalleMenuItem"
        Me.VerDetalleMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.VerDetalleMenuItem.Text = "Ver detalle de cada línea"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(278, 6)
        '
        'MostrarDetalleDeMercanciaPrevistaToolStripMenuItem
        '
        Me.MostrarDetalleDeMercanciaPrevistaToolStripMenuItem.Name = "MostrarDetalleDeMercanciaPrevistaToolStripMenuItem"
        Me.MostrarDetalleDeMercanciaPrevistaToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.MostrarDetalleDeMercanciaPrevistaToolStripMenuItem.Text = "Mostrar detalle de mercancia prevista"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirPedidoToolStripMenuItem, Me.ImprimirDocumentoToolStripMenuItem, Me.ImprimirAlbaránToolStripMenuItem, Me.ImprimirPesadasMenuItem, Me.ToolStripSeparator1, Me.ConfiguraciónDeImpresoraToolStripMenuItem})
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(32, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ImprimirPedidoToolStripMenuItem
        '
        Me.ImprimirPedidoToolStripMenuItem.Name = "ImprimirPedidoToolStripMenuItem"
        Me.ImprimirPedidoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirPedidoToolStripMenuItem.Text = "Imprimir pedido"
        '
        'ImprimirDocumentoToolStripMenuItem
        '
        Me.ImprimirDocumentoToolStripMenuItem.Name = "ImprimirDocumentoToolStripMenuItem"
        Me.ImprimirDocumentoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirDocumentoToolStripMenuItem.Text = "Imprimir orden de compra"
        '
        'ImprimirAlbaránToolStripMenuItem
        '
        Me.ImprimirAlbaránToolStripMenuItem.Name = "ImprimirAlbaránToolStripMenuItem"
        Me.ImprimirAlbaránToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirAlbaránToolStripMenuItem.Text = "Imprimir albarán"
        '
        'ImprimirPesadasMenuItem
        '
        Me.ImprimirPesadasMenuItem.Name = "ImprimirPesadasMenuItem"
        Me.ImprimirPesadasMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirPesadasMenuItem.Text = "Imprimir lista de pesadas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(219, 6)
        '
        'ConfiguraciónDeImpresoraToolStripMenuItem
        '
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Name = "ConfiguraciónDeImpresoraToolStripMenuItem"
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Text = "Configuración de impresora"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Incidencias
        '
        Me.TSB_Incidencias.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Incidencias.Image = CType(resources.GetObject("TSB_Incidencias.Image"), System.Drawing.Image)
        Me.TSB_Incidencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Incidencias.Name = "TSB_Incidencias"
        Me.TSB_Incidencias.Size = New System.Drawing.Size(70, 22)
        Me.TSB_Incidencias.Text = "Incidencias"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_GenerarFactura
        '
        Me.TSB_GenerarFactura.Image = My.Resources.Imagenes.Factura_16
        Me.TSB_GenerarFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GenerarFactura.Name = "TSB_GenerarFactura"
        Me.TSB_GenerarFactura.Size = New System.Drawing.Size(108, 22)
        Me.TSB_GenerarFactura.Text = "Generar factura"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Gastos
        '
        Me.TSB_Gastos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Gastos.Image = CType(resources.GetObject("TSB_Gastos.Image"), System.Drawing.Image)
        Me.TSB_Gastos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Gastos.Name = "TSB_Gastos"
        Me.TSB_Gastos.Size = New System.Drawing.Size(46, 22)
        Me.TSB_Gastos.Text = "Gastos"
        Me.TSB_Gastos.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator4.Visible = False
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Imagenes.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(127, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar y cerrar"
        '
        'TSB_CierreParcial
        '
        Me.TSB_CierreParcial.Image = My.Resources.Imagenes.saveHS
        Me.TSB_CierreParcial.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CierreParcial.Name = "TSB_CierreParcial"
        Me.TSB_CierreParcial.Size = New System.Drawing.Size(107, 22)
        Me.TSB_CierreParcial.Text = "Cierre PARCIAL"
        Me.TSB_CierreParcial.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(10, 22)
        Me.TSL_Info.Text = "."
        '
        'GrCabecera
        '
        Me.GrCabecera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCabecera.Controls.Add(Me.GrExpediente)
        Me.GrCabecera.Controls.Add(Me.GroupBox2)
        Me.GrCabecera.Controls.Add(Me.GroupBox1)
        Me.GrCabecera.Controls.Add(Me.FrTotales)
        Me.GrCabecera.Controls.Add(Me.GrTercero)
        Me.GrCabecera.Controls.Add(Me.GrFechas)
        Me.GrCabecera.Controls.Add(Me.GrDocumento)
        Me.GrCabecera.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrCabecera.Location = New System.Drawing.Point(6, 28)
        Me.GrCabecera.Name = "GrCabecera"
        Me.GrCabecera.Size = New System.Drawing.Size(1170, 217)
        Me.GrCabecera.TabIndex = 1
        Me.GrCabecera.TabStop = False
        Me.GrCabecera.Text = "Datos de cabecera"
        '
        'GrExpediente
        '
        Me.GrExpediente.Controls.Add(Me.LContrato)
        Me.GrExpediente.Controls.Add(Me.Label11)
        Me.GrExpediente.Controls.Add(Me.LCodPedidoOri)
        Me.GrExpediente.Controls.Add(Me.LLCodPedidoOrigen)
        Me.GrExpediente.Controls.Add(Me.LExpediente)
        Me.GrExpediente.Controls.Add(Me.LLExpediente)
        Me.GrExpediente.Location = New System.Drawing.Point(880, 20)
        Me.GrExpediente.Name = "GrExpediente"
        Me.GrExpediente.Size = New System.Drawing.Size(265, 190)
        Me.GrExpediente.TabIndex = 9
        Me.GrExpediente.TabStop = False
        '
        'LContrato
        '
        Me.LContrato.BackColor = System.Drawing.SystemColors.Control
        Me.LContrato.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContrato.Cursor = System.Windows.Forms.Cursors.Default
        Me.LContrato.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LContrato.Location = New System.Drawing.Point(82, 18)
        Me.LContrato.Name = "LContrato"
        Me.LContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LContrato.Size = New System.Drawing.Size(177, 21)
        Me.LContrato.TabIndex = 17
        Me.LContrato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Contrato"
        '
        'LCodPedidoOri
        '
        Me.LCodPedidoOri.BackColor = System.Drawing.SystemColors.Control
        Me.LCodPedidoOri.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodPedidoOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodPedidoOri.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCodPedidoOri.Location = New System.Drawing.Point(82, 70)
        Me.LCodPedidoOri.Name = "LCodPedidoOri"
        Me.LCodPedidoOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodPedidoOri.Size = New System.Drawing.Size(177, 21)
        Me.LCodPedidoOri.TabIndex = 16
        Me.LCodPedidoOri.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LLCodPedidoOrigen
        '
        Me.LLCodPedidoOrigen.AutoSize = True
        Me.LLCodPedidoOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.LLCodPedidoOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLCodPedidoOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLCodPedidoOrigen.Location = New System.Drawing.Point(16, 73)
        Me.LLCodPedidoOrigen.Name = "LLCodPedidoOrigen"
        Me.LLCodPedidoOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLCodPedidoOrigen.Size = New System.Drawing.Size(61, 13)
        Me.LLCodPedidoOrigen.TabIndex = 15
        Me.LLCodPedidoOrigen.Text = "Ped. origen"
        '
        'LExpediente
        '
        Me.LExpediente.BackColor = System.Drawing.SystemColors.Control
        Me.LExpediente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LExpediente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpediente.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LExpediente.Location = New System.Drawing.Point(82, 45)
        Me.LExpediente.Name = "LExpediente"
        Me.LExpediente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExpediente.Size = New System.Drawing.Size(177, 21)
        Me.LExpediente.TabIndex = 14
        Me.LExpediente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LLExpediente
        '
        Me.LLExpediente.AutoSize = True
        Me.LLExpediente.BackColor = System.Drawing.SystemColors.Control
        Me.LLExpediente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLExpediente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLExpediente.Location = New System.Drawing.Point(16, 48)
        Me.LLExpediente.Name = "LLExpediente"
        Me.LLExpediente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLExpediente.Size = New System.Drawing.Size(60, 13)
        Me.LLExpediente.TabIndex = 13
        Me.LLExpediente.Text = "Expediente"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TRefOrigen)
        Me.GroupBox2.Controls.Add(Me.BProvOrigen)
        Me.GroupBox2.Controls.Add(Me.TProvOrigen)
        Me.GroupBox2.Controls.Add(Me.LProvOrigen)
        Me.GroupBox2.Controls.Add(Me.BTerceroInterno)
        Me.GroupBox2.Controls.Add(Me.BCentroCoste)
        Me.GroupBox2.Controls.Add(Me.TCentroCoste)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TTerceroInterno)
        Me.GroupBox2.Controls.Add(Me.LTerceroInterno)
        Me.GroupBox2.Location = New System.Drawing.Point(455, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(265, 92)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Departamento"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(165, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Ref."
        '
        'TRefOrigen
        '
        Me.TRefOrigen.AcceptsReturn = True
        Me.TRefOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.TRefOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRefOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRefOrigen.Location = New System.Drawing.Point(198, 61)
        Me.TRefOrigen.MaxLength = 0
        Me.TRefOrigen.Name = "TRefOrigen"
        Me.TRefOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRefOrigen.Size = New System.Drawing.Size(61, 20)
        Me.TRefOrigen.TabIndex = 21
        Me.TRefOrigen.TabStop = False
        '
        'BProvOrigen
        '
        Me.BProvOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.BProvOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BProvOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BProvOrigen.Location = New System.Drawing.Point(126, 61)
        Me.BProvOrigen.Name = "BProvOrigen"
        Me.BProvOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BProvOrigen.Size = New System.Drawing.Size(33, 21)
        Me.BProvOrigen.TabIndex = 18
        Me.BProvOrigen.Text = "..."
        Me.BProvOrigen.UseVisualStyleBackColor = False
        '
        'TProvOrigen
        '
        Me.TProvOrigen.AcceptsReturn = True
        Me.TProvOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.TProvOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProvOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProvOrigen.Location = New System.Drawing.Point(74, 62)
        Me.TProvOrigen.MaxLength = 0
        Me.TProvOrigen.Name = "TProvOrigen"
        Me.TProvOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProvOrigen.Size = New System.Drawing.Size(52, 20)
        Me.TProvOrigen.TabIndex = 20
        Me.TProvOrigen.TabStop = False
        '
        'LProvOrigen
        '
        Me.LProvOrigen.AutoSize = True
        Me.LProvOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.LProvOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LProvOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LProvOrigen.Location = New System.Drawing.Point(2, 65)
        Me.LProvOrigen.Name = "LProvOrigen"
        Me.LProvOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LProvOrigen.Size = New System.Drawing.Size(61, 13)
        Me.LProvOrigen.TabIndex = 19
        Me.LProvOrigen.Text = "Prov.origen"
        '
        'BTerceroInterno
        '
        Me.BTerceroInterno.BackColor = System.Drawing.SystemColors.Control
        Me.BTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTerceroInterno.Location = New System.Drawing.Point(126, 40)
        Me.BTerceroInterno.Name = "BTerceroInterno"
        Me.BTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTerceroInterno.Size = New System.Drawing.Size(33, 21)
        Me.BTerceroInterno.TabIndex = 0
        Me.BTerceroInterno.Text = "..."
        Me.BTerceroInterno.UseVisualStyleBackColor = False
        Me.BTerceroInterno.Visible = False
        '
        'BCentroCoste
        '
        Me.BCentroCoste.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste.Location = New System.Drawing.Point(126, 19)
        Me.BCentroCoste.Name = "BCentroCoste"
        Me.BCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste.TabIndex = 15
        Me.BCentroCoste.Text = "..."
        Me.BCentroCoste.UseVisualStyleBackColor = False
        '
        'TCentroCoste
        '
        Me.TCentroCoste.AcceptsReturn = True
        Me.TCentroCoste.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste.Location = New System.Drawing.Point(74, 20)
        Me.TCentroCoste.MaxLength = 20
        Me.TCentroCoste.Name = "TCentroCoste"
        Me.TCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste.Size = New System.Drawing.Size(52, 20)
        Me.TCentroCoste.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(2, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Centro coste"
        '
        'TTerceroInterno
        '
        Me.TTerceroInterno.AcceptsReturn = True
        Me.TTerceroInterno.BackColor = System.Drawing.SystemColors.Window
        Me.TTerceroInterno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerceroInterno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTerceroInterno.Location = New System.Drawing.Point(74, 41)
        Me.TTerceroInterno.MaxLength = 0
        Me.TTerceroInterno.Name = "TTerceroInterno"
        Me.TTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTerceroInterno.Size = New System.Drawing.Size(52, 20)
        Me.TTerceroInterno.TabIndex = 17
        Me.TTerceroInterno.TabStop = False
        Me.TTerceroInterno.Visible = False
        '
        'LTerceroInterno
        '
        Me.LTerceroInterno.AutoSize = True
        Me.LTerceroInterno.BackColor = System.Drawing.SystemColors.Control
        Me.LTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTerceroInterno.Location = New System.Drawing.Point(2, 44)
        Me.LTerceroInterno.Name = "LTerceroInterno"
        Me.LTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTerceroInterno.Size = New System.Drawing.Size(74, 13)
        Me.LTerceroInterno.TabIndex = 16
        Me.LTerceroInterno.Text = "Cliente interno"
        Me.LTerceroInterno.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.BEstado)
        Me.GroupBox1.Controls.Add(Me.TDe)
        Me.GroupBox1.Controls.Add(Me.LUsuario)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.L_L_13)
        Me.GroupBox1.Controls.Add(Me.LEstado)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 117)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(182, 93)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Usuario"
        '
        'BEstado
        '
        Me.BEstado.BackColor = System.Drawing.SystemColors.Control
        Me.BEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEstado.Location = New System.Drawing.Point(144, 62)
        Me.BEstado.Name = "BEstado"
        Me.BEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEstado.Size = New System.Drawing.Size(33, 21)
        Me.BEstado.TabIndex = 6
        Me.BEstado.TabStop = False
        Me.BEstado.Text = "..."
        Me.BEstado.UseVisualStyleBackColor = False
        '
        'TDe
        '
        Me.TDe.AcceptsReturn = True
        Me.TDe.BackColor = System.Drawing.SystemColors.Window
        Me.TDe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDe.Enabled = False
        Me.TDe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDe.Location = New System.Drawing.Point(52, 18)
        Me.TDe.MaxLength = 10
        Me.TDe.Name = "TDe"
        Me.TDe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDe.Size = New System.Drawing.Size(125, 20)
        Me.TDe.TabIndex = 1
        '
        'LUsuario
        '
        Me.LUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.LUsuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuario.Location = New System.Drawing.Point(52, 40)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuario.Size = New System.Drawing.Size(125, 21)
        Me.LUsuario.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Estado"
        '
        'L_L_13
        '
        Me.L_L_13.AutoSize = True
        Me.L_L_13.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_13.Location = New System.Drawing.Point(6, 21)
        Me.L_L_13.Name = "L_L_13"
        Me.L_L_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_13.Size = New System.Drawing.Size(21, 13)
        Me.L_L_13.TabIndex = 0
        Me.L_L_13.Text = "De"
        '
        'LEstado
        '
        Me.LEstado.BackColor = System.Drawing.SystemColors.Control
        Me.LEstado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEstado.Location = New System.Drawing.Point(52, 62)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstado.Size = New System.Drawing.Size(91, 21)
        Me.LEstado.TabIndex = 5
        '
        'FrTotales
        '
        Me.FrTotales.BackColor = System.Drawing.SystemColors.Control
        Me.FrTotales.Controls.Add(Me.BTotal)
        Me.FrTotales.Controls.Add(Me.LImpIva)
        Me.FrTotales.Controls.Add(Me._L_L_29)
        Me.FrTotales.Controls.Add(Me.LImpTotal)
        Me.FrTotales.Controls.Add(Me.LImpIrpf)
        Me.FrTotales.Controls.Add(Me._L_L_27)
        Me.FrTotales.Controls.Add(Me.LImpBase)
        Me.FrTotales.Controls.Add(Me._L_L_26)
        Me.FrTotales.Controls.Add(Me.LImpDesc)
        Me.FrTotales.Controls.Add(Me.LDesc)
        Me.FrTotales.Controls.Add(Me._L_L_25)
        Me.FrTotales.Controls.Add(Me.LImpBruto)
        Me.FrTotales.Controls.Add(Me._L_L_24)
        Me.FrTotales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTotales.Location = New System.Drawing.Point(726, 20)
        Me.FrTotales.Name = "FrTotales"
        Me.FrTotales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTotales.Size = New System.Drawing.Size(148, 191)
        Me.FrTotales.TabIndex = 7
        Me.FrTotales.TabStop = False
        Me.FrTotales.Text = "Totales"
        '
        'BTotal
        '
        Me.BTotal.BackColor = System.Drawing.SystemColors.Control
        Me.BTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTotal.Location = New System.Drawing.Point(4, 140)
        Me.BTotal.Name = "BTotal"
        Me.BTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTotal.Size = New System.Drawing.Size(40, 21)
        Me.BTotal.TabIndex = 11
        Me.BTotal.Text = "Total"
        Me.ToolTip1.SetToolTip(Me.BTotal, "(F5) Actualizar datos")
        Me.BTotal.UseVisualStyleBackColor = False
        '
        'LImpIva
        '
        Me.LImpIva.BackColor = System.Drawing.SystemColors.Control
        Me.LImpIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpIva.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpIva.Location = New System.Drawing.Point(45, 112)
        Me.LImpIva.Name = "LImpIva"
        Me.LImpIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpIva.Size = New System.Drawing.Size(97, 21)
        Me.LImpIva.TabIndex = 10
        Me.LImpIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_L_L_29
        '
        Me._L_L_29.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_29.Location = New System.Drawing.Point(4, 116)
        Me._L_L_29.Name = "_L_L_29"
        Me._L_L_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_29.Size = New System.Drawing.Size(45, 17)
        Me._L_L_29.TabIndex = 9
        Me._L_L_29.Text = "Iva"
        '
        'LImpTotal
        '
        Me.LImpTotal.BackColor = System.Drawing.SystemColors.Control
        Me.LImpTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpTotal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpTotal.Location = New System.Drawing.Point(45, 140)
        Me.LImpTotal.Name = "LImpTotal"
        Me.LImpTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpTotal.Size = New System.Drawing.Size(97, 21)
        Me.LImpTotal.TabIndex = 12
        Me.LImpTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LImpIrpf
        '
        Me.LImpIrpf.BackColor = System.Drawing.SystemColors.Control
        Me.LImpIrpf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpIrpf.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpIrpf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpIrpf.Location = New System.Drawing.Point(45, 92)
        Me.LImpIrpf.Name = "LImpIrpf"
        Me.LImpIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpIrpf.Size = New System.Drawing.Size(97, 21)
        Me.LImpIrpf.TabIndex = 8
        Me.LImpIrpf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_L_L_27
        '
        Me._L_L_27.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_27.Location = New System.Drawing.Point(4, 96)
        Me._L_L_27.Name = "_L_L_27"
        Me._L_L_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_27.Size = New System.Drawing.Size(45, 17)
        Me._L_L_27.TabIndex = 7
        Me._L_L_27.Text = "Irpf"
        '
        'LImpBase
        '
        Me.LImpBase.BackColor = System.Drawing.SystemColors.Control
        Me.LImpBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpBase.Location = New System.Drawing.Point(45, 64)
        Me.LImpBase.Name = "LImpBase"
        Me.LImpBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpBase.Size = New System.Drawing.Size(97, 21)
        Me.LImpBase.TabIndex = 6
        Me.LImpBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_L_L_26
        '
        Me._L_L_26.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_26.Location = New System.Drawing.Point(4, 68)
        Me._L_L_26.Name = "_L_L_26"
        Me._L_L_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_26.Size = New System.Drawing.Size(45, 17)
        Me._L_L_26.TabIndex = 5
        Me._L_L_26.Text = "Base"
        '
        'LImpDesc
        '
        Me.LImpDesc.BackColor = System.Drawing.SystemColors.Control
        Me.LImpDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpDesc.Location = New System.Drawing.Point(68, 40)
        Me.LImpDesc.Name = "LImpDesc"
        Me.LImpDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpDesc.Size = New System.Drawing.Size(74, 21)
        Me.LImpDesc.TabIndex = 4
        Me.LImpDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LDesc
        '
        Me.LDesc.BackColor = System.Drawing.SystemColors.Control
        Me.LDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDesc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDesc.Location = New System.Drawing.Point(45, 40)
        Me.LDesc.Name = "LDesc"
        Me.LDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDesc.Size = New System.Drawing.Size(24, 21)
        Me.LDesc.TabIndex = 3
        Me.LDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_L_L_25
        '
        Me._L_L_25.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_25.Location = New System.Drawing.Point(4, 44)
        Me._L_L_25.Name = "_L_L_25"
        Me._L_L_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_25.Size = New System.Drawing.Size(45, 17)
        Me._L_L_25.TabIndex = 2
        Me._L_L_25.Text = "Desc."
        '
        'LImpBruto
        '
        Me.LImpBruto.BackColor = System.Drawing.SystemColors.Control
        Me.LImpBruto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImpBruto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpBruto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImpBruto.Location = New System.Drawing.Point(45, 16)
        Me.LImpBruto.Name = "LImpBruto"
        Me.LImpBruto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpBruto.Size = New System.Drawing.Size(97, 21)
        Me.LImpBruto.TabIndex = 1
        Me.LImpBruto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_L_L_24
        '
        Me._L_L_24.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_24.Location = New System.Drawing.Point(4, 20)
        Me._L_L_24.Name = "_L_L_24"
        Me._L_L_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_24.Size = New System.Drawing.Size(45, 17)
        Me._L_L_24.TabIndex = 0
        Me._L_L_24.Text = "Bruto"
        '
        'GrTercero
        '
        Me.GrTercero.Controls.Add(Me.BGenerico)
        Me.GrTercero.Controls.Add(Me.TPara)
        Me.GrTercero.Controls.Add(Me.L_L_12)
        Me.GrTercero.Controls.Add(Me.ImBloqueo)
        Me.GrTercero.Controls.Add(Me.TCentro)
        Me.GrTercero.Controls.Add(Me.BCentro)
        Me.GrTercero.Controls.Add(Me.L_L_9)
        Me.GrTercero.Controls.Add(Me.LCentro)
        Me.GrTercero.Controls.Add(Me.BTipoTercero)
        Me.GrTercero.Controls.Add(Me.BTercero)
        Me.GrTercero.Controls.Add(Me.TTercero)
        Me.GrTercero.Controls.Add(Me.LTipoTercero)
        Me.GrTercero.Controls.Add(Me.LTercero)
        Me.GrTercero.Controls.Add(Me.L_L_2)
        Me.GrTercero.Location = New System.Drawing.Point(195, 114)
        Me.GrTercero.Name = "GrTercero"
        Me.GrTercero.Size = New System.Drawing.Size(525, 96)
        Me.GrTercero.TabIndex = 2
        Me.GrTercero.TabStop = False
        Me.GrTercero.Text = "Proveedor"
        '
        'BGenerico
        '
        Me.BGenerico.BackColor = System.Drawing.SystemColors.Control
        Me.BGenerico.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGenerico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGenerico.Location = New System.Drawing.Point(386, 61)
        Me.BGenerico.Name = "BGenerico"
        Me.BGenerico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGenerico.Size = New System.Drawing.Size(133, 21)
        Me.BGenerico.TabIndex = 129
        Me.BGenerico.Text = "GENERICO"
        Me.BGenerico.UseVisualStyleBackColor = False
        Me.BGenerico.Visible = False
        '
        'TPara
        '
        Me.TPara.AcceptsReturn = True
        Me.TPara.BackColor = System.Drawing.SystemColors.Window
        Me.TPara.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPara.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPara.Location = New System.Drawing.Point(64, 58)
        Me.TPara.MaxLength = 20
        Me.TPara.Name = "TPara"
        Me.TPara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPara.Size = New System.Drawing.Size(104, 20)
        Me.TPara.TabIndex = 12
        '
        'L_L_12
        '
        Me.L_L_12.AutoSize = True
        Me.L_L_12.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_12.Location = New System.Drawing.Point(2, 61)
        Me.L_L_12.Name = "L_L_12"
        Me.L_L_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_12.Size = New System.Drawing.Size(38, 13)
        Me.L_L_12.TabIndex = 11
        Me.L_L_12.Text = "Att. de"
        '
        'ImBloqueo
        '
        Me.ImBloqueo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImBloqueo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImBloqueo.Image = CType(resources.GetObject("ImBloqueo.Image"), System.Drawing.Image)
        Me.ImBloqueo.Location = New System.Drawing.Point(497, 15)
        Me.ImBloqueo.Name = "ImBloqueo"
        Me.ImBloqueo.Size = New System.Drawing.Size(22, 22)
        Me.ImBloqueo.TabIndex = 128
        Me.ImBloqueo.TabStop = False
        Me.ImBloqueo.Visible = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.Enabled = False
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(64, 37)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(71, 20)
        Me.TCentro.TabIndex = 8
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.Enabled = False
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(135, 36)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 9
        Me.BCentro.TabStop = False
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        '
        'L_L_9
        '
        Me.L_L_9.AutoSize = True
        Me.L_L_9.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_9.Location = New System.Drawing.Point(1, 40)
        Me.L_L_9.Name = "L_L_9"
        Me.L_L_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_9.Size = New System.Drawing.Size(38, 13)
        Me.L_L_9.TabIndex = 7
        Me.L_L_9.Text = "Centro"
        '
        'LCentro
        '
        Me.LCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentro.Location = New System.Drawing.Point(169, 37)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(350, 21)
        Me.LCentro.TabIndex = 10
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(198, 16)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 4
        Me.BTipoTercero.TabStop = False
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(135, 15)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 2
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(64, 16)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(71, 20)
        Me.TTercero.TabIndex = 1
        '
        'LTipoTercero
        '
        Me.LTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipoTercero.Location = New System.Drawing.Point(169, 16)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTercero.Size = New System.Drawing.Size(29, 21)
        Me.LTipoTercero.TabIndex = 3
        '
        'LTercero
        '
        Me.LTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTercero.Location = New System.Drawing.Point(231, 15)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(288, 22)
        Me.LTercero.TabIndex = 6
        '
        'L_L_2
        '
        Me.L_L_2.AutoSize = True
        Me.L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_2.Location = New System.Drawing.Point(2, 19)
        Me.L_L_2.Name = "L_L_2"
        Me.L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_2.Size = New System.Drawing.Size(56, 13)
        Me.L_L_2.TabIndex = 0
        Me.L_L_2.Text = "&Proveedor"
        '
        'GrFechas
        '
        Me.GrFechas.Controls.Add(Me.LFechaCierre)
        Me.GrFechas.Controls.Add(Me.Label1)
        Me.GrFechas.Controls.Add(Me.BFechaEntrega)
        Me.GrFechas.Controls.Add(Me.TFechaEntrega)
        Me.GrFechas.Controls.Add(Me.BFechaPedido)
        Me.GrFechas.Controls.Add(Me.TFechaPedido)
        Me.GrFechas.Controls.Add(Me.LFechaEntrega)
        Me.GrFechas.Controls.Add(Me.LFechaPedido)
        Me.GrFechas.Controls.Add(Me.L_L_1)
        Me.GrFechas.Controls.Add(Me.L_L_0)
        Me.GrFechas.Location = New System.Drawing.Point(195, 19)
        Me.GrFechas.Name = "GrFechas"
        Me.GrFechas.Size = New System.Drawing.Size(254, 92)
        Me.GrFechas.TabIndex = 1
        Me.GrFechas.TabStop = False
        Me.GrFechas.Text = "Fechas"
        '
        'LFechaCierre
        '
        Me.LFechaCierre.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaCierre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaCierre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaCierre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFechaCierre.Location = New System.Drawing.Point(64, 65)
        Me.LFechaCierre.Name = "LFechaCierre"
        Me.LFechaCierre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaCierre.Size = New System.Drawing.Size(182, 21)
        Me.LFechaCierre.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Recepción"
        '
        'BFechaEntrega
        '
        Me.BFechaEntrega.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntrega.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntrega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntrega.Location = New System.Drawing.Point(156, 42)
        Me.BFechaEntrega.Name = "BFechaEntrega"
        Me.BFechaEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntrega.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntrega.TabIndex = 6
        Me.BFechaEntrega.TabStop = False
        Me.BFechaEntrega.Text = "..."
        Me.BFechaEntrega.UseVisualStyleBackColor = False
        '
        'TFechaEntrega
        '
        Me.TFechaEntrega.AcceptsReturn = True
        Me.TFechaEntrega.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntrega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntrega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntrega.Location = New System.Drawing.Point(64, 43)
        Me.TFechaEntrega.MaxLength = 0
        Me.TFechaEntrega.Name = "TFechaEntrega"
        Me.TFechaEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntrega.Size = New System.Drawing.Size(91, 20)
        Me.TFechaEntrega.TabIndex = 5
        '
        'BFechaPedido
        '
        Me.BFechaPedido.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaPedido.Location = New System.Drawing.Point(156, 21)
        Me.BFechaPedido.Name = "BFechaPedido"
        Me.BFechaPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaPedido.Size = New System.Drawing.Size(33, 21)
        Me.BFechaPedido.TabIndex = 2
        Me.BFechaPedido.TabStop = False
        Me.BFechaPedido.Text = "..."
        Me.BFechaPedido.UseVisualStyleBackColor = False
        '
        'TFechaPedido
        '
        Me.TFechaPedido.AcceptsReturn = True
        Me.TFechaPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaPedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaPedido.Location = New System.Drawing.Point(64, 22)
        Me.TFechaPedido.MaxLength = 0
        Me.TFechaPedido.Name = "TFechaPedido"
        Me.TFechaPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaPedido.Size = New System.Drawing.Size(91, 20)
        Me.TFechaPedido.TabIndex = 1
        '
        'LFechaEntrega
        '
        Me.LFechaEntrega.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaEntrega.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaEntrega.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaEntrega.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFechaEntrega.Location = New System.Drawing.Point(190, 41)
        Me.LFechaEntrega.Name = "LFechaEntrega"
        Me.LFechaEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaEntrega.Size = New System.Drawing.Size(56, 21)
        Me.LFechaEntrega.TabIndex = 7
        '
        'LFechaPedido
        '
        Me.LFechaPedido.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaPedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaPedido.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFechaPedido.Location = New System.Drawing.Point(190, 21)
        Me.LFechaPedido.Name = "LFechaPedido"
        Me.LFechaPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaPedido.Size = New System.Drawing.Size(56, 21)
        Me.LFechaPedido.TabIndex = 3
        '
        'L_L_1
        '
        Me.L_L_1.AutoSize = True
        Me.L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_1.Location = New System.Drawing.Point(5, 46)
        Me.L_L_1.Name = "L_L_1"
        Me.L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_1.Size = New System.Drawing.Size(44, 13)
        Me.L_L_1.TabIndex = 4
        Me.L_L_1.Text = "Entrega"
        '
        'L_L_0
        '
        Me.L_L_0.AutoSize = True
        Me.L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_0.Location = New System.Drawing.Point(5, 24)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(40, 13)
        Me.L_L_0.TabIndex = 0
        Me.L_L_0.Text = "Pedido"
        '
        'GrDocumento
        '
        Me.GrDocumento.Controls.Add(Me.TRefTercero)
        Me.GrDocumento.Controls.Add(Me.L_L_20)
        Me.GrDocumento.Controls.Add(Me.TNumero)
        Me.GrDocumento.Controls.Add(Me.LNumero)
        Me.GrDocumento.Controls.Add(Me.TSerie)
        Me.GrDocumento.Controls.Add(Me.LSerie)
        Me.GrDocumento.Controls.Add(Me.LCodPedido)
        Me.GrDocumento.Location = New System.Drawing.Point(6, 19)
        Me.GrDocumento.Name = "GrDocumento"
        Me.GrDocumento.Size = New System.Drawing.Size(183, 92)
        Me.GrDocumento.TabIndex = 0
        Me.GrDocumento.TabStop = False
        Me.GrDocumento.Text = "Documento"
        '
        'TRefTercero
        '
        Me.TRefTercero.AcceptsReturn = True
        Me.TRefTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TRefTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRefTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRefTercero.Location = New System.Drawing.Point(112, 64)
        Me.TRefTercero.MaxLength = 25
        Me.TRefTercero.Name = "TRefTercero"
        Me.TRefTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRefTercero.Size = New System.Drawing.Size(66, 20)
        Me.TRefTercero.TabIndex = 6
        '
        'L_L_20
        '
        Me.L_L_20.AutoSize = True
        Me.L_L_20.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_20.Location = New System.Drawing.Point(6, 67)
        Me.L_L_20.Name = "L_L_20"
        Me.L_L_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_20.Size = New System.Drawing.Size(108, 13)
        Me.L_L_20.TabIndex = 5
        Me.L_L_20.Text = "Nº albarán proveedor"
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TNumero.Location = New System.Drawing.Point(112, 40)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(66, 20)
        Me.TNumero.TabIndex = 4
        '
        'LNumero
        '
        Me.LNumero.AutoSize = True
        Me.LNumero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNumero.Location = New System.Drawing.Point(70, 43)
        Me.LNumero.Name = "LNumero"
        Me.LNumero.Size = New System.Drawing.Size(44, 13)
        Me.LNumero.TabIndex = 3
        Me.LNumero.Text = "Número"
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TSerie.Location = New System.Drawing.Point(37, 40)
        Me.TSerie.MaxLength = 2
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(29, 20)
        Me.TSerie.TabIndex = 2
        '
        'LSerie
        '
        Me.LSerie.AutoSize = True
        Me.LSerie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSerie.Location = New System.Drawing.Point(6, 43)
        Me.LSerie.Name = "LSerie"
        Me.LSerie.Size = New System.Drawing.Size(31, 13)
        Me.LSerie.TabIndex = 1
        Me.LSerie.Text = "Serie"
        '
        'LCodPedido
        '
        Me.LCodPedido.AutoSize = True
        Me.LCodPedido.Location = New System.Drawing.Point(6, 20)
        Me.LCodPedido.Name = "LCodPedido"
        Me.LCodPedido.Size = New System.Drawing.Size(90, 13)
        Me.LCodPedido.TabIndex = 0
        Me.LCodPedido.Text = "Código de pedido"
        '
        'TObserva
        '
        Me.TObserva.AcceptsReturn = True
        Me.TObserva.BackColor = System.Drawing.SystemColors.Window
        Me.TObserva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObserva.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObserva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObserva.Location = New System.Drawing.Point(0, 0)
        Me.TObserva.MaxLength = 0
        Me.TObserva.Multiline = True
        Me.TObserva.Name = "TObserva"
        Me.TObserva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObserva.Size = New System.Drawing.Size(1162, 364)
        Me.TObserva.TabIndex = 11
        '
        'L_L_22
        '
        Me.L_L_22.AutoSize = True
        Me.L_L_22.BackColor = System.Drawing.Color.Transparent
        Me.L_L_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_22.Location = New System.Drawing.Point(166, 70)
        Me.L_L_22.Name = "L_L_22"
        Me.L_L_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_22.Size = New System.Drawing.Size(23, 13)
        Me.L_L_22.TabIndex = 5
        Me.L_L_22.Text = "día"
        Me.L_L_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_L_16
        '
        Me.L_L_16.AutoSize = True
        Me.L_L_16.BackColor = System.Drawing.Color.Transparent
        Me.L_L_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_16.Location = New System.Drawing.Point(2, 49)
        Me.L_L_16.Name = "L_L_16"
        Me.L_L_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_16.Size = New System.Drawing.Size(58, 13)
        Me.L_L_16.TabIndex = 0
        Me.L_L_16.Text = "Transporte"
        '
        'L_L_18
        '
        Me.L_L_18.AutoSize = True
        Me.L_L_18.BackColor = System.Drawing.Color.Transparent
        Me.L_L_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_18.Location = New System.Drawing.Point(2, 112)
        Me.L_L_18.Name = "L_L_18"
        Me.L_L_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_18.Size = New System.Drawing.Size(36, 13)
        Me.L_L_18.TabIndex = 12
        Me.L_L_18.Text = "Divisa"
        '
        'L_L_21
        '
        Me.L_L_21.AutoSize = True
        Me.L_L_21.BackColor = System.Drawing.Color.Transparent
        Me.L_L_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_21.Location = New System.Drawing.Point(2, 71)
        Me.L_L_21.Name = "L_L_21"
        Me.L_L_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_21.Size = New System.Drawing.Size(63, 13)
        Me.L_L_21.TabIndex = 2
        Me.L_L_21.Text = "Forma pago"
        '
        'L_L_14
        '
        Me.L_L_14.AutoSize = True
        Me.L_L_14.BackColor = System.Drawing.Color.Transparent
        Me.L_L_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_14.Location = New System.Drawing.Point(2, 91)
        Me.L_L_14.Name = "L_L_14"
        Me.L_L_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_14.Size = New System.Drawing.Size(65, 13)
        Me.L_L_14.TabIndex = 7
        Me.L_L_14.Text = "Condiciones"
        '
        'LCambio_0
        '
        Me.LCambio_0.BackColor = System.Drawing.SystemColors.Control
        Me.LCambio_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCambio_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCambio_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCambio_0.Location = New System.Drawing.Point(150, 109)
        Me.LCambio_0.Name = "LCambio_0"
        Me.LCambio_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCambio_0.Size = New System.Drawing.Size(65, 21)
        Me.LCambio_0.TabIndex = 14
        Me.LCambio_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LCambio_1
        '
        Me.LCambio_1.BackColor = System.Drawing.SystemColors.Control
        Me.LCambio_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCambio_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCambio_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCambio_1.Location = New System.Drawing.Point(217, 109)
        Me.LCambio_1.Name = "LCambio_1"
        Me.LCambio_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCambio_1.Size = New System.Drawing.Size(65, 21)
        Me.LCambio_1.TabIndex = 15
        Me.LCambio_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TTransporte
        '
        Me.TTransporte.AcceptsReturn = True
        Me.TTransporte.BackColor = System.Drawing.SystemColors.Window
        Me.TTransporte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTransporte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTransporte.Location = New System.Drawing.Point(69, 46)
        Me.TTransporte.MaxLength = 30
        Me.TTransporte.Name = "TTransporte"
        Me.TTransporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTransporte.Size = New System.Drawing.Size(213, 20)
        Me.TTransporte.TabIndex = 1
        '
        'CoDivisa
        '
        Me.CoDivisa.BackColor = System.Drawing.SystemColors.Window
        Me.CoDivisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDivisa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDivisa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDivisa.Location = New System.Drawing.Point(69, 109)
        Me.CoDivisa.Name = "CoDivisa"
        Me.CoDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDivisa.Size = New System.Drawing.Size(78, 21)
        Me.CoDivisa.TabIndex = 13
        '
        'TFPago
        '
        Me.TFPago.AcceptsReturn = True
        Me.TFPago.BackColor = System.Drawing.SystemColors.Window
        Me.TFPago.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFPago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFPago.Location = New System.Drawing.Point(69, 67)
        Me.TFPago.MaxLength = 30
        Me.TFPago.Name = "TFPago"
        Me.TFPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFPago.Size = New System.Drawing.Size(57, 20)
        Me.TFPago.TabIndex = 3
        '
        'BFPago
        '
        Me.BFPago.BackColor = System.Drawing.SystemColors.Control
        Me.BFPago.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFPago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFPago.Location = New System.Drawing.Point(127, 67)
        Me.BFPago.Name = "BFPago"
        Me.BFPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFPago.Size = New System.Drawing.Size(33, 21)
        Me.BFPago.TabIndex = 4
        Me.BFPago.Text = "..."
        Me.BFPago.UseVisualStyleBackColor = False
        '
        'TDiaPago
        '
        Me.TDiaPago.AcceptsReturn = True
        Me.TDiaPago.BackColor = System.Drawing.SystemColors.Window
        Me.TDiaPago.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDiaPago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDiaPago.Location = New System.Drawing.Point(201, 67)
        Me.TDiaPago.MaxLength = 30
        Me.TDiaPago.Name = "TDiaPago"
        Me.TDiaPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDiaPago.Size = New System.Drawing.Size(81, 20)
        Me.TDiaPago.TabIndex = 6
        '
        'TCondiciones
        '
        Me.TCondiciones.AcceptsReturn = True
        Me.TCondiciones.BackColor = System.Drawing.SystemColors.Window
        Me.TCondiciones.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCondiciones.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCondiciones.Location = New System.Drawing.Point(69, 88)
        Me.TCondiciones.MaxLength = 30
        Me.TCondiciones.Name = "TCondiciones"
        Me.TCondiciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCondiciones.Size = New System.Drawing.Size(178, 20)
        Me.TCondiciones.TabIndex = 8
        '
        'BCondiciones
        '
        Me.BCondiciones.BackColor = System.Drawing.SystemColors.Control
        Me.BCondiciones.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCondiciones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCondiciones.Location = New System.Drawing.Point(250, 88)
        Me.BCondiciones.Name = "BCondiciones"
        Me.BCondiciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCondiciones.Size = New System.Drawing.Size(33, 21)
        Me.BCondiciones.TabIndex = 9
        Me.BCondiciones.Text = "..."
        Me.BCondiciones.UseVisualStyleBackColor = False
        '
        'L_L_28
        '
        Me.L_L_28.AutoSize = True
        Me.L_L_28.BackColor = System.Drawing.Color.Transparent
        Me.L_L_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_28.Location = New System.Drawing.Point(6, 23)
        Me.L_L_28.Name = "L_L_28"
        Me.L_L_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_28.Size = New System.Drawing.Size(74, 13)
        Me.L_L_28.TabIndex = 0
        Me.L_L_28.Text = "Pais de origen"
        '
        'L_L_30
        '
        Me.L_L_30.AutoSize = True
        Me.L_L_30.BackColor = System.Drawing.Color.Transparent
        Me.L_L_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_30.Location = New System.Drawing.Point(6, 44)
        Me.L_L_30.Name = "L_L_30"
        Me.L_L_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_30.Size = New System.Drawing.Size(79, 13)
        Me.L_L_30.TabIndex = 2
        Me.L_L_30.Text = "Pais de crianza"
        '
        'L_L_31
        '
        Me.L_L_31.AutoSize = True
        Me.L_L_31.BackColor = System.Drawing.Color.Transparent
        Me.L_L_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_31.Location = New System.Drawing.Point(6, 65)
        Me.L_L_31.Name = "L_L_31"
        Me.L_L_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_31.Size = New System.Drawing.Size(86, 13)
        Me.L_L_31.TabIndex = 4
        Me.L_L_31.Text = "Pais de sacrificio"
        '
        'L_L_34
        '
        Me.L_L_34.AutoSize = True
        Me.L_L_34.BackColor = System.Drawing.Color.Transparent
        Me.L_L_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_34.Location = New System.Drawing.Point(6, 86)
        Me.L_L_34.Name = "L_L_34"
        Me.L_L_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_34.Size = New System.Drawing.Size(77, 13)
        Me.L_L_34.TabIndex = 6
        Me.L_L_34.Text = "NRS matadero"
        '
        'TPaisOrigen
        '
        Me.TPaisOrigen.AcceptsReturn = True
        Me.TPaisOrigen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TPaisOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisOrigen.Location = New System.Drawing.Point(93, 19)
        Me.TPaisOrigen.MaxLength = 25
        Me.TPaisOrigen.Name = "TPaisOrigen"
        Me.TPaisOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisOrigen.Size = New System.Drawing.Size(160, 20)
        Me.TPaisOrigen.TabIndex = 1
        Me.TPaisOrigen.TabStop = False
        '
        'TPaisCrianza
        '
        Me.TPaisCrianza.AcceptsReturn = True
        Me.TPaisCrianza.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TPaisCrianza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisCrianza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisCrianza.Location = New System.Drawing.Point(93, 40)
        Me.TPaisCrianza.MaxLength = 25
        Me.TPaisCrianza.Name = "TPaisCrianza"
        Me.TPaisCrianza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisCrianza.Size = New System.Drawing.Size(160, 20)
        Me.TPaisCrianza.TabIndex = 3
        Me.TPaisCrianza.TabStop = False
        '
        'TPaisSacrificio
        '
        Me.TPaisSacrificio.AcceptsReturn = True
        Me.TPaisSacrificio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TPaisSacrificio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisSacrificio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisSacrificio.Location = New System.Drawing.Point(93, 61)
        Me.TPaisSacrificio.MaxLength = 25
        Me.TPaisSacrificio.Name = "TPaisSacrificio"
        Me.TPaisSacrificio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisSacrificio.Size = New System.Drawing.Size(160, 20)
        Me.TPaisSacrificio.TabIndex = 5
        Me.TPaisSacrificio.TabStop = False
        '
        'TNRSMatadero
        '
        Me.TNRSMatadero.AcceptsReturn = True
        Me.TNRSMatadero.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TNRSMatadero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNRSMatadero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNRSMatadero.Location = New System.Drawing.Point(93, 82)
        Me.TNRSMatadero.MaxLength = 25
        Me.TNRSMatadero.Name = "TNRSMatadero"
        Me.TNRSMatadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNRSMatadero.Size = New System.Drawing.Size(160, 20)
        Me.TNRSMatadero.TabIndex = 7
        Me.TNRSMatadero.TabStop = False
        '
        'FrDespiece
        '
        Me.FrDespiece.BackColor = System.Drawing.Color.Transparent
        Me.FrDespiece.Controls.Add(Me.TLoteDespiece)
        Me.FrDespiece.Controls.Add(Me.Label3)
        Me.FrDespiece.Controls.Add(Me.TParte)
        Me.FrDespiece.Controls.Add(Me.ChPreguntarNumOrden)
        Me.FrDespiece.Controls.Add(Me.TDespieceEti)
        Me.FrDespiece.Controls.Add(Me.BDespieceEti)
        Me.FrDespiece.Controls.Add(Me.TDespieceTipo)
        Me.FrDespiece.Controls.Add(Me.BDespieceTipo)
        Me.FrDespiece.Controls.Add(Me.L_L_35)
        Me.FrDespiece.Controls.Add(Me.L_L_33)
        Me.FrDespiece.Controls.Add(Me.L_L_32)
        Me.FrDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDespiece.Location = New System.Drawing.Point(5, 34)
        Me.FrDespiece.Name = "FrDespiece"
        Me.FrDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDespiece.Size = New System.Drawing.Size(277, 120)
        Me.FrDespiece.TabIndex = 1
        Me.FrDespiece.TabStop = False
        Me.FrDespiece.Visible = False
        '
        'TLoteDespiece
        '
        Me.TLoteDespiece.AcceptsReturn = True
        Me.TLoteDespiece.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TLoteDespiece.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLoteDespiece.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLoteDespiece.Location = New System.Drawing.Point(136, 75)
        Me.TLoteDespiece.MaxLength = 8
        Me.TLoteDespiece.Name = "TLoteDespiece"
        Me.TLoteDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLoteDespiece.Size = New System.Drawing.Size(133, 20)
        Me.TLoteDespiece.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(4, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(125, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Lote de despiece predef."
        '
        'TParte
        '
        Me.TParte.AcceptsReturn = True
        Me.TParte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TParte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TParte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TParte.Location = New System.Drawing.Point(136, 54)
        Me.TParte.MaxLength = 8
        Me.TParte.Name = "TParte"
        Me.TParte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TParte.Size = New System.Drawing.Size(133, 20)
        Me.TParte.TabIndex = 7
        '
        'ChPreguntarNumOrden
        '
        Me.ChPreguntarNumOrden.AutoSize = True
        Me.ChPreguntarNumOrden.BackColor = System.Drawing.Color.Transparent
        Me.ChPreguntarNumOrden.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPreguntarNumOrden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPreguntarNumOrden.Location = New System.Drawing.Point(10, 99)
        Me.ChPreguntarNumOrden.Name = "ChPreguntarNumOrden"
        Me.ChPreguntarNumOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPreguntarNumOrden.Size = New System.Drawing.Size(240, 17)
        Me.ChPreguntarNumOrden.TabIndex = 8
        Me.ChPreguntarNumOrden.Text = "Preguntar número de orden de entrada a sala"
        Me.ChPreguntarNumOrden.UseVisualStyleBackColor = False
        '
        'TDespieceEti
        '
        Me.TDespieceEti.AcceptsReturn = True
        Me.TDespieceEti.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TDespieceEti.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDespieceEti.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDespieceEti.Location = New System.Drawing.Point(136, 33)
        Me.TDespieceEti.MaxLength = 0
        Me.TDespieceEti.Name = "TDespieceEti"
        Me.TDespieceEti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDespieceEti.Size = New System.Drawing.Size(99, 20)
        Me.TDespieceEti.TabIndex = 4
        '
        'BDespieceEti
        '
        Me.BDespieceEti.BackColor = System.Drawing.SystemColors.Control
        Me.BDespieceEti.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDespieceEti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDespieceEti.Location = New System.Drawing.Point(236, 33)
        Me.BDespieceEti.Name = "BDespieceEti"
        Me.BDespieceEti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDespieceEti.Size = New System.Drawing.Size(33, 21)
        Me.BDespieceEti.TabIndex = 5
        Me.BDespieceEti.Text = "..."
        Me.BDespieceEti.UseVisualStyleBackColor = False
        '
        'TDespieceTipo
        '
        Me.TDespieceTipo.AcceptsReturn = True
        Me.TDespieceTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TDespieceTipo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDespieceTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDespieceTipo.Location = New System.Drawing.Point(136, 12)
        Me.TDespieceTipo.MaxLength = 0
        Me.TDespieceTipo.Name = "TDespieceTipo"
        Me.TDespieceTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDespieceTipo.Size = New System.Drawing.Size(99, 20)
        Me.TDespieceTipo.TabIndex = 1
        '
        'BDespieceTipo
        '
        Me.BDespieceTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BDespieceTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDespieceTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDespieceTipo.Location = New System.Drawing.Point(236, 12)
        Me.BDespieceTipo.Name = "BDespieceTipo"
        Me.BDespieceTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDespieceTipo.Size = New System.Drawing.Size(33, 21)
        Me.BDespieceTipo.TabIndex = 2
        Me.BDespieceTipo.Text = "..."
        Me.BDespieceTipo.UseVisualStyleBackColor = False
        '
        'L_L_35
        '
        Me.L_L_35.AutoSize = True
        Me.L_L_35.BackColor = System.Drawing.Color.Transparent
        Me.L_L_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_35.Location = New System.Drawing.Point(4, 58)
        Me.L_L_35.Name = "L_L_35"
        Me.L_L_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_35.Size = New System.Drawing.Size(82, 13)
        Me.L_L_35.TabIndex = 6
        Me.L_L_35.Text = "Parte de trabajo"
        '
        'L_L_33
        '
        Me.L_L_33.AutoSize = True
        Me.L_L_33.BackColor = System.Drawing.Color.Transparent
        Me.L_L_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_33.Location = New System.Drawing.Point(4, 37)
        Me.L_L_33.Name = "L_L_33"
        Me.L_L_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_33.Size = New System.Drawing.Size(113, 13)
        Me.L_L_33.TabIndex = 3
        Me.L_L_33.Text = "Etiqueta interior piezas"
        '
        'L_L_32
        '
        Me.L_L_32.AutoSize = True
        Me.L_L_32.BackColor = System.Drawing.Color.Transparent
        Me.L_L_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_32.Location = New System.Drawing.Point(4, 16)
        Me.L_L_32.Name = "L_L_32"
        Me.L_L_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_32.Size = New System.Drawing.Size(89, 13)
        Me.L_L_32.TabIndex = 0
        Me.L_L_32.Text = "Tipo de despiece"
        '
        'ChDespiece
        '
        Me.ChDespiece.AutoSize = True
        Me.ChDespiece.BackColor = System.Drawing.Color.Transparent
        Me.ChDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDespiece.Location = New System.Drawing.Point(5, 19)
        Me.ChDespiece.Name = "ChDespiece"
        Me.ChDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDespiece.Size = New System.Drawing.Size(153, 17)
        Me.ChDespiece.TabIndex = 0
        Me.ChDespiece.Text = "Entrada directa a despiece"
        Me.ChDespiece.UseVisualStyleBackColor = False
        '
        'TEntrega_5
        '
        Me.TEntrega_5.AcceptsReturn = True
        Me.TEntrega_5.BackColor = System.Drawing.SystemColors.Control
        Me.TEntrega_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntrega_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntrega_5.Location = New System.Drawing.Point(96, 83)
        Me.TEntrega_5.MaxLength = 20
        Me.TEntrega_5.Name = "TEntrega_5"
        Me.TEntrega_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntrega_5.Size = New System.Drawing.Size(179, 20)
        Me.TEntrega_5.TabIndex = 6
        Me.TEntrega_5.TabStop = False
        '
        'BDelEntrega
        '
        Me.BDelEntrega.BackColor = System.Drawing.SystemColors.Control
        Me.BDelEntrega.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDelEntrega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDelEntrega.Location = New System.Drawing.Point(59, 19)
        Me.BDelEntrega.Name = "BDelEntrega"
        Me.BDelEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDelEntrega.Size = New System.Drawing.Size(33, 21)
        Me.BDelEntrega.TabIndex = 1
        Me.BDelEntrega.Text = "..."
        Me.BDelEntrega.UseVisualStyleBackColor = False
        '
        'TEntrega_4
        '
        Me.TEntrega_4.AcceptsReturn = True
        Me.TEntrega_4.BackColor = System.Drawing.SystemColors.Control
        Me.TEntrega_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntrega_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntrega_4.Location = New System.Drawing.Point(10, 83)
        Me.TEntrega_4.MaxLength = 20
        Me.TEntrega_4.Name = "TEntrega_4"
        Me.TEntrega_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntrega_4.Size = New System.Drawing.Size(85, 20)
        Me.TEntrega_4.TabIndex = 6
        Me.TEntrega_4.TabStop = False
        '
        'TEntrega_3
        '
        Me.TEntrega_3.AcceptsReturn = True
        Me.TEntrega_3.BackColor = System.Drawing.SystemColors.Control
        Me.TEntrega_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntrega_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntrega_3.Location = New System.Drawing.Point(206, 62)
        Me.TEntrega_3.MaxLength = 10
        Me.TEntrega_3.Name = "TEntrega_3"
        Me.TEntrega_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntrega_3.Size = New System.Drawing.Size(69, 20)
        Me.TEntrega_3.TabIndex = 5
        Me.TEntrega_3.TabStop = False
        '
        'TEntrega_2
        '
        Me.TEntrega_2.AcceptsReturn = True
        Me.TEntrega_2.BackColor = System.Drawing.SystemColors.Control
        Me.TEntrega_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntrega_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntrega_2.Location = New System.Drawing.Point(40, 62)
        Me.TEntrega_2.MaxLength = 50
        Me.TEntrega_2.Name = "TEntrega_2"
        Me.TEntrega_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntrega_2.Size = New System.Drawing.Size(165, 20)
        Me.TEntrega_2.TabIndex = 4
        Me.TEntrega_2.TabStop = False
        '
        'TEntrega_1
        '
        Me.TEntrega_1.AcceptsReturn = True
        Me.TEntrega_1.BackColor = System.Drawing.SystemColors.Control
        Me.TEntrega_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntrega_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntrega_1.Location = New System.Drawing.Point(10, 62)
        Me.TEntrega_1.MaxLength = 2
        Me.TEntrega_1.Name = "TEntrega_1"
        Me.TEntrega_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntrega_1.Size = New System.Drawing.Size(29, 20)
        Me.TEntrega_1.TabIndex = 3
        Me.TEntrega_1.TabStop = False
        '
        'TEntrega_0
        '
        Me.TEntrega_0.AcceptsReturn = True
        Me.TEntrega_0.BackColor = System.Drawing.SystemColors.Control
        Me.TEntrega_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntrega_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntrega_0.Location = New System.Drawing.Point(10, 41)
        Me.TEntrega_0.MaxLength = 30
        Me.TEntrega_0.Name = "TEntrega_0"
        Me.TEntrega_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntrega_0.Size = New System.Drawing.Size(265, 20)
        Me.TEntrega_0.TabIndex = 2
        Me.TEntrega_0.TabStop = False
        '
        'TDelEntrega
        '
        Me.TDelEntrega.AcceptsReturn = True
        Me.TDelEntrega.BackColor = System.Drawing.SystemColors.Window
        Me.TDelEntrega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelEntrega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelEntrega.Location = New System.Drawing.Point(10, 19)
        Me.TDelEntrega.MaxLength = 3
        Me.TDelEntrega.Name = "TDelEntrega"
        Me.TDelEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelEntrega.Size = New System.Drawing.Size(49, 20)
        Me.TDelEntrega.TabIndex = 0
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabCabecera)
        Me.TabC.Controls.Add(Me.TabLineas)
        Me.TabC.Controls.Add(Me.TabResumen)
        Me.TabC.Controls.Add(Me.TabDetalle)
        Me.TabC.Controls.Add(Me.TabObservacion)
        Me.TabC.Controls.Add(Me.TabFirma)
        Me.TabC.Controls.Add(Me.TabPagePedidoOriginal)
        Me.TabC.Location = New System.Drawing.Point(5, 251)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(1170, 390)
        Me.TabC.TabIndex = 2
        '
        'TabCabecera
        '
        Me.TabCabecera.Controls.Add(Me.GroupBox3)
        Me.TabCabecera.Controls.Add(Me.GrAlmacen)
        Me.TabCabecera.Controls.Add(Me.GrDatosBasicos)
        Me.TabCabecera.Controls.Add(Me.GrLugarEntrega)
        Me.TabCabecera.Controls.Add(Me.GrDespiece)
        Me.TabCabecera.Controls.Add(Me.GrDatosOrigen)
        Me.TabCabecera.Controls.Add(Me.GrCondiciones)
        Me.TabCabecera.Location = New System.Drawing.Point(4, 22)
        Me.TabCabecera.Name = "TabCabecera"
        Me.TabCabecera.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCabecera.Size = New System.Drawing.Size(1162, 364)
        Me.TabCabecera.TabIndex = 3
        Me.TabCabecera.Text = "Cabecera"
        Me.TabCabecera.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LGenContacto)
        Me.GroupBox3.Controls.Add(Me.TGenContacto)
        Me.GroupBox3.Controls.Add(Me.TGenEmail)
        Me.GroupBox3.Controls.Add(Me.LGenEmail)
        Me.GroupBox3.Controls.Add(Me.LGenTelefono)
        Me.GroupBox3.Controls.Add(Me.TGenTelefono)
        Me.GroupBox3.Controls.Add(Me.TGenProvincia)
        Me.GroupBox3.Controls.Add(Me.LGenProvincia)
        Me.GroupBox3.Controls.Add(Me.LGenCodProvincia)
        Me.GroupBox3.Controls.Add(Me.TGenCodProvincia)
        Me.GroupBox3.Controls.Add(Me.LGenNif)
        Me.GroupBox3.Controls.Add(Me.TGenNif)
        Me.GroupBox3.Controls.Add(Me.LGenRazonSocial)
        Me.GroupBox3.Controls.Add(Me.TGenRazonSocial)
        Me.GroupBox3.Controls.Add(Me.LGenDireccion)
        Me.GroupBox3.Controls.Add(Me.TGenPoblacion)
        Me.GroupBox3.Controls.Add(Me.LGenCodPostal)
        Me.GroupBox3.Controls.Add(Me.TGenCodPostal)
        Me.GroupBox3.Controls.Add(Me.LGenPoblacion)
        Me.GroupBox3.Controls.Add(Me.TGenDireccion)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(301, 172)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(563, 172)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Datos del proveedor (genérico)"
        '
        'LGenContacto
        '
        Me.LGenContacto.AutoSize = True
        Me.LGenContacto.BackColor = System.Drawing.Color.Transparent
        Me.LGenContacto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenContacto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenContacto.Location = New System.Drawing.Point(6, 45)
        Me.LGenContacto.Name = "LGenContacto"
        Me.LGenContacto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenContacto.Size = New System.Drawing.Size(50, 13)
        Me.LGenContacto.TabIndex = 4
        Me.LGenContacto.Text = "Contacto"
        '
        'TGenContacto
        '
        Me.TGenContacto.AcceptsReturn = True
        Me.TGenContacto.BackColor = System.Drawing.SystemColors.Control
        Me.TGenContacto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenContacto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenContacto.Location = New System.Drawing.Point(94, 41)
        Me.TGenContacto.MaxLength = 25
        Me.TGenContacto.Name = "TGenContacto"
        Me.TGenContacto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenContacto.Size = New System.Drawing.Size(454, 20)
        Me.TGenContacto.TabIndex = 5
        Me.TGenContacto.TabStop = False
        '
        'TGenEmail
        '
        Me.TGenEmail.AcceptsReturn = True
        Me.TGenEmail.BackColor = System.Drawing.SystemColors.Control
        Me.TGenEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenEmail.Location = New System.Drawing.Point(250, 127)
        Me.TGenEmail.MaxLength = 25
        Me.TGenEmail.Name = "TGenEmail"
        Me.TGenEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenEmail.Size = New System.Drawing.Size(298, 20)
        Me.TGenEmail.TabIndex = 19
        Me.TGenEmail.TabStop = False
        '
        'LGenEmail
        '
        Me.LGenEmail.AutoSize = True
        Me.LGenEmail.BackColor = System.Drawing.Color.Transparent
        Me.LGenEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenEmail.Location = New System.Drawing.Point(176, 129)
        Me.LGenEmail.Name = "LGenEmail"
        Me.LGenEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenEmail.Size = New System.Drawing.Size(32, 13)
        Me.LGenEmail.TabIndex = 18
        Me.LGenEmail.Text = "Email"
        '
        'LGenTelefono
        '
        Me.LGenTelefono.AutoSize = True
        Me.LGenTelefono.BackColor = System.Drawing.Color.Transparent
        Me.LGenTelefono.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenTelefono.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenTelefono.Location = New System.Drawing.Point(6, 130)
        Me.LGenTelefono.Name = "LGenTelefono"
        Me.LGenTelefono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenTelefono.Size = New System.Drawing.Size(49, 13)
        Me.LGenTelefono.TabIndex = 16
        Me.LGenTelefono.Text = "Teléfono"
        '
        'TGenTelefono
        '
        Me.TGenTelefono.AcceptsReturn = True
        Me.TGenTelefono.BackColor = System.Drawing.SystemColors.Control
        Me.TGenTelefono.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenTelefono.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenTelefono.Location = New System.Drawing.Point(94, 126)
        Me.TGenTelefono.MaxLength = 25
        Me.TGenTelefono.Name = "TGenTelefono"
        Me.TGenTelefono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenTelefono.Size = New System.Drawing.Size(76, 20)
        Me.TGenTelefono.TabIndex = 17
        Me.TGenTelefono.TabStop = False
        '
        'TGenProvincia
        '
        Me.TGenProvincia.AcceptsReturn = True
        Me.TGenProvincia.BackColor = System.Drawing.SystemColors.Control
        Me.TGenProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenProvincia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenProvincia.Location = New System.Drawing.Point(250, 106)
        Me.TGenProvincia.MaxLength = 25
        Me.TGenProvincia.Name = "TGenProvincia"
        Me.TGenProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenProvincia.Size = New System.Drawing.Size(298, 20)
        Me.TGenProvincia.TabIndex = 15
        Me.TGenProvincia.TabStop = False
        '
        'LGenProvincia
        '
        Me.LGenProvincia.AutoSize = True
        Me.LGenProvincia.BackColor = System.Drawing.Color.Transparent
        Me.LGenProvincia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenProvincia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenProvincia.Location = New System.Drawing.Point(176, 108)
        Me.LGenProvincia.Name = "LGenProvincia"
        Me.LGenProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenProvincia.Size = New System.Drawing.Size(51, 13)
        Me.LGenProvincia.TabIndex = 14
        Me.LGenProvincia.Text = "Provincia"
        '
        'LGenCodProvincia
        '
        Me.LGenCodProvincia.AutoSize = True
        Me.LGenCodProvincia.BackColor = System.Drawing.Color.Transparent
        Me.LGenCodProvincia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenCodProvincia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenCodProvincia.Location = New System.Drawing.Point(6, 109)
        Me.LGenCodProvincia.Name = "LGenCodProvincia"
        Me.LGenCodProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenCodProvincia.Size = New System.Drawing.Size(75, 13)
        Me.LGenCodProvincia.TabIndex = 12
        Me.LGenCodProvincia.Text = "Cod. provincia"
        '
        'TGenCodProvincia
        '
        Me.TGenCodProvincia.AcceptsReturn = True
        Me.TGenCodProvincia.BackColor = System.Drawing.SystemColors.Control
        Me.TGenCodProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenCodProvincia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenCodProvincia.Location = New System.Drawing.Point(94, 105)
        Me.TGenCodProvincia.MaxLength = 25
        Me.TGenCodProvincia.Name = "TGenCodProvincia"
        Me.TGenCodProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenCodProvincia.Size = New System.Drawing.Size(76, 20)
        Me.TGenCodProvincia.TabIndex = 13
        Me.TGenCodProvincia.TabStop = False
        '
        'LGenNif
        '
        Me.LGenNif.AutoSize = True
        Me.LGenNif.BackColor = System.Drawing.Color.Transparent
        Me.LGenNif.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenNif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenNif.Location = New System.Drawing.Point(6, 23)
        Me.LGenNif.Name = "LGenNif"
        Me.LGenNif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenNif.Size = New System.Drawing.Size(24, 13)
        Me.LGenNif.TabIndex = 0
        Me.LGenNif.Text = "NIF"
        '
        'TGenNif
        '
        Me.TGenNif.AcceptsReturn = True
        Me.TGenNif.BackColor = System.Drawing.SystemColors.Control
        Me.TGenNif.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenNif.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenNif.Location = New System.Drawing.Point(94, 19)
        Me.TGenNif.MaxLength = 25
        Me.TGenNif.Name = "TGenNif"
        Me.TGenNif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenNif.Size = New System.Drawing.Size(76, 20)
        Me.TGenNif.TabIndex = 1
        Me.TGenNif.TabStop = False
        '
        'LGenRazonSocial
        '
        Me.LGenRazonSocial.AutoSize = True
        Me.LGenRazonSocial.BackColor = System.Drawing.Color.Transparent
        Me.LGenRazonSocial.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenRazonSocial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenRazonSocial.Location = New System.Drawing.Point(176, 22)
        Me.LGenRazonSocial.Name = "LGenRazonSocial"
        Me.LGenRazonSocial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenRazonSocial.Size = New System.Drawing.Size(68, 13)
        Me.LGenRazonSocial.TabIndex = 2
        Me.LGenRazonSocial.Text = "Razón social"
        '
        'TGenRazonSocial
        '
        Me.TGenRazonSocial.AcceptsReturn = True
        Me.TGenRazonSocial.BackColor = System.Drawing.SystemColors.Control
        Me.TGenRazonSocial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenRazonSocial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenRazonSocial.Location = New System.Drawing.Point(250, 19)
        Me.TGenRazonSocial.MaxLength = 25
        Me.TGenRazonSocial.Name = "TGenRazonSocial"
        Me.TGenRazonSocial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenRazonSocial.Size = New System.Drawing.Size(298, 20)
        Me.TGenRazonSocial.TabIndex = 3
        Me.TGenRazonSocial.TabStop = False
        '
        'LGenDireccion
        '
        Me.LGenDireccion.AutoSize = True
        Me.LGenDireccion.BackColor = System.Drawing.Color.Transparent
        Me.LGenDireccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenDireccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenDireccion.Location = New System.Drawing.Point(6, 66)
        Me.LGenDireccion.Name = "LGenDireccion"
        Me.LGenDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenDireccion.Size = New System.Drawing.Size(52, 13)
        Me.LGenDireccion.TabIndex = 6
        Me.LGenDireccion.Text = "Dirección"
        '
        'TGenPoblacion
        '
        Me.TGenPoblacion.AcceptsReturn = True
        Me.TGenPoblacion.BackColor = System.Drawing.SystemColors.Control
        Me.TGenPoblacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenPoblacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenPoblacion.Location = New System.Drawing.Point(250, 84)
        Me.TGenPoblacion.MaxLength = 25
        Me.TGenPoblacion.Name = "TGenPoblacion"
        Me.TGenPoblacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenPoblacion.Size = New System.Drawing.Size(298, 20)
        Me.TGenPoblacion.TabIndex = 11
        Me.TGenPoblacion.TabStop = False
        '
        'LGenCodPostal
        '
        Me.LGenCodPostal.AutoSize = True
        Me.LGenCodPostal.BackColor = System.Drawing.Color.Transparent
        Me.LGenCodPostal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenCodPostal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenCodPostal.Location = New System.Drawing.Point(6, 87)
        Me.LGenCodPostal.Name = "LGenCodPostal"
        Me.LGenCodPostal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenCodPostal.Size = New System.Drawing.Size(71, 13)
        Me.LGenCodPostal.TabIndex = 8
        Me.LGenCodPostal.Text = "Código postal"
        '
        'TGenCodPostal
        '
        Me.TGenCodPostal.AcceptsReturn = True
        Me.TGenCodPostal.BackColor = System.Drawing.SystemColors.Control
        Me.TGenCodPostal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenCodPostal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenCodPostal.Location = New System.Drawing.Point(94, 83)
        Me.TGenCodPostal.MaxLength = 25
        Me.TGenCodPostal.Name = "TGenCodPostal"
        Me.TGenCodPostal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenCodPostal.Size = New System.Drawing.Size(76, 20)
        Me.TGenCodPostal.TabIndex = 9
        Me.TGenCodPostal.TabStop = False
        '
        'LGenPoblacion
        '
        Me.LGenPoblacion.AutoSize = True
        Me.LGenPoblacion.BackColor = System.Drawing.Color.Transparent
        Me.LGenPoblacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenPoblacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGenPoblacion.Location = New System.Drawing.Point(176, 86)
        Me.LGenPoblacion.Name = "LGenPoblacion"
        Me.LGenPoblacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenPoblacion.Size = New System.Drawing.Size(54, 13)
        Me.LGenPoblacion.TabIndex = 10
        Me.LGenPoblacion.Text = "Población"
        '
        'TGenDireccion
        '
        Me.TGenDireccion.AcceptsReturn = True
        Me.TGenDireccion.BackColor = System.Drawing.SystemColors.Control
        Me.TGenDireccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGenDireccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGenDireccion.Location = New System.Drawing.Point(94, 62)
        Me.TGenDireccion.MaxLength = 25
        Me.TGenDireccion.Name = "TGenDireccion"
        Me.TGenDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGenDireccion.Size = New System.Drawing.Size(454, 20)
        Me.TGenDireccion.TabIndex = 7
        Me.TGenDireccion.TabStop = False
        '
        'GrAlmacen
        '
        Me.GrAlmacen.Controls.Add(Me.SL_Almacen)
        Me.GrAlmacen.Controls.Add(Me.LAlmacen)
        Me.GrAlmacen.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrAlmacen.Location = New System.Drawing.Point(6, 286)
        Me.GrAlmacen.Name = "GrAlmacen"
        Me.GrAlmacen.Size = New System.Drawing.Size(289, 58)
        Me.GrAlmacen.TabIndex = 27
        Me.GrAlmacen.TabStop = False
        Me.GrAlmacen.Text = "Almacén"
        '
        'SL_Almacen
        '
        Me.SL_Almacen.Location = New System.Drawing.Point(77, 24)
        Me.SL_Almacen.Name = "SL_Almacen"
        Me.SL_Almacen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_Almacen.Properties.PopupView = Me.GridView1
        Me.SL_Almacen.Size = New System.Drawing.Size(198, 20)
        Me.SL_Almacen.TabIndex = 212
        Me.SL_Almacen.Tag = "TIPO_ARTICULO"
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LAlmacen
        '
        Me.LAlmacen.AutoSize = True
        Me.LAlmacen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAlmacen.Location = New System.Drawing.Point(12, 27)
        Me.LAlmacen.Name = "LAlmacen"
        Me.LAlmacen.Size = New System.Drawing.Size(48, 13)
        Me.LAlmacen.TabIndex = 50
        Me.LAlmacen.Text = "Almacén"
        Me.LAlmacen.Visible = False
        '
        'GrDatosBasicos
        '
        Me.GrDatosBasicos.Controls.Add(Me.CoTipoOperacion)
        Me.GrDatosBasicos.Controls.Add(Me.Label4)
        Me.GrDatosBasicos.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrDatosBasicos.Location = New System.Drawing.Point(596, 6)
        Me.GrDatosBasicos.Name = "GrDatosBasicos"
        Me.GrDatosBasicos.Size = New System.Drawing.Size(268, 45)
        Me.GrDatosBasicos.TabIndex = 19
        Me.GrDatosBasicos.TabStop = False
        Me.GrDatosBasicos.Text = "Datos básicos"
        Me.GrDatosBasicos.Visible = False
        '
        'CoTipoOperacion
        '
        Me.CoTipoOperacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoOperacion.DropDownWidth = 300
        Me.CoTipoOperacion.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoOperacion.FormattingEnabled = True
        Me.CoTipoOperacion.Location = New System.Drawing.Point(93, 17)
        Me.CoTipoOperacion.Name = "CoTipoOperacion"
        Me.CoTipoOperacion.Size = New System.Drawing.Size(160, 22)
        Me.CoTipoOperacion.TabIndex = 28
        Me.CoTipoOperacion.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Régimen de iva"
        '
        'GrLugarEntrega
        '
        Me.GrLugarEntrega.Controls.Add(Me.TEntrega_5)
        Me.GrLugarEntrega.Controls.Add(Me.TDelEntrega)
        Me.GrLugarEntrega.Controls.Add(Me.BDelEntrega)
        Me.GrLugarEntrega.Controls.Add(Me.TEntrega_0)
        Me.GrLugarEntrega.Controls.Add(Me.TEntrega_4)
        Me.GrLugarEntrega.Controls.Add(Me.TEntrega_1)
        Me.GrLugarEntrega.Controls.Add(Me.TEntrega_3)
        Me.GrLugarEntrega.Controls.Add(Me.TEntrega_2)
        Me.GrLugarEntrega.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrLugarEntrega.Location = New System.Drawing.Point(6, 169)
        Me.GrLugarEntrega.Name = "GrLugarEntrega"
        Me.GrLugarEntrega.Size = New System.Drawing.Size(289, 111)
        Me.GrLugarEntrega.TabIndex = 18
        Me.GrLugarEntrega.TabStop = False
        Me.GrLugarEntrega.Text = "Lugar de entrega"
        '
        'GrDespiece
        '
        Me.GrDespiece.Controls.Add(Me.FrDespiece)
        Me.GrDespiece.Controls.Add(Me.ChDespiece)
        Me.GrDespiece.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrDespiece.Location = New System.Drawing.Point(301, 6)
        Me.GrDespiece.Name = "GrDespiece"
        Me.GrDespiece.Size = New System.Drawing.Size(289, 160)
        Me.GrDespiece.TabIndex = 17
        Me.GrDespiece.TabStop = False
        Me.GrDespiece.Text = "Datos de despiece"
        '
        'GrDatosOrigen
        '
        Me.GrDatosOrigen.Controls.Add(Me.L_L_28)
        Me.GrDatosOrigen.Controls.Add(Me.TPaisOrigen)
        Me.GrDatosOrigen.Controls.Add(Me.L_L_30)
        Me.GrDatosOrigen.Controls.Add(Me.TNRSMatadero)
        Me.GrDatosOrigen.Controls.Add(Me.L_L_31)
        Me.GrDatosOrigen.Controls.Add(Me.TPaisSacrificio)
        Me.GrDatosOrigen.Controls.Add(Me.L_L_34)
        Me.GrDatosOrigen.Controls.Add(Me.TPaisCrianza)
        Me.GrDatosOrigen.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrDatosOrigen.Location = New System.Drawing.Point(596, 57)
        Me.GrDatosOrigen.Name = "GrDatosOrigen"
        Me.GrDatosOrigen.Size = New System.Drawing.Size(268, 109)
        Me.GrDatosOrigen.TabIndex = 16
        Me.GrDatosOrigen.TabStop = False
        Me.GrDatosOrigen.Text = "Datos de origen"
        '
        'GrCondiciones
        '
        Me.GrCondiciones.Controls.Add(Me.TTarifa)
        Me.GrCondiciones.Controls.Add(Me.Label9)
        Me.GrCondiciones.Controls.Add(Me.Label8)
        Me.GrCondiciones.Controls.Add(Me.TPDescuento)
        Me.GrCondiciones.Controls.Add(Me.L_L_18)
        Me.GrCondiciones.Controls.Add(Me.L_L_22)
        Me.GrCondiciones.Controls.Add(Me.LCambio_0)
        Me.GrCondiciones.Controls.Add(Me.Label7)
        Me.GrCondiciones.Controls.Add(Me.LCambio_1)
        Me.GrCondiciones.Controls.Add(Me.L_L_16)
        Me.GrCondiciones.Controls.Add(Me.CoDivisa)
        Me.GrCondiciones.Controls.Add(Me.L_L_21)
        Me.GrCondiciones.Controls.Add(Me.TTransporte)
        Me.GrCondiciones.Controls.Add(Me.L_L_14)
        Me.GrCondiciones.Controls.Add(Me.TFPago)
        Me.GrCondiciones.Controls.Add(Me.BCondiciones)
        Me.GrCondiciones.Controls.Add(Me.TCondiciones)
        Me.GrCondiciones.Controls.Add(Me.TDiaPago)
        Me.GrCondiciones.Controls.Add(Me.BFPago)
        Me.GrCondiciones.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrCondiciones.Location = New System.Drawing.Point(6, 6)
        Me.GrCondiciones.Name = "GrCondiciones"
        Me.GrCondiciones.Size = New System.Drawing.Size(289, 160)
        Me.GrCondiciones.TabIndex = 1
        Me.GrCondiciones.TabStop = False
        Me.GrCondiciones.Text = "Condiciones"
        '
        'TTarifa
        '
        Me.TTarifa.AcceptsReturn = True
        Me.TTarifa.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifa.Enabled = False
        Me.TTarifa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifa.Location = New System.Drawing.Point(69, 132)
        Me.TTarifa.MaxLength = 10
        Me.TTarifa.Name = "TTarifa"
        Me.TTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifa.Size = New System.Drawing.Size(78, 20)
        Me.TTarifa.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(0, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Tarifa"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(137, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "%"
        '
        'TPDescuento
        '
        Me.TPDescuento.AcceptsReturn = True
        Me.TPDescuento.BackColor = System.Drawing.SystemColors.Window
        Me.TPDescuento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPDescuento.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPDescuento.Location = New System.Drawing.Point(69, 25)
        Me.TPDescuento.MaxLength = 10
        Me.TPDescuento.Name = "TPDescuento"
        Me.TPDescuento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPDescuento.Size = New System.Drawing.Size(66, 20)
        Me.TPDescuento.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(2, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Descuento"
        '
        'TabLineas
        '
        Me.TabLineas.Controls.Add(Me.SplitC)
        Me.TabLineas.Controls.Add(Me.BFiltrar)
        Me.TabLineas.Location = New System.Drawing.Point(4, 22)
        Me.TabLineas.Name = "TabLineas"
        Me.TabLineas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLineas.Size = New System.Drawing.Size(1162, 364)
        Me.TabLineas.TabIndex = 0
        Me.TabLineas.Text = "Líneas"
        Me.TabLineas.UseVisualStyleBackColor = True
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(3, 3)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.BLineas)
        Me.SplitC.Panel1.Controls.Add(Me.CoCodigo)
        Me.SplitC.Panel1.Controls.Add(Me.StrGrLineas)
        Me.SplitC.Panel1.Controls.Add(Me.PanelControl3)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.StrGrDetalle2)
        Me.SplitC.Panel2.Controls.Add(Me.ToolStrip3)
        Me.SplitC.Size = New System.Drawing.Size(1156, 358)
        Me.SplitC.SplitterDistance = 212
        Me.SplitC.TabIndex = 4
        '
        'BLineas
        '
        Me.BLineas.Location = New System.Drawing.Point(36, 46)
        Me.BLineas.Name = "BLineas"
        Me.BLineas.Size = New System.Drawing.Size(184, 35)
        Me.BLineas.TabIndex = 0
        Me.BLineas.Text = "&Líneas del documento"
        Me.BLineas.UseVisualStyleBackColor = True
        '
        'CoCodigo
        '
        Me.CoCodigo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CoCodigo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCodigo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoCodigo.FormattingEnabled = True
        Me.CoCodigo.Location = New System.Drawing.Point(37, 98)
        Me.CoCodigo.Name = "CoCodigo"
        Me.CoCodigo.Size = New System.Drawing.Size(421, 22)
        Me.CoCodigo.TabIndex = 2
        Me.CoCodigo.Visible = False
        '
        'StrGrLineas
        '
        Me.StrGrLineas.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGrLineas.Location = New System.Drawing.Point(0, 40)
        Me.StrGrLineas.MostrarPanelInferior = False
        Me.StrGrLineas.MostrarPanelSuperior = False
        Me.StrGrLineas.Name = "StrGrLineas"
        Me.StrGrLineas.PieActualizacionAutomatica = True
        Me.StrGrLineas.Size = New System.Drawing.Size(1156, 172)
        Me.StrGrLineas.TabIndex = 3
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.TOriPrecio)
        Me.PanelControl3.Controls.Add(Me.LPreciosKo)
        Me.PanelControl3.Controls.Add(Me.LPreciosOk)
        Me.PanelControl3.Controls.Add(Me.TPrecioTarifa)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Controls.Add(Me.TPrecioContrato)
        Me.PanelControl3.Controls.Add(Me.LabelControl1)
        Me.PanelControl3.Controls.Add(Me.TNombreArticulo)
        Me.PanelControl3.Controls.Add(Me.TCodArticulo)
        Me.PanelControl3.Controls.Add(Me.LCodArticulo)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(1156, 40)
        Me.PanelControl3.TabIndex = 4
        '
        'TOriPrecio
        '
        Me.TOriPrecio.Location = New System.Drawing.Point(699, 8)
        Me.TOriPrecio.Name = "TOriPrecio"
        Me.TOriPrecio.Properties.ReadOnly = True
        Me.TOriPrecio.Size = New System.Drawing.Size(25, 20)
        Me.TOriPrecio.TabIndex = 9
        '
        'LPreciosKo
        '
        Me.LPreciosKo.ImageOptions.SvgImage = CType(resources.GetObject("LPreciosKo.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LPreciosKo.Location = New System.Drawing.Point(936, 3)
        Me.LPreciosKo.Name = "LPreciosKo"
        Me.LPreciosKo.Size = New System.Drawing.Size(32, 32)
        Me.LPreciosKo.TabIndex = 8
        Me.LPreciosKo.Visible = False
        '
        'LPreciosOk
        '
        Me.LPreciosOk.ImageOptions.SvgImage = CType(resources.GetObject("LabelControl3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LPreciosOk.Location = New System.Drawing.Point(923, 3)
        Me.LPreciosOk.Name = "LPreciosOk"
        Me.LPreciosOk.Size = New System.Drawing.Size(32, 32)
        Me.LPreciosOk.TabIndex = 7
        Me.LPreciosOk.Visible = False
        '
        'TPrecioTarifa
        '
        Me.TPrecioTarifa.Location = New System.Drawing.Point(849, 8)
        Me.TPrecioTarifa.Name = "TPrecioTarifa"
        Me.TPrecioTarifa.Properties.ReadOnly = True
        Me.TPrecioTarifa.Size = New System.Drawing.Size(67, 20)
        Me.TPrecioTarifa.TabIndex = 6
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(800, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Pr. tarifa"
        '
        'TPrecioContrato
        '
        Me.TPrecioContrato.Location = New System.Drawing.Point(726, 8)
        Me.TPrecioContrato.Name = "TPrecioContrato"
        Me.TPrecioContrato.Properties.ReadOnly = True
        Me.TPrecioContrato.Size = New System.Drawing.Size(67, 20)
        Me.TPrecioContrato.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(638, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Pr. contrato"
        '
        'TNombreArticulo
        '
        Me.TNombreArticulo.Location = New System.Drawing.Point(289, 8)
        Me.TNombreArticulo.Name = "TNombreArticulo"
        Me.TNombreArticulo.Properties.ReadOnly = True
        Me.TNombreArticulo.Size = New System.Drawing.Size(328, 20)
        Me.TNombreArticulo.TabIndex = 2
        '
        'TCodArticulo
        '
        Me.TCodArticulo.Location = New System.Drawing.Point(183, 8)
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.Properties.ReadOnly = True
        Me.TCodArticulo.Size = New System.Drawing.Size(100, 20)
        Me.TCodArticulo.TabIndex = 1
        '
        'LCodArticulo
        '
        Me.LCodArticulo.Location = New System.Drawing.Point(141, 11)
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.Size = New System.Drawing.Size(36, 13)
        Me.LCodArticulo.TabIndex = 0
        Me.LCodArticulo.Text = "Artículo"
        '
        'StrGrDetalle2
        '
        Me.StrGrDetalle2.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrDetalle2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGrDetalle2.Location = New System.Drawing.Point(0, 25)
        Me.StrGrDetalle2.MostrarPanelInferior = False
        Me.StrGrDetalle2.MostrarPanelSuperior = False
        Me.StrGrDetalle2.Name = "StrGrDetalle2"
        Me.StrGrDetalle2.PieActualizacionAutomatica = True
        Me.StrGrDetalle2.Size = New System.Drawing.Size(1156, 117)
        Me.StrGrDetalle2.TabIndex = 8
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Detalle2RehacerLista, Me.TSB_Detalle2CopiarLista, Me.TSB_ImprimirDetalleLinea, Me.ToolStripSeparator9, Me.TSB_CambiarLinea})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(1156, 25)
        Me.ToolStrip3.TabIndex = 7
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'TSB_Detalle2RehacerLista
        '
        Me.TSB_Detalle2RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Detalle2RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Detalle2RehacerLista.Name = "TSB_Detalle2RehacerLista"
        Me.TSB_Detalle2RehacerLista.Size = New System.Drawing.Size(93, 22)
        Me.TSB_Detalle2RehacerLista.Text = "Rehacer lista"
        '
        'TSB_Detalle2CopiarLista
        '
        Me.TSB_Detalle2CopiarLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Detalle2CopiarLista.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Detalle2CopiarLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Detalle2CopiarLista.Name = "TSB_Detalle2CopiarLista"
        Me.TSB_Detalle2CopiarLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Detalle2CopiarLista.Text = "ToolStripButton2"
        '
        'TSB_ImprimirDetalleLinea
        '
        Me.TSB_ImprimirDetalleLinea.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ImprimirDetalleLinea.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_ImprimirDetalleLinea.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirDetalleLinea.Name = "TSB_ImprimirDetalleLinea"
        Me.TSB_ImprimirDetalleLinea.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ImprimirDetalleLinea.Text = "Imprimir detalle línea"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_CambiarLinea
        '
        Me.TSB_CambiarLinea.Image = My.Resources.Imagenes.EditInformationHS
        Me.TSB_CambiarLinea.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CambiarLinea.Name = "TSB_CambiarLinea"
        Me.TSB_CambiarLinea.Size = New System.Drawing.Size(116, 22)
        Me.TSB_CambiarLinea.Text = "Cambiar de línea"
        '
        'BFiltrar
        '
        Me.BFiltrar.BackColor = System.Drawing.Color.White
        Me.BFiltrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BFiltrar.ForeColor = System.Drawing.Color.White
        Me.BFiltrar.Image = CType(resources.GetObject("BFiltrar.Image"), System.Drawing.Image)
        Me.BFiltrar.Location = New System.Drawing.Point(682, 56)
        Me.BFiltrar.Name = "BFiltrar"
        Me.BFiltrar.Size = New System.Drawing.Size(18, 23)
        Me.BFiltrar.TabIndex = 3
        Me.BFiltrar.UseVisualStyleBackColor = False
        Me.BFiltrar.Visible = False
        '
        'TabResumen
        '
        Me.TabResumen.Controls.Add(Me.StrGrResumen)
        Me.TabResumen.Location = New System.Drawing.Point(4, 22)
        Me.TabResumen.Name = "TabResumen"
        Me.TabResumen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabResumen.Size = New System.Drawing.Size(1162, 364)
        Me.TabResumen.TabIndex = 1
        Me.TabResumen.Text = "Resumen"
        Me.TabResumen.UseVisualStyleBackColor = True
        '
        'StrGrResumen
        '
        Me.StrGrResumen.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGrResumen.Location = New System.Drawing.Point(3, 3)
        Me.StrGrResumen.MostrarPanelInferior = False
        Me.StrGrResumen.MostrarPanelSuperior = False
        Me.StrGrResumen.Name = "StrGrResumen"
        Me.StrGrResumen.PieActualizacionAutomatica = True
        Me.StrGrResumen.Size = New System.Drawing.Size(1156, 358)
        Me.StrGrResumen.TabIndex = 9
        '
        'TabDetalle
        '
        Me.TabDetalle.Controls.Add(Me.StrGrDetalle1)
        Me.TabDetalle.Controls.Add(Me.ToolStrip2)
        Me.TabDetalle.Location = New System.Drawing.Point(4, 22)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.Size = New System.Drawing.Size(1162, 364)
        Me.TabDetalle.TabIndex = 2
        Me.TabDetalle.Text = "Detalle"
        Me.TabDetalle.UseVisualStyleBackColor = True
        '
        'StrGrDetalle1
        '
        Me.StrGrDetalle1.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrDetalle1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGrDetalle1.Location = New System.Drawing.Point(0, 25)
        Me.StrGrDetalle1.MostrarPanelInferior = False
        Me.StrGrDetalle1.MostrarPanelSuperior = False
        Me.StrGrDetalle1.Name = "StrGrDetalle1"
        Me.StrGrDetalle1.PieActualizacionAutomatica = True
        Me.StrGrDetalle1.Size = New System.Drawing.Size(1162, 339)
        Me.StrGrDetalle1.TabIndex = 9
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Detalle1RehacerLista, Me.TSB_Detalle1Copiar, Me.TSB_ImprimirDetalle})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1162, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_Detalle1RehacerLista
        '
        Me.TSB_Detalle1RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Detalle1RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Detalle1RehacerLista.Name = "TSB_Detalle1RehacerLista"
        Me.TSB_Detalle1RehacerLista.Size = New System.Drawing.Size(93, 22)
        Me.TSB_Detalle1RehacerLista.Text = "Rehacer lista"
        '
        'TSB_Detalle1Copiar
        '
        Me.TSB_Detalle1Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Detalle1Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Detalle1Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Detalle1Copiar.Name = "TSB_Detalle1Copiar"
        Me.TSB_Detalle1Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Detalle1Copiar.Text = "Copiar lista"
        '
        'TSB_ImprimirDetalle
        '
        Me.TSB_ImprimirDetalle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ImprimirDetalle.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_ImprimirDetalle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirDetalle.Name = "TSB_ImprimirDetalle"
        Me.TSB_ImprimirDetalle.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ImprimirDetalle.Text = "Imprimir lista"
        '
        'TabObservacion
        '
        Me.TabObservacion.Controls.Add(Me.TObserva)
        Me.TabObservacion.Location = New System.Drawing.Point(4, 22)
        Me.TabObservacion.Name = "TabObservacion"
        Me.TabObservacion.Size = New System.Drawing.Size(1162, 364)
        Me.TabObservacion.TabIndex = 4
        Me.TabObservacion.Text = "Observación"
        Me.TabObservacion.UseVisualStyleBackColor = True
        '
        'TabFirma
        '
        Me.TabFirma.Controls.Add(Me.GridFirmas)
        Me.TabFirma.Controls.Add(Me.PanelControl1)
        Me.TabFirma.Location = New System.Drawing.Point(4, 22)
        Me.TabFirma.Name = "TabFirma"
        Me.TabFirma.Size = New System.Drawing.Size(1162, 364)
        Me.TabFirma.TabIndex = 5
        Me.TabFirma.Text = "Firma"
        Me.TabFirma.UseVisualStyleBackColor = True
        '
        'GridFirmas
        '
        Me.GridFirmas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFirmas.Location = New System.Drawing.Point(0, 53)
        Me.GridFirmas.MainView = Me.GridView2
        Me.GridFirmas.Name = "GridFirmas"
        Me.GridFirmas.Size = New System.Drawing.Size(1162, 311)
        Me.GridFirmas.TabIndex = 6
        Me.GridFirmas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridFirmas
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LFirmasPtesParaFacturar)
        Me.PanelControl1.Controls.Add(Me.Label15)
        Me.PanelControl1.Controls.Add(Me.LFirmasValidas)
        Me.PanelControl1.Controls.Add(Me.Label14)
        Me.PanelControl1.Controls.Add(Me.LFirmasPendientesPedido)
        Me.PanelControl1.Controls.Add(Me.Label12)
        Me.PanelControl1.Controls.Add(Me.BFirmaValidar)
        Me.PanelControl1.Controls.Add(Me.BFirmasComprobar)
        Me.PanelControl1.Controls.Add(Me.BFirmar)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1162, 53)
        Me.PanelControl1.TabIndex = 5
        '
        'LFirmasPtesParaFacturar
        '
        Me.LFirmasPtesParaFacturar.AutoSize = True
        Me.LFirmasPtesParaFacturar.BackColor = System.Drawing.Color.Transparent
        Me.LFirmasPtesParaFacturar.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFirmasPtesParaFacturar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFirmasPtesParaFacturar.Location = New System.Drawing.Point(578, 35)
        Me.LFirmasPtesParaFacturar.Name = "LFirmasPtesParaFacturar"
        Me.LFirmasPtesParaFacturar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFirmasPtesParaFacturar.Size = New System.Drawing.Size(54, 13)
        Me.LFirmasPtesParaFacturar.TabIndex = 10
        Me.LFirmasPtesParaFacturar.Text = "(Ninguna)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(362, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(165, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Firmas pendientes para facturar:"
        '
        'LFirmasValidas
        '
        Me.LFirmasValidas.AutoSize = True
        Me.LFirmasValidas.BackColor = System.Drawing.Color.Transparent
        Me.LFirmasValidas.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFirmasValidas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFirmasValidas.Location = New System.Drawing.Point(458, 3)
        Me.LFirmasValidas.Name = "LFirmasValidas"
        Me.LFirmasValidas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFirmasValidas.Size = New System.Drawing.Size(54, 13)
        Me.LFirmasValidas.TabIndex = 8
        Me.LFirmasValidas.Text = "(Ninguna)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(362, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Firmas válidas:"
        '
        'LFirmasPendientesPedido
        '
        Me.LFirmasPendientesPedido.AutoSize = True
        Me.LFirmasPendientesPedido.BackColor = System.Drawing.Color.Transparent
        Me.LFirmasPendientesPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFirmasPendientesPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFirmasPendientesPedido.Location = New System.Drawing.Point(578, 19)
        Me.LFirmasPendientesPedido.Name = "LFirmasPendientesPedido"
        Me.LFirmasPendientesPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFirmasPendientesPedido.Size = New System.Drawing.Size(54, 13)
        Me.LFirmasPendientesPedido.TabIndex = 6
        Me.LFirmasPendientesPedido.Text = "(Ninguna)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(362, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(210, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Firmas pendientes para aprobar el pedido:"
        '
        'BFirmaValidar
        '
        Me.BFirmaValidar.Location = New System.Drawing.Point(179, 15)
        Me.BFirmaValidar.Name = "BFirmaValidar"
        Me.BFirmaValidar.Size = New System.Drawing.Size(157, 23)
        Me.BFirmaValidar.TabIndex = 2
        Me.BFirmaValidar.Text = "Validar firmas seleccionadas"
        '
        'BFirmasComprobar
        '
        Me.BFirmasComprobar.Location = New System.Drawing.Point(67, 15)
        Me.BFirmasComprobar.Name = "BFirmasComprobar"
        Me.BFirmasComprobar.Size = New System.Drawing.Size(106, 23)
        Me.BFirmasComprobar.TabIndex = 1
        Me.BFirmasComprobar.Text = "Comprobar firmas"
        '
        'BFirmar
        '
        Me.BFirmar.Location = New System.Drawing.Point(13, 15)
        Me.BFirmar.Name = "BFirmar"
        Me.BFirmar.Size = New System.Drawing.Size(48, 23)
        Me.BFirmar.TabIndex = 0
        Me.BFirmar.Text = "Firmar"
        '
        'TabPagePedidoOriginal
        '
        Me.TabPagePedidoOriginal.Controls.Add(Me.GridLineasOri)
        Me.TabPagePedidoOriginal.Controls.Add(Me.PanelControl2)
        Me.TabPagePedidoOriginal.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePedidoOriginal.Name = "TabPagePedidoOriginal"
        Me.TabPagePedidoOriginal.Size = New System.Drawing.Size(1162, 364)
        Me.TabPagePedidoOriginal.TabIndex = 6
        Me.TabPagePedidoOriginal.Text = "Pedido original"
        Me.TabPagePedidoOriginal.UseVisualStyleBackColor = True
        '
        'GridLineasOri
        '
        Me.GridLineasOri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineasOri.Location = New System.Drawing.Point(0, 46)
        Me.GridLineasOri.MainView = Me.GridView3
        Me.GridLineasOri.Name = "GridLineasOri"
        Me.GridLineasOri.Size = New System.Drawing.Size(1162, 318)
        Me.GridLineasOri.TabIndex = 8
        Me.GridLineasOri.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridLineasOri
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsCustomization.AllowSort = False
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.RaPedidoOriginalDetallado)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1162, 46)
        Me.PanelControl2.TabIndex = 9
        '
        'RaPedidoOriginalDetallado
        '
        Me.RaPedidoOriginalDetallado.Location = New System.Drawing.Point(5, 5)
        Me.RaPedidoOriginalDetallado.Name = "RaPedidoOriginalDetallado"
        Me.RaPedidoOriginalDetallado.Properties.Columns = 2
        Me.RaPedidoOriginalDetallado.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Agrupado"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Detallado")})
        Me.RaPedidoOriginalDetallado.Size = New System.Drawing.Size(176, 35)
        Me.RaPedidoOriginalDetallado.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MePrecios})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 25)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(892, 24)
        Me.MainMenu1.TabIndex = 129
        Me.MainMenu1.Visible = False
        '
        'MePrecios
        '
        Me.MePrecios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._MePreciosArt_0, Me._MePreciosArt_1})
        Me.MePrecios.Name = "MePrecios"
        Me.MePrecios.Size = New System.Drawing.Size(57, 20)
        Me.MePrecios.Text = "Precios"
        '
        '_MePreciosArt_0
        '
        Me._MePreciosArt_0.Name = "_MePreciosArt_0"
        Me._MePreciosArt_0.Size = New System.Drawing.Size(363, 22)
        Me._MePreciosArt_0.Text = "Últimos precios del proveedor"
        '
        '_MePreciosArt_1
        '
        Me._MePreciosArt_1.Name = "_MePreciosArt_1"
        Me._MePreciosArt_1.Size = New System.Drawing.Size(363, 22)
        Me._MePreciosArt_1.Text = "Últimos precios del artículo para todos los proveedores"
        '
        'FAlbCEditar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 646)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.GrCabecera)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FAlbCEditar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Documento de compra"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrCabecera.ResumeLayout(False)
        Me.GrExpediente.ResumeLayout(False)
        Me.GrExpediente.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrTotales.ResumeLayout(False)
        Me.GrTercero.ResumeLayout(False)
        Me.GrTercero.PerformLayout()
        CType(Me.ImBloqueo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFechas.ResumeLayout(False)
        Me.GrFechas.PerformLayout()
        Me.GrDocumento.ResumeLayout(False)
        Me.GrDocumento.PerformLayout()
        Me.FrDespiece.ResumeLayout(False)
        Me.FrDespiece.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabCabecera.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GrAlmacen.ResumeLayout(False)
        Me.GrAlmacen.PerformLayout()
        CType(Me.SL_Almacen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDatosBasicos.ResumeLayout(False)
        Me.GrDatosBasicos.PerformLayout()
        Me.GrLugarEntrega.ResumeLayout(False)
        Me.GrLugarEntrega.PerformLayout()
        Me.GrDespiece.ResumeLayout(False)
        Me.GrDespiece.PerformLayout()
        Me.GrDatosOrigen.ResumeLayout(False)
        Me.GrDatosOrigen.PerformLayout()
        Me.GrCondiciones.ResumeLayout(False)
        Me.GrCondiciones.PerformLayout()
        Me.TabLineas.ResumeLayout(False)
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.Panel2.PerformLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.TOriPrecio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecioTarifa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecioContrato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabResumen.ResumeLayout(False)
        Me.TabDetalle.ResumeLayout(False)
        Me.TabDetalle.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabObservacion.ResumeLayout(False)
        Me.TabObservacion.PerformLayout()
        Me.TabFirma.ResumeLayout(False)
        CType(Me.GridFirmas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.TabPagePedidoOriginal.ResumeLayout(False)
        CType(Me.GridLineasOri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.RaPedidoOriginalDetallado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
