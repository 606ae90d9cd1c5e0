Namespace StrTrazabilidad
Partial Class FTercerosLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTercerosLista))
        Me.LInfoFiltro = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListaActualMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListadoStrInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaUltimaSqlMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposTerceroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerceroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualArticulosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArticulosPorCentrosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarArticulosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerceroActualPVPsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualDtoPorArticuloMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualDtoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualCreditoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualRiegoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.PromocionesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualBloquearMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Clonar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualDomiciliosPagoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualDatosLiqMatanza = New System.Windows.Forms.ToolStripMenuItem()
        Me.UdsPedidofacturaciónrecClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasListaDePedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasListaDeAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasListaDeFacturasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentasNuevoPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasNuevoAlbaranMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasNuevaFacturaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentasRiesgoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasListaPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasListaAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasListaFacturasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComprasNuevoPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasNuevoAlbaranMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasNuevaFacturaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichasDeTerceroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TarifasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarAgenteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarRutaMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelCambiarOtroCampoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarAA3ERPMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarAOtraEmpresaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesTercerosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesCentrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesContactosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarCIFIncorrectosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarClientesSAPdebmas06ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TiposBasicosDeTercerosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasificacionTiposTercerosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CanalesEnvioDocMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformaciónCuentasContablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MaestroDeTercerosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaestroDeCentrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.CoFiltroTerceros = New System.Windows.Forms.ComboBox()
        Me.GrFiltros = New System.Windows.Forms.GroupBox()
        Me.BRuta = New System.Windows.Forms.Button()
        Me.BAgente_0 = New System.Windows.Forms.Button()
        Me.TRuta = New System.Windows.Forms.TextBox()
        Me.TAgente_0 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ChVerCentrosTerceroActual = New System.Windows.Forms.CheckBox()
        Me.CoTipoCorto = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.CoBloqueo = New System.Windows.Forms.ComboBox()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TFiltro = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.CoListaContactos = New System.Windows.Forms.ComboBox()
        Me.CoListaCentros = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CoListaTerceros = New System.Windows.Forms.ComboBox()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.PanelTab = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSBLista = New System.Windows.Forms.ToolStripSplitButton()
        Me.CopiarListaToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarSelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSBEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSBBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBBloquear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ImprimirLista = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirListaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListadoStrInformesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EnviarEmail = New System.Windows.Forms.ToolStripButton()
        Me.TSB_www = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Ventas = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Compras = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Estadistica = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Buscar = New System.Windows.Forms.ToolStripButton()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabTerceros = New System.Windows.Forms.TabPage()
        Me.FlyoutPanelTercero = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControlTercero = New DevExpress.Utils.FlyoutPanelControl()
        Me.Fly_GrCompras = New DevExpress.XtraEditors.GroupControl()
        Me.Fly_GrVentas = New DevExpress.XtraEditors.GroupControl()
        Me.Fly_VLRiesgo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLCredito = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLVentasEjeAnterior = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLVentasEjeActual = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLLVentasEjeAnterior = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLLVentasEjeActual = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLCodPedido = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLVentasMesAnterior = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLPedidoBaseEur = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLVentasMesActual = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLFechaPedido = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLLVentasMesAnterior = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VLLVentasMesActual = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_VBNuevoPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.Fly_VLLFechaPedido = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LTelefono = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LContacto = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LNif = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LTipoTercero = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LNombreCentro = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LCodCentro = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LNombreTercero = New DevExpress.XtraEditors.LabelControl()
        Me.Fly_LCodTercero = New DevExpress.XtraEditors.LabelControl()
        Me.GridListaTerceros = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitCTercerosVinculos = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TabCentros = New System.Windows.Forms.TabPage()
        Me.GridListaCentros = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabContactos = New System.Windows.Forms.TabPage()
        Me.GridListaContactos = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EnviarPorEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrFiltros.SuspendLayout()
        Me.PanelInferior.SuspendLayout()
        Me.PanelTab.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabTerceros.SuspendLayout()
        CType(Me.FlyoutPanelTercero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelTercero.SuspendLayout()
        CType(Me.FlyoutPanelControlTercero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControlTercero.SuspendLayout()
        CType(Me.Fly_GrCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fly_GrVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fly_GrVentas.SuspendLayout()
        CType(Me.GridListaTerceros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCTercerosVinculos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCTercerosVinculos.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCTercerosVinculos.Panel1.SuspendLayout()
        CType(Me.SplitCTercerosVinculos.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCTercerosVinculos.SuspendLayout()
        Me.TabCentros.SuspendLayout()
        CType(Me.GridListaCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabContactos.SuspendLayout()
        CType(Me.GridListaContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LInfoFiltro
        '
        Me.LInfoFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoFiltro.AutoSize = True
        Me.LInfoFiltro.BackColor = System.Drawing.SystemColors.Control
        Me.LInfoFiltro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfoFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoFiltro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfoFiltro.Location = New System.Drawing.Point(251, 69)
        Me.LInfoFiltro.Name = "LInfoFiltro"
        Me.LInfoFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfoFiltro.Size = New System.Drawing.Size(15, 13)
        Me.LInfoFiltro.TabIndex = 123
        Me.LInfoFiltro.Text = ".."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaToolStripMenuItem, Me.TiposTerceroMenuItem, Me.TerceroActualToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.InformesTercerosMenuItem, Me.InformesCentrosMenuItem, Me.InformesContactosMenuItem, Me.VariosToolStripMenuItem, Me.CerrarMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(840, 24)
        Me.MenuStrip1.TabIndex = 53
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListaToolStripMenuItem
        '
        Me.ListaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.ToolStripSeparator1, Me.CopiarListaToolStripMenuItem, Me.ImprimirMenuItem, Me.ToolStripSeparator7, Me.ListaUltimaSqlMenu, Me.ToolStripSeparator15, Me.CerrarPantallaToolStripMenuItem})
        Me.ListaToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaToolStripMenuItem.Text = "Lista"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(148, 6)
        '
        'CopiarListaToolStripMenuItem
        '
        Me.CopiarListaToolStripMenuItem.Name = "CopiarListaToolStripMenuItem"
        Me.CopiarListaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CopiarListaToolStripMenuItem.Text = "Copiar lista"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirListaActualMenu, Me.ImprimirListadoStrInformesToolStripMenuItem})
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ImprimirListaActualMenu
        '
        Me.ImprimirListaActualMenu.Name = "ImprimirListaActualMenu"
        Me.ImprimirListaActualMenu.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirListaActualMenu.Text = "Imprimir lista actual"
        '
        'ImprimirListadoStrInformesToolStripMenuItem
        '
        Me.ImprimirListadoStrInformesToolStripMenuItem.Name = "ImprimirListadoStrInformesToolStripMenuItem"
        Me.ImprimirListadoStrInformesToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirListadoStrInformesToolStripMenuItem.Text = "Imprimir listado StrInformes"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(148, 6)
        '
        'ListaUltimaSqlMenu
        '
        Me.ListaUltimaSqlMenu.Name = "ListaUltimaSqlMenu"
        Me.ListaUltimaSqlMenu.Size = New System.Drawing.Size(151, 22)
        Me.ListaUltimaSqlMenu.Text = "Ultima Sql"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(148, 6)
        '
        'CerrarPantallaToolStripMenuItem
        '
        Me.CerrarPantallaToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarPantallaToolStripMenuItem.Name = "CerrarPantallaToolStripMenuItem"
        Me.CerrarPantallaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CerrarPantallaToolStripMenuItem.Text = "Cerrar pantalla"
        '
        'TiposTerceroMenuItem
        '
        Me.TiposTerceroMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.TiposTerceroMenuItem.Name = "TiposTerceroMenuItem"
        Me.TiposTerceroMenuItem.Size = New System.Drawing.Size(103, 20)
        Me.TiposTerceroMenuItem.Text = "Tipos de tercero"
        '
        'TerceroActualToolStripMenuItem
        '
        Me.TerceroActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualArticulosMenu, Me.ArticulosPorCentrosMenu, Me.ExportarArticulosMenu, Me.TerceroActualPVPsMenuItem, Me.ToolStripSeparator4, Me.ActualDtoPorArticuloMenu, Me.ActualDtoMenu, Me.ToolStripSeparator5, Me.ActualCreditoMenu, Me.ActualRiegoMenu, Me.ToolStripSeparator6, Me.PromocionesMenu, Me.ActualBloquearMenu, Me.Clonar, Me.ToolStripSeparator3, Me.ActualDomiciliosPagoMenu, Me.ActualDatosLiqMatanza, Me.UdsPedidofacturaciónrecClienteToolStripMenuItem, Me.ToolStripSeparator12, Me.VentasMenuItem, Me.ComprasMenuItem})
        Me.TerceroActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.TerceroActualToolStripMenuItem.Name = "TerceroActualToolStripMenuItem"
        Me.TerceroActualToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.TerceroActualToolStripMenuItem.Text = "Tercero actual"
        '
        'ActualArticulosMenu
        '
        Me.ActualArticulosMenu.Name = "ActualArticulosMenu"
        Me.ActualArticulosMenu.Size = New System.Drawing.Size(425, 22)
        Me.ActualArticulosMenu.Text = "Artículos del tercero"
        '
        'ArticulosPorCentrosMenu
        '
        Me.ArticulosPorCentrosMenu.Name = "ArticulosPorCentrosMenu"
        Me.ArticulosPorCentrosMenu.Size = New System.Drawing.Size(425, 22)
        Me.ArticulosPorCentrosMenu.Text = "Nombres de artículos por centros (sólo para importación EDICOM)"
        '
        'ExportarArticulosMenu
        '
        Me.ExportarArticulosMenu.Name = "ExportarArticulosMenu"
        Me.ExportarArticulosMenu.Size = New System.Drawing.Size(425, 22)
        Me.ExportarArticulosMenu.Text = "Exportar a otros terceros las definiciones de artículos"
        '
        'TerceroActualPVPsMenuItem
        '
        Me.TerceroActualPVPsMenuItem.Name = "TerceroActualPVPsMenuItem"
        Me.TerceroActualPVPsMenuItem.Size = New System.Drawing.Size(425, 22)
        Me.TerceroActualPVPsMenuItem.Text = "PVPs del cliente"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(422, 6)
        '
        'ActualDtoPorArticuloMenu
        '
        Me.ActualDtoPorArticuloMenu.Name = "ActualDtoPorArticuloMenu"
        Me.ActualDtoPorArticuloMenu.Size = New System.Drawing.Size(425, 22)
        Me.ActualDtoPorArticuloMenu.Text = "Descuentos en líneas de documentos (por artículo)"
        '
        'ActualDtoMenu
        '
        Me.ActualDtoMenu.Name = "ActualDtoMenu"
        Me.ActualDtoMenu.Size = New System.Drawing.Size(425, 22)
        Me.ActualDtoMenu.Text = "Descuentos"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(422, 6)
        '
        'ActualCreditoMenu
        '
        Me.ActualCreditoMenu.Name = "ActualCreditoMenu"
        Me.ActualCreditoMenu.Size = New System.Drawing.Size(425, 22)
        Me.ActualCreditoMenu.Text = "Crédito del tercero"
        '
        'ActualRiegoMenu
        '
        Me.ActualRiegoMenu.Name = "ActualRiegoMenu"
        Me.ActualRiegoMenu.Size = New System.Drawing.Size(425, 22)
        Me.ActualRiegoMenu.Text = "Consultar riesgo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(422, 6)
        '
        'PromocionesMenu
        '
        Me.PromocionesMenu.Name = "PromocionesMenu"
        Me.PromocionesMenu.Size = New System.Drawing.Size(425, 22)
        Me.PromocionesMenu.Text = "Promociones"
        '
        'ActualBloquearMenu
        '
        Me.ActualBloquearMenu.Name = "ActualBloquearMenu"
        Me.ActualBloquearMenu.Size = New System.Drawing.Size(425, 22)
        Me.ActualBloquearMenu.Text = "Bloquear"
        '
        'Clonar
        '
        Me.Clonar.Name = "Clonar"
        Me.Clonar.Size = New System.Drawing.Size(425, 22)
        Me.Clonar.Text = "Clonar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(422, 6)
        '
        'ActualDomiciliosPagoMenu
        '
        Me.ActualDomiciliosPagoMenu.Name = "ActualDomiciliosPagoMenu"
        Me.ActualDomiciliosPagoMenu.Size = New System.Drawing.Size(425, 22)
        Me.ActualDomiciliosPagoMenu.Text = "Domicilios de pago"
        '
        'ActualDatosLiqMatanza
        '
        Me.ActualDatosLiqMatanza.Name = "ActualDatosLiqMatanza"
        Me.ActualDatosLiqMatanza.Size = New System.Drawing.Size(425, 22)
        Me.ActualDatosLiqMatanza.Text = "Datos de liquidaciones de matanza"
        '
        'UdsPedidofacturaciónrecClienteToolStripMenuItem
        '
        Me.UdsPedidofacturaciónrecClienteToolStripMenuItem.Name = "UdsPedidofacturaciónrecClienteToolStripMenuItem"
        Me.UdsPedidofacturaciónrecClienteToolStripMenuItem.Size = New System.Drawing.Size(425, 22)
        Me.UdsPedidofacturaciónrecClienteToolStripMenuItem.Text = "Uds pedido-facturación-rec. Cliente."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(422, 6)
        '
        'VentasMenuItem
        '
        Me.VentasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentasListaDePedidosMenuItem, Me.VentasListaDeAlbaranesMenuItem, Me.VentasListaDeFacturasMenuItem, Me.ToolStripSeparator13, Me.VentasNuevoPedidoMenuItem, Me.VentasNuevoAlbaranMenuItem, Me.VentasNuevaFacturaMenuItem, Me.ToolStripSeparator22, Me.VentasRiesgoMenuItem})
        Me.VentasMenuItem.Name = "VentasMenuItem"
        Me.VentasMenuItem.Size = New System.Drawing.Size(425, 22)
        Me.VentasMenuItem.Text = "Ventas"
        '
        'VentasListaDePedidosMenuItem
        '
        Me.VentasListaDePedidosMenuItem.Image = My.Resources.Imagenes.Pedido_16
        Me.VentasListaDePedidosMenuItem.Name = "VentasListaDePedidosMenuItem"
        Me.VentasListaDePedidosMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.VentasListaDePedidosMenuItem.Text = "Lista de pedidos"
        '
        'VentasListaDeAlbaranesMenuItem
        '
        Me.VentasListaDeAlbaranesMenuItem.Image = My.Resources.Imagenes.Albaran_16
        Me.VentasListaDeAlbaranesMenuItem.Name = "VentasListaDeAlbaranesMenuItem"
        Me.VentasListaDeAlbaranesMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.VentasListaDeAlbaranesMenuItem.Text = "Lista de albaranes"
        '
        'VentasListaDeFacturasMenuItem
        '
        Me.VentasListaDeFacturasMenuItem.Image = My.Resources.Imagenes.Factura_16
        Me.VentasListaDeFacturasMenuItem.Name = "VentasListaDeFacturasMenuItem"
        Me.VentasListaDeFacturasMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.VentasListaDeFacturasMenuItem.Text = "Lista de facturas"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(164, 6)
        '
        'VentasNuevoPedidoMenuItem
        '
        Me.VentasNuevoPedidoMenuItem.Name = "VentasNuevoPedidoMenuItem"
        Me.VentasNuevoPedidoMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.VentasNuevoPedidoMenuItem.Text = "Nuevo pedido"
        '
        'VentasNuevoAlbaranMenuItem
        '
        Me.VentasNuevoAlbaranMenuItem.Name = "VentasNuevoAlbaranMenuItem"
        Me.VentasNuevoAlbaranMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.VentasNuevoAlbaranMenuItem.Text = "Nuevo albarán"
        '
        'VentasNuevaFacturaMenuItem
        '
        Me.VentasNuevaFacturaMenuItem.Name = "VentasNuevaFacturaMenuItem"
        Me.VentasNuevaFacturaMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.VentasNuevaFacturaMenuItem.Text = "Nueva factura"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(164, 6)
        '
        'VentasRiesgoMenuItem
        '
        Me.VentasRiesgoMenuItem.Name = "VentasRiesgoMenuItem"
        Me.VentasRiesgoMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.VentasRiesgoMenuItem.Text = "Riesgo"
        '
        'ComprasMenuItem
        '
        Me.ComprasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprasListaPedidosMenuItem, Me.ComprasListaAlbaranesMenuItem, Me.ComprasListaFacturasMenuItem, Me.ToolStripSeparator21, Me.ComprasNuevoPedidoMenuItem, Me.ComprasNuevoAlbaranMenuItem, Me.ComprasNuevaFacturaMenuItem})
        Me.ComprasMenuItem.Name = "ComprasMenuItem"
        Me.ComprasMenuItem.Size = New System.Drawing.Size(425, 22)
        Me.ComprasMenuItem.Text = "Compras"
        '
        'ComprasListaPedidosMenuItem
        '
        Me.ComprasListaPedidosMenuItem.Image = My.Resources.Imagenes.Pedido_16
        Me.ComprasListaPedidosMenuItem.Name = "ComprasListaPedidosMenuItem"
        Me.ComprasListaPedidosMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ComprasListaPedidosMenuItem.Text = "Lista de pedidos"
        '
        'ComprasListaAlbaranesMenuItem
        '
        Me.ComprasListaAlbaranesMenuItem.Image = My.Resources.Imagenes.Albaran_16
        Me.ComprasListaAlbaranesMenuItem.Name = "ComprasListaAlbaranesMenuItem"
        Me.ComprasListaAlbaranesMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ComprasListaAlbaranesMenuItem.Text = "Lista de albaranes"
        '
        'ComprasListaFacturasMenuItem
        '
        Me.ComprasListaFacturasMenuItem.Image = My.Resources.Imagenes.Factura_16
        Me.ComprasListaFacturasMenuItem.Name = "ComprasListaFacturasMenuItem"
        Me.ComprasListaFacturasMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ComprasListaFacturasMenuItem.Text = "Lista de facturas"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(164, 6)
        '
        'ComprasNuevoPedidoMenuItem
        '
        Me.ComprasNuevoPedidoMenuItem.Name = "ComprasNuevoPedidoMenuItem"
        Me.ComprasNuevoPedidoMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ComprasNuevoPedidoMenuItem.Text = "Nuevo pedido"
        '
        'ComprasNuevoAlbaranMenuItem
        '
        Me.ComprasNuevoAlbaranMenuItem.Name = "ComprasNuevoAlbaranMenuItem"
        Me.ComprasNuevoAlbaranMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ComprasNuevoAlbaranMenuItem.Text = "Nuevo albarán"
        '
        'ComprasNuevaFacturaMenuItem
        '
        Me.ComprasNuevaFacturaMenuItem.Name = "ComprasNuevaFacturaMenuItem"
        Me.ComprasNuevaFacturaMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ComprasNuevaFacturaMenuItem.Text = "Nueva factura"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripMenuItem, Me.EnviarPorEmailMenuItem, Me.AsignarDatosToolStripMenuItem, Me.ToolStripSeparator14, Me.ExportarMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SelecciónToolStripMenuItem.Text = "Selección"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichasDeTerceroToolStripMenuItem, Me.TarifasToolStripMenuItem})
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
        '
        'FichasDeTerceroToolStripMenuItem
        '
        Me.FichasDeTerceroToolStripMenuItem.Name = "FichasDeTerceroToolStripMenuItem"
        Me.FichasDeTerceroToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.FichasDeTerceroToolStripMenuItem.Text = "Fichas de tercero"
        '
        'TarifasToolStripMenuItem
        '
        Me.TarifasToolStripMenuItem.Name = "TarifasToolStripMenuItem"
        Me.TarifasToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.TarifasToolStripMenuItem.Text = "Tarifas"
        '
        'AsignarDatosToolStripMenuItem
        '
        Me.AsignarDatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelCambiarAgenteMenu, Me.SelCambiarRutaMenu, Me.ToolStripSeparator2, Me.SelCambiarOtroCampoMenu})
        Me.AsignarDatosToolStripMenuItem.Name = "AsignarDatosToolStripMenuItem"
        Me.AsignarDatosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AsignarDatosToolStripMenuItem.Text = "Asignar datos"
        '
        'SelCambiarAgenteMenu
        '
        Me.SelCambiarAgenteMenu.Name = "SelCambiarAgenteMenu"
        Me.SelCambiarAgenteMenu.Size = New System.Drawing.Size(138, 22)
        Me.SelCambiarAgenteMenu.Text = "Agente"
        '
        'SelCambiarRutaMenu
        '
        Me.SelCambiarRutaMenu.Name = "SelCambiarRutaMenu"
        Me.SelCambiarRutaMenu.Size = New System.Drawing.Size(138, 22)
        Me.SelCambiarRutaMenu.Text = "Ruta"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(135, 6)
        '
        'SelCambiarOtroCampoMenu
        '
        Me.SelCambiarOtroCampoMenu.Name = "SelCambiarOtroCampoMenu"
        Me.SelCambiarOtroCampoMenu.Size = New System.Drawing.Size(138, 22)
        Me.SelCambiarOtroCampoMenu.Text = "Otro campo"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(177, 6)
        '
        'ExportarMenuItem
        '
        Me.ExportarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarAA3ERPMenuItem, Me.ExportarAOtraEmpresaMenuItem})
        Me.ExportarMenuItem.Name = "ExportarMenuItem"
        Me.ExportarMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExportarMenuItem.Text = "Exportar"
        '
        'ExportarAA3ERPMenuItem
        '
        Me.ExportarAA3ERPMenuItem.Name = "ExportarAA3ERPMenuItem"
        Me.ExportarAA3ERPMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExportarAA3ERPMenuItem.Text = "Exportar a a3ERP"
        '
        'ExportarAOtraEmpresaMenuItem
        '
        Me.ExportarAOtraEmpresaMenuItem.Name = "ExportarAOtraEmpresaMenuItem"
        Me.ExportarAOtraEmpresaMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExportarAOtraEmpresaMenuItem.Text = "Exportar a otra empresa"
        '
        'InformesTercerosMenuItem
        '
        Me.InformesTercerosMenuItem.Name = "InformesTercerosMenuItem"
        Me.InformesTercerosMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesTercerosMenuItem.Text = "Informes"
        '
        'InformesCentrosMenuItem
        '
        Me.InformesCentrosMenuItem.Name = "InformesCentrosMenuItem"
        Me.InformesCentrosMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesCentrosMenuItem.Text = "Informes"
        Me.InformesCentrosMenuItem.Visible = False
        '
        'InformesContactosMenuItem
        '
        Me.InformesContactosMenuItem.Name = "InformesContactosMenuItem"
        Me.InformesContactosMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesContactosMenuItem.Text = "Informes"
        Me.InformesContactosMenuItem.Visible = False
        '
        'VariosToolStripMenuItem
        '
        Me.VariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarCIFIncorrectosToolStripMenuItem, Me.ImportarClientesSAPdebmas06ToolStripMenuItem, Me.ToolStripSeparator11, Me.TiposBasicosDeTercerosMenuItem, Me.ClasificacionTiposTercerosMenuItem, Me.CanalesEnvioDocMenuItem, Me.InformaciónCuentasContablesToolStripMenuItem, Me.ToolStripSeparator10, Me.MaestroDeTercerosMenuItem, Me.MaestroDeCentrosMenuItem})
        Me.VariosToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.VariosToolStripMenuItem.Name = "VariosToolStripMenuItem"
        Me.VariosToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.VariosToolStripMenuItem.Text = "Varios"
        '
        'BuscarCIFIncorrectosToolStripMenuItem
        '
        Me.BuscarCIFIncorrectosToolStripMenuItem.Name = "BuscarCIFIncorrectosToolStripMenuItem"
        Me.BuscarCIFIncorrectosToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.BuscarCIFIncorrectosToolStripMenuItem.Text = "Buscar CIF incorrectos"
        '
        'ImportarClientesSAPdebmas06ToolStripMenuItem
        '
        Me.ImportarClientesSAPdebmas06ToolStripMenuItem.Name = "ImportarClientesSAPdebmas06ToolStripMenuItem"
        Me.ImportarClientesSAPdebmas06ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ImportarClientesSAPdebmas06ToolStripMenuItem.Text = "Importar clientes SAP (debmas06)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(249, 6)
        '
        'TiposBasicosDeTercerosMenuItem
        '
        Me.TiposBasicosDeTercerosMenuItem.Name = "TiposBasicosDeTercerosMenuItem"
        Me.TiposBasicosDeTercerosMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.TiposBasicosDeTercerosMenuItem.Text = "Tipos básicos de terceros"
        '
        'ClasificacionTiposTercerosMenuItem
        '
        Me.ClasificacionTiposTercerosMenuItem.Name = "ClasificacionTiposTercerosMenuItem"
        Me.ClasificacionTiposTercerosMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ClasificacionTiposTercerosMenuItem.Text = "Clasificación de tipos de terceros"
        '
        'CanalesEnvioDocMenuItem
        '
        Me.CanalesEnvioDocMenuItem.Name = "CanalesEnvioDocMenuItem"
        Me.CanalesEnvioDocMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.CanalesEnvioDocMenuItem.Text = "Canales de envío de documentos"
        '
        'InformaciónCuentasContablesToolStripMenuItem
        '
        Me.InformaciónCuentasContablesToolStripMenuItem.Name = "InformaciónCuentasContablesToolStripMenuItem"
        Me.InformaciónCuentasContablesToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.InformaciónCuentasContablesToolStripMenuItem.Text = "Información cuentas contables"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(249, 6)
        '
        'MaestroDeTercerosMenuItem
        '
        Me.MaestroDeTercerosMenuItem.Name = "MaestroDeTercerosMenuItem"
        Me.MaestroDeTercerosMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.MaestroDeTercerosMenuItem.Text = "Maestro de terceros"
        '
        'MaestroDeCentrosMenuItem
        '
        Me.MaestroDeCentrosMenuItem.Name = "MaestroDeCentrosMenuItem"
        Me.MaestroDeCentrosMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.MaestroDeCentrosMenuItem.Text = "Maestro de centros"
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = CType(resources.GetObject("CerrarMenuItem.Image"), System.Drawing.Image)
        Me.CerrarMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.CerrarMenuItem.Text = "Cerrar"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(840, 100)
        Me.Panel1.TabIndex = 54
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.TCentro)
        Me.GroupBox1.Controls.Add(Me.LCentro)
        Me.GroupBox1.Controls.Add(Me.CoFiltroTerceros)
        Me.GroupBox1.Controls.Add(Me.GrFiltros)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.ChVerCentrosTerceroActual)
        Me.GroupBox1.Controls.Add(Me.CoTipoCorto)
        Me.GroupBox1.Controls.Add(Me.LInfoFiltro)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TTipoTercero)
        Me.GroupBox1.Controls.Add(Me.BTipoTercero)
        Me.GroupBox1.Controls.Add(Me.CoBloqueo)
        Me.GroupBox1.Controls.Add(Me.CoSituacion)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TFiltro)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(825, 92)
        Me.GroupBox1.TabIndex = 122
        Me.GroupBox1.TabStop = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(396, 17)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(137, 20)
        Me.TCentro.TabIndex = 145
        Me.TCentro.Visible = False
        '
        'LCentro
        '
        Me.LCentro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCentro.AutoSize = True
        Me.LCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentro.Location = New System.Drawing.Point(352, 20)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(38, 13)
        Me.LCentro.TabIndex = 144
        Me.LCentro.Text = "Centro"
        Me.LCentro.Visible = False
        '
        'CoFiltroTerceros
        '
        Me.CoFiltroTerceros.BackColor = System.Drawing.SystemColors.Window
        Me.CoFiltroTerceros.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiltroTerceros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFiltroTerceros.DropDownWidth = 300
        Me.CoFiltroTerceros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiltroTerceros.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiltroTerceros.Location = New System.Drawing.Point(425, 43)
        Me.CoFiltroTerceros.Name = "CoFiltroTerceros"
        Me.CoFiltroTerceros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiltroTerceros.Size = New System.Drawing.Size(108, 21)
        Me.CoFiltroTerceros.TabIndex = 143
        '
        'GrFiltros
        '
        Me.GrFiltros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrFiltros.BackColor = System.Drawing.Color.Transparent
        Me.GrFiltros.Controls.Add(Me.BRuta)
        Me.GrFiltros.Controls.Add(Me.BAgente_0)
        Me.GrFiltros.Controls.Add(Me.TRuta)
        Me.GrFiltros.Controls.Add(Me.TAgente_0)
        Me.GrFiltros.Controls.Add(Me.Label8)
        Me.GrFiltros.Controls.Add(Me.Label4)
        Me.GrFiltros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrFiltros.Location = New System.Drawing.Point(539, 3)
        Me.GrFiltros.Name = "GrFiltros"
        Me.GrFiltros.Size = New System.Drawing.Size(280, 37)
        Me.GrFiltros.TabIndex = 121
        Me.GrFiltros.TabStop = False
        '
        'BRuta
        '
        Me.BRuta.BackColor = System.Drawing.SystemColors.Control
        Me.BRuta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRuta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRuta.Location = New System.Drawing.Point(244, 12)
        Me.BRuta.Name = "BRuta"
        Me.BRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRuta.Size = New System.Drawing.Size(33, 22)
        Me.BRuta.TabIndex = 111
        Me.BRuta.Text = "..."
        Me.BRuta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRuta.UseVisualStyleBackColor = False
        '
        'BAgente_0
        '
        Me.BAgente_0.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente_0.Location = New System.Drawing.Point(115, 11)
        Me.BAgente_0.Name = "BAgente_0"
        Me.BAgente_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente_0.Size = New System.Drawing.Size(33, 22)
        Me.BAgente_0.TabIndex = 93
        Me.BAgente_0.Text = "..."
        Me.BAgente_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAgente_0.UseVisualStyleBackColor = False
        '
        'TRuta
        '
        Me.TRuta.AcceptsReturn = True
        Me.TRuta.BackColor = System.Drawing.SystemColors.Window
        Me.TRuta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRuta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRuta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRuta.Location = New System.Drawing.Point(182, 13)
        Me.TRuta.MaxLength = 0
        Me.TRuta.Name = "TRuta"
        Me.TRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRuta.Size = New System.Drawing.Size(61, 20)
        Me.TRuta.TabIndex = 112
        '
        'TAgente_0
        '
        Me.TAgente_0.AcceptsReturn = True
        Me.TAgente_0.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TAgente_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente_0.Location = New System.Drawing.Point(53, 12)
        Me.TAgente_0.MaxLength = 0
        Me.TAgente_0.Name = "TAgente_0"
        Me.TAgente_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente_0.Size = New System.Drawing.Size(60, 20)
        Me.TAgente_0.TabIndex = 94
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(153, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 114
        Me.Label8.Text = "Ruta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(7, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Agente"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(355, 47)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(70, 13)
        Me.Label25.TabIndex = 142
        Me.Label25.Text = "Filtro terceros"
        '
        'ChVerCentrosTerceroActual
        '
        Me.ChVerCentrosTerceroActual.AutoSize = True
        Me.ChVerCentrosTerceroActual.BackColor = System.Drawing.SystemColors.Control
        Me.ChVerCentrosTerceroActual.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChVerCentrosTerceroActual.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChVerCentrosTerceroActual.Location = New System.Drawing.Point(11, 69)
        Me.ChVerCentrosTerceroActual.Name = "ChVerCentrosTerceroActual"
        Me.ChVerCentrosTerceroActual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChVerCentrosTerceroActual.Size = New System.Drawing.Size(227, 17)
        Me.ChVerCentrosTerceroActual.TabIndex = 140
        Me.ChVerCentrosTerceroActual.Text = "Centros y contactos sólo del tercero actual"
        Me.ChVerCentrosTerceroActual.UseVisualStyleBackColor = False
        '
        'CoTipoCorto
        '
        Me.CoTipoCorto.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoCorto.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoCorto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoCorto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoCorto.Location = New System.Drawing.Point(272, 43)
        Me.CoTipoCorto.Name = "CoTipoCorto"
        Me.CoTipoCorto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoCorto.Size = New System.Drawing.Size(79, 21)
        Me.CoTipoCorto.TabIndex = 138
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(210, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "Tipo básico"
        '
        'TTipoTercero
        '
        Me.TTipoTercero.AcceptsReturn = True
        Me.TTipoTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoTercero.Location = New System.Drawing.Point(84, 43)
        Me.TTipoTercero.MaxLength = 0
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoTercero.Size = New System.Drawing.Size(87, 20)
        Me.TTipoTercero.TabIndex = 123
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(173, 42)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 22)
        Me.BTipoTercero.TabIndex = 124
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'CoBloqueo
        '
        Me.CoBloqueo.BackColor = System.Drawing.SystemColors.Window
        Me.CoBloqueo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBloqueo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBloqueo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoBloqueo.Location = New System.Drawing.Point(726, 44)
        Me.CoBloqueo.Name = "CoBloqueo"
        Me.CoBloqueo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBloqueo.Size = New System.Drawing.Size(94, 21)
        Me.CoBloqueo.TabIndex = 135
        '
        'CoSituacion
        '
        Me.CoSituacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoSituacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoSituacion.Location = New System.Drawing.Point(589, 44)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoSituacion.Size = New System.Drawing.Size(88, 21)
        Me.CoSituacion.TabIndex = 133
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(682, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Bloqueo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(539, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "Situación"
        '
        'TFiltro
        '
        Me.TFiltro.AcceptsReturn = True
        Me.TFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFiltro.BackColor = System.Drawing.SystemColors.Window
        Me.TFiltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFiltro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFiltro.Location = New System.Drawing.Point(84, 16)
        Me.TFiltro.MaxLength = 0
        Me.TFiltro.Name = "TFiltro"
        Me.TFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFiltro.Size = New System.Drawing.Size(267, 20)
        Me.TFiltro.TabIndex = 121
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "Tercero"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "Tipo tercero"
        '
        'PanelInferior
        '
        Me.PanelInferior.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInferior.Controls.Add(Me.CoListaContactos)
        Me.PanelInferior.Controls.Add(Me.CoListaCentros)
        Me.PanelInferior.Controls.Add(Me.Label7)
        Me.PanelInferior.Controls.Add(Me.CoListaTerceros)
        Me.PanelInferior.Controls.Add(Me.LListado)
        Me.PanelInferior.Controls.Add(Me.LNRegistros)
        Me.PanelInferior.Controls.Add(Me.LInfo)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 538)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(840, 28)
        Me.PanelInferior.TabIndex = 55
        '
        'CoListaContactos
        '
        Me.CoListaContactos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoListaContactos.Location = New System.Drawing.Point(252, 3)
        Me.CoListaContactos.MaxDropDownItems = 12
        Me.CoListaContactos.Name = "CoListaContactos"
        Me.CoListaContactos.Size = New System.Drawing.Size(156, 21)
        Me.CoListaContactos.TabIndex = 111
        Me.CoListaContactos.Visible = False
        '
        'CoListaCentros
        '
        Me.CoListaCentros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoListaCentros.Location = New System.Drawing.Point(252, 3)
        Me.CoListaCentros.MaxDropDownItems = 12
        Me.CoListaCentros.Name = "CoListaCentros"
        Me.CoListaCentros.Size = New System.Drawing.Size(156, 21)
        Me.CoListaCentros.TabIndex = 110
        Me.CoListaCentros.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(92, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "registros"
        '
        'CoListaTerceros
        '
        Me.CoListaTerceros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoListaTerceros.Location = New System.Drawing.Point(252, 4)
        Me.CoListaTerceros.MaxDropDownItems = 12
        Me.CoListaTerceros.Name = "CoListaTerceros"
        Me.CoListaTerceros.Size = New System.Drawing.Size(156, 21)
        Me.CoListaTerceros.TabIndex = 107
        '
        'LListado
        '
        Me.LListado.AutoSize = True
        Me.LListado.BackColor = System.Drawing.SystemColors.Control
        Me.LListado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LListado.Location = New System.Drawing.Point(205, 8)
        Me.LListado.Name = "LListado"
        Me.LListado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListado.Size = New System.Drawing.Size(41, 13)
        Me.LListado.TabIndex = 106
        Me.LListado.Text = "Listado"
        '
        'LNRegistros
        '
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(4, 4)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(88, 23)
        Me.LNRegistros.TabIndex = 102
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(414, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(419, 20)
        Me.LInfo.TabIndex = 101
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelTab
        '
        Me.PanelTab.Controls.Add(Me.ToolStrip1)
        Me.PanelTab.Controls.Add(Me.TabC)
        Me.PanelTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTab.Location = New System.Drawing.Point(0, 124)
        Me.PanelTab.Name = "PanelTab"
        Me.PanelTab.Size = New System.Drawing.Size(840, 414)
        Me.PanelTab.TabIndex = 56
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBLista, Me.ToolStripSeparator17, Me.TSBNuevo, Me.TSBEditar, Me.TSBBorrar, Me.ToolStripSeparator18, Me.TSBBloquear, Me.ToolStripSeparator19, Me.TSB_ImprimirLista, Me.ToolStripSeparator8, Me.TSB_EnviarEmail, Me.TSB_www, Me.ToolStripSeparator9, Me.TSL_Ventas, Me.ToolStripSeparator20, Me.TSL_Compras, Me.ToolStripSeparator23, Me.TSB_Estadistica, Me.TSB_Buscar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(840, 25)
        Me.ToolStrip1.TabIndex = 105
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSBLista
        '
        Me.TSBLista.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarListaToolStripMenu, Me.CopiarSelecciónToolStripMenuItem, Me.ToolStripSeparator16})
        Me.TSBLista.Image = CType(resources.GetObject("TSBLista.Image"), System.Drawing.Image)
        Me.TSBLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBLista.Name = "TSBLista"
        Me.TSBLista.Size = New System.Drawing.Size(105, 22)
        Me.TSBLista.Text = "Rehacer lista"
        '
        'CopiarListaToolStripMenu
        '
        Me.CopiarListaToolStripMenu.Image = CType(resources.GetObject("CopiarListaToolStripMenu.Image"), System.Drawing.Image)
        Me.CopiarListaToolStripMenu.Name = "CopiarListaToolStripMenu"
        Me.CopiarListaToolStripMenu.Size = New System.Drawing.Size(161, 22)
        Me.CopiarListaToolStripMenu.Text = "Copiar lista"
        '
        'CopiarSelecciónToolStripMenuItem
        '
        Me.CopiarSelecciónToolStripMenuItem.Name = "CopiarSelecciónToolStripMenuItem"
        Me.CopiarSelecciónToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CopiarSelecciónToolStripMenuItem.Text = "Copiar selección"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(158, 6)
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'TSBNuevo
        '
        Me.TSBNuevo.Image = CType(resources.GetObject("TSBNuevo.Image"), System.Drawing.Image)
        Me.TSBNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBNuevo.Name = "TSBNuevo"
        Me.TSBNuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSBNuevo.Text = "Nuevo"
        '
        'TSBEditar
        '
        Me.TSBEditar.Image = CType(resources.GetObject("TSBEditar.Image"), System.Drawing.Image)
        Me.TSBEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBEditar.Name = "TSBEditar"
        Me.TSBEditar.Size = New System.Drawing.Size(57, 22)
        Me.TSBEditar.Text = "Editar"
        '
        'TSBBorrar
        '
        Me.TSBBorrar.Image = CType(resources.GetObject("TSBBorrar.Image"), System.Drawing.Image)
        Me.TSBBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBBorrar.Name = "TSBBorrar"
        Me.TSBBorrar.Size = New System.Drawing.Size(59, 22)
        Me.TSBBorrar.Text = "Borrar"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'TSBBloquear
        '
        Me.TSBBloquear.Image = CType(resources.GetObject("TSBBloquear.Image"), System.Drawing.Image)
        Me.TSBBloquear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBBloquear.Name = "TSBBloquear"
        Me.TSBBloquear.Size = New System.Drawing.Size(74, 22)
        Me.TSBBloquear.Text = "Bloquear"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_ImprimirLista
        '
        Me.TSB_ImprimirLista.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirListaActualToolStripMenuItem, Me.ImprimirListadoStrInformesToolStripMenuItem1})
        Me.TSB_ImprimirLista.Image = CType(resources.GetObject("TSB_ImprimirLista.Image"), System.Drawing.Image)
        Me.TSB_ImprimirLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirLista.Name = "TSB_ImprimirLista"
        Me.TSB_ImprimirLista.Size = New System.Drawing.Size(85, 22)
        Me.TSB_ImprimirLista.Text = "Imprimir"
        '
        'ImprimirListaActualToolStripMenuItem
        '
        Me.ImprimirListaActualToolStripMenuItem.Name = "ImprimirListaActualToolStripMenuItem"
        Me.ImprimirListaActualToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirListaActualToolStripMenuItem.Text = "Imprimir lista actual"
        '
        'ImprimirListadoStrInformesToolStripMenuItem1
        '
        Me.ImprimirListadoStrInformesToolStripMenuItem1.Name = "ImprimirListadoStrInformesToolStripMenuItem1"
        Me.ImprimirListadoStrInformesToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.ImprimirListadoStrInformesToolStripMenuItem1.Text = "Imprimir listado StrInformes"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EnviarEmail
        '
        Me.TSB_EnviarEmail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EnviarEmail.Image = CType(resources.GetObject("TSB_EnviarEmail.Image"), System.Drawing.Image)
        Me.TSB_EnviarEmail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EnviarEmail.Name = "TSB_EnviarEmail"
        Me.TSB_EnviarEmail.Size = New System.Drawing.Size(23, 22)
        Me.TSB_EnviarEmail.Text = "E-Mail"
        Me.TSB_EnviarEmail.ToolTipText = "Enviar e-Mail"
        '
        'TSB_www
        '
        Me.TSB_www.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_www.Image = My.Resources.Imagenes.Web
        Me.TSB_www.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_www.Name = "TSB_www"
        Me.TSB_www.Size = New System.Drawing.Size(23, 22)
        Me.TSB_www.Text = "Página web"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Ventas
        '
        Me.TSL_Ventas.ForeColor = System.Drawing.Color.Green
        Me.TSL_Ventas.Name = "TSL_Ventas"
        Me.TSL_Ventas.Size = New System.Drawing.Size(48, 22)
        Me.TSL_Ventas.Text = "VENTAS"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Compras
        '
        Me.TSL_Compras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TSL_Compras.Name = "TSL_Compras"
        Me.TSL_Compras.Size = New System.Drawing.Size(63, 22)
        Me.TSL_Compras.Text = "COMPRAS"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Estadistica
        '
        Me.TSB_Estadistica.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Estadistica.Image = My.Resources.Imagenes.PropertiesHS
        Me.TSB_Estadistica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Estadistica.Name = "TSB_Estadistica"
        Me.TSB_Estadistica.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Estadistica.Text = "Estadística"
        '
        'TSB_Buscar
        '
        Me.TSB_Buscar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Buscar.Image = My.Resources.Resources.Preview_16x16
        Me.TSB_Buscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Buscar.Name = "TSB_Buscar"
        Me.TSB_Buscar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Buscar.Text = "ToolStripButton1"
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabTerceros)
        Me.TabC.Controls.Add(Me.TabCentros)
        Me.TabC.Controls.Add(Me.TabContactos)
        Me.TabC.Location = New System.Drawing.Point(4, 28)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(833, 392)
        Me.TabC.TabIndex = 0
        '
        'TabTerceros
        '
        Me.TabTerceros.Controls.Add(Me.FlyoutPanelTercero)
        Me.TabTerceros.Controls.Add(Me.SplitCTercerosVinculos)
        Me.TabTerceros.Location = New System.Drawing.Point(4, 22)
        Me.TabTerceros.Name = "TabTerceros"
        Me.TabTerceros.Size = New System.Drawing.Size(825, 366)
        Me.TabTerceros.TabIndex = 0
        Me.TabTerceros.Text = "Terceros"
        Me.TabTerceros.UseVisualStyleBackColor = True
        '
        'FlyoutPanelTercero
        '
        Me.FlyoutPanelTercero.Controls.Add(Me.FlyoutPanelControlTercero)
        Me.FlyoutPanelTercero.Location = New System.Drawing.Point(185, 18)
        Me.FlyoutPanelTercero.Name = "FlyoutPanelTercero"
        Me.FlyoutPanelTercero.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.Top
        Me.FlyoutPanelTercero.Options.AnimationType = DevExpress.Utils.Win.PopupToolWindowAnimation.Slide
        Me.FlyoutPanelTercero.Options.CloseOnOuterClick = True
        Me.FlyoutPanelTercero.OwnerControl = Me.GridListaTerceros.EmbeddedNavigator
        Me.FlyoutPanelTercero.Size = New System.Drawing.Size(455, 340)
        Me.FlyoutPanelTercero.TabIndex = 57
        '
        'FlyoutPanelControlTercero
        '
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_GrCompras)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_GrVentas)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LTelefono)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LContacto)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LNif)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LTipoTercero)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LNombreCentro)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LCodCentro)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LNombreTercero)
        Me.FlyoutPanelControlTercero.Controls.Add(Me.Fly_LCodTercero)
        Me.FlyoutPanelControlTercero.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControlTercero.FlyoutPanel = Me.FlyoutPanelTercero
        Me.FlyoutPanelControlTercero.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControlTercero.Name = "FlyoutPanelControlTercero"
        Me.FlyoutPanelControlTercero.Size = New System.Drawing.Size(455, 340)
        Me.FlyoutPanelControlTercero.TabIndex = 0
        '
        'Fly_GrCompras
        '
        Me.Fly_GrCompras.Location = New System.Drawing.Point(14, 207)
        Me.Fly_GrCompras.Name = "Fly_GrCompras"
        Me.Fly_GrCompras.Size = New System.Drawing.Size(427, 117)
        Me.Fly_GrCompras.TabIndex = 11
        Me.Fly_GrCompras.Text = "COMPRAS"
        Me.Fly_GrCompras.Visible = False
        '
        'Fly_GrVentas
        '
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLRiesgo)
        Me.Fly_GrVentas.Controls.Add(Me.LabelControl2)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLCredito)
        Me.Fly_GrVentas.Controls.Add(Me.LabelControl4)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLVentasEjeAnterior)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLVentasEjeActual)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLLVentasEjeAnterior)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLLVentasEjeActual)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLCodPedido)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLVentasMesAnterior)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLPedidoBaseEur)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLVentasMesActual)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLFechaPedido)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLLVentasMesAnterior)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLLVentasMesActual)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VBNuevoPedido)
        Me.Fly_GrVentas.Controls.Add(Me.Fly_VLLFechaPedido)
        Me.Fly_GrVentas.Location = New System.Drawing.Point(14, 78)
        Me.Fly_GrVentas.Name = "Fly_GrVentas"
        Me.Fly_GrVentas.Size = New System.Drawing.Size(427, 117)
        Me.Fly_GrVentas.TabIndex = 10
        Me.Fly_GrVentas.Text = "VENTAS"
        '
        'Fly_VLRiesgo
        '
        Me.Fly_VLRiesgo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLRiesgo.Appearance.Options.UseFont = True
        Me.Fly_VLRiesgo.Appearance.Options.UseTextOptions = True
        Me.Fly_VLRiesgo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLRiesgo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLRiesgo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLRiesgo.Location = New System.Drawing.Point(328, 99)
        Me.Fly_VLRiesgo.Name = "Fly_VLRiesgo"
        Me.Fly_VLRiesgo.Size = New System.Drawing.Size(74, 13)
        Me.Fly_VLRiesgo.TabIndex = 24
        Me.Fly_VLRiesgo.Text = "0.00"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(226, 99)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl2.TabIndex = 23
        Me.LabelControl2.Text = "Riesgo"
        '
        'Fly_VLCredito
        '
        Me.Fly_VLCredito.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLCredito.Appearance.Options.UseFont = True
        Me.Fly_VLCredito.Appearance.Options.UseTextOptions = True
        Me.Fly_VLCredito.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLCredito.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLCredito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLCredito.Location = New System.Drawing.Point(130, 99)
        Me.Fly_VLCredito.Name = "Fly_VLCredito"
        Me.Fly_VLCredito.Size = New System.Drawing.Size(74, 13)
        Me.Fly_VLCredito.TabIndex = 22
        Me.Fly_VLCredito.Text = "0.00"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(14, 99)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl4.TabIndex = 21
        Me.LabelControl4.Text = "Crédito"
        '
        'Fly_VLVentasEjeAnterior
        '
        Me.Fly_VLVentasEjeAnterior.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLVentasEjeAnterior.Appearance.ForeColor = System.Drawing.Color.Green
        Me.Fly_VLVentasEjeAnterior.Appearance.Options.UseFont = True
        Me.Fly_VLVentasEjeAnterior.Appearance.Options.UseForeColor = True
        Me.Fly_VLVentasEjeAnterior.Appearance.Options.UseTextOptions = True
        Me.Fly_VLVentasEjeAnterior.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLVentasEjeAnterior.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLVentasEjeAnterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLVentasEjeAnterior.Location = New System.Drawing.Point(328, 72)
        Me.Fly_VLVentasEjeAnterior.Name = "Fly_VLVentasEjeAnterior"
        Me.Fly_VLVentasEjeAnterior.Size = New System.Drawing.Size(74, 13)
        Me.Fly_VLVentasEjeAnterior.TabIndex = 20
        Me.Fly_VLVentasEjeAnterior.Text = "0.00"
        '
        'Fly_VLVentasEjeActual
        '
        Me.Fly_VLVentasEjeActual.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLVentasEjeActual.Appearance.ForeColor = System.Drawing.Color.Green
        Me.Fly_VLVentasEjeActual.Appearance.Options.UseFont = True
        Me.Fly_VLVentasEjeActual.Appearance.Options.UseForeColor = True
        Me.Fly_VLVentasEjeActual.Appearance.Options.UseTextOptions = True
        Me.Fly_VLVentasEjeActual.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLVentasEjeActual.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLVentasEjeActual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLVentasEjeActual.Location = New System.Drawing.Point(328, 53)
        Me.Fly_VLVentasEjeActual.Name = "Fly_VLVentasEjeActual"
        Me.Fly_VLVentasEjeActual.Size = New System.Drawing.Size(74, 13)
        Me.Fly_VLVentasEjeActual.TabIndex = 19
        Me.Fly_VLVentasEjeActual.Text = "0.00"
        '
        'Fly_VLLVentasEjeAnterior
        '
        Me.Fly_VLLVentasEjeAnterior.Appearance.ForeColor = System.Drawing.Color.Green
        Me.Fly_VLLVentasEjeAnterior.Appearance.Options.UseForeColor = True
        Me.Fly_VLLVentasEjeAnterior.Location = New System.Drawing.Point(226, 72)
        Me.Fly_VLLVentasEjeAnterior.Name = "Fly_VLLVentasEjeAnterior"
        Me.Fly_VLLVentasEjeAnterior.Size = New System.Drawing.Size(92, 13)
        Me.Fly_VLLVentasEjeAnterior.TabIndex = 18
        Me.Fly_VLLVentasEjeAnterior.Text = "Ventas eje anterior"
        '
        'Fly_VLLVentasEjeActual
        '
        Me.Fly_VLLVentasEjeActual.Appearance.ForeColor = System.Drawing.Color.Green
        Me.Fly_VLLVentasEjeActual.Appearance.Options.UseForeColor = True
        Me.Fly_VLLVentasEjeActual.Location = New System.Drawing.Point(226, 53)
        Me.Fly_VLLVentasEjeActual.Name = "Fly_VLLVentasEjeActual"
        Me.Fly_VLLVentasEjeActual.Size = New System.Drawing.Size(83, 13)
        Me.Fly_VLLVentasEjeActual.TabIndex = 17
        Me.Fly_VLLVentasEjeActual.Text = "Ventas eje actual"
        '
        'Fly_VLCodPedido
        '
        Me.Fly_VLCodPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLCodPedido.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Fly_VLCodPedido.Appearance.Options.UseFont = True
        Me.Fly_VLCodPedido.Appearance.Options.UseForeColor = True
        Me.Fly_VLCodPedido.Appearance.Options.UseTextOptions = True
        Me.Fly_VLCodPedido.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLCodPedido.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLCodPedido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLCodPedido.Location = New System.Drawing.Point(306, 27)
        Me.Fly_VLCodPedido.Name = "Fly_VLCodPedido"
        Me.Fly_VLCodPedido.Size = New System.Drawing.Size(116, 13)
        Me.Fly_VLCodPedido.TabIndex = 16
        Me.Fly_VLCodPedido.Text = "xxxxxxxxxxxxxxx"
        '
        'Fly_VLVentasMesAnterior
        '
        Me.Fly_VLVentasMesAnterior.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLVentasMesAnterior.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.Fly_VLVentasMesAnterior.Appearance.Options.UseFont = True
        Me.Fly_VLVentasMesAnterior.Appearance.Options.UseForeColor = True
        Me.Fly_VLVentasMesAnterior.Appearance.Options.UseTextOptions = True
        Me.Fly_VLVentasMesAnterior.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLVentasMesAnterior.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLVentasMesAnterior.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLVentasMesAnterior.Location = New System.Drawing.Point(130, 72)
        Me.Fly_VLVentasMesAnterior.Name = "Fly_VLVentasMesAnterior"
        Me.Fly_VLVentasMesAnterior.Size = New System.Drawing.Size(74, 13)
        Me.Fly_VLVentasMesAnterior.TabIndex = 15
        Me.Fly_VLVentasMesAnterior.Text = "0.00"
        '
        'Fly_VLPedidoBaseEur
        '
        Me.Fly_VLPedidoBaseEur.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLPedidoBaseEur.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Fly_VLPedidoBaseEur.Appearance.Options.UseFont = True
        Me.Fly_VLPedidoBaseEur.Appearance.Options.UseForeColor = True
        Me.Fly_VLPedidoBaseEur.Appearance.Options.UseTextOptions = True
        Me.Fly_VLPedidoBaseEur.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLPedidoBaseEur.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLPedidoBaseEur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLPedidoBaseEur.Location = New System.Drawing.Point(222, 27)
        Me.Fly_VLPedidoBaseEur.Name = "Fly_VLPedidoBaseEur"
        Me.Fly_VLPedidoBaseEur.Size = New System.Drawing.Size(74, 13)
        Me.Fly_VLPedidoBaseEur.TabIndex = 14
        Me.Fly_VLPedidoBaseEur.Text = "0.00"
        '
        'Fly_VLVentasMesActual
        '
        Me.Fly_VLVentasMesActual.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLVentasMesActual.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.Fly_VLVentasMesActual.Appearance.Options.UseFont = True
        Me.Fly_VLVentasMesActual.Appearance.Options.UseForeColor = True
        Me.Fly_VLVentasMesActual.Appearance.Options.UseTextOptions = True
        Me.Fly_VLVentasMesActual.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Fly_VLVentasMesActual.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Fly_VLVentasMesActual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLVentasMesActual.Location = New System.Drawing.Point(130, 53)
        Me.Fly_VLVentasMesActual.Name = "Fly_VLVentasMesActual"
        Me.Fly_VLVentasMesActual.Size = New System.Drawing.Size(74, 13)
        Me.Fly_VLVentasMesActual.TabIndex = 13
        Me.Fly_VLVentasMesActual.Text = "0.00"
        '
        'Fly_VLFechaPedido
        '
        Me.Fly_VLFechaPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_VLFechaPedido.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Fly_VLFechaPedido.Appearance.Options.UseFont = True
        Me.Fly_VLFechaPedido.Appearance.Options.UseForeColor = True
        Me.Fly_VLFechaPedido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_VLFechaPedido.Location = New System.Drawing.Point(130, 27)
        Me.Fly_VLFechaPedido.Name = "Fly_VLFechaPedido"
        Me.Fly_VLFechaPedido.Size = New System.Drawing.Size(7, 13)
        Me.Fly_VLFechaPedido.TabIndex = 12
        Me.Fly_VLFechaPedido.Text = "d"
        '
        'Fly_VLLVentasMesAnterior
        '
        Me.Fly_VLLVentasMesAnterior.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.Fly_VLLVentasMesAnterior.Appearance.Options.UseForeColor = True
        Me.Fly_VLLVentasMesAnterior.Location = New System.Drawing.Point(14, 72)
        Me.Fly_VLLVentasMesAnterior.Name = "Fly_VLLVentasMesAnterior"
        Me.Fly_VLLVentasMesAnterior.Size = New System.Drawing.Size(96, 13)
        Me.Fly_VLLVentasMesAnterior.TabIndex = 11
        Me.Fly_VLLVentasMesAnterior.Text = "Ventas mes anterior"
        '
        'Fly_VLLVentasMesActual
        '
        Me.Fly_VLLVentasMesActual.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.Fly_VLLVentasMesActual.Appearance.Options.UseForeColor = True
        Me.Fly_VLLVentasMesActual.Location = New System.Drawing.Point(14, 53)
        Me.Fly_VLLVentasMesActual.Name = "Fly_VLLVentasMesActual"
        Me.Fly_VLLVentasMesActual.Size = New System.Drawing.Size(87, 13)
        Me.Fly_VLLVentasMesActual.TabIndex = 10
        Me.Fly_VLLVentasMesActual.Text = "Ventas mes actual"
        '
        'Fly_VBNuevoPedido
        '
        Me.Fly_VBNuevoPedido.Location = New System.Drawing.Point(335, 0)
        Me.Fly_VBNuevoPedido.Name = "Fly_VBNuevoPedido"
        Me.Fly_VBNuevoPedido.Size = New System.Drawing.Size(92, 20)
        Me.Fly_VBNuevoPedido.TabIndex = 9
        Me.Fly_VBNuevoPedido.Text = "Nuevo pedido"
        '
        'Fly_VLLFechaPedido
        '
        Me.Fly_VLLFechaPedido.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Fly_VLLFechaPedido.Appearance.Options.UseForeColor = True
        Me.Fly_VLLFechaPedido.Location = New System.Drawing.Point(14, 27)
        Me.Fly_VLLFechaPedido.Name = "Fly_VLLFechaPedido"
        Me.Fly_VLLFechaPedido.Size = New System.Drawing.Size(64, 13)
        Me.Fly_VLLFechaPedido.TabIndex = 8
        Me.Fly_VLLFechaPedido.Text = "Último pedido"
        '
        'Fly_LTelefono
        '
        Me.Fly_LTelefono.Location = New System.Drawing.Point(97, 55)
        Me.Fly_LTelefono.Name = "Fly_LTelefono"
        Me.Fly_LTelefono.Size = New System.Drawing.Size(42, 13)
        Me.Fly_LTelefono.TabIndex = 9
        Me.Fly_LTelefono.Text = "Telefono"
        '
        'Fly_LContacto
        '
        Me.Fly_LContacto.Location = New System.Drawing.Point(173, 55)
        Me.Fly_LContacto.Name = "Fly_LContacto"
        Me.Fly_LContacto.Size = New System.Drawing.Size(44, 13)
        Me.Fly_LContacto.TabIndex = 8
        Me.Fly_LContacto.Text = "Contacto"
        '
        'Fly_LNif
        '
        Me.Fly_LNif.Location = New System.Drawing.Point(15, 55)
        Me.Fly_LNif.Name = "Fly_LNif"
        Me.Fly_LNif.Size = New System.Drawing.Size(17, 13)
        Me.Fly_LNif.TabIndex = 7
        Me.Fly_LNif.Text = "NIF"
        '
        'Fly_LTipoTercero
        '
        Me.Fly_LTipoTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_LTipoTercero.Appearance.Options.UseFont = True
        Me.Fly_LTipoTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_LTipoTercero.Location = New System.Drawing.Point(69, 32)
        Me.Fly_LTipoTercero.Name = "Fly_LTipoTercero"
        Me.Fly_LTipoTercero.Size = New System.Drawing.Size(14, 13)
        Me.Fly_LTipoTercero.TabIndex = 6
        Me.Fly_LTipoTercero.Text = "TT"
        '
        'Fly_LNombreCentro
        '
        Me.Fly_LNombreCentro.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_LNombreCentro.Appearance.Options.UseFont = True
        Me.Fly_LNombreCentro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_LNombreCentro.Location = New System.Drawing.Point(97, 32)
        Me.Fly_LNombreCentro.Name = "Fly_LNombreCentro"
        Me.Fly_LNombreCentro.Size = New System.Drawing.Size(82, 13)
        Me.Fly_LNombreCentro.TabIndex = 5
        Me.Fly_LNombreCentro.Text = "NombreCentro"
        '
        'Fly_LCodCentro
        '
        Me.Fly_LCodCentro.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_LCodCentro.Appearance.Options.UseFont = True
        Me.Fly_LCodCentro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_LCodCentro.Location = New System.Drawing.Point(15, 32)
        Me.Fly_LCodCentro.Name = "Fly_LCodCentro"
        Me.Fly_LCodCentro.Size = New System.Drawing.Size(14, 13)
        Me.Fly_LCodCentro.TabIndex = 4
        Me.Fly_LCodCentro.Text = "01"
        '
        'Fly_LNombreTercero
        '
        Me.Fly_LNombreTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_LNombreTercero.Appearance.Options.UseFont = True
        Me.Fly_LNombreTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_LNombreTercero.Location = New System.Drawing.Point(97, 13)
        Me.Fly_LNombreTercero.Name = "Fly_LNombreTercero"
        Me.Fly_LNombreTercero.Size = New System.Drawing.Size(88, 13)
        Me.Fly_LNombreTercero.TabIndex = 3
        Me.Fly_LNombreTercero.Text = "NombreTercero"
        '
        'Fly_LCodTercero
        '
        Me.Fly_LCodTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Fly_LCodTercero.Appearance.Options.UseFont = True
        Me.Fly_LCodTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fly_LCodTercero.Location = New System.Drawing.Point(15, 13)
        Me.Fly_LCodTercero.Name = "Fly_LCodTercero"
        Me.Fly_LCodTercero.Size = New System.Drawing.Size(42, 13)
        Me.Fly_LCodTercero.TabIndex = 2
        Me.Fly_LCodTercero.Text = "000000"
        '
        'GridListaTerceros
        '
        Me.GridListaTerceros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaTerceros.Location = New System.Drawing.Point(0, 0)
        Me.GridListaTerceros.MainView = Me.GridView2
        Me.GridListaTerceros.Name = "GridListaTerceros"
        Me.GridListaTerceros.Size = New System.Drawing.Size(815, 366)
        Me.GridListaTerceros.TabIndex = 12
        Me.GridListaTerceros.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridListaTerceros
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'SplitCTercerosVinculos
        '
        Me.SplitCTercerosVinculos.Collapsed = True
        Me.SplitCTercerosVinculos.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitCTercerosVinculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCTercerosVinculos.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCTercerosVinculos.Location = New System.Drawing.Point(0, 0)
        Me.SplitCTercerosVinculos.Name = "SplitCTercerosVinculos"
        '
        'SplitCTercerosVinculos.Panel1
        '
        Me.SplitCTercerosVinculos.Panel1.Controls.Add(Me.GridListaTerceros)
        Me.SplitCTercerosVinculos.Panel1.Text = "Panel1"
        '
        'SplitCTercerosVinculos.Panel2
        '
        Me.SplitCTercerosVinculos.Panel2.Text = "Panel2"
        Me.SplitCTercerosVinculos.Size = New System.Drawing.Size(825, 366)
        Me.SplitCTercerosVinculos.SplitterPosition = 342
        Me.SplitCTercerosVinculos.TabIndex = 58
        Me.SplitCTercerosVinculos.Text = "SplitContainerControl1"
        '
        'TabCentros
        '
        Me.TabCentros.Controls.Add(Me.GridListaCentros)
        Me.TabCentros.Location = New System.Drawing.Point(4, 22)
        Me.TabCentros.Name = "TabCentros"
        Me.TabCentros.Size = New System.Drawing.Size(825, 366)
        Me.TabCentros.TabIndex = 1
        Me.TabCentros.Text = "Centros"
        Me.TabCentros.UseVisualStyleBackColor = True
        '
        'GridListaCentros
        '
        Me.GridListaCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaCentros.Location = New System.Drawing.Point(0, 0)
        Me.GridListaCentros.MainView = Me.GridView1
        Me.GridListaCentros.Name = "GridListaCentros"
        Me.GridListaCentros.Size = New System.Drawing.Size(825, 366)
        Me.GridListaCentros.TabIndex = 13
        Me.GridListaCentros.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridListaCentros
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'TabContactos
        '
        Me.TabContactos.Controls.Add(Me.GridListaContactos)
        Me.TabContactos.Location = New System.Drawing.Point(4, 22)
        Me.TabContactos.Name = "TabContactos"
        Me.TabContactos.Size = New System.Drawing.Size(825, 366)
        Me.TabContactos.TabIndex = 2
        Me.TabContactos.Text = "Contactos"
        Me.TabContactos.UseVisualStyleBackColor = True
        '
        'GridListaContactos
        '
        Me.GridListaContactos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaContactos.Location = New System.Drawing.Point(0, 0)
        Me.GridListaContactos.MainView = Me.GridView3
        Me.GridListaContactos.Name = "GridListaContactos"
        Me.GridListaContactos.Size = New System.Drawing.Size(825, 366)
        Me.GridListaContactos.TabIndex = 13
        Me.GridListaContactos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridListaContactos
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'EnviarPorEmailMenuItem
        '
        Me.EnviarPorEmailMenuItem.Name = "EnviarPorEmailMenuItem"
        Me.EnviarPorEmailMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EnviarPorEmailMenuItem.Text = "Enviar por email"
        '
        'FTercerosLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 566)
        Me.Controls.Add(Me.PanelTab)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PanelInferior)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FTercerosLista"
        Me.Text = "Lista de terceros"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrFiltros.ResumeLayout(False)
        Me.GrFiltros.PerformLayout()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        Me.PanelTab.ResumeLayout(False)
        Me.PanelTab.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabTerceros.ResumeLayout(False)
        CType(Me.FlyoutPanelTercero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelTercero.ResumeLayout(False)
        CType(Me.FlyoutPanelControlTercero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControlTercero.ResumeLayout(False)
        Me.FlyoutPanelControlTercero.PerformLayout()
        CType(Me.Fly_GrCompras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fly_GrVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fly_GrVentas.ResumeLayout(False)
        Me.Fly_GrVentas.PerformLayout()
        CType(Me.GridListaTerceros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCTercerosVinculos.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCTercerosVinculos.Panel1.ResumeLayout(False)
        CType(Me.SplitCTercerosVinculos.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCTercerosVinculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCTercerosVinculos.ResumeLayout(False)
        Me.TabCentros.ResumeLayout(False)
        CType(Me.GridListaCentros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabContactos.ResumeLayout(False)
        CType(Me.GridListaContactos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
