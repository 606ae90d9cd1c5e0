Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Tercero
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Tercero))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_VerFicha = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Aceptar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ChVerAnulados = New DevExpress.XtraEditors.CheckEdit()
        Me.GrTipo = New DevExpress.XtraEditors.GroupControl()
        Me.CoTipoBasico = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CoTipo = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TTipo = New DevExpress.XtraEditors.ButtonEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.CoCentro = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CoTercero = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LNCentros = New DevExpress.XtraEditors.LabelControl()
        Me.LNTerceros = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoTercero = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreCentro = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreTercero = New DevExpress.XtraEditors.LabelControl()
        Me.LCentro = New DevExpress.XtraEditors.LabelControl()
        Me.LLCentro = New DevExpress.XtraEditors.LabelControl()
        Me.LCodTercero = New DevExpress.XtraEditors.LabelControl()
        Me.LLCodigo = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageDatos = New DevExpress.XtraTab.XtraTabPage()
        Me.GrDireccionTercero = New DevExpress.XtraEditors.GroupControl()
        Me.TContactoAdminEmail = New DevExpress.XtraEditors.TextEdit()
        Me.TContactoAdminMovil = New DevExpress.XtraEditors.TextEdit()
        Me.TContactoEmail = New DevExpress.XtraEditors.TextEdit()
        Me.TContactoMovil = New DevExpress.XtraEditors.TextEdit()
        Me.TContactoAdminTel = New DevExpress.XtraEditors.TextEdit()
        Me.TContactoAdmin = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TContactoTel = New DevExpress.XtraEditors.TextEdit()
        Me.TContacto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.Twww = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TEmail = New DevExpress.XtraEditors.TextEdit()
        Me.TTelefono2 = New DevExpress.XtraEditors.TextEdit()
        Me.TTelefono1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TDireccion = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageCompras = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageVentas = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabVentas = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageVentasTotales = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageVentasArticulos = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageVentasGrafico = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelVentasTop = New DevExpress.XtraEditors.PanelControl()
        Me.BVentaNuevaFactura = New DevExpress.XtraEditors.SimpleButton()
        Me.BVentaNuevoAlbaran = New DevExpress.XtraEditors.SimpleButton()
        Me.BVentaNuevoPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.BVentaNuevaOferta = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageAcciones = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageCartera = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageObs = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabC_OBS = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservacionesTercero = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservacionesCentro = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageMapa = New DevExpress.XtraTab.XtraTabPage()
        Me.WebBrowserMapa = New System.Windows.Forms.WebBrowser()
        Me.PanelMapaTop = New DevExpress.XtraEditors.PanelControl()
        Me.BMapaImprimir = New System.Windows.Forms.Button()
        Me.BMapaActualizar = New System.Windows.Forms.Button()
        Me.TMapaURL = New DevExpress.XtraEditors.TextEdit()
        Me.BCrmNuevaAccion = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ChVerAnulados.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTipo.SuspendLayout()
        CType(Me.CoTipoBasico.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.CoCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageDatos.SuspendLayout()
        CType(Me.GrDireccionTercero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDireccionTercero.SuspendLayout()
        CType(Me.TContactoAdminEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContactoAdminMovil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContactoEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContactoMovil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContactoAdminTel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContactoAdmin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContactoTel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContacto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Twww.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTelefono2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTelefono1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDireccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageCompras.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageVentas.SuspendLayout()
        CType(Me.XtraTabVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabVentas.SuspendLayout()
        CType(Me.PanelVentasTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVentasTop.SuspendLayout()
        Me.XtraTabPageAcciones.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtraTabPageCartera.SuspendLayout()
        Me.XtraTabPageObs.SuspendLayout()
        CType(Me.XtraTabC_OBS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC_OBS.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.TObservacionesTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.TObservacionesCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageMapa.SuspendLayout()
        CType(Me.PanelMapaTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMapaTop.SuspendLayout()
        CType(Me.TMapaURL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Aceptar, Me.BBI_Cancelar, Me.BBI_VerFicha})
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_VerFicha), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Aceptar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_VerFicha
        '
        Me.BBI_VerFicha.Caption = "Ver ficha"
        Me.BBI_VerFicha.Id = 2
        Me.BBI_VerFicha.Name = "BBI_VerFicha"
        '
        'BBI_Aceptar
        '
        Me.BBI_Aceptar.Caption = "(F3) Aceptar"
        Me.BBI_Aceptar.Id = 0
        Me.BBI_Aceptar.ImageOptions.Image = CType(resources.GetObject("BBI_Aceptar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Aceptar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Aceptar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Aceptar.Name = "BBI_Aceptar"
        Me.BBI_Aceptar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cancelar
        '
        Me.BBI_Cancelar.Caption = "Cancelar"
        Me.BBI_Cancelar.Id = 1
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
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(775, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 551)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(775, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 56)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 495)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(778, 56)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 495)
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GroupControl1)
        Me.PanelTop.Controls.Add(Me.GrTipo)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 56)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(775, 79)
        Me.PanelTop.TabIndex = 4
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.ChVerAnulados)
        Me.GroupControl1.Location = New System.Drawing.Point(474, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(286, 63)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Opciones"
        '
        'ChVerAnulados
        '
        Me.ChVerAnulados.Location = New System.Drawing.Point(15, 30)
        Me.ChVerAnulados.MenuManager = Me.barManager1
        Me.ChVerAnulados.Name = "ChVerAnulados"
        Me.ChVerAnulados.Properties.Caption = "Ver anulados"
        Me.ChVerAnulados.Size = New System.Drawing.Size(96, 19)
        Me.ChVerAnulados.TabIndex = 0
        '
        'GrTipo
        '
        Me.GrTipo.Controls.Add(Me.CoTipoBasico)
        Me.GrTipo.Controls.Add(Me.CoTipo)
        Me.GrTipo.Controls.Add(Me.TTipo)
        Me.GrTipo.Location = New System.Drawing.Point(12, 6)
        Me.GrTipo.Name = "GrTipo"
        Me.GrTipo.Size = New System.Drawing.Size(451, 63)
        Me.GrTipo.TabIndex = 0
        Me.GrTipo.Text = "Tipo"
        '
        'CoTipoBasico
        '
        Me.CoTipoBasico.Location = New System.Drawing.Point(5, 30)
        Me.CoTipoBasico.Name = "CoTipoBasico"
        Me.CoTipoBasico.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipoBasico.Size = New System.Drawing.Size(98, 20)
        Me.CoTipoBasico.TabIndex = 15
        '
        'CoTipo
        '
        Me.CoTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoTipo.Location = New System.Drawing.Point(226, 30)
        Me.CoTipo.MenuManager = Me.barManager1
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipo.Properties.View = Me.SearchLookUpEdit1View
        Me.CoTipo.Size = New System.Drawing.Size(212, 20)
        Me.CoTipo.TabIndex = 3
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'TTipo
        '
        Me.TTipo.Location = New System.Drawing.Point(109, 30)
        Me.TTipo.MenuManager = Me.barManager1
        Me.TTipo.Name = "TTipo"
        Me.TTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipo.Size = New System.Drawing.Size(111, 20)
        Me.TTipo.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CoCentro)
        Me.PanelControl1.Controls.Add(Me.CoTercero)
        Me.PanelControl1.Controls.Add(Me.LNCentros)
        Me.PanelControl1.Controls.Add(Me.LNTerceros)
        Me.PanelControl1.Controls.Add(Me.LTipoTercero)
        Me.PanelControl1.Controls.Add(Me.LNombreCentro)
        Me.PanelControl1.Controls.Add(Me.LNombreTercero)
        Me.PanelControl1.Controls.Add(Me.LCentro)
        Me.PanelControl1.Controls.Add(Me.LLCentro)
        Me.PanelControl1.Controls.Add(Me.LCodTercero)
        Me.PanelControl1.Controls.Add(Me.LLCodigo)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(3, 135)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(775, 78)
        Me.PanelControl1.TabIndex = 5
        '
        'CoCentro
        '
        Me.CoCentro.Location = New System.Drawing.Point(100, 38)
        Me.CoCentro.Name = "CoCentro"
        Me.CoCentro.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CoCentro.Properties.Appearance.Options.UseBackColor = True
        Me.CoCentro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoCentro.Size = New System.Drawing.Size(124, 20)
        Me.CoCentro.TabIndex = 15
        '
        'CoTercero
        '
        Me.CoTercero.Location = New System.Drawing.Point(100, 16)
        Me.CoTercero.Name = "CoTercero"
        Me.CoTercero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CoTercero.Properties.Appearance.Options.UseBackColor = True
        Me.CoTercero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTercero.Size = New System.Drawing.Size(124, 20)
        Me.CoTercero.TabIndex = 14
        '
        'LNCentros
        '
        Me.LNCentros.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.LNCentros.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LNCentros.Appearance.Options.UseBackColor = True
        Me.LNCentros.Appearance.Options.UseForeColor = True
        Me.LNCentros.Location = New System.Drawing.Point(230, 41)
        Me.LNCentros.Name = "LNCentros"
        Me.LNCentros.Size = New System.Drawing.Size(18, 13)
        Me.LNCentros.TabIndex = 13
        Me.LNCentros.Text = "300"
        '
        'LNTerceros
        '
        Me.LNTerceros.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.LNTerceros.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LNTerceros.Appearance.Options.UseBackColor = True
        Me.LNTerceros.Appearance.Options.UseForeColor = True
        Me.LNTerceros.Location = New System.Drawing.Point(230, 19)
        Me.LNTerceros.Name = "LNTerceros"
        Me.LNTerceros.Size = New System.Drawing.Size(18, 13)
        Me.LNTerceros.TabIndex = 12
        Me.LNTerceros.Text = "300"
        '
        'LTipoTercero
        '
        Me.LTipoTercero.Location = New System.Drawing.Point(323, 19)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.Size = New System.Drawing.Size(36, 13)
        Me.LTipoTercero.TabIndex = 11
        Me.LTipoTercero.Text = "..Tipo.."
        '
        'LNombreCentro
        '
        Me.LNombreCentro.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LNombreCentro.Appearance.Options.UseFont = True
        Me.LNombreCentro.Location = New System.Drawing.Point(356, 40)
        Me.LNombreCentro.Name = "LNombreCentro"
        Me.LNombreCentro.Size = New System.Drawing.Size(107, 14)
        Me.LNombreCentro.TabIndex = 10
        Me.LNombreCentro.Text = "..Nombre centro.."
        '
        'LNombreTercero
        '
        Me.LNombreTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LNombreTercero.Appearance.Options.UseFont = True
        Me.LNombreTercero.Location = New System.Drawing.Point(356, 18)
        Me.LNombreTercero.Name = "LNombreTercero"
        Me.LNombreTercero.Size = New System.Drawing.Size(111, 14)
        Me.LNombreTercero.TabIndex = 9
        Me.LNombreTercero.Text = "..Nombre tercero.."
        '
        'LCentro
        '
        Me.LCentro.Location = New System.Drawing.Point(259, 41)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.Size = New System.Drawing.Size(49, 13)
        Me.LCentro.TabIndex = 8
        Me.LCentro.Text = "..Centro.."
        '
        'LLCentro
        '
        Me.LLCentro.Location = New System.Drawing.Point(48, 41)
        Me.LLCentro.Name = "LLCentro"
        Me.LLCentro.Size = New System.Drawing.Size(33, 13)
        Me.LLCentro.TabIndex = 6
        Me.LLCentro.Text = "&Centro"
        '
        'LCodTercero
        '
        Me.LCodTercero.Location = New System.Drawing.Point(259, 19)
        Me.LCodTercero.Name = "LCodTercero"
        Me.LCodTercero.Size = New System.Drawing.Size(49, 13)
        Me.LCodTercero.TabIndex = 5
        Me.LCodTercero.Text = "..Código.."
        '
        'LLCodigo
        '
        Me.LLCodigo.Location = New System.Drawing.Point(48, 19)
        Me.LLCodigo.Name = "LLCodigo"
        Me.LLCodigo.Size = New System.Drawing.Size(37, 13)
        Me.LLCodigo.TabIndex = 3
        Me.LLCodigo.Text = "&Tercero"
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(3, 213)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageDatos
        Me.XtraTabC.Size = New System.Drawing.Size(775, 338)
        Me.XtraTabC.TabIndex = 6
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageDatos, Me.XtraTabPageCompras, Me.XtraTabPageVentas, Me.XtraTabPageAcciones, Me.XtraTabPageCartera, Me.XtraTabPageObs, Me.XtraTabPageMapa})
        '
        'XtraTabPageDatos
        '
        Me.XtraTabPageDatos.Controls.Add(Me.GrDireccionTercero)
        Me.XtraTabPageDatos.Controls.Add(Me.PanelControl4)
        Me.XtraTabPageDatos.Name = "XtraTabPageDatos"
        Me.XtraTabPageDatos.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageDatos.Size = New System.Drawing.Size(769, 310)
        Me.XtraTabPageDatos.Text = "Datos"
        '
        'GrDireccionTercero
        '
        Me.GrDireccionTercero.Controls.Add(Me.TContactoAdminEmail)
        Me.GrDireccionTercero.Controls.Add(Me.TContactoAdminMovil)
        Me.GrDireccionTercero.Controls.Add(Me.TContactoEmail)
        Me.GrDireccionTercero.Controls.Add(Me.TContactoMovil)
        Me.GrDireccionTercero.Controls.Add(Me.TContactoAdminTel)
        Me.GrDireccionTercero.Controls.Add(Me.TContactoAdmin)
        Me.GrDireccionTercero.Controls.Add(Me.LabelControl1)
        Me.GrDireccionTercero.Controls.Add(Me.TContactoTel)
        Me.GrDireccionTercero.Controls.Add(Me.TContacto)
        Me.GrDireccionTercero.Controls.Add(Me.LabelControl7)
        Me.GrDireccionTercero.Controls.Add(Me.LabelControl6)
        Me.GrDireccionTercero.Controls.Add(Me.Twww)
        Me.GrDireccionTercero.Controls.Add(Me.LabelControl5)
        Me.GrDireccionTercero.Controls.Add(Me.TEmail)
        Me.GrDireccionTercero.Controls.Add(Me.TTelefono2)
        Me.GrDireccionTercero.Controls.Add(Me.TTelefono1)
        Me.GrDireccionTercero.Controls.Add(Me.LabelControl4)
        Me.GrDireccionTercero.Controls.Add(Me.TDireccion)
        Me.GrDireccionTercero.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrDireccionTercero.Location = New System.Drawing.Point(3, 49)
        Me.GrDireccionTercero.Name = "GrDireccionTercero"
        Me.GrDireccionTercero.Size = New System.Drawing.Size(763, 141)
        Me.GrDireccionTercero.TabIndex = 0
        Me.GrDireccionTercero.Text = "Dirección principal"
        '
        'TContactoAdminEmail
        '
        Me.TContactoAdminEmail.Location = New System.Drawing.Point(325, 113)
        Me.TContactoAdminEmail.MenuManager = Me.barManager1
        Me.TContactoAdminEmail.Name = "TContactoAdminEmail"
        Me.TContactoAdminEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TContactoAdminEmail.Properties.Appearance.Options.UseFont = True
        Me.TContactoAdminEmail.Size = New System.Drawing.Size(95, 20)
        Me.TContactoAdminEmail.TabIndex = 21
        '
        'TContactoAdminMovil
        '
        Me.TContactoAdminMovil.Location = New System.Drawing.Point(235, 113)
        Me.TContactoAdminMovil.MenuManager = Me.barManager1
        Me.TContactoAdminMovil.Name = "TContactoAdminMovil"
        Me.TContactoAdminMovil.Size = New System.Drawing.Size(84, 20)
        Me.TContactoAdminMovil.TabIndex = 20
        '
        'TContactoEmail
        '
        Me.TContactoEmail.Location = New System.Drawing.Point(325, 91)
        Me.TContactoEmail.MenuManager = Me.barManager1
        Me.TContactoEmail.Name = "TContactoEmail"
        Me.TContactoEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TContactoEmail.Properties.Appearance.Options.UseFont = True
        Me.TContactoEmail.Size = New System.Drawing.Size(95, 20)
        Me.TContactoEmail.TabIndex = 19
        '
        'TContactoMovil
        '
        Me.TContactoMovil.Location = New System.Drawing.Point(235, 91)
        Me.TContactoMovil.MenuManager = Me.barManager1
        Me.TContactoMovil.Name = "TContactoMovil"
        Me.TContactoMovil.Size = New System.Drawing.Size(84, 20)
        Me.TContactoMovil.TabIndex = 18
        '
        'TContactoAdminTel
        '
        Me.TContactoAdminTel.Location = New System.Drawing.Point(145, 113)
        Me.TContactoAdminTel.MenuManager = Me.barManager1
        Me.TContactoAdminTel.Name = "TContactoAdminTel"
        Me.TContactoAdminTel.Size = New System.Drawing.Size(84, 20)
        Me.TContactoAdminTel.TabIndex = 17
        '
        'TContactoAdmin
        '
        Me.TContactoAdmin.Location = New System.Drawing.Point(55, 113)
        Me.TContactoAdmin.MenuManager = Me.barManager1
        Me.TContactoAdmin.Name = "TContactoAdmin"
        Me.TContactoAdmin.Size = New System.Drawing.Size(84, 20)
        Me.TContactoAdmin.TabIndex = 16
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 116)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "C.admin."
        '
        'TContactoTel
        '
        Me.TContactoTel.Location = New System.Drawing.Point(145, 91)
        Me.TContactoTel.MenuManager = Me.barManager1
        Me.TContactoTel.Name = "TContactoTel"
        Me.TContactoTel.Size = New System.Drawing.Size(84, 20)
        Me.TContactoTel.TabIndex = 14
        '
        'TContacto
        '
        Me.TContacto.Location = New System.Drawing.Point(55, 91)
        Me.TContacto.MenuManager = Me.barManager1
        Me.TContacto.Name = "TContacto"
        Me.TContacto.Size = New System.Drawing.Size(84, 20)
        Me.TContacto.TabIndex = 13
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(9, 94)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Contacto"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(9, 71)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "www"
        '
        'Twww
        '
        Me.Twww.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Twww.Location = New System.Drawing.Point(55, 68)
        Me.Twww.MenuManager = Me.barManager1
        Me.Twww.Name = "Twww"
        Me.Twww.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Twww.Properties.Appearance.Options.UseFont = True
        Me.Twww.Size = New System.Drawing.Size(365, 20)
        Me.Twww.TabIndex = 10
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(9, 48)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Email"
        '
        'TEmail
        '
        Me.TEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TEmail.Location = New System.Drawing.Point(55, 45)
        Me.TEmail.MenuManager = Me.barManager1
        Me.TEmail.Name = "TEmail"
        Me.TEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TEmail.Properties.Appearance.Options.UseFont = True
        Me.TEmail.Size = New System.Drawing.Size(365, 20)
        Me.TEmail.TabIndex = 8
        '
        'TTelefono2
        '
        Me.TTelefono2.Location = New System.Drawing.Point(235, 23)
        Me.TTelefono2.MenuManager = Me.barManager1
        Me.TTelefono2.Name = "TTelefono2"
        Me.TTelefono2.Size = New System.Drawing.Size(185, 20)
        Me.TTelefono2.TabIndex = 7
        '
        'TTelefono1
        '
        Me.TTelefono1.Location = New System.Drawing.Point(55, 23)
        Me.TTelefono1.MenuManager = Me.barManager1
        Me.TTelefono1.Name = "TTelefono1"
        Me.TTelefono1.Size = New System.Drawing.Size(174, 20)
        Me.TTelefono1.TabIndex = 6
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(9, 26)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Tel"
        '
        'TDireccion
        '
        Me.TDireccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDireccion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TDireccion.Location = New System.Drawing.Point(426, 23)
        Me.TDireccion.MenuManager = Me.barManager1
        Me.TDireccion.Name = "TDireccion"
        Me.TDireccion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TDireccion.Properties.Appearance.Options.UseFont = True
        Me.TDireccion.Size = New System.Drawing.Size(330, 112)
        Me.TDireccion.TabIndex = 0
        '
        'PanelControl4
        '
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(763, 46)
        Me.PanelControl4.TabIndex = 1
        '
        'XtraTabPageCompras
        '
        Me.XtraTabPageCompras.Controls.Add(Me.PanelControl3)
        Me.XtraTabPageCompras.Name = "XtraTabPageCompras"
        Me.XtraTabPageCompras.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageCompras.Size = New System.Drawing.Size(769, 310)
        Me.XtraTabPageCompras.Text = "Compras"
        '
        'PanelControl3
        '
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(763, 46)
        Me.PanelControl3.TabIndex = 1
        '
        'XtraTabPageVentas
        '
        Me.XtraTabPageVentas.Controls.Add(Me.XtraTabVentas)
        Me.XtraTabPageVentas.Controls.Add(Me.PanelVentasTop)
        Me.XtraTabPageVentas.Name = "XtraTabPageVentas"
        Me.XtraTabPageVentas.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageVentas.Size = New System.Drawing.Size(769, 310)
        Me.XtraTabPageVentas.Text = "Ventas"
        '
        'XtraTabVentas
        '
        Me.XtraTabVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabVentas.Location = New System.Drawing.Point(3, 49)
        Me.XtraTabVentas.Name = "XtraTabVentas"
        Me.XtraTabVentas.SelectedTabPage = Me.XtraTabPageVentasTotales
        Me.XtraTabVentas.Size = New System.Drawing.Size(763, 258)
        Me.XtraTabVentas.TabIndex = 1
        Me.XtraTabVentas.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageVentasTotales, Me.XtraTabPageVentasArticulos, Me.XtraTabPageVentasGrafico})
        '
        'XtraTabPageVentasTotales
        '
        Me.XtraTabPageVentasTotales.Name = "XtraTabPageVentasTotales"
        Me.XtraTabPageVentasTotales.Size = New System.Drawing.Size(757, 230)
        Me.XtraTabPageVentasTotales.Text = "Totales"
        '
        'XtraTabPageVentasArticulos
        '
        Me.XtraTabPageVentasArticulos.Name = "XtraTabPageVentasArticulos"
        Me.XtraTabPageVentasArticulos.Size = New System.Drawing.Size(757, 230)
        Me.XtraTabPageVentasArticulos.Text = "Artículos"
        '
        'XtraTabPageVentasGrafico
        '
        Me.XtraTabPageVentasGrafico.Name = "XtraTabPageVentasGrafico"
        Me.XtraTabPageVentasGrafico.Size = New System.Drawing.Size(757, 230)
        Me.XtraTabPageVentasGrafico.Text = "Gráfico"
        '
        'PanelVentasTop
        '
        Me.PanelVentasTop.Controls.Add(Me.BVentaNuevaFactura)
        Me.PanelVentasTop.Controls.Add(Me.BVentaNuevoAlbaran)
        Me.PanelVentasTop.Controls.Add(Me.BVentaNuevoPedido)
        Me.PanelVentasTop.Controls.Add(Me.BVentaNuevaOferta)
        Me.PanelVentasTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVentasTop.Location = New System.Drawing.Point(3, 3)
        Me.PanelVentasTop.Name = "PanelVentasTop"
        Me.PanelVentasTop.Size = New System.Drawing.Size(763, 46)
        Me.PanelVentasTop.TabIndex = 0
        '
        'BVentaNuevaFactura
        '
        Me.BVentaNuevaFactura.ImageOptions.Image = CType(resources.GetObject("BVentaNuevaFactura.ImageOptions.Image"), System.Drawing.Image)
        Me.BVentaNuevaFactura.Location = New System.Drawing.Point(335, 5)
        Me.BVentaNuevaFactura.Name = "BVentaNuevaFactura"
        Me.BVentaNuevaFactura.Size = New System.Drawing.Size(103, 36)
        Me.BVentaNuevaFactura.TabIndex = 10
        Me.BVentaNuevaFactura.Text = "Nueva factura"
        '
        'BVentaNuevoAlbaran
        '
        Me.BVentaNuevoAlbaran.ImageOptions.Image = CType(resources.GetObject("BVentaNuevoAlbaran.ImageOptions.Image"), System.Drawing.Image)
        Me.BVentaNuevoAlbaran.Location = New System.Drawing.Point(226, 5)
        Me.BVentaNuevoAlbaran.Name = "BVentaNuevoAlbaran"
        Me.BVentaNuevoAlbaran.Size = New System.Drawing.Size(103, 36)
        Me.BVentaNuevoAlbaran.TabIndex = 9
        Me.BVentaNuevoAlbaran.Text = "Nuevo albarán"
        '
        'BVentaNuevoPedido
        '
        Me.BVentaNuevoPedido.ImageOptions.Image = CType(resources.GetObject("BVentaNuevoPedido.ImageOptions.Image"), System.Drawing.Image)
        Me.BVentaNuevoPedido.Location = New System.Drawing.Point(117, 5)
        Me.BVentaNuevoPedido.Name = "BVentaNuevoPedido"
        Me.BVentaNuevoPedido.Size = New System.Drawing.Size(103, 36)
        Me.BVentaNuevoPedido.TabIndex = 8
        Me.BVentaNuevoPedido.Text = "Nuevo pedido"
        '
        'BVentaNuevaOferta
        '
        Me.BVentaNuevaOferta.ImageOptions.Image = CType(resources.GetObject("BVentaNuevaOferta.ImageOptions.Image"), System.Drawing.Image)
        Me.BVentaNuevaOferta.Location = New System.Drawing.Point(8, 5)
        Me.BVentaNuevaOferta.Name = "BVentaNuevaOferta"
        Me.BVentaNuevaOferta.Size = New System.Drawing.Size(103, 36)
        Me.BVentaNuevaOferta.TabIndex = 7
        Me.BVentaNuevaOferta.Text = "Nueva oferta"
        '
        'XtraTabPageAcciones
        '
        Me.XtraTabPageAcciones.Controls.Add(Me.PanelControl2)
        Me.XtraTabPageAcciones.Name = "XtraTabPageAcciones"
        Me.XtraTabPageAcciones.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageAcciones.Size = New System.Drawing.Size(769, 310)
        Me.XtraTabPageAcciones.Text = "Acciones CRM"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.BCrmNuevaAccion)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(763, 46)
        Me.PanelControl2.TabIndex = 1
        '
        'XtraTabPageCartera
        '
        Me.XtraTabPageCartera.Controls.Add(Me.PanelControl5)
        Me.XtraTabPageCartera.Name = "XtraTabPageCartera"
        Me.XtraTabPageCartera.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageCartera.Size = New System.Drawing.Size(769, 310)
        Me.XtraTabPageCartera.Text = "Cartera"
        '
        'XtraTabPageObs
        '
        Me.XtraTabPageObs.Controls.Add(Me.XtraTabC_OBS)
        Me.XtraTabPageObs.Name = "XtraTabPageObs"
        Me.XtraTabPageObs.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObs.Size = New System.Drawing.Size(769, 310)
        Me.XtraTabPageObs.Text = "Observaciones"
        '
        'XtraTabC_OBS
        '
        Me.XtraTabC_OBS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC_OBS.Location = New System.Drawing.Point(3, 3)
        Me.XtraTabC_OBS.Name = "XtraTabC_OBS"
        Me.XtraTabC_OBS.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabC_OBS.Size = New System.Drawing.Size(763, 304)
        Me.XtraTabC_OBS.TabIndex = 0
        Me.XtraTabC_OBS.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.TObservacionesTercero)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPage1.Size = New System.Drawing.Size(757, 276)
        Me.XtraTabPage1.Text = "Observaciones tercero"
        '
        'TObservacionesTercero
        '
        Me.TObservacionesTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TObservacionesTercero.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacionesTercero.Location = New System.Drawing.Point(3, 3)
        Me.TObservacionesTercero.MenuManager = Me.barManager1
        Me.TObservacionesTercero.Name = "TObservacionesTercero"
        Me.TObservacionesTercero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TObservacionesTercero.Properties.Appearance.Options.UseFont = True
        Me.TObservacionesTercero.Size = New System.Drawing.Size(751, 270)
        Me.TObservacionesTercero.TabIndex = 1
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.TObservacionesCentro)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPage2.Size = New System.Drawing.Size(757, 276)
        Me.XtraTabPage2.Text = "Observaciones centro"
        '
        'TObservacionesCentro
        '
        Me.TObservacionesCentro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TObservacionesCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacionesCentro.Location = New System.Drawing.Point(3, 3)
        Me.TObservacionesCentro.MenuManager = Me.barManager1
        Me.TObservacionesCentro.Name = "TObservacionesCentro"
        Me.TObservacionesCentro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.TObservacionesCentro.Properties.Appearance.Options.UseFont = True
        Me.TObservacionesCentro.Size = New System.Drawing.Size(751, 270)
        Me.TObservacionesCentro.TabIndex = 2
        '
        'XtraTabPageMapa
        '
        Me.XtraTabPageMapa.Controls.Add(Me.WebBrowserMapa)
        Me.XtraTabPageMapa.Controls.Add(Me.PanelMapaTop)
        Me.XtraTabPageMapa.Name = "XtraTabPageMapa"
        Me.XtraTabPageMapa.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageMapa.PageVisible = False
        Me.XtraTabPageMapa.Size = New System.Drawing.Size(769, 310)
        Me.XtraTabPageMapa.Text = "Mapa"
        '
        'WebBrowserMapa
        '
        Me.WebBrowserMapa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowserMapa.Location = New System.Drawing.Point(3, 47)
        Me.WebBrowserMapa.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserMapa.Name = "WebBrowserMapa"
        Me.WebBrowserMapa.Size = New System.Drawing.Size(763, 260)
        Me.WebBrowserMapa.TabIndex = 1
        '
        'PanelMapaTop
        '
        Me.PanelMapaTop.Controls.Add(Me.BMapaImprimir)
        Me.PanelMapaTop.Controls.Add(Me.BMapaActualizar)
        Me.PanelMapaTop.Controls.Add(Me.TMapaURL)
        Me.PanelMapaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMapaTop.Location = New System.Drawing.Point(3, 3)
        Me.PanelMapaTop.Name = "PanelMapaTop"
        Me.PanelMapaTop.Size = New System.Drawing.Size(763, 44)
        Me.PanelMapaTop.TabIndex = 0
        '
        'BMapaImprimir
        '
        Me.BMapaImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMapaImprimir.Image = My.Resources.Resources.Print_16x16
        Me.BMapaImprimir.Location = New System.Drawing.Point(722, 9)
        Me.BMapaImprimir.Name = "BMapaImprimir"
        Me.BMapaImprimir.Size = New System.Drawing.Size(31, 23)
        Me.BMapaImprimir.TabIndex = 9
        Me.BMapaImprimir.UseVisualStyleBackColor = True
        '
        'BMapaActualizar
        '
        Me.BMapaActualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMapaActualizar.Location = New System.Drawing.Point(674, 9)
        Me.BMapaActualizar.Name = "BMapaActualizar"
        Me.BMapaActualizar.Size = New System.Drawing.Size(31, 23)
        Me.BMapaActualizar.TabIndex = 8
        Me.BMapaActualizar.Text = "->"
        Me.BMapaActualizar.UseVisualStyleBackColor = True
        '
        'TMapaURL
        '
        Me.TMapaURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TMapaURL.Location = New System.Drawing.Point(21, 11)
        Me.TMapaURL.MenuManager = Me.barManager1
        Me.TMapaURL.Name = "TMapaURL"
        Me.TMapaURL.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TMapaURL.Properties.Appearance.Options.UseBackColor = True
        Me.TMapaURL.Size = New System.Drawing.Size(647, 20)
        Me.TMapaURL.TabIndex = 7
        '
        'BCrmNuevaAccion
        '
        Me.BCrmNuevaAccion.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.BCrmNuevaAccion.Location = New System.Drawing.Point(13, 5)
        Me.BCrmNuevaAccion.Name = "BCrmNuevaAccion"
        Me.BCrmNuevaAccion.Size = New System.Drawing.Size(103, 36)
        Me.BCrmNuevaAccion.TabIndex = 8
        Me.BCrmNuevaAccion.Text = "Nueva acción"
        '
        'PanelControl5
        '
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(763, 46)
        Me.PanelControl5.TabIndex = 2
        '
        'XF_Tercero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 577)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_Tercero"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Búsqueda de tercero"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.ChVerAnulados.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTipo.ResumeLayout(False)
        CType(Me.CoTipoBasico.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.CoCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageDatos.ResumeLayout(False)
        CType(Me.GrDireccionTercero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDireccionTercero.ResumeLayout(False)
        Me.GrDireccionTercero.PerformLayout()
        CType(Me.TContactoAdminEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContactoAdminMovil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContactoEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContactoMovil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContactoAdminTel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContactoAdmin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContactoTel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContacto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Twww.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTelefono2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTelefono1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDireccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageCompras.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageVentas.ResumeLayout(False)
        CType(Me.XtraTabVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabVentas.ResumeLayout(False)
        CType(Me.PanelVentasTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVentasTop.ResumeLayout(False)
        Me.XtraTabPageAcciones.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.XtraTabPageCartera.ResumeLayout(False)
        Me.XtraTabPageObs.ResumeLayout(False)
        CType(Me.XtraTabC_OBS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC_OBS.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.TObservacionesTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.TObservacionesCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageMapa.ResumeLayout(False)
        CType(Me.PanelMapaTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMapaTop.ResumeLayout(False)
        CType(Me.TMapaURL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents BBI_Aceptar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_VerFicha As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LNombreCentro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNombreTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LCentro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLCentro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LCodTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLCodigo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GrTipo As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TTipo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LTipoTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageDatos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GrDireccionTercero As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TContactoTel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TContacto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Twww As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TTelefono2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TTelefono1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDireccion As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraTabPageCompras As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageVentas As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageAcciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageObs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageCartera As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CoTipo As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LNTerceros As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNCentros As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TContactoAdminEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TContactoAdminMovil As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TContactoEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TContactoMovil As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TContactoAdminTel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TContactoAdmin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoTercero As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CoCentro As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CoTipoBasico As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ChVerAnulados As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents XtraTabPageMapa As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents WebBrowserMapa As System.Windows.Forms.WebBrowser
    Friend WithEvents PanelMapaTop As DevExpress.XtraEditors.PanelControl

    Friend WithEvents XtraTabC_OBS As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObservacionesTercero As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BMapaImprimir As System.Windows.Forms.Button
    Friend WithEvents BMapaActualizar As System.Windows.Forms.Button
    Friend WithEvents TMapaURL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TObservacionesCentro As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabVentas As DevExpress.XtraTab.XtraTabControl

    Friend WithEvents XtraTabPageVentasTotales As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageVentasArticulos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelVentasTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BVentaNuevaFactura As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BVentaNuevoAlbaran As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BVentaNuevoPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BVentaNuevaOferta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageVentasGrafico As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BCrmNuevaAccion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
End Class
End Namespace
