<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class XF_Vinculo
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Vinculo))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Nuevo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Grabar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Aceptar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RaTipoVinculo = New DevExpress.XtraEditors.RadioGroup()
        Me.ChVistaPrevia = New DevExpress.XtraEditors.CheckEdit()
        Me.LId = New DevExpress.XtraEditors.LabelControl()
        Me.BPdfFin = New DevExpress.XtraEditors.SimpleButton()
        Me.BAbrir = New DevExpress.XtraEditors.SimpleButton()
        Me.TAnulacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.BPdfIni = New DevExpress.XtraEditors.SimpleButton()
        Me.LAnulacion = New DevExpress.XtraEditors.LabelControl()
        Me.BPdfMas = New DevExpress.XtraEditors.SimpleButton()
        Me.BPdfMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.TCaducidad = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TRuta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LOrden = New DevExpress.XtraEditors.LabelControl()
        Me.LNumero = New DevExpress.XtraEditors.LabelControl()
        Me.LDocumento = New DevExpress.XtraEditors.LabelControl()
        Me.PanelDoc = New DevExpress.XtraEditors.PanelControl()
        Me.PanelTop2 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelTop1 = New DevExpress.XtraEditors.PanelControl()
        Me.ChVerMas = New DevExpress.XtraEditors.CheckButton()
        Me.LNombre = New DevExpress.XtraEditors.LabelControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaTipoVinculo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVistaPrevia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAnulacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.TCaducidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TRuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDoc.SuspendLayout()
        CType(Me.PanelTop2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop2.SuspendLayout()
        CType(Me.PanelTop1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop1.SuspendLayout()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Aceptar, Me.BBI_Cancelar, Me.BBI_Grabar, Me.BBI_Nuevo})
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
        Me.bar1.Visible = False
        '
        'bar2
        '
        Me.bar2.BarName = "Main menu"
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Nuevo), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Grabar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Aceptar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_Nuevo
        '
        Me.BBI_Nuevo.Caption = "Nuevo vínculo"
        Me.BBI_Nuevo.Enabled = False
        Me.BBI_Nuevo.Id = 3
        Me.BBI_Nuevo.ImageOptions.Image = CType(resources.GetObject("BBI_Nuevo.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Nuevo.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Nuevo.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Nuevo.Name = "BBI_Nuevo"
        Me.BBI_Nuevo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Grabar
        '
        Me.BBI_Grabar.Caption = "Grabar"
        Me.BBI_Grabar.Enabled = False
        Me.BBI_Grabar.Id = 2
        Me.BBI_Grabar.ImageOptions.Image = CType(resources.GetObject("BBI_Grabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Grabar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Grabar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Grabar.Name = "BBI_Grabar"
        Me.BBI_Grabar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Aceptar
        '
        Me.BBI_Aceptar.Caption = "(F3) Grabar y cerrar"
        Me.BBI_Aceptar.Enabled = False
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
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(796, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 500)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(796, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 45)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 455)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(796, 45)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 455)
        '
        'RaTipoVinculo
        '
        Me.RaTipoVinculo.Location = New System.Drawing.Point(2, 0)
        Me.RaTipoVinculo.MenuManager = Me.barManager1
        Me.RaTipoVinculo.Name = "RaTipoVinculo"
        Me.RaTipoVinculo.Properties.Columns = 1
        Me.RaTipoVinculo.Properties.ItemHorzAlignment = DevExpress.XtraEditors.RadioItemHorzAlignment.Auto
        Me.RaTipoVinculo.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Carpeta"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Archivo")})
        Me.RaTipoVinculo.Size = New System.Drawing.Size(78, 50)
        Me.RaTipoVinculo.TabIndex = 34
        '
        'ChVistaPrevia
        '
        Me.ChVistaPrevia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChVistaPrevia.Location = New System.Drawing.Point(321, 3)
        Me.ChVistaPrevia.MenuManager = Me.barManager1
        Me.ChVistaPrevia.Name = "ChVistaPrevia"
        Me.ChVistaPrevia.Properties.Caption = "Vista previa"
        Me.ChVistaPrevia.Size = New System.Drawing.Size(85, 20)
        Me.ChVistaPrevia.TabIndex = 45
        Me.ChVistaPrevia.Visible = False
        '
        'LId
        '
        Me.LId.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.LId.Appearance.Options.UseForeColor = True
        Me.LId.Location = New System.Drawing.Point(40, 8)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(12, 13)
        Me.LId.TabIndex = 44
        Me.LId.Text = "..."
        '
        'BPdfFin
        '
        Me.BPdfFin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPdfFin.ImageOptions.Image = CType(resources.GetObject("BPdfFin.ImageOptions.Image"), System.Drawing.Image)
        Me.BPdfFin.Location = New System.Drawing.Point(764, 0)
        Me.BPdfFin.Name = "BPdfFin"
        Me.BPdfFin.Size = New System.Drawing.Size(26, 26)
        Me.BPdfFin.TabIndex = 43
        '
        'BAbrir
        '
        Me.BAbrir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAbrir.ImageOptions.Image = CType(resources.GetObject("BAbrir.ImageOptions.Image"), System.Drawing.Image)
        Me.BAbrir.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BAbrir.Location = New System.Drawing.Point(586, 0)
        Me.BAbrir.Name = "BAbrir"
        Me.BAbrir.Size = New System.Drawing.Size(40, 26)
        Me.BAbrir.TabIndex = 0
        Me.BAbrir.ToolTip = "Abrir"
        '
        'TAnulacion
        '
        Me.TAnulacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAnulacion.Location = New System.Drawing.Point(462, 3)
        Me.TAnulacion.MenuManager = Me.barManager1
        Me.TAnulacion.Name = "TAnulacion"
        Me.TAnulacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TAnulacion.Size = New System.Drawing.Size(80, 20)
        Me.TAnulacion.TabIndex = 41
        Me.TAnulacion.ToolTip = "La ruta debe ser la misma desde todos los equipos de la red"
        Me.TAnulacion.Visible = False
        '
        'BPdfIni
        '
        Me.BPdfIni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPdfIni.ImageOptions.Image = CType(resources.GetObject("BPdfIni.ImageOptions.Image"), System.Drawing.Image)
        Me.BPdfIni.Location = New System.Drawing.Point(632, 0)
        Me.BPdfIni.Name = "BPdfIni"
        Me.BPdfIni.Size = New System.Drawing.Size(26, 26)
        Me.BPdfIni.TabIndex = 42
        '
        'LAnulacion
        '
        Me.LAnulacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAnulacion.Location = New System.Drawing.Point(412, 6)
        Me.LAnulacion.Name = "LAnulacion"
        Me.LAnulacion.Size = New System.Drawing.Size(46, 13)
        Me.LAnulacion.TabIndex = 42
        Me.LAnulacion.Text = "Anulación"
        Me.LAnulacion.ToolTip = "La ruta debe ser la misma desde todos los equipos de la red"
        Me.LAnulacion.Visible = False
        '
        'BPdfMas
        '
        Me.BPdfMas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPdfMas.ImageOptions.Image = CType(resources.GetObject("BPdfMas.ImageOptions.Image"), System.Drawing.Image)
        Me.BPdfMas.Location = New System.Drawing.Point(737, 0)
        Me.BPdfMas.Name = "BPdfMas"
        Me.BPdfMas.Size = New System.Drawing.Size(26, 26)
        Me.BPdfMas.TabIndex = 41
        '
        'BPdfMenos
        '
        Me.BPdfMenos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPdfMenos.ImageOptions.Image = CType(resources.GetObject("BPdfMenos.ImageOptions.Image"), System.Drawing.Image)
        Me.BPdfMenos.Location = New System.Drawing.Point(659, 0)
        Me.BPdfMenos.Name = "BPdfMenos"
        Me.BPdfMenos.Size = New System.Drawing.Size(26, 26)
        Me.BPdfMenos.TabIndex = 40
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.TCaducidad)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.TNombre)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.TRuta)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Location = New System.Drawing.Point(86, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(702, 50)
        Me.PanelControl2.TabIndex = 39
        '
        'TCaducidad
        '
        Me.TCaducidad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCaducidad.EditValue = ""
        Me.TCaducidad.Location = New System.Drawing.Point(606, 26)
        Me.TCaducidad.MenuManager = Me.barManager1
        Me.TCaducidad.Name = "TCaducidad"
        Me.TCaducidad.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TCaducidad.Size = New System.Drawing.Size(91, 20)
        Me.TCaducidad.TabIndex = 43
        Me.TCaducidad.ToolTip = "La ruta debe ser la misma desde todos los equipos de la red"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Location = New System.Drawing.Point(550, 29)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl4.TabIndex = 44
        Me.LabelControl4.Text = "Caducidad"
        Me.LabelControl4.ToolTip = "La ruta debe ser la misma desde todos los equipos de la red"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(69, 26)
        Me.TNombre.MenuManager = Me.barManager1
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(453, 20)
        Me.TNombre.TabIndex = 40
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(18, 29)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl2.TabIndex = 39
        Me.LabelControl2.Text = "Nombre"
        '
        'TRuta
        '
        Me.TRuta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRuta.Location = New System.Drawing.Point(69, 4)
        Me.TRuta.MenuManager = Me.barManager1
        Me.TRuta.Name = "TRuta"
        Me.TRuta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TRuta.Size = New System.Drawing.Size(628, 20)
        Me.TRuta.TabIndex = 8
        Me.TRuta.ToolTip = "La ruta debe ser la misma desde todos los equipos de la red"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(18, 7)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl1.TabIndex = 38
        Me.LabelControl1.Text = "Ruta"
        Me.LabelControl1.ToolTip = "La ruta debe ser la misma desde todos los equipos de la red"
        '
        'LOrden
        '
        Me.LOrden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LOrden.Appearance.Options.UseTextOptions = True
        Me.LOrden.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LOrden.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LOrden.Location = New System.Drawing.Point(685, 3)
        Me.LOrden.Name = "LOrden"
        Me.LOrden.Size = New System.Drawing.Size(52, 20)
        Me.LOrden.TabIndex = 45
        Me.LOrden.Text = "..."
        '
        'LNumero
        '
        Me.LNumero.Location = New System.Drawing.Point(76, 8)
        Me.LNumero.Name = "LNumero"
        Me.LNumero.Size = New System.Drawing.Size(12, 13)
        Me.LNumero.TabIndex = 38
        Me.LNumero.Text = "..."
        Me.LNumero.Visible = False
        '
        'LDocumento
        '
        Me.LDocumento.Location = New System.Drawing.Point(58, 8)
        Me.LDocumento.Name = "LDocumento"
        Me.LDocumento.Size = New System.Drawing.Size(12, 13)
        Me.LDocumento.TabIndex = 37
        Me.LDocumento.Text = "..."
        '
        'PanelDoc
        '
        Me.PanelDoc.AllowDrop = True
        Me.PanelDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDoc.Location = New System.Drawing.Point(0, 45)
        Me.PanelDoc.Name = "PanelDoc"
        Me.PanelDoc.Size = New System.Drawing.Size(796, 455)
        Me.PanelDoc.TabIndex = 36
        '
        'PanelTop2
        '
        Me.PanelTop2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop2.Controls.Add(Me.RaTipoVinculo)
        Me.PanelTop2.Controls.Add(Me.PanelControl2)
        Me.PanelTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop2.Location = New System.Drawing.Point(2, 30)
        Me.PanelTop2.Name = "PanelTop2"
        Me.PanelTop2.Size = New System.Drawing.Size(792, 51)
        Me.PanelTop2.TabIndex = 48
        Me.PanelTop2.Visible = False
        '
        'PanelTop1
        '
        Me.PanelTop1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop1.Controls.Add(Me.ChVerMas)
        Me.PanelTop1.Controls.Add(Me.ChVistaPrevia)
        Me.PanelTop1.Controls.Add(Me.LNombre)
        Me.PanelTop1.Controls.Add(Me.LDocumento)
        Me.PanelTop1.Controls.Add(Me.LNumero)
        Me.PanelTop1.Controls.Add(Me.LOrden)
        Me.PanelTop1.Controls.Add(Me.LId)
        Me.PanelTop1.Controls.Add(Me.BPdfMenos)
        Me.PanelTop1.Controls.Add(Me.BPdfFin)
        Me.PanelTop1.Controls.Add(Me.BPdfMas)
        Me.PanelTop1.Controls.Add(Me.BAbrir)
        Me.PanelTop1.Controls.Add(Me.LAnulacion)
        Me.PanelTop1.Controls.Add(Me.TAnulacion)
        Me.PanelTop1.Controls.Add(Me.BPdfIni)
        Me.PanelTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop1.Location = New System.Drawing.Point(2, 2)
        Me.PanelTop1.Name = "PanelTop1"
        Me.PanelTop1.Size = New System.Drawing.Size(792, 28)
        Me.PanelTop1.TabIndex = 47
        '
        'ChVerMas
        '
        Me.ChVerMas.ImageOptions.Image = My.Resources.Resources.panelbottom_16x16
        Me.ChVerMas.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.ChVerMas.Location = New System.Drawing.Point(2, 0)
        Me.ChVerMas.Name = "ChVerMas"
        Me.ChVerMas.Size = New System.Drawing.Size(50, 28)
        Me.ChVerMas.TabIndex = 47
        Me.ChVerMas.ToolTip = "Ver más información"
        '
        'LNombre
        '
        Me.LNombre.Location = New System.Drawing.Point(169, 8)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(12, 13)
        Me.LNombre.TabIndex = 46
        Me.LNombre.Text = "..."
        '
        'XF_Vinculo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelDoc)
        Me.Controls.Add(Me.PanelTop2)
        Me.Controls.Add(Me.PanelTop1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_Vinculo"
        Me.Text = "Archivos y carpetas vinculados"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaTipoVinculo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVistaPrevia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAnulacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.TCaducidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TRuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDoc.ResumeLayout(False)
        CType(Me.PanelTop2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop2.ResumeLayout(False)
        CType(Me.PanelTop1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop1.ResumeLayout(False)
        Me.PanelTop1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Aceptar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RaTipoVinculo As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PanelDoc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDocumento As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TRuta As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BAbrir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BPdfFin As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPdfIni As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPdfMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPdfMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBI_Grabar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Nuevo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LOrden As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCaducidad As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TAnulacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LAnulacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChVistaPrevia As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelTop2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelTop1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChVerMas As DevExpress.XtraEditors.CheckButton
End Class
