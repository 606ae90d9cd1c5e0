' Menu handlers for the list form of documents (albaranes), acting on the current row or on every
' row selected in the grid: exporting to another connection, cloning, printing, reassigning
' customer data or prices, packing lists, transport control documents and a few queries. Batch
' handlers share one pattern: they take the codes from StrT.Datos.Grid.Seleccion, skip empty
' codes, call a document routine per code, count the results and collect messages in an
' SW.FListaMensajes that is shown once at the end. Single-row handlers start from
' DimeCodPedidoActual(True) and do nothing when it returns an empty code. Most handlers catch any
' exception and show it through Util.MostrarError, and several call RellenaLV afterwards so the
' list reflects the changes.
Option Strict Off
Option Explicit On
Imports DevExpress.Utils
Imports SW
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FAlbVLista
    Inherits System.Windows.Forms.Form

#Region "Menu"
    Private Sub SeleccionExportarAOtraConexionMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionExportarAOtraConexionMenuItem.Click
        Try
            ' The export dialog supplies every target setting (company, branch, connection, prefix
            ' and, when an intermediary is used, a second set plus the intermediary's customer,
            ' centre and type), so nothing runs unless the user confirms with OK.
            Dim F As New FAlbVExportar
            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim sLista As New SW.FListaMensajes
                Dim nOK As Integer
                Dim nKO As Integer
                Dim vSel() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
                Dim sCodPedido As String
                Dim sCodPedidoOrig As String
                Dim bOK As Boolean
                For Each sCodPedido In vSel
                    If sCodPedido <> "" Then
                        ' dbEx starts as Nothing for each order and is passed to the final export
                        ' call; the price queries below run through it.
                        Dim dbEx As SW.__DB = Nothing
                        ' Reset per order so a code left over from the previous iteration is never
                        ' reported or used in the price updates.
                        sCodPedidoOrig = ""
                        bOK = False
                        ' With an intermediary the export is a two-step chain: the first call
                        ' exports under the intermediary customer, centre and type; only if that
                        ' succeeds does the second call export to the intermediary company with
                        ' empty customer fields. If the first call fails, bOK stays False and the
                        ' order counts as a failure.
                        If F.z_UsarIntermediario Then
                            If StrT.Doc.AlbV.ExportarOtraConexion(sCodPedido, F.z_Empresa, F.z_Delegacion, F.z_Conexion, F.z_Prefijo, F.z_CodClienteInt, F.z_CodCentroInt, F.z_TipoClienteInt, False, sCodPedidoOrig, Nothing) Then
                                bOK = StrT.Doc.AlbV.ExportarOtraConexion(sCodPedido, F.z_EmpresaInt, F.z_DelegacionInt, F.z_ConexionInt, F.z_PrefijoInt, "", "", "", False, sCodPedidoOrig, dbEx)
                            End If
                        Else
                            bOK = StrT.Doc.AlbV.ExportarOtraConexion(sCodPedido, F.z_Empresa, F.z_Delegacion, F.z_Conexion, F.z_Prefijo, "", "", "", False, sCodPedidoOrig, dbEx)
                        End If
                        If bOK Then
                            nOK += 1
                            ' sCodPedidoOrig, filled during the export, is reported as the code of
                            ' the created document next to the source code.
                            sLista.NuevaLinea("·Creado doc. " & sCodPedidoOrig & "   (Original:" & sCodPedido & ")")
                            'ARREGLO PRECIOS
                            Dim bFallos As Boolean = False
                            ' Prices are copied only when the new document got a different code
                            ' from the source; with equal codes there is nothing to match.
                            If sCodPedidoOrig <> sCodPedido Then
                                Dim sSql As String = "SELECT FECHA_ANULACION FROM TB_PEDIDOS WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(sCodPedido)
                                Dim rw As DataRow = dbEx.DimeDataRow(sSql)
                                ' The price copy runs only when the source order has a value in
                                ' FECHA_ANULACION that IsDate accepts; a missing row or a non-date
                                ' value skips it.
                                If rw IsNot Nothing AndAlso IsDate(rw(0)) Then
                                    sSql = "SELECT SIGES_NMLINEA,COD_ARTICULO,PRECIO,PRECIO_EUR,PRECIO_PTS FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _ST.Core.dbE.SQL.PonComillas(sCodPedido)
                                    Dim dt As DataTable = dbEx.DataTable(sSql, Nothing)
                                    If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                                        For Each rwLin As DataRow In dt.Rows
                                            sSql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET"
                                            sSql &= " PRECIO=" & _ST.Core.dbE.SQL.A_Numero(Extensiones.A_Double_O(rwLin(2)))
                                            sSql &= ",PRECIO_EUR=" & _ST.Core.dbE.SQL.A_Numero(Extensiones.A_Double_O(rwLin(3)))
                                            sSql &= ",PRECIO_PTS=" & _ST.Core.dbE.SQL.A_Numero(Extensiones.A_Double_O(rwLin(4)))
                                            sSql &= " WHERE COD_PEDIDO=" & _ST.Core.dbE.SQL.PonComillas(sCodPedidoOrig)
                                            sSql &= " AND SIGES_NMLINEA=" & rwLin(0).ToString
                                            sSql &= " AND COD_ARTICULO=" & _ST.Core.dbE.SQL.PonComillas(rwLin(1).ToString)
                                            ' A result equal to Nothing is taken as a failed
                                            ' update; the line is logged and bFallos marks the
                                            ' order, but the loop continues with the remaining
                                            ' lines.
                                            If dbEx.EjecutarSql(sSql) = Nothing Then
                                                sLista.NuevaLinea("*** Error actualizando precio en pedido:" & sCodPedidoOrig & "   línea original: " & rwLin(0).ToString & " CodArticulo:" & rwLin(1).ToString)
                                                bFallos = True
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                            If bFallos Then
                                sLista.NuevaLinea("·** Hubo fallos con los precios")
                            End If
                        Else
                            nKO += 1
                            sLista.NuevaLinea("*** Error importando " & sCodPedido)
                        End If
                    End If
                Next
                ' The summary is added after the loop, so the per-order lines come first, then the
                ' count, the reminder to recalculate in the target company and, only when there
                ' were failures, the failure count.
                sLista.NuevaLinea(nOK & " pedidos exportados")
                sLista.NuevaLinea("******************************************")
                sLista.NuevaLinea("*** RECALCULE EN LA EMPRESA DESTINO ***")
                sLista.NuevaLinea("******************************************")
                If nKO > 0 Then sLista.NuevaLinea(nKO.ToString & " fallos **** ")
                sLista.ShowDialog()
                ' The list is refreshed only after the message dialog is closed.
                RellenaLV()
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub SelReemplazarUdPesoPiezasMenuItem_Click(sender As Object, e As EventArgs) Handles SelReemplazarUdPesoPiezasMenuItem.Click
        Try
            Dim sLista As New SW.FListaMensajes
            ' Each selected order is processed on its own; ReemplazarUdPesoPiezas writes its own
            ' messages into sLista, which is shown once after all orders.
            Dim vSel() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
            Dim nOK As Integer
            Dim nKO As Integer
            For Each sCodPedido As String In vSel
                If sCodPedido <> "" Then
                    If StrT.Doc.AlbV.ReemplazarUdPesoPiezas(sCodPedido, sLista) Then
                        nOK += 1
                    Else
                        nKO += 1
                    End If
                End If
            Next
            sLista.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ComparativosMenuItem_Click(sender As Object, e As EventArgs) Handles ComparativosMenuItem.Click
        ' The comparatives screen is opened with this form's MDI parent as owner.
        StrT.Doc.AlbV.PantallaComparativos(Me.MdiParent)
    End Sub
