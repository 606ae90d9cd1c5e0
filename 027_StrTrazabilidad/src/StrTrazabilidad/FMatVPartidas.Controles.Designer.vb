Namespace StrTrazabilidad
Partial Class FMatVPartidas
    Inherits System.Windows.Forms.Form
#Disable Warning CA1707 ' Los identificadores no deben contener caracteres de subrayado
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TEntradorCentro As System.Windows.Forms.TextBox
    Public WithEvents BEntradorCentro As System.Windows.Forms.Button
    Public WithEvents TEntradorCodigo As System.Windows.Forms.TextBox
    Public WithEvents BEntradorCodigo As System.Windows.Forms.Button
    Public WithEvents BEntradorTipo As System.Windows.Forms.Button
    Public WithEvents TEntradorTipo As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GenerarLiquidacionesDeCompraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroActualMenuItemu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarLiquidacionesDeCompraToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarLiquidacionesMatanzaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstruccionSqlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents CoLiqCompr As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarLiquidacionesDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarPartidasDeMatanzaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TalvizaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TMatadero As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents CoMaquila As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents BComercial As System.Windows.Forms.Button
    Public WithEvents TComercial As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GenerarArchivoDeTextoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionComenzarMatanzaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefiniciónDeClientesYProvedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarLiqMaquilaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents CoLiqMaquila As System.Windows.Forms.ComboBox
    Friend WithEvents SeleccionGenerarAlmacenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanelInferior As System.Windows.Forms.Panel
    Friend WithEvents CoLista As System.Windows.Forms.ComboBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents LNRegistros As System.Windows.Forms.Label
    Public WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ActualActivarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ActualImprimirLiqPrevistaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarFacturaCompraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionCambiarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionCambiarValorDeCampoMenuItem As System.Windows.Forms.ToolStripMenuItem
#Enable Warning CA1707 ' Los identificadores no deben contener caracteres de subrayado
End Class
End Namespace
