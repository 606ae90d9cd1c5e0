Namespace StrTrazabilidad.StrT

    ' What Doc.Fra sets: the flag that the marked orders are to be
    ' loaded into the invoice being saved.
    Partial Public Class Doc
        Partial Friend Class Fra
            Private Shared bCargarPedMarcado As Boolean
        End Class
    End Class

End Namespace
