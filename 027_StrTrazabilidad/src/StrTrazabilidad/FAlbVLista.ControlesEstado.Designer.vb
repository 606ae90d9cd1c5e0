Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents CoEstado As System.Windows.Forms.ComboBox
End Class
End Namespace
