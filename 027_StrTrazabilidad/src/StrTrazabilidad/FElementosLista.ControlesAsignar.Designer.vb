Namespace StrTrazabilidad
Partial Class FElementosLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents DesbloquearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CoBloqueado As System.Windows.Forms.ComboBox
    Public WithEvents Label64 As Label
    Public WithEvents BCodArticuloPalet As Button
    Public WithEvents TCodArticuloPalet As TextBox
    Public WithEvents Label66 As Label
    Public WithEvents BCodArticuloCaja As Button
    Public WithEvents TCodArticuloCaja As TextBox
    Public WithEvents Label65 As Label
    Friend WithEvents MoverDeAlbVMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As ToolStripSeparator
    Friend WithEvents TSC_TablaDatos As ToolStripComboBox
    Friend WithEvents SelCambiarValorDeCampoProcesadosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As ToolStripSeparator
    Friend WithEvents ModificarTablaDatosProcesadosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As ToolStripSeparator
    Friend WithEvents SacarEtiCajaMenuItem As ToolStripMenuItem
    Friend WithEvents SacarEtiPaletMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionPaletMenuItem As ToolStripMenuItem
    Friend WithEvents AsignarAPedidoDeVentaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionGenerarArchivoMECALUXMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionPaletsAsignarPedidoCompraMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As ToolStripSeparator
    Friend WithEvents AsignarDestinoMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionAsignarATransformacionMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionAsignarAMermasMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As ToolStripSeparator
    Friend WithEvents SeleccionAsignarAAlbaranVentaMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionAsignarPreciosDeTarifaDeVentaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents SeleccionPasarADepositoMenuItem As ToolStripMenuItem
    Friend WithEvents TSB_Dividir As ToolStripButton
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Public WithEvents TFichaDac As TextBox
    Public WithEvents LFichaDac As Label
    Friend WithEvents ChAgruparLoteOrigen As CheckBox
    Friend WithEvents ChAgruparLoteDestino As CheckBox
    Friend WithEvents ChAgruparLote2Origen As CheckBox
    Friend WithEvents ChAgruparLote2Destino As CheckBox
    Friend WithEvents ChAgruparArtPalet As CheckBox
    Friend WithEvents ChAgruparArtCaja As CheckBox
    Public WithEvents BLineaOrigen As Button
    Public WithEvents TLineaOrigen As TextBox
    Public WithEvents LLineaOrigen As Label
    Public WithEvents BLineaDestino As Button
    Public WithEvents TLineaDestino As TextBox
    Public WithEvents LLineaDestino As Label
    Friend WithEvents UlitmaSqlMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator34 As ToolStripSeparator
    Friend WithEvents AsignarTrazabilidadSGIMenuItem As ToolStripMenuItem
End Class
End Namespace
