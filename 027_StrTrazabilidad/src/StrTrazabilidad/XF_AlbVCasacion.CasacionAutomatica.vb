' Lists pending delivery notes (albaranes) and matches EDI RECADV headers against them, working on
' either the SGI tables or the STR pedidos tables as _casarSGI selects. RellenaAlbVCabPteCasar
' first stamps the pending albaranes with the marker -6 and fills the header grid. The automatic
' match only looks for albaranes that carry that -6, so the header load must run, with the same
' _casarSGI value, before BCasacionAutomatica_Click. Each match goes through ComprobarCasacion and
' then MarcarComoCasado, and the outcome for each document is collected into one message list.
Imports Microsoft.VisualBasic
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class XF_AlbVCasacion
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Stamps the matching pending rows with -6 and then loads the header grid from the rows
    ''' carrying that marker. It returns True without touching the database while _formCargado is
    ''' False. On an exception it shows the error and returns the Boolean default, False.
    ''' </summary>
    Private Function RellenaAlbVCabPteCasar() As Boolean
        Try
            If Not _formCargado Then Return True
            Dim sql As String
            Dim tipo As String
            ' SGI mode only moves CNF_ORDERS rows from -2 to -6 when they fall in the closing-date
            ' range and belong to an ORDERS row of type 'C' and ML_ORDER_TYPE 'VECM'.
            If _casarSGI Then
                tipo = "SGI"
                sql = "UPDATE CNF_ORDERS SET CO_SENT_HOST=-6 "
                sql += " WHERE CO_SENT_HOST=-2"
                sql += db.SQL.CondicionFechas("CO_ORG_DATE", TFechaCierreDesde.Text, TFechaCierreHasta.Text, True, False)
                sql += " AND (CO_TYPE,CO_ID) IN (SELECT OR_TYPE,OR_ID FROM ORDERS WHERE OR_TYPE='C' AND ML_ORDER_TYPE='VECM')"
                Dim cx = db.EjecutarSql(sql, False)
                ' EjecutarSql's result is used as the affected-row count, so the message appears
                ' only when at least one row was stamped.
                If cx <> 0 Then SW.Util.DarMensaje(cx & " registros en proceso")
                sql = SqlCabSgi(-6)
            Else
                tipo = "STR"
                sql = "UPDATE TB_PEDIDOS SET IdCasacion=-6 "
                ' NULLIF(IdCasacion,0) IS NULL accepts both NULL and 0 as "not yet matched", and
                ' only closed, non-cancelled pedidos qualify.
                sql += " WHERE NULLIF(IdCasacion,0) IS NULL"
                sql += " AND FECHA_CIERRE IS NOT NULL AND FECHA_ANULACION IS NULL "
                ' With ChVerConformados checked no conformado filter is added. Otherwise only rows
                ' whose CH_CONFORMADO is NULL or 0 are kept.
                If ChVerConformados.Checked Then
                Else
                    sql += "AND NULLIF(CH_CONFORMADO,0) IS NULL"
                End If
                sql += _Sesion.Db.SQL.CondicionFechas("FECHA_CIERRE", TFechaCierreDesde.Text, TFechaCierreHasta.Text, True, False)
                ' Client code and client type filters come from the text boxes, with ";" passed as
                ' the separator to DimeFiltroSucesivo.
                sql += _Sesion.Db.SQL.DimeFiltroSucesivo("", "COD_TERCERO", TCliente.Text, False, False, ";")
                sql += _Sesion.Db.SQL.DimeFiltroSucesivo("", "TIPO_TERCERO", TTipoCliente.Text, False, False, ";")
                Dim f = _Sesion.Db.EjecutarSql(sql, False)
                If f <> 0 Then SW.Util.DarMensaje(CStr(f) & " registros en proceso")
                sql = SqlCabStr(-6)
            End If
            ' Both grid managers are created together on the first load only. Their layout key
            ' ("CasacionCab"/"CasacionLin" plus SGI or STR) is therefore fixed by the mode in
            ' effect at that moment.
            If _gridCabPteCasar Is Nothing Then
                _gridCabPteCasar = New DorraLor.XtraGridManager(GridAlbVCabStr, db, "CasacionCab" & tipo, "", "")
                _gridLinPteCasar = New DorraLor.XtraGridManager(GridAlbVLinStr, db, "CasacionLin" & tipo, "", "")
            End If
            ' The line grid is emptied because its contents belonged to the previous header
            ' selection.
            _gridLinPteCasar.VaciarLista()
            Return _gridCabPteCasar.RellenaLista(sql)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Loads the line grid for every header row currently selected. With no selection it just
    ''' empties the line grid and returns that result.
    ''' </summary>
    Private Function RellenaAlbVLinPteCasar() As Boolean
        Try
            Dim dt3 As DataTable = (Me._gridCabPteCasar.Seleccion)
            If dt3 Is Nothing OrElse dt3.Rows.Count = 0 Then
                Return Me._gridLinPteCasar.VaciarLista
            End If
            Dim condInicial As String = ""
            ' Builds an OR list over the selection. Two STR headers give " And ( C.COD_PEDIDO =
            ' <p1> Or  C.COD_PEDIDO = <p2>)". SGI uses N_Albaran unquoted as a number, while STR
            ' quotes N_Pedido through PonComillas.
            For Each dr2 As DataRow In dt3.Rows
                If condInicial <> "" Then condInicial += " Or "
                If _casarSGI Then
                    condInicial += " CO.CO_PACKLIST_ID = " & dr2("N_Albaran").ToString()
                Else
                    condInicial += " C.COD_PEDIDO = " + db.SQL.PonComillas(dr2("N_Pedido").ToString())
                End If
            Next

            If condInicial <> "" Then condInicial = " And (" & condInicial & ")"
            Dim sql As String
            If _casarSGI Then
                ' Article lines (TIPO 'ART') are UNIONed with packaging lines (TIPO 'ENV'). Both
                ' halves need the same column count and order for the UNION, and UNION also drops
                ' duplicate rows.
                sql = "Select 'ART' TIPO, CO_PACKLIST_ID NUM_ALBARAN, CL_RD_ID REFERENCIA,"
                sql += "RD.RD_NAME DESCRIPCION,"
                sql += "CL.CL_NUM_CONT, CL.CL_NUM_BOXES, CL.CL_NUM_TRAYS, CL.CL_QTY_ACTUAL,"
                sql += "RD.RD_PAY_UNIT,"
                ' The quantity to match is the tray count when the reference is paid per unit
                ' ('UN'), otherwise the actual quantity.
                sql += "CASE WHEN RD.RD_PAY_UNIT = 'UN' THEN CL.CL_NUM_TRAYS ELSE CL.CL_QTY_ACTUAL END CANTIDAD_A_CASAR,"
                sql += "0 ENVASES,"
                sql += "NULL COD_ENVASE,"
                sql += "OL_VENDOR_CODE EAN_MAQUILA"
                sql += " From CNF_ORDERS CO"
                sql += " Join CNF_LINES CL ON CO.CO_ID = CL.CL_OR_ID And CO.CO_TYPE = CL.CL_OR_TYPE And CO.CO_STEP = CL.CL_OR_STEP"
                sql += " Join ORD_LINES OL ON OL.OL_OR_ID = CL.CL_OR_ID And OL.OL_OR_TYPE = CL.CL_OR_TYPE  and ol.ol_id=CL.CL_ID"
                sql += " Join REFERENCES_EVDEBEX RD ON RD.RD_ID = CL.CL_RD_ID"
                sql += " Where 1=1 " & condInicial & " AND CL.CL_QTY_ACTUAL<>0"
                sql += " UNION"
                sql += " Select 'ENV' TIPO, ECP.CNF_PACKS_PACKLIST_ID, ECP.CNF_PACKS_RD_ID,"
                sql += " RD.RD_NAME,"
                sql += " 0, 0, 0, 0,"
                sql += "RD.RD_PAY_UNIT,"
                sql += "ECP.CNF_PACKS_UNITS CANTIDAD_A_CASAR,"
                sql += " ECP.CNF_PACKS_UNITS ENVASES,"
                sql += " RRC.RC_VALOR COD_ENVASE,"
                sql += " NULL EAN_MAQUILA"
                ' Packaging rows skip deleted lines, step 0 and non-'C' orders, and keep only
                ' references whose 'LGF' characteristic value is above 0. condInicial is appended
                ' here too so both halves cover the same albaranes.
                sql += " From CNF_ORDERS CO                                                                                                 /* tabla albaranes */"
                sql += " Join ENV_CNF_PACKS ECP ON ECP.CNF_PACKS_PACKLIST_ID = CO.CO_PACKLIST_ID             /* tabla detalle de envases por albarán */"
                sql += " Left Join REFERENCES_EVDEBEX RD ON ECP.CNF_PACKS_RD_ID = RD.RD_ID                           /* maestro referencias */"
                sql += " Left Join CLIENTS CL ON ECP.CNF_PACKS_CL_ID = CL.CL_ID                                           /* maestro clientes. */   "
                sql += " Left Join REF_REL_CARACTERISTICS RRC ON RRC.RRC_RD_ID = ECP.CNF_PACKS_RD_ID And RRC.RRC_RCA_ID = 'LGF'"
                sql += " WHERE 1 = 1"
                sql += " And ECP.CNF_PACKS_DELETED <> 1                                       /* líneas de envases no borradas */"
                sql += " And CO.CO_STEP > 0                                                           /* el step 0 no es un albarán de verdad */                            "
                sql += " And CO.CO_TYPE = 'C'     /* Albarán de cliente */"
                sql += " And RC_VALOR > 0"
                sql += condInicial
            Else
                sql = "SELECT CASE A.EsEnvase WHEN 1 THEN 'ENV' ELSE 'ART' END TIPO"
                sql += ",C.SIGES_CDSERIE+'-'+CAST(C.SIGES_CDNUMERO AS VARCHAR) NUM_ALBARAN,L.COD_ARTICULO REFERENCIA"
                sql += ",L.CONCEPTO DESCRIPCION"
                sql += ",(SELECT COUNT(ID) FROM ELEM_RECEPCION WHERE Destino='Expedicion' AND COD_PEDIDO_VENTA=C.COD_PEDIDO AND COD_ARTICULO=L.COD_ARTICULO) CL_NUM_CONT"
                sql += ",(SELECT SUM(NUM_BULTOS) FROM ELEM_RECEPCION WHERE Destino='Expedicion' AND COD_PEDIDO_VENTA=C.COD_PEDIDO AND COD_ARTICULO=L.COD_ARTICULO) CL_NUM_BOXES"
                sql += ",L.UD_REAL CL_NUM_TRAYS"
                ' TIPO_PRECIO acts as a 0/1 switch between kilos and units. With KG_REAL 12.345,
                ' UD_REAL 3 and TIPO_PRECIO 0 the result is ROUND(12.345,2); with TIPO_PRECIO 1 it
                ' is 3.
                sql += ",ROUND((L.KG_REAL*(1-L.TIPO_PRECIO)+L.UD_REAL*L.TIPO_PRECIO),2) CL_QTY_ACTUAL"
                sql += ",CASE L.TIPO_PRECIO WHEN 1 THEN 'UN' ELSE 'KG' END RD_PAY_UNIT"
                sql += ",CASE L.TIPO_PRECIO WHEN 1 THEN L.UD_REAL ELSE ROUND(L.KG_REAL,2) END CANTIDAD_A_CASAR"
                sql += ",CASE A.EsEnvase WHEN 1 THEN L.UD_REAL ELSE 0 END ENVASES"
                sql += ",CASE A.EsEnvase WHEN 1 THEN L.COD_ARTICULO ELSE NULL END COD_ENVASE"
                sql += ",CASE A.EsEnvase WHEN 1 THEN NULL ELSE A.COD_EAN END EAN_MAQUILA"
                sql += " FROM TB_PEDIDOS C"
                sql += " JOIN TB_ELEM_PEDIDO L ON L.COD_PEDIDO=C.COD_PEDIDO"
                sql += " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                ' The TB_TIPOS_CAJA join is added under exactly the condition that later adds the
                ' TC.CODIGO filter. The filter references TC, so the two must stay in step.
                If ChIncluirEnvases.Checked AndAlso ChSoloEnvasesEdi.Checked Then sql += " LEFT JOIN TB_TIPOS_CAJA TC ON TC.CODIGO=A.COD_ARTICULO AND TC.CODIGOEDI IS NOT NULL"
                ' Lines whose selected quantity (kilos or units) is zero are left out.
                sql += " WHERE (L.KG_REAL*(1-L.TIPO_PRECIO)+L.UD_REAL*L.TIPO_PRECIO)<>0"
                sql += condInicial

                ' Packaging articles are excluded unless ChIncluirEnvases is checked. If
                ' ChSoloEnvasesEdi is also checked, only packaging that has an EDI box code stays
                ' in, and ordinary articles pass unchanged.
                If ChIncluirEnvases.Checked Then
                    If ChSoloEnvasesEdi.Checked Then sql += " AND (COALESCE(A.EsEnvase,0)=0 OR TC.CODIGO IS NOT NULL)"
                Else
                    sql += " AND COALESCE(A.EsEnvase,0)=0"
                End If
            End If
            Return Me._gridLinPteCasar.RellenaLista(sql)
        Catch ex As System.Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Empties all four grids before closing and saves the form position. The line grid is cleared
    ''' inside the header check because both are created at the same time.
    ''' </summary>
    Private Sub XF_AlbVCasacion_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If _gridCabPteCasar IsNot Nothing Then
                _gridLinPteCasar.VaciarLista()
                _gridCabPteCasar.VaciarLista()
            End If
            If _gridLinEdi IsNot Nothing Then _gridLinEdi.VaciarLista()
            If _gridCabEdi IsNot Nothing Then _gridCabEdi.VaciarLista()
            SW.Form.Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Walks every row of the EDI header grid view, updates the progress bar, and tries to match
    ''' each RECADV document to its marked albarán. At the end it shows all results in one dialog
    ''' and calls RellenaLista.
    ''' </summary>
    Private Sub BCasacionAutomatica_Click(sender As System.Object, e As System.EventArgs) Handles BCasacionAutomatica.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim filas As Integer = _gridCabEdi.GridV.RowCount
            ProgressBarC.Visible = True
            ProgressBarC.Properties.Maximum = filas
            ' Declaring pedidos(filas) gives filas + 1 slots, indexed 0 to filas.
            Dim pedidos(filas) As String
            Dim listaMensajes As New SW.FListaMensajes
            If filas = 0 Then listaMensajes.NuevaLinea("No hay documentos RECADV")
            For index As Integer = 0 To filas - 1
                ProgressBarC.EditValue = index
                ProgressBarC.Refresh()
                Dim drEdi As DataRow = _gridCabEdi.GridV.GetDataRow(index)
                Dim id As String = drEdi.Field(Of String)("IdCabecera")
                Dim numPedido As String = If(drEdi.Field(Of String)("NumPedido"), "")
                Dim numAlb As String = drEdi.Field(Of String)("NumAlbaran")
                pedidos(index) = numPedido
                Dim casado As Boolean = False
                If casado Then
                    SW.Util.DarMensaje("El pedido " & numPedido & " (Alb. " & numAlb & ") ya está casado")
                Else
                    Dim msn As String = "·Casando albarán " & numAlb
                    ' The EDI condition is built from the NumAlbaran text exactly as received,
                    ' before any normalisation, and only selects headers whose IdCasacion is still
                    ' 0.
                    Dim condEdi As String = "C.NumAlbaran=" & _Sesion.Db.SQL.PonComillas(numAlb) & " AND C.IdCasacion=0"
                    ' Normalises the albarán number. For example, "am 12-345" becomes "AM12-345".
                    ' The dash makes serie come from VCad, and the dash is then removed to give
                    ' "AM12345". Finding "AM" then overrides serie to "AM" and leaves "12345".
                    numAlb = numAlb.ToUpper
                    numAlb = numAlb.Replace(" ", "")
                    Dim serie As String = ""
                    If InStr(numAlb, "-") > 0 Then
                        serie = SL.Datos.VCad(numAlb, "-")
                        numAlb = numAlb.Replace("-", "")
                    End If
                    If InStr(numAlb, "AM") > 0 Then
                        serie = "AM"
                        numAlb = numAlb.Replace("AM", "")
                    End If
                    Dim er As Boolean = False
                    Dim albNum As Integer
                    If Not IsNumeric(numAlb) Then
                        listaMensajes.NuevaLinea("El albarán " & numAlb & " NO es numerico!!")
                        er = True
                    Else
                        Try
                            ' The implicit String-to-Integer conversion can still throw (for
                            ' example on overflow) after IsNumeric passed. The catch records the
                            ' failure instead of aborting the whole loop.
                            albNum = numAlb
                        Catch ex As Exception
                            listaMensajes.NuevaLinea("El albarán " & numAlb & " tiene un nº no válido: " & ex.ToString)
                            er = True
                        End Try
                    End If
                    If Not er Then
                        Dim condAlb As String = ""
                        Dim sql As String
                        Dim tipo As String
                        If _casarSGI Then
                            tipo = "SGI"
                            ' Both modes require the -6 marker set by RellenaAlbVCabPteCasar, so
                            ' albaranes that were not loaded into the header grid are reported as
                            ' not found.
                            condAlb = "CO.CO_PACKLIST_ID=" & Format(albNum) & " AND CO.CO_SENT_HOST=-6"
                            sql = "SELECT P.OR_CL_ORDER FROM ORDERS P JOIN CNF_ORDERS CO ON CO.CO_ID=P.OR_ID AND CO.CO_TYPE=P.OR_TYPE WHERE " & condAlb
                        Else
                            tipo = "STR"
                            condAlb = "C.SIGES_CDNUMERO=" & Format(albNum) & " AND C.IdCasacion=-6"
                            ' In STR mode the series narrows the match only when one was
                            ' extracted. The client order reference is required only when the EDI
                            ' row has a NumPedido.
                            If serie <> "" Then condAlb += " AND C.SIGES_CDSERIE=" & db.SQL.PonComillas(serie)
                            If numPedido <> "" Then condAlb += " AND C.REF_PED_CLIENTE=" & SQL_EntreComillas(numPedido, "'")
                            sql = "SELECT C.EDI_ORDER,C.COD_PEDIDO FROM TB_PEDIDOS C WHERE " & condAlb
                        End If
                        Dim dr As DataRow = db.DimeDataRow(sql)
                        If dr Is Nothing Then
                            listaMensajes.NuevaLinea(msn & ": No encontrado en " & tipo)
                        Else
                            ' The first column holds the client order number on the albarán side
                            ' (OR_CL_ORDER or EDI_ORDER). It is compared with the EDI NumPedido
                            ' case-insensitively and ignoring surrounding spaces.
                            Dim PVEdi As String = dr(0).ToString
                            If numPedido.ToUpper.Trim <> PVEdi.ToUpper.Trim Then
                                listaMensajes.NuevaLinea(msn & ":ERROR: No coincide el nº de pedido: EDI:" & numPedido & "  -  " & tipo & ":" & PVEdi)
                            Else
                                Dim observacion As String = ""
                                ' Only after quantities agree is a Casacion record created with
                                ' type "A". Its id is used only when it comes back numeric.
                                ' Otherwise the message line is added without an OK/ERROR suffix.
                                If ComprobarCasacion(condEdi, condAlb, observacion) Then
                                    Dim campos As String() = {"Fecha", "Nombre", "Tipo", "Observacion"}
                                    Dim valores As Object() = {Now, "Albarán:" & numAlb & " Pedido:" & numPedido, "A", observacion}
                                    Dim idc As Object = _ST.Core.Empresa.EDI.Casacion.Nuevo(campos, valores, Nothing)
                                    If IsNumeric(idc) Then
                                        Dim idCasacion As Integer = idc
                                        If MarcarComoCasado(idCasacion, condEdi, condAlb) Then
                                            msn += ": OK  " & observacion
                                        Else
                                            msn += ": ERROR *******  " & observacion
                                        End If
                                    End If
                                    listaMensajes.NuevaLinea(msn)
                                Else
                                    ' A failed check is reported only when ComprobarCasacion left
                                    ' an observation, so silent failures add no line.
                                    If observacion <> "" Then listaMensajes.NuevaLinea(msn & " - " & observacion)
                                End If
                            End If
                        End If
                    End If
                End If
            Next index
            Me.Cursor = Cursors.Default
            listaMensajes.ShowDialog()
            RellenaLista()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            SW.Util.MostrarError(ex, "")
        Finally
            ' Runs on both success and error paths, so the progress bar is always hidden and the
            ' cursor restored.
            ProgressBarC.Visible = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

