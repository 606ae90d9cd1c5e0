Namespace StrTrazabilidad
Partial Class FMatVRomaneo
    Inherits System.Windows.Forms.Form

#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatVRomaneo))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListaActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContadoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesACStrInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinirListadosPantallaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarPesoBrutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerTrazabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrazabilidadExpedicionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcarBajaAntemortemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualAnalizarPrecioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComprobarPesosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncrementarPrecioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionResultadoAnalisisMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionHigadoNoApto = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionObsHigados = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionCambiarPrecinto1MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionCambiarPrecinto2MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionCambiarPrecinto3MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionDesplazarPrecintosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ValorDeCampoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcarComoAPTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcarComoNOAPTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CalculoPreciosVentaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.AplicarArticuloCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AplicarPrecioCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularClasificaciónDelÚltimoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.TablaEvdebexPreciosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.EdicionDeRegistrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdicionPreciosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosLosCamposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinicionPreciosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EditarPrecios = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ConfirmarCambios = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.BarraProgreso = New System.Windows.Forms.ToolStripProgressBar()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabFiltros = New System.Windows.Forms.TabPage()
        Me.GrElementos = New System.Windows.Forms.GroupBox()
        Me.TIdElem = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GrProveedor = New System.Windows.Forms.GroupBox()
        Me.CoFiltroTerceros = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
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
        Me.GrSituacion = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CoAnulacion = New System.Windows.Forms.ComboBox()
        Me.CoExportado = New System.Windows.Forms.ComboBox()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LRecibido = New System.Windows.Forms.Label()
        Me.GrFechaNacimiento = New System.Windows.Forms.GroupBox()
        Me.LGanadero = New System.Windows.Forms.Label()
        Me.TGanadero = New System.Windows.Forms.TextBox()
        Me.BGanadero = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TNumeroPelo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TMarcaPelo = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BPaisCrianza = New System.Windows.Forms.Button()
        Me.TPaisCrianza = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.BPaisOrigen = New System.Windows.Forms.Button()
        Me.TPaisOrigen = New System.Windows.Forms.TextBox()
        Me.TCrotal2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BFechaNacHasta = New System.Windows.Forms.Button()
        Me.TCrotal = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BFechaNacDesde = New System.Windows.Forms.Button()
        Me.TFechaNacHasta = New System.Windows.Forms.TextBox()
        Me.TRaza = New System.Windows.Forms.TextBox()
        Me.BRaza = New System.Windows.Forms.Button()
        Me.TFechaNacDesde = New System.Windows.Forms.TextBox()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.TSexo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BSexo = New System.Windows.Forms.Button()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrFechaMatanza = New System.Windows.Forms.GroupBox()
        Me.TClasificacionInternaTeorica = New System.Windows.Forms.TextBox()
        Me.BFechaHasta = New System.Windows.Forms.Button()
        Me.TClasificacionInterna = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TFechaHasta = New System.Windows.Forms.TextBox()
        Me.TClasificacion = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TOrdenMatanza = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TFechaDesde = New System.Windows.Forms.TextBox()
        Me.BFechaDesde = New System.Windows.Forms.Button()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.GrPrincipal = New System.Windows.Forms.GroupBox()
        Me.TMatadero = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BPartidaHasta = New System.Windows.Forms.Button()
        Me.TPartidaHasta = New System.Windows.Forms.TextBox()
        Me.TPartidaDesde = New System.Windows.Forms.TextBox()
        Me.BPartidaDesde = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CoTipoPartida = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LExpedientes = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.TDelega = New System.Windows.Forms.TextBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabChecks = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TPrecinto1 = New System.Windows.Forms.TextBox()
        Me.TPrecinto3 = New System.Windows.Forms.TextBox()
        Me.LPrecinto3 = New System.Windows.Forms.Label()
        Me.TResultadoAnalisis = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TPrecinto2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GrChecks = New System.Windows.Forms.GroupBox()
        Me.CoCheck10 = New System.Windows.Forms.ComboBox()
        Me.LCheck10 = New System.Windows.Forms.Label()
        Me.CoCheck9 = New System.Windows.Forms.ComboBox()
        Me.LCheck9 = New System.Windows.Forms.Label()
        Me.CoCheck8 = New System.Windows.Forms.ComboBox()
        Me.LCheck8 = New System.Windows.Forms.Label()
        Me.CoCheck7 = New System.Windows.Forms.ComboBox()
        Me.LCheck7 = New System.Windows.Forms.Label()
        Me.CoCheck6 = New System.Windows.Forms.ComboBox()
        Me.LCheck6 = New System.Windows.Forms.Label()
        Me.CoCheck5 = New System.Windows.Forms.ComboBox()
        Me.LCheck5 = New System.Windows.Forms.Label()
        Me.CoCheck4 = New System.Windows.Forms.ComboBox()
        Me.LCheck4 = New System.Windows.Forms.Label()
        Me.CoCheck3 = New System.Windows.Forms.ComboBox()
        Me.LCheck3 = New System.Windows.Forms.Label()
        Me.CoCheck2 = New System.Windows.Forms.ComboBox()
        Me.LCheck2 = New System.Windows.Forms.Label()
        Me.CoCheck1 = New System.Windows.Forms.ComboBox()
        Me.LCheck1 = New System.Windows.Forms.Label()
        Me.LInfoProceso = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MaestroDeLíneasDePartidasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabFiltros.SuspendLayout()
        Me.GrElementos.SuspendLayout()
        Me.GrProveedor.SuspendLayout()
        Me.GrSituacion.SuspendLayout()
        Me.GrFechaNacimiento.SuspendLayout()
        Me.GrFechaMatanza.SuspendLayout()
        Me.GrPrincipal.SuspendLayout()
        Me.TabChecks.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrChecks.SuspendLayout()
        Me.PanelInferior.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.InformesMenuItem, Me.ActualToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.OpcionesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1082, 24)
        Me.MenuStrip1.TabIndex = 50
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaMenuItem, Me.CopiarListaMenuItem, Me.ImprimirListaActualMenuItem, Me.ToolStripSeparator1, Me.ContadoresMenuItem, Me.ToolStripSeparator6, Me.CerrarMenuItem})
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
        Me.InformesACStrInformesToolStripMenuItem.Text = "Informes      (RM StrInformes)"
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
        Me.ActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarMenuItem, Me.ToolStripSeparator21, Me.ImprimirMenuItem, Me.ToolStripSeparator11, Me.AnularToolStripMenuItem, Me.BorrarToolStripMenuItem, Me.ToolStripSeparator7, Me.ModificarPesoBrutoToolStripMenuItem, Me.ToolStripSeparator12, Me.VerTrazabilidadToolStripMenuItem, Me.TrazabilidadExpedicionesMenuItem, Me.ToolStripSeparator19, Me.MarcarBajaAntemortemToolStripMenuItem, Me.ToolStripSeparator28, Me.ActualAnalizarPrecioMenuItem})
        Me.ActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ActualToolStripMenuItem.Name = "ActualToolStripMenuItem"
        Me.ActualToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ActualToolStripMenuItem.Text = "Actual"
        '
        'EditarMenuItem
        '
        Me.EditarMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarMenuItem.Name = "EditarMenuItem"
        Me.EditarMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.EditarMenuItem.Text = "Editar"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(231, 6)
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(231, 6)
        '
        'AnularToolStripMenuItem
        '
        Me.AnularToolStripMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.AnularToolStripMenuItem.Name = "AnularToolStripMenuItem"
        Me.AnularToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.AnularToolStripMenuItem.Text = "Anular"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(231, 6)
        '
        'ModificarPesoBrutoToolStripMenuItem
        '
        Me.ModificarPesoBrutoToolStripMenuItem.Name = "ModificarPesoBrutoToolStripMenuItem"
        Me.ModificarPesoBrutoToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ModificarPesoBrutoToolStripMenuItem.Text = "Modificar peso bruto"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(231, 6)
        '
        'VerTrazabilidadToolStripMenuItem
        '
        Me.VerTrazabilidadToolStripMenuItem.Name = "VerTrazabilidadToolStripMenuItem"
        Me.VerTrazabilidadToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.VerTrazabilidadToolStripMenuItem.Text = "Trazabilidad: Todas las pesadas"
        '
        'TrazabilidadExpedicionesMenuItem
        '
        Me.TrazabilidadExpedicionesMenuItem.Name = "TrazabilidadExpedicionesMenuItem"
        Me.TrazabilidadExpedicionesMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.TrazabilidadExpedicionesMenuItem.Text = "Trazabilidad: Expediciones"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(231, 6)
        '
        'MarcarBajaAntemortemToolStripMenuItem
        '
        Me.MarcarBajaAntemortemToolStripMenuItem.Name = "MarcarBajaAntemortemToolStripMenuItem"
        Me.MarcarBajaAntemortemToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.MarcarBajaAntemortemToolStripMenuItem.Text = "Marcar baja antemortem"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(231, 6)
        '
        'ActualAnalizarPrecioMenuItem
        '
        Me.ActualAnalizarPrecioMenuItem.Name = "ActualAnalizarPrecioMenuItem"
        Me.ActualAnalizarPrecioMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ActualAnalizarPrecioMenuItem.Text = "Analizar precio"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionImprimirMenuItem, Me.ToolStripSeparator18, Me.AnularSeleccionMenuItem, Me.BorrarSeleccionMenuItem, Me.ToolStripSeparator22, Me.ExportarSeleccionMenuItem, Me.ToolStripSeparator10, Me.ComprobarPesosToolStripMenuItem, Me.ToolStripSeparator14, Me.CambiarToolStripMenuItem, Me.ToolStripSeparator17, Me.MarcarComoAPTAToolStripMenuItem, Me.MarcarComoNOAPTAToolStripMenuItem, Me.ToolStripSeparator4, Me.CalculoPreciosVentaMenuItem, Me.ToolStripSeparator20, Me.AplicarArticuloCompraMenuItem, Me.AplicarPrecioCompraMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SelecciónToolStripMenuItem.Text = "Selección"
        '
        'SeleccionImprimirMenuItem
        '
        Me.SeleccionImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.SeleccionImprimirMenuItem.Name = "SeleccionImprimirMenuItem"
        Me.SeleccionImprimirMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SeleccionImprimirMenuItem.Text = "Imprimir"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(216, 6)
        '
        'AnularSeleccionMenuItem
        '
        Me.AnularSeleccionMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.AnularSeleccionMenuItem.Name = "AnularSeleccionMenuItem"
        Me.AnularSeleccionMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.AnularSeleccionMenuItem.Text = "Anular"
        '
        'BorrarSeleccionMenuItem
        '
        Me.BorrarSeleccionMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarSeleccionMenuItem.Name = "BorrarSeleccionMenuItem"
        Me.BorrarSeleccionMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.BorrarSeleccionMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(216, 6)
        '
        'ExportarSeleccionMenuItem
        '
        Me.ExportarSeleccionMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.ExportarSeleccionMenuItem.Name = "ExportarSeleccionMenuItem"
        Me.ExportarSeleccionMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ExportarSeleccionMenuItem.Text = "Exportar"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(216, 6)
        '
        'ComprobarPesosToolStripMenuItem
        '
        Me.ComprobarPesosToolStripMenuItem.Name = "ComprobarPesosToolStripMenuItem"
        Me.ComprobarPesosToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ComprobarPesosToolStripMenuItem.Text = "Comprobar pesos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(216, 6)
        '
        'CambiarToolStripMenuItem
        '
        Me.CambiarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncrementarPrecioToolStripMenuItem, Me.ToolStripSeparator27, Me.SeleccionResultadoAnalisisMenuItem, Me.SeleccionHigadoNoApto, Me.SeleccionObsHigados, Me.ToolStripSeparator23, Me.SeleccionCambiarPrecinto1MenuItem, Me.SeleccionCambiarPrecinto2MenuItem, Me.SeleccionCambiarPrecinto3MenuItem, Me.SeleccionDesplazarPrecintosMenuItem, Me.ToolStripSeparator15, Me.ValorDeCampoToolStripMenuItem})
        Me.CambiarToolStripMenuItem.Name = "CambiarToolStripMenuItem"
        Me.CambiarToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.CambiarToolStripMenuItem.Text = "Cambiar"
        '
        'IncrementarPrecioToolStripMenuItem
        '
        Me.IncrementarPrecioToolStripMenuItem.Name = "IncrementarPrecioToolStripMenuItem"
        Me.IncrementarPrecioToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.IncrementarPrecioToolStripMenuItem.Text = "Incrementar precio"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(312, 6)
        '
        'SeleccionResultadoAnalisisMenuItem
        '
        Me.SeleccionResultadoAnalisisMenuItem.Name = "SeleccionResultadoAnalisisMenuItem"
        Me.SeleccionResultadoAnalisisMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.SeleccionResultadoAnalisisMenuItem.Text = "Resultado análisis"
        '
        'SeleccionHigadoNoApto
        '
        Me.SeleccionHigadoNoApto.Name = "SeleccionHigadoNoApto"
        Me.SeleccionHigadoNoApto.Size = New System.Drawing.Size(315, 22)
        Me.SeleccionHigadoNoApto.Text = "Marcar hígado no apto"
        '
        'SeleccionObsHigados
        '
        Me.SeleccionObsHigados.Name = "SeleccionObsHigados"
        Me.SeleccionObsHigados.Size = New System.Drawing.Size(315, 22)
        Me.SeleccionObsHigados.Text = "Observaciones hígados"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(312, 6)
        '
        'SeleccionCambiarPrecinto1MenuItem
        '
        Me.SeleccionCambiarPrecinto1MenuItem.Name = "SeleccionCambiarPrecinto1MenuItem"
        Me.SeleccionCambiarPrecinto1MenuItem.Size = New System.Drawing.Size(315, 22)
        Me.SeleccionCambiarPrecinto1MenuItem.Text = "Precinto 1"
        '
        'SeleccionCambiarPrecinto2MenuItem
        '
        Me.SeleccionCambiarPrecinto2MenuItem.Name = "SeleccionCambiarPrecinto2MenuItem"
        Me.SeleccionCambiarPrecinto2MenuItem.Size = New System.Drawing.Size(315, 22)
        Me.SeleccionCambiarPrecinto2MenuItem.Text = "Precinto 2"
        '
        'SeleccionCambiarPrecinto3MenuItem
        '
        Me.SeleccionCambiarPrecinto3MenuItem.Name = "SeleccionCambiarPrecinto3MenuItem"
        Me.SeleccionCambiarPrecinto3MenuItem.Size = New System.Drawing.Size(315, 22)
        Me.SeleccionCambiarPrecinto3MenuItem.Text = "Precinto 3"
        '
        'SeleccionDesplazarPrecintosMenuItem
        '
        Me.SeleccionDesplazarPrecintosMenuItem.Name = "SeleccionDesplazarPrecintosMenuItem"
        Me.SeleccionDesplazarPrecintosMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.SeleccionDesplazarPrecintosMenuItem.Text = "Desplazar precintos, dejando libre la selección"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(312, 6)
        '
        'ValorDeCampoToolStripMenuItem
        '
        Me.ValorDeCampoToolStripMenuItem.Name = "ValorDeCampoToolStripMenuItem"
        Me.ValorDeCampoToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.ValorDeCampoToolStripMenuItem.Text = "Valor de campo"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(216, 6)
        '
        'MarcarComoAPTAToolStripMenuItem
        '
        Me.MarcarComoAPTAToolStripMenuItem.Name = "MarcarComoAPTAToolStripMenuItem"
        Me.MarcarComoAPTAToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.MarcarComoAPTAToolStripMenuItem.Text = "Marcar como APTA"
        '
        'MarcarComoNOAPTAToolStripMenuItem
        '
        Me.MarcarComoNOAPTAToolStripMenuItem.Name = "MarcarComoNOAPTAToolStripMenuItem"
        Me.MarcarComoNOAPTAToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.MarcarComoNOAPTAToolStripMenuItem.Text = "Marcar como NO APTA"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(216, 6)
        '
        'CalculoPreciosVentaMenuItem
        '
        Me.CalculoPreciosVentaMenuItem.Name = "CalculoPreciosVentaMenuItem"
        Me.CalculoPreciosVentaMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.CalculoPreciosVentaMenuItem.Text = "Cálculo de precios de venta"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(216, 6)
        '
        'AplicarArticuloCompraMenuItem
        '
        Me.AplicarArticuloCompraMenuItem.Name = "AplicarArticuloCompraMenuItem"
        Me.AplicarArticuloCompraMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.AplicarArticuloCompraMenuItem.Text = "Aplicar artículo compra"
        '
        'AplicarPrecioCompraMenuItem
        '
        Me.AplicarPrecioCompraMenuItem.Name = "AplicarPrecioCompraMenuItem"
        Me.AplicarPrecioCompraMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.AplicarPrecioCompraMenuItem.Text = "Aplicar precio de compra"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem, Me.ToolStripSeparator13, Me.AnularClasificaciónDelÚltimoToolStripMenuItem, Me.ToolStripSeparator16, Me.TablaEvdebexPreciosMenuItem, Me.ToolStripSeparator25, Me.EdicionDeRegistrosMenuItem, Me.ToolStripSeparator26, Me.DefinicionPreciosMenuItem, Me.ToolStripSeparator29, Me.MaestroDeLíneasDePartidasMenuItem})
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
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(360, 6)
        '
        'AnularClasificaciónDelÚltimoToolStripMenuItem
        '
        Me.AnularClasificaciónDelÚltimoToolStripMenuItem.Name = "AnularClasificaciónDelÚltimoToolStripMenuItem"
        Me.AnularClasificaciónDelÚltimoToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.AnularClasificaciónDelÚltimoToolStripMenuItem.Text = "Anular clasificación del último animal"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(360, 6)
        '
        'TablaEvdebexPreciosMenuItem
        '
        Me.TablaEvdebexPreciosMenuItem.Name = "TablaEvdebexPreciosMenuItem"
        Me.TablaEvdebexPreciosMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.TablaEvdebexPreciosMenuItem.Text = "Tabla de definición de precios"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(360, 6)
        '
        'EdicionDeRegistrosMenuItem
        '
        Me.EdicionDeRegistrosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EdicionPreciosMenuItem, Me.TodosLosCamposToolStripMenuItem})
        Me.EdicionDeRegistrosMenuItem.Name = "EdicionDeRegistrosMenuItem"
        Me.EdicionDeRegistrosMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.EdicionDeRegistrosMenuItem.Text = "Edición de registros"
        '
        'EdicionPreciosMenuItem
        '
        Me.EdicionPreciosMenuItem.Name = "EdicionPreciosMenuItem"
        Me.EdicionPreciosMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.EdicionPreciosMenuItem.Text = "Clasificación y precios"
        '
        'TodosLosCamposToolStripMenuItem
        '
        Me.TodosLosCamposToolStripMenuItem.Name = "TodosLosCamposToolStripMenuItem"
        Me.TodosLosCamposToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TodosLosCamposToolStripMenuItem.Text = "Todos los campos"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(360, 6)
        '
        'DefinicionPreciosMenuItem
        '
        Me.DefinicionPreciosMenuItem.Name = "DefinicionPreciosMenuItem"
        Me.DefinicionPreciosMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.DefinicionPreciosMenuItem.Text = "Definición de precios de sacrificio"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator5, Me.TSB_Editar, Me.ToolStripSeparator3, Me.TSB_EditarPrecios, Me.TSB_ConfirmarCambios, Me.ToolStripSeparator24, Me.TSB_Cerrar, Me.BarraProgreso})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(1082, 25)
        Me.TS1.TabIndex = 51
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripLabel1.Text = "Romaneo"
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
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EditarPrecios
        '
        Me.TSB_EditarPrecios.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_EditarPrecios.Image = CType(resources.GetObject("TSB_EditarPrecios.Image"), System.Drawing.Image)
        Me.TSB_EditarPrecios.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EditarPrecios.Name = "TSB_EditarPrecios"
        Me.TSB_EditarPrecios.Size = New System.Drawing.Size(82, 22)
        Me.TSB_EditarPrecios.Text = "Editar precios"
        '
        'TSB_ConfirmarCambios
        '
        Me.TSB_ConfirmarCambios.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_ConfirmarCambios.Image = CType(resources.GetObject("TSB_ConfirmarCambios.Image"), System.Drawing.Image)
        Me.TSB_ConfirmarCambios.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ConfirmarCambios.Name = "TSB_ConfirmarCambios"
        Me.TSB_ConfirmarCambios.Size = New System.Drawing.Size(113, 22)
        Me.TSB_ConfirmarCambios.Text = "Confirmar cambios"
        Me.TSB_ConfirmarCambios.Visible = False
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(104, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'BarraProgreso
        '
        Me.BarraProgreso.Name = "BarraProgreso"
        Me.BarraProgreso.Size = New System.Drawing.Size(300, 22)
        Me.BarraProgreso.Visible = False
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabFiltros)
        Me.TabC.Controls.Add(Me.TabChecks)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabC.Location = New System.Drawing.Point(0, 49)
        Me.TabC.Multiline = True
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(1082, 247)
        Me.TabC.TabIndex = 55
        '
        'TabFiltros
        '
        Me.TabFiltros.Controls.Add(Me.GrElementos)
        Me.TabFiltros.Controls.Add(Me.GrProveedor)
        Me.TabFiltros.Controls.Add(Me.GrSituacion)
        Me.TabFiltros.Controls.Add(Me.GrFechaNacimiento)
        Me.TabFiltros.Controls.Add(Me.GrFechaMatanza)
        Me.TabFiltros.Controls.Add(Me.GrPrincipal)
        Me.TabFiltros.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiltros.Size = New System.Drawing.Size(1074, 221)
        Me.TabFiltros.TabIndex = 0
        Me.TabFiltros.Text = "Filtros"
        Me.TabFiltros.UseVisualStyleBackColor = True
        '
        'GrElementos
        '
        Me.GrElementos.Controls.Add(Me.TIdElem)
        Me.GrElementos.Controls.Add(Me.Label14)
        Me.GrElementos.Controls.Add(Me.BArticulo)
        Me.GrElementos.Controls.Add(Me.TArticulo)
        Me.GrElementos.Controls.Add(Me.Label10)
        Me.GrElementos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrElementos.Location = New System.Drawing.Point(163, 135)
        Me.GrElementos.Name = "GrElementos"
        Me.GrElementos.Size = New System.Drawing.Size(152, 80)
        Me.GrElementos.TabIndex = 7
        Me.GrElementos.TabStop = False
        Me.GrElementos.Text = "Elementos"
        '
        'TIdElem
        '
        Me.TIdElem.AcceptsReturn = True
        Me.TIdElem.BackColor = System.Drawing.SystemColors.Window
        Me.TIdElem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIdElem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIdElem.Location = New System.Drawing.Point(43, 35)
        Me.TIdElem.MaxLength = 0
        Me.TIdElem.Name = "TIdElem"
        Me.TIdElem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIdElem.Size = New System.Drawing.Size(103, 20)
        Me.TIdElem.TabIndex = 97
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(0, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(44, 13)
        Me.Label14.TabIndex = 96
        Me.Label14.Text = "Id elem."
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(113, 13)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 85
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TArticulo
        '
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(43, 14)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(69, 20)
        Me.TArticulo.TabIndex = 84
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(2, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "Articulo"
        '
        'GrProveedor
        '
        Me.GrProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrProveedor.Controls.Add(Me.CoFiltroTerceros)
        Me.GrProveedor.Controls.Add(Me.Label26)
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
        Me.GrProveedor.Location = New System.Drawing.Point(519, 3)
        Me.GrProveedor.Name = "GrProveedor"
        Me.GrProveedor.Size = New System.Drawing.Size(547, 107)
        Me.GrProveedor.TabIndex = 1
        Me.GrProveedor.TabStop = False
        Me.GrProveedor.Text = "Proveedor"
        '
        'CoFiltroTerceros
        '
        Me.CoFiltroTerceros.BackColor = System.Drawing.SystemColors.Window
        Me.CoFiltroTerceros.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiltroTerceros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFiltroTerceros.DropDownWidth = 300
        Me.CoFiltroTerceros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiltroTerceros.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiltroTerceros.Location = New System.Drawing.Point(69, 83)
        Me.CoFiltroTerceros.Name = "CoFiltroTerceros"
        Me.CoFiltroTerceros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiltroTerceros.Size = New System.Drawing.Size(262, 21)
        Me.CoFiltroTerceros.TabIndex = 147
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(1, 86)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(70, 13)
        Me.Label26.TabIndex = 146
        Me.Label26.Text = "Filtros tercero"
        Me.ToolTip1.SetToolTip(Me.Label26, "Otros filtros del tercero")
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
        Me.LCentro.Size = New System.Drawing.Size(368, 21)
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
        Me.LTercero.Size = New System.Drawing.Size(368, 21)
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
        Me.LTipo.Size = New System.Drawing.Size(368, 21)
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
        Me.l_l_7.Size = New System.Drawing.Size(56, 13)
        Me.l_l_7.TabIndex = 4
        Me.l_l_7.Text = "Proveedor"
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
        'GrSituacion
        '
        Me.GrSituacion.Controls.Add(Me.Label8)
        Me.GrSituacion.Controls.Add(Me.CoAnulacion)
        Me.GrSituacion.Controls.Add(Me.CoExportado)
        Me.GrSituacion.Controls.Add(Me.CoEstado)
        Me.GrSituacion.Controls.Add(Me.Label7)
        Me.GrSituacion.Controls.Add(Me.LRecibido)
        Me.GrSituacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrSituacion.Location = New System.Drawing.Point(321, 3)
        Me.GrSituacion.Name = "GrSituacion"
        Me.GrSituacion.Size = New System.Drawing.Size(194, 107)
        Me.GrSituacion.TabIndex = 6
        Me.GrSituacion.TabStop = False
        Me.GrSituacion.Text = "Situación de la partida"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 66)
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
        Me.CoAnulacion.Location = New System.Drawing.Point(74, 62)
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
        Me.CoExportado.Location = New System.Drawing.Point(74, 40)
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
        Me.CoEstado.Location = New System.Drawing.Point(74, 18)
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
        Me.Label7.Location = New System.Drawing.Point(5, 44)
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
        Me.LRecibido.Location = New System.Drawing.Point(5, 21)
        Me.LRecibido.Name = "LRecibido"
        Me.LRecibido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRecibido.Size = New System.Drawing.Size(40, 13)
        Me.LRecibido.TabIndex = 75
        Me.LRecibido.Text = "Estado"
        '
        'GrFechaNacimiento
        '
        Me.GrFechaNacimiento.Controls.Add(Me.LGanadero)
        Me.GrFechaNacimiento.Controls.Add(Me.TGanadero)
        Me.GrFechaNacimiento.Controls.Add(Me.BGanadero)
        Me.GrFechaNacimiento.Controls.Add(Me.Label27)
        Me.GrFechaNacimiento.Controls.Add(Me.TNumeroPelo)
        Me.GrFechaNacimiento.Controls.Add(Me.Label23)
        Me.GrFechaNacimiento.Controls.Add(Me.TMarcaPelo)
        Me.GrFechaNacimiento.Controls.Add(Me.Label22)
        Me.GrFechaNacimiento.Controls.Add(Me.BPaisCrianza)
        Me.GrFechaNacimiento.Controls.Add(Me.TPaisCrianza)
        Me.GrFechaNacimiento.Controls.Add(Me.Label16)
        Me.GrFechaNacimiento.Controls.Add(Me.BPaisOrigen)
        Me.GrFechaNacimiento.Controls.Add(Me.TPaisOrigen)
        Me.GrFechaNacimiento.Controls.Add(Me.TCrotal2)
        Me.GrFechaNacimiento.Controls.Add(Me.Label12)
        Me.GrFechaNacimiento.Controls.Add(Me.Label15)
        Me.GrFechaNacimiento.Controls.Add(Me.BFechaNacHasta)
        Me.GrFechaNacimiento.Controls.Add(Me.TCrotal)
        Me.GrFechaNacimiento.Controls.Add(Me.Label11)
        Me.GrFechaNacimiento.Controls.Add(Me.BFechaNacDesde)
        Me.GrFechaNacimiento.Controls.Add(Me.TFechaNacHasta)
        Me.GrFechaNacimiento.Controls.Add(Me.TRaza)
        Me.GrFechaNacimiento.Controls.Add(Me.BRaza)
        Me.GrFechaNacimiento.Controls.Add(Me.TFechaNacDesde)
        Me.GrFechaNacimiento.Controls.Add(Me.LFecha_2)
        Me.GrFechaNacimiento.Controls.Add(Me.TSexo)
        Me.GrFechaNacimiento.Controls.Add(Me.Label6)
        Me.GrFechaNacimiento.Controls.Add(Me.BSexo)
        Me.GrFechaNacimiento.Controls.Add(Me.LFecha_3)
        Me.GrFechaNacimiento.Controls.Add(Me.Label9)
        Me.GrFechaNacimiento.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFechaNacimiento.Location = New System.Drawing.Point(323, 110)
        Me.GrFechaNacimiento.Name = "GrFechaNacimiento"
        Me.GrFechaNacimiento.Size = New System.Drawing.Size(537, 105)
        Me.GrFechaNacimiento.TabIndex = 5
        Me.GrFechaNacimiento.TabStop = False
        Me.GrFechaNacimiento.Text = "Fechas de nacimiento y datos de origen y crianza"
        '
        'LGanadero
        '
        Me.LGanadero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LGanadero.BackColor = System.Drawing.Color.Transparent
        Me.LGanadero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGanadero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGanadero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LGanadero.Location = New System.Drawing.Point(326, 81)
        Me.LGanadero.Name = "LGanadero"
        Me.LGanadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGanadero.Size = New System.Drawing.Size(196, 21)
        Me.LGanadero.TabIndex = 99
        '
        'TGanadero
        '
        Me.TGanadero.AcceptsReturn = True
        Me.TGanadero.BackColor = System.Drawing.SystemColors.Window
        Me.TGanadero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGanadero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGanadero.Location = New System.Drawing.Point(215, 81)
        Me.TGanadero.MaxLength = 0
        Me.TGanadero.Name = "TGanadero"
        Me.TGanadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGanadero.Size = New System.Drawing.Size(77, 20)
        Me.TGanadero.TabIndex = 97
        '
        'BGanadero
        '
        Me.BGanadero.BackColor = System.Drawing.SystemColors.Control
        Me.BGanadero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGanadero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGanadero.Location = New System.Drawing.Point(292, 81)
        Me.BGanadero.Name = "BGanadero"
        Me.BGanadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGanadero.Size = New System.Drawing.Size(33, 21)
        Me.BGanadero.TabIndex = 98
        Me.BGanadero.Text = "..."
        Me.BGanadero.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(158, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(54, 13)
        Me.Label27.TabIndex = 96
        Me.Label27.Text = "Ganadero"
        Me.ToolTip1.SetToolTip(Me.Label27, "Ganadero crianza (última explotación)")
        '
        'TNumeroPelo
        '
        Me.TNumeroPelo.AcceptsReturn = True
        Me.TNumeroPelo.BackColor = System.Drawing.SystemColors.Window
        Me.TNumeroPelo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumeroPelo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumeroPelo.Location = New System.Drawing.Point(387, 57)
        Me.TNumeroPelo.MaxLength = 0
        Me.TNumeroPelo.Name = "TNumeroPelo"
        Me.TNumeroPelo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumeroPelo.Size = New System.Drawing.Size(98, 20)
        Me.TNumeroPelo.TabIndex = 95
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(339, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 94
        Me.Label23.Text = "Nº pelo"
        '
        'TMarcaPelo
        '
        Me.TMarcaPelo.AcceptsReturn = True
        Me.TMarcaPelo.BackColor = System.Drawing.SystemColors.Window
        Me.TMarcaPelo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMarcaPelo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMarcaPelo.Location = New System.Drawing.Point(215, 60)
        Me.TMarcaPelo.MaxLength = 0
        Me.TMarcaPelo.Name = "TMarcaPelo"
        Me.TMarcaPelo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMarcaPelo.Size = New System.Drawing.Size(77, 20)
        Me.TMarcaPelo.TabIndex = 13
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(157, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(60, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Marca pelo"
        '
        'BPaisCrianza
        '
        Me.BPaisCrianza.BackColor = System.Drawing.SystemColors.Control
        Me.BPaisCrianza.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPaisCrianza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPaisCrianza.Location = New System.Drawing.Point(113, 81)
        Me.BPaisCrianza.Name = "BPaisCrianza"
        Me.BPaisCrianza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPaisCrianza.Size = New System.Drawing.Size(33, 21)
        Me.BPaisCrianza.TabIndex = 19
        Me.BPaisCrianza.Text = "..."
        Me.BPaisCrianza.UseVisualStyleBackColor = False
        '
        'TPaisCrianza
        '
        Me.TPaisCrianza.AcceptsReturn = True
        Me.TPaisCrianza.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisCrianza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisCrianza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisCrianza.Location = New System.Drawing.Point(43, 81)
        Me.TPaisCrianza.MaxLength = 0
        Me.TPaisCrianza.Name = "TPaisCrianza"
        Me.TPaisCrianza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisCrianza.Size = New System.Drawing.Size(69, 20)
        Me.TPaisCrianza.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(2, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Crianza"
        '
        'BPaisOrigen
        '
        Me.BPaisOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.BPaisOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPaisOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPaisOrigen.Location = New System.Drawing.Point(113, 60)
        Me.BPaisOrigen.Name = "BPaisOrigen"
        Me.BPaisOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPaisOrigen.Size = New System.Drawing.Size(33, 21)
        Me.BPaisOrigen.TabIndex = 16
        Me.BPaisOrigen.Text = "..."
        Me.BPaisOrigen.UseVisualStyleBackColor = False
        '
        'TPaisOrigen
        '
        Me.TPaisOrigen.AcceptsReturn = True
        Me.TPaisOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisOrigen.Location = New System.Drawing.Point(43, 60)
        Me.TPaisOrigen.MaxLength = 0
        Me.TPaisOrigen.Name = "TPaisOrigen"
        Me.TPaisOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisOrigen.Size = New System.Drawing.Size(69, 20)
        Me.TPaisOrigen.TabIndex = 15
        '
        'TCrotal2
        '
        Me.TCrotal2.AcceptsReturn = True
        Me.TCrotal2.BackColor = System.Drawing.SystemColors.Window
        Me.TCrotal2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCrotal2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCrotal2.Location = New System.Drawing.Point(387, 36)
        Me.TCrotal2.MaxLength = 0
        Me.TCrotal2.Name = "TCrotal2"
        Me.TCrotal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCrotal2.Size = New System.Drawing.Size(98, 20)
        Me.TCrotal2.TabIndex = 93
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(344, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "Crotal2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(2, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Origen"
        '
        'BFechaNacHasta
        '
        Me.BFechaNacHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaNacHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaNacHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaNacHasta.Location = New System.Drawing.Point(113, 39)
        Me.BFechaNacHasta.Name = "BFechaNacHasta"
        Me.BFechaNacHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaNacHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaNacHasta.TabIndex = 12
        Me.BFechaNacHasta.Text = "..."
        Me.BFechaNacHasta.UseVisualStyleBackColor = False
        '
        'TCrotal
        '
        Me.TCrotal.AcceptsReturn = True
        Me.TCrotal.BackColor = System.Drawing.SystemColors.Window
        Me.TCrotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCrotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCrotal.Location = New System.Drawing.Point(387, 15)
        Me.TCrotal.MaxLength = 0
        Me.TCrotal.Name = "TCrotal"
        Me.TCrotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCrotal.Size = New System.Drawing.Size(98, 20)
        Me.TCrotal.TabIndex = 91
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(344, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "Crotal"
        '
        'BFechaNacDesde
        '
        Me.BFechaNacDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaNacDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaNacDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaNacDesde.Location = New System.Drawing.Point(113, 18)
        Me.BFechaNacDesde.Name = "BFechaNacDesde"
        Me.BFechaNacDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaNacDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaNacDesde.TabIndex = 11
        Me.BFechaNacDesde.Text = "..."
        Me.BFechaNacDesde.UseVisualStyleBackColor = False
        '
        'TFechaNacHasta
        '
        Me.TFechaNacHasta.AcceptsReturn = True
        Me.TFechaNacHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaNacHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaNacHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaNacHasta.Location = New System.Drawing.Point(43, 39)
        Me.TFechaNacHasta.MaxLength = 0
        Me.TFechaNacHasta.Name = "TFechaNacHasta"
        Me.TFechaNacHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaNacHasta.Size = New System.Drawing.Size(69, 20)
        Me.TFechaNacHasta.TabIndex = 10
        '
        'TRaza
        '
        Me.TRaza.AcceptsReturn = True
        Me.TRaza.BackColor = System.Drawing.SystemColors.Window
        Me.TRaza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRaza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRaza.Location = New System.Drawing.Point(215, 39)
        Me.TRaza.MaxLength = 0
        Me.TRaza.Name = "TRaza"
        Me.TRaza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRaza.Size = New System.Drawing.Size(77, 20)
        Me.TRaza.TabIndex = 88
        '
        'BRaza
        '
        Me.BRaza.BackColor = System.Drawing.SystemColors.Control
        Me.BRaza.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRaza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRaza.Location = New System.Drawing.Point(292, 39)
        Me.BRaza.Name = "BRaza"
        Me.BRaza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRaza.Size = New System.Drawing.Size(33, 21)
        Me.BRaza.TabIndex = 89
        Me.BRaza.Text = "..."
        Me.BRaza.UseVisualStyleBackColor = False
        '
        'TFechaNacDesde
        '
        Me.TFechaNacDesde.AcceptsReturn = True
        Me.TFechaNacDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaNacDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaNacDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaNacDesde.Location = New System.Drawing.Point(43, 18)
        Me.TFechaNacDesde.MaxLength = 0
        Me.TFechaNacDesde.Name = "TFechaNacDesde"
        Me.TFechaNacDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaNacDesde.Size = New System.Drawing.Size(69, 20)
        Me.TFechaNacDesde.TabIndex = 9
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(2, 42)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_2.TabIndex = 14
        Me.LFecha_2.Text = "Hasta"
        '
        'TSexo
        '
        Me.TSexo.AcceptsReturn = True
        Me.TSexo.BackColor = System.Drawing.SystemColors.Window
        Me.TSexo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSexo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSexo.Location = New System.Drawing.Point(215, 18)
        Me.TSexo.MaxLength = 0
        Me.TSexo.Name = "TSexo"
        Me.TSexo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSexo.Size = New System.Drawing.Size(77, 20)
        Me.TSexo.TabIndex = 86
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(156, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "Raza"
        '
        'BSexo
        '
        Me.BSexo.BackColor = System.Drawing.SystemColors.Control
        Me.BSexo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSexo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSexo.Location = New System.Drawing.Point(292, 18)
        Me.BSexo.Name = "BSexo"
        Me.BSexo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSexo.Size = New System.Drawing.Size(33, 21)
        Me.BSexo.TabIndex = 87
        Me.BSexo.Text = "..."
        Me.BSexo.UseVisualStyleBackColor = False
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(2, 21)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_3.TabIndex = 13
        Me.LFecha_3.Text = "Desde"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(156, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "Sexo"
        '
        'GrFechaMatanza
        '
        Me.GrFechaMatanza.Controls.Add(Me.TClasificacionInternaTeorica)
        Me.GrFechaMatanza.Controls.Add(Me.BFechaHasta)
        Me.GrFechaMatanza.Controls.Add(Me.TClasificacionInterna)
        Me.GrFechaMatanza.Controls.Add(Me.Label20)
        Me.GrFechaMatanza.Controls.Add(Me.TFechaHasta)
        Me.GrFechaMatanza.Controls.Add(Me.TClasificacion)
        Me.GrFechaMatanza.Controls.Add(Me.Label17)
        Me.GrFechaMatanza.Controls.Add(Me.TOrdenMatanza)
        Me.GrFechaMatanza.Controls.Add(Me.Label13)
        Me.GrFechaMatanza.Controls.Add(Me.TFechaDesde)
        Me.GrFechaMatanza.Controls.Add(Me.BFechaDesde)
        Me.GrFechaMatanza.Controls.Add(Me.LFecha_0)
        Me.GrFechaMatanza.Controls.Add(Me.LFecha_1)
        Me.GrFechaMatanza.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFechaMatanza.Location = New System.Drawing.Point(163, 3)
        Me.GrFechaMatanza.Name = "GrFechaMatanza"
        Me.GrFechaMatanza.Size = New System.Drawing.Size(152, 130)
        Me.GrFechaMatanza.TabIndex = 4
        Me.GrFechaMatanza.TabStop = False
        Me.GrFechaMatanza.Text = "Filtro por datos de sacrificio"
        '
        'TClasificacionInternaTeorica
        '
        Me.TClasificacionInternaTeorica.AcceptsReturn = True
        Me.TClasificacionInternaTeorica.BackColor = System.Drawing.SystemColors.Window
        Me.TClasificacionInternaTeorica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TClasificacionInternaTeorica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TClasificacionInternaTeorica.Location = New System.Drawing.Point(108, 105)
        Me.TClasificacionInternaTeorica.MaxLength = 0
        Me.TClasificacionInternaTeorica.Name = "TClasificacionInternaTeorica"
        Me.TClasificacionInternaTeorica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TClasificacionInternaTeorica.Size = New System.Drawing.Size(38, 20)
        Me.TClasificacionInternaTeorica.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.TClasificacionInternaTeorica, "Clasificación interna teórica")
        '
        'BFechaHasta
        '
        Me.BFechaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaHasta.Location = New System.Drawing.Point(113, 41)
        Me.BFechaHasta.Name = "BFechaHasta"
        Me.BFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaHasta.TabIndex = 16
        Me.BFechaHasta.Text = "..."
        Me.BFechaHasta.UseVisualStyleBackColor = False
        '
        'TClasificacionInterna
        '
        Me.TClasificacionInterna.AcceptsReturn = True
        Me.TClasificacionInterna.BackColor = System.Drawing.SystemColors.Window
        Me.TClasificacionInterna.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TClasificacionInterna.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TClasificacionInterna.Location = New System.Drawing.Point(67, 105)
        Me.TClasificacionInterna.MaxLength = 0
        Me.TClasificacionInterna.Name = "TClasificacionInterna"
        Me.TClasificacionInterna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TClasificacionInterna.Size = New System.Drawing.Size(40, 20)
        Me.TClasificacionInterna.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.TClasificacionInterna, "Calsificación interna final")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(2, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(51, 13)
        Me.Label20.TabIndex = 106
        Me.Label20.Text = "Cl.interna"
        '
        'TFechaHasta
        '
        Me.TFechaHasta.AcceptsReturn = True
        Me.TFechaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaHasta.Location = New System.Drawing.Point(43, 42)
        Me.TFechaHasta.MaxLength = 0
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaHasta.Size = New System.Drawing.Size(69, 20)
        Me.TFechaHasta.TabIndex = 18
        '
        'TClasificacion
        '
        Me.TClasificacion.AcceptsReturn = True
        Me.TClasificacion.BackColor = System.Drawing.SystemColors.Window
        Me.TClasificacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TClasificacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TClasificacion.Location = New System.Drawing.Point(67, 84)
        Me.TClasificacion.MaxLength = 0
        Me.TClasificacion.Name = "TClasificacion"
        Me.TClasificacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TClasificacion.Size = New System.Drawing.Size(79, 20)
        Me.TClasificacion.TabIndex = 105
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(1, 86)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(66, 13)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "Clasificación"
        '
        'TOrdenMatanza
        '
        Me.TOrdenMatanza.AcceptsReturn = True
        Me.TOrdenMatanza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOrdenMatanza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TOrdenMatanza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TOrdenMatanza.Location = New System.Drawing.Point(43, 63)
        Me.TOrdenMatanza.MaxLength = 0
        Me.TOrdenMatanza.Name = "TOrdenMatanza"
        Me.TOrdenMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TOrdenMatanza.Size = New System.Drawing.Size(103, 20)
        Me.TOrdenMatanza.TabIndex = 95
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(2, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 94
        Me.Label13.Text = "Orden"
        '
        'TFechaDesde
        '
        Me.TFechaDesde.AcceptsReturn = True
        Me.TFechaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaDesde.Location = New System.Drawing.Point(43, 21)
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
        Me.BFechaDesde.Location = New System.Drawing.Point(113, 20)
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
        Me.LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_0.TabIndex = 21
        Me.LFecha_0.Text = "Desde"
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
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 20
        Me.LFecha_1.Text = "Hasta"
        '
        'GrPrincipal
        '
        Me.GrPrincipal.Controls.Add(Me.TMatadero)
        Me.GrPrincipal.Controls.Add(Me.Label4)
        Me.GrPrincipal.Controls.Add(Me.BPartidaHasta)
        Me.GrPrincipal.Controls.Add(Me.TPartidaHasta)
        Me.GrPrincipal.Controls.Add(Me.TPartidaDesde)
        Me.GrPrincipal.Controls.Add(Me.BPartidaDesde)
        Me.GrPrincipal.Controls.Add(Me.Label1)
        Me.GrPrincipal.Controls.Add(Me.Label28)
        Me.GrPrincipal.Controls.Add(Me.CoTipoPartida)
        Me.GrPrincipal.Controls.Add(Me.Label25)
        Me.GrPrincipal.Controls.Add(Me.TId)
        Me.GrPrincipal.Controls.Add(Me.LExpedientes)
        Me.GrPrincipal.Controls.Add(Me.TNumero)
        Me.GrPrincipal.Controls.Add(Me.TSerie)
        Me.GrPrincipal.Controls.Add(Me.TEjercicio)
        Me.GrPrincipal.Controls.Add(Me.TDelega)
        Me.GrPrincipal.Controls.Add(Me.TEmpresa)
        Me.GrPrincipal.Controls.Add(Me.Label5)
        Me.GrPrincipal.Controls.Add(Me.Label2)
        Me.GrPrincipal.Controls.Add(Me.Label3)
        Me.GrPrincipal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrPrincipal.Location = New System.Drawing.Point(8, 3)
        Me.GrPrincipal.Name = "GrPrincipal"
        Me.GrPrincipal.Size = New System.Drawing.Size(151, 209)
        Me.GrPrincipal.TabIndex = 3
        Me.GrPrincipal.TabStop = False
        Me.GrPrincipal.Text = "Partida"
        '
        'TMatadero
        '
        Me.TMatadero.AcceptsReturn = True
        Me.TMatadero.BackColor = System.Drawing.SystemColors.Window
        Me.TMatadero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMatadero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMatadero.Location = New System.Drawing.Point(73, 157)
        Me.TMatadero.MaxLength = 0
        Me.TMatadero.Name = "TMatadero"
        Me.TMatadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMatadero.Size = New System.Drawing.Size(72, 20)
        Me.TMatadero.TabIndex = 84
        Me.TMatadero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Matadero"
        '
        'BPartidaHasta
        '
        Me.BPartidaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BPartidaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPartidaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPartidaHasta.Location = New System.Drawing.Point(114, 130)
        Me.BPartidaHasta.Name = "BPartidaHasta"
        Me.BPartidaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPartidaHasta.Size = New System.Drawing.Size(33, 21)
        Me.BPartidaHasta.TabIndex = 78
        Me.BPartidaHasta.Text = "..."
        Me.BPartidaHasta.UseVisualStyleBackColor = False
        '
        'TPartidaHasta
        '
        Me.TPartidaHasta.AcceptsReturn = True
        Me.TPartidaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TPartidaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPartidaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPartidaHasta.Location = New System.Drawing.Point(44, 131)
        Me.TPartidaHasta.MaxLength = 0
        Me.TPartidaHasta.Name = "TPartidaHasta"
        Me.TPartidaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPartidaHasta.Size = New System.Drawing.Size(69, 20)
        Me.TPartidaHasta.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.TPartidaHasta, "Fecha partida hasta")
        '
        'TPartidaDesde
        '
        Me.TPartidaDesde.AcceptsReturn = True
        Me.TPartidaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TPartidaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPartidaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPartidaDesde.Location = New System.Drawing.Point(44, 110)
        Me.TPartidaDesde.MaxLength = 0
        Me.TPartidaDesde.Name = "TPartidaDesde"
        Me.TPartidaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPartidaDesde.Size = New System.Drawing.Size(69, 20)
        Me.TPartidaDesde.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.TPartidaDesde, "Fecha partida desde")
        '
        'BPartidaDesde
        '
        Me.BPartidaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BPartidaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPartidaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPartidaDesde.Location = New System.Drawing.Point(114, 109)
        Me.BPartidaDesde.Name = "BPartidaDesde"
        Me.BPartidaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPartidaDesde.Size = New System.Drawing.Size(33, 21)
        Me.BPartidaDesde.TabIndex = 79
        Me.BPartidaDesde.Text = "..."
        Me.BPartidaDesde.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Desde"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(3, 135)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(35, 13)
        Me.Label28.TabIndex = 82
        Me.Label28.Text = "Hasta"
        '
        'CoTipoPartida
        '
        Me.CoTipoPartida.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoPartida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoPartida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoPartida.Location = New System.Drawing.Point(73, 183)
        Me.CoTipoPartida.Name = "CoTipoPartida"
        Me.CoTipoPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoPartida.Size = New System.Drawing.Size(72, 21)
        Me.CoTipoPartida.TabIndex = 77
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 187)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(63, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "Tipo partida"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(60, 83)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(85, 20)
        Me.TId.TabIndex = 59
        Me.TId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LExpedientes
        '
        Me.LExpedientes.AutoSize = True
        Me.LExpedientes.BackColor = System.Drawing.Color.Transparent
        Me.LExpedientes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpedientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExpedientes.Location = New System.Drawing.Point(6, 87)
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
        Me.TNumero.Location = New System.Drawing.Point(93, 58)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(52, 20)
        Me.TNumero.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.TNumero, "Número")
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(60, 58)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(31, 20)
        Me.TSerie.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.TSerie, "Serie")
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(60, 37)
        Me.TEjercicio.MaxLength = 4
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(85, 20)
        Me.TEjercicio.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.TEjercicio, "Ejercicio")
        '
        'TDelega
        '
        Me.TDelega.AcceptsReturn = True
        Me.TDelega.BackColor = System.Drawing.SystemColors.Window
        Me.TDelega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelega.Location = New System.Drawing.Point(105, 16)
        Me.TDelega.MaxLength = 3
        Me.TDelega.Name = "TDelega"
        Me.TDelega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelega.Size = New System.Drawing.Size(40, 20)
        Me.TDelega.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.TDelega, "Delegación")
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(60, 16)
        Me.TEmpresa.MaxLength = 4
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(43, 20)
        Me.TEmpresa.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.TEmpresa, "Empresa")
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Serie/Nº"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Ejercicio"
        '
        'TabChecks
        '
        Me.TabChecks.Controls.Add(Me.GroupBox1)
        Me.TabChecks.Controls.Add(Me.GrChecks)
        Me.TabChecks.Location = New System.Drawing.Point(4, 22)
        Me.TabChecks.Name = "TabChecks"
        Me.TabChecks.Padding = New System.Windows.Forms.Padding(3)
        Me.TabChecks.Size = New System.Drawing.Size(1074, 221)
        Me.TabChecks.TabIndex = 1
        Me.TabChecks.Text = "Filtros secundarios"
        Me.TabChecks.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TPrecinto1)
        Me.GroupBox1.Controls.Add(Me.TPrecinto3)
        Me.GroupBox1.Controls.Add(Me.LPrecinto3)
        Me.GroupBox1.Controls.Add(Me.TResultadoAnalisis)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.TPrecinto2)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(364, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 133)
        Me.GroupBox1.TabIndex = 111
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Precintos"
        '
        'TPrecinto1
        '
        Me.TPrecinto1.AcceptsReturn = True
        Me.TPrecinto1.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecinto1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPrecinto1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPrecinto1.Location = New System.Drawing.Point(78, 18)
        Me.TPrecinto1.MaxLength = 0
        Me.TPrecinto1.Name = "TPrecinto1"
        Me.TPrecinto1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPrecinto1.Size = New System.Drawing.Size(79, 20)
        Me.TPrecinto1.TabIndex = 99
        '
        'TPrecinto3
        '
        Me.TPrecinto3.AcceptsReturn = True
        Me.TPrecinto3.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecinto3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPrecinto3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPrecinto3.Location = New System.Drawing.Point(78, 60)
        Me.TPrecinto3.MaxLength = 0
        Me.TPrecinto3.Name = "TPrecinto3"
        Me.TPrecinto3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPrecinto3.Size = New System.Drawing.Size(79, 20)
        Me.TPrecinto3.TabIndex = 103
        '
        'LPrecinto3
        '
        Me.LPrecinto3.AutoSize = True
        Me.LPrecinto3.BackColor = System.Drawing.Color.Transparent
        Me.LPrecinto3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPrecinto3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPrecinto3.Location = New System.Drawing.Point(13, 63)
        Me.LPrecinto3.Name = "LPrecinto3"
        Me.LPrecinto3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPrecinto3.Size = New System.Drawing.Size(55, 13)
        Me.LPrecinto3.TabIndex = 102
        Me.LPrecinto3.Text = "Precinto 3"
        '
        'TResultadoAnalisis
        '
        Me.TResultadoAnalisis.AcceptsReturn = True
        Me.TResultadoAnalisis.BackColor = System.Drawing.SystemColors.Window
        Me.TResultadoAnalisis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TResultadoAnalisis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TResultadoAnalisis.Location = New System.Drawing.Point(78, 81)
        Me.TResultadoAnalisis.MaxLength = 0
        Me.TResultadoAnalisis.Name = "TResultadoAnalisis"
        Me.TResultadoAnalisis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TResultadoAnalisis.Size = New System.Drawing.Size(79, 20)
        Me.TResultadoAnalisis.TabIndex = 109
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(13, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(55, 13)
        Me.Label19.TabIndex = 98
        Me.Label19.Text = "Precinto 1"
        '
        'TPrecinto2
        '
        Me.TPrecinto2.AcceptsReturn = True
        Me.TPrecinto2.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecinto2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPrecinto2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPrecinto2.Location = New System.Drawing.Point(78, 39)
        Me.TPrecinto2.MaxLength = 0
        Me.TPrecinto2.Name = "TPrecinto2"
        Me.TPrecinto2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPrecinto2.Size = New System.Drawing.Size(79, 20)
        Me.TPrecinto2.TabIndex = 101
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(13, 84)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(63, 13)
        Me.Label21.TabIndex = 108
        Me.Label21.Text = "Res.análisis"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(13, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Precinto 2"
        '
        'GrChecks
        '
        Me.GrChecks.Controls.Add(Me.CoCheck10)
        Me.GrChecks.Controls.Add(Me.LCheck10)
        Me.GrChecks.Controls.Add(Me.CoCheck9)
        Me.GrChecks.Controls.Add(Me.LCheck9)
        Me.GrChecks.Controls.Add(Me.CoCheck8)
        Me.GrChecks.Controls.Add(Me.LCheck8)
        Me.GrChecks.Controls.Add(Me.CoCheck7)
        Me.GrChecks.Controls.Add(Me.LCheck7)
        Me.GrChecks.Controls.Add(Me.CoCheck6)
        Me.GrChecks.Controls.Add(Me.LCheck6)
        Me.GrChecks.Controls.Add(Me.CoCheck5)
        Me.GrChecks.Controls.Add(Me.LCheck5)
        Me.GrChecks.Controls.Add(Me.CoCheck4)
        Me.GrChecks.Controls.Add(Me.LCheck4)
        Me.GrChecks.Controls.Add(Me.CoCheck3)
        Me.GrChecks.Controls.Add(Me.LCheck3)
        Me.GrChecks.Controls.Add(Me.CoCheck2)
        Me.GrChecks.Controls.Add(Me.LCheck2)
        Me.GrChecks.Controls.Add(Me.CoCheck1)
        Me.GrChecks.Controls.Add(Me.LCheck1)
        Me.GrChecks.Location = New System.Drawing.Point(6, 6)
        Me.GrChecks.Name = "GrChecks"
        Me.GrChecks.Size = New System.Drawing.Size(352, 133)
        Me.GrChecks.TabIndex = 110
        Me.GrChecks.TabStop = False
        Me.GrChecks.Text = "Checks"
        '
        'CoCheck10
        '
        Me.CoCheck10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck10.FormattingEnabled = True
        Me.CoCheck10.Location = New System.Drawing.Point(284, 106)
        Me.CoCheck10.Name = "CoCheck10"
        Me.CoCheck10.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck10.TabIndex = 110
        '
        'LCheck10
        '
        Me.LCheck10.AutoSize = True
        Me.LCheck10.BackColor = System.Drawing.Color.Transparent
        Me.LCheck10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck10.Location = New System.Drawing.Point(205, 109)
        Me.LCheck10.Name = "LCheck10"
        Me.LCheck10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck10.Size = New System.Drawing.Size(44, 13)
        Me.LCheck10.TabIndex = 109
        Me.LCheck10.Text = "Check1"
        '
        'CoCheck9
        '
        Me.CoCheck9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck9.FormattingEnabled = True
        Me.CoCheck9.Location = New System.Drawing.Point(284, 84)
        Me.CoCheck9.Name = "CoCheck9"
        Me.CoCheck9.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck9.TabIndex = 108
        '
        'LCheck9
        '
        Me.LCheck9.AutoSize = True
        Me.LCheck9.BackColor = System.Drawing.Color.Transparent
        Me.LCheck9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck9.Location = New System.Drawing.Point(205, 87)
        Me.LCheck9.Name = "LCheck9"
        Me.LCheck9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck9.Size = New System.Drawing.Size(44, 13)
        Me.LCheck9.TabIndex = 107
        Me.LCheck9.Text = "Check1"
        '
        'CoCheck8
        '
        Me.CoCheck8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck8.FormattingEnabled = True
        Me.CoCheck8.Location = New System.Drawing.Point(284, 62)
        Me.CoCheck8.Name = "CoCheck8"
        Me.CoCheck8.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck8.TabIndex = 106
        '
        'LCheck8
        '
        Me.LCheck8.AutoSize = True
        Me.LCheck8.BackColor = System.Drawing.Color.Transparent
        Me.LCheck8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck8.Location = New System.Drawing.Point(205, 65)
        Me.LCheck8.Name = "LCheck8"
        Me.LCheck8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck8.Size = New System.Drawing.Size(44, 13)
        Me.LCheck8.TabIndex = 105
        Me.LCheck8.Text = "Check1"
        '
        'CoCheck7
        '
        Me.CoCheck7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck7.FormattingEnabled = True
        Me.CoCheck7.Location = New System.Drawing.Point(284, 40)
        Me.CoCheck7.Name = "CoCheck7"
        Me.CoCheck7.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck7.TabIndex = 104
        '
        'LCheck7
        '
        Me.LCheck7.AutoSize = True
        Me.LCheck7.BackColor = System.Drawing.Color.Transparent
        Me.LCheck7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck7.Location = New System.Drawing.Point(205, 43)
        Me.LCheck7.Name = "LCheck7"
        Me.LCheck7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck7.Size = New System.Drawing.Size(44, 13)
        Me.LCheck7.TabIndex = 103
        Me.LCheck7.Text = "Check1"
        '
        'CoCheck6
        '
        Me.CoCheck6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck6.FormattingEnabled = True
        Me.CoCheck6.Location = New System.Drawing.Point(284, 18)
        Me.CoCheck6.Name = "CoCheck6"
        Me.CoCheck6.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck6.TabIndex = 102
        '
        'LCheck6
        '
        Me.LCheck6.AutoSize = True
        Me.LCheck6.BackColor = System.Drawing.Color.Transparent
        Me.LCheck6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck6.Location = New System.Drawing.Point(205, 21)
        Me.LCheck6.Name = "LCheck6"
        Me.LCheck6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck6.Size = New System.Drawing.Size(44, 13)
        Me.LCheck6.TabIndex = 101
        Me.LCheck6.Text = "Check1"
        '
        'CoCheck5
        '
        Me.CoCheck5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck5.FormattingEnabled = True
        Me.CoCheck5.Location = New System.Drawing.Point(85, 106)
        Me.CoCheck5.Name = "CoCheck5"
        Me.CoCheck5.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck5.TabIndex = 100
        '
        'LCheck5
        '
        Me.LCheck5.AutoSize = True
        Me.LCheck5.BackColor = System.Drawing.Color.Transparent
        Me.LCheck5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck5.Location = New System.Drawing.Point(6, 109)
        Me.LCheck5.Name = "LCheck5"
        Me.LCheck5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck5.Size = New System.Drawing.Size(44, 13)
        Me.LCheck5.TabIndex = 99
        Me.LCheck5.Text = "Check1"
        '
        'CoCheck4
        '
        Me.CoCheck4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck4.FormattingEnabled = True
        Me.CoCheck4.Location = New System.Drawing.Point(85, 84)
        Me.CoCheck4.Name = "CoCheck4"
        Me.CoCheck4.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck4.TabIndex = 98
        '
        'LCheck4
        '
        Me.LCheck4.AutoSize = True
        Me.LCheck4.BackColor = System.Drawing.Color.Transparent
        Me.LCheck4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck4.Location = New System.Drawing.Point(6, 87)
        Me.LCheck4.Name = "LCheck4"
        Me.LCheck4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck4.Size = New System.Drawing.Size(44, 13)
        Me.LCheck4.TabIndex = 97
        Me.LCheck4.Text = "Check1"
        '
        'CoCheck3
        '
        Me.CoCheck3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck3.FormattingEnabled = True
        Me.CoCheck3.Location = New System.Drawing.Point(85, 62)
        Me.CoCheck3.Name = "CoCheck3"
        Me.CoCheck3.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck3.TabIndex = 96
        '
        'LCheck3
        '
        Me.LCheck3.AutoSize = True
        Me.LCheck3.BackColor = System.Drawing.Color.Transparent
        Me.LCheck3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck3.Location = New System.Drawing.Point(6, 65)
        Me.LCheck3.Name = "LCheck3"
        Me.LCheck3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck3.Size = New System.Drawing.Size(44, 13)
        Me.LCheck3.TabIndex = 95
        Me.LCheck3.Text = "Check1"
        '
        'CoCheck2
        '
        Me.CoCheck2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck2.FormattingEnabled = True
        Me.CoCheck2.Location = New System.Drawing.Point(85, 40)
        Me.CoCheck2.Name = "CoCheck2"
        Me.CoCheck2.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck2.TabIndex = 94
        '
        'LCheck2
        '
        Me.LCheck2.AutoSize = True
        Me.LCheck2.BackColor = System.Drawing.Color.Transparent
        Me.LCheck2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck2.Location = New System.Drawing.Point(6, 43)
        Me.LCheck2.Name = "LCheck2"
        Me.LCheck2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck2.Size = New System.Drawing.Size(44, 13)
        Me.LCheck2.TabIndex = 93
        Me.LCheck2.Text = "Check1"
        '
        'CoCheck1
        '
        Me.CoCheck1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCheck1.FormattingEnabled = True
        Me.CoCheck1.Location = New System.Drawing.Point(85, 18)
        Me.CoCheck1.Name = "CoCheck1"
        Me.CoCheck1.Size = New System.Drawing.Size(52, 21)
        Me.CoCheck1.TabIndex = 92
        '
        'LCheck1
        '
        Me.LCheck1.AutoSize = True
        Me.LCheck1.BackColor = System.Drawing.Color.Transparent
        Me.LCheck1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCheck1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCheck1.Location = New System.Drawing.Point(6, 21)
        Me.LCheck1.Name = "LCheck1"
        Me.LCheck1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCheck1.Size = New System.Drawing.Size(44, 13)
        Me.LCheck1.TabIndex = 91
        Me.LCheck1.Text = "Check1"
        '
        'LInfoProceso
        '
        Me.LInfoProceso.AutoSize = True
        Me.LInfoProceso.BackColor = System.Drawing.Color.Transparent
        Me.LInfoProceso.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfoProceso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfoProceso.Location = New System.Drawing.Point(485, 7)
        Me.LInfoProceso.Name = "LInfoProceso"
        Me.LInfoProceso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfoProceso.Size = New System.Drawing.Size(19, 13)
        Me.LInfoProceso.TabIndex = 109
        Me.LInfoProceso.Text = "...."
        '
        'PanelInferior
        '
        Me.PanelInferior.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInferior.Controls.Add(Me.LInfoProceso)
        Me.PanelInferior.Controls.Add(Me.CoLista)
        Me.PanelInferior.Controls.Add(Me.Label24)
        Me.PanelInferior.Controls.Add(Me.LListado)
        Me.PanelInferior.Controls.Add(Me.LNRegistros)
        Me.PanelInferior.Controls.Add(Me.LInfo)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 617)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(1082, 28)
        Me.PanelInferior.TabIndex = 56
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
        Me.LInfo.Size = New System.Drawing.Size(431, 20)
        Me.LInfo.TabIndex = 8
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 296)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1082, 321)
        Me.GridControl1.TabIndex = 57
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
        'MaestroDeLíneasDePartidasMenuItem
        '
        Me.MaestroDeLíneasDePartidasMenuItem.Name = "MaestroDeLíneasDePartidasMenuItem"
        Me.MaestroDeLíneasDePartidasMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.MaestroDeLíneasDePartidasMenuItem.Text = "Maestro de líneas de partidas"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(360, 6)
        '
        'FMatVRomaneo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1082, 645)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "FMatVRomaneo"
        Me.Text = "Romaneos de matanza"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabFiltros.ResumeLayout(False)
        Me.GrElementos.ResumeLayout(False)
        Me.GrElementos.PerformLayout()
        Me.GrProveedor.ResumeLayout(False)
        Me.GrProveedor.PerformLayout()
        Me.GrSituacion.ResumeLayout(False)
        Me.GrSituacion.PerformLayout()
        Me.GrFechaNacimiento.ResumeLayout(False)
        Me.GrFechaNacimiento.PerformLayout()
        Me.GrFechaMatanza.ResumeLayout(False)
        Me.GrFechaMatanza.PerformLayout()
        Me.GrPrincipal.ResumeLayout(False)
        Me.GrPrincipal.PerformLayout()
        Me.TabChecks.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrChecks.ResumeLayout(False)
        Me.GrChecks.PerformLayout()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
