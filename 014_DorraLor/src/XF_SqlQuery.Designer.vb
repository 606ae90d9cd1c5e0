<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_SqlQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_SqlQuery))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_ComprobarEstructura = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_InsertarRegistros = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Mostrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_MostrarDataGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Excel = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Ejecutar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Info = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.BBI_Log = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.SplitC = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TreeListCap = New DevExpress.XtraTreeList.TreeList()
        Me.PanelCapitulosTop = New DevExpress.XtraEditors.PanelControl()
        Me.LY = New DevExpress.XtraEditors.LabelControl()
        Me.LX = New DevExpress.XtraEditors.LabelControl()
        Me.LInfoNode = New DevExpress.XtraEditors.LabelControl()
        Me.BCapituloBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCapituloEditar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCapituloNuevo = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitCConsulta = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitSql = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TSql = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelTopObservaciones = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelSql = New DevExpress.XtraEditors.PanelControl()
        Me.LCadenaConexion = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoConexion = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CoTipoConexion = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TCadenaConexion = New DevExpress.XtraEditors.TextEdit()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LNombre = New DevExpress.XtraEditors.LabelControl()
        Me.LId = New DevExpress.XtraEditors.LabelControl()
        Me.LLId = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BNuevo = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.ChSoloSeleccion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChUsarTransaccion = New DevExpress.XtraEditors.CheckEdit()
        Me.BEjecutar = New DevExpress.XtraEditors.SimpleButton()
        Me.BMostrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BGrabar = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitCTablas = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridTablas = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.BListaTablas = New DevExpress.XtraEditors.SimpleButton()
        Me.GridCampos = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        CType(Me.SplitC.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.TreeListCap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelCapitulosTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCapitulosTop.SuspendLayout()
        CType(Me.SplitCConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCConsulta.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCConsulta.Panel1.SuspendLayout()
        CType(Me.SplitCConsulta.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCConsulta.Panel2.SuspendLayout()
        Me.SplitCConsulta.SuspendLayout()
        CType(Me.SplitSql, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitSql.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitSql.Panel1.SuspendLayout()
        CType(Me.SplitSql.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitSql.Panel2.SuspendLayout()
        Me.SplitSql.SuspendLayout()
        CType(Me.TSql.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopObservaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopObservaciones.SuspendLayout()
        CType(Me.PanelSql, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSql.SuspendLayout()
        CType(Me.CoTipoConexion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCadenaConexion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ChSoloSeleccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChUsarTransaccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCTablas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCTablas.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCTablas.Panel1.SuspendLayout()
        CType(Me.SplitCTablas.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCTablas.Panel2.SuspendLayout()
        Me.SplitCTablas.SuspendLayout()
        CType(Me.GridTablas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GridCampos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Ejecutar, Me.BBI_Mostrar, Me.BBI_Excel, Me.BBI_Cerrar, Me.BBI_MostrarDataGrid, Me.BarButtonItem4, Me.BBI_Log, Me.BBI_Info, Me.BarSubItem1, Me.BBI_ComprobarEstructura, Me.BBI_InsertarRegistros})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 13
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Mostrar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_MostrarDataGrid), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Excel), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Ejecutar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Info, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Utilidades"
        Me.BarSubItem1.Id = 10
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ComprobarEstructura), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_InsertarRegistros, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BBI_ComprobarEstructura
        '
        Me.BBI_ComprobarEstructura.Caption = "Comprobar estructura"
        Me.BBI_ComprobarEstructura.Id = 11
        Me.BBI_ComprobarEstructura.Name = "BBI_ComprobarEstructura"
        '
        'BBI_InsertarRegistros
        '
        Me.BBI_InsertarRegistros.Caption = "Insertar registros pegando desde hoja de cálculo"
        Me.BBI_InsertarRegistros.Id = 12
        Me.BBI_InsertarRegistros.Name = "BBI_InsertarRegistros"
        '
        'BBI_Mostrar
        '
        Me.BBI_Mostrar.Caption = "Mostrar resultados"
        Me.BBI_Mostrar.Id = 1
        Me.BBI_Mostrar.ImageOptions.Image = CType(resources.GetObject("BBI_Mostrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Mostrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Mostrar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Mostrar.Name = "BBI_Mostrar"
        Me.BBI_Mostrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BBI_Mostrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BBI_MostrarDataGrid
        '
        Me.BBI_MostrarDataGrid.Caption = "Mostrar DataGrid"
        Me.BBI_MostrarDataGrid.Id = 5
        Me.BBI_MostrarDataGrid.Name = "BBI_MostrarDataGrid"
        '
        'BBI_Excel
        '
        Me.BBI_Excel.Caption = "Exportar a Excel"
        Me.BBI_Excel.Id = 2
        Me.BBI_Excel.Name = "BBI_Excel"
        '
        'BBI_Ejecutar
        '
        Me.BBI_Ejecutar.Caption = "Ejecutar"
        Me.BBI_Ejecutar.Id = 0
        Me.BBI_Ejecutar.ImageOptions.Image = CType(resources.GetObject("BBI_Ejecutar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Ejecutar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Ejecutar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Ejecutar.Name = "BBI_Ejecutar"
        Me.BBI_Ejecutar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BBI_Ejecutar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BBI_Info
        '
        Me.BBI_Info.Caption = "Info"
        Me.BBI_Info.Id = 9
        Me.BBI_Info.ImageOptions.Image = CType(resources.GetObject("BBI_Info.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Info.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Info.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Info.Name = "BBI_Info"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Id = 3
        Me.BBI_Cerrar.ImageOptions.Image = My.Resources.Resources.Close_16x16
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
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Log)})
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'BBI_Log
        '
        Me.BBI_Log.Caption = "Log"
        Me.BBI_Log.Id = 8
        Me.BBI_Log.Name = "BBI_Log"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1089, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 602)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1089, 22)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 45)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 557)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1089, 45)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 557)
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Borrar"
        Me.BarButtonItem4.Id = 7
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 45)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.TreeListCap)
        Me.SplitC.Panel1.Controls.Add(Me.PanelCapitulosTop)
        Me.SplitC.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitC.Panel1.Text = "Panel1"
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.SplitCConsulta)
        Me.SplitC.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitC.Panel2.Text = "Panel2"
        Me.SplitC.Size = New System.Drawing.Size(1089, 557)
        Me.SplitC.SplitterPosition = 271
        Me.SplitC.TabIndex = 4
        Me.SplitC.Text = "SplitContainerControl1"
        '
        'TreeListCap
        '
        Me.TreeListCap.AllowDrop = True
        Me.TreeListCap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeListCap.Location = New System.Drawing.Point(3, 57)
        Me.TreeListCap.Name = "TreeListCap"
        Me.TreeListCap.OptionsBehavior.Editable = False
        Me.TreeListCap.OptionsDragAndDrop.DragNodesMode = DevExpress.XtraTreeList.DragNodesMode.Single
        Me.TreeListCap.Size = New System.Drawing.Size(265, 497)
        Me.TreeListCap.TabIndex = 1
        '
        'PanelCapitulosTop
        '
        Me.PanelCapitulosTop.Controls.Add(Me.LY)
        Me.PanelCapitulosTop.Controls.Add(Me.LX)
        Me.PanelCapitulosTop.Controls.Add(Me.LInfoNode)
        Me.PanelCapitulosTop.Controls.Add(Me.BCapituloBorrar)
        Me.PanelCapitulosTop.Controls.Add(Me.BCapituloEditar)
        Me.PanelCapitulosTop.Controls.Add(Me.BCapituloNuevo)
        Me.PanelCapitulosTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCapitulosTop.Location = New System.Drawing.Point(3, 3)
        Me.PanelCapitulosTop.Name = "PanelCapitulosTop"
        Me.PanelCapitulosTop.Size = New System.Drawing.Size(265, 54)
        Me.PanelCapitulosTop.TabIndex = 0
        '
        'LY
        '
        Me.LY.Location = New System.Drawing.Point(194, 31)
        Me.LY.Name = "LY"
        Me.LY.Size = New System.Drawing.Size(8, 13)
        Me.LY.TabIndex = 5
        Me.LY.Text = ".."
        '
        'LX
        '
        Me.LX.Location = New System.Drawing.Point(150, 31)
        Me.LX.Name = "LX"
        Me.LX.Size = New System.Drawing.Size(8, 13)
        Me.LX.TabIndex = 4
        Me.LX.Text = ".."
        '
        'LInfoNode
        '
        Me.LInfoNode.Location = New System.Drawing.Point(150, 7)
        Me.LInfoNode.Name = "LInfoNode"
        Me.LInfoNode.Size = New System.Drawing.Size(8, 13)
        Me.LInfoNode.TabIndex = 3
        Me.LInfoNode.Text = ".."
        '
        'BCapituloBorrar
        '
        Me.BCapituloBorrar.ImageOptions.Image = CType(resources.GetObject("BCapituloBorrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCapituloBorrar.Location = New System.Drawing.Point(102, 7)
        Me.BCapituloBorrar.Name = "BCapituloBorrar"
        Me.BCapituloBorrar.Size = New System.Drawing.Size(42, 40)
        Me.BCapituloBorrar.TabIndex = 2
        Me.BCapituloBorrar.ToolTip = "Borrar"
        '
        'BCapituloEditar
        '
        Me.BCapituloEditar.ImageOptions.Image = CType(resources.GetObject("BCapituloEditar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCapituloEditar.Location = New System.Drawing.Point(54, 7)
        Me.BCapituloEditar.Name = "BCapituloEditar"
        Me.BCapituloEditar.Size = New System.Drawing.Size(42, 40)
        Me.BCapituloEditar.TabIndex = 1
        Me.BCapituloEditar.ToolTip = "Editar"
        '
        'BCapituloNuevo
        '
        Me.BCapituloNuevo.ImageOptions.Image = CType(resources.GetObject("BCapituloNuevo.ImageOptions.Image"), System.Drawing.Image)
        Me.BCapituloNuevo.Location = New System.Drawing.Point(6, 7)
        Me.BCapituloNuevo.Name = "BCapituloNuevo"
        Me.BCapituloNuevo.Size = New System.Drawing.Size(42, 40)
        Me.BCapituloNuevo.TabIndex = 0
        Me.BCapituloNuevo.ToolTip = "Nuevo"
        '
        'SplitCConsulta
        '
        Me.SplitCConsulta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCConsulta.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCConsulta.Location = New System.Drawing.Point(3, 3)
        Me.SplitCConsulta.Name = "SplitCConsulta"
        '
        'SplitCConsulta.Panel1
        '
        Me.SplitCConsulta.Panel1.Controls.Add(Me.SplitSql)
        Me.SplitCConsulta.Panel1.Controls.Add(Me.PanelSql)
        Me.SplitCConsulta.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitCConsulta.Panel1.Text = "Panel1"
        '
        'SplitCConsulta.Panel2
        '
        Me.SplitCConsulta.Panel2.Controls.Add(Me.SplitCTablas)
        Me.SplitCConsulta.Panel2.Text = "Panel2"
        Me.SplitCConsulta.Size = New System.Drawing.Size(802, 551)
        Me.SplitCConsulta.SplitterPosition = 270
        Me.SplitCConsulta.TabIndex = 5
        Me.SplitCConsulta.Text = "SplitContainerControl1"
        '
        'SplitSql
        '
        Me.SplitSql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitSql.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitSql.Horizontal = False
        Me.SplitSql.Location = New System.Drawing.Point(0, 142)
        Me.SplitSql.Name = "SplitSql"
        '
        'SplitSql.Panel1
        '
        Me.SplitSql.Panel1.Controls.Add(Me.TSql)
        Me.SplitSql.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitSql.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitSql.Panel1.Text = "Panel1"
        '
        'SplitSql.Panel2
        '
        Me.SplitSql.Panel2.Controls.Add(Me.TObservaciones)
        Me.SplitSql.Panel2.Controls.Add(Me.PanelTopObservaciones)
        Me.SplitSql.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitSql.Panel2.Text = "Panel2"
        Me.SplitSql.Size = New System.Drawing.Size(522, 409)
        Me.SplitSql.SplitterPosition = 141
        Me.SplitSql.TabIndex = 3
        Me.SplitSql.Text = "SplitContainerControl1"
        '
        'TSql
        '
        Me.TSql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TSql.Location = New System.Drawing.Point(3, 24)
        Me.TSql.MenuManager = Me.barManager1
        Me.TSql.Name = "TSql"
        Me.TSql.Size = New System.Drawing.Size(516, 231)
        Me.TSql.TabIndex = 1
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(516, 21)
        Me.PanelControl3.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(7, 3)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Instrucción SQL"
        '
        'TObservaciones
        '
        Me.TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservaciones.Location = New System.Drawing.Point(3, 24)
        Me.TObservaciones.MenuManager = Me.barManager1
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(516, 114)
        Me.TObservaciones.TabIndex = 2
        '
        'PanelTopObservaciones
        '
        Me.PanelTopObservaciones.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTopObservaciones.Controls.Add(Me.LabelControl5)
        Me.PanelTopObservaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopObservaciones.Location = New System.Drawing.Point(3, 3)
        Me.PanelTopObservaciones.Name = "PanelTopObservaciones"
        Me.PanelTopObservaciones.Size = New System.Drawing.Size(516, 21)
        Me.PanelTopObservaciones.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(7, 3)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Observaciones"
        '
        'PanelSql
        '
        Me.PanelSql.Controls.Add(Me.LCadenaConexion)
        Me.PanelSql.Controls.Add(Me.LTipoConexion)
        Me.PanelSql.Controls.Add(Me.LabelControl1)
        Me.PanelSql.Controls.Add(Me.CoTipoConexion)
        Me.PanelSql.Controls.Add(Me.TCadenaConexion)
        Me.PanelSql.Controls.Add(Me.TNombre)
        Me.PanelSql.Controls.Add(Me.LNombre)
        Me.PanelSql.Controls.Add(Me.LId)
        Me.PanelSql.Controls.Add(Me.LLId)
        Me.PanelSql.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSql.Location = New System.Drawing.Point(0, 54)
        Me.PanelSql.Name = "PanelSql"
        Me.PanelSql.Size = New System.Drawing.Size(522, 88)
        Me.PanelSql.TabIndex = 1
        '
        'LCadenaConexion
        '
        Me.LCadenaConexion.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LCadenaConexion.Appearance.Options.UseForeColor = True
        Me.LCadenaConexion.Location = New System.Drawing.Point(223, 65)
        Me.LCadenaConexion.Name = "LCadenaConexion"
        Me.LCadenaConexion.Size = New System.Drawing.Size(12, 13)
        Me.LCadenaConexion.TabIndex = 0
        Me.LCadenaConexion.Text = "..."
        '
        'LTipoConexion
        '
        Me.LTipoConexion.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LTipoConexion.Appearance.Options.UseForeColor = True
        Me.LTipoConexion.Location = New System.Drawing.Point(125, 65)
        Me.LTipoConexion.Name = "LTipoConexion"
        Me.LTipoConexion.Size = New System.Drawing.Size(12, 13)
        Me.LTipoConexion.TabIndex = 8
        Me.LTipoConexion.Text = "..."
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(74, 42)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Conexión"
        '
        'CoTipoConexion
        '
        Me.CoTipoConexion.Location = New System.Drawing.Point(125, 39)
        Me.CoTipoConexion.MenuManager = Me.barManager1
        Me.CoTipoConexion.Name = "CoTipoConexion"
        Me.CoTipoConexion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipoConexion.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.CoTipoConexion.Size = New System.Drawing.Size(92, 20)
        Me.CoTipoConexion.TabIndex = 6
        Me.CoTipoConexion.ToolTip = "Tipo de conexión"
        '
        'TCadenaConexion
        '
        Me.TCadenaConexion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCadenaConexion.Location = New System.Drawing.Point(223, 39)
        Me.TCadenaConexion.MenuManager = Me.barManager1
        Me.TCadenaConexion.Name = "TCadenaConexion"
        Me.TCadenaConexion.Size = New System.Drawing.Size(304, 20)
        Me.TCadenaConexion.TabIndex = 7
        Me.TCadenaConexion.ToolTip = "Cadena de conexión a la base de datos"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(125, 13)
        Me.TNombre.MenuManager = Me.barManager1
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(402, 20)
        Me.TNombre.TabIndex = 4
        '
        'LNombre
        '
        Me.LNombre.Location = New System.Drawing.Point(74, 16)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(37, 13)
        Me.LNombre.TabIndex = 3
        Me.LNombre.Text = "Nombre"
        '
        'LId
        '
        Me.LId.Location = New System.Drawing.Point(30, 16)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(6, 13)
        Me.LId.TabIndex = 1
        Me.LId.Text = "0"
        '
        'LLId
        '
        Me.LLId.Location = New System.Drawing.Point(14, 16)
        Me.LLId.Name = "LLId"
        Me.LLId.Size = New System.Drawing.Size(10, 13)
        Me.LLId.TabIndex = 0
        Me.LLId.Text = "Id"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BNuevo)
        Me.PanelControl1.Controls.Add(Me.BCancelar)
        Me.PanelControl1.Controls.Add(Me.ChSoloSeleccion)
        Me.PanelControl1.Controls.Add(Me.ChUsarTransaccion)
        Me.PanelControl1.Controls.Add(Me.BEjecutar)
        Me.PanelControl1.Controls.Add(Me.BMostrar)
        Me.PanelControl1.Controls.Add(Me.BGrabar)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(522, 54)
        Me.PanelControl1.TabIndex = 0
        '
        'BNuevo
        '
        Me.BNuevo.ImageOptions.Image = CType(resources.GetObject("BNuevo.ImageOptions.Image"), System.Drawing.Image)
        Me.BNuevo.Location = New System.Drawing.Point(5, 7)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.Size = New System.Drawing.Size(42, 40)
        Me.BNuevo.TabIndex = 0
        Me.BNuevo.ToolTip = "Nueva sentencia SQL"
        '
        'BCancelar
        '
        Me.BCancelar.Enabled = False
        Me.BCancelar.ImageOptions.Image = CType(resources.GetObject("BCancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCancelar.Location = New System.Drawing.Point(102, 7)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(42, 40)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.ToolTip = "Cancelar cambios"
        '
        'ChSoloSeleccion
        '
        Me.ChSoloSeleccion.EditValue = True
        Me.ChSoloSeleccion.Location = New System.Drawing.Point(413, 28)
        Me.ChSoloSeleccion.MenuManager = Me.barManager1
        Me.ChSoloSeleccion.Name = "ChSoloSeleccion"
        Me.ChSoloSeleccion.Properties.Caption = "Solo texto seleccionado"
        Me.ChSoloSeleccion.Size = New System.Drawing.Size(162, 20)
        Me.ChSoloSeleccion.TabIndex = 6
        '
        'ChUsarTransaccion
        '
        Me.ChUsarTransaccion.EditValue = True
        Me.ChUsarTransaccion.Location = New System.Drawing.Point(413, 7)
        Me.ChUsarTransaccion.MenuManager = Me.barManager1
        Me.ChUsarTransaccion.Name = "ChUsarTransaccion"
        Me.ChUsarTransaccion.Properties.Caption = "Usar transacción"
        Me.ChUsarTransaccion.Size = New System.Drawing.Size(118, 20)
        Me.ChUsarTransaccion.TabIndex = 5
        '
        'BEjecutar
        '
        Me.BEjecutar.ImageOptions.Image = CType(resources.GetObject("BEjecutar.ImageOptions.Image"), System.Drawing.Image)
        Me.BEjecutar.Location = New System.Drawing.Point(303, 7)
        Me.BEjecutar.Name = "BEjecutar"
        Me.BEjecutar.Size = New System.Drawing.Size(103, 40)
        Me.BEjecutar.TabIndex = 4
        Me.BEjecutar.Text = "Ejecutar"
        Me.BEjecutar.ToolTip = "Ejecutar"
        '
        'BMostrar
        '
        Me.BMostrar.ImageOptions.Image = CType(resources.GetObject("BMostrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BMostrar.Location = New System.Drawing.Point(194, 7)
        Me.BMostrar.Name = "BMostrar"
        Me.BMostrar.Size = New System.Drawing.Size(103, 40)
        Me.BMostrar.TabIndex = 3
        Me.BMostrar.Text = "Mostrar"
        Me.BMostrar.ToolTip = "Mostrar grid"
        '
        'BGrabar
        '
        Me.BGrabar.Enabled = False
        Me.BGrabar.ImageOptions.Image = CType(resources.GetObject("BGrabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BGrabar.Location = New System.Drawing.Point(53, 7)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(42, 40)
        Me.BGrabar.TabIndex = 1
        Me.BGrabar.ToolTip = "Grabar"
        '
        'SplitCTablas
        '
        Me.SplitCTablas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCTablas.Horizontal = False
        Me.SplitCTablas.Location = New System.Drawing.Point(0, 0)
        Me.SplitCTablas.Name = "SplitCTablas"
        '
        'SplitCTablas.Panel1
        '
        Me.SplitCTablas.Panel1.Controls.Add(Me.GridTablas)
        Me.SplitCTablas.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitCTablas.Panel1.Text = "Panel1"
        '
        'SplitCTablas.Panel2
        '
        Me.SplitCTablas.Panel2.Controls.Add(Me.GridCampos)
        Me.SplitCTablas.Panel2.Text = "Panel2"
        Me.SplitCTablas.Size = New System.Drawing.Size(270, 551)
        Me.SplitCTablas.SplitterPosition = 283
        Me.SplitCTablas.TabIndex = 0
        Me.SplitCTablas.Text = "SplitContainerControl1"
        '
        'GridTablas
        '
        Me.GridTablas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTablas.Location = New System.Drawing.Point(0, 54)
        Me.GridTablas.MainView = Me.GridView1
        Me.GridTablas.MenuManager = Me.barManager1
        Me.GridTablas.Name = "GridTablas"
        Me.GridTablas.Size = New System.Drawing.Size(270, 229)
        Me.GridTablas.TabIndex = 9
        Me.GridTablas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridTablas
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.BListaTablas)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(270, 54)
        Me.PanelControl2.TabIndex = 1
        '
        'BListaTablas
        '
        Me.BListaTablas.ImageOptions.Image = CType(resources.GetObject("BListaTablas.ImageOptions.Image"), System.Drawing.Image)
        Me.BListaTablas.Location = New System.Drawing.Point(10, 7)
        Me.BListaTablas.Name = "BListaTablas"
        Me.BListaTablas.Size = New System.Drawing.Size(42, 40)
        Me.BListaTablas.TabIndex = 4
        Me.BListaTablas.ToolTip = "Grabar"
        '
        'GridCampos
        '
        Me.GridCampos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCampos.Location = New System.Drawing.Point(0, 0)
        Me.GridCampos.MainView = Me.GridView2
        Me.GridCampos.MenuManager = Me.barManager1
        Me.GridCampos.Name = "GridCampos"
        Me.GridCampos.Size = New System.Drawing.Size(270, 258)
        Me.GridCampos.TabIndex = 10
        Me.GridCampos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridCampos
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'XF_SqlQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1089, 624)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_SqlQuery"
        Me.Tag = "SQL"
        Me.Text = "Consulta SQL"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitC.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.Panel1.ResumeLayout(False)
        CType(Me.SplitC.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.Panel2.ResumeLayout(False)
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.TreeListCap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelCapitulosTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCapitulosTop.ResumeLayout(False)
        Me.PanelCapitulosTop.PerformLayout()
        CType(Me.SplitCConsulta.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCConsulta.Panel1.ResumeLayout(False)
        CType(Me.SplitCConsulta.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCConsulta.Panel2.ResumeLayout(False)
        CType(Me.SplitCConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCConsulta.ResumeLayout(False)
        CType(Me.SplitSql.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitSql.Panel1.ResumeLayout(False)
        CType(Me.SplitSql.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitSql.Panel2.ResumeLayout(False)
        CType(Me.SplitSql, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitSql.ResumeLayout(False)
        CType(Me.TSql.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopObservaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopObservaciones.ResumeLayout(False)
        Me.PanelTopObservaciones.PerformLayout()
        CType(Me.PanelSql, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSql.ResumeLayout(False)
        Me.PanelSql.PerformLayout()
        CType(Me.CoTipoConexion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCadenaConexion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.ChSoloSeleccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChUsarTransaccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCTablas.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCTablas.Panel1.ResumeLayout(False)
        CType(Me.SplitCTablas.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCTablas.Panel2.ResumeLayout(False)
        CType(Me.SplitCTablas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCTablas.ResumeLayout(False)
        CType(Me.GridTablas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.GridCampos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar1 As DevExpress.XtraBars.Bar
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Ejecutar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Mostrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Excel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_MostrarDataGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Log As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitC As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelCapitulosTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitCConsulta As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents TSql As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitCTablas As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TreeListCap As DevExpress.XtraTreeList.TreeList
    Friend WithEvents BCapituloBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCapituloEditar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCapituloNuevo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEjecutar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMostrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BGrabar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridTablas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridCampos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChUsarTransaccion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BBI_Info As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ChSoloSeleccion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_ComprobarEstructura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelSql As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitSql As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelTopObservaciones As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCadenaConexion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BListaTablas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNuevo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LInfoNode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LY As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LX As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoTipoConexion As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LCadenaConexion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTipoConexion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_InsertarRegistros As DevExpress.XtraBars.BarButtonItem

End Class
