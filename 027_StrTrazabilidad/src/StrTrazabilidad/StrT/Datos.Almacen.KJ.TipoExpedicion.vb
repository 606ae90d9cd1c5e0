Namespace StrTrazabilidad.StrT

    ' What FExpeSalaEti passes to KJ.Host.IniciarExpedicion: the kind
    ' of dispatch order, sent to the warehouse host as the order's priority (1 the normal one).
    Partial Public Class Datos
        Partial Public Class Almacen
            Partial Friend Class KJ
                Partial Public Class Host
                    Public Enum TipoExpedicion As Integer
                        Normal = 1
                        Etiquetas = 2
                    End Enum
                End Class
            End Class
        End Class
    End Class

End Namespace