''' <summary>
''' For every TB_PEDIDOS row matching the albarán condition, stores idCasacion in ORDEN_RUTA and
''' then calls CambiarEstado(-7, code, -6). The return value counts only the rows where both steps
''' succeeded.
''' </summary>
Private Function MarcarComoCasadoEnStr(idCasacion As Integer, condicionAlb As String) As Integer
    Dim numProcesados As Integer = 0
        Dim sqlStr As String = "SELECT C.COD_PEDIDO FROM TB_PEDIDOS C WHERE " & condicionAlb
        Dim dt As DataTable = db.DataTable(sqlStr, Nothing, "Table", False)
        For Each dr As DataRow In dt.Rows
            Dim codPedVta As String = dr(0).ToString
            sqlStr = "UPDATE TB_PEDIDOS SET ORDEN_RUTA=" & idCasacion & " WHERE COD_PEDIDO=" & db.SQL.PonComillas(codPedVta)
            ' EjecutarSql returns a row count, so an update touching zero rows counts as failure
            ' and shows the statement in a message box.
            If _Sesion.Db.EjecutarSql(sqlStr, False) Then
                If CambiarEstado(-7, codPedVta, -6) Then numProcesados += 1
            Else
                MsgBox("Error marcando como casado: " & sqlStr)
            End If
        Next
    Return numProcesados
    End Function

''' <summary>
''' Stamps idCasacion on the RECADV headers that still have IdCasacion NULL or 0, then records the
''' match on the albarán side. SGI mode inserts one EDI_CasacionSGI row per packlist, and STR mode
''' delegates to MarcarComoCasadoEnStr.
''' </summary>
Private Function MarcarComoCasado(idCasacion As Integer, condicionRecAdv As String, condicionAlb As String) As Boolean
    Dim sql As String = "UPDATE " & _ST.Core.Empresa.EDI.RecAdvCab.Tabla
    sql &= " Set IdCasacion=" & idCasacion.ToString()
    sql &= " FROM " & _ST.Core.Empresa.EDI.RecAdvCab.Tabla & " C"
    sql &= " WHERE " & condicionRecAdv
    sql += " And COALESCE(C.IdCasacion,0)=0"
    Dim raX As Integer = _Sesion.Db.EjecutarSql(sql, False)
    Dim sgiX As Integer = 0
    If condicionAlb <> "" Then
        If _casarSGI Then
            sql = "SELECT CO.CO_PACKLIST_ID FROM CNF_ORDERS CO WHERE " & condicionAlb
            Dim dt As DataTable = db.DataTable(sql, Nothing, "Table", False)
            For Each dr As DataRow In dt.Rows
                sql = "INSERT INTO EDI_CasacionSGI () VALUES ()"
                ' Starting from an empty column/value list, ColocarCampoINSERT adds CO_PACKLIST_ID
                ' and then IdCasacion to the INSERT statement.
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "CO_PACKLIST_ID", dr(0).ToString(), False)
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "IdCasacion", idCasacion.ToString(), False)
                If _Sesion.Db.EjecutarSql(sql, False) Then
                    If CambiarEstado(-7, dr(0).ToString(), -6) Then sgiX += 1
                Else
                    MsgBox("Error grabando registro " & sql)
                End If
            Next
        Else
            sgiX += MarcarComoCasadoEnStr(idCasacion,condicionAlb)
        End If
    End If
    ' Success requires at least one updated EDI header and either at least one albarán marked or
    ' no albarán condition at all. Any other outcome reaches End Function and returns False.
    If raX <> 0 And (sgiX <> 0 Or condicionAlb = "") Then
        Return True
    Else
    End If
