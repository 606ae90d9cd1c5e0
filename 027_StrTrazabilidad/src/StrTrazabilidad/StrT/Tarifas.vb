Namespace StrTrazabilidad.StrT
Partial Class Datos
    Partial Friend Class Tarifas

    End Class
End Class
End Namespace
