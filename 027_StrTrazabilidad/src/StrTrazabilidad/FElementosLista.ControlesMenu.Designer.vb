Namespace StrTrazabilidad
Partial Class FElementosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopiarCompletoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarPantallaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirInformeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElementoActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualEditarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualBorrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualListaProcesosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelAnularMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelCambiarArticuloMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelCambiarUbicacionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelCambiarValorDeCampoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SacarEtiquetasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DelElementoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarOperarioMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelInf As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents LNRegistros As System.Windows.Forms.Label
    Friend WithEvents PanelTop2 As System.Windows.Forms.Panel
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabLista As System.Windows.Forms.TabPage
    Friend WithEvents LInfoFiltro As System.Windows.Forms.Label
    Friend WithEvents TabFiltro As System.Windows.Forms.TabPage
    Friend WithEvents GrProduccion As System.Windows.Forms.GroupBox
    Public WithEvents TFechaProduccionHasta As System.Windows.Forms.TextBox
    Public WithEvents TFechaProduccionDesde As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents BFechaProduccionHasta As System.Windows.Forms.Button
    Public WithEvents BFechaProduccionDesde As System.Windows.Forms.Button
    Public WithEvents TPartidaT As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
End Class
End Namespace
