Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Productividad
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
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_RehacerLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_VistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Imprimir = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageProduccion = New DevExpress.XtraTab.XtraTabPage()
        Me.GridProduccion = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.ChProdAgruparFamilia = New DevExpress.XtraEditors.CheckEdit()
        Me.ChProdAgruparArticulo = New DevExpress.XtraEditors.CheckEdit()
        Me.ChProdAgruparFecha = New DevExpress.XtraEditors.CheckEdit()
        Me.ChProdAgruparMaquina = New DevExpress.XtraEditors.CheckEdit()
        Me.ChProdAgruparUsuario = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.TIdElemento = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.TFamilia = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TArticulo = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.CoProceso = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.TPrFechaHasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TPrFechaDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageSesiones = New DevExpress.XtraTab.XtraTabPage()
        Me.GridSesiones = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.ChSesionAgruparFecha = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSesionAgruparMaquina = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSesionAgruparUsuario = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TSesionFechaHastaHasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TSesionFechaHastaDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TSesionFechaDesdeHasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LSesionFechaHasta = New DevExpress.XtraEditors.LabelControl()
        Me.TSesionFechaDesdeDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TEmpresa = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TPerfil = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TUsuario = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.TPuesto = New DevExpress.XtraEditors.TextEdit()
        Me.TMaquina = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageProduccion.SuspendLayout()
        CType(Me.GridProduccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.ChProdAgruparFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChProdAgruparArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChProdAgruparFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChProdAgruparMaquina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChProdAgruparUsuario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.TIdElemento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoProceso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.TPrFechaHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrFechaDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageSesiones.SuspendLayout()
        CType(Me.GridSesiones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.ChSesionAgruparFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSesionAgruparMaquina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSesionAgruparUsuario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TSesionFechaHastaHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSesionFechaHastaDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TSesionFechaDesdeHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSesionFechaDesdeDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEmpresa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPerfil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUsuario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TPuesto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMaquina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_RehacerLista, Me.BBI_Cerrar, Me.BBI_Imprimir, Me.BBI_VistaPrevia})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 4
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
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RehacerLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_VistaPrevia, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Imprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BBI_RehacerLista
        '
        Me.BBI_RehacerLista.Caption = "Rehacer lista"
        Me.BBI_RehacerLista.Glyph = My.Resources.Imagenes.Refresh_16x16
        Me.BBI_RehacerLista.Id = 0
        Me.BBI_RehacerLista.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.BBI_RehacerLista.LargeGlyph = My.Resources.Imagenes.Refresh_32x32
        Me.BBI_RehacerLista.Name = "BBI_RehacerLista"
        '
        'BBI_VistaPrevia
        '
        Me.BBI_VistaPrevia.Caption = "Vista previa"
        Me.BBI_VistaPrevia.Glyph = My.Resources.Resources.Preview_16x16
        Me.BBI_VistaPrevia.Id = 3
        Me.BBI_VistaPrevia.LargeGlyph = My.Resources.Resources.Preview_32x32
        Me.BBI_VistaPrevia.Name = "BBI_VistaPrevia"
        '
        'BBI_Imprimir
        '
        Me.BBI_Imprimir.Caption = "Imprimir"
        Me.BBI_Imprimir.Glyph = My.Resources.Resources.Print_16x16
        Me.BBI_Imprimir.Id = 2
        Me.BBI_Imprimir.LargeGlyph = My.Resources.Resources.Print_32x32
        Me.BBI_Imprimir.Name = "BBI_Imprimir"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Glyph = My.Resources.Imagenes.Close_16x16
        Me.BBI_Cerrar.Id = 1
        Me.BBI_Cerrar.LargeGlyph = My.Resources.Resources.Close_32x32
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(878, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 458)
        Me.barDockControlBottom.Size = New System.Drawing.Size(878, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 402)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(881, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 402)
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 114)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageProduccion
        Me.XtraTabControl1.Size = New System.Drawing.Size(878, 344)
        Me.XtraTabControl1.TabIndex = 4
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageProduccion, Me.XtraTabPageSesiones})
        '
        'XtraTabPageProduccion
        '
        Me.XtraTabPageProduccion.Controls.Add(Me.GridProduccion)
        Me.XtraTabPageProduccion.Controls.Add(Me.PanelControl2)
        Me.XtraTabPageProduccion.Name = "XtraTabPageProduccion"
        Me.XtraTabPageProduccion.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageProduccion.Size = New System.Drawing.Size(872, 316)
        Me.XtraTabPageProduccion.Text = "Producción"
        '
        'GridProduccion
        '
        Me.GridProduccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProduccion.Location = New System.Drawing.Point(3, 93)
        Me.GridProduccion.MainView = Me.GridView2
        Me.GridProduccion.Name = "GridProduccion"
        Me.GridProduccion.Padding = New System.Windows.Forms.Padding(3)
        Me.GridProduccion.Size = New System.Drawing.Size(866, 220)
        Me.GridProduccion.TabIndex = 10
        Me.GridProduccion.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridProduccion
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
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.GroupControl7)
        Me.PanelControl2.Controls.Add(Me.GroupControl6)
        Me.PanelControl2.Controls.Add(Me.GroupControl5)
        Me.PanelControl2.Controls.Add(Me.GroupControl4)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelControl2.Size = New System.Drawing.Size(866, 90)
        Me.PanelControl2.TabIndex = 9
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.ChProdAgruparFamilia)
        Me.GroupControl7.Controls.Add(Me.ChProdAgruparArticulo)
        Me.GroupControl7.Controls.Add(Me.ChProdAgruparFecha)
        Me.GroupControl7.Controls.Add(Me.ChProdAgruparMaquina)
        Me.GroupControl7.Controls.Add(Me.ChProdAgruparUsuario)
        Me.GroupControl7.Location = New System.Drawing.Point(643, 5)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(215, 79)
        Me.GroupControl7.TabIndex = 14
        Me.GroupControl7.Text = "Agrupar por"
        '
        'ChProdAgruparFamilia
        '
        Me.ChProdAgruparFamilia.Location = New System.Drawing.Point(143, 48)
        Me.ChProdAgruparFamilia.MenuManager = Me.BarManager1
        Me.ChProdAgruparFamilia.Name = "ChProdAgruparFamilia"
        Me.ChProdAgruparFamilia.Properties.Caption = "Familia"
        Me.ChProdAgruparFamilia.Size = New System.Drawing.Size(67, 19)
        Me.ChProdAgruparFamilia.TabIndex = 5
        '
        'ChProdAgruparArticulo
        '
        Me.ChProdAgruparArticulo.Location = New System.Drawing.Point(143, 28)
        Me.ChProdAgruparArticulo.MenuManager = Me.BarManager1
        Me.ChProdAgruparArticulo.Name = "ChProdAgruparArticulo"
        Me.ChProdAgruparArticulo.Properties.Caption = "Artículo"
        Me.ChProdAgruparArticulo.Size = New System.Drawing.Size(67, 19)
        Me.ChProdAgruparArticulo.TabIndex = 4
        '
        'ChProdAgruparFecha
        '
        Me.ChProdAgruparFecha.Location = New System.Drawing.Point(14, 28)
        Me.ChProdAgruparFecha.MenuManager = Me.BarManager1
        Me.ChProdAgruparFecha.Name = "ChProdAgruparFecha"
        Me.ChProdAgruparFecha.Properties.Caption = "Fecha"
        Me.ChProdAgruparFecha.Size = New System.Drawing.Size(59, 19)
        Me.ChProdAgruparFecha.TabIndex = 3
        '
        'ChProdAgruparMaquina
        '
        Me.ChProdAgruparMaquina.Location = New System.Drawing.Point(74, 48)
        Me.ChProdAgruparMaquina.MenuManager = Me.BarManager1
        Me.ChProdAgruparMaquina.Name = "ChProdAgruparMaquina"
        Me.ChProdAgruparMaquina.Properties.Caption = "Máquina"
        Me.ChProdAgruparMaquina.Size = New System.Drawing.Size(67, 19)
        Me.ChProdAgruparMaquina.TabIndex = 2
        '
        'ChProdAgruparUsuario
        '
        Me.ChProdAgruparUsuario.Location = New System.Drawing.Point(74, 28)
        Me.ChProdAgruparUsuario.MenuManager = Me.BarManager1
        Me.ChProdAgruparUsuario.Name = "ChProdAgruparUsuario"
        Me.ChProdAgruparUsuario.Properties.Caption = "Usuario"
        Me.ChProdAgruparUsuario.Size = New System.Drawing.Size(67, 19)
        Me.ChProdAgruparUsuario.TabIndex = 1
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.TIdElemento)
        Me.GroupControl6.Controls.Add(Me.LabelControl14)
        Me.GroupControl6.Location = New System.Drawing.Point(468, 5)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(159, 79)
        Me.GroupControl6.TabIndex = 13
        Me.GroupControl6.Text = "Elemento"
        '
        'TIdElemento
        '
        Me.TIdElemento.Location = New System.Drawing.Point(32, 27)
        Me.TIdElemento.MenuManager = Me.BarManager1
        Me.TIdElemento.Name = "TIdElemento"
        Me.TIdElemento.Size = New System.Drawing.Size(116, 20)
        Me.TIdElemento.TabIndex = 7
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(15, 30)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl14.TabIndex = 6
        Me.LabelControl14.Text = "Id"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.TFamilia)
        Me.GroupControl5.Controls.Add(Me.LabelControl13)
        Me.GroupControl5.Controls.Add(Me.TArticulo)
        Me.GroupControl5.Controls.Add(Me.LabelControl12)
        Me.GroupControl5.Controls.Add(Me.CoProceso)
        Me.GroupControl5.Controls.Add(Me.LabelControl11)
        Me.GroupControl5.Location = New System.Drawing.Point(186, 5)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(267, 79)
        Me.GroupControl5.TabIndex = 12
        Me.GroupControl5.Text = "Acción"
        '
        'TFamilia
        '
        Me.TFamilia.Location = New System.Drawing.Point(204, 50)
        Me.TFamilia.MenuManager = Me.BarManager1
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFamilia.Size = New System.Drawing.Size(51, 20)
        Me.TFamilia.TabIndex = 8
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(166, 53)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl13.TabIndex = 7
        Me.LabelControl13.Text = "Familia"
        '
        'TArticulo
        '
        Me.TArticulo.Location = New System.Drawing.Point(59, 50)
        Me.TArticulo.MenuManager = Me.BarManager1
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TArticulo.Size = New System.Drawing.Size(93, 20)
        Me.TArticulo.TabIndex = 6
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(15, 53)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl12.TabIndex = 5
        Me.LabelControl12.Text = "Artículo"
        '
        'CoProceso
        '
        Me.CoProceso.Location = New System.Drawing.Point(59, 27)
        Me.CoProceso.MenuManager = Me.BarManager1
        Me.CoProceso.Name = "CoProceso"
        Me.CoProceso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.CoProceso.Properties.HideSelection = False
        Me.CoProceso.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.CoProceso.Size = New System.Drawing.Size(196, 20)
        Me.CoProceso.TabIndex = 3
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(15, 30)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl11.TabIndex = 2
        Me.LabelControl11.Text = "Proceso"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.TPrFechaHasta)
        Me.GroupControl4.Controls.Add(Me.LabelControl9)
        Me.GroupControl4.Controls.Add(Me.TPrFechaDesde)
        Me.GroupControl4.Controls.Add(Me.LabelControl10)
        Me.GroupControl4.Location = New System.Drawing.Point(15, 5)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(160, 79)
        Me.GroupControl4.TabIndex = 11
        Me.GroupControl4.Text = "Fecha"
        '
        'TPrFechaHasta
        '
        Me.TPrFechaHasta.Location = New System.Drawing.Point(51, 50)
        Me.TPrFechaHasta.MenuManager = Me.BarManager1
        Me.TPrFechaHasta.Name = "TPrFechaHasta"
        Me.TPrFechaHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TPrFechaHasta.Size = New System.Drawing.Size(100, 20)
        Me.TPrFechaHasta.TabIndex = 4
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(15, 53)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl9.TabIndex = 3
        Me.LabelControl9.Text = "Hasta"
        '
        'TPrFechaDesde
        '
        Me.TPrFechaDesde.Location = New System.Drawing.Point(51, 27)
        Me.TPrFechaDesde.MenuManager = Me.BarManager1
        Me.TPrFechaDesde.Name = "TPrFechaDesde"
        Me.TPrFechaDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TPrFechaDesde.Size = New System.Drawing.Size(100, 20)
        Me.TPrFechaDesde.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(15, 30)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "Desde"
        '
        'XtraTabPageSesiones
        '
        Me.XtraTabPageSesiones.Controls.Add(Me.GridSesiones)
        Me.XtraTabPageSesiones.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageSesiones.Name = "XtraTabPageSesiones"
        Me.XtraTabPageSesiones.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageSesiones.Size = New System.Drawing.Size(872, 316)
        Me.XtraTabPageSesiones.Text = "Sesiones"
        '
        'GridSesiones
        '
        Me.GridSesiones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSesiones.Location = New System.Drawing.Point(3, 93)
        Me.GridSesiones.MainView = Me.GridView1
        Me.GridSesiones.Name = "GridSesiones"
        Me.GridSesiones.Padding = New System.Windows.Forms.Padding(3)
        Me.GridSesiones.Size = New System.Drawing.Size(866, 220)
        Me.GridSesiones.TabIndex = 8
        Me.GridSesiones.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridSesiones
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
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.GroupControl3)
        Me.PanelControl1.Controls.Add(Me.GroupControl2)
        Me.PanelControl1.Controls.Add(Me.GroupControl1)
        Me.PanelControl1.Controls.Add(Me.TEmpresa)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelControl1.Size = New System.Drawing.Size(866, 90)
        Me.PanelControl1.TabIndex = 6
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.ChSesionAgruparFecha)
        Me.GroupControl3.Controls.Add(Me.ChSesionAgruparMaquina)
        Me.GroupControl3.Controls.Add(Me.ChSesionAgruparUsuario)
        Me.GroupControl3.Location = New System.Drawing.Point(471, 5)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(166, 79)
        Me.GroupControl3.TabIndex = 12
        Me.GroupControl3.Text = "Agrupar por"
        '
        'ChSesionAgruparFecha
        '
        Me.ChSesionAgruparFecha.Location = New System.Drawing.Point(17, 28)
        Me.ChSesionAgruparFecha.MenuManager = Me.BarManager1
        Me.ChSesionAgruparFecha.Name = "ChSesionAgruparFecha"
        Me.ChSesionAgruparFecha.Properties.Caption = "Fecha"
        Me.ChSesionAgruparFecha.Size = New System.Drawing.Size(59, 19)
        Me.ChSesionAgruparFecha.TabIndex = 3
        '
        'ChSesionAgruparMaquina
        '
        Me.ChSesionAgruparMaquina.Location = New System.Drawing.Point(86, 48)
        Me.ChSesionAgruparMaquina.MenuManager = Me.BarManager1
        Me.ChSesionAgruparMaquina.Name = "ChSesionAgruparMaquina"
        Me.ChSesionAgruparMaquina.Properties.Caption = "Máquina"
        Me.ChSesionAgruparMaquina.Size = New System.Drawing.Size(75, 19)
        Me.ChSesionAgruparMaquina.TabIndex = 2
        '
        'ChSesionAgruparUsuario
        '
        Me.ChSesionAgruparUsuario.Location = New System.Drawing.Point(86, 28)
        Me.ChSesionAgruparUsuario.MenuManager = Me.BarManager1
        Me.ChSesionAgruparUsuario.Name = "ChSesionAgruparUsuario"
        Me.ChSesionAgruparUsuario.Properties.Caption = "Usuario"
        Me.ChSesionAgruparUsuario.Size = New System.Drawing.Size(75, 19)
        Me.ChSesionAgruparUsuario.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TSesionFechaHastaHasta)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.TSesionFechaHastaDesde)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Location = New System.Drawing.Point(305, 5)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(160, 79)
        Me.GroupControl2.TabIndex = 11
        Me.GroupControl2.Text = "Fecha hasta"
        '
        'TSesionFechaHastaHasta
        '
        Me.TSesionFechaHastaHasta.Location = New System.Drawing.Point(51, 50)
        Me.TSesionFechaHastaHasta.MenuManager = Me.BarManager1
        Me.TSesionFechaHastaHasta.Name = "TSesionFechaHastaHasta"
        Me.TSesionFechaHastaHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TSesionFechaHastaHasta.Size = New System.Drawing.Size(100, 20)
        Me.TSesionFechaHastaHasta.TabIndex = 4
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(15, 53)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl7.TabIndex = 3
        Me.LabelControl7.Text = "Hasta"
        '
        'TSesionFechaHastaDesde
        '
        Me.TSesionFechaHastaDesde.Location = New System.Drawing.Point(51, 27)
        Me.TSesionFechaHastaDesde.MenuManager = Me.BarManager1
        Me.TSesionFechaHastaDesde.Name = "TSesionFechaHastaDesde"
        Me.TSesionFechaHastaDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TSesionFechaHastaDesde.Size = New System.Drawing.Size(100, 20)
        Me.TSesionFechaHastaDesde.TabIndex = 2
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(15, 30)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "Desde"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.TSesionFechaDesdeHasta)
        Me.GroupControl1.Controls.Add(Me.LSesionFechaHasta)
        Me.GroupControl1.Controls.Add(Me.TSesionFechaDesdeDesde)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Location = New System.Drawing.Point(139, 5)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(160, 79)
        Me.GroupControl1.TabIndex = 10
        Me.GroupControl1.Text = "Fecha desde"
        '
        'TSesionFechaDesdeHasta
        '
        Me.TSesionFechaDesdeHasta.Location = New System.Drawing.Point(51, 50)
        Me.TSesionFechaDesdeHasta.MenuManager = Me.BarManager1
        Me.TSesionFechaDesdeHasta.Name = "TSesionFechaDesdeHasta"
        Me.TSesionFechaDesdeHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TSesionFechaDesdeHasta.Size = New System.Drawing.Size(100, 20)
        Me.TSesionFechaDesdeHasta.TabIndex = 4
        '
        'LSesionFechaHasta
        '
        Me.LSesionFechaHasta.Location = New System.Drawing.Point(15, 53)
        Me.LSesionFechaHasta.Name = "LSesionFechaHasta"
        Me.LSesionFechaHasta.Size = New System.Drawing.Size(28, 13)
        Me.LSesionFechaHasta.TabIndex = 3
        Me.LSesionFechaHasta.Text = "Hasta"
        '
        'TSesionFechaDesdeDesde
        '
        Me.TSesionFechaDesdeDesde.Location = New System.Drawing.Point(51, 27)
        Me.TSesionFechaDesdeDesde.MenuManager = Me.BarManager1
        Me.TSesionFechaDesdeDesde.Name = "TSesionFechaDesdeDesde"
        Me.TSesionFechaDesdeDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TSesionFechaDesdeDesde.Size = New System.Drawing.Size(100, 20)
        Me.TSesionFechaDesdeDesde.TabIndex = 2
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(15, 30)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Desde"
        '
        'TEmpresa
        '
        Me.TEmpresa.Location = New System.Drawing.Point(55, 13)
        Me.TEmpresa.MenuManager = Me.BarManager1
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.Size = New System.Drawing.Size(63, 20)
        Me.TEmpresa.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 16)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Empresa"
        '
        'TPerfil
        '
        Me.TPerfil.Location = New System.Drawing.Point(190, 30)
        Me.TPerfil.MenuManager = Me.BarManager1
        Me.TPerfil.Name = "TPerfil"
        Me.TPerfil.Size = New System.Drawing.Size(63, 20)
        Me.TPerfil.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(143, 33)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Perfil"
        '
        'TUsuario
        '
        Me.TUsuario.Location = New System.Drawing.Point(190, 8)
        Me.TUsuario.MenuManager = Me.BarManager1
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(63, 20)
        Me.TUsuario.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(143, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Usuario"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TPerfil)
        Me.PanelTop.Controls.Add(Me.TPuesto)
        Me.PanelTop.Controls.Add(Me.LabelControl3)
        Me.PanelTop.Controls.Add(Me.TMaquina)
        Me.PanelTop.Controls.Add(Me.TUsuario)
        Me.PanelTop.Controls.Add(Me.LabelControl2)
        Me.PanelTop.Controls.Add(Me.LabelControl5)
        Me.PanelTop.Controls.Add(Me.LabelControl4)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 56)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelTop.Size = New System.Drawing.Size(878, 58)
        Me.PanelTop.TabIndex = 5
        '
        'TPuesto
        '
        Me.TPuesto.Location = New System.Drawing.Point(66, 30)
        Me.TPuesto.MenuManager = Me.BarManager1
        Me.TPuesto.Name = "TPuesto"
        Me.TPuesto.Size = New System.Drawing.Size(63, 20)
        Me.TPuesto.TabIndex = 9
        '
        'TMaquina
        '
        Me.TMaquina.Location = New System.Drawing.Point(66, 8)
        Me.TMaquina.MenuManager = Me.BarManager1
        Me.TMaquina.Name = "TMaquina"
        Me.TMaquina.Size = New System.Drawing.Size(63, 20)
        Me.TMaquina.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 33)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "Nº puesto"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 11)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Máquina"
        '
        'XF_Productividad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 484)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "XF_Productividad"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Productividad"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageProduccion.ResumeLayout(False)
        CType(Me.GridProduccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.ChProdAgruparFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChProdAgruparArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChProdAgruparFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChProdAgruparMaquina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChProdAgruparUsuario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.TIdElemento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoProceso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.TPrFechaHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrFechaDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageSesiones.ResumeLayout(False)
        CType(Me.GridSesiones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.ChSesionAgruparFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChSesionAgruparMaquina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChSesionAgruparUsuario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TSesionFechaHastaHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSesionFechaHastaDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TSesionFechaDesdeHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSesionFechaDesdeDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEmpresa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPerfil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUsuario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TPuesto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMaquina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BBI_RehacerLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageProduccion As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageSesiones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridProduccion As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridSesiones As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TMaquina As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPerfil As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TUsuario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TEmpresa As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPuesto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TSesionFechaDesdeHasta As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LSesionFechaHasta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TSesionFechaDesdeDesde As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TSesionFechaHastaHasta As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TSesionFechaHastaDesde As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChSesionAgruparMaquina As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChSesionAgruparUsuario As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChSesionAgruparFecha As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BBI_Imprimir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_VistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TArticulo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoProceso As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TPrFechaHasta As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPrFechaDesde As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFamilia As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TIdElemento As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChProdAgruparFecha As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChProdAgruparMaquina As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChProdAgruparUsuario As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChProdAgruparFamilia As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChProdAgruparArticulo As DevExpress.XtraEditors.CheckEdit
End Class
End Namespace