End Function

    ''' <summary>
    ''' Compares the RECADV accepted quantities, grouped by EAN and client reference, with the
    ''' albarán quantities. Mismatches are appended to observacion, and the function returns True
    ''' only when every group matched and the reference count and packaging totals also agree.
    ''' </summary>
    Private Function ComprobarCasacion(condicionEdi As String, condicionAlb As String, ByRef observacion As String) As Boolean
        Dim tipo As String
        If _casarSGI Then
            tipo = "SGI"
        Else
            tipo = "STR"
        End If
        ' CantAceptada is divided by 1000 before summing, so the EDI quantities are compared in
        ' that scaled unit.
        Dim sql As String = "SELECT L.Ean,L.RefCliente,SUM(L.CantAceptada/1000) Cantidad"
        sql += " From EDI_RecAdvCab C"
        sql += " Join EDI_RecAdvLin L ON L.IdCabecera=C.IdCabecera"
        sql += " Where " & condicionEdi
        sql += " GROUP BY L.Ean,L.RefCliente"
        ' EdiPorcAceptCasacion is read as a percentage tolerance for the non-unit products.
        Dim porcDifAceptable As Double = ModGlobal._ST.Core.ParametroConfiguracion("EdiPorcAceptCasacion").A_Double()
        Dim numOkProd As Integer = 0
        Dim numKOProd = 0
        Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
        Dim cantTotSgiProd As Decimal = 0
        Dim cantTotSgiEnv As Decimal = 0
        Dim cantTotEdiEnv As Decimal = 0
        If dt IsNot Nothing AndAlso dt.Rows.Count <> 0 Then
            Dim NumRefEdi As Integer = 0
            For Each dr As DataRow In dt.Rows
                Dim ean As String = dr(0).ToString
                Dim esEnvase As Boolean
                ' An empty EAN is how the EDI lines mark packaging, and that decides the esEnvase
                ' flag passed to the quantity lookup.
                If ean = "" Then
                    esEnvase = True
                Else
                    esEnvase = False
                End If
                Dim refCli As String = dr(1).ToString
                Dim tipoUnidad As String = ""
                Dim cantEdi As Decimal = _Sesion.Db.A_Decimal(dr(2))
                Dim cantSgi As Decimal
                If _casarSGI Then
                    cantSgi = DimeCantidad_Sgi(condicionAlb, refCli, esEnvase, tipoUnidad)
                Else
                    cantSgi = DimeCantidad_Str(condicionAlb, refCli, esEnvase, tipoUnidad)
                End If
                If esEnvase Then
                    cantTotSgiEnv += cantSgi
                    cantTotEdiEnv += cantEdi
                Else
                    cantTotSgiProd += cantSgi
                End If
                Dim difCant As Decimal = cantSgi - cantEdi
                Dim okOrden As Boolean
                Dim txtDif As String = ""
                If ean <> "" Then
                    NumRefEdi += 1
                    ' Unit-priced products must match exactly. Other products may differ by up to
                    ' the percentage: with a tolerance of 2 and an EDI quantity of 100, an albarán
                    ' quantity of 101.5 (difference 1.5 ≤ 2) passes and 102.5 fails.
                    If tipoUnidad = "UN" Then
                        If difCant <> 0 Then
                            okOrden = False
                        Else
                            okOrden = True
                        End If
                    Else
                        If Math.Abs(difCant) <= cantEdi * porcDifAceptable / 100 Then
                            okOrden = True
                        Else
                            okOrden = False
                        End If
                    End If
                    txtDif = "PRODUCTO:"
                Else
                    ' Packaging always needs an exact match, whatever the tolerance.
                    If difCant = 0 Then
                        okOrden = True
                    Else
                        okOrden = False
                    End If
                    txtDif = "ENVASE:"
                End If
                ' Each mismatch adds one padded line with the kind, client reference, EDI
                ' quantity, albarán quantity and difference, formatted to at most two decimals.
                If Not okOrden Then observacion &= vbCrLf & "** DIFERENCIAS ** " & txtDif.AjustaLongitud(10, False) & refCli.AjustaLongitud(10, False) & "  Edi:" & Format(cantEdi, "0.##").STR_PonEspacios(10, True, False) & "  " & tipo & ":" & Format(cantSgi, "0.##").STR_PonEspacios(10, True, False) & "  Dif:" & Format(difCant, "0.##").STR_PonEspacios(10, True, False)
                If okOrden Then
                    numOkProd += 1
                Else
                    numKOProd += 1
                End If
            Next
            ' The extra checks run only when every group already matched. They compare the count
            ' of non-packaging references on the albarán with the number of EDI lines that have an
            ' EAN.
            If numOkProd > 0 And numKOProd = 0 Then
                Dim numRefAlb As Integer
                If _casarSGI Then
                    numRefAlb = DimeNumeroReferencias_Sgi(condicionAlb, False)
                Else
                    numRefAlb = DimeNumeroReferencias_Str(condicionAlb, False)
                End If
                If numRefAlb = NumRefEdi Then
                Else
                    observacion &= vbCrLf & "** Nº de referencias NO CUADRAN. Nº ref. " & tipo & ":" & numRefAlb.ToString & "  Nº ref. EDI:" & NumRefEdi.ToString
                    Return False
                End If
                Dim cantTotSgiTotal As Decimal
                If _casarSGI Then
                    cantTotSgiTotal = DimeCantidad_Sgi(condicionAlb, "", True, "")
                Else
                    cantTotSgiTotal = DimeCantidad_Str(condicionAlb, "", True, "")
                End If
                ' The EDI packaging total must match the albarán's total packaging quantity within
                ' 0.01.
                If Math.Abs(cantTotEdiEnv - cantTotSgiTotal) > 0.01 Then
                    observacion &= vbCrLf & "** TOTALES DE ENVASES NO CUADRAN. Total EDI:" & Format(cantTotEdiEnv, "0.##") & "   Total alb " & tipo & ":" & Format(cantTotSgiTotal, "0.##")
                    Return False
                End If
            End If
        Else
            ' An EDI query with no lines is reported as the albarán not existing, and the check
            ' fails.
            observacion &= vbCrLf & "** NO EXISTE EL ALBARAN EN " & tipo & ": " & condicionAlb
            Return False
        End If
        ' With no failing groups the function returns True. Otherwise it reaches End Function and
        ' returns False.
        If numOkProd > 0 And numKOProd = 0 Then
            Return True
        Else
        End If
    End Function

    ''' <summary>
    ''' Counts the distinct articles on the STR albarán that have a non-zero rounded quantity. The
    ''' inner join to ARTICULOS leaves out lines with no article master row. esEnvase False keeps
    ''' articles whose EsEnvase is NULL or 0. The function returns 0 when no table comes back.
    ''' </summary>
    Private Function DimeNumeroReferencias_Str(condicionStr As String, esEnvase As Boolean) As Integer
        Dim sql As String = "SELECT"
        sql += " DISTINCT L.COD_ARTICULO"
        sql += " FROM TB_PEDIDOS C"
        sql += " JOIN TB_ELEM_PEDIDO L ON L.COD_PEDIDO=C.COD_PEDIDO"
        sql += " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
        sql += " WHERE 1=1 AND " & condicionStr
        sql += " AND ROUND((L.UD_REAL*L.TIPO_PRECIO + L.KG_REAL*(1-L.TIPO_PRECIO)),2)<>0"
        If esEnvase Then
            sql += " AND A.EsEnvase=1"
        Else
            sql += " AND NULLIF(A.EsEnvase,0) IS NULL"
        End If
        Dim dt As DataTable = db.DataTable(sql, Nothing, "Table", False)
        If dt IsNot Nothing Then
            Return dt.Rows.Count
        End If
        Return 0
    End Function

End Class
End Namespace
