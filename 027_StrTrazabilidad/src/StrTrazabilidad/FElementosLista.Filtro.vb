Namespace StrTrazabilidad

    ' What FElementosLista calls: the condition of its filter boxes
    ' on the elements' table (alias P), without WHERE.
    Partial Public Class FElementosLista

        Private Function DimeFiltro() As String
            Dim q = _Sesion.Db.SQL
            Dim f As String = ""
            f &= q.DimeFiltroSucesivo("P", "ID", TId.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "COD_CORTO", TCodCorto.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "COD_ARTICULO", TArticulo.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "COD_UBICACION", TUbicacion.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "LOTE", TLote.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "LOTE2", TLote2.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "LoteOrigen", TLoteOrigen.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "LoteDestino", TLoteDestino.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "PROVEEDOR", TProveedor.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "COD_CLIENTE", TCliente.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "CodPedidoCompra", TPedidoCompra.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "COD_PEDIDO_VENTA", TPedidoVenta.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "COD_PALET", TPalet.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "Marca", TMarca.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "Crotal", TCrotal.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "TipoRegistro", TTipoRegistro.Text, False, False, ";")
            If TPuesto.Text <> "" Then f &= " AND P.ID LIKE " & q.PonComillas(TPuesto.Text & "%")
            f &= q.CondicionFechas("P.FECHAREC", TFechaRecepcionDesde.Text, TFechaRecepcionHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_ENTRADA", TFechaEntradaDesde.Text, TFechaEntradaHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_PROD", TFechaProduccionDesde.Text, TFechaProduccionHasta.Text, True, False)
            f &= q.CondicionFechas("P.FechaVenta", TFechaVentaDesde.Text, TFechaVentaHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_CAD", TFCadDesde.Text, TFCadHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHACREA", TFechaCreacionDesde.Text, TFechaCreacionHasta.Text, True, False)
            If RaUbicaRecepcion.Checked Then
                f &= " AND P.Destino IS NULL AND P.FECHA_ENTRADA IS NULL"
            ElseIf RaUbicaTransf.Checked Then
                f &= " AND P.FECHA_ENTRADA IS NOT NULL"
            ElseIf RaUbicaProducido.Checked Then
                f &= " AND P.FECHA_PROD IS NOT NULL AND P.COD_PEDIDO_VENTA IS NULL"
            ElseIf RaUbicaAlmacen.Checked Then
                f &= " AND P.COD_UBICACION IS NOT NULL AND P.FechaVenta IS NULL"
            ElseIf RaUbicaVendido.Checked Then
                f &= " AND P.FechaVenta IS NOT NULL"
            End If
            f = f.Trim
            If f.ToUpper.StartsWith("AND ") Then f = f.Substring(4)
            Return f
        End Function

    End Class

End Namespace
