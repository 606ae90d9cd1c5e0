' Bills storage concepts of deposit entries and writes a semicolon-separated file of deposit
' stock. EstanAlbaranesOK checks that every open entry of a third party and centre has billing
' concepts, using ExistenConceptos. FacturaConceptosDepo reads the concept rows of open entries in
' a date range and splits each one into periods. For each period it sums element weights per
' article, prices them by kg, by pallet or as a percentage of value, and adds invoice lines
' through NuevaLineaFraDepo. That function advances the shared ByRef line counter UltimaLinea, and
' the billing function then moves the concept's billed-to date forward. On an exception the
' functions show the error through SW.Util.MostrarError and return the Boolean default False, or
' an empty string for SeleccionarConcepto.
Option Explicit On
Imports CalriRia.StrT
Imports StrMaestros
Imports System.IO
Imports System
Imports StrInformes
Imports StrExtensiones
Imports SL

Namespace StrTrazabilidad.StrT
Partial Public Class Doc


    Partial Public Class Depo
#Region "FACTURACION"


        ''' <summary>
        ''' Returns True when at least one concept row exists for the entry code, and False
        ''' otherwise or after showing an exception. Quotes in the code are doubled so it stays a
        ''' single SQL literal.
        ''' </summary>
        Private Shared Function ExistenConceptos(ByVal CodDepo As String) As Boolean
            Try
                Dim Sql As String = "SELECT CODIGO FROM TB_DEPO_CONC WHERE COD_DEPO='" & Replace(CodDepo, "'", "''") & "'"
                ' A Nothing result is read as no concept row, so the function falls through to End
                ' Function and returns False.
                Dim Vector() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If Not Vector Is Nothing Then Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns True only when the third party, centre and type have open (ESTADO 'A') entries
        ''' in the current company and each of those entries has at least one concept.
        ''' </summary>
        Private Shared Function EstanAlbaranesOK(ByVal CodTercero As String, ByVal CodCentro As String, _
        ByVal TipoTercero As String) As Boolean
            Try
                Dim Sql As String = "SELECT DISTINCT COD_DEPO FROM TB_DEPO_CAB WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "'" _
                & " AND COD_CENTRO='" & Replace(CodCentro, "'", "''") & "' AND TIPO_TERCERO='" & Replace(TipoTercero, "'", "''") & "' AND ESTADO='A'" _
                & " AND EMPRESA ='" & Replace(_ST.Core.Sistema.Empresa.Codigo, "'", "''") & "' ORDER BY COD_DEPO"
                Dim TablaAlbaranes As Data.DataTable = _Sesion.Db.DataTable(Sql)
                Dim CodDepo As String
                Dim MalaConfiguracion As Boolean
                ' Having no open entries at all counts as a bad configuration, so the caller gets
                ' False after the message.
                If TablaAlbaranes Is Nothing OrElse TablaAlbaranes.Rows.Count = 0 Then
                    MsgBox("no haya albaranes " & TipoTercero & "  " & CodTercero & "  - " & CodCentro)
                    MalaConfiguracion = True
                Else
                    For Each Albaran As Data.DataRow In TablaAlbaranes.Rows
                        CodDepo = Albaran.Item(0).ToString
                        If ExistenConceptos(CodDepo) Then
                        Else
                            MsgBox("No se han definido conceptos a facturar en el albarán " & CodDepo)
                            ' Only the first entry without concepts is shown to the user for
                            ' editing, because the loop exits. The function still returns False,
                            ' so the check must be run again after the concepts are defined.
                            PantallaConceptos(CodDepo)
                            MalaConfiguracion = True
                            Exit For
                        End If
                    Next
                End If
                ' Any bad configuration falls through to the Boolean default False.
                If Not MalaConfiguracion Then Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Runs in one of two modes. With CodDepo empty it bills again the concepts that already
        ''' have a FACTURADO_HASTA, across all matching entries. With CodDepo set it bills, for the
        ''' first time, the never-billed concepts of that one entry, starting from the entry's
        ''' header date. Lines are added through NuevaLineaFraDepo, which advances UltimaLinea.
        ''' Returns False when a line fails, a price or date is missing, or an update touches no
        ''' rows after lines were billed.
        ''' </summary>
        Private Shared Function FacturaConceptosDepo(ByVal CodFra As String, ByVal FechaFra As Date, _
        ByVal CodTercero As String, ByVal CodCentro As String, _
        ByVal TipoTercero As String, ByVal FacturarHasta As Date, _
         ByVal RegIva As String, ByRef UltimaLinea As Integer, ByVal CodDepo As String, ByVal Divisa As String, _
         ByVal FacturarDesde As Date, ByVal UsarPesoBruto As Boolean, ByVal Informar As Boolean) As Boolean
            Try
                Dim MalaConfiguracion As Boolean
                Dim AF_Concepto As String
                Dim AF_Periocidad As Integer
                Dim AF_Precio_kg, AF_Precio_palet, AF_Porcentaje_valor As Double
                Dim FacturadoHasta As Date

                Dim Sql, CodArticulo, NomArticulo, oDesde As String
                Dim lPrecio As Double
                Dim lPeso As Double
                Dim DepoKg As Double
                Dim PesoAFacturar As Double
                Dim Cantidad As Decimal
                Dim Concepto, ConceptoLinea As String
                Dim _Now As Date
                Dim Unidades As Double
                Dim lDesdeBase As Date
                Dim AF_DivisaEvdebex, AF_TiposIva As String
                Dim TipoIva, TipoREC As Double

                Dim NumElementos As Double

                Dim LineasFacturadas As Integer
                Dim Condic_Cambio As String
                'fecha_anterior, fecha_facturado_hasta son la misma, la última línea facturada


                Condic_Cambio = " CAB.COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' AND CAB.COD_CENTRO='" & Replace(CodCentro, "'", "''") & _
                "' AND CAB.TIPO_TERCERO='" & Replace(TipoTercero, "'", "''") & "' AND CAB.ESTADO='A' AND " & _
                "CAB.TIPO_DOC='E' AND CAB.EMPRESA ='" & Replace(_ST.Core.Sistema.Empresa.Codigo, "'", "''") & "'" & _
                " AND CAB.FECHA>=" & _Sesion.Db.SQL.A_Fecha(FacturarDesde) & _
                " AND CAB.FECHA<=" & _Sesion.Db.SQL.A_Fecha(FacturarHasta) & " "


                'OBTENIENDO EL COD_IVA.TIPO REGIMEN, OTROS

                Sql = "SELECT DISTINCT C.CODIGO,C.CONCEPTO,C.PERIOCIDAD,C.PRECIO_KG,C.PRECIO_PALET,C.PORC_VALOR,C.FACTURADO_HASTA,C.DIVISA,C.CodIva "
                ' Concepts are joined to their entry headers so that Condic_Cambio can filter on
                ' header fields.
                Sql = Sql & " FROM TB_DEPO_CONC AS C,TB_DEPO_CAB AS CAB"
                Sql = Sql & " WHERE C.COD_DEPO=CAB.COD_DEPO AND "
                'LOS FORZADOS
                If CodDepo = "" Then
                    ' Periodic mode: only concepts billed at least once before are selected.
                    Sql = Sql & " C.FACTURADO_HASTA IS NOT NULL AND "
                Else
                    ' First-billing mode: only this entry's concepts that have never been billed
                    ' are selected.
                    Sql = Sql & " C.FACTURADO_HASTA IS NULL AND C.COD_DEPO='" & Replace(CodDepo, "'", "''") & "' AND "
                End If
                ' Condic_Cambio keeps open entries of document type 'E' in the current company
                ' whose header FECHA lies between FacturarDesde and FacturarHasta, both inclusive.
                ' The same clause is reused in the line query and in both updates, so all three
                ' see the same set of entries.
                Sql = Sql & Condic_Cambio
                Sql = Sql & " ORDER BY C.CODIGO"


                ' DISTINCT merges identical concept rows from different entries into one row.
                ' FACTURADO_HASTA is part of the key, so identical concepts with different
                ' billed-to dates stay separate. An empty result bills nothing and returns True.
                Dim Conceptos = _Sesion.Db.DataTable(Sql)
                If Conceptos Is Nothing OrElse Conceptos.Rows.Count = 0 Then
                Else
                    'agrupaciones por cod_depo
                    For Each Concepto_DepoA As Data.DataRow In Conceptos.Rows
                        'NATURALEZA DE LA FACTURA: NACIONAL CEE EXPORTACION
                        AF_Concepto = Concepto_DepoA.Item(0).ToString
                        Concepto = Concepto_DepoA.Item(1).ToString
                        AF_Periocidad = _Sesion.Db.A_Integer(Concepto_DepoA.Item(2))
                        AF_Precio_kg = _Sesion.Db.A_Double(Concepto_DepoA.Item(3))
                        AF_Precio_palet = _Sesion.Db.A_Double(Concepto_DepoA.Item(4))
                        AF_Porcentaje_valor = _Sesion.Db.A_Double(Concepto_DepoA.Item(5))

                        ' The clause built here becomes the tail of the full concept filter
                        ' assembled below. It limits the update to rows billed up to this same
                        ' date.
                        If IsDate(Concepto_DepoA.Item(6)) Then
                            FacturadoHasta = Concepto_DepoA.Item(6)
                            oDesde = " C.FACTURADO_HASTA=" & _Sesion.Db.SQL.A_Fecha(FacturadoHasta, False)
                        Else
                            'DE DONDE SALE FACTURADO_HASTA ??????????????????????
                            oDesde = " C.FACTURADO_HASTA IS NULL AND C.COD_DEPO='" & Replace(CodDepo, "'", "''") & "' "
                            ' In periodic mode a row without a usable date stops all billing with
                            ' a message and returns False.
                            If CodDepo = "" Then
                                MsgBox("Error facturando: Fecha incorrecta.  Concepto:" & AF_Concepto & " " & Concepto)
                                Exit Function
                            Else
                                'SABER DESDE CUANDO CUANDO QUERIA HACER UNA FACTURACION EN LA ENTRADA???
                                Dim SqlCabFecha As String = "SELECT FECHA FROM TB_DEPO_CAB WHERE COD_DEPO='" & Replace(CodDepo, "'", "''") & "'"
                                ' First billing starts from the entry's header FECHA, kept in
                                ' _Now.
                                Dim VectorCabFecha() As Object = _Sesion.Db.DimeValorCampos(SqlCabFecha)
                                If VectorCabFecha Is Nothing Then
                                    MsgBox("COD DEPO NO ENCONTRADO:" & CodDepo)
                                    Return False
                                Else
                                    If IsDate(VectorCabFecha(0)) Then
                                        _Now = VectorCabFecha(0)
                                    Else
                                        MsgBox("FECHA INCORRECTA " & CodDepo)
                                        Return False
                                    End If
                                End If
                            End If
                            ' OA date 0 serves as the marker for "never billed". The loop below
                            ' tests for it to start the first period at _Now.
                            FacturadoHasta = Date.FromOADate(0)
                        End If

                        AF_DivisaEvdebex = Concepto_DepoA.Item(7).ToString
                        AF_TiposIva = Concepto_DepoA.Item(8).ToString

                        ' DimeTipos receives the invoice date, the VAT regime and the concept's
                        ' own VAT code, along with TipoIva and TipoREC. Those two values are then
                        ' passed to every line of this concept.
                        _ST.Core.Sistema.TiposOperacion.DimeTipos(FechaFra, RegIva, AF_TiposIva, TipoIva, TipoREC)

                        ' oDesde groups every concept row with the same code, text, periodicity,
                        ' prices, currency, VAT code and billed-to state. Identical concepts
                        ' across entries are then billed and updated together. The currency
                        ' compared is the concept's own, not the invoice currency Divisa.
                        oDesde = "C.CODIGO='" & Replace(AF_Concepto, "'", "''") & "' AND C.CONCEPTO='" & Replace(Concepto, "'", "''") & "'" _
                        & " AND C.PERIOCIDAD=" & AF_Periocidad & _
                        " AND C.PRECIO_KG=" & _Sesion.Db.SQL.A_Numero(AF_Precio_kg) _
                        & " AND C.PRECIO_PALET=" & _Sesion.Db.SQL.A_Numero(AF_Precio_palet) _
                        & " AND C.PORC_VALOR=" & _Sesion.Db.SQL.A_Numero(AF_Porcentaje_valor) _
                        & " AND C.DIVISA='" & Replace(AF_DivisaEvdebex, "'", "''") & "'" _
                        & " AND C.CodIva='" & Replace(AF_TiposIva, "'", "''") & "'" _
                        & " AND " & oDesde


                        'lDesdeBase e lDesde, mismo valor
                        lDesdeBase = FacturadoHasta

                        ' Each pass bills one period, from lDesdeBase to lHasta. Trace for
                        ' periodicity 0 or 1 on a first billing: lHasta is the marker, so the
                        ' first pass runs and bills up to SumaUnPeriodo(_Now) capped at
                        ' FacturarHasta. On the next pass lHasta is no longer the marker, so the
                        ' loop exits. Exactly one period is billed.
                        Dim lHasta As Date = FacturadoHasta
                        While (True)

                            ' Periodicity 0 or 1 with an existing billed-to date bills nothing.
                            ' The update below then rewrites the same date.
                            If (AF_Periocidad = 0 Or AF_Periocidad = 1) And lHasta <> Date.FromOADate(0) Then
                                Exit While
                            End If

                            'En la primera iteracion del bucle lDesdeBase=fecha_facturado_hasta
                            If lHasta = Date.FromOADate(0) Then
                                ' Reached only on a first billing: the period starts at the
                                ' entry's own date.
                                lDesdeBase = _Now
                                lHasta = _Now
                            End If
                            lHasta = SumaUnPeriodo(AF_Periocidad, lHasta)
                            ' The last period is cut at FacturarHasta, so a period computed beyond
                            ' it ends at FacturarHasta and the loop stops after it.
                            If FacturarHasta < lHasta Then lHasta = FacturarHasta


                            'O bien concepto diferente o bien fecha diferente
                            '--------------------------------------------------------------------------
                            Sql = "SELECT P.COD_ARTICULO,SUM(BRUTO),SUM(TARA),SUM(N_BULTOS),COUNT(ID)"
                            ' Sums gross weight, tare and packages, and counts elements, per
                            ' article. The sums cover every entry matched by the concept filter
                            ' and Condic_Cambio, so in periodic mode one line can cover several
                            ' entries.
                            Sql = Sql & " FROM TB_DEPO_ELEM AS P,TB_DEPO_CONC AS C,TB_DEPO_CAB AS CAB "
                            Sql = Sql & " WHERE C.COD_DEPO=P.COD_DEPO_E AND CAB.COD_DEPO=C.COD_DEPO "
                            ' An element counts when it has not left yet or left on or after the
                            ' period start. An element leaving mid-period is therefore still
                            ' billed for that period.
                            Sql = Sql & " AND (P.FECHA_SALIDA IS NULL OR P.FECHA_SALIDA>=" & _Sesion.Db.SQL.A_Fecha(lDesdeBase, False) & ") AND " & oDesde
                            Sql = Sql & " AND " & Condic_Cambio
                            Sql = Sql & " GROUP BY P.COD_ARTICULO"
                            Sql = Sql & " ORDER BY P.COD_ARTICULO"

                            Dim Lineas = _Sesion.Db.DataTable(Sql)
                            If Lineas Is Nothing OrElse Lineas.Rows.Count = 0 Then

                            Else
                                For Each Linea As Data.DataRow In Lineas.Rows
                                    CodArticulo = Linea.Item(0).ToString
                                    NomArticulo = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                                    ' lPeso holds the summed BRUTO, DepoKg the summed TARA, and
                                    ' NumElementos the element count.
                                    lPeso = _Sesion.Db.A_Double(Linea.Item(1))
                                    DepoKg = _Sesion.Db.A_Double(Linea.Item(2))
                                    Unidades = _Sesion.Db.A_Double(Linea.Item(3))
                                    NumElementos = _Sesion.Db.A_Double(Linea.Item(4))

                                    '-----------------------------------------------------------------------------
                                    'descuadre facturar lineas con peso bruto o peso bruto - tara


                                    If Not Format(lPeso, _ST.Core.FormatoPeso).A_Double = 0 And _
                                    Not Format(lPeso - DepoKg, _ST.Core.FormatoPeso).A_Double = 0 Then

                                        ' Reached only when both gross and gross minus tare are
                                        ' non-zero after formatting with FormatoPeso. An article
                                        ' whose weight is all tare, or that weighs nothing,
                                        ' produces no line.
                                        ConceptoLinea = Concepto


                                        If UsarPesoBruto Then
                                            'OJO, necesitamos peso bruto
                                            PesoAFacturar = lPeso
                                        Else
                                            'OJO, necesitamos peso neto
                                            PesoAFacturar = lPeso - DepoKg
                                        End If

                                        ' The kg price has priority over the pallet price, which
                                        ' has priority over the percentage. Example: kg price 0,
                                        ' pallet price 2.5 and 4 elements give quantity 4 at 2.5.
                                        If AF_Precio_kg <> 0 Then
                                            lPrecio = AF_Precio_kg
                                            Cantidad = PesoAFacturar

                                        ElseIf AF_Precio_palet <> 0 Then
                                            lPrecio = AF_Precio_palet
                                            Cantidad = NumElementos

                                        ElseIf AF_Porcentaje_valor <> 0 Then

                                            ' Percentage pricing: a deposit value of 3.2 at 5%
                                            ' gives a unit price of 3.2 × 5 / 100 = 0.16 on the
                                            ' billed weight, with the percentage and the value
                                            ' added to the line text.
                                            lPrecio = DimeValorDeposito(CodArticulo)
                                            Cantidad = PesoAFacturar
                                            If Cantidad > 0 Then
                                                ' A zero value with a positive quantity aborts the
                                                ' whole billing and returns False.
                                                If lPrecio = 0 Then
                                                    MsgBox(CodArticulo & " NO TIENE PRECIO")
                                                    Exit Function
                                                Else
                                                    ConceptoLinea = Concepto & " (" & AF_Porcentaje_valor & "% de " & lPrecio & ")"
                                                    lPrecio = lPrecio * AF_Porcentaje_valor / 100
                                                End If
                                            End If

                                        End If

                                        ' The price shown here is still in the concept's currency,
                                        ' because conversion happens just below.
                                        If Informar Then
                                            MsgBox("Concepto: " & AF_Concepto & ConceptoLinea & "(" & CodArticulo & ")" & vbLf _
                                            & "Peso: " & PesoAFacturar & vbLf _
                                            & "Precio: " & lPrecio & vbLf _
                                            & "Desde " & lDesdeBase & "  Hasta " & lHasta & vbLf & CodDepo)
                                        End If

                                        ' Converts the price from the concept's currency into the
                                        ' invoice currency Divisa.
                                        If AF_DivisaEvdebex <> Divisa Then
                                            lPrecio = _ST.Core.Sistema.Monedas.DimeCambio(AF_DivisaEvdebex, Divisa, lPrecio)
                                        End If

                                        ' In periodic mode CodDepo is empty here. A failed line
                                        ' returns False at once, so this concept's billed-to dates
                                        ' are not updated.
                                        If NuevaLineaFraDepo(CodFra, FechaFra, UltimaLinea, CodCentro, _
                                        Cantidad, PesoAFacturar, AF_Concepto, ConceptoLinea, CodArticulo, NomArticulo, lPrecio, Divisa, _
                                        AF_TiposIva, TipoIva, TipoREC, lDesdeBase, lHasta, CodDepo) Then


                                            'ojo puede que lo puedan cambiar en nueva linea
                                            FDepoFact.LInfo.Text = UltimaLinea
                                            ' The label shows the number of the last line added
                                            ' while the process runs.
                                            FDepoFact.LInfo.Refresh()
                                            'Situamos el flag en modo facturado. Está pendiente de pasarlo a factura
                                            LineasFacturadas += 1
                                        Else
                                            Return False
                                        End If

                                    End If

                                Next

                            End If

                            ' The next period starts where this one ended.
                            lDesdeBase = lHasta
                            If lHasta >= FacturarHasta Then Exit While
                        End While

                        ' Copies the current FACTURADO_HASTA into FECHA_ANTERIOR for the same
                        ' concept group. This must run before the update below, or it would copy
                        ' the new date.
                        Dim NCABS As Integer = _Sesion.Db.EjecutarSql("UPDATE C SET FECHA_ANTERIOR=C.FACTURADO_HASTA FROM TB_DEPO_CONC C JOIN TB_DEPO_CAB AS CAB ON CAB.COD_DEPO=C.COD_DEPO WHERE " & oDesde & " AND " & Condic_Cambio)
                        ' Billed lines with zero rows updated mark a bad configuration. The loop
                        ' still continues with the remaining concepts, but the result will be
                        ' False.
                        If LineasFacturadas > 0 Then
                            If NCABS = 0 Then MalaConfiguracion = True
                        End If

                        ' Sets FACTURADO_HASTA to the final period end even when no lines were
                        ' added, so periods without stock still count as billed.
                        Dim NA As Integer = _Sesion.Db.EjecutarSql("UPDATE C SET C.FACTURADO_HASTA=" & _Sesion.Db.SQL.A_Fecha(lHasta, False) & " FROM TB_DEPO_CONC AS C JOIN TB_DEPO_CAB AS CAB ON CAB.COD_DEPO=C.COD_DEPO WHERE " & oDesde & " AND " & Condic_Cambio)
                        If LineasFacturadas > 0 Then
                            If NA = 0 Then MalaConfiguracion = True
                        End If


                        ' The counter is per concept row, so it is reset before the next one.
                        LineasFacturadas = 0
                    Next

                End If

                ' Falls through to False when any concept row flagged a bad configuration.
                If Not MalaConfiguracion Then Return True

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Crea una nueva linea de factura a partir de una línea de depósito
        ''' </summary>
        ''' <param name="CodCentro">Ojo, puede cambiar</param>
        ''' <remarks></remarks>
        Public Shared Function NuevaLineaFraDepo(ByVal CodFra As String, ByVal FechaFra As Date _
        , ByRef UltimaLinea As Integer, ByRef CodCentro As String, ByRef Cantidad As Decimal, ByRef Peso As Double _
        , ByRef Codigo As String, ByRef Concepto As String _
        , ByRef CodigoArticulo As String, ByRef NombreArticulo As String _
        , ByRef Precio As Double, ByRef Divisa As String, ByVal TipoIva As String, ByRef PIva As Double, ByRef pRec As Double _
        , ByRef FraDesde As Date, ByRef FraHasta As Date, ByRef CodDepo As String) As Boolean


            Try
                ' The counter is advanced before the add, so the first line after 0 is 1. Because
                ' it is ByRef, the caller sees the increment even when the add fails.
                UltimaLinea += 1

                ' Adds the line to TablaFraVCab and TablaFraVLin. The article text is the code and
                ' name joined by a hyphen, for example "A01-Name", and the billed period is passed
                ' as FraDesde and FraHasta.
                If Fra.NuevaLinea(False, FechaFra, TablaFraVCab, TablaFraVLin, CodFra, UltimaLinea, 1, CodCentro, _
                Cantidad, Peso, Codigo, Concepto, _
                CodigoArticulo & "-" & NombreArticulo, _
                Precio, Divisa, 0, 0, 0, 0, _
                TipoIva, PIva, pRec, 0, CodDepo, FraDesde, FraHasta, False, "", "", "", False, "", "", "", "") Then
                    ' Because Cantidad is ByRef, the caller's quantity is cleared after a
                    ' successful add.
                    Cantidad = 0
                    Return True
                Else
                    ' After the message the function returns the Boolean default False.
                    MsgBox("ERROR AL FACTURAR  " & CodDepo & "-" & Codigo)
                End If


            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

