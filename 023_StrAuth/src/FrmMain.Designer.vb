<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Dim PushTransition1 As DevExpress.Utils.Animation.PushTransition = New DevExpress.Utils.Animation.PushTransition()
        Me.ribbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.skinRibbonGalleryBarItem = New DevExpress.XtraBars.SkinRibbonGalleryBarItem()
        Me.barSubItemNavigation = New DevExpress.XtraBars.BarSubItem()
        Me.employeesBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.customersBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Diccionario = New DevExpress.XtraBars.BarButtonItem()
        Me.BEI_Modulos = New DevExpress.XtraBars.BarEditItem()
        Me.RIComboModulos = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarMdiChildrenListItem1 = New DevExpress.XtraBars.BarMdiChildrenListItem()
        Me.BarToggleSwitchItem1 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarWorkspaceMenuItem1 = New DevExpress.XtraBars.BarWorkspaceMenuItem()
        Me.WorkspaceManager1 = New DevExpress.Utils.WorkspaceManager(Me.components)
        Me.BarStaticItemModulo = New DevExpress.XtraBars.BarStaticItem()
        Me.BBI_RefrescarMenus = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.BSI_Servidor = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_BBDD = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_Usuario = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_Perfil = New DevExpress.XtraBars.BarStaticItem()
        Me.BBI_Config = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Entornos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Aplicaciones = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Prueba = New DevExpress.XtraBars.BarButtonItem()
        Me.SkinPaletteRibbonGalleryBarItem1 = New DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem()
        Me.SkinDropDownButtonItem1 = New DevExpress.XtraBars.SkinDropDownButtonItem()
        Me.BSI_Fecha = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_Hora = New DevExpress.XtraBars.BarStaticItem()
        Me.BBI_StrTextExtractor = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Usuarios = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_DiccionarioSistema = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ConfigSistema = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Entorno = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_Aplicacion = New DevExpress.XtraBars.BarStaticItem()
        Me.BBI_GestionCambios = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_CambiarPassword = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageArchivo = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RPG_Parametros = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RPG_Aplicaciones = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageVista = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageUtilidades = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RPGBaseDeDatos = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RPGSetup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RPGSistema = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RPGHerramientas = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.strAccordionControl = New StrAuth.StrAccordionControl()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.SplitterControl = New DevExpress.XtraEditors.SplitterControl()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.BSI_Empleado = New DevExpress.XtraBars.BarStaticItem()
        CType(Me.ribbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RIComboModulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.strAccordionControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ribbonControl
        '
        Me.ribbonControl.ExpandCollapseItem.Id = 0
        Me.ribbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonControl.ExpandCollapseItem, Me.ribbonControl.SearchEditItem, Me.skinRibbonGalleryBarItem, Me.barSubItemNavigation, Me.employeesBarButtonItem, Me.customersBarButtonItem, Me.BBI_Diccionario, Me.BEI_Modulos, Me.BarButtonItem1, Me.BarEditItem1, Me.BarEditItem2, Me.BarButtonItem2, Me.BarMdiChildrenListItem1, Me.BarToggleSwitchItem1, Me.BarWorkspaceMenuItem1, Me.BarStaticItemModulo, Me.BBI_RefrescarMenus, Me.BarEditItem3, Me.BSI_Servidor, Me.BSI_BBDD, Me.BSI_Usuario, Me.BSI_Perfil, Me.BBI_Config, Me.BBI_Entornos, Me.BBI_Aplicaciones, Me.BBI_Prueba, Me.SkinPaletteRibbonGalleryBarItem1, Me.SkinDropDownButtonItem1, Me.BSI_Fecha, Me.BSI_Hora, Me.BBI_StrTextExtractor, Me.BBI_Usuarios, Me.BBI_DiccionarioSistema, Me.BBI_ConfigSistema, Me.BSI_Entorno, Me.BSI_Aplicacion, Me.BBI_GestionCambios, Me.BBI_CambiarPassword, Me.BSI_Empleado})
        Me.ribbonControl.Location = New System.Drawing.Point(0, 0)
        Me.ribbonControl.MaxItemId = 102
        Me.ribbonControl.MdiMergeStyle = DevExpress.XtraBars.Ribbon.RibbonMdiMergeStyle.Always
        Me.ribbonControl.Name = "ribbonControl"
        Me.ribbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageArchivo, Me.RibbonPageVista, Me.RibbonPageUtilidades})
        Me.ribbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.ribbonControl.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2016
        Me.ribbonControl.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[True]
        Me.ribbonControl.Size = New System.Drawing.Size(1232, 158)
        Me.ribbonControl.StatusBar = Me.ribbonStatusBar
        Me.ribbonControl.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Below
        '
        'skinRibbonGalleryBarItem
        '
        Me.skinRibbonGalleryBarItem.Id = 14
        Me.skinRibbonGalleryBarItem.Name = "skinRibbonGalleryBarItem"
        '
        'barSubItemNavigation
        '
        Me.barSubItemNavigation.Caption = "Navigation"
        Me.barSubItemNavigation.Id = 15
        Me.barSubItemNavigation.ImageOptions.ImageUri.Uri = "NavigationBar"
        Me.barSubItemNavigation.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.employeesBarButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.customersBarButtonItem)})
        Me.barSubItemNavigation.Name = "barSubItemNavigation"
        '
        'employeesBarButtonItem
        '
        Me.employeesBarButtonItem.Caption = "Employees"
        Me.employeesBarButtonItem.Id = 46
        Me.employeesBarButtonItem.Name = "employeesBarButtonItem"
        '
        'customersBarButtonItem
        '
        Me.customersBarButtonItem.Caption = "Cutomers"
        Me.customersBarButtonItem.Id = 47
        Me.customersBarButtonItem.Name = "customersBarButtonItem"
        '
        'BBI_Diccionario
        '
        Me.BBI_Diccionario.Caption = "Diccionario"
        Me.BBI_Diccionario.Id = 48
        Me.BBI_Diccionario.ImageOptions.SvgImage = CType(resources.GetObject("BBI_Diccionario.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_Diccionario.Name = "BBI_Diccionario"
        '
        'BEI_Modulos
        '
        Me.BEI_Modulos.Caption = "Módulo"
        Me.BEI_Modulos.Edit = Me.RIComboModulos
        Me.BEI_Modulos.Id = 57
        Me.BEI_Modulos.Name = "BEI_Modulos"
        '
        'RIComboModulos
        '
        Me.RIComboModulos.AutoHeight = False
        Me.RIComboModulos.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RIComboModulos.Name = "RIComboModulos"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 59
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemLookUpEdit1
        Me.BarEditItem1.Id = 60
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.RepositoryItemLookUpEdit2
        Me.BarEditItem2.Id = 62
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 63
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarMdiChildrenListItem1
        '
        Me.BarMdiChildrenListItem1.Caption = "BarMdiChildrenListItem1"
        Me.BarMdiChildrenListItem1.Id = 64
        Me.BarMdiChildrenListItem1.Name = "BarMdiChildrenListItem1"
        '
        'BarToggleSwitchItem1
        '
        Me.BarToggleSwitchItem1.Caption = "BarToggleSwitchItem1"
        Me.BarToggleSwitchItem1.Id = 65
        Me.BarToggleSwitchItem1.Name = "BarToggleSwitchItem1"
        '
        'BarWorkspaceMenuItem1
        '
        Me.BarWorkspaceMenuItem1.Caption = "BarWorkspaceMenuItem1"
        Me.BarWorkspaceMenuItem1.Id = 66
        Me.BarWorkspaceMenuItem1.Name = "BarWorkspaceMenuItem1"
        Me.BarWorkspaceMenuItem1.WorkspaceManager = Me.WorkspaceManager1
        '
        'WorkspaceManager1
        '
        Me.WorkspaceManager1.TargetControl = Me
        Me.WorkspaceManager1.TransitionType = PushTransition1
        '
        'BarStaticItemModulo
        '
        Me.BarStaticItemModulo.Caption = "Módulo:"
        Me.BarStaticItemModulo.Id = 67
        Me.BarStaticItemModulo.Name = "BarStaticItemModulo"
        '
        'BBI_RefrescarMenus
        '
        Me.BBI_RefrescarMenus.Caption = "Refrescar Menús"
        Me.BBI_RefrescarMenus.Id = 71
        Me.BBI_RefrescarMenus.ImageOptions.SvgImage = CType(resources.GetObject("BBI_RefrescarMenus.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_RefrescarMenus.Name = "BBI_RefrescarMenus"
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Caption = "BarEditItem3"
        Me.BarEditItem3.Edit = Me.RepositoryItemMemoEdit1
        Me.BarEditItem3.Id = 72
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'BSI_Servidor
        '
        Me.BSI_Servidor.Caption = "Servidor"
        Me.BSI_Servidor.Id = 73
        Me.BSI_Servidor.Name = "BSI_Servidor"
        '
        'BSI_BBDD
        '
        Me.BSI_BBDD.Caption = "BBDD"
        Me.BSI_BBDD.Id = 74
        Me.BSI_BBDD.Name = "BSI_BBDD"
        '
        'BSI_Usuario
        '
        Me.BSI_Usuario.Caption = "Usuario"
        Me.BSI_Usuario.Id = 76
        Me.BSI_Usuario.Name = "BSI_Usuario"
        '
        'BSI_Perfil
        '
        Me.BSI_Perfil.Caption = "Perfil"
        Me.BSI_Perfil.Id = 77
        Me.BSI_Perfil.Name = "BSI_Perfil"
        '
        'BBI_Config
        '
        Me.BBI_Config.Caption = "Configuración"
        Me.BBI_Config.Id = 80
        Me.BBI_Config.ImageOptions.SvgImage = CType(resources.GetObject("BBI_Config.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_Config.Name = "BBI_Config"
        '
        'BBI_Entornos
        '
        Me.BBI_Entornos.Caption = "Entornos"
        Me.BBI_Entornos.Id = 82
        Me.BBI_Entornos.ImageOptions.SvgImage = CType(resources.GetObject("BBI_Entornos.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_Entornos.Name = "BBI_Entornos"
        '
        'BBI_Aplicaciones
        '
        Me.BBI_Aplicaciones.Caption = "Aplicaciones"
        Me.BBI_Aplicaciones.Id = 83
        Me.BBI_Aplicaciones.ImageOptions.SvgImage = CType(resources.GetObject("BBI_Aplicaciones.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_Aplicaciones.Name = "BBI_Aplicaciones"
        '
        'BBI_Prueba
        '
        Me.BBI_Prueba.Caption = "Prueba llamar a SGA"
        Me.BBI_Prueba.Id = 84
        Me.BBI_Prueba.Name = "BBI_Prueba"
        '
        'SkinPaletteRibbonGalleryBarItem1
        '
        Me.SkinPaletteRibbonGalleryBarItem1.Caption = "SkinPaletteRibbonGalleryBarItem1"
        Me.SkinPaletteRibbonGalleryBarItem1.Id = 88
        Me.SkinPaletteRibbonGalleryBarItem1.Name = "SkinPaletteRibbonGalleryBarItem1"
        '
        'SkinDropDownButtonItem1
        '
        Me.SkinDropDownButtonItem1.Id = 89
        Me.SkinDropDownButtonItem1.Name = "SkinDropDownButtonItem1"
        '
        'BSI_Fecha
        '
        Me.BSI_Fecha.Caption = "Fecha"
        Me.BSI_Fecha.Id = 90
        Me.BSI_Fecha.Name = "BSI_Fecha"
        '
        'BSI_Hora
        '
        Me.BSI_Hora.Caption = "Hora"
        Me.BSI_Hora.Id = 91
        Me.BSI_Hora.Name = "BSI_Hora"
        '
        'BBI_StrTextExtractor
        '
        Me.BBI_StrTextExtractor.Caption = "StrTextExtractor"
        Me.BBI_StrTextExtractor.Id = 93
        Me.BBI_StrTextExtractor.Name = "BBI_StrTextExtractor"
        '
        'BBI_Usuarios
        '
        Me.BBI_Usuarios.Caption = "Usuarios"
        Me.BBI_Usuarios.Id = 94
        Me.BBI_Usuarios.ImageOptions.SvgImage = CType(resources.GetObject("BBI_Usuarios.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_Usuarios.Name = "BBI_Usuarios"
        '
        'BBI_DiccionarioSistema
        '
        Me.BBI_DiccionarioSistema.Caption = "Diccionario Sistema"
        Me.BBI_DiccionarioSistema.Id = 95
        Me.BBI_DiccionarioSistema.ImageOptions.SvgImage = CType(resources.GetObject("BBI_DiccionarioSistema.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_DiccionarioSistema.Name = "BBI_DiccionarioSistema"
        '
        'BBI_ConfigSistema
        '
        Me.BBI_ConfigSistema.Caption = "Configuración Sistema"
        Me.BBI_ConfigSistema.Id = 96
        Me.BBI_ConfigSistema.ImageOptions.SvgImage = CType(resources.GetObject("BBI_ConfigSistema.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_ConfigSistema.Name = "BBI_ConfigSistema"
        '
        'BSI_Entorno
        '
        Me.BSI_Entorno.Caption = "Entorno"
        Me.BSI_Entorno.Id = 97
        Me.BSI_Entorno.Name = "BSI_Entorno"
        '
        'BSI_Aplicacion
        '
        Me.BSI_Aplicacion.Caption = "Aplicación"
        Me.BSI_Aplicacion.Id = 98
        Me.BSI_Aplicacion.Name = "BSI_Aplicacion"
        '
        'BBI_GestionCambios
        '
        Me.BBI_GestionCambios.Caption = "Gestión de Cambios"
        Me.BBI_GestionCambios.Id = 99
        Me.BBI_GestionCambios.Name = "BBI_GestionCambios"
        '
        'BBI_CambiarPassword
        '
        Me.BBI_CambiarPassword.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far
        Me.BBI_CambiarPassword.Caption = "Cambiar Password"
        Me.BBI_CambiarPassword.Id = 100
        Me.BBI_CambiarPassword.ImageOptions.SvgImage = CType(resources.GetObject("BBI_CambiarPassword.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBI_CambiarPassword.Name = "BBI_CambiarPassword"
        Me.BBI_CambiarPassword.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'RibbonPageArchivo
        '
        Me.RibbonPageArchivo.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RPG_Parametros, Me.RPG_Aplicaciones})
        Me.RibbonPageArchivo.Name = "RibbonPageArchivo"
        Me.RibbonPageArchivo.Text = "Archivo"
        '
        'RPG_Parametros
        '
        Me.RPG_Parametros.ItemLinks.Add(Me.BBI_RefrescarMenus)
        Me.RPG_Parametros.Name = "RPG_Parametros"
        Me.RPG_Parametros.Text = "Parámetros"
        '
        'RPG_Aplicaciones
        '
        Me.RPG_Aplicaciones.Name = "RPG_Aplicaciones"
        Me.RPG_Aplicaciones.Text = "Aplicaciones"
        '
        'RibbonPageVista
        '
        Me.RibbonPageVista.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribbonPageGroup})
        Me.RibbonPageVista.Name = "RibbonPageVista"
        Me.RibbonPageVista.Text = "Vista"
        '
        'ribbonPageGroup
        '
        Me.ribbonPageGroup.AllowTextClipping = False
        Me.ribbonPageGroup.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[True]
        Me.ribbonPageGroup.ItemLinks.Add(Me.SkinDropDownButtonItem1)
        Me.ribbonPageGroup.ItemLinks.Add(Me.skinRibbonGalleryBarItem)
        Me.ribbonPageGroup.ItemLinks.Add(Me.SkinPaletteRibbonGalleryBarItem1)
        Me.ribbonPageGroup.Name = "ribbonPageGroup"
        Me.ribbonPageGroup.Text = "Appearance"
        '
        'RibbonPageUtilidades
        '
        Me.RibbonPageUtilidades.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RPGBaseDeDatos, Me.RPGSetup, Me.RPGSistema, Me.RPGHerramientas})
        Me.RibbonPageUtilidades.Name = "RibbonPageUtilidades"
        Me.RibbonPageUtilidades.Text = "Utilidades"
        '
        'RPGBaseDeDatos
        '
        Me.RPGBaseDeDatos.ItemLinks.Add(Me.BBI_DiccionarioSistema)
        Me.RPGBaseDeDatos.ItemLinks.Add(Me.BBI_Diccionario)
        Me.RPGBaseDeDatos.Name = "RPGBaseDeDatos"
        Me.RPGBaseDeDatos.Text = "Base de datos"
        '
        'RPGSetup
        '
        Me.RPGSetup.ItemLinks.Add(Me.BBI_ConfigSistema)
        Me.RPGSetup.ItemLinks.Add(Me.BBI_Config)
        Me.RPGSetup.Name = "RPGSetup"
        Me.RPGSetup.Text = "Configuración"
        '
        'RPGSistema
        '
        Me.RPGSistema.ItemLinks.Add(Me.BBI_Usuarios)
        Me.RPGSistema.ItemLinks.Add(Me.BBI_Entornos)
        Me.RPGSistema.ItemLinks.Add(Me.BBI_Aplicaciones)
        Me.RPGSistema.Name = "RPGSistema"
        Me.RPGSistema.Text = "Sistema"
        '
        'RPGHerramientas
        '
        Me.RPGHerramientas.ItemLinks.Add(Me.BBI_StrTextExtractor)
        Me.RPGHerramientas.ItemLinks.Add(Me.BBI_GestionCambios)
        Me.RPGHerramientas.Name = "RPGHerramientas"
        Me.RPGHerramientas.Text = "Herramientas"
        '
        'ribbonStatusBar
        '
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Fecha, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Hora, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Servidor, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_BBDD, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Usuario, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Empleado, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Entorno, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Aplicacion, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BSI_Perfil, True)
        Me.ribbonStatusBar.ItemLinks.Add(Me.BBI_CambiarPassword, True)
        Me.ribbonStatusBar.Location = New System.Drawing.Point(0, 672)
        Me.ribbonStatusBar.Name = "ribbonStatusBar"
        Me.ribbonStatusBar.Ribbon = Me.ribbonControl
        Me.ribbonStatusBar.Size = New System.Drawing.Size(1232, 24)
        '
        'strAccordionControl
        '
        Me.strAccordionControl.Dock = System.Windows.Forms.DockStyle.Left
        Me.strAccordionControl.Location = New System.Drawing.Point(0, 158)
        Me.strAccordionControl.Name = "strAccordionControl"
        Me.strAccordionControl.ShowFilterControl = DevExpress.XtraBars.Navigation.ShowFilterControl.Never
        Me.strAccordionControl.Size = New System.Drawing.Size(201, 514)
        Me.strAccordionControl.TabIndex = 11
        Me.strAccordionControl.ViewType = DevExpress.XtraBars.Navigation.AccordionControlViewType.HamburgerMenu
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.MdiParent = Me
        Me.XtraTabbedMdiManager1.ToolTipController = Me.DefaultToolTipController1.DefaultController
        '
        'SplitterControl
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.SplitterControl, DevExpress.Utils.DefaultBoolean.[False])
        Me.SplitterControl.Location = New System.Drawing.Point(201, 158)
        Me.SplitterControl.Name = "SplitterControl"
        Me.SplitterControl.Size = New System.Drawing.Size(10, 514)
        Me.SplitterControl.TabIndex = 14
        Me.SplitterControl.TabStop = False
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 1000
        '
        'BSI_Empleado
        '
        Me.BSI_Empleado.Caption = "Empleado"
        Me.BSI_Empleado.Id = 101
        Me.BSI_Empleado.Name = "BSI_Empleado"
        '
        'FrmMain
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[False])
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1232, 696)
        Me.Controls.Add(Me.SplitterControl)
        Me.Controls.Add(Me.strAccordionControl)
        Me.Controls.Add(Me.ribbonStatusBar)
        Me.Controls.Add(Me.ribbonControl)
        Me.IsMdiContainer = True
        Me.Name = "FrmMain"
        Me.Ribbon = Me.ribbonControl
        Me.StatusBar = Me.ribbonStatusBar
        Me.Text = "StrGlobal"
        CType(Me.ribbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RIComboModulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.strAccordionControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents ribbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Private WithEvents RibbonPageVista As DevExpress.XtraBars.Ribbon.RibbonPage
    Private WithEvents ribbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents ribbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Private WithEvents skinRibbonGalleryBarItem As DevExpress.XtraBars.SkinRibbonGalleryBarItem
    Private WithEvents employeesBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents customersBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents barSubItemNavigation As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_Diccionario As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageUtilidades As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RPGBaseDeDatos As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageArchivo As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RPG_Parametros As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BEI_Modulos As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RIComboModulos As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarMdiChildrenListItem1 As DevExpress.XtraBars.BarMdiChildrenListItem
    Friend WithEvents BarToggleSwitchItem1 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarWorkspaceMenuItem1 As DevExpress.XtraBars.BarWorkspaceMenuItem
    Friend WithEvents BarStaticItemModulo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents strAccordionControl As StrAccordionControl
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents BBI_RefrescarMenus As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents WorkspaceManager1 As DevExpress.Utils.WorkspaceManager
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents BSI_Servidor As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents BSI_BBDD As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_Usuario As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_Perfil As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Timer As Timer
    Friend WithEvents BBI_Config As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RPGSetup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Entornos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Aplicaciones As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RPGSistema As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Prueba As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitterControl As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents SkinPaletteRibbonGalleryBarItem1 As DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem
    Friend WithEvents SkinDropDownButtonItem1 As DevExpress.XtraBars.SkinDropDownButtonItem
    Friend WithEvents BSI_Fecha As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_Hora As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RPG_Aplicaciones As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_StrTextExtractor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RPGHerramientas As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Usuarios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_DiccionarioSistema As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ConfigSistema As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Entorno As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_Aplicacion As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BBI_GestionCambios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_CambiarPassword As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Empleado As DevExpress.XtraBars.BarStaticItem
End Class
