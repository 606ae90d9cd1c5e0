Partial Class FMaestro
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMaestro))
        Me.SplitCGrupos = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridGrupos = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopGrupos = New DevExpress.XtraEditors.PanelControl()
        Me.CoGruposTipo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.TSB_Nuevo = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Editar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Enviar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ActualImprimir = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_ActualImprimir = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_ActualVistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_ActualVistaPrevia = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_Actual = New DevExpress.XtraBars.BarSubItem()
        Me.ActivarActualMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Anular = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Borrar = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Clonar = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Excelerator = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_Html = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_ActualEjecutarSQL = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_ActualExportarXML = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_ActualWF = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_WfIniciar = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_WfEjecutarTarea = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_WfFinalizados = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_Seleccion = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_SeleccionEnviar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionImprimir = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionVistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_AsignarGrupo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ActualizarCampo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionEventos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionActivar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionAnular = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionBorrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_SeleccionEjecutarSQL = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_SeleccionWF = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_Vinculos = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Opciones = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_Importar = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_Importar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ImportarDesdeBaseDatos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ImportarXML = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Filtros = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_FiltrosCampoFecha = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_OpcionesEjecutarSQL = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_CodigosAlternativos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_DocLineas = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_RellenaLista = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Lista = New DevExpress.XtraBars.BarSubItem()
        Me.CopiarListaMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_ImprimirLista = New DevExpress.XtraBars.BarSubItem()
        Me.ImprimirListaMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.VistaPreviaListaMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ImprimirListaIndicandoColumnasMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_ImprimirInforme = New DevExpress.XtraBars.BarSubItem()
        Me.ImprimirInformeMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.VistaPreviaInformeMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.TFormatoInforme = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.BarButtonItemModificarFormatoLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SnapLista = New DevExpress.XtraBars.BarButtonItem()
        Me.ImpresoraMenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Ver = New DevExpress.XtraBars.BarSubItem()
        Me.BarCheckVerGrupos = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckVerVinculos = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckVerWF = New DevExpress.XtraBars.BarCheckItem()
        Me.TNombre = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTNombre = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.CoAnulados = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BSI_InformesGenericos = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_InformesLista = New DevExpress.XtraBars.BarSubItem()
        Me.BSI_Listados = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_Ocultar = New DevExpress.XtraBars.BarButtonItem()
        Me.TSB_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.BSI_Info = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_ConexionPropiedades = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Propiedades = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GruposTipos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Grupos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Permisos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Restricciones = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_RLS = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Relaciones = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_RelacionesHijos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_RelacionesPadres = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_WF = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Traspasos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Equivalencias = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Eventos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SqlPredefinidas = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Tareas = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Recursos = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Excelerator = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Html = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_MailManager = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_SMTP = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_MailUsuarios = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Firmas = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GestionCambios = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Log = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_OpcionesListado = New DevExpress.XtraBars.BarSubItem()
        Me.BarCheckItemActualizarAlTeclear = New DevExpress.XtraBars.BarCheckItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItemCarpetaConfiguracion = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_LayoutGrid = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_ArchivoGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_RestaurarGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_LayoutMenus = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_LayoutMenusArchivo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_LayoutMenusGuardar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_LayoutMenusRestaurar = New DevExpress.XtraBars.BarButtonItem()
        Me.CoLista = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BBI_DefinirListados = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_TareasPendientes = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Vinculos = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.DockM = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BSI_Imprimir = New DevExpress.XtraBars.BarSubItem()
        Me.Impresora2MenuItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ModificarFormatoFicha = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Filtros = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ActualEjecutarSql = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_SeleccionWorkFlow = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.LTipoGrupo = New DevExpress.XtraEditors.LabelControl()
        Me.SplitCVinculos = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitCWF = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GrLista = New DevExpress.XtraGrid.GridControl()
        Me.gridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.TimerFiltroNombre = New System.Windows.Forms.Timer(Me.components)
        Me.PopupMenuActual = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PopupMenuSeleccion = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.ChVerWF = New DevExpress.XtraEditors.CheckEdit()
        Me.LListaDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.ChVerVinculos = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerGrupos = New DevExpress.XtraEditors.CheckEdit()
        Me.GrFiltroFecha = New DorraLor.GroupControlFechas()
        Me.BBI_Informes = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_ActualListados = New DevExpress.XtraBars.BarSubItem()
        CType(Me.SplitCGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCGrupos.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCGrupos.Panel1.SuspendLayout()
        CType(Me.SplitCGrupos.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCGrupos.Panel2.SuspendLayout()
        Me.SplitCGrupos.SuspendLayout()
        CType(Me.GridGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopGrupos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopGrupos.SuspendLayout()
        CType(Me.CoGruposTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTNombre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCVinculos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCVinculos.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVinculos.Panel1.SuspendLayout()
        CType(Me.SplitCVinculos.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVinculos.SuspendLayout()
        CType(Me.SplitCWF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCWF.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCWF.Panel1.SuspendLayout()
        CType(Me.SplitCWF.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCWF.SuspendLayout()
        CType(Me.GrLista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuActual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuSeleccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.ChVerWF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerVinculos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerGrupos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitCGrupos
        '
        resources.ApplyResources(Me.SplitCGrupos, "SplitCGrupos")
        Me.SplitCGrupos.Name = "SplitCGrupos"
        '
        'SplitCGrupos.Panel1
        '
        Me.SplitCGrupos.Panel1.Controls.Add(Me.GridGrupos)
        Me.SplitCGrupos.Panel1.Controls.Add(Me.PanelTopGrupos)
        resources.ApplyResources(Me.SplitCGrupos.Panel1, "SplitCGrupos.Panel1")
        '
        'SplitCGrupos.Panel2
        '
        Me.SplitCGrupos.Panel2.Controls.Add(Me.SplitCVinculos)
        resources.ApplyResources(Me.SplitCGrupos.Panel2, "SplitCGrupos.Panel2")
        Me.SplitCGrupos.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
        Me.SplitCGrupos.SplitterPosition = 201
        '
        'GridGrupos
        '
        resources.ApplyResources(Me.GridGrupos, "GridGrupos")
        Me.GridGrupos.MainView = Me.GridView2
        Me.GridGrupos.Name = "GridGrupos"
        Me.GridGrupos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GridView2.GridControl = Me.GridGrupos
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PanelTopGrupos
        '
        Me.PanelTopGrupos.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTopGrupos.Controls.Add(Me.CoGruposTipo)
        Me.PanelTopGrupos.Controls.Add(Me.LTipoGrupo)
        resources.ApplyResources(Me.PanelTopGrupos, "PanelTopGrupos")
        Me.PanelTopGrupos.Name = "PanelTopGrupos"
        '
        'CoGruposTipo
        '
        resources.ApplyResources(Me.CoGruposTipo, "CoGruposTipo")
        Me.CoGruposTipo.MenuManager = Me.BarManager1
        Me.CoGruposTipo.Name = "CoGruposTipo"
        Me.CoGruposTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("CoGruposTipo.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockManager = Me.DockM
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.TNombre, Me.CoAnulados, Me.TSB_Cerrar, Me.TSB_Nuevo, Me.TSB_Editar, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarEditItem3, Me.BarEditItem4, Me.BSI_Imprimir, Me.BBI_ActualImprimir, Me.BBI_ActualVistaPrevia, Me.Impresora2MenuItem, Me.TSB_Clonar, Me.TSB_Anular, Me.TSB_Borrar, Me.TSB_Lista, Me.ImprimirListaMenuItem, Me.CopiarListaMenuItem, Me.ImprimirInformeMenuItem, Me.VistaPreviaInformeMenuItem, Me.TFormatoInforme, Me.ImpresoraMenuItem, Me.VistaPreviaListaMenuItem, Me.ImprimirListaIndicandoColumnasMenuItem, Me.BBI_ModificarFormatoFicha, Me.BarButtonItemModificarFormatoLista, Me.BSI_OpcionesListado, Me.BarCheckItemActualizarAlTeclear, Me.BarButtonItemCarpetaConfiguracion, Me.BBI_RestaurarGrid, Me.BBI_Importar, Me.BSI_Info, Me.BBI_Propiedades, Me.BBI_Log, Me.BBI_RellenaLista, Me.BSI_ImprimirLista, Me.BSI_ImprimirInforme, Me.BBI_SnapLista, Me.BSI_Opciones, Me.BSI_Importar, Me.BBI_ImportarDesdeBaseDatos, Me.BBI_DocLineas, Me.BSI_Actual, Me.BSI_Seleccion, Me.ActivarActualMenuItem, Me.BBI_ArchivoGrid, Me.BarSubItem2, Me.BSI_LayoutGrid, Me.BSI_LayoutMenus, Me.BBI_LayoutMenusGuardar, Me.BBI_LayoutMenusRestaurar, Me.BBI_LayoutMenusArchivo, Me.BBI_SeleccionImprimir, Me.BBI_SeleccionVistaPrevia, Me.BBI_ActualizarCampo, Me.BBI_SeleccionEventos, Me.BarButtonItem1, Me.BBI_SeleccionAnular, Me.BBI_SeleccionBorrar, Me.CoLista, Me.BBI_DefinirListados, Me.BSI_Listados, Me.BBI_Filtros, Me.BSI_Filtros, Me.BBI_FiltrosCampoFecha, Me.BBI_Permisos, Me.BBI_Tareas, Me.BBI_TareasPendientes, Me.BBI_Restricciones, Me.BBI_ConexionPropiedades, Me.BBI_Eventos, Me.BBI_Vinculos, Me.BBI_GruposTipos, Me.BBI_Grupos, Me.BSI_Ver, Me.BarCheckVerGrupos, Me.BBI_AsignarGrupo, Me.BBI_ActualEjecutarSql, Me.BSI_ActualEjecutarSQL, Me.BSI_SeleccionEjecutarSQL, Me.BSI_OpcionesEjecutarSQL, Me.BBI_SqlPredefinidas, Me.BBI_RLS, Me.BSI_Relaciones, Me.BBI_RelacionesHijos, Me.BBI_RelacionesPadres, Me.BSI_Excelerator, Me.BBI_Excelerator, Me.BBI_ActualExportarXML, Me.BBI_ImportarXML, Me.BBI_CodigosAlternativos, Me.BarCheckVerVinculos, Me.BSI_Vinculos, Me.BBI_Enviar, Me.BBI_SeleccionEnviar, Me.BSI_MailManager, Me.BBI_SMTP, Me.BBI_MailUsuarios, Me.BBI_Firmas, Me.BBI_Ocultar, Me.BBI_SeleccionActivar, Me.BBI_Equivalencias, Me.BBI_Traspasos, Me.BBI_Recursos, Me.BBI_GestionCambios, Me.BBI_Html, Me.BSI_Html, Me.BBI_SeleccionWorkFlow, Me.BBI_WF, Me.BSI_ActualWF, Me.BSI_SeleccionWF, Me.BarCheckVerWF, Me.BSI_ActualVistaPrevia, Me.BSI_InformesLista, Me.BarStaticItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarStaticItem2, Me.BSI_InformesGenericos, Me.BSI_ActualImprimir, Me.BSI_WfIniciar, Me.BSI_WfEjecutarTarea, Me.BSI_WfFinalizados, Me.BBI_Informes, Me.BSI_ActualListados})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 164
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemTNombre, Me.RepositoryItemTextEdit2, Me.RepositoryItemComboBox2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemButtonEdit1, Me.RepositoryItemButtonEdit2, Me.RepositoryItemComboBox3, Me.RepositoryItemCheckEdit1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Herramientas"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(229, 167)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_Nuevo), New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_Editar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Enviar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ActualImprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ActualImprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ActualVistaPrevia), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ActualVistaPrevia), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Actual, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Seleccion, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Vinculos, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Opciones, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_DocLineas)})
        resources.ApplyResources(Me.Bar1, "Bar1")
        '
        'TSB_Nuevo
        '
        resources.ApplyResources(Me.TSB_Nuevo, "TSB_Nuevo")
        Me.TSB_Nuevo.Id = 7
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'TSB_Editar
        '
        resources.ApplyResources(Me.TSB_Editar, "TSB_Editar")
        Me.TSB_Editar.Id = 8
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Enviar
        '
        resources.ApplyResources(Me.BBI_Enviar, "BBI_Enviar")
        Me.BBI_Enviar.Id = 125
        Me.BBI_Enviar.ImageOptions.Image = CType(resources.GetObject("BBI_Enviar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Enviar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Enviar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Enviar.Name = "BBI_Enviar"
        '
        'BBI_ActualImprimir
        '
        resources.ApplyResources(Me.BBI_ActualImprimir, "BBI_ActualImprimir")
        Me.BBI_ActualImprimir.Id = 18
        Me.BBI_ActualImprimir.Name = "BBI_ActualImprimir"
        '
        'BSI_ActualImprimir
        '
        resources.ApplyResources(Me.BSI_ActualImprimir, "BSI_ActualImprimir")
        Me.BSI_ActualImprimir.Id = 156
        Me.BSI_ActualImprimir.Name = "BSI_ActualImprimir"
        Me.BSI_ActualImprimir.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_ActualVistaPrevia
        '
        resources.ApplyResources(Me.BBI_ActualVistaPrevia, "BBI_ActualVistaPrevia")
        Me.BBI_ActualVistaPrevia.Id = 19
        Me.BBI_ActualVistaPrevia.Name = "BBI_ActualVistaPrevia"
        '
        'BSI_ActualVistaPrevia
        '
        resources.ApplyResources(Me.BSI_ActualVistaPrevia, "BSI_ActualVistaPrevia")
        Me.BSI_ActualVistaPrevia.Id = 148
        Me.BSI_ActualVistaPrevia.Name = "BSI_ActualVistaPrevia"
        Me.BSI_ActualVistaPrevia.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BSI_Actual
        '
        resources.ApplyResources(Me.BSI_Actual, "BSI_Actual")
        Me.BSI_Actual.Id = 67
        Me.BSI_Actual.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_Editar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ActualImprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ActualImprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ActualVistaPrevia), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ActualVistaPrevia), New DevExpress.XtraBars.LinkPersistInfo(Me.ActivarActualMenuItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_Anular), New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_Borrar), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.TSB_Clonar, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ActualListados, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Excelerator), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Html), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ActualEjecutarSQL), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ActualExportarXML, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ActualWF)})
        Me.BSI_Actual.Name = "BSI_Actual"
        '
        'ActivarActualMenuItem
        '
        resources.ApplyResources(Me.ActivarActualMenuItem, "ActivarActualMenuItem")
        Me.ActivarActualMenuItem.Id = 69
        Me.ActivarActualMenuItem.Name = "ActivarActualMenuItem"
        '
        'TSB_Anular
        '
        resources.ApplyResources(Me.TSB_Anular, "TSB_Anular")
        Me.TSB_Anular.Id = 24
        Me.TSB_Anular.Name = "TSB_Anular"
        Me.TSB_Anular.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'TSB_Borrar
        '
        resources.ApplyResources(Me.TSB_Borrar, "TSB_Borrar")
        Me.TSB_Borrar.Id = 25
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'TSB_Clonar
        '
        resources.ApplyResources(Me.TSB_Clonar, "TSB_Clonar")
        Me.TSB_Clonar.Id = 22
        Me.TSB_Clonar.Name = "TSB_Clonar"
        '
        'BSI_Excelerator
        '
        resources.ApplyResources(Me.BSI_Excelerator, "BSI_Excelerator")
        Me.BSI_Excelerator.Enabled = False
        Me.BSI_Excelerator.Id = 117
        Me.BSI_Excelerator.Name = "BSI_Excelerator"
        '
        'BSI_Html
        '
        resources.ApplyResources(Me.BSI_Html, "BSI_Html")
        Me.BSI_Html.Enabled = False
        Me.BSI_Html.Id = 139
        Me.BSI_Html.Name = "BSI_Html"
        '
        'BSI_ActualEjecutarSQL
        '
        resources.ApplyResources(Me.BSI_ActualEjecutarSQL, "BSI_ActualEjecutarSQL")
        Me.BSI_ActualEjecutarSQL.Id = 107
        Me.BSI_ActualEjecutarSQL.Name = "BSI_ActualEjecutarSQL"
        '
        'BBI_ActualExportarXML
        '
        resources.ApplyResources(Me.BBI_ActualExportarXML, "BBI_ActualExportarXML")
        Me.BBI_ActualExportarXML.Id = 119
        Me.BBI_ActualExportarXML.Name = "BBI_ActualExportarXML"
        '
        'BSI_ActualWF
        '
        resources.ApplyResources(Me.BSI_ActualWF, "BSI_ActualWF")
        Me.BSI_ActualWF.Id = 143
        Me.BSI_ActualWF.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_WfIniciar), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_WfEjecutarTarea), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_WfFinalizados)})
        Me.BSI_ActualWF.Name = "BSI_ActualWF"
        '
        'BSI_WfIniciar
        '
        resources.ApplyResources(Me.BSI_WfIniciar, "BSI_WfIniciar")
        Me.BSI_WfIniciar.Id = 157
        Me.BSI_WfIniciar.Name = "BSI_WfIniciar"
        '
        'BSI_WfEjecutarTarea
        '
        resources.ApplyResources(Me.BSI_WfEjecutarTarea, "BSI_WfEjecutarTarea")
        Me.BSI_WfEjecutarTarea.Id = 158
        Me.BSI_WfEjecutarTarea.Name = "BSI_WfEjecutarTarea"
        '
        'BSI_WfFinalizados
        '
        resources.ApplyResources(Me.BSI_WfFinalizados, "BSI_WfFinalizados")
        Me.BSI_WfFinalizados.Id = 159
        Me.BSI_WfFinalizados.Name = "BSI_WfFinalizados"
        '
        'BSI_Seleccion
        '
        resources.ApplyResources(Me.BSI_Seleccion, "BSI_Seleccion")
        Me.BSI_Seleccion.Id = 68
        Me.BSI_Seleccion.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionEnviar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionImprimir), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionVistaPrevia), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_AsignarGrupo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ActualizarCampo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionEventos, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionActivar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionAnular), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionBorrar), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_SeleccionEjecutarSQL, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_SeleccionWF, True)})
        Me.BSI_Seleccion.Name = "BSI_Seleccion"
        '
        'BBI_SeleccionEnviar
        '
        resources.ApplyResources(Me.BBI_SeleccionEnviar, "BBI_SeleccionEnviar")
        Me.BBI_SeleccionEnviar.Id = 126
        Me.BBI_SeleccionEnviar.ImageOptions.Image = CType(resources.GetObject("BBI_SeleccionEnviar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_SeleccionEnviar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_SeleccionEnviar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_SeleccionEnviar.Name = "BBI_SeleccionEnviar"
        '
        'BBI_SeleccionImprimir
        '
        resources.ApplyResources(Me.BBI_SeleccionImprimir, "BBI_SeleccionImprimir")
        Me.BBI_SeleccionImprimir.Id = 77
        Me.BBI_SeleccionImprimir.Name = "BBI_SeleccionImprimir"
        '
        'BBI_SeleccionVistaPrevia
        '
        resources.ApplyResources(Me.BBI_SeleccionVistaPrevia, "BBI_SeleccionVistaPrevia")
        Me.BBI_SeleccionVistaPrevia.Id = 78
        Me.BBI_SeleccionVistaPrevia.Name = "BBI_SeleccionVistaPrevia"
        '
        'BBI_AsignarGrupo
        '
        resources.ApplyResources(Me.BBI_AsignarGrupo, "BBI_AsignarGrupo")
        Me.BBI_AsignarGrupo.Id = 103
        Me.BBI_AsignarGrupo.Name = "BBI_AsignarGrupo"
        Me.BBI_AsignarGrupo.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInMenus
        '
        'BBI_ActualizarCampo
        '
        resources.ApplyResources(Me.BBI_ActualizarCampo, "BBI_ActualizarCampo")
        Me.BBI_ActualizarCampo.Id = 79
        Me.BBI_ActualizarCampo.Name = "BBI_ActualizarCampo"
        '
        'BBI_SeleccionEventos
        '
        resources.ApplyResources(Me.BBI_SeleccionEventos, "BBI_SeleccionEventos")
        Me.BBI_SeleccionEventos.Id = 80
        Me.BBI_SeleccionEventos.Name = "BBI_SeleccionEventos"
        '
        'BBI_SeleccionActivar
        '
        resources.ApplyResources(Me.BBI_SeleccionActivar, "BBI_SeleccionActivar")
        Me.BBI_SeleccionActivar.Id = 133
        Me.BBI_SeleccionActivar.Name = "BBI_SeleccionActivar"
        Me.BBI_SeleccionActivar.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInMenus
        '
        'BBI_SeleccionAnular
        '
        resources.ApplyResources(Me.BBI_SeleccionAnular, "BBI_SeleccionAnular")
        Me.BBI_SeleccionAnular.Id = 82
        Me.BBI_SeleccionAnular.Name = "BBI_SeleccionAnular"
        '
        'BBI_SeleccionBorrar
        '
        resources.ApplyResources(Me.BBI_SeleccionBorrar, "BBI_SeleccionBorrar")
        Me.BBI_SeleccionBorrar.Id = 83
        Me.BBI_SeleccionBorrar.Name = "BBI_SeleccionBorrar"
        '
        'BSI_SeleccionEjecutarSQL
        '
        resources.ApplyResources(Me.BSI_SeleccionEjecutarSQL, "BSI_SeleccionEjecutarSQL")
        Me.BSI_SeleccionEjecutarSQL.Id = 108
        Me.BSI_SeleccionEjecutarSQL.Name = "BSI_SeleccionEjecutarSQL"
        '
        'BSI_SeleccionWF
        '
        resources.ApplyResources(Me.BSI_SeleccionWF, "BSI_SeleccionWF")
        Me.BSI_SeleccionWF.Enabled = False
        Me.BSI_SeleccionWF.Id = 144
        Me.BSI_SeleccionWF.Name = "BSI_SeleccionWF"
        '
        'BBI_Vinculos
        '
        resources.ApplyResources(Me.BBI_Vinculos, "BBI_Vinculos")
        Me.BBI_Vinculos.Id = 98
        Me.BBI_Vinculos.Name = "BBI_Vinculos"
        '
        'BSI_Opciones
        '
        resources.ApplyResources(Me.BSI_Opciones, "BSI_Opciones")
        Me.BSI_Opciones.Id = 60
        Me.BSI_Opciones.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Importar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Filtros, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_OpcionesEjecutarSQL, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_CodigosAlternativos, True)})
        Me.BSI_Opciones.Name = "BSI_Opciones"
        '
        'BSI_Importar
        '
        resources.ApplyResources(Me.BSI_Importar, "BSI_Importar")
        Me.BSI_Importar.Id = 61
        Me.BSI_Importar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Importar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ImportarDesdeBaseDatos), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ImportarXML)})
        Me.BSI_Importar.Name = "BSI_Importar"
        '
        'BBI_Importar
        '
        resources.ApplyResources(Me.BBI_Importar, "BBI_Importar")
        Me.BBI_Importar.Id = 48
        Me.BBI_Importar.ImageOptions.Image = My.Resources.Resources.Importar_16x16
        Me.BBI_Importar.ImageOptions.LargeImage = My.Resources.Resources.Importar_32x32
        Me.BBI_Importar.Name = "BBI_Importar"
        '
        'BBI_ImportarDesdeBaseDatos
        '
        resources.ApplyResources(Me.BBI_ImportarDesdeBaseDatos, "BBI_ImportarDesdeBaseDatos")
        Me.BBI_ImportarDesdeBaseDatos.Id = 62
        Me.BBI_ImportarDesdeBaseDatos.ImageOptions.Image = My.Resources.Resources.AddNewDataSource_16x16
        Me.BBI_ImportarDesdeBaseDatos.ImageOptions.LargeImage = My.Resources.Resources.AddNewDataSource_32x32
        Me.BBI_ImportarDesdeBaseDatos.Name = "BBI_ImportarDesdeBaseDatos"
        '
        'BBI_ImportarXML
        '
        resources.ApplyResources(Me.BBI_ImportarXML, "BBI_ImportarXML")
        Me.BBI_ImportarXML.Id = 120
        Me.BBI_ImportarXML.ImageOptions.Image = CType(resources.GetObject("BBI_ImportarXML.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_ImportarXML.ImageOptions.LargeImage = CType(resources.GetObject("BBI_ImportarXML.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_ImportarXML.Name = "BBI_ImportarXML"
        '
        'BSI_Filtros
        '
        resources.ApplyResources(Me.BSI_Filtros, "BSI_Filtros")
        Me.BSI_Filtros.Id = 88
        Me.BSI_Filtros.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_FiltrosCampoFecha)})
        Me.BSI_Filtros.Name = "BSI_Filtros"
        '
        'BBI_FiltrosCampoFecha
        '
        resources.ApplyResources(Me.BBI_FiltrosCampoFecha, "BBI_FiltrosCampoFecha")
        Me.BBI_FiltrosCampoFecha.Id = 89
        Me.BBI_FiltrosCampoFecha.Name = "BBI_FiltrosCampoFecha"
        '
        'BSI_OpcionesEjecutarSQL
        '
        resources.ApplyResources(Me.BSI_OpcionesEjecutarSQL, "BSI_OpcionesEjecutarSQL")
        Me.BSI_OpcionesEjecutarSQL.Id = 110
        Me.BSI_OpcionesEjecutarSQL.Name = "BSI_OpcionesEjecutarSQL"
        '
        'BBI_CodigosAlternativos
        '
        resources.ApplyResources(Me.BBI_CodigosAlternativos, "BBI_CodigosAlternativos")
        Me.BBI_CodigosAlternativos.Id = 121
        Me.BBI_CodigosAlternativos.Name = "BBI_CodigosAlternativos"
        '
        'BBI_DocLineas
        '
        resources.ApplyResources(Me.BBI_DocLineas, "BBI_DocLineas")
        Me.BBI_DocLineas.Id = 63
        Me.BBI_DocLineas.Name = "BBI_DocLineas"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Menú principal"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RellenaLista), New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_Lista), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Ver, True), New DevExpress.XtraBars.LinkPersistInfo(Me.TNombre, True), New DevExpress.XtraBars.LinkPersistInfo(Me.CoAnulados), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_InformesGenericos), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_InformesLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Listados), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Ocultar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.TSB_Cerrar)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.Bar2, "Bar2")
        '
        'BBI_RellenaLista
        '
        resources.ApplyResources(Me.BBI_RellenaLista, "BBI_RellenaLista")
        Me.BBI_RellenaLista.Id = 55
        Me.BBI_RellenaLista.Name = "BBI_RellenaLista"
        '
        'TSB_Lista
        '
        resources.ApplyResources(Me.TSB_Lista, "TSB_Lista")
        Me.TSB_Lista.Id = 26
        Me.TSB_Lista.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.CopiarListaMenuItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ImprimirLista, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_ImprimirInforme), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SnapLista), New DevExpress.XtraBars.LinkPersistInfo(Me.ImpresoraMenuItem, True)})
        Me.TSB_Lista.Name = "TSB_Lista"
        Me.TSB_Lista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'CopiarListaMenuItem
        '
        resources.ApplyResources(Me.CopiarListaMenuItem, "CopiarListaMenuItem")
        Me.CopiarListaMenuItem.Id = 29
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        '
        'BSI_ImprimirLista
        '
        resources.ApplyResources(Me.BSI_ImprimirLista, "BSI_ImprimirLista")
        Me.BSI_ImprimirLista.Id = 56
        Me.BSI_ImprimirLista.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ImprimirListaMenuItem), New DevExpress.XtraBars.LinkPersistInfo(Me.VistaPreviaListaMenuItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ImprimirListaIndicandoColumnasMenuItem, True)})
        Me.BSI_ImprimirLista.Name = "BSI_ImprimirLista"
        '
        'ImprimirListaMenuItem
        '
        resources.ApplyResources(Me.ImprimirListaMenuItem, "ImprimirListaMenuItem")
        Me.ImprimirListaMenuItem.Id = 28
        Me.ImprimirListaMenuItem.ImageOptions.Image = My.Resources.Resources.Print_16x16
        Me.ImprimirListaMenuItem.ImageOptions.LargeImage = My.Resources.Resources.Print_32x32
        Me.ImprimirListaMenuItem.Name = "ImprimirListaMenuItem"
        '
        'VistaPreviaListaMenuItem
        '
        resources.ApplyResources(Me.VistaPreviaListaMenuItem, "VistaPreviaListaMenuItem")
        Me.VistaPreviaListaMenuItem.Id = 37
        Me.VistaPreviaListaMenuItem.ImageOptions.Image = My.Resources.Resources.Preview_16x16
        Me.VistaPreviaListaMenuItem.ImageOptions.LargeImage = My.Resources.Resources.Preview_32x32
        Me.VistaPreviaListaMenuItem.Name = "VistaPreviaListaMenuItem"
        '
        'ImprimirListaIndicandoColumnasMenuItem
        '
        resources.ApplyResources(Me.ImprimirListaIndicandoColumnasMenuItem, "ImprimirListaIndicandoColumnasMenuItem")
        Me.ImprimirListaIndicandoColumnasMenuItem.Id = 38
        Me.ImprimirListaIndicandoColumnasMenuItem.Name = "ImprimirListaIndicandoColumnasMenuItem"
        '
        'BSI_ImprimirInforme
        '
        resources.ApplyResources(Me.BSI_ImprimirInforme, "BSI_ImprimirInforme")
        Me.BSI_ImprimirInforme.Id = 57
        Me.BSI_ImprimirInforme.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ImprimirInformeMenuItem), New DevExpress.XtraBars.LinkPersistInfo(Me.VistaPreviaInformeMenuItem), New DevExpress.XtraBars.LinkPersistInfo(Me.TFormatoInforme), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemModificarFormatoLista)})
        Me.BSI_ImprimirInforme.Name = "BSI_ImprimirInforme"
        '
        'ImprimirInformeMenuItem
        '
        resources.ApplyResources(Me.ImprimirInformeMenuItem, "ImprimirInformeMenuItem")
        Me.ImprimirInformeMenuItem.Id = 30
        Me.ImprimirInformeMenuItem.ImageOptions.Image = My.Resources.Resources.Print_16x16
        Me.ImprimirInformeMenuItem.ImageOptions.LargeImage = My.Resources.Resources.Print_32x32
        Me.ImprimirInformeMenuItem.Name = "ImprimirInformeMenuItem"
        '
        'VistaPreviaInformeMenuItem
        '
        resources.ApplyResources(Me.VistaPreviaInformeMenuItem, "VistaPreviaInformeMenuItem")
        Me.VistaPreviaInformeMenuItem.Id = 31
        Me.VistaPreviaInformeMenuItem.ImageOptions.Image = My.Resources.Resources.Preview_16x16
        Me.VistaPreviaInformeMenuItem.ImageOptions.LargeImage = My.Resources.Resources.Preview_32x32
        Me.VistaPreviaInformeMenuItem.Name = "VistaPreviaInformeMenuItem"
        '
        'TFormatoInforme
        '
        resources.ApplyResources(Me.TFormatoInforme, "TFormatoInforme")
        Me.TFormatoInforme.Edit = Me.RepositoryItemButtonEdit2
        Me.TFormatoInforme.Id = 32
        Me.TFormatoInforme.Name = "TFormatoInforme"
        '
        'RepositoryItemButtonEdit2
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit2, "RepositoryItemButtonEdit2")
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'BarButtonItemModificarFormatoLista
        '
        resources.ApplyResources(Me.BarButtonItemModificarFormatoLista, "BarButtonItemModificarFormatoLista")
        Me.BarButtonItemModificarFormatoLista.Id = 41
        Me.BarButtonItemModificarFormatoLista.Name = "BarButtonItemModificarFormatoLista"
        '
        'BBI_SnapLista
        '
        resources.ApplyResources(Me.BBI_SnapLista, "BBI_SnapLista")
        Me.BBI_SnapLista.Id = 59
        Me.BBI_SnapLista.ImageOptions.Image = My.Resources.Resources.Template_16x16
        Me.BBI_SnapLista.ImageOptions.LargeImage = My.Resources.Resources.Template_32x32
        Me.BBI_SnapLista.Name = "BBI_SnapLista"
        '
        'ImpresoraMenuItem
        '
        resources.ApplyResources(Me.ImpresoraMenuItem, "ImpresoraMenuItem")
        Me.ImpresoraMenuItem.Id = 34
        Me.ImpresoraMenuItem.Name = "ImpresoraMenuItem"
        '
        'BSI_Ver
        '
        resources.ApplyResources(Me.BSI_Ver, "BSI_Ver")
        Me.BSI_Ver.Id = 101
        Me.BSI_Ver.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckVerGrupos), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckVerVinculos), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckVerWF)})
        Me.BSI_Ver.Name = "BSI_Ver"
        '
        'BarCheckVerGrupos
        '
        resources.ApplyResources(Me.BarCheckVerGrupos, "BarCheckVerGrupos")
        Me.BarCheckVerGrupos.Id = 102
        Me.BarCheckVerGrupos.Name = "BarCheckVerGrupos"
        Me.BarCheckVerGrupos.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarCheckVerVinculos
        '
        resources.ApplyResources(Me.BarCheckVerVinculos, "BarCheckVerVinculos")
        Me.BarCheckVerVinculos.Id = 123
        Me.BarCheckVerVinculos.Name = "BarCheckVerVinculos"
        Me.BarCheckVerVinculos.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarCheckVerWF
        '
        resources.ApplyResources(Me.BarCheckVerWF, "BarCheckVerWF")
        Me.BarCheckVerWF.Id = 147
        Me.BarCheckVerWF.Name = "BarCheckVerWF"
        Me.BarCheckVerWF.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'TNombre
        '
        resources.ApplyResources(Me.TNombre, "TNombre")
        Me.TNombre.Edit = Me.RepositoryItemTNombre
        Me.TNombre.Id = 3
        Me.TNombre.Name = "TNombre"
        Me.TNombre.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'RepositoryItemTNombre
        '
        resources.ApplyResources(Me.RepositoryItemTNombre, "RepositoryItemTNombre")
        Me.RepositoryItemTNombre.Name = "RepositoryItemTNombre"
        '
        'CoAnulados
        '
        resources.ApplyResources(Me.CoAnulados, "CoAnulados")
        Me.CoAnulados.Edit = Me.RepositoryItemComboBox2
        Me.CoAnulados.Id = 5
        Me.CoAnulados.Name = "CoAnulados"
        '
        'RepositoryItemComboBox2
        '
        resources.ApplyResources(Me.RepositoryItemComboBox2, "RepositoryItemComboBox2")
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemComboBox2.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'BSI_InformesGenericos
        '
        resources.ApplyResources(Me.BSI_InformesGenericos, "BSI_InformesGenericos")
        Me.BSI_InformesGenericos.Id = 155
        Me.BSI_InformesGenericos.Name = "BSI_InformesGenericos"
        '
        'BSI_InformesLista
        '
        resources.ApplyResources(Me.BSI_InformesLista, "BSI_InformesLista")
        Me.BSI_InformesLista.Id = 150
        Me.BSI_InformesLista.Name = "BSI_InformesLista"
        '
        'BSI_Listados
        '
        resources.ApplyResources(Me.BSI_Listados, "BSI_Listados")
        Me.BSI_Listados.Id = 86
        Me.BSI_Listados.Name = "BSI_Listados"
        Me.BSI_Listados.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Ocultar
        '
        resources.ApplyResources(Me.BBI_Ocultar, "BBI_Ocultar")
        Me.BBI_Ocultar.Id = 132
        Me.BBI_Ocultar.Name = "BBI_Ocultar"
        Me.BBI_Ocultar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'TSB_Cerrar
        '
        resources.ApplyResources(Me.TSB_Cerrar, "TSB_Cerrar")
        Me.TSB_Cerrar.Id = 6
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar3
        '
        Me.Bar3.BarName = "Barra de estado"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Info), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_OpcionesListado, True), New DevExpress.XtraBars.LinkPersistInfo(Me.CoLista, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_TareasPendientes, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Vinculos)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.Bar3, "Bar3")
        '
        'BSI_Info
        '
        resources.ApplyResources(Me.BSI_Info, "BSI_Info")
        Me.BSI_Info.Id = 50
        Me.BSI_Info.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ConexionPropiedades), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Propiedades), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GruposTipos, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Grupos), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Permisos, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Restricciones), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RLS), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Relaciones), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_WF, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Traspasos), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Equivalencias), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Eventos), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SqlPredefinidas), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Tareas), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Recursos), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Informes, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_DefinirListados), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Excelerator), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Html), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_MailManager, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GestionCambios, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Log)})
        Me.BSI_Info.Name = "BSI_Info"
        Me.BSI_Info.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BBI_ConexionPropiedades
        '
        resources.ApplyResources(Me.BBI_ConexionPropiedades, "BBI_ConexionPropiedades")
        Me.BBI_ConexionPropiedades.Id = 96
        Me.BBI_ConexionPropiedades.Name = "BBI_ConexionPropiedades"
        '
        'BBI_Propiedades
        '
        resources.ApplyResources(Me.BBI_Propiedades, "BBI_Propiedades")
        Me.BBI_Propiedades.Id = 51
        Me.BBI_Propiedades.Name = "BBI_Propiedades"
        '
        'BBI_GruposTipos
        '
        resources.ApplyResources(Me.BBI_GruposTipos, "BBI_GruposTipos")
        Me.BBI_GruposTipos.Id = 99
        Me.BBI_GruposTipos.Name = "BBI_GruposTipos"
        '
        'BBI_Grupos
        '
        resources.ApplyResources(Me.BBI_Grupos, "BBI_Grupos")
        Me.BBI_Grupos.Id = 100
        Me.BBI_Grupos.Name = "BBI_Grupos"
        '
        'BBI_Permisos
        '
        resources.ApplyResources(Me.BBI_Permisos, "BBI_Permisos")
        Me.BBI_Permisos.Id = 92
        Me.BBI_Permisos.Name = "BBI_Permisos"
        '
        'BBI_Restricciones
        '
        resources.ApplyResources(Me.BBI_Restricciones, "BBI_Restricciones")
        Me.BBI_Restricciones.Id = 95
        Me.BBI_Restricciones.Name = "BBI_Restricciones"
        '
        'BBI_RLS
        '
        resources.ApplyResources(Me.BBI_RLS, "BBI_RLS")
        Me.BBI_RLS.Id = 112
        Me.BBI_RLS.Name = "BBI_RLS"
        '
        'BSI_Relaciones
        '
        resources.ApplyResources(Me.BSI_Relaciones, "BSI_Relaciones")
        Me.BSI_Relaciones.Id = 114
        Me.BSI_Relaciones.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RelacionesHijos), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RelacionesPadres)})
        Me.BSI_Relaciones.Name = "BSI_Relaciones"
        '
        'BBI_RelacionesHijos
        '
        resources.ApplyResources(Me.BBI_RelacionesHijos, "BBI_RelacionesHijos")
        Me.BBI_RelacionesHijos.Id = 115
        Me.BBI_RelacionesHijos.Name = "BBI_RelacionesHijos"
        '
        'BBI_RelacionesPadres
        '
        resources.ApplyResources(Me.BBI_RelacionesPadres, "BBI_RelacionesPadres")
        Me.BBI_RelacionesPadres.Id = 116
        Me.BBI_RelacionesPadres.Name = "BBI_RelacionesPadres"
        '
        'BBI_WF
        '
        resources.ApplyResources(Me.BBI_WF, "BBI_WF")
        Me.BBI_WF.Id = 142
        Me.BBI_WF.Name = "BBI_WF"
        '
        'BBI_Traspasos
        '
        resources.ApplyResources(Me.BBI_Traspasos, "BBI_Traspasos")
        Me.BBI_Traspasos.Id = 135
        Me.BBI_Traspasos.Name = "BBI_Traspasos"
        '
        'BBI_Equivalencias
        '
        resources.ApplyResources(Me.BBI_Equivalencias, "BBI_Equivalencias")
        Me.BBI_Equivalencias.Id = 134
        Me.BBI_Equivalencias.Name = "BBI_Equivalencias"
        '
        'BBI_Eventos
        '
        resources.ApplyResources(Me.BBI_Eventos, "BBI_Eventos")
        Me.BBI_Eventos.Id = 97
        Me.BBI_Eventos.Name = "BBI_Eventos"
        '
        'BBI_SqlPredefinidas
        '
        resources.ApplyResources(Me.BBI_SqlPredefinidas, "BBI_SqlPredefinidas")
        Me.BBI_SqlPredefinidas.Id = 111
        Me.BBI_SqlPredefinidas.Name = "BBI_SqlPredefinidas"
        '
        'BBI_Tareas
        '
        resources.ApplyResources(Me.BBI_Tareas, "BBI_Tareas")
        Me.BBI_Tareas.Id = 93
        Me.BBI_Tareas.Name = "BBI_Tareas"
        '
        'BBI_Recursos
        '
        resources.ApplyResources(Me.BBI_Recursos, "BBI_Recursos")
        Me.BBI_Recursos.Id = 136
        Me.BBI_Recursos.Name = "BBI_Recursos"
        '
        'BBI_Excelerator
        '
        resources.ApplyResources(Me.BBI_Excelerator, "BBI_Excelerator")
        Me.BBI_Excelerator.Id = 118
        Me.BBI_Excelerator.Name = "BBI_Excelerator"
        '
        'BBI_Html
        '
        resources.ApplyResources(Me.BBI_Html, "BBI_Html")
        Me.BBI_Html.Id = 138
        Me.BBI_Html.Name = "BBI_Html"
        '
        'BSI_MailManager
        '
        resources.ApplyResources(Me.BSI_MailManager, "BSI_MailManager")
        Me.BSI_MailManager.Id = 128
        Me.BSI_MailManager.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SMTP), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_MailUsuarios), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Firmas)})
        Me.BSI_MailManager.Name = "BSI_MailManager"
        '
        'BBI_SMTP
        '
        resources.ApplyResources(Me.BBI_SMTP, "BBI_SMTP")
        Me.BBI_SMTP.Id = 129
        Me.BBI_SMTP.Name = "BBI_SMTP"
        '
        'BBI_MailUsuarios
        '
        resources.ApplyResources(Me.BBI_MailUsuarios, "BBI_MailUsuarios")
        Me.BBI_MailUsuarios.Id = 130
        Me.BBI_MailUsuarios.Name = "BBI_MailUsuarios"
        '
        'BBI_Firmas
        '
        resources.ApplyResources(Me.BBI_Firmas, "BBI_Firmas")
        Me.BBI_Firmas.Id = 131
        Me.BBI_Firmas.Name = "BBI_Firmas"
        '
        'BBI_GestionCambios
        '
        resources.ApplyResources(Me.BBI_GestionCambios, "BBI_GestionCambios")
        Me.BBI_GestionCambios.Id = 137
        Me.BBI_GestionCambios.Name = "BBI_GestionCambios"
        '
        'BBI_Log
        '
        resources.ApplyResources(Me.BBI_Log, "BBI_Log")
        Me.BBI_Log.Id = 52
        Me.BBI_Log.Name = "BBI_Log"
        '
        'BSI_OpcionesListado
        '
        resources.ApplyResources(Me.BSI_OpcionesListado, "BSI_OpcionesListado")
        Me.BSI_OpcionesListado.Id = 43
        Me.BSI_OpcionesListado.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItemActualizarAlTeclear), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2, True)})
        Me.BSI_OpcionesListado.Name = "BSI_OpcionesListado"
        '
        'BarCheckItemActualizarAlTeclear
        '
        Me.BarCheckItemActualizarAlTeclear.BindableChecked = True
        resources.ApplyResources(Me.BarCheckItemActualizarAlTeclear, "BarCheckItemActualizarAlTeclear")
        Me.BarCheckItemActualizarAlTeclear.Checked = True
        Me.BarCheckItemActualizarAlTeclear.CloseSubMenuOnClickMode = CType(1, DevExpress.Utils.DefaultBoolean)
        Me.BarCheckItemActualizarAlTeclear.Id = 44
        Me.BarCheckItemActualizarAlTeclear.Name = "BarCheckItemActualizarAlTeclear"
        '
        'BarSubItem2
        '
        resources.ApplyResources(Me.BarSubItem2, "BarSubItem2")
        Me.BarSubItem2.Id = 71
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItemCarpetaConfiguracion), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_LayoutGrid, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_LayoutMenus)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarButtonItemCarpetaConfiguracion
        '
        resources.ApplyResources(Me.BarButtonItemCarpetaConfiguracion, "BarButtonItemCarpetaConfiguracion")
        Me.BarButtonItemCarpetaConfiguracion.Id = 45
        Me.BarButtonItemCarpetaConfiguracion.Name = "BarButtonItemCarpetaConfiguracion"
        '
        'BSI_LayoutGrid
        '
        resources.ApplyResources(Me.BSI_LayoutGrid, "BSI_LayoutGrid")
        Me.BSI_LayoutGrid.Id = 72
        Me.BSI_LayoutGrid.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ArchivoGrid), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RestaurarGrid)})
        Me.BSI_LayoutGrid.Name = "BSI_LayoutGrid"
        '
        'BBI_ArchivoGrid
        '
        resources.ApplyResources(Me.BBI_ArchivoGrid, "BBI_ArchivoGrid")
        Me.BBI_ArchivoGrid.Id = 70
        Me.BBI_ArchivoGrid.Name = "BBI_ArchivoGrid"
        '
        'BBI_RestaurarGrid
        '
        resources.ApplyResources(Me.BBI_RestaurarGrid, "BBI_RestaurarGrid")
        Me.BBI_RestaurarGrid.Id = 46
        Me.BBI_RestaurarGrid.Name = "BBI_RestaurarGrid"
        '
        'BSI_LayoutMenus
        '
        resources.ApplyResources(Me.BSI_LayoutMenus, "BSI_LayoutMenus")
        Me.BSI_LayoutMenus.Id = 73
        Me.BSI_LayoutMenus.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_LayoutMenusArchivo), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_LayoutMenusGuardar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_LayoutMenusRestaurar)})
        Me.BSI_LayoutMenus.Name = "BSI_LayoutMenus"
        '
        'BBI_LayoutMenusArchivo
        '
        resources.ApplyResources(Me.BBI_LayoutMenusArchivo, "BBI_LayoutMenusArchivo")
        Me.BBI_LayoutMenusArchivo.Id = 76
        Me.BBI_LayoutMenusArchivo.Name = "BBI_LayoutMenusArchivo"
        '
        'BBI_LayoutMenusGuardar
        '
        resources.ApplyResources(Me.BBI_LayoutMenusGuardar, "BBI_LayoutMenusGuardar")
        Me.BBI_LayoutMenusGuardar.Id = 74
        Me.BBI_LayoutMenusGuardar.Name = "BBI_LayoutMenusGuardar"
        '
        'BBI_LayoutMenusRestaurar
        '
        resources.ApplyResources(Me.BBI_LayoutMenusRestaurar, "BBI_LayoutMenusRestaurar")
        Me.BBI_LayoutMenusRestaurar.Id = 75
        Me.BBI_LayoutMenusRestaurar.Name = "BBI_LayoutMenusRestaurar"
        '
        'CoLista
        '
        resources.ApplyResources(Me.CoLista, "CoLista")
        Me.CoLista.Edit = Me.RepositoryItemComboBox3
        Me.CoLista.Id = 84
        Me.CoLista.Name = "CoLista"
        Me.CoLista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'RepositoryItemComboBox3
        '
        resources.ApplyResources(Me.RepositoryItemComboBox3, "RepositoryItemComboBox3")
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemComboBox3.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'BBI_DefinirListados
        '
        resources.ApplyResources(Me.BBI_DefinirListados, "BBI_DefinirListados")
        Me.BBI_DefinirListados.Id = 85
        Me.BBI_DefinirListados.Name = "BBI_DefinirListados"
        '
        'BBI_TareasPendientes
        '
        resources.ApplyResources(Me.BBI_TareasPendientes, "BBI_TareasPendientes")
        Me.BBI_TareasPendientes.Id = 94
        Me.BBI_TareasPendientes.ItemAppearance.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BBI_TareasPendientes.ItemAppearance.Normal.Font = CType(resources.GetObject("BBI_TareasPendientes.ItemAppearance.Normal.Font"), System.Drawing.Font)
        Me.BBI_TareasPendientes.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Red
        Me.BBI_TareasPendientes.ItemAppearance.Normal.Options.UseBackColor = True
        Me.BBI_TareasPendientes.ItemAppearance.Normal.Options.UseFont = True
        Me.BBI_TareasPendientes.ItemAppearance.Normal.Options.UseForeColor = True
        Me.BBI_TareasPendientes.Name = "BBI_TareasPendientes"
        Me.BBI_TareasPendientes.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInMenus
        '
        'BSI_Vinculos
        '
        resources.ApplyResources(Me.BSI_Vinculos, "BSI_Vinculos")
        Me.BSI_Vinculos.Id = 124
        Me.BSI_Vinculos.Name = "BSI_Vinculos"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        resources.ApplyResources(Me.barDockControlTop, "barDockControlTop")
        Me.barDockControlTop.Manager = Me.BarManager1
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        resources.ApplyResources(Me.barDockControlBottom, "barDockControlBottom")
        Me.barDockControlBottom.Manager = Me.BarManager1
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        resources.ApplyResources(Me.barDockControlLeft, "barDockControlLeft")
        Me.barDockControlLeft.Manager = Me.BarManager1
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        resources.ApplyResources(Me.barDockControlRight, "barDockControlRight")
        Me.barDockControlRight.Manager = Me.BarManager1
        '
        'DockM
        '
        Me.DockM.Form = Me
        Me.DockM.MenuManager = Me.BarManager1
        Me.DockM.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl", "DevExpress.XtraBars.Navigation.OfficeNavigationBar", "DevExpress.XtraBars.Navigation.TileNavPane", "DevExpress.XtraBars.TabFormControl", "DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl", "DevExpress.XtraBars.ToolbarForm.ToolbarFormControl"})
        '
        'BarButtonItem5
        '
        resources.ApplyResources(Me.BarButtonItem5, "BarButtonItem5")
        Me.BarButtonItem5.Id = 10
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        resources.ApplyResources(Me.BarButtonItem6, "BarButtonItem6")
        Me.BarButtonItem6.Id = 11
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarEditItem3
        '
        resources.ApplyResources(Me.BarEditItem3, "BarEditItem3")
        Me.BarEditItem3.Edit = Me.RepositoryItemTextEdit3
        Me.BarEditItem3.Id = 14
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'RepositoryItemTextEdit3
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit3, "RepositoryItemTextEdit3")
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'BarEditItem4
        '
        resources.ApplyResources(Me.BarEditItem4, "BarEditItem4")
        Me.BarEditItem4.Edit = Me.RepositoryItemTextEdit4
        Me.BarEditItem4.Id = 15
        Me.BarEditItem4.Name = "BarEditItem4"
        '
        'RepositoryItemTextEdit4
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit4, "RepositoryItemTextEdit4")
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'BSI_Imprimir
        '
        Me.BSI_Imprimir.Id = 17
        Me.BSI_Imprimir.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ActualVistaPrevia)})
        Me.BSI_Imprimir.Name = "BSI_Imprimir"
        '
        'Impresora2MenuItem
        '
        resources.ApplyResources(Me.Impresora2MenuItem, "Impresora2MenuItem")
        Me.Impresora2MenuItem.Id = 21
        Me.Impresora2MenuItem.Name = "Impresora2MenuItem"
        '
        'BBI_ModificarFormatoFicha
        '
        resources.ApplyResources(Me.BBI_ModificarFormatoFicha, "BBI_ModificarFormatoFicha")
        Me.BBI_ModificarFormatoFicha.Id = 40
        Me.BBI_ModificarFormatoFicha.Name = "BBI_ModificarFormatoFicha"
        '
        'BarButtonItem1
        '
        resources.ApplyResources(Me.BarButtonItem1, "BarButtonItem1")
        Me.BarButtonItem1.Id = 81
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BBI_Filtros
        '
        resources.ApplyResources(Me.BBI_Filtros, "BBI_Filtros")
        Me.BBI_Filtros.Id = 87
        Me.BBI_Filtros.Name = "BBI_Filtros"
        '
        'BBI_ActualEjecutarSql
        '
        resources.ApplyResources(Me.BBI_ActualEjecutarSql, "BBI_ActualEjecutarSql")
        Me.BBI_ActualEjecutarSql.Id = 104
        Me.BBI_ActualEjecutarSql.Name = "BBI_ActualEjecutarSql"
        '
        'BBI_SeleccionWorkFlow
        '
        resources.ApplyResources(Me.BBI_SeleccionWorkFlow, "BBI_SeleccionWorkFlow")
        Me.BBI_SeleccionWorkFlow.Enabled = False
        Me.BBI_SeleccionWorkFlow.Id = 141
        Me.BBI_SeleccionWorkFlow.ImageOptions.SvgImage = My.Resources.Resources.datavalidation
        Me.BBI_SeleccionWorkFlow.Name = "BBI_SeleccionWorkFlow"
        '
        'BarStaticItem1
        '
        resources.ApplyResources(Me.BarStaticItem1, "BarStaticItem1")
        Me.BarStaticItem1.Id = 151
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'BarButtonItem2
        '
        resources.ApplyResources(Me.BarButtonItem2, "BarButtonItem2")
        Me.BarButtonItem2.Id = 152
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        resources.ApplyResources(Me.BarButtonItem3, "BarButtonItem3")
        Me.BarButtonItem3.Id = 153
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarStaticItem2
        '
        resources.ApplyResources(Me.BarStaticItem2, "BarStaticItem2")
        Me.BarStaticItem2.Id = 154
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'RepositoryItemComboBox1
        '
        resources.ApplyResources(Me.RepositoryItemComboBox1, "RepositoryItemComboBox1")
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemComboBox1.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemTextEdit2
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit2, "RepositoryItemTextEdit2")
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemButtonEdit1
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit1, "RepositoryItemButtonEdit1")
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemCheckEdit1
        '
        resources.ApplyResources(Me.RepositoryItemCheckEdit1, "RepositoryItemCheckEdit1")
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'LTipoGrupo
        '
        resources.ApplyResources(Me.LTipoGrupo, "LTipoGrupo")
        Me.LTipoGrupo.Name = "LTipoGrupo"
        '
        'SplitCVinculos
        '
        Me.SplitCVinculos.Collapsed = True
        Me.SplitCVinculos.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        resources.ApplyResources(Me.SplitCVinculos, "SplitCVinculos")
        Me.SplitCVinculos.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCVinculos.Name = "SplitCVinculos"
        '
        'SplitCVinculos.Panel1
        '
        Me.SplitCVinculos.Panel1.Controls.Add(Me.SplitCWF)
        resources.ApplyResources(Me.SplitCVinculos.Panel1, "SplitCVinculos.Panel1")
        resources.ApplyResources(Me.SplitCVinculos.Panel2, "SplitCVinculos.Panel2")
        Me.SplitCVinculos.SplitterPosition = 369
        '
        'SplitCWF
        '
        Me.SplitCWF.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        resources.ApplyResources(Me.SplitCWF, "SplitCWF")
        Me.SplitCWF.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCWF.Name = "SplitCWF"
        '
        'SplitCWF.Panel1
        '
        Me.SplitCWF.Panel1.Controls.Add(Me.GrLista)
        resources.ApplyResources(Me.SplitCWF.Panel1, "SplitCWF.Panel1")
        resources.ApplyResources(Me.SplitCWF.Panel2, "SplitCWF.Panel2")
        Me.SplitCWF.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        Me.SplitCWF.SplitterPosition = 591
        '
        'GrLista
        '
        resources.ApplyResources(Me.GrLista, "GrLista")
        Me.GrLista.MainView = Me.gridView1
        Me.GrLista.Name = "GrLista"
        Me.GrLista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridView1})
        '
        'gridView1
        '
        Me.gridView1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gridView1.GridControl = Me.GrLista
        Me.gridView1.Name = "gridView1"
        Me.gridView1.OptionsView.ShowAutoFilterRow = True
        '
        'BarSubItem1
        '
        resources.ApplyResources(Me.BarSubItem1, "BarSubItem1")
        Me.BarSubItem1.Id = 9
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem4)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'TimerFiltroNombre
        '
        Me.TimerFiltroNombre.Interval = 300
        '
        'PopupMenuActual
        '
        Me.PopupMenuActual.Manager = Me.BarManager1
        Me.PopupMenuActual.Name = "PopupMenuActual"
        '
        'PopupMenuSeleccion
        '
        Me.PopupMenuSeleccion.Manager = Me.BarManager1
        Me.PopupMenuSeleccion.Name = "PopupMenuSeleccion"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.ChVerWF)
        Me.PanelTop.Controls.Add(Me.LListaDefecto)
        Me.PanelTop.Controls.Add(Me.ChVerVinculos)
        Me.PanelTop.Controls.Add(Me.ChVerGrupos)
        Me.PanelTop.Controls.Add(Me.GrFiltroFecha)
        resources.ApplyResources(Me.PanelTop, "PanelTop")
        Me.PanelTop.Name = "PanelTop"
        '
        'ChVerWF
        '
        resources.ApplyResources(Me.ChVerWF, "ChVerWF")
        Me.ChVerWF.MenuManager = Me.BarManager1
        Me.ChVerWF.Name = "ChVerWF"
        Me.ChVerWF.Properties.Caption = resources.GetString("ChVerWF.Properties.Caption")
        '
        'LListaDefecto
        '
        resources.ApplyResources(Me.LListaDefecto, "LListaDefecto")
        Me.LListaDefecto.Name = "LListaDefecto"
        '
        'ChVerVinculos
        '
        resources.ApplyResources(Me.ChVerVinculos, "ChVerVinculos")
        Me.ChVerVinculos.MenuManager = Me.BarManager1
        Me.ChVerVinculos.Name = "ChVerVinculos"
        Me.ChVerVinculos.Properties.Caption = resources.GetString("ChVerVinculos.Properties.Caption")
        '
        'ChVerGrupos
        '
        resources.ApplyResources(Me.ChVerGrupos, "ChVerGrupos")
        Me.ChVerGrupos.MenuManager = Me.BarManager1
        Me.ChVerGrupos.Name = "ChVerGrupos"
        Me.ChVerGrupos.Properties.Caption = resources.GetString("ChVerGrupos.Properties.Caption")
        '
        'GrFiltroFecha
        '
        Me.GrFiltroFecha.FechaDesde = ""
        Me.GrFiltroFecha.FechaHasta = ""
        resources.ApplyResources(Me.GrFiltroFecha, "GrFiltroFecha")
        Me.GrFiltroFecha.Name = "GrFiltroFecha"
        '
        'BBI_Informes
        '
        resources.ApplyResources(Me.BBI_Informes, "BBI_Informes")
        Me.BBI_Informes.Id = 160
        Me.BBI_Informes.Name = "BBI_Informes"
        '
        'BSI_ActualListados
        '
        resources.ApplyResources(Me.BSI_ActualListados, "BSI_ActualListados")
        Me.BSI_ActualListados.Enabled = False
        Me.BSI_ActualListados.Id = 163
        Me.BSI_ActualListados.Name = "BSI_ActualListados"
        '
        'FMaestro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitCGrupos)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "FMaestro"
        CType(Me.SplitCGrupos.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCGrupos.Panel1.ResumeLayout(False)
        CType(Me.SplitCGrupos.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCGrupos.Panel2.ResumeLayout(False)
        CType(Me.SplitCGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCGrupos.ResumeLayout(False)
        CType(Me.GridGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopGrupos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopGrupos.ResumeLayout(False)
        Me.PanelTopGrupos.PerformLayout()
        CType(Me.CoGruposTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTNombre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCVinculos.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVinculos.Panel1.ResumeLayout(False)
        CType(Me.SplitCVinculos.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCVinculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVinculos.ResumeLayout(False)
        CType(Me.SplitCWF.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCWF.Panel1.ResumeLayout(False)
        CType(Me.SplitCWF.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCWF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCWF.ResumeLayout(False)
        CType(Me.GrLista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuActual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuSeleccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.ChVerWF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerVinculos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerGrupos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
