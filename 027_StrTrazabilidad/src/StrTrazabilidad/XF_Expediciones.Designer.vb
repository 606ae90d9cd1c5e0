Namespace StrTrazabilidad
Partial Class XF_Expediciones
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Expediciones))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.ChFechaHasta = New DevExpress.XtraEditors.CheckEdit()
        Me.BFechaHasta = New DevExpress.XtraEditors.SimpleButton()
        Me.TFechaHasta = New DevExpress.XtraEditors.TextEdit()
        Me.ChDetallado = New DevExpress.XtraEditors.CheckEdit()
        Me.BRuta = New DevExpress.XtraEditors.SimpleButton()
        Me.TRuta = New DevExpress.XtraEditors.TextEdit()
        Me.LAlbPreparados = New DevExpress.XtraEditors.LabelControl()
        Me.LLRuta = New DevExpress.XtraEditors.LabelControl()
        Me.LPedidosPendientes = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoCliente = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LLTipoCliente = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BTipoCliente = New DevExpress.XtraEditors.SimpleButton()
        Me.BRefrescar = New DevExpress.XtraEditors.SimpleButton()
        Me.BFecha = New DevExpress.XtraEditors.SimpleButton()
        Me.TFecha = New DevExpress.XtraEditors.TextEdit()
        Me.LFecha = New DevExpress.XtraEditors.LabelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabExpediciones = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageOperaciones = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelExpediciones = New DevExpress.XtraEditors.PanelControl()
        Me.BExpMedianteEtiPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.BExpedicionCanales = New DevExpress.XtraEditors.SimpleButton()
        Me.BExpedicionPorId = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.BExpedicionLector = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelPesaje = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.BOpDividirPesada = New DevExpress.XtraEditors.SimpleButton()
        Me.BOpEntradaTransf = New DevExpress.XtraEditors.SimpleButton()
        Me.BOpBorrarIds = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.BAlmacenAgruparCajas = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlmacenAgruparPalets = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.BOpPesajePaletsCYE = New DevExpress.XtraEditors.SimpleButton()
        Me.BOpPesajeProducto = New DevExpress.XtraEditors.SimpleButton()
        Me.GrEtiquetasBasicas = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.BOpPesajePiezas = New DevExpress.XtraEditors.SimpleButton()
        Me.BEtiGenerica = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageListaPedidos = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitC = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitCPedV = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridCabPed = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TObsPrepPedV = New DevExpress.XtraEditors.MemoEdit()
        Me.GridLinPed = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelPedido = New DevExpress.XtraEditors.PanelControl()
        Me.BExpCuartos = New DevExpress.XtraEditors.SimpleButton()
        Me.BObsPreparacion = New DevExpress.XtraEditors.SimpleButton()
        Me.BEditarPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.BExpedicionPesaje = New DevExpress.XtraEditors.SimpleButton()
        Me.BExpedicionConLector = New DevExpress.XtraEditors.SimpleButton()
        Me.BPackingList2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BPedidoVistaPrevia = New DevExpress.XtraEditors.SimpleButton()
        Me.BPedidoImprimir = New DevExpress.XtraEditors.SimpleButton()
        Me.BNuevoPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.BPrepararPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageListaAlbaranes = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridCabAlb = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLinAlb = New DevExpress.XtraGrid.GridControl()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelAlbaran = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.ChImprHojaCarga = New DevExpress.XtraEditors.CheckEdit()
        Me.ChImprPacking = New DevExpress.XtraEditors.CheckEdit()
        Me.BAlbVistaPrevia = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlbImprimir = New DevExpress.XtraEditors.SimpleButton()
        Me.ChImprAlbaran = New DevExpress.XtraEditors.CheckEdit()
        Me.BEditarAlbaran = New DevExpress.XtraEditors.SimpleButton()
        Me.BPackingList = New DevExpress.XtraEditors.SimpleButton()
        Me.BNuevoAlbEscaneando = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlbaranDirecto = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageArticulos = New DevExpress.XtraTab.XtraTabPage()
        Me.GridArticulos = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.ChListaArtVerDetallado = New DevExpress.XtraEditors.CheckEdit()
        Me.ChListaArtVerCentro = New DevExpress.XtraEditors.CheckEdit()
        Me.ChListaArtVerCliente = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPageAlmacen = New DevExpress.XtraTab.XtraTabPage()
        Me.GridAlmacen = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.LListadoAlmacen = New DevExpress.XtraEditors.LabelControl()
        Me.BAsignacionParcial = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlmacenAsignarPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.BInventario = New DevExpress.XtraEditors.SimpleButton()
        Me.ChAlmacenDetallado = New DevExpress.XtraEditors.CheckEdit()
        Me.TUbicacion = New DevExpress.XtraEditors.TextEdit()
        Me.LUbicacion = New DevExpress.XtraEditors.LabelControl()
        Me.BUbicacion = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageGraficoPorCentros = New DevExpress.XtraTab.XtraTabPage()
        Me.Pict1 = New System.Windows.Forms.PictureBox()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.BRefrescarGrafico = New DevExpress.XtraEditors.SimpleButton()
        Me.TArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.ChGraficoPorPlataforma = New DevExpress.XtraEditors.CheckButton()
        Me.ChGraficoPorLineas = New DevExpress.XtraEditors.CheckButton()
        Me.PanelTipoDoc = New DevExpress.XtraEditors.PanelControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelInf = New DevExpress.XtraEditors.PanelControl()
        Me.ProgressBarC = New DevExpress.XtraEditors.ProgressBarControl()
        Me.LPuesto = New DevExpress.XtraEditors.LabelControl()
        Me.LLPuesto = New DevExpress.XtraEditors.LabelControl()
        Me.LPerfil = New DevExpress.XtraEditors.LabelControl()
        Me.LLPerfil = New DevExpress.XtraEditors.LabelControl()
        Me.LUsuario = New DevExpress.XtraEditors.LabelControl()
        Me.LLUsuario = New DevExpress.XtraEditors.LabelControl()
        Me.LDelegacion = New DevExpress.XtraEditors.LabelControl()
        Me.LLDelegacion = New DevExpress.XtraEditors.LabelControl()
        Me.LEmpresa = New DevExpress.XtraEditors.LabelControl()
        Me.LLEmpresa = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.ChFechaHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDetallado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TRuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabExpediciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabExpediciones.SuspendLayout()
        Me.XtraTabPageOperaciones.SuspendLayout()
        CType(Me.PanelExpediciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelExpediciones.SuspendLayout()
        CType(Me.PanelPesaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPesaje.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GrEtiquetasBasicas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrEtiquetasBasicas.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageListaPedidos.SuspendLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        CType(Me.SplitC.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.SplitCPedV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCPedV.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCPedV.Panel1.SuspendLayout()
        CType(Me.SplitCPedV.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCPedV.Panel2.SuspendLayout()
        Me.SplitCPedV.SuspendLayout()
        CType(Me.GridCabPed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TObsPrepPedV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLinPed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPedido.SuspendLayout()
        Me.XtraTabPageListaAlbaranes.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridCabAlb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLinAlb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelAlbaran, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAlbaran.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.ChImprHojaCarga.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChImprPacking.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChImprAlbaran.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageArticulos.SuspendLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.ChListaArtVerDetallado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChListaArtVerCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChListaArtVerCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageAlmacen.SuspendLayout()
        CType(Me.GridAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.ChAlmacenDetallado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageGraficoPorCentros.SuspendLayout()
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTipoDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelInf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInf.SuspendLayout()
        CType(Me.ProgressBarC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.ChFechaHasta)
        Me.PanelTop.Controls.Add(Me.BFechaHasta)
        Me.PanelTop.Controls.Add(Me.TFechaHasta)
        Me.PanelTop.Controls.Add(Me.ChDetallado)
        Me.PanelTop.Controls.Add(Me.BRuta)
        Me.PanelTop.Controls.Add(Me.TRuta)
        Me.PanelTop.Controls.Add(Me.LAlbPreparados)
        Me.PanelTop.Controls.Add(Me.LLRuta)
        Me.PanelTop.Controls.Add(Me.LPedidosPendientes)
        Me.PanelTop.Controls.Add(Me.TTipoCliente)
        Me.PanelTop.Controls.Add(Me.LabelControl2)
        Me.PanelTop.Controls.Add(Me.LLTipoCliente)
        Me.PanelTop.Controls.Add(Me.LabelControl1)
        Me.PanelTop.Controls.Add(Me.BTipoCliente)
        Me.PanelTop.Controls.Add(Me.BRefrescar)
        Me.PanelTop.Controls.Add(Me.BFecha)
        Me.PanelTop.Controls.Add(Me.TFecha)
        Me.PanelTop.Controls.Add(Me.LFecha)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1174, 77)
        Me.PanelTop.TabIndex = 0
        '
        'ChFechaHasta
        '
        Me.ChFechaHasta.Location = New System.Drawing.Point(103, 40)
        Me.ChFechaHasta.Name = "ChFechaHasta"
        Me.ChFechaHasta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChFechaHasta.Properties.Appearance.Options.UseFont = True
        Me.ChFechaHasta.Properties.Caption = "F. hasta"
        Me.ChFechaHasta.Size = New System.Drawing.Size(75, 23)
        Me.ChFechaHasta.TabIndex = 23
        '
        'BFechaHasta
        '
        Me.BFechaHasta.Location = New System.Drawing.Point(303, 38)
        Me.BFechaHasta.Name = "BFechaHasta"
        Me.BFechaHasta.Size = New System.Drawing.Size(51, 27)
        Me.BFechaHasta.TabIndex = 22
        Me.BFechaHasta.Text = "..."
        Me.BFechaHasta.Visible = False
        '
        'TFechaHasta
        '
        Me.TFechaHasta.Location = New System.Drawing.Point(184, 39)
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TFechaHasta.Properties.Appearance.Options.UseFont = True
        Me.TFechaHasta.Size = New System.Drawing.Size(116, 26)
        Me.TFechaHasta.TabIndex = 20
        Me.TFechaHasta.Visible = False
        '
        'ChDetallado
        '
        Me.ChDetallado.Location = New System.Drawing.Point(806, 9)
        Me.ChDetallado.Name = "ChDetallado"
        Me.ChDetallado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChDetallado.Properties.Appearance.Options.UseFont = True
        Me.ChDetallado.Properties.Caption = "Detallado"
        Me.ChDetallado.Size = New System.Drawing.Size(94, 23)
        Me.ChDetallado.TabIndex = 19
        Me.ChDetallado.Visible = False
        '
        'BRuta
        '
        Me.BRuta.Location = New System.Drawing.Point(513, 7)
        Me.BRuta.Name = "BRuta"
        Me.BRuta.Size = New System.Drawing.Size(51, 27)
        Me.BRuta.TabIndex = 18
        Me.BRuta.Text = "..."
        '
        'TRuta
        '
        Me.TRuta.Location = New System.Drawing.Point(443, 8)
        Me.TRuta.Name = "TRuta"
        Me.TRuta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TRuta.Properties.Appearance.Options.UseFont = True
        Me.TRuta.Size = New System.Drawing.Size(67, 26)
        Me.TRuta.TabIndex = 16
        '
        'LAlbPreparados
        '
        Me.LAlbPreparados.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAlbPreparados.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LAlbPreparados.Appearance.Options.UseBackColor = True
        Me.LAlbPreparados.Appearance.Options.UseFont = True
        Me.LAlbPreparados.Appearance.Options.UseTextOptions = True
        Me.LAlbPreparados.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LAlbPreparados.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LAlbPreparados.Location = New System.Drawing.Point(693, 38)
        Me.LAlbPreparados.Name = "LAlbPreparados"
        Me.LAlbPreparados.Padding = New System.Windows.Forms.Padding(3)
        Me.LAlbPreparados.Size = New System.Drawing.Size(93, 30)
        Me.LAlbPreparados.TabIndex = 11
        Me.LAlbPreparados.Text = "0"
        '
        'LLRuta
        '
        Me.LLRuta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLRuta.Appearance.Options.UseFont = True
        Me.LLRuta.Location = New System.Drawing.Point(380, 11)
        Me.LLRuta.Name = "LLRuta"
        Me.LLRuta.Size = New System.Drawing.Size(32, 19)
        Me.LLRuta.TabIndex = 17
        Me.LLRuta.Text = "Ruta"
        '
        'LPedidosPendientes
        '
        Me.LPedidosPendientes.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LPedidosPendientes.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LPedidosPendientes.Appearance.Options.UseBackColor = True
        Me.LPedidosPendientes.Appearance.Options.UseFont = True
        Me.LPedidosPendientes.Appearance.Options.UseTextOptions = True
        Me.LPedidosPendientes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LPedidosPendientes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPedidosPendientes.Location = New System.Drawing.Point(693, 7)
        Me.LPedidosPendientes.Name = "LPedidosPendientes"
        Me.LPedidosPendientes.Padding = New System.Windows.Forms.Padding(3)
        Me.LPedidosPendientes.Size = New System.Drawing.Size(93, 30)
        Me.LPedidosPendientes.TabIndex = 10
        Me.LPedidosPendientes.Text = "0"
        '
        'TTipoCliente
        '
        Me.TTipoCliente.Location = New System.Drawing.Point(443, 39)
        Me.TTipoCliente.Name = "TTipoCliente"
        Me.TTipoCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TTipoCliente.Properties.Appearance.Options.UseFont = True
        Me.TTipoCliente.Size = New System.Drawing.Size(67, 26)
        Me.TTipoCliente.TabIndex = 13
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(607, 42)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(79, 19)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Preparados"
        '
        'LLTipoCliente
        '
        Me.LLTipoCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLTipoCliente.Appearance.Options.UseFont = True
        Me.LLTipoCliente.Location = New System.Drawing.Point(380, 42)
        Me.LLTipoCliente.Name = "LLTipoCliente"
        Me.LLTipoCliente.Size = New System.Drawing.Size(57, 19)
        Me.LLTipoCliente.TabIndex = 14
        Me.LLTipoCliente.Text = "Tipo cli."
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(607, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(76, 19)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Pendientes"
        '
        'BTipoCliente
        '
        Me.BTipoCliente.Location = New System.Drawing.Point(513, 40)
        Me.BTipoCliente.Name = "BTipoCliente"
        Me.BTipoCliente.Size = New System.Drawing.Size(51, 27)
        Me.BTipoCliente.TabIndex = 15
        Me.BTipoCliente.Text = "..."
        '
        'BRefrescar
        '
        Me.BRefrescar.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BRefrescar.Appearance.Options.UseFont = True
        Me.BRefrescar.ImageOptions.Image = CType(resources.GetObject("BRefrescar.ImageOptions.Image"), System.Drawing.Image)
        Me.BRefrescar.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.BRefrescar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BRefrescar.Location = New System.Drawing.Point(12, 10)
        Me.BRefrescar.Name = "BRefrescar"
        Me.BRefrescar.Size = New System.Drawing.Size(65, 60)
        Me.BRefrescar.TabIndex = 12
        '
        'BFecha
        '
        Me.BFecha.Location = New System.Drawing.Point(303, 7)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.Size = New System.Drawing.Size(51, 27)
        Me.BFecha.TabIndex = 6
        Me.BFecha.Text = "..."
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(184, 8)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TFecha.Properties.Appearance.Options.UseFont = True
        Me.TFecha.Size = New System.Drawing.Size(116, 26)
        Me.TFecha.TabIndex = 4
        '
        'LFecha
        '
        Me.LFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFecha.Appearance.Options.UseFont = True
        Me.LFecha.Location = New System.Drawing.Point(107, 11)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(71, 19)
        Me.LFecha.TabIndex = 5
        Me.LFecha.Text = "F. entrega"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.Image = CType(resources.GetObject("BCerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCerrar.Location = New System.Drawing.Point(1008, 10)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(154, 55)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "(F11)  Cerrar"
        '
        'XtraTabExpediciones
        '
        Me.XtraTabExpediciones.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabExpediciones.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabExpediciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabExpediciones.Location = New System.Drawing.Point(0, 89)
        Me.XtraTabExpediciones.Name = "XtraTabExpediciones"
        Me.XtraTabExpediciones.SelectedTabPage = Me.XtraTabPageOperaciones
        Me.XtraTabExpediciones.Size = New System.Drawing.Size(1174, 713)
        Me.XtraTabExpediciones.TabIndex = 1
        Me.XtraTabExpediciones.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageOperaciones, Me.XtraTabPageListaPedidos, Me.XtraTabPageListaAlbaranes, Me.XtraTabPageArticulos, Me.XtraTabPageAlmacen, Me.XtraTabPageGraficoPorCentros})
        '
        'XtraTabPageOperaciones
        '
        Me.XtraTabPageOperaciones.Controls.Add(Me.PanelExpediciones)
        Me.XtraTabPageOperaciones.Controls.Add(Me.PanelPesaje)
        Me.XtraTabPageOperaciones.Controls.Add(Me.PanelControl4)
        Me.XtraTabPageOperaciones.Name = "XtraTabPageOperaciones"
        Me.XtraTabPageOperaciones.Size = New System.Drawing.Size(1172, 682)
        Me.XtraTabPageOperaciones.Text = "Operaciones"
        '
        'PanelExpediciones
        '
        Me.PanelExpediciones.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelExpediciones.Appearance.Options.UseBackColor = True
        Me.PanelExpediciones.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelExpediciones.Controls.Add(Me.BExpMedianteEtiPedido)
        Me.PanelExpediciones.Controls.Add(Me.BExpedicionCanales)
        Me.PanelExpediciones.Controls.Add(Me.BExpedicionPorId)
        Me.PanelExpediciones.Controls.Add(Me.LabelControl5)
        Me.PanelExpediciones.Controls.Add(Me.BExpedicionLector)
        Me.PanelExpediciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelExpediciones.Location = New System.Drawing.Point(0, 303)
        Me.PanelExpediciones.Name = "PanelExpediciones"
        Me.PanelExpediciones.Size = New System.Drawing.Size(1172, 249)
        Me.PanelExpediciones.TabIndex = 8
        '
        'BExpMedianteEtiPedido
        '
        Me.BExpMedianteEtiPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BExpMedianteEtiPedido.Appearance.Options.UseFont = True
        Me.BExpMedianteEtiPedido.ImageOptions.Image = CType(resources.GetObject("BExpMedianteEtiPedido.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpMedianteEtiPedido.Location = New System.Drawing.Point(305, 182)
        Me.BExpMedianteEtiPedido.Name = "BExpMedianteEtiPedido"
        Me.BExpMedianteEtiPedido.Size = New System.Drawing.Size(376, 48)
        Me.BExpMedianteEtiPedido.TabIndex = 9
        Me.BExpMedianteEtiPedido.Text = "Expedición mediante ETIQUETAS de pedido"
        '
        'BExpedicionCanales
        '
        Me.BExpedicionCanales.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BExpedicionCanales.Appearance.Options.UseFont = True
        Me.BExpedicionCanales.ImageOptions.Image = My.Resources.Imagenes.Gancho_16
        Me.BExpedicionCanales.Location = New System.Drawing.Point(305, 128)
        Me.BExpedicionCanales.Name = "BExpedicionCanales"
        Me.BExpedicionCanales.Size = New System.Drawing.Size(376, 48)
        Me.BExpedicionCanales.TabIndex = 8
        Me.BExpedicionCanales.Text = "Expedición de CANALES Y CUARTOS"
        '
        'BExpedicionPorId
        '
        Me.BExpedicionPorId.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BExpedicionPorId.Appearance.Options.UseFont = True
        Me.BExpedicionPorId.ImageOptions.Image = CType(resources.GetObject("BExpedicionPorId.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpedicionPorId.Location = New System.Drawing.Point(305, 74)
        Me.BExpedicionPorId.Name = "BExpedicionPorId"
        Me.BExpedicionPorId.Size = New System.Drawing.Size(376, 48)
        Me.BExpedicionPorId.TabIndex = 7
        Me.BExpedicionPorId.Text = "Expedición mediante ID (parcial)"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(9, 18)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(92, 19)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "EXPEDICION"
        '
        'BExpedicionLector
        '
        Me.BExpedicionLector.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BExpedicionLector.Appearance.Options.UseFont = True
        Me.BExpedicionLector.ImageOptions.Image = CType(resources.GetObject("BExpedicionLector.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpedicionLector.Location = New System.Drawing.Point(305, 20)
        Me.BExpedicionLector.Name = "BExpedicionLector"
        Me.BExpedicionLector.Size = New System.Drawing.Size(376, 48)
        Me.BExpedicionLector.TabIndex = 2
        Me.BExpedicionLector.Text = "Expedición mediante LECTOR"
        '
        'PanelPesaje
        '
        Me.PanelPesaje.Controls.Add(Me.GroupControl3)
        Me.PanelPesaje.Controls.Add(Me.GroupControl2)
        Me.PanelPesaje.Controls.Add(Me.GroupControl1)
        Me.PanelPesaje.Controls.Add(Me.GrEtiquetasBasicas)
        Me.PanelPesaje.Controls.Add(Me.LabelControl3)
        Me.PanelPesaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPesaje.Location = New System.Drawing.Point(0, 17)
        Me.PanelPesaje.Name = "PanelPesaje"
        Me.PanelPesaje.Size = New System.Drawing.Size(1172, 286)
        Me.PanelPesaje.TabIndex = 6
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.BOpDividirPesada)
        Me.GroupControl3.Controls.Add(Me.BOpEntradaTransf)
        Me.GroupControl3.Controls.Add(Me.BOpBorrarIds)
        Me.GroupControl3.Location = New System.Drawing.Point(841, 54)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(216, 213)
        Me.GroupControl3.TabIndex = 16
        Me.GroupControl3.Text = "Otras utilidades"
        '
        'BOpDividirPesada
        '
        Me.BOpDividirPesada.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BOpDividirPesada.Appearance.Options.UseFont = True
        Me.BOpDividirPesada.ImageOptions.SvgImage = My.Resources.Imagenes.insertsectionbreaknextpage
        Me.BOpDividirPesada.Location = New System.Drawing.Point(15, 92)
        Me.BOpDividirPesada.Name = "BOpDividirPesada"
        Me.BOpDividirPesada.Size = New System.Drawing.Size(188, 48)
        Me.BOpDividirPesada.TabIndex = 2
        Me.BOpDividirPesada.Text = "Dividir pesada"
        '
        'BOpEntradaTransf
        '
        Me.BOpEntradaTransf.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BOpEntradaTransf.Appearance.Options.UseFont = True
        Me.BOpEntradaTransf.ImageOptions.SvgImage = My.Resources.Resources.direction4
        Me.BOpEntradaTransf.Location = New System.Drawing.Point(15, 34)
        Me.BOpEntradaTransf.Name = "BOpEntradaTransf"
        Me.BOpEntradaTransf.Size = New System.Drawing.Size(188, 48)
        Me.BOpEntradaTransf.TabIndex = 8
        Me.BOpEntradaTransf.Text = "Entrada Transf."
        '
        'BOpBorrarIds
        '
        Me.BOpBorrarIds.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BOpBorrarIds.Appearance.Options.UseFont = True
        Me.BOpBorrarIds.ImageOptions.SvgImage = My.Resources.Resources.del
        Me.BOpBorrarIds.Location = New System.Drawing.Point(15, 155)
        Me.BOpBorrarIds.Name = "BOpBorrarIds"
        Me.BOpBorrarIds.Size = New System.Drawing.Size(188, 48)
        Me.BOpBorrarIds.TabIndex = 10
        Me.BOpBorrarIds.Text = "Borrar IDs"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.BAlmacenAgruparCajas)
        Me.GroupControl2.Controls.Add(Me.BAlmacenAgruparPalets)
        Me.GroupControl2.Location = New System.Drawing.Point(527, 54)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(306, 213)
        Me.GroupControl2.TabIndex = 15
        Me.GroupControl2.Text = "MONTAR PALETS"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Location = New System.Drawing.Point(15, 53)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(165, 16)
        Me.LabelControl10.TabIndex = 13
        Me.LabelControl10.Text = "Afectan a Stock y Producción"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Location = New System.Drawing.Point(15, 31)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(136, 16)
        Me.LabelControl11.TabIndex = 7
        Me.LabelControl11.Text = "Registro de información"
        '
        'BAlmacenAgruparCajas
        '
        Me.BAlmacenAgruparCajas.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAlmacenAgruparCajas.Appearance.Options.UseFont = True
        Me.BAlmacenAgruparCajas.ImageOptions.Image = CType(resources.GetObject("BAlmacenAgruparCajas.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlmacenAgruparCajas.Location = New System.Drawing.Point(15, 92)
        Me.BAlmacenAgruparCajas.Name = "BAlmacenAgruparCajas"
        Me.BAlmacenAgruparCajas.Size = New System.Drawing.Size(279, 48)
        Me.BAlmacenAgruparCajas.TabIndex = 9
        Me.BAlmacenAgruparCajas.Text = "Montar palet de CAJAS"
        '
        'BAlmacenAgruparPalets
        '
        Me.BAlmacenAgruparPalets.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BAlmacenAgruparPalets.Appearance.Options.UseFont = True
        Me.BAlmacenAgruparPalets.ImageOptions.Image = CType(resources.GetObject("BAlmacenAgruparPalets.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlmacenAgruparPalets.Location = New System.Drawing.Point(15, 155)
        Me.BAlmacenAgruparPalets.Name = "BAlmacenAgruparPalets"
        Me.BAlmacenAgruparPalets.Size = New System.Drawing.Size(279, 48)
        Me.BAlmacenAgruparPalets.TabIndex = 10
        Me.BAlmacenAgruparPalets.Text = "Agrupar PALETS en 1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.BOpPesajePaletsCYE)
        Me.GroupControl1.Controls.Add(Me.BOpPesajeProducto)
        Me.GroupControl1.Location = New System.Drawing.Point(258, 54)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(261, 213)
        Me.GroupControl1.TabIndex = 14
        Me.GroupControl1.Text = "PESAJE Y ETIQUETADO"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(15, 53)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(165, 16)
        Me.LabelControl8.TabIndex = 13
        Me.LabelControl8.Text = "Afectan a Stock y Producción"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(15, 31)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(136, 16)
        Me.LabelControl9.TabIndex = 7
        Me.LabelControl9.Text = "Registro de información"
        '
        'BOpPesajePaletsCYE
        '
        Me.BOpPesajePaletsCYE.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BOpPesajePaletsCYE.Appearance.Options.UseFont = True
        Me.BOpPesajePaletsCYE.ImageOptions.Image = My.Resources.Imagenes.codigo_barras
        Me.BOpPesajePaletsCYE.Location = New System.Drawing.Point(15, 92)
        Me.BOpPesajePaletsCYE.Name = "BOpPesajePaletsCYE"
        Me.BOpPesajePaletsCYE.Size = New System.Drawing.Size(234, 48)
        Me.BOpPesajePaletsCYE.TabIndex = 2
        Me.BOpPesajePaletsCYE.Text = "Pesaje PALETS CYE"
        Me.BOpPesajePaletsCYE.Visible = False
        '
        'BOpPesajeProducto
        '
        Me.BOpPesajeProducto.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BOpPesajeProducto.Appearance.Options.UseFont = True
        Me.BOpPesajeProducto.ImageOptions.Image = CType(resources.GetObject("BOpPesajeProducto.ImageOptions.Image"), System.Drawing.Image)
        Me.BOpPesajeProducto.Location = New System.Drawing.Point(15, 155)
        Me.BOpPesajeProducto.Name = "BOpPesajeProducto"
        Me.BOpPesajeProducto.Size = New System.Drawing.Size(234, 48)
        Me.BOpPesajeProducto.TabIndex = 8
        Me.BOpPesajeProducto.Text = "Pesaje de PRODUCTO"
        '
        'GrEtiquetasBasicas
        '
        Me.GrEtiquetasBasicas.Controls.Add(Me.LabelControl7)
        Me.GrEtiquetasBasicas.Controls.Add(Me.LabelControl6)
        Me.GrEtiquetasBasicas.Controls.Add(Me.BOpPesajePiezas)
        Me.GrEtiquetasBasicas.Controls.Add(Me.BEtiGenerica)
        Me.GrEtiquetasBasicas.Location = New System.Drawing.Point(34, 54)
        Me.GrEtiquetasBasicas.Name = "GrEtiquetasBasicas"
        Me.GrEtiquetasBasicas.Size = New System.Drawing.Size(217, 213)
        Me.GrEtiquetasBasicas.TabIndex = 13
        Me.GrEtiquetasBasicas.Text = "ETIQUETAS BASICAS"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(15, 53)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(126, 16)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "Etiquetas informativas"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(15, 31)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(141, 16)
        Me.LabelControl6.TabIndex = 7
        Me.LabelControl6.Text = "No registran información"
        '
        'BOpPesajePiezas
        '
        Me.BOpPesajePiezas.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BOpPesajePiezas.Appearance.Options.UseFont = True
        Me.BOpPesajePiezas.ImageOptions.SvgImage = My.Resources.Resources.print
        Me.BOpPesajePiezas.Location = New System.Drawing.Point(11, 155)
        Me.BOpPesajePiezas.Name = "BOpPesajePiezas"
        Me.BOpPesajePiezas.Size = New System.Drawing.Size(191, 48)
        Me.BOpPesajePiezas.TabIndex = 12
        Me.BOpPesajePiezas.Text = "Eti. PIEZAS"
        '
        'BEtiGenerica
        '
        Me.BEtiGenerica.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BEtiGenerica.Appearance.Options.UseFont = True
        Me.BEtiGenerica.ImageOptions.SvgImage = My.Resources.Resources.print
        Me.BEtiGenerica.Location = New System.Drawing.Point(11, 92)
        Me.BEtiGenerica.Name = "BEtiGenerica"
        Me.BEtiGenerica.Size = New System.Drawing.Size(191, 48)
        Me.BEtiGenerica.TabIndex = 11
        Me.BEtiGenerica.Text = "Eti. GENERICAS"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(11, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(269, 19)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "GESTIONAR PESAJE Y ETIQUETADO"
        '
        'PanelControl4
        '
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(1172, 17)
        Me.PanelControl4.TabIndex = 5
        '
        'XtraTabPageListaPedidos
        '
        Me.XtraTabPageListaPedidos.Controls.Add(Me.SplitC)
        Me.XtraTabPageListaPedidos.Controls.Add(Me.PanelPedido)
        Me.XtraTabPageListaPedidos.Name = "XtraTabPageListaPedidos"
        Me.XtraTabPageListaPedidos.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageListaPedidos.Size = New System.Drawing.Size(1172, 682)
        Me.XtraTabPageListaPedidos.Text = "Lista de pedidos"
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Horizontal = False
        Me.SplitC.Location = New System.Drawing.Point(3, 59)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.SplitCPedV)
        Me.SplitC.Panel1.Text = "Panel1"
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GridLinPed)
        Me.SplitC.Panel2.Text = "Panel2"
        Me.SplitC.Size = New System.Drawing.Size(1166, 620)
        Me.SplitC.SplitterPosition = 336
        Me.SplitC.TabIndex = 5
        Me.SplitC.Text = "SplitContainerControl1"
        '
        'SplitCPedV
        '
        Me.SplitCPedV.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitCPedV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCPedV.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCPedV.Location = New System.Drawing.Point(0, 0)
        Me.SplitCPedV.Name = "SplitCPedV"
        '
        'SplitCPedV.Panel1
        '
        Me.SplitCPedV.Panel1.Controls.Add(Me.GridCabPed)
        Me.SplitCPedV.Panel1.Text = "Panel1"
        '
        'SplitCPedV.Panel2
        '
        Me.SplitCPedV.Panel2.Controls.Add(Me.TObsPrepPedV)
        Me.SplitCPedV.Panel2.Text = "Panel2"
        Me.SplitCPedV.Size = New System.Drawing.Size(1166, 336)
        Me.SplitCPedV.SplitterPosition = 290
        Me.SplitCPedV.TabIndex = 15
        '
        'GridCabPed
        '
        Me.GridCabPed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCabPed.Location = New System.Drawing.Point(0, 0)
        Me.GridCabPed.MainView = Me.GridView1
        Me.GridCabPed.Name = "GridCabPed"
        Me.GridCabPed.Size = New System.Drawing.Size(866, 336)
        Me.GridCabPed.TabIndex = 14
        Me.GridCabPed.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridCabPed
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'TObsPrepPedV
        '
        Me.TObsPrepPedV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsPrepPedV.Location = New System.Drawing.Point(0, 0)
        Me.TObsPrepPedV.Name = "TObsPrepPedV"
        Me.TObsPrepPedV.Size = New System.Drawing.Size(290, 336)
        Me.TObsPrepPedV.TabIndex = 0
        '
        'GridLinPed
        '
        Me.GridLinPed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLinPed.Location = New System.Drawing.Point(0, 0)
        Me.GridLinPed.MainView = Me.GridView2
        Me.GridLinPed.Name = "GridLinPed"
        Me.GridLinPed.Size = New System.Drawing.Size(1166, 274)
        Me.GridLinPed.TabIndex = 13
        Me.GridLinPed.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridLinPed
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsCustomization.AllowSort = False
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelPedido
        '
        Me.PanelPedido.Controls.Add(Me.BExpCuartos)
        Me.PanelPedido.Controls.Add(Me.BObsPreparacion)
        Me.PanelPedido.Controls.Add(Me.BEditarPedido)
        Me.PanelPedido.Controls.Add(Me.BExpedicionPesaje)
        Me.PanelPedido.Controls.Add(Me.BExpedicionConLector)
        Me.PanelPedido.Controls.Add(Me.BPackingList2)
        Me.PanelPedido.Controls.Add(Me.BPedidoVistaPrevia)
        Me.PanelPedido.Controls.Add(Me.BPedidoImprimir)
        Me.PanelPedido.Controls.Add(Me.BNuevoPedido)
        Me.PanelPedido.Controls.Add(Me.BPrepararPedido)
        Me.PanelPedido.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPedido.Location = New System.Drawing.Point(3, 3)
        Me.PanelPedido.Name = "PanelPedido"
        Me.PanelPedido.Size = New System.Drawing.Size(1166, 56)
        Me.PanelPedido.TabIndex = 4
        '
        'BExpCuartos
        '
        Me.BExpCuartos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExpCuartos.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BExpCuartos.Appearance.Options.UseFont = True
        Me.BExpCuartos.ImageOptions.Image = CType(resources.GetObject("BExpCuartos.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpCuartos.Location = New System.Drawing.Point(441, 5)
        Me.BExpCuartos.Name = "BExpCuartos"
        Me.BExpCuartos.Size = New System.Drawing.Size(149, 48)
        Me.BExpCuartos.TabIndex = 21
        Me.BExpCuartos.Text = "Exp.cuartos"
        '
        'BObsPreparacion
        '
        Me.BObsPreparacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BObsPreparacion.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BObsPreparacion.Appearance.Options.UseFont = True
        Me.BObsPreparacion.Location = New System.Drawing.Point(1111, 3)
        Me.BObsPreparacion.Name = "BObsPreparacion"
        Me.BObsPreparacion.Size = New System.Drawing.Size(52, 48)
        Me.BObsPreparacion.TabIndex = 20
        Me.BObsPreparacion.Text = "Obs."
        '
        'BEditarPedido
        '
        Me.BEditarPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BEditarPedido.Appearance.Options.UseFont = True
        Me.BEditarPedido.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BEditarPedido.ImageOptions.SvgImage = My.Resources.Resources.open2
        Me.BEditarPedido.Location = New System.Drawing.Point(360, 5)
        Me.BEditarPedido.Name = "BEditarPedido"
        Me.BEditarPedido.Size = New System.Drawing.Size(48, 48)
        Me.BEditarPedido.TabIndex = 19
        Me.BEditarPedido.ToolTip = "Editar pedido"
        '
        'BExpedicionPesaje
        '
        Me.BExpedicionPesaje.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExpedicionPesaje.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BExpedicionPesaje.Appearance.Options.UseFont = True
        Me.BExpedicionPesaje.ImageOptions.Image = CType(resources.GetObject("BExpedicionPesaje.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpedicionPesaje.Location = New System.Drawing.Point(748, 4)
        Me.BExpedicionPesaje.Name = "BExpedicionPesaje"
        Me.BExpedicionPesaje.Size = New System.Drawing.Size(157, 48)
        Me.BExpedicionPesaje.TabIndex = 18
        Me.BExpedicionPesaje.Text = "Exp. pesaje"
        '
        'BExpedicionConLector
        '
        Me.BExpedicionConLector.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExpedicionConLector.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BExpedicionConLector.Appearance.Options.UseFont = True
        Me.BExpedicionConLector.ImageOptions.Image = CType(resources.GetObject("BExpedicionConLector.ImageOptions.Image"), System.Drawing.Image)
        Me.BExpedicionConLector.Location = New System.Drawing.Point(596, 5)
        Me.BExpedicionConLector.Name = "BExpedicionConLector"
        Me.BExpedicionConLector.Size = New System.Drawing.Size(149, 48)
        Me.BExpedicionConLector.TabIndex = 17
        Me.BExpedicionConLector.Text = "Exp. lector"
        '
        'BPackingList2
        '
        Me.BPackingList2.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BPackingList2.Appearance.Options.UseFont = True
        Me.BPackingList2.ImageOptions.Image = CType(resources.GetObject("BPackingList2.ImageOptions.Image"), System.Drawing.Image)
        Me.BPackingList2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BPackingList2.Location = New System.Drawing.Point(135, 4)
        Me.BPackingList2.Name = "BPackingList2"
        Me.BPackingList2.Size = New System.Drawing.Size(56, 48)
        Me.BPackingList2.TabIndex = 16
        '
        'BPedidoVistaPrevia
        '
        Me.BPedidoVistaPrevia.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BPedidoVistaPrevia.Appearance.Options.UseFont = True
        Me.BPedidoVistaPrevia.ImageOptions.Image = CType(resources.GetObject("BPedidoVistaPrevia.ImageOptions.Image"), System.Drawing.Image)
        Me.BPedidoVistaPrevia.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BPedidoVistaPrevia.Location = New System.Drawing.Point(67, 4)
        Me.BPedidoVistaPrevia.Name = "BPedidoVistaPrevia"
        Me.BPedidoVistaPrevia.Size = New System.Drawing.Size(56, 48)
        Me.BPedidoVistaPrevia.TabIndex = 14
        '
        'BPedidoImprimir
        '
        Me.BPedidoImprimir.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BPedidoImprimir.Appearance.Options.UseFont = True
        Me.BPedidoImprimir.ImageOptions.Image = CType(resources.GetObject("BPedidoImprimir.ImageOptions.Image"), System.Drawing.Image)
        Me.BPedidoImprimir.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BPedidoImprimir.Location = New System.Drawing.Point(5, 4)
        Me.BPedidoImprimir.Name = "BPedidoImprimir"
        Me.BPedidoImprimir.Size = New System.Drawing.Size(56, 48)
        Me.BPedidoImprimir.TabIndex = 13
        '
        'BNuevoPedido
        '
        Me.BNuevoPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BNuevoPedido.Appearance.Options.UseFont = True
        Me.BNuevoPedido.ImageOptions.Image = CType(resources.GetObject("BNuevoPedido.ImageOptions.Image"), System.Drawing.Image)
        Me.BNuevoPedido.Location = New System.Drawing.Point(200, 4)
        Me.BNuevoPedido.Name = "BNuevoPedido"
        Me.BNuevoPedido.Size = New System.Drawing.Size(157, 48)
        Me.BNuevoPedido.TabIndex = 11
        Me.BNuevoPedido.Text = "Nuevo pedido"
        '
        'BPrepararPedido
        '
        Me.BPrepararPedido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPrepararPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BPrepararPedido.Appearance.Options.UseFont = True
        Me.BPrepararPedido.ImageOptions.Image = CType(resources.GetObject("BPrepararPedido.ImageOptions.Image"), System.Drawing.Image)
        Me.BPrepararPedido.Location = New System.Drawing.Point(911, 4)
        Me.BPrepararPedido.Name = "BPrepararPedido"
        Me.BPrepararPedido.Size = New System.Drawing.Size(197, 48)
        Me.BPrepararPedido.TabIndex = 9
        Me.BPrepararPedido.Text = "Preparar pedido"
        '
        'XtraTabPageListaAlbaranes
        '
        Me.XtraTabPageListaAlbaranes.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPageListaAlbaranes.Controls.Add(Me.PanelAlbaran)
        Me.XtraTabPageListaAlbaranes.Name = "XtraTabPageListaAlbaranes"
        Me.XtraTabPageListaAlbaranes.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageListaAlbaranes.Size = New System.Drawing.Size(1172, 682)
        Me.XtraTabPageListaAlbaranes.Text = "Lista de albaranes"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 75)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridCabAlb)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridLinAlb)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1166, 604)
        Me.SplitContainerControl1.SplitterPosition = 336
        Me.SplitContainerControl1.TabIndex = 7
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridCabAlb
        '
        Me.GridCabAlb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCabAlb.Location = New System.Drawing.Point(0, 0)
        Me.GridCabAlb.MainView = Me.GridView5
        Me.GridCabAlb.Name = "GridCabAlb"
        Me.GridCabAlb.Size = New System.Drawing.Size(1166, 336)
        Me.GridCabAlb.TabIndex = 14
        Me.GridCabAlb.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridCabAlb
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.Editable = False
        Me.GridView5.OptionsBehavior.ReadOnly = True
        Me.GridView5.OptionsCustomization.AllowGroup = False
        Me.GridView5.OptionsSelection.MultiSelect = True
        Me.GridView5.OptionsView.ColumnAutoWidth = False
        Me.GridView5.OptionsView.ShowFooter = True
        Me.GridView5.OptionsView.ShowGroupPanel = False
        Me.GridView5.VertScrollTipFieldName = "COD_FACTURA"
        '
        'GridLinAlb
        '
        Me.GridLinAlb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLinAlb.Location = New System.Drawing.Point(0, 0)
        Me.GridLinAlb.MainView = Me.GridView6
        Me.GridLinAlb.Name = "GridLinAlb"
        Me.GridLinAlb.Size = New System.Drawing.Size(1166, 258)
        Me.GridLinAlb.TabIndex = 13
        Me.GridLinAlb.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView6})
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridLinAlb
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView6.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView6.OptionsBehavior.Editable = False
        Me.GridView6.OptionsBehavior.ReadOnly = True
        Me.GridView6.OptionsCustomization.AllowGroup = False
        Me.GridView6.OptionsCustomization.AllowSort = False
        Me.GridView6.OptionsSelection.MultiSelect = True
        Me.GridView6.OptionsView.ColumnAutoWidth = False
        Me.GridView6.OptionsView.ShowFooter = True
        Me.GridView6.OptionsView.ShowGroupPanel = False
        Me.GridView6.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelAlbaran
        '
        Me.PanelAlbaran.Controls.Add(Me.PanelControl2)
        Me.PanelAlbaran.Controls.Add(Me.BEditarAlbaran)
        Me.PanelAlbaran.Controls.Add(Me.BPackingList)
        Me.PanelAlbaran.Controls.Add(Me.BNuevoAlbEscaneando)
        Me.PanelAlbaran.Controls.Add(Me.BAlbaranDirecto)
        Me.PanelAlbaran.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAlbaran.Location = New System.Drawing.Point(3, 3)
        Me.PanelAlbaran.Name = "PanelAlbaran"
        Me.PanelAlbaran.Size = New System.Drawing.Size(1166, 72)
        Me.PanelAlbaran.TabIndex = 6
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.ChImprHojaCarga)
        Me.PanelControl2.Controls.Add(Me.ChImprPacking)
        Me.PanelControl2.Controls.Add(Me.BAlbVistaPrevia)
        Me.PanelControl2.Controls.Add(Me.BAlbImprimir)
        Me.PanelControl2.Controls.Add(Me.ChImprAlbaran)
        Me.PanelControl2.Location = New System.Drawing.Point(8, 5)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(403, 62)
        Me.PanelControl2.TabIndex = 20
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(5, 10)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(71, 19)
        Me.LabelControl4.TabIndex = 19
        Me.LabelControl4.Text = "Imprimir"
        '
        'ChImprHojaCarga
        '
        Me.ChImprHojaCarga.EditValue = True
        Me.ChImprHojaCarga.Location = New System.Drawing.Point(86, 31)
        Me.ChImprHojaCarga.Name = "ChImprHojaCarga"
        Me.ChImprHojaCarga.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChImprHojaCarga.Properties.Appearance.Options.UseFont = True
        Me.ChImprHojaCarga.Properties.Caption = "Hoja de carga"
        Me.ChImprHojaCarga.Size = New System.Drawing.Size(166, 23)
        Me.ChImprHojaCarga.TabIndex = 18
        '
        'ChImprPacking
        '
        Me.ChImprPacking.EditValue = True
        Me.ChImprPacking.Location = New System.Drawing.Point(171, 7)
        Me.ChImprPacking.Name = "ChImprPacking"
        Me.ChImprPacking.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChImprPacking.Properties.Appearance.Options.UseFont = True
        Me.ChImprPacking.Properties.Caption = "Lotes"
        Me.ChImprPacking.Size = New System.Drawing.Size(96, 23)
        Me.ChImprPacking.TabIndex = 17
        '
        'BAlbVistaPrevia
        '
        Me.BAlbVistaPrevia.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BAlbVistaPrevia.Appearance.Options.UseFont = True
        Me.BAlbVistaPrevia.ImageOptions.Image = CType(resources.GetObject("BAlbVistaPrevia.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlbVistaPrevia.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BAlbVistaPrevia.Location = New System.Drawing.Point(338, 9)
        Me.BAlbVistaPrevia.Name = "BAlbVistaPrevia"
        Me.BAlbVistaPrevia.Size = New System.Drawing.Size(56, 48)
        Me.BAlbVistaPrevia.TabIndex = 14
        '
        'BAlbImprimir
        '
        Me.BAlbImprimir.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BAlbImprimir.Appearance.Options.UseFont = True
        Me.BAlbImprimir.ImageOptions.Image = CType(resources.GetObject("BAlbImprimir.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlbImprimir.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BAlbImprimir.Location = New System.Drawing.Point(276, 9)
        Me.BAlbImprimir.Name = "BAlbImprimir"
        Me.BAlbImprimir.Size = New System.Drawing.Size(56, 48)
        Me.BAlbImprimir.TabIndex = 13
        '
        'ChImprAlbaran
        '
        Me.ChImprAlbaran.EditValue = True
        Me.ChImprAlbaran.Location = New System.Drawing.Point(86, 7)
        Me.ChImprAlbaran.Name = "ChImprAlbaran"
        Me.ChImprAlbaran.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChImprAlbaran.Properties.Appearance.Options.UseFont = True
        Me.ChImprAlbaran.Properties.Caption = "Albarán"
        Me.ChImprAlbaran.Size = New System.Drawing.Size(88, 23)
        Me.ChImprAlbaran.TabIndex = 16
        '
        'BEditarAlbaran
        '
        Me.BEditarAlbaran.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BEditarAlbaran.Appearance.Options.UseFont = True
        Me.BEditarAlbaran.ImageOptions.Image = CType(resources.GetObject("BEditarAlbaran.ImageOptions.Image"), System.Drawing.Image)
        Me.BEditarAlbaran.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BEditarAlbaran.Location = New System.Drawing.Point(594, 14)
        Me.BEditarAlbaran.Name = "BEditarAlbaran"
        Me.BEditarAlbaran.Size = New System.Drawing.Size(159, 48)
        Me.BEditarAlbaran.TabIndex = 21
        Me.BEditarAlbaran.Text = "Editar albarán"
        '
        'BPackingList
        '
        Me.BPackingList.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BPackingList.Appearance.Options.UseFont = True
        Me.BPackingList.ImageOptions.Image = CType(resources.GetObject("BPackingList.ImageOptions.Image"), System.Drawing.Image)
        Me.BPackingList.Location = New System.Drawing.Point(423, 14)
        Me.BPackingList.Name = "BPackingList"
        Me.BPackingList.Size = New System.Drawing.Size(159, 48)
        Me.BPackingList.TabIndex = 15
        Me.BPackingList.Text = "Packing-list"
        '
        'BNuevoAlbEscaneando
        '
        Me.BNuevoAlbEscaneando.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BNuevoAlbEscaneando.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BNuevoAlbEscaneando.Appearance.Options.UseFont = True
        Me.BNuevoAlbEscaneando.ImageOptions.Image = CType(resources.GetObject("BNuevoAlbEscaneando.ImageOptions.Image"), System.Drawing.Image)
        Me.BNuevoAlbEscaneando.Location = New System.Drawing.Point(1067, 14)
        Me.BNuevoAlbEscaneando.Name = "BNuevoAlbEscaneando"
        Me.BNuevoAlbEscaneando.Size = New System.Drawing.Size(250, 48)
        Me.BNuevoAlbEscaneando.TabIndex = 12
        Me.BNuevoAlbEscaneando.Text = "Nuevo albarán escaneando"
        Me.BNuevoAlbEscaneando.Visible = False
        '
        'BAlbaranDirecto
        '
        Me.BAlbaranDirecto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAlbaranDirecto.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BAlbaranDirecto.Appearance.Options.UseFont = True
        Me.BAlbaranDirecto.ImageOptions.Image = CType(resources.GetObject("BAlbaranDirecto.ImageOptions.Image"), System.Drawing.Image)
        Me.BAlbaranDirecto.Location = New System.Drawing.Point(841, 14)
        Me.BAlbaranDirecto.Name = "BAlbaranDirecto"
        Me.BAlbaranDirecto.Size = New System.Drawing.Size(216, 48)
        Me.BAlbaranDirecto.TabIndex = 10
        Me.BAlbaranDirecto.Text = "Nuevo albarán directo"
        '
        'XtraTabPageArticulos
        '
        Me.XtraTabPageArticulos.Controls.Add(Me.GridArticulos)
        Me.XtraTabPageArticulos.Controls.Add(Me.PanelControl3)
        Me.XtraTabPageArticulos.Name = "XtraTabPageArticulos"
        Me.XtraTabPageArticulos.Size = New System.Drawing.Size(1172, 682)
        Me.XtraTabPageArticulos.Text = "Lista por artículos"
        '
        'GridArticulos
        '
        Me.GridArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticulos.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridArticulos.Location = New System.Drawing.Point(0, 62)
        Me.GridArticulos.MainView = Me.GridView3
        Me.GridArticulos.Name = "GridArticulos"
        Me.GridArticulos.Size = New System.Drawing.Size(1172, 620)
        Me.GridArticulos.TabIndex = 14
        Me.GridArticulos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridArticulos
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowAutoFilterRow = True
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.ChListaArtVerDetallado)
        Me.PanelControl3.Controls.Add(Me.ChListaArtVerCentro)
        Me.PanelControl3.Controls.Add(Me.ChListaArtVerCliente)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(1172, 62)
        Me.PanelControl3.TabIndex = 5
        '
        'ChListaArtVerDetallado
        '
        Me.ChListaArtVerDetallado.Location = New System.Drawing.Point(320, 20)
        Me.ChListaArtVerDetallado.Name = "ChListaArtVerDetallado"
        Me.ChListaArtVerDetallado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChListaArtVerDetallado.Properties.Appearance.Options.UseFont = True
        Me.ChListaArtVerDetallado.Properties.Caption = "Detallado pedido a pedido"
        Me.ChListaArtVerDetallado.Size = New System.Drawing.Size(237, 23)
        Me.ChListaArtVerDetallado.TabIndex = 2
        '
        'ChListaArtVerCentro
        '
        Me.ChListaArtVerCentro.Location = New System.Drawing.Point(168, 20)
        Me.ChListaArtVerCentro.Name = "ChListaArtVerCentro"
        Me.ChListaArtVerCentro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChListaArtVerCentro.Properties.Appearance.Options.UseFont = True
        Me.ChListaArtVerCentro.Properties.Caption = "Ver centro"
        Me.ChListaArtVerCentro.Size = New System.Drawing.Size(125, 23)
        Me.ChListaArtVerCentro.TabIndex = 1
        '
        'ChListaArtVerCliente
        '
        Me.ChListaArtVerCliente.Location = New System.Drawing.Point(37, 20)
        Me.ChListaArtVerCliente.Name = "ChListaArtVerCliente"
        Me.ChListaArtVerCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChListaArtVerCliente.Properties.Appearance.Options.UseFont = True
        Me.ChListaArtVerCliente.Properties.Caption = "Ver cliente"
        Me.ChListaArtVerCliente.Size = New System.Drawing.Size(125, 23)
        Me.ChListaArtVerCliente.TabIndex = 0
        '
        'XtraTabPageAlmacen
        '
        Me.XtraTabPageAlmacen.Controls.Add(Me.GridAlmacen)
        Me.XtraTabPageAlmacen.Controls.Add(Me.PanelControl7)
        Me.XtraTabPageAlmacen.Name = "XtraTabPageAlmacen"
        Me.XtraTabPageAlmacen.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageAlmacen.Size = New System.Drawing.Size(1172, 682)
        Me.XtraTabPageAlmacen.Text = "Almacén"
        '
        'GridAlmacen
        '
        Me.GridAlmacen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlmacen.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridAlmacen.Location = New System.Drawing.Point(3, 66)
        Me.GridAlmacen.MainView = Me.GridView4
        Me.GridAlmacen.Name = "GridAlmacen"
        Me.GridAlmacen.Size = New System.Drawing.Size(1166, 613)
        Me.GridAlmacen.TabIndex = 15
        Me.GridAlmacen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridAlmacen
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsBehavior.ReadOnly = True
        Me.GridView4.OptionsSelection.MultiSelect = True
        Me.GridView4.OptionsView.ColumnAutoWidth = False
        Me.GridView4.OptionsView.ShowAutoFilterRow = True
        Me.GridView4.OptionsView.ShowFooter = True
        Me.GridView4.OptionsView.ShowGroupPanel = False
        Me.GridView4.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.LListadoAlmacen)
        Me.PanelControl7.Controls.Add(Me.BAsignacionParcial)
        Me.PanelControl7.Controls.Add(Me.BAlmacenAsignarPedido)
        Me.PanelControl7.Controls.Add(Me.BInventario)
        Me.PanelControl7.Controls.Add(Me.ChAlmacenDetallado)
        Me.PanelControl7.Controls.Add(Me.TUbicacion)
        Me.PanelControl7.Controls.Add(Me.LUbicacion)
        Me.PanelControl7.Controls.Add(Me.BUbicacion)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(1166, 63)
        Me.PanelControl7.TabIndex = 6
        '
        'LListadoAlmacen
        '
        Me.LListadoAlmacen.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LListadoAlmacen.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LListadoAlmacen.Appearance.Options.UseFont = True
        Me.LListadoAlmacen.Appearance.Options.UseForeColor = True
        Me.LListadoAlmacen.Location = New System.Drawing.Point(365, 19)
        Me.LListadoAlmacen.Name = "LListadoAlmacen"
        Me.LListadoAlmacen.Size = New System.Drawing.Size(15, 19)
        Me.LListadoAlmacen.TabIndex = 23
        Me.LListadoAlmacen.Text = "..."
        '
        'BAsignacionParcial
        '
        Me.BAsignacionParcial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAsignacionParcial.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BAsignacionParcial.Appearance.Options.UseFont = True
        Me.BAsignacionParcial.Enabled = False
        Me.BAsignacionParcial.ImageOptions.SvgImage = My.Resources.Resources.forward
        Me.BAsignacionParcial.Location = New System.Drawing.Point(971, 5)
        Me.BAsignacionParcial.Name = "BAsignacionParcial"
        Me.BAsignacionParcial.Size = New System.Drawing.Size(181, 48)
        Me.BAsignacionParcial.TabIndex = 22
        Me.BAsignacionParcial.Text = "Asignación parcial"
        Me.BAsignacionParcial.Visible = False
        '
        'BAlmacenAsignarPedido
        '
        Me.BAlmacenAsignarPedido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAlmacenAsignarPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BAlmacenAsignarPedido.Appearance.Options.UseFont = True
        Me.BAlmacenAsignarPedido.ImageOptions.SvgImage = My.Resources.Resources.forward
        Me.BAlmacenAsignarPedido.Location = New System.Drawing.Point(777, 5)
        Me.BAlmacenAsignarPedido.Name = "BAlmacenAsignarPedido"
        Me.BAlmacenAsignarPedido.Size = New System.Drawing.Size(188, 48)
        Me.BAlmacenAsignarPedido.TabIndex = 21
        Me.BAlmacenAsignarPedido.Text = "Asignar a pedido"
        Me.BAlmacenAsignarPedido.Visible = False
        '
        'BInventario
        '
        Me.BInventario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInventario.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BInventario.Appearance.Options.UseFont = True
        Me.BInventario.ImageOptions.Image = CType(resources.GetObject("BInventario.ImageOptions.Image"), System.Drawing.Image)
        Me.BInventario.Location = New System.Drawing.Point(537, 5)
        Me.BInventario.Name = "BInventario"
        Me.BInventario.Size = New System.Drawing.Size(234, 48)
        Me.BInventario.TabIndex = 20
        Me.BInventario.Text = "INVENTARIO con lector"
        '
        'ChAlmacenDetallado
        '
        Me.ChAlmacenDetallado.Location = New System.Drawing.Point(260, 17)
        Me.ChAlmacenDetallado.Name = "ChAlmacenDetallado"
        Me.ChAlmacenDetallado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChAlmacenDetallado.Properties.Appearance.Options.UseFont = True
        Me.ChAlmacenDetallado.Properties.Caption = "Detallado"
        Me.ChAlmacenDetallado.Size = New System.Drawing.Size(106, 23)
        Me.ChAlmacenDetallado.TabIndex = 19
        '
        'TUbicacion
        '
        Me.TUbicacion.Location = New System.Drawing.Point(94, 15)
        Me.TUbicacion.Name = "TUbicacion"
        Me.TUbicacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TUbicacion.Properties.Appearance.Options.UseFont = True
        Me.TUbicacion.Size = New System.Drawing.Size(87, 26)
        Me.TUbicacion.TabIndex = 16
        '
        'LUbicacion
        '
        Me.LUbicacion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LUbicacion.Appearance.Options.UseFont = True
        Me.LUbicacion.Location = New System.Drawing.Point(15, 18)
        Me.LUbicacion.Name = "LUbicacion"
        Me.LUbicacion.Size = New System.Drawing.Size(68, 19)
        Me.LUbicacion.TabIndex = 17
        Me.LUbicacion.Text = "Ubicación"
        '
        'BUbicacion
        '
        Me.BUbicacion.Location = New System.Drawing.Point(185, 14)
        Me.BUbicacion.Name = "BUbicacion"
        Me.BUbicacion.Size = New System.Drawing.Size(51, 27)
        Me.BUbicacion.TabIndex = 18
        Me.BUbicacion.Text = "..."
        '
        'XtraTabPageGraficoPorCentros
        '
        Me.XtraTabPageGraficoPorCentros.Controls.Add(Me.Pict1)
        Me.XtraTabPageGraficoPorCentros.Controls.Add(Me.PanelControl8)
        Me.XtraTabPageGraficoPorCentros.Name = "XtraTabPageGraficoPorCentros"
        Me.XtraTabPageGraficoPorCentros.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageGraficoPorCentros.Size = New System.Drawing.Size(1172, 682)
        Me.XtraTabPageGraficoPorCentros.Text = "Gráfico por centros"
        '
        'Pict1
        '
        Me.Pict1.BackColor = System.Drawing.Color.White
        Me.Pict1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pict1.Location = New System.Drawing.Point(3, 65)
        Me.Pict1.Name = "Pict1"
        Me.Pict1.Size = New System.Drawing.Size(1166, 614)
        Me.Pict1.TabIndex = 8
        Me.Pict1.TabStop = False
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.BRefrescarGrafico)
        Me.PanelControl8.Controls.Add(Me.TArticulo)
        Me.PanelControl8.Controls.Add(Me.LArticulo)
        Me.PanelControl8.Controls.Add(Me.ChGraficoPorPlataforma)
        Me.PanelControl8.Controls.Add(Me.ChGraficoPorLineas)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(1166, 62)
        Me.PanelControl8.TabIndex = 7
        '
        'BRefrescarGrafico
        '
        Me.BRefrescarGrafico.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BRefrescarGrafico.Appearance.Options.UseFont = True
        Me.BRefrescarGrafico.ImageOptions.Image = CType(resources.GetObject("BRefrescarGrafico.ImageOptions.Image"), System.Drawing.Image)
        Me.BRefrescarGrafico.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.BRefrescarGrafico.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BRefrescarGrafico.Location = New System.Drawing.Point(8, 5)
        Me.BRefrescarGrafico.Name = "BRefrescarGrafico"
        Me.BRefrescarGrafico.Size = New System.Drawing.Size(49, 48)
        Me.BRefrescarGrafico.TabIndex = 22
        '
        'TArticulo
        '
        Me.TArticulo.Location = New System.Drawing.Point(551, 16)
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TArticulo.Properties.Appearance.Options.UseFont = True
        Me.TArticulo.Size = New System.Drawing.Size(100, 26)
        Me.TArticulo.TabIndex = 21
        '
        'LArticulo
        '
        Me.LArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LArticulo.Appearance.Options.UseFont = True
        Me.LArticulo.Location = New System.Drawing.Point(481, 19)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.Size = New System.Drawing.Size(55, 19)
        Me.LArticulo.TabIndex = 20
        Me.LArticulo.Text = "Artículo"
        '
        'ChGraficoPorPlataforma
        '
        Me.ChGraficoPorPlataforma.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChGraficoPorPlataforma.Appearance.Options.UseFont = True
        Me.ChGraficoPorPlataforma.Checked = True
        Me.ChGraficoPorPlataforma.GroupIndex = 1
        Me.ChGraficoPorPlataforma.Location = New System.Drawing.Point(273, 8)
        Me.ChGraficoPorPlataforma.Name = "ChGraficoPorPlataforma"
        Me.ChGraficoPorPlataforma.Size = New System.Drawing.Size(147, 41)
        Me.ChGraficoPorPlataforma.TabIndex = 19
        Me.ChGraficoPorPlataforma.Text = "Plataformas"
        '
        'ChGraficoPorLineas
        '
        Me.ChGraficoPorLineas.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChGraficoPorLineas.Appearance.Options.UseFont = True
        Me.ChGraficoPorLineas.GroupIndex = 1
        Me.ChGraficoPorLineas.Location = New System.Drawing.Point(143, 8)
        Me.ChGraficoPorLineas.Name = "ChGraficoPorLineas"
        Me.ChGraficoPorLineas.Size = New System.Drawing.Size(112, 41)
        Me.ChGraficoPorLineas.TabIndex = 18
        Me.ChGraficoPorLineas.TabStop = False
        Me.ChGraficoPorLineas.Text = "Líneas"
        '
        'PanelTipoDoc
        '
        Me.PanelTipoDoc.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTipoDoc.Location = New System.Drawing.Point(0, 77)
        Me.PanelTipoDoc.Name = "PanelTipoDoc"
        Me.PanelTipoDoc.Size = New System.Drawing.Size(1174, 12)
        Me.PanelTipoDoc.TabIndex = 3
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'PanelInf
        '
        Me.PanelInf.Controls.Add(Me.ProgressBarC)
        Me.PanelInf.Controls.Add(Me.LPuesto)
        Me.PanelInf.Controls.Add(Me.LLPuesto)
        Me.PanelInf.Controls.Add(Me.LPerfil)
        Me.PanelInf.Controls.Add(Me.LLPerfil)
        Me.PanelInf.Controls.Add(Me.LUsuario)
        Me.PanelInf.Controls.Add(Me.LLUsuario)
        Me.PanelInf.Controls.Add(Me.LDelegacion)
        Me.PanelInf.Controls.Add(Me.LLDelegacion)
        Me.PanelInf.Controls.Add(Me.LEmpresa)
        Me.PanelInf.Controls.Add(Me.LLEmpresa)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 802)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(1174, 26)
        Me.PanelInf.TabIndex = 4
        '
        'ProgressBarC
        '
        Me.ProgressBarC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarC.Location = New System.Drawing.Point(781, 1)
        Me.ProgressBarC.Name = "ProgressBarC"
        Me.ProgressBarC.Size = New System.Drawing.Size(393, 25)
        Me.ProgressBarC.TabIndex = 16
        Me.ProgressBarC.Visible = False
        '
        'LPuesto
        '
        Me.LPuesto.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LPuesto.Appearance.Options.UseFont = True
        Me.LPuesto.Location = New System.Drawing.Point(600, 5)
        Me.LPuesto.Name = "LPuesto"
        Me.LPuesto.Size = New System.Drawing.Size(12, 16)
        Me.LPuesto.TabIndex = 15
        Me.LPuesto.Text = "..."
        '
        'LLPuesto
        '
        Me.LLPuesto.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLPuesto.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LLPuesto.Appearance.Options.UseFont = True
        Me.LLPuesto.Appearance.Options.UseForeColor = True
        Me.LLPuesto.Location = New System.Drawing.Point(551, 5)
        Me.LLPuesto.Name = "LLPuesto"
        Me.LLPuesto.Size = New System.Drawing.Size(38, 16)
        Me.LLPuesto.TabIndex = 14
        Me.LLPuesto.Text = "Puesto"
        '
        'LPerfil
        '
        Me.LPerfil.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LPerfil.Appearance.Options.UseFont = True
        Me.LPerfil.Location = New System.Drawing.Point(464, 5)
        Me.LPerfil.Name = "LPerfil"
        Me.LPerfil.Size = New System.Drawing.Size(12, 16)
        Me.LPerfil.TabIndex = 13
        Me.LPerfil.Text = "..."
        '
        'LLPerfil
        '
        Me.LLPerfil.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLPerfil.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LLPerfil.Appearance.Options.UseFont = True
        Me.LLPerfil.Appearance.Options.UseForeColor = True
        Me.LLPerfil.Location = New System.Drawing.Point(419, 5)
        Me.LLPerfil.Name = "LLPerfil"
        Me.LLPerfil.Size = New System.Drawing.Size(29, 16)
        Me.LLPerfil.TabIndex = 12
        Me.LLPerfil.Text = "Perfil"
        '
        'LUsuario
        '
        Me.LUsuario.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LUsuario.Appearance.Options.UseFont = True
        Me.LUsuario.Location = New System.Drawing.Point(321, 5)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.Size = New System.Drawing.Size(12, 16)
        Me.LUsuario.TabIndex = 11
        Me.LUsuario.Text = "..."
        '
        'LLUsuario
        '
        Me.LLUsuario.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLUsuario.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LLUsuario.Appearance.Options.UseFont = True
        Me.LLUsuario.Appearance.Options.UseForeColor = True
        Me.LLUsuario.Location = New System.Drawing.Point(265, 5)
        Me.LLUsuario.Name = "LLUsuario"
        Me.LLUsuario.Size = New System.Drawing.Size(43, 16)
        Me.LLUsuario.TabIndex = 10
        Me.LLUsuario.Text = "Usuario"
        '
        'LDelegacion
        '
        Me.LDelegacion.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LDelegacion.Appearance.Options.UseFont = True
        Me.LDelegacion.Location = New System.Drawing.Point(202, 5)
        Me.LDelegacion.Name = "LDelegacion"
        Me.LDelegacion.Size = New System.Drawing.Size(12, 16)
        Me.LDelegacion.TabIndex = 9
        Me.LDelegacion.Text = "..."
        '
        'LLDelegacion
        '
        Me.LLDelegacion.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLDelegacion.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LLDelegacion.Appearance.Options.UseFont = True
        Me.LLDelegacion.Appearance.Options.UseForeColor = True
        Me.LLDelegacion.Location = New System.Drawing.Point(127, 5)
        Me.LLDelegacion.Name = "LLDelegacion"
        Me.LLDelegacion.Size = New System.Drawing.Size(62, 16)
        Me.LLDelegacion.TabIndex = 8
        Me.LLDelegacion.Text = "Delegación"
        '
        'LEmpresa
        '
        Me.LEmpresa.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LEmpresa.Appearance.Options.UseFont = True
        Me.LEmpresa.Location = New System.Drawing.Point(65, 5)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.Size = New System.Drawing.Size(12, 16)
        Me.LEmpresa.TabIndex = 7
        Me.LEmpresa.Text = "..."
        '
        'LLEmpresa
        '
        Me.LLEmpresa.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLEmpresa.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LLEmpresa.Appearance.Options.UseFont = True
        Me.LLEmpresa.Appearance.Options.UseForeColor = True
        Me.LLEmpresa.Location = New System.Drawing.Point(9, 5)
        Me.LLEmpresa.Name = "LLEmpresa"
        Me.LLEmpresa.Size = New System.Drawing.Size(50, 16)
        Me.LLEmpresa.TabIndex = 6
        Me.LLEmpresa.Text = "Empresa"
        '
        'XF_Expediciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1174, 828)
        Me.Controls.Add(Me.XtraTabExpediciones)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.PanelTipoDoc)
        Me.Controls.Add(Me.PanelTop)
        Me.Name = "XF_Expediciones"
        Me.Tag = "EXPEDICIONES"
        Me.Text = "Expediciones"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.ChFechaHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChDetallado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TRuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabExpediciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabExpediciones.ResumeLayout(False)
        Me.XtraTabPageOperaciones.ResumeLayout(False)
        CType(Me.PanelExpediciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelExpediciones.ResumeLayout(False)
        Me.PanelExpediciones.PerformLayout()
        CType(Me.PanelPesaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPesaje.ResumeLayout(False)
        Me.PanelPesaje.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GrEtiquetasBasicas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrEtiquetasBasicas.ResumeLayout(False)
        Me.GrEtiquetasBasicas.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageListaPedidos.ResumeLayout(False)
        CType(Me.SplitC.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.Panel1.ResumeLayout(False)
        CType(Me.SplitC.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.Panel2.ResumeLayout(False)
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.SplitCPedV.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCPedV.Panel1.ResumeLayout(False)
        CType(Me.SplitCPedV.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCPedV.Panel2.ResumeLayout(False)
        CType(Me.SplitCPedV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCPedV.ResumeLayout(False)
        CType(Me.GridCabPed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TObsPrepPedV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLinPed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelPedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPedido.ResumeLayout(False)
        Me.XtraTabPageListaAlbaranes.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridCabAlb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLinAlb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelAlbaran, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAlbaran.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.ChImprHojaCarga.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChImprPacking.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChImprAlbaran.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageArticulos.ResumeLayout(False)
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.ChListaArtVerDetallado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChListaArtVerCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChListaArtVerCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageAlmacen.ResumeLayout(False)
        CType(Me.GridAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.ChAlmacenDetallado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageGraficoPorCentros.ResumeLayout(False)
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTipoDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelInf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInf.ResumeLayout(False)
        Me.PanelInf.PerformLayout()
        CType(Me.ProgressBarC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
