Partial Class frmContrato
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContrato))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Grabar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GrabarCerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.SL_TipoContrato = New DorraLor.StrSearchLookupEdit()
        Me.RaCompraVenta = New DevExpress.XtraEditors.RadioGroup()
        Me.CoEstado = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LNombre = New DevExpress.XtraEditors.LabelControl()
        Me.TCodigo = New DevExpress.XtraEditors.TextEdit()
        Me.LCodigo = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.LIdContrato = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTop2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.TImporteEur = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.GrTercero = New DevExpress.XtraEditors.GroupControl()
        Me.SL_Centro = New DorraLor.StrSearchLookupEdit()
        Me.SL_Tercero = New DorraLor.StrSearchLookupEdit()
        Me.SL_TipoTercero = New DorraLor.StrSearchLookupEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CoDocumentos = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.GrVigencia = New DevExpress.XtraEditors.GroupControl()
        Me.TVigenteHasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LVigenteHasta = New DevExpress.XtraEditors.LabelControl()
        Me.TVigenteDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.LVigenteDesde = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TCambioEur = New DevExpress.XtraEditors.TextEdit()
        Me.LCambioEur = New DevExpress.XtraEditors.LabelControl()
        Me.CoMoneda = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.SL_Tarifa = New DorraLor.StrSearchLookupEdit()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageLineas = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitCLineas = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridLineas = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopLineas1 = New DevExpress.XtraEditors.PanelControl()
        Me.LNombreRenovacion = New DevExpress.XtraEditors.LabelControl()
        Me.LIdRenovacion = New DevExpress.XtraEditors.LabelControl()
        Me.BRenovacionMas = New DevExpress.XtraEditors.SimpleButton()
        Me.BRenovacionMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.BBajarLinea = New DevExpress.XtraEditors.SimpleButton()
        Me.BSubirLinea = New DevExpress.XtraEditors.SimpleButton()
        Me.BBorrarLinea = New DevExpress.XtraEditors.SimpleButton()
        Me.LLineas = New DevExpress.XtraEditors.LabelControl()
        Me.BNuevaLinea = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelPrecio = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.TLinImporteEur = New DevExpress.XtraEditors.TextEdit()
        Me.TImporteContrato = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecioNeto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.TPorcDto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.TDto3 = New DevExpress.XtraEditors.TextEdit()
        Me.TDto2 = New DevExpress.XtraEditors.TextEdit()
        Me.TDto1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecio = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.RaPrecio = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelCantidad = New DevExpress.XtraEditors.PanelControl()
        Me.TCantidadEstimada = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.TMaximoTotal = New DevExpress.XtraEditors.TextEdit()
        Me.TMinimoTotal = New DevExpress.XtraEditors.TextEdit()
        Me.LCantidadTotal = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.TMaximoPeriodo = New DevExpress.XtraEditors.TextEdit()
        Me.TMinimoPeriodo = New DevExpress.XtraEditors.TextEdit()
        Me.LCantidadPeriodo = New DevExpress.XtraEditors.LabelControl()
        Me.TCantidadDoc = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TMaximoDoc = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TMinimoDoc = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LCantidadDoc = New DevExpress.XtraEditors.LabelControl()
        Me.PanelArticulo = New DevExpress.XtraEditors.PanelControl()
        Me.CoUdPrecio = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LUdPrecio = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.CoTipoPrecio = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TDescripcion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.SL_Articulo = New DorraLor.StrSearchLookupEdit()
        Me.PanelIdLinea = New DevExpress.XtraEditors.PanelControl()
        Me.CoPeriodo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.TOrden = New DevExpress.XtraEditors.TextEdit()
        Me.LOrden = New DevExpress.XtraEditors.LabelControl()
        Me.TLinea = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTopLineas2 = New DevExpress.XtraEditors.PanelControl()
        Me.BCancelarLinea = New DevExpress.XtraEditors.SimpleButton()
        Me.BGrabarLinea = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageCabecera = New DevExpress.XtraTab.XtraTabPage()
        Me.GrTarifa = New DevExpress.XtraEditors.GroupControl()
        Me.LTarifaTercero = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageRenovaciones = New DevExpress.XtraTab.XtraTabPage()
        Me.GridRenovaciones = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageFirmas = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageSeguimiento = New DevExpress.XtraTab.XtraTabPage()
        Me.GridDocs = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopSeguimiento = New DevExpress.XtraEditors.PanelControl()
        Me.BAbrirDoc = New DevExpress.XtraEditors.SimpleButton()
        Me.LDocumentos = New DevExpress.XtraEditors.LabelControl()
        Me.GrDocumentos = New DevExpress.XtraEditors.GroupControl()
        Me.TImpFacturas = New DevExpress.XtraEditors.TextEdit()
        Me.TNFacturas = New DevExpress.XtraEditors.TextEdit()
        Me.LFacturas = New DevExpress.XtraEditors.LabelControl()
        Me.TImpAlbaranes = New DevExpress.XtraEditors.TextEdit()
        Me.TNAlbaranes = New DevExpress.XtraEditors.TextEdit()
        Me.LAlbaranes = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.TImpPedidos = New DevExpress.XtraEditors.TextEdit()
        Me.TNPedidos = New DevExpress.XtraEditors.TextEdit()
        Me.LPedidos = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageVinculos = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageObservaciones = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageLog = New DevExpress.XtraTab.XtraTabPage()
        Me.GridLog = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopLog = New DevExpress.XtraEditors.PanelControl()
        Me.TUsuarioAnulacion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaAnulacion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TUsuarioModifica = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaModifica = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TUsuarioCrea = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaCrea = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.RaCompraVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoEstado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodigo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop2.SuspendLayout()
        CType(Me.TImporteEur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrTercero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTercero.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CoDocumentos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrVigencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrVigencia.SuspendLayout()
        CType(Me.TVigenteHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TVigenteDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TCambioEur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoMoneda.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageLineas.SuspendLayout()
        CType(Me.SplitCLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCLineas.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCLineas.Panel1.SuspendLayout()
        CType(Me.SplitCLineas.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCLineas.Panel2.SuspendLayout()
        Me.SplitCLineas.SuspendLayout()
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopLineas1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopLineas1.SuspendLayout()
        CType(Me.PanelPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPrecio.SuspendLayout()
        CType(Me.TLinImporteEur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TImporteContrato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecioNeto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPorcDto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDto3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDto2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDto1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaPrecio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCantidad.SuspendLayout()
        CType(Me.TCantidadEstimada.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMaximoTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMinimoTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMaximoPeriodo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMinimoPeriodo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCantidadDoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMaximoDoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMinimoDoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelArticulo.SuspendLayout()
        CType(Me.CoUdPrecio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoTipoPrecio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDescripcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelIdLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIdLinea.SuspendLayout()
        CType(Me.CoPeriodo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOrden.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopLineas2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopLineas2.SuspendLayout()
        Me.XtraTabPageCabecera.SuspendLayout()
        CType(Me.GrTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTarifa.SuspendLayout()
        Me.XtraTabPageRenovaciones.SuspendLayout()
        CType(Me.GridRenovaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageSeguimiento.SuspendLayout()
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopSeguimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopSeguimiento.SuspendLayout()
        CType(Me.GrDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDocumentos.SuspendLayout()
        CType(Me.TImpFacturas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNFacturas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TImpAlbaranes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNAlbaranes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TImpPedidos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNPedidos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObservaciones.SuspendLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageLog.SuspendLayout()
        CType(Me.GridLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopLog.SuspendLayout()
        CType(Me.TUsuarioAnulacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaAnulacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUsuarioModifica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaModifica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUsuarioCrea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaCrea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Grabar, Me.BBI_GrabarCerrar, Me.BBI_Cancelar})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 3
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Grabar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GrabarCerrar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_Grabar
        '
        Me.BBI_Grabar.Caption = "Grabar"
        Me.BBI_Grabar.Id = 0
        Me.BBI_Grabar.ImageOptions.Image = CType(resources.GetObject("BBI_Grabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Grabar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Grabar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Grabar.Name = "BBI_Grabar"
        Me.BBI_Grabar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_GrabarCerrar
        '
        Me.BBI_GrabarCerrar.Caption = "Grabar y cerrar"
        Me.BBI_GrabarCerrar.Id = 1
        Me.BBI_GrabarCerrar.ImageOptions.Image = CType(resources.GetObject("BBI_GrabarCerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_GrabarCerrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_GrabarCerrar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_GrabarCerrar.Name = "BBI_GrabarCerrar"
        Me.BBI_GrabarCerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cancelar
        '
        Me.BBI_Cancelar.Caption = "Cancelar"
        Me.BBI_Cancelar.Id = 2
        Me.BBI_Cancelar.ImageOptions.Image = CType(resources.GetObject("BBI_Cancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Cancelar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Cancelar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Cancelar.Name = "BBI_Cancelar"
        Me.BBI_Cancelar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(5, 5)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(998, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(5, 733)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(998, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(5, 50)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 683)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1003, 50)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 683)
        '
        'PanelTop
        '
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.SL_TipoContrato)
        Me.PanelTop.Controls.Add(Me.RaCompraVenta)
        Me.PanelTop.Controls.Add(Me.CoEstado)
        Me.PanelTop.Controls.Add(Me.TNombre)
        Me.PanelTop.Controls.Add(Me.LabelControl2)
        Me.PanelTop.Controls.Add(Me.LNombre)
        Me.PanelTop.Controls.Add(Me.TCodigo)
        Me.PanelTop.Controls.Add(Me.LCodigo)
        Me.PanelTop.Controls.Add(Me.TextEdit1)
        Me.PanelTop.Controls.Add(Me.LIdContrato)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(5, 50)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(998, 68)
        Me.PanelTop.TabIndex = 4
        '
        'SL_TipoContrato
        '
        Me.SL_TipoContrato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_TipoContrato.AnchoTitulo = 39
        Me.SL_TipoContrato.BackColor = System.Drawing.Color.Transparent
        Me.SL_TipoContrato.campoCodigo = Nothing
        Me.SL_TipoContrato.campoId = Nothing
        Me.SL_TipoContrato.campoNombre = Nothing
        Me.SL_TipoContrato.db = Nothing
        Me.SL_TipoContrato.dt = Nothing
        Me.SL_TipoContrato.EditValue = ""
        Me.SL_TipoContrato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_TipoContrato.instruccionSql = Nothing
        Me.SL_TipoContrato.Location = New System.Drawing.Point(194, 37)
        Me.SL_TipoContrato.Name = "SL_TipoContrato"
        Me.SL_TipoContrato.Size = New System.Drawing.Size(662, 20)
        Me.SL_TipoContrato.TabIndex = 257
        Me.SL_TipoContrato.Tag = ""
        Me.SL_TipoContrato.Titulo = "Tipo"
        Me.SL_TipoContrato.ValorCodigo = ""
        Me.SL_TipoContrato.ValorId = 0
        '
        'RaCompraVenta
        '
        Me.RaCompraVenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaCompraVenta.Location = New System.Drawing.Point(862, 11)
        Me.RaCompraVenta.MenuManager = Me.barManager1
        Me.RaCompraVenta.Name = "RaCompraVenta"
        Me.RaCompraVenta.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Compra"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Venta")})
        Me.RaCompraVenta.Size = New System.Drawing.Size(125, 46)
        Me.RaCompraVenta.TabIndex = 11
        '
        'CoEstado
        '
        Me.CoEstado.Location = New System.Drawing.Point(75, 39)
        Me.CoEstado.MenuManager = Me.barManager1
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoEstado.Size = New System.Drawing.Size(107, 20)
        Me.CoEstado.TabIndex = 9
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(388, 11)
        Me.TNombre.MenuManager = Me.barManager1
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(468, 20)
        Me.TNombre.TabIndex = 10
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 42)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "Estado"
        '
        'LNombre
        '
        Me.LNombre.Location = New System.Drawing.Point(340, 14)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(37, 13)
        Me.LNombre.TabIndex = 9
        Me.LNombre.Text = "Nombre"
        '
        'TCodigo
        '
        Me.TCodigo.Location = New System.Drawing.Point(233, 13)
        Me.TCodigo.MenuManager = Me.barManager1
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(97, 20)
        Me.TCodigo.TabIndex = 8
        '
        'LCodigo
        '
        Me.LCodigo.Location = New System.Drawing.Point(194, 14)
        Me.LCodigo.Name = "LCodigo"
        Me.LCodigo.Size = New System.Drawing.Size(33, 13)
        Me.LCodigo.TabIndex = 7
        Me.LCodigo.Text = "Código"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(75, 13)
        Me.TextEdit1.MenuManager = Me.barManager1
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(107, 20)
        Me.TextEdit1.TabIndex = 6
        '
        'LIdContrato
        '
        Me.LIdContrato.Location = New System.Drawing.Point(10, 14)
        Me.LIdContrato.Name = "LIdContrato"
        Me.LIdContrato.Size = New System.Drawing.Size(54, 13)
        Me.LIdContrato.TabIndex = 5
        Me.LIdContrato.Text = "Id contrato"
        '
        'PanelTop2
        '
        Me.PanelTop2.Controls.Add(Me.LabelControl20)
        Me.PanelTop2.Controls.Add(Me.TImporteEur)
        Me.PanelTop2.Controls.Add(Me.LabelControl11)
        Me.PanelTop2.Controls.Add(Me.GrTercero)
        Me.PanelTop2.Controls.Add(Me.GroupControl1)
        Me.PanelTop2.Controls.Add(Me.GrVigencia)
        Me.PanelTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop2.Location = New System.Drawing.Point(5, 118)
        Me.PanelTop2.Name = "PanelTop2"
        Me.PanelTop2.Size = New System.Drawing.Size(998, 125)
        Me.PanelTop2.TabIndex = 258
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(262, 98)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl20.TabIndex = 33
        Me.LabelControl20.Text = "€"
        '
        'TImporteEur
        '
        Me.TImporteEur.Location = New System.Drawing.Point(123, 95)
        Me.TImporteEur.MenuManager = Me.barManager1
        Me.TImporteEur.Name = "TImporteEur"
        Me.TImporteEur.Properties.ReadOnly = True
        Me.TImporteEur.Size = New System.Drawing.Size(135, 20)
        Me.TImporteEur.TabIndex = 32
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(10, 98)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl11.TabIndex = 26
        Me.LabelControl11.Text = "Importe de contrato"
        '
        'GrTercero
        '
        Me.GrTercero.Controls.Add(Me.SL_Centro)
        Me.GrTercero.Controls.Add(Me.SL_Tercero)
        Me.GrTercero.Controls.Add(Me.SL_TipoTercero)
        Me.GrTercero.Location = New System.Drawing.Point(395, 6)
        Me.GrTercero.Name = "GrTercero"
        Me.GrTercero.Size = New System.Drawing.Size(592, 105)
        Me.GrTercero.TabIndex = 11
        Me.GrTercero.Text = "Tercero"
        '
        'SL_Centro
        '
        Me.SL_Centro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_Centro.AnchoTitulo = 80
        Me.SL_Centro.BackColor = System.Drawing.Color.Transparent
        Me.SL_Centro.campoCodigo = Nothing
        Me.SL_Centro.campoId = Nothing
        Me.SL_Centro.campoNombre = Nothing
        Me.SL_Centro.db = Nothing
        Me.SL_Centro.dt = Nothing
        Me.SL_Centro.EditValue = ""
        Me.SL_Centro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_Centro.instruccionSql = Nothing
        Me.SL_Centro.Location = New System.Drawing.Point(7, 78)
        Me.SL_Centro.Name = "SL_Centro"
        Me.SL_Centro.Size = New System.Drawing.Size(576, 20)
        Me.SL_Centro.TabIndex = 260
        Me.SL_Centro.Tag = ""
        Me.SL_Centro.Titulo = "Centro"
        Me.SL_Centro.ValorCodigo = ""
        Me.SL_Centro.ValorId = 0
        '
        'SL_Tercero
        '
        Me.SL_Tercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_Tercero.AnchoTitulo = 80
        Me.SL_Tercero.BackColor = System.Drawing.Color.Transparent
        Me.SL_Tercero.campoCodigo = Nothing
        Me.SL_Tercero.campoId = Nothing
        Me.SL_Tercero.campoNombre = Nothing
        Me.SL_Tercero.db = Nothing
        Me.SL_Tercero.dt = Nothing
        Me.SL_Tercero.EditValue = ""
        Me.SL_Tercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_Tercero.instruccionSql = Nothing
        Me.SL_Tercero.Location = New System.Drawing.Point(7, 52)
        Me.SL_Tercero.Name = "SL_Tercero"
        Me.SL_Tercero.Size = New System.Drawing.Size(576, 20)
        Me.SL_Tercero.TabIndex = 259
        Me.SL_Tercero.Tag = ""
        Me.SL_Tercero.Titulo = "Tercero"
        Me.SL_Tercero.ValorCodigo = ""
        Me.SL_Tercero.ValorId = 0
        '
        'SL_TipoTercero
        '
        Me.SL_TipoTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_TipoTercero.AnchoTitulo = 80
        Me.SL_TipoTercero.BackColor = System.Drawing.Color.Transparent
        Me.SL_TipoTercero.campoCodigo = Nothing
        Me.SL_TipoTercero.campoId = Nothing
        Me.SL_TipoTercero.campoNombre = Nothing
        Me.SL_TipoTercero.db = Nothing
        Me.SL_TipoTercero.dt = Nothing
        Me.SL_TipoTercero.EditValue = ""
        Me.SL_TipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_TipoTercero.instruccionSql = Nothing
        Me.SL_TipoTercero.Location = New System.Drawing.Point(7, 26)
        Me.SL_TipoTercero.Name = "SL_TipoTercero"
        Me.SL_TipoTercero.Size = New System.Drawing.Size(576, 20)
        Me.SL_TipoTercero.TabIndex = 258
        Me.SL_TipoTercero.Tag = ""
        Me.SL_TipoTercero.Titulo = "Tipo de tercero"
        Me.SL_TipoTercero.ValorCodigo = ""
        Me.SL_TipoTercero.ValorId = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.CoDocumentos)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Location = New System.Drawing.Point(215, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(175, 81)
        Me.GroupControl1.TabIndex = 10
        Me.GroupControl1.Text = "Documentos a generar"
        '
        'CoDocumentos
        '
        Me.CoDocumentos.Location = New System.Drawing.Point(75, 27)
        Me.CoDocumentos.MenuManager = Me.barManager1
        Me.CoDocumentos.Name = "CoDocumentos"
        Me.CoDocumentos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDocumentos.Size = New System.Drawing.Size(92, 20)
        Me.CoDocumentos.TabIndex = 9
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(11, 29)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl8.TabIndex = 8
        Me.LabelControl8.Text = "Documentos"
        '
        'GrVigencia
        '
        Me.GrVigencia.Controls.Add(Me.TVigenteHasta)
        Me.GrVigencia.Controls.Add(Me.LVigenteHasta)
        Me.GrVigencia.Controls.Add(Me.TVigenteDesde)
        Me.GrVigencia.Controls.Add(Me.LVigenteDesde)
        Me.GrVigencia.Location = New System.Drawing.Point(8, 6)
        Me.GrVigencia.Name = "GrVigencia"
        Me.GrVigencia.Size = New System.Drawing.Size(200, 81)
        Me.GrVigencia.TabIndex = 9
        Me.GrVigencia.Text = "Vigencia del contrato"
        '
        'TVigenteHasta
        '
        Me.TVigenteHasta.Location = New System.Drawing.Point(66, 52)
        Me.TVigenteHasta.MenuManager = Me.barManager1
        Me.TVigenteHasta.Name = "TVigenteHasta"
        Me.TVigenteHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TVigenteHasta.Size = New System.Drawing.Size(114, 20)
        Me.TVigenteHasta.TabIndex = 11
        '
        'LVigenteHasta
        '
        Me.LVigenteHasta.Location = New System.Drawing.Point(14, 55)
        Me.LVigenteHasta.Name = "LVigenteHasta"
        Me.LVigenteHasta.Size = New System.Drawing.Size(28, 13)
        Me.LVigenteHasta.TabIndex = 10
        Me.LVigenteHasta.Text = "Hasta"
        '
        'TVigenteDesde
        '
        Me.TVigenteDesde.Location = New System.Drawing.Point(66, 26)
        Me.TVigenteDesde.MenuManager = Me.barManager1
        Me.TVigenteDesde.Name = "TVigenteDesde"
        Me.TVigenteDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TVigenteDesde.Size = New System.Drawing.Size(114, 20)
        Me.TVigenteDesde.TabIndex = 9
        '
        'LVigenteDesde
        '
        Me.LVigenteDesde.Location = New System.Drawing.Point(14, 29)
        Me.LVigenteDesde.Name = "LVigenteDesde"
        Me.LVigenteDesde.Size = New System.Drawing.Size(30, 13)
        Me.LVigenteDesde.TabIndex = 8
        Me.LVigenteDesde.Text = "Desde"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TCambioEur)
        Me.GroupControl2.Controls.Add(Me.LCambioEur)
        Me.GroupControl2.Controls.Add(Me.CoMoneda)
        Me.GroupControl2.Controls.Add(Me.LabelControl29)
        Me.GroupControl2.Location = New System.Drawing.Point(9, 8)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(217, 80)
        Me.GroupControl2.TabIndex = 263
        Me.GroupControl2.Text = "Moneda"
        '
        'TCambioEur
        '
        Me.TCambioEur.Location = New System.Drawing.Point(71, 51)
        Me.TCambioEur.MenuManager = Me.barManager1
        Me.TCambioEur.Name = "TCambioEur"
        Me.TCambioEur.Size = New System.Drawing.Size(136, 20)
        Me.TCambioEur.TabIndex = 11
        '
        'LCambioEur
        '
        Me.LCambioEur.Location = New System.Drawing.Point(7, 54)
        Me.LCambioEur.Name = "LCambioEur"
        Me.LCambioEur.Size = New System.Drawing.Size(44, 13)
        Me.LCambioEur.TabIndex = 10
        Me.LCambioEur.Text = "Cambio €"
        '
        'CoMoneda
        '
        Me.CoMoneda.Location = New System.Drawing.Point(71, 26)
        Me.CoMoneda.MenuManager = Me.barManager1
        Me.CoMoneda.Name = "CoMoneda"
        Me.CoMoneda.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoMoneda.Size = New System.Drawing.Size(136, 20)
        Me.CoMoneda.TabIndex = 9
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(7, 29)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl29.TabIndex = 8
        Me.LabelControl29.Text = "Moneda"
        '
        'SL_Tarifa
        '
        Me.SL_Tarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_Tarifa.AnchoTitulo = 0
        Me.SL_Tarifa.BackColor = System.Drawing.Color.Transparent
        Me.SL_Tarifa.campoCodigo = Nothing
        Me.SL_Tarifa.campoId = Nothing
        Me.SL_Tarifa.campoNombre = Nothing
        Me.SL_Tarifa.db = Nothing
        Me.SL_Tarifa.dt = Nothing
        Me.SL_Tarifa.EditValue = ""
        Me.SL_Tarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_Tarifa.instruccionSql = Nothing
        Me.SL_Tarifa.Location = New System.Drawing.Point(13, 26)
        Me.SL_Tarifa.Name = "SL_Tarifa"
        Me.SL_Tarifa.Size = New System.Drawing.Size(721, 20)
        Me.SL_Tarifa.TabIndex = 262
        Me.SL_Tarifa.Tag = ""
        Me.SL_Tarifa.Titulo = "Tarifa"
        Me.SL_Tarifa.ValorCodigo = ""
        Me.SL_Tarifa.ValorId = 0
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(5, 243)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageLineas
        Me.XtraTabC.Size = New System.Drawing.Size(998, 490)
        Me.XtraTabC.TabIndex = 9
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageCabecera, Me.XtraTabPageLineas, Me.XtraTabPageRenovaciones, Me.XtraTabPageFirmas, Me.XtraTabPageSeguimiento, Me.XtraTabPageVinculos, Me.XtraTabPageObservaciones, Me.XtraTabPageLog})
        '
        'XtraTabPageLineas
        '
        Me.XtraTabPageLineas.Controls.Add(Me.SplitCLineas)
        Me.XtraTabPageLineas.Name = "XtraTabPageLineas"
        Me.XtraTabPageLineas.Padding = New System.Windows.Forms.Padding(5)
        Me.XtraTabPageLineas.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageLineas.Text = "Líneas"
        '
        'SplitCLineas
        '
        Me.SplitCLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCLineas.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCLineas.Location = New System.Drawing.Point(5, 5)
        Me.SplitCLineas.Name = "SplitCLineas"
        '
        'SplitCLineas.Panel1
        '
        Me.SplitCLineas.Panel1.Controls.Add(Me.GridLineas)
        Me.SplitCLineas.Panel1.Controls.Add(Me.PanelTopLineas1)
        Me.SplitCLineas.Panel1.Text = "Panel1"
        '
        'SplitCLineas.Panel2
        '
        Me.SplitCLineas.Panel2.Controls.Add(Me.PanelPrecio)
        Me.SplitCLineas.Panel2.Controls.Add(Me.PanelCantidad)
        Me.SplitCLineas.Panel2.Controls.Add(Me.PanelArticulo)
        Me.SplitCLineas.Panel2.Controls.Add(Me.PanelIdLinea)
        Me.SplitCLineas.Panel2.Controls.Add(Me.PanelTopLineas2)
        Me.SplitCLineas.Panel2.Text = "Panel2"
        Me.SplitCLineas.Size = New System.Drawing.Size(986, 455)
        Me.SplitCLineas.SplitterPosition = 339
        Me.SplitCLineas.TabIndex = 259
        Me.SplitCLineas.Text = "SplitContainerControl1"
        '
        'GridLineas
        '
        Me.GridLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineas.Location = New System.Drawing.Point(0, 39)
        Me.GridLineas.MainView = Me.GridView1
        Me.GridLineas.MenuManager = Me.barManager1
        Me.GridLineas.Name = "GridLineas"
        Me.GridLineas.Size = New System.Drawing.Size(637, 416)
        Me.GridLineas.TabIndex = 1
        Me.GridLineas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridLineas
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelTopLineas1
        '
        Me.PanelTopLineas1.Controls.Add(Me.LNombreRenovacion)
        Me.PanelTopLineas1.Controls.Add(Me.LIdRenovacion)
        Me.PanelTopLineas1.Controls.Add(Me.BRenovacionMas)
        Me.PanelTopLineas1.Controls.Add(Me.BRenovacionMenos)
        Me.PanelTopLineas1.Controls.Add(Me.LabelControl34)
        Me.PanelTopLineas1.Controls.Add(Me.BBajarLinea)
        Me.PanelTopLineas1.Controls.Add(Me.BSubirLinea)
        Me.PanelTopLineas1.Controls.Add(Me.BBorrarLinea)
        Me.PanelTopLineas1.Controls.Add(Me.LLineas)
        Me.PanelTopLineas1.Controls.Add(Me.BNuevaLinea)
        Me.PanelTopLineas1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopLineas1.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopLineas1.Name = "PanelTopLineas1"
        Me.PanelTopLineas1.Size = New System.Drawing.Size(637, 39)
        Me.PanelTopLineas1.TabIndex = 0
        '
        'LNombreRenovacion
        '
        Me.LNombreRenovacion.Location = New System.Drawing.Point(581, 13)
        Me.LNombreRenovacion.Name = "LNombreRenovacion"
        Me.LNombreRenovacion.Size = New System.Drawing.Size(12, 13)
        Me.LNombreRenovacion.TabIndex = 19
        Me.LNombreRenovacion.Text = "..."
        '
        'LIdRenovacion
        '
        Me.LIdRenovacion.Appearance.Options.UseTextOptions = True
        Me.LIdRenovacion.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LIdRenovacion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LIdRenovacion.Location = New System.Drawing.Point(500, 13)
        Me.LIdRenovacion.Name = "LIdRenovacion"
        Me.LIdRenovacion.Size = New System.Drawing.Size(46, 13)
        Me.LIdRenovacion.TabIndex = 18
        Me.LIdRenovacion.Text = "..."
        '
        'BRenovacionMas
        '
        Me.BRenovacionMas.Enabled = False
        Me.BRenovacionMas.ImageOptions.Image = CType(resources.GetObject("BRenovacionMas.ImageOptions.Image"), System.Drawing.Image)
        Me.BRenovacionMas.Location = New System.Drawing.Point(550, 7)
        Me.BRenovacionMas.Name = "BRenovacionMas"
        Me.BRenovacionMas.Size = New System.Drawing.Size(25, 27)
        Me.BRenovacionMas.TabIndex = 17
        Me.BRenovacionMas.Text = "Siguiente"
        '
        'BRenovacionMenos
        '
        Me.BRenovacionMenos.Enabled = False
        Me.BRenovacionMenos.ImageOptions.Image = CType(resources.GetObject("BRenovacionMenos.ImageOptions.Image"), System.Drawing.Image)
        Me.BRenovacionMenos.Location = New System.Drawing.Point(472, 7)
        Me.BRenovacionMenos.Name = "BRenovacionMenos"
        Me.BRenovacionMenos.Size = New System.Drawing.Size(25, 27)
        Me.BRenovacionMenos.TabIndex = 16
        Me.BRenovacionMenos.Text = "Anterior"
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(410, 13)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl34.TabIndex = 15
        Me.LabelControl34.Text = "Renovación"
        '
        'BBajarLinea
        '
        Me.BBajarLinea.Enabled = False
        Me.BBajarLinea.ImageOptions.Image = CType(resources.GetObject("BBajarLinea.ImageOptions.Image"), System.Drawing.Image)
        Me.BBajarLinea.Location = New System.Drawing.Point(318, 6)
        Me.BBajarLinea.Name = "BBajarLinea"
        Me.BBajarLinea.Size = New System.Drawing.Size(25, 27)
        Me.BBajarLinea.TabIndex = 14
        Me.BBajarLinea.Text = "Bajar línea"
        '
        'BSubirLinea
        '
        Me.BSubirLinea.Enabled = False
        Me.BSubirLinea.ImageOptions.Image = CType(resources.GetObject("BSubirLinea.ImageOptions.Image"), System.Drawing.Image)
        Me.BSubirLinea.Location = New System.Drawing.Point(287, 6)
        Me.BSubirLinea.Name = "BSubirLinea"
        Me.BSubirLinea.Size = New System.Drawing.Size(25, 27)
        Me.BSubirLinea.TabIndex = 13
        Me.BSubirLinea.Text = "Subir línea"
        '
        'BBorrarLinea
        '
        Me.BBorrarLinea.Enabled = False
        Me.BBorrarLinea.ImageOptions.Image = CType(resources.GetObject("BBorrarLinea.ImageOptions.Image"), System.Drawing.Image)
        Me.BBorrarLinea.Location = New System.Drawing.Point(171, 6)
        Me.BBorrarLinea.Name = "BBorrarLinea"
        Me.BBorrarLinea.Size = New System.Drawing.Size(107, 27)
        Me.BBorrarLinea.TabIndex = 12
        Me.BBorrarLinea.Text = "Borrar línea"
        '
        'LLineas
        '
        Me.LLineas.Location = New System.Drawing.Point(14, 13)
        Me.LLineas.Name = "LLineas"
        Me.LLineas.Size = New System.Drawing.Size(30, 13)
        Me.LLineas.TabIndex = 11
        Me.LLineas.Text = "Líneas"
        '
        'BNuevaLinea
        '
        Me.BNuevaLinea.Enabled = False
        Me.BNuevaLinea.ImageOptions.Image = CType(resources.GetObject("BNuevaLinea.ImageOptions.Image"), System.Drawing.Image)
        Me.BNuevaLinea.Location = New System.Drawing.Point(56, 6)
        Me.BNuevaLinea.Name = "BNuevaLinea"
        Me.BNuevaLinea.Size = New System.Drawing.Size(107, 27)
        Me.BNuevaLinea.TabIndex = 0
        Me.BNuevaLinea.Text = "Nueva línea"
        '
        'PanelPrecio
        '
        Me.PanelPrecio.Controls.Add(Me.LabelControl27)
        Me.PanelPrecio.Controls.Add(Me.LabelControl26)
        Me.PanelPrecio.Controls.Add(Me.LabelControl25)
        Me.PanelPrecio.Controls.Add(Me.LabelControl24)
        Me.PanelPrecio.Controls.Add(Me.TLinImporteEur)
        Me.PanelPrecio.Controls.Add(Me.TImporteContrato)
        Me.PanelPrecio.Controls.Add(Me.LabelControl18)
        Me.PanelPrecio.Controls.Add(Me.TPrecioNeto)
        Me.PanelPrecio.Controls.Add(Me.LabelControl23)
        Me.PanelPrecio.Controls.Add(Me.TPorcDto)
        Me.PanelPrecio.Controls.Add(Me.LabelControl22)
        Me.PanelPrecio.Controls.Add(Me.TDto3)
        Me.PanelPrecio.Controls.Add(Me.TDto2)
        Me.PanelPrecio.Controls.Add(Me.TDto1)
        Me.PanelPrecio.Controls.Add(Me.LabelControl17)
        Me.PanelPrecio.Controls.Add(Me.TPrecio)
        Me.PanelPrecio.Controls.Add(Me.LabelControl15)
        Me.PanelPrecio.Controls.Add(Me.RaPrecio)
        Me.PanelPrecio.Controls.Add(Me.LabelControl16)
        Me.PanelPrecio.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPrecio.Location = New System.Drawing.Point(0, 266)
        Me.PanelPrecio.Name = "PanelPrecio"
        Me.PanelPrecio.Size = New System.Drawing.Size(339, 186)
        Me.PanelPrecio.TabIndex = 261
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(276, 143)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(6, 13)
        Me.LabelControl27.TabIndex = 31
        Me.LabelControl27.Text = "€"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(276, 120)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl26.TabIndex = 30
        Me.LabelControl26.Text = "Mon"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(304, 56)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl25.TabIndex = 29
        Me.LabelControl25.Text = "Mon"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(304, 10)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl24.TabIndex = 28
        Me.LabelControl24.Text = "Mon"
        '
        'TLinImporteEur
        '
        Me.TLinImporteEur.Location = New System.Drawing.Point(137, 140)
        Me.TLinImporteEur.MenuManager = Me.barManager1
        Me.TLinImporteEur.Name = "TLinImporteEur"
        Me.TLinImporteEur.Properties.ReadOnly = True
        Me.TLinImporteEur.Size = New System.Drawing.Size(135, 20)
        Me.TLinImporteEur.TabIndex = 27
        '
        'TImporteContrato
        '
        Me.TImporteContrato.Location = New System.Drawing.Point(137, 117)
        Me.TImporteContrato.MenuManager = Me.barManager1
        Me.TImporteContrato.Name = "TImporteContrato"
        Me.TImporteContrato.Properties.ReadOnly = True
        Me.TImporteContrato.Size = New System.Drawing.Size(135, 20)
        Me.TImporteContrato.TabIndex = 26
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(29, 120)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl18.TabIndex = 25
        Me.LabelControl18.Text = "Importe de contrato"
        '
        'TPrecioNeto
        '
        Me.TPrecioNeto.Location = New System.Drawing.Point(236, 53)
        Me.TPrecioNeto.MenuManager = Me.barManager1
        Me.TPrecioNeto.Name = "TPrecioNeto"
        Me.TPrecioNeto.Properties.ReadOnly = True
        Me.TPrecioNeto.Size = New System.Drawing.Size(65, 20)
        Me.TPrecioNeto.TabIndex = 24
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(192, 56)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl23.TabIndex = 23
        Me.LabelControl23.Text = "Pr. neto"
        '
        'TPorcDto
        '
        Me.TPorcDto.Location = New System.Drawing.Point(236, 30)
        Me.TPorcDto.MenuManager = Me.barManager1
        Me.TPorcDto.Name = "TPorcDto"
        Me.TPorcDto.Properties.ReadOnly = True
        Me.TPorcDto.Size = New System.Drawing.Size(65, 20)
        Me.TPorcDto.TabIndex = 22
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(192, 33)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl22.TabIndex = 21
        Me.LabelControl22.Text = "% dto."
        '
        'TDto3
        '
        Me.TDto3.Location = New System.Drawing.Point(137, 89)
        Me.TDto3.MenuManager = Me.barManager1
        Me.TDto3.Name = "TDto3"
        Me.TDto3.Size = New System.Drawing.Size(42, 20)
        Me.TDto3.TabIndex = 20
        Me.TDto3.ToolTip = "% de descuento 3"
        '
        'TDto2
        '
        Me.TDto2.Location = New System.Drawing.Point(94, 89)
        Me.TDto2.MenuManager = Me.barManager1
        Me.TDto2.Name = "TDto2"
        Me.TDto2.Size = New System.Drawing.Size(42, 20)
        Me.TDto2.TabIndex = 18
        Me.TDto2.ToolTip = "% de descuento 2"
        '
        'TDto1
        '
        Me.TDto1.Location = New System.Drawing.Point(51, 89)
        Me.TDto1.MenuManager = Me.barManager1
        Me.TDto1.Name = "TDto1"
        Me.TDto1.Size = New System.Drawing.Size(42, 20)
        Me.TDto1.TabIndex = 16
        Me.TDto1.ToolTip = "% de descuento 1"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(14, 92)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl17.TabIndex = 15
        Me.LabelControl17.Text = "% dto"
        '
        'TPrecio
        '
        Me.TPrecio.Location = New System.Drawing.Point(236, 7)
        Me.TPrecio.MenuManager = Me.barManager1
        Me.TPrecio.Name = "TPrecio"
        Me.TPrecio.Size = New System.Drawing.Size(65, 20)
        Me.TPrecio.TabIndex = 14
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(192, 10)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl15.TabIndex = 13
        Me.LabelControl15.Text = "Precio"
        '
        'RaPrecio
        '
        Me.RaPrecio.Location = New System.Drawing.Point(51, 6)
        Me.RaPrecio.MenuManager = Me.barManager1
        Me.RaPrecio.Name = "RaPrecio"
        Me.RaPrecio.Properties.FlowLayoutItemVertIndent = 1
        Me.RaPrecio.Properties.ItemHorzAlignment = DevExpress.XtraEditors.RadioItemHorzAlignment.Near
        Me.RaPrecio.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Según tarifa"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Precio editable"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Precio no editable")})
        Me.RaPrecio.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.RaPrecio.Properties.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.RaPrecio.Size = New System.Drawing.Size(135, 79)
        Me.RaPrecio.TabIndex = 12
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(9, 11)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl16.TabIndex = 9
        Me.LabelControl16.Text = "Precio"
        '
        'PanelCantidad
        '
        Me.PanelCantidad.Controls.Add(Me.TCantidadEstimada)
        Me.PanelCantidad.Controls.Add(Me.LabelControl14)
        Me.PanelCantidad.Controls.Add(Me.TMaximoTotal)
        Me.PanelCantidad.Controls.Add(Me.TMinimoTotal)
        Me.PanelCantidad.Controls.Add(Me.LCantidadTotal)
        Me.PanelCantidad.Controls.Add(Me.LabelControl19)
        Me.PanelCantidad.Controls.Add(Me.TMaximoPeriodo)
        Me.PanelCantidad.Controls.Add(Me.TMinimoPeriodo)
        Me.PanelCantidad.Controls.Add(Me.LCantidadPeriodo)
        Me.PanelCantidad.Controls.Add(Me.TCantidadDoc)
        Me.PanelCantidad.Controls.Add(Me.LabelControl13)
        Me.PanelCantidad.Controls.Add(Me.TMaximoDoc)
        Me.PanelCantidad.Controls.Add(Me.LabelControl12)
        Me.PanelCantidad.Controls.Add(Me.TMinimoDoc)
        Me.PanelCantidad.Controls.Add(Me.LabelControl9)
        Me.PanelCantidad.Controls.Add(Me.LCantidadDoc)
        Me.PanelCantidad.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCantidad.Location = New System.Drawing.Point(0, 163)
        Me.PanelCantidad.Name = "PanelCantidad"
        Me.PanelCantidad.Size = New System.Drawing.Size(339, 103)
        Me.PanelCantidad.TabIndex = 260
        '
        'TCantidadEstimada
        '
        Me.TCantidadEstimada.Location = New System.Drawing.Point(227, 73)
        Me.TCantidadEstimada.MenuManager = Me.barManager1
        Me.TCantidadEstimada.Name = "TCantidadEstimada"
        Me.TCantidadEstimada.Size = New System.Drawing.Size(74, 20)
        Me.TCantidadEstimada.TabIndex = 26
        Me.TCantidadEstimada.ToolTip = "Cantidad total estimada para valoración del contrato"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(153, 76)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl14.TabIndex = 25
        Me.LabelControl14.Text = "Total estimado"
        '
        'TMaximoTotal
        '
        Me.TMaximoTotal.Location = New System.Drawing.Point(227, 52)
        Me.TMaximoTotal.MenuManager = Me.barManager1
        Me.TMaximoTotal.Name = "TMaximoTotal"
        Me.TMaximoTotal.Size = New System.Drawing.Size(74, 20)
        Me.TMaximoTotal.TabIndex = 24
        '
        'TMinimoTotal
        '
        Me.TMinimoTotal.Location = New System.Drawing.Point(227, 30)
        Me.TMinimoTotal.MenuManager = Me.barManager1
        Me.TMinimoTotal.Name = "TMinimoTotal"
        Me.TMinimoTotal.Size = New System.Drawing.Size(74, 20)
        Me.TMinimoTotal.TabIndex = 23
        '
        'LCantidadTotal
        '
        Me.LCantidadTotal.Location = New System.Drawing.Point(242, 10)
        Me.LCantidadTotal.Name = "LCantidadTotal"
        Me.LCantidadTotal.Size = New System.Drawing.Size(52, 13)
        Me.LCantidadTotal.TabIndex = 22
        Me.LCantidadTotal.Text = "Cant. total"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(5, 10)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl19.TabIndex = 21
        Me.LabelControl19.Text = "Cantidades"
        '
        'TMaximoPeriodo
        '
        Me.TMaximoPeriodo.Location = New System.Drawing.Point(151, 52)
        Me.TMaximoPeriodo.MenuManager = Me.barManager1
        Me.TMaximoPeriodo.Name = "TMaximoPeriodo"
        Me.TMaximoPeriodo.Size = New System.Drawing.Size(74, 20)
        Me.TMaximoPeriodo.TabIndex = 19
        Me.TMaximoPeriodo.Visible = False
        '
        'TMinimoPeriodo
        '
        Me.TMinimoPeriodo.Location = New System.Drawing.Point(151, 30)
        Me.TMinimoPeriodo.MenuManager = Me.barManager1
        Me.TMinimoPeriodo.Name = "TMinimoPeriodo"
        Me.TMinimoPeriodo.Size = New System.Drawing.Size(74, 20)
        Me.TMinimoPeriodo.TabIndex = 18
        Me.TMinimoPeriodo.Visible = False
        '
        'LCantidadPeriodo
        '
        Me.LCantidadPeriodo.Location = New System.Drawing.Point(160, 10)
        Me.LCantidadPeriodo.Name = "LCantidadPeriodo"
        Me.LCantidadPeriodo.Size = New System.Drawing.Size(31, 13)
        Me.LCantidadPeriodo.TabIndex = 17
        Me.LCantidadPeriodo.Text = "Cant./"
        Me.LCantidadPeriodo.Visible = False
        '
        'TCantidadDoc
        '
        Me.TCantidadDoc.Location = New System.Drawing.Point(75, 74)
        Me.TCantidadDoc.MenuManager = Me.barManager1
        Me.TCantidadDoc.Name = "TCantidadDoc"
        Me.TCantidadDoc.Size = New System.Drawing.Size(74, 20)
        Me.TCantidadDoc.TabIndex = 16
        Me.TCantidadDoc.ToolTip = " Cantidad por defecto al generar nuevos documentos desde el contrato"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(7, 77)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl13.TabIndex = 15
        Me.LabelControl13.Text = "Por defecto"
        '
        'TMaximoDoc
        '
        Me.TMaximoDoc.Location = New System.Drawing.Point(75, 52)
        Me.TMaximoDoc.MenuManager = Me.barManager1
        Me.TMaximoDoc.Name = "TMaximoDoc"
        Me.TMaximoDoc.Size = New System.Drawing.Size(74, 20)
        Me.TMaximoDoc.TabIndex = 14
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(7, 55)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl12.TabIndex = 13
        Me.LabelControl12.Text = "Máximo"
        '
        'TMinimoDoc
        '
        Me.TMinimoDoc.Location = New System.Drawing.Point(75, 30)
        Me.TMinimoDoc.MenuManager = Me.barManager1
        Me.TMinimoDoc.Name = "TMinimoDoc"
        Me.TMinimoDoc.Size = New System.Drawing.Size(74, 20)
        Me.TMinimoDoc.TabIndex = 12
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(7, 33)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl9.TabIndex = 11
        Me.LabelControl9.Text = "Mínimo"
        '
        'LCantidadDoc
        '
        Me.LCantidadDoc.Location = New System.Drawing.Point(88, 10)
        Me.LCantidadDoc.Name = "LCantidadDoc"
        Me.LCantidadDoc.Size = New System.Drawing.Size(48, 13)
        Me.LCantidadDoc.TabIndex = 9
        Me.LCantidadDoc.Text = "Cant./doc"
        '
        'PanelArticulo
        '
        Me.PanelArticulo.Controls.Add(Me.CoUdPrecio)
        Me.PanelArticulo.Controls.Add(Me.LUdPrecio)
        Me.PanelArticulo.Controls.Add(Me.LabelControl33)
        Me.PanelArticulo.Controls.Add(Me.CoTipoPrecio)
        Me.PanelArticulo.Controls.Add(Me.TDescripcion)
        Me.PanelArticulo.Controls.Add(Me.LabelControl28)
        Me.PanelArticulo.Controls.Add(Me.SL_Articulo)
        Me.PanelArticulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelArticulo.Location = New System.Drawing.Point(0, 74)
        Me.PanelArticulo.Name = "PanelArticulo"
        Me.PanelArticulo.Size = New System.Drawing.Size(339, 89)
        Me.PanelArticulo.TabIndex = 259
        '
        'CoUdPrecio
        '
        Me.CoUdPrecio.Location = New System.Drawing.Point(236, 57)
        Me.CoUdPrecio.MenuManager = Me.barManager1
        Me.CoUdPrecio.Name = "CoUdPrecio"
        Me.CoUdPrecio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoUdPrecio.Size = New System.Drawing.Size(91, 20)
        Me.CoUdPrecio.TabIndex = 267
        '
        'LUdPrecio
        '
        Me.LUdPrecio.Location = New System.Drawing.Point(114, 60)
        Me.LUdPrecio.Name = "LUdPrecio"
        Me.LUdPrecio.Size = New System.Drawing.Size(118, 13)
        Me.LUdPrecio.TabIndex = 266
        Me.LUdPrecio.Text = "Descr. unidad valoración"
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(7, 60)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl33.TabIndex = 265
        Me.LabelControl33.Text = "Valoración"
        '
        'CoTipoPrecio
        '
        Me.CoTipoPrecio.Enabled = False
        Me.CoTipoPrecio.Location = New System.Drawing.Point(69, 57)
        Me.CoTipoPrecio.MenuManager = Me.barManager1
        Me.CoTipoPrecio.Name = "CoTipoPrecio"
        Me.CoTipoPrecio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipoPrecio.Size = New System.Drawing.Size(39, 20)
        Me.CoTipoPrecio.TabIndex = 264
        '
        'TDescripcion
        '
        Me.TDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDescripcion.Location = New System.Drawing.Point(69, 34)
        Me.TDescripcion.MenuManager = Me.barManager1
        Me.TDescripcion.Name = "TDescripcion"
        Me.TDescripcion.Size = New System.Drawing.Size(258, 20)
        Me.TDescripcion.TabIndex = 263
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(9, 37)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl28.TabIndex = 262
        Me.LabelControl28.Text = "Descripción"
        '
        'SL_Articulo
        '
        Me.SL_Articulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_Articulo.AnchoTitulo = 60
        Me.SL_Articulo.BackColor = System.Drawing.Color.Transparent
        Me.SL_Articulo.campoCodigo = Nothing
        Me.SL_Articulo.campoId = Nothing
        Me.SL_Articulo.campoNombre = Nothing
        Me.SL_Articulo.db = Nothing
        Me.SL_Articulo.dt = Nothing
        Me.SL_Articulo.EditValue = ""
        Me.SL_Articulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_Articulo.instruccionSql = Nothing
        Me.SL_Articulo.Location = New System.Drawing.Point(9, 11)
        Me.SL_Articulo.Name = "SL_Articulo"
        Me.SL_Articulo.Size = New System.Drawing.Size(318, 20)
        Me.SL_Articulo.TabIndex = 261
        Me.SL_Articulo.Tag = ""
        Me.SL_Articulo.Titulo = "Artículo"
        Me.SL_Articulo.ValorCodigo = ""
        Me.SL_Articulo.ValorId = 0
        '
        'PanelIdLinea
        '
        Me.PanelIdLinea.Controls.Add(Me.CoPeriodo)
        Me.PanelIdLinea.Controls.Add(Me.LabelControl21)
        Me.PanelIdLinea.Controls.Add(Me.TOrden)
        Me.PanelIdLinea.Controls.Add(Me.LOrden)
        Me.PanelIdLinea.Controls.Add(Me.TLinea)
        Me.PanelIdLinea.Controls.Add(Me.LabelControl10)
        Me.PanelIdLinea.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelIdLinea.Location = New System.Drawing.Point(0, 39)
        Me.PanelIdLinea.Name = "PanelIdLinea"
        Me.PanelIdLinea.Size = New System.Drawing.Size(339, 35)
        Me.PanelIdLinea.TabIndex = 258
        '
        'CoPeriodo
        '
        Me.CoPeriodo.Location = New System.Drawing.Point(249, 8)
        Me.CoPeriodo.MenuManager = Me.barManager1
        Me.CoPeriodo.Name = "CoPeriodo"
        Me.CoPeriodo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoPeriodo.Size = New System.Drawing.Size(78, 20)
        Me.CoPeriodo.TabIndex = 14
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(202, 11)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl21.TabIndex = 13
        Me.LabelControl21.Text = "Periodo"
        '
        'TOrden
        '
        Me.TOrden.Location = New System.Drawing.Point(137, 8)
        Me.TOrden.MenuManager = Me.barManager1
        Me.TOrden.Name = "TOrden"
        Me.TOrden.Size = New System.Drawing.Size(54, 20)
        Me.TOrden.TabIndex = 12
        '
        'LOrden
        '
        Me.LOrden.Location = New System.Drawing.Point(98, 11)
        Me.LOrden.Name = "LOrden"
        Me.LOrden.Size = New System.Drawing.Size(30, 13)
        Me.LOrden.TabIndex = 11
        Me.LOrden.Text = "Orden"
        '
        'TLinea
        '
        Me.TLinea.Location = New System.Drawing.Point(43, 8)
        Me.TLinea.MenuManager = Me.barManager1
        Me.TLinea.Name = "TLinea"
        Me.TLinea.Properties.ReadOnly = True
        Me.TLinea.Size = New System.Drawing.Size(47, 20)
        Me.TLinea.TabIndex = 10
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(9, 11)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl10.TabIndex = 9
        Me.LabelControl10.Text = "Línea"
        '
        'PanelTopLineas2
        '
        Me.PanelTopLineas2.Controls.Add(Me.BCancelarLinea)
        Me.PanelTopLineas2.Controls.Add(Me.BGrabarLinea)
        Me.PanelTopLineas2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopLineas2.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopLineas2.Name = "PanelTopLineas2"
        Me.PanelTopLineas2.Size = New System.Drawing.Size(339, 39)
        Me.PanelTopLineas2.TabIndex = 1
        '
        'BCancelarLinea
        '
        Me.BCancelarLinea.Enabled = False
        Me.BCancelarLinea.ImageOptions.Image = CType(resources.GetObject("BCancelarLinea.ImageOptions.Image"), System.Drawing.Image)
        Me.BCancelarLinea.Location = New System.Drawing.Point(134, 6)
        Me.BCancelarLinea.Name = "BCancelarLinea"
        Me.BCancelarLinea.Size = New System.Drawing.Size(114, 27)
        Me.BCancelarLinea.TabIndex = 2
        Me.BCancelarLinea.Text = "Cancelar cambios"
        '
        'BGrabarLinea
        '
        Me.BGrabarLinea.Enabled = False
        Me.BGrabarLinea.ImageOptions.Image = CType(resources.GetObject("BGrabarLinea.ImageOptions.Image"), System.Drawing.Image)
        Me.BGrabarLinea.Location = New System.Drawing.Point(5, 6)
        Me.BGrabarLinea.Name = "BGrabarLinea"
        Me.BGrabarLinea.Size = New System.Drawing.Size(114, 27)
        Me.BGrabarLinea.TabIndex = 1
        Me.BGrabarLinea.Text = "Grabar cambios"
        '
        'XtraTabPageCabecera
        '
        Me.XtraTabPageCabecera.Controls.Add(Me.GrTarifa)
        Me.XtraTabPageCabecera.Controls.Add(Me.GroupControl2)
        Me.XtraTabPageCabecera.Name = "XtraTabPageCabecera"
        Me.XtraTabPageCabecera.Padding = New System.Windows.Forms.Padding(5)
        Me.XtraTabPageCabecera.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageCabecera.Text = "Datos de contrato"
        '
        'GrTarifa
        '
        Me.GrTarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTarifa.Controls.Add(Me.LTarifaTercero)
        Me.GrTarifa.Controls.Add(Me.LabelControl30)
        Me.GrTarifa.Controls.Add(Me.SL_Tarifa)
        Me.GrTarifa.Location = New System.Drawing.Point(234, 8)
        Me.GrTarifa.Name = "GrTarifa"
        Me.GrTarifa.Size = New System.Drawing.Size(750, 80)
        Me.GrTarifa.TabIndex = 264
        Me.GrTarifa.Text = "Tarifa"
        '
        'LTarifaTercero
        '
        Me.LTarifaTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LTarifaTercero.Appearance.Options.UseFont = True
        Me.LTarifaTercero.Location = New System.Drawing.Point(275, 54)
        Me.LTarifaTercero.Name = "LTarifaTercero"
        Me.LTarifaTercero.Size = New System.Drawing.Size(9, 13)
        Me.LTarifaTercero.TabIndex = 264
        Me.LTarifaTercero.Text = "..."
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(14, 54)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(220, 13)
        Me.LabelControl30.TabIndex = 263
        Me.LabelControl30.Text = "Dejar en blanco para tmar la tarifa del tercero"
        '
        'XtraTabPageRenovaciones
        '
        Me.XtraTabPageRenovaciones.Controls.Add(Me.GridRenovaciones)
        Me.XtraTabPageRenovaciones.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageRenovaciones.Name = "XtraTabPageRenovaciones"
        Me.XtraTabPageRenovaciones.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageRenovaciones.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageRenovaciones.Text = "Renovaciones"
        '
        'GridRenovaciones
        '
        Me.GridRenovaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRenovaciones.Location = New System.Drawing.Point(4, 43)
        Me.GridRenovaciones.MainView = Me.GridView4
        Me.GridRenovaciones.MenuManager = Me.barManager1
        Me.GridRenovaciones.Name = "GridRenovaciones"
        Me.GridRenovaciones.Size = New System.Drawing.Size(988, 418)
        Me.GridRenovaciones.TabIndex = 2
        Me.GridRenovaciones.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridRenovaciones
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsCustomization.AllowSort = False
        Me.GridView4.OptionsView.ShowAutoFilterRow = True
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(4, 4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(988, 39)
        Me.PanelControl1.TabIndex = 1
        '
        'XtraTabPageFirmas
        '
        Me.XtraTabPageFirmas.Name = "XtraTabPageFirmas"
        Me.XtraTabPageFirmas.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageFirmas.Text = "Firmas"
        '
        'XtraTabPageSeguimiento
        '
        Me.XtraTabPageSeguimiento.Controls.Add(Me.GridDocs)
        Me.XtraTabPageSeguimiento.Controls.Add(Me.PanelTopSeguimiento)
        Me.XtraTabPageSeguimiento.Controls.Add(Me.GrDocumentos)
        Me.XtraTabPageSeguimiento.Name = "XtraTabPageSeguimiento"
        Me.XtraTabPageSeguimiento.Padding = New System.Windows.Forms.Padding(5)
        Me.XtraTabPageSeguimiento.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageSeguimiento.Text = "Seguimiento"
        '
        'GridDocs
        '
        Me.GridDocs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocs.Location = New System.Drawing.Point(260, 45)
        Me.GridDocs.MainView = Me.GridView2
        Me.GridDocs.MenuManager = Me.barManager1
        Me.GridDocs.Name = "GridDocs"
        Me.GridDocs.Size = New System.Drawing.Size(731, 415)
        Me.GridDocs.TabIndex = 23
        Me.GridDocs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridDocs
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsCustomization.AllowSort = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PanelTopSeguimiento
        '
        Me.PanelTopSeguimiento.Controls.Add(Me.BAbrirDoc)
        Me.PanelTopSeguimiento.Controls.Add(Me.LDocumentos)
        Me.PanelTopSeguimiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopSeguimiento.Location = New System.Drawing.Point(260, 5)
        Me.PanelTopSeguimiento.Name = "PanelTopSeguimiento"
        Me.PanelTopSeguimiento.Size = New System.Drawing.Size(731, 40)
        Me.PanelTopSeguimiento.TabIndex = 22
        '
        'BAbrirDoc
        '
        Me.BAbrirDoc.ImageOptions.Image = CType(resources.GetObject("BAbrirDoc.ImageOptions.Image"), System.Drawing.Image)
        Me.BAbrirDoc.Location = New System.Drawing.Point(103, 9)
        Me.BAbrirDoc.Name = "BAbrirDoc"
        Me.BAbrirDoc.Size = New System.Drawing.Size(78, 23)
        Me.BAbrirDoc.TabIndex = 13
        Me.BAbrirDoc.Text = "Abrir"
        '
        'LDocumentos
        '
        Me.LDocumentos.Location = New System.Drawing.Point(16, 14)
        Me.LDocumentos.Name = "LDocumentos"
        Me.LDocumentos.Size = New System.Drawing.Size(59, 13)
        Me.LDocumentos.TabIndex = 12
        Me.LDocumentos.Text = "Documentos"
        '
        'GrDocumentos
        '
        Me.GrDocumentos.Controls.Add(Me.TImpFacturas)
        Me.GrDocumentos.Controls.Add(Me.TNFacturas)
        Me.GrDocumentos.Controls.Add(Me.LFacturas)
        Me.GrDocumentos.Controls.Add(Me.TImpAlbaranes)
        Me.GrDocumentos.Controls.Add(Me.TNAlbaranes)
        Me.GrDocumentos.Controls.Add(Me.LAlbaranes)
        Me.GrDocumentos.Controls.Add(Me.LabelControl32)
        Me.GrDocumentos.Controls.Add(Me.LabelControl31)
        Me.GrDocumentos.Controls.Add(Me.TImpPedidos)
        Me.GrDocumentos.Controls.Add(Me.TNPedidos)
        Me.GrDocumentos.Controls.Add(Me.LPedidos)
        Me.GrDocumentos.Dock = System.Windows.Forms.DockStyle.Left
        Me.GrDocumentos.Location = New System.Drawing.Point(5, 5)
        Me.GrDocumentos.Name = "GrDocumentos"
        Me.GrDocumentos.Size = New System.Drawing.Size(255, 455)
        Me.GrDocumentos.TabIndex = 0
        Me.GrDocumentos.Text = "Documentos"
        '
        'TImpFacturas
        '
        Me.TImpFacturas.Location = New System.Drawing.Point(142, 96)
        Me.TImpFacturas.MenuManager = Me.barManager1
        Me.TImpFacturas.Name = "TImpFacturas"
        Me.TImpFacturas.Properties.ReadOnly = True
        Me.TImpFacturas.Size = New System.Drawing.Size(102, 20)
        Me.TImpFacturas.TabIndex = 21
        '
        'TNFacturas
        '
        Me.TNFacturas.Location = New System.Drawing.Point(72, 96)
        Me.TNFacturas.MenuManager = Me.barManager1
        Me.TNFacturas.Name = "TNFacturas"
        Me.TNFacturas.Properties.ReadOnly = True
        Me.TNFacturas.Size = New System.Drawing.Size(64, 20)
        Me.TNFacturas.TabIndex = 20
        '
        'LFacturas
        '
        Me.LFacturas.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LFacturas.Appearance.Options.UseFont = True
        Me.LFacturas.Location = New System.Drawing.Point(13, 99)
        Me.LFacturas.Name = "LFacturas"
        Me.LFacturas.Size = New System.Drawing.Size(42, 13)
        Me.LFacturas.TabIndex = 19
        Me.LFacturas.Text = "Facturas"
        '
        'TImpAlbaranes
        '
        Me.TImpAlbaranes.Location = New System.Drawing.Point(142, 70)
        Me.TImpAlbaranes.MenuManager = Me.barManager1
        Me.TImpAlbaranes.Name = "TImpAlbaranes"
        Me.TImpAlbaranes.Properties.ReadOnly = True
        Me.TImpAlbaranes.Size = New System.Drawing.Size(102, 20)
        Me.TImpAlbaranes.TabIndex = 18
        '
        'TNAlbaranes
        '
        Me.TNAlbaranes.Location = New System.Drawing.Point(72, 70)
        Me.TNAlbaranes.MenuManager = Me.barManager1
        Me.TNAlbaranes.Name = "TNAlbaranes"
        Me.TNAlbaranes.Properties.ReadOnly = True
        Me.TNAlbaranes.Size = New System.Drawing.Size(64, 20)
        Me.TNAlbaranes.TabIndex = 17
        '
        'LAlbaranes
        '
        Me.LAlbaranes.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LAlbaranes.Appearance.Options.UseFont = True
        Me.LAlbaranes.Location = New System.Drawing.Point(13, 73)
        Me.LAlbaranes.Name = "LAlbaranes"
        Me.LAlbaranes.Size = New System.Drawing.Size(48, 13)
        Me.LAlbaranes.TabIndex = 16
        Me.LAlbaranes.Text = "Albaranes"
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(142, 27)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl32.TabIndex = 15
        Me.LabelControl32.Text = "Importe"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(72, 27)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl31.TabIndex = 14
        Me.LabelControl31.Text = "Número"
        '
        'TImpPedidos
        '
        Me.TImpPedidos.Location = New System.Drawing.Point(142, 44)
        Me.TImpPedidos.MenuManager = Me.barManager1
        Me.TImpPedidos.Name = "TImpPedidos"
        Me.TImpPedidos.Properties.ReadOnly = True
        Me.TImpPedidos.Size = New System.Drawing.Size(102, 20)
        Me.TImpPedidos.TabIndex = 13
        '
        'TNPedidos
        '
        Me.TNPedidos.Location = New System.Drawing.Point(72, 44)
        Me.TNPedidos.MenuManager = Me.barManager1
        Me.TNPedidos.Name = "TNPedidos"
        Me.TNPedidos.Properties.ReadOnly = True
        Me.TNPedidos.Size = New System.Drawing.Size(64, 20)
        Me.TNPedidos.TabIndex = 12
        '
        'LPedidos
        '
        Me.LPedidos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LPedidos.Appearance.Options.UseFont = True
        Me.LPedidos.Location = New System.Drawing.Point(13, 47)
        Me.LPedidos.Name = "LPedidos"
        Me.LPedidos.Size = New System.Drawing.Size(37, 13)
        Me.LPedidos.TabIndex = 11
        Me.LPedidos.Text = "Pedidos"
        '
        'XtraTabPageVinculos
        '
        Me.XtraTabPageVinculos.Name = "XtraTabPageVinculos"
        Me.XtraTabPageVinculos.Padding = New System.Windows.Forms.Padding(5)
        Me.XtraTabPageVinculos.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageVinculos.Text = "Vínculos"
        '
        'XtraTabPageObservaciones
        '
        Me.XtraTabPageObservaciones.Controls.Add(Me.TObservaciones)
        Me.XtraTabPageObservaciones.Name = "XtraTabPageObservaciones"
        Me.XtraTabPageObservaciones.Padding = New System.Windows.Forms.Padding(5)
        Me.XtraTabPageObservaciones.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageObservaciones.Text = "Observaciones"
        '
        'TObservaciones
        '
        Me.TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservaciones.Location = New System.Drawing.Point(5, 5)
        Me.TObservaciones.MenuManager = Me.barManager1
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(986, 455)
        Me.TObservaciones.TabIndex = 0
        '
        'XtraTabPageLog
        '
        Me.XtraTabPageLog.Controls.Add(Me.GridLog)
        Me.XtraTabPageLog.Controls.Add(Me.PanelTopLog)
        Me.XtraTabPageLog.Name = "XtraTabPageLog"
        Me.XtraTabPageLog.Padding = New System.Windows.Forms.Padding(5)
        Me.XtraTabPageLog.Size = New System.Drawing.Size(996, 465)
        Me.XtraTabPageLog.Text = "Log"
        '
        'GridLog
        '
        Me.GridLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLog.Location = New System.Drawing.Point(5, 93)
        Me.GridLog.MainView = Me.GridView3
        Me.GridLog.MenuManager = Me.barManager1
        Me.GridLog.Name = "GridLog"
        Me.GridLog.Size = New System.Drawing.Size(986, 367)
        Me.GridLog.TabIndex = 24
        Me.GridLog.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridLog
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsCustomization.AllowSort = False
        Me.GridView3.OptionsView.ShowAutoFilterRow = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'PanelTopLog
        '
        Me.PanelTopLog.Controls.Add(Me.TUsuarioAnulacion)
        Me.PanelTopLog.Controls.Add(Me.LabelControl6)
        Me.PanelTopLog.Controls.Add(Me.TFechaAnulacion)
        Me.PanelTopLog.Controls.Add(Me.LabelControl7)
        Me.PanelTopLog.Controls.Add(Me.TUsuarioModifica)
        Me.PanelTopLog.Controls.Add(Me.LabelControl4)
        Me.PanelTopLog.Controls.Add(Me.TFechaModifica)
        Me.PanelTopLog.Controls.Add(Me.LabelControl5)
        Me.PanelTopLog.Controls.Add(Me.TUsuarioCrea)
        Me.PanelTopLog.Controls.Add(Me.LabelControl3)
        Me.PanelTopLog.Controls.Add(Me.TFechaCrea)
        Me.PanelTopLog.Controls.Add(Me.LabelControl1)
        Me.PanelTopLog.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopLog.Location = New System.Drawing.Point(5, 5)
        Me.PanelTopLog.Name = "PanelTopLog"
        Me.PanelTopLog.Size = New System.Drawing.Size(986, 88)
        Me.PanelTopLog.TabIndex = 0
        '
        'TUsuarioAnulacion
        '
        Me.TUsuarioAnulacion.Location = New System.Drawing.Point(226, 61)
        Me.TUsuarioAnulacion.MenuManager = Me.barManager1
        Me.TUsuarioAnulacion.Name = "TUsuarioAnulacion"
        Me.TUsuarioAnulacion.Properties.ReadOnly = True
        Me.TUsuarioAnulacion.Size = New System.Drawing.Size(128, 20)
        Me.TUsuarioAnulacion.TabIndex = 18
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(203, 64)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "por"
        '
        'TFechaAnulacion
        '
        Me.TFechaAnulacion.Location = New System.Drawing.Point(69, 61)
        Me.TFechaAnulacion.MenuManager = Me.barManager1
        Me.TFechaAnulacion.Name = "TFechaAnulacion"
        Me.TFechaAnulacion.Properties.ReadOnly = True
        Me.TFechaAnulacion.Size = New System.Drawing.Size(128, 20)
        Me.TFechaAnulacion.TabIndex = 16
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(14, 64)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl7.TabIndex = 15
        Me.LabelControl7.Text = "Anulado"
        '
        'TUsuarioModifica
        '
        Me.TUsuarioModifica.Location = New System.Drawing.Point(226, 35)
        Me.TUsuarioModifica.MenuManager = Me.barManager1
        Me.TUsuarioModifica.Name = "TUsuarioModifica"
        Me.TUsuarioModifica.Properties.ReadOnly = True
        Me.TUsuarioModifica.Size = New System.Drawing.Size(128, 20)
        Me.TUsuarioModifica.TabIndex = 14
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(203, 38)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "por"
        '
        'TFechaModifica
        '
        Me.TFechaModifica.Location = New System.Drawing.Point(69, 35)
        Me.TFechaModifica.MenuManager = Me.barManager1
        Me.TFechaModifica.Name = "TFechaModifica"
        Me.TFechaModifica.Properties.ReadOnly = True
        Me.TFechaModifica.Size = New System.Drawing.Size(128, 20)
        Me.TFechaModifica.TabIndex = 12
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(14, 38)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl5.TabIndex = 11
        Me.LabelControl5.Text = "Modificado"
        '
        'TUsuarioCrea
        '
        Me.TUsuarioCrea.Location = New System.Drawing.Point(226, 9)
        Me.TUsuarioCrea.MenuManager = Me.barManager1
        Me.TUsuarioCrea.Name = "TUsuarioCrea"
        Me.TUsuarioCrea.Properties.ReadOnly = True
        Me.TUsuarioCrea.Size = New System.Drawing.Size(128, 20)
        Me.TUsuarioCrea.TabIndex = 10
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(203, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "por"
        '
        'TFechaCrea
        '
        Me.TFechaCrea.Location = New System.Drawing.Point(69, 9)
        Me.TFechaCrea.MenuManager = Me.barManager1
        Me.TFechaCrea.Name = "TFechaCrea"
        Me.TFechaCrea.Properties.ReadOnly = True
        Me.TFechaCrea.Size = New System.Drawing.Size(128, 20)
        Me.TFechaCrea.TabIndex = 8
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(14, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Creado"
        '
        'frmContrato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 758)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelTop2)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmContrato"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Contrato"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.RaCompraVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoEstado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodigo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop2.ResumeLayout(False)
        Me.PanelTop2.PerformLayout()
        CType(Me.TImporteEur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrTercero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTercero.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CoDocumentos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrVigencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrVigencia.ResumeLayout(False)
        Me.GrVigencia.PerformLayout()
        CType(Me.TVigenteHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TVigenteDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TCambioEur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoMoneda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageLineas.ResumeLayout(False)
        CType(Me.SplitCLineas.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCLineas.Panel1.ResumeLayout(False)
        CType(Me.SplitCLineas.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCLineas.Panel2.ResumeLayout(False)
        CType(Me.SplitCLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCLineas.ResumeLayout(False)
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopLineas1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopLineas1.ResumeLayout(False)
        Me.PanelTopLineas1.PerformLayout()
        CType(Me.PanelPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPrecio.ResumeLayout(False)
        Me.PanelPrecio.PerformLayout()
        CType(Me.TLinImporteEur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TImporteContrato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecioNeto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPorcDto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDto3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDto2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDto1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaPrecio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCantidad.ResumeLayout(False)
        Me.PanelCantidad.PerformLayout()
        CType(Me.TCantidadEstimada.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMaximoTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMinimoTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMaximoPeriodo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMinimoPeriodo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCantidadDoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMaximoDoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMinimoDoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelArticulo.ResumeLayout(False)
        Me.PanelArticulo.PerformLayout()
        CType(Me.CoUdPrecio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoTipoPrecio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDescripcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelIdLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIdLinea.ResumeLayout(False)
        Me.PanelIdLinea.PerformLayout()
        CType(Me.CoPeriodo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOrden.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopLineas2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopLineas2.ResumeLayout(False)
        Me.XtraTabPageCabecera.ResumeLayout(False)
        CType(Me.GrTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTarifa.ResumeLayout(False)
        Me.GrTarifa.PerformLayout()
        Me.XtraTabPageRenovaciones.ResumeLayout(False)
        CType(Me.GridRenovaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageSeguimiento.ResumeLayout(False)
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopSeguimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopSeguimiento.ResumeLayout(False)
        Me.PanelTopSeguimiento.PerformLayout()
        CType(Me.GrDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDocumentos.ResumeLayout(False)
        Me.GrDocumentos.PerformLayout()
        CType(Me.TImpFacturas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNFacturas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TImpAlbaranes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNAlbaranes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TImpPedidos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNPedidos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObservaciones.ResumeLayout(False)
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageLog.ResumeLayout(False)
        CType(Me.GridLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopLog.ResumeLayout(False)
        Me.PanelTopLog.PerformLayout()
        CType(Me.TUsuarioAnulacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaAnulacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUsuarioModifica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaModifica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUsuarioCrea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaCrea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
