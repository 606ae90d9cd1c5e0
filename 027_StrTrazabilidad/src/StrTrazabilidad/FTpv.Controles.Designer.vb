Namespace StrTrazabilidad
Partial Class FTpv
    Inherits System.Windows.Forms.Form

    Public WithEvents PicTop As Panel
    Public WithEvents BTicketNuevo As Button
    Public WithEvents BSalir As Button
    Public WithEvents BUsuario As Button
    Public WithEvents LFactura As Label
    Public WithEvents ImF_11 As PictureBox
    Public WithEvents ImF_2 As PictureBox
    Public WithEvents LUsuario As Label
    Public WithEvents Label3 As Label
    Public WithEvents FrCliente As GroupBox
    Public WithEvents BGen As Button
    Public WithEvents BNuevoCliente As Button
    Public WithEvents TCodigoCliente As TextBox
    Public WithEvents BCliente As Button
    Public WithEvents LNombreCentro As Label
    Public WithEvents LCentro As Label
    Public WithEvents LClienteOk As Label
    Public WithEvents LNombreCliente As Label
    Public WithEvents ImF_3 As PictureBox
    Public WithEvents Label2 As Label
    Public WithEvents LTipoTercero As Label
    Public WithEvents FrCodigos As GroupBox
    Public WithEvents BUdMenos As Button
    Public WithEvents FrUltimaLinea As GroupBox
    Public WithEvents BUL_Menos As Button
    Public WithEvents BUL_Mas As Button
    Public WithEvents BBorrarUltimaLinea As Button
    Public WithEvents LUL_Importe As Label
    Public WithEvents LUL_Precio As Label
    Public WithEvents LUL_Uds As Label
    Public WithEvents LUL_Nombre As Label
    Public WithEvents LUL_Codigo As Label
    Public WithEvents LUL_Numero As Label
    Public WithEvents BUdMas As Button
    Public WithEvents TReferencia As TextBox
    Public WithEvents TUds As TextBox
    Public WithEvents ImF_5 As PictureBox
    Public WithEvents LReferencia As Label
    Public WithEvents LUds As Label
    Public WithEvents FrResumen As GroupBox
    Public WithEvents BBorrarLinea As Button
    Public WithEvents BEditarLinea As Button
    Public WithEvents Frame1 As GroupBox
    Public WithEvents BFinalizar As Button
    Public WithEvents FrContado As GroupBox
    Public WithEvents TEntregado As TextBox
    Public WithEvents LCambio As Label
    Public WithEvents Label6 As Label
    Public WithEvents Label5 As Label
    Public WithEvents RaTarjeta As RadioButton
    Public WithEvents RaContado As RadioButton
    Public WithEvents FrTarjeta As GroupBox
    Public WithEvents CoTarjeta As ComboBox
    Public WithEvents ImF_9 As PictureBox
    Public WithEvents LImporteTotal As Label
    Public WithEvents LRe As Label
    Public WithEvents LIva As Label
    Public WithEvents LBase As Label
    Public WithEvents LTTotal As Label
    Public WithEvents LTIva As Label
    Public WithEvents LTBase As Label

End Class
End Namespace
