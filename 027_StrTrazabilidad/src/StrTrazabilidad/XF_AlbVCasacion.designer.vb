Namespace StrTrazabilidad
Partial Class XF_AlbVCasacion
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_AlbVCasacion))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_RehacerLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ImportarRecAdv = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ImportarDeSGI = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPagePendientes = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitCPtes = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitCAlbEdi = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridAlbVCabEdi = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridAlbVLinEdi = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopAlbEdi = New DevExpress.XtraEditors.PanelControl()
        Me.LSeleccionadosEdi = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SplitCAlbStr = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridAlbVCabStr = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridAlbVLinStr = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopAlbStr = New DevExpress.XtraEditors.PanelControl()
        Me.BEditarAlbaran = New DevExpress.XtraEditors.SimpleButton()
        Me.BSubirSinCasar = New DevExpress.XtraEditors.SimpleButton()
        Me.BReAbrir = New DevExpress.XtraEditors.SimpleButton()
        Me.LSeleccionadosStr = New DevExpress.XtraEditors.LabelControl()
        Me.LAlbSGI = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTopPtes = New DevExpress.XtraEditors.PanelControl()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBarC = New DevExpress.XtraEditors.ProgressBarControl()
        Me.BCasacionManual = New DevExpress.XtraEditors.SimpleButton()
        Me.BCasacionAutomatica = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageConfirmarCasaciones = New DevExpress.XtraTab.XtraTabPage()
        Me.GridAlbVSgiTemp = New DevExpress.XtraGrid.GridControl()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BDesahacerCasacion = New DevExpress.XtraEditors.SimpleButton()
        Me.BConfirmarCasacion = New DevExpress.XtraEditors.SimpleButton()
        Me.LSeleccionadosTemporales = New DevExpress.XtraEditors.LabelControl()
        Me.LAlbSGITemp = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageCasados = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitCasados = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridCasaciones = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControlEdiCasados = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridControlCabEdiCasados = New DevExpress.XtraGrid.GridControl()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitContainerControlSgiCasados = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridControlCabSgiCasados = New DevExpress.XtraGrid.GridControl()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopCasados = New DevExpress.XtraEditors.PanelControl()
        Me.GrFechaCasacion = New DevExpress.XtraEditors.GroupControl()
        Me.LFechaCasacionHasta = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaCasacionHasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LFechaCasacionDesde = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaCasacionDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.TIdCasacion = New DevExpress.XtraEditors.TextEdit()
        Me.LIdCasacion = New DevExpress.XtraEditors.LabelControl()
        Me.GrPlanta = New DevExpress.XtraEditors.GroupControl()
        Me.CoTipo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.CoSgi = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GrCliente = New DevExpress.XtraEditors.GroupControl()
        Me.ChVerConformados = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TCliente = New DevExpress.XtraEditors.ButtonEdit()
        Me.LTipoCliente = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoCliente = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaCierreHasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaCierreDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.ChIncluirEnvases = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSoloEnvasesEdi = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPagePendientes.SuspendLayout()
        CType(Me.SplitCPtes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCPtes.SuspendLayout()
        CType(Me.SplitCAlbEdi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCAlbEdi.SuspendLayout()
        CType(Me.GridAlbVCabEdi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAlbVLinEdi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopAlbEdi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopAlbEdi.SuspendLayout()
        CType(Me.SplitCAlbStr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCAlbStr.SuspendLayout()
        CType(Me.GridAlbVCabStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAlbVLinStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopAlbStr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopAlbStr.SuspendLayout()
        CType(Me.PanelTopPtes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopPtes.SuspendLayout()
        CType(Me.ProgressBarC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageConfirmarCasaciones.SuspendLayout()
        CType(Me.GridAlbVSgiTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraTabPageCasados.SuspendLayout()
        CType(Me.SplitCasados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCasados.SuspendLayout()
        CType(Me.GridCasaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControlEdiCasados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControlEdiCasados.SuspendLayout()
        CType(Me.GridControlCabEdiCasados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControlSgiCasados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControlSgiCasados.SuspendLayout()
        CType(Me.GridControlCabSgiCasados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopCasados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopCasados.SuspendLayout()
        CType(Me.GrFechaCasacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFechaCasacion.SuspendLayout()
        CType(Me.TFechaCasacionHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaCasacionDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TIdCasacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrPlanta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrPlanta.SuspendLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoSgi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrCliente.SuspendLayout()
        CType(Me.ChVerConformados.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TFechaCierreHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaCierreDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.ChIncluirEnvases.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSoloEnvasesEdi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_RehacerLista, Me.BBI_Cerrar, Me.BBI_ImportarRecAdv, Me.BBI_ImportarDeSGI})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 5
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Herramientas"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Herramientas"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Menú principal"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RehacerLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ImportarRecAdv, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ImportarDeSGI), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BBI_RehacerLista
        '
        Me.BBI_RehacerLista.Caption = "(F5) Rehacer lista"
        Me.BBI_RehacerLista.Id = 0
        Me.BBI_RehacerLista.ImageOptions.Image = CType(resources.GetObject("BBI_RehacerLista.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_RehacerLista.ImageOptions.LargeImage = CType(resources.GetObject("BBI_RehacerLista.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_RehacerLista.Name = "BBI_RehacerLista"
        Me.BBI_RehacerLista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_ImportarRecAdv
        '
        Me.BBI_ImportarRecAdv.Caption = "Importar RecAdv"
        Me.BBI_ImportarRecAdv.Id = 2
        Me.BBI_ImportarRecAdv.ImageOptions.Image = CType(resources.GetObject("BBI_ImportarRecAdv.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_ImportarRecAdv.ImageOptions.LargeImage = CType(resources.GetObject("BBI_ImportarRecAdv.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_ImportarRecAdv.Name = "BBI_ImportarRecAdv"
        Me.BBI_ImportarRecAdv.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_ImportarDeSGI
        '
        Me.BBI_ImportarDeSGI.Caption = "Importar de SGI"
        Me.BBI_ImportarDeSGI.Id = 3
        Me.BBI_ImportarDeSGI.ImageOptions.Image = CType(resources.GetObject("BBI_ImportarDeSGI.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_ImportarDeSGI.ImageOptions.LargeImage = CType(resources.GetObject("BBI_ImportarDeSGI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_ImportarDeSGI.Name = "BBI_ImportarDeSGI"
        Me.BBI_ImportarDeSGI.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Id = 1
        Me.BBI_Cerrar.ImageOptions.Image = CType(resources.GetObject("BBI_Cerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Cerrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Cerrar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        Me.BBI_Cerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar3
        '
        Me.Bar3.BarName = "Barra de estado"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Barra de estado"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlTop.Size = New System.Drawing.Size(1202, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 597)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1202, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 544)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1202, 53)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(2)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 544)
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(0, 124)
        Me.XtraTabC.Margin = New System.Windows.Forms.Padding(2)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPagePendientes
        Me.XtraTabC.Size = New System.Drawing.Size(1202, 473)
        Me.XtraTabC.TabIndex = 4
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPagePendientes, Me.XtraTabPageConfirmarCasaciones, Me.XtraTabPageCasados})
        '
        'XtraTabPagePendientes
        '
        Me.XtraTabPagePendientes.Controls.Add(Me.SplitCPtes)
        Me.XtraTabPagePendientes.Controls.Add(Me.PanelTopPtes)
        Me.XtraTabPagePendientes.Margin = New System.Windows.Forms.Padding(2)
        Me.XtraTabPagePendientes.Name = "XtraTabPagePendientes"
        Me.XtraTabPagePendientes.Size = New System.Drawing.Size(1196, 445)
        Me.XtraTabPagePendientes.Text = "Pendientes de casar"
        '
        'SplitCPtes
        '
        Me.SplitCPtes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCPtes.Location = New System.Drawing.Point(0, 40)
        Me.SplitCPtes.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitCPtes.Name = "SplitCPtes"
        '
        'SplitCPtes.Panel1
        '
        Me.SplitCPtes.Panel1.Controls.Add(Me.SplitCAlbEdi)
        Me.SplitCPtes.Panel1.Controls.Add(Me.PanelTopAlbEdi)
        Me.SplitCPtes.Panel1.Text = "Panel1"
        '
        'SplitCPtes.Panel2
        '
        Me.SplitCPtes.Panel2.Controls.Add(Me.SplitCAlbStr)
        Me.SplitCPtes.Panel2.Controls.Add(Me.PanelTopAlbStr)
        Me.SplitCPtes.Panel2.Text = "Panel2"
        Me.SplitCPtes.Size = New System.Drawing.Size(1196, 405)
        Me.SplitCPtes.SplitterPosition = 566
        Me.SplitCPtes.TabIndex = 5
        Me.SplitCPtes.Text = "SplitContainerControl1"
        '
        'SplitCAlbEdi
        '
        Me.SplitCAlbEdi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCAlbEdi.Horizontal = False
        Me.SplitCAlbEdi.Location = New System.Drawing.Point(0, 48)
        Me.SplitCAlbEdi.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitCAlbEdi.Name = "SplitCAlbEdi"
        '
        'SplitCAlbEdi.Panel1
        '
        Me.SplitCAlbEdi.Panel1.Controls.Add(Me.GridAlbVCabEdi)
        Me.SplitCAlbEdi.Panel1.Text = "Panel1"
        '
        'SplitCAlbEdi.Panel2
        '
        Me.SplitCAlbEdi.Panel2.Controls.Add(Me.GridAlbVLinEdi)
        Me.SplitCAlbEdi.Panel2.Text = "Panel2"
        Me.SplitCAlbEdi.Size = New System.Drawing.Size(566, 357)
        Me.SplitCAlbEdi.SplitterPosition = 290
        Me.SplitCAlbEdi.TabIndex = 0
        Me.SplitCAlbEdi.Text = "SplitContainerControl1"
        '
        'GridAlbVCabEdi
        '
        Me.GridAlbVCabEdi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlbVCabEdi.Location = New System.Drawing.Point(0, 0)
        Me.GridAlbVCabEdi.MainView = Me.GridView3
        Me.GridAlbVCabEdi.Name = "GridAlbVCabEdi"
        Me.GridAlbVCabEdi.Size = New System.Drawing.Size(566, 290)
        Me.GridAlbVCabEdi.TabIndex = 8
        Me.GridAlbVCabEdi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridAlbVCabEdi
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'GridAlbVLinEdi
        '
        Me.GridAlbVLinEdi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlbVLinEdi.Location = New System.Drawing.Point(0, 0)
        Me.GridAlbVLinEdi.MainView = Me.GridView4
        Me.GridAlbVLinEdi.Name = "GridAlbVLinEdi"
        Me.GridAlbVLinEdi.Size = New System.Drawing.Size(566, 62)
        Me.GridAlbVLinEdi.TabIndex = 9
        Me.GridAlbVLinEdi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridAlbVLinEdi
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsBehavior.ReadOnly = True
        Me.GridView4.OptionsSelection.MultiSelect = True
        Me.GridView4.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView4.OptionsView.ColumnAutoWidth = False
        Me.GridView4.OptionsView.ShowFooter = True
        Me.GridView4.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelTopAlbEdi
        '
        Me.PanelTopAlbEdi.Controls.Add(Me.LSeleccionadosEdi)
        Me.PanelTopAlbEdi.Controls.Add(Me.LabelControl1)
        Me.PanelTopAlbEdi.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopAlbEdi.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopAlbEdi.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelTopAlbEdi.Name = "PanelTopAlbEdi"
        Me.PanelTopAlbEdi.Size = New System.Drawing.Size(566, 48)
        Me.PanelTopAlbEdi.TabIndex = 7
        '
        'LSeleccionadosEdi
        '
        Me.LSeleccionadosEdi.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LSeleccionadosEdi.Appearance.Options.UseFont = True
        Me.LSeleccionadosEdi.Location = New System.Drawing.Point(143, 8)
        Me.LSeleccionadosEdi.Margin = New System.Windows.Forms.Padding(2)
        Me.LSeleccionadosEdi.Name = "LSeleccionadosEdi"
        Me.LSeleccionadosEdi.Size = New System.Drawing.Size(9, 13)
        Me.LSeleccionadosEdi.TabIndex = 1
        Me.LSeleccionadosEdi.Text = "..."
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 8)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "ALBARANES EDI"
        '
        'SplitCAlbStr
        '
        Me.SplitCAlbStr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCAlbStr.Horizontal = False
        Me.SplitCAlbStr.Location = New System.Drawing.Point(0, 48)
        Me.SplitCAlbStr.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitCAlbStr.Name = "SplitCAlbStr"
        '
        'SplitCAlbStr.Panel1
        '
        Me.SplitCAlbStr.Panel1.Controls.Add(Me.GridAlbVCabStr)
        Me.SplitCAlbStr.Panel1.Text = "Panel1"
        '
        'SplitCAlbStr.Panel2
        '
        Me.SplitCAlbStr.Panel2.Controls.Add(Me.GridAlbVLinStr)
        Me.SplitCAlbStr.Panel2.Text = "Panel2"
        Me.SplitCAlbStr.Size = New System.Drawing.Size(625, 357)
        Me.SplitCAlbStr.SplitterPosition = 289
        Me.SplitCAlbStr.TabIndex = 9
        Me.SplitCAlbStr.Text = "SplitContainerControl2"
        '
        'GridAlbVCabStr
        '
        Me.GridAlbVCabStr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlbVCabStr.Location = New System.Drawing.Point(0, 0)
        Me.GridAlbVCabStr.MainView = Me.GridView1
        Me.GridAlbVCabStr.Name = "GridAlbVCabStr"
        Me.GridAlbVCabStr.Size = New System.Drawing.Size(625, 289)
        Me.GridAlbVCabStr.TabIndex = 7
        Me.GridAlbVCabStr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridAlbVCabStr
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'GridAlbVLinStr
        '
        Me.GridAlbVLinStr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlbVLinStr.Location = New System.Drawing.Point(0, 0)
        Me.GridAlbVLinStr.MainView = Me.GridView2
        Me.GridAlbVLinStr.Name = "GridAlbVLinStr"
        Me.GridAlbVLinStr.Size = New System.Drawing.Size(625, 63)
        Me.GridAlbVLinStr.TabIndex = 8
        Me.GridAlbVLinStr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridAlbVLinStr
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelTopAlbStr
        '
        Me.PanelTopAlbStr.Controls.Add(Me.ChSoloEnvasesEdi)
        Me.PanelTopAlbStr.Controls.Add(Me.ChIncluirEnvases)
        Me.PanelTopAlbStr.Controls.Add(Me.BEditarAlbaran)
        Me.PanelTopAlbStr.Controls.Add(Me.BSubirSinCasar)
        Me.PanelTopAlbStr.Controls.Add(Me.BReAbrir)
        Me.PanelTopAlbStr.Controls.Add(Me.LSeleccionadosStr)
        Me.PanelTopAlbStr.Controls.Add(Me.LAlbSGI)
        Me.PanelTopAlbStr.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopAlbStr.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopAlbStr.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelTopAlbStr.Name = "PanelTopAlbStr"
        Me.PanelTopAlbStr.Size = New System.Drawing.Size(625, 48)
        Me.PanelTopAlbStr.TabIndex = 8
        '
        'BEditarAlbaran
        '
        Me.BEditarAlbaran.Location = New System.Drawing.Point(322, 9)
        Me.BEditarAlbaran.Name = "BEditarAlbaran"
        Me.BEditarAlbaran.Size = New System.Drawing.Size(112, 30)
        Me.BEditarAlbaran.TabIndex = 5
        Me.BEditarAlbaran.Text = "EDITAR ACTUAL"
        '
        'BSubirSinCasar
        '
        Me.BSubirSinCasar.Location = New System.Drawing.Point(471, 9)
        Me.BSubirSinCasar.Name = "BSubirSinCasar"
        Me.BSubirSinCasar.Size = New System.Drawing.Size(136, 30)
        Me.BSubirSinCasar.TabIndex = 4
        Me.BSubirSinCasar.Text = "SUBIR SIN CASAR"
        '
        'BReAbrir
        '
        Me.BReAbrir.Location = New System.Drawing.Point(388, 9)
        Me.BReAbrir.Name = "BReAbrir"
        Me.BReAbrir.Size = New System.Drawing.Size(77, 30)
        Me.BReAbrir.TabIndex = 3
        Me.BReAbrir.Text = "REABRIR"
        '
        'LSeleccionadosStr
        '
        Me.LSeleccionadosStr.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LSeleccionadosStr.Appearance.Options.UseFont = True
        Me.LSeleccionadosStr.Location = New System.Drawing.Point(147, 8)
        Me.LSeleccionadosStr.Margin = New System.Windows.Forms.Padding(2)
        Me.LSeleccionadosStr.Name = "LSeleccionadosStr"
        Me.LSeleccionadosStr.Size = New System.Drawing.Size(9, 13)
        Me.LSeleccionadosStr.TabIndex = 2
        Me.LSeleccionadosStr.Text = "..."
        '
        'LAlbSGI
        '
        Me.LAlbSGI.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LAlbSGI.Appearance.Options.UseFont = True
        Me.LAlbSGI.Location = New System.Drawing.Point(12, 8)
        Me.LAlbSGI.Margin = New System.Windows.Forms.Padding(2)
        Me.LAlbSGI.Name = "LAlbSGI"
        Me.LAlbSGI.Size = New System.Drawing.Size(88, 13)
        Me.LAlbSGI.TabIndex = 1
        Me.LAlbSGI.Text = "ALBARANES SGI"
        '
        'PanelTopPtes
        '
        Me.PanelTopPtes.Controls.Add(Me.LInfo)
        Me.PanelTopPtes.Controls.Add(Me.ProgressBarC)
        Me.PanelTopPtes.Controls.Add(Me.BCasacionManual)
        Me.PanelTopPtes.Controls.Add(Me.BCasacionAutomatica)
        Me.PanelTopPtes.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopPtes.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopPtes.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelTopPtes.Name = "PanelTopPtes"
        Me.PanelTopPtes.Size = New System.Drawing.Size(1196, 40)
        Me.PanelTopPtes.TabIndex = 6
        '
        'LInfo
        '
        Me.LInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LInfo.Appearance.Options.UseFont = True
        Me.LInfo.Location = New System.Drawing.Point(650, 11)
        Me.LInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(9, 13)
        Me.LInfo.TabIndex = 6
        Me.LInfo.Text = "..."
        '
        'ProgressBarC
        '
        Me.ProgressBarC.Location = New System.Drawing.Point(486, 10)
        Me.ProgressBarC.MenuManager = Me.BarManager1
        Me.ProgressBarC.Name = "ProgressBarC"
        Me.ProgressBarC.Size = New System.Drawing.Size(151, 18)
        Me.ProgressBarC.TabIndex = 5
        Me.ProgressBarC.Visible = False
        '
        'BCasacionManual
        '
        Me.BCasacionManual.Location = New System.Drawing.Point(173, 3)
        Me.BCasacionManual.Name = "BCasacionManual"
        Me.BCasacionManual.Size = New System.Drawing.Size(151, 30)
        Me.BCasacionManual.TabIndex = 1
        Me.BCasacionManual.Text = "Casación manual"
        '
        'BCasacionAutomatica
        '
        Me.BCasacionAutomatica.Location = New System.Drawing.Point(16, 3)
        Me.BCasacionAutomatica.Name = "BCasacionAutomatica"
        Me.BCasacionAutomatica.Size = New System.Drawing.Size(151, 30)
        Me.BCasacionAutomatica.TabIndex = 0
        Me.BCasacionAutomatica.Text = "Casación automática"
        '
        'XtraTabPageConfirmarCasaciones
        '
        Me.XtraTabPageConfirmarCasaciones.Controls.Add(Me.GridAlbVSgiTemp)
        Me.XtraTabPageConfirmarCasaciones.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageConfirmarCasaciones.Name = "XtraTabPageConfirmarCasaciones"
        Me.XtraTabPageConfirmarCasaciones.Size = New System.Drawing.Size(1196, 445)
        Me.XtraTabPageConfirmarCasaciones.Text = "Confirmar casaciones"
        '
        'GridAlbVSgiTemp
        '
        Me.GridAlbVSgiTemp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAlbVSgiTemp.Location = New System.Drawing.Point(0, 40)
        Me.GridAlbVSgiTemp.MainView = Me.GridView6
        Me.GridAlbVSgiTemp.Name = "GridAlbVSgiTemp"
        Me.GridAlbVSgiTemp.Size = New System.Drawing.Size(1196, 405)
        Me.GridAlbVSgiTemp.TabIndex = 10
        Me.GridAlbVSgiTemp.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView6})
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridAlbVSgiTemp
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView6.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView6.OptionsBehavior.Editable = False
        Me.GridView6.OptionsBehavior.ReadOnly = True
        Me.GridView6.OptionsSelection.MultiSelect = True
        Me.GridView6.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView6.OptionsView.ColumnAutoWidth = False
        Me.GridView6.OptionsView.ShowFooter = True
        Me.GridView6.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BDesahacerCasacion)
        Me.PanelControl1.Controls.Add(Me.BConfirmarCasacion)
        Me.PanelControl1.Controls.Add(Me.LSeleccionadosTemporales)
        Me.PanelControl1.Controls.Add(Me.LAlbSGITemp)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1196, 40)
        Me.PanelControl1.TabIndex = 9
        '
        'BDesahacerCasacion
        '
        Me.BDesahacerCasacion.Location = New System.Drawing.Point(684, 5)
        Me.BDesahacerCasacion.Name = "BDesahacerCasacion"
        Me.BDesahacerCasacion.Size = New System.Drawing.Size(136, 30)
        Me.BDesahacerCasacion.TabIndex = 4
        Me.BDesahacerCasacion.Text = "DESHACER CASACION"
        '
        'BConfirmarCasacion
        '
        Me.BConfirmarCasacion.Location = New System.Drawing.Point(427, 5)
        Me.BConfirmarCasacion.Name = "BConfirmarCasacion"
        Me.BConfirmarCasacion.Size = New System.Drawing.Size(185, 30)
        Me.BConfirmarCasacion.TabIndex = 3
        Me.BConfirmarCasacion.Text = "CONFIRMAR CASACION"
        '
        'LSeleccionadosTemporales
        '
        Me.LSeleccionadosTemporales.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LSeleccionadosTemporales.Appearance.Options.UseFont = True
        Me.LSeleccionadosTemporales.Location = New System.Drawing.Point(278, 8)
        Me.LSeleccionadosTemporales.Margin = New System.Windows.Forms.Padding(2)
        Me.LSeleccionadosTemporales.Name = "LSeleccionadosTemporales"
        Me.LSeleccionadosTemporales.Size = New System.Drawing.Size(9, 13)
        Me.LSeleccionadosTemporales.TabIndex = 2
        Me.LSeleccionadosTemporales.Text = "..."
        '
        'LAlbSGITemp
        '
        Me.LAlbSGITemp.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LAlbSGITemp.Appearance.Options.UseFont = True
        Me.LAlbSGITemp.Location = New System.Drawing.Point(12, 8)
        Me.LAlbSGITemp.Margin = New System.Windows.Forms.Padding(2)
        Me.LAlbSGITemp.Name = "LAlbSGITemp"
        Me.LAlbSGITemp.Size = New System.Drawing.Size(240, 13)
        Me.LAlbSGITemp.TabIndex = 1
        Me.LAlbSGITemp.Text = "ALBARANES SGI (Casados temporalmente)"
        '
        'XtraTabPageCasados
        '
        Me.XtraTabPageCasados.Controls.Add(Me.SplitCasados)
        Me.XtraTabPageCasados.Controls.Add(Me.PanelTopCasados)
        Me.XtraTabPageCasados.Name = "XtraTabPageCasados"
        Me.XtraTabPageCasados.Size = New System.Drawing.Size(1196, 445)
        Me.XtraTabPageCasados.Text = "Casados"
        '
        'SplitCasados
        '
        Me.SplitCasados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCasados.Location = New System.Drawing.Point(0, 92)
        Me.SplitCasados.Name = "SplitCasados"
        '
        'SplitCasados.Panel1
        '
        Me.SplitCasados.Panel1.Controls.Add(Me.GridCasaciones)
        Me.SplitCasados.Panel1.Text = "Panel1"
        '
        'SplitCasados.Panel2
        '
        Me.SplitCasados.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.SplitCasados.Panel2.Text = "Panel2"
        Me.SplitCasados.Size = New System.Drawing.Size(1196, 353)
        Me.SplitCasados.SplitterPosition = 330
        Me.SplitCasados.TabIndex = 10
        Me.SplitCasados.Text = "SplitContainerControl1"
        '
        'GridCasaciones
        '
        Me.GridCasaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCasaciones.Location = New System.Drawing.Point(0, 0)
        Me.GridCasaciones.MainView = Me.GridView5
        Me.GridCasaciones.Name = "GridCasaciones"
        Me.GridCasaciones.Size = New System.Drawing.Size(330, 353)
        Me.GridCasaciones.TabIndex = 9
        Me.GridCasaciones.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridCasaciones
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.Editable = False
        Me.GridView5.OptionsBehavior.ReadOnly = True
        Me.GridView5.OptionsSelection.MultiSelect = True
        Me.GridView5.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView5.OptionsView.ColumnAutoWidth = False
        Me.GridView5.OptionsView.ShowFooter = True
        Me.GridView5.VertScrollTipFieldName = "COD_FACTURA"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SplitContainerControlEdiCasados)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControlSgiCasados)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(861, 353)
        Me.SplitContainerControl1.SplitterPosition = 369
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitContainerControlEdiCasados
        '
        Me.SplitContainerControlEdiCasados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControlEdiCasados.Horizontal = False
        Me.SplitContainerControlEdiCasados.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControlEdiCasados.Name = "SplitContainerControlEdiCasados"
        '
        'SplitContainerControlEdiCasados.Panel1
        '
        Me.SplitContainerControlEdiCasados.Panel1.Controls.Add(Me.GridControlCabEdiCasados)
        Me.SplitContainerControlEdiCasados.Panel1.Text = "Panel1"
        '
        'SplitContainerControlEdiCasados.Panel2
        '
        Me.SplitContainerControlEdiCasados.Panel2.Text = "Panel2"
        Me.SplitContainerControlEdiCasados.Size = New System.Drawing.Size(369, 353)
        Me.SplitContainerControlEdiCasados.SplitterPosition = 209
        Me.SplitContainerControlEdiCasados.TabIndex = 1
        Me.SplitContainerControlEdiCasados.Text = "SplitContainerControl2"
        '
        'GridControlCabEdiCasados
        '
        Me.GridControlCabEdiCasados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlCabEdiCasados.Location = New System.Drawing.Point(0, 0)
        Me.GridControlCabEdiCasados.MainView = Me.GridView7
        Me.GridControlCabEdiCasados.Name = "GridControlCabEdiCasados"
        Me.GridControlCabEdiCasados.Size = New System.Drawing.Size(369, 209)
        Me.GridControlCabEdiCasados.TabIndex = 10
        Me.GridControlCabEdiCasados.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView7})
        '
        'GridView7
        '
        Me.GridView7.GridControl = Me.GridControlCabEdiCasados
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView7.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView7.OptionsBehavior.Editable = False
        Me.GridView7.OptionsBehavior.ReadOnly = True
        Me.GridView7.OptionsSelection.MultiSelect = True
        Me.GridView7.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView7.OptionsView.ColumnAutoWidth = False
        Me.GridView7.OptionsView.ShowFooter = True
        Me.GridView7.VertScrollTipFieldName = "COD_FACTURA"
        '
        'SplitContainerControlSgiCasados
        '
        Me.SplitContainerControlSgiCasados.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitContainerControlSgiCasados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControlSgiCasados.Horizontal = False
        Me.SplitContainerControlSgiCasados.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControlSgiCasados.Name = "SplitContainerControlSgiCasados"
        '
        'SplitContainerControlSgiCasados.Panel1
        '
        Me.SplitContainerControlSgiCasados.Panel1.Controls.Add(Me.GridControlCabSgiCasados)
        Me.SplitContainerControlSgiCasados.Panel1.Text = "Panel1"
        '
        'SplitContainerControlSgiCasados.Panel2
        '
        Me.SplitContainerControlSgiCasados.Panel2.Text = "Panel2"
        Me.SplitContainerControlSgiCasados.Size = New System.Drawing.Size(487, 353)
        Me.SplitContainerControlSgiCasados.SplitterPosition = 348
        Me.SplitContainerControlSgiCasados.TabIndex = 2
        Me.SplitContainerControlSgiCasados.Text = "SplitContainerControl3"
        '
        'GridControlCabSgiCasados
        '
        Me.GridControlCabSgiCasados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlCabSgiCasados.Location = New System.Drawing.Point(0, 0)
        Me.GridControlCabSgiCasados.MainView = Me.GridView8
        Me.GridControlCabSgiCasados.Name = "GridControlCabSgiCasados"
        Me.GridControlCabSgiCasados.Size = New System.Drawing.Size(487, 348)
        Me.GridControlCabSgiCasados.TabIndex = 10
        Me.GridControlCabSgiCasados.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView8})
        '
        'GridView8
        '
        Me.GridView8.GridControl = Me.GridControlCabSgiCasados
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView8.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView8.OptionsBehavior.Editable = False
        Me.GridView8.OptionsBehavior.ReadOnly = True
        Me.GridView8.OptionsSelection.MultiSelect = True
        Me.GridView8.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.GridView8.OptionsView.ColumnAutoWidth = False
        Me.GridView8.OptionsView.ShowFooter = True
        Me.GridView8.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelTopCasados
        '
        Me.PanelTopCasados.Controls.Add(Me.GrFechaCasacion)
        Me.PanelTopCasados.Controls.Add(Me.TIdCasacion)
        Me.PanelTopCasados.Controls.Add(Me.LIdCasacion)
        Me.PanelTopCasados.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopCasados.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopCasados.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelTopCasados.Name = "PanelTopCasados"
        Me.PanelTopCasados.Size = New System.Drawing.Size(1196, 92)
        Me.PanelTopCasados.TabIndex = 7
        '
        'GrFechaCasacion
        '
        Me.GrFechaCasacion.Controls.Add(Me.LFechaCasacionHasta)
        Me.GrFechaCasacion.Controls.Add(Me.TFechaCasacionHasta)
        Me.GrFechaCasacion.Controls.Add(Me.LFechaCasacionDesde)
        Me.GrFechaCasacion.Controls.Add(Me.TFechaCasacionDesde)
        Me.GrFechaCasacion.Location = New System.Drawing.Point(187, 6)
        Me.GrFechaCasacion.Name = "GrFechaCasacion"
        Me.GrFechaCasacion.Size = New System.Drawing.Size(173, 79)
        Me.GrFechaCasacion.TabIndex = 2
        Me.GrFechaCasacion.Text = "Fecha de casación"
        '
        'LFechaCasacionHasta
        '
        Me.LFechaCasacionHasta.Location = New System.Drawing.Point(16, 52)
        Me.LFechaCasacionHasta.Name = "LFechaCasacionHasta"
        Me.LFechaCasacionHasta.Size = New System.Drawing.Size(30, 13)
        Me.LFechaCasacionHasta.TabIndex = 3
        Me.LFechaCasacionHasta.Text = "Desde"
        '
        'TFechaCasacionHasta
        '
        Me.TFechaCasacionHasta.Location = New System.Drawing.Point(55, 49)
        Me.TFechaCasacionHasta.MenuManager = Me.BarManager1
        Me.TFechaCasacionHasta.Name = "TFechaCasacionHasta"
        Me.TFechaCasacionHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaCasacionHasta.Size = New System.Drawing.Size(100, 20)
        Me.TFechaCasacionHasta.TabIndex = 2
        '
        'LFechaCasacionDesde
        '
        Me.LFechaCasacionDesde.Location = New System.Drawing.Point(16, 26)
        Me.LFechaCasacionDesde.Name = "LFechaCasacionDesde"
        Me.LFechaCasacionDesde.Size = New System.Drawing.Size(30, 13)
        Me.LFechaCasacionDesde.TabIndex = 1
        Me.LFechaCasacionDesde.Text = "Desde"
        '
        'TFechaCasacionDesde
        '
        Me.TFechaCasacionDesde.Location = New System.Drawing.Point(55, 23)
        Me.TFechaCasacionDesde.MenuManager = Me.BarManager1
        Me.TFechaCasacionDesde.Name = "TFechaCasacionDesde"
        Me.TFechaCasacionDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaCasacionDesde.Size = New System.Drawing.Size(100, 20)
        Me.TFechaCasacionDesde.TabIndex = 0
        '
        'TIdCasacion
        '
        Me.TIdCasacion.Location = New System.Drawing.Point(71, 15)
        Me.TIdCasacion.MenuManager = Me.BarManager1
        Me.TIdCasacion.Name = "TIdCasacion"
        Me.TIdCasacion.Size = New System.Drawing.Size(85, 20)
        Me.TIdCasacion.TabIndex = 1
        '
        'LIdCasacion
        '
        Me.LIdCasacion.Location = New System.Drawing.Point(11, 18)
        Me.LIdCasacion.Name = "LIdCasacion"
        Me.LIdCasacion.Size = New System.Drawing.Size(54, 13)
        Me.LIdCasacion.TabIndex = 0
        Me.LIdCasacion.Text = "Id casación"
        '
        'GrPlanta
        '
        Me.GrPlanta.Controls.Add(Me.CoTipo)
        Me.GrPlanta.Controls.Add(Me.LabelControl7)
        Me.GrPlanta.Controls.Add(Me.CoSgi)
        Me.GrPlanta.Location = New System.Drawing.Point(337, 8)
        Me.GrPlanta.Name = "GrPlanta"
        Me.GrPlanta.Size = New System.Drawing.Size(308, 54)
        Me.GrPlanta.TabIndex = 7
        Me.GrPlanta.Text = "PLANTA"
        '
        'CoTipo
        '
        Me.CoTipo.Location = New System.Drawing.Point(189, 23)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipo.Size = New System.Drawing.Size(114, 20)
        Me.CoTipo.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(163, 26)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "Tipo"
        '
        'CoSgi
        '
        Me.CoSgi.Location = New System.Drawing.Point(9, 25)
        Me.CoSgi.Name = "CoSgi"
        Me.CoSgi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoSgi.Size = New System.Drawing.Size(140, 20)
        Me.CoSgi.TabIndex = 0
        '
        'GrCliente
        '
        Me.GrCliente.Controls.Add(Me.ChVerConformados)
        Me.GrCliente.Controls.Add(Me.LabelControl5)
        Me.GrCliente.Controls.Add(Me.TCliente)
        Me.GrCliente.Controls.Add(Me.LTipoCliente)
        Me.GrCliente.Controls.Add(Me.TTipoCliente)
        Me.GrCliente.Location = New System.Drawing.Point(651, 8)
        Me.GrCliente.Name = "GrCliente"
        Me.GrCliente.Size = New System.Drawing.Size(482, 54)
        Me.GrCliente.TabIndex = 4
        Me.GrCliente.Text = "Filtro cliente"
        '
        'ChVerConformados
        '
        Me.ChVerConformados.Location = New System.Drawing.Point(336, 24)
        Me.ChVerConformados.MenuManager = Me.BarManager1
        Me.ChVerConformados.Name = "ChVerConformados"
        Me.ChVerConformados.Properties.Caption = "Ver alb. conformados"
        Me.ChVerConformados.Size = New System.Drawing.Size(140, 19)
        Me.ChVerConformados.TabIndex = 5
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(175, 26)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "Código"
        '
        'TCliente
        '
        Me.TCliente.EditValue = ""
        Me.TCliente.Location = New System.Drawing.Point(214, 23)
        Me.TCliente.MenuManager = Me.BarManager1
        Me.TCliente.Name = "TCliente"
        Me.TCliente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TCliente.Size = New System.Drawing.Size(100, 20)
        Me.TCliente.TabIndex = 2
        '
        'LTipoCliente
        '
        Me.LTipoCliente.Location = New System.Drawing.Point(16, 26)
        Me.LTipoCliente.Name = "LTipoCliente"
        Me.LTipoCliente.Size = New System.Drawing.Size(20, 13)
        Me.LTipoCliente.TabIndex = 1
        Me.LTipoCliente.Text = "Tipo"
        Me.LTipoCliente.Visible = False
        '
        'TTipoCliente
        '
        Me.TTipoCliente.Location = New System.Drawing.Point(55, 23)
        Me.TTipoCliente.MenuManager = Me.BarManager1
        Me.TTipoCliente.Name = "TTipoCliente"
        Me.TTipoCliente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipoCliente.Size = New System.Drawing.Size(100, 20)
        Me.TTipoCliente.TabIndex = 0
        Me.TTipoCliente.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.TFechaCierreHasta)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.TFechaCierreDesde)
        Me.GroupControl1.Location = New System.Drawing.Point(13, 8)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(318, 54)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Fecha de albarán"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(167, 26)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Hasta"
        '
        'TFechaCierreHasta
        '
        Me.TFechaCierreHasta.Location = New System.Drawing.Point(206, 23)
        Me.TFechaCierreHasta.MenuManager = Me.BarManager1
        Me.TFechaCierreHasta.Name = "TFechaCierreHasta"
        Me.TFechaCierreHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaCierreHasta.Size = New System.Drawing.Size(100, 20)
        Me.TFechaCierreHasta.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(16, 26)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Desde"
        '
        'TFechaCierreDesde
        '
        Me.TFechaCierreDesde.Location = New System.Drawing.Point(55, 23)
        Me.TFechaCierreDesde.MenuManager = Me.BarManager1
        Me.TFechaCierreDesde.Name = "TFechaCierreDesde"
        Me.TFechaCierreDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaCierreDesde.Size = New System.Drawing.Size(100, 20)
        Me.TFechaCierreDesde.TabIndex = 0
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GrPlanta)
        Me.PanelTop.Controls.Add(Me.GroupControl1)
        Me.PanelTop.Controls.Add(Me.GrCliente)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 53)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1202, 71)
        Me.PanelTop.TabIndex = 3
        '
        'ChIncluirEnvases
        '
        Me.ChIncluirEnvases.EditValue = True
        Me.ChIncluirEnvases.Location = New System.Drawing.Point(23, 27)
        Me.ChIncluirEnvases.MenuManager = Me.BarManager1
        Me.ChIncluirEnvases.Name = "ChIncluirEnvases"
        Me.ChIncluirEnvases.Properties.Caption = "Incluir envases"
        Me.ChIncluirEnvases.Size = New System.Drawing.Size(97, 19)
        Me.ChIncluirEnvases.TabIndex = 6
        '
        'ChSoloEnvasesEdi
        '
        Me.ChSoloEnvasesEdi.EditValue = True
        Me.ChSoloEnvasesEdi.Location = New System.Drawing.Point(126, 27)
        Me.ChSoloEnvasesEdi.MenuManager = Me.BarManager1
        Me.ChSoloEnvasesEdi.Name = "ChSoloEnvasesEdi"
        Me.ChSoloEnvasesEdi.Properties.Caption = "Sólo envases EDI"
        Me.ChSoloEnvasesEdi.Size = New System.Drawing.Size(122, 19)
        Me.ChSoloEnvasesEdi.TabIndex = 7
        '
        'XF_AlbVCasacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1202, 620)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "XF_AlbVCasacion"
        Me.Text = "Casación de albaranes"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPagePendientes.ResumeLayout(False)
        CType(Me.SplitCPtes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCPtes.ResumeLayout(False)
        CType(Me.SplitCAlbEdi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCAlbEdi.ResumeLayout(False)
        CType(Me.GridAlbVCabEdi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAlbVLinEdi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopAlbEdi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopAlbEdi.ResumeLayout(False)
        Me.PanelTopAlbEdi.PerformLayout()
        CType(Me.SplitCAlbStr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCAlbStr.ResumeLayout(False)
        CType(Me.GridAlbVCabStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAlbVLinStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopAlbStr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopAlbStr.ResumeLayout(False)
        Me.PanelTopAlbStr.PerformLayout()
        CType(Me.PanelTopPtes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopPtes.ResumeLayout(False)
        Me.PanelTopPtes.PerformLayout()
        CType(Me.ProgressBarC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageConfirmarCasaciones.ResumeLayout(False)
        CType(Me.GridAlbVSgiTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.XtraTabPageCasados.ResumeLayout(False)
        CType(Me.SplitCasados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCasados.ResumeLayout(False)
        CType(Me.GridCasaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControlEdiCasados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControlEdiCasados.ResumeLayout(False)
        CType(Me.GridControlCabEdiCasados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControlSgiCasados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControlSgiCasados.ResumeLayout(False)
        CType(Me.GridControlCabSgiCasados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopCasados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopCasados.ResumeLayout(False)
        Me.PanelTopCasados.PerformLayout()
        CType(Me.GrFechaCasacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFechaCasacion.ResumeLayout(False)
        Me.GrFechaCasacion.PerformLayout()
        CType(Me.TFechaCasacionHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaCasacionDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TIdCasacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrPlanta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrPlanta.ResumeLayout(False)
        Me.GrPlanta.PerformLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoSgi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrCliente.ResumeLayout(False)
        Me.GrCliente.PerformLayout()
        CType(Me.ChVerConformados.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TFechaCierreHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaCierreDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.ChIncluirEnvases.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChSoloEnvasesEdi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
