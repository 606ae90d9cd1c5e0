Namespace StrTrazabilidad
Partial Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BAumentarPesada As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPageOpciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BProbarBascula As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BVariosRistraEtiGenerica As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDesMpAsignarOperario As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BFoss As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDespieceGenerarProductoDesdeEan13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEncoladoVentaExterna As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelDespiecePT As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BMP_Palets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMP_Completo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BMP_Parcial As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPT_PaletMultilote As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPT_PaletMonolote As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCuarteo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelOpcionesVisualizacion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChVerPlanificacion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChVerExpediciones As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChVerAlmacen As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChVerCYE As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChVerTransformacion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChVerSacrificio As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChVerRecepcion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BPedCLista As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LExpedicionesLector As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LExpMedianteEtiPedido As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LExpedicionCanales As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LExpedicionPorId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BExpMedianteEtiPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BExpedicionCanales As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BExpedicionPorId As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LRecepcionarDevolucionCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPantallaGeneralExpediciones As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LExpedicionPesaje As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BExpedicionPesaje As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelChecksSacrificio As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChSacVacunoDespojos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChSacVacunoClasificacion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChSacVacunoCrotales As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChSacPorcino As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChSacVacuno As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LGrupoOperarios As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
