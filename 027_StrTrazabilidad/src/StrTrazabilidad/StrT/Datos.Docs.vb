Namespace StrTrazabilidad.StrT

    ' What Doc reads: the states of a purchase order, as its
    ' ESTADO column holds them (P provisional, C conformed, F invoiced).
    Partial Public Class Datos

        Public Class Docs
            Public Class C
                Public Class EstadoPedidoCompra
                    Public Const Provisional As String = "P"
                    Public Const Conformado As String = "C"
                    Public Const Facturado As String = "F"
                End Class
            End Class
        End Class

    End Class

End Namespace
