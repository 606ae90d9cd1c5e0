Namespace StrTrazabilidad
Partial Class FAlbCLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerFichaDeCalidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaDeElementosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MeSelAsociarExpediente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarDepçositoOrigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecalcularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevaFacutraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirPedidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirOrdenCompraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirAlbaranMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirListaElementosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LFactura As System.Windows.Forms.Label
    Friend WithEvents ComprasPorArticulosuDMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TSM_RegistrarFichasCalidad As ToolStripMenuItem
    Friend WithEvents TSM_CalidadVerDatos As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents SeleccionImprimirMenu As ToolStripMenuItem
    Friend WithEvents SelImprimirPedidoMenu As ToolStripMenuItem
    Friend WithEvents SelImprimirOrdenCompraMenu As ToolStripMenuItem
    Friend WithEvents SelImprimirAlbCMenu As ToolStripMenuItem
    Friend WithEvents SelImprimirListaElementosMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
    Friend WithEvents SelMarcarFacturadoMenu As ToolStripMenuItem
    Friend WithEvents SelDesmarcarFacturadoMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As ToolStripSeparator
    Friend WithEvents ReorganizarMenuItem As ToolStripMenuItem
    Public WithEvents TCentroCoste As TextBox
    Public WithEvents BCentroCoste As Button
    Public WithEvents LCentroCoste As Label
    Friend WithEvents ToolStripSeparator25 As ToolStripSeparator
    Friend WithEvents PanelInferior As Panel
    Friend WithEvents CoLista As ComboBox
    Public WithEvents Label9 As Label
    Public WithEvents LListado As Label
    Friend WithEvents LNRegistros As Label
    Public WithEvents LInfo As Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
End Class
End Namespace
