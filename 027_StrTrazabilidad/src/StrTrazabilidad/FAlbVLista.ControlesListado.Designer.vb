Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

    Public WithEvents Label21 As Label
    Public WithEvents Label22 As Label
End Class
End Namespace
