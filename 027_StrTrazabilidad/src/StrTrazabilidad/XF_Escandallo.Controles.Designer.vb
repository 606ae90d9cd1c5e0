Namespace StrTrazabilidad
Partial Class XF_Escandallo
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents SplitC As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BBI_RehacerLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelMP As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LinkMateriaPrima As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents GrFecha As DorraLor.GroupControlFechas
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LinkProducto As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents GrProduccion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LLote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TLote2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LLote2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TLote As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TSeriePr As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LSeriePr As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TOperario As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LOperario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDespiece As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LDespiece As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPartida As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LPartida As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CoTabla As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GrOpciones As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LFormato As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TFormatoImpresion As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BBI_Imprimir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_VistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TParte As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LParte As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_ModificarFormato As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ChUsarFechaDeCreacionProducto As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TArticuloMP As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LArticuloMP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TArticuloPT As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LArticuloPT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TCrotal As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LCrotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TIdOrigen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LIdOrigen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChSoloLoteMayorCero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChSoloPesoDistintoCero As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CoTipoEscandallo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LTipoEscandallo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TReagrupacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LReagrupacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTrazabilidad As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChMostrarSoloDefinitivos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridMP As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridPT As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem

End Class
End Namespace
