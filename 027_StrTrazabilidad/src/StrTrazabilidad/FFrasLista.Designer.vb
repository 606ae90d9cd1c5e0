Namespace StrTrazabilidad
Partial Class FFrasLista
    Inherits System.Windows.Forms.Form

    Public WithEvents TImporte_0 As System.Windows.Forms.TextBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents TUsuario As System.Windows.Forms.TextBox
    Public WithEvents TAgente As System.Windows.Forms.TextBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents BTercero As System.Windows.Forms.Button
    Public WithEvents TTercero As System.Windows.Forms.TextBox
    Public WithEvents BTipoTercero As System.Windows.Forms.Button
    Public WithEvents LExportacion As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MantenimientoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TercerosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArticulosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContadoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrigenDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarPantallaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopiarListadoCompletoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarSelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturaActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasImportarFrasMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasAsignarAgenciaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecalcularRiestgoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosStrInformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComparativoAlbFraMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ExportarArchivoTextoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirFacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirRecibosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents RecalcularFacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PasarDefinitivaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasarProvisionalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionBorrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ContabilizarMenuItem As ToolStripMenuItem
    Friend WithEvents DescontabilizarMenuItem As ToolStripMenuItem
    Friend WithEvents TSS_Contabilizar As ToolStripSeparator
End Class
End Namespace
