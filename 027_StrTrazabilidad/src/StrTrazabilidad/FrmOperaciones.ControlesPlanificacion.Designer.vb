Namespace StrTrazabilidad
Partial Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BAlmacenMov As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BReetiquetadoCajasE2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTabAnterior As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTabSiguiente As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPageRecepcion As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelRecepcion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BExpDevolucionProveedor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRecepcionDeposito As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDesglosarRecepcion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRecepcion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelPlanificacionCompras As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BRolCompras As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlbCLista As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRolPT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEscandallo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRolMP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelVentas As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BRolVentas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlbVLista As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelPlanificacionCYE As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCYE_PlanMP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCYE_PlanPT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCYE_PT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCYE_Enfardado As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelPlanificacionMatV As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BMatVPartidas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelPlanificacionDespiece As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BDespiecePlanificacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabCSacrificio As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageSacVacuno As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelSacVacuno As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BMatVClasificacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMatVEti As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMatVCrotales As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPageSacPorcino As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelSacVacunoDespojos As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BDespojosPT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDespojosEtiquetasIdentificacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BDespojosPZ As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LDespojosPT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDespojosPZ As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDespojosEtiquetasIdentificacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BRecReclasificar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDuplicarEtiquetas As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
