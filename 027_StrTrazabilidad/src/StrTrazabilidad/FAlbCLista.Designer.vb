Namespace StrTrazabilidad
Partial Class FAlbCLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_UsarBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContadoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesACStrInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComprasPorArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasPorArticulosuDMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasPorArticulosYProveedoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasDeUnArticuloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarFichaProveedorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdCabeceraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdResumenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirOrdenCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirAlbaranMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListaElementosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.SacarEtiquetaResumenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarFechaDeCierreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClonarPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarListaDeElementosDesdeExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerFichaDeCalidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_CalidadVerDatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_RegistrarFichasCalidad = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualGenerarXmlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReorganizarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualMostrarFacturaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeElementosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesLinMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaFacutraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarRecepcionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarExpedicionDeOtraEmpresaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarAlbcDeSgiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaAlbCDeOrmaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.OkTicketMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmarAprobacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailOrdenCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnviarAlbaranMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConformarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionImprimirMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelImprimirPedidoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelImprimirOrdenCompraMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelImprimirAlbCMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelImprimirListaElementosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarSgiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportacionStrSincroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportacionTraspasoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeSelAsociarExpediente = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarDepçositoOrigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelMarcarFacturadoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelDesmarcarFacturadoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_Modificar = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarValorDeCampoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarDepartamentoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReasignarTarifaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecalcularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripSplitButton()
        Me.NuevoPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoAlbaránDirectoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CerrarPedido = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ListaPesadas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabFiltros = New System.Windows.Forms.TabPage()
        Me.GrAprobacion = New System.Windows.Forms.GroupBox()
        Me.CoAprobacion = New System.Windows.Forms.ComboBox()
        Me.GrArticulos = New System.Windows.Forms.GroupBox()
        Me.CoFiltroArticulos = New System.Windows.Forms.ComboBox()
        Me.l_l_3 = New System.Windows.Forms.Label()
        Me.TCodArt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BCodArt = New System.Windows.Forms.Button()
        Me.GrPesetas = New System.Windows.Forms.GroupBox()
        Me.ODivisa_0 = New System.Windows.Forms.RadioButton()
        Me.ODivisa_1 = New System.Windows.Forms.RadioButton()
        Me.GrProveedor = New System.Windows.Forms.GroupBox()
        Me.TCentroCoste = New System.Windows.Forms.TextBox()
        Me.BCentroCoste = New System.Windows.Forms.Button()
        Me.LCentroCoste = New System.Windows.Forms.Label()
        Me.TDepOrigen = New System.Windows.Forms.TextBox()
        Me.BDepOrigen = New System.Windows.Forms.Button()
        Me.BTercerosInternos = New System.Windows.Forms.Button()
        Me.TTercerosInternos = New System.Windows.Forms.TextBox()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.LDepOrigen = New System.Windows.Forms.Label()
        Me.l_l_8 = New System.Windows.Forms.Label()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.l_l_7 = New System.Windows.Forms.Label()
        Me.l_l_2 = New System.Windows.Forms.Label()
        Me.l_l_5 = New System.Windows.Forms.Label()
        Me.FrMarca = New System.Windows.Forms.GroupBox()
        Me.OMarca_2 = New System.Windows.Forms.RadioButton()
        Me.OMarca_1 = New System.Windows.Forms.RadioButton()
        Me.OMarca_0 = New System.Windows.Forms.RadioButton()
        Me.GrSituacion = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CoAnulacion = New System.Windows.Forms.ComboBox()
        Me.CoExportado = New System.Windows.Forms.ComboBox()
        Me.CoConformado = New System.Windows.Forms.ComboBox()
        Me.FrLiq = New System.Windows.Forms.GroupBox()
        Me.LFactura = New System.Windows.Forms.Label()
        Me.TFactura = New System.Windows.Forms.TextBox()
        Me.CoFacturacion = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CoRecibido = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LConformado = New System.Windows.Forms.Label()
        Me.LRecibido = New System.Windows.Forms.Label()
        Me.GrFechaCierre = New System.Windows.Forms.GroupBox()
        Me.BFecha_3 = New System.Windows.Forms.Button()
        Me.BFecha_2 = New System.Windows.Forms.Button()
        Me.TFecha_3 = New System.Windows.Forms.TextBox()
        Me.TFecha_2 = New System.Windows.Forms.TextBox()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.GrFechaEntrega = New System.Windows.Forms.GroupBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.GrPrincipal = New System.Windows.Forms.GroupBox()
        Me.TDepartamento = New System.Windows.Forms.TextBox()
        Me.LDepartamento = New System.Windows.Forms.Label()
        Me.TExpedientes = New System.Windows.Forms.TextBox()
        Me.LExpedientes = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.TDelega = New System.Windows.Forms.TextBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.LEmpresa = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.CoListaLin = New System.Windows.Forms.ComboBox()
        Me.LSeleccionSumaCampo = New System.Windows.Forms.Label()
        Me.LSeleccionCampo = New System.Windows.Forms.Label()
        Me.LNumeroRegistrosSeleccionados = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageCabecera = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageLineas = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControlLineas = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitCab = New DevExpress.XtraEditors.SplitContainerControl()
        Me.MenuStrip1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabFiltros.SuspendLayout()
        Me.GrAprobacion.SuspendLayout()
        Me.GrArticulos.SuspendLayout()
        Me.GrPesetas.SuspendLayout()
        Me.GrProveedor.SuspendLayout()
        Me.FrMarca.SuspendLayout()
        Me.GrSituacion.SuspendLayout()
        Me.FrLiq.SuspendLayout()
        Me.GrFechaCierre.SuspendLayout()
        Me.GrFechaEntrega.SuspendLayout()
        Me.GrPrincipal.SuspendLayout()
        Me.PanelInferior.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageCabecera.SuspendLayout()
        Me.XtraTabPageLineas.SuspendLayout()
        CType(Me.GridControlLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCab.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCab.Panel1.SuspendLayout()
        CType(Me.SplitCab.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCab.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.InformesMenuItem, Me.ActualToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.InformesLinMenuItem, Me.OpcionesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1089, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaMenuItem, Me.CopiarListaMenuItem, Me.ToolStripSeparator9, Me.TSM_UsarBackup, Me.ToolStripSeparator4, Me.ContadoresMenuItem, Me.ToolStripSeparator6, Me.CerrarMenuItem})
        Me.ToolStripMenuItem1.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(43, 20)
        Me.ToolStripMenuItem1.Text = "Lista"
        '
        'RehacerListaMenuItem
        '
        Me.RehacerListaMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaMenuItem.Name = "RehacerListaMenuItem"
        Me.RehacerListaMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RehacerListaMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaMenuItem
        '
        Me.CopiarListaMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        Me.CopiarListaMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CopiarListaMenuItem.Text = "Copiar lista"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(168, 6)
        '
        'TSM_UsarBackup
        '
        Me.TSM_UsarBackup.CheckOnClick = True
        Me.TSM_UsarBackup.Name = "TSM_UsarBackup"
        Me.TSM_UsarBackup.Size = New System.Drawing.Size(171, 22)
        Me.TSM_UsarBackup.Text = "Usar datos backup"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(168, 6)
        '
        'ContadoresMenuItem
        '
        Me.ContadoresMenuItem.Name = "ContadoresMenuItem"
        Me.ContadoresMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ContadoresMenuItem.Text = "Contadores"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(168, 6)
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CerrarMenuItem.Text = "Cerrar pantalla"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesACStrInformesToolStripMenuItem, Me.ToolStripSeparator7, Me.ComprasPorArticulosMenuItem, Me.ComprasPorArticulosuDMenuItem, Me.ComprasPorArticulosYProveedoresMenuItem, Me.ComprasDeUnArticuloMenuItem, Me.ToolStripSeparator8})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "Informes"
        '
        'InformesACStrInformesToolStripMenuItem
        '
        Me.InformesACStrInformesToolStripMenuItem.Name = "InformesACStrInformesToolStripMenuItem"
        Me.InformesACStrInformesToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.InformesACStrInformesToolStripMenuItem.Text = "Informes      (AC StrInformes)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(274, 6)
        '
        'ComprasPorArticulosMenuItem
        '
        Me.ComprasPorArticulosMenuItem.Name = "ComprasPorArticulosMenuItem"
        Me.ComprasPorArticulosMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ComprasPorArticulosMenuItem.Text = "Compras por artículos"
        '
        'ComprasPorArticulosuDMenuItem
        '
        Me.ComprasPorArticulosuDMenuItem.Name = "ComprasPorArticulosuDMenuItem"
        Me.ComprasPorArticulosuDMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ComprasPorArticulosuDMenuItem.Text = "Compras por artículos por ud de venta"
        '
        'ComprasPorArticulosYProveedoresMenuItem
        '
        Me.ComprasPorArticulosYProveedoresMenuItem.Name = "ComprasPorArticulosYProveedoresMenuItem"
        Me.ComprasPorArticulosYProveedoresMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ComprasPorArticulosYProveedoresMenuItem.Text = "Compras por artículos y proveedores"
        '
        'ComprasDeUnArticuloMenuItem
        '
        Me.ComprasDeUnArticuloMenuItem.Name = "ComprasDeUnArticuloMenuItem"
        Me.ComprasDeUnArticuloMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ComprasDeUnArticuloMenuItem.Text = "Compras de un artículo dado"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(274, 6)
        '
        'ActualToolStripMenuItem
        '
        Me.ActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarMenuItem, Me.MostrarFichaProveedorMenuItem, Me.ToolStripSeparator21, Me.ToolStripMenuItem4, Me.ToolStripSeparator10, Me.ImprimirMenuItem, Me.ToolStripSeparator11, Me.CerrarPedidoMenuItem, Me.QuitarFechaDeCierreToolStripMenuItem, Me.ToolStripSeparator12, Me.ClonarPedidoToolStripMenuItem, Me.ToolStripSeparator13, Me.MarcarMenuItem, Me.GenerarListaDeElementosDesdeExcelMenuItem, Me.ToolStripSeparator14, Me.AnularToolStripMenuItem, Me.BorrarToolStripMenuItem, Me.ToolStripSeparator15, Me.VerFichaDeCalidadToolStripMenuItem, Me.TSM_CalidadVerDatos, Me.TSM_RegistrarFichasCalidad, Me.ToolStripSeparator24, Me.ActualGenerarXmlMenuItem, Me.ToolStripSeparator27, Me.ReorganizarMenuItem, Me.ToolStripSeparator16, Me.ActualMostrarFacturaMenuItem, Me.ListaDeElementosToolStripMenuItem})
        Me.ActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ActualToolStripMenuItem.Name = "ActualToolStripMenuItem"
        Me.ActualToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ActualToolStripMenuItem.Text = "Actual"
        '
        'EditarMenuItem
        '
        Me.EditarMenuItem.Name = "EditarMenuItem"
        Me.EditarMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.EditarMenuItem.Text = "Editar"
        '
        'MostrarFichaProveedorMenuItem
        '
        Me.MostrarFichaProveedorMenuItem.Name = "MostrarFichaProveedorMenuItem"
        Me.MostrarFichaProveedorMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.MostrarFichaProveedorMenuItem.Text = "Mostrar ficha del proveedor"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(274, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EdCabeceraMenuItem, Me.EdLineasMenuItem, Me.EdResumenMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(277, 22)
        Me.ToolStripMenuItem4.Text = "Editar registros"
        '
        'EdCabeceraMenuItem
        '
        Me.EdCabeceraMenuItem.Name = "EdCabeceraMenuItem"
        Me.EdCabeceraMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.EdCabeceraMenuItem.Text = "Cabecera"
        '
        'EdLineasMenuItem
        '
        Me.EdLineasMenuItem.Name = "EdLineasMenuItem"
        Me.EdLineasMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.EdLineasMenuItem.Text = "Líneas"
        '
        'EdResumenMenuItem
        '
        Me.EdResumenMenuItem.Name = "EdResumenMenuItem"
        Me.EdResumenMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.EdResumenMenuItem.Text = "Resumen"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(274, 6)
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirPedidoMenuItem, Me.ImprimirOrdenCompraMenuItem, Me.ImprimirAlbaranMenuItem, Me.ImprimirListaElementosMenuItem, Me.ToolStripSeparator33, Me.SacarEtiquetaResumenMenuItem})
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ImprimirPedidoMenuItem
        '
        Me.ImprimirPedidoMenuItem.Name = "ImprimirPedidoMenuItem"
        Me.ImprimirPedidoMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ImprimirPedidoMenuItem.Text = "Pedido"
        '
        'ImprimirOrdenCompraMenuItem
        '
        Me.ImprimirOrdenCompraMenuItem.Name = "ImprimirOrdenCompraMenuItem"
        Me.ImprimirOrdenCompraMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ImprimirOrdenCompraMenuItem.Text = "Orden de compra"
        '
        'ImprimirAlbaranMenuItem
        '
        Me.ImprimirAlbaranMenuItem.Name = "ImprimirAlbaranMenuItem"
        Me.ImprimirAlbaranMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ImprimirAlbaranMenuItem.Text = "Albarán de proveedor"
        '
        'ImprimirListaElementosMenuItem
        '
        Me.ImprimirListaElementosMenuItem.Name = "ImprimirListaElementosMenuItem"
        Me.ImprimirListaElementosMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ImprimirListaElementosMenuItem.Text = "Lista de elementos"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(194, 6)
        '
        'SacarEtiquetaResumenMenuItem
        '
        Me.SacarEtiquetaResumenMenuItem.Name = "SacarEtiquetaResumenMenuItem"
        Me.SacarEtiquetaResumenMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.SacarEtiquetaResumenMenuItem.Text = "Sacar etiqueta resumen"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(274, 6)
        '
        'CerrarPedidoMenuItem
        '
        Me.CerrarPedidoMenuItem.Name = "CerrarPedidoMenuItem"
        Me.CerrarPedidoMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.CerrarPedidoMenuItem.Text = "Cerrar pedido"
        '
        'QuitarFechaDeCierreToolStripMenuItem
        '
        Me.QuitarFechaDeCierreToolStripMenuItem.Name = "QuitarFechaDeCierreToolStripMenuItem"
        Me.QuitarFechaDeCierreToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.QuitarFechaDeCierreToolStripMenuItem.Text = "Quitar fecha de cierre"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(274, 6)
        '
        'ClonarPedidoToolStripMenuItem
        '
        Me.ClonarPedidoToolStripMenuItem.Name = "ClonarPedidoToolStripMenuItem"
        Me.ClonarPedidoToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ClonarPedidoToolStripMenuItem.Text = "Clonar pedido"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(274, 6)
        '
        'MarcarMenuItem
        '
        Me.MarcarMenuItem.Name = "MarcarMenuItem"
        Me.MarcarMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.MarcarMenuItem.Text = "Marcar"
        Me.MarcarMenuItem.Visible = False
        '
        'GenerarListaDeElementosDesdeExcelMenuItem
        '
        Me.GenerarListaDeElementosDesdeExcelMenuItem.Name = "GenerarListaDeElementosDesdeExcelMenuItem"
        Me.GenerarListaDeElementosDesdeExcelMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.GenerarListaDeElementosDesdeExcelMenuItem.Text = "Generar lista de elementos desde Excel"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(274, 6)
        '
        'AnularToolStripMenuItem
        '
        Me.AnularToolStripMenuItem.Name = "AnularToolStripMenuItem"
        Me.AnularToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.AnularToolStripMenuItem.Text = "Anular"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(274, 6)
        '
        'VerFichaDeCalidadToolStripMenuItem
        '
        Me.VerFichaDeCalidadToolStripMenuItem.Name = "VerFichaDeCalidadToolStripMenuItem"
        Me.VerFichaDeCalidadToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.VerFichaDeCalidadToolStripMenuItem.Text = "Ver ficha básica de calidad"
        '
        'TSM_CalidadVerDatos
        '
        Me.TSM_CalidadVerDatos.Name = "TSM_CalidadVerDatos"
        Me.TSM_CalidadVerDatos.Size = New System.Drawing.Size(277, 22)
        Me.TSM_CalidadVerDatos.Text = "Ver fichas de calidad"
        '
        'TSM_RegistrarFichasCalidad
        '
        Me.TSM_RegistrarFichasCalidad.Name = "TSM_RegistrarFichasCalidad"
        Me.TSM_RegistrarFichasCalidad.Size = New System.Drawing.Size(277, 22)
        Me.TSM_RegistrarFichasCalidad.Text = "Registrar fichas de calidad"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(274, 6)
        '
        'ActualGenerarXmlMenuItem
        '
        Me.ActualGenerarXmlMenuItem.Name = "ActualGenerarXmlMenuItem"
        Me.ActualGenerarXmlMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ActualGenerarXmlMenuItem.Text = "Generar XML"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(274, 6)
        '
        'ReorganizarMenuItem
        '
        Me.ReorganizarMenuItem.Name = "ReorganizarMenuItem"
        Me.ReorganizarMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ReorganizarMenuItem.Text = "Reorganizar"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(274, 6)
        '
        'ActualMostrarFacturaMenuItem
        '
        Me.ActualMostrarFacturaMenuItem.Name = "ActualMostrarFacturaMenuItem"
        Me.ActualMostrarFacturaMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ActualMostrarFacturaMenuItem.Text = "Mostrar factura"
        '
        'ListaDeElementosToolStripMenuItem
        '
        Me.ListaDeElementosToolStripMenuItem.Name = "ListaDeElementosToolStripMenuItem"
        Me.ListaDeElementosToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ListaDeElementosToolStripMenuItem.Text = "Lista de elementos"
        '
        'InformesLinMenuItem
        '
        Me.InformesLinMenuItem.Name = "InformesLinMenuItem"
        Me.InformesLinMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesLinMenuItem.Text = "Informes"
        Me.InformesLinMenuItem.Visible = False
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFacutraToolStripMenuItem, Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem, Me.ToolStripSeparator25, Me.ImportarRecepcionMenuItem})
        Me.OpcionesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.OpcionesToolStripMenuItem.Text = "Varios"
        '
        'NuevaFacutraToolStripMenuItem
        '
        Me.NuevaFacutraToolStripMenuItem.Image = My.Resources.Imagenes.Factura_16
        Me.NuevaFacutraToolStripMenuItem.Name = "NuevaFacutraToolStripMenuItem"
        Me.NuevaFacutraToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.NuevaFacutraToolStripMenuItem.Text = "Nueva factura"
        '
        'ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem
        '
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Name = "ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem"
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Text = "Exportar a archivo de texto (elementos del filtro actual)"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(360, 6)
        '
        'ImportarRecepcionMenuItem
        '
        Me.ImportarRecepcionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarExpedicionDeOtraEmpresaMenuItem, Me.ToolStripSeparator1, Me.ImportarAlbcDeSgiMenuItem, Me.ImportaAlbCDeOrmaMenuItem, Me.ToolStripSeparator32, Me.OkTicketMenuItem})
        Me.ImportarRecepcionMenuItem.Image = My.Resources.Imagenes.Entrar_16
        Me.ImportarRecepcionMenuItem.Name = "ImportarRecepcionMenuItem"
        Me.ImportarRecepcionMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.ImportarRecepcionMenuItem.Text = "Importar"
        '
        'ImportarExpedicionDeOtraEmpresaMenuItem
        '
        Me.ImportarExpedicionDeOtraEmpresaMenuItem.Name = "ImportarExpedicionDeOtraEmpresaMenuItem"
        Me.ImportarExpedicionDeOtraEmpresaMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ImportarExpedicionDeOtraEmpresaMenuItem.Text = "Una expedición de otra empresa"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(241, 6)
        '
        'ImportarAlbcDeSgiMenuItem
        '
        Me.ImportarAlbcDeSgiMenuItem.Name = "ImportarAlbcDeSgiMenuItem"
        Me.ImportarAlbcDeSgiMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ImportarAlbcDeSgiMenuItem.Text = "Albaranes de SGI"
        '
        'ImportaAlbCDeOrmaMenuItem
        '
        Me.ImportaAlbCDeOrmaMenuItem.Name = "ImportaAlbCDeOrmaMenuItem"
        Me.ImportaAlbCDeOrmaMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ImportaAlbCDeOrmaMenuItem.Text = "Albanes de ORMA"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(241, 6)
        '
        'OkTicketMenuItem
        '
        Me.OkTicketMenuItem.Name = "OkTicketMenuItem"
        Me.OkTicketMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.OkTicketMenuItem.Text = "Ok Ticket"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirmarAprobacionMenuItem, Me.EmailOrdenCompraMenuItem, Me.ToolStripSeparator34, Me.EnviarAlbaranMenuItem, Me.ToolStripSeparator31, Me.ConformarMenuItem, Me.ToolStripSeparator17, Me.AnularSeleccionMenuItem, Me.BorrarSeleccionMenuItem, Me.ToolStripSeparator22, Me.SeleccionImprimirMenu, Me.ToolStripSeparator18, Me.ExportarSeleccionMenuItem, Me.ToolStripSeparator19, Me.MeSelAsociarExpediente, Me.AsignarDepçositoOrigenToolStripMenuItem, Me.ToolStripSeparator23, Me.SelMarcarFacturadoMenu, Me.SelDesmarcarFacturadoMenu, Me.ToolStripSeparator20, Me.TSM_Modificar, Me.ToolStripSeparator26, Me.ReasignarTarifaMenuItem, Me.RecalcularToolStripMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SelecciónToolStripMenuItem.Text = "Selección"
        '
        'FirmarAprobacionMenuItem
        '
        Me.FirmarAprobacionMenuItem.Name = "FirmarAprobacionMenuItem"
        Me.FirmarAprobacionMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.FirmarAprobacionMenuItem.Text = "Firmar aprobación"
        '
        'EmailOrdenCompraMenuItem
        '
        Me.EmailOrdenCompraMenuItem.Name = "EmailOrdenCompraMenuItem"
        Me.EmailOrdenCompraMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.EmailOrdenCompraMenuItem.Text = "Enviar orden de compra por email"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(250, 6)
        '
        'EnviarAlbaranMenuItem
        '
        Me.EnviarAlbaranMenuItem.Name = "EnviarAlbaranMenuItem"
        Me.EnviarAlbaranMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.EnviarAlbaranMenuItem.Text = "Enviar albarán por email"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(250, 6)
        '
        'ConformarMenuItem
        '
        Me.ConformarMenuItem.Name = "ConformarMenuItem"
        Me.ConformarMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ConformarMenuItem.Text = "Conformar"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(250, 6)
        '
        'AnularSeleccionMenuItem
        '
        Me.AnularSeleccionMenuItem.Name = "AnularSeleccionMenuItem"
        Me.AnularSeleccionMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.AnularSeleccionMenuItem.Text = "Anular"
        '
        'BorrarSeleccionMenuItem
        '
        Me.BorrarSeleccionMenuItem.Name = "BorrarSeleccionMenuItem"
        Me.BorrarSeleccionMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.BorrarSeleccionMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(250, 6)
        '
        'SeleccionImprimirMenu
        '
        Me.SeleccionImprimirMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelImprimirPedidoMenu, Me.SelImprimirOrdenCompraMenu, Me.SelImprimirAlbCMenu, Me.SelImprimirListaElementosMenu})
        Me.SeleccionImprimirMenu.Name = "SeleccionImprimirMenu"
        Me.SeleccionImprimirMenu.Size = New System.Drawing.Size(253, 22)
        Me.SeleccionImprimirMenu.Text = "Imprimir"
        '
        'SelImprimirPedidoMenu
        '
        Me.SelImprimirPedidoMenu.Name = "SelImprimirPedidoMenu"
        Me.SelImprimirPedidoMenu.Size = New System.Drawing.Size(188, 22)
        Me.SelImprimirPedidoMenu.Text = "Pedido"
        '
        'SelImprimirOrdenCompraMenu
        '
        Me.SelImprimirOrdenCompraMenu.Name = "SelImprimirOrdenCompraMenu"
        Me.SelImprimirOrdenCompraMenu.Size = New System.Drawing.Size(188, 22)
        Me.SelImprimirOrdenCompraMenu.Text = "Orden de compra"
        '
        'SelImprimirAlbCMenu
        '
        Me.SelImprimirAlbCMenu.Name = "SelImprimirAlbCMenu"
        Me.SelImprimirAlbCMenu.Size = New System.Drawing.Size(188, 22)
        Me.SelImprimirAlbCMenu.Text = "Albarán de proveedor"
        '
        'SelImprimirListaElementosMenu
        '
        Me.SelImprimirListaElementosMenu.Name = "SelImprimirListaElementosMenu"
        Me.SelImprimirListaElementosMenu.Size = New System.Drawing.Size(188, 22)
        Me.SelImprimirListaElementosMenu.Text = "Lista de elementos"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(250, 6)
        '
        'ExportarSeleccionMenuItem
        '
        Me.ExportarSeleccionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarSgiMenuItem, Me.ExportacionStrSincroMenuItem, Me.ToolStripSeparator28, Me.ExportacionTraspasoMenuItem})
        Me.ExportarSeleccionMenuItem.Name = "ExportarSeleccionMenuItem"
        Me.ExportarSeleccionMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ExportarSeleccionMenuItem.Text = "Exportar"
        '
        'ExportarSgiMenuItem
        '
        Me.ExportarSgiMenuItem.Name = "ExportarSgiMenuItem"
        Me.ExportarSgiMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportarSgiMenuItem.Text = "Exportar a SGI"
        '
        'ExportacionStrSincroMenuItem
        '
        Me.ExportacionStrSincroMenuItem.Name = "ExportacionStrSincroMenuItem"
        Me.ExportacionStrSincroMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportacionStrSincroMenuItem.Text = "Exportación personalizada (StrSincro)"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(267, 6)
        '
        'ExportacionTraspasoMenuItem
        '
        Me.ExportacionTraspasoMenuItem.Name = "ExportacionTraspasoMenuItem"
        Me.ExportacionTraspasoMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportacionTraspasoMenuItem.Text = "Traspaso (obsoleto)"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(250, 6)
        '
        'MeSelAsociarExpediente
        '
        Me.MeSelAsociarExpediente.Name = "MeSelAsociarExpediente"
        Me.MeSelAsociarExpediente.Size = New System.Drawing.Size(253, 22)
        Me.MeSelAsociarExpediente.Text = "Asociar a expediente"
        '
        'AsignarDepçositoOrigenToolStripMenuItem
        '
        Me.AsignarDepçositoOrigenToolStripMenuItem.Name = "AsignarDepçositoOrigenToolStripMenuItem"
        Me.AsignarDepçositoOrigenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.AsignarDepçositoOrigenToolStripMenuItem.Text = "Asignar depósito origen"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(250, 6)
        '
        'SelMarcarFacturadoMenu
        '
        Me.SelMarcarFacturadoMenu.Name = "SelMarcarFacturadoMenu"
        Me.SelMarcarFacturadoMenu.Size = New System.Drawing.Size(253, 22)
        Me.SelMarcarFacturadoMenu.Text = "Marcar como facturado"
        '
        'SelDesmarcarFacturadoMenu
        '
        Me.SelDesmarcarFacturadoMenu.Name = "SelDesmarcarFacturadoMenu"
        Me.SelDesmarcarFacturadoMenu.Size = New System.Drawing.Size(253, 22)
        Me.SelDesmarcarFacturadoMenu.Text = "Quitar marca de facturado"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(250, 6)
        '
        'TSM_Modificar
        '
        Me.TSM_Modificar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarValorDeCampoMenuItem, Me.ToolStripSeparator30, Me.CambiarDepartamentoMenuItem})
        Me.TSM_Modificar.Name = "TSM_Modificar"
        Me.TSM_Modificar.Size = New System.Drawing.Size(253, 22)
        Me.TSM_Modificar.Text = "Cambiar"
        '
        'CambiarValorDeCampoMenuItem
        '
        Me.CambiarValorDeCampoMenuItem.Name = "CambiarValorDeCampoMenuItem"
        Me.CambiarValorDeCampoMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.CambiarValorDeCampoMenuItem.Text = "Cambiar valor de campo"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(201, 6)
        '
        'CambiarDepartamentoMenuItem
        '
        Me.CambiarDepartamentoMenuItem.Name = "CambiarDepartamentoMenuItem"
        Me.CambiarDepartamentoMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.CambiarDepartamentoMenuItem.Text = "Departamento"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(250, 6)
        '
        'ReasignarTarifaMenuItem
        '
        Me.ReasignarTarifaMenuItem.Name = "ReasignarTarifaMenuItem"
        Me.ReasignarTarifaMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ReasignarTarifaMenuItem.Text = "Reasignar tarifa"
        '
        'RecalcularToolStripMenuItem
        '
        Me.RecalcularToolStripMenuItem.Name = "RecalcularToolStripMenuItem"
        Me.RecalcularToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.RecalcularToolStripMenuItem.Text = "Recalcular"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_CerrarPedido, Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.ToolStripSeparator29, Me.TSB_ListaPesadas, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(3, 27)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(1089, 25)
        Me.TS1.TabIndex = 1
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(64, 22)
        Me.ToolStripLabel1.Text = "Compras"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar listado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoPedidoToolStripMenuItem, Me.NuevoAlbaránDirectoToolStripMenuItem})
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(74, 22)
        Me.TSB_Nuevo.Text = "Nuevo"
        '
        'NuevoPedidoToolStripMenuItem
        '
        Me.NuevoPedidoToolStripMenuItem.Name = "NuevoPedidoToolStripMenuItem"
        Me.NuevoPedidoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.NuevoPedidoToolStripMenuItem.Text = "Nuevo pedido"
        '
        'NuevoAlbaránDirectoToolStripMenuItem
        '
        Me.NuevoAlbaránDirectoToolStripMenuItem.Name = "NuevoAlbaránDirectoToolStripMenuItem"
        Me.NuevoAlbaránDirectoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.NuevoAlbaránDirectoToolStripMenuItem.Text = "Nuevo albarán directo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_CerrarPedido
        '
        Me.TSB_CerrarPedido.Image = My.Resources.Imagenes.EditInformationHS
        Me.TSB_CerrarPedido.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CerrarPedido.Name = "TSB_CerrarPedido"
        Me.TSB_CerrarPedido.Size = New System.Drawing.Size(96, 22)
        Me.TSB_CerrarPedido.Text = "Servir pedido"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'TSB_VistaPrevia
        '
        Me.TSB_VistaPrevia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_VistaPrevia.Image = My.Resources.Resources.Preview_16x16
        Me.TSB_VistaPrevia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VistaPrevia.Name = "TSB_VistaPrevia"
        Me.TSB_VistaPrevia.Size = New System.Drawing.Size(23, 22)
        Me.TSB_VistaPrevia.Text = "ToolStripButton1"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_ListaPesadas
        '
        Me.TSB_ListaPesadas.Image = My.Resources.Imagenes.Arbol_16
        Me.TSB_ListaPesadas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ListaPesadas.Name = "TSB_ListaPesadas"
        Me.TSB_ListaPesadas.Size = New System.Drawing.Size(125, 22)
        Me.TSB_ListaPesadas.Text = "Lista de elementos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabFiltros)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabC.Location = New System.Drawing.Point(0, 0)
        Me.TabC.Multiline = True
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(940, 220)
        Me.TabC.TabIndex = 2
        '
        'TabFiltros
        '
        Me.TabFiltros.Controls.Add(Me.GrAprobacion)
        Me.TabFiltros.Controls.Add(Me.GrArticulos)
        Me.TabFiltros.Controls.Add(Me.GrPesetas)
        Me.TabFiltros.Controls.Add(Me.GrProveedor)
        Me.TabFiltros.Controls.Add(Me.FrMarca)
        Me.TabFiltros.Controls.Add(Me.GrSituacion)
        Me.TabFiltros.Controls.Add(Me.GrFechaCierre)
        Me.TabFiltros.Controls.Add(Me.GrFechaEntrega)
        Me.TabFiltros.Controls.Add(Me.GrPrincipal)
        Me.TabFiltros.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiltros.Size = New System.Drawing.Size(932, 194)
        Me.TabFiltros.TabIndex = 0
        Me.TabFiltros.Text = "Filtros"
        Me.TabFiltros.UseVisualStyleBackColor = True
        '
        'GrAprobacion
        '
        Me.GrAprobacion.Controls.Add(Me.CoAprobacion)
        Me.GrAprobacion.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrAprobacion.Location = New System.Drawing.Point(842, 124)
        Me.GrAprobacion.Name = "GrAprobacion"
        Me.GrAprobacion.Size = New System.Drawing.Size(146, 60)
        Me.GrAprobacion.TabIndex = 41
        Me.GrAprobacion.TabStop = False
        Me.GrAprobacion.Text = "Aprobación"
        '
        'CoAprobacion
        '
        Me.CoAprobacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoAprobacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAprobacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAprobacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAprobacion.Location = New System.Drawing.Point(6, 34)
        Me.CoAprobacion.Name = "CoAprobacion"
        Me.CoAprobacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAprobacion.Size = New System.Drawing.Size(134, 21)
        Me.CoAprobacion.TabIndex = 9
        '
        'GrArticulos
        '
        Me.GrArticulos.Controls.Add(Me.CoFiltroArticulos)
        Me.GrArticulos.Controls.Add(Me.l_l_3)
        Me.GrArticulos.Controls.Add(Me.TCodArt)
        Me.GrArticulos.Controls.Add(Me.Label10)
        Me.GrArticulos.Controls.Add(Me.BCodArt)
        Me.GrArticulos.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrArticulos.Location = New System.Drawing.Point(518, 119)
        Me.GrArticulos.Name = "GrArticulos"
        Me.GrArticulos.Size = New System.Drawing.Size(318, 65)
        Me.GrArticulos.TabIndex = 40
        Me.GrArticulos.TabStop = False
        Me.GrArticulos.Text = "Artículos"
        '
        'CoFiltroArticulos
        '
        Me.CoFiltroArticulos.BackColor = System.Drawing.SystemColors.Window
        Me.CoFiltroArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiltroArticulos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFiltroArticulos.DropDownWidth = 300
        Me.CoFiltroArticulos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiltroArticulos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiltroArticulos.Location = New System.Drawing.Point(69, 39)
        Me.CoFiltroArticulos.Name = "CoFiltroArticulos"
        Me.CoFiltroArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiltroArticulos.Size = New System.Drawing.Size(241, 21)
        Me.CoFiltroArticulos.TabIndex = 39
        '
        'l_l_3
        '
        Me.l_l_3.AutoSize = True
        Me.l_l_3.BackColor = System.Drawing.Color.Transparent
        Me.l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_3.Location = New System.Drawing.Point(8, 20)
        Me.l_l_3.Name = "l_l_3"
        Me.l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_3.Size = New System.Drawing.Size(48, 13)
        Me.l_l_3.TabIndex = 10
        Me.l_l_3.Text = "Artículos"
        '
        'TCodArt
        '
        Me.TCodArt.AcceptsReturn = True
        Me.TCodArt.BackColor = System.Drawing.SystemColors.Window
        Me.TCodArt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodArt.Location = New System.Drawing.Point(69, 17)
        Me.TCodArt.MaxLength = 0
        Me.TCodArt.Name = "TCodArt"
        Me.TCodArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodArt.Size = New System.Drawing.Size(207, 21)
        Me.TCodArt.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Filtro artíc."
        '
        'BCodArt
        '
        Me.BCodArt.BackColor = System.Drawing.SystemColors.Control
        Me.BCodArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodArt.Location = New System.Drawing.Point(277, 16)
        Me.BCodArt.Name = "BCodArt"
        Me.BCodArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodArt.Size = New System.Drawing.Size(33, 21)
        Me.BCodArt.TabIndex = 12
        Me.BCodArt.Text = "..."
        Me.BCodArt.UseVisualStyleBackColor = False
        '
        'GrPesetas
        '
        Me.GrPesetas.Controls.Add(Me.ODivisa_0)
        Me.GrPesetas.Controls.Add(Me.ODivisa_1)
        Me.GrPesetas.Location = New System.Drawing.Point(155, 154)
        Me.GrPesetas.Name = "GrPesetas"
        Me.GrPesetas.Size = New System.Drawing.Size(140, 30)
        Me.GrPesetas.TabIndex = 3
        Me.GrPesetas.TabStop = False
        Me.GrPesetas.Visible = False
        '
        'ODivisa_0
        '
        Me.ODivisa_0.AutoSize = True
        Me.ODivisa_0.BackColor = System.Drawing.Color.Transparent
        Me.ODivisa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_0.Location = New System.Drawing.Point(24, 10)
        Me.ODivisa_0.Name = "ODivisa_0"
        Me.ODivisa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_0.Size = New System.Drawing.Size(43, 17)
        Me.ODivisa_0.TabIndex = 0
        Me.ODivisa_0.TabStop = True
        Me.ODivisa_0.Text = "PTS"
        Me.ODivisa_0.UseVisualStyleBackColor = False
        '
        'ODivisa_1
        '
        Me.ODivisa_1.AutoSize = True
        Me.ODivisa_1.BackColor = System.Drawing.Color.Transparent
        Me.ODivisa_1.Checked = True
        Me.ODivisa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_1.Location = New System.Drawing.Point(76, 10)
        Me.ODivisa_1.Name = "ODivisa_1"
        Me.ODivisa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_1.Size = New System.Drawing.Size(45, 17)
        Me.ODivisa_1.TabIndex = 1
        Me.ODivisa_1.TabStop = True
        Me.ODivisa_1.Text = "EUR"
        Me.ODivisa_1.UseVisualStyleBackColor = False
        '
        'GrProveedor
        '
        Me.GrProveedor.Controls.Add(Me.TCentroCoste)
        Me.GrProveedor.Controls.Add(Me.BCentroCoste)
        Me.GrProveedor.Controls.Add(Me.LCentroCoste)
        Me.GrProveedor.Controls.Add(Me.TDepOrigen)
        Me.GrProveedor.Controls.Add(Me.BDepOrigen)
        Me.GrProveedor.Controls.Add(Me.BTercerosInternos)
        Me.GrProveedor.Controls.Add(Me.TTercerosInternos)
        Me.GrProveedor.Controls.Add(Me.TCentro)
        Me.GrProveedor.Controls.Add(Me.BCentro)
        Me.GrProveedor.Controls.Add(Me.TTercero)
        Me.GrProveedor.Controls.Add(Me.BTercero)
        Me.GrProveedor.Controls.Add(Me.BTipo)
        Me.GrProveedor.Controls.Add(Me.TTipo)
        Me.GrProveedor.Controls.Add(Me.LDepOrigen)
        Me.GrProveedor.Controls.Add(Me.l_l_8)
        Me.GrProveedor.Controls.Add(Me.LTipo)
        Me.GrProveedor.Controls.Add(Me.l_l_7)
        Me.GrProveedor.Controls.Add(Me.l_l_2)
        Me.GrProveedor.Controls.Add(Me.l_l_5)
        Me.GrProveedor.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrProveedor.Location = New System.Drawing.Point(518, 6)
        Me.GrProveedor.Name = "GrProveedor"
        Me.GrProveedor.Size = New System.Drawing.Size(318, 111)
        Me.GrProveedor.TabIndex = 5
        Me.GrProveedor.TabStop = False
        Me.GrProveedor.Text = "Proveedor"
        '
        'TCentroCoste
        '
        Me.TCentroCoste.AcceptsReturn = True
        Me.TCentroCoste.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste.Location = New System.Drawing.Point(69, 85)
        Me.TCentroCoste.MaxLength = 0
        Me.TCentroCoste.Name = "TCentroCoste"
        Me.TCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste.Size = New System.Drawing.Size(65, 21)
        Me.TCentroCoste.TabIndex = 17
        '
        'BCentroCoste
        '
        Me.BCentroCoste.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste.Location = New System.Drawing.Point(134, 85)
        Me.BCentroCoste.Name = "BCentroCoste"
        Me.BCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste.TabIndex = 18
        Me.BCentroCoste.Text = "..."
        Me.BCentroCoste.UseVisualStyleBackColor = False
        '
        'LCentroCoste
        '
        Me.LCentroCoste.AutoSize = True
        Me.LCentroCoste.BackColor = System.Drawing.Color.Transparent
        Me.LCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentroCoste.Location = New System.Drawing.Point(2, 89)
        Me.LCentroCoste.Name = "LCentroCoste"
        Me.LCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentroCoste.Size = New System.Drawing.Size(69, 13)
        Me.LCentroCoste.TabIndex = 16
        Me.LCentroCoste.Text = "Centro coste"
        '
        'TDepOrigen
        '
        Me.TDepOrigen.AcceptsReturn = True
        Me.TDepOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.TDepOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDepOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDepOrigen.Location = New System.Drawing.Point(234, 85)
        Me.TDepOrigen.MaxLength = 0
        Me.TDepOrigen.Name = "TDepOrigen"
        Me.TDepOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDepOrigen.Size = New System.Drawing.Size(42, 21)
        Me.TDepOrigen.TabIndex = 20
        '
        'BDepOrigen
        '
        Me.BDepOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.BDepOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDepOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDepOrigen.Location = New System.Drawing.Point(277, 84)
        Me.BDepOrigen.Name = "BDepOrigen"
        Me.BDepOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDepOrigen.Size = New System.Drawing.Size(33, 21)
        Me.BDepOrigen.TabIndex = 21
        Me.BDepOrigen.Text = "..."
        Me.BDepOrigen.UseVisualStyleBackColor = False
        '
        'BTercerosInternos
        '
        Me.BTercerosInternos.BackColor = System.Drawing.SystemColors.Control
        Me.BTercerosInternos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercerosInternos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercerosInternos.Location = New System.Drawing.Point(277, 63)
        Me.BTercerosInternos.Name = "BTercerosInternos"
        Me.BTercerosInternos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercerosInternos.Size = New System.Drawing.Size(33, 21)
        Me.BTercerosInternos.TabIndex = 15
        Me.BTercerosInternos.Text = "..."
        Me.BTercerosInternos.UseVisualStyleBackColor = False
        '
        'TTercerosInternos
        '
        Me.TTercerosInternos.AcceptsReturn = True
        Me.TTercerosInternos.BackColor = System.Drawing.SystemColors.Window
        Me.TTercerosInternos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercerosInternos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercerosInternos.Location = New System.Drawing.Point(69, 63)
        Me.TTercerosInternos.MaxLength = 0
        Me.TTercerosInternos.Name = "TTercerosInternos"
        Me.TTercerosInternos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercerosInternos.Size = New System.Drawing.Size(207, 21)
        Me.TTercerosInternos.TabIndex = 14
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(234, 40)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(42, 21)
        Me.TCentro.TabIndex = 8
        Me.TCentro.Visible = False
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(277, 40)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 9
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        Me.BCentro.Visible = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(69, 41)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(65, 21)
        Me.TTercero.TabIndex = 5
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(134, 41)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 6
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'BTipo
        '
        Me.BTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipo.Location = New System.Drawing.Point(134, 19)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipo.Size = New System.Drawing.Size(33, 21)
        Me.BTipo.TabIndex = 2
        Me.BTipo.Text = "..."
        Me.BTipo.UseVisualStyleBackColor = False
        '
        'TTipo
        '
        Me.TTipo.AcceptsReturn = True
        Me.TTipo.BackColor = System.Drawing.SystemColors.Window
        Me.TTipo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipo.Location = New System.Drawing.Point(69, 19)
        Me.TTipo.MaxLength = 0
        Me.TTipo.Name = "TTipo"
        Me.TTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipo.Size = New System.Drawing.Size(65, 21)
        Me.TTipo.TabIndex = 1
        '
        'LDepOrigen
        '
        Me.LDepOrigen.AutoSize = True
        Me.LDepOrigen.BackColor = System.Drawing.Color.Transparent
        Me.LDepOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDepOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDepOrigen.Location = New System.Drawing.Point(199, 88)
        Me.LDepOrigen.Name = "LDepOrigen"
        Me.LDepOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDepOrigen.Size = New System.Drawing.Size(34, 13)
        Me.LDepOrigen.TabIndex = 19
        Me.LDepOrigen.Text = "D.ori."
        Me.ToolTip1.SetToolTip(Me.LDepOrigen, "Depósito origen")
        '
        'l_l_8
        '
        Me.l_l_8.AutoSize = True
        Me.l_l_8.BackColor = System.Drawing.Color.Transparent
        Me.l_l_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_8.Location = New System.Drawing.Point(2, 67)
        Me.l_l_8.Name = "l_l_8"
        Me.l_l_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_8.Size = New System.Drawing.Size(56, 13)
        Me.l_l_8.TabIndex = 13
        Me.l_l_8.Text = "T.internos"
        '
        'LTipo
        '
        Me.LTipo.BackColor = System.Drawing.Color.Transparent
        Me.LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipo.Location = New System.Drawing.Point(167, 19)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(143, 21)
        Me.LTipo.TabIndex = 3
        '
        'l_l_7
        '
        Me.l_l_7.AutoSize = True
        Me.l_l_7.BackColor = System.Drawing.Color.Transparent
        Me.l_l_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_7.Location = New System.Drawing.Point(2, 45)
        Me.l_l_7.Name = "l_l_7"
        Me.l_l_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_7.Size = New System.Drawing.Size(57, 13)
        Me.l_l_7.TabIndex = 4
        Me.l_l_7.Text = "Proveedor"
        '
        'l_l_2
        '
        Me.l_l_2.AutoSize = True
        Me.l_l_2.BackColor = System.Drawing.Color.Transparent
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_2.Location = New System.Drawing.Point(199, 44)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(40, 13)
        Me.l_l_2.TabIndex = 7
        Me.l_l_2.Text = "Centro"
        Me.l_l_2.Visible = False
        '
        'l_l_5
        '
        Me.l_l_5.AutoSize = True
        Me.l_l_5.BackColor = System.Drawing.Color.Transparent
        Me.l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_5.Location = New System.Drawing.Point(2, 23)
        Me.l_l_5.Name = "l_l_5"
        Me.l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_5.Size = New System.Drawing.Size(27, 13)
        Me.l_l_5.TabIndex = 0
        Me.l_l_5.Text = "Tipo"
        '
        'FrMarca
        '
        Me.FrMarca.BackColor = System.Drawing.Color.Transparent
        Me.FrMarca.Controls.Add(Me.OMarca_2)
        Me.FrMarca.Controls.Add(Me.OMarca_1)
        Me.FrMarca.Controls.Add(Me.OMarca_0)
        Me.FrMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrMarca.Location = New System.Drawing.Point(842, 5)
        Me.FrMarca.Name = "FrMarca"
        Me.FrMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMarca.Size = New System.Drawing.Size(81, 82)
        Me.FrMarca.TabIndex = 6
        Me.FrMarca.TabStop = False
        Me.FrMarca.Visible = False
        '
        'OMarca_2
        '
        Me.OMarca_2.AutoSize = True
        Me.OMarca_2.BackColor = System.Drawing.Color.Transparent
        Me.OMarca_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMarca_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMarca_2.Location = New System.Drawing.Point(6, 59)
        Me.OMarca_2.Name = "OMarca_2"
        Me.OMarca_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMarca_2.Size = New System.Drawing.Size(54, 17)
        Me.OMarca_2.TabIndex = 2
        Me.OMarca_2.TabStop = True
        Me.OMarca_2.Text = "Todos"
        Me.OMarca_2.UseVisualStyleBackColor = False
        '
        'OMarca_1
        '
        Me.OMarca_1.AutoSize = True
        Me.OMarca_1.BackColor = System.Drawing.Color.Transparent
        Me.OMarca_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMarca_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMarca_1.Location = New System.Drawing.Point(6, 37)
        Me.OMarca_1.Name = "OMarca_1"
        Me.OMarca_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMarca_1.Size = New System.Drawing.Size(71, 17)
        Me.OMarca_1.TabIndex = 1
        Me.OMarca_1.TabStop = True
        Me.OMarca_1.Text = "Marcados"
        Me.OMarca_1.UseVisualStyleBackColor = False
        '
        'OMarca_0
        '
        Me.OMarca_0.AutoSize = True
        Me.OMarca_0.BackColor = System.Drawing.Color.Transparent
        Me.OMarca_0.Checked = True
        Me.OMarca_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMarca_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMarca_0.Location = New System.Drawing.Point(7, 16)
        Me.OMarca_0.Name = "OMarca_0"
        Me.OMarca_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMarca_0.Size = New System.Drawing.Size(58, 17)
        Me.OMarca_0.TabIndex = 0
        Me.OMarca_0.TabStop = True
        Me.OMarca_0.Text = "Normal"
        Me.OMarca_0.UseVisualStyleBackColor = False
        '
        'GrSituacion
        '
        Me.GrSituacion.Controls.Add(Me.Label8)
        Me.GrSituacion.Controls.Add(Me.CoAnulacion)
        Me.GrSituacion.Controls.Add(Me.CoExportado)
        Me.GrSituacion.Controls.Add(Me.CoConformado)
        Me.GrSituacion.Controls.Add(Me.FrLiq)
        Me.GrSituacion.Controls.Add(Me.CoRecibido)
        Me.GrSituacion.Controls.Add(Me.Label7)
        Me.GrSituacion.Controls.Add(Me.LConformado)
        Me.GrSituacion.Controls.Add(Me.LRecibido)
        Me.GrSituacion.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrSituacion.Location = New System.Drawing.Point(301, 6)
        Me.GrSituacion.Name = "GrSituacion"
        Me.GrSituacion.Size = New System.Drawing.Size(211, 178)
        Me.GrSituacion.TabIndex = 4
        Me.GrSituacion.TabStop = False
        Me.GrSituacion.Text = "Situación"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Anulación"
        '
        'CoAnulacion
        '
        Me.CoAnulacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoAnulacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAnulacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAnulacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAnulacion.Location = New System.Drawing.Point(74, 149)
        Me.CoAnulacion.Name = "CoAnulacion"
        Me.CoAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAnulacion.Size = New System.Drawing.Size(114, 21)
        Me.CoAnulacion.TabIndex = 8
        '
        'CoExportado
        '
        Me.CoExportado.BackColor = System.Drawing.SystemColors.Window
        Me.CoExportado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoExportado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoExportado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoExportado.Location = New System.Drawing.Point(74, 126)
        Me.CoExportado.Name = "CoExportado"
        Me.CoExportado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoExportado.Size = New System.Drawing.Size(114, 21)
        Me.CoExportado.TabIndex = 6
        '
        'CoConformado
        '
        Me.CoConformado.BackColor = System.Drawing.SystemColors.Window
        Me.CoConformado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoConformado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoConformado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoConformado.Location = New System.Drawing.Point(74, 41)
        Me.CoConformado.Name = "CoConformado"
        Me.CoConformado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoConformado.Size = New System.Drawing.Size(114, 21)
        Me.CoConformado.TabIndex = 3
        '
        'FrLiq
        '
        Me.FrLiq.BackColor = System.Drawing.Color.Transparent
        Me.FrLiq.Controls.Add(Me.LFactura)
        Me.FrLiq.Controls.Add(Me.TFactura)
        Me.FrLiq.Controls.Add(Me.CoFacturacion)
        Me.FrLiq.Controls.Add(Me.Label6)
        Me.FrLiq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrLiq.Location = New System.Drawing.Point(7, 63)
        Me.FrLiq.Name = "FrLiq"
        Me.FrLiq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrLiq.Size = New System.Drawing.Size(193, 57)
        Me.FrLiq.TabIndex = 4
        Me.FrLiq.TabStop = False
        Me.FrLiq.Visible = False
        '
        'LFactura
        '
        Me.LFactura.AutoSize = True
        Me.LFactura.BackColor = System.Drawing.Color.Transparent
        Me.LFactura.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFactura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFactura.Location = New System.Drawing.Point(4, 35)
        Me.LFactura.Name = "LFactura"
        Me.LFactura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFactura.Size = New System.Drawing.Size(44, 13)
        Me.LFactura.TabIndex = 2
        Me.LFactura.Text = "Factura"
        Me.LFactura.Visible = False
        '
        'TFactura
        '
        Me.TFactura.AcceptsReturn = True
        Me.TFactura.BackColor = System.Drawing.SystemColors.Window
        Me.TFactura.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFactura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFactura.Location = New System.Drawing.Point(67, 32)
        Me.TFactura.MaxLength = 0
        Me.TFactura.Name = "TFactura"
        Me.TFactura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFactura.Size = New System.Drawing.Size(114, 21)
        Me.TFactura.TabIndex = 3
        Me.TFactura.Visible = False
        '
        'CoFacturacion
        '
        Me.CoFacturacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoFacturacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFacturacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFacturacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFacturacion.Location = New System.Drawing.Point(67, 9)
        Me.CoFacturacion.Name = "CoFacturacion"
        Me.CoFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFacturacion.Size = New System.Drawing.Size(114, 21)
        Me.CoFacturacion.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Facturación"
        '
        'CoRecibido
        '
        Me.CoRecibido.BackColor = System.Drawing.SystemColors.Window
        Me.CoRecibido.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoRecibido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoRecibido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoRecibido.Location = New System.Drawing.Point(74, 18)
        Me.CoRecibido.Name = "CoRecibido"
        Me.CoRecibido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoRecibido.Size = New System.Drawing.Size(114, 21)
        Me.CoRecibido.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Exportado"
        '
        'LConformado
        '
        Me.LConformado.AutoSize = True
        Me.LConformado.BackColor = System.Drawing.Color.Transparent
        Me.LConformado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LConformado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LConformado.Location = New System.Drawing.Point(6, 45)
        Me.LConformado.Name = "LConformado"
        Me.LConformado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LConformado.Size = New System.Drawing.Size(66, 13)
        Me.LConformado.TabIndex = 2
        Me.LConformado.Text = "Conformado"
        '
        'LRecibido
        '
        Me.LRecibido.AutoSize = True
        Me.LRecibido.BackColor = System.Drawing.Color.Transparent
        Me.LRecibido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRecibido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRecibido.Location = New System.Drawing.Point(6, 22)
        Me.LRecibido.Name = "LRecibido"
        Me.LRecibido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRecibido.Size = New System.Drawing.Size(47, 13)
        Me.LRecibido.TabIndex = 0
        Me.LRecibido.Text = "Recibido"
        '
        'GrFechaCierre
        '
        Me.GrFechaCierre.Controls.Add(Me.BFecha_3)
        Me.GrFechaCierre.Controls.Add(Me.BFecha_2)
        Me.GrFechaCierre.Controls.Add(Me.TFecha_3)
        Me.GrFechaCierre.Controls.Add(Me.TFecha_2)
        Me.GrFechaCierre.Controls.Add(Me.LFecha_2)
        Me.GrFechaCierre.Controls.Add(Me.LFecha_3)
        Me.GrFechaCierre.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrFechaCierre.Location = New System.Drawing.Point(155, 82)
        Me.GrFechaCierre.Name = "GrFechaCierre"
        Me.GrFechaCierre.Size = New System.Drawing.Size(140, 70)
        Me.GrFechaCierre.TabIndex = 2
        Me.GrFechaCierre.TabStop = False
        Me.GrFechaCierre.Text = "Fecha de cierre"
        '
        'BFecha_3
        '
        Me.BFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_3.Location = New System.Drawing.Point(106, 42)
        Me.BFecha_3.Name = "BFecha_3"
        Me.BFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_3.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_3.TabIndex = 5
        Me.BFecha_3.Text = "..."
        Me.BFecha_3.UseVisualStyleBackColor = False
        '
        'BFecha_2
        '
        Me.BFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_2.Location = New System.Drawing.Point(106, 20)
        Me.BFecha_2.Name = "BFecha_2"
        Me.BFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_2.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_2.TabIndex = 2
        Me.BFecha_2.Text = "..."
        Me.BFecha_2.UseVisualStyleBackColor = False
        '
        'TFecha_3
        '
        Me.TFecha_3.AcceptsReturn = True
        Me.TFecha_3.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_3.Location = New System.Drawing.Point(36, 42)
        Me.TFecha_3.MaxLength = 0
        Me.TFecha_3.Name = "TFecha_3"
        Me.TFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_3.Size = New System.Drawing.Size(69, 21)
        Me.TFecha_3.TabIndex = 4
        '
        'TFecha_2
        '
        Me.TFecha_2.AcceptsReturn = True
        Me.TFecha_2.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_2.Location = New System.Drawing.Point(36, 20)
        Me.TFecha_2.MaxLength = 0
        Me.TFecha_2.Name = "TFecha_2"
        Me.TFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_2.Size = New System.Drawing.Size(69, 21)
        Me.TFecha_2.TabIndex = 1
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(2, 46)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_2.TabIndex = 3
        Me.LFecha_2.Text = "Final"
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(2, 24)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(34, 13)
        Me.LFecha_3.TabIndex = 0
        Me.LFecha_3.Text = "Inicial"
        '
        'GrFechaEntrega
        '
        Me.GrFechaEntrega.Controls.Add(Me.BFecha_1)
        Me.GrFechaEntrega.Controls.Add(Me.TFecha_1)
        Me.GrFechaEntrega.Controls.Add(Me.TFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.BFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_1)
        Me.GrFechaEntrega.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrFechaEntrega.Location = New System.Drawing.Point(155, 6)
        Me.GrFechaEntrega.Name = "GrFechaEntrega"
        Me.GrFechaEntrega.Size = New System.Drawing.Size(140, 70)
        Me.GrFechaEntrega.TabIndex = 1
        Me.GrFechaEntrega.TabStop = False
        Me.GrFechaEntrega.Text = "Fecha de entrega"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(106, 42)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 5
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(36, 43)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(69, 21)
        Me.TFecha_1.TabIndex = 4
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(36, 21)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(69, 21)
        Me.TFecha_0.TabIndex = 1
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(106, 20)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 2
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(2, 25)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(34, 13)
        Me.LFecha_0.TabIndex = 0
        Me.LFecha_0.Text = "Inicial"
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(2, 47)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_1.TabIndex = 3
        Me.LFecha_1.Text = "Final"
        '
        'GrPrincipal
        '
        Me.GrPrincipal.Controls.Add(Me.TDepartamento)
        Me.GrPrincipal.Controls.Add(Me.LDepartamento)
        Me.GrPrincipal.Controls.Add(Me.TExpedientes)
        Me.GrPrincipal.Controls.Add(Me.LExpedientes)
        Me.GrPrincipal.Controls.Add(Me.TNumero)
        Me.GrPrincipal.Controls.Add(Me.TSerie)
        Me.GrPrincipal.Controls.Add(Me.TEjercicio)
        Me.GrPrincipal.Controls.Add(Me.TDelega)
        Me.GrPrincipal.Controls.Add(Me.TEmpresa)
        Me.GrPrincipal.Controls.Add(Me.LEmpresa)
        Me.GrPrincipal.Controls.Add(Me.Label4)
        Me.GrPrincipal.Controls.Add(Me.Label2)
        Me.GrPrincipal.Controls.Add(Me.Label3)
        Me.GrPrincipal.Controls.Add(Me.Label1)
        Me.GrPrincipal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GrPrincipal.Location = New System.Drawing.Point(6, 6)
        Me.GrPrincipal.Name = "GrPrincipal"
        Me.GrPrincipal.Size = New System.Drawing.Size(143, 178)
        Me.GrPrincipal.TabIndex = 0
        Me.GrPrincipal.TabStop = False
        Me.GrPrincipal.Text = "Documento"
        '
        'TDepartamento
        '
        Me.TDepartamento.AcceptsReturn = True
        Me.TDepartamento.BackColor = System.Drawing.SystemColors.Window
        Me.TDepartamento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDepartamento.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDepartamento.Location = New System.Drawing.Point(73, 126)
        Me.TDepartamento.MaxLength = 0
        Me.TDepartamento.Name = "TDepartamento"
        Me.TDepartamento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDepartamento.Size = New System.Drawing.Size(64, 21)
        Me.TDepartamento.TabIndex = 13
        Me.TDepartamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDepartamento
        '
        Me.LDepartamento.AutoSize = True
        Me.LDepartamento.BackColor = System.Drawing.Color.Transparent
        Me.LDepartamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDepartamento.Location = New System.Drawing.Point(1, 129)
        Me.LDepartamento.Name = "LDepartamento"
        Me.LDepartamento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDepartamento.Size = New System.Drawing.Size(76, 13)
        Me.LDepartamento.TabIndex = 12
        Me.LDepartamento.Text = "Departamento"
        '
        'TExpedientes
        '
        Me.TExpedientes.AcceptsReturn = True
        Me.TExpedientes.BackColor = System.Drawing.SystemColors.Window
        Me.TExpedientes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExpedientes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExpedientes.Location = New System.Drawing.Point(73, 148)
        Me.TExpedientes.MaxLength = 0
        Me.TExpedientes.Name = "TExpedientes"
        Me.TExpedientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExpedientes.Size = New System.Drawing.Size(64, 21)
        Me.TExpedientes.TabIndex = 11
        Me.TExpedientes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LExpedientes
        '
        Me.LExpedientes.AutoSize = True
        Me.LExpedientes.BackColor = System.Drawing.Color.Transparent
        Me.LExpedientes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpedientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExpedientes.Location = New System.Drawing.Point(1, 151)
        Me.LExpedientes.Name = "LExpedientes"
        Me.LExpedientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExpedientes.Size = New System.Drawing.Size(61, 13)
        Me.LExpedientes.TabIndex = 10
        Me.LExpedientes.Text = "Expediente"
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero.Location = New System.Drawing.Point(73, 100)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(64, 21)
        Me.TNumero.TabIndex = 9
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(73, 78)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(64, 21)
        Me.TSerie.TabIndex = 7
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(73, 56)
        Me.TEjercicio.MaxLength = 4
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(64, 21)
        Me.TEjercicio.TabIndex = 5
        '
        'TDelega
        '
        Me.TDelega.AcceptsReturn = True
        Me.TDelega.BackColor = System.Drawing.SystemColors.Window
        Me.TDelega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelega.Location = New System.Drawing.Point(73, 34)
        Me.TDelega.MaxLength = 3
        Me.TDelega.Name = "TDelega"
        Me.TDelega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelega.Size = New System.Drawing.Size(64, 21)
        Me.TDelega.TabIndex = 3
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.Enabled = False
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(73, 12)
        Me.TEmpresa.MaxLength = 4
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(64, 21)
        Me.TEmpresa.TabIndex = 1
        '
        'LEmpresa
        '
        Me.LEmpresa.AutoSize = True
        Me.LEmpresa.BackColor = System.Drawing.Color.Transparent
        Me.LEmpresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEmpresa.Location = New System.Drawing.Point(6, 15)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.LEmpresa.TabIndex = 0
        Me.LEmpresa.Text = "Empresa"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Número"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Serie"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Ejercicio"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Delegación"
        '
        'PanelInferior
        '
        Me.PanelInferior.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInferior.Controls.Add(Me.CoListaLin)
        Me.PanelInferior.Controls.Add(Me.LSeleccionSumaCampo)
        Me.PanelInferior.Controls.Add(Me.LSeleccionCampo)
        Me.PanelInferior.Controls.Add(Me.LNumeroRegistrosSeleccionados)
        Me.PanelInferior.Controls.Add(Me.Label5)
        Me.PanelInferior.Controls.Add(Me.CoLista)
        Me.PanelInferior.Controls.Add(Me.Label9)
        Me.PanelInferior.Controls.Add(Me.LListado)
        Me.PanelInferior.Controls.Add(Me.LNRegistros)
        Me.PanelInferior.Controls.Add(Me.LInfo)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(3, 631)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(1089, 28)
        Me.PanelInferior.TabIndex = 5
        '
        'CoListaLin
        '
        Me.CoListaLin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoListaLin.FormattingEnabled = True
        Me.CoListaLin.Location = New System.Drawing.Point(235, 4)
        Me.CoListaLin.Name = "CoListaLin"
        Me.CoListaLin.Size = New System.Drawing.Size(193, 21)
        Me.CoListaLin.TabIndex = 14
        Me.CoListaLin.Visible = False
        '
        'LSeleccionSumaCampo
        '
        Me.LSeleccionSumaCampo.BackColor = System.Drawing.SystemColors.Control
        Me.LSeleccionSumaCampo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSeleccionSumaCampo.Location = New System.Drawing.Point(696, 4)
        Me.LSeleccionSumaCampo.Name = "LSeleccionSumaCampo"
        Me.LSeleccionSumaCampo.Size = New System.Drawing.Size(100, 20)
        Me.LSeleccionSumaCampo.TabIndex = 13
        Me.LSeleccionSumaCampo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LSeleccionCampo
        '
        Me.LSeleccionCampo.AutoSize = True
        Me.LSeleccionCampo.Location = New System.Drawing.Point(622, 6)
        Me.LSeleccionCampo.Name = "LSeleccionCampo"
        Me.LSeleccionCampo.Size = New System.Drawing.Size(34, 13)
        Me.LSeleccionCampo.TabIndex = 12
        Me.LSeleccionCampo.Text = "Suma"
        '
        'LNumeroRegistrosSeleccionados
        '
        Me.LNumeroRegistrosSeleccionados.BackColor = System.Drawing.SystemColors.Control
        Me.LNumeroRegistrosSeleccionados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumeroRegistrosSeleccionados.Location = New System.Drawing.Point(534, 4)
        Me.LNumeroRegistrosSeleccionados.Name = "LNumeroRegistrosSeleccionados"
        Me.LNumeroRegistrosSeleccionados.Size = New System.Drawing.Size(77, 20)
        Me.LNumeroRegistrosSeleccionados.TabIndex = 11
        Me.LNumeroRegistrosSeleccionados.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(460, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Seleccionados"
        '
        'CoLista
        '
        Me.CoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLista.FormattingEnabled = True
        Me.CoLista.Location = New System.Drawing.Point(228, 4)
        Me.CoLista.Name = "CoLista"
        Me.CoLista.Size = New System.Drawing.Size(193, 21)
        Me.CoLista.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(92, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "registros"
        '
        'LListado
        '
        Me.LListado.AutoSize = True
        Me.LListado.BackColor = System.Drawing.SystemColors.Control
        Me.LListado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LListado.Location = New System.Drawing.Point(184, 8)
        Me.LListado.Name = "LListado"
        Me.LListado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListado.Size = New System.Drawing.Size(41, 13)
        Me.LListado.TabIndex = 5
        Me.LListado.Text = "Listado"
        '
        'LNRegistros
        '
        Me.LNRegistros.BackColor = System.Drawing.SystemColors.Control
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(4, 4)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(88, 23)
        Me.LNRegistros.TabIndex = 0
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
        Me.LInfo.Location = New System.Drawing.Point(802, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(284, 20)
        Me.LInfo.TabIndex = 8
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(3, 3)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(908, 351)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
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
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 220)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageCabecera
        Me.XtraTabControl1.Size = New System.Drawing.Size(940, 359)
        Me.XtraTabControl1.TabIndex = 7
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageCabecera, Me.XtraTabPageLineas})
        '
        'XtraTabPageCabecera
        '
        Me.XtraTabPageCabecera.Controls.Add(Me.GridControl1)
        Me.XtraTabPageCabecera.Name = "XtraTabPageCabecera"
        Me.XtraTabPageCabecera.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageCabecera.Size = New System.Drawing.Size(914, 357)
        Me.XtraTabPageCabecera.Text = "Cabecera"
        '
        'XtraTabPageLineas
        '
        Me.XtraTabPageLineas.Controls.Add(Me.GridControlLineas)
        Me.XtraTabPageLineas.Name = "XtraTabPageLineas"
        Me.XtraTabPageLineas.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageLineas.Size = New System.Drawing.Size(914, 357)
        Me.XtraTabPageLineas.Text = "Líneas"
        '
        'GridControlLineas
        '
        Me.GridControlLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlLineas.Location = New System.Drawing.Point(3, 3)
        Me.GridControlLineas.MainView = Me.GridView2
        Me.GridControlLineas.Name = "GridControlLineas"
        Me.GridControlLineas.Size = New System.Drawing.Size(908, 351)
        Me.GridControlLineas.TabIndex = 7
        Me.GridControlLineas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControlLineas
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
        'SplitCab
        '
        Me.SplitCab.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitCab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCab.Location = New System.Drawing.Point(3, 52)
        Me.SplitCab.Name = "SplitCab"
        '
        'SplitCab.Panel1
        '
        Me.SplitCab.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.SplitCab.Panel1.Controls.Add(Me.TabC)
        Me.SplitCab.Panel1.Text = "Panel1"
        '
        'SplitCab.Panel2
        '
        Me.SplitCab.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitCab.Panel2.Text = "Panel2"
        Me.SplitCab.Size = New System.Drawing.Size(1089, 579)
        Me.SplitCab.SplitterPosition = 940
        Me.SplitCab.TabIndex = 7
        Me.SplitCab.Text = "SplitContainerControl1"
        '
        'FAlbCLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1095, 662)
        Me.Controls.Add(Me.SplitCab)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PanelInferior)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FAlbCLista"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Lista de pedidos y albaranes de compra"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabFiltros.ResumeLayout(False)
        Me.GrAprobacion.ResumeLayout(False)
        Me.GrArticulos.ResumeLayout(False)
        Me.GrArticulos.PerformLayout()
        Me.GrPesetas.ResumeLayout(False)
        Me.GrPesetas.PerformLayout()
        Me.GrProveedor.ResumeLayout(False)
        Me.GrProveedor.PerformLayout()
        Me.FrMarca.ResumeLayout(False)
        Me.FrMarca.PerformLayout()
        Me.GrSituacion.ResumeLayout(False)
        Me.GrSituacion.PerformLayout()
        Me.FrLiq.ResumeLayout(False)
        Me.FrLiq.PerformLayout()
        Me.GrFechaCierre.ResumeLayout(False)
        Me.GrFechaCierre.PerformLayout()
        Me.GrFechaEntrega.ResumeLayout(False)
        Me.GrFechaEntrega.PerformLayout()
        Me.GrPrincipal.ResumeLayout(False)
        Me.GrPrincipal.PerformLayout()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageCabecera.ResumeLayout(False)
        Me.XtraTabPageLineas.ResumeLayout(False)
        CType(Me.GridControlLineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCab.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCab.Panel1.ResumeLayout(False)
        CType(Me.SplitCab.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCab.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
