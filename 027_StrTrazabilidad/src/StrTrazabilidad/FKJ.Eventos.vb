' Event handlers for a warehouse traceability form: they refresh, copy, search and print the
' movements list, import weighings, and request goods by opening KJ orders and generating shipping
' labels for the order lines checked in the grid. Most handlers read the same grid
' (DataGr.DataGr), where column 0 marks a row as selected and other columns are read by fixed
' index, so changing the column layout affects the request, pre-assignment and select-all handlers
' together. Lot pre-assignment writes lots into column 14 and ticks ChLoteAsignado, and the
' request handler then takes each row's lot from that column. Requesting ends by reloading the
' order list through RellenaListaSolic.
Imports CalriRia
Imports StrExtensiones.Extensiones
Imports SW

Namespace StrTrazabilidad
Partial Public Class FKJ
    Inherits System.Windows.Forms.Form

    Enum Accion
        Stock
        Movimientos
        Configuracion
    End Enum

#Region "Programar"

    Private Sub TSM_MovRehacerLista_Click(sender As Object, e As EventArgs) Handles TSM_MovRehacerLista.Click
        RellenaLvMov()
    End Sub


    Private Sub TSM_MovCopiarLista_Click(sender As Object, e As EventArgs) Handles TSM_MovCopiarLista.Click
        ' Copies the movements ListView through the shared helper; the two flags are passed
        ' unchanged to SW.Form.Control.LV.Copiar.
        SW.Form.Control.LV.Copiar(LvMov, True, False)
    End Sub

    Private Sub TSM_MovBuscar_Click(sender As Object, e As EventArgs) Handles TSM_MovBuscar.Click
        ' Starts a fresh text search in the movements list; the "find next" handler below makes
        ' the same call with True to continue from the last match.
        SW.Form.Control.LV.BuscarTexto(LvMov, False, "")
    End Sub

    Private Sub TSM_MovBuscarSiguiente_Click(sender As Object, e As EventArgs) Handles TSM_MovBuscarSiguiente.Click
        SW.Form.Control.LV.BuscarTexto(LvMov, True, "")
    End Sub

    Private Sub TSM_MovCerrar_Click(sender As Object, e As EventArgs) Handles TSM_MovCerrar.Click
        Close()
    End Sub

    Private Sub TSB_MovImprimir_Click(sender As Object, e As EventArgs) Handles TSB_MovImprimir.Click
        SW.Form.Control.LV.Imprimir(LvMov, "Listado de movimientos KJ", "", "", Nothing)
    End Sub

    ''' <summary>
    ''' Changing the movements list type rebuilds the list immediately, the same as the "rebuild
    ''' list" menu item.
    ''' </summary>
    Private Sub CoTipoListaMov_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoListaMov.SelectedIndexChanged
        RellenaLvMov()
    End Sub


