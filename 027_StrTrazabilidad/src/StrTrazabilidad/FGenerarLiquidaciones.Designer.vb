Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGenerarLiquidaciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGenerarLiquidaciones))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Lista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionarTodo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GenerarLiquidaciones = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_DefinirLiquidaciones = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.XTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabFiltro = New DevExpress.XtraTab.XtraTabPage()
        Me.GrTerceros = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TTercero = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoTercero = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GrFechas = New DevExpress.XtraEditors.GroupControl()
        Me.THasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GrTiposLiquidacion = New DevExpress.XtraEditors.GroupControl()
        Me.TTipoLiquidacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.XtraTabPageLog = New DevExpress.XtraTab.XtraTabPage()
        Me.TLog = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TFecha = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XTabControl1.SuspendLayout()
        Me.XtraTabFiltro.SuspendLayout()
        CType(Me.GrTerceros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrFechas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFechas.SuspendLayout()
        CType(Me.THasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrTiposLiquidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTiposLiquidacion.SuspendLayout()
        CType(Me.TTipoLiquidacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageLog.SuspendLayout()
        CType(Me.TLog.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_GenerarLiquidaciones, Me.BBI_Cerrar, Me.BBI_DefinirLiquidaciones, Me.BBI_Lista, Me.BBI_SeleccionarTodo})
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
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Lista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionarTodo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GenerarLiquidaciones), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_DefinirLiquidaciones, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BBI_Lista
        '
        Me.BBI_Lista.Caption = "(F5) Actualizar lista"
        Me.BBI_Lista.Glyph = CType(resources.GetObject("BBI_Lista.Glyph"), System.Drawing.Image)
        Me.BBI_Lista.Id = 3
        Me.BBI_Lista.LargeGlyph = CType(resources.GetObject("BBI_Lista.LargeGlyph"), System.Drawing.Image)
        Me.BBI_Lista.Name = "BBI_Lista"
        Me.BBI_Lista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_SeleccionarTodo
        '
        Me.BBI_SeleccionarTodo.Caption = "Seleccionar todo"
        Me.BBI_SeleccionarTodo.Id = 4
        Me.BBI_SeleccionarTodo.Name = "BBI_SeleccionarTodo"
        Me.BBI_SeleccionarTodo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BBI_GenerarLiquidaciones
        '
        Me.BBI_GenerarLiquidaciones.Caption = "(F3) Generar liquidaciones"
        Me.BBI_GenerarLiquidaciones.Glyph = CType(resources.GetObject("BBI_GenerarLiquidaciones.Glyph"), System.Drawing.Image)
        Me.BBI_GenerarLiquidaciones.Id = 0
        Me.BBI_GenerarLiquidaciones.LargeGlyph = CType(resources.GetObject("BBI_GenerarLiquidaciones.LargeGlyph"), System.Drawing.Image)
        Me.BBI_GenerarLiquidaciones.Name = "BBI_GenerarLiquidaciones"
        Me.BBI_GenerarLiquidaciones.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_DefinirLiquidaciones
        '
        Me.BBI_DefinirLiquidaciones.Caption = "Definición"
        Me.BBI_DefinirLiquidaciones.Glyph = CType(resources.GetObject("BBI_DefinirLiquidaciones.Glyph"), System.Drawing.Image)
        Me.BBI_DefinirLiquidaciones.Id = 2
        Me.BBI_DefinirLiquidaciones.LargeGlyph = CType(resources.GetObject("BBI_DefinirLiquidaciones.LargeGlyph"), System.Drawing.Image)
        Me.BBI_DefinirLiquidaciones.Name = "BBI_DefinirLiquidaciones"
        Me.BBI_DefinirLiquidaciones.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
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
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(884, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 539)
        Me.barDockControlBottom.Size = New System.Drawing.Size(884, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 486)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(884, 53)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 486)
        '
        'XTabControl1
        '
        Me.XTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XTabControl1.Location = New System.Drawing.Point(0, 53)
        Me.XTabControl1.Name = "XTabControl1"
        Me.XTabControl1.SelectedTabPage = Me.XtraTabFiltro
        Me.XTabControl1.Size = New System.Drawing.Size(884, 486)
        Me.XTabControl1.TabIndex = 4
        Me.XTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabFiltro, Me.XtraTabPageLog})
        '
        'XtraTabFiltro
        '
        Me.XtraTabFiltro.Controls.Add(Me.GroupControl2)
        Me.XtraTabFiltro.Controls.Add(Me.GrTerceros)
        Me.XtraTabFiltro.Controls.Add(Me.GroupControl1)
        Me.XtraTabFiltro.Controls.Add(Me.GrFechas)
        Me.XtraTabFiltro.Controls.Add(Me.GrTiposLiquidacion)
        Me.XtraTabFiltro.Name = "XtraTabFiltro"
        Me.XtraTabFiltro.Size = New System.Drawing.Size(878, 458)
        Me.XtraTabFiltro.Text = "Datos"
        '
        'GrTerceros
        '
        Me.GrTerceros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTerceros.Location = New System.Drawing.Point(11, 187)
        Me.GrTerceros.MainView = Me.GridView1
        Me.GrTerceros.Name = "GrTerceros"
        Me.GrTerceros.Size = New System.Drawing.Size(860, 268)
        Me.GrTerceros.TabIndex = 8
        Me.GrTerceros.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GrTerceros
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
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.TTercero)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.TTipoTercero)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Location = New System.Drawing.Point(404, 81)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(467, 100)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "Terceros a liquidar"
        '
        'TTercero
        '
        Me.TTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTercero.Location = New System.Drawing.Point(94, 64)
        Me.TTercero.MenuManager = Me.BarManager1
        Me.TTercero.Name = "TTercero"
        Me.TTercero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTercero.Size = New System.Drawing.Size(355, 20)
        Me.TTercero.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(15, 67)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "Tercero"
        '
        'TTipoTercero
        '
        Me.TTipoTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTipoTercero.Location = New System.Drawing.Point(94, 38)
        Me.TTipoTercero.MenuManager = Me.BarManager1
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipoTercero.Size = New System.Drawing.Size(355, 20)
        Me.TTipoTercero.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(15, 41)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Tipo de tercero"
        '
        'GrFechas
        '
        Me.GrFechas.Controls.Add(Me.THasta)
        Me.GrFechas.Controls.Add(Me.LabelControl2)
        Me.GrFechas.Controls.Add(Me.TDesde)
        Me.GrFechas.Controls.Add(Me.LabelControl1)
        Me.GrFechas.Location = New System.Drawing.Point(11, 81)
        Me.GrFechas.Name = "GrFechas"
        Me.GrFechas.Size = New System.Drawing.Size(190, 100)
        Me.GrFechas.TabIndex = 6
        Me.GrFechas.Text = "Fechas de cálculo"
        '
        'THasta
        '
        Me.THasta.Location = New System.Drawing.Point(60, 64)
        Me.THasta.MenuManager = Me.BarManager1
        Me.THasta.Name = "THasta"
        Me.THasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.THasta.Size = New System.Drawing.Size(119, 20)
        Me.THasta.TabIndex = 8
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(15, 67)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Hasta"
        '
        'TDesde
        '
        Me.TDesde.Location = New System.Drawing.Point(60, 38)
        Me.TDesde.MenuManager = Me.BarManager1
        Me.TDesde.Name = "TDesde"
        Me.TDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TDesde.Size = New System.Drawing.Size(119, 20)
        Me.TDesde.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(15, 41)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Desde"
        '
        'GrTiposLiquidacion
        '
        Me.GrTiposLiquidacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTiposLiquidacion.Controls.Add(Me.TTipoLiquidacion)
        Me.GrTiposLiquidacion.Location = New System.Drawing.Point(11, 15)
        Me.GrTiposLiquidacion.Name = "GrTiposLiquidacion"
        Me.GrTiposLiquidacion.Size = New System.Drawing.Size(860, 60)
        Me.GrTiposLiquidacion.TabIndex = 5
        Me.GrTiposLiquidacion.Text = "Liquidaciones a generar"
        '
        'TTipoLiquidacion
        '
        Me.TTipoLiquidacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTipoLiquidacion.Location = New System.Drawing.Point(15, 30)
        Me.TTipoLiquidacion.MenuManager = Me.BarManager1
        Me.TTipoLiquidacion.Name = "TTipoLiquidacion"
        Me.TTipoLiquidacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipoLiquidacion.Size = New System.Drawing.Size(827, 20)
        Me.TTipoLiquidacion.TabIndex = 0
        '
        'XtraTabPageLog
        '
        Me.XtraTabPageLog.Controls.Add(Me.TLog)
        Me.XtraTabPageLog.Name = "XtraTabPageLog"
        Me.XtraTabPageLog.Size = New System.Drawing.Size(878, 458)
        Me.XtraTabPageLog.Text = "Log"
        '
        'TLog
        '
        Me.TLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLog.Location = New System.Drawing.Point(11, 13)
        Me.TLog.MenuManager = Me.BarManager1
        Me.TLog.Name = "TLog"
        Me.TLog.Size = New System.Drawing.Size(617, 300)
        Me.TLog.TabIndex = 2
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TFecha)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Location = New System.Drawing.Point(208, 81)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(190, 100)
        Me.GroupControl2.TabIndex = 9
        Me.GroupControl2.Text = "Fecha de documento"
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(60, 38)
        Me.TFecha.MenuManager = Me.BarManager1
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFecha.Size = New System.Drawing.Size(119, 20)
        Me.TFecha.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(15, 41)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl6.TabIndex = 7
        Me.LabelControl6.Text = "Fecha"
        '
        'FGenerarLiquidaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.XTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "FGenerarLiquidaciones"
        Me.Text = "Generar liquidaciones"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XTabControl1.ResumeLayout(False)
        Me.XtraTabFiltro.ResumeLayout(False)
        CType(Me.GrTerceros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrFechas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFechas.ResumeLayout(False)
        Me.GrFechas.PerformLayout()
        CType(Me.THasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrTiposLiquidacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTiposLiquidacion.ResumeLayout(False)
        CType(Me.TTipoLiquidacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageLog.ResumeLayout(False)
        CType(Me.TLog.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BBI_GenerarLiquidaciones As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_DefinirLiquidaciones As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabFiltro As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TTercero As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTipoTercero As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrFechas As DevExpress.XtraEditors.GroupControl
    Friend WithEvents THasta As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDesde As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrTiposLiquidacion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TTipoLiquidacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents XtraTabPageLog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GrTerceros As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TLog As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BBI_Lista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionarTodo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TFecha As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
