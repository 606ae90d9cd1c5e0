' Recalculates the totals of one sales delivery note from its lines and stores them in two places:
' per-VAT summary rows and the header row. Calcula reads the header's discount, VAT-included flag,
' currency and exchange rates, then deletes and rebuilds the summary rows from the lines grouped
' by VAT code and rates. It then re-reads those summary rows as sums and writes the totals back
' into the header. The header totals are therefore only as current as the summary rows built just
' before them, so the delete, insert and update steps must keep this order.
Imports NorsaNia
Imports SL.DB
Imports SL
Imports SW
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa

        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits __Maestro

                ''' <summary>
                ''' Returns True whenever no exception escapes, including when no header row matches
                ''' CodPedido or a summary insert fails. Returns False only from the Catch block.
                ''' NoDarMensajes suppresses every MsgBox and the error dialog, so batch callers see
                ''' only the Boolean.
                ''' </summary>
                Public Function Calcula(CodPedido As String, Optional NoDarMensajes As Boolean = False, Optional RecalcularLineas As Boolean = False) As Boolean

                    ' The current cursor is saved so that both the success path and the Catch path
                    ' can put it back after the wait cursor.
                    Dim Cur As Windows.Forms.Cursor = Windows.Forms.Cursor.Current
                    Try

                        Windows.Forms.Cursor.Current = Cursors.WaitCursor
                        Dim Sql As String
                        Dim Res As Object()

                        ' Line amounts are refreshed first when asked, because every figure below
                        ' is summed from the line table.
                        If RecalcularLineas Then
                            Lineas.RecalculaLineas(CodPedido)
                        End If

                        ' A single header row supplies the discount rules, the VAT-included flag
                        ' and the currency for the whole note. Res is read by position, so the
                        ' column order here must match the indexes used below.
                        Sql = "SELECT RegIva,TIP_DESC,DESCUENTO,CH_IVA_INCLUIDO,DIVISA,CAMBIO_PTS,CAMBIO_EUR"
                        Sql += " FROM " & _core.Empresa.Docs.TablaAlbVCab
                        Sql += " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                        Res = _DB.DimeValorCampos(Sql)

                        ' If the header is not found, nothing is deleted or written and the method
                        ' still returns True.
                        If Res IsNot Nothing Then
                            Dim RegIva As String = Res(0).ToString
                            Dim TipDesc As String = Res(1).ToString
                            Dim Desc As Double = _DB.A_Double(Res(2))
                            Dim IvaIncl As Boolean = _DB.A_Boolean(Res(3))
                            Dim Divisa As String = Res(4).ToString
                            Dim cambioPTS As Double = _DB.A_Double(Res(5))
                            Dim cambioEUR As Double = _DB.A_Double(Res(6))
                            Dim fmt As String = ""

                            ' Stored rates of zero in both columns mean none were fixed on the
                            ' note, so the PTS rate is fetched for the currency, with cambioEUR
                            ' and fmt passed along. In this branch fmt is not otherwise assigned
                            ' before it is used for rounding below.
                            If cambioPTS = 0 And cambioEUR = 0 Then
                                cambioPTS = _core.Sistema.Monedas.DimeCambioPTS(Divisa, cambioEUR, fmt)
                            Else
                                ' With rates already stored, only the rounding format is needed:
                                ' the two known currencies use their fixed formats and any other
                                ' is looked up with a zero rate.
                                If Divisa = _core.MonedaPts Then
                                    fmt = _core.FormatoPts
                                ElseIf Divisa = _core.MonedaEur Then
                                    fmt = _core.FormatoEur
                                Else
                                    _core.Sistema.Monedas.DimeCambioPTS(Divisa, 0, fmt)
                                End If
                            End If

                            ' Old summary rows are deleted before rebuilding, so re-running the
                            ' calculation never duplicates rows and LINEA numbering restarts at 1.
                            _DB.EjecutarSql("DELETE FROM " & _core.Empresa.Docs.TablaAlbVRes & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido))

                            ' One result row per distinct CodIva and rate pair, ordered by VAT
                            ' then RE rate. That order decides the LINEA numbers given below.
                            ' Columns are read by index, so R(3) is gross, R(8) is line IMP_DESC,
                            ' R(9) KG_SERV and R(10) line discounts.
                            Sql = "SELECT CodIva,PORC_IVA,PORC_RECARGO,SUM(IMPORTE)"
                            Sql += ",SUM(IMP_NETO),SUM(UD_REAL),SUM(KG_REAL),SUM(CUOTA_IVA)"
                            Sql += ",SUM(IMP_DESC),SUM(KG_SERV),SUM(IMP_DESC_LINEAS)"
                            Sql += " FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " GROUP BY CodIva,PORC_IVA,PORC_RECARGO ORDER BY PORC_IVA,PORC_RECARGO"
                            Dim Dt As DataTable = _DB.DataTable(Sql)

                            If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then

                                ' n numbers the summary rows 1, 2, 3… in the query's order.
                                Dim n As Integer = 0
                                For Each R As DataRow In Dt.Rows
                                    n += 1
                                    Dim porc_iva As Double = _DB.A_Double(R(1))
                                    Dim porc_re As Double = _DB.A_Double(R(2))
                                    Dim bruto As Double = _DB.A_Double(R(3))
                                    Dim impDescLinea As Double = _DB.A_Double(R(10))
                                    ' t11 is gross after line discounts, which is the amount a
                                    ' header percentage discount applies to.
                                    Dim t11 As Double = (bruto - impDescLinea)
                                    Dim descuento As Double = 0

                                    ' Only type "P" produces a header discount. An empty type
                                    ' gives none and warns if a discount value was set anyway. Any
                                    ' other type warns and also gives none.
                                    Select Case TipDesc
                                        Case "P"
                                            ' With VAT included, the discount is the summed line
                                            ' IMP_DESC and is added back onto bruto. The base
                                            ' below then equals the original gross minus line
                                            ' discounts. Example: bruto 100, IMP_DESC 10, line
                                            ' discounts 5 gives bruto 110, descuento 10, base 95.
                                            If IvaIncl Then
                                                descuento = _DB.A_Double(R(8))
                                                bruto += descuento
                                            Else
                                                ' Percentage of t11, rounded by fmt. Example: bruto
                                                ' 200, line discounts 20, Desc 10 gives t11 180 and
                                                ' descuento 18.
                                                descuento = Format(Desc * t11 / 100, fmt)
                                            End If
                                        Case ""
                                            If Desc > 0 Then
                                                If Not NoDarMensajes Then MsgBox("DESCUENTO MAL DEFINIDO " & CodPedido)
                                            End If
                                        Case Else
                                            If Not NoDarMensajes Then MsgBox("TIPO DE DESCUENTO MAL DEFINIDO " & CodPedido)
                                    End Select


                                    ' Continuing the 200/20/10 example, base = 200 − 18 − 20 =
                                    ' 162. The base is rounded by fmt only when VAT is not
                                    ' included.
                                    Dim base As Double = bruto - descuento - impDescLinea
                                    If IvaIncl Then
                                    Else
                                        base = Format(base, fmt)
                                    End If

                                    ' VAT and RE are taken on the discounted base and each rounded
                                    ' separately, so IMPORTE below is the sum of rounded parts.
                                    ' For example, base 162 at 21% gives 34.02.
                                    Dim iva As Double = Format(base * porc_iva / 100, fmt)
                                    Dim re As Double = Format(base * porc_re / 100, fmt)
                                    ' These two quotas use bruto, before any discount, instead of
                                    ' base.
                                    Dim ivaSd As Double = Format(bruto * porc_iva / 100, fmt)
                                    Dim reSd As Double = Format(bruto * porc_re / 100, fmt)

                                    ' The INSERT starts as an empty column list and values list,
                                    ' and each ColocarCampoINSERT call returns the statement with
                                    ' one more column and value added.
                                    Sql = "INSERT INTO " & _core.Empresa.Docs.TablaAlbVRes & " () VALUES ()"

                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", CodPedido, True)
                                    ' Format with an empty pattern turns the integer counter into
                                    ' its plain text form for the LINEA column.
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "LINEA", Format(n, ""), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "RegIva", RegIva)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "CodIva", R(0).ToString)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TIPO_IVA", _DB.SQL.A_Numero(porc_iva), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TIPO_RE", _DB.SQL.A_Numero(porc_re), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "BRUTO", _DB.SQL.A_Numero(Format(bruto, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TIPO_DESC1", TipDesc)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC1", _DB.SQL.A_Numero(Desc), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC2", _DB.SQL.A_Numero(Format(0, fmt)), False)
                                    ' DESCUENTO holds the header and line discounts together,
                                    ' while DTO_CAB and DTO_LIN keep them apart.
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESCUENTO", _DB.SQL.A_Numero(Format(descuento + impDescLinea, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DTO_CAB", _DB.SQL.A_Numero(Format(descuento, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DTO_LIN", _DB.SQL.A_Numero(Format(impDescLinea, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "BASE", _DB.SQL.A_Numero(Format(base, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "IVA", _DB.SQL.A_Numero(Format(iva, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "RE", _DB.SQL.A_Numero(Format(re, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "IMPORTE", _DB.SQL.A_Numero(Format(base + iva + re, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "IVASD", _DB.SQL.A_Numero(Format(ivaSd, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "RESD", _DB.SQL.A_Numero(Format(reSd, fmt)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "UDS", _DB.SQL.A_Numero(_DB.A_Double(R(5))), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "KGS", _DB.SQL.A_Numero(_DB.A_Double(R(6))), False)

                                    ' Gross is first rounded in the note's currency and then
                                    ' converted and rounded with the PTS format, so the converted
                                    ' value derives from the same figure stored in BRUTO.
                                    Dim bruto_pts As Double = Format(Format(bruto, fmt) * cambioPTS, _core.FormatoPts)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "BRUTO_PTS", _DB.SQL.A_Numero(bruto_pts), False)
                                    ' desc_pts holds the combined discount still in the note's
                                    ' currency. It is multiplied by cambioPTS here and by
                                    ' cambioEUR for DESC_EUR below.
                                    Dim desc_pts As Double = Format(descuento + impDescLinea, fmt)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC_PTS", _DB.SQL.A_Numero(Format(desc_pts * cambioPTS, _core.FormatoPts)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "BASE_PTS", _DB.SQL.A_Numero(Format(base * cambioPTS, _core.FormatoPts)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "IVA_PTS", _DB.SQL.A_Numero(Format(iva * cambioPTS, _core.FormatoPts)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "RE_PTS", _DB.SQL.A_Numero(Format(re * cambioPTS, _core.FormatoPts)), False)
                                    Dim total_pts As Double = Format(Format(base + iva + re, fmt) * cambioPTS, _core.FormatoPts)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TOTAL_PTS", _DB.SQL.A_Numero(total_pts), False)


                                    ' The EUR columns repeat the PTS pattern, using cambioEUR and
                                    ' FormatoEur.
                                    Dim bruto_eur As Double = Format(Format(bruto, fmt) * cambioEUR, _core.FormatoEur)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "BRUTO_EUR", _DB.SQL.A_Numero(bruto_eur), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC_EUR", _DB.SQL.A_Numero(Format(desc_pts * cambioEUR, _core.FormatoEur)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "BASE_EUR", _DB.SQL.A_Numero(Format(base * cambioEUR, _core.FormatoEur)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "IVA_EUR", _DB.SQL.A_Numero(Format(iva * cambioEUR, _core.FormatoEur)), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "RE_EUR", _DB.SQL.A_Numero(Format(re * cambioEUR, _core.FormatoEur)), False)
                                    Dim total_eur As Double = Format(Format(base + iva + re, fmt) * cambioEUR, _core.FormatoEur)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TOTAL_EUR", _DB.SQL.A_Numero(total_eur), False)
                                    Sql = _DB.SQL.ColocarCampoINSERT(Sql, "KG_SERV", _DB.SQL.A_Numero(_DB.A_Double(R(9))), False)

                                    ' A zero result from EjecutarSql is treated as failure. The
                                    ' loop still goes on to the remaining VAT groups.
                                    If _DB.EjecutarSql(Sql) <> 0 Then
                                    Else
                                        If Not NoDarMensajes Then MsgBox("ERROR AL RECALCULAR " & CodPedido)
                                    End If
                                Next
                            End If

                            ' Sums without GROUP BY collapse every summary row of the note into
                            ' one result row. Column positions 0 to 23 are read by index below, so
                            ' this order must match them.
                            Sql = "SELECT SUM(BRUTO),SUM(IVA),SUM(RE),SUM(DESCUENTO),SUM(BASE),SUM(IVASD),SUM(RESD),SUM(UDS),SUM(KGS),SUM(BRUTO_PTS),SUM(DESC_PTS),SUM(BASE_PTS),SUM(IVA_PTS),SUM(RE_PTS),SUM(TOTAL_PTS),SUM(BRUTO_EUR),SUM(DESC_EUR),SUM(BASE_EUR),SUM(IVA_EUR),SUM(RE_EUR),SUM(TOTAL_EUR),SUM(KG_SERV),SUM(DTO_CAB),SUM(DTO_LIN) FROM " & _core.Empresa.Docs.TablaAlbVRes & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                            Dt = _DB.DataTable(Sql)
                            If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then
                                For Each R As DataRow In Dt.Rows
                                    ' Summed BRUTO becomes _baseI, which is written to
                                    ' IMPORTE_BASE, while summed BASE becomes _baseL and goes to
                                    ' IMPORTE_NETO.
                                    Dim _baseI As Double = Format(_DB.A_Double(R(0)), fmt)
                                    Dim _iva As Double = Format(_DB.A_Double(R(1)), fmt)
                                    Dim _re As Double = Format(_DB.A_Double(R(2)), fmt)
                                    Dim _desc As Double = Format(_DB.A_Double(R(3)), fmt)
                                    Dim _baseL As Double = Format(_DB.A_Double(R(4)), fmt)
                                    Dim _ivaSD As Double = Format(_DB.A_Double(R(5)), fmt)
                                    Dim _reSD As Double = Format(_DB.A_Double(R(6)), fmt)
                                    ' Units and kilos are not rounded, unlike the money totals.
                                    Dim _uds As Double = _DB.A_Double(R(7))
                                    Dim _kgs As Double = _DB.A_Double(R(8))
                                    ' The parameter is converted to Integer and then used as a
                                    ' condition, so any non-zero value enables it. When enabled,
                                    ' units and kilos come directly from lines whose article code
                                    ' does not begin with TAS, replacing the summary sums.
                                    If _core.ParametroConfiguracion("AlbVAplicarTasas").A_Integer Then
                                        'Si se aplican los tasas como líneas de albarán un cliente, ud. y kgs. no pueden incluirlas
                                        Sql = "SELECT SUM(UD_REAL),SUM(KG_REAL) FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND COD_ARTICULO NOT LIKE 'TAS%'"
                                        Dim DatRes As Object() = _DB.DimeValorCampos(Sql)
                                        If DatRes IsNot Nothing Then
                                            _uds = _DB.A_Double(DatRes(0))
                                            _kgs = _DB.A_Double(DatRes(1))
                                        End If

                                    End If

                                    ' The package count written to N_BULTOS is the number of
                                    ' reception elements linked to this sales order. It is zero
                                    ' when the query returns nothing.
                                    Sql = "SELECT COUNT(ID) FROM ELEM_RECEPCION WHERE COD_PEDIDO_VENTA=" & _DB.SQL.PonComillas(CodPedido)
                                    Dim NumElemRecep As Integer
                                    Dim Res2 As Object() = _DB.DimeValorCampos(Sql)
                                    If Res2 IsNot Nothing Then
                                        NumElemRecep = _DB.A_Integer(Res2(0))
                                    Else
                                        NumElemRecep = 0
                                    End If

                                    ' The header update is built by concatenation in the same
                                    ' positional order as the summary query above.
                                    Sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET"
                                    Sql += " IMPORTE_BASE=" & _DB.SQL.A_Numero(_baseI)
                                    Sql += ",IMPORTE_DESC=" & _DB.SQL.A_Numero(_desc)
                                    Sql += ",IMPORTE_NETO=" & _DB.SQL.A_Numero(_baseL)
                                    Sql += ",CUOTA_IVA=" & _DB.SQL.A_Numero(_iva)
                                    Sql += ",CUOTA_RECARGO=" & _DB.SQL.A_Numero(_re)
                                    Sql += ",IVASD=" & _DB.SQL.A_Numero(_ivaSD)
                                    Sql += ",RECSD=" & _DB.SQL.A_Numero(_reSD)
                                    Sql += ",TOTAL_UDS=" & _DB.SQL.A_Numero(_uds)
                                    ' Weight totals use the weight format rather than a currency
                                    ' format.
                                    Sql += ",TOTAL_KGS=" & _DB.SQL.A_Numero(Format(_kgs, _core.FormatoPeso))
                                    Sql += ",N_BULTOS=" & _DB.SQL.A_Numero(NumElemRecep)
                                    ' Converted totals are the sums of the already rounded
                                    ' per-group values, rounded once more with their own currency
                                    ' format.
                                    Sql += ",BRUTO_PTS=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(9)), _core.FormatoPts))
                                    Sql += ",DESC_PTS=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(10)), _core.FormatoPts))
                                    Sql += ",BASE_PTS=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(11)), _core.FormatoPts))
                                    Sql += ",IVA_PTS=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(12)), _core.FormatoPts))
                                    Sql += ",RE_PTS=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(13)), _core.FormatoPts))
                                    Sql += ",TOTAL_PTS=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(14)), _core.FormatoPts))
                                    Sql += ",BRUTO_EUR=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(15)), _core.FormatoEur))
                                    Sql += ",DESC_EUR=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(16)), _core.FormatoEur))
                                    Sql += ",BASE_EUR=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(17)), _core.FormatoEur))
                                    Sql += ",IVA_EUR=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(18)), _core.FormatoEur))
                                    Sql += ",RE_EUR=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(19)), _core.FormatoEur))
                                    Sql += ",TOTAL_EUR=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(20)), _core.FormatoEur))
                                    Sql += ",TOTAL_KG_SERV=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(21)), _core.FormatoPeso))
                                    ' The header and line discount split is rounded with the
                                    ' note's currency format, not the PTS or EUR formats.
                                    Sql += ",DTO_CAB=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(22)), fmt))
                                    Sql += ",DTO_LIN=" & _DB.SQL.A_Numero(Format(_DB.A_Double(R(23)), fmt))

                                    Sql += " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                                    ' The result of this update is not checked, so a header that
                                    ' could not be written still leads to a True return.
                                    _DB.EjecutarSql(Sql)
                                Next
                            End If
                        End If

                        ' The cursor is restored before the normal return, mirroring the Catch
                        ' path.
                        Windows.Forms.Cursor.Current = Cur
                        Return True

                    Catch ex As Exception
                        ' Any exception from the database calls or conversions ends here,
                        ' restoring the cursor before the error is reported.
                        Windows.Forms.Cursor.Current = Cur
                        ' The error is shown unless NoDarMensajes is set, and the method then
                        ' returns False.
                        If Not NoDarMensajes Then SW.Util.MostrarError(ex, "")
                        Return False
                    End Try

                End Function

            End Class


        End Class

    End Class

End Class
