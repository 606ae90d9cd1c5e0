Namespace StrTrazabilidad
Partial Class FAlbCLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents NuevoPedidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoAlbaránDirectoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabFiltros As System.Windows.Forms.TabPage
    Friend WithEvents GrSituacion As System.Windows.Forms.GroupBox
    Friend WithEvents GrFechaCierre As System.Windows.Forms.GroupBox
    Friend WithEvents GrFechaEntrega As System.Windows.Forms.GroupBox
    Friend WithEvents GrPrincipal As System.Windows.Forms.GroupBox
    Public WithEvents TNumero As System.Windows.Forms.TextBox
    Public WithEvents TSerie As System.Windows.Forms.TextBox
    Public WithEvents TEjercicio As System.Windows.Forms.TextBox
    Public WithEvents TDelega As System.Windows.Forms.TextBox
    Public WithEvents TEmpresa As System.Windows.Forms.TextBox
    Public WithEvents LEmpresa As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents BFecha_1 As System.Windows.Forms.Button
    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Public WithEvents BFecha_0 As System.Windows.Forms.Button
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents TExpedientes As System.Windows.Forms.TextBox
    Public WithEvents LExpedientes As System.Windows.Forms.Label
    Public WithEvents BFecha_3 As System.Windows.Forms.Button
    Public WithEvents BFecha_2 As System.Windows.Forms.Button
    Public WithEvents TFecha_3 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_2 As System.Windows.Forms.TextBox
    Public WithEvents LFecha_2 As System.Windows.Forms.Label
    Public WithEvents LFecha_3 As System.Windows.Forms.Label
    Public WithEvents CoExportado As System.Windows.Forms.ComboBox
    Public WithEvents CoConformado As System.Windows.Forms.ComboBox
    Public WithEvents FrLiq As System.Windows.Forms.GroupBox
    Public WithEvents TFactura As System.Windows.Forms.TextBox
    Public WithEvents CoFacturacion As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents CoRecibido As System.Windows.Forms.ComboBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LConformado As System.Windows.Forms.Label
    Public WithEvents LRecibido As System.Windows.Forms.Label
    Friend WithEvents GrProveedor As System.Windows.Forms.GroupBox
    Public WithEvents TDepOrigen As System.Windows.Forms.TextBox
    Public WithEvents BDepOrigen As System.Windows.Forms.Button
    Public WithEvents BTercerosInternos As System.Windows.Forms.Button
    Public WithEvents TTercerosInternos As System.Windows.Forms.TextBox
    Public WithEvents TCodArt As System.Windows.Forms.TextBox
    Public WithEvents BCodArt As System.Windows.Forms.Button
    Public WithEvents TCentro As System.Windows.Forms.TextBox
    Public WithEvents BCentro As System.Windows.Forms.Button
    Public WithEvents TTercero As System.Windows.Forms.TextBox

End Class
End Namespace
