Namespace LorvaRa
Partial Class XF_Expediciones
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents LEmpresa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLEmpresa As DevExpress.XtraEditors.LabelControl

    Friend WithEvents BPedidoVistaPrevia As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPedidoImprimir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelAlbaran As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BAlbVistaPrevia As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlbImprimir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPackingList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPackingList2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChImprHojaCarga As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChImprPacking As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChImprAlbaran As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPageAlmacen As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridAlmacen As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChAlmacenDetallado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TUbicacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LUbicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BUbicacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPageGraficoPorCentros As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Pict1 As PictureBox
    Friend WithEvents BRefrescarGrafico As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChGraficoPorPlataforma As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChGraficoPorLineas As DevExpress.XtraEditors.CheckButton
    Friend WithEvents BEditarAlbaran As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BExpedicionConLector As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BInventario As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProgressBarC As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents XtraTabPageListaAlbaranes As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridCabPed As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridCabAlb As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLinAlb As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BExpedicionPesaje As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChDetallado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BAlmacenAgruparPalets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlmacenAgruparCajas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BOpBorrarIds As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlmacenAsignarPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAsignacionParcial As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
