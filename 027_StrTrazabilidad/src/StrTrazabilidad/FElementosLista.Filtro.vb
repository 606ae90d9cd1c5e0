' Builds the element list's search condition as one SQL string over the elements' table aliased P,
' reading the filter controls at call time. Most boxes go through the SQL helper's
' DimeFiltroSucesivo, one call per column. The rest are appended by hand: the article type
' subquery, the sublot range, the Id prefix, the date ranges and the combo and radio choices. The
' hand-written pieces start with " AND " and are added only when their box or choice is set. The
' last step trims one leading AND so the caller can put its own WHERE in front.
Namespace StrTrazabilidad

    ' What FElementosLista calls: the condition of its filter boxes
    ' on the elements' table (alias P), without WHERE.
    Partial Public Class FElementosLista

        ''' <summary>
        ''' The order of the calls only sets the order of the conditions in the string; each
        ''' control's text is read as it stands when the list asks for the filter.
        ''' </summary>
        Private Function DimeFiltro() As String
            ' q is the session database's SQL helper, which supplies the per-column fragments,
            ' quoting, numeric literals and table prefixes used below.
            Dim q = _Sesion.Db.SQL
            Dim f As String = ""
            ' Each call passes alias P, a column, a box's text and ';' as separator; the fifth
            ' argument is True only for ORDEN, MatVId, MatVLinea, IdContainer, LineaParteOrigen
            ' and LineaParteDestino.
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
            f &= q.DimeFiltroSucesivo("P", "Partida", TPartida.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "ORDEN", TNumeroMatanza.Text, False, True, ";")
            ' The slaughter Id box and the origin Id box both filter ID_INICIAL, and each call
            ' appends its own fragment, so filling both adds two conditions on the same column.
            f &= q.DimeFiltroSucesivo("P", "ID_INICIAL", TIdMatanza.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "ID_INICIAL", TIdOrigen.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "MatVId", TMatVId.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("P", "MatVLinea", TMatVLinea.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("P", "Crotal_Propio", TCrotalPropio.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "FichaDAC", TFichaDac.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "CodCaja", TGrupoCaja.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "IdContainer", TIdContainer.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("P", "LineaParteOrigen", TLineaOrigen.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("P", "LineaParteDestino", TLineaDestino.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("P", "Lote2Origen", TLote2Origen.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "Lote2Destino", TLote2Destino.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "ParteOrigen", TParteOrigen.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "ParteDestino", TParteDestino.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "NRS_MATADERO", TNrsMat.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "NRS_DESPIECE", TNrsDes.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "PAIS_ORIGEN", TPaisOri.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "PAIS_CRIANZA", TPaisCri.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "PAIS_SACRIFICIO", TPaisMat.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "PAIS_DESPIECE", TPaisDes.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "FAMILIA", TFamilia.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "UsuCrea", TUsuario.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "COD_PERSONAL", TOperario.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "SERIE_PR", TSeriePr.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "SERIEPRORIGEN", TSeriePrOrigen.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "SeriePrDestino", TSeriePrDestino.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "despiece", TDespiece.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "PartidaT", TPartidaT.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "TipoTrOri", TOrigenTipoTransf.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "ProcesoOri", TOrigenProceso.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "TipoTrDes", TDestinoTipoTransf.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "ProcesoDes", TDestinoProceso.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "CodArticuloCaja", TCodArticuloCaja.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "CodArticuloPalet", TCodArticuloPalet.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "Origen", CoOrigen.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "Destino", CoDestino.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "OrigenDetalle", CoOrigenDetalle.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("P", "DestinoDetalle", CoDestinoDetalle.Text, False, False, ";")
            ' Only the first character of the state combo's text is passed, so each combo item
            ' must begin with the code stored in Estado.
            f &= q.DimeFiltroSucesivo("P", "Estado", Strings.Left(CoEstado.Text, 1), False, False, ";")
            ' The article type is the article's, so the condition stays on P whatever the query joins.
            If TTipoArticulo.Text <> "" Then f &= " AND P.COD_ARTICULO IN (SELECT COD_ARTICULO FROM " & q.ColocarPrefijoTabla("ARTICULOS") & " WHERE 1=1" & q.DimeFiltroSucesivo("", "TIPO_ARTICULO", TTipoArticulo.Text, False, False, ";") & ")"
            ' A sublot lies between the first and last sublot its entry into transformation recorded.
            If TSublote.Text <> "" Then f &= " AND " & q.A_Numero(Val(TSublote.Text)) & " BETWEEN P.SubloteIni AND P.SubloteFin"
            ' The Id prefix match: a TPuesto text of 03 becomes P.ID LIKE '03%', quoted by
            ' PonComillas, so every Id starting with those characters is kept.
            If TPuesto.Text <> "" Then f &= " AND P.ID LIKE " & q.PonComillas(TPuesto.Text & "%")
            ' Each of the nine date columns gets a range built by CondicionFechas from its Desde
            ' and Hasta boxes, with the same two flags for all of them.
            f &= q.CondicionFechas("P.FECHAREC", TFechaRecepcionDesde.Text, TFechaRecepcionHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_ENTRADA", TFechaEntradaDesde.Text, TFechaEntradaHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_PROD", TFechaProduccionDesde.Text, TFechaProduccionHasta.Text, True, False)
            f &= q.CondicionFechas("P.FechaVenta", TFechaVentaDesde.Text, TFechaVentaHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_CAD", TFCadDesde.Text, TFCadHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHACREA", TFechaCreacionDesde.Text, TFechaCreacionHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_MATANZA", TFechaMatanzaDesde.Text, TFechaMatanzaHasta.Text, True, False)
            f &= q.CondicionFechas("P.Fecha_PREF", TFPrefDesde.Text, TFPrefHasta.Text, True, False)
            f &= q.CondicionFechas("P.FECHA_UBICA", TFechaUbicaDesde.Text, TFechaUbicaHasta.Text, True, False)
            ' Only the two named situation texts add a condition; any other text, empty included,
            ' keeps provisional and definitive elements alike, and ISNULL makes a null Provisional
            ' count as definitive.
            Select Case CoSituacion.Text
                Case "Provisional" : f &= " AND P.Provisional=1"
                Case "Definitivos" : f &= " AND ISNULL(P.Provisional,0)=0"
            End Select
            ' Bloqueado, Precios and Finalizado are matched on exact combo texts, so an unlisted
            ' text adds nothing; a null price or a null CH_FINALIZADO counts as zero through
            ' ISNULL.
            If CoBloqueado.Text = "Si" Then f &= " AND P.FechaBloqueo IS NOT NULL"
            If CoBloqueado.Text = "No" Then f &= " AND P.FechaBloqueo IS NULL"
            If CoPrecios.Text = "Sin precio coste" Then f &= " AND ISNULL(P.PRECIO_COMPRA,0)=0"
            If CoPrecios.Text = "Sin precio venta" Then f &= " AND ISNULL(P.PrecioVenta,0)=0"
            If CoFinalizado.Text = "Pte.Finalizar" Then f &= " AND ISNULL(P.CH_FINALIZADO,0)=0"
            If CoFinalizado.Text = "Finalizados" Then f &= " AND P.CH_FINALIZADO=1"
            ' The stage radios are tested in ElseIf order, so at most one stage condition is
            ' added; with none checked, no stage limit applies.
            If RaUbicaRecepcion.Checked Then
                ' Reception stage: the element has no destination and no date of entry into
                ' transformation.
                f &= " AND P.Destino IS NULL AND P.FECHA_ENTRADA IS NULL"
            ElseIf RaUbicaTransf.Checked Then
                f &= " AND P.FECHA_ENTRADA IS NOT NULL"
            ElseIf RaUbicaProducido.Checked Then
                ' Produced stage: the element has a production date but no sale order.
                f &= " AND P.FECHA_PROD IS NOT NULL AND P.COD_PEDIDO_VENTA IS NULL"
            ElseIf RaUbicaAlmacen.Checked Then
                ' In stock: the element has a location and no sale date.
                f &= " AND P.COD_UBICACION IS NOT NULL AND P.FechaVenta IS NULL"
            ElseIf RaUbicaVendido.Checked Then
                f &= " AND P.FechaVenta IS NOT NULL"
            End If
            ' Trim removes the leading space so the prefix test finds "AND " at position zero; for
            ' example " AND P.Provisional=1" becomes "P.Provisional=1".
            f = f.Trim
            ' The test goes through ToUpper, so a lowercase "and " is stripped too; only that one
            ' leading AND is removed, and with nothing chosen the function returns an empty
            ' string.
            If f.ToUpper.StartsWith("AND ") Then f = f.Substring(4)
            Return f
        End Function

    End Class

End Namespace
