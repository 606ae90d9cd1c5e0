' Builds sales listings from the delivery-note header and line tables chosen for a fiscal year,
' and links those notes with KJ production and stock data. Each listing method resolves table
' names through Doc.AlbV.DimeTablas, builds SQL by concatenating columns whose names end in the
' sDiv suffix, appends the caller's Filtro text unchanged, and hands the query to FGrDatos or
' XtraGridManager for display. The family and article summaries set per-column formats and totals
' by zero-based result column index, so the SELECT order and the PropColumnas indexes must change
' together. KjCompletarAlbaran copies KJ produced quantities into the note lines and then offers
' to close the note, while HayStockKj checks KJ stock against a required weight.
Imports SW

Namespace StrTrazabilidad.StrT

Partial Public Class Doc
   Partial Friend Class AlbV
      Partial Friend Class Lista
         ''' <summary>
         ''' Runs two queries over the same joins and filter: first the grand total of BASE plus
         ''' sDiv, then per-family aggregates that embed that total to compute PORCENTAJE. Because
         ''' both queries share joins and filter, the family percentages add up to 100 whenever the
         ''' total is non-zero. Filtro may only use the aliases F, L, A and C. Returns True once the
         ''' grid is shown; after an exception it returns the default False.
         ''' </summary>
         Private Shared Function ListadoPorFamilias(ByVal FF As FAlbVListaPorArticulos, ByVal Filtro As String, ByVal sDiv As String, ByVal Ejercicio As String, ByVal Info As String) As Boolean
            Try
               Dim sTCab As String = "" : Dim sTLin As String = "" : Dim sTArt As String = ""
               ' DimeTablas fills the header, line and article table names by reference for the
               ' given Ejercicio; only the header and line names are used here.
               Doc.AlbV.DimeTablas(Ejercicio, sTCab, sTLin, sTArt)
               Dim sSql As String = "SELECT SUM(L.BASE" & sDiv & ") AS IMPORTE_NETO"
               sSql &= " FROM TB_FAMILIAS F," & sTLin & " L,ARTICULOS A," & sTCab & " C"
               sSql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO "
               sSql &= " AND A.COD_ARTICULO=L.COD_ARTICULO "
               sSql &= " AND A.FAMILIA=F.CODIGO "
               If Filtro <> "" Then
                  sSql &= " AND " & Filtro
               End If
               ' If DimeValorCampos returns Nothing, dImporteTotal keeps its default of 0, and the
               ' percentage column then becomes NULL through the NULLIF below.
               Dim oDatos() As Object = _Sesion.Db.DimeValorCampos(sSql)
               Dim dImporteTotal As Double
               If oDatos IsNot Nothing Then
                  dImporteTotal = _Sesion.Db.A_Double(oDatos(0))
               End If
               sSql = "SELECT F.CODIGO,F.NOMBRE,COUNT(L.COD_PEDIDO) AS LINEAS"
               sSql &= ",SUM(L.BASE" & sDiv & ") AS IMPORTE_NETO"
               ' NULLIF turns each zero divisor into NULL, so a family with no lines or no
               ' kilograms gets NULL averages instead of a division error.
               sSql &= ",SUM(L.UD_REAL) AS UD,SUM(L.KG_REAL) AS KG,SUM(L.BASE" & sDiv & ")/NULLIF(COUNT(L.COD_PEDIDO),0) AS IMPORTE_LINEA"
               sSql &= ",SUM(L.KG_REAL)/NULLIF(COUNT(L.COD_PEDIDO),0) AS KG_LINEA"
               sSql &= ",SUM(L.BASE" & sDiv & ")/NULLIF(SUM(L.KG_REAL),0) AS PRECIO_KG"
               ' The total goes in as a numeric literal through A_Numero. Example: a total of 2000
               ' and a family base of 500 give 500*100/2000 = 25 for PORCENTAJE.
               sSql &= ",SUM(L.BASE" & sDiv & ")*100/NULLIF(" & _Sesion.Db.SQL.A_Numero(dImporteTotal) & ",0) AS PORCENTAJE "
               sSql &= " FROM TB_FAMILIAS F," & sTLin & " L,ARTICULOS A," & sTCab & " C"
               sSql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO"
               sSql &= " AND A.COD_ARTICULO=L.COD_ARTICULO"
               sSql &= " AND A.FAMILIA=F.CODIGO "
               If Filtro <> "" Then
                  sSql &= " AND " & Filtro
               End If
               sSql &= " GROUP BY F.CODIGO,F.NOMBRE"
               If FF.RaFamiliasOrdenNombre.Checked Then
                  sSql &= " ORDER BY F.NOMBRE"
               Else
                  sSql &= " ORDER BY F.CODIGO"
               End If
               With New FGrDatos
                  .z_InfoListado = Info
                  ' Result columns are CODIGO 0, NOMBRE 1, LINEAS 2, IMPORTE_NETO 3, UD 4, KG 5,
                  ' IMPORTE_LINEA 6, KG_LINEA 7, PRECIO_KG 8 and PORCENTAJE 9. Only the three
                  ' additive columns are summed, because a sum of averages or ratios has no
                  ' meaning.
                  Dim PropColumnas(6) As SW.Form.Control.LV.PropiedadesColumnas
                  PropColumnas(0).Columna = 3 : PropColumnas(0).Formato = Gl_FormatoEur : PropColumnas(0).Sumar = True   'ImporteNeto
                  PropColumnas(1).Columna = 4 : PropColumnas(1).Formato = _ST.Core.FormatoPeso : PropColumnas(1).Sumar = True   'Ud
                  PropColumnas(2).Columna = 5 : PropColumnas(2).Formato = _ST.Core.FormatoPeso : PropColumnas(2).Sumar = True   'Kg
                  PropColumnas(3).Columna = 6 : PropColumnas(3).Formato = Gl_FormatoEur   'ImporteLinea
                  PropColumnas(4).Columna = 7 : PropColumnas(4).Formato = _ST.Core.FormatoPeso   'KgLinea
                  PropColumnas(5).Columna = 8 : PropColumnas(5).Formato = Gl_FormatoPrecioEur   'PrecioKg
                  PropColumnas(6).Columna = 9 : PropColumnas(6).Formato = "0.00"   'Porcentaje
                  .PropColumnas = PropColumnas
                  .MostrarLista(_Sesion.Db, sSql, "Ventas por FAMILIAS")
                  Return True
               End With
            Catch ex As Exception
               MostrarError(ex)
            End Try
         End Function
         ''' <summary>
         ''' Lists individual sale lines for the family codes typed in TUnaFamilia. An empty box
         ''' shows "Cancelado" and returns the default False. The text is passed to
         ''' DimeFiltroSucesivo with ';' as the separator, so several codes can be given.
         ''' </summary>
         Private Shared Function ListaVentasUnaFamilia(ByVal FF As FAlbVListaPorArticulos, ByVal Filtro As String, ByVal sDiv As String, Optional ByVal Ejercicio As String = "", Optional ByVal Info As String = "") As Boolean
            Try
               Dim sCodFamilia = FF.TUnaFamilia.Text
               If sCodFamilia <> "" Then
                  Dim sTCab As String = "" : Dim sTLin As String = "" : Dim sTArt As String = ""
                  Doc.AlbV.DimeTablas(Ejercicio, sTCab, sTLin, sTArt)
                  Dim sSql As String = "SELECT C.SIGES_CDDELEGA Delegación,C.SIGES_CDEJERCI Ejercicio,C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO AS ALBARAN"
                  sSql &= ",C.FECHA_CIERRE AS FECHA,C.TIPO_TERCERO AS TIPO"
                  sSql &= ",C.COD_TERCERO AS TERCERO,C.COD_CENTRO AS CENTRO"
                  sSql &= ",T.NOMBRE,L.SIGES_NMLINEA AS LINEA,L.UD_REAL AS UD"
                  sSql &= ",L.KG_REAL AS KG,L.PRECIO" & sDiv
                  sSql &= ",L.BASE" & sDiv & " AS IMPORTE"
                  ' These rows are not aggregated, so ESTADO can be added as a plain column
                  ' without a GROUP BY.
                  If FF.ChEstado.Checked Then sSql &= ",L.ESTADO"
                  sSql &= " FROM " & sTCab & " C"
                  ' Inner joins drop any line whose tercero or article has no matching row in the
                  ' terceros or ARTICULOS tables.
                  sSql &= " JOIN " & sTLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO"
                  sSql &= " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON C.COD_TERCERO=T.COD_TERCERO"
                  sSql &= " JOIN ARTICULOS A ON L.COD_ARTICULO=A.COD_ARTICULO"
                  If Filtro <> "" Then
                     sSql &= " WHERE " & Filtro
                  Else
                     ' The always-true condition keeps the WHERE clause valid when no filter is
                     ' given, so the family fragment appended next has something to follow.
                     sSql &= " WHERE 0<1"
                  End If
                  sSql &= _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", sCodFamilia,,, ";")
                  sSql &= " ORDER BY C.SIGES_CDDELEGA,C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO "
                  DorraLor.XtraGridManager.MostrarGrid_Listado("Ventas de " & sCodFamilia & " " & _ST.Core.Empresa.Familias.DimeNombre(sCodFamilia), sSql, "", _Sesion.Db, , "StrT_Doc_AlbV", "VentasUnaFamilia")
                  Return True
               End If
               DarMensaje("Cancelado")
            Catch ex As Exception
               MostrarError(ex)
            End Try
         End Function
         ''' <summary>
         ''' Lista ventas de un articulo en todos los pedidos de venta
         ''' </summary>
         Public Shared Function ListaVentasUnArticulo(ByVal CodArticulo As String, ByVal Filtro As String, Optional ByVal sDiv As String = "_EUR", Optional ByVal VerEstado As Boolean = False, Optional ByVal Ejercicio As String = "", Optional ByVal Info As String = "") As Boolean
            Try
               Dim sCodArticulo = CodArticulo
               If sCodArticulo <> "" Then
                  Dim sTCab As String = "" : Dim sTLin As String = "" : Dim sTArt As String = ""
                  Doc.AlbV.DimeTablas(Ejercicio, sTCab, sTLin, sTArt)
                  Dim sSql As String = "SELECT C.Cod_Pedido,C.SIGES_CDDELEGA Delegación,C.Siges_CDEJERCI Ejercicio,C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Numero"
                  sSql &= ",C.FECHA_ENTREGA FechaEntrega,C.FECHA_CIERRE AS FechaCierre,C.TIPO_TERCERO AS Tipo"
                  sSql &= ",C.COD_TERCERO AS Tercero,C.COD_CENTRO AS Centro"
                  sSql &= ",T.Nombre,L.SIGES_NMLINEA AS Linea,L.UD_REAL AS Ud"
                  sSql &= ",L.KG_REAL AS Kg,L.PRECIO" & sDiv
                  sSql &= ",L.BASE" & sDiv & " AS Importe"
                  If VerEstado Then sSql &= ",L.Estado"
                  sSql &= " FROM " & sTCab & " C," & sTLin & " L," & _ST.Core.Empresa.TablaTerceros & " T"
                  sSql &= " WHERE C.COD_TERCERO=T.COD_TERCERO"
                  sSql &= " AND C.COD_PEDIDO=L.COD_PEDIDO"
                  sSql &= " AND L.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(sCodArticulo)
                  If Filtro <> "" Then sSql &= " AND " & Filtro
                  sSql &= " ORDER BY C.SIGES_CDDELEGA,C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO "
                  DorraLor.XtraGridManager.MostrarGrid_Listado("Ventas de " & sCodArticulo & " " & _ST.Core.Empresa.Articulos.DimeNombre(sCodArticulo), sSql, "", _Sesion.Db, , "StrT_Doc_AlbV", "VentasUnArticulo")
                  Return True
               End If
               DarMensaje("Cancelado")
            Catch ex As Exception
               MostrarError(ex)
            End Try
         End Function
         ''' <summary>
         ''' Summarises sale lines grouped optionally by client and centre, then by either gama
         ''' (TIPO_MP) or article. iPrimerasColumnas counts the leading non-aggregate columns so the
         ''' formats land on the aggregates. Example: client and centre checked, grouping by article
         ''' gives 2+2+2 = 6, so LINEAS is column 6 and IMP_NETO is column 9.
         ''' </summary>
         Private Shared Function ListaPorArticulos(ByVal FF As FAlbVListaPorArticulos, ByVal Filtro As String, ByVal sDiv As String, ByVal Ejercicio As String, ByVal Info As String) As Boolean
            Try
               Const FormatoUnidades As String = "#,###,##0"

               Dim iPrimerasColumnas As Integer = 0
               Dim sSqlG As String = ""
               Dim sSqlGroup As String = ""
               Dim sSqlComplementario As String = ""
               If FF.ChCliente.Checked Then
                  ' sSqlG keeps a trailing comma because the aggregate list follows it.
                  ' sSqlComplementario holds only the code columns, to prefix the ORDER BY.
                  sSqlG = "C.COD_TERCERO,C.NOMBRE_TERCERO,"
                  sSqlComplementario = "C.COD_TERCERO,"
                  iPrimerasColumnas += 2
               End If
               If FF.ChCentro.Checked Then
                  sSqlG &= "C.COD_CENTRO,C.NOMBRE_CENTRO,"
                  sSqlComplementario &= "C.COD_CENTRO,"
                  iPrimerasColumnas += 2
               End If
               ' The copy is taken before the gama or article part. That part is appended to
               ' sSqlGroup without a trailing comma, which leaves a valid GROUP BY list.
               sSqlGroup = sSqlG
               If FF.RaPorGama.Checked Then
                  sSqlG &= "A.TIPO_MP,T_MP.DESCRIPCION,"
                  sSqlGroup &= "A.TIPO_MP,T_MP.DESCRIPCION"
               Else
                  sSqlG &= "L.COD_ARTICULO AS CODIGO,A.NOMBRE,"
                  sSqlGroup &= "L.COD_ARTICULO,A.NOMBRE"
               End If
               iPrimerasColumnas += 2
               Dim sSql As String = "SELECT " & sSqlG & "COUNT(L.COD_PEDIDO) AS LINEAS"
               sSql &= ",SUM(L.UD_REAL) AS UD"
               sSql &= ",ROUND(SUM(L.KG_REAL),2) AS KG"
               sSql &= ",ROUND(SUM(L.BASE" & sDiv & "),2) AS IMP_NETO"
               sSql &= ",ROUND(SUM(L.BASE" & sDiv & ")/NULLIF(SUM(L.KG_REAL),0),4) AS PR_MEDIO_KG"
               ' No NULLIF is needed here: every group comes from joined lines with a non-null
               ' COD_PEDIDO, so COUNT is at least 1.
               sSql &= ",ROUND(SUM(L.BASE" & sDiv & ")/COUNT(L.COD_PEDIDO),2) AS MEDIA_LINEA "

               ' MIN and MAX come after MEDIA_LINEA, matching entries 6 and 7 of PropColumnas,
               ' which are added only under the same checkbox.
               If FF.ChPreciosMinMax.Checked Then sSql &= ",MIN(L.PRECIO" & sDiv & ") AS PR_MIN,MAX(L.PRECIO" & sDiv & ") AS PR_MAX "
               ' ESTADO is selected after all aggregates, so it does not shift the formatted
               ' indexes. It is also added to GROUP BY below, which splits each group by state.
               If FF.ChEstado.Checked Then sSql &= ",L.ESTADO"
               Dim sTCab As String = "" : Dim sTLin As String = "" : Dim sTArt As String = ""
               Doc.AlbV.DimeTablas(Ejercicio, sTCab, sTLin, sTArt)
               sSql &= " FROM " & sTCab & " C," & sTLin & " L,ARTICULOS A "
               If FF.RaPorGama.Checked Then
                  sSql &= ",TB_TIPO_MP AS T_MP "
               End If
               ' The terceros table is joined only when the filter contains " T." with a leading
               ' space. A filter that needs T must use it in that form.
               If InStr(Filtro, " T.") > 0 Then
                  sSql &= "," & _ST.Core.Empresa.TablaTerceros & " T"
               End If
               sSql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND A.COD_ARTICULO=L.COD_ARTICULO "
               If FF.RaPorGama.Checked Then
                  sSql &= " AND T_MP.TIPO_MP=A.TIPO_MP "
               End If
               If InStr(Filtro, " T.") > 0 Then
                  sSql &= " AND C.COD_TERCERO=T.COD_TERCERO"
               End If
               If FF.ChArticulo.Checked Then
                  Dim sCodArtDesde = FF.TArticuloDesde.Text
                  Dim sCodArtHasta = FF.TArticuloHasta.Text
                  ' Each bound is optional and inclusive, and the comparison is on the article
                  ' code as a string.
                  If sCodArtDesde <> "" Then
                     sSql &= " AND L.COD_ARTICULO>=" & _Sesion.Db.SQL.PonComillas(sCodArtDesde)
                  End If
                  If sCodArtHasta <> "" Then
                     sSql &= " AND L.COD_ARTICULO<=" & _Sesion.Db.SQL.PonComillas(sCodArtHasta)
                  End If
                  Dim sVarios = FF.TVariosArticulos.Text
                  If sVarios <> "" Then
                     sSql &= _Sesion.Db.SQL.DimeFiltroSucesivo("L", "COD_ARTICULO", sVarios,,, ";")
                  End If
               End If
               If FF.ChFamilia.Checked Then
                  Dim sSqlVarios = FF.TFamilia.Text
                  If sSqlVarios <> "" Then sSql &= _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", sSqlVarios,,, ";")
               End If
               ' The caller's filter is added after the checkbox-driven conditions and is ANDed
               ' with them.
               If Filtro <> "" Then
                  sSql &= " AND " & Filtro
               End If
               If FF.RaPorGama.Checked Then
                  If FF.RaGamaFileteado.Checked Then
                     sSql &= " AND ABS(A.CH_ETI_CONTINUO=1)"
                  ElseIf FF.RaGamaGranel.Checked Then
                     ' A NULL flag counts as 0, so articles with no value set fall under granel.
                     ' When neither gama radio is checked, no condition is added.
                     sSql &= " AND (A.CH_ETI_CONTINUO=0 OR A.CH_ETI_CONTINUO IS NULL)"
                  End If
               End If
               sSql &= " GROUP BY " & sSqlGroup
               If FF.ChEstado.Checked Then sSql &= ",L.ESTADO"
               If FF.RaPorGama.Checked Then
                  ' In gama mode the ORDER BY reuses the whole select prefix minus its last comma,
                  ' for example "C.COD_TERCERO,C.NOMBRE_TERCERO,A.TIPO_MP,T_MP.DESCRIPCION".
                  sSql &= " ORDER BY " & sSqlG.Substring(0, sSqlG.Length - 1)
               Else
                  ' sSqlG cannot be reused in article mode because it carries the "AS CODIGO"
                  ' alias. If neither order radio is checked, no ORDER BY is added.
                  If FF.RaOrdenCodigo.Checked Then
                     sSql &= " ORDER BY " & sSqlComplementario & "L.COD_ARTICULO"
                  ElseIf FF.RaOrdenNombre.Checked Then
                     sSql &= " ORDER BY " & sSqlComplementario & "A.NOMBRE"
                  End If
               End If
               With New FGrDatos
                  .z_InfoListado = Info
                  Dim PropColumnas(5) As SW.Form.Control.LV.PropiedadesColumnas
                  ' Entries 0 to 3 point at LINEAS, UD, KG and IMP_NETO, all offset by
                  ' iPrimerasColumnas and all summed.
                  For i As Integer = 0 To 3
                     PropColumnas(i).Columna = iPrimerasColumnas + i : PropColumnas(i).Sumar = True   'Lineas, Ud, Kg, ImpNeto
                  Next
                  PropColumnas(0).Formato = FormatoUnidades
                  PropColumnas(1).Formato = FormatoUnidades
                  PropColumnas(2).Formato = _ST.Core.FormatoPeso
                  PropColumnas(3).Formato = Gl_FormatoEur
                  '
                  PropColumnas(4).Columna = iPrimerasColumnas + 4 : PropColumnas(4).Formato = Gl_FormatoPrecioEur : PropColumnas(4).CalcularMedia = True : PropColumnas(4).MediaColumnaNumerador = iPrimerasColumnas + 2
                  PropColumnas(5).Columna = iPrimerasColumnas + 5 : PropColumnas(5).Formato = Gl_FormatoPrecioEur
                  If FF.ChPreciosMinMax.Checked Then
                     ' ReDim Preserve grows the array to 8 entries and keeps entries 0 to 5.
                     ReDim Preserve PropColumnas(7)
                     PropColumnas(6).Columna = iPrimerasColumnas + 6 : PropColumnas(6).Formato = Gl_FormatoPrecioEur
                     PropColumnas(7).Columna = iPrimerasColumnas + 7 : PropColumnas(7).Formato = Gl_FormatoPrecioEur
                  End If
                  .PropColumnas = PropColumnas
                  .MostrarLista(_Sesion.Db, sSql, "Ventas por artículos")
                  Return True
               End With
            Catch ex As Exception
               MostrarError(ex)
            End Try
         End Function
      End Class
      Partial Friend Class Expediciones
         ''' <summary>
         ''' Fills an open delivery note from KJ production data. Each line's TIPO_ALMACEN is read
         ''' as a KJ process order, its KJ_ExportProduced rows are summed per StateId, and the
         ''' totals are written back to the line. Messages go to an FListaMensajes dialog. Unless
         ''' NoDarMensajes is set, the dialog and the close question are shown even when the note
         ''' was already closed or nothing was updated.
         ''' </summary>
         Public Shared Function KjCompletarAlbaran(ByVal CodPedido As String, Optional ByVal NoDarMensajes As Boolean = False) As Boolean
            Try
               Dim F = New FListaMensajes()

               If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(CodPedido) Then
                  F.NuevaLinea("El pedido " & CodPedido & " ya está cerrado")
               Else

                  Dim oKJ_AA As SW.__DB = Nothing
                  ' Line processing happens only when RellenaExportProduced succeeds; otherwise
                  ' the code goes straight to the message and close step.
                  If Datos.Almacen.KJ.Host.RellenaExportProduced(oKJ_AA) Then
                     Dim sql As String = "SELECT SIGES_NMLINEA,TIPO_ALMACEN FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                     Dim Dt As DataTable = _Sesion.Db.DataTable(sql)
                     If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then

                     Else
                        For Each Fila As DataRow In Dt.Rows
                           Dim iLin As Integer = _Sesion.Db.A_Integer(Fila(0))
                           Dim sCodKj As String = Fila(1).ToString
                           ' An empty TIPO_ALMACEN means the line has no KJ order, so the line is
                           ' reported and skipped.
                           If sCodKj = "" Then
                              F.NuevaLinea("La línea " & iLin & " no tiene ninguna orden de KJ asignada")
                           Else
                              sql = "SELECT StateId,SUM(Amount),SUM(Carriers) "
                              sql &= " FROM KJ_ExportProduced"
                              sql &= " WHERE ProcessOrderId=" & _Sesion.Db.SQL.PonComillas(sCodKj)
                              sql &= " GROUP BY StateId"
                              sql &= " ORDER BY StateId"
                              Dim Dt2 As DataTable = _Sesion.Db.DataTable(sql)
                              If Dt2 Is Nothing OrElse Dt2.Rows.Count = 0 Then

                              Else
                                 Dim dTotalPeso As Double = 0 : Dim dTotalUd As Double = 0
                                 For Each Fila2 As DataRow In Dt2.Rows
                                    Dim iState As Integer = _Sesion.Db.A_Integer(Fila2(0))
                                    Dim dPeso As Double = _Sesion.Db.A_Double(Fila2(1))
                                    Dim dCarriers As Double = _Sesion.Db.A_Double(Fila2(2))
                                    ' Totals include every state, not only finished ones. Example:
                                    ' 40 kg in state 30 plus 100 kg in state 60 write KG_REAL =
                                    ' 140.
                                    dTotalUd += dCarriers : dTotalPeso += dPeso
                                    Dim sInfo As String = ""
                                    ' A StateId outside 10 to 60 produces no message but still
                                    ' counts in the totals.
                                    Select Case iState
                                       Case 10
                                          sInfo = "Línea " & iLin & " - estado 10 - La orden todavía no ha empezado"
                                       Case 20
                                          sInfo = "Línea " & iLin & " - estado 20 - La orden ha sido activada pero está pendiente de enviar"
                                       Case 30
                                          sInfo = "Línea " & iLin & " - estado 30 - La orden está a medias. Debe esperar para poder asignar"
                                       Case 40
                                          sInfo = "Línea " & iLin & " - estado 40 - La orden está en camino pero no acabada. Pruebe en un rato"
                                       Case 50
                                          sInfo = "Línea " & iLin & " - estado 50 - La orden está parada manualmente (y sin acabar). Activela y asigne posteriormente"
                                       Case 60
                                          sInfo = "Línea " & iLin & " - estado 60 - La orden está finalizada. Asignamos el producto."
                                    End Select
                                    If sInfo <> "" Then F.NuevaLinea(sInfo)
                                 Next
                                 ' When both totals are zero, the line is left unchanged.
                                 If dTotalUd = 0 And dTotalPeso = 0 Then

                                 Else
                                    ' Carriers become UD_REAL and Amount becomes KG_REAL, for this
                                    ' note and line number only.
                                    sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET UD_REAL=" & _Sesion.Db.SQL.A_Numero(dTotalUd) & ",KG_REAL=" & _Sesion.Db.SQL.A_Numero(dTotalPeso)
                                    sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                                    sql &= " AND SIGES_NMLINEA=" & iLin
                                    If _Sesion.Db.EjecutarSql(sql) Then
                                       F.NuevaLinea("ALBARAN ACTUALIZADO")
                                    Else
                                       F.NuevaLinea("ERROR ACTUALIZANDO")
                                    End If
                                 End If
                                 ' Recalculates the note after each line that had KJ rows, whether
                                 ' or not an update was written.
                                 _ST.Core.Empresa.Docs.AlbV.Calcula(CodPedido)
                              End If
                           End If
                        Next
                     End If
                  End If
               End If
               If Not NoDarMensajes Then
                  F.ShowDialog()
                  ' Only a Yes answer closes the note; the close call's third argument is False.
                  If MsgBox("¿Cierro el albarán?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                     _ST.Core.Empresa.Docs.AlbV.Cerrar(CodPedido, , False)
                  End If
               End If
            Catch ex As Exception
               MostrarError(ex)
            End Try
         End Function
         ''' <summary>
         ''' When ComprobarStockKj is set, CalculaCantidadEnAlmacen gets the KJ stock for the
         ''' article and lot and fills CodKJ, KjLocation and LoteExistencias by reference. Otherwise
         ''' only CodKJ is resolved, and the result is True. After an exception the error text is
         ''' shown and the default False is returned.
         ''' </summary>
         Public Shared Function HayStockKj(ByVal CodArticulo As String, ByVal Peso As Double, ByVal Lote As String,
                                           ByVal ComprobarStockKj As Boolean, Optional ByRef CodKJ As String = "", Optional ByRef KjLocation As String = "",
                                           Optional ByRef FLog As FListaMensajes = Nothing, Optional ByRef LoteExistencias As String = "") As Boolean
            Try
               If ComprobarStockKj Then
                  Dim dStockKJ As Double
                  Dim iEstado As Integer
                  If Datos.Almacen.KJ.Host.CalculaCantidadEnAlmacen(CodArticulo, Lote, dStockKJ, iEstado, CodKJ, KjLocation, False, LoteExistencias) Then
                     ' A tolerance of 0.01 absorbs rounding. Example: for Peso 10, a stock of
                     ' 9.995 passes (10.005 is not below 10), while 9.98 fails (9.99 is below 10).
                     If dStockKJ + 0.01 < Peso Then
                        Return False
                     Else
                        Return True
                     End If
                  Else
                     ' A failed stock lookup is treated the same as not enough stock.
                     Return False
                  End If
               Else
                  CodKJ = Datos.Almacen.KJ.DimeCodArticuloKj(CodArticulo, KjLocation)
                  Return True
               End If
            Catch ex As Exception
               DarMensaje(ex.ToString)
            End Try
         End Function
      End Class
   End Class
End Class

End Namespace
