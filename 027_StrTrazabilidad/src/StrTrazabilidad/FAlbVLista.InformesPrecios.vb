' Builds the reports and the text export offered by this delivery-note list form's menus. Each
' report composes SQL over the header table (alias C) and the line table (alias L), appends the
' list's current filter from DimeFiltro("C", "L") after an AND or a WHERE, and passes the text to
' XtraGridManager.MostrarGrid_Listado with a layout key. The third-party table is joined as T only
' when CoFiltroTerceros has text. Money columns are read as BASE or Precio followed by the sDiv
' suffix. Report bodies catch exceptions and show them through SW.Util.MostrarError.
Imports StrTrazabilidad.StrT.VCampos
Imports StrTrazabilidad.VLista
Imports SW
Imports DorraLor
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FAlbVLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the returnable containers on the filtered notes, either summed per customer, centre
    ''' and container or as one row per note and container; it returns what MostrarGrid_Listado
    ''' returns, or Boolean's default False after an exception.
    ''' </summary>
    Private Function InformeEnvases(AgruparPorCliente As Boolean) As Boolean
        Try
            Dim s As String
            Dim SinDesechables As Boolean
            Dim Filtro As String
            ' Answering Yes adds ENV.CH_DESECHABLE=0 to either query; any other answer keeps
            ' disposable containers in the list.
            If MsgBox("¿Excluyo desechables?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then SinDesechables = True
            Filtro = DimeFiltro("C", "L")

            If AgruparPorCliente Then
                s = "SELECT C.COD_TERCERO Cliente,T.NOMBRE Nombre,C.COD_CENTRO Centro"
                s &= ",TB_PED_ENVASES.COD_ENVASE Envase,TB_PED_ENVASES.DESCRIPCION Descripción,SUM(TB_PED_ENVASES.UDS_ENTREGADAS) Ud_entregadas,SUM(TB_PED_ENVASES.UDS_DEVUELTAS) Ud_devueltas,SUM(TB_PED_ENVASES.SALDO) Saldo,SUM(TB_PED_ENVASES.IMP_P_VERDE) ImpPtoVerde "
                s &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " C," & ModGlobal._ST.Core.Empresa.TablaTerceros & " T,TB_PED_ENVASES,TB_ENVASES AS ENV "
                ' The tables are joined by conditions in the WHERE clause, so the filter is
                ' appended with AND and must be a bare condition.
                s &= " WHERE C.COD_TERCERO=T.COD_TERCERO AND C.COD_PEDIDO=TB_PED_ENVASES.COD_PEDIDO "
                s &= " AND ENV.COD_ENVASE=TB_PED_ENVASES.COD_ENVASE "
                If SinDesechables Then s &= " AND ENV.CH_DESECHABLE=0 "
                If Filtro <> "" Then s &= " AND " & Filtro
                ' Each grouped row sums delivered, returned, balance and green-dot amounts for one
                ' customer, centre and container, e.g. two notes delivering 10 and 5 units give
                ' Ud_entregadas 15.
                s &= " GROUP BY C.COD_TERCERO,T.NOMBRE,C.COD_CENTRO,TB_PED_ENVASES.COD_ENVASE,TB_PED_ENVASES.DESCRIPCION "
                s &= " ORDER BY C.COD_TERCERO,C.COD_CENTRO,TB_PED_ENVASES.COD_ENVASE"
            Else
                s = "SELECT C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Número,C.FECHA_ENTREGA FechaEntrega,C.COD_TERCERO Cliente,T.NOMBRE Nombre"
                s &= ",TB_PED_ENVASES.COD_ENVASE Envase,TB_PED_ENVASES.DESCRIPCION Descripción,TB_PED_ENVASES.UDS_ENTREGADAS Ud_entregadas,TB_PED_ENVASES.UDS_DEVUELTAS Ud_devueltas,TB_PED_ENVASES.SALDO Saldo,TB_PED_ENVASES.IMP_P_VERDE ImpPtoVerde,TB_PED_ENVASES.FECHA_DEV FechaDev"
                s &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " C," & ModGlobal._ST.Core.Empresa.TablaTerceros & " T,TB_PED_ENVASES,TB_ENVASES AS ENV "
                s &= " WHERE C.COD_TERCERO=T.COD_TERCERO AND C.COD_PEDIDO=TB_PED_ENVASES.COD_PEDIDO "
                s &= " AND ENV.COD_ENVASE=TB_PED_ENVASES.COD_ENVASE "
                If SinDesechables Then s &= " AND ENV.CH_DESECHABLE=0 "
                If Filtro <> "" Then s &= " AND " & Filtro
                s &= " ORDER BY C.COD_TERCERO,TB_PED_ENVASES.COD_ENVASE,C.SIGES_CDSERIE,C.SIGES_CDNUMERO "
            End If
            ' CInt(True) is -1 in VB, so the grouped report passes "-1" and the detailed one
            ' passes "0" as this argument.
            Return XtraGridManager.MostrarGrid_Listado("Envases", s, "", _Sesion.Db, "", "StrT_AlbV_InformeEnvases", CInt(AgruparPorCliente).ToString, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub FicheroExportacionDIAMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FicheroExportacionDIAMenuItem.Click
        Try
            ' Only warns when the customer box is empty or holds several codes joined by ";"; the
            ' export then goes on regardless.
            If TCliente.Text = "" Or InStr(TCliente.Text, ";") > 0 Then MsgBox("RECUERDE QUE DEBE SELECCIONAR EL CODIGO DEL CLIENTE D-I-A EN LA CASILLA CORRESPONDIENTE")
            Dim sCod As String = TCliente.Text
            sCod = SL.Datos.VCad(sCod, ";")
            Dim s As String
            s = Util.FormGuardarArchivo("Archivo destino", "", "*.txt|*.txt|")
            ' An empty path from the save dialog counts as a cancel.
            If s = "" Then
                Util.DarMensaje("Cancelado")
                Exit Sub
            End If
            ' An existing file is never overwritten; the user has to choose a new name.
            If IO.File.Exists(s) Then
                MsgBox("El archivo ya existe" & vbCrLf & s)
                Exit Sub
            End If
            ' The default offered is the NUESTRO_CODIGO field of the selected customer, and the
            ' user can edit it.
            Dim Cod As String = InputBox("Nuestro código de proveedor:", "", StrTrazabilidad.StrT.Datos.Terceros.DimeDato(sCod, "NUESTRO_CODIGO"))
            Dim sSql As String
            sSql = "SELECT C.COD_CENTRO,C.SIGES_CDNUMERO,C.FECHA_ENTREGA,C.TIPO,L.COD_ARTICULO,L.UD_REAL,L.KG_REAL,L.PRECIO,L.IMPORTE "
            sSql &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " AS L "
            Dim Filtro As String = DimeFiltro("C", "L")
            sSql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO "
            If Filtro <> "" Then sSql &= " AND " & Filtro
            sSql &= " ORDER BY C.SIGES_CDNUMERO"
            Dim t As DataTable = _Sesion.Db.DataTable(sSql, Nothing, "Table", False)
            ' No rows, or no table, ends the export without a file or a message.
            If t Is Nothing OrElse t.Rows.Count = 0 Then Exit Sub
            Dim Linea As String
            Dim Todo As String = ""
            Dim nLin As Integer = 0
            Dim oRow As DataRow
            ' Each row becomes one fixed-width record whose fields are the provider code, centre,
            ' note number, date, type and EAN, padded by STR_PonEspacios to 5, 13, 7, 8, 1 and 13
            ' characters, followed by units, kilos, price and amount.
            For Each oRow In t.Rows
                Linea = Cod.STR_PonEspacios(5, False, False)
                Dim Alb As String = oRow(0).ToString
                ' Every "T" in the centre code is removed and a space is appended before padding,
                ' and the same altered value is also passed to the article lookup below.
                Alb = Alb.Replace("T", "")
                Alb &= " "
                Linea &= Alb.STR_PonEspacios(13, True, False)
                Linea &= oRow(1).ToString.STR_PonEspacios(7, True, False)
                Linea &= Format(oRow(2), "ddMMyyyy").STR_PonEspacios(8, False, False)
                Dim Tipo As String = ""
                ' Only type "D" is kept as it is; every other type, empty included, is written as
                ' "E".
                Select Case oRow(3).ToString
                    Case "D" : Tipo = "D"
                    Case Else : Tipo = "E"
                End Select
                Linea &= Tipo.STR_PonEspacios(1, False, False)

                Dim Ean As String = ""
                Dim Art As String = oRow(4).ToString
                Dim Nombre As String = ModGlobal._ST.Core.Empresa.Articulos.DimeNombreArticuloCliente(Art, sCod, Alb, "", Ean, "", 0)
                ' When the lookup leaves Ean empty the user is asked for it, once per line, so an
                ' article without an EAN on five lines is asked five times.
                If Ean = "" Then Ean = InputBox("EAN DEL ARTICULO " & Art & " - " & Nombre)
                Linea &= Ean.STR_PonEspacios(13, False, False)
                Dim Ud As Integer = _Sesion.Db.A_Integer(oRow(5))
                ' Zero units are written as nine spaces rather than zeros; 12 units become
                ' "000000012".
                If Ud = 0 Then
                    Linea &= Space(9)
                Else
                    Linea &= Format(Ud, "000000000")
                End If

                ' Kilos take three decimals with the separator removed and then "0" plus two
                ' spaces are added, e.g. 12.5 becomes "00000012.500", then "00000012500", giving a
                ' 14-character field.
                Dim Kg As String = Format(_Sesion.Db.A_Double(oRow(6)), "00000000.000")
                Kg = Kg.Replace(ModGlobal._ST.Core.SeparadorDecimal, "")
                Linea &= Kg & "0  "

                ' The price keeps four implied decimals, e.g. 2.35 becomes "0000002.3500" and then
                ' the eleven digits "00000023500".
                Dim Precio As String = Format(_Sesion.Db.A_Double(oRow(7)), "0000000.0000")
                Precio = Precio.Replace(ModGlobal._ST.Core.SeparadorDecimal, "")
                Linea &= Precio

                ' The amount keeps two implied decimals, e.g. 29.38 becomes "00000000029.38" and
                ' then "0000000002938".
                Dim Imp As String = Format(_Sesion.Db.A_Double(oRow(8)), "00000000000.00")
                Imp = Imp.Replace(ModGlobal._ST.Core.SeparadorDecimal, "")
                Linea &= Imp
                ' Records are joined by CRLF, with no line break after the last one.
                If Todo <> "" Then Todo &= vbCrLf
                Todo &= Linea

                nLin += 1
            Next

            ' File.WriteAllText without an encoding argument writes UTF-8 with no byte-order mark.
            System.IO.File.WriteAllText(s, Todo)
            MsgBox(s & " GENERADO" & vbCrLf & nLin & " LINEAS")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DifPreciosRefMenuItem_Click(sender As Object, e As EventArgs) Handles DifPreciosRefMenuItem.Click
        ListaDifPreciosRef()
    End Sub

    ' Actual › Mostrar precios de referencia: the same list, of the note in focus only.
    Private Sub ActualMostrarPreciosRefMenuItem_Click(sender As Object, e As EventArgs) Handles ActualMostrarPreciosRefMenuItem.Click
        ' When no current note code comes back, nothing is listed.
        Dim cod As String = DimeCodPedidoActual(True)
        If cod <> "" Then ListaDifPreciosRef(cod)
    End Sub

    ' The lines' prices against Precio_ref for the list's filter; with CodPedido, only that note's rows.
    Private Sub ListaDifPreciosRef(Optional CodPedido As String = "")
        Try
            Dim Filtro As String = DimeFiltro("C", "L")
            ' Diferencia is the line base minus Precio_ref times real kilos, e.g. base 30,
            ' reference 2.5 and 10 kg give 5.
            Dim sSql As String = "SELECT C.Cod_pedido,C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Número,L.SIGES_NMLINEA AS Línea,C.COD_TERCERO Cliente,C.Nombre_tercero Nombre,L.COD_ARTICULO AS Código,L.Concepto,L.UD_REAL AS UD,L.KG_REAL AS KG,L.Precio" & sDiv & ",L.BASE" & sDiv & ",L.Precio_ref,L.Precio_REF*L.KG_REAL AS Importe_ref,L.Base" & sDiv & "-L.Precio_REF*L.KG_REAL AS Diferencia "
            sSql &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " C JOIN " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO"
            If CoFiltroTerceros.Text <> "" Then sSql &= " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            ' Unlike the other reports, the filter opens the WHERE clause itself, because the join
            ' conditions sit in ON clauses.
            If Filtro <> "" Then
                sSql &= " WHERE " & Filtro
            End If
            sSql &= " ORDER BY SIGES_CDEJERCI,SIGES_CDSERIE,SIGES_CDNUMERO,L.COD_PEDIDO,L.SIGES_NMLINEA"
            ' For a single note, the full filtered query runs and that note's rows are picked in
            ' memory, so a note outside the current filter shows an empty grid.
            If CodPedido <> "" Then
                Dim dt As DataTable = _Sesion.Db.DataTable(sSql)
                Dim filas = dt.AsEnumerable.Where(Function(r) r("Cod_pedido").ToString = CodPedido)
                ' CopyToDataTable throws on an empty sequence, so Clone supplies an empty table
                ' that has the same columns.
                Dim dtNota As DataTable = If(filas.Any, filas.CopyToDataTable, dt.Clone)
                ' This overload takes the already-filled table and no database, which is why no
                ' SQL text is passed.
                XtraGridManager.MostrarGrid_Listado("Diferencias con precios de referencia", dtNota, "", "", "StrT_AlbV_InformeListaLin", "ListaAlbV")
                Exit Sub
            End If
            XtraGridManager.MostrarGrid_Listado("Diferencias con precios de referencia", sSql, "",
                                     _Sesion.Db, "",
                                    "StrT_AlbV_InformeListaLin", "ListaAlbV", False, Nothing)


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LineasSinPrecioMenuItem_Click(sender As Object, e As EventArgs) Handles LineasSinPrecioMenuItem.Click
        Try
            Dim sSql As String = "SELECT C.Cod_pedido,C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Número,L.SIGES_NMLINEA AS Línea,C.COD_TERCERO Cliente,C.Nombre_tercero Nombre,L.COD_ARTICULO AS Código,L.Concepto,L.UD_REAL AS UD,L.KG_REAL AS KG"
            sSql &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " C JOIN " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO"
            If CoFiltroTerceros.Text <> "" Then sSql &= " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            ' COALESCE counts a NULL price as zero, so lines with no price and lines priced 0 are
            ' both listed.
            sSql &= " WHERE COALESCE(L.Precio,0)=0"
            Dim Filtro As String = DimeFiltro("C", "L")
            If Filtro <> "" Then
                sSql &= " AND " & Filtro
            End If
            sSql &= " ORDER BY SIGES_CDEJERCI,SIGES_CDSERIE,SIGES_CDNUMERO,L.COD_PEDIDO,SIGES_NMLINEA"
            XtraGridManager.MostrarGrid_Listado("Líneas de albarán sin precio", sSql, "",
                                     _Sesion.Db, "",
                                    "StrT_AlbV_LineasSinPrecio", "", False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' The lines of closed notes whose goods served (UD_SERV, KG_SERV, copied from the note at its first close) differ
    ' from those on the note now, as Líneas sin precio lists its lines.
    Private Sub DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem.Click
        Try
            ' Missing values count as zero on both sides, e.g. 10 kg served against 9.5 kg on the
            ' note gives 0.5, and a NULL served weight against 4 kg gives -4.
            Dim sSql As String = "SELECT C.Cod_pedido,C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Número,L.SIGES_NMLINEA AS Línea,C.COD_TERCERO Cliente,C.Nombre_tercero Nombre,L.COD_ARTICULO AS Código,L.Concepto,L.UD_SERV AS [UD servidas],L.UD_REAL AS UD,L.KG_SERV AS [KG servidos],L.KG_REAL AS KG,COALESCE(L.KG_SERV,0)-COALESCE(L.KG_REAL,0) AS [Diferencia KG]"
            sSql &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " C JOIN " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO"
            If CoFiltroTerceros.Text <> "" Then sSql &= " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            ' Only notes with a closing date take part, and a line is listed when either the units
            ' or the kilos differ.
            sSql &= " WHERE C.FECHA_CIERRE IS NOT NULL AND (COALESCE(L.UD_SERV,0)<>COALESCE(L.UD_REAL,0) OR COALESCE(L.KG_SERV,0)<>COALESCE(L.KG_REAL,0))"
            Dim Filtro As String = DimeFiltro("C", "L")
            If Filtro <> "" Then sSql &= " AND " & Filtro
            sSql &= " ORDER BY SIGES_CDEJERCI,SIGES_CDSERIE,SIGES_CDNUMERO,L.COD_PEDIDO,SIGES_NMLINEA"
            XtraGridManager.MostrarGrid_Listado("Diferencias entre mercancía servida y albaraneada", sSql, "", _Sesion.Db, "", "StrT_AlbV_DifServida", "", False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LineasPrecioMayorValorMenuItem_Click(sender As Object, e As EventArgs) Handles LineasPrecioMayorValorMenuItem.Click
        Try
            Dim tx As String = ""
            ' The query is built only when StrInputBox returns True; otherwise nothing is shown.
            If Util.StrInputBox("Precio mínimo:", tx, True, False, "", False, False, False, False) Then
                ' CDbl uses the current culture and throws on text that is not a number, which the
                ' Catch below reports.
                Dim fPrecio As Double = CDbl(tx)
                Dim sFiltro As String = DimeFiltro("C", "L")
                Dim sSql As String
                sSql = "SELECT C.Cod_Pedido,C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Número"
                sSql &= ",C.COD_TERCERO Cliente,C.NOMBRE_TERCERO Nombre"
                sSql &= ",C.COD_CENTRO Centro,C.TIPO_TERCERO Tipo,C.FECHA_ENTREGA Fecha_entrega"
                sSql &= ",L.COD_ARTICULO Artículo,L.CONCEPTO Concepto,L.Precio,C.DIVISA Moneda"
                sSql &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " C JOIN " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " L ON C.Cod_pedido=L.Cod_Pedido"
                If CoFiltroTerceros.Text <> "" Then sSql &= " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
                ' The bound is inclusive, and A_Numero writes the number as SQL text instead of
                ' using a parameter.
                sSql &= " WHERE L.Precio>=" & _Sesion.Db.SQL.A_Numero(fPrecio)
                If sFiltro <> "" Then sSql &= " AND " & sFiltro

                sSql &= " ORDER BY C.SIGES_CDSERIE,C.SIGES_CDNUMERO"
                XtraGridManager.MostrarGrid_Listado("Líneas con precio >= " & tx, sSql, "",
                                        _Sesion.Db, "",
                                        "StrT_AlbV_LineasPrecioMayor", "", False, Nothing)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Summarises the filtered notes per delivery person from PERSONAL, counting either lines or
    ''' notes.
    ''' </summary>
    Private Function ListadoPorRepartidor(PorLineas As Boolean) As Boolean
        Try
            Dim s As String
            Dim Filtro As String = DimeFiltro("C", "L")

            ' The per-line version counts and sums line values (L.BASE, KG_REAL, KG_SERV); the
            ' per-note version uses the header totals (C.BASE, TOTAL_KGS, TOTAL_KG_SERV).
            If PorLineas Then
                ' Averages divide a sum by the row count, e.g. three lines totalling 90 give a
                ' Línea media of 30.
                s = "SELECT DISTINCT C.Repartidor,P.Nombre,COUNT(L.COD_PEDIDO) AS [Nºlíneas],SUM(L.BASE" & sDiv & ") AS [Importe],SUM(L.BASE" & sDiv & ")/COUNT(L.COD_PEDIDO) AS [Línea media] "
                s &= ",SUM(L.KG_REAL) AS KG,SUM(L.KG_REAL)/COUNT(L.COD_PEDIDO) AS [KG/línea],SUM(L.KG_SERV) AS [kg servidos],SUM(L.KG_SERV)/COUNT(L.COD_PEDIDO) AS [KgServidos/línea] "
                s &= "FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " AS L,PERSONAL AS P "
                If CoFiltroTerceros.Text <> "" Then s &= "," & ModGlobal._ST.Core.Empresa.TablaTerceros & " T"
                s &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO "
            Else
                s = "SELECT DISTINCT C.Repartidor,P.Nombre,COUNT(C.COD_PEDIDO) AS [Nºpedidos],SUM(C.BASE" & sDiv & ") AS [Importe],SUM(C.BASE" & sDiv & ")/COUNT(C.COD_PEDIDO) AS [Pedido medio] "
                s &= ",SUM(C.TOTAL_KGS) AS KG,SUM(C.TOTAL_KGS)/COUNT(C.COD_PEDIDO) AS [kg/pedido],SUM(C.TOTAL_KG_SERV) AS [kg servidos],SUM(C.TOTAL_KG_SERV)/COUNT(C.COD_PEDIDO) AS [KgSer/pedido] "
                s &= "FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " AS C,PERSONAL AS P "
                If CoFiltroTerceros.Text <> "" Then s &= "," & ModGlobal._ST.Core.Empresa.TablaTerceros & " T"
                ' This always-true condition gives the per-note query a WHERE clause for the AND
                ' conditions below to attach to.
                s &= " WHERE C.COD_PEDIDO IS NOT NULL "
            End If
            If CoFiltroTerceros.Text <> "" Then s &= " AND T.COD_TERCERO=C.COD_TERCERO"
            ' This is an inner join, so notes without a delivery person, or with a code not found
            ' in PERSONAL, are left out of both versions.
            s &= " AND P.COD_PERSONAL=C.REPARTIDOR "
            If Filtro <> "" Then s &= " AND " & Filtro
            s &= " GROUP BY C.REPARTIDOR,P.NOMBRE "
            s &= " ORDER BY C.REPARTIDOR"

            ' PorLineas.ToString passes "True" or "False", and that is the only difference between
            ' the two versions in this argument.
            XtraGridManager.MostrarGrid_Listado("Informe por repartidores", s, "",
                _Sesion.Db, "", "StrT_AlbV_InformePorRepartidor", PorLineas.ToString, False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub ListadoRepartidorPorAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoRepartidorPorAlbaranesMenuItem.Click
        ListadoPorRepartidor(False)
    End Sub

    Private Sub ListadoRepartidorPorLineasMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoRepartidorPorLineasToolStripMenuItem.Click
        ListadoPorRepartidor(True)
    End Sub

    Private Sub InformeAgenteResumenPorCLIENTESDeMenuItem_Click(sender As Object, e As EventArgs) Handles InformeAgenteResumenPorCLIENTESDeMenuItem.Click
        Try
            Dim s As String
            ' Collects the distinct agents among the filtered notes and then runs one customer
            ' report per agent.
            s = "SELECT DISTINCT C.AGENTE FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " C"
            If CoFiltroTerceros.Text <> "" Then s &= " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            Dim Filtro As String = DimeFiltro("C", "L")
            If Filtro <> "" Then s &= " WHERE " & Filtro
            s &= " ORDER BY C.Agente"
            Dim oT As DataTable = _Sesion.Db.DataTable(s, Nothing, "Table", False)
            If oT Is Nothing OrElse oT.Rows.Count = 0 Then Exit Sub
            Dim oRow As DataRow
            For Each oRow In oT.Rows
                ' Reports run one after another in agent order, and a NULL agent arrives as ""
                ' because DBNull.ToString is empty.
                ListaVentasPorClientesParaAgente(oRow(0).ToString)
            Next

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Same shape as ListadoPorRepartidor but grouped by C.Agente, so the two methods must be
    ''' changed together to keep their columns alike.
    ''' </summary>
    Private Function ListadoPorAgentes(PorLineas As Boolean) As Boolean
        Try
            Dim s As String
            Dim Filtro As String = DimeFiltro("C", "L")

            If PorLineas Then
                s = "SELECT DISTINCT C.Agente,P.Nombre,COUNT(L.COD_PEDIDO) AS [Nºlíneas],SUM(L.BASE" & sDiv & ") AS [Importe],SUM(L.BASE" & sDiv & ")/COUNT(L.COD_PEDIDO) AS [Línea media]"
                s &= ",SUM(L.KG_REAL) AS KG,SUM(L.KG_REAL)/COUNT(L.COD_PEDIDO) AS [KG/línea],SUM(L.KG_SERV) AS [kg servidos],SUM(L.KG_SERV)/COUNT(L.COD_PEDIDO) AS [KgServidos/línea]"
                s &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " AS L,PERSONAL AS P "
                If CoFiltroTerceros.Text <> "" Then s &= "," & ModGlobal._ST.Core.Empresa.TablaTerceros & " T"
                s &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO "
            Else
                s = "SELECT DISTINCT C.Agente,P.Nombre,COUNT(C.COD_PEDIDO) AS [Nºpedidos],SUM(C.BASE" & sDiv & ") AS [Importe],SUM(C.BASE" & sDiv & ")/COUNT(C.COD_PEDIDO) AS [Pedido medio] "
                s &= ",SUM(C.TOTAL_KGS) AS KG,SUM(C.TOTAL_KGS)/COUNT(C.COD_PEDIDO) AS [kg/pedido],SUM(C.TOTAL_KG_SERV) AS [kg servidos],SUM(C.TOTAL_KG_SERV)/COUNT(C.COD_PEDIDO) AS [KgSer/pedido]"
                s &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " AS C,PERSONAL AS P "
                If CoFiltroTerceros.Text <> "" Then s &= "," & ModGlobal._ST.Core.Empresa.TablaTerceros & " T"
                s &= " WHERE C.COD_PEDIDO IS NOT NULL "
            End If
            If CoFiltroTerceros.Text <> "" Then s &= " AND T.COD_TERCERO=C.COD_TERCERO"
            ' Notes without an agent, or with an agent code missing from PERSONAL, drop out
            ' through this join.
            s &= " AND P.COD_PERSONAL=C.Agente "
            If Filtro <> "" Then s &= " AND " & Filtro
            s &= " GROUP BY C.Agente,P.NOMBRE "
            s &= " ORDER BY C.Agente"

            XtraGridManager.MostrarGrid_Listado("RESUMEN POR AGENTES", s, "",
                _Sesion.Db, "", "StrT_AlbV_InformeAgentes", PorLineas.ToString, False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function


    Private Sub InformeAgenteResumenPorAlbaranesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformeAgenteResumenPorAlbaranesToolStripMenuItem.Click
        ListadoPorAgentes(False)
    End Sub


    Private Sub InformeAgentesResumenPorLineasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformeAgentesResumenPorLineasToolStripMenuItem.Click
        ListadoPorAgentes(True)
    End Sub


    Private Sub ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem.Click
        Try
            Dim s As String
            Dim Filtro As String = DimeFiltro("C", "L")
            ' Gives one row per agent, family and article with its line count, units, kilos, base
            ' and average price per kilo.
            s = "SELECT C.Agente,A.Familia,L.Cod_Articulo,A.Nombre,COUNT(L.COD_PEDIDO) AS Lineas"
            s &= ",SUM(L.UD_REAL) AS Uds,SUM(L.KG_REAL) AS Kg,"
            ' NULLIF turns a zero kilo total into NULL, so the average price is NULL instead of a
            ' division error; 120 over 40 kg gives 3.
            s &= "SUM(L.BASE" & sDiv & ") AS Importe,SUM(L.BASE" & sDiv & ")/NULLIF(SUM(L.KG_REAL),0) AS [Precio medio] "
            s &= " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " AS L,ARTICULOS AS A "
            If CoFiltroTerceros.Text <> "" Then s &= "," & ModGlobal._ST.Core.Empresa.TablaTerceros & " T"
            ' Lines whose article is not in ARTICULOS are dropped by this join.
            s &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND A.COD_ARTICULO=L.COD_ARTICULO "
            If CoFiltroTerceros.Text <> "" Then s &= " AND T.COD_TERCERO=C.COD_TERCERO"
            If Filtro <> "" Then s &= " AND " & Filtro
            s &= " GROUP BY C.AGENTE,A.FAMILIA,L.COD_ARTICULO,A.NOMBRE "
            s &= " ORDER BY C.AGENTE,A.FAMILIA,L.COD_ARTICULO "

            XtraGridManager.MostrarGrid_Listado("RESUMEN AGENTES-FAMILIAS-ARTICULOS", s, "",
                _Sesion.Db, "", "StrT_AlbV_InformeAgentesFamiliasArticulos", "", False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
