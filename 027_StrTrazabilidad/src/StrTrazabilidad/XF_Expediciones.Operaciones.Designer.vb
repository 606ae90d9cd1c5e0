Namespace StrTrazabilidad
Partial Class XF_Expediciones
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BFecha As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFecha As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BRefrescar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabExpediciones As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageOperaciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BOpPesajePaletsCYE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPageListaPedidos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageArticulos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelTipoDoc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LAlbPreparados As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPedidosPendientes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTipoCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLTipoCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTipoCliente As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelExpediciones As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BExpedicionLector As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelPesaje As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BOpPesajeProducto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelPedido As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitC As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridLinPed As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BRuta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TRuta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLRuta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChListaArtVerCentro As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChListaArtVerCliente As DevExpress.XtraEditors.CheckEdit
    Public WithEvents Timer1 As Timer
    Friend WithEvents GridArticulos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChListaArtVerDetallado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BExpedicionPorId As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BExpedicionCanales As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPrepararPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlbaranDirecto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNuevoPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BExpMedianteEtiPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNuevoAlbEscaneando As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelInf As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LPuesto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLPuesto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPerfil As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLPerfil As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUsuario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUsuario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDelegacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLDelegacion As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
