Partial Class frmEtiqueta
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEtiqueta))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_ListaEtiquetas = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_StrInformes = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GrabarCerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.GrTipoEtiqueta = New DevExpress.XtraEditors.GroupControl()
        Me.ChCajaE2 = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPalet = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDespiece = New DevExpress.XtraEditors.CheckEdit()
        Me.ChTicket = New DevExpress.XtraEditors.CheckEdit()
        Me.ChAgrupCajas = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDeposito = New DevExpress.XtraEditors.CheckEdit()
        Me.ChArticulos = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDireccion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChProdTerminado = New DevExpress.XtraEditors.CheckEdit()
        Me.ChRecepcion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChTerceros = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPicking = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPiezas = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMatanza = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPrincipal = New DevExpress.XtraEditors.CheckEdit()
        Me.BDesmarcarTodas = New DevExpress.XtraEditors.SimpleButton()
        Me.BMarcarTodas = New DevExpress.XtraEditors.SimpleButton()
        Me.GrDatosBasicos = New DevExpress.XtraEditors.GroupControl()
        Me.SL_TipoEtiquetadora = New DorraLor.StrSearchLookupEdit()
        Me.BCopiarArchivo = New DevExpress.XtraEditors.SimpleButton()
        Me.BAbrirArchivo = New DevExpress.XtraEditors.SimpleButton()
        Me.TArchivo = New DevExpress.XtraEditors.ButtonEdit()
        Me.LArchivo = New DevExpress.XtraEditors.LabelControl()
        Me.TUltimoUso = New DevExpress.XtraEditors.TextEdit()
        Me.LUltimoUso = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaAnulacion = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaAnulacion = New DevExpress.XtraEditors.LabelControl()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LNombre = New DevExpress.XtraEditors.LabelControl()
        Me.TCodigo = New DevExpress.XtraEditors.TextEdit()
        Me.LCodigo = New DevExpress.XtraEditors.LabelControl()
        Me.PanelBody = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageContenido = New DevExpress.XtraTab.XtraTabPage()
        Me.TContenido = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageObservaciones = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageVariables = New DevExpress.XtraTab.XtraTabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabGenerales = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TabElemento = New System.Windows.Forms.TabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GrId = New DevExpress.XtraEditors.GroupControl()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabArticulo = New System.Windows.Forms.TabPage()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabEan = New System.Windows.Forms.TabPage()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TabPesos = New System.Windows.Forms.TabPage()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabCompras = New System.Windows.Forms.TabPage()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabTrazabilidad = New System.Windows.Forms.TabPage()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TabVentas = New System.Windows.Forms.TabPage()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.GrTipoEtiqueta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTipoEtiqueta.SuspendLayout()
        CType(Me.ChCajaE2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDespiece.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChTicket.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChAgrupCajas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDeposito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChArticulos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDireccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChProdTerminado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChRecepcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChTerceros.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPicking.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPiezas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMatanza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPrincipal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrDatosBasicos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDatosBasicos.SuspendLayout()
        CType(Me.TArchivo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUltimoUso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaAnulacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodigo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelBody, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBody.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageContenido.SuspendLayout()
        CType(Me.TContenido.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObservaciones.SuspendLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageVariables.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabGenerales.SuspendLayout()
        Me.TabElemento.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GrId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrId.SuspendLayout()
        Me.TabArticulo.SuspendLayout()
        Me.TabEan.SuspendLayout()
        Me.TabPesos.SuspendLayout()
        Me.TabCompras.SuspendLayout()
        Me.TabTrazabilidad.SuspendLayout()
        Me.TabVentas.SuspendLayout()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_StrInformes, Me.BBI_GrabarCerrar, Me.BBI_Cancelar, Me.BBI_ListaEtiquetas})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 4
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ListaEtiquetas), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_StrInformes), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GrabarCerrar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_ListaEtiquetas
        '
        Me.BBI_ListaEtiquetas.Caption = "Lista de etiquetas"
        Me.BBI_ListaEtiquetas.Id = 3
        Me.BBI_ListaEtiquetas.Name = "BBI_ListaEtiquetas"
        Me.BBI_ListaEtiquetas.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BBI_StrInformes
        '
        Me.BBI_StrInformes.Caption = "StrInformes"
        Me.BBI_StrInformes.Id = 0
        Me.BBI_StrInformes.Name = "BBI_StrInformes"
        '
        'BBI_GrabarCerrar
        '
        Me.BBI_GrabarCerrar.Caption = "(F3) Grabar y cerrar"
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
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(950, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 677)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(950, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 45)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 632)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(950, 45)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 632)
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GrTipoEtiqueta)
        Me.PanelTop.Controls.Add(Me.GrDatosBasicos)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 45)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelTop.Size = New System.Drawing.Size(950, 245)
        Me.PanelTop.TabIndex = 4
        '
        'GrTipoEtiqueta
        '
        Me.GrTipoEtiqueta.Controls.Add(Me.ChCajaE2)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChPalet)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChDespiece)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChTicket)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChAgrupCajas)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChDeposito)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChArticulos)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChDireccion)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChProdTerminado)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChRecepcion)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChTerceros)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChPicking)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChPiezas)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChMatanza)
        Me.GrTipoEtiqueta.Controls.Add(Me.ChPrincipal)
        Me.GrTipoEtiqueta.Controls.Add(Me.BDesmarcarTodas)
        Me.GrTipoEtiqueta.Controls.Add(Me.BMarcarTodas)
        Me.GrTipoEtiqueta.Location = New System.Drawing.Point(5, 127)
        Me.GrTipoEtiqueta.Name = "GrTipoEtiqueta"
        Me.GrTipoEtiqueta.Size = New System.Drawing.Size(940, 110)
        Me.GrTipoEtiqueta.TabIndex = 1
        Me.GrTipoEtiqueta.Text = "Tipo de etiqueta"
        '
        'ChCajaE2
        '
        Me.ChCajaE2.Location = New System.Drawing.Point(661, 65)
        Me.ChCajaE2.MenuManager = Me.barManager1
        Me.ChCajaE2.Name = "ChCajaE2"
        Me.ChCajaE2.Properties.Caption = "Caja E2"
        Me.ChCajaE2.Size = New System.Drawing.Size(108, 20)
        Me.ChCajaE2.TabIndex = 16
        '
        'ChPalet
        '
        Me.ChPalet.Location = New System.Drawing.Point(493, 84)
        Me.ChPalet.MenuManager = Me.barManager1
        Me.ChPalet.Name = "ChPalet"
        Me.ChPalet.Properties.Caption = "Agrupación en palets"
        Me.ChPalet.Size = New System.Drawing.Size(126, 20)
        Me.ChPalet.TabIndex = 15
        '
        'ChDespiece
        '
        Me.ChDespiece.Location = New System.Drawing.Point(661, 44)
        Me.ChDespiece.MenuManager = Me.barManager1
        Me.ChDespiece.Name = "ChDespiece"
        Me.ChDespiece.Properties.Caption = "Despiece"
        Me.ChDespiece.Size = New System.Drawing.Size(108, 20)
        Me.ChDespiece.TabIndex = 14
        '
        'ChTicket
        '
        Me.ChTicket.Location = New System.Drawing.Point(661, 24)
        Me.ChTicket.MenuManager = Me.barManager1
        Me.ChTicket.Name = "ChTicket"
        Me.ChTicket.Properties.Caption = "Ticket"
        Me.ChTicket.Size = New System.Drawing.Size(108, 20)
        Me.ChTicket.TabIndex = 13
        '
        'ChAgrupCajas
        '
        Me.ChAgrupCajas.Location = New System.Drawing.Point(493, 64)
        Me.ChAgrupCajas.MenuManager = Me.barManager1
        Me.ChAgrupCajas.Name = "ChAgrupCajas"
        Me.ChAgrupCajas.Properties.Caption = "Agrupación en cajas"
        Me.ChAgrupCajas.Size = New System.Drawing.Size(126, 20)
        Me.ChAgrupCajas.TabIndex = 12
        '
        'ChDeposito
        '
        Me.ChDeposito.Location = New System.Drawing.Point(493, 44)
        Me.ChDeposito.MenuManager = Me.barManager1
        Me.ChDeposito.Name = "ChDeposito"
        Me.ChDeposito.Properties.Caption = "Depósito"
        Me.ChDeposito.Size = New System.Drawing.Size(108, 20)
        Me.ChDeposito.TabIndex = 11
        '
        'ChArticulos
        '
        Me.ChArticulos.Location = New System.Drawing.Point(493, 24)
        Me.ChArticulos.MenuManager = Me.barManager1
        Me.ChArticulos.Name = "ChArticulos"
        Me.ChArticulos.Properties.Caption = "Artículos"
        Me.ChArticulos.Size = New System.Drawing.Size(108, 20)
        Me.ChArticulos.TabIndex = 10
        '
        'ChDireccion
        '
        Me.ChDireccion.Location = New System.Drawing.Point(318, 84)
        Me.ChDireccion.MenuManager = Me.barManager1
        Me.ChDireccion.Name = "ChDireccion"
        Me.ChDireccion.Properties.Caption = "Dirección expedición"
        Me.ChDireccion.Size = New System.Drawing.Size(120, 20)
        Me.ChDireccion.TabIndex = 9
        '
        'ChProdTerminado
        '
        Me.ChProdTerminado.Location = New System.Drawing.Point(318, 64)
        Me.ChProdTerminado.MenuManager = Me.barManager1
        Me.ChProdTerminado.Name = "ChProdTerminado"
        Me.ChProdTerminado.Properties.Caption = "Producto"
        Me.ChProdTerminado.Size = New System.Drawing.Size(108, 20)
        Me.ChProdTerminado.TabIndex = 8
        '
        'ChRecepcion
        '
        Me.ChRecepcion.Location = New System.Drawing.Point(318, 44)
        Me.ChRecepcion.MenuManager = Me.barManager1
        Me.ChRecepcion.Name = "ChRecepcion"
        Me.ChRecepcion.Properties.Caption = "Recepción"
        Me.ChRecepcion.Size = New System.Drawing.Size(108, 20)
        Me.ChRecepcion.TabIndex = 7
        '
        'ChTerceros
        '
        Me.ChTerceros.Location = New System.Drawing.Point(318, 24)
        Me.ChTerceros.MenuManager = Me.barManager1
        Me.ChTerceros.Name = "ChTerceros"
        Me.ChTerceros.Properties.Caption = "Terceros"
        Me.ChTerceros.Size = New System.Drawing.Size(108, 20)
        Me.ChTerceros.TabIndex = 6
        '
        'ChPicking
        '
        Me.ChPicking.Location = New System.Drawing.Point(143, 84)
        Me.ChPicking.MenuManager = Me.barManager1
        Me.ChPicking.Name = "ChPicking"
        Me.ChPicking.Properties.Caption = "Preparación picking"
        Me.ChPicking.Size = New System.Drawing.Size(120, 20)
        Me.ChPicking.TabIndex = 5
        '
        'ChPiezas
        '
        Me.ChPiezas.Location = New System.Drawing.Point(143, 64)
        Me.ChPiezas.MenuManager = Me.barManager1
        Me.ChPiezas.Name = "ChPiezas"
        Me.ChPiezas.Properties.Caption = "Piezas"
        Me.ChPiezas.Size = New System.Drawing.Size(108, 20)
        Me.ChPiezas.TabIndex = 4
        '
        'ChMatanza
        '
        Me.ChMatanza.Location = New System.Drawing.Point(143, 44)
        Me.ChMatanza.MenuManager = Me.barManager1
        Me.ChMatanza.Name = "ChMatanza"
        Me.ChMatanza.Properties.Caption = "Sacrificio"
        Me.ChMatanza.Size = New System.Drawing.Size(108, 20)
        Me.ChMatanza.TabIndex = 3
        '
        'ChPrincipal
        '
        Me.ChPrincipal.Location = New System.Drawing.Point(143, 24)
        Me.ChPrincipal.MenuManager = Me.barManager1
        Me.ChPrincipal.Name = "ChPrincipal"
        Me.ChPrincipal.Properties.Caption = "Pantalla de inicio"
        Me.ChPrincipal.Size = New System.Drawing.Size(108, 20)
        Me.ChPrincipal.TabIndex = 2
        '
        'BDesmarcarTodas
        '
        Me.BDesmarcarTodas.Location = New System.Drawing.Point(15, 62)
        Me.BDesmarcarTodas.Name = "BDesmarcarTodas"
        Me.BDesmarcarTodas.Size = New System.Drawing.Size(98, 23)
        Me.BDesmarcarTodas.TabIndex = 1
        Me.BDesmarcarTodas.Text = "Ninguna"
        '
        'BMarcarTodas
        '
        Me.BMarcarTodas.Location = New System.Drawing.Point(15, 33)
        Me.BMarcarTodas.Name = "BMarcarTodas"
        Me.BMarcarTodas.Size = New System.Drawing.Size(98, 23)
        Me.BMarcarTodas.TabIndex = 0
        Me.BMarcarTodas.Text = "Marcar todas"
        '
        'GrDatosBasicos
        '
        Me.GrDatosBasicos.Controls.Add(Me.SL_TipoEtiquetadora)
        Me.GrDatosBasicos.Controls.Add(Me.BCopiarArchivo)
        Me.GrDatosBasicos.Controls.Add(Me.BAbrirArchivo)
        Me.GrDatosBasicos.Controls.Add(Me.TArchivo)
        Me.GrDatosBasicos.Controls.Add(Me.LArchivo)
        Me.GrDatosBasicos.Controls.Add(Me.TUltimoUso)
        Me.GrDatosBasicos.Controls.Add(Me.LUltimoUso)
        Me.GrDatosBasicos.Controls.Add(Me.TFechaAnulacion)
        Me.GrDatosBasicos.Controls.Add(Me.LFechaAnulacion)
        Me.GrDatosBasicos.Controls.Add(Me.TNombre)
        Me.GrDatosBasicos.Controls.Add(Me.LNombre)
        Me.GrDatosBasicos.Controls.Add(Me.TCodigo)
        Me.GrDatosBasicos.Controls.Add(Me.LCodigo)
        Me.GrDatosBasicos.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrDatosBasicos.Location = New System.Drawing.Point(5, 5)
        Me.GrDatosBasicos.Name = "GrDatosBasicos"
        Me.GrDatosBasicos.Size = New System.Drawing.Size(940, 116)
        Me.GrDatosBasicos.TabIndex = 0
        Me.GrDatosBasicos.Text = "Datos básicos"
        '
        'SL_TipoEtiquetadora
        '
        Me.SL_TipoEtiquetadora.AnchoTitulo = 110
        Me.SL_TipoEtiquetadora.BackColor = System.Drawing.Color.Transparent
        Me.SL_TipoEtiquetadora.campoCodigo = Nothing
        Me.SL_TipoEtiquetadora.campoId = Nothing
        Me.SL_TipoEtiquetadora.campoNombre = Nothing
        Me.SL_TipoEtiquetadora.db = Nothing
        Me.SL_TipoEtiquetadora.dt = Nothing
        Me.SL_TipoEtiquetadora.EditValue = ""
        Me.SL_TipoEtiquetadora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_TipoEtiquetadora.instruccionSql = Nothing
        Me.SL_TipoEtiquetadora.Location = New System.Drawing.Point(143, 85)
        Me.SL_TipoEtiquetadora.Name = "SL_TipoEtiquetadora"
        Me.SL_TipoEtiquetadora.Size = New System.Drawing.Size(550, 20)
        Me.SL_TipoEtiquetadora.TabIndex = 259
        Me.SL_TipoEtiquetadora.Tag = ""
        Me.SL_TipoEtiquetadora.Titulo = "Tipo de etiquetadora"
        Me.SL_TipoEtiquetadora.ValorCodigo = ""
        Me.SL_TipoEtiquetadora.ValorId = 0
        '
        'BCopiarArchivo
        '
        Me.BCopiarArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCopiarArchivo.ImageOptions.Image = CType(resources.GetObject("BCopiarArchivo.ImageOptions.Image"), System.Drawing.Image)
        Me.BCopiarArchivo.Location = New System.Drawing.Point(662, 59)
        Me.BCopiarArchivo.Name = "BCopiarArchivo"
        Me.BCopiarArchivo.Size = New System.Drawing.Size(31, 20)
        Me.BCopiarArchivo.TabIndex = 11
        Me.BCopiarArchivo.ToolTip = "Importar el contenido del archivo a la celda de contenido"
        '
        'BAbrirArchivo
        '
        Me.BAbrirArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAbrirArchivo.ImageOptions.Image = CType(resources.GetObject("BAbrirArchivo.ImageOptions.Image"), System.Drawing.Image)
        Me.BAbrirArchivo.Location = New System.Drawing.Point(625, 59)
        Me.BAbrirArchivo.Name = "BAbrirArchivo"
        Me.BAbrirArchivo.Size = New System.Drawing.Size(31, 20)
        Me.BAbrirArchivo.TabIndex = 10
        Me.BAbrirArchivo.ToolTip = "Abrir el archivo"
        '
        'TArchivo
        '
        Me.TArchivo.Location = New System.Drawing.Point(257, 59)
        Me.TArchivo.MenuManager = Me.barManager1
        Me.TArchivo.Name = "TArchivo"
        Me.TArchivo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TArchivo.Size = New System.Drawing.Size(362, 20)
        Me.TArchivo.TabIndex = 9
        '
        'LArchivo
        '
        Me.LArchivo.Location = New System.Drawing.Point(143, 62)
        Me.LArchivo.Name = "LArchivo"
        Me.LArchivo.Size = New System.Drawing.Size(101, 13)
        Me.LArchivo.TabIndex = 8
        Me.LArchivo.Text = "Archivo de contenido"
        '
        'TUltimoUso
        '
        Me.TUltimoUso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TUltimoUso.Location = New System.Drawing.Point(818, 33)
        Me.TUltimoUso.MenuManager = Me.barManager1
        Me.TUltimoUso.Name = "TUltimoUso"
        Me.TUltimoUso.Properties.ReadOnly = True
        Me.TUltimoUso.Size = New System.Drawing.Size(115, 20)
        Me.TUltimoUso.TabIndex = 7
        '
        'LUltimoUso
        '
        Me.LUltimoUso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUltimoUso.Location = New System.Drawing.Point(720, 36)
        Me.LUltimoUso.Name = "LUltimoUso"
        Me.LUltimoUso.Size = New System.Drawing.Size(49, 13)
        Me.LUltimoUso.TabIndex = 6
        Me.LUltimoUso.Text = "Último uso"
        '
        'TFechaAnulacion
        '
        Me.TFechaAnulacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFechaAnulacion.Location = New System.Drawing.Point(818, 59)
        Me.TFechaAnulacion.MenuManager = Me.barManager1
        Me.TFechaAnulacion.Name = "TFechaAnulacion"
        Me.TFechaAnulacion.Properties.ReadOnly = True
        Me.TFechaAnulacion.Size = New System.Drawing.Size(115, 20)
        Me.TFechaAnulacion.TabIndex = 5
        '
        'LFechaAnulacion
        '
        Me.LFechaAnulacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFechaAnulacion.Location = New System.Drawing.Point(720, 62)
        Me.LFechaAnulacion.Name = "LFechaAnulacion"
        Me.LFechaAnulacion.Size = New System.Drawing.Size(92, 13)
        Me.LFechaAnulacion.TabIndex = 4
        Me.LFechaAnulacion.Text = "Fecha de anulación"
        '
        'TNombre
        '
        Me.TNombre.Location = New System.Drawing.Point(257, 33)
        Me.TNombre.MenuManager = Me.barManager1
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(436, 20)
        Me.TNombre.TabIndex = 3
        '
        'LNombre
        '
        Me.LNombre.Location = New System.Drawing.Point(207, 36)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(37, 13)
        Me.LNombre.TabIndex = 2
        Me.LNombre.Text = "Nombre"
        '
        'TCodigo
        '
        Me.TCodigo.Location = New System.Drawing.Point(75, 33)
        Me.TCodigo.MenuManager = Me.barManager1
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(115, 20)
        Me.TCodigo.TabIndex = 1
        '
        'LCodigo
        '
        Me.LCodigo.Location = New System.Drawing.Point(25, 36)
        Me.LCodigo.Name = "LCodigo"
        Me.LCodigo.Size = New System.Drawing.Size(33, 13)
        Me.LCodigo.TabIndex = 0
        Me.LCodigo.Text = "Código"
        '
        'PanelBody
        '
        Me.PanelBody.Controls.Add(Me.XtraTabC)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBody.Location = New System.Drawing.Point(0, 290)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelBody.Size = New System.Drawing.Size(950, 387)
        Me.PanelBody.TabIndex = 5
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(5, 5)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageContenido
        Me.XtraTabC.Size = New System.Drawing.Size(940, 377)
        Me.XtraTabC.TabIndex = 0
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageContenido, Me.XtraTabPageObservaciones, Me.XtraTabPageVariables})
        '
        'XtraTabPageContenido
        '
        Me.XtraTabPageContenido.Controls.Add(Me.TContenido)
        Me.XtraTabPageContenido.Name = "XtraTabPageContenido"
        Me.XtraTabPageContenido.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageContenido.Size = New System.Drawing.Size(938, 352)
        Me.XtraTabPageContenido.Text = "Contenido"
        '
        'TContenido
        '
        Me.TContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TContenido.Location = New System.Drawing.Point(3, 3)
        Me.TContenido.MenuManager = Me.barManager1
        Me.TContenido.Name = "TContenido"
        Me.TContenido.Size = New System.Drawing.Size(932, 346)
        Me.TContenido.TabIndex = 10
        '
        'XtraTabPageObservaciones
        '
        Me.XtraTabPageObservaciones.Controls.Add(Me.TObservaciones)
        Me.XtraTabPageObservaciones.Name = "XtraTabPageObservaciones"
        Me.XtraTabPageObservaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObservaciones.Size = New System.Drawing.Size(938, 352)
        Me.XtraTabPageObservaciones.Text = "Observaciones"
        '
        'TObservaciones
        '
        Me.TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservaciones.Location = New System.Drawing.Point(3, 3)
        Me.TObservaciones.MenuManager = Me.barManager1
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(932, 346)
        Me.TObservaciones.TabIndex = 11
        '
        'XtraTabPageVariables
        '
        Me.XtraTabPageVariables.Controls.Add(Me.TabControl2)
        Me.XtraTabPageVariables.Name = "XtraTabPageVariables"
        Me.XtraTabPageVariables.Size = New System.Drawing.Size(938, 352)
        Me.XtraTabPageVariables.Text = "Ayuda: Variables de impresión"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabGenerales)
        Me.TabControl2.Controls.Add(Me.TabElemento)
        Me.TabControl2.Controls.Add(Me.TabArticulo)
        Me.TabControl2.Controls.Add(Me.TabEan)
        Me.TabControl2.Controls.Add(Me.TabPesos)
        Me.TabControl2.Controls.Add(Me.TabCompras)
        Me.TabControl2.Controls.Add(Me.TabTrazabilidad)
        Me.TabControl2.Controls.Add(Me.TabVentas)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(938, 352)
        Me.TabControl2.TabIndex = 2
        '
        'TabGenerales
        '
        Me.TabGenerales.Controls.Add(Me.Label2)
        Me.TabGenerales.Controls.Add(Me.Label1)
        Me.TabGenerales.Controls.Add(Me.Label101)
        Me.TabGenerales.Controls.Add(Me.Label100)
        Me.TabGenerales.Controls.Add(Me.Label99)
        Me.TabGenerales.Controls.Add(Me.Label93)
        Me.TabGenerales.Controls.Add(Me.Label89)
        Me.TabGenerales.Controls.Add(Me.Label88)
        Me.TabGenerales.Controls.Add(Me.Label86)
        Me.TabGenerales.Controls.Add(Me.Label85)
        Me.TabGenerales.Controls.Add(Me.Label84)
        Me.TabGenerales.Controls.Add(Me.Label32)
        Me.TabGenerales.Controls.Add(Me.Label83)
        Me.TabGenerales.Controls.Add(Me.Label31)
        Me.TabGenerales.Controls.Add(Me.Label25)
        Me.TabGenerales.Controls.Add(Me.Label13)
        Me.TabGenerales.Controls.Add(Me.Label14)
        Me.TabGenerales.Controls.Add(Me.Label55)
        Me.TabGenerales.Controls.Add(Me.Label54)
        Me.TabGenerales.Controls.Add(Me.Label53)
        Me.TabGenerales.Controls.Add(Me.Label52)
        Me.TabGenerales.Controls.Add(Me.Label51)
        Me.TabGenerales.Controls.Add(Me.Label49)
        Me.TabGenerales.Location = New System.Drawing.Point(4, 22)
        Me.TabGenerales.Name = "TabGenerales"
        Me.TabGenerales.Size = New System.Drawing.Size(930, 326)
        Me.TabGenerales.TabIndex = 5
        Me.TabGenerales.Text = "Generales"
        Me.TabGenerales.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(268, 314)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "{N_ETI}   nº de etiquetas gemelas enviadas por el programa"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 314)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(212, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "{PREG_N_ETI}   Preguntar nº de etiquetas"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(6, 274)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(600, 13)
        Me.Label101.TabIndex = 25
        Me.Label101.Text = "~INI~Pregunta:Tipo:Formato~     El tipo es F, T, N para Fecha, Texto o Númer" &
    "o.     Lo pregunta sólo en la primera etiqueta"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(107, 185)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(398, 13)
        Me.Label100.TabIndex = 24
        Me.Label100.Text = "~VAR~Pregunta:Tipo:Formato~     El tipo es F, T, N para Fecha, Texto o Número"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(323, 212)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(247, 13)
        Me.Label99.TabIndex = 23
        Me.Label99.Text = "{FinEtiqueta}   Divide la etiqueta en sub-etiquetas"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(323, 47)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(180, 13)
        Me.Label93.TabIndex = 22
        Me.Label93.Text = "{SI:Condición;Si verdadero;Si falso}"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(6, 105)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(363, 13)
        Me.Label89.TabIndex = 21
        Me.Label89.Text = "{REEMPLAZA:ValorIni:ValorFin}  Reemplaza caracteres en toda la etiqueta"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(6, 231)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(366, 13)
        Me.Label88.TabIndex = 20
        Me.Label88.Text = "@INI   @FIN   Códigos de etiquetas con datos de inicio y de fin de etiqueta"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(503, 24)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(130, 13)
        Me.Label86.TabIndex = 19
        Me.Label86.Text = "{CONT}   (etiq.genéricas)"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(6, 212)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(255, 13)
        Me.Label85.TabIndex = 18
        Me.Label85.Text = "{EDITAR} Muestra la etiqueta generada en pantalla"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(323, 84)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(186, 13)
        Me.Label84.TabIndex = 17
        Me.Label84.Text = "{NombreUsuario}  Nombre de usuario"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(147, 172)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(380, 13)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "{NETO3} (3 enteros sin decimales)   {NETO3+2D}   (Sin punto decimal EEEDD)"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(3, 84)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(145, 13)
        Me.Label83.TabIndex = 16
        Me.Label83.Text = "{Usuario}  Código de usuario"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 157)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(585, 13)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "** CAMPOS DE NUMEROS:   {NETOxD}  x=nºdecimales    {NETO_KG},  {NETO:NETO_KG} (p" &
    "uede usar UD en vez de KG)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 142)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(665, 13)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "* CAMPOS DE FECHAS:   {FECHAdd}, mm, mmm, mmmm, yy, yyyy,   {FECHA+0_JUL},  {FECH" &
    "A+x_Formato}  {FECHA+-2_dd/MM/yyyy)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(323, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(186, 13)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "{Sql:Instrucción Sql}  Instruccion SQL"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(238, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "{Sql:Instrucción Sql:""Formato""}  Instruccion SQL"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(3, 54)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(105, 13)
        Me.Label55.TabIndex = 7
        Me.Label55.Text = "@<CÓDIGO ASCII>"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 291)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(556, 13)
        Me.Label54.TabIndex = 6
        Me.Label54.Text = "~VAR~Pregunta:Tipo:Formato~     El tipo es F, T, N para Fecha, Texto o Número.  " &
    "  Lo pregunta en cada etiqueta"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(323, 24)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(168, 13)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "{CONT1XX}   (si mueve contador)"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(3, 24)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(303, 13)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "{CONT0XX}   Contador ET de la serie XX (no mueve contador)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(323, 9)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(179, 13)
        Me.Label51.TabIndex = 3
        Me.Label51.Text = "{PAUSAXX}   Pausa de XX segundos"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(3, 9)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(193, 13)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "{Pausa:xx}   Pausa de xx milisegundos"
        '
        'TabElemento
        '
        Me.TabElemento.Controls.Add(Me.GroupControl1)
        Me.TabElemento.Controls.Add(Me.GrId)
        Me.TabElemento.Controls.Add(Me.Label90)
        Me.TabElemento.Controls.Add(Me.Label82)
        Me.TabElemento.Controls.Add(Me.Label81)
        Me.TabElemento.Controls.Add(Me.Label80)
        Me.TabElemento.Controls.Add(Me.Label79)
        Me.TabElemento.Controls.Add(Me.Label78)
        Me.TabElemento.Controls.Add(Me.Label68)
        Me.TabElemento.Controls.Add(Me.Label65)
        Me.TabElemento.Controls.Add(Me.Label64)
        Me.TabElemento.Controls.Add(Me.Label34)
        Me.TabElemento.Controls.Add(Me.Label22)
        Me.TabElemento.Controls.Add(Me.Label23)
        Me.TabElemento.Controls.Add(Me.Label24)
        Me.TabElemento.Controls.Add(Me.Label21)
        Me.TabElemento.Controls.Add(Me.Label20)
        Me.TabElemento.Controls.Add(Me.Label19)
        Me.TabElemento.Controls.Add(Me.Label18)
        Me.TabElemento.Controls.Add(Me.Label17)
        Me.TabElemento.Location = New System.Drawing.Point(4, 22)
        Me.TabElemento.Name = "TabElemento"
        Me.TabElemento.Size = New System.Drawing.Size(930, 326)
        Me.TabElemento.TabIndex = 2
        Me.TabElemento.Text = "Elemento"
        Me.TabElemento.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Label107)
        Me.GroupControl1.Controls.Add(Me.Label106)
        Me.GroupControl1.Controls.Add(Me.Label105)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Location = New System.Drawing.Point(372, 104)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(341, 230)
        Me.GroupControl1.TabIndex = 22
        Me.GroupControl1.Text = "Palet / Caja"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(14, 108)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(273, 13)
        Me.Label107.TabIndex = 24
        Me.Label107.Text = "{Palet:Sum:Campo}      Suma de los elementos del palet"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(14, 92)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(306, 13)
        Me.Label106.TabIndex = 23
        Me.Label106.Text = "{Palet:Min:Campo}      Valor máximo de los elementos del palet"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(14, 76)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(310, 13)
        Me.Label105.TabIndex = 22
        Me.Label105.Text = "{Palet:Max:Campo}      Valor máximo de los elementos del palet"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Label94)
        Me.GroupControl2.Controls.Add(Me.Label104)
        Me.GroupControl2.Location = New System.Drawing.Point(17, 148)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(299, 70)
        Me.GroupControl2.TabIndex = 21
        Me.GroupControl2.Text = "Detalle de elementos:     Id01, Id02, Id03,....."
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(15, 29)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(222, 13)
        Me.Label94.TabIndex = 21
        Me.Label94.Text = "{Id01:Campo} Cualquier campo del elemento"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(15, 46)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(120, 13)
        Me.Label104.TabIndex = 22
        Me.Label104.Text = "{Id01:Campo:Formato}"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(245, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "{Palet:NumRegistros}      Nº de registros del palet"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "{Caja:NumRegistros}      Nº de registros de la caja"
        '
        'GrId
        '
        Me.GrId.Controls.Add(Me.Label91)
        Me.GrId.Controls.Add(Me.Label92)
        Me.GrId.Location = New System.Drawing.Point(372, 40)
        Me.GrId.Name = "GrId"
        Me.GrId.Size = New System.Drawing.Size(341, 60)
        Me.GrId.TabIndex = 21
        Me.GrId.Text = "Id"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(14, 25)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(210, 13)
        Me.Label91.TabIndex = 19
        Me.Label91.Text = "{Id:Campo} Cualquier campo del elemento"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(14, 42)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(108, 13)
        Me.Label92.TabIndex = 20
        Me.Label92.Text = "{Id:Campo:Formato}"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(184, 15)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(197, 13)
        Me.Label90.TabIndex = 18
        Me.Label90.Text = "{IdCorto}  Id de 4 dígitos alfanuméricos"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(15, 353)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(318, 13)
        Me.Label82.TabIndex = 17
        Me.Label82.Text = "{IdCorto} o {CodCorto} o {CODALMACEN} Id corto del elemento"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(15, 321)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(90, 13)
        Me.Label81.TabIndex = 16
        Me.Label81.Text = "{TerceroInterno}"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(15, 295)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(223, 13)
        Me.Label80.TabIndex = 15
        Me.Label80.Text = "{CentroCosteOrigen}  {CentroCosteDestino}"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(15, 120)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(104, 13)
        Me.Label79.TabIndex = 14
        Me.Label79.Text = "{Marca} o {MARCA}"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(15, 104)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(256, 13)
        Me.Label78.TabIndex = 13
        Me.Label78.Text = "{Lote2Origen} o {LOTE2} Lote2 origen del elemento"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(15, 261)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(160, 13)
        Me.Label68.TabIndex = 12
        Me.Label68.Text = "{FDESPIECE}  {FFILETEADO}  *"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(15, 238)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(208, 13)
        Me.Label65.TabIndex = 11
        Me.Label65.Text = "{FFRESCO}  {FCONG}  {FCADUCIDAD}  *"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(15, 215)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(145, 13)
        Me.Label64.TabIndex = 10
        Me.Label64.Text = "{FPREF}  {FPREFERENTE}  *"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 87)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(238, 13)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "{LoteOrigen} o {LOTE} Lote origen del elemento"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(15, 185)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(245, 13)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "{FechaDestino}  Fecha del destino del elemento *"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 167)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(241, 13)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "{DestinoDetalle} Detalle del destino del elemento"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(15, 149)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(156, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "{Destino} Destino del elemento"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(15, 69)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(291, 13)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "{FechaOrigen} o {FECHA}  Fecha del origen del elemento *"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(15, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(232, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "{OrigenDetalle} Detalle del origen del elemento"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(148, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "{Origen} Origen del elemento"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(381, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(284, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "{IdContainer}  Id del elemento en almacén mecanizado KJ"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "{ID} o {Id}  Id del elemento"
        '
        'TabArticulo
        '
        Me.TabArticulo.Controls.Add(Me.Label103)
        Me.TabArticulo.Controls.Add(Me.Label102)
        Me.TabArticulo.Controls.Add(Me.Label97)
        Me.TabArticulo.Controls.Add(Me.Label98)
        Me.TabArticulo.Controls.Add(Me.Label96)
        Me.TabArticulo.Controls.Add(Me.Label95)
        Me.TabArticulo.Controls.Add(Me.Label11)
        Me.TabArticulo.Controls.Add(Me.Label12)
        Me.TabArticulo.Controls.Add(Me.Label10)
        Me.TabArticulo.Controls.Add(Me.Label9)
        Me.TabArticulo.Controls.Add(Me.Label8)
        Me.TabArticulo.Controls.Add(Me.Label7)
        Me.TabArticulo.Controls.Add(Me.Label6)
        Me.TabArticulo.Controls.Add(Me.Label5)
        Me.TabArticulo.Controls.Add(Me.Label15)
        Me.TabArticulo.Controls.Add(Me.Label16)
        Me.TabArticulo.Controls.Add(Me.Label26)
        Me.TabArticulo.Controls.Add(Me.Label27)
        Me.TabArticulo.Location = New System.Drawing.Point(4, 22)
        Me.TabArticulo.Name = "TabArticulo"
        Me.TabArticulo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabArticulo.Size = New System.Drawing.Size(930, 326)
        Me.TabArticulo.TabIndex = 0
        Me.TabArticulo.Text = "Artículo"
        Me.TabArticulo.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(380, 187)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(102, 13)
        Me.Label103.TabIndex = 17
        Me.Label103.Text = "{ArtCentro:Campo}"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(380, 169)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(106, 13)
        Me.Label102.TabIndex = 16
        Me.Label102.Text = "{ArtTercero:Campo}"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(541, 104)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(158, 13)
        Me.Label97.TabIndex = 15
        Me.Label97.Text = "{ArticuloPalet:Campo:Formato}"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(541, 86)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(114, 13)
        Me.Label98.TabIndex = 14
        Me.Label98.Text = "{ArticuloPalet:Campo}"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(380, 104)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(156, 13)
        Me.Label96.TabIndex = 13
        Me.Label96.Text = "{ArticuloCaja:Campo:Formato}"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(380, 86)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(112, 13)
        Me.Label95.TabIndex = 12
        Me.Label95.Text = "{ArticuloCaja:Campo}"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 259)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(315, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "{Familia:Campo:Formato}  Cualquier campo de la ficha de familia"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 241)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(271, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "{Familia:Campo}  Cualquier campo de la ficha de familia"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 223)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(187, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "{FAM_ABREV}  Abreviatura de familia"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 205)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(222, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "{FAMIL_2} -- {FAMIL_9}  Idioma de la familia"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(274, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "{ART_TEXTO_1} -- {ART_TEXTO_20}  Texto de artículo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(232, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "{ARTICU_2} -- {ARTICU_9}  Idioma de artículo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(324, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "{Articulo:Campo:Formato}  Cualquier campo de la ficha de artículo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(280, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "{Articulo:Campo}  Cualquier campo de la ficha de artículo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 187)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(240, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "{NombreFamilia} o {FAMILIA}  Nombre de familia"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 169)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(159, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "{CodFamilia}:  Código de familia"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(18, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(259, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "{NombreArticulo} o {ARTICULO}  Nombre de artículo"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(18, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(239, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "{CodArticulo} o {CODARTIC}  Código de artículo"
        '
        'TabEan
        '
        Me.TabEan.Controls.Add(Me.Label87)
        Me.TabEan.Controls.Add(Me.Label58)
        Me.TabEan.Controls.Add(Me.Label57)
        Me.TabEan.Controls.Add(Me.Label56)
        Me.TabEan.Location = New System.Drawing.Point(4, 22)
        Me.TabEan.Name = "TabEan"
        Me.TabEan.Size = New System.Drawing.Size(930, 326)
        Me.TabEan.TabIndex = 6
        Me.TabEan.Text = "Ean"
        Me.TabEan.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(13, 66)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(181, 13)
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "{EAN12} Sólo los 12 primeros dígitos"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(13, 91)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(368, 13)
        Me.Label58.TabIndex = 3
        Me.Label58.Text = "{EAN_PRE_IMPORTE}  {EAN_PRE_PESO}   Prefijos según ficha del artículo."
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(13, 43)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(350, 13)
        Me.Label57.TabIndex = 2
        Me.Label57.Text = "{EAN13}  Lo mismo, añadiendo el DC en caso de que sea de longitud 12"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(13, 18)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(204, 13)
        Me.Label56.TabIndex = 1
        Me.Label56.Text = "{EAN}  Código EAN de la ficha de artículo"
        '
        'TabPesos
        '
        Me.TabPesos.Controls.Add(Me.Label44)
        Me.TabPesos.Controls.Add(Me.Label45)
        Me.TabPesos.Controls.Add(Me.Label42)
        Me.TabPesos.Controls.Add(Me.Label43)
        Me.TabPesos.Controls.Add(Me.Label41)
        Me.TabPesos.Controls.Add(Me.Label40)
        Me.TabPesos.Controls.Add(Me.Label39)
        Me.TabPesos.Controls.Add(Me.Label38)
        Me.TabPesos.Controls.Add(Me.Label37)
        Me.TabPesos.Controls.Add(Me.Label36)
        Me.TabPesos.Controls.Add(Me.Label35)
        Me.TabPesos.Location = New System.Drawing.Point(4, 22)
        Me.TabPesos.Name = "TabPesos"
        Me.TabPesos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPesos.Size = New System.Drawing.Size(930, 326)
        Me.TabPesos.TabIndex = 1
        Me.TabPesos.Text = "Cantidades"
        Me.TabPesos.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(17, 91)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(97, 13)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "{NetoDestino}   **"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(136, 91)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 13)
        Me.Label45.TabIndex = 11
        Me.Label45.Text = "{TaraDestino}   **"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(16, 73)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(93, 13)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "{NetoOrigen}   **"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(136, 73)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(92, 13)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "{TaraOrigen}   **"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(16, 127)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(351, 13)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "{UD}   **  Igual a {NETO} si es por peso o igual a {PIEZAS} si es por UD"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(227, 55)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(73, 13)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "{PIEZAS}   **"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 55)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(65, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "{NETO}   **"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(151, 55)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(72, 13)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "{BRUTO}   **"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(84, 55)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 13)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "{TARA}   **"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(16, 37)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "{CANTIDAD}   **"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 19)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(286, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "{UDM} Ud de medida del elemento (normalmente UD o KG)"
        '
        'TabCompras
        '
        Me.TabCompras.Controls.Add(Me.Label33)
        Me.TabCompras.Controls.Add(Me.Label30)
        Me.TabCompras.Controls.Add(Me.Label29)
        Me.TabCompras.Controls.Add(Me.Label28)
        Me.TabCompras.Controls.Add(Me.Label46)
        Me.TabCompras.Controls.Add(Me.Label47)
        Me.TabCompras.Location = New System.Drawing.Point(4, 22)
        Me.TabCompras.Name = "TabCompras"
        Me.TabCompras.Size = New System.Drawing.Size(930, 326)
        Me.TabCompras.TabIndex = 4
        Me.TabCompras.Text = "Compras"
        Me.TabCompras.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(299, 76)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(153, 13)
        Me.Label33.TabIndex = 10
        Me.Label33.Text = "{Contador}  {TotalContador}  "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(18, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 13)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "{PrecioCompra}"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(18, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(265, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "{PartidaT}  Partida o lote de agrupación en embutidos"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(18, 58)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(105, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "{CodPedidoCompra}"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(18, 40)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(281, 13)
        Me.Label46.TabIndex = 3
        Me.Label46.Text = "{CodProveedor} o {PROVEEDOR}   Código del proveedor"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(18, 22)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(172, 13)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "{FechaRec} Fecha de recepción  *"
        '
        'TabTrazabilidad
        '
        Me.TabTrazabilidad.Controls.Add(Me.Label67)
        Me.TabTrazabilidad.Controls.Add(Me.Label66)
        Me.TabTrazabilidad.Controls.Add(Me.Label63)
        Me.TabTrazabilidad.Controls.Add(Me.Label62)
        Me.TabTrazabilidad.Controls.Add(Me.Label61)
        Me.TabTrazabilidad.Controls.Add(Me.Label60)
        Me.TabTrazabilidad.Controls.Add(Me.Label59)
        Me.TabTrazabilidad.Location = New System.Drawing.Point(4, 22)
        Me.TabTrazabilidad.Name = "TabTrazabilidad"
        Me.TabTrazabilidad.Size = New System.Drawing.Size(930, 326)
        Me.TabTrazabilidad.TabIndex = 3
        Me.TabTrazabilidad.Text = "Trazabilidad"
        Me.TabTrazabilidad.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(18, 169)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(114, 13)
        Me.Label67.TabIndex = 12
        Me.Label67.Text = "{FMAT}  {FMATANZA}"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(18, 144)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(114, 13)
        Me.Label66.TabIndex = 11
        Me.Label66.Text = "{FMAT}  {FMATANZA}"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(18, 116)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(244, 13)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "{NRS_MAT} {NRS_Mat}  {NRS_DES}  {NRS_Sala}"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(18, 94)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(395, 13)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "{PAIS_DES}   {COD_PAIS_DES}  {PAIS_DES_ISO_ALFA}  {PAIS_DES_ISO_NUM}"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(18, 71)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(403, 13)
        Me.Label61.TabIndex = 4
        Me.Label61.Text = "{PAIS_MAT}   {COD_PAIS_MAT}  {PAIS_MAT_ISO_ALFA}  {PAIS_MAT_ISO_NUM}"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(18, 48)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(522, 13)
        Me.Label60.TabIndex = 3
        Me.Label60.Text = "{PAIS_CRI}   {COD_PAIS_CRI}  {CRIADO_EN_PAIS_CRI}   {PAIS_CRI_ISO_ALFA}  {PAIS_C" &
    "RI_ISO_NUM}"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(18, 25)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(527, 13)
        Me.Label59.TabIndex = 2
        Me.Label59.Text = "{PAIS_ORI}   {COD_PAIS_ORI}  {NACIDO_EN_PAIS_ORI}   {PAIS_ORI_ISO_ALFA}  {PAIS_OR" &
    "I_ISO_NUM}"
        '
        'TabVentas
        '
        Me.TabVentas.Controls.Add(Me.Label77)
        Me.TabVentas.Controls.Add(Me.Label75)
        Me.TabVentas.Controls.Add(Me.Label76)
        Me.TabVentas.Controls.Add(Me.Label74)
        Me.TabVentas.Controls.Add(Me.Label73)
        Me.TabVentas.Controls.Add(Me.Label72)
        Me.TabVentas.Controls.Add(Me.Label71)
        Me.TabVentas.Controls.Add(Me.Label70)
        Me.TabVentas.Controls.Add(Me.Label69)
        Me.TabVentas.Controls.Add(Me.Label48)
        Me.TabVentas.Controls.Add(Me.Label50)
        Me.TabVentas.Location = New System.Drawing.Point(4, 22)
        Me.TabVentas.Name = "TabVentas"
        Me.TabVentas.Size = New System.Drawing.Size(930, 326)
        Me.TabVentas.TabIndex = 7
        Me.TabVentas.Text = "Ventas"
        Me.TabVentas.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(53, 308)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(68, 13)
        Me.Label77.TabIndex = 15
        Me.Label77.Text = "{CodPedido}"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(53, 215)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(274, 13)
        Me.Label75.TabIndex = 14
        Me.Label75.Text = "{NombreCentro} ,  {NombreCentroCliente},  {CENTRO}"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(53, 193)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(260, 13)
        Me.Label76.TabIndex = 13
        Me.Label76.Text = "{CodCentro} ,  {CodCentroCliente},  {CODCENTRO}"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(53, 272)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(191, 13)
        Me.Label74.TabIndex = 12
        Me.Label74.Text = "{Direccion} ,  {Poblacion},  {Provincia}"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(53, 250)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(277, 13)
        Me.Label73.TabIndex = 11
        Me.Label73.Text = "{COD_DIA} ,  {RUTA},  {DIRECC},   {POBL},  {PROVIN}"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(53, 168)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(403, 13)
        Me.Label72.TabIndex = 10
        Me.Label72.Text = "{NombreCliente}  {NombreTercero}   {TERCERO}   {CLIENTE}    Nombre del cliente"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(53, 146)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(335, 13)
        Me.Label71.TabIndex = 9
        Me.Label71.Text = "{CodCliente}   {CODTERCERO}   {CODCLIENTE}    Código del cliente"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(53, 104)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(275, 13)
        Me.Label70.TabIndex = 8
        Me.Label70.Text = "{Centro:Campo}  Cualquier campo de la ficha del centro"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(53, 79)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(275, 13)
        Me.Label69.TabIndex = 7
        Me.Label69.Text = "{Cliente:Campo}  Cualquier campo de la ficha del cliente"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(15, 24)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(165, 13)
        Me.Label48.TabIndex = 6
        Me.Label48.Text = "ETIQUETA DIRECCION CLIENTE:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(53, 56)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(285, 13)
        Me.Label50.TabIndex = 5
        Me.Label50.Text = "{AlbV:Campo}  Cualquier campo de la cabecera del pedido"
        '
        'frmEtiqueta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 697)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "frmEtiqueta"
        Me.Text = "Etiqueta"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.GrTipoEtiqueta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTipoEtiqueta.ResumeLayout(False)
        CType(Me.ChCajaE2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChDespiece.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChTicket.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChAgrupCajas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChDeposito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChArticulos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChDireccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChProdTerminado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChRecepcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChTerceros.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPicking.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPiezas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMatanza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPrincipal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrDatosBasicos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDatosBasicos.ResumeLayout(False)
        Me.GrDatosBasicos.PerformLayout()
        CType(Me.TArchivo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUltimoUso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaAnulacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodigo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelBody, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBody.ResumeLayout(False)
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageContenido.ResumeLayout(False)
        CType(Me.TContenido.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObservaciones.ResumeLayout(False)
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageVariables.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabGenerales.ResumeLayout(False)
        Me.TabGenerales.PerformLayout()
        Me.TabElemento.ResumeLayout(False)
        Me.TabElemento.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GrId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrId.ResumeLayout(False)
        Me.GrId.PerformLayout()
        Me.TabArticulo.ResumeLayout(False)
        Me.TabArticulo.PerformLayout()
        Me.TabEan.ResumeLayout(False)
        Me.TabEan.PerformLayout()
        Me.TabPesos.ResumeLayout(False)
        Me.TabPesos.PerformLayout()
        Me.TabCompras.ResumeLayout(False)
        Me.TabCompras.PerformLayout()
        Me.TabTrazabilidad.ResumeLayout(False)
        Me.TabTrazabilidad.PerformLayout()
        Me.TabVentas.ResumeLayout(False)
        Me.TabVentas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
