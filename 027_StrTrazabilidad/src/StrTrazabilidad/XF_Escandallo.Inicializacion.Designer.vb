Namespace StrTrazabilidad
Partial Class XF_Escandallo
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Escandallo))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_RehacerLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_AsignarPrecioPrevistoTransformacion = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_PrecioPtRealVenta = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_AsignarPrecioVentaProvisional = New DevExpress.XtraBars.BarButtonItem()
        Me.LFormato = New DevExpress.XtraBars.BarStaticItem()
        Me.BBI_ModificarFormato = New DevExpress.XtraBars.BarButtonItem()
        Me.TFormatoImpresion = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.BBI_Imprimir = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_VistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.CoTabla = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.LInfo = New DevExpress.XtraBars.BarStaticItem()
        Me.TDiferenciaPeso = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.TRendimiento = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.LLDiferenciaPeso = New DevExpress.XtraBars.BarStaticItem()
        Me.LDiferenciaPeso = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TCrotal = New DevExpress.XtraEditors.ButtonEdit()
        Me.LCrotal = New DevExpress.XtraEditors.LabelControl()
        Me.TIdOrigen = New DevExpress.XtraEditors.ButtonEdit()
        Me.LIdOrigen = New DevExpress.XtraEditors.LabelControl()
        Me.GrOpciones = New DevExpress.XtraEditors.GroupControl()
        Me.ChArticulo = New DevExpress.XtraEditors.CheckEdit()
        Me.ChGenerico = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerMasFiltros = New DevExpress.XtraEditors.CheckEdit()
        Me.TReagrupacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.LReagrupacion = New DevExpress.XtraEditors.LabelControl()
        Me.ChMostrarSoloDefinitivos = New DevExpress.XtraEditors.CheckEdit()
        Me.CoTipoEscandallo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTipoEscandallo = New DevExpress.XtraEditors.LabelControl()
        Me.ChSoloPesoDistintoCero = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSoloLoteMayorCero = New DevExpress.XtraEditors.CheckEdit()
        Me.ChUsarFechaDeCreacionProducto = New DevExpress.XtraEditors.CheckEdit()
        Me.GrProduccion = New DevExpress.XtraEditors.GroupControl()
        Me.TProceso = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoTr = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TLinea = New DevExpress.XtraEditors.ButtonEdit()
        Me.LLinea = New DevExpress.XtraEditors.LabelControl()
        Me.TOt = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TOprod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TParte = New DevExpress.XtraEditors.ButtonEdit()
        Me.LParte = New DevExpress.XtraEditors.LabelControl()
        Me.TOperario = New DevExpress.XtraEditors.ButtonEdit()
        Me.LOperario = New DevExpress.XtraEditors.LabelControl()
        Me.TDespiece = New DevExpress.XtraEditors.ButtonEdit()
        Me.LDespiece = New DevExpress.XtraEditors.LabelControl()
        Me.TPartida = New DevExpress.XtraEditors.ButtonEdit()
        Me.LPartida = New DevExpress.XtraEditors.LabelControl()
        Me.TSeriePr = New DevExpress.XtraEditors.ButtonEdit()
        Me.LSeriePr = New DevExpress.XtraEditors.LabelControl()
        Me.TLote2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LLote2 = New DevExpress.XtraEditors.LabelControl()
        Me.TLote = New DevExpress.XtraEditors.ButtonEdit()
        Me.LLote = New DevExpress.XtraEditors.LabelControl()
        Me.GrFecha = New DorraLor.GroupControlFechas()
        Me.SplitC = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridMP = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelMP = New DevExpress.XtraEditors.PanelControl()
        Me.ChRelacionarMP_PT = New DevExpress.XtraEditors.CheckEdit()
        Me.GrFiltroMP = New DevExpress.XtraEditors.PanelControl()
        Me.CoDestinoMPDetalle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDestinoMP = New DevExpress.XtraEditors.LabelControl()
        Me.CoOrigenMPDetalle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CoOrigenMP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LOrigenMP = New DevExpress.XtraEditors.LabelControl()
        Me.TArticuloMP = New DevExpress.XtraEditors.ButtonEdit()
        Me.LArticuloMP = New DevExpress.XtraEditors.LabelControl()
        Me.LinkMateriaPrima = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.GridPT = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.TPuestoPT = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoRegistroPT = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.ChArtFinal = New DevExpress.XtraEditors.CheckEdit()
        Me.GrFiltroPT = New DevExpress.XtraEditors.PanelControl()
        Me.CoDestinoPTDetalle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDestinoPT = New DevExpress.XtraEditors.LabelControl()
        Me.CoDestinoPT = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CoOrigenPTDetalle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LOrigenPT = New DevExpress.XtraEditors.LabelControl()
        Me.BTrazabilidad = New DevExpress.XtraEditors.SimpleButton()
        Me.TArticuloPT = New DevExpress.XtraEditors.ButtonEdit()
        Me.LArticuloPT = New DevExpress.XtraEditors.LabelControl()
        Me.LinkProducto = New DevExpress.XtraEditors.HyperlinkLabelControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TCrotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TIdOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrOpciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrOpciones.SuspendLayout()
        CType(Me.ChArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChGenerico.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerMasFiltros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TReagrupacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMostrarSoloDefinitivos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoTipoEscandallo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSoloPesoDistintoCero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSoloLoteMayorCero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChUsarFechaDeCreacionProducto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrProduccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrProduccion.SuspendLayout()
        CType(Me.TProceso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoTr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOprod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TParte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOperario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDespiece.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPartida.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSeriePr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLote2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.SuspendLayout()
        CType(Me.GridMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMP.SuspendLayout()
        CType(Me.ChRelacionarMP_PT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrFiltroMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFiltroMP.SuspendLayout()
        CType(Me.CoDestinoMPDetalle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoOrigenMPDetalle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoOrigenMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArticuloMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TPuestoPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoRegistroPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChArtFinal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrFiltroPT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFiltroPT.SuspendLayout()
        CType(Me.CoDestinoPTDetalle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoDestinoPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoOrigenPTDetalle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArticuloPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar1, Me.bar2, Me.bar3})
        Me.barManager1.DockControls.Add(Me.barDockControlTop)
        Me.barManager1.DockControls.Add(Me.barDockControlBottom)
        Me.barManager1.DockControls.Add(Me.barDockControlLeft)
        Me.barManager1.DockControls.Add(Me.barDockControlRight)
        Me.barManager1.Form = Me
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BBI_RehacerLista, Me.BBI_Cerrar, Me.BarButtonItem2, Me.CoTabla, Me.BarStaticItem1, Me.LFormato, Me.TFormatoImpresion, Me.BBI_Imprimir, Me.BBI_VistaPrevia, Me.BBI_ModificarFormato, Me.BarSubItem1, Me.BarSubItem2, Me.BarSubItem3, Me.BBI_PrecioPtRealVenta, Me.LInfo, Me.LLDiferenciaPeso, Me.LDiferenciaPeso, Me.BarStaticItem2, Me.TDiferenciaPeso, Me.TRendimiento, Me.BBI_AsignarPrecioVentaProvisional, Me.BBI_AsignarPrecioPrevistoTransformacion})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 23
        Me.barManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemButtonEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2})
        Me.barManager1.StatusBar = Me.bar3
        '
        'bar1
        '
        Me.bar1.BarName = "Tools"
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 1
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.Text = "Tools"
        '
        'bar2
        '
        Me.bar2.BarName = "Main menu"
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RehacerLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.LFormato, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ModificarFormato), New DevExpress.XtraBars.LinkPersistInfo(Me.TFormatoImpresion), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Imprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_VistaPrevia), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.CoTabla), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_RehacerLista
        '
        Me.BBI_RehacerLista.Caption = "(F5) Rehacer lista"
        Me.BBI_RehacerLista.Id = 1
        Me.BBI_RehacerLista.ImageOptions.Image = CType(resources.GetObject("BBI_RehacerLista.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_RehacerLista.ImageOptions.LargeImage = CType(resources.GetObject("BBI_RehacerLista.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_RehacerLista.Name = "BBI_RehacerLista"
        Me.BBI_RehacerLista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Precios"
        Me.BarSubItem1.Id = 11
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "Materia prima"
        Me.BarSubItem2.Id = 12
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_AsignarPrecioPrevistoTransformacion)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BBI_AsignarPrecioPrevistoTransformacion
        '
        Me.BBI_AsignarPrecioPrevistoTransformacion.Caption = "Asignar precio previsto de coste de transformación"
        Me.BBI_AsignarPrecioPrevistoTransformacion.Id = 22
        Me.BBI_AsignarPrecioPrevistoTransformacion.Name = "BBI_AsignarPrecioPrevistoTransformacion"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "Producto"
        Me.BarSubItem3.Id = 13
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_PrecioPtRealVenta), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_AsignarPrecioVentaProvisional)})
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'BBI_PrecioPtRealVenta
        '
        Me.BBI_PrecioPtRealVenta.Caption = "Asignar precio de real de venta"
        Me.BBI_PrecioPtRealVenta.Id = 14
        Me.BBI_PrecioPtRealVenta.Name = "BBI_PrecioPtRealVenta"
        '
        'BBI_AsignarPrecioVentaProvisional
        '
        Me.BBI_AsignarPrecioVentaProvisional.Caption = "Asignar precio de venta previsto a elementos pendientes de vender"
        Me.BBI_AsignarPrecioVentaProvisional.Id = 21
        Me.BBI_AsignarPrecioVentaProvisional.Name = "BBI_AsignarPrecioVentaProvisional"
        '
        'LFormato
        '
        Me.LFormato.Caption = "Formato"
        Me.LFormato.Id = 6
        Me.LFormato.Name = "LFormato"
        '
        'BBI_ModificarFormato
        '
        Me.BBI_ModificarFormato.Caption = "Modificar formato"
        Me.BBI_ModificarFormato.Id = 10
        Me.BBI_ModificarFormato.ImageOptions.Image = CType(resources.GetObject("BBI_ModificarFormato.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_ModificarFormato.ImageOptions.LargeImage = CType(resources.GetObject("BBI_ModificarFormato.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_ModificarFormato.Name = "BBI_ModificarFormato"
        '
        'TFormatoImpresion
        '
        Me.TFormatoImpresion.Caption = "BarEditItem1"
        Me.TFormatoImpresion.Edit = Me.RepositoryItemButtonEdit1
        Me.TFormatoImpresion.EditValue = "Escandallo"
        Me.TFormatoImpresion.Id = 7
        Me.TFormatoImpresion.Name = "TFormatoImpresion"
        Me.TFormatoImpresion.Size = New System.Drawing.Size(100, 0)
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'BBI_Imprimir
        '
        Me.BBI_Imprimir.Caption = "Imprimir"
        Me.BBI_Imprimir.Id = 8
        Me.BBI_Imprimir.ImageOptions.Image = CType(resources.GetObject("BBI_Imprimir.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Imprimir.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Imprimir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Imprimir.Name = "BBI_Imprimir"
        '
        'BBI_VistaPrevia
        '
        Me.BBI_VistaPrevia.Caption = "Vista previa"
        Me.BBI_VistaPrevia.Id = 9
        Me.BBI_VistaPrevia.ImageOptions.Image = CType(resources.GetObject("BBI_VistaPrevia.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_VistaPrevia.ImageOptions.LargeImage = CType(resources.GetObject("BBI_VistaPrevia.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_VistaPrevia.Name = "BBI_VistaPrevia"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Tabla"
        Me.BarStaticItem1.Id = 5
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'CoTabla
        '
        Me.CoTabla.Caption = "CoTabla"
        Me.CoTabla.Edit = Me.RepositoryItemComboBox1
        Me.CoTabla.Id = 4
        Me.CoTabla.Name = "CoTabla"
        Me.CoTabla.Size = New System.Drawing.Size(130, 0)
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Id = 2
        Me.BBI_Cerrar.ImageOptions.Image = CType(resources.GetObject("BBI_Cerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Cerrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Cerrar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        Me.BBI_Cerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.LInfo), New DevExpress.XtraBars.LinkPersistInfo(Me.TDiferenciaPeso), New DevExpress.XtraBars.LinkPersistInfo(Me.TRendimiento, True)})
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'LInfo
        '
        Me.LInfo.Caption = "..."
        Me.LInfo.Id = 15
        Me.LInfo.Name = "LInfo"
        '
        'TDiferenciaPeso
        '
        Me.TDiferenciaPeso.Caption = "Diferencia de peso (kg)"
        Me.TDiferenciaPeso.Edit = Me.RepositoryItemTextEdit1
        Me.TDiferenciaPeso.Id = 19
        Me.TDiferenciaPeso.Name = "TDiferenciaPeso"
        Me.TDiferenciaPeso.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        Me.TDiferenciaPeso.Size = New System.Drawing.Size(230, 0)
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.ReadOnly = True
        '
        'TRendimiento
        '
        Me.TRendimiento.Caption = "Rendimiento (%)"
        Me.TRendimiento.Edit = Me.RepositoryItemTextEdit2
        Me.TRendimiento.Id = 20
        Me.TRendimiento.Name = "TRendimiento"
        Me.TRendimiento.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        Me.TRendimiento.Size = New System.Drawing.Size(200, 0)
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        Me.RepositoryItemTextEdit2.ReadOnly = True
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1298, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 736)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1298, 25)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 683)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1298, 53)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 683)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 3
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'LLDiferenciaPeso
        '
        Me.LLDiferenciaPeso.Caption = "Diferencia de peso"
        Me.LLDiferenciaPeso.Id = 16
        Me.LLDiferenciaPeso.Name = "LLDiferenciaPeso"
        '
        'LDiferenciaPeso
        '
        Me.LDiferenciaPeso.Caption = "0.00"
        Me.LDiferenciaPeso.Id = 17
        Me.LDiferenciaPeso.Name = "LDiferenciaPeso"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "kg"
        Me.BarStaticItem2.Id = 18
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GroupControl1)
        Me.PanelTop.Controls.Add(Me.GrOpciones)
        Me.PanelTop.Controls.Add(Me.GrProduccion)
        Me.PanelTop.Controls.Add(Me.GrFecha)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 53)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1298, 152)
        Me.PanelTop.TabIndex = 4
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.TCrotal)
        Me.GroupControl1.Controls.Add(Me.LCrotal)
        Me.GroupControl1.Controls.Add(Me.TIdOrigen)
        Me.GroupControl1.Controls.Add(Me.LIdOrigen)
        Me.GroupControl1.Location = New System.Drawing.Point(11, 96)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(360, 47)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "Elemento origen"
        '
        'TCrotal
        '
        Me.TCrotal.Location = New System.Drawing.Point(218, 23)
        Me.TCrotal.MenuManager = Me.barManager1
        Me.TCrotal.Name = "TCrotal"
        Me.TCrotal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TCrotal.Size = New System.Drawing.Size(137, 20)
        Me.TCrotal.TabIndex = 3
        '
        'LCrotal
        '
        Me.LCrotal.Location = New System.Drawing.Point(183, 26)
        Me.LCrotal.Name = "LCrotal"
        Me.LCrotal.Size = New System.Drawing.Size(29, 13)
        Me.LCrotal.TabIndex = 2
        Me.LCrotal.Text = "Crotal"
        '
        'TIdOrigen
        '
        Me.TIdOrigen.Location = New System.Drawing.Point(60, 23)
        Me.TIdOrigen.MenuManager = Me.barManager1
        Me.TIdOrigen.Name = "TIdOrigen"
        Me.TIdOrigen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TIdOrigen.Size = New System.Drawing.Size(101, 20)
        Me.TIdOrigen.TabIndex = 1
        '
        'LIdOrigen
        '
        Me.LIdOrigen.Location = New System.Drawing.Point(11, 26)
        Me.LIdOrigen.Name = "LIdOrigen"
        Me.LIdOrigen.Size = New System.Drawing.Size(43, 13)
        Me.LIdOrigen.TabIndex = 0
        Me.LIdOrigen.Text = "Id origen"
        '
        'GrOpciones
        '
        Me.GrOpciones.Controls.Add(Me.ChArticulo)
        Me.GrOpciones.Controls.Add(Me.ChGenerico)
        Me.GrOpciones.Controls.Add(Me.ChVerMasFiltros)
        Me.GrOpciones.Controls.Add(Me.TReagrupacion)
        Me.GrOpciones.Controls.Add(Me.LReagrupacion)
        Me.GrOpciones.Controls.Add(Me.ChMostrarSoloDefinitivos)
        Me.GrOpciones.Controls.Add(Me.CoTipoEscandallo)
        Me.GrOpciones.Controls.Add(Me.LTipoEscandallo)
        Me.GrOpciones.Controls.Add(Me.ChSoloPesoDistintoCero)
        Me.GrOpciones.Controls.Add(Me.ChSoloLoteMayorCero)
        Me.GrOpciones.Controls.Add(Me.ChUsarFechaDeCreacionProducto)
        Me.GrOpciones.Location = New System.Drawing.Point(806, 8)
        Me.GrOpciones.Name = "GrOpciones"
        Me.GrOpciones.Size = New System.Drawing.Size(349, 135)
        Me.GrOpciones.TabIndex = 3
        Me.GrOpciones.Text = "Opciones"
        '
        'ChArticulo
        '
        Me.ChArticulo.EditValue = True
        Me.ChArticulo.Location = New System.Drawing.Point(261, 98)
        Me.ChArticulo.MenuManager = Me.barManager1
        Me.ChArticulo.Name = "ChArticulo"
        Me.ChArticulo.Properties.Caption = "Artículo"
        Me.ChArticulo.Size = New System.Drawing.Size(77, 19)
        Me.ChArticulo.TabIndex = 18
        '
        'ChGenerico
        '
        Me.ChGenerico.EditValue = True
        Me.ChGenerico.Location = New System.Drawing.Point(261, 75)
        Me.ChGenerico.MenuManager = Me.barManager1
        Me.ChGenerico.Name = "ChGenerico"
        Me.ChGenerico.Properties.Caption = "Genérico"
        Me.ChGenerico.Size = New System.Drawing.Size(77, 19)
        Me.ChGenerico.TabIndex = 17
        '
        'ChVerMasFiltros
        '
        Me.ChVerMasFiltros.Location = New System.Drawing.Point(234, 24)
        Me.ChVerMasFiltros.MenuManager = Me.barManager1
        Me.ChVerMasFiltros.Name = "ChVerMasFiltros"
        Me.ChVerMasFiltros.Properties.Caption = "Más filtros"
        Me.ChVerMasFiltros.Size = New System.Drawing.Size(104, 19)
        Me.ChVerMasFiltros.TabIndex = 16
        '
        'TReagrupacion
        '
        Me.TReagrupacion.Location = New System.Drawing.Point(127, 101)
        Me.TReagrupacion.MenuManager = Me.barManager1
        Me.TReagrupacion.Name = "TReagrupacion"
        Me.TReagrupacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TReagrupacion.Size = New System.Drawing.Size(119, 20)
        Me.TReagrupacion.TabIndex = 15
        Me.TReagrupacion.Visible = False
        '
        'LReagrupacion
        '
        Me.LReagrupacion.Location = New System.Drawing.Point(17, 104)
        Me.LReagrupacion.Name = "LReagrupacion"
        Me.LReagrupacion.Size = New System.Drawing.Size(66, 13)
        Me.LReagrupacion.TabIndex = 14
        Me.LReagrupacion.Text = "Reagrupación"
        Me.LReagrupacion.Visible = False
        '
        'ChMostrarSoloDefinitivos
        '
        Me.ChMostrarSoloDefinitivos.EditValue = True
        Me.ChMostrarSoloDefinitivos.Location = New System.Drawing.Point(234, 49)
        Me.ChMostrarSoloDefinitivos.MenuManager = Me.barManager1
        Me.ChMostrarSoloDefinitivos.Name = "ChMostrarSoloDefinitivos"
        Me.ChMostrarSoloDefinitivos.Properties.Caption = "Sólo definitivos"
        Me.ChMostrarSoloDefinitivos.Size = New System.Drawing.Size(101, 19)
        Me.ChMostrarSoloDefinitivos.TabIndex = 7
        '
        'CoTipoEscandallo
        '
        Me.CoTipoEscandallo.Location = New System.Drawing.Point(127, 75)
        Me.CoTipoEscandallo.MenuManager = Me.barManager1
        Me.CoTipoEscandallo.Name = "CoTipoEscandallo"
        Me.CoTipoEscandallo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipoEscandallo.Size = New System.Drawing.Size(119, 20)
        Me.CoTipoEscandallo.TabIndex = 6
        '
        'LTipoEscandallo
        '
        Me.LTipoEscandallo.Location = New System.Drawing.Point(17, 78)
        Me.LTipoEscandallo.Name = "LTipoEscandallo"
        Me.LTipoEscandallo.Size = New System.Drawing.Size(88, 13)
        Me.LTipoEscandallo.TabIndex = 5
        Me.LTipoEscandallo.Text = "Tipo de escandallo"
        '
        'ChSoloPesoDistintoCero
        '
        Me.ChSoloPesoDistintoCero.EditValue = True
        Me.ChSoloPesoDistintoCero.Location = New System.Drawing.Point(127, 49)
        Me.ChSoloPesoDistintoCero.MenuManager = Me.barManager1
        Me.ChSoloPesoDistintoCero.Name = "ChSoloPesoDistintoCero"
        Me.ChSoloPesoDistintoCero.Properties.Caption = "Sólo pesos <> 0"
        Me.ChSoloPesoDistintoCero.Size = New System.Drawing.Size(104, 19)
        Me.ChSoloPesoDistintoCero.TabIndex = 2
        '
        'ChSoloLoteMayorCero
        '
        Me.ChSoloLoteMayorCero.EditValue = True
        Me.ChSoloLoteMayorCero.Location = New System.Drawing.Point(17, 50)
        Me.ChSoloLoteMayorCero.MenuManager = Me.barManager1
        Me.ChSoloLoteMayorCero.Name = "ChSoloLoteMayorCero"
        Me.ChSoloLoteMayorCero.Properties.Caption = "Sólo lotes > 0"
        Me.ChSoloLoteMayorCero.Size = New System.Drawing.Size(104, 19)
        Me.ChSoloLoteMayorCero.TabIndex = 1
        '
        'ChUsarFechaDeCreacionProducto
        '
        Me.ChUsarFechaDeCreacionProducto.Location = New System.Drawing.Point(17, 24)
        Me.ChUsarFechaDeCreacionProducto.MenuManager = Me.barManager1
        Me.ChUsarFechaDeCreacionProducto.Name = "ChUsarFechaDeCreacionProducto"
        Me.ChUsarFechaDeCreacionProducto.Properties.Caption = "Usar fecha de creación del producto"
        Me.ChUsarFechaDeCreacionProducto.Size = New System.Drawing.Size(242, 19)
        Me.ChUsarFechaDeCreacionProducto.TabIndex = 0
        '
        'GrProduccion
        '
        Me.GrProduccion.Controls.Add(Me.TProceso)
        Me.GrProduccion.Controls.Add(Me.LabelControl6)
        Me.GrProduccion.Controls.Add(Me.TTipoTr)
        Me.GrProduccion.Controls.Add(Me.LabelControl3)
        Me.GrProduccion.Controls.Add(Me.TLinea)
        Me.GrProduccion.Controls.Add(Me.LLinea)
        Me.GrProduccion.Controls.Add(Me.TOt)
        Me.GrProduccion.Controls.Add(Me.LabelControl2)
        Me.GrProduccion.Controls.Add(Me.TOprod)
        Me.GrProduccion.Controls.Add(Me.LabelControl1)
        Me.GrProduccion.Controls.Add(Me.TParte)
        Me.GrProduccion.Controls.Add(Me.LParte)
        Me.GrProduccion.Controls.Add(Me.TOperario)
        Me.GrProduccion.Controls.Add(Me.LOperario)
        Me.GrProduccion.Controls.Add(Me.TDespiece)
        Me.GrProduccion.Controls.Add(Me.LDespiece)
        Me.GrProduccion.Controls.Add(Me.TPartida)
        Me.GrProduccion.Controls.Add(Me.LPartida)
        Me.GrProduccion.Controls.Add(Me.TSeriePr)
        Me.GrProduccion.Controls.Add(Me.LSeriePr)
        Me.GrProduccion.Controls.Add(Me.TLote2)
        Me.GrProduccion.Controls.Add(Me.LLote2)
        Me.GrProduccion.Controls.Add(Me.TLote)
        Me.GrProduccion.Controls.Add(Me.LLote)
        Me.GrProduccion.Location = New System.Drawing.Point(377, 8)
        Me.GrProduccion.Name = "GrProduccion"
        Me.GrProduccion.Size = New System.Drawing.Size(423, 135)
        Me.GrProduccion.TabIndex = 2
        Me.GrProduccion.Text = "Producción"
        '
        'TProceso
        '
        Me.TProceso.Location = New System.Drawing.Point(342, 46)
        Me.TProceso.MenuManager = Me.barManager1
        Me.TProceso.Name = "TProceso"
        Me.TProceso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TProceso.Size = New System.Drawing.Size(76, 20)
        Me.TProceso.TabIndex = 23
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(278, 49)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl6.TabIndex = 22
        Me.LabelControl6.Text = "Proceso"
        '
        'TTipoTr
        '
        Me.TTipoTr.Location = New System.Drawing.Point(342, 24)
        Me.TTipoTr.MenuManager = Me.barManager1
        Me.TTipoTr.Name = "TTipoTr"
        Me.TTipoTr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipoTr.Size = New System.Drawing.Size(76, 20)
        Me.TTipoTr.TabIndex = 21
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(278, 27)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl3.TabIndex = 20
        Me.LabelControl3.Text = "Tipo transf."
        '
        'TLinea
        '
        Me.TLinea.Location = New System.Drawing.Point(46, 111)
        Me.TLinea.MenuManager = Me.barManager1
        Me.TLinea.Name = "TLinea"
        Me.TLinea.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TLinea.Size = New System.Drawing.Size(76, 20)
        Me.TLinea.TabIndex = 19
        '
        'LLinea
        '
        Me.LLinea.Location = New System.Drawing.Point(11, 114)
        Me.LLinea.Name = "LLinea"
        Me.LLinea.Size = New System.Drawing.Size(25, 13)
        Me.LLinea.TabIndex = 18
        Me.LLinea.Text = "Línea"
        '
        'TOt
        '
        Me.TOt.Location = New System.Drawing.Point(187, 111)
        Me.TOt.MenuManager = Me.barManager1
        Me.TOt.Name = "TOt"
        Me.TOt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TOt.Size = New System.Drawing.Size(76, 20)
        Me.TOt.TabIndex = 17
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(137, 114)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "O.T."
        '
        'TOprod
        '
        Me.TOprod.Location = New System.Drawing.Point(187, 89)
        Me.TOprod.MenuManager = Me.barManager1
        Me.TOprod.Name = "TOprod"
        Me.TOprod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TOprod.Size = New System.Drawing.Size(76, 20)
        Me.TOprod.TabIndex = 15
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(137, 92)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl1.TabIndex = 14
        Me.LabelControl1.Text = "O.P."
        '
        'TParte
        '
        Me.TParte.Location = New System.Drawing.Point(46, 89)
        Me.TParte.MenuManager = Me.barManager1
        Me.TParte.Name = "TParte"
        Me.TParte.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TParte.Size = New System.Drawing.Size(76, 20)
        Me.TParte.TabIndex = 13
        '
        'LParte
        '
        Me.LParte.Location = New System.Drawing.Point(11, 92)
        Me.LParte.Name = "LParte"
        Me.LParte.Size = New System.Drawing.Size(26, 13)
        Me.LParte.TabIndex = 12
        Me.LParte.Text = "Parte"
        '
        'TOperario
        '
        Me.TOperario.Location = New System.Drawing.Point(187, 67)
        Me.TOperario.MenuManager = Me.barManager1
        Me.TOperario.Name = "TOperario"
        Me.TOperario.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TOperario.Size = New System.Drawing.Size(76, 20)
        Me.TOperario.TabIndex = 11
        '
        'LOperario
        '
        Me.LOperario.Location = New System.Drawing.Point(137, 70)
        Me.LOperario.Name = "LOperario"
        Me.LOperario.Size = New System.Drawing.Size(42, 13)
        Me.LOperario.TabIndex = 10
        Me.LOperario.Text = "Operario"
        '
        'TDespiece
        '
        Me.TDespiece.Location = New System.Drawing.Point(187, 45)
        Me.TDespiece.MenuManager = Me.barManager1
        Me.TDespiece.Name = "TDespiece"
        Me.TDespiece.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TDespiece.Size = New System.Drawing.Size(76, 20)
        Me.TDespiece.TabIndex = 9
        '
        'LDespiece
        '
        Me.LDespiece.Location = New System.Drawing.Point(137, 48)
        Me.LDespiece.Name = "LDespiece"
        Me.LDespiece.Size = New System.Drawing.Size(43, 13)
        Me.LDespiece.TabIndex = 8
        Me.LDespiece.Text = "Despiece"
        '
        'TPartida
        '
        Me.TPartida.Location = New System.Drawing.Point(187, 23)
        Me.TPartida.MenuManager = Me.barManager1
        Me.TPartida.Name = "TPartida"
        Me.TPartida.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TPartida.Size = New System.Drawing.Size(76, 20)
        Me.TPartida.TabIndex = 7
        '
        'LPartida
        '
        Me.LPartida.Location = New System.Drawing.Point(137, 26)
        Me.LPartida.Name = "LPartida"
        Me.LPartida.Size = New System.Drawing.Size(34, 13)
        Me.LPartida.TabIndex = 6
        Me.LPartida.Text = "Partida"
        '
        'TSeriePr
        '
        Me.TSeriePr.Location = New System.Drawing.Point(46, 67)
        Me.TSeriePr.MenuManager = Me.barManager1
        Me.TSeriePr.Name = "TSeriePr"
        Me.TSeriePr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TSeriePr.Size = New System.Drawing.Size(76, 20)
        Me.TSeriePr.TabIndex = 5
        '
        'LSeriePr
        '
        Me.LSeriePr.Location = New System.Drawing.Point(11, 70)
        Me.LSeriePr.Name = "LSeriePr"
        Me.LSeriePr.Size = New System.Drawing.Size(27, 13)
        Me.LSeriePr.TabIndex = 4
        Me.LSeriePr.Text = "Serie "
        '
        'TLote2
        '
        Me.TLote2.Location = New System.Drawing.Point(46, 45)
        Me.TLote2.MenuManager = Me.barManager1
        Me.TLote2.Name = "TLote2"
        Me.TLote2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TLote2.Size = New System.Drawing.Size(76, 20)
        Me.TLote2.TabIndex = 3
        '
        'LLote2
        '
        Me.LLote2.Location = New System.Drawing.Point(11, 48)
        Me.LLote2.Name = "LLote2"
        Me.LLote2.Size = New System.Drawing.Size(27, 13)
        Me.LLote2.TabIndex = 2
        Me.LLote2.Text = "Lote2"
        '
        'TLote
        '
        Me.TLote.Location = New System.Drawing.Point(46, 23)
        Me.TLote.MenuManager = Me.barManager1
        Me.TLote.Name = "TLote"
        Me.TLote.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TLote.Size = New System.Drawing.Size(76, 20)
        Me.TLote.TabIndex = 1
        '
        'LLote
        '
        Me.LLote.Location = New System.Drawing.Point(11, 26)
        Me.LLote.Name = "LLote"
        Me.LLote.Size = New System.Drawing.Size(21, 13)
        Me.LLote.TabIndex = 0
        Me.LLote.Text = "Lote"
        '
        'GrFecha
        '
        Me.GrFecha.FechaDesde = ""
        Me.GrFecha.FechaHasta = ""
        Me.GrFecha.Location = New System.Drawing.Point(11, 8)
        Me.GrFecha.Name = "GrFecha"
        Me.GrFecha.Size = New System.Drawing.Size(360, 82)
        Me.GrFecha.TabIndex = 1
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Horizontal = False
        Me.SplitC.Location = New System.Drawing.Point(0, 205)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.GridMP)
        Me.SplitC.Panel1.Controls.Add(Me.PanelMP)
        Me.SplitC.Panel1.Text = "Panel1"
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GridPT)
        Me.SplitC.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitC.Panel2.Text = "Panel2"
        Me.SplitC.Size = New System.Drawing.Size(1298, 531)
        Me.SplitC.SplitterPosition = 226
        Me.SplitC.TabIndex = 5
        Me.SplitC.Text = "SplitContainerControl1"
        '
        'GridMP
        '
        Me.GridMP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMP.Location = New System.Drawing.Point(0, 43)
        Me.GridMP.MainView = Me.GridView1
        Me.GridMP.Name = "GridMP"
        Me.GridMP.Size = New System.Drawing.Size(1298, 183)
        Me.GridMP.TabIndex = 7
        Me.GridMP.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridMP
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
        'PanelMP
        '
        Me.PanelMP.Controls.Add(Me.ChRelacionarMP_PT)
        Me.PanelMP.Controls.Add(Me.GrFiltroMP)
        Me.PanelMP.Controls.Add(Me.TArticuloMP)
        Me.PanelMP.Controls.Add(Me.LArticuloMP)
        Me.PanelMP.Controls.Add(Me.LinkMateriaPrima)
        Me.PanelMP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMP.Location = New System.Drawing.Point(0, 0)
        Me.PanelMP.Name = "PanelMP"
        Me.PanelMP.Size = New System.Drawing.Size(1298, 43)
        Me.PanelMP.TabIndex = 5
        '
        'ChRelacionarMP_PT
        '
        Me.ChRelacionarMP_PT.Location = New System.Drawing.Point(340, 12)
        Me.ChRelacionarMP_PT.MenuManager = Me.barManager1
        Me.ChRelacionarMP_PT.Name = "ChRelacionarMP_PT"
        Me.ChRelacionarMP_PT.Properties.Caption = "Relacionar MP y PT"
        Me.ChRelacionarMP_PT.Size = New System.Drawing.Size(168, 19)
        Me.ChRelacionarMP_PT.TabIndex = 8
        Me.ChRelacionarMP_PT.ToolTip = "Los filtros se aplicarán sólo a la materia prima y se obtendrá todo el producto q" & _
    "ue tenga como origen dicha materia prima"
        '
        'GrFiltroMP
        '
        Me.GrFiltroMP.Controls.Add(Me.CoDestinoMPDetalle)
        Me.GrFiltroMP.Controls.Add(Me.LDestinoMP)
        Me.GrFiltroMP.Controls.Add(Me.CoOrigenMPDetalle)
        Me.GrFiltroMP.Controls.Add(Me.CoOrigenMP)
        Me.GrFiltroMP.Controls.Add(Me.LOrigenMP)
        Me.GrFiltroMP.Location = New System.Drawing.Point(514, 4)
        Me.GrFiltroMP.Name = "GrFiltroMP"
        Me.GrFiltroMP.Size = New System.Drawing.Size(434, 33)
        Me.GrFiltroMP.TabIndex = 4
        Me.GrFiltroMP.Visible = False
        '
        'CoDestinoMPDetalle
        '
        Me.CoDestinoMPDetalle.Location = New System.Drawing.Point(332, 6)
        Me.CoDestinoMPDetalle.MenuManager = Me.barManager1
        Me.CoDestinoMPDetalle.Name = "CoDestinoMPDetalle"
        Me.CoDestinoMPDetalle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDestinoMPDetalle.Size = New System.Drawing.Size(87, 20)
        Me.CoDestinoMPDetalle.TabIndex = 11
        '
        'LDestinoMP
        '
        Me.LDestinoMP.Location = New System.Drawing.Point(271, 9)
        Me.LDestinoMP.Name = "LDestinoMP"
        Me.LDestinoMP.Size = New System.Drawing.Size(53, 13)
        Me.LDestinoMP.TabIndex = 10
        Me.LDestinoMP.Text = "Destino MP"
        '
        'CoOrigenMPDetalle
        '
        Me.CoOrigenMPDetalle.Location = New System.Drawing.Point(163, 6)
        Me.CoOrigenMPDetalle.MenuManager = Me.barManager1
        Me.CoOrigenMPDetalle.Name = "CoOrigenMPDetalle"
        Me.CoOrigenMPDetalle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoOrigenMPDetalle.Size = New System.Drawing.Size(87, 20)
        Me.CoOrigenMPDetalle.TabIndex = 9
        '
        'CoOrigenMP
        '
        Me.CoOrigenMP.Location = New System.Drawing.Point(70, 6)
        Me.CoOrigenMP.MenuManager = Me.barManager1
        Me.CoOrigenMP.Name = "CoOrigenMP"
        Me.CoOrigenMP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoOrigenMP.Size = New System.Drawing.Size(87, 20)
        Me.CoOrigenMP.TabIndex = 8
        '
        'LOrigenMP
        '
        Me.LOrigenMP.Location = New System.Drawing.Point(9, 9)
        Me.LOrigenMP.Name = "LOrigenMP"
        Me.LOrigenMP.Size = New System.Drawing.Size(49, 13)
        Me.LOrigenMP.TabIndex = 7
        Me.LOrigenMP.Text = "Origen MP"
        '
        'TArticuloMP
        '
        Me.TArticuloMP.Location = New System.Drawing.Point(229, 13)
        Me.TArticuloMP.MenuManager = Me.barManager1
        Me.TArticuloMP.Name = "TArticuloMP"
        Me.TArticuloMP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TArticuloMP.Size = New System.Drawing.Size(96, 20)
        Me.TArticuloMP.TabIndex = 3
        '
        'LArticuloMP
        '
        Me.LArticuloMP.Location = New System.Drawing.Point(165, 16)
        Me.LArticuloMP.Name = "LArticuloMP"
        Me.LArticuloMP.Size = New System.Drawing.Size(58, 13)
        Me.LArticuloMP.TabIndex = 2
        Me.LArticuloMP.Text = "Artículos MP"
        '
        'LinkMateriaPrima
        '
        Me.LinkMateriaPrima.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LinkMateriaPrima.Appearance.Options.UseFont = True
        Me.LinkMateriaPrima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkMateriaPrima.Location = New System.Drawing.Point(12, 12)
        Me.LinkMateriaPrima.Name = "LinkMateriaPrima"
        Me.LinkMateriaPrima.Size = New System.Drawing.Size(139, 19)
        Me.LinkMateriaPrima.TabIndex = 0
        Me.LinkMateriaPrima.Text = "MATERIA PRIMA"
        '
        'GridPT
        '
        Me.GridPT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPT.Location = New System.Drawing.Point(0, 43)
        Me.GridPT.MainView = Me.GridView2
        Me.GridPT.Name = "GridPT"
        Me.GridPT.Size = New System.Drawing.Size(1298, 257)
        Me.GridPT.TabIndex = 7
        Me.GridPT.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridPT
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
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.TPuestoPT)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.TTipoRegistroPT)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.ChArtFinal)
        Me.PanelControl1.Controls.Add(Me.GrFiltroPT)
        Me.PanelControl1.Controls.Add(Me.BTrazabilidad)
        Me.PanelControl1.Controls.Add(Me.TArticuloPT)
        Me.PanelControl1.Controls.Add(Me.LArticuloPT)
        Me.PanelControl1.Controls.Add(Me.LinkProducto)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1298, 43)
        Me.PanelControl1.TabIndex = 6
        '
        'TPuestoPT
        '
        Me.TPuestoPT.Location = New System.Drawing.Point(1167, 11)
        Me.TPuestoPT.MenuManager = Me.barManager1
        Me.TPuestoPT.Name = "TPuestoPT"
        Me.TPuestoPT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TPuestoPT.Size = New System.Drawing.Size(76, 20)
        Me.TPuestoPT.TabIndex = 27
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(1128, 14)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl5.TabIndex = 26
        Me.LabelControl5.Text = "Puesto"
        '
        'TTipoRegistroPT
        '
        Me.TTipoRegistroPT.Location = New System.Drawing.Point(1040, 11)
        Me.TTipoRegistroPT.MenuManager = Me.barManager1
        Me.TTipoRegistroPT.Name = "TTipoRegistroPT"
        Me.TTipoRegistroPT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipoRegistroPT.Size = New System.Drawing.Size(76, 20)
        Me.TTipoRegistroPT.TabIndex = 25
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(976, 14)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl4.TabIndex = 24
        Me.LabelControl4.Text = "Tipo registro"
        '
        'ChArtFinal
        '
        Me.ChArtFinal.EditValue = True
        Me.ChArtFinal.Enabled = False
        Me.ChArtFinal.Location = New System.Drawing.Point(419, 12)
        Me.ChArtFinal.MenuManager = Me.barManager1
        Me.ChArtFinal.Name = "ChArtFinal"
        Me.ChArtFinal.Properties.Caption = "Art.final MP"
        Me.ChArtFinal.Size = New System.Drawing.Size(75, 19)
        Me.ChArtFinal.TabIndex = 8
        '
        'GrFiltroPT
        '
        Me.GrFiltroPT.Controls.Add(Me.CoDestinoPTDetalle)
        Me.GrFiltroPT.Controls.Add(Me.LDestinoPT)
        Me.GrFiltroPT.Controls.Add(Me.CoDestinoPT)
        Me.GrFiltroPT.Controls.Add(Me.CoOrigenPTDetalle)
        Me.GrFiltroPT.Controls.Add(Me.LOrigenPT)
        Me.GrFiltroPT.Location = New System.Drawing.Point(514, 5)
        Me.GrFiltroPT.Name = "GrFiltroPT"
        Me.GrFiltroPT.Size = New System.Drawing.Size(434, 33)
        Me.GrFiltroPT.TabIndex = 7
        Me.GrFiltroPT.Visible = False
        '
        'CoDestinoPTDetalle
        '
        Me.CoDestinoPTDetalle.Location = New System.Drawing.Point(332, 6)
        Me.CoDestinoPTDetalle.MenuManager = Me.barManager1
        Me.CoDestinoPTDetalle.Name = "CoDestinoPTDetalle"
        Me.CoDestinoPTDetalle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDestinoPTDetalle.Size = New System.Drawing.Size(87, 20)
        Me.CoDestinoPTDetalle.TabIndex = 11
        '
        'LDestinoPT
        '
        Me.LDestinoPT.Location = New System.Drawing.Point(181, 9)
        Me.LDestinoPT.Name = "LDestinoPT"
        Me.LDestinoPT.Size = New System.Drawing.Size(51, 13)
        Me.LDestinoPT.TabIndex = 10
        Me.LDestinoPT.Text = "Destino PT"
        '
        'CoDestinoPT
        '
        Me.CoDestinoPT.Location = New System.Drawing.Point(239, 6)
        Me.CoDestinoPT.MenuManager = Me.barManager1
        Me.CoDestinoPT.Name = "CoDestinoPT"
        Me.CoDestinoPT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDestinoPT.Size = New System.Drawing.Size(87, 20)
        Me.CoDestinoPT.TabIndex = 9
        '
        'CoOrigenPTDetalle
        '
        Me.CoOrigenPTDetalle.Location = New System.Drawing.Point(70, 6)
        Me.CoOrigenPTDetalle.MenuManager = Me.barManager1
        Me.CoOrigenPTDetalle.Name = "CoOrigenPTDetalle"
        Me.CoOrigenPTDetalle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoOrigenPTDetalle.Size = New System.Drawing.Size(87, 20)
        Me.CoOrigenPTDetalle.TabIndex = 8
        '
        'LOrigenPT
        '
        Me.LOrigenPT.Location = New System.Drawing.Point(9, 9)
        Me.LOrigenPT.Name = "LOrigenPT"
        Me.LOrigenPT.Size = New System.Drawing.Size(47, 13)
        Me.LOrigenPT.TabIndex = 7
        Me.LOrigenPT.Text = "Origen PT"
        '
        'BTrazabilidad
        '
        Me.BTrazabilidad.Location = New System.Drawing.Point(331, 10)
        Me.BTrazabilidad.Name = "BTrazabilidad"
        Me.BTrazabilidad.Size = New System.Drawing.Size(82, 23)
        Me.BTrazabilidad.TabIndex = 6
        Me.BTrazabilidad.Text = "Trazabilidad"
        '
        'TArticuloPT
        '
        Me.TArticuloPT.Location = New System.Drawing.Point(229, 12)
        Me.TArticuloPT.MenuManager = Me.barManager1
        Me.TArticuloPT.Name = "TArticuloPT"
        Me.TArticuloPT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TArticuloPT.Size = New System.Drawing.Size(96, 20)
        Me.TArticuloPT.TabIndex = 5
        '
        'LArticuloPT
        '
        Me.LArticuloPT.Location = New System.Drawing.Point(165, 15)
        Me.LArticuloPT.Name = "LArticuloPT"
        Me.LArticuloPT.Size = New System.Drawing.Size(56, 13)
        Me.LArticuloPT.TabIndex = 4
        Me.LArticuloPT.Text = "Artículos PT"
        '
        'LinkProducto
        '
        Me.LinkProducto.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LinkProducto.Appearance.Options.UseFont = True
        Me.LinkProducto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkProducto.Location = New System.Drawing.Point(12, 12)
        Me.LinkProducto.Name = "LinkProducto"
        Me.LinkProducto.Size = New System.Drawing.Size(93, 19)
        Me.LinkProducto.TabIndex = 0
        Me.LinkProducto.Text = "PRODUCTO"
        '
        'XF_Escandallo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1298, 761)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_Escandallo"
        Me.Text = "Escandallo"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TCrotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TIdOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrOpciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrOpciones.ResumeLayout(False)
        Me.GrOpciones.PerformLayout()
        CType(Me.ChArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChGenerico.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerMasFiltros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TReagrupacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMostrarSoloDefinitivos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoTipoEscandallo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChSoloPesoDistintoCero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChSoloLoteMayorCero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChUsarFechaDeCreacionProducto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrProduccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrProduccion.ResumeLayout(False)
        Me.GrProduccion.PerformLayout()
        CType(Me.TProceso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoTr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOprod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TParte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOperario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDespiece.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPartida.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSeriePr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLote2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.GridMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMP.ResumeLayout(False)
        Me.PanelMP.PerformLayout()
        CType(Me.ChRelacionarMP_PT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrFiltroMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFiltroMP.ResumeLayout(False)
        Me.GrFiltroMP.PerformLayout()
        CType(Me.CoDestinoMPDetalle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoOrigenMPDetalle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoOrigenMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArticuloMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TPuestoPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoRegistroPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChArtFinal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrFiltroPT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFiltroPT.ResumeLayout(False)
        Me.GrFiltroPT.PerformLayout()
        CType(Me.CoDestinoPTDetalle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoDestinoPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoOrigenPTDetalle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArticuloPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
