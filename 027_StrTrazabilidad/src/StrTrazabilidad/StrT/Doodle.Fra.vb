' Recalculates the tax breakdown and totals of one purchase or sales invoice, then makes its
' due-date instalments agree with the new total. Calcular chooses the header, line and summary
' tables from EsCompra. It can first recalculate discounts and each line, then rebuilds the
' summary rows from the lines grouped by rate, writes the summed totals into the header, and
' finally calls VencimientosComprobar and ActualizarCobrosPtes. The order matters:
' VencimientosComprobar reads TOTAL_DIV from the header, so it only sees correct figures after the
' header update. VencimientosComprobar either accepts the instalments, shifts the difference into
' the first unpaid one, or creates a new one through VencimientoNuevo.
Imports StrTrazabilidad.StrT
Imports DevExpress.XtraEditors
Imports SW.Modulos
Imports StrText
Imports System.Data.SqlClient
Imports SW
Imports PelvoTra
Imports NorsaNia
Imports StrGeneradorArchivos
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class Fra


#Region "CALCULOS CONTABLES"

        ''' <summary>
        ''' Returns True only when the header update succeeds and the instalments reconcile. Every
        ''' other path, including an invalid currency, a failed update or an exception, ends the
        ''' function without a Return and so yields the default False.
        ''' </summary>
        Public Shared Function Calcular(ByVal EsCompra As Boolean, ByVal CodFactura As String, Optional ByVal RecalcularLineas As Boolean = False) As Boolean

            Try

                Dim Tabla As String = ""
                Dim TablaLin As String = ""
                Dim TablaRes As String = ""
                ' These hold the VAT, surcharge and withholding rates of the group being processed
                ' in the loop below.
                Dim TipoIVA, TipoRE, TipoIRPF As Double
                Dim NumDec As String = ""

                Cursor.Current = Cursors.WaitCursor

                ' The same code serves both directions. Only the three table names change between
                ' purchase and sales invoices.
                If EsCompra = True Then
                    Tabla = TablaFraCCab
                    TablaLin = TablaFraCLin
                    TablaRes = TablaFraCRes
                Else
                    Tabla = TablaFraVCab
                    TablaLin = TablaFraVLin
                    TablaRes = TablaFraVRes
                End If

                Dim DivPtsBase, DivEurBase As Double
                Dim CodDivisa As String
                Dim SQL As String = ""
                Dim Tabla1 As DataTable
                Dim LineasSinIva As Integer
                Dim WhereFra1 As String
                Dim NumLinea As Integer

                Dim TotImpDescPP, TotImpDtoCom, TotImpBruto, TotImpDescuentos, TotImpBase, TotImpIva, TotImpRE, TotImpIrpf, TotImpLiquido, TotImpBaseIRPF As Double
                Dim TotDivPtsBruto, TotDivPtsDesc, TotDivPtsNeto, TotDivPtsIVA, TotDivPtsRE, TotDivPtsIRPF, TotDivPtsTotal As Double
                Dim TotEurBruto, TotEurDesc, TotEurNeto, TotEurIVA, TotEurRE, TotEurIRPF, TotEurTotal As Double

                ' Supplies the invoice currency together with the peseta and euro conversion
                ' factors and the NumDec format used for rounding below. If the currency code
                ' comes back empty, the function stops before any summary row is deleted.
                CodDivisa = Fra.DimeDivisaFra(Tabla, CodFactura, DivPtsBase, DivEurBase, NumDec, "")
                If CodDivisa = "" Then
                    MsgBox("DIVISA INCORRECTA FRA: " & CodFactura)
                    Exit Function
                End If

                ' This filter is reused for the line query, the summary delete and the grouped
                ' query, so all of them act on the same invoice.
                WhereFra1 = "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)

                ' Discounts are recalculated before the lines, and lines are processed in
                ' NUM_LINEA order. Doing it in this order lets the grouped sums below read the
                ' updated line amounts.
                If RecalcularLineas = True Then

                    '...Recalculo los Descuentos 1,2 y 3 y los importes..
                    Call CalcularDescuentos(EsCompra, CodFactura)

                    SQL = "SELECT NUM_LINEA FROM " & TablaLin & " WHERE " & WhereFra1 & " ORDER BY NUM_LINEA"
                    Tabla1 = _Sesion.Db.DataTable(SQL)
                    If Tabla1 Is Nothing = False Then
                        For Each MyRow As DataRow In Tabla1.Rows
                            NumLinea = _Sesion.Db.A_Integer(MyRow(0))
                            Call CalcularLinea(Tabla, TablaLin, CodFactura, NumLinea, CodDivisa, DivPtsBase, DivEurBase, NumDec, "")
                        Next
                    End If

                End If

                ' Summary rows are always rebuilt from scratch. An invoice with no lines ends up
                ' with no summary rows, and its header totals are written as zero.
                _Sesion.Db.EjecutarSql("DELETE FROM " & TablaRes & " WHERE " & WhereFra1)

                'DESGLOSE DE IVAS...
                SQL = "SELECT DIVISA,P_IVA,P_RECARGO,P_IRPF"
                SQL = SQL & ",SUM(DESC_LIN),SUM(DESC_CAB),SUM(IMPORTE_BRUTO),CodIva,OmitirIrpf,TipoLiq"
                SQL = SQL & " FROM " & TablaLin & " WHERE " & WhereFra1
                SQL = SQL & " GROUP BY DIVISA,P_IVA,P_RECARGO,P_IRPF,CodIva,OmitirIrpf,TipoLiq"
                ' Produces one row per distinct combination of currency, VAT, surcharge and
                ' withholding rate, CodIva, OmitirIrpf and TipoLiq. The MiRw indexes below follow
                ' this SELECT column order. Column 0 (DIVISA) is never read; CodDivisa from the
                ' header is stored instead.
                Tabla1 = _Sesion.Db.DataTable(SQL)
                If Tabla1 Is Nothing = False Then
                    For Each MiRw As DataRow In Tabla1.Rows
                        ' Each group is counted even when it is skipped at the zero check further
                        ' down. The LINEA values in the summary can therefore have gaps, for
                        ' example 1 and 3.
                        LineasSinIva += 1
                        TipoIVA = _Sesion.Db.A_Double(MiRw(1))
                        TipoRE = _Sesion.Db.A_Double(MiRw(2))
                        TipoIRPF = _Sesion.Db.A_Double(MiRw(3))
                        ' Des1 is the summed line discount and Des2 the summed header discount.
                        ' Both are rounded to the invoice decimals before use.
                        Dim Des1 As Double = Format(_Sesion.Db.A_Double(MiRw(4)), NumDec).A_Double
                        Dim Des2 As Double = Format(_Sesion.Db.A_Double(MiRw(5)), NumDec).A_Double
                        Dim ImporteBruto1 As Double = _Sesion.Db.A_Double(MiRw(6))
                        Dim codIva As String = MiRw(7).ToString
                        Dim OmitirIRPF As Boolean = _Sesion.Db.A_Boolean(MiRw(8))
                        Dim TipoLiq = MiRw(9).ToString
                        ImporteBruto1 = Format(ImporteBruto1, NumDec).A_Double

                        Dim ImporteDesc1 As Double = Des1 + Des2
                        Dim ImporteNeto1 As Double
                        ImporteNeto1 = ImporteBruto1 - ImporteDesc1
                        Dim ImporteIva1 As Double
                        ' VAT and surcharge are each rounded separately on the net amount.
                        ' Example: gross 100.00, discounts 10.00, net 90.00; VAT 21 gives 18.90
                        ' and surcharge 5.2 gives 4.68.
                        ImporteIva1 = Format(ImporteNeto1 * TipoIVA / 100, NumDec).A_Double
                        Dim ImporteRE1 As Double
                        ImporteRE1 = Format(ImporteNeto1 * TipoRE / 100, NumDec).A_Double
                        Dim BaseIRPF As Double = 0
                        Dim ImporteIRPF1 As Double
                        ' Withholding normally uses the net amount as its base. When the header
                        ' RegIva is REGESP, compared without regard to case, the base also
                        ' includes VAT and surcharge. With the example above, that base is 113.58,
                        ' and 15% of it gives 17.04 instead of 13.50.
                        If TipoIRPF <> 0 Then
                            'Intervementos...tb tengo TipoIRPF = 0
                            BaseIRPF = ImporteNeto1
                            Dim TipoRetencion As String = DimeValorCampo(Tabla, CodFactura, "RegIva")
                            If TipoRetencion.ToUpper = "REGESP" Then
                                BaseIRPF = ImporteNeto1 + ImporteIva1 + ImporteRE1
                            End If
                        End If

                        ' When the rate is zero, BaseIRPF stays 0, so withholding is 0. OmitirIRPF
                        ' is only copied into the summary row and does not affect this amount.
                        ImporteIRPF1 = Format(BaseIRPF * TipoIRPF / 100, NumDec).A_Double

                        ' The total adds VAT and surcharge and subtracts withholding. In the
                        ' normal case of the example this is 90.00 + 18.90 + 4.68 - 13.50 =
                        ' 100.08.
                        Dim ImporteTotal1 As Double = ImporteNeto1 + ImporteIva1 + ImporteRE1 - ImporteIRPF1

                        Dim DivPtsBruto As Double
                        ' Each peseta amount is converted from the invoice-currency amount and
                        ' rounded on its own. The discount is taken as rounded gross minus rounded
                        ' net, so gross always equals net plus discount in this column set.
                        DivPtsBruto = Format(ImporteBruto1 * DivPtsBase, Gl_FormatoPts).A_Double
                        Dim DivPtsNeto As Double
                        DivPtsNeto = Format(ImporteNeto1 * DivPtsBase, Gl_FormatoPts).A_Double
                        Dim DivPtsDesc As Double
                        DivPtsDesc = DivPtsBruto - DivPtsNeto
                        Dim DivPtsIVA As Double
                        DivPtsIVA = Format(ImporteIva1 * DivPtsBase, Gl_FormatoPts).A_Double
                        Dim DivPtsRE As Double
                        DivPtsRE = Format(ImporteRE1 * DivPtsBase, Gl_FormatoPts).A_Double
                        Dim DivPtsIRPF As Double
                        DivPtsIRPF = Format(ImporteIRPF1 * DivPtsBase, Gl_FormatoPts).A_Double
                        Dim DivPtsTotal As Double
                        DivPtsTotal = DivPtsNeto + DivPtsIVA + DivPtsRE - DivPtsIRPF

                        Dim EurosBruto As Double
                        ' The euro columns follow the same pattern as the peseta ones, using
                        ' DivEurBase and Gl_FormatoEur. The euro total is the sum of the rounded
                        ' euro parts, not a conversion of ImporteTotal1.
                        EurosBruto = Format(ImporteBruto1 * DivEurBase, Gl_FormatoEur).A_Double
                        Dim EurosNeto As Double
                        EurosNeto = Format(ImporteNeto1 * DivEurBase, Gl_FormatoEur).A_Double
                        Dim EurosDesc As Double
                        EurosDesc = EurosBruto - EurosNeto
                        Dim EurosIVA As Double
                        EurosIVA = Format(ImporteIva1 * DivEurBase, Gl_FormatoEur).A_Double
                        Dim EurosRE As Double
                        EurosRE = Format(ImporteRE1 * DivEurBase, Gl_FormatoEur).A_Double
                        Dim EurosIRPF As Double
                        EurosIRPF = Format(ImporteIRPF1 * DivEurBase, Gl_FormatoEur).A_Double
                        Dim EurosTotal As Double
                        EurosTotal = EurosNeto + EurosIVA + EurosRE - EurosIRPF

                        ' A group whose euro net and euro total are both zero gets no summary row
                        ' and adds nothing to the header totals.
                        If EurosNeto = 0 And EurosTotal = 0 Then
                            'Si es de una factura SA
                        Else
                            ' The INSERT starts with empty column and value lists. Each
                            ' ColocarCampoINSERT call adds one column and its value. Numeric
                            ' values go through A_Numero and are passed with the False flag.
                            SQL = "INSERT INTO " & TablaRes & " () VALUES ()"
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_FACTURA", CodFactura)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "LINEA", Format(LineasSinIva, ""), False)

                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CodIva", codIva)
                            ' Math.Abs keeps the stored flag non-negative. For example, it stores
                            ' 1 when the Boolean converts to -1.
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "OmitirIrpf", Math.Abs(_Sesion.Db.A_Integer(OmitirIRPF)).ToString, False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TipoLiq", TipoLiq)

                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TIPO_IVA", _Sesion.Db.SQL.A_Numero(TipoIVA), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TIPO_RE", _Sesion.Db.SQL.A_Numero(TipoRE), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TIPO_IRPF", _Sesion.Db.SQL.A_Numero(TipoIRPF), False)

                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DIVISA", CodDivisa)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DESC_LIN", _Sesion.Db.SQL.A_Numero(Des1), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DESC_CAB", _Sesion.Db.SQL.A_Numero(Des2), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BRUTO_DIV", _Sesion.Db.SQL.A_Numero(ImporteBruto1), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DESC_DIV", _Sesion.Db.SQL.A_Numero(ImporteDesc1), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BASE_DIV", _Sesion.Db.SQL.A_Numero(ImporteNeto1), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IVA_DIV", _Sesion.Db.SQL.A_Numero(ImporteIva1), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "RE_DIV", _Sesion.Db.SQL.A_Numero(ImporteRE1), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BASE_IRPF_DIV", _Sesion.Db.SQL.A_Numero(BaseIRPF), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IRPF_DIV", _Sesion.Db.SQL.A_Numero(ImporteIRPF1), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TOTAL_DIV", _Sesion.Db.SQL.A_Numero(ImporteTotal1), False)

                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BRUTO_PTS", _Sesion.Db.SQL.A_Numero(DivPtsBruto), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DESC_PTS", _Sesion.Db.SQL.A_Numero(DivPtsDesc), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BASE_PTS", _Sesion.Db.SQL.A_Numero(DivPtsNeto), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IVA_PTS", _Sesion.Db.SQL.A_Numero(DivPtsIVA), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "RE_PTS", _Sesion.Db.SQL.A_Numero(DivPtsRE), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IRPF_PTS", _Sesion.Db.SQL.A_Numero(DivPtsIRPF), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TOTAL_PTS", _Sesion.Db.SQL.A_Numero(DivPtsTotal), False)

                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BRUTO_EUR", _Sesion.Db.SQL.A_Numero(EurosBruto), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DESC_EUR", _Sesion.Db.SQL.A_Numero(EurosDesc), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BASE_EUR", _Sesion.Db.SQL.A_Numero(EurosNeto), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IVA_EUR", _Sesion.Db.SQL.A_Numero(EurosIVA), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "RE_EUR", _Sesion.Db.SQL.A_Numero(EurosRE), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IRPF_EUR", _Sesion.Db.SQL.A_Numero(EurosIRPF), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TOTAL_EUR", _Sesion.Db.SQL.A_Numero(EurosTotal), False)


                            ' Totals are accumulated only when the insert succeeds. This keeps the
                            ' header sums equal to what the summary table actually holds.
                            If _Sesion.Db.EjecutarSql(SQL) Then
                                TotImpDescPP += Des2
                                TotImpDtoCom += Des1
                                TotImpBruto += ImporteBruto1
                                TotImpDescuentos += ImporteDesc1
                                TotImpBase += ImporteNeto1
                                TotImpIva += ImporteIva1
                                TotImpRE += ImporteRE1
                                TotImpIrpf += ImporteIRPF1
                                TotImpBaseIRPF += BaseIRPF
                                TotImpLiquido += ImporteTotal1
                                TotDivPtsBruto += DivPtsBruto
                                TotDivPtsDesc += DivPtsDesc
                                TotDivPtsNeto += DivPtsNeto
                                TotDivPtsIVA += DivPtsIVA
                                TotDivPtsRE += DivPtsRE
                                TotDivPtsIRPF += DivPtsIRPF
                                TotDivPtsTotal += DivPtsTotal
                                TotEurBruto += EurosBruto
                                TotEurDesc += EurosDesc
                                TotEurNeto += EurosNeto
                                TotEurIVA += EurosIVA
                                TotEurRE += EurosRE
                                TotEurIRPF += EurosIRPF
                                TotEurTotal += EurosTotal
                            End If
                        End If

                    Next
                End If
                'CAMBIO EL CÓDIGO DE LOS DESGLOSES DE IVA CON CUENTAS NO NEXUS A CUENTA NEXUS
                SQL = "UPDATE " & TablaRes & " SET COD_IVA=T.COD_IVA FROM TB_TIPOS_IVA T JOIN " & TablaRes & " L ON L.CodIva=T.COD_NEXUS AND L.COD_IVA IS NULL AND L.COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)
                ' For this invoice's summary rows that have no COD_IVA, the column is filled from
                ' TB_TIPOS_IVA where the row's CodIva matches COD_NEXUS. Rows that already have
                ' COD_IVA are left unchanged.
                _Sesion.Db.EjecutarSql(SQL)


                ' Writes the accumulated totals into the header. DESCUENTO and DESC_DIV both
                ' receive the combined discount. DESC_CAB receives the header-discount sum and
                ' DESC_LIN the line-discount sum.
                SQL = "UPDATE " & Tabla & " SET"
                SQL = SQL & " DESCUENTO=" & _Sesion.Db.SQL.A_Numero(TotImpDescuentos)

                SQL = SQL & ",DESC_CAB=" & _Sesion.Db.SQL.A_Numero(TotImpDescPP)
                SQL = SQL & ",DESC_LIN=" & _Sesion.Db.SQL.A_Numero(TotImpDtoCom)


                SQL = SQL & ",BRUTO_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpBruto) & ",DESC_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpDescuentos) & ",BASE_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpBase) & ",IVA_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpIva) & ",RE_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpRE) & ",IRPF_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpIrpf) & ",TOTAL_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpLiquido)
                SQL = SQL & ",BRUTO_PTS=" & _Sesion.Db.SQL.A_Numero(TotDivPtsBruto) & ",DESC_PTS=" & _Sesion.Db.SQL.A_Numero(TotDivPtsDesc) & ",BASE_PTS=" & _Sesion.Db.SQL.A_Numero(TotDivPtsNeto) & ",IVA_PTS=" & _Sesion.Db.SQL.A_Numero(TotDivPtsIVA) & ",RE_PTS=" & _Sesion.Db.SQL.A_Numero(TotDivPtsRE) & ",IRPF_PTS=" & _Sesion.Db.SQL.A_Numero(TotDivPtsIRPF) & ",TOTAL_PTS=" & _Sesion.Db.SQL.A_Numero(TotDivPtsTotal)
                SQL = SQL & ",BRUTO_EUR=" & _Sesion.Db.SQL.A_Numero(TotEurBruto) & ",DESC_EUR=" & _Sesion.Db.SQL.A_Numero(TotEurDesc) & ",BASE_EUR=" & _Sesion.Db.SQL.A_Numero(TotEurNeto) & ",IVA_EUR=" & _Sesion.Db.SQL.A_Numero(TotEurIVA) & ",RE_EUR=" & _Sesion.Db.SQL.A_Numero(TotEurRE) & ",IRPF_EUR=" & _Sesion.Db.SQL.A_Numero(TotEurIRPF) & ",TOTAL_EUR=" & _Sesion.Db.SQL.A_Numero(TotEurTotal)


                SQL = SQL & ",BASE_IRPF_DIV=" & _Sesion.Db.SQL.A_Numero(TotImpBaseIRPF)

                SQL = SQL & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)
                ' The instalment check runs only after the header holds the new totals. Pending
                ' collections are refreshed only when that check returns True.
                If _Sesion.Db.EjecutarSql(SQL) Then
                    Cursor.Current = Cursors.Default
                    If VencimientosComprobar(EsCompra, CodFactura, Tabla) Then
                        Call Fra.ActualizarCobrosPtes(EsCompra, CodFactura, True)
                        Return True
                    End If

                Else
                    Cursor.Current = Cursors.Default
                End If


            Catch ex As Exception
                ' Any exception is shown to the user, and the function then returns False.
                Util.MostrarError(ex)
            End Try

        End Function


        Public Shared Function VencimientoNuevoNumero(ByVal EsCompra As Boolean, ByVal CodFra As String) As Integer
            Try

                If CodFra = "" Then Return 0
                Dim WhereFra As String = "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)

                Dim TablaV As String = ""
                If EsCompra = True Then
                    TablaV = "TB_FRAC_VENC"
                Else
                    TablaV = "TB_FRAV_VENC"
                End If

                Dim SQL As String = "SELECT LINEA FROM " & TablaV & " WHERE " & WhereFra & " ORDER BY LINEA DESC"
                Dim Tabla As Object() = _Sesion.Db.DimeValorCampos(SQL)
                If Tabla Is Nothing Then
                    Return 1
                Else
                    Return _Sesion.Db.A_Integer(Tabla(0)) + 1
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
                Return 0
            End Try
        End Function


        ''' <summary>
        ''' Returns True when the instalments already add up to the header total in the invoice
        ''' currency, when the difference was applied to an unpaid instalment, or when
        ''' VencimientoNuevo succeeds. TablaC is the header table; an empty value makes the tables
        ''' come from the current year.
        ''' </summary>
        Public Shared Function VencimientosComprobar(ByVal EsCompra As Boolean, ByVal CodFra As String, Optional ByVal TablaC As String = "") As Boolean
            Try
                If CodFra = "" Then Return False
                Dim WhereFra As String = "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)

                Dim TablaV As String = ""
                If EsCompra = True Then
                    TablaV = "TB_FRAC_VENC"
                Else
                    TablaV = "TB_FRAV_VENC"
                End If

                Dim SQL As String
                Dim Tabla As Object()

                ' The year is taken from today's date. Callers checking an invoice of another year
                ' must pass TablaC themselves.
                If TablaC = "" Then
                    Dim Ejercicio As String = Format(Now, "yyyy")
                    Call DimeTablasEjercicio(Ejercicio, EsCompra, TablaC, "", "", "", TablaV)
                End If

                ' Reads the header totals plus two dates. VENCIMIENTO_PREV and FECHA are used
                ' later only as fallback due dates for a new instalment.
                SQL = "SELECT TOTAL_DIV,DIVISA,TOTAL_EUR,VENCIMIENTO_PREV,FECHA FROM " & TablaC & " WHERE " & WhereFra
                Tabla = _Sesion.Db.DimeValorCampos(SQL)
                If Tabla Is Nothing Then

                    Util.MostrarError(New Exception("FACTURA NO ENCONTRADA: " & CodFra))

                Else

                    Dim TotalDivV As Double = 0
                    Dim TotalEurV As Double = 0
                    Dim TotalDivF As Double = _Sesion.Db.A_Double(Tabla(0))
                    Dim DivisaF As String = Tabla(1).ToString
                    Dim TotalEurF As Double = _Sesion.Db.A_Double(Tabla(2))
                    Dim NuevoVen As Boolean = False
                    Dim CobroVen As Integer = 0

                    '...Línea A3...
                    SQL = "SELECT SUM(IMPORTE),DIVISA,SUM(IMPORTE_EUR),COUNT(LINEA),MAX(LINEA) FROM " & TablaV & " WHERE " & WhereFra & " GROUP BY DIVISA"
                    ' Returns one row per instalment currency, with the amount sum, the currency,
                    ' the euro sum, the line count and the highest line number.
                    Dim tablacto As DataTable = _Sesion.Db.DataTable(SQL)
                    ' With no instalments at all, the totals already paid stay at 0. A new
                    ' instalment numbered 1 is then created for the whole invoice total.
                    If tablacto Is Nothing OrElse tablacto.Rows.Count = 0 Then
                        NuevoVen = True
                        CobroVen = 1

                        '...NO tiene vencimientos !

                    Else

                        ' When instalments exist in several currencies, the user is asked. On Yes,
                        ' the unpaid ones are deleted and the check starts over through recursion.
                        ' On No, the function returns False.
                        If tablacto.Rows.Count > 1 Then

                            '...Tiene vencimientos en más de una divisa..
                            If MsgBox("LOS VENCIMIENTOS DE LA FACTURA " & CodFra & " ESTAN EN MÁS DE UNA DIVISA. ¿BORRO LOS PENDIENTES DE PAGO?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                If VencimientosBorrar(CodFra, TablaV, False) Then
                                    Return VencimientosComprobar(EsCompra, CodFra, TablaC)
                                Else
                                    MsgBox("LA FACTURA TIENE VARIAS DIVISAS.." & CodFra)
                                    Return False
                                End If

                            Else
                                Return False
                            End If
                        End If

                        '...de momento en una línea únicamente...

                        With tablacto.Rows(0)
                            ' An instalment currency that differs from the invoice currency leads
                            ' to deletion and a fresh check without asking the user.
                            Dim DivisaV As String = .Item(1).ToString
                            If DivisaV <> DivisaF Then
                                If VencimientosBorrar(CodFra, TablaV, False) Then
                                    Return VencimientosComprobar(EsCompra, CodFra, TablaC)
                                Else
                                    MsgBox("LOS VENCIMIENTOS ESTAN EN UNA DIVISA DIFERENTE A LA DE LA FACTURA.... " & CodFra)
                                    Return False
                                End If
                            End If
                            TotalDivV = _Sesion.Db.A_Double(.Item(0))
                            TotalEurV = _Sesion.Db.A_Double(.Item(2))

                            ' This is an exact Double comparison between the stored header total
                            ' and the summed instalments. Any difference, however small, goes on
                            ' to the adjustment below.
                            If TotalDivF = TotalDivV Then
                                '...Bien cuadrado en divisa...
                                Return True
                            Else

                                Dim LineasTot As Integer = _Sesion.Db.A_Integer(.Item(3))

                                If LineasTot = 1 Then
                                    '...Tiene 1 línea de vencimiento...

                                Else
                                    '...Tiene más de 1 línea de vencimiento...

                                End If

                                ' The unpaid instalment to adjust is the lowest LINEA with no
                                ' ID_PAGO. If every instalment is paid, a new one numbered
                                ' MAX(LINEA)+1 is created for the remaining difference.
                                Dim LinNoPag As String = _Sesion.Db.DimeValorCampo("SELECT LINEA FROM " & TablaV & " WHERE " & WhereFra & " AND ID_PAGO IS NULL ORDER BY LINEA")
                                If LinNoPag = "" Then
                                    'NO TIENE VENCIMIENTO NO PAGADO...
                                    NuevoVen = True
                                    CobroVen = _Sesion.Db.A_Integer(.Item(4)) + 1

                                Else
                                    ' The difference is applied as a signed delta inside the SQL.
                                    ' Example: invoice 121.00 against instalments 100.00 gives
                                    ' IMPORTE=IMPORTE+21; a negative difference such as -5 gives
                                    ' IMPORTE=IMPORTE-5. A zero euro difference leaves Signo
                                    ' empty, so the column is assigned to itself.
                                    Dim DifDiv As Double = TotalDivF - TotalDivV
                                    Dim Signo As String = ""
                                    If DifDiv > 0 Then
                                        Signo = "+" & _Sesion.Db.SQL.A_Numero(DifDiv)
                                    ElseIf DifDiv < 0 Then
                                        Signo = _Sesion.Db.SQL.A_Numero(DifDiv)
                                    End If
                                    SQL = "UPDATE " & TablaV & " SET IMPORTE=IMPORTE" & Signo
                                    Dim DifEur As Double = TotalEurF - TotalEurV
                                    Signo = ""
                                    If DifEur > 0 Then
                                        Signo = "+" & _Sesion.Db.SQL.A_Numero(DifEur)
                                    ElseIf DifEur < 0 Then
                                        Signo = _Sesion.Db.SQL.A_Numero(DifEur)
                                    End If

                                    SQL = SQL & ",IMPORTE_EUR=IMPORTE_EUR" & Signo
                                    SQL = SQL & " WHERE " & WhereFra & " AND LINEA=" & LinNoPag
                                    ' If this update fails, NuevoVen is still False, and the
                                    ' function ends returning False.
                                    If _Sesion.Db.EjecutarSql(SQL) Then
                                        Return True
                                    End If

                                End If

                            End If
                        End With


                    End If

                    ' The due date for a new instalment is the header's expected due date, then
                    ' the invoice date, then DimeFecha(False). The amount is what the existing
                    ' instalments do not cover: the whole total when none existed.
                    If NuevoVen Then
                        Dim FechaVen As Date
                        If IsDate(Tabla(3)) Then
                            FechaVen = CDate(Tabla(3))
                        ElseIf IsDate(Tabla(4)) Then
                            FechaVen = CDate(Tabla(4))
                        Else
                            FechaVen = _ST.Core.DimeFecha(False)
                        End If
                        ' TablaV is passed on so the new instalment goes into the same table that
                        ' was just checked.
                        Return VencimientoNuevo(EsCompra, CodFra, CobroVen, "Vencimiento..", FechaVen, TotalDivF - TotalDivV, DivisaF, TotalEurF - TotalEurV, "", TablaV)
                    End If

                End If

            Catch ex As Exception
                ' Errors are shown to the user, and the function then returns False.
                Util.MostrarError(ex)
            End Try

        End Function



#End Region

    End Class
End Class
End Namespace
