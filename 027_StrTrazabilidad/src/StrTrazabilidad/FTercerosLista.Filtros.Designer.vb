Namespace StrTrazabilidad
Partial Class FTercerosLista
    Inherits System.Windows.Forms.Form

    Public WithEvents LInfoFiltro As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TerceroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PromocionesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopiarListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposTerceroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuscarCIFIncorrectosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents CoTipoCorto As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TTipoTercero As System.Windows.Forms.TextBox
    Public WithEvents BTipoTercero As System.Windows.Forms.Button
    Public WithEvents CoBloqueo As System.Windows.Forms.ComboBox
    Public WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TFiltro As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GrFiltros As System.Windows.Forms.GroupBox
    Public WithEvents BAgente_0 As System.Windows.Forms.Button
    Public WithEvents TAgente_0 As System.Windows.Forms.TextBox
    Public WithEvents BRuta As System.Windows.Forms.Button
    Public WithEvents TRuta As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelInferior As System.Windows.Forms.Panel
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CoListaTerceros As System.Windows.Forms.ComboBox
    Public WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents LNRegistros As System.Windows.Forms.Label
    Public WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents PanelTab As System.Windows.Forms.Panel
    Public WithEvents ChVerCentrosTerceroActual As System.Windows.Forms.CheckBox
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabTerceros As System.Windows.Forms.TabPage
    Friend WithEvents TabCentros As System.Windows.Forms.TabPage
    Friend WithEvents TabContactos As System.Windows.Forms.TabPage
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelCambiarAgenteMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelCambiarRutaMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelCambiarOtroCampoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ActualBloquearMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents UdsPedidofacturaciónrecClienteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ActualArticulosMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ArticulosPorCentrosMenu As ToolStripMenuItem
    Friend WithEvents ExportarArticulosMenu As ToolStripMenuItem
End Class
End Namespace
