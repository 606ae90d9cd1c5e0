Namespace StrTrazabilidad
Partial Class FAlmacen
    Inherits System.Windows.Forms.Form

    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents FrAgrupar As System.Windows.Forms.GroupBox
    Public WithEvents CoFecha As System.Windows.Forms.ComboBox
    Public WithEvents ChFechaProduccion As System.Windows.Forms.CheckBox
    Public WithEvents ChTercero As System.Windows.Forms.CheckBox
    Public WithEvents ChUbica As System.Windows.Forms.CheckBox
    Public WithEvents ChMarcas As System.Windows.Forms.CheckBox
    Public WithEvents LImporteVenta As System.Windows.Forms.Label
    Public WithEvents LImporteCoste As System.Windows.Forms.Label
    Public WithEvents LPesoNeto As System.Windows.Forms.Label
    Public WithEvents LLImporteVenta As Label
    Public WithEvents LLImporteCoste As Label
    Public WithEvents L_L_4 As Label
    Friend WithEvents ComprobarCantidadesMenuItem As ToolStripMenuItem
    Friend WithEvents ArtículoSeleccionadoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MateriaPrimaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AsignarPrecioDeCOMPRAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AsignarPrecioMínimoDeVENTAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProductoTerminadoMenuItem As ToolStripMenuItem
    Friend WithEvents AsignarPrecioDeCOSTEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AsignarPrecioMínimoDeVENTAToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PreciosFichasArticulosMenuItem As ToolStripMenuItem
    Friend WithEvents AsignarATodosLosElementosSinValorarMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents EditarLosPreciosDeLaFichaDeArtículosMenuItem As ToolStripMenuItem
    Friend WithEvents ImpresoraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VistaPreviaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditarDeTextoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents ChAgrupar As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents ConfiguracionImpresoraMenuItem As ToolStripMenuItem
    Public WithEvents TLote2 As TextBox
    Public WithEvents TLoteDestino As TextBox
    Public WithEvents TLoteOrigen As TextBox
    Public WithEvents LLote As Label
    Public WithEvents Label12 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Public WithEvents GroupBox2 As GroupBox
    Public WithEvents CoSituacion As ComboBox
    Public WithEvents Label13 As Label
    Public WithEvents ChPalet As CheckBox
    Friend WithEvents TSB_SCIC As ToolStripButton
    Public WithEvents ChTablasAntiguas As CheckBox
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents TSL_Tabla As ToolStripLabel
    Friend WithEvents TST_Tabla As ToolStripTextBox
    Public WithEvents ChUnion As CheckBox
    Public WithEvents ChDeposito As CheckBox
    Friend WithEvents GridMP As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridPT As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents TFechaCalculo As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TSB_MP_Detalle As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSB_PT_Detalle As ToolStripButton
End Class
End Namespace
