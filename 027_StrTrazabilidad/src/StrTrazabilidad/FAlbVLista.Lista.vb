' Builds the SQL of the sales orders and notes list from its filter boxes. DimeFiltro turns the
' boxes into one WHERE fragment, with aliases C for headers and L for lines, and keeps it in
' _UltimoFiltro. RellenaLV, DimeNumeroClientes and ListaClientes each put a SELECT over the header
' table in front of that fragment. When CoFiltroTerceros has text, each of them also joins the
' third parties table as T. RellenaLV creates its two grid managers on first use and fills the one
' for the tab shown. The customer summaries are shown in an SW.FGrDatos window with DimeInfo in
' the title.
Imports SW.Form.Control.LV

Namespace StrTrazabilidad

    ' What FAlbVLista calls: the company it lists, the filter of its
    ' boxes, the list itself and the summaries by customer.
    Partial Public Class FAlbVLista

        ''' <summary>
        ''' Shortcut to the session's company, whose table names the queries use.
        ''' </summary>
        Private ReadOnly Property Empresa As CalriRia.__Core.__Empresa
            Get
                Return _ST.Core.Empresa
            End Get
        End Property

        ''' <summary>WHERE fragment (without WHERE) of the filter boxes; TablaCab/TablaLin are the aliases.</summary>
        Private Function DimeFiltro(ByVal TablaCab As String, ByVal TablaLin As String) As String
            Dim q = _Sesion.Db.SQL
            Dim f As String = ""
            f &= q.DimeFiltroSucesivo(TablaCab, "EMPRESA", TEmpresa.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "SIGES_CDDELEGA", TDelega.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "SIGES_CDEJERCI", TEjerci.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "SIGES_CDSERIE", TSerie.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "SIGES_CDNUMERO", TNumero.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_PEDIDO", TPedido.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "TIPO_TERCERO", TTipo.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_TERCERO", TCliente.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_CENTRO", TCentro.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "AGENTE", TAgente.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "AGENTE2", TAgente2.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "AGENTE3", TAgente3.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COMERCIAL_INT", TComercialInt.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "REPARTIDOR", TRepart.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_RUTA", TRutas.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_FACTURA", TFactura.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "TIPFAC", TTipFac.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "PROVINCIA", TProvincia.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "CDPOSTAL", TCodPostal.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "PAIS", TPais.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "IdDocControlTte", TDocTte.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_CADENA", TCodCadena.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_CANAL", TCodCanal.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "TERCERO_INTERNO", TTerceroInterno.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo(TablaCab, "COD_MODIFICACION", TModificados.Text, False, False, ";")
            ' This adds to any code typed in TModificados; both conditions can apply at once.
            If ChModificados.Checked Then f &= " AND " & TablaCab & ".COD_MODIFICACION IS NOT NULL "
            f &= q.CondicionFechas(TablaCab & ".CIERREPREV", TCierrePrevIni.Text, TCierrePrevFin.Text, True, False)
            f &= q.CondicionFechas(TablaCab & ".PREPARACIONPREV", TPreparacionPrevIni.Text, TPreparacionPrevFin.Text, True, False)
            ' The concatenation is empty only when both boxes are empty, so either one adds the
            ' invoice subquery. "WHERE 1=1" lets the appended fragments start with AND.
            If TSerieFra.Text & TNumDefinitivoFra.Text <> "" Then
                f &= " AND " & TablaCab & ".COD_FACTURA IN (SELECT COD_FACTURA FROM " & TablaFraVCab & " WHERE 1=1" & q.DimeFiltroSucesivo("", "SERIE", TSerieFra.Text, False, False, ";") &
                     q.DimeFiltroSucesivo("", "NUMEROD", TNumDefinitivoFra.Text, False, True, ";") & ")"
            End If
            ' 0 orders (still open), 1 delivery notes (closed), 2 both.
            Select Case CoPreparados.SelectedIndex
                ' Index 2 adds no condition.
                Case 0 : f &= " AND " & TablaCab & ".FECHA_CIERRE IS NULL "
                Case 1 : f &= " AND " & TablaCab & ".FECHA_CIERRE IS NOT NULL "
            End Select
            ' The notes' combos, switched off in the orders list, add no condition there. Conformados
            ' and Exportados: 0 the notes without the mark, 1 those with it, 2 all.
            Dim PorMarca = Sub(Co As ComboBox, Campo As String)
                               ' The lambda captures f, so its appends go into the fragment this
                               ' function returns.
                               If Not Co.Enabled Then Return
                               ' Index 0 counts NULL as unmarked, so notes never marked match as
                               ' well.
                               If Co.SelectedIndex = 0 Then f &= " AND (" & TablaCab & "." & Campo & "=0 OR " & TablaCab & "." & Campo & " IS NULL) "
                               If Co.SelectedIndex = 1 Then f &= " AND " & TablaCab & "." & Campo & "=1 "
                           End Sub
            PorMarca(CoConformados, "CH_CONFORMADO")
            If CoFacturados.Enabled Then
                ' Index 0 adds nothing. Index 2 keeps notes whose invoice is marked as rectifying
                ' in the invoice table.
                Select Case CoFacturados.SelectedIndex
                    Case 1 : f &= " AND " & TablaCab & ".COD_FACTURA IS NOT NULL "
                    Case 2 : f &= " AND " & TablaCab & ".COD_FACTURA IN (SELECT COD_FACTURA FROM " & TablaFraVCab & " WHERE CH_RECTIFICATIVA=1) "
                    Case 3 : f &= " AND " & TablaCab & ".COD_FACTURA IS NULL "
                End Select
            End If
            PorMarca(CoExportados, "EXPORTADO")
            f &= q.CondicionFechas(TablaCab & ".FECHA_PEDIDO", TFPedidoIni.Text, TFPedidoFin.Text, True, False)
            f &= q.CondicionFechas(TablaCab & ".FECHA_ENTREGA", TFEntregaIni.Text, TFEntregaFin.Text, True, False)
            f &= q.CondicionFechas(TablaCab & ".FECHA_CIERRE", TFCierreIni.Text, TFCierreFin.Text, True, False)
            f &= q.CondicionFechas(TablaCab & ".FE_CONFORMACION", TFConformacionIni.Text, TFConformacionFin.Text, True, False)
            f &= q.CondicionFechas(TablaCab & ".FECHA_EXP", TFExportacionIni.Text, TFExportacionFin.Text, True, False)
            ' The callers join T whenever CoFiltroTerceros has text, so a fragment that names T
            ' finds it.
            Dim ft As String = Utilidades.Filtros.DimeFiltro(CoFiltroTerceros.Text)
            If ft <> "" Then f &= " AND " & ft
            If TCodArticulo.Text <> "" Then
                ' The subquery uses its own alias for the lines table. Header-only queries that
                ' pass "L" but never join it can still filter by article this way.
                f &= " AND " & TablaCab & ".COD_PEDIDO IN (SELECT " & TablaLin & ".COD_PEDIDO FROM " & Empresa.Docs.TablaAlbVLin & " " & TablaLin &
                     " WHERE 1=1" & q.DimeFiltroSucesivo(TablaLin, "COD_ARTICULO", TCodArticulo.Text, False, False, ";") & ")"
            End If
            ' Example: with only CoPreparados at 0, f is " AND C.FECHA_CIERRE IS NULL ". TrimStart
            ' and the check below turn it into "C.FECHA_CIERRE IS NULL ".
            f = f.TrimStart
            If f.ToUpper.StartsWith("AND ") Then f = f.Substring(4)
            ' Every call overwrites this, including the calls from the counting and summary
            ' queries.
            _UltimoFiltro = f
            Return f
        End Function

        ''' <summary>The filter in words, for the lists' titles.</summary>
        Private Function DimeInfo() As String
            ' Only five filters are described, one per line; the other boxes are left out of the
            ' titles.
            Dim i As String = ""
            If TCliente.Text <> "" Then i &= "Cliente: " & TCliente.Text & vbCrLf
            If TTipo.Text <> "" Then i &= "Tipo: " & TTipo.Text & vbCrLf
            If TFEntregaIni.Text <> "" OrElse TFEntregaFin.Text <> "" Then i &= "Entrega: " & TFEntregaIni.Text & " - " & TFEntregaFin.Text & vbCrLf
            If TFPedidoIni.Text <> "" OrElse TFPedidoFin.Text <> "" Then i &= "Pedido: " & TFPedidoIni.Text & " - " & TFPedidoFin.Text & vbCrLf
            If CoFiltroTerceros.Text <> "" Then i &= "Filtro: " & CoFiltroTerceros.Text & vbCrLf
            Return i
        End Function

        ''' <summary>
        ''' Fills the grid of the tab shown with the documents the filter selects: their headers, or
        ''' on the lines tab their lines.
        ''' </summary>
        Private Function RellenaLV() As Boolean
            Try
                ' Each manager is created once and then reused, each with its own saved layout
                ' name.
                If _StrGrid Is Nothing Then _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_AlbVLista")
                If _StrGridLin Is Nothing Then _StrGridLin = New DorraLor.XtraGridManager(GridControl2, _Sesion.Db, "StrT_AlbVLista_Lin")
                Dim Lineas As Boolean = XtraTabControl1.SelectedTabPageIndex = 1
                ' Tab 1 gives "SELECT L.* FROM lines L JOIN headers C ON
                ' C.COD_PEDIDO=L.COD_PEDIDO"; any other tab gives "SELECT C.* FROM headers C".
                Dim Sql As String = If(Lineas, "SELECT L.* FROM " & Empresa.Docs.TablaAlbVLin & " L JOIN ", "SELECT C.* FROM ") & Empresa.Docs.TablaAlbVCab & " C" & If(Lineas, " ON C.COD_PEDIDO=L.COD_PEDIDO", "")
                If CoFiltroTerceros.Text <> "" Then Sql &= " JOIN " & Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
                Dim w As String = DimeFiltro("C", "L")
                If w <> "" Then Sql &= " WHERE " & w
                ' Lines are ordered within each order by SIGES_NMLINEA.
                Sql &= " ORDER BY C.COD_PEDIDO" & If(Lineas, ",L.SIGES_NMLINEA", "")
                _UltimaSql = Sql
                Dim g = If(Lineas, _StrGridLin, _StrGrid)
                ' The result is RellenaLista's return value. Only the count label of the tab shown
                ' is updated.
                RellenaLV = g.RellenaLista(Sql)
                If Lineas Then LNRegistrosLin.Text = g.GridV.RowCount.ToString Else LNRegistros.Text = g.GridV.RowCount.ToString
            Catch ex As Exception
                MostrarError(ex)
                ' On any error the message is shown and the list reports failure.
                Return False
            End Try
        End Function

        Private Function DimeNumeroClientes(ByVal CondicionAdicional As String) As Integer
            Dim Sql As String = "SELECT COUNT(DISTINCT C.COD_TERCERO) FROM " & Empresa.Docs.TablaAlbVCab & " C"
            If CoFiltroTerceros.Text <> "" Then Sql &= " JOIN " & Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            Dim w As String = DimeFiltro("C", "L")
            ' Example: with filter "C.EMPRESA='1'" and condition "C.BASE>0", the query gets "WHERE
            ' C.EMPRESA='1' AND C.BASE>0"; with no filter, only the condition.
            If CondicionAdicional <> "" Then w = If(w = "", "", w & " AND ") & CondicionAdicional
            If w <> "" Then Sql &= " WHERE " & w
            ' Val of the text returned by the query gives 0 when that text is empty.
            Return CInt(Val(_Sesion.Db.DimeValorCampo(Sql) & ""))
        End Function

        ''' <summary>Sales by customer: amounts; Orden 0 by customer, 1 by name, 2 by amount, 3 by orders, 4 by average.</summary>
        Private Function ListaPorClientes(ByVal Orden As Integer) As Boolean
            Return ListaClientes(Orden, False)
        End Function

        ''' <summary>Sales by customer with kilos and average price, same orders as ListaPorClientes.</summary>
        Private Function ListaPorClientesKg(ByVal Orden As Integer) As Boolean
            Return ListaClientes(Orden, True)
        End Function

        Private Function ListaClientes(ByVal Orden As Integer, ByVal ConKg As Boolean) As Boolean
            Try
                Dim Sql As String = "SELECT C.COD_TERCERO AS CLIENTE,C.NOMBRE_TERCERO,COUNT(C.COD_PEDIDO) AS N_PEDIDOS,SUM(C.BASE" & sDiv & ") AS IMP_NETO"
                ' NULLIF turns a zero divisor into NULL. A customer with 0 kg therefore gets a
                ' NULL average price instead of a division error, and VENTA_MEDIA below works the
                ' same way.
                If ConKg Then Sql &= ",SUM(C.TOTAL_KGS) AS KG,SUM(C.BASE" & sDiv & ")/NULLIF(SUM(C.TOTAL_KGS),0) AS PR_MEDIO"
                Sql &= ",SUM(C.BASE" & sDiv & ")/NULLIF(COUNT(C.COD_PEDIDO),0) AS VENTA_MEDIA FROM " & Empresa.Docs.TablaAlbVCab & " C"
                If CoFiltroTerceros.Text <> "" Then Sql &= " JOIN " & Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
                Dim w As String = DimeFiltro("C", "L")
                If w <> "" Then Sql &= " WHERE " & w
                ' Orden is clamped to 0..4: 7 sorts by VENTA_MEDIA DESC and -1 by C.COD_TERCERO.
                Sql &= " GROUP BY C.COD_TERCERO,C.NOMBRE_TERCERO ORDER BY " & {"C.COD_TERCERO", "C.NOMBRE_TERCERO", "IMP_NETO DESC", "N_PEDIDOS DESC", "VENTA_MEDIA DESC"}(Math.Max(0, Math.Min(4, Orden)))
                Dim L As New SW.FGrDatos
                ' Columns 2 and 3 are formatted and totalled. Counted from 0, these are N_PEDIDOS
                ' and IMP_NETO in both variants, because KG and PR_MEDIO come after them.
                L.PropColumnas = {New PropiedadesColumnas With {.Columna = 2, .Formato = "#,###,##0", .Sumar = True},
                                  New PropiedadesColumnas With {.Columna = 3, .Formato = FormatoM, .Sumar = True}}
                ' The title marks the kg variant and adds the type and the filter described by
                ' DimeInfo.
                L.MostrarLista(_Sesion.Db, Sql, "Ventas por clientes " & If(ConKg, "(kg) ", "") & TTipo.Text & vbCrLf & DimeInfo(), True, False, True, True, True, Nothing)
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function

    End Class

End Namespace
