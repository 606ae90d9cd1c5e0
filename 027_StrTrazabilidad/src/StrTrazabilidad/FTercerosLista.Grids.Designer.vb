Namespace StrTrazabilidad
Partial Class FTercerosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents MaestroDeCentrosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridListaTerceros As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridListaCentros As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridListaContactos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents InformesTercerosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesCentrosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesContactosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoListaCentros As System.Windows.Forms.ComboBox
    Friend WithEvents CoListaContactos As System.Windows.Forms.ComboBox
    Friend WithEvents TSB_www As System.Windows.Forms.ToolStripButton
    Public WithEvents TCentro As System.Windows.Forms.TextBox
    Public WithEvents LCentro As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VentasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasListaDePedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasListaDeAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasListaDeFacturasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VentasNuevoPedidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasNuevoAlbaranMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasNuevaFacturaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_Ventas As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComprasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasListaPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasListaAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasListaFacturasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComprasNuevoPedidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasNuevoAlbaranMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasNuevaFacturaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_Compras As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VentasRiesgoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Estadistica As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlyoutPanelTercero As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControlTercero As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents Fly_LNombreTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_LCodTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_LTipoTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_LNombreCentro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_LCodCentro As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
