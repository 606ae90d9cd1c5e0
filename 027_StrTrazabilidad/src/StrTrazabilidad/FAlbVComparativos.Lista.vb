' Builds a comparison list in LV from the AlbV header and line tables, in one of two modes chosen
' by the TabC tab. On the first tab, one grouped query runs over two date ranges, possibly against
' tables of two different years. Helper methods merge the two result sets, add difference and
' percentage columns, and fill the separator and TOTALES rows appended by NuevaLineaTotales. On
' the other tab, the range TDesde–THasta is cut into consecutive periods, each period adds one
' column, and its rows are merged by key into the list in sorted position. Both modes share one
' filter string built from the form's filter boxes, and both use the date column chosen by
' OFecha_0.
Imports SW.Form.Control
Imports NorsaNia

Namespace StrTrazabilidad
Partial Public Class FAlbVComparativos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the form is not yet loaded or when the build reaches its end, including
    ''' after a date warning; after a caught exception the error is shown and the default False is
    ''' returned. The Finally block runs on every path, even the early exit, so the cursor is reset
    ''' and LInfo is cleared each time.
    ''' </summary>
    Public Function RellenaLV() As Boolean

        Try

            ' Until _FormCargado is set, calls do nothing and report success, so control events
            ' fired during setup run no queries.
            If _FormCargado = False Then
                RellenaLV = True
                Exit Function
            End If

            Dim sS As String, sQ As String, sWhere As String = ""
            Dim sFrom1 As String, sPeriodo As String, sGroup1 As String
            Dim sTablaAlbV As String = "", sTablaAlbV_L As String = "", sTablaAlbV_R As String = ""
            Dim sTablaAlbV1 As String = "", sTablaAlbV1_L As String = "", sTablaAlbV1_R As String = ""
            Dim sCampoFecha As String

            ' This choice of FECHA_ENTREGA or FECHA_CIERRE applies to every date condition built
            ' below, in both tabs.
            If OFecha_0.Checked = True Then sCampoFecha = "FECHA_ENTREGA" Else sCampoFecha = "FECHA_CIERRE"

            ' The first tab compares two ranges, so it needs two sets of header, line and third
            ' table names; an empty year box falls back to the company's current tables for that
            ' set.
            If TabC.SelectedIndex = 0 Then
                If TEje_0.Text <> "" Then
                    StrT.Doc.AlbV.DimeTablas(TEje_0.Text, sTablaAlbV, sTablaAlbV_L, sTablaAlbV_R)
                Else
                    sTablaAlbV = _ST.Core.Empresa.Docs.AlbV.Tabla
                    sTablaAlbV_L = _ST.Core.Empresa.Docs.AlbV.Lineas.Tabla
                    sTablaAlbV_R = _ST.Core.Empresa.Docs.TablaAlbVRes
                End If
                If TEje_1.Text <> "" Then
                    StrT.Doc.AlbV.DimeTablas(TEje_1.Text, sTablaAlbV1, sTablaAlbV1_L, sTablaAlbV1_R)
                Else
                    sTablaAlbV1 = _ST.Core.Empresa.Docs.AlbV.Tabla
                    sTablaAlbV1_L = _ST.Core.Empresa.Docs.AlbV.Lineas.Tabla
                    sTablaAlbV1_R = _ST.Core.Empresa.Docs.TablaAlbVRes
                End If
            Else
                ' The period tab reads from a single set of tables, picked by TEjercicio in the
                ' same way.
                If TEjercicio.Text <> "" Then
                    StrT.Doc.AlbV.DimeTablas(TEjercicio.Text, sTablaAlbV, sTablaAlbV_L, sTablaAlbV_R)
                Else
                    sTablaAlbV = _ST.Core.Empresa.Docs.AlbV.Tabla
                    sTablaAlbV_L = _ST.Core.Empresa.Docs.AlbV.Lineas.Tabla
                    sTablaAlbV_R = _ST.Core.Empresa.Docs.TablaAlbVRes
                End If
            End If

            Cursor.Current = Cursors.WaitCursor
            ' Column headers are set before any rows are loaded.
            EncabezamientosLV()

            ' sW always begins with the closed-date and company conditions, so after trimming it
            ' is always longer than three characters and cases 1 and 2 always add a WHERE.
            Dim sW As String = "C.FECHA_CIERRE IS NOT NULL "
            sW += " AND C.EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
            ' Each DimeFiltroSucesivo call turns the text of one filter box into a condition on
            ' the C alias, with ';' separating several values in a box.
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TTercero.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_CENTRO", TCentro.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TTipoTercero.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "AGENTE", TAgente.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "AGENTE2", TAgente2.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "AGENTE3", TAgente3.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COMERCIAL_INT", TComercialInterno.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_CANAL", TCodCanal.Text, , , ";")
            sW += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_CADENA", TCadena.Text, , , ";")
            ' Index 1 keeps only TIPO_PEDIDO=1 rows, optionally narrowed by CoTipoMarca: the
            ' literal text NULL selects rows with no TIPO_CHECK, and any other text is quoted with
            ' apostrophes doubled. Index 0 excludes TIPO_PEDIDO=1, and any other index adds no
            ' condition.
            If CoMarcados.SelectedIndex = 1 Then
                sW += "AND C.TIPO_PEDIDO=1 "
                If CoTipoMarca.Enabled = True Then
                    Select Case CoTipoMarca.Text
                        Case "" : Exit Select
                        Case "NULL" : sW += " AND C.TIPO_CHECK IS NULL " : Exit Select
                        Case Else : sW += " AND C.TIPO_CHECK='" & Replace(CoTipoMarca.Text, "'", "''") & "'" : Exit Select
                    End Select
                End If
            ElseIf CoMarcados.SelectedIndex = 0 Then
                sW += "AND C.TIPO_PEDIDO<>1 "
            End If


            ' Index 2 keeps non-cancelled rows whose TIPO is F; index 3 adds no condition.
            Select Case CoValidos.SelectedIndex
                Case 0 'validos
                    sW += " AND C.FECHA_ANULACION IS NULL "
                    Exit Select
                Case 1 'anulados
                    sW += " AND C.FECHA_ANULACION IS NOT NULL "
                    Exit Select
                Case 2 'facturados
                    sW += " AND C.FECHA_ANULACION IS NULL " & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO", "F", , , ";")
                    Exit Select
                Case 3 'Todos
                    Exit Select
            End Select

            If TabC.SelectedIndex = 0 Then
                Select Case _TipoLista
                    Case 0
                        ' The base list of articles is loaded first, and the two period queries
                        ' are then laid onto it.
                        LCRellenaBase("ARTICULOS", "COD_ARTICULO", "NOMBRE", "")

                        ' The fourth value is amount per kilo; NULLIF turns a zero kilo sum into
                        ' NULL, so the division yields NULL instead of failing.
                        sS = "SELECT COD_ARTICULO,SUM(UD_REAL),SUM(KG_REAL),SUM(L.BASE" & _sDiv & ")/NULLIF(SUM(KG_REAL),0),SUM(L.BASE" & _sDiv & ") "
                        ' Headers and lines are joined in the WHERE clause; the same sWhere and sS
                        ' serve both periods, and only the tables and dates change.
                        sWhere = " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND " & sW
                        sGroup1 = " GROUP BY COD_ARTICULO ORDER BY COD_ARTICULO "

                        sFrom1 = " FROM " & sTablaAlbV & " AS C," & sTablaAlbV_L & " AS L "
                        sPeriodo = _Sesion.Db.SQL.CondicionFechas("C." & sCampoFecha, TFecha_0.Text, TFecha_1.Text, True)
                        sQ = sS & sFrom1 & sWhere & sPeriodo & sGroup1
                        ' The first range is passed with 3 and the second with 7, so each period
                        ' gets its own block of four value columns.
                        LCRellenaPeriodo(sQ, 3)

                        sFrom1 = " FROM " & sTablaAlbV1 & " AS C," & sTablaAlbV1_L & " AS L "
                        sPeriodo = _Sesion.Db.SQL.CondicionFechas("C." & sCampoFecha, TFecha_2.Text, TFecha_3.Text, True)
                        sQ = sS & sFrom1 & sWhere & sPeriodo & sGroup1
                        LCRellenaPeriodo(sQ, 7)

                        ' After both periods: differences go to columns 10–13 from the pairs
                        ' (2,6), (3,7), (4,8), (5,9), then percentages to 14–17 from each
                        ' difference and the matching second-period column. Counts are
                        ' unformatted, kilos use the weight format, money uses _FormatoM.
                        LCBorrarSueltos()
                        LCPonerDiferencias(2, 6, 10, "")
                        LCPonerDiferencias(3, 7, 11, _ST.Core.FormatoPeso)
                        LCPonerDiferencias(4, 8, 12, _FormatoM)
                        LCPonerDiferencias(5, 9, 13, _FormatoM)
                        LCPonerPorcentajes(10, 6, 14, "0.00")
                        LCPonerPorcentajes(11, 7, 15, "0.00")
                        LCPonerPorcentajes(12, 8, 16, "0.00")
                        LCPonerPorcentajes(13, 9, 17, "0.00")
                        ' Totals rows exist only when the list has items; columns 4, 8 and 12 hold
                        ' per-kilo averages and get no total, nor do the percentage columns.
                        If LV.Items.Count > 0 Then
                            NuevaLineaTotales()
                            LCPonerTotales(2, "") : LCPonerTotales(6, "") : LCPonerTotales(10, "")
                            LCPonerTotales(3, _ST.Core.FormatoPeso) : LCPonerTotales(7, _ST.Core.FormatoPeso) : LCPonerTotales(11, _ST.Core.FormatoPeso)
                            LCPonerTotales(5, _FormatoM) : LCPonerTotales(9, _FormatoM) : LCPonerTotales(13, _FormatoM)
                        End If
                    Case 1 'Personal
                        LCRellenaBase("PERSONAL", "COD_PERSONAL", "NOMBRE", "CH_AGENTE=1")

                        ' RaAgente2 or RaAgente3 switches grouping to AGENTE2 or AGENTE3;
                        ' otherwise AGENTE is used.
                        Dim sAgente As String = "AGENTE"
                        If RaAgente2.Checked = True Then
                            sAgente = sAgente & "2"
                        ElseIf RaAgente3.Checked = True Then
                            sAgente = sAgente & "3"
                        End If
                        ' Only the header table is read here: order count, total kilos, average
                        ' kilos per order, and amount.
                        sS = "SELECT " & sAgente & ",COUNT(COD_PEDIDO),SUM(TOTAL_KGS),SUM(TOTAL_KGS)/COUNT(COD_PEDIDO),SUM(BASE" & _sDiv & ") "
                        sW = Trim(sW)
                        If Len(sW) > 3 Then
                            sWhere = sWhere & " WHERE " & sW
                        End If

                        sGroup1 = " GROUP BY " & sAgente & " ORDER BY " & sAgente

                        sFrom1 = " FROM " & sTablaAlbV & " AS C "
                        sPeriodo = _Sesion.Db.SQL.CondicionFechas("C." & sCampoFecha, TFecha_0.Text, TFecha_1.Text, True)
                        ' When no WHERE exists yet, the date condition is trimmed, its first three
                        ' characters are dropped, and WHERE is put in front, so the condition can
                        ' open the clause.
                        If InStr(sWhere, "WHERE") = 0 And Len(sPeriodo) > 4 Then
                            sPeriodo = sPeriodo.Trim
                            sPeriodo = sPeriodo.Substring(3)
                            sPeriodo = " WHERE " & sPeriodo
                        End If

                        sQ = sS & sFrom1 & sWhere & sPeriodo & sGroup1
                        LCRellenaPeriodo(sQ, 3)

                        sFrom1 = " FROM " & sTablaAlbV1 & " AS C "
                        sPeriodo = _Sesion.Db.SQL.CondicionFechas("C." & sCampoFecha, TFecha_2.Text, TFecha_3.Text, True)
                        If InStr(sWhere, "WHERE") = 0 And Len(sPeriodo) > 4 Then
                            sPeriodo = sPeriodo.Trim
                            sPeriodo = sPeriodo.Substring(3)
                            sPeriodo = " WHERE " & sPeriodo
                        End If

                        sQ = sS & sFrom1 & sWhere & sPeriodo & sGroup1
                        LCRellenaPeriodo(sQ, 7)

                        LCBorrarSueltos()
                        LCPonerDiferencias(2, 6, 10, "")
                        LCPonerDiferencias(3, 7, 11, _ST.Core.FormatoPeso)
                        LCPonerDiferencias(4, 8, 12, _FormatoM)
                        LCPonerDiferencias(5, 9, 13, _FormatoM)
                        LCPonerPorcentajes(10, 6, 14, "0.00")
                        LCPonerPorcentajes(11, 7, 15, "0.00")
                        LCPonerPorcentajes(12, 8, 16, "0.00")
                        LCPonerPorcentajes(13, 9, 17, "0.00")
                        If LV.Items.Count > 0 Then
                            NuevaLineaTotales()
                            LCPonerTotales(2, "") : LCPonerTotales(6, "") : LCPonerTotales(10, "")
                            LCPonerTotales(3, _ST.Core.FormatoPeso) : LCPonerTotales(7, _ST.Core.FormatoPeso) : LCPonerTotales(11, _ST.Core.FormatoPeso)
                            LCPonerTotales(5, _FormatoM) : LCPonerTotales(9, _FormatoM) : LCPonerTotales(13, _FormatoM)
                        End If
                    Case 2 'Terceros
                        ' With ChCentros, the key is third code, centre and type joined by '-';
                        ' for example 100, 2 and C give 100-2-C. The base list builds the same
                        ' format from COD_TIPO, so rows from the two sources line up on equal
                        ' keys.
                        Dim sCamposTerc As String = "COD_TERCERO"
                        If ChCentros.Checked = True Then
                            sCamposTerc = "COD_TERCERO+'-'+COD_CENTRO+'-'+TIPO_TERCERO"
                            LCRellenaBase(_ST.Core.Empresa.TablaCentros, "COD_TERCERO+'-'+COD_CENTRO+'-'+COD_TIPO", "NOMBRE", "")
                        Else
                            LCRellenaBase(_ST.Core.Empresa.TablaTerceros, "COD_TERCERO", "NOMBRE", "")
                        End If
                        sS = "SELECT " & sCamposTerc & ",COUNT(COD_PEDIDO),SUM(TOTAL_KGS),SUM(TOTAL_KGS)/COUNT(COD_PEDIDO),SUM(BASE" & _sDiv & ") "
                        sW = sW.Trim
                        If Len(sW) > 3 Then
                            sWhere = " WHERE " & sW
                        End If

                        If ChCentros.Checked = True Then
                            ' Grouping and ordering use the same three columns that form the
                            ' composite key, so each key appears once.
                            sGroup1 = " GROUP BY COD_TERCERO,COD_CENTRO,TIPO_TERCERO"
                            sGroup1 = sGroup1 & " ORDER BY COD_TERCERO,COD_CENTRO,TIPO_TERCERO"
                        Else
                            sGroup1 = " GROUP BY COD_TERCERO"
                            sGroup1 = sGroup1 & " ORDER BY COD_TERCERO "
                        End If

                        sFrom1 = " FROM " & sTablaAlbV & " AS C "
                        sPeriodo = _Sesion.Db.SQL.CondicionFechas("C." & sCampoFecha, TFecha_0.Text, TFecha_1.Text, True)
                        If InStr(sWhere, "WHERE") = 0 And Len(sPeriodo) > 4 Then
                            sPeriodo = LTrim(sPeriodo)
                            sPeriodo = sPeriodo.Substring(3)
                            sPeriodo = " WHERE " & sPeriodo
                        End If

                        sQ = sS & sFrom1 & sWhere & sPeriodo & sGroup1

                        LCRellenaPeriodo(sQ, 3)

                        sFrom1 = " FROM " & sTablaAlbV1 & " AS C "

                        sPeriodo = _Sesion.Db.SQL.CondicionFechas("C." & sCampoFecha, TFecha_2.Text, TFecha_3.Text, True)
                        If InStr(sWhere, "WHERE") = 0 And Len(sPeriodo) > 4 Then
                            sPeriodo = sPeriodo.Trim
                            sPeriodo = sPeriodo.Substring(3)
                            sPeriodo = " WHERE " & sPeriodo
                        End If

                        sQ = sS & sFrom1 & sWhere & sPeriodo & sGroup1
                        LCRellenaPeriodo(sQ, 7)
                        LCBorrarSueltos()
                        LCPonerDiferencias(2, 6, 10, "")
                        LCPonerDiferencias(3, 7, 11, _ST.Core.FormatoPeso)
                        LCPonerDiferencias(4, 8, 12, _FormatoM)
                        LCPonerDiferencias(5, 9, 13, _FormatoM)
                        LCPonerPorcentajes(10, 6, 14, "0.00")
                        LCPonerPorcentajes(11, 7, 15, "0.00")
                        LCPonerPorcentajes(12, 8, 16, "0.00")
                        LCPonerPorcentajes(13, 9, 17, "0.00")
                        If LV.Items.Count > 0 Then
                            NuevaLineaTotales()
                            LCPonerTotales(2, "") : LCPonerTotales(6, "") : LCPonerTotales(10, "")
                            LCPonerTotales(3, _ST.Core.FormatoPeso) : LCPonerTotales(7, _ST.Core.FormatoPeso) : LCPonerTotales(11, _ST.Core.FormatoPeso)
                            LCPonerTotales(5, _FormatoM) : LCPonerTotales(9, _FormatoM) : LCPonerTotales(13, _FormatoM)
                        End If
                End Select
            Else
                ' The period tab selects key and name, and groups by sQCampos1 while ordering by
                ' sQGroup alone.
                Dim sQCampos1 As String = "", sQGroup As String = ""
                Select Case _TipoLista
                    Case 0 ' Articulos
                        sQCampos1 = "A.COD_ARTICULO,A.NOMBRE"
                        sQGroup = "A.COD_ARTICULO"
                    Case 1 ' Personal
                        sQCampos1 = "C.AGENTE,P.NOMBRE"
                        sQGroup = "C.AGENTE"
                    Case 2 ' Terceros
                        sQCampos1 = "T.COD_TERCERO,T.NOMBRE"
                        sQGroup = "T.COD_TERCERO"
                End Select
                sQ = "SELECT " & sQCampos1

                ' The summed column is also used as its own alias. Kilos come from the line column
                ' KG_REAL for articles and from the header column TOTAL_KGS otherwise.
                Dim sCampoTotal As String = ""
                If RaCampoImporte.Checked = True Then
                    sCampoTotal = "BASE" & _sDiv
                ElseIf RaCampoKg.Checked = True Then
                    Select Case _TipoLista
                        Case 0 ' Articulos
                            sCampoTotal = "KG_REAL"
                        Case Else ' Personal
                            sCampoTotal = "TOTAL_KGS"
                    End Select
                End If

                ' Articles and third parties use inner joins, so rows with no master record are
                ' dropped; personal uses a LEFT JOIN, so agents missing from PERSONAL still
                ' appear, with an empty name.
                Select Case _TipoLista
                    Case 0 ' Articulos
                        sQ = sQ & ",SUM(L." & sCampoTotal & ") " & sCampoTotal
                        sQ = sQ & " FROM " & sTablaAlbV & " C JOIN " & sTablaAlbV_L & " L"
                        sQ = sQ & " ON C.COD_PEDIDO=L.COD_PEDIDO"
                        sQ = sQ & " JOIN ARTICULOS A"
                        sQ = sQ & " ON A.COD_ARTICULO=L.COD_ARTICULO"
                    Case 1 ' Personal
                        sQ = sQ & ",SUM(C." & sCampoTotal & ") " & sCampoTotal
                        sQ = sQ & " FROM " & sTablaAlbV & " C LEFT JOIN PERSONAL P "
                        sQ = sQ & " ON P.COD_PERSONAL=C.AGENTE"
                    Case 2 ' Terceros
                        sQ = sQ & ",SUM(C." & sCampoTotal & ") " & sCampoTotal
                        sQ = sQ & " FROM " & _ST.Core.Empresa.TablaTerceros & " T JOIN " & sTablaAlbV & " C"
                        sQ = sQ & " ON T.COD_TERCERO=C.COD_TERCERO"
                End Select
                ' Both boxes must parse as dates, and the start must not be later than the end;
                ' otherwise only a message is shown.
                If IsDate(TDesde.Text) And IsDate(THasta.Text) Then
                    Dim dDesde As Date = CType(TDesde.Text, Date), dHasta As Date = CType(THasta.Text, Date)
                    If dDesde > dHasta Then
                        MsgBox("La fecha 'desde' debe ser inferior a la fecha 'hasta'", MsgBoxStyle.OkOnly)
                    Else
                        Dim dFLimite As Date = dDesde
                        Dim z As Integer = 0 ' acumula el numero de periodos
                        Do
                            z = z + 1
                            ' Each period runs from dDesde to one unit later; semestral is two
                            ' quarters.
                            Select Case CoPeriodo.SelectedIndex
                                Case 0 ' Dias
                                    dFLimite = DateAdd(DateInterval.Day, 1, dDesde)
                                Case 1 ' Semanal
                                    dFLimite = DateAdd(DateInterval.Day, 7, dDesde)
                                Case 2 ' Quincenal
                                    dFLimite = DateAdd(DateInterval.Day, 15, dDesde)
                                Case 3 ' Mensual
                                    dFLimite = DateAdd(DateInterval.Month, 1, dDesde)
                                Case 4 ' Trimestral
                                    dFLimite = DateAdd(DateInterval.Quarter, 1, dDesde)
                                Case 5 ' Semestral
                                    dFLimite = DateAdd(DateInterval.Quarter, 2, dDesde)
                                Case 6 ' Anual
                                    dFLimite = DateAdd(DateInterval.Year, 1, dDesde)
                            End Select
                            ' Subtracting a day makes the end inclusive, so periods do not share a
                            ' day. For example, monthly from 15/03 gives 15/04 minus one day,
                            ' 14/04, and the next period starts on 15/04.
                            dFLimite = DateAdd(DateInterval.Day, -1, dFLimite)
                            Dim sQW As String = sQ
                            sQW = sQW & " WHERE " & sW
                            ' Both bounds are passed as short-date strings, and the period
                            ' condition follows the shared filter.
                            sQW = sQW & " " & _Sesion.Db.SQL.CondicionFechas("C." & sCampoFecha, Format(dDesde, "d"), Format(dFLimite, "d"), True)
                            sQW = sQW & " GROUP BY " & sQCampos1
                            sQW = sQW & " ORDER BY " & sQGroup

                            ' The column title shows the period bounds as dd/MM/yy-dd/MM/yy.
                            Dim sTituloCampo As String = Format(dDesde, "dd/MM/yy") & "-" & Format(dFLimite, "dd/MM/yy")
                            ' The first period fills the list directly, with column 2 in the
                            ' currency format and summed; its header is then renamed. Later
                            ' periods treat the last two items as the separator and totals rows.
                            If z = 1 Then
                                _Sesion.Db.LV_Rellenar(Me.LV, sQW, Nothing,
                                                   {New SW.Form.Control.LV.PropiedadesColumnas With {.Columna = 2, .Formato = Gl_FormatoEur, .Sumar = True}},
                                                   False, 0, False, False)

                                Me.LV.Columns(2).Text = sTituloCampo
                            Else
                                ' The new period column is always the last one, at index
                                ' nColsLV-1. Every existing item is padded up to that count so the
                                ' index exists on each row.
                                Me.LV.Columns.Add(sTituloCampo, 100, HorizontalAlignment.Right)
                                Dim nColsLV As Integer = LV.Columns.Count
                                For Each o As ListViewItem In LV.Items
                                    Do While o.SubItems.Count < nColsLV
                                        o.SubItems.Add("")
                                    Loop
                                Next
                                Dim nLin As Integer = 0, nTotalLista As Double = 0
                                Dim dTable As DataTable = _Sesion.Db.DataTable(sQW, Nothing, "Table", False)
                                For Each dRow As DataRow In dTable.Rows
                                    Dim sItemLV As String = dRow.Item(0).ToString
                                    Dim bEncontrado As Boolean = False, nInsertarAntes As Integer = -1
                                    ' The search skips the last two items. It stops at an equal
                                    ' key, or at the first greater key by string comparison, which
                                    ' becomes the insert point and keeps rows in key order. For
                                    ' example, with A01 and A03 listed, A02 stops at index 1 and
                                    ' is inserted there.
                                    For iLin As Integer = 0 To LV.Items.Count - 3
                                        If LV.Items.Item(iLin).Text = sItemLV Then
                                            nLin = iLin
                                            bEncontrado = True
                                            Exit For
                                        ElseIf LV.Items.Item(iLin).Text > sItemLV Then
                                            nInsertarAntes = iLin
                                            bEncontrado = False
                                            Exit For
                                        End If
                                    Next
                                    If bEncontrado = False Then
                                        ' When no greater key is found, the new row goes just
                                        ' before the separator, at Count-2.
                                        If nInsertarAntes = -1 Then nInsertarAntes = LV.Items.Count - 2
                                        Dim oNewItem As New ListViewItem
                                        oNewItem.Text = sItemLV
                                        oNewItem.SubItems.Add(dRow.Item(1).ToString)
                                        For i As Integer = 2 To nColsLV
                                            oNewItem.SubItems.Add("")
                                        Next
                                        LV.Items.Insert(nInsertarAntes, oNewItem)
                                        nLin = nInsertarAntes
                                    End If
                                    ' A zero amount is shown blank but still adds zero to the
                                    ' column total.
                                    Dim sImporte As String = ""
                                    Dim nImporte As Double = _Sesion.Db.A_Double(dRow.Item(2))
                                    If nImporte <> 0 Then sImporte = Format(nImporte, Gl_FormatoEur)
                                    nTotalLista = nTotalLista + nImporte
                                    With LV.Items.Item(nLin)
                                        ' The row is padded before writing to the new column, so a
                                        ' short row cannot cause an index error.
                                        For k As Integer = .SubItems.Count To z
                                            .SubItems.Add("")
                                        Next
                                        Me.LV.Items.Item(nLin).SubItems.Item(nColsLV - 1).Text = sImporte
                                    End With
                                Next

                                ' The separator row, at Count-2, is padded. The totals row usually
                                ' already has the new column from the padding above, so the Else
                                ' branch overwrites it; a shorter row gets the total appended
                                ' instead.
                                With LV
                                    Dim nIniTot As Integer = .Items.Count
                                    For i As Integer = .Items.Item(nIniTot - 2).SubItems.Count To z
                                        .Items.Item(nIniTot - 2).SubItems.Add("")
                                    Next
                                    .Items.Item(nIniTot - 2).SubItems.Add("")
                                    If .Items.Item(nIniTot - 1).SubItems.Count < .Columns.Count Then
                                        .Items.Item(nIniTot - 1).SubItems.Add(Format(nTotalLista, Gl_FormatoEur))
                                    Else
                                        .Items.Item(nIniTot - 1).SubItems.Item(nColsLV - 1).Text = Format(nTotalLista, Gl_FormatoEur)
                                    End If
                                End With
                            End If
                            ' The loop stops only after a period whose end reaches or passes
                            ' dHasta. That last period is queried in full, not cut at dHasta.
                            If dFLimite >= dHasta Then
                                Exit Do
                            Else
                                ' The next period starts on the day after the previous end, so
                                ' periods are contiguous.
                                dDesde = DateAdd(DateInterval.Day, 1, dFLimite)
                            End If
                        Loop
                    End If
                Else
                    MsgBox("Fechas incorrectas", MsgBoxStyle.OkOnly)
                End If
            End If
            RellenaLV = True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
            LInfo.Text = ""
        End Try

    End Function

    ''' <summary>
    ''' Appends a separator row and a TOTALES row, each with Columns.Count-1 empty subitems so that,
    ''' with the item text, they cover every column. As they are added after the data, they are the
    ''' last two items when the LCPonerTotales calls run.
    ''' </summary>
    Private Function NuevaLineaTotales() As Boolean

        Try
            Dim oLi As ListViewItem = LV.Items.Add("-------")
            For i As Integer = 2 To LV.Columns.Count
                oLi.SubItems.Add("")
            Next
            oLi = LV.Items.Add("TOTALES")
            For i As Integer = 2 To LV.Columns.Count
                oLi.SubItems.Add("")
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

End Class
End Namespace
