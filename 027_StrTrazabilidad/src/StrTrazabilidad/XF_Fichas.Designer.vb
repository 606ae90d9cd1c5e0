Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Fichas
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BSI_Fichas = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_FichaNueva = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_FichaAbrir = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_FichaGuardar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_FichaBorrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Actualizar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_LayoutGuardar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_LayoutEliminar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Controles = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BBI_CamposListas = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_CamposNuevo = New DevExpress.XtraBars.BarButtonItem()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPagePrincipal = New DevExpress.XtraTab.XtraTabPage()
        Me.CoTipo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TCodigo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPagePosicion = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TPosicionX = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TPosicionY = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ChAnclajeRight = New DevExpress.XtraEditors.CheckButton()
        Me.ChAnclajeLeft = New DevExpress.XtraEditors.CheckButton()
        Me.ChAnclajeBottom = New DevExpress.XtraEditors.CheckButton()
        Me.ChAnclajeTop = New DevExpress.XtraEditors.CheckButton()
        Me.GrSize = New DevExpress.XtraEditors.GroupControl()
        Me.TTamaAncho = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TTamaAlto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelLC = New DevExpress.XtraEditors.PanelControl()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPagePrincipal.SuspendLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodigo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPagePosicion.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TPosicionX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPosicionY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GrSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrSize.SuspendLayout()
        CType(Me.TTamaAncho.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTamaAlto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelLC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLC.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Location = New System.Drawing.Point(178, 39)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(422, 268)
        Me.LayoutControl1.TabIndex = 24
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(422, 268)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BSI_Fichas, Me.BBI_FichaNueva, Me.BBI_FichaBorrar, Me.BBI_Cerrar, Me.BBI_FichaAbrir, Me.BBI_FichaGuardar, Me.BBI_CamposListas, Me.BBI_CamposNuevo, Me.BBI_Controles, Me.BBI_Actualizar, Me.BarSubItem1, Me.BBI_LayoutGuardar, Me.BBI_LayoutEliminar})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 15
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
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Fichas), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Controles)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BSI_Fichas
        '
        Me.BSI_Fichas.Caption = "Ficha"
        Me.BSI_Fichas.Id = 1
        Me.BSI_Fichas.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_FichaNueva), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_FichaAbrir), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_FichaGuardar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_FichaBorrar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Actualizar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.BSI_Fichas.Name = "BSI_Fichas"
        '
        'BBI_FichaNueva
        '
        Me.BBI_FichaNueva.Caption = "Nueva ficha"
        Me.BBI_FichaNueva.Id = 3
        Me.BBI_FichaNueva.Name = "BBI_FichaNueva"
        '
        'BBI_FichaAbrir
        '
        Me.BBI_FichaAbrir.Caption = "Abrir ficha"
        Me.BBI_FichaAbrir.Id = 6
        Me.BBI_FichaAbrir.Name = "BBI_FichaAbrir"
        '
        'BBI_FichaGuardar
        '
        Me.BBI_FichaGuardar.Caption = "Guardar ficha"
        Me.BBI_FichaGuardar.Id = 7
        Me.BBI_FichaGuardar.Name = "BBI_FichaGuardar"
        '
        'BBI_FichaBorrar
        '
        Me.BBI_FichaBorrar.Caption = "Borrar ficha"
        Me.BBI_FichaBorrar.Id = 4
        Me.BBI_FichaBorrar.Name = "BBI_FichaBorrar"
        '
        'BBI_Actualizar
        '
        Me.BBI_Actualizar.Caption = "Actualizar"
        Me.BBI_Actualizar.Id = 11
        Me.BBI_Actualizar.Name = "BBI_Actualizar"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Id = 5
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Layout"
        Me.BarSubItem1.Id = 12
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_LayoutGuardar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_LayoutEliminar)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BBI_LayoutGuardar
        '
        Me.BBI_LayoutGuardar.Caption = "Guardar layout"
        Me.BBI_LayoutGuardar.Id = 13
        Me.BBI_LayoutGuardar.Name = "BBI_LayoutGuardar"
        '
        'BBI_LayoutEliminar
        '
        Me.BBI_LayoutEliminar.Caption = "Eliminar layout"
        Me.BBI_LayoutEliminar.Id = 14
        Me.BBI_LayoutEliminar.Name = "BBI_LayoutEliminar"
        '
        'BBI_Controles
        '
        Me.BBI_Controles.Caption = "Controles"
        Me.BBI_Controles.Id = 10
        Me.BBI_Controles.Name = "BBI_Controles"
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
        Me.barDockControlTop.Size = New System.Drawing.Size(784, 51)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 539)
        Me.barDockControlBottom.Size = New System.Drawing.Size(784, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 51)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 488)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(784, 51)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 488)
        '
        'BBI_CamposListas
        '
        Me.BBI_CamposListas.Caption = "Lista de campos"
        Me.BBI_CamposListas.Id = 8
        Me.BBI_CamposListas.Name = "BBI_CamposListas"
        '
        'BBI_CamposNuevo
        '
        Me.BBI_CamposNuevo.Caption = "Nuevo campo"
        Me.BBI_CamposNuevo.Id = 9
        Me.BBI_CamposNuevo.Name = "BBI_CamposNuevo"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.XtraTabControl1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 51)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(784, 128)
        Me.PanelTop.TabIndex = 29
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPagePrincipal
        Me.XtraTabControl1.Size = New System.Drawing.Size(780, 124)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPagePrincipal, Me.XtraTabPagePosicion})
        '
        'XtraTabPagePrincipal
        '
        Me.XtraTabPagePrincipal.Controls.Add(Me.CoTipo)
        Me.XtraTabPagePrincipal.Controls.Add(Me.LabelControl3)
        Me.XtraTabPagePrincipal.Controls.Add(Me.TNombre)
        Me.XtraTabPagePrincipal.Controls.Add(Me.LabelControl1)
        Me.XtraTabPagePrincipal.Controls.Add(Me.TCodigo)
        Me.XtraTabPagePrincipal.Controls.Add(Me.LabelControl2)
        Me.XtraTabPagePrincipal.Name = "XtraTabPagePrincipal"
        Me.XtraTabPagePrincipal.Size = New System.Drawing.Size(774, 96)
        Me.XtraTabPagePrincipal.Text = "Principal"
        '
        'CoTipo
        '
        Me.CoTipo.Location = New System.Drawing.Point(49, 37)
        Me.CoTipo.MenuManager = Me.BarManager1
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipo.Size = New System.Drawing.Size(100, 20)
        Me.CoTipo.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(10, 39)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Tipo"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(218, 11)
        Me.TNombre.MenuManager = Me.BarManager1
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(542, 20)
        Me.TNombre.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(175, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Nombre"
        '
        'TCodigo
        '
        Me.TCodigo.Location = New System.Drawing.Point(49, 11)
        Me.TCodigo.MenuManager = Me.BarManager1
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TCodigo.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Código"
        '
        'XtraTabPagePosicion
        '
        Me.XtraTabPagePosicion.Controls.Add(Me.GroupControl2)
        Me.XtraTabPagePosicion.Controls.Add(Me.GroupControl1)
        Me.XtraTabPagePosicion.Controls.Add(Me.GrSize)
        Me.XtraTabPagePosicion.Name = "XtraTabPagePosicion"
        Me.XtraTabPagePosicion.Size = New System.Drawing.Size(774, 96)
        Me.XtraTabPagePosicion.Text = "Posición"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TPosicionX)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.TPosicionY)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Location = New System.Drawing.Point(215, 9)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(208, 77)
        Me.GroupControl2.TabIndex = 11
        Me.GroupControl2.Text = "Posición"
        '
        'TPosicionX
        '
        Me.TPosicionX.EditValue = ""
        Me.TPosicionX.Location = New System.Drawing.Point(67, 24)
        Me.TPosicionX.MenuManager = Me.BarManager1
        Me.TPosicionX.Name = "TPosicionX"
        Me.TPosicionX.Size = New System.Drawing.Size(112, 20)
        Me.TPosicionX.TabIndex = 4
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(185, 53)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl8.TabIndex = 8
        Me.LabelControl8.Text = "px"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(13, 27)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl9.TabIndex = 3
        Me.LabelControl9.Text = "X=f(W,w)"
        '
        'TPosicionY
        '
        Me.TPosicionY.EditValue = ""
        Me.TPosicionY.Location = New System.Drawing.Point(67, 50)
        Me.TPosicionY.MenuManager = Me.BarManager1
        Me.TPosicionY.Name = "TPosicionY"
        Me.TPosicionY.Size = New System.Drawing.Size(112, 20)
        Me.TPosicionY.TabIndex = 7
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(185, 27)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl10.TabIndex = 5
        Me.LabelControl10.Text = "px"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(13, 53)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl11.TabIndex = 6
        Me.LabelControl11.Text = "Y=f(H,h)"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.ChAnclajeRight)
        Me.GroupControl1.Controls.Add(Me.ChAnclajeLeft)
        Me.GroupControl1.Controls.Add(Me.ChAnclajeBottom)
        Me.GroupControl1.Controls.Add(Me.ChAnclajeTop)
        Me.GroupControl1.Location = New System.Drawing.Point(438, 9)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(147, 77)
        Me.GroupControl1.TabIndex = 10
        Me.GroupControl1.Text = "Anclaje"
        '
        'ChAnclajeRight
        '
        Me.ChAnclajeRight.Location = New System.Drawing.Point(85, 40)
        Me.ChAnclajeRight.Name = "ChAnclajeRight"
        Me.ChAnclajeRight.Size = New System.Drawing.Size(23, 15)
        Me.ChAnclajeRight.TabIndex = 5
        '
        'ChAnclajeLeft
        '
        Me.ChAnclajeLeft.Location = New System.Drawing.Point(37, 40)
        Me.ChAnclajeLeft.Name = "ChAnclajeLeft"
        Me.ChAnclajeLeft.Size = New System.Drawing.Size(23, 15)
        Me.ChAnclajeLeft.TabIndex = 4
        '
        'ChAnclajeBottom
        '
        Me.ChAnclajeBottom.Location = New System.Drawing.Point(65, 49)
        Me.ChAnclajeBottom.Name = "ChAnclajeBottom"
        Me.ChAnclajeBottom.Size = New System.Drawing.Size(15, 23)
        Me.ChAnclajeBottom.TabIndex = 3
        '
        'ChAnclajeTop
        '
        Me.ChAnclajeTop.Location = New System.Drawing.Point(65, 24)
        Me.ChAnclajeTop.Name = "ChAnclajeTop"
        Me.ChAnclajeTop.Size = New System.Drawing.Size(15, 23)
        Me.ChAnclajeTop.TabIndex = 2
        '
        'GrSize
        '
        Me.GrSize.Controls.Add(Me.TTamaAncho)
        Me.GrSize.Controls.Add(Me.LabelControl6)
        Me.GrSize.Controls.Add(Me.LabelControl4)
        Me.GrSize.Controls.Add(Me.TTamaAlto)
        Me.GrSize.Controls.Add(Me.LabelControl5)
        Me.GrSize.Controls.Add(Me.LabelControl7)
        Me.GrSize.Location = New System.Drawing.Point(13, 9)
        Me.GrSize.Name = "GrSize"
        Me.GrSize.Size = New System.Drawing.Size(187, 77)
        Me.GrSize.TabIndex = 9
        Me.GrSize.Text = "Tamaño"
        '
        'TTamaAncho
        '
        Me.TTamaAncho.EditValue = ""
        Me.TTamaAncho.Location = New System.Drawing.Point(91, 24)
        Me.TTamaAncho.MenuManager = Me.BarManager1
        Me.TTamaAncho.Name = "TTamaAncho"
        Me.TTamaAncho.Size = New System.Drawing.Size(64, 20)
        Me.TTamaAncho.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(161, 53)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "px"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(13, 27)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Ancho=f(W)"
        '
        'TTamaAlto
        '
        Me.TTamaAlto.EditValue = ""
        Me.TTamaAlto.Location = New System.Drawing.Point(91, 50)
        Me.TTamaAlto.MenuManager = Me.BarManager1
        Me.TTamaAlto.Name = "TTamaAlto"
        Me.TTamaAlto.Size = New System.Drawing.Size(64, 20)
        Me.TTamaAlto.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(161, 27)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl5.TabIndex = 5
        Me.LabelControl5.Text = "px"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(13, 53)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl7.TabIndex = 6
        Me.LabelControl7.Text = "Alto=f(W)"
        '
        'PanelLC
        '
        Me.PanelLC.Appearance.BackColor = System.Drawing.Color.Silver
        Me.PanelLC.Appearance.Options.UseBackColor = True
        Me.PanelLC.Controls.Add(Me.LayoutControl1)
        Me.PanelLC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLC.Location = New System.Drawing.Point(0, 179)
        Me.PanelLC.Name = "PanelLC"
        Me.PanelLC.Size = New System.Drawing.Size(784, 360)
        Me.PanelLC.TabIndex = 30
        '
        'XF_Fichas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.PanelLC)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "XF_Fichas"
        Me.Text = "Definición de fichas"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPagePrincipal.ResumeLayout(False)
        Me.XtraTabPagePrincipal.PerformLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodigo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPagePosicion.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TPosicionX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPosicionY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GrSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrSize.ResumeLayout(False)
        Me.GrSize.PerformLayout()
        CType(Me.TTamaAncho.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTamaAlto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelLC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BSI_Fichas As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_FichaNueva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_FichaAbrir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_FichaBorrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BBI_FichaGuardar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPagePrincipal As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CoTipo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCodigo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPagePosicion As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TPosicionX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPosicionY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChAnclajeRight As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChAnclajeLeft As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChAnclajeBottom As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChAnclajeTop As DevExpress.XtraEditors.CheckButton
    Friend WithEvents GrSize As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TTamaAncho As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTamaAlto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelLC As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BBI_CamposNuevo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_CamposListas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Controles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Actualizar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_LayoutGuardar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_LayoutEliminar As DevExpress.XtraBars.BarButtonItem

End Class
End Namespace