#End Region

#Region " CheckList "

    Private Sub TSM_Packing_Click(sender As Object, e As EventArgs) Handles TSM_Packing.Click, TSB_PackingList.Click
        Try
            Dim sCodPedido As String = DimeCodPedidoActual(True)
            If sCodPedido <> "" Then
                ' Shows the packing list of the current order on screen, owned by the parent form.
                StrT.Doc.AlbV.MostrarPackingList(Me.ParentForm, sCodPedido)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ActualImprimirPacking_Click(sender As Object, e As EventArgs) Handles ActualImprimirPacking.Click
        Try
            Dim sCodPedido As String = DimeCodPedidoActual(True)
            If sCodPedido <> "" Then
                ' Prints the packing list of the current order directly instead of showing it.
                _ST.Core.Empresa.Docs.AlbV.ImprimirPackingListPT(sCodPedido, False)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "Consultas varias"

    Private Sub ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem.Click
        Try
            ' The prefilled date is today minus 30 days, in the current culture's short date
            ' format. The user may edit it. If CDate cannot parse the text, it throws and the
            ' error is shown by the handler below.
            Dim sFecha As String = Format(DateAdd(DateInterval.Day, -30, Now), "d")

            ' StrInputBox returns True only when the user accepts; the edited text is then in
            ' sFecha.
            If Util.StrInputBox("Clientes que no han comprado desde:", sFecha) Then

                ' Anti-join: orders are left-joined by third party, centre and type only if
                ' delivered on or after the chosen date, and rows with no matching order are kept.
                ' With the default 30-day cutoff, a centre whose latest order was delivered 40
                ' days ago appears, one with a delivery 10 days ago does not. Only third parties
                ' with SITUACION 'A' and at least one centre are listed.
                Dim sSql As String = "SELECT T.COD_TERCERO,TC.COD_CENTRO,TC.COD_TIPO,T.NOMBRE,TC.NOMBRE"
                sSql &= " FROM TB_TERCEROS T LEFT JOIN TB_CENTROS TC"
                sSql &= " ON T.COD_TERCERO=TC.COD_TERCERO"
                sSql &= " LEFT JOIN TB_PEDIDOS AS C"
                sSql &= " ON C.COD_TERCERO=TC.COD_TERCERO AND C.COD_CENTRO=TC.COD_CENTRO AND C.TIPO_TERCERO=TC.COD_TIPO AND C.FECHA_ENTREGA>=" & _Sesion.Db.SQL.A_Fecha(CDate(sFecha))
                sSql &= " WHERE C.COD_PEDIDO IS NULL AND T.SITUACION='A' AND TC.COD_CENTRO IS NOT NULL"
                sSql &= " ORDER BY TC.COD_TERCERO,TC.COD_CENTRO"
                Dim F As New SW.FGrDatos
                ' The result is shown in a grid window whose title repeats the date as typed by
                ' the user.
                F.MostrarLista(_Sesion.Db, sSql, "Clientes que no han comprado desde " & sFecha, True, False, True)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

