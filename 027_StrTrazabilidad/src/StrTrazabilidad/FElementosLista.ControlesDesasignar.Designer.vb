Namespace StrTrazabilidad
Partial Class FElementosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChAgruparDestino As System.Windows.Forms.CheckBox
    Friend WithEvents ChAgruparOrigen As System.Windows.Forms.CheckBox
    Friend WithEvents ChAgruparFechaCaducidad As System.Windows.Forms.CheckBox
    Friend WithEvents ChAgruparFechaPref As System.Windows.Forms.CheckBox
    Friend WithEvents ChAgruparProveedor As System.Windows.Forms.CheckBox
    Friend WithEvents ChAgruparCliente As System.Windows.Forms.CheckBox
    Friend WithEvents ChAgruparMarca As System.Windows.Forms.CheckBox
    Friend WithEvents CHAgruparOperario As System.Windows.Forms.CheckBox
    Friend WithEvents TSM_BorrarElementosEscaneando As ToolStripMenuItem
    Public WithEvents TFechaUbicaHasta As TextBox
    Public WithEvents TFechaUbicaDesde As TextBox
    Public WithEvents Label61 As Label
    Public WithEvents Label62 As Label
    Public WithEvents BFechaUbicaHasta As Button
    Public WithEvents BFechaUbicaDesde As Button
    Friend WithEvents TSL_Tabla As ToolStripLabel
    Friend WithEvents TST_Tabla As ToolStripTextBox
    Friend WithEvents ToolStripSeparator25 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As ToolStripSeparator
    Friend WithEvents GenerarArchivoConFiltroActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RaUbicaProducido As RadioButton
    Friend WithEvents RaUbicaRecepcion As RadioButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CoLista As ComboBox
    Friend WithEvents ImprimirListaActualMenuItem As ToolStripMenuItem
    Friend WithEvents VistaPreviaListaActualMenuItem As ToolStripMenuItem
    Public WithEvents TIdOrigen As TextBox
    Public WithEvents Label14 As Label
    Friend WithEvents SeleccionCambiarOperarioMenuItem As ToolStripMenuItem
    Public WithEvents CoEstado As ComboBox
    Public WithEvents Label15 As Label
    Public WithEvents TIdContainer As TextBox
    Public WithEvents Label36 As Label
    Friend WithEvents SelProvisionalMenuItem As ToolStripMenuItem
    Friend WithEvents SelDefinitivaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents CambiarPesoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChDeposito As CheckBox
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents DesasignarDelPaletMenuItem As ToolStripMenuItem
    Friend WithEvents DesasignarTransformacionMenuItem As ToolStripMenuItem
    Friend WithEvents DesasignarDeAlbaranVentaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As ToolStripSeparator
    Public WithEvents TMatVLinea As TextBox
    Public WithEvents LMatVLinea As Label
    Public WithEvents TMatVId As TextBox
    Public WithEvents Label63 As Label
    Public WithEvents TSublote As TextBox
    Public WithEvents LSublote As Label
    Friend WithEvents ToolStripSeparator28 As ToolStripSeparator
    Friend WithEvents BloquearToolStripMenuItem As ToolStripMenuItem
End Class
End Namespace