#End Region


    Private Sub BImportar_ET_Click(sender As Object, e As EventArgs) Handles BImportar_ET.Click
        Try
            StrT.Datos.Almacen.KJ.ImportarPesadas("ET", ListLog, 0)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BImportar_PT_Click(sender As Object, e As EventArgs) Handles BImportar_PT.Click
        Try
            StrT.Datos.Almacen.KJ.ImportarPesadas("PT", ListLog, 0)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Imports "ET" weighings before "PT" weighings; if the first import throws, the second one is
    ''' not attempted and the error is shown once.
    ''' </summary>
    Private Sub BImportarTodos_Click(sender As Object, e As EventArgs) Handles BImportarTodos.Click
        Try
            StrT.Datos.Almacen.KJ.ImportarPesadas("ET", ListLog, 0)
            StrT.Datos.Almacen.KJ.ImportarPesadas("PT", ListLog, 0)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub TsbStockCerrar_Click(sender As Object, e As EventArgs) Handles TsbStockCerrar.Click, TSB_Cerrar.Click
        Close()
    End Sub

    Private Sub TSB_Rehacer_Click(sender As Object, e As EventArgs) Handles TSB_Rehacer.Click
        RellenaListaSolic()
    End Sub

    ''' <summary>
    ''' Hides every optional control first and then shows only the ones the chosen expedition type
    ''' needs: index 2 shows the internal-weight checkbox, and index 3 shows the location combo and
    ''' its label. Other indexes leave all three hidden.
    ''' </summary>
    Private Sub CoTipoExpedicion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoExpedicion.SelectedIndexChanged

        Try
            CoUbicacion.Visible = False
            LUbicacion.Visible = False
            ChPesoInterno.Visible = False
            Select Case CoTipoExpedicion.SelectedIndex
                Case 2
                    ChPesoInterno.Visible = True
                Case 3
                    CoUbicacion.Visible = True
                    LUbicacion.Visible = True
            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ChPesoInterno_CheckedChanged(sender As Object, e As EventArgs) Handles ChPesoInterno.CheckedChanged
        MsgBox("Ojo, no se podrá mezclar el pedido con otros pedidos de bandeja interna")
    End Sub

    ''' <summary>
    ''' Walks the checked grid rows and, for each row with stock, opens or reuses a KJ order and
    ''' generates labels, collecting messages in one FListaMensajes window. A second pass then
    ''' copies the summed N_ETI_PREP of the lines onto each order header. The Finally block reloads
    ''' the list even after an error or an early Exit Sub.
    ''' </summary>
    Private Sub TSB_SolicitarMercancia_Click(sender As Object, e As EventArgs) Handles TSB_SolicitarMercancia.Click
        Try

            Dim CoE As String = SW.Form.Control.Combo.CodigoSeleccionado(CoEtiqueta, "")
            Dim NmCoE = ""
            ' The label format check is skipped for type 2 when the internal-weight box is
            ' unchecked, and for type 3. In every other case SeleccionaEtiqueta must return True,
            ' or the whole request stops. When the check is skipped, NmCoE stays empty.
            If CoTipoExpedicion.SelectedIndex = 2 And Not ChPesoInterno.Checked Then
            Else
                If CoTipoExpedicion.SelectedIndex = 3 Then
                Else
                    If _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Articulo, CoE, NmCoE) = False Then
                        MsgBox("Formato de etiqueta incorrecto:" + CoE)
                        Exit Sub
                    End If
                End If
            End If
            Dim Fm As New FListaMensajes
            Dim Resource As String = _ST.Core.ParametroConfiguracion("KJ_ResourceDefecto")
            ' An empty KJ_ResourceDefecto configuration value falls back to resource "4000".
            If Resource = "" Then Resource = "4000"

            ' For type 3 the location typed or chosen in CoUbicacion replaces the default
            ' resource, and an empty location cancels the request before any row is processed.
            If CoTipoExpedicion.SelectedIndex = 3 Then
                If CoUbicacion.Text <> "" Then
                    Resource = CoUbicacion.Text

                Else
                    MsgBox("Ubicación incorrecta")
                    Exit Sub
                End If
            End If
            Dim Lote As String = CoLote.Text
            ' COrder is the current KJ order and COrderAnt is the order reference of the previous
            ' selected row. Both carry across loop iterations, so consecutive rows of the same
            ' order share one KJ order.
            Dim COrder As String = ""
            Dim COrderAnt As String = ""
            Dim ResPesoInterno As String = ""

            Dim Solicitados As Integer
            Dim Error_Solic As Integer
            Dim EtiGeneradas As Integer
            Dim NumeroMasElevado As Integer
            For Each fila As DataGridViewRow In DataGr.DataGr.Rows
                ' Rows whose selection cell is Nothing are skipped outright, and rows with a zero
                ' value are left untouched.
                If fila.Cells(0).Value Is Nothing Then Continue For
                If CInt(fila.Cells(0).Value) <> 0 Then
                    Dim ReferenciaPedido As String = fila.Cells(1).Value.ToString
                    Dim NumeroLinea As Integer = fila.Cells(2).Value.ToString.A_Integer
                    Dim ReferExpedicion = Space(15 - Len(ReferenciaPedido)) + ReferenciaPedido + CStr(NumeroLinea)
                    Dim CodArt As String = fila.Cells(3).Value.ToString
                    Dim OKilos As Double = fila.Cells(6).Value.ToString.A_Double
                    Dim Bultos As Integer = fila.Cells(5).Value.ToString.A_Integer
                    Dim TerceroSolicitante = fila.Cells(7).Value.ToString
                    Dim Pelados = fila.Cells(9).Value.ToString
                    Dim CodVariedad = fila.Cells(10).Value.ToString
                    Dim CodImagen = fila.Cells(11).Value.ToString
                    Dim CodTamano = fila.Cells(12).Value.ToString
                    Dim LoteFinal = fila.Cells(14).Value.ToString
                    Dim DestinoForzado = fila.Cells(15).Value.ToString

                    Dim TerceroExpedicion As String
                    If fila.Cells(13).Value Is Nothing Then TerceroExpedicion = "" Else TerceroExpedicion = fila.Cells(13).Value.ToString

                    Dim LoteGenerar_ As String = Lote
                    Dim Saltar As Boolean = False
                    ' Lot selection. With ChLoteAsignado checked, each row uses its own column-14
                    ' lot, and a row without one is skipped and reported. Otherwise the CoLote
                    ' text is used as is, unless it is "{Según tercero interno}". In that case the
                    ' lot is picked from the row's expedition third party (two fixed codes map to
                    ' two lot patterns), and any other third party gets an empty lot.
                    If ChLoteAsignado.Checked Then
                        LoteGenerar_ = LoteFinal
                        If LoteGenerar_ = "" Then Saltar = True
                    Else
                        If Lote <> "{Según tercero interno}" Then
                        Else
                            If TerceroExpedicion = "10000001" Then
                                LoteGenerar_ = "Evnetor%"

                            ElseIf TerceroExpedicion = "10000002" Then
                                LoteGenerar_ = "Telbera%"
                            Else
                                LoteGenerar_ = ""
                            End If
                        End If
                    End If


                    Dim Interno As Boolean = False
                    Dim PesoInterno As Boolean = False
                    ' Decides whether the line goes to an internal or external delivery note. Type
                    ' 0 treats the line as internal when the requesting and expedition third
                    ' parties are equal; with ChInfo checked, the user confirms, and answering No
                    ' flips the result. Types 1 and 2 force external and internal. Type 3 is
                    ' external but flagged for internal weighing.
                    Select Case CoTipoExpedicion.SelectedIndex
                        Case 0 'Asignar a pedido interno/externo
                            If TerceroSolicitante = TerceroExpedicion Then
                                Interno = True
                                If ChInfo.Checked Then
                                    If MsgBox("Es albarán INTERNO?" & vbCrLf & "-" & TerceroSolicitante & "=" & TerceroExpedicion & "-", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    Else
                                        Interno = False
                                    End If
                                End If

                            Else
                                Interno = False
                                If ChInfo.Checked Then
                                    If MsgBox("Es albarán EXTERNO?" & vbCrLf & "-" & TerceroSolicitante & "=" & TerceroExpedicion & "-", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    Else
                                        Interno = True
                                    End If
                                End If
                            End If
                        Case 1 'Asignar a pedido externo
                            Interno = False
                        Case 2 'Asignar a pedido interno
                            Interno = True
                        Case 3 'Asignar a pedido de pesado interno

                            PesoInterno = True
                            Interno = False
                    End Select
                    Dim DstImportacion As String
                    Dim NmCoE_EtiquetaGenerar As String = NmCoE
                    ' Internal lines always go to resource "4050", and they lose the label name
                    ' unless the internal-weight box is both visible and checked. External lines
                    ' use Resource, and keep it as ResPesoInterno only for type 3.
                    If Interno Then
                        DstImportacion = "4050"
                        ResPesoInterno = DstImportacion
                        If ChPesoInterno.Visible And ChPesoInterno.Checked Then
                        Else
                            NmCoE_EtiquetaGenerar = ""
                        End If
                    Else
                        DstImportacion = Resource
                        If PesoInterno Then
                            ResPesoInterno = DstImportacion
                        Else
                            ResPesoInterno = ""

                        End If


                    End If
                    ' A row is processed only with a positive weight and a lot; otherwise one of
                    ' the two error lines is logged. COrderAnt is still updated below, so the next
                    ' row is compared against this one.
                    If OKilos > 0 And Not Saltar Then
                        Dim CodArticulo As String = CodArt
                        Dim oKilosNecesarios As Double = OKilos
                        Dim LoteGenerar As String = LoteGenerar_
                        Dim ComprobarStock As Boolean = ChComprobarStock.Checked
                        Dim Mensaje As String = ""
                        Dim Pre As String = ""
                        Dim Fla As FlistaMensajes = Nothing
                        Dim Var As String = ""

                        ' Processing continues only when HayStockKj returns True. A False result
                        ' produces no message in this loop, so the row is counted neither as
                        ' requested nor as failed.
                        Dim SinStock As Boolean = StrT.Doc.AlbV.Expediciones.HayStockKj(CodArticulo, oKilosNecesarios, LoteGenerar, ComprobarStock, Mensaje, Pre, Fla, Var)
                        If SinStock Then 'Hay stock
                            Dim MantenerOrdenKJ As Boolean = ChMantenerKjOrder.Checked
                            ' With "keep KJ order" checked, the first order created is reused for
                            ' every later row. Otherwise a new order is started whenever the order
                            ' reference changes, or when no order exists yet.
                            If MantenerOrdenKJ And COrder <> "" Then
                            Else


                                If COrderAnt <> ReferenciaPedido Or COrder = "" Then
                                    'Crear nueva orden de kg

                                    Dim KjStateId As String = _ST.Core.ParametroConfiguracion("KjStateId")
                                    ' A missing or non-numeric KjStateId configuration value falls
                                    ' back to state 20.
                                    Dim IKjStateId As Integer
                                    If IsNumeric(KjStateId) Then
                                        IKjStateId = CInt(KjStateId)
                                    Else
                                        IKjStateId = 20
                                    End If
                                    COrder = StrT.Datos.Almacen.KJ.Host.IniciarExpedicion("", DstImportacion, IKjStateId, LoteGenerar, 1, "", Fm)
                                    Fm.NuevaLinea("KJ ORDER=" & COrder)
                                End If
                            End If
                            ' Destination precedence for the document: the row's forced
                            ' destination (column 15), then the CoDestinoForzado text, then
                            ' ResPesoInterno. For an external line of types 0 or 1 with nothing
                            ' forced, this ends up empty.
                            Dim DstImportacion_Doc = CoDestinoForzado.Text

                            If DestinoForzado <> "" Then DstImportacion_Doc = DestinoForzado
                            If DstImportacion_Doc = "" Then DstImportacion_Doc = ResPesoInterno

                            ' The same EtiGeneradas and NumeroMasElevado variables are passed for
                            ' every row, so whatever the call leaves in them carries over to the
                            ' next line. Each True or False result increments the success or
                            ' failure count reported below.
                            If StrT.Doc.AlbV.Expediciones.SacarEtiquetasExpedicion(ReferenciaPedido, NumeroLinea, NmCoE_EtiquetaGenerar, COrder, EtiGeneradas, CodArticulo, LoteGenerar, oKilosNecesarios, Bultos, ChComprobarStock.Checked, Fm, Pelados, CodVariedad, CodTamano, CodImagen, ReferExpedicion, NumeroMasElevado, DstImportacion_Doc, False, ChNoDividir.Checked) Then
                                Solicitados += 1
                            Else
                                Error_Solic += 1
                            End If
                        End If
                    Else
                        If Saltar Then
                            Fm.NuevaLinea("ERROR: La fila no tiene lote asignado. Artículo: " + CodArt)
                        Else
                            Fm.NuevaLinea("ERROR: El peso debe ser mayor de cero. Artículo: " + CodArt)
                        End If
                    End If

                    COrderAnt = ReferenciaPedido
                End If
            Next
            Fm.NuevaLinea(Solicitados & " líneas de pedido solicitadas correctamente")
            If Error_Solic > 0 Then Fm.NuevaLinea(Error_Solic & " líneas de pedido con fallos en la solicitud")

            ' Second pass over the checked rows: it sums N_ETI_PREP across the line table for the
            ' order and writes that total to the header table. An order appearing on several
            ' checked rows is recalculated once per row, with the same result each time.
            For Each fila As DataGridViewRow In DataGr.DataGr.Rows
                If fila.Cells(0).Value Is Nothing Then Continue For
                Dim ReferenciaPedido As String = fila.Cells(1).Value.ToString
                If CInt(fila.Cells(0).Value) <> 0 Then
                    Dim sqlO As String = "SELECT SUM(L.N_ETI_PREP)"
                    sqlO &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L"
                    ' The order reference is quoted through PonComillas before being placed into
                    ' the SQL text.
                    sqlO &= " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(ReferenciaPedido)

                    Dim oc = _Sesion.Db.DimeValorCampos(sqlO)
                    If oc IsNot Nothing Then
                        sqlO = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET N_ETI_PREP=" & _Sesion.Db.A_Integer(oc(0)).ToString
                        sqlO &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(ReferenciaPedido)
                        _Sesion.Db.EjecutarSql(sqlO, False)
                    End If
                End If
            Next

            ' The message window is shown once, after both passes, so it covers every row's
            ' outcome.
            Fm.ShowDialog()
            Fm.Dispose()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            RellenaListaSolic()
        End Try
    End Sub


    ''' <summary>
    ''' Changing either the location or the sort combo reloads the request list.
    ''' </summary>
    Private Sub CoOrden_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoUbicacion.SelectedIndexChanged, CoOrden.SelectedIndexChanged
        RellenaListaSolic()
    End Sub

    Private Sub BEvdebexDestinos_Click(sender As Object, e As EventArgs) Handles BEvdebexDestinos.Click
        KJ_DefinirDestinos()
    End Sub

    ''' <summary>
    ''' Sets the selection cell of every grid row to 1; BNinguna sets it to 0. These are the values
    ''' the request and pre-assignment loops test.
    ''' </summary>
    Private Sub BTodas_Click(sender As Object, e As EventArgs) Handles BTodas.Click
        Try


            For Each fila As DataGridViewRow In DataGr.DataGr.Rows
                fila.Cells(0).Value = 1
            Next
            Me.Invalidate()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BNinguna_Click(sender As Object, e As EventArgs) Handles BNinguna.Click
        Try

            For Each fila As DataGridViewRow In DataGr.DataGr.Rows
                fila.Cells(0).Value = 0
            Next
            Me.Invalidate()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Pre-assigns lots from the store detail. Each checked row without a lot gets the first stock
    ''' row with the same article (column 2), enough kilos (column 5), and a lot (column 4) that
    ''' starts with the internal third party's CALIF_TERCERO, compared case-insensitively. Without
    ''' an internal third party, any lot of that article qualifies.
    ''' </summary>
    Private Sub TSB_PreasignarLotes_Click(sender As Object, e As EventArgs) Handles TSB_PreasignarLotes.Click
        Try
            Dim Filtro As String = ""
            Dim Dt As DataTable = StrT.Datos.Almacen.KJ.Host.ExportStoreDetail(True, Filtro, "A.COD_ARTICULO", True)
            If Dt Is Nothing Then
                MsgBox("El filtro actual no ha devuelto resultados en el almacén" + vbCrLf & "Filtro=" & Filtro)
                Exit Sub
            End If
            Dim Fm As New FLIstaMensajes
            Dim NSolic As Integer
            For Each fila As DataGridViewRow In DataGr.DataGr.Rows
                If _Sesion.Db.A_Boolean(fila.Cells(0).Value) Then
                    ' Rows that already have a lot in column 14 are left as they are, so running
                    ' this again only fills the remaining rows.
                    If fila.Cells(14).Value.ToString <> "" Then Continue For
                    Dim Art As String = fila.Cells(3).Value.ToString
                    Dim TerceroInterno As String = fila.Cells(13).Value.ToString
                    Dim CalificadoInterno As String = ""

                    If TerceroInterno <> "" Then CalificadoInterno = StrT.Datos.Terceros.DimeDato(TerceroInterno, "CALIF_TERCERO")
                    If Art <> "" Then
                        Dim Kilos As Double = _Sesion.Db.A_Double(fila.Cells(6).Value)
                        Dim Asignado As Boolean = False
                        For Each filaD As DataRow In Dt.Rows
                            If filaD(2).ToString = Art Then
                                ' Comprobación del lote
                                Dim KilosReal As Double = _Sesion.Db.A_Double(filaD(5))
                                Dim LoteReal As String = filaD(4).ToString
                                Dim ValidacionLote As Boolean = False
                                If CalificadoInterno <> "" Then
                                    If LoteReal.Length >= CalificadoInterno.Length Then

                                        If LoteReal.Substring(0, CalificadoInterno.Length).ToUpper = CalificadoInterno.ToUpper Then ValidacionLote = True

                                    End If
                                Else
                                    ValidacionLote = True
                                End If
                                If KilosReal >= Kilos And ValidacionLote Then
                                    fila.Cells(14).Value = filaD(4).ToString
                                    ' The assigned kilos are subtracted from the in-memory stock
                                    ' row, so later grid rows see the reduced amount. For example,
                                    ' 100 kg of stock covering a 60 kg row leaves 40 kg, and a
                                    ' second 60 kg row for the same article then falls through to
                                    ' a later stock row or is reported as not assigned.
                                    filaD(5) = KilosReal - Kilos
                                    Asignado = True
                                    NSolic += 1
                                    Exit For
                                End If
                            End If
                        Next
                        If Not Asignado Then Fm.NuevaLinea(" ** No asignado: " & Art & ":  " & Format(Kilos, _ST.Core.FormatoPeso) & "kg")
                    End If

                End If
            Next
            ' Ticking ChLoteAsignado makes the next request use the lots just written, and its
            ' handler also hides CoLote.
            If NSolic > 0 Then ChLoteAsignado.Checked = True

            Fm.NuevaLinea("")

            Fm.NuevaLinea(NSolic & " líneas asignadas correctamente")

            Fm.ShowDialog()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFEntregaIni_Click(sender As Object, e As EventArgs) Handles BFEntregaIni.Click
        Util.MostrarCalendario(TFEntregaIni, "")
    End Sub

    Private Sub BFEntregaFin_Click(sender As Object, e As EventArgs) Handles BFEntregaFin.Click
        Util.MostrarCalendario(TFEntregaFin, "")
    End Sub

    Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCliente, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub

    Private Sub BCodArt_Click(sender As Object, e As EventArgs) Handles BCodArt.Click
        StrT.Datos.Articulos.Seleccionar(TCodArt, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub BTerceroInterno_Click(sender As Object, e As EventArgs) Handles BTerceroInterno.Click
        _ST.Core.Empresa.Terceros.SeleccionarTercerosInternos(TTerceroInterno, True)
    End Sub

    Private Sub ChLoteAsignado_CheckedChanged(sender As Object, e As EventArgs) Handles ChLoteAsignado.CheckedChanged
        ' CoLote is shown only while lots are not taken from the grid, because the request ignores
        ' it when ChLoteAsignado is checked.
        CoLote.Visible = Not ChLoteAsignado.Checked
    End Sub

    ''' <summary>
    ''' After the destination groups are edited, CoDestinoForzado is cleared and refilled from
    ''' TB_KJ_DESTINOS_GRUPOS, so new or renamed groups are available at once as forced
    ''' destinations.
    ''' </summary>
    Private Sub BEvdebexDestinosGrupos_Click(sender As Object, e As EventArgs) Handles BEvdebexDestinosGrupos.Click
        Try
            KJ_DefinirDestinosGrupos()

            CoDestinoForzado.Items.Clear()
            _Sesion.Db.Combo_Rellenar("SELECT Grupo,Descripcion FROM TB_KJ_DESTINOS_GRUPOS ORDER BY Grupo ", CoDestinoForzado, 15, True)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub TabStockKJ_Click(sender As Object, e As EventArgs) Handles TabStockKJ.Click

    End Sub
End Class
End Namespace
