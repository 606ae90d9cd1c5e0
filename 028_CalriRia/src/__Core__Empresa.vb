' Recalculates an order's amounts from its lines and rolls them up into a summary table and the
' order header. Calcular reads the header's currency, exchange rates, withholding percentage, VAT
' regime and discount percentage from TB_ALBC_CAB. It then reprices every row of TB_ALBC_LIN in
' three currencies and rebuilds TB_ALBC_RES with one row per VAT/withholding group. Finally it
' totals those summary rows back into the header. The steps must run in this order, because each
' stage reads what the previous stage wrote to the database.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.Common

Imports NorsaNia

Imports DrameZa

Imports StrControles
Imports DorraLor
Imports StrConfig
Imports StrGeneradorArchivos
Imports StrSincro
Imports ZalsaNia
Imports StrExtensiones
Imports StrAuth


Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __Docs

            Partial Public Class __AlbC
                Inherits NorsaNia.__Maestro
                ''' <summary>
                ''' Returns True when the header update succeeds, and also when the summary query
                ''' yields no table; it returns False when the header update affects no rows or any
                ''' exception occurs. importeBase and cuotaIva are ByRef and are added to, not
                ''' reset, so the caller must pass zero to get this order's totals alone.
                ''' noDarMensajes only silences the no-summary notice; the per-line and header save
                ''' errors still show a MsgBox.
                ''' </summary>
                Public Function Calcular(
                     ByVal codPedido As String,
                     Optional ByRef importeBase As Double = 0.0,
                     Optional ByRef cuotaIva As Double = 0.0,
                     Optional ByVal noDarMensajes As Boolean = False) As Boolean

                    ' Any exception is shown through SW.Util.MostrarError and turned into a False
                    ' result, so a partial run can leave lines updated while the summary or header
                    ' is not.
                    Try

                        ' The three exchange factors convert amounts in the order currency into
                        ' the other two currencies by plain multiplication. If the header row is
                        ' missing, both stay 0, so every converted amount becomes 0.
                        Dim FACTOR_DIV_PTS As Double
                        Dim FACTOR_DIV_EUR As Double
                        Dim P_IRPF As Double
                        Dim DIVISA As String = ""
                        Dim FormatoMoneda As String = ""
                        Dim LINEA As Integer
                        ' UD_REAL holds the quantity used for pricing, whether that is units or
                        ' kilos depending on the line's price type; KG_REAL is never assigned
                        ' here.
                        Dim PRECIO As Double, PRECIO_DIV As Double, PRECIO_EUR As Double, UD_REAL As Double, KG_REAL As Double
                        Dim TIPO_IVA As Double, TIPO_IRPF As Double
                        Dim IVA_DIV As Double
                        Dim BRUTO_DIV As Double = 0
                        Dim TOTAL_DIV As Double
                        Dim TOTAL_IRPF As Double
                        Dim DESCL_DIV As Double = 0
                        Dim DESCC_DIV As Double = 0
                        ' Holds the header discount as a fraction: P_DESC 10 becomes 0.10.
                        Dim P_DESCL_DIV As Double = 0
                        Dim RegIva As String = ""

                        Dim sql As String
                        ' One query for the header fields that every line calculation shares; the
                        ' column order here fixes the res(0)..res(5) indices below.
                        sql = "SELECT DIVISA,CAMBIO_PTS,CAMBIO_EUR,TIPO_IRPF,RegIva,P_DESC FROM TB_ALBC_CAB WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido)
                        Dim res As Object() = _DB.DimeValorCampos(sql)
                        If res IsNot Nothing Then
                            DIVISA = res(0).ToString
                            FACTOR_DIV_PTS = _DB.A_Double(res(1))
                            FACTOR_DIV_EUR = _DB.A_Double(res(2))
                            ' FormatoMoneda is passed here and is then used as the rounding
                            ' pattern for order-currency amounts; it keeps its empty value if the
                            ' header row is not found.
                            _core.Sistema.Monedas.DimeCambioPTS(DIVISA, , FormatoMoneda)
                            P_IRPF = _DB.A_Double(res(3))
                            RegIva = res(4).ToString
                            P_DESCL_DIV = _DB.A_Double(res(5)) / 100.0
                        End If
                        ' Old summary rows are removed before the lines are reprocessed, so the
                        ' insert loop below never adds to stale groups.
                        _DB.EjecutarSql("DELETE FROM TB_ALBC_RES WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido))

                        ' Lines are read in NUM_LINEA order, and each is later updated by that
                        ' number, so the order and the line number must pair correctly. BASE_DIV
                        ' and IVA_DIV are selected but not read.
                        sql = "SELECT NUM_LINEA,TIPO_PRECIO,PRECIO_DIV,UD_REAL,KG_REAL,BASE_DIV,TIPO_IVA,IVA_DIV FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido) & " ORDER BY NUM_LINEA"
                        Dim dt As System.Data.DataTable = _DB.DataTable(sql)
                        If Not (dt Is Nothing OrElse dt.Rows.Count = 0) Then

                            For Each DtRow As System.Data.DataRow In dt.Rows
                                LINEA = _DB.A_Integer(DtRow(0))
                                PRECIO_DIV = _DB.A_Double(DtRow(2))
                                PRECIO = PRECIO_DIV * FACTOR_DIV_PTS
                                PRECIO_EUR = PRECIO_DIV * FACTOR_DIV_EUR
                                ' A price type of 1 prices by units; any other value prices by
                                ' kilos. With 3 units at 12.50 and type 1, gross is 37.50.
                                If _DB.A_Double(DtRow(1)) = 1 Then
                                    UD_REAL = _DB.A_Double(DtRow(3))
                                Else
                                    UD_REAL = _DB.A_Double(DtRow(4))
                                End If
                                TIPO_IVA = _DB.A_Double(DtRow(6))
                                ' Gross is rounded to the currency pattern before the discount is
                                ' taken, so each line's rounding is fixed here. For example, 37.50
                                ' with a 10% header discount gives a discount of 3.75 and a base
                                ' of 33.75.
                                BRUTO_DIV = A_Double(Format(UD_REAL * PRECIO_DIV, FormatoMoneda))
                                DESCL_DIV = A_Double(Format(P_DESCL_DIV * BRUTO_DIV, FormatoMoneda))
                                TOTAL_DIV = BRUTO_DIV - DESCL_DIV
                                ' VAT is passed through an empty format pattern rather than
                                ' FormatoMoneda, so it is not cut to the currency's decimals:
                                ' 33.75 at 21% stays 7.0875.
                                IVA_DIV = A_Double(Format(TOTAL_DIV * TIPO_IVA / 100.0, ""))
                                ' Withholding uses the header percentage for every line and is
                                ' left unrounded: 33.75 at 15% gives 5.0625.
                                TOTAL_IRPF = P_IRPF * TOTAL_DIV / 100.0
                                sql = "UPDATE TB_ALBC_LIN SET"
                                sql &= " DIVISA=" & _DB.SQL.PonComillas(DIVISA)
                                sql &= ",RegIva=" & _DB.SQL.PonComillas(RegIva)
                                sql &= ",TIPO_IRPF=" & _DB.SQL.A_Numero(P_IRPF)
                                sql &= ",BRUTO_DIV=" & _DB.SQL.A_Numero(_DB.A_Double(Format(BRUTO_DIV, FormatoMoneda)))
                                ' The header discount computed for the line goes into the DESCC
                                ' columns while the DESCL columns are set to 0. The summary
                                ' grouping below therefore sums a zero DESCL unless something else
                                ' changes it.
                                sql &= ",DESCL_DIV=" & "0"
                                sql &= ",DESCC_DIV=" & _DB.SQL.A_Numero(_DB.A_Double(Format(DESCL_DIV, FormatoMoneda)))
                                sql &= ",BASE_DIV=" & _DB.SQL.A_Numero(_DB.A_Double(Format(TOTAL_DIV, FormatoMoneda)))
                                sql &= ",IVA_DIV=" & _DB.SQL.A_Numero(IVA_DIV)
                                sql &= ",IRPF_DIV=" & _DB.SQL.A_Numero(TOTAL_IRPF)
                                ' The line total adds VAT to the base and does not subtract
                                ' withholding, unlike the summary rows built below.
                                sql &= ",TOTAL_DIV=" & _DB.SQL.A_Numero(_DB.A_Double(Format(TOTAL_DIV + IVA_DIV, FormatoMoneda)))

                                sql &= ",PRECIO_PTS=" & _DB.SQL.A_Numero(PRECIO)
                                ' The PTS and EUR values on the line are straight products of the
                                ' order-currency values and are not rounded, except for the
                                ' discount columns, which pass through an empty format pattern.
                                sql &= ",BRUTO_PTS=" & _DB.SQL.A_Numero(BRUTO_DIV * FACTOR_DIV_PTS)
                                sql &= ",DESCL_PTS=" & "0"
                                sql &= ",DESCC_PTS=" & _DB.SQL.A_Numero(_DB.A_Double(Format(DESCL_DIV * FACTOR_DIV_PTS, "")))
                                sql &= ",BASE_PTS=" & _DB.SQL.A_Numero(TOTAL_DIV * FACTOR_DIV_PTS)
                                sql &= ",IVA_PTS=" & _DB.SQL.A_Numero(IVA_DIV * FACTOR_DIV_PTS)
                                sql &= ",IRPF_PTS=" & _DB.SQL.A_Numero(TOTAL_IRPF * FACTOR_DIV_PTS)
                                sql &= ",TOTAL_PTS=" & _DB.SQL.A_Numero((TOTAL_DIV + IVA_DIV) * FACTOR_DIV_PTS)

                                sql &= ",PRECIO_EUR=" & _DB.SQL.A_Numero(PRECIO_EUR)
                                sql &= ",BRUTO_EUR=" & _DB.SQL.A_Numero(BRUTO_DIV * FACTOR_DIV_EUR)
                                sql &= ",DESCL_EUR=" & "0"
                                sql &= ",DESCC_EUR=" & _DB.SQL.A_Numero(_DB.A_Double(Format(DESCL_DIV * FACTOR_DIV_EUR, "")))
                                sql &= ",BASE_EUR=" & _DB.SQL.A_Numero(TOTAL_DIV * FACTOR_DIV_EUR)
                                sql &= ",IVA_EUR=" & _DB.SQL.A_Numero(IVA_DIV * FACTOR_DIV_EUR)
                                sql &= ",IRPF_EUR=" & _DB.SQL.A_Numero(TOTAL_IRPF * FACTOR_DIV_EUR)
                                sql &= ",TOTAL_EUR=" & _DB.SQL.A_Numero((TOTAL_DIV + IVA_DIV) * FACTOR_DIV_EUR)

                                ' The update targets one line by order code and line number.
                                sql &= " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido) & _
                                    " AND NUM_LINEA=" & LINEA
                                ' A line that fails to save only raises a message box; processing
                                ' continues and the line's amounts are still added to the ByRef
                                ' totals.
                                If _DB.EjecutarSql(sql) = 0 Then
                                    MsgBox("Error grabando línea")
                                End If
                                ' The accumulators take the unrounded base and VAT, so they can
                                ' differ slightly from the rounded header totals written later.
                                importeBase += TOTAL_DIV
                                cuotaIva += IVA_DIV
                            Next
                        End If

                        ' Runs after every line has been repriced and before the grouping query,
                        ' so anything it writes to TB_ALBC_LIN is included in the summary sums.
                        ActualizarPreciosDetalle(codPedido, 0, "")

                        ' numRes numbers the summary rows 1, 2, 3 in the order the grouped query
                        ' returns them.
                        Dim numRes As Integer = 0

                        ' Groups lines by VAT code, VAT rate and withholding rate. TIPO_IRPF was
                        ' just set from the header on every updated line, so in practice the
                        ' withholding rate rarely splits groups.
                        sql = "SELECT CodIva,TIPO_IVA,TIPO_IRPF,SUM(BRUTO_DIV),SUM(DESCL_DIV),SUM(DESCC_DIV),SUM(UD_REAL),SUM(KG_REAL)" &
                            " FROM TB_ALBC_LIN" &
                            " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido) &
                            " GROUP BY CodIva,TIPO_IVA,TIPO_IRPF"
                        dt = _DB.DataTable(sql)
                        If Not (dt Is Nothing OrElse dt.Rows.Count = 0) Then
                            For Each DtRow As System.Data.DataRow In dt.Rows
                                numRes += 1
                                TIPO_IVA = _DB.A_Double(DtRow(1))
                                TIPO_IRPF = _DB.A_Double(DtRow(2))
                                ' Group sums are rounded again to the currency pattern before the
                                ' base is derived, so a group's VAT comes from its rounded base
                                ' rather than from the sum of the line VATs.
                                BRUTO_DIV = A_Double(Format(_DB.A_Double(DtRow(3)), FormatoMoneda))
                                DESCL_DIV = A_Double(Format(_DB.A_Double(DtRow(4)), FormatoMoneda))
                                DESCC_DIV = A_Double(Format(_DB.A_Double(DtRow(5)), FormatoMoneda))
                                ' With gross 37.50, DESCL 0 and DESCC 3.75, the base is 33.75. At
                                ' 21% VAT that gives 7.09 under a two-decimal pattern, and at 15%
                                ' withholding it gives 5.06.
                                Dim BASE_DIV As Double = A_Double(Format(BRUTO_DIV - DESCL_DIV - DESCC_DIV, FormatoMoneda))
                                IVA_DIV = A_Double(Format(BASE_DIV * TIPO_IVA / 100.0, FormatoMoneda))
                                Dim IRPF_DIV As Double = A_Double(Format(BASE_DIV * TIPO_IRPF / 100.0, FormatoMoneda))
                                ' The summary total subtracts withholding: 33.75 + 7.09 − 5.06 =
                                ' 35.78.
                                TOTAL_DIV = BASE_DIV + IVA_DIV - IRPF_DIV

                                ' Starts from an empty column/value template that
                                ' ColocarCampoINSERT fills one field at a time. Its last argument
                                ' is True for text values and False for the already-formatted
                                ' numbers.
                                sql = "INSERT INTO TB_ALBC_RES () VALUES ()"
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "COD_PEDIDO", codPedido, True)
                                ' Summary line numbers restart at 1 for each order because numRes
                                ' is local.
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "LINEA", Format(numRes, ""), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "RegIva", RegIva, True)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "CodIva", DtRow(0).ToString, True)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "TIPO_IVA", _DB.SQL.A_Numero(TIPO_IVA), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "TIPO_IRPF", _DB.SQL.A_Numero(TIPO_IRPF), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "DIVISA", DIVISA, True)

                                sql = _DB.SQL.ColocarCampoINSERT(sql, "BRUTO_DIV", _DB.SQL.A_Numero(BRUTO_DIV), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "DESCL_DIV", _DB.SQL.A_Numero(DESCL_DIV), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "DESCC_DIV", _DB.SQL.A_Numero(DESCC_DIV), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "BASE_DIV", _DB.SQL.A_Numero(BASE_DIV), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "IVA_DIV", _DB.SQL.A_Numero(IVA_DIV), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "IRPF_DIV", _DB.SQL.A_Numero(IRPF_DIV), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "TOTAL_DIV", _DB.SQL.A_Numero(TOTAL_DIV), False)

                                ' PTS and EUR amounts are converted from the rounded
                                ' order-currency figures and then rounded with the core's own PTS
                                ' and EUR patterns, not FormatoMoneda.
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "BRUTO_PTS",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(BRUTO_DIV * FACTOR_DIV_PTS, Me._core.FormatoPts))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "DESCL_PTS",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(DESCL_DIV * FACTOR_DIV_PTS, Me._core.FormatoPts))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "DESCC_PTS",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(DESCC_DIV * FACTOR_DIV_PTS, Me._core.FormatoPts))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "BASE_PTS",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(BASE_DIV * FACTOR_DIV_PTS, Me._core.FormatoPts))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "IVA_PTS",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(IVA_DIV * FACTOR_DIV_PTS, Me._core.FormatoPts))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "IRPF_PTS",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(IRPF_DIV * FACTOR_DIV_PTS, Me._core.FormatoPts))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "TOTAL_PTS",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(TOTAL_DIV * FACTOR_DIV_PTS, Me._core.FormatoPts))), False)

                                sql = _DB.SQL.ColocarCampoINSERT(sql, "BRUTO_EUR",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(BRUTO_DIV * FACTOR_DIV_EUR, Me._core.FormatoEur))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "DESCL_EUR",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(DESCL_DIV * FACTOR_DIV_EUR, Me._core.FormatoEur))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "DESCC_EUR",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(DESCC_DIV * FACTOR_DIV_EUR, Me._core.FormatoEur))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "BASE_EUR",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(BASE_DIV * FACTOR_DIV_EUR, Me._core.FormatoEur))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "IVA_EUR",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(IVA_DIV * FACTOR_DIV_EUR, Me._core.FormatoEur))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "IRPF_EUR",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(IRPF_DIV * FACTOR_DIV_EUR, Me._core.FormatoEur))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "TOTAL_EUR",
                                        _DB.SQL.A_Numero(_DB.A_Double(Format(TOTAL_DIV * FACTOR_DIV_EUR, Me._core.FormatoEur))), False)


                                ' Units and kilos are summed from the lines and stored without
                                ' rounding.
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "UDS",
                                        _DB.SQL.A_Numero(_DB.A_Double(DtRow(6))), False)
                                sql = _DB.SQL.ColocarCampoINSERT(sql, "KGS",
                                        _DB.SQL.A_Numero(_DB.A_Double(DtRow(7))), False)

                                If _DB.EjecutarSql(sql) = 0 Then
                                    MsgBox("Error grabando línea")
                                End If
                            Next
                        End If

                        ' The header totals are re-summed from the summary rows just inserted, so
                        ' the header agrees with TB_ALBC_RES rather than with the raw line values.
                        ' The column order here fixes the DtRes(0)..DtRes(22) indices below.
                        sql = "SELECT SUM(BRUTO_DIV),SUM(DESCL_DIV),SUM(DESCC_DIV),SUM(BASE_DIV),SUM(IVA_DIV),SUM(IRPF_DIV),SUM(TOTAL_DIV)"
                        sql &= ",SUM(BRUTO_PTS),SUM(DESCL_PTS),SUM(DESCC_PTS),SUM(BASE_PTS),SUM(IVA_PTS),SUM(IRPF_PTS),SUM(TOTAL_PTS)"
                        sql &= ",SUM(BRUTO_EUR),SUM(DESCL_EUR),SUM(DESCC_EUR),SUM(BASE_EUR),SUM(IVA_EUR),SUM(IRPF_EUR),SUM(TOTAL_EUR)"
                        sql &= ",SUM(UDS),SUM(KGS)"
                        sql &= " FROM TB_ALBC_RES WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido)
                        dt = _DB.DataTable(sql)
                        ' This branch writes a zero base and the accumulated VAT to the header and
                        ' then reports success.
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                            ' cuotaIva here includes whatever value the caller passed in, rounded
                            ' to the currency pattern.
                            _DB.EjecutarSql("UPDATE TB_ALBC_CAB SET BASE_DIV=0,IVA_DIV=" & _DB.SQL.A_Numero(_DB.A_Double(Format(cuotaIva, FormatoMoneda))) & " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido))
                            If Not noDarMensajes Then SW.Util.DarMensaje("NO HAY LINEAS RESUMEN " & codPedido)
                            ' Returns True on purpose so callers do not treat an order without
                            ' summary data as an error.
                            Return True 'para que no de error
                        End If
                        Dim DtRes = dt.Rows(0)
                        sql = "UPDATE TB_ALBC_CAB SET"

                        ' Each summed amount is rounded again with its currency's pattern before
                        ' saving, since sums of rounded values can still carry floating-point
                        ' noise.
                        sql &= " BRUTO_DIV=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(0)), FormatoMoneda), Double))
                        sql &= ",DESCL_DIV=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(1)), FormatoMoneda), Double))
                        sql &= ",DESCC_DIV=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(2)), FormatoMoneda), Double))
                        sql &= ",BASE_DIV=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(3)), FormatoMoneda), Double))
                        sql &= ",IVA_DIV=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(4)), FormatoMoneda), Double))
                        sql &= ",IRPF_DIV=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(5)), FormatoMoneda), Double))
                        sql &= ",TOTAL_DIV=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(6)), FormatoMoneda), Double))

                        sql &= ",BRUTO_PTS=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(7)), Me._core.FormatoPts), Double))
                        sql &= ",DESCL_PTS=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(8)), Me._core.FormatoPts), Double))
                        sql &= ",DESCC_PTS=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(9)), Me._core.FormatoPts), Double))
                        sql &= ",BASE_PTS=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(10)), Me._core.FormatoPts), Double))
                        sql &= ",IVA_PTS=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(11)), Me._core.FormatoPts), Double))
                        sql &= ",IRPF_PTS=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(12)), Me._core.FormatoPts), Double))
                        sql &= ",TOTAL_PTS=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(13)), Me._core.FormatoPts), Double))

                        sql &= ",BRUTO_EUR=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(14)), Me._core.FormatoEur), Double))
                        sql &= ",DESCL_EUR=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(15)), Me._core.FormatoEur), Double))
                        sql &= ",DESCC_EUR=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(16)), Me._core.FormatoEur), Double))
                        sql &= ",BASE_EUR=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(17)), Me._core.FormatoEur), Double))
                        sql &= ",IVA_EUR=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(18)), Me._core.FormatoEur), Double))
                        sql &= ",IRPF_EUR=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(19)), Me._core.FormatoEur), Double))
                        sql &= ",TOTAL_EUR=" & _DB.SQL.A_Numero(CType(Format(_DB.A_Double(DtRes(20)), Me._core.FormatoEur), Double))

                        ' Units and kilos are copied to the header unrounded, as in the summary
                        ' rows.
                        sql &= ",UDS=" & _DB.SQL.A_Numero(_DB.A_Double(DtRes(21)))
                        sql &= ",KGS=" & _DB.SQL.A_Numero(_DB.A_Double(DtRes(22)))
                        sql &= " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido)
                        ' PreciosOK is called only after the header update has affected at least
                        ' one row; a failed header update returns False without calling it.
                        If _DB.EjecutarSql(sql) <> 0 Then
                            Me.PreciosOK(codPedido)
                            Return True
                        Else
                            MsgBox("Error grabando cabecera")
                            Return False
                        End If
                    Catch ex As Exception
                        ' The error is shown to the user here rather than rethrown, so callers
                        ' learn of failure only through the False result.
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try
                End Function
            End Class

        End Class

    End Class

End Class
