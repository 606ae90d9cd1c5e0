Namespace StrTrazabilidad
Partial Class FArticulosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents SeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelCambiarFechaCadFrescoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelCambiarFechaCadCongMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelCambiarConsumoPrefMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelCambiarValorCampoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelBloquearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelDesbloquearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UltimaSQLEjecutadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LSql As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabFamilias As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents BFNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabTipos As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripTipos As System.Windows.Forms.ToolStrip
    Friend WithEvents BTNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BTEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BTBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabClasificacion As System.Windows.Forms.TabPage
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PanelArticulos As System.Windows.Forms.Panel
    Public WithEvents LTipo As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CoBloqueo As System.Windows.Forms.ComboBox
    Public WithEvents TArticulo As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents LFamilia As System.Windows.Forms.Label
    Public WithEvents CoTipo As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents BArticulosRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents BArticulosCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BArticulosImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BArticulosNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BArticulosEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BArticulosBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuClasificacion As System.Windows.Forms.MenuStrip
    Friend WithEvents ClasifMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClasifNuevoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClasifEditarMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
