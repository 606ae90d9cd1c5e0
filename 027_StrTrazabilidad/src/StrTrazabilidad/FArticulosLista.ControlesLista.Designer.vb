Namespace StrTrazabilidad
Partial Class FArticulosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents ClasifBorrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuevoArticuloClasCodMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFamiliasRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BTiposRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirArticulosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClonarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlmacenMecaluxMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MecaluxAltaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MecaluxBajaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MecaluxActualizarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeArticEquivPeso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValorArtTransfMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlmacénKJToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KjExportarArticulosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarArchivoSAPMatmas05ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalsificacionRangoPesoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelInferior As System.Windows.Forms.Panel
    Friend WithEvents CoLista As System.Windows.Forms.ComboBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents LNRegistros As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GridArticulos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesStrInformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsbCompras As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsbVentas As System.Windows.Forms.ToolStripButton
    Public WithEvents CoFiltroArticulos As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents AgrupacionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposMateriaPrimaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruposMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarcasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents LClase As System.Windows.Forms.Label
    Friend WithEvents TFamilia As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TClase As DevExpress.XtraEditors.ButtonEdit
End Class
End Namespace
