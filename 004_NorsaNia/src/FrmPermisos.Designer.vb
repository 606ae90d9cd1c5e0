<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPermisos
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
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BSI_Herramientas = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_ComprobarEstructura = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Info = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.TElemento = New DevExpress.XtraEditors.TextEdit()
        Me.TAccion = New DevExpress.XtraEditors.TextEdit()
        Me.TEntorno = New DevExpress.XtraEditors.TextEdit()
        Me.TAplicacion = New DevExpress.XtraEditors.TextEdit()
        Me.LElemento = New DevExpress.XtraEditors.LabelControl()
        Me.LAccion = New DevExpress.XtraEditors.LabelControl()
        Me.LEntorno = New DevExpress.XtraEditors.LabelControl()
        Me.LAplicacion = New DevExpress.XtraEditors.LabelControl()
        Me.SplitC1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridConcedido = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelFlechasConcedido = New DevExpress.XtraEditors.PanelControl()
        Me.BConcederTodos = New DevExpress.XtraEditors.SimpleButton()
        Me.BConcederMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.BCondederMas = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SplitC2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageUsuarios = New DevExpress.XtraTab.XtraTabPage()
        Me.GridUsuarios = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabPagePerfiles = New DevExpress.XtraTab.XtraTabPage()
        Me.GridPerfiles = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabPageRoles = New DevExpress.XtraTab.XtraTabPage()
        Me.GridRoles = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.GridDenegado = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.BDenegarTodos = New DevExpress.XtraEditors.SimpleButton()
        Me.BDenegarMas = New DevExpress.XtraEditors.SimpleButton()
        Me.BDenegarMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TMaestro = New DevExpress.XtraEditors.TextEdit()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TElemento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEntorno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAplicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC1.Panel1.SuspendLayout()
        CType(Me.SplitC1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC1.Panel2.SuspendLayout()
        Me.SplitC1.SuspendLayout()
        CType(Me.GridConcedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelFlechasConcedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFlechasConcedido.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.SplitC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC2.Panel1.SuspendLayout()
        CType(Me.SplitC2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC2.Panel2.SuspendLayout()
        Me.SplitC2.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageUsuarios.SuspendLayout()
        CType(Me.GridUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPagePerfiles.SuspendLayout()
        CType(Me.GridPerfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageRoles.SuspendLayout()
        CType(Me.GridRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDenegado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.TMaestro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Cerrar, Me.BBI_Info, Me.BSI_Herramientas, Me.BBI_ComprobarEstructura})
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Herramientas), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Info), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BSI_Herramientas
        '
        Me.BSI_Herramientas.Caption = "Herramientas"
        Me.BSI_Herramientas.Id = 2
        Me.BSI_Herramientas.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ComprobarEstructura)})
        Me.BSI_Herramientas.Name = "BSI_Herramientas"
        Me.BSI_Herramientas.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BBI_ComprobarEstructura
        '
        Me.BBI_ComprobarEstructura.Caption = "Comprobar estuctura"
        Me.BBI_ComprobarEstructura.Id = 3
        Me.BBI_ComprobarEstructura.Name = "BBI_ComprobarEstructura"
        '
        'BBI_Info
        '
        Me.BBI_Info.Caption = "Info"
        Me.BBI_Info.Id = 1
        Me.BBI_Info.Name = "BBI_Info"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "(F11) Cerrar"
        Me.BBI_Cerrar.Id = 0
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
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(4, 4)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1067, 41)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(4, 533)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1067, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(4, 45)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 488)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1071, 45)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 488)
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TMaestro)
        Me.PanelTop.Controls.Add(Me.TElemento)
        Me.PanelTop.Controls.Add(Me.TAccion)
        Me.PanelTop.Controls.Add(Me.TEntorno)
        Me.PanelTop.Controls.Add(Me.TAplicacion)
        Me.PanelTop.Controls.Add(Me.LElemento)
        Me.PanelTop.Controls.Add(Me.LAccion)
        Me.PanelTop.Controls.Add(Me.LEntorno)
        Me.PanelTop.Controls.Add(Me.LAplicacion)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 45)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1067, 54)
        Me.PanelTop.TabIndex = 5
        '
        'TElemento
        '
        Me.TElemento.Location = New System.Drawing.Point(247, 29)
        Me.TElemento.MenuManager = Me.barManager1
        Me.TElemento.Name = "TElemento"
        Me.TElemento.Properties.ReadOnly = True
        Me.TElemento.Size = New System.Drawing.Size(343, 20)
        Me.TElemento.TabIndex = 7
        '
        'TAccion
        '
        Me.TAccion.Location = New System.Drawing.Point(359, 6)
        Me.TAccion.MenuManager = Me.barManager1
        Me.TAccion.Name = "TAccion"
        Me.TAccion.Properties.ReadOnly = True
        Me.TAccion.Size = New System.Drawing.Size(231, 20)
        Me.TAccion.TabIndex = 6
        '
        'TEntorno
        '
        Me.TEntorno.Location = New System.Drawing.Point(74, 29)
        Me.TEntorno.MenuManager = Me.barManager1
        Me.TEntorno.Name = "TEntorno"
        Me.TEntorno.Properties.ReadOnly = True
        Me.TEntorno.Size = New System.Drawing.Size(100, 20)
        Me.TEntorno.TabIndex = 5
        '
        'TAplicacion
        '
        Me.TAplicacion.Location = New System.Drawing.Point(74, 6)
        Me.TAplicacion.MenuManager = Me.barManager1
        Me.TAplicacion.Name = "TAplicacion"
        Me.TAplicacion.Properties.ReadOnly = True
        Me.TAplicacion.Size = New System.Drawing.Size(100, 20)
        Me.TAplicacion.TabIndex = 4
        '
        'LElemento
        '
        Me.LElemento.Location = New System.Drawing.Point(190, 32)
        Me.LElemento.Name = "LElemento"
        Me.LElemento.Size = New System.Drawing.Size(44, 13)
        Me.LElemento.TabIndex = 3
        Me.LElemento.Text = "Elemento"
        '
        'LAccion
        '
        Me.LAccion.Location = New System.Drawing.Point(190, 9)
        Me.LAccion.Name = "LAccion"
        Me.LAccion.Size = New System.Drawing.Size(31, 13)
        Me.LAccion.TabIndex = 2
        Me.LAccion.Text = "Acción"
        '
        'LEntorno
        '
        Me.LEntorno.Location = New System.Drawing.Point(14, 32)
        Me.LEntorno.Name = "LEntorno"
        Me.LEntorno.Size = New System.Drawing.Size(38, 13)
        Me.LEntorno.TabIndex = 1
        Me.LEntorno.Text = "Entorno"
        '
        'LAplicacion
        '
        Me.LAplicacion.Location = New System.Drawing.Point(14, 9)
        Me.LAplicacion.Name = "LAplicacion"
        Me.LAplicacion.Size = New System.Drawing.Size(47, 13)
        Me.LAplicacion.TabIndex = 0
        Me.LAplicacion.Text = "Aplicación"
        '
        'SplitC1
        '
        Me.SplitC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC1.Location = New System.Drawing.Point(4, 99)
        Me.SplitC1.Name = "SplitC1"
        '
        'SplitC1.Panel1
        '
        Me.SplitC1.Panel1.Controls.Add(Me.GridConcedido)
        Me.SplitC1.Panel1.Controls.Add(Me.PanelFlechasConcedido)
        Me.SplitC1.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitC1.Panel1.Text = "Panel1"
        '
        'SplitC1.Panel2
        '
        Me.SplitC1.Panel2.Controls.Add(Me.SplitC2)
        Me.SplitC1.Panel2.Text = "Panel2"
        Me.SplitC1.Size = New System.Drawing.Size(1067, 434)
        Me.SplitC1.SplitterPosition = 330
        Me.SplitC1.TabIndex = 6
        '
        'GridConcedido
        '
        Me.GridConcedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridConcedido.Location = New System.Drawing.Point(0, 28)
        Me.GridConcedido.MainView = Me.GridView4
        Me.GridConcedido.MenuManager = Me.barManager1
        Me.GridConcedido.Name = "GridConcedido"
        Me.GridConcedido.Size = New System.Drawing.Size(291, 406)
        Me.GridConcedido.TabIndex = 8
        Me.GridConcedido.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridConcedido
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsView.ShowAutoFilterRow = True
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'PanelFlechasConcedido
        '
        Me.PanelFlechasConcedido.Controls.Add(Me.BConcederTodos)
        Me.PanelFlechasConcedido.Controls.Add(Me.BConcederMenos)
        Me.PanelFlechasConcedido.Controls.Add(Me.BCondederMas)
        Me.PanelFlechasConcedido.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelFlechasConcedido.Location = New System.Drawing.Point(291, 28)
        Me.PanelFlechasConcedido.Name = "PanelFlechasConcedido"
        Me.PanelFlechasConcedido.Size = New System.Drawing.Size(39, 406)
        Me.PanelFlechasConcedido.TabIndex = 9
        '
        'BConcederTodos
        '
        Me.BConcederTodos.Location = New System.Drawing.Point(2, 72)
        Me.BConcederTodos.Name = "BConcederTodos"
        Me.BConcederTodos.Size = New System.Drawing.Size(34, 38)
        Me.BConcederTodos.TabIndex = 2
        Me.BConcederTodos.ToolTip = "<- Conceder permiso a TODOS"
        '
        'BConcederMenos
        '
        Me.BConcederMenos.Location = New System.Drawing.Point(2, 179)
        Me.BConcederMenos.Name = "BConcederMenos"
        Me.BConcederMenos.Size = New System.Drawing.Size(34, 38)
        Me.BConcederMenos.TabIndex = 1
        Me.BConcederMenos.ToolTip = "-> Revocar"
        '
        'BCondederMas
        '
        Me.BCondederMas.Location = New System.Drawing.Point(2, 126)
        Me.BCondederMas.Name = "BCondederMas"
        Me.BCondederMas.Size = New System.Drawing.Size(34, 38)
        Me.BCondederMas.TabIndex = 0
        Me.BCondederMas.ToolTip = "<- Conceder permiso"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(330, 28)
        Me.PanelControl2.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Green
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(6, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(133, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "PERMISO CONCEDIDO"
        '
        'SplitC2
        '
        Me.SplitC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitC2.Location = New System.Drawing.Point(0, 0)
        Me.SplitC2.Name = "SplitC2"
        '
        'SplitC2.Panel1
        '
        Me.SplitC2.Panel1.Controls.Add(Me.XtraTabC)
        Me.SplitC2.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitC2.Panel1.Text = "Panel1"
        '
        'SplitC2.Panel2
        '
        Me.SplitC2.Panel2.Controls.Add(Me.GridDenegado)
        Me.SplitC2.Panel2.Controls.Add(Me.PanelControl6)
        Me.SplitC2.Panel2.Controls.Add(Me.PanelControl4)
        Me.SplitC2.Panel2.Text = "Panel2"
        Me.SplitC2.Size = New System.Drawing.Size(727, 434)
        Me.SplitC2.SplitterPosition = 379
        Me.SplitC2.TabIndex = 0
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(0, 28)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageUsuarios
        Me.XtraTabC.Size = New System.Drawing.Size(338, 406)
        Me.XtraTabC.TabIndex = 7
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageUsuarios, Me.XtraTabPagePerfiles, Me.XtraTabPageRoles})
        '
        'XtraTabPageUsuarios
        '
        Me.XtraTabPageUsuarios.Controls.Add(Me.GridUsuarios)
        Me.XtraTabPageUsuarios.Name = "XtraTabPageUsuarios"
        Me.XtraTabPageUsuarios.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageUsuarios.Size = New System.Drawing.Size(336, 381)
        Me.XtraTabPageUsuarios.Text = "Usuarios"
        '
        'GridUsuarios
        '
        Me.GridUsuarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUsuarios.Location = New System.Drawing.Point(4, 4)
        Me.GridUsuarios.MainView = Me.GridView1
        Me.GridUsuarios.MenuManager = Me.barManager1
        Me.GridUsuarios.Name = "GridUsuarios"
        Me.GridUsuarios.Size = New System.Drawing.Size(328, 373)
        Me.GridUsuarios.TabIndex = 0
        Me.GridUsuarios.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridUsuarios
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'XtraTabPagePerfiles
        '
        Me.XtraTabPagePerfiles.Controls.Add(Me.GridPerfiles)
        Me.XtraTabPagePerfiles.Name = "XtraTabPagePerfiles"
        Me.XtraTabPagePerfiles.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPagePerfiles.Size = New System.Drawing.Size(336, 381)
        Me.XtraTabPagePerfiles.Text = "Perfiles"
        '
        'GridPerfiles
        '
        Me.GridPerfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPerfiles.Location = New System.Drawing.Point(4, 4)
        Me.GridPerfiles.MainView = Me.GridView2
        Me.GridPerfiles.MenuManager = Me.barManager1
        Me.GridPerfiles.Name = "GridPerfiles"
        Me.GridPerfiles.Size = New System.Drawing.Size(328, 373)
        Me.GridPerfiles.TabIndex = 1
        Me.GridPerfiles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridPerfiles
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'XtraTabPageRoles
        '
        Me.XtraTabPageRoles.Controls.Add(Me.GridRoles)
        Me.XtraTabPageRoles.Name = "XtraTabPageRoles"
        Me.XtraTabPageRoles.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageRoles.Size = New System.Drawing.Size(336, 381)
        Me.XtraTabPageRoles.Text = "Roles"
        '
        'GridRoles
        '
        Me.GridRoles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRoles.Location = New System.Drawing.Point(4, 4)
        Me.GridRoles.MainView = Me.GridView3
        Me.GridRoles.MenuManager = Me.barManager1
        Me.GridRoles.Name = "GridRoles"
        Me.GridRoles.Size = New System.Drawing.Size(328, 373)
        Me.GridRoles.TabIndex = 1
        Me.GridRoles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridRoles
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ShowAutoFilterRow = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'PanelControl3
        '
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(338, 28)
        Me.PanelControl3.TabIndex = 6
        '
        'GridDenegado
        '
        Me.GridDenegado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDenegado.Location = New System.Drawing.Point(39, 28)
        Me.GridDenegado.MainView = Me.GridView5
        Me.GridDenegado.MenuManager = Me.barManager1
        Me.GridDenegado.Name = "GridDenegado"
        Me.GridDenegado.Size = New System.Drawing.Size(340, 406)
        Me.GridDenegado.TabIndex = 9
        Me.GridDenegado.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridDenegado
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsBehavior.Editable = False
        Me.GridView5.OptionsView.ShowAutoFilterRow = True
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.BDenegarTodos)
        Me.PanelControl6.Controls.Add(Me.BDenegarMas)
        Me.PanelControl6.Controls.Add(Me.BDenegarMenos)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl6.Location = New System.Drawing.Point(0, 28)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(39, 406)
        Me.PanelControl6.TabIndex = 8
        '
        'BDenegarTodos
        '
        Me.BDenegarTodos.Location = New System.Drawing.Point(2, 72)
        Me.BDenegarTodos.Name = "BDenegarTodos"
        Me.BDenegarTodos.Size = New System.Drawing.Size(34, 38)
        Me.BDenegarTodos.TabIndex = 4
        Me.BDenegarTodos.ToolTip = "-> Denegar permiso a todos"
        '
        'BDenegarMas
        '
        Me.BDenegarMas.Location = New System.Drawing.Point(2, 126)
        Me.BDenegarMas.Name = "BDenegarMas"
        Me.BDenegarMas.Size = New System.Drawing.Size(34, 38)
        Me.BDenegarMas.TabIndex = 3
        Me.BDenegarMas.ToolTip = "-> Denegar permiso"
        '
        'BDenegarMenos
        '
        Me.BDenegarMenos.Location = New System.Drawing.Point(2, 176)
        Me.BDenegarMenos.Name = "BDenegarMenos"
        Me.BDenegarMenos.Size = New System.Drawing.Size(34, 38)
        Me.BDenegarMenos.TabIndex = 2
        Me.BDenegarMenos.ToolTip = "<- Revocar"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.LabelControl2)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(379, 28)
        Me.PanelControl4.TabIndex = 6
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(238, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(128, 16)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "PERMISO DENEGADO"
        '
        'TMaestro
        '
        Me.TMaestro.Location = New System.Drawing.Point(247, 6)
        Me.TMaestro.MenuManager = Me.barManager1
        Me.TMaestro.Name = "TMaestro"
        Me.TMaestro.Properties.ReadOnly = True
        Me.TMaestro.Size = New System.Drawing.Size(109, 20)
        Me.TMaestro.TabIndex = 8
        '
        'FrmPermisos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1075, 557)
        Me.Controls.Add(Me.SplitC1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "FrmPermisos"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Asignación de permisos"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TElemento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEntorno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAplicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitC1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC1.Panel1.ResumeLayout(False)
        CType(Me.SplitC1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC1.Panel2.ResumeLayout(False)
        CType(Me.SplitC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC1.ResumeLayout(False)
        CType(Me.GridConcedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelFlechasConcedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFlechasConcedido.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.SplitC2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC2.Panel1.ResumeLayout(False)
        CType(Me.SplitC2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC2.Panel2.ResumeLayout(False)
        CType(Me.SplitC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC2.ResumeLayout(False)
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageUsuarios.ResumeLayout(False)
        CType(Me.GridUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPagePerfiles.ResumeLayout(False)
        CType(Me.GridPerfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageRoles.ResumeLayout(False)
        CType(Me.GridRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDenegado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.TMaestro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LElemento As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAccion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LEntorno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LAplicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitC1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitC2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridConcedido As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageUsuarios As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridUsuarios As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XtraTabPagePerfiles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridPerfiles As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XtraTabPageRoles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridRoles As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelFlechasConcedido As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BConcederMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCondederMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BDenegarMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDenegarMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridDenegado As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TElemento As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TAccion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TEntorno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TAplicacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BConcederTodos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDenegarTodos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBI_Info As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Herramientas As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_ComprobarEstructura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TMaestro As DevExpress.XtraEditors.TextEdit
End Class
