Namespace StrTrazabilidad.StrT
Partial Public Class Datos

End Class
End Namespace
