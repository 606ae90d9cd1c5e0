Namespace StrTrazabilidad.StrT

    ' The EDI order import (Doc.Edi.vb) imports Doc.Buzon to write each order into the mailbox
    ' (TB_ALBV_CAB_BUZON / TB_ALBV_LIN_BUZON) that Buzon.ImportarPedidos then turns into orders; Doc's
    ' own GrabarCabecera/GrabarLinea hide those imported names, so these hand the calls on to Buzon.
    Partial Public Class Doc
        Partial Friend Class Edi

            Private Shared Function GrabarCabecera(FLog As SW.FListaMensajes, ByRef CodPedido As String, CodTercero As String, CodCentro As String, TipoTercero As String,
                                                   FechaPedido As Date, FechaEntrega As Date, RefPedido As String, Divisa As String, PorcDescuento1 As Double,
                                                   Observaciones As String, Delegacion As String) As String
                Return Buzon.GrabarCabecera(FLog, CodPedido, CodTercero, CodCentro, TipoTercero, FechaPedido, FechaEntrega, RefPedido, Divisa, PorcDescuento1, Observaciones, Delegacion)
            End Function

            Private Shared Function GrabarLinea(FLog As SW.FListaMensajes, CodPedido As String, CodArticulo As String, Ud As Double, KG As Double,
                                                Precio As Double, PorcDescuentoLinea As Double, Concepto As String, Descripcion As String) As Boolean
                Return Buzon.GrabarLinea(FLog, CodPedido, CodArticulo, Ud, KG, Precio, PorcDescuentoLinea, Concepto, Descripcion)
            End Function

        End Class
    End Class

End Namespace
