Namespace StrTrazabilidad
Partial Class FKJ
    Inherits System.Windows.Forms.Form

    Public WithEvents BMovFamilia As Button
    Public WithEvents TMovFamilia As TextBox
    Public WithEvents Label12 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents CoTipoListaMov As ComboBox
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents TSS_MovLista As ToolStripSplitButton
    Friend WithEvents TSM_MovRehacerLista As ToolStripMenuItem
    Friend WithEvents TSM_MovCopiarLista As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents TSM_MovBuscar As ToolStripMenuItem
    Friend WithEvents TSM_MovBuscarSiguiente As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents TSM_MovCerrar As ToolStripMenuItem
    Friend WithEvents TSB_MovImprimir As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents CoTipoMovimiento As ComboBox
    Public WithEvents LNombreId As Label
    Friend WithEvents LvMov As ListView
    Friend WithEvents TabSolicitarMercancia As TabPage
    Friend WithEvents PanelSolicitarMercancia As Panel
    Friend WithEvents CoUbicacion As ComboBox
    Friend WithEvents LUbicacion As Label
    Friend WithEvents ChPesoInterno As CheckBox
    Friend WithEvents ChInfo As CheckBox
    Friend WithEvents CoTipoExpedicion As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents CoLote As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents CoOrden As ComboBox
    Friend WithEvents ChComprobarStock As CheckBox
    Friend WithEvents ChIncluirSolicitadas As CheckBox
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents TsbStockCerrar As ToolStripButton
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents TSB_Rehacer As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents TSB_SolicitarMercancia As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents StrPanelEti As StrControles.StrPanel
    Friend WithEvents CoEtiquetadora As ComboBox
    Friend WithEvents LKJ As Label
    Friend WithEvents BVerEtiqueta As Button
    Friend WithEvents LEtiqueta As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents CoEtiqueta As ComboBox
    Friend WithEvents Label17 As Label
    Public WithEvents LImpr As Label
    Friend WithEvents BEvdebexDestinos As Button
    Friend WithEvents DataGr As StrControles.StrGrid
    Friend WithEvents TSB_PreasignarLotes As ToolStripButton
    Friend WithEvents BNinguna As Button
    Friend WithEvents BTodas As Button
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents CoDestinoForzado As ToolStripComboBox
    Friend WithEvents GrFiltrosPedido As GroupBox
    Friend WithEvents TCodPedido As TextBox
    Friend WithEvents Label18 As Label
End Class
End Namespace
