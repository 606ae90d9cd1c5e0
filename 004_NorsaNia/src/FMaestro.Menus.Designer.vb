Partial Class FMaestro
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BarCheckItemActualizarAlTeclear As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarButtonItemCarpetaConfiguracion As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_RestaurarGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Importar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Info As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_Propiedades As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Log As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_RellenaLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_ImprimirLista As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_ImprimirInforme As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_SnapLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Opciones As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_Importar As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_ImportarDesdeBaseDatos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_DocLineas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TimerFiltroNombre As System.Windows.Forms.Timer
    Friend WithEvents BSI_Actual As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_Seleccion As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ActivarActualMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ArchivoGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_LayoutGrid As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_LayoutMenus As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_LayoutMenusArchivo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_LayoutMenusGuardar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_LayoutMenusRestaurar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionImprimir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionVistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ActualizarCampo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionEventos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionAnular As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionBorrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CoLista As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BBI_DefinirListados As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Listados As DevExpress.XtraBars.BarSubItem
    Friend WithEvents PopupMenuActual As DevExpress.XtraBars.PopupMenu
    Friend WithEvents PopupMenuSeleccion As DevExpress.XtraBars.PopupMenu
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BSI_Filtros As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_FiltrosCampoFecha As DevExpress.XtraBars.BarButtonItem
End Class
