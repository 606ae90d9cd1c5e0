Partial Class FAlbVEditar
    Inherits System.Windows.Forms.Form

    Public WithEvents TFecha_0 As TextBox
    Public WithEvents TNumero As TextBox
    Public WithEvents TSerie As TextBox
    Friend WithEvents TabC As TabControl
    Public WithEvents LCambio_0 As Label
    Public WithEvents LCambio_1 As Label
    Public WithEvents CoDivisa As ComboBox
    Friend WithEvents BLineas As Button
    Friend WithEvents LCodPedidoOri As Label
    Public WithEvents TIdAcceso As TextBox
    Friend WithEvents TabPagePedidoOriginal As TabPage
    Public WithEvents TPreparacionPrev As TextBox
    Public WithEvents TCierrePrev As TextBox
End Class
