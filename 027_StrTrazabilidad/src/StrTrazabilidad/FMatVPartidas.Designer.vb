Namespace StrTrazabilidad
Partial Class FMatVPartidas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Romaneo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListaActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContadoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.InstruccionSqlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesACStrInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinirListadosPantallaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdCabeceraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdResumenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualImprimirLiqPrevistaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualComenzarMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualConformarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualDesconformarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualActivarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualRomaneoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeElementosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditarFacturaCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarLiquidacionesDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionComenzarMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConformarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesconformarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionCambiarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionCambiarValorDeCampoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionImprimirMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionGenerarAlmacenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarLiquidacionesDeCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarLiqMaquilaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnviarPorEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroActualMenuItemu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarLiquidacionesDeCompraToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarLiquidacionesMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarArchivoDeTextoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarPartidasDeMatanzaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TalvizaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GalroriaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefiniciónDeClientesYProvedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabFiltros = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BComercial = New System.Windows.Forms.Button()
        Me.TComercial = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GrProveedor = New System.Windows.Forms.GroupBox()
        Me.TExplotacion = New System.Windows.Forms.TextBox()
        Me.BExplotacion = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.l_l_7 = New System.Windows.Forms.Label()
        Me.l_l_2 = New System.Windows.Forms.Label()
        Me.l_l_5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TEntradorCentro = New System.Windows.Forms.TextBox()
        Me.BEntradorCentro = New System.Windows.Forms.Button()
        Me.TEntradorCodigo = New System.Windows.Forms.TextBox()
        Me.BEntradorCodigo = New System.Windows.Forms.Button()
        Me.BEntradorTipo = New System.Windows.Forms.Button()
        Me.TEntradorTipo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GrSituacion = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CoLiqMaquila = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CoMaquila = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CoLiqCompr = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CoAnulacion = New System.Windows.Forms.ComboBox()
        Me.CoExportado = New System.Windows.Forms.ComboBox()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LRecibido = New System.Windows.Forms.Label()
        Me.GrFechaCierre = New System.Windows.Forms.GroupBox()
        Me.BFechaCierreHasta = New System.Windows.Forms.Button()
        Me.BFechaCierreDesde = New System.Windows.Forms.Button()
        Me.TFechaCierreHasta = New System.Windows.Forms.TextBox()
        Me.TFechaCierreDesde = New System.Windows.Forms.TextBox()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.GrExp = New System.Windows.Forms.GroupBox()
        Me.BFechaExpHasta = New System.Windows.Forms.Button()
        Me.BFechaExpDesde = New System.Windows.Forms.Button()
        Me.TFechaExpHasta = New System.Windows.Forms.TextBox()
        Me.TFechaExpDesde = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GrFechaEntrega = New System.Windows.Forms.GroupBox()
        Me.BFechaHasta = New System.Windows.Forms.Button()
        Me.TFechaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaDesde = New System.Windows.Forms.TextBox()
        Me.BFechaDesde = New System.Windows.Forms.Button()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.GrPrincipal = New System.Windows.Forms.GroupBox()
        Me.TMatadero = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LExpedientes = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.TDelega = New System.Windows.Forms.TextBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GenerarExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabFiltros.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GrProveedor.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrSituacion.SuspendLayout()
        Me.GrFechaCierre.SuspendLayout()
        Me.GrExp.SuspendLayout()
        Me.GrFechaEntrega.SuspendLayout()
        Me.GrPrincipal.SuspendLayout()
        Me.PanelInferior.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.ToolStripSeparator7, Me.TSB_Romaneo, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(897, 25)
        Me.TS1.TabIndex = 50
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripLabel1.Text = "Partidas de matanza"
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
        Me.TSB_Copiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(101, 22)
        Me.TSB_Nuevo.Text = "Nueva partida"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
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
        Me.TSB_VistaPrevia.Text = "Vista previa"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Romaneo
        '
        Me.TSB_Romaneo.Image = My.Resources.Imagenes.Arbol_16
        Me.TSB_Romaneo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Romaneo.Name = "TSB_Romaneo"
        Me.TSB_Romaneo.Size = New System.Drawing.Size(78, 22)
        Me.TSB_Romaneo.Text = "Romaneo"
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
        Me.TSB_Cerrar.Size = New System.Drawing.Size(104, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaMenuItem, Me.InformesMenuItem, Me.ActualToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.FiltroActualMenuItemu, Me.OpcionesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(897, 24)
        Me.MenuStrip1.TabIndex = 49
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListaMenuItem
        '
        Me.ListaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaMenuItem, Me.CopiarListaMenuItem, Me.ImprimirListaActualMenuItem, Me.ToolStripSeparator1, Me.ContadoresMenuItem, Me.ToolStripSeparator6, Me.InstruccionSqlMenuItem, Me.ToolStripSeparator14, Me.CerrarMenuItem})
        Me.ListaMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListaMenuItem.Name = "ListaMenuItem"
        Me.ListaMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaMenuItem.Text = "Lista"
        '
        'RehacerListaMenuItem
        '
        Me.RehacerListaMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaMenuItem.Name = "RehacerListaMenuItem"
        Me.RehacerListaMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.RehacerListaMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaMenuItem
        '
        Me.CopiarListaMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        Me.CopiarListaMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CopiarListaMenuItem.Text = "Copiar lista"
        '
        'ImprimirListaActualMenuItem
        '
        Me.ImprimirListaActualMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirListaActualMenuItem.Name = "ImprimirListaActualMenuItem"
        Me.ImprimirListaActualMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ImprimirListaActualMenuItem.Text = "Imprimir lista actual"
        Me.ImprimirListaActualMenuItem.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(176, 6)
        '
        'ContadoresMenuItem
        '
        Me.ContadoresMenuItem.Name = "ContadoresMenuItem"
        Me.ContadoresMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ContadoresMenuItem.Text = "Contadores"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(176, 6)
        '
        'InstruccionSqlMenuItem
        '
        Me.InstruccionSqlMenuItem.Name = "InstruccionSqlMenuItem"
        Me.InstruccionSqlMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.InstruccionSqlMenuItem.Text = "Instruccion SQL"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(176, 6)
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CerrarMenuItem.Text = "Cerrar pantalla"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesACStrInformesToolStripMenuItem, Me.ToolStripSeparator8, Me.DefinirListadosPantallaMenuItem, Me.ToolStripSeparator9})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "Informes"
        '
        'InformesACStrInformesToolStripMenuItem
        '
        Me.InformesACStrInformesToolStripMenuItem.Name = "InformesACStrInformesToolStripMenuItem"
        Me.InformesACStrInformesToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.InformesACStrInformesToolStripMenuItem.Text = "Informes      (MVP StrInformes)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(245, 6)
        '
        'DefinirListadosPantallaMenuItem
        '
        Me.DefinirListadosPantallaMenuItem.Name = "DefinirListadosPantallaMenuItem"
        Me.DefinirListadosPantallaMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.DefinirListadosPantallaMenuItem.Text = "Definición de listados en pantalla"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(245, 6)
        '
        'ActualToolStripMenuItem
        '
        Me.ActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarMenuItem, Me.ToolStripSeparator21, Me.ToolStripMenuItem4, Me.ToolStripSeparator10, Me.GenerarExcelMenuItem, Me.ImprimirMenuItem, Me.ActualImprimirLiqPrevistaMenuItem, Me.ToolStripSeparator11, Me.ActualComenzarMatanzaMenuItem, Me.ActualConformarMenuItem, Me.ActualDesconformarMenuItem, Me.ToolStripSeparator12, Me.ActualActivarMenuItem, Me.AnularToolStripMenuItem, Me.BorrarToolStripMenuItem, Me.ToolStripSeparator15, Me.ActualRomaneoMenuItem, Me.ListaDeElementosToolStripMenuItem, Me.ToolStripSeparator16, Me.EditarFacturaCompraMenuItem, Me.BorrarLiquidacionesDeCompraToolStripMenuItem})
        Me.ActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ActualToolStripMenuItem.Name = "ActualToolStripMenuItem"
        Me.ActualToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ActualToolStripMenuItem.Text = "Actual"
        '
        'EditarMenuItem
        '
        Me.EditarMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarMenuItem.Name = "EditarMenuItem"
        Me.EditarMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.EditarMenuItem.Text = "Editar"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(236, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EdCabeceraMenuItem, Me.EdLineasMenuItem, Me.EdResumenMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem4.Text = "Editar registros"
        Me.ToolStripMenuItem4.Visible = False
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
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(236, 6)
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ActualImprimirLiqPrevistaMenuItem
        '
        Me.ActualImprimirLiqPrevistaMenuItem.Name = "ActualImprimirLiqPrevistaMenuItem"
        Me.ActualImprimirLiqPrevistaMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ActualImprimirLiqPrevistaMenuItem.Text = "Imprimir liquidación prevista"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(236, 6)
        '
        'ActualComenzarMatanzaMenuItem
        '
        Me.ActualComenzarMatanzaMenuItem.Name = "ActualComenzarMatanzaMenuItem"
        Me.ActualComenzarMatanzaMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ActualComenzarMatanzaMenuItem.Text = "Comenzar matanza"
        '
        'ActualConformarMenuItem
        '
        Me.ActualConformarMenuItem.Name = "ActualConformarMenuItem"
        Me.ActualConformarMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ActualConformarMenuItem.Text = "Conformar"
        '
        'ActualDesconformarMenuItem
        '
        Me.ActualDesconformarMenuItem.Name = "ActualDesconformarMenuItem"
        Me.ActualDesconformarMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ActualDesconformarMenuItem.Text = "Desconformar"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(236, 6)
        '
        'ActualActivarMenuItem
        '
        Me.ActualActivarMenuItem.Name = "ActualActivarMenuItem"
        Me.ActualActivarMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ActualActivarMenuItem.Text = "Activar (quitar anulación)"
        '
        'AnularToolStripMenuItem
        '
        Me.AnularToolStripMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.AnularToolStripMenuItem.Name = "AnularToolStripMenuItem"
        Me.AnularToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.AnularToolStripMenuItem.Text = "Anular"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(236, 6)
        '
        'ActualRomaneoMenuItem
        '
        Me.ActualRomaneoMenuItem.Image = My.Resources.Imagenes.Arbol_16
        Me.ActualRomaneoMenuItem.Name = "ActualRomaneoMenuItem"
        Me.ActualRomaneoMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ActualRomaneoMenuItem.Text = "Romaneo"
        '
        'ListaDeElementosToolStripMenuItem
        '
        Me.ListaDeElementosToolStripMenuItem.Name = "ListaDeElementosToolStripMenuItem"
        Me.ListaDeElementosToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ListaDeElementosToolStripMenuItem.Text = "Lista de elementos"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(236, 6)
        '
        'EditarFacturaCompraMenuItem
        '
        Me.EditarFacturaCompraMenuItem.Name = "EditarFacturaCompraMenuItem"
        Me.EditarFacturaCompraMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.EditarFacturaCompraMenuItem.Text = "Editar factura de compra"
        '
        'BorrarLiquidacionesDeCompraToolStripMenuItem
        '
        Me.BorrarLiquidacionesDeCompraToolStripMenuItem.Name = "BorrarLiquidacionesDeCompraToolStripMenuItem"
        Me.BorrarLiquidacionesDeCompraToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.BorrarLiquidacionesDeCompraToolStripMenuItem.Text = "Borrar liquidaciones de compra"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionComenzarMatanzaMenuItem, Me.ConformarToolStripMenuItem, Me.DesconformarMenuItem, Me.ToolStripSeparator17, Me.AnularSeleccionMenuItem, Me.BorrarSeleccionMenuItem, Me.ToolStripSeparator4, Me.SeleccionCambiarMenuItem, Me.ToolStripSeparator22, Me.SeleccionImprimirMenu, Me.ToolStripSeparator18, Me.ExportarSeleccionMenuItem, Me.ToolStripSeparator13, Me.SeleccionGenerarAlmacenMenuItem, Me.ToolStripSeparator24, Me.GenerarLiquidacionesDeCompraMenuItem, Me.GenerarLiqMaquilaMenuItem, Me.ToolStripSeparator25, Me.EnviarPorEmailMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SelecciónToolStripMenuItem.Text = "Selección"
        '
        'SeleccionComenzarMatanzaMenuItem
        '
        Me.SeleccionComenzarMatanzaMenuItem.Name = "SeleccionComenzarMatanzaMenuItem"
        Me.SeleccionComenzarMatanzaMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.SeleccionComenzarMatanzaMenuItem.Text = "Comenzar matanza"
        '
        'ConformarToolStripMenuItem
        '
        Me.ConformarToolStripMenuItem.Name = "ConformarToolStripMenuItem"
        Me.ConformarToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.ConformarToolStripMenuItem.Text = "Conformar"
        '
        'DesconformarMenuItem
        '
        Me.DesconformarMenuItem.Name = "DesconformarMenuItem"
        Me.DesconformarMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.DesconformarMenuItem.Text = "Desconformar"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(283, 6)
        '
        'AnularSeleccionMenuItem
        '
        Me.AnularSeleccionMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.AnularSeleccionMenuItem.Name = "AnularSeleccionMenuItem"
        Me.AnularSeleccionMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.AnularSeleccionMenuItem.Text = "Anular"
        '
        'BorrarSeleccionMenuItem
        '
        Me.BorrarSeleccionMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarSeleccionMenuItem.Name = "BorrarSeleccionMenuItem"
        Me.BorrarSeleccionMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.BorrarSeleccionMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(283, 6)
        '
        'SeleccionCambiarMenuItem
        '
        Me.SeleccionCambiarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionCambiarValorDeCampoMenuItem})
        Me.SeleccionCambiarMenuItem.Name = "SeleccionCambiarMenuItem"
        Me.SeleccionCambiarMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.SeleccionCambiarMenuItem.Text = "Cambiar"
        '
        'SeleccionCambiarValorDeCampoMenuItem
        '
        Me.SeleccionCambiarValorDeCampoMenuItem.Name = "SeleccionCambiarValorDeCampoMenuItem"
        Me.SeleccionCambiarValorDeCampoMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SeleccionCambiarValorDeCampoMenuItem.Text = "Valor de campo"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(283, 6)
        '
        'SeleccionImprimirMenu
        '
        Me.SeleccionImprimirMenu.Image = My.Resources.Imagenes.PrintHS
        Me.SeleccionImprimirMenu.Name = "SeleccionImprimirMenu"
        Me.SeleccionImprimirMenu.Size = New System.Drawing.Size(286, 22)
        Me.SeleccionImprimirMenu.Text = "Imprimir"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(283, 6)
        '
        'ExportarSeleccionMenuItem
        '
        Me.ExportarSeleccionMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.ExportarSeleccionMenuItem.Name = "ExportarSeleccionMenuItem"
        Me.ExportarSeleccionMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.ExportarSeleccionMenuItem.Text = "Exportar"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(283, 6)
        '
        'SeleccionGenerarAlmacenMenuItem
        '
        Me.SeleccionGenerarAlmacenMenuItem.Name = "SeleccionGenerarAlmacenMenuItem"
        Me.SeleccionGenerarAlmacenMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.SeleccionGenerarAlmacenMenuItem.Text = "Generar registros de entrada en almacén"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(283, 6)
        '
        'GenerarLiquidacionesDeCompraMenuItem
        '
        Me.GenerarLiquidacionesDeCompraMenuItem.Name = "GenerarLiquidacionesDeCompraMenuItem"
        Me.GenerarLiquidacionesDeCompraMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.GenerarLiquidacionesDeCompraMenuItem.Text = "Generar liquidaciones de compra"
        '
        'GenerarLiqMaquilaMenuItem
        '
        Me.GenerarLiqMaquilaMenuItem.Name = "GenerarLiqMaquilaMenuItem"
        Me.GenerarLiqMaquilaMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.GenerarLiqMaquilaMenuItem.Text = "Generar liquidaciones de maquila"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(283, 6)
        '
        'EnviarPorEmailMenuItem
        '
        Me.EnviarPorEmailMenuItem.Name = "EnviarPorEmailMenuItem"
        Me.EnviarPorEmailMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.EnviarPorEmailMenuItem.Text = "Enviar por email"
        '
        'FiltroActualMenuItemu
        '
        Me.FiltroActualMenuItemu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerarLiquidacionesDeCompraToolStripMenuItem1, Me.GenerarLiquidacionesMatanzaMenuItem, Me.ToolStripSeparator20, Me.GenerarArchivoDeTextoMenuItem})
        Me.FiltroActualMenuItemu.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.FiltroActualMenuItemu.Name = "FiltroActualMenuItemu"
        Me.FiltroActualMenuItemu.Size = New System.Drawing.Size(81, 20)
        Me.FiltroActualMenuItemu.Text = "Filtro actual"
        '
        'GenerarLiquidacionesDeCompraToolStripMenuItem1
        '
        Me.GenerarLiquidacionesDeCompraToolStripMenuItem1.Name = "GenerarLiquidacionesDeCompraToolStripMenuItem1"
        Me.GenerarLiquidacionesDeCompraToolStripMenuItem1.Size = New System.Drawing.Size(252, 22)
        Me.GenerarLiquidacionesDeCompraToolStripMenuItem1.Text = "Generar liquidaciones de compra"
        '
        'GenerarLiquidacionesMatanzaMenuItem
        '
        Me.GenerarLiquidacionesMatanzaMenuItem.Name = "GenerarLiquidacionesMatanzaMenuItem"
        Me.GenerarLiquidacionesMatanzaMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.GenerarLiquidacionesMatanzaMenuItem.Text = "Generar liquidaciones de matanza"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(249, 6)
        '
        'GenerarArchivoDeTextoMenuItem
        '
        Me.GenerarArchivoDeTextoMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.GenerarArchivoDeTextoMenuItem.Name = "GenerarArchivoDeTextoMenuItem"
        Me.GenerarArchivoDeTextoMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.GenerarArchivoDeTextoMenuItem.Text = "Exportar a archivo de texto"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem, Me.ToolStripSeparator19, Me.ImportarPartidasDeMatanzaToolStripMenuItem, Me.ToolStripSeparator23, Me.DefiniciónDeClientesYProvedoresToolStripMenuItem})
        Me.OpcionesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.OpcionesToolStripMenuItem.Text = "Varios"
        '
        'ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem
        '
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Name = "ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem"
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Text = "Exportar a archivo de texto (elementos del filtro actual)"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(360, 6)
        '
        'ImportarPartidasDeMatanzaToolStripMenuItem
        '
        Me.ImportarPartidasDeMatanzaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TalvizaMenuItem, Me.GalroriaMenuItem})
        Me.ImportarPartidasDeMatanzaToolStripMenuItem.Image = My.Resources.Imagenes.Entrar_16
        Me.ImportarPartidasDeMatanzaToolStripMenuItem.Name = "ImportarPartidasDeMatanzaToolStripMenuItem"
        Me.ImportarPartidasDeMatanzaToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.ImportarPartidasDeMatanzaToolStripMenuItem.Text = "Importar partidas de matanza"
        '
        'TalvizaMenuItem
        '
        Me.TalvizaMenuItem.Name = "TalvizaMenuItem"
        Me.TalvizaMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.TalvizaMenuItem.Text = "Talviza"
        '
        'GalroriaMenuItem
        '
        Me.GalroriaMenuItem.Name = "GalroriaMenuItem"
        Me.GalroriaMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.GalroriaMenuItem.Text = "Galroria"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(360, 6)
        '
        'DefiniciónDeClientesYProvedoresToolStripMenuItem
        '
        Me.DefiniciónDeClientesYProvedoresToolStripMenuItem.Image = My.Resources.Imagenes.Cara_16
        Me.DefiniciónDeClientesYProvedoresToolStripMenuItem.Name = "DefiniciónDeClientesYProvedoresToolStripMenuItem"
        Me.DefiniciónDeClientesYProvedoresToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.DefiniciónDeClientesYProvedoresToolStripMenuItem.Text = "Definición de clientes y provedores"
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabFiltros)
        Me.TabC.Location = New System.Drawing.Point(1, 52)
        Me.TabC.Multiline = True
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(896, 234)
        Me.TabC.TabIndex = 54
        '
        'TabFiltros
        '
        Me.TabFiltros.Controls.Add(Me.GroupBox2)
        Me.TabFiltros.Controls.Add(Me.TabControl1)
        Me.TabFiltros.Controls.Add(Me.GrSituacion)
        Me.TabFiltros.Controls.Add(Me.GrFechaCierre)
        Me.TabFiltros.Controls.Add(Me.GrExp)
        Me.TabFiltros.Controls.Add(Me.GrFechaEntrega)
        Me.TabFiltros.Controls.Add(Me.GrPrincipal)
        Me.TabFiltros.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiltros.Size = New System.Drawing.Size(888, 208)
        Me.TabFiltros.TabIndex = 0
        Me.TabFiltros.Text = "Filtros"
        Me.TabFiltros.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BComercial)
        Me.GroupBox2.Controls.Add(Me.TComercial)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Location = New System.Drawing.Point(521, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(361, 47)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'BComercial
        '
        Me.BComercial.BackColor = System.Drawing.SystemColors.Control
        Me.BComercial.Cursor = System.Windows.Forms.Cursors.Default
        Me.BComercial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComercial.Location = New System.Drawing.Point(142, 14)
        Me.BComercial.Name = "BComercial"
        Me.BComercial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BComercial.Size = New System.Drawing.Size(33, 21)
        Me.BComercial.TabIndex = 5
        Me.BComercial.Text = "..."
        Me.BComercial.UseVisualStyleBackColor = False
        '
        'TComercial
        '
        Me.TComercial.AcceptsReturn = True
        Me.TComercial.BackColor = System.Drawing.SystemColors.Window
        Me.TComercial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TComercial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TComercial.Location = New System.Drawing.Point(76, 14)
        Me.TComercial.MaxLength = 0
        Me.TComercial.Name = "TComercial"
        Me.TComercial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TComercial.Size = New System.Drawing.Size(65, 20)
        Me.TComercial.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(9, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(53, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Comercial"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(521, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(364, 146)
        Me.TabControl1.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GrProveedor)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(356, 120)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ganadero/Tratante"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GrProveedor
        '
        Me.GrProveedor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrProveedor.Controls.Add(Me.TExplotacion)
        Me.GrProveedor.Controls.Add(Me.BExplotacion)
        Me.GrProveedor.Controls.Add(Me.Label6)
        Me.GrProveedor.Controls.Add(Me.LCentro)
        Me.GrProveedor.Controls.Add(Me.LTercero)
        Me.GrProveedor.Controls.Add(Me.TCentro)
        Me.GrProveedor.Controls.Add(Me.BCentro)
        Me.GrProveedor.Controls.Add(Me.TTercero)
        Me.GrProveedor.Controls.Add(Me.BTercero)
        Me.GrProveedor.Controls.Add(Me.BTipo)
        Me.GrProveedor.Controls.Add(Me.TTipo)
        Me.GrProveedor.Controls.Add(Me.LTipo)
        Me.GrProveedor.Controls.Add(Me.l_l_7)
        Me.GrProveedor.Controls.Add(Me.l_l_2)
        Me.GrProveedor.Controls.Add(Me.l_l_5)
        Me.GrProveedor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrProveedor.Location = New System.Drawing.Point(3, 3)
        Me.GrProveedor.Name = "GrProveedor"
        Me.GrProveedor.Size = New System.Drawing.Size(350, 113)
        Me.GrProveedor.TabIndex = 1
        Me.GrProveedor.TabStop = False
        '
        'TExplotacion
        '
        Me.TExplotacion.AcceptsReturn = True
        Me.TExplotacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TExplotacion.BackColor = System.Drawing.SystemColors.Window
        Me.TExplotacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExplotacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExplotacion.Location = New System.Drawing.Point(69, 87)
        Me.TExplotacion.MaxLength = 0
        Me.TExplotacion.Name = "TExplotacion"
        Me.TExplotacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExplotacion.Size = New System.Drawing.Size(236, 20)
        Me.TExplotacion.TabIndex = 13
        '
        'BExplotacion
        '
        Me.BExplotacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BExplotacion.BackColor = System.Drawing.SystemColors.Control
        Me.BExplotacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BExplotacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BExplotacion.Location = New System.Drawing.Point(307, 87)
        Me.BExplotacion.Name = "BExplotacion"
        Me.BExplotacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BExplotacion.Size = New System.Drawing.Size(33, 21)
        Me.BExplotacion.TabIndex = 14
        Me.BExplotacion.Text = "..."
        Me.BExplotacion.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(2, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Explotación"
        '
        'LCentro
        '
        Me.LCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCentro.BackColor = System.Drawing.Color.Transparent
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentro.Location = New System.Drawing.Point(169, 61)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(171, 21)
        Me.LCentro.TabIndex = 11
        '
        'LTercero
        '
        Me.LTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTercero.BackColor = System.Drawing.Color.Transparent
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTercero.Location = New System.Drawing.Point(169, 40)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(171, 21)
        Me.LTercero.TabIndex = 10
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(69, 61)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(65, 20)
        Me.TCentro.TabIndex = 8
        Me.TCentro.Visible = False
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(135, 61)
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
        Me.TTercero.Location = New System.Drawing.Point(69, 40)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(65, 20)
        Me.TTercero.TabIndex = 5
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(135, 40)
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
        Me.BTipo.Location = New System.Drawing.Point(135, 19)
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
        Me.TTipo.Size = New System.Drawing.Size(65, 20)
        Me.TTipo.TabIndex = 1
        '
        'LTipo
        '
        Me.LTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTipo.BackColor = System.Drawing.Color.Transparent
        Me.LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipo.Location = New System.Drawing.Point(169, 19)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(171, 21)
        Me.LTipo.TabIndex = 3
        '
        'l_l_7
        '
        Me.l_l_7.AutoSize = True
        Me.l_l_7.BackColor = System.Drawing.Color.Transparent
        Me.l_l_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_7.Location = New System.Drawing.Point(2, 44)
        Me.l_l_7.Name = "l_l_7"
        Me.l_l_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_7.Size = New System.Drawing.Size(40, 13)
        Me.l_l_7.TabIndex = 4
        Me.l_l_7.Text = "Código"
        '
        'l_l_2
        '
        Me.l_l_2.AutoSize = True
        Me.l_l_2.BackColor = System.Drawing.Color.Transparent
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_2.Location = New System.Drawing.Point(2, 65)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(38, 13)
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
        Me.l_l_5.Size = New System.Drawing.Size(28, 13)
        Me.l_l_5.TabIndex = 0
        Me.l_l_5.Text = "Tipo"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(356, 120)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Entrador/Comisionista"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TEntradorCentro)
        Me.GroupBox1.Controls.Add(Me.BEntradorCentro)
        Me.GroupBox1.Controls.Add(Me.TEntradorCodigo)
        Me.GroupBox1.Controls.Add(Me.BEntradorCodigo)
        Me.GroupBox1.Controls.Add(Me.BEntradorTipo)
        Me.GroupBox1.Controls.Add(Me.TEntradorTipo)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 113)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(169, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(171, 21)
        Me.Label12.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(169, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(171, 21)
        Me.Label13.TabIndex = 10
        '
        'TEntradorCentro
        '
        Me.TEntradorCentro.AcceptsReturn = True
        Me.TEntradorCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TEntradorCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntradorCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntradorCentro.Location = New System.Drawing.Point(69, 61)
        Me.TEntradorCentro.MaxLength = 0
        Me.TEntradorCentro.Name = "TEntradorCentro"
        Me.TEntradorCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntradorCentro.Size = New System.Drawing.Size(65, 20)
        Me.TEntradorCentro.TabIndex = 8
        Me.TEntradorCentro.Visible = False
        '
        'BEntradorCentro
        '
        Me.BEntradorCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BEntradorCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEntradorCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEntradorCentro.Location = New System.Drawing.Point(135, 61)
        Me.BEntradorCentro.Name = "BEntradorCentro"
        Me.BEntradorCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEntradorCentro.Size = New System.Drawing.Size(33, 21)
        Me.BEntradorCentro.TabIndex = 9
        Me.BEntradorCentro.Text = "..."
        Me.BEntradorCentro.UseVisualStyleBackColor = False
        Me.BEntradorCentro.Visible = False
        '
        'TEntradorCodigo
        '
        Me.TEntradorCodigo.AcceptsReturn = True
        Me.TEntradorCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.TEntradorCodigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntradorCodigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntradorCodigo.Location = New System.Drawing.Point(69, 40)
        Me.TEntradorCodigo.MaxLength = 0
        Me.TEntradorCodigo.Name = "TEntradorCodigo"
        Me.TEntradorCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntradorCodigo.Size = New System.Drawing.Size(65, 20)
        Me.TEntradorCodigo.TabIndex = 5
        '
        'BEntradorCodigo
        '
        Me.BEntradorCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.BEntradorCodigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEntradorCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEntradorCodigo.Location = New System.Drawing.Point(135, 40)
        Me.BEntradorCodigo.Name = "BEntradorCodigo"
        Me.BEntradorCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEntradorCodigo.Size = New System.Drawing.Size(33, 21)
        Me.BEntradorCodigo.TabIndex = 6
        Me.BEntradorCodigo.Text = "..."
        Me.BEntradorCodigo.UseVisualStyleBackColor = False
        '
        'BEntradorTipo
        '
        Me.BEntradorTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BEntradorTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEntradorTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEntradorTipo.Location = New System.Drawing.Point(135, 19)
        Me.BEntradorTipo.Name = "BEntradorTipo"
        Me.BEntradorTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEntradorTipo.Size = New System.Drawing.Size(33, 21)
        Me.BEntradorTipo.TabIndex = 2
        Me.BEntradorTipo.Text = "..."
        Me.BEntradorTipo.UseVisualStyleBackColor = False
        '
        'TEntradorTipo
        '
        Me.TEntradorTipo.AcceptsReturn = True
        Me.TEntradorTipo.BackColor = System.Drawing.SystemColors.Window
        Me.TEntradorTipo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntradorTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntradorTipo.Location = New System.Drawing.Point(69, 19)
        Me.TEntradorTipo.MaxLength = 0
        Me.TEntradorTipo.Name = "TEntradorTipo"
        Me.TEntradorTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntradorTipo.Size = New System.Drawing.Size(65, 20)
        Me.TEntradorTipo.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Location = New System.Drawing.Point(169, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(171, 21)
        Me.Label14.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(2, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Código"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(2, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Centro"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(2, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(28, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Tipo"
        '
        'GrSituacion
        '
        Me.GrSituacion.Controls.Add(Me.Label21)
        Me.GrSituacion.Controls.Add(Me.CoLiqMaquila)
        Me.GrSituacion.Controls.Add(Me.Label19)
        Me.GrSituacion.Controls.Add(Me.CoMaquila)
        Me.GrSituacion.Controls.Add(Me.Label11)
        Me.GrSituacion.Controls.Add(Me.CoLiqCompr)
        Me.GrSituacion.Controls.Add(Me.Label8)
        Me.GrSituacion.Controls.Add(Me.CoAnulacion)
        Me.GrSituacion.Controls.Add(Me.CoExportado)
        Me.GrSituacion.Controls.Add(Me.CoEstado)
        Me.GrSituacion.Controls.Add(Me.Label7)
        Me.GrSituacion.Controls.Add(Me.LRecibido)
        Me.GrSituacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrSituacion.Location = New System.Drawing.Point(321, 5)
        Me.GrSituacion.Name = "GrSituacion"
        Me.GrSituacion.Size = New System.Drawing.Size(194, 197)
        Me.GrSituacion.TabIndex = 6
        Me.GrSituacion.TabStop = False
        Me.GrSituacion.Text = "Situación"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(6, 122)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(60, 13)
        Me.Label21.TabIndex = 90
        Me.Label21.Text = "Liq.maquila"
        '
        'CoLiqMaquila
        '
        Me.CoLiqMaquila.BackColor = System.Drawing.SystemColors.Window
        Me.CoLiqMaquila.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoLiqMaquila.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLiqMaquila.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoLiqMaquila.Location = New System.Drawing.Point(74, 118)
        Me.CoLiqMaquila.Name = "CoLiqMaquila"
        Me.CoLiqMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoLiqMaquila.Size = New System.Drawing.Size(114, 21)
        Me.CoLiqMaquila.TabIndex = 89
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(6, 156)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(44, 13)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "Maquila"
        '
        'CoMaquila
        '
        Me.CoMaquila.BackColor = System.Drawing.SystemColors.Window
        Me.CoMaquila.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoMaquila.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoMaquila.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoMaquila.Location = New System.Drawing.Point(74, 152)
        Me.CoMaquila.Name = "CoMaquila"
        Me.CoMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoMaquila.Size = New System.Drawing.Size(114, 21)
        Me.CoMaquila.TabIndex = 87
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "Liq.compra"
        '
        'CoLiqCompr
        '
        Me.CoLiqCompr.BackColor = System.Drawing.SystemColors.Window
        Me.CoLiqCompr.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoLiqCompr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLiqCompr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoLiqCompr.Location = New System.Drawing.Point(74, 96)
        Me.CoLiqCompr.Name = "CoLiqCompr"
        Me.CoLiqCompr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoLiqCompr.Size = New System.Drawing.Size(114, 21)
        Me.CoLiqCompr.TabIndex = 85
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "Anulación"
        '
        'CoAnulacion
        '
        Me.CoAnulacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoAnulacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAnulacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAnulacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAnulacion.Location = New System.Drawing.Point(74, 60)
        Me.CoAnulacion.Name = "CoAnulacion"
        Me.CoAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAnulacion.Size = New System.Drawing.Size(114, 21)
        Me.CoAnulacion.TabIndex = 82
        '
        'CoExportado
        '
        Me.CoExportado.BackColor = System.Drawing.SystemColors.Window
        Me.CoExportado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoExportado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoExportado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoExportado.Location = New System.Drawing.Point(74, 38)
        Me.CoExportado.Name = "CoExportado"
        Me.CoExportado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoExportado.Size = New System.Drawing.Size(114, 21)
        Me.CoExportado.TabIndex = 80
        '
        'CoEstado
        '
        Me.CoEstado.BackColor = System.Drawing.SystemColors.Window
        Me.CoEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEstado.Location = New System.Drawing.Point(74, 16)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEstado.Size = New System.Drawing.Size(114, 21)
        Me.CoEstado.TabIndex = 76
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(5, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "Exportado"
        '
        'LRecibido
        '
        Me.LRecibido.AutoSize = True
        Me.LRecibido.BackColor = System.Drawing.Color.Transparent
        Me.LRecibido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRecibido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRecibido.Location = New System.Drawing.Point(5, 19)
        Me.LRecibido.Name = "LRecibido"
        Me.LRecibido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRecibido.Size = New System.Drawing.Size(40, 13)
        Me.LRecibido.TabIndex = 75
        Me.LRecibido.Text = "Estado"
        '
        'GrFechaCierre
        '
        Me.GrFechaCierre.Controls.Add(Me.BFechaCierreHasta)
        Me.GrFechaCierre.Controls.Add(Me.BFechaCierreDesde)
        Me.GrFechaCierre.Controls.Add(Me.TFechaCierreHasta)
        Me.GrFechaCierre.Controls.Add(Me.TFechaCierreDesde)
        Me.GrFechaCierre.Controls.Add(Me.LFecha_2)
        Me.GrFechaCierre.Controls.Add(Me.LFecha_3)
        Me.GrFechaCierre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFechaCierre.Location = New System.Drawing.Point(163, 73)
        Me.GrFechaCierre.Name = "GrFechaCierre"
        Me.GrFechaCierre.Size = New System.Drawing.Size(152, 65)
        Me.GrFechaCierre.TabIndex = 5
        Me.GrFechaCierre.TabStop = False
        Me.GrFechaCierre.Text = "Fecha de cierre"
        '
        'BFechaCierreHasta
        '
        Me.BFechaCierreHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaCierreHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaCierreHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaCierreHasta.Location = New System.Drawing.Point(106, 41)
        Me.BFechaCierreHasta.Name = "BFechaCierreHasta"
        Me.BFechaCierreHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaCierreHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaCierreHasta.TabIndex = 12
        Me.BFechaCierreHasta.Text = "..."
        Me.BFechaCierreHasta.UseVisualStyleBackColor = False
        '
        'BFechaCierreDesde
        '
        Me.BFechaCierreDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaCierreDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaCierreDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaCierreDesde.Location = New System.Drawing.Point(106, 20)
        Me.BFechaCierreDesde.Name = "BFechaCierreDesde"
        Me.BFechaCierreDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaCierreDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaCierreDesde.TabIndex = 11
        Me.BFechaCierreDesde.Text = "..."
        Me.BFechaCierreDesde.UseVisualStyleBackColor = False
        '
        'TFechaCierreHasta
        '
        Me.TFechaCierreHasta.AcceptsReturn = True
        Me.TFechaCierreHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCierreHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCierreHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCierreHasta.Location = New System.Drawing.Point(36, 41)
        Me.TFechaCierreHasta.MaxLength = 0
        Me.TFechaCierreHasta.Name = "TFechaCierreHasta"
        Me.TFechaCierreHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCierreHasta.Size = New System.Drawing.Size(69, 20)
        Me.TFechaCierreHasta.TabIndex = 10
        '
        'TFechaCierreDesde
        '
        Me.TFechaCierreDesde.AcceptsReturn = True
        Me.TFechaCierreDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCierreDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCierreDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCierreDesde.Location = New System.Drawing.Point(36, 20)
        Me.TFechaCierreDesde.MaxLength = 0
        Me.TFechaCierreDesde.Name = "TFechaCierreDesde"
        Me.TFechaCierreDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCierreDesde.Size = New System.Drawing.Size(69, 20)
        Me.TFechaCierreDesde.TabIndex = 9
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(2, 45)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_2.TabIndex = 14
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
        Me.LFecha_3.TabIndex = 13
        Me.LFecha_3.Text = "Inicial"
        '
        'GrExp
        '
        Me.GrExp.Controls.Add(Me.BFechaExpHasta)
        Me.GrExp.Controls.Add(Me.BFechaExpDesde)
        Me.GrExp.Controls.Add(Me.TFechaExpHasta)
        Me.GrExp.Controls.Add(Me.TFechaExpDesde)
        Me.GrExp.Controls.Add(Me.Label9)
        Me.GrExp.Controls.Add(Me.Label10)
        Me.GrExp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrExp.Location = New System.Drawing.Point(163, 141)
        Me.GrExp.Name = "GrExp"
        Me.GrExp.Size = New System.Drawing.Size(150, 61)
        Me.GrExp.TabIndex = 84
        Me.GrExp.TabStop = False
        Me.GrExp.Text = "Fecha de exportación"
        Me.GrExp.Visible = False
        '
        'BFechaExpHasta
        '
        Me.BFechaExpHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaExpHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaExpHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaExpHasta.Location = New System.Drawing.Point(106, 37)
        Me.BFechaExpHasta.Name = "BFechaExpHasta"
        Me.BFechaExpHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaExpHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaExpHasta.TabIndex = 12
        Me.BFechaExpHasta.Text = "..."
        Me.BFechaExpHasta.UseVisualStyleBackColor = False
        '
        'BFechaExpDesde
        '
        Me.BFechaExpDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaExpDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaExpDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaExpDesde.Location = New System.Drawing.Point(106, 16)
        Me.BFechaExpDesde.Name = "BFechaExpDesde"
        Me.BFechaExpDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaExpDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaExpDesde.TabIndex = 11
        Me.BFechaExpDesde.Text = "..."
        Me.BFechaExpDesde.UseVisualStyleBackColor = False
        '
        'TFechaExpHasta
        '
        Me.TFechaExpHasta.AcceptsReturn = True
        Me.TFechaExpHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaExpHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaExpHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaExpHasta.Location = New System.Drawing.Point(36, 37)
        Me.TFechaExpHasta.MaxLength = 0
        Me.TFechaExpHasta.Name = "TFechaExpHasta"
        Me.TFechaExpHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaExpHasta.Size = New System.Drawing.Size(69, 20)
        Me.TFechaExpHasta.TabIndex = 10
        '
        'TFechaExpDesde
        '
        Me.TFechaExpDesde.AcceptsReturn = True
        Me.TFechaExpDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaExpDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaExpDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaExpDesde.Location = New System.Drawing.Point(36, 16)
        Me.TFechaExpDesde.MaxLength = 0
        Me.TFechaExpDesde.Name = "TFechaExpDesde"
        Me.TFechaExpDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaExpDesde.Size = New System.Drawing.Size(69, 20)
        Me.TFechaExpDesde.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(2, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Final"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(2, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Inicial"
        '
        'GrFechaEntrega
        '
        Me.GrFechaEntrega.Controls.Add(Me.BFechaHasta)
        Me.GrFechaEntrega.Controls.Add(Me.TFechaHasta)
        Me.GrFechaEntrega.Controls.Add(Me.TFechaDesde)
        Me.GrFechaEntrega.Controls.Add(Me.BFechaDesde)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_1)
        Me.GrFechaEntrega.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFechaEntrega.Location = New System.Drawing.Point(163, 5)
        Me.GrFechaEntrega.Name = "GrFechaEntrega"
        Me.GrFechaEntrega.Size = New System.Drawing.Size(152, 65)
        Me.GrFechaEntrega.TabIndex = 4
        Me.GrFechaEntrega.TabStop = False
        Me.GrFechaEntrega.Text = "Fecha de partida"
        '
        'BFechaHasta
        '
        Me.BFechaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaHasta.Location = New System.Drawing.Point(106, 41)
        Me.BFechaHasta.Name = "BFechaHasta"
        Me.BFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaHasta.TabIndex = 16
        Me.BFechaHasta.Text = "..."
        Me.BFechaHasta.UseVisualStyleBackColor = False
        '
        'TFechaHasta
        '
        Me.TFechaHasta.AcceptsReturn = True
        Me.TFechaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaHasta.Location = New System.Drawing.Point(36, 42)
        Me.TFechaHasta.MaxLength = 0
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaHasta.Size = New System.Drawing.Size(69, 20)
        Me.TFechaHasta.TabIndex = 18
        '
        'TFechaDesde
        '
        Me.TFechaDesde.AcceptsReturn = True
        Me.TFechaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaDesde.Location = New System.Drawing.Point(36, 21)
        Me.TFechaDesde.MaxLength = 0
        Me.TFechaDesde.Name = "TFechaDesde"
        Me.TFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaDesde.Size = New System.Drawing.Size(69, 20)
        Me.TFechaDesde.TabIndex = 19
        '
        'BFechaDesde
        '
        Me.BFechaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaDesde.Location = New System.Drawing.Point(106, 20)
        Me.BFechaDesde.Name = "BFechaDesde"
        Me.BFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaDesde.TabIndex = 17
        Me.BFechaDesde.Text = "..."
        Me.BFechaDesde.UseVisualStyleBackColor = False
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
        Me.LFecha_0.TabIndex = 21
        Me.LFecha_0.Text = "Inicial"
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(2, 46)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_1.TabIndex = 20
        Me.LFecha_1.Text = "Final"
        '
        'GrPrincipal
        '
        Me.GrPrincipal.Controls.Add(Me.TMatadero)
        Me.GrPrincipal.Controls.Add(Me.Label18)
        Me.GrPrincipal.Controls.Add(Me.TId)
        Me.GrPrincipal.Controls.Add(Me.LExpedientes)
        Me.GrPrincipal.Controls.Add(Me.TNumero)
        Me.GrPrincipal.Controls.Add(Me.TSerie)
        Me.GrPrincipal.Controls.Add(Me.TEjercicio)
        Me.GrPrincipal.Controls.Add(Me.TDelega)
        Me.GrPrincipal.Controls.Add(Me.TEmpresa)
        Me.GrPrincipal.Controls.Add(Me.Label5)
        Me.GrPrincipal.Controls.Add(Me.Label4)
        Me.GrPrincipal.Controls.Add(Me.Label2)
        Me.GrPrincipal.Controls.Add(Me.Label3)
        Me.GrPrincipal.Controls.Add(Me.Label1)
        Me.GrPrincipal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrPrincipal.Location = New System.Drawing.Point(6, 5)
        Me.GrPrincipal.Name = "GrPrincipal"
        Me.GrPrincipal.Size = New System.Drawing.Size(151, 197)
        Me.GrPrincipal.TabIndex = 3
        Me.GrPrincipal.TabStop = False
        Me.GrPrincipal.Text = "Documento"
        '
        'TMatadero
        '
        Me.TMatadero.AcceptsReturn = True
        Me.TMatadero.BackColor = System.Drawing.SystemColors.Window
        Me.TMatadero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMatadero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMatadero.Location = New System.Drawing.Point(73, 150)
        Me.TMatadero.MaxLength = 0
        Me.TMatadero.Name = "TMatadero"
        Me.TMatadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMatadero.Size = New System.Drawing.Size(72, 20)
        Me.TMatadero.TabIndex = 61
        Me.TMatadero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Matadero"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(73, 121)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(72, 20)
        Me.TId.TabIndex = 59
        Me.TId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LExpedientes
        '
        Me.LExpedientes.AutoSize = True
        Me.LExpedientes.BackColor = System.Drawing.Color.Transparent
        Me.LExpedientes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpedientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExpedientes.Location = New System.Drawing.Point(6, 124)
        Me.LExpedientes.Name = "LExpedientes"
        Me.LExpedientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExpedientes.Size = New System.Drawing.Size(51, 13)
        Me.LExpedientes.TabIndex = 60
        Me.LExpedientes.Text = "Id partida"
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
        Me.TNumero.Size = New System.Drawing.Size(72, 20)
        Me.TNumero.TabIndex = 54
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(73, 79)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(72, 20)
        Me.TSerie.TabIndex = 53
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(73, 58)
        Me.TEjercicio.MaxLength = 4
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(72, 20)
        Me.TEjercicio.TabIndex = 52
        '
        'TDelega
        '
        Me.TDelega.AcceptsReturn = True
        Me.TDelega.BackColor = System.Drawing.SystemColors.Window
        Me.TDelega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelega.Location = New System.Drawing.Point(73, 37)
        Me.TDelega.MaxLength = 3
        Me.TDelega.Name = "TDelega"
        Me.TDelega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelega.Size = New System.Drawing.Size(72, 20)
        Me.TDelega.TabIndex = 50
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(73, 16)
        Me.TEmpresa.MaxLength = 4
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(72, 20)
        Me.TEmpresa.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Empresa"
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
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Número"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Serie"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Ejercicio"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Delegación"
        '
        'PanelInferior
        '
        Me.PanelInferior.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInferior.Controls.Add(Me.CoLista)
        Me.PanelInferior.Controls.Add(Me.Label24)
        Me.PanelInferior.Controls.Add(Me.LListado)
        Me.PanelInferior.Controls.Add(Me.LNRegistros)
        Me.PanelInferior.Controls.Add(Me.LInfo)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 497)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(897, 28)
        Me.PanelInferior.TabIndex = 57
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
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(92, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 16)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "registros"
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
        Me.LInfo.Location = New System.Drawing.Point(648, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(246, 20)
        Me.LInfo.TabIndex = 8
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(3, 288)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(891, 207)
        Me.GridControl1.TabIndex = 58
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.[ReadOnly] = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'GenerarExcelMenuItem
        '
        Me.GenerarExcelMenuItem.Name = "GenerarExcelMenuItem"
        Me.GenerarExcelMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.GenerarExcelMenuItem.Text = "Generar Excel"
        '
        'FMatVPartidas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(897, 525)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "FMatVPartidas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Partidas de matanza"
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabFiltros.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GrProveedor.ResumeLayout(False)
        Me.GrProveedor.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrSituacion.ResumeLayout(False)
        Me.GrSituacion.PerformLayout()
        Me.GrFechaCierre.ResumeLayout(False)
        Me.GrFechaCierre.PerformLayout()
        Me.GrExp.ResumeLayout(False)
        Me.GrExp.PerformLayout()
        Me.GrFechaEntrega.ResumeLayout(False)
        Me.GrFechaEntrega.PerformLayout()
        Me.GrPrincipal.ResumeLayout(False)
        Me.GrPrincipal.PerformLayout()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
