Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_AlmacenSaldos
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_AlmacenSaldos))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.TArticulo = New DevExpress.XtraEditors.ButtonEdit()
        Me.LArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.TClaseArticulo = New DevExpress.XtraEditors.ButtonEdit()
        Me.TTipoArticulo = New DevExpress.XtraEditors.ButtonEdit()
        Me.TFamilia = New DevExpress.XtraEditors.ButtonEdit()
        Me.TAlmacen = New DevExpress.XtraEditors.ButtonEdit()
        Me.LClaseArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LFamilia = New DevExpress.XtraEditors.LabelControl()
        Me.LAlmacen = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageStock = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControlStock = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelStockTop = New DevExpress.XtraEditors.PanelControl()
        Me.TFecha = New DevExpress.XtraEditors.ButtonEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_RehacerLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Recalcular = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_VerDocumento = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_DatosBasicos = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_TiposAlmacen = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Almacenes = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Inventarios = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.LFecha = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageMov = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControlMov = New DevExpress.XtraGrid.GridControl()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TClaseArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAlmacen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageStock.SuspendLayout()
        CType(Me.GridControlStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelStockTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStockTop.SuspendLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageMov.SuspendLayout()
        CType(Me.GridControlMov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.TArticulo)
        Me.PanelTop.Controls.Add(Me.LArticulo)
        Me.PanelTop.Controls.Add(Me.TClaseArticulo)
        Me.PanelTop.Controls.Add(Me.TTipoArticulo)
        Me.PanelTop.Controls.Add(Me.TFamilia)
        Me.PanelTop.Controls.Add(Me.TAlmacen)
        Me.PanelTop.Controls.Add(Me.LClaseArticulo)
        Me.PanelTop.Controls.Add(Me.LTipoArticulo)
        Me.PanelTop.Controls.Add(Me.LFamilia)
        Me.PanelTop.Controls.Add(Me.LAlmacen)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 56)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelTop.Size = New System.Drawing.Size(778, 41)
        Me.PanelTop.TabIndex = 0
        '
        'TArticulo
        '
        Me.TArticulo.Location = New System.Drawing.Point(222, 7)
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TArticulo.Size = New System.Drawing.Size(90, 20)
        Me.TArticulo.TabIndex = 3
        Me.TArticulo.Tag = "ArtEqFresco"
        '
        'LArticulo
        '
        Me.LArticulo.Location = New System.Drawing.Point(176, 10)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.Size = New System.Drawing.Size(36, 13)
        Me.LArticulo.TabIndex = 2
        Me.LArticulo.Text = "Artículo"
        '
        'TClaseArticulo
        '
        Me.TClaseArticulo.Location = New System.Drawing.Point(668, 7)
        Me.TClaseArticulo.Name = "TClaseArticulo"
        Me.TClaseArticulo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TClaseArticulo.Size = New System.Drawing.Size(90, 20)
        Me.TClaseArticulo.TabIndex = 9
        Me.TClaseArticulo.Tag = "ArtEqFresco"
        '
        'TTipoArticulo
        '
        Me.TTipoArticulo.Location = New System.Drawing.Point(517, 7)
        Me.TTipoArticulo.Name = "TTipoArticulo"
        Me.TTipoArticulo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipoArticulo.Size = New System.Drawing.Size(90, 20)
        Me.TTipoArticulo.TabIndex = 7
        Me.TTipoArticulo.Tag = "ArtEqFresco"
        '
        'TFamilia
        '
        Me.TFamilia.Location = New System.Drawing.Point(377, 7)
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFamilia.Size = New System.Drawing.Size(90, 20)
        Me.TFamilia.TabIndex = 5
        Me.TFamilia.Tag = "ArtEqFresco"
        '
        'TAlmacen
        '
        Me.TAlmacen.Location = New System.Drawing.Point(60, 7)
        Me.TAlmacen.Name = "TAlmacen"
        Me.TAlmacen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TAlmacen.Size = New System.Drawing.Size(90, 20)
        Me.TAlmacen.TabIndex = 1
        Me.TAlmacen.Tag = "ArtEqFresco"
        '
        'LClaseArticulo
        '
        Me.LClaseArticulo.Location = New System.Drawing.Point(636, 10)
        Me.LClaseArticulo.Name = "LClaseArticulo"
        Me.LClaseArticulo.Size = New System.Drawing.Size(26, 13)
        Me.LClaseArticulo.TabIndex = 8
        Me.LClaseArticulo.Text = "Clase"
        '
        'LTipoArticulo
        '
        Me.LTipoArticulo.Location = New System.Drawing.Point(491, 10)
        Me.LTipoArticulo.Name = "LTipoArticulo"
        Me.LTipoArticulo.Size = New System.Drawing.Size(20, 13)
        Me.LTipoArticulo.TabIndex = 6
        Me.LTipoArticulo.Text = "Tipo"
        '
        'LFamilia
        '
        Me.LFamilia.Location = New System.Drawing.Point(339, 10)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.Size = New System.Drawing.Size(32, 13)
        Me.LFamilia.TabIndex = 4
        Me.LFamilia.Text = "Familia"
        '
        'LAlmacen
        '
        Me.LAlmacen.Location = New System.Drawing.Point(14, 10)
        Me.LAlmacen.Name = "LAlmacen"
        Me.LAlmacen.Size = New System.Drawing.Size(40, 13)
        Me.LAlmacen.TabIndex = 0
        Me.LAlmacen.Text = "Almacén"
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(3, 97)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageStock
        Me.XtraTabC.Size = New System.Drawing.Size(778, 439)
        Me.XtraTabC.TabIndex = 1
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageStock, Me.XtraTabPageMov})
        '
        'XtraTabPageStock
        '
        Me.XtraTabPageStock.Controls.Add(Me.GridControlStock)
        Me.XtraTabPageStock.Controls.Add(Me.PanelStockTop)
        Me.XtraTabPageStock.Name = "XtraTabPageStock"
        Me.XtraTabPageStock.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageStock.Size = New System.Drawing.Size(772, 411)
        Me.XtraTabPageStock.Text = "Stock a un día"
        '
        'GridControlStock
        '
        Me.GridControlStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlStock.Location = New System.Drawing.Point(3, 44)
        Me.GridControlStock.MainView = Me.GridView4
        Me.GridControlStock.Name = "GridControlStock"
        Me.GridControlStock.Size = New System.Drawing.Size(766, 364)
        Me.GridControlStock.TabIndex = 8
        Me.GridControlStock.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridControlStock
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsBehavior.[ReadOnly] = True
        Me.GridView4.OptionsSelection.MultiSelect = True
        Me.GridView4.OptionsView.ColumnAutoWidth = False
        Me.GridView4.OptionsView.ShowFooter = True
        Me.GridView4.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelStockTop
        '
        Me.PanelStockTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelStockTop.Controls.Add(Me.TFecha)
        Me.PanelStockTop.Controls.Add(Me.LFecha)
        Me.PanelStockTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelStockTop.Location = New System.Drawing.Point(3, 3)
        Me.PanelStockTop.Name = "PanelStockTop"
        Me.PanelStockTop.Size = New System.Drawing.Size(766, 41)
        Me.PanelStockTop.TabIndex = 9
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(56, 10)
        Me.TFecha.MenuManager = Me.BarManager1
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFecha.Size = New System.Drawing.Size(100, 20)
        Me.TFecha.TabIndex = 2
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_RehacerLista, Me.BBI_Cerrar, Me.BBI_Recalcular, Me.BBI_VerDocumento, Me.BSI_DatosBasicos, Me.BBI_TiposAlmacen, Me.BBI_Almacenes, Me.BBI_Inventarios})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 8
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
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RehacerLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Recalcular, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_VerDocumento, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_DatosBasicos, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BBI_RehacerLista
        '
        Me.BBI_RehacerLista.Caption = "(F5) Rehacer lista"
        Me.BBI_RehacerLista.Glyph = CType(resources.GetObject("BBI_RehacerLista.Glyph"), System.Drawing.Image)
        Me.BBI_RehacerLista.Id = 0
        Me.BBI_RehacerLista.LargeGlyph = CType(resources.GetObject("BBI_RehacerLista.LargeGlyph"), System.Drawing.Image)
        Me.BBI_RehacerLista.Name = "BBI_RehacerLista"
        Me.BBI_RehacerLista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Recalcular
        '
        Me.BBI_Recalcular.Caption = "Recalcular stock"
        Me.BBI_Recalcular.Id = 2
        Me.BBI_Recalcular.Name = "BBI_Recalcular"
        '
        'BBI_VerDocumento
        '
        Me.BBI_VerDocumento.Caption = "Ver documento"
        Me.BBI_VerDocumento.Id = 3
        Me.BBI_VerDocumento.Name = "BBI_VerDocumento"
        Me.BBI_VerDocumento.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BSI_DatosBasicos
        '
        Me.BSI_DatosBasicos.Caption = "Datos básicos"
        Me.BSI_DatosBasicos.Id = 4
        Me.BSI_DatosBasicos.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_TiposAlmacen), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Almacenes), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Inventarios, True)})
        Me.BSI_DatosBasicos.Name = "BSI_DatosBasicos"
        '
        'BBI_TiposAlmacen
        '
        Me.BBI_TiposAlmacen.Caption = "Tipos de almacén"
        Me.BBI_TiposAlmacen.Id = 5
        Me.BBI_TiposAlmacen.Name = "BBI_TiposAlmacen"
        '
        'BBI_Almacenes
        '
        Me.BBI_Almacenes.Caption = "Almacenes"
        Me.BBI_Almacenes.Id = 6
        Me.BBI_Almacenes.Name = "BBI_Almacenes"
        '
        'BBI_Inventarios
        '
        Me.BBI_Inventarios.Caption = "Inventarios"
        Me.BBI_Inventarios.Id = 7
        Me.BBI_Inventarios.Name = "BBI_Inventarios"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Glyph = CType(resources.GetObject("BBI_Cerrar.Glyph"), System.Drawing.Image)
        Me.BBI_Cerrar.Id = 1
        Me.BBI_Cerrar.LargeGlyph = CType(resources.GetObject("BBI_Cerrar.LargeGlyph"), System.Drawing.Image)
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
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(778, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 536)
        Me.barDockControlBottom.Size = New System.Drawing.Size(778, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 480)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(781, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 480)
        '
        'LFecha
        '
        Me.LFecha.Location = New System.Drawing.Point(10, 13)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(29, 13)
        Me.LFecha.TabIndex = 1
        Me.LFecha.Text = "Fecha"
        '
        'XtraTabPageMov
        '
        Me.XtraTabPageMov.Controls.Add(Me.GridControlMov)
        Me.XtraTabPageMov.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageMov.Name = "XtraTabPageMov"
        Me.XtraTabPageMov.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageMov.Size = New System.Drawing.Size(772, 411)
        Me.XtraTabPageMov.Text = "Movimientos"
        '
        'GridControlMov
        '
        Me.GridControlMov.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlMov.Location = New System.Drawing.Point(3, 44)
        Me.GridControlMov.MainView = Me.GridView6
        Me.GridControlMov.Name = "GridControlMov"
        Me.GridControlMov.Size = New System.Drawing.Size(766, 364)
        Me.GridControlMov.TabIndex = 9
        Me.GridControlMov.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView6})
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridControlMov
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView6.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView6.OptionsBehavior.Editable = False
        Me.GridView6.OptionsBehavior.[ReadOnly] = True
        Me.GridView6.OptionsCustomization.AllowSort = False
        Me.GridView6.OptionsSelection.MultiSelect = True
        Me.GridView6.OptionsView.ColumnAutoWidth = False
        Me.GridView6.OptionsView.ShowFooter = True
        Me.GridView6.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(766, 41)
        Me.PanelControl1.TabIndex = 10
        '
        'XF_AlmacenSaldos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "XF_AlmacenSaldos"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Almacén por saldos"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TClaseArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAlmacen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageStock.ResumeLayout(False)
        CType(Me.GridControlStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelStockTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStockTop.ResumeLayout(False)
        Me.PanelStockTop.PerformLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageMov.ResumeLayout(False)
        CType(Me.GridControlMov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageStock As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageMov As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BBI_RehacerLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents LAlmacen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LClaseArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTipoArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LFamilia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControlStock As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridControlMov As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelStockTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TFecha As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TAlmacen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TClaseArticulo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TTipoArticulo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TFamilia As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents BBI_Recalcular As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_VerDocumento As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_DatosBasicos As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_TiposAlmacen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Almacenes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Inventarios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TArticulo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LArticulo As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
