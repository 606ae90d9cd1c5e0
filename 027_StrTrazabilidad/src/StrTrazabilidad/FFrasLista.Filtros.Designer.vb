Namespace StrTrazabilidad
Partial Class FFrasLista
    Inherits System.Windows.Forms.Form

    Public WithEvents BCentroCoste As Button
    Public WithEvents TCentroCoste As TextBox
    Public WithEvents Label29 As Label
    Public WithEvents CoImpresa As ComboBox
    Public WithEvents Label30 As Label
    Public WithEvents GroupBox2 As GroupBox
    Public WithEvents BFVencFin As Button
    Public WithEvents TFVencFin As TextBox
    Public WithEvents TFVencIni As TextBox
    Public WithEvents BFVencIni As Button
    Public WithEvents Label31 As Label
    Public WithEvents Label32 As Label
    Friend WithEvents MenuActualDuplicar As ToolStripMenuItem
    Friend WithEvents DiferenciasAlbFraMenuItem As ToolStripMenuItem
    Friend WithEvents CoTipoOperacion As ComboBox
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents CoLista As ComboBox
    Public WithEvents TImporteTotalHasta As TextBox
    Public WithEvents TImporteTotalDesde As TextBox
    Public WithEvents Label25 As Label
    Friend WithEvents ReasignarCodigosEstadisticosMenuItem As ToolStripMenuItem
    Public WithEvents CoFiltroTerceros As ComboBox
    Public WithEvents Label12 As Label
    Friend WithEvents VerLineasMenuItem As ToolStripMenuItem
    Friend WithEvents SplitC As SplitContainer
    Friend WithEvents GridLineas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LNLineas As Label
    Public WithEvents TAgenteInterno As TextBox
    Public WithEvents Label14 As Label
    Friend WithEvents MostrarFichaTerceroMenuItem As ToolStripMenuItem
    Friend WithEvents ExportarStrGeneradorArchivosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents SeleccionEnviarPorEmailMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents TSB_VistaPrevia As ToolStripButton
    Public WithEvents CoEmail As ComboBox
    Public WithEvents LEmail As Label
    Friend WithEvents SplitCCabVinculos As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SL_CanalEnvioDoc As DorraLor.StrSearchLookupEdit
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
End Class
End Namespace
