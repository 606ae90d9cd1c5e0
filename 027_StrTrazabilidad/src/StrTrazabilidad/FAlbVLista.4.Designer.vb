Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

End Class
End Namespace
