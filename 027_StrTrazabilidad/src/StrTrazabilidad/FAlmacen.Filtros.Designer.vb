Namespace StrTrazabilidad
Partial Class FAlmacen
    Inherits System.Windows.Forms.Form

    Friend WithEvents MS1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelFiltros As System.Windows.Forms.Panel
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents AsignarPreciosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FrMP As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_MP_Elementos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_PT_Elementos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_MP_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_PT_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_Info As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSC_Tipo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TMarca As System.Windows.Forms.TextBox
    Public WithEvents BMarca As System.Windows.Forms.Button
    Public WithEvents BUbica As System.Windows.Forms.Button
    Public WithEvents TUbica As System.Windows.Forms.TextBox
    Public WithEvents BArticulos As System.Windows.Forms.Button
    Public WithEvents TArticulos As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSM_UltimaSql As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FrFechas As System.Windows.Forms.GroupBox
    Public WithEvents TFechaCad_0 As System.Windows.Forms.TextBox
    Public WithEvents TFechaCad_1 As System.Windows.Forms.TextBox
    Public WithEvents TFechaMov_1 As System.Windows.Forms.TextBox
    Public WithEvents TFechaProd_1 As System.Windows.Forms.TextBox
    Public WithEvents TFechaRec_1 As System.Windows.Forms.TextBox
    Public WithEvents TFechaMov_0 As System.Windows.Forms.TextBox
    Public WithEvents TFechaProd_0 As System.Windows.Forms.TextBox
    Public WithEvents TFechaRec_0 As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label

End Class
End Namespace
