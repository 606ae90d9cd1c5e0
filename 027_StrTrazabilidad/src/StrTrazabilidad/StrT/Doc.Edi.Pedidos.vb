Namespace StrTrazabilidad.StrT

    ' What the first commit's EDI order import calls and lacks: writing the sales order of a
    ' customer centre (header) and its lines, each reported to the import's log.
    Partial Public Class Doc
        Partial Friend Class Edi

            ''' <summary>Creates the sales order CodPedido; returns the code saved, "" on failure (told in FLog).</summary>
            Private Shared Function GrabarCabecera(FLog As SW.FListaMensajes, CodPedido As String, CodCliente As String, CodCentro As String, CodVendedor As String,
                                                   FechaEntrega As Date, FechaPedido As Date, RefPedido As String, Divisa As String, TotalBase As Double,
                                                   Observacion As String, Almacen As String) As String
                Try
                    Dim TipoTercero As String = Datos.Terceros.DimeTipoTercero(False, CodCliente, CodCentro)
                    Dim Cod As String = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", CodCliente, CodCentro, FechaPedido, FechaEntrega, TipoTercero, Divisa,
                                                                                   Observacion:=Observacion, AgenteEvdebex:=CodVendedor, RefCliente:=RefPedido,
                                                                                   CodPedidoDado:=CodPedido, NoDarMensajes:=True)
                    If Cod = "" Then FLog.NuevaLinea("ERROR GRABANDO PEDIDO " & CodPedido & " DE " & CodCliente & "-" & CodCentro)
                    Return Cod
                Catch ex As Exception
                    FLog.NuevaLinea("ERROR GRABANDO PEDIDO " & CodPedido & ": " & ex.Message)
                    Return ""
                End Try
            End Function

            ''' <summary>Adds a line to the sales order CodPedido: boxes and units ordered at the price given.</summary>
            Private Shared Function GrabarLinea(FLog As SW.FListaMensajes, CodPedido As String, CodArticulo As String, Bultos As Double, Unidades As Double,
                                                Precio As Double, Importe As Double, Concepto As String, RefCliente As String) As Boolean
                Try
                    If CodPedido = "" OrElse CodArticulo = "" Then Return False
                    Dim CodTercero As String = AlbV.DimeDato(CodPedido, "COD_TERCERO"), CodCentro As String = AlbV.DimeDato(CodPedido, "COD_CENTRO")
                    Dim TipoTercero As String = AlbV.DimeDato(CodPedido, "TIPO_TERCERO"), RegIva As String = AlbV.DimeDato(CodPedido, "RegIva")
                    Dim Fecha As Date = _ST.Core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)
                    Dim Uds As Decimal = CDec(Unidades)
                    Return _ST.Core.Empresa.Docs.AlbV.GrabarLinea(CodPedido, Fecha, CodArticulo, CodTercero, CodCentro, TipoTercero, RegIva, Uds, 0, Precio, Descripcion:=Concepto) > 0
                Catch ex As Exception
                    FLog.NuevaLinea("ERROR GRABANDO LINEA " & CodArticulo & ": " & ex.Message)
                    Return False
                End Try
            End Function

        End Class
    End Class

End Namespace
