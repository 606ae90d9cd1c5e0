Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

    Public WithEvents CoFiltroTerceros As System.Windows.Forms.ComboBox
    Public WithEvents Label25 As System.Windows.Forms.Label
End Class
End Namespace
