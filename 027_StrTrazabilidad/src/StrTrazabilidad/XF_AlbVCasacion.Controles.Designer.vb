Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Namespace StrTrazabilidad
Partial Class XF_AlbVCasacion
    Inherits DevExpress.XtraEditors.XtraForm

	Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
	Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
	Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
	Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
	Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
	Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
	Friend WithEvents XtraTabPagePendientes As DevExpress.XtraTab.XtraTabPage
	Friend WithEvents SplitCPtes As DevExpress.XtraEditors.SplitContainerControl
	Friend WithEvents PanelTopPtes As DevExpress.XtraEditors.PanelControl
	Friend WithEvents BBI_RehacerLista As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitCAlbEdi As SplitContainerControl
    Friend WithEvents PanelTopAlbEdi As PanelControl
    Friend WithEvents LabelControl1 As LabelControl
    Friend WithEvents SplitCAlbStr As SplitContainerControl
    Friend WithEvents PanelTopAlbStr As PanelControl
    Friend WithEvents LAlbSGI As LabelControl
    Friend WithEvents GridAlbVCabEdi As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridAlbVLinEdi As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridAlbVCabStr As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridAlbVLinStr As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BBI_ImportarRecAdv As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BCasacionAutomatica As SimpleButton
    Friend WithEvents XtraTabPageCasados As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelTopCasados As PanelControl
    Friend WithEvents GrFechaCasacion As GroupControl
    Friend WithEvents LFechaCasacionHasta As LabelControl
    Friend WithEvents TFechaCasacionHasta As ButtonEdit
    Friend WithEvents LFechaCasacionDesde As LabelControl
    Friend WithEvents TFechaCasacionDesde As ButtonEdit
    Friend WithEvents TIdCasacion As TextEdit
    Friend WithEvents LIdCasacion As LabelControl
    Friend WithEvents BCasacionManual As SimpleButton
    Friend WithEvents BBI_ImportarDeSGI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LSeleccionadosEdi As LabelControl
    Friend WithEvents LSeleccionadosStr As LabelControl
    Friend WithEvents GridCasaciones As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitCasados As SplitContainerControl
    Friend WithEvents GrCliente As GroupControl
    Friend WithEvents LabelControl5 As LabelControl
    Friend WithEvents TCliente As ButtonEdit
    Friend WithEvents LTipoCliente As LabelControl
    Friend WithEvents TTipoCliente As ButtonEdit
    Friend WithEvents GroupControl1 As GroupControl
    Friend WithEvents LabelControl3 As LabelControl
    Friend WithEvents TFechaCierreHasta As ButtonEdit
    Friend WithEvents LabelControl4 As LabelControl
    Friend WithEvents TFechaCierreDesde As ButtonEdit
    Friend WithEvents ProgressBarC As ProgressBarControl
    Friend WithEvents LInfo As LabelControl
    Friend WithEvents GrPlanta As GroupControl
    Friend WithEvents CoTipo As ComboBoxEdit
    Friend WithEvents LabelControl7 As LabelControl
    Friend WithEvents CoSgi As ComboBoxEdit
    Friend WithEvents BReAbrir As SimpleButton
End Class
End Namespace
