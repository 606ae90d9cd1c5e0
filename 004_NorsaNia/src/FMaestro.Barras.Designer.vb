Partial Class FMaestro
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TNombre As DevExpress.XtraBars.BarEditItem

    Friend WithEvents RepositoryItemTNombre As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents CoAnulados As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TSB_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents TSB_Nuevo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TSB_Editar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Imprimir As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_ActualImprimir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ActualVistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Impresora2MenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarEditItem4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents TSB_Clonar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TSB_Anular As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TSB_Borrar As DevExpress.XtraBars.BarButtonItem

    Private WithEvents GrLista As DevExpress.XtraGrid.GridControl
    Private WithEvents gridView1 As DevExpress.XtraGrid.Views.Grid.GridView

    Friend WithEvents TSB_Lista As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ImprimirListaMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CopiarListaMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImprimirInformeMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents VistaPreviaInformeMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TFormatoInforme As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ImpresoraMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents VistaPreviaListaMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImprimirListaIndicandoColumnasMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ModificarFormatoFicha As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemModificarFormatoLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_OpcionesListado As DevExpress.XtraBars.BarSubItem
End Class