#End Region

        ''' <summary>
        ''' Writes one semicolon-separated line per stock position held at a chosen date, followed
        ''' by a summary line. Returns True only once the file has been written.
        ''' </summary>
        Public Shared Function GenerarArchivoExistenciasDeposito(ByVal TipoDepo As String) As Boolean
            Try
                ' An empty deposit type cancels the process and returns False.
                If TipoDepo = "" Then
                    MsgBox("NO SE HA SELECCIONADO TIPO DE DEPOSITO. PROCESO CANCELADO.")
                    Exit Function
                Else
                    ' Proposes the first day of the current month as "01" followed by the month
                    ' and year. IsDate then decides whether the typed text is accepted.
                    Dim TextoFecha As String = InputBox("Fecha de cálculo de existencias", "", "01" & Format(Now, "/MM/yyyy"))
                    ' Fecha_cabecera<=fecha_hasta. Fecha_salida de los elementos >FEcha_hasta

                    ' Fecha_hasta es el primer dia del més

                    If IsDate(TextoFecha) Then
                        Dim FechaHasta As Date = CDate(TextoFecha)
                        ' AnoMesDia is yyyyMMdd. It is used both in the suggested file name and in
                        ' the summary line.
                        Dim AnoMesDia As String = Format(FechaHasta, "yyyy") & Format(FechaHasta, "MM") & Format(FechaHasta, "dd")
                        Dim FechaSQL As String = _Sesion.Db.SQL.A_Fecha(FechaHasta)
                        Dim oNombre As String = SW.Util.FormGuardarArchivo("Nombre del archivo a generar", "ExDepo" & AnoMesDia, "Archivos de texto|*.txt")
                        If oNombre = "" Then
                            SW.Util.DarMensaje("Cancelado")
                            Exit Function
                        Else
                            ' An existing file is never overwritten; the process stops and returns
                            ' False.
                            If File.Exists(oNombre) Then
                                MsgBox("El archivo " & oNombre & " ya existe. Renombrelo para no sobreescribirlo y repita la operación")
                                Exit Function
                            Else
                                'obtener codigo del deposito del combo
                                Dim CodigoDeposito As String = ""
                                ' The deposit code comes from TB_DEPO_TIPO and must be 12
                                ' characters long and begin with "ES", otherwise the process
                                ' stops.
                                Dim SqlTipoDep As String = "SELECT CODIGO_DEPOSITO FROM TB_DEPO_TIPO WHERE TIPO_DEPO='" & Replace(TipoDepo, "'", "''") & "'"
                                Dim VectorTipoDep() As Object = _Sesion.Db.DimeValorCampos(SqlTipoDep)
                                If Not VectorTipoDep Is Nothing Then CodigoDeposito = VectorTipoDep(0).ToString
                                If CodigoDeposito = "" Then
                                    MsgBox("Debe dar de alta en Código del depósito en la tabla tipos de depósito")
                                    Return False
                                Else
                                    If Not Len(CodigoDeposito) = 12 Or Left(CodigoDeposito, 2) <> "ES" Then
                                        MsgBox("CODIGO DE DEPOSITO INCORRECTO " & CodigoDeposito)
                                        Return False
                                    End If
                                End If

                                ' The summary line starts with the deposit code, the date and a
                                ' number from the "DA" counter for the current company, delegation
                                ' and year, padded to five digits. The position count is appended
                                ' after the loop.
                                Dim Cad As String = CodigoDeposito & ";" & AnoMesDia & ";" _
                                & Format(_ST.Core.Empresa.Contadores.DimeNumero("DA", "DA", _ST.Core.Sistema.Empresa.Codigo, _ST.Core.Sistema.Empresa.Delegacion, Format(Now, "yyyy"), False, False, -1), "00000") & ";"

                                Dim Sql As String
                                'no se puede hacer por depo_conc paara cada posocion valorar los puntos
                                Sql = "SELECT C.TIPO_DOC_ADUANA,C.DUA,SUM(P.BRUTO-P.TARA) AS PNETO,P.CODIGO_ADUANA,P.COD_ARTICULO,C.FECHA"
                                ' Stock at the date: entries with header date on or before it, of
                                ' this deposit type, whose elements have not left or left strictly
                                ' after it. Each group of customs document type, DUA, customs
                                ' code, article and entry date becomes one position with its net
                                ' weight summed.
                                Sql = Sql & " FROM TB_DEPO_CAB AS C,TB_DEPO_ELEM AS P "
                                Sql = Sql & " WHERE C.FECHA<=" & FechaSQL & " AND C.TIPO_DEPO='" & Replace(TipoDepo, "'", "''") & "' AND (P.FECHA_SALIDA IS NULL OR P.FECHA_SALIDA>" & FechaSQL & ") AND C.COD_DEPO=P.COD_DEPO_E "
                                Sql = Sql & " GROUP BY C.TIPO_DOC_ADUANA,C.DUA,P.CODIGO_ADUANA,P.COD_ARTICULO,C.FECHA"
                                Sql = Sql & " ORDER BY C.FECHA"

                                Dim Posicion As Integer
                                Dim Cadpos As String = ""

                                Dim V = _Sesion.Db.DataTable(Sql)
                                If V Is Nothing OrElse V.Rows.Count = 0 Then
                                Else
                                    For Each D As Data.DataRow In V.Rows
                                        Dim Codigo As String
                                        Dim CadLinea As String
                                        ' Positions are numbered from 1 and written with five
                                        ' digits.
                                        Posicion += 1
                                        CadLinea = Format(Posicion, "00000") & ";"
                                        'Aduana
                                        Codigo = D("TIPO_DOC_ADUANA").ToString & D("DUA").ToString & "001"
                                        ' The customs reference is the document type plus the DUA
                                        ' plus "001". A length other than 17 only warns, and the
                                        ' line is still written.
                                        If Not Len(Codigo) = 17 Then MsgBox("COMPRUEBE QUE EL NUMERO DE DUA ES CORRECTO: " & Codigo)
                                        CadLinea = CadLinea & Codigo & ";"
                                        'Bruto
                                        Dim Bruto As Double = _Sesion.Db.A_Double(D("PNETO"))
                                        Dim fmtBruto As String = Format(Bruto, _ST.Core.FormatoPeso)
                                        ' Normalizes the weight to a comma decimal with no group
                                        ' separator. For example, "1.234,50" and "1,234.50" both
                                        ' become "1234,50".
                                        If _ST.Core.SeparadorDecimal = "," Then
                                            fmtBruto = fmtBruto.Replace(".", "")
                                        ElseIf _ST.Core.SeparadorDecimal = "." Then
                                            fmtBruto = fmtBruto.Replace(",", "")
                                            fmtBruto = fmtBruto.Replace(".", ",")
                                        End If

                                        ' The literal "KN" precedes the weight field.
                                        CadLinea = CadLinea & "KN;" & fmtBruto & ";"

                                        CadLinea = CadLinea & D("CODIGO_ADUANA").ToString & ";"
                                        Dim CodArticulo As String = D("COD_ARTICULO").ToString
                                        Dim NomArticulo As String = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                                        ' Article names are cut to 60 characters.
                                        If Len(NomArticulo) > 60 Then NomArticulo = Left(NomArticulo, 60)
                                        CadLinea = CadLinea & NomArticulo & ";"

                                        Dim FechaNac As String
                                        Dim MiFecha As Date
                                        ' The entry date is written as yyyyMMdd, or as an empty
                                        ' field when it is not a date. Every field, including the
                                        ' last, ends with ";".
                                        If IsDate(D("FECHA")) Then
                                            MiFecha = D("FECHA")
                                            FechaNac = Format(MiFecha, "yyyy") & Format(MiFecha, "MM") & Format(MiFecha, "dd")
                                            CadLinea = CadLinea & FechaNac & ";"
                                        Else
                                            CadLinea = CadLinea & ";"
                                        End If
                                        ' Position lines are joined by CRLF with no trailing
                                        ' break.
                                        If Cadpos <> "" Then Cadpos = Cadpos & vbCrLf
                                        Cadpos = Cadpos & CadLinea
                                    Next
                                End If
                                ' Posicion now equals the number of position lines. With no stock
                                ' the file holds only the summary line, with a count of 0.
                                Cad = Cad & Posicion & ";"

                                If Cadpos <> "" Then Cadpos = Cadpos & vbCrLf
                                Cadpos = Cadpos & Cad

                                ' The file is written only after every line has been built, so an
                                ' exception in the loop leaves no file.
                                SL.Sistema.Archivo.GrabarTexto(oNombre, Cadpos, False, Nothing)

                                Return True

                            End If
                        End If
                    Else
                        MsgBox("Fecha incorrecta. Proceso cancelado.")
                    End If
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Opens a picker over the concept catalogue table with the same pricing columns as the
        ''' entry concepts, forwarding the optional text box and the multiselect flag. Returns the
        ''' picker's result, or an empty string after an error.
        ''' </summary>
        Public Shared Function SeleccionarConcepto(Optional CasillaTexto As TextBox = Nothing, Optional Multiseleccion As Boolean = False) As String
            Try
                Dim Sql As String = "SELECT CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,PRECIO_PALET,PORC_VALOR,DIVISA,OBSERVACION,CodIva FROM TB_DEPO_CONC_EVDEBEX ORDER BY CODIGO"
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, Sql, "Seleccione concepto", Multiseleccion, Nothing, "")
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function

    End Class

End Class
End Namespace
