Namespace StrTrazabilidad
Partial Class FAlbCLista
    Inherits System.Windows.Forms.Form

    Public WithEvents BTercero As System.Windows.Forms.Button
    Public WithEvents BTipo As System.Windows.Forms.Button
    Public WithEvents TTipo As System.Windows.Forms.TextBox
    Public WithEvents LDepOrigen As System.Windows.Forms.Label
    Public WithEvents l_l_8 As System.Windows.Forms.Label
    Public WithEvents l_l_3 As System.Windows.Forms.Label
    Public WithEvents LTipo As System.Windows.Forms.Label
    Public WithEvents l_l_7 As System.Windows.Forms.Label
    Public WithEvents l_l_2 As System.Windows.Forms.Label
    Public WithEvents l_l_5 As System.Windows.Forms.Label
    Public WithEvents FrMarca As System.Windows.Forms.GroupBox
    Public WithEvents OMarca_2 As System.Windows.Forms.RadioButton
    Public WithEvents OMarca_1 As System.Windows.Forms.RadioButton
    Public WithEvents OMarca_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents CoAnulacion As System.Windows.Forms.ComboBox
    Friend WithEvents GrPesetas As System.Windows.Forms.GroupBox
    Public WithEvents ODivisa_0 As System.Windows.Forms.RadioButton
    Public WithEvents ODivisa_1 As System.Windows.Forms.RadioButton
    Friend WithEvents TSB_RehacerLista As ToolStripButton
    Friend WithEvents TSB_CerrarPedido As ToolStripButton
    Friend WithEvents TSB_Imprimir As ToolStripButton
    Friend WithEvents TSB_ListaPesadas As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSB_Copiar As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents ContadoresMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents InformesMenuItem As ToolStripMenuItem
    Friend WithEvents InformesACStrInformesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ComprasPorArticulosMenuItem As ToolStripMenuItem
    Friend WithEvents ComprasPorArticulosYProveedoresMenuItem As ToolStripMenuItem
    Friend WithEvents ComprasDeUnArticuloMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ActualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditarMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ImprimirMenuItem As ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpcionesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents EdCabeceraMenuItem As ToolStripMenuItem
    Friend WithEvents EdLineasMenuItem As ToolStripMenuItem
    Friend WithEvents EdResumenMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents CerrarPedidoMenuItem As ToolStripMenuItem
    Friend WithEvents QuitarFechaDeCierreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ClonarPedidoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents MarcarMenuItem As ToolStripMenuItem
    Friend WithEvents GenerarListaDeElementosDesdeExcelMenuItem As ToolStripMenuItem
End Class
End Namespace
