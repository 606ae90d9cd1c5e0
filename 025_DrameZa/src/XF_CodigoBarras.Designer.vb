<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_CodigoBarras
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_CodigoBarras))
        Dim Code128Generator1 As DevExpress.XtraPrinting.BarCode.Code128Generator = New DevExpress.XtraPrinting.BarCode.Code128Generator()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Variables = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Aceptar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.BarCodeControl1 = New DevExpress.XtraEditors.BarCodeControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.TValorEjemplo = New DevExpress.XtraEditors.TextEdit()
        Me.LValorEjemplo = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageDatos = New DevExpress.XtraTab.XtraTabPage()
        Me.CrColores = New DevExpress.XtraEditors.GroupControl()
        Me.BColorFondo = New DevExpress.XtraEditors.SimpleButton()
        Me.LColorFondo = New DevExpress.XtraEditors.LabelControl()
        Me.BColorBarras = New DevExpress.XtraEditors.SimpleButton()
        Me.LColorBarras = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.ChPrimeraLineaDeLaPagina = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSoloUltimaLinea = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSoloPrimeraLinea = New DevExpress.XtraEditors.CheckEdit()
        Me.ChImprDespSubseccion = New DevExpress.XtraEditors.CheckEdit()
        Me.TCopia = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TOrden = New DevExpress.XtraEditors.TextEdit()
        Me.LOrden = New DevExpress.XtraEditors.LabelControl()
        Me.TCondicionImpresion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GrDatos = New DevExpress.XtraEditors.GroupControl()
        Me.TRatio = New DevExpress.XtraEditors.TextEdit()
        Me.LRatio = New DevExpress.XtraEditors.LabelControl()
        Me.ChVerTexto = New DevExpress.XtraEditors.CheckEdit()
        Me.TModulo = New DevExpress.XtraEditors.TextEdit()
        Me.LModulo = New DevExpress.XtraEditors.LabelControl()
        Me.ChCheckSum = New DevExpress.XtraEditors.CheckEdit()
        Me.ChOmitirCero = New DevExpress.XtraEditors.CheckEdit()
        Me.CoVariable = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.CoFormato = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LFormato = New DevExpress.XtraEditors.LabelControl()
        Me.TValor = New DevExpress.XtraEditors.TextEdit()
        Me.LValor = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPagePosicion = New DevExpress.XtraTab.XtraTabPage()
        Me.GrAlineacion = New DevExpress.XtraEditors.GroupControl()
        Me.ChAlineacionDerecha = New DevExpress.XtraEditors.CheckButton()
        Me.ChAlineacionCentro = New DevExpress.XtraEditors.CheckButton()
        Me.ChAlineacionIzquierda = New DevExpress.XtraEditors.CheckButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TIncrementoY = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TY2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TX2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TY1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TX1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ChGiro270 = New DevExpress.XtraEditors.CheckButton()
        Me.ChGiro180 = New DevExpress.XtraEditors.CheckButton()
        Me.ChGiro90 = New DevExpress.XtraEditors.CheckButton()
        Me.ChGiroCero = New DevExpress.XtraEditors.CheckButton()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TValorEjemplo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageDatos.SuspendLayout()
        CType(Me.CrColores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CrColores.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ChPrimeraLineaDeLaPagina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSoloUltimaLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSoloPrimeraLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChImprDespSubseccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCopia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOrden.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCondicionImpresion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDatos.SuspendLayout()
        CType(Me.TRatio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerTexto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TModulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChCheckSum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChOmitirCero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoFormato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TValor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPagePosicion.SuspendLayout()
        CType(Me.GrAlineacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrAlineacion.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TIncrementoY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TY2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TY1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Aceptar, Me.BBI_Cancelar, Me.BBI_Variables})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 3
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
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Variables), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Aceptar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BBI_Variables
        '
        Me.BBI_Variables.Caption = "Variables"
        Me.BBI_Variables.Id = 2
        Me.BBI_Variables.ImageOptions.Image = CType(resources.GetObject("BBI_Variables.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Variables.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Variables.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Variables.Name = "BBI_Variables"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(793, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 440)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(793, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 387)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(793, 53)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 387)
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 53)
        Me.SplitContainerControl1.MinimumSize = New System.Drawing.Size(790, 390)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BarCodeControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraTabC)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(793, 390)
        Me.SplitContainerControl1.SplitterPosition = 266
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'BarCodeControl1
        '
        Me.BarCodeControl1.BackColor = System.Drawing.Color.White
        Me.BarCodeControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarCodeControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarCodeControl1.Name = "BarCodeControl1"
        Me.BarCodeControl1.Padding = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.BarCodeControl1.Size = New System.Drawing.Size(192, 249)
        Me.BarCodeControl1.Symbology = Code128Generator1
        Me.BarCodeControl1.TabIndex = 14
        Me.BarCodeControl1.Text = "1234"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.TValorEjemplo)
        Me.PanelControl1.Controls.Add(Me.LValorEjemplo)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 339)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(266, 51)
        Me.PanelControl1.TabIndex = 15
        '
        'TValorEjemplo
        '
        Me.TValorEjemplo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TValorEjemplo.Location = New System.Drawing.Point(84, 17)
        Me.TValorEjemplo.MenuManager = Me.BarManager1
        Me.TValorEjemplo.Name = "TValorEjemplo"
        Me.TValorEjemplo.Size = New System.Drawing.Size(169, 20)
        Me.TValorEjemplo.TabIndex = 6
        '
        'LValorEjemplo
        '
        Me.LValorEjemplo.Location = New System.Drawing.Point(12, 20)
        Me.LValorEjemplo.Name = "LValorEjemplo"
        Me.LValorEjemplo.Size = New System.Drawing.Size(64, 13)
        Me.LValorEjemplo.TabIndex = 5
        Me.LValorEjemplo.Text = "Valor ejemplo"
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageDatos
        Me.XtraTabC.Size = New System.Drawing.Size(522, 390)
        Me.XtraTabC.TabIndex = 4
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageDatos, Me.XtraTabPagePosicion})
        '
        'XtraTabPageDatos
        '
        Me.XtraTabPageDatos.Controls.Add(Me.CrColores)
        Me.XtraTabPageDatos.Controls.Add(Me.GroupControl2)
        Me.XtraTabPageDatos.Controls.Add(Me.GrDatos)
        Me.XtraTabPageDatos.Name = "XtraTabPageDatos"
        Me.XtraTabPageDatos.Size = New System.Drawing.Size(516, 362)
        Me.XtraTabPageDatos.Text = "Datos y formato del código de barras"
        '
        'CrColores
        '
        Me.CrColores.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrColores.Controls.Add(Me.BColorFondo)
        Me.CrColores.Controls.Add(Me.LColorFondo)
        Me.CrColores.Controls.Add(Me.BColorBarras)
        Me.CrColores.Controls.Add(Me.LColorBarras)
        Me.CrColores.Location = New System.Drawing.Point(3, 287)
        Me.CrColores.Name = "CrColores"
        Me.CrColores.Size = New System.Drawing.Size(194, 66)
        Me.CrColores.TabIndex = 3
        Me.CrColores.Text = "Colores"
        '
        'BColorFondo
        '
        Me.BColorFondo.Appearance.BackColor = System.Drawing.Color.Black
        Me.BColorFondo.Appearance.Options.UseBackColor = True
        Me.BColorFondo.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.BColorFondo.Location = New System.Drawing.Point(136, 23)
        Me.BColorFondo.Name = "BColorFondo"
        Me.BColorFondo.Size = New System.Drawing.Size(53, 38)
        Me.BColorFondo.TabIndex = 11
        '
        'LColorFondo
        '
        Me.LColorFondo.Location = New System.Drawing.Point(101, 35)
        Me.LColorFondo.Name = "LColorFondo"
        Me.LColorFondo.Size = New System.Drawing.Size(30, 13)
        Me.LColorFondo.TabIndex = 10
        Me.LColorFondo.Text = "Fondo"
        '
        'BColorBarras
        '
        Me.BColorBarras.Appearance.BackColor = System.Drawing.Color.Black
        Me.BColorBarras.Appearance.Options.UseBackColor = True
        Me.BColorBarras.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.BColorBarras.Location = New System.Drawing.Point(42, 23)
        Me.BColorBarras.Name = "BColorBarras"
        Me.BColorBarras.Size = New System.Drawing.Size(53, 38)
        Me.BColorBarras.TabIndex = 9
        '
        'LColorBarras
        '
        Me.LColorBarras.Location = New System.Drawing.Point(5, 35)
        Me.LColorBarras.Name = "LColorBarras"
        Me.LColorBarras.Size = New System.Drawing.Size(31, 13)
        Me.LColorBarras.TabIndex = 8
        Me.LColorBarras.Text = "Barras"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.ChPrimeraLineaDeLaPagina)
        Me.GroupControl2.Controls.Add(Me.ChSoloUltimaLinea)
        Me.GroupControl2.Controls.Add(Me.ChSoloPrimeraLinea)
        Me.GroupControl2.Controls.Add(Me.ChImprDespSubseccion)
        Me.GroupControl2.Controls.Add(Me.TCopia)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.TOrden)
        Me.GroupControl2.Controls.Add(Me.LOrden)
        Me.GroupControl2.Controls.Add(Me.TCondicionImpresion)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Location = New System.Drawing.Point(3, 126)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(510, 155)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Condiciones de impresión"
        '
        'ChPrimeraLineaDeLaPagina
        '
        Me.ChPrimeraLineaDeLaPagina.Location = New System.Drawing.Point(266, 104)
        Me.ChPrimeraLineaDeLaPagina.MenuManager = Me.BarManager1
        Me.ChPrimeraLineaDeLaPagina.Name = "ChPrimeraLineaDeLaPagina"
        Me.ChPrimeraLineaDeLaPagina.Properties.Caption = "En la primera línea de cada página"
        Me.ChPrimeraLineaDeLaPagina.Size = New System.Drawing.Size(224, 19)
        Me.ChPrimeraLineaDeLaPagina.TabIndex = 16
        Me.ChPrimeraLineaDeLaPagina.Visible = False
        '
        'ChSoloUltimaLinea
        '
        Me.ChSoloUltimaLinea.Location = New System.Drawing.Point(14, 129)
        Me.ChSoloUltimaLinea.MenuManager = Me.BarManager1
        Me.ChSoloUltimaLinea.Name = "ChSoloUltimaLinea"
        Me.ChSoloUltimaLinea.Properties.Caption = "Imprimir sólo en la última línea de la sección"
        Me.ChSoloUltimaLinea.Size = New System.Drawing.Size(264, 19)
        Me.ChSoloUltimaLinea.TabIndex = 15
        '
        'ChSoloPrimeraLinea
        '
        Me.ChSoloPrimeraLinea.Location = New System.Drawing.Point(14, 104)
        Me.ChSoloPrimeraLinea.MenuManager = Me.BarManager1
        Me.ChSoloPrimeraLinea.Name = "ChSoloPrimeraLinea"
        Me.ChSoloPrimeraLinea.Properties.Caption = "Imprimir sólo en la primera línea de la sección"
        Me.ChSoloPrimeraLinea.Size = New System.Drawing.Size(252, 19)
        Me.ChSoloPrimeraLinea.TabIndex = 14
        '
        'ChImprDespSubseccion
        '
        Me.ChImprDespSubseccion.Location = New System.Drawing.Point(14, 81)
        Me.ChImprDespSubseccion.MenuManager = Me.BarManager1
        Me.ChImprDespSubseccion.Name = "ChImprDespSubseccion"
        Me.ChImprDespSubseccion.Properties.Caption = "Imprimir después de la subsección"
        Me.ChImprDespSubseccion.Size = New System.Drawing.Size(210, 19)
        Me.ChImprDespSubseccion.TabIndex = 13
        '
        'TCopia
        '
        Me.TCopia.Location = New System.Drawing.Point(293, 55)
        Me.TCopia.MenuManager = Me.BarManager1
        Me.TCopia.Name = "TCopia"
        Me.TCopia.Size = New System.Drawing.Size(64, 20)
        Me.TCopia.TabIndex = 12
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(172, 58)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Imprimir en la copia nº"
        '
        'TOrden
        '
        Me.TOrden.Location = New System.Drawing.Point(88, 55)
        Me.TOrden.MenuManager = Me.BarManager1
        Me.TOrden.Name = "TOrden"
        Me.TOrden.Size = New System.Drawing.Size(64, 20)
        Me.TOrden.TabIndex = 10
        '
        'LOrden
        '
        Me.LOrden.Location = New System.Drawing.Point(14, 58)
        Me.LOrden.Name = "LOrden"
        Me.LOrden.Size = New System.Drawing.Size(30, 13)
        Me.LOrden.TabIndex = 9
        Me.LOrden.Text = "Orden"
        '
        'TCondicionImpresion
        '
        Me.TCondicionImpresion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCondicionImpresion.Location = New System.Drawing.Point(88, 29)
        Me.TCondicionImpresion.MenuManager = Me.BarManager1
        Me.TCondicionImpresion.Name = "TCondicionImpresion"
        Me.TCondicionImpresion.Size = New System.Drawing.Size(413, 20)
        Me.TCondicionImpresion.TabIndex = 8
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(14, 32)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Condición SQL:"
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.TRatio)
        Me.GrDatos.Controls.Add(Me.LRatio)
        Me.GrDatos.Controls.Add(Me.ChVerTexto)
        Me.GrDatos.Controls.Add(Me.TModulo)
        Me.GrDatos.Controls.Add(Me.LModulo)
        Me.GrDatos.Controls.Add(Me.ChCheckSum)
        Me.GrDatos.Controls.Add(Me.ChOmitirCero)
        Me.GrDatos.Controls.Add(Me.CoVariable)
        Me.GrDatos.Controls.Add(Me.LabelControl5)
        Me.GrDatos.Controls.Add(Me.CoFormato)
        Me.GrDatos.Controls.Add(Me.LFormato)
        Me.GrDatos.Controls.Add(Me.TValor)
        Me.GrDatos.Controls.Add(Me.LValor)
        Me.GrDatos.Location = New System.Drawing.Point(3, 3)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(510, 117)
        Me.GrDatos.TabIndex = 0
        Me.GrDatos.Text = "Datos"
        '
        'TRatio
        '
        Me.TRatio.Location = New System.Drawing.Point(358, 57)
        Me.TRatio.MenuManager = Me.BarManager1
        Me.TRatio.Name = "TRatio"
        Me.TRatio.Size = New System.Drawing.Size(56, 20)
        Me.TRatio.TabIndex = 20
        Me.TRatio.ToolTip = "Grosor de la barra más fina. Por defecto 2"
        '
        'LRatio
        '
        Me.LRatio.Location = New System.Drawing.Point(323, 60)
        Me.LRatio.Name = "LRatio"
        Me.LRatio.Size = New System.Drawing.Size(25, 13)
        Me.LRatio.TabIndex = 19
        Me.LRatio.Text = "Ratio"
        Me.LRatio.ToolTip = "Barra más gruesa / Barra más fina. Valor entre 2 y 3 (2 por defecto)"
        '
        'ChVerTexto
        '
        Me.ChVerTexto.EditValue = True
        Me.ChVerTexto.Location = New System.Drawing.Point(428, 57)
        Me.ChVerTexto.MenuManager = Me.BarManager1
        Me.ChVerTexto.Name = "ChVerTexto"
        Me.ChVerTexto.Properties.Caption = "Ver texto"
        Me.ChVerTexto.Size = New System.Drawing.Size(73, 19)
        Me.ChVerTexto.TabIndex = 18
        '
        'TModulo
        '
        Me.TModulo.Location = New System.Drawing.Point(254, 57)
        Me.TModulo.MenuManager = Me.BarManager1
        Me.TModulo.Name = "TModulo"
        Me.TModulo.Size = New System.Drawing.Size(56, 20)
        Me.TModulo.TabIndex = 17
        Me.TModulo.ToolTip = "Grosor de la barra más fina. Por defecto 2"
        '
        'LModulo
        '
        Me.LModulo.Location = New System.Drawing.Point(214, 60)
        Me.LModulo.Name = "LModulo"
        Me.LModulo.Size = New System.Drawing.Size(34, 13)
        Me.LModulo.TabIndex = 16
        Me.LModulo.Text = "Módulo"
        Me.LModulo.ToolTip = "Grosor de la barra más fina. Por defecto 2"
        '
        'ChCheckSum
        '
        Me.ChCheckSum.EditValue = True
        Me.ChCheckSum.Location = New System.Drawing.Point(427, 83)
        Me.ChCheckSum.MenuManager = Me.BarManager1
        Me.ChCheckSum.Name = "ChCheckSum"
        Me.ChCheckSum.Properties.Caption = "Check sum"
        Me.ChCheckSum.Size = New System.Drawing.Size(74, 19)
        Me.ChCheckSum.TabIndex = 15
        '
        'ChOmitirCero
        '
        Me.ChOmitirCero.Location = New System.Drawing.Point(214, 83)
        Me.ChOmitirCero.MenuManager = Me.BarManager1
        Me.ChOmitirCero.Name = "ChOmitirCero"
        Me.ChOmitirCero.Properties.Caption = "Omitir valores iguales a cero"
        Me.ChOmitirCero.Size = New System.Drawing.Size(163, 19)
        Me.ChOmitirCero.TabIndex = 14
        '
        'CoVariable
        '
        Me.CoVariable.Location = New System.Drawing.Point(88, 83)
        Me.CoVariable.MenuManager = Me.BarManager1
        Me.CoVariable.Name = "CoVariable"
        Me.CoVariable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoVariable.Size = New System.Drawing.Size(99, 20)
        Me.CoVariable.TabIndex = 12
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(14, 86)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl5.TabIndex = 11
        Me.LabelControl5.Text = "Variable"
        Me.LabelControl5.ToolTip = "Ejemplo para imprimir variable N1:  @@N1:Formato@@"
        '
        'CoFormato
        '
        Me.CoFormato.Location = New System.Drawing.Point(88, 57)
        Me.CoFormato.MenuManager = Me.BarManager1
        Me.CoFormato.Name = "CoFormato"
        Me.CoFormato.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoFormato.Size = New System.Drawing.Size(99, 20)
        Me.CoFormato.TabIndex = 10
        '
        'LFormato
        '
        Me.LFormato.Location = New System.Drawing.Point(14, 60)
        Me.LFormato.Name = "LFormato"
        Me.LFormato.Size = New System.Drawing.Size(40, 13)
        Me.LFormato.TabIndex = 9
        Me.LFormato.Text = "Formato"
        '
        'TValor
        '
        Me.TValor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TValor.Location = New System.Drawing.Point(88, 29)
        Me.TValor.MenuManager = Me.BarManager1
        Me.TValor.Name = "TValor"
        Me.TValor.Size = New System.Drawing.Size(413, 20)
        Me.TValor.TabIndex = 8
        '
        'LValor
        '
        Me.LValor.Location = New System.Drawing.Point(14, 32)
        Me.LValor.Name = "LValor"
        Me.LValor.Size = New System.Drawing.Size(24, 13)
        Me.LValor.TabIndex = 7
        Me.LValor.Text = "Valor"
        '
        'XtraTabPagePosicion
        '
        Me.XtraTabPagePosicion.Controls.Add(Me.GrAlineacion)
        Me.XtraTabPagePosicion.Controls.Add(Me.GroupControl3)
        Me.XtraTabPagePosicion.Controls.Add(Me.GroupControl1)
        Me.XtraTabPagePosicion.Name = "XtraTabPagePosicion"
        Me.XtraTabPagePosicion.Size = New System.Drawing.Size(516, 362)
        Me.XtraTabPagePosicion.Text = "Posición y tamaño"
        '
        'GrAlineacion
        '
        Me.GrAlineacion.Controls.Add(Me.ChAlineacionDerecha)
        Me.GrAlineacion.Controls.Add(Me.ChAlineacionCentro)
        Me.GrAlineacion.Controls.Add(Me.ChAlineacionIzquierda)
        Me.GrAlineacion.Location = New System.Drawing.Point(3, 149)
        Me.GrAlineacion.Name = "GrAlineacion"
        Me.GrAlineacion.Size = New System.Drawing.Size(225, 66)
        Me.GrAlineacion.TabIndex = 2
        Me.GrAlineacion.Text = "Alineación"
        '
        'ChAlineacionDerecha
        '
        Me.ChAlineacionDerecha.GroupIndex = 2
        Me.ChAlineacionDerecha.ImageOptions.Image = CType(resources.GetObject("ChAlineacionDerecha.ImageOptions.Image"), System.Drawing.Image)
        Me.ChAlineacionDerecha.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.ChAlineacionDerecha.Location = New System.Drawing.Point(151, 23)
        Me.ChAlineacionDerecha.Name = "ChAlineacionDerecha"
        Me.ChAlineacionDerecha.Size = New System.Drawing.Size(66, 38)
        Me.ChAlineacionDerecha.TabIndex = 2
        Me.ChAlineacionDerecha.TabStop = False
        '
        'ChAlineacionCentro
        '
        Me.ChAlineacionCentro.GroupIndex = 2
        Me.ChAlineacionCentro.ImageOptions.Image = CType(resources.GetObject("ChAlineacionCentro.ImageOptions.Image"), System.Drawing.Image)
        Me.ChAlineacionCentro.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.ChAlineacionCentro.Location = New System.Drawing.Point(79, 23)
        Me.ChAlineacionCentro.Name = "ChAlineacionCentro"
        Me.ChAlineacionCentro.Size = New System.Drawing.Size(66, 38)
        Me.ChAlineacionCentro.TabIndex = 1
        Me.ChAlineacionCentro.TabStop = False
        '
        'ChAlineacionIzquierda
        '
        Me.ChAlineacionIzquierda.Checked = True
        Me.ChAlineacionIzquierda.GroupIndex = 2
        Me.ChAlineacionIzquierda.ImageOptions.Image = CType(resources.GetObject("ChAlineacionIzquierda.ImageOptions.Image"), System.Drawing.Image)
        Me.ChAlineacionIzquierda.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.ChAlineacionIzquierda.Location = New System.Drawing.Point(7, 23)
        Me.ChAlineacionIzquierda.Name = "ChAlineacionIzquierda"
        Me.ChAlineacionIzquierda.Size = New System.Drawing.Size(66, 38)
        Me.ChAlineacionIzquierda.TabIndex = 0
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.TIncrementoY)
        Me.GroupControl3.Controls.Add(Me.LabelControl1)
        Me.GroupControl3.Controls.Add(Me.TY2)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.TX2)
        Me.GroupControl3.Controls.Add(Me.LabelControl9)
        Me.GroupControl3.Controls.Add(Me.TY1)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Controls.Add(Me.TX1)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(504, 140)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "Coordenadas (cm)"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(238, 113)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(156, 13)
        Me.LabelControl3.TabIndex = 17
        Me.LabelControl3.Text = "(No tiene efecto en la impresión)"
        '
        'TIncrementoY
        '
        Me.TIncrementoY.Location = New System.Drawing.Point(152, 110)
        Me.TIncrementoY.MenuManager = Me.BarManager1
        Me.TIncrementoY.Name = "TIncrementoY"
        Me.TIncrementoY.Size = New System.Drawing.Size(80, 20)
        Me.TIncrementoY.TabIndex = 16
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(39, 113)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "∆Y pantalla de diseño"
        '
        'TY2
        '
        Me.TY2.Location = New System.Drawing.Point(233, 55)
        Me.TY2.MenuManager = Me.BarManager1
        Me.TY2.Name = "TY2"
        Me.TY2.Size = New System.Drawing.Size(80, 20)
        Me.TY2.TabIndex = 14
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(195, 58)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "Y2"
        '
        'TX2
        '
        Me.TX2.Location = New System.Drawing.Point(233, 29)
        Me.TX2.MenuManager = Me.BarManager1
        Me.TX2.Name = "TX2"
        Me.TX2.Size = New System.Drawing.Size(80, 20)
        Me.TX2.TabIndex = 12
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(195, 32)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl9.TabIndex = 11
        Me.LabelControl9.Text = "X2"
        '
        'TY1
        '
        Me.TY1.Location = New System.Drawing.Point(52, 55)
        Me.TY1.MenuManager = Me.BarManager1
        Me.TY1.Name = "TY1"
        Me.TY1.Size = New System.Drawing.Size(80, 20)
        Me.TY1.TabIndex = 10
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(14, 58)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl6.TabIndex = 9
        Me.LabelControl6.Text = "Y1"
        '
        'TX1
        '
        Me.TX1.Location = New System.Drawing.Point(52, 29)
        Me.TX1.MenuManager = Me.BarManager1
        Me.TX1.Name = "TX1"
        Me.TX1.Size = New System.Drawing.Size(80, 20)
        Me.TX1.TabIndex = 8
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(14, 32)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl8.TabIndex = 7
        Me.LabelControl8.Text = "X1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.ChGiro270)
        Me.GroupControl1.Controls.Add(Me.ChGiro180)
        Me.GroupControl1.Controls.Add(Me.ChGiro90)
        Me.GroupControl1.Controls.Add(Me.ChGiroCero)
        Me.GroupControl1.Location = New System.Drawing.Point(234, 149)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(274, 66)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Orientación"
        '
        'ChGiro270
        '
        Me.ChGiro270.GroupIndex = 1
        Me.ChGiro270.Location = New System.Drawing.Point(206, 23)
        Me.ChGiro270.Name = "ChGiro270"
        Me.ChGiro270.Size = New System.Drawing.Size(60, 38)
        Me.ChGiro270.TabIndex = 3
        Me.ChGiro270.TabStop = False
        Me.ChGiro270.Text = "270º"
        '
        'ChGiro180
        '
        Me.ChGiro180.GroupIndex = 1
        Me.ChGiro180.Location = New System.Drawing.Point(140, 23)
        Me.ChGiro180.Name = "ChGiro180"
        Me.ChGiro180.Size = New System.Drawing.Size(60, 38)
        Me.ChGiro180.TabIndex = 2
        Me.ChGiro180.TabStop = False
        Me.ChGiro180.Text = "180º"
        '
        'ChGiro90
        '
        Me.ChGiro90.GroupIndex = 1
        Me.ChGiro90.Location = New System.Drawing.Point(74, 23)
        Me.ChGiro90.Name = "ChGiro90"
        Me.ChGiro90.Size = New System.Drawing.Size(60, 38)
        Me.ChGiro90.TabIndex = 1
        Me.ChGiro90.TabStop = False
        Me.ChGiro90.Text = "90º"
        '
        'ChGiroCero
        '
        Me.ChGiroCero.Checked = True
        Me.ChGiroCero.GroupIndex = 1
        Me.ChGiroCero.Location = New System.Drawing.Point(8, 23)
        Me.ChGiroCero.Name = "ChGiroCero"
        Me.ChGiroCero.Size = New System.Drawing.Size(60, 38)
        Me.ChGiroCero.TabIndex = 0
        Me.ChGiroCero.Text = "0º"
        '
        'XF_CodigoBarras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 463)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_CodigoBarras"
        Me.Text = "Código de barras"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TValorEjemplo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageDatos.ResumeLayout(False)
        CType(Me.CrColores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CrColores.ResumeLayout(False)
        Me.CrColores.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.ChPrimeraLineaDeLaPagina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChSoloUltimaLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChSoloPrimeraLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChImprDespSubseccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCopia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOrden.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCondicionImpresion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        CType(Me.TRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerTexto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TModulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChCheckSum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChOmitirCero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoFormato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TValor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPagePosicion.ResumeLayout(False)
        CType(Me.GrAlineacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrAlineacion.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TIncrementoY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TY2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TY1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Aceptar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BarCodeControl1 As DevExpress.XtraEditors.BarCodeControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TValorEjemplo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LValorEjemplo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChGiro270 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChGiro180 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChGiro90 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChGiroCero As DevExpress.XtraEditors.CheckButton
    Friend WithEvents GrDatos As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CoFormato As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LFormato As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TValor As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LValor As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageDatos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPagePosicion As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TCondicionImpresion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CrColores As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BColorFondo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LColorFondo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BColorBarras As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LColorBarras As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TOrden As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LOrden As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCopia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChSoloPrimeraLinea As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChImprDespSubseccion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChSoloUltimaLinea As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CoVariable As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChOmitirCero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TY1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TX1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChCheckSum As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TY2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TX2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TIncrementoY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_Variables As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TModulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LModulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChVerTexto As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GrAlineacion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChAlineacionDerecha As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChAlineacionCentro As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChAlineacionIzquierda As DevExpress.XtraEditors.CheckButton
    Friend WithEvents TRatio As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LRatio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChPrimeraLineaDeLaPagina As DevExpress.XtraEditors.CheckEdit
End Class
