' Records deposit element exits and builds deposit invoices for a customer. DaSalidaElemDepo
' stamps an element's exit, fills any missing article data from the element row and posts negative
' quantities to the exit deposit through ActualizaLineaDepo. FacturaCliente splits a customer into
' third-party type and centre pairs and calls GeneraFraDeposito for each. GeneraFraDeposito writes
' an invoice header, a heading and concept lines for each delivery note in the period, then
' balance lines from FacturaSaldosDeposito, with one line counter shared throughout. The invoice
' period and tariff input come from the FDepoFact and FDepoTarifas forms, and all SQL is built by
' concatenation, with TextoSql quoting text values.
Imports System.Data.SqlClient
Imports SL.db
Imports SW.Util
Imports NorsaNia
Imports System.Text.RegularExpressions
Imports CalriRia
Imports DrameZa
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports StrControles
Imports SW
Imports System.Data.SqlClient.sqlconnection
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Pdf.Native.BouncyCastle.Asn1
Imports System.Data.OleDb
Imports NorsaNia.StrT.Articulos
Imports NorsaNia.StrT
Imports System.Web.Services.Description
Imports StrTrazabilidad.StrT
Imports StrExtensiones

Namespace StrTrazabilidad.StrT


Partial Public Class Doc

    Partial Public Class Depo

        ''' <summary>
        ''' Marks element Id as leaving towards deposit CodDepoS on FechaSalida and subtracts it
        ''' from that deposit's lines. The optional parameters are ByRef: when CodArticulo comes in
        ''' empty they are filled from the element row, and the caller sees the loaded values.
        ''' Returns True as soon as the exit date update succeeds. Errors are shown through
        ''' MostrarError rather than thrown.
        ''' </summary>
        Public Shared Function DaSalidaElemDepo(ByRef Id As String, ByRef CodDepoS As String, ByRef FechaSalida As DateTime, Optional ByRef CodArticulo As String = "", Optional ByRef Concepto As String = "", Optional ByRef Uds As Double = 0, Optional ByRef PesoNeto As Double = 0, Optional ByRef PesoBruto As Double = 0, Optional ByRef Bultos As Double = 0, Optional ByRef Ubicacion As String = "", Optional ByRef Envase As String = "", Optional ByRef DUA As String = "") As Boolean
            Dim Res As Boolean

            Try
                ' The exit stamp is written first and every later step depends on it; if it fails
                ' nothing else runs and False is returned.
                If _Sesion.Db.EjecutarSql("UPDATE TB_DEPO_ELEM SET FECHA_SALIDA=" & _Sesion.Db.SQL.A_Fecha(FechaSalida) & ",COD_DEPO_S='" & TextoSql(CodDepoS) & "' WHERE ID='" & TextoSql(Id) & "'") Then
                    Res = True
                    Dim Aduana As String = ""
                    ' An empty article code means the caller gave no quantities, so one element
                    ' counts as one unit and its weights, packages and location come from the
                    ' stored row.
                    If CodArticulo = "" Then
                        ' Column order matters: Val(1) is the net weight BRUTO-TARA and Val(7) the
                        ' gross, e.g. BRUTO 520 and TARA 20 give PesoNeto 500 and PesoBruto 520.
                        Dim Campos As String = "SELECT COD_ARTICULO,BRUTO-TARA,N_BULTOS,UBICACION,ENVASE,DUA,CODIGO_ADUANA,BRUTO"
                        Campos = Campos & " FROM TB_DEPO_ELEM WHERE ID='" & TextoSql(Id) & "'"
                        Dim Val() As Object = _Sesion.Db.DimeValorCampos(Campos)
                        If Val IsNot Nothing Then
                            CodArticulo = Val(0).ToString
                            Uds = 1
                            PesoNeto = _Sesion.Db.A_Double(Val(1))
                            Bultos = _Sesion.Db.A_Double(Val(2))
                            Ubicacion = Val(3).ToString
                            Envase = Val(4).ToString
                            Concepto = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                            DUA = Val(5).ToString
                            Aduana = Val(6).ToString
                            PesoBruto = _Sesion.Db.A_Double(Val(7))
                        End If
                    Else
                        ' With caller-supplied data only the customs code still has to come from
                        ' the row.
                        Dim Val() As Object = _Sesion.Db.DimeValorCampos("SELECT CODIGO_ADUANA FROM TB_DEPO_ELEM WHERE ID='" & TextoSql(Id) & "'")
                        If Val IsNot Nothing Then
                            Aduana = Val(0).ToString
                        End If
                    End If

                    ' A customs code overrides the article: the article whose CODIGO_ADUANA
                    ' matches replaces CodArticulo, and its name replaces Concepto; if none
                    ' matches, the earlier values stay.
                    If Aduana <> "" Then
                        Dim Art() As Object = _Sesion.Db.DimeValorCampos("SELECT COD_ARTICULO FROM ARTICULOS WHERE CODIGO_ADUANA='" & TextoSql(Aduana) & "'")
                        If Art IsNot Nothing Then
                            CodArticulo = Art(0).ToString
                            Concepto = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                        End If

                    End If


                    ' Quantities are negated so the exit deposit line decreases; with the loaded
                    ' defaults that is -1 unit, -500 net and -520 gross for the example above. A
                    ' positive return is taken as the number of the line written.
                    Dim Lin As Integer = ActualizaLineaDepo(CodDepoS, CodArticulo, Concepto, -Uds, -PesoNeto, -PesoBruto, -Bultos, Ubicacion, Envase, DUA, Aduana)
                    If Lin > 0 Then
                        ' LINEA_S links the element to its exit line; the message is shown
                        ' whatever this update returns.
                        If _Sesion.Db.EjecutarSql("UPDATE TB_DEPO_ELEM SET LINEA_S=" & Lin.ToString & ",COD_DEPO_S='" & TextoSql(CodDepoS) & "' WHERE ID='" & TextoSql(Id) & "'") Then
                        End If
                        DarMensaje("LINEA ACTUALIZADA")
                        Res = True
                    Else
                        MsgBox("NO PUDE ACTUALIZAR LA LINEA")
                    End If

                End If

            Catch ex As Exception
                MostrarError(ex)

            End Try
            Return Res

        End Function

        ''' <summary>
        ''' Invoices deposit services for Cliente and returns how many invoices were generated.
        ''' Distinct third-party type and centre pairs are read from the deposit headers, optionally
        ''' narrowed by FiltroTipo and Centro, and each pair gets its own invoice through
        ''' GeneraFraDeposito. On an exception the error is shown and 0 is returned.
        ''' </summary>
        Public Shared Function FacturaCliente(Cliente As String, Centro As String, FechaFra As DateTime, FechaSaldos As DateTime, FacturarHasta As DateTime, FacturarDesde As DateTime, Serie As String, Divisa As String, Optional FiltroTipo As String = "", Optional Informar As Boolean = False, Optional UsarPesoBruto As Boolean = True) As Integer
            'Facturará al cliente CodCliente con sus albaranes entre FacturarDesde y FacturarHasta, generando la fra con fecha FechaFra y añadiendo los saldos a FechaSaldos
            Dim Res As Integer
            Try
                Dim Tipos As String = "SELECT DISTINCT TIPO_TERCERO,COD_CENTRO FROM TB_DEPO_CAB WHERE COD_TERCERO='" & TextoSql(Cliente) & "'"
                If FiltroTipo <> "" Then
                    Tipos = Tipos & _Sesion.Db.SQL.DimeFiltroSucesivo("TB_DEPO_CAB", "TIPO_TERCERO", FiltroTipo)
                End If
                If Centro <> "" Then
                    Tipos = Tipos & _Sesion.Db.SQL.DimeFiltroSucesivo("TB_DEPO_CAB", "COD_CENTRO", Centro)
                End If

                Dim T As DataTable = _Sesion.Db.DataTable(Tipos)
                If T Is Nothing OrElse T.Rows.Count = 0 Then
                Else

                    For Each dr As DataRow In T.Rows
                        ' Centro is reused to hold the centre of the current row, so after the
                        ' first pair the original filter value is no longer held.
                        Centro = dr("COD_CENTRO").ToString
                        Dim TipoTercero As String = dr("TIPO_TERCERO").ToString
                        If GeneraFraDeposito(Cliente, Centro, TipoTercero, FechaFra, FechaSaldos, FacturarHasta, FacturarDesde, Serie, Divisa, Informar, UsarPesoBruto) Then
                            Res += 1
                        End If
                    Next
                End If
                Return Res

            Catch ex As Exception
                MostrarError(ex)

            End Try

        End Function

        ''' <summary>
        ''' Builds one invoice for a third party, centre and type. The steps run in this order:
        ''' header, per-note lines, balance lines, FACTURADO_HASTA update, recalculation and listing
        ''' in FDepoFact.L1. An exit partway through, after a header or concept failure, returns
        ''' False, and any lines already written remain.
        ''' </summary>
        Public Shared Function GeneraFraDeposito(CodTercero As String, CodCentro As String, TipoTercero As String, FechaFra As DateTime, FechaSaldos As DateTime, FacturarHasta As DateTime, FacturarDesde As DateTime, Serie As String, Divisa As String, Informar As Boolean, UsarPesoBruto As Boolean) As Boolean
            'Facturará al cliente CodCliente con sus albaranes entre FacturarDesde y FacturarHasta, generando la fra con fecha FechaFra y añadiendo los saldos a FechaSaldos
            'las fechas FacturarDesde,FacturarHasta, FechaFra y FechaSaldos ya vienen calculadas

            Dim Res As Boolean
            Try

                Dim FechaFacturadoHasta As DateTime
                ' The billed-until date comes from the period chosen in FDepoFact: index 0 adds
                ' one month to FechaFra and index 1 adds 15 days; any other index leaves the
                ' default DateTime. Example: FechaFra 31/01 with index 0 gives the last day of
                ' February, because DateAdd clamps to the month end.
                Select Case FDepoFact.CoPeriodo.SelectedIndex
                    Case 0 : FechaFacturadoHasta = DateAdd(DateInterval.Month, 1, FechaFra)
                    Case 1 : FechaFacturadoHasta = DateAdd(DateInterval.Day, 15, FechaFra)
                End Select

                ' Delivery notes are checked before anything is written, so a cancelled run leaves
                ' no invoice header.
                If Not EstanAlbaranesOK(CodTercero, CodCentro, TipoTercero) Then
                    MsgBox("Facturación de " & CodTercero & " cancelada. Inicie de nuevo el proceso de facturación.")
                    Return False
                End If

                ' The VAT regime is resolved once per invoice and passed to the concept and
                ' balance routines.
                Dim Rg As String = _ST.Core.Empresa.Terceros.DimeRegIva(False, CodTercero, CodCentro, TipoTercero)

                If Informar Then
                    MsgBox("Inicio  FRA de " & CodTercero)
                End If

                ' An empty returned code means the header was not written, and the function ends
                ' returning False.
                Dim CodFra As String = Doc.Fra.GrabarCabecera(False, "F", FechaFra, _ST.Core.Sistema.Empresa.Delegacion, Serie, CodTercero, CodCentro, TipoTercero, Divisa, 0, False, "D", "", "", "", 0, "", False, "", "", "", Nothing, 0, False, False, "", False)

                If CodFra = "" Then Exit Function

                If Informar Then
                    MsgBox("Cabecera grabada OK")
                End If

                If Informar Then
                    MsgBox("Voy a facturar las entradas desde " & Format(FacturarDesde, "d") & " hasta " & Format(FacturarHasta, "d"))
                End If

                ' Only open (ESTADO 'A') entry notes (TIPO_DOC 'E') of the current company dated
                ' from FacturarDesde to FacturarHasta inclusive are invoiced. They come in series
                ' and number order, so invoice lines follow note order.
                Dim SQL As String = "SELECT COD_DEPO,SERIE,NUMERO FROM TB_DEPO_CAB WHERE COD_TERCERO='" & TextoSql(CodTercero) & "' AND COD_CENTRO='" & TextoSql(CodCentro) & "' AND TIPO_TERCERO='" & TextoSql(TipoTercero) & "' AND ESTADO='A' AND TIPO_DOC='E' AND EMPRESA ='" & _ST.Core.Sistema.Empresa.Codigo & "' AND FECHA>=" & _Sesion.Db.SQL.A_Fecha(FacturarDesde) & " AND FECHA<=" & _Sesion.Db.SQL.A_Fecha(FacturarHasta) & " ORDER BY SERIE,NUMERO"

                Dim Linea As Integer
                Dim T As DataTable = _Sesion.Db.DataTable(SQL)
                If T Is Nothing OrElse T.Rows.Count = 0 Then
                Else
                    Dim CodDepo As String
                    For Each dr As DataRow In T.Rows
                        CodDepo = dr(0).ToString
                        ' Each note starts with a zero-quantity heading line naming its series and
                        ' number, dated FechaFra to FechaFacturadoHasta, before its concepts are
                        ' added.
                        NuevaLineaFraDepo(CodFra, FechaFra, Linea, CodCentro, 0, 0, "ALB", "ALBARAN " & dr("SERIE").ToString & "-" & dr("NUMERO").ToString, "", "", 0, Divisa, "", 18, 0, FechaFra, FechaFacturadoHasta, CodDepo)
                        ' A failure on any note abandons the whole invoice with False; lines from
                        ' earlier notes are not removed here.
                        If Not FacturaConceptosDepo(CodFra, FechaFra, CodTercero, CodCentro, TipoTercero, FacturarHasta, Rg, Linea, CodDepo, Divisa, FacturarDesde, UsarPesoBruto, Informar) Then
                            Exit Function
                        End If
                    Next

                End If

                If Informar Then
                    MsgBox("Voy a facturar los saldos a fecha de fra " & Format(FechaFra, "d"))
                End If

                ' UltimaLinea is passed by reference, so lines written for balances advance
                ' Linea in this method.
                If FacturaSaldosDeposito(CodFra, FechaFra, CodTercero, CodCentro, TipoTercero, FechaSaldos, FechaFacturadoHasta, Linea, Rg, Divisa, UsarPesoBruto) Then
                    ' A line counter still at 0 after the balances is treated as an empty invoice,
                    ' and False is returned without setting FACTURADO_HASTA.
                    If Linea = 0 Then
                        Return False
                    Else

                        ' FACTURADO_HASTA is set before Calcular, so the recalculated invoice
                        ' carries the billed period; the totals are then read back for the summary
                        ' list.
                        If _Sesion.Db.EjecutarSql("UPDATE " & TablaFraVCab & " SET FACTURADO_HASTA=" & _Sesion.Db.SQL.A_Fecha(FechaFacturadoHasta) & " WHERE COD_FACTURA='" & TextoSql(CodFra) & "'") Then
                            Doc.Fra.Calcular(False, CodFra, True)

                            Dim Sql2 As String = "SELECT BASE_DIV,TOTAL_DIV FROM " & TablaFraVCab & " WHERE COD_FACTURA='" & TextoSql(CodFra) & "'"
                            Dim Val() As Object = _Sesion.Db.DimeValorCampos(Sql2)
                            If Val Is Nothing Then
                                ' The code is padded to 15 characters and the base and total to 12
                                ' with the third argument True, so the list lines up in columns;
                                ' when the totals cannot be read only the code is listed.
                                FDepoFact.L1.Items.Add("  " & STR_PonEspacios(CodFra, 15))
                            Else
                                FDepoFact.L1.Items.Add("  " & STR_PonEspacios(CodFra, 15) & STR_PonEspacios(Val(0).ToString, 12, True) & STR_PonEspacios(Val(1).ToString, 12, True))
                            End If
                            Res = True
                        Else
                            MsgBox("ERROR AL ACTUALIZAR FACTURA")
                        End If

                    End If
                Else
                    MsgBox("Error al grabar los conceptos de " & CodTercero & "")

                End If

            Catch ex As Exception
                MostrarError(ex)

            End Try
            Return Res

        End Function

        ''' <summary>
        ''' Adds balance lines for goods still in stock at FechaSaldos. The tariff form is opened
        ''' modally first with the third party's keys, and tariffs are read only after it closes.
        ''' Each article in stock gets one line per periodic tariff of the third party.
        ''' FacturarHasta here receives the caller's billed-until date, not the end of the note
        ''' period.
        ''' </summary>
        Private Shared Function FacturaSaldosDeposito(CodFra As String, FechaFra As DateTime, CodTercero As String, CodCentro As String, TipoTercero As String, FechaSaldos As DateTime, FacturarHasta As DateTime, ByRef UltimaLinea As Integer, RegIva As String, Divisa As String, UsarPesoBruto As Boolean) As Boolean
            'Buscará los saldos al CodTercero/CodDepoE a FechaSaldos

            Dim Res As Boolean
            Try
                FDepoTarifas.TTipoTercero.Text = TipoTercero
                FDepoTarifas.TTercero.Text = CodTercero
                FDepoTarifas.TCentro.Text = CodCentro
                FDepoTarifas.ShowDialog()

                Dim Fec As String = _Sesion.Db.SQL.A_Fecha(FechaSaldos)
                ' A zero-amount heading line introduces the balance block, with its date taken
                ' from _ST.Core.Fecha.
                NuevaLineaFraDepo(CodFra, FechaFra, UltimaLinea, CodCentro, 0, 0, "ALB", "SALDOS A " & Format(FechaSaldos, "d"), "", "", 0, Divisa, "", 18, 0, _ST.Core.Fecha, FacturarHasta, "")

                ' Only tariffs whose concept has a non-zero PERIOCIDAD are billed on balances, so
                ' code 0 (UNICO in SumaUnPeriodo) is excluded.
                Dim SQL As String = "SELECT T.CODIGO,T.PRECIO_KG,T.PRECIO_PALET,T.PORC_VALOR,T.DIVISA,D.PERIOCIDAD,D.CodIva,D.CONCEPTO FROM TB_DEPO_TARIFA AS T,TB_DEPO_CONC_EVDEBEX AS D WHERE T.CODIGO=D.CODIGO AND D.PERIOCIDAD<>0 AND T.COD_TERCERO='" & TextoSql(CodTercero) & "' AND T.TIPO_TERCERO='" & TextoSql(TipoTercero) & "' AND T.COD_CENTRO='" & TextoSql(CodCentro) & "' ORDER BY T.CODIGO"

                Dim SqlSaldos As String

                ' UsarPesoBruto chooses gross weight or gross minus tare as PESO, which drives
                ' per-kg and percentage pricing.
                If UsarPesoBruto Then
                    SqlSaldos = "SELECT E.COD_ARTICULO,A.NOMBRE,C.COD_TERCERO,SUM(E.N_BULTOS) AS BULTOS,SUM(E.BRUTO) AS PESO,A.VALOR_SEGURO,A.VALOR_SEGURO*SUM(E.BRUTO) AS VALOR "
                Else
                    SqlSaldos = "SELECT E.COD_ARTICULO,A.NOMBRE,C.COD_TERCERO,SUM(E.N_BULTOS) AS BULTOS,SUM(E.BRUTO-E.TARA) AS PESO,A.VALOR_SEGURO,A.VALOR_SEGURO*SUM(E.BRUTO-E.TARA) AS VALOR "
                End If
                SqlSaldos = SqlSaldos & " FROM TB_DEPO_ELEM AS E,ARTICULOS AS A,TB_DEPO_CAB AS C "
                ' An element counts as in stock if it entered on or before the balance date and
                ' either has no exit or exits after that date; an exit on that very day excludes
                ' it.
                SqlSaldos = SqlSaldos & " WHERE A.COD_ARTICULO=E.COD_ARTICULO AND C.COD_DEPO=E.COD_DEPO_E AND E.FECHA_ENTRADA<=" & Fec & " AND (E.FECHA_SALIDA IS NULL OR E.FECHA_SALIDA>" & Fec & ") "

                SqlSaldos = SqlSaldos & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", CodTercero)
                SqlSaldos = SqlSaldos & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_CENTRO", CodCentro)
                SqlSaldos = SqlSaldos & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TipoTercero)

                ' Grouping by article gives one row per article, with packages and weight summed
                ' over all of its elements.
                SqlSaldos = SqlSaldos & " GROUP BY E.COD_ARTICULO,A.NOMBRE,C.COD_TERCERO,A.VALOR_SEGURO"
                SqlSaldos = SqlSaldos & " ORDER BY C.COD_TERCERO,E.COD_ARTICULO"

                Dim ElemSaldos As DataTable = _Sesion.Db.DataTable(SqlSaldos)
                If ElemSaldos Is Nothing OrElse ElemSaldos.Rows.Count = 0 Then
                Else
                    Dim Cantidad As Decimal
                    Dim Bultos As Double
                    Dim Peso As Double
                    Dim CodArticulo As String
                    Dim Concepto As String
                    For Each dr As DataRow In ElemSaldos.Rows
                        Bultos = _Sesion.Db.A_Double(dr("BULTOS"))
                        Peso = _Sesion.Db.A_Double(dr("PESO"))
                        CodArticulo = dr("COD_ARTICULO").ToString
                        Concepto = dr("NOMBRE").ToString
                        Dim ValorSeguro As Double = _Sesion.Db.A_Double(dr("VALOR_SEGURO"))

                        ' The tariff query does not depend on the article, so every article gets
                        ' the same set of tariff lines; an article is skipped when the third party
                        ' has no periodic tariff.
                        Dim TDepo As DataTable = _Sesion.Db.DataTable(SQL)
                        If TDepo Is Nothing OrElse TDepo.Rows.Count = 0 Then Continue For
                        Dim CodTarifa As String
                        Dim NombreTa As String
                        Dim Precio As Double
                        For Each drD As DataRow In TDepo.Rows
                            Precio = 0
                            Cantidad = 0

                            Dim Porc As Double = _Sesion.Db.A_Double(drD("PORC_VALOR"))
                            Dim CodIva As String = drD("CodIva").ToString
                            Dim Base As Double
                            Dim TotalLinea As Double
                            ' Base and TotalLinea are obtained for FechaFra, the invoice's VAT
                            ' regime and the concept's CodIva, then passed on to the line.
                            _ST.Core.Sistema.TiposOperacion.DimeTipos(FechaFra, RegIva, CodIva, Base, TotalLinea)

                            Dim PrecioKg As Double = _Sesion.Db.A_Double(drD("PRECIO_KG"))
                            Dim PrecioPa As Double = _Sesion.Db.A_Double(drD("PRECIO_PALET"))
                            CodTarifa = drD("CODIGO").ToString
                            NombreTa = drD("CONCEPTO").ToString
                            ' Pricing takes the first non-zero option: price per kg times weight,
                            ' otherwise price per pallet times packages, otherwise a percentage of
                            ' the article's insured value times weight. With all three at zero,
                            ' the line is written with price and quantity 0.
                            If PrecioKg <> 0 Then
                                Precio = PrecioKg
                                Cantidad = Peso
                            ElseIf PrecioPa <> 0 Then
                                Precio = PrecioPa
                                Cantidad = Bultos
                            ElseIf Porc <> 0 Then
                                Precio = ValorSeguro
                                Cantidad = Peso
                                ' Percentage pricing applies only to a positive weight; otherwise
                                ' price and quantity stay 0.
                                If Cantidad > 0 Then
                                    If Precio = 0 Then
                                        Dim R1 As String = "0"
                                        ' A missing insured value is asked for once. A cancelled
                                        ' or zero answer leaves the price at 0, while a non-zero
                                        ' answer is saved to ARTICULOS for later runs. Text that
                                        ' is not a number makes the assignment throw, which ends
                                        ' in the handler with False.
                                        If StrInputBox(CodArticulo & "-" & Concepto & "- NO TIENE PRECIO VALORACION. PRECIO:", R1) Then
                                            Precio = R1
                                            If Precio <> 0 Then
                                                ' If the article update changes no row, the whole
                                                ' balance step stops and returns False, and
                                                ' GeneraFraDeposito reports the concepts error.
                                                If _Sesion.Db.EjecutarSql("UPDATE ARTICULOS SET VALOR_SEGURO=" & _Sesion.Db.SQL.A_Numero(Precio) & " WHERE COD_ARTICULO='" & TextoSql(CodArticulo) & "'") = 0 Then
                                                    MsgBox("ERROR AL ACTUALIZAR EL PRECIO")
                                                    Exit Function
                                                End If
                                                NombreTa = NombreTa & " (" & Porc & "% de " & Precio & ")"
                                                Precio = Precio * Porc / 100
                                            End If
                                        End If
                                    Else
                                        ' Example: insured value 2.5 and PORC_VALOR 10 give a unit
                                        ' price of 0.25 on the weight, e.g. 1000 kg, and the
                                        ' concept text gains "(10% de 2.5)".
                                        NombreTa = NombreTa & " (" & Porc & "% de " & Precio & ")"
                                        Precio = Precio * Porc / 100
                                    End If
                                End If
                            End If

                            ' A failed line only shows a warning; the loop continues and the step
                            ' still returns True.
                            If NuevaLineaFraDepo(CodFra, FechaFra, UltimaLinea, CodCentro, Cantidad, Peso, CodTarifa, NombreTa, CodArticulo, Concepto, Precio, Divisa, CodIva, Base, TotalLinea, FechaSaldos, FacturarHasta, "") Then
                            Else
                                MsgBox("ERROR AL GRABAR LINEA DE FACTURA. COMPRUEBE EL RESULTADO")
                            End If
                        Next

                    Next
                End If


                Res = True

            Catch ex As Exception
                MostrarError(ex)
            End Try
            Return Res
        End Function

        ''' <summary>
        ''' Returns the start of the period that follows Fecha for a periodicity code. Codes 0 and 1
        ''' return Fecha unchanged, codes 2 and 3 add a day or a week, and codes 4 to 8 move to a
        ''' 16th or to the first day of a month. An unlisted code leaves the default DateTime.
        ''' </summary>
        Private Shared Function SumaUnPeriodo(Periocidad As Integer, Fecha As DateTime) As DateTime
            Dim Res As DateTime
            Try
                Dim R As DateTime
                Select Case Periocidad
                    Case 0 ' UNICO
                        R = Fecha
                    Case 1 ' FIN DE SERVICIO
                        R = Fecha
                    Case 2 ' DIARIO
                        R = DateAdd(DateInterval.Day, 1, Fecha)
                    Case 3 'SEMANAL
                        R = DateAdd(DateInterval.WeekOfYear, 1, Fecha)
                    Case 4 'QUINCENAL
                        ' Fortnights start on the 1st and the 16th: 10/03 gives 16/03, and 20/03
                        ' gives 01/04.
                        Dim D As Integer = A_Integer(Format(Fecha, "dd"))
                        If D < 16 Then
                            ' DateValue parses the built day/month/year text with the current
                            ' culture's date order, so these cases need a culture that puts the
                            ' day first.
                            R = DateValue("16/" & Format(Fecha, "MM/yyyy"))
                        Else
                            R = DateValue("01/" & Format(DateAdd(DateInterval.Month, 1, Fecha), "MM/yyyy"))
                        End If
                    Case 5 'MENSUAL
                        ' Longer periods land on the 1st of the month that many months ahead:
                        ' 15/01 gives 01/02 monthly, 01/04 quarterly, 01/07 half-yearly and 01/01
                        ' of next year yearly.
                        R = DateValue("01/" & Format(DateAdd(DateInterval.Month, 1, Fecha), "MM/yyyy"))
                    Case 6 'TRIMESTRAL
                        R = DateValue("01/" & Format(DateAdd(DateInterval.Month, 3, Fecha), "MM/yyyy"))
                    Case 7 'SEMESTRAL
                        R = DateValue("01/" & Format(DateAdd(DateInterval.Month, 6, Fecha), "MM/yyyy"))
                    Case 8 'ANUAL
                        R = DateValue("01/" & Format(DateAdd(DateInterval.Month, 12, Fecha), "MM/yyyy"))
                End Select
                Res = R

            Catch ex As Exception
                MostrarError(ex)

            End Try
            Return Res
        End Function

        ''' <summary>
        ''' Returns the article's insured value, asking the user for it and saving it when it is
        ''' zero. An unknown article shows a message and returns 0.
        ''' </summary>
        Private Shared Function DimeValorDeposito(CodArticulo As String) As Double
            Dim res As Double
            Try
                Dim Imp As Double

                Dim S As String = "SELECT VALOR_SEGURO FROM ARTICULOS WHERE COD_ARTICULO='" & TextoSql(CodArticulo) & "'"
                Dim Val() As Object = _Sesion.Db.DimeValorCampos(S)
                If Val Is Nothing Then
                    MsgBox("ARTICULO NO ENCONTRADO " & CodArticulo)
                    Exit Function
                Else
                    Imp = _Sesion.Db.A_Double(Val(0))
                    If Imp = 0 Then
                        Dim R As String = "0"
                        ' The prompt repeats until a non-zero price is saved, and a zero answer
                        ' asks again. Text that is not a number makes the assignment throw, so the
                        ' handler shows the error and 0 is returned.
                        Do While R <> ""
                            If StrInputBox("Precio de '" & CodArticulo & "'" & vbCrLf & _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo), R) Then
                                Imp = R
                                If Imp <> 0 Then
                                    S = "UPDATE ARTICULOS SET VALOR_SEGURO=" & _Sesion.Db.SQL.A_Numero(Imp) & " WHERE COD_ARTICULO='" & TextoSql(CodArticulo) & "'"
                                    ' The update's result is shown as the number of article rows
                                    ' changed.
                                    DarMensaje(_Sesion.Db.EjecutarSql(S) & " PRECIOS AFECTADOS")
                                    Exit Do
                                End If
                            End If
                        Loop
                    End If
                    res = Imp
                End If


            Catch ex As Exception
                MostrarError(ex)

            End Try
            Return res
        End Function

        ''' <summary>
        ''' Doubles single quotes so text can sit inside a quoted SQL literal, e.g. D'OR becomes
        ''' D''OR; Nothing gives an empty string.
        ''' </summary>
        Private Shared Function TextoSql(Valor As String) As String
            If Valor Is Nothing Then Return ""
            Return Valor.Replace("'", "''")
        End Function


    End Class

End Class
End Namespace
