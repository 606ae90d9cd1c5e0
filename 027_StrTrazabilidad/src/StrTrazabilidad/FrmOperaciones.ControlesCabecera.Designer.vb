Namespace StrTrazabilidad
Partial Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LProceso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTipoTr As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPuesto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPerfil As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDelegacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LEmpresa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLEmpresa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TimerHora As System.Windows.Forms.Timer
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageInicio As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageSacrificio As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageDespiece As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageAlmacen As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageCYE As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageExpediciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BValidacionEncolado As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelDespiecePZ As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BDespiecePT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDespiecePZ As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDespieceMP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelSGA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LSGA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSGA_DeclararEntrada As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelTransformacion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LTipoPT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTipoMP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTransformacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCYE_Encajado As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCYE_PZ As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCYE_MP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelExpediciones As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BExpedicionesLector As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPantallaGeneralExpediciones As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRecepcionarDevolucionCliente As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelAlmacen As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BAlmacenAgruparPalets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDividir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BInventario As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlmacenAgruparCajas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BConsultaStock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