#End Region

    Private Sub ImportarPedidosSAPMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarPedidosSAPMenuItem.Click
        ' Delegates the whole import to the order module; no selection or refresh happens here.
        StrT.Doc.PedV.ImportarSAP()
    End Sub

    Private Sub ImportarPedidosEdiMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarPedidosEdiMenuItem.Click
        StrT.Doc.Edi.ImportarPedidosEdi()
    End Sub

    Private Sub VentasPorArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles VentasPorArticulosMenuItem.Click
        ' The list's current filter is built by DimeFiltro and passed together with sDiv to the
        ' per-article sales report.
        Dim sFiltro As String = DimeFiltro("C", "L")
        StrT.Doc.AlbV.Lista.PorArticulos(sFiltro, sDiv)
    End Sub

    Private Sub SeleccionDocAsociadosMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionDocAsociadosMenuItem.Click
        Try
            ' The user picks a report format for "PV"; an empty Formato means the choice was
            ' cancelled and nothing is printed.
            Dim CI As DrameZa.ControlImpresion.ConfiguracionImpresion = _ST.Core.Utilidades.Informes.SeleccionaInformeDX("PV")
            If CI.Formato <> "" Then

                Dim bOK As Boolean

                bOK = True
                Dim nNumDocs As Integer
                Dim vCods() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
                For Each sCod As String In vCods
                    If sCod <> "" Then
                        ' Each selected document is printed with the chosen configuration,
                        ' filtered by its COD_PEDIDO; only documents whose print call returns True
                        ' are counted.
                        If _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(CI, "C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(sCod), #1/1/1900#) Then nNumDocs += 1
                        ' The running count is written to LInfo and repainted at once, because the
                        ' loop does not give the form a chance to redraw until it ends.
                        LInfo.Text = nNumDocs
                        LInfo.Refresh()
                    End If
                Next


                Util.DarMensaje(nNumDocs & " impresas")
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ActualClonarMenuItem_Click(sender As Object, e As EventArgs) Handles ActualClonarMenuItem.Click
        Try
            Dim sCodPedido As String = DimeCodPedidoActual(True)
            If sCodPedido <> "" Then
                ' The list is refreshed only when the clone dialog closes with OK.
                Dim F As New FAlbVClonar(sCodPedido, True)
                If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub SeleccionClonarMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionClonarMenuItem.Click
        Try
            Dim NumDocs As Integer
            Dim sFecha As String = ""
            ' Cloning needs two confirmations in order: the Yes/No question and then a date from
            ' the calendar; the list is refreshed after a Yes even if the calendar is cancelled.
            If MsgBox("¿Está seguro de que desea generar pedidos de otra fecha para los elementos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If Util.MostrarCalendario(sFecha) Then
                    Dim sLista As New SW.FListaMensajes
                    Dim bImprimir As Boolean = False
                    ' bTarifa goes to ClonarAlbV as MantenerPrecios, so it is set when the user
                    ' answers No and the original prices are kept.
                    Dim bTarifa As Boolean = False
                    ' Both answers are asked once and apply to every selected order.
                    If MsgBox("¿Imprimo los pedidos generados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        bImprimir = True
                    End If
                    If MsgBox("¿Aplico la tarifa?" & vbCrLf & "Pulse No para mantener precios del original", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        bTarifa = True
                    End If
                    Dim sCodCopia As String
                    For Each sCodPedido As String In StrT.Datos.Grid.Seleccion(_StrGrid)
                        If sCodPedido <> "" Then
                            ' A non-empty returned code means a copy was created and is counted;
                            ' messages from each clone go to the shared sLista.
                            sCodCopia = _ST.Core.Empresa.Docs.AlbV.ClonarAlbV(sCodPedido, sFecha, False, sLista, bImprimir, bTarifa, False, , True)
                            If sCodCopia <> "" Then NumDocs += 1
                        End If
                    Next

                    sLista.NuevaLinea(NumDocs & " pedidos generados")
                    sLista.ShowDialog()
                End If
                RellenaLV()
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ControlDePreciosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlDePreciosMenuItem.Click
        Dim sFiltro As String = DimeFiltro("C", "L")
        ' The price field suffix and the empty code list are passed as is; DimeInfo supplies the
        ' descriptive text and PB the progress bar used by the price comparison.
        Dim sCampoPrecio As String = "_EUR"
        Dim sCodigos As String = ""
        Dim sInfo As String = DimeInfo()

        StrT.Doc.AlbV.Lista.DiferenciaPreciosConTarifas(sFiltro, sCampoPrecio, sCodigos, sInfo, PB)
    End Sub

    Private Sub ReasignarDatosClienteMenuItem_Click(sender As Object, e As EventArgs) Handles ReasignarDatosClienteMenuItem.Click
        Try
            Dim sLista As New SW.FListaMensajes
            Dim NumDocs As Integer

            ' The bar's maximum is the number of selected rows, and its value is set to the count
            ' of successful orders before each order, so it advances only on successes.
            PB.Maximum = _StrGrid.GridV.SelectedRowsCount
            PB.Visible = True

            Dim bAvisarSiCerrado As Boolean = False
            Dim bReasignarPrecios As Boolean = False

            ' Asked once before the loop; a Yes makes every reassigned order also get prices and
            ' line concepts reassigned.
            If MsgBox("¿Reasigno precios y conceptos de líneas?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then bReasignarPrecios = True

            For Each sCodPedido As String In StrT.Datos.Grid.Seleccion(_StrGrid)
                If sCodPedido <> "" Then
                    PB.Value = NumDocs
                    Dim bGo As Boolean = True

                    ' The closed check runs until the user first agrees to continue on a closed
                    ' order; from then on bAvisarSiCerrado stays True, no further orders are
                    ' checked and the flag is passed to the reassign calls. Answering No skips
                    ' only that order, and the next closed order asks again.
                    If Not bAvisarSiCerrado Then
                        Dim dtFechaCierre As Date = Nothing
                        Dim bCerradoAdmvo As Boolean = False
                        Dim bCerradoAContab As Boolean = False
                        Dim sContabilizadoPor As String = ""
                        Dim sTrasladadoA As String = ""
                        Dim sFacturadoPor As String = ""
                        Dim sFechaModifFac As String = ""
                        If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(sCodPedido, dtFechaCierre, bCerradoAdmvo, bCerradoAContab, sContabilizadoPor, sTrasladadoA, sFacturadoPor, sFechaModifFac) Then
                            If MsgBox("El pedido esta cerrado.¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                bAvisarSiCerrado = True
                            Else
                                sLista.NuevaLinea("El pedido " & sCodPedido & " ya estaba cerrado")
                                bGo = False
                            End If
                        End If
                    End If


                    If bGo Then

                        ' Fresh values per order, since they are handed to AsignarDatosCliente and
                        ' must not carry data from the previous order.
                        Dim sPais As String = ""
                        Dim sRecargo As String = ""
                        Dim bRecalcAdmvo As Boolean = False

                        ' Only orders whose customer data were reassigned are counted and go on to
                        ' the price, concept and rate steps; the results of AsignarPrecios and
                        ' AsignarConceptoLineas do not change the count, their messages go to
                        ' sLista.
                        If _ST.Core.Empresa.Docs.AlbV.AsignarDatosCliente(sCodPedido, sPais, sRecargo, "", bRecalcAdmvo, "", "", "", , , False, bAvisarSiCerrado, sLista) Then
                            NumDocs += 1
                            If bReasignarPrecios Then
                                If StrT.Doc.AlbV.AsignarPrecios(sCodPedido, sLista) Then

                                End If
                                If StrT.Doc.AlbV.AsignarConceptoLineas(sCodPedido, sLista, bAvisarSiCerrado) Then
                                End If
                            End If

                            ' Rates are applied first and Calcula runs after, so the totals are
                            ' computed on the reassigned customer data and prices.
                            _ST.Core.Empresa.Docs.AlbV.AplicarTasas(sCodPedido, , , , , True)
                            _ST.Core.Empresa.Docs.AlbV.Calcula(sCodPedido, False, True)
                        End If
                    End If
                End If
            Next

            sLista.NuevaLinea("")
            sLista.NuevaLinea(NumDocs & " pedidos re-asignados")
            sLista.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex)
        Finally
            ' The bar is hidden in Finally so it disappears even when an exception stops the loop.
            PB.Visible = False
        End Try
    End Sub

    Private Sub ActualPesadasMatanzaMenuItem_Click(sender As Object, e As EventArgs) Handles ActualPesadasMatanzaMenuItem.Click
        Try
            Dim sCodPedido As String = DimeCodPedidoActual(True)
            If sCodPedido <> "" Then
                ' The slaughter weighings are available only when the ProgramaMatanza parameter
                ' equals "1"; any other value shows a configuration message.
                If _ST.Core.ParametroConfiguracion("ProgramaMatanza") = "1" Then
                    ClMatanzaPorcino.MostrarLista(Me.ParentForm, sCodPedido)
                Else
                    MsgBox("No configurado correctamente. Parámetro: ProgramaMatanza")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ReasignarPreciosMenuItem_Click(sender As Object, e As EventArgs) Handles ReasignarPreciosMenuItem.Click
        Try
            Dim sLista As New SW.FListaMensajes
            Dim NumDocs As Integer
            ' Same progress scheme as the customer reassignment: the bar shows successful orders,
            ' with the selection count as maximum.
            PB.Maximum = _StrGrid.GridV.SelectedRowsCount
            PB.Visible = True
            Dim vSel() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
            For Each sCodPedido As String In vSel
                If sCodPedido <> "" Then
                    PB.Value = NumDocs
                    If StrT.Doc.AlbV.AsignarPrecios(sCodPedido, sLista) Then
                        NumDocs += 1
                    End If
                End If
            Next

            sLista.NuevaLinea("")
            sLista.NuevaLinea(NumDocs & " pedidos re-asignados")
            sLista.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex)
        Finally
            PB.Visible = False
        End Try
    End Sub

    Private Sub SeleccionGenerarDocControlTte_Click(sender As Object, e As EventArgs) Handles SeleccionGenerarDocControlTte.Click
        Try
            ' Checked first so an empty selection never creates a transport document.
            If _StrGrid.GridV.SelectedRowsCount = 0 Then
                MsgBox("Seleccione los albaranes")
                Return
            End If
            Dim nIdDoc As Integer
            ' Yes creates a new document dated with the session date, No asks for the ID of an
            ' existing one, and Cancel or any other answer leaves without changes.
            Select Case MsgBox("¿Genero un nuevo Documento de Control de Transporte?" & vbCrLf & "(Pulse NO para añadir los albaranes a un documento existente)", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    nIdDoc = StrT.Doc.AlbV.ControlTte.Nuevo(_ST.Core.Fecha, StrT.Doc.TiposDocumentos.AlbV)
                Case MsgBoxResult.No
                    Dim sIdDoc As String = ""
                    If Util.StrInputBox("ID del documento", sIdDoc, True) Then
                        ' CInt throws on non-numeric text; the handler below shows the error.
                        nIdDoc = CInt(sIdDoc)
                        ' An existing document in state "D" is final and is never extended.
                        If StrT.Doc.AlbV.ControlTte.DimeValorCampo(nIdDoc, "Estado") = "D" Then
                            MsgBox("El Documento de Transporte está en estado DEFINITIVO y no puede ser modificado")
                            Return
                        End If
                    Else
                        Return
                    End If
                Case Else
                    Return
            End Select

            ' Comparing the Integer with Nothing means comparing with 0, so a zero ID stops the
            ' assignment.
            If nIdDoc <> Nothing Then
                Dim sLista As New SW.FListaMensajes
                Dim nNumAl As Integer
                Dim nNumFallos As Integer
                Dim vCodPedidos() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
                For Each sCodPedido As String In vCodPedidos
                    If sCodPedido <> "" Then
                        ' The WHERE clause updates only headers whose IdDocControlTte is null or
                        ' 0, so an order already linked to a document keeps its link; a False
                        ' result is logged as that case and counted as a failure.
                        Dim sSql As String = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET IdDocControlTte=" & nIdDoc.ToString & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(sCodPedido) & " AND COALESCE(IdDocControlTte,0)=0"
                        If _Sesion.Db.EjecutarSql(sSql) Then
                            nNumAl += 1
                        Else
                            sLista.NuevaLinea("Error asignando " & sCodPedido & " - Ya tenía asignado otro Documento")
                            nNumFallos += 1
                        End If
                    End If
                Next
                ' The message list is shown only when at least one order failed; a clean run goes
                ' straight to the document.
                If nNumFallos > 0 Then
                    sLista.NuevaLinea("  ")
                    sLista.NuevaLinea(nNumAl & " albaranes añadidos")
                    sLista.NuevaLinea(nNumFallos & " FALLOS")
                    sLista.ShowDialog()
                End If

                ' Zero added orders means nothing changed, so the document is neither recalculated
                ' nor opened; otherwise it is recalculated before the edit screen shows it.
                If nNumAl <> Nothing Then
                    StrT.Doc.AlbV.ControlTte.Calcular(nIdDoc)
                    StrT.Doc.AlbV.ControlTte.PantallaEditar(nIdDoc)
                End If

            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ActualVerDocControltte_Click(sender As Object, e As EventArgs) Handles ActualVerDocControltte.Click
        Try
            Dim sCodPedido As String = DimeCodPedidoActual(True)
            ' A_Integer converts the stored field; a missing or zero value gives 0, which leads to
            ' the error message instead of the edit screen.
            Dim nIdDoc As Integer = StrT.Doc.AlbV.DimeValorCampo(sCodPedido, "IdDocControlTte").A_Integer
            If nIdDoc <> Nothing Then
                StrT.Doc.AlbV.ControlTte.PantallaEditar(nIdDoc)
            Else
                Util.MostrarError(New Exception("El documento " & sCodPedido & " no tiene Documento de Control de Transporte"))
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ActualAlbaranPacking_Click(sender As Object, e As EventArgs) Handles ActualAlbaranPacking.Click
        Try
            Dim sCodPedido As String = DimeCodPedidoActual(True)
            If sCodPedido <> "" Then
                ' The list is refreshed and "OK" shown only when rebuilding from the packing
                ' returns True.
                If _ST.Core.Empresa.Docs.AlbV.MontarSegunPacking(sCodPedido) Then
                    MsgBox("OK")
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

#Region "TPV"
    Private Sub ConformarAlbaranesLectorMenuItem_Click(sender As Object, e As EventArgs) Handles ConformarAlbaranesLectorMenuItem.Click
        Try
            StrT.Doc.AlbV.PantallaConformar()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region

    Private Sub BPais_Click(sender As Object, e As EventArgs) Handles BPais.Click
        Try
            ' Seleccionar returns an empty code when nothing is chosen, in which case TPais keeps
            ' its current text.
            Dim sCod As String = _ST.Core.Empresa.Paises.Seleccionar
            If sCod <> "" Then
                TPais.Text = sCod
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
