' A partial Windows Forms class that wires the list screen's menus, toolbar buttons and filter
' controls to actions on traceability elements. Bulk actions take the grid selection through
' Seleccion, which forces the first column to be named ID. They pass it with DimeTabla and LInfo
' to StrT.Datos.CambiarSeleccion, along with the target field, a label and sometimes a fixed
' value. Single-row actions read the current row's Id with StrT.Datos.Grid.Actual and, in most
' handlers, do nothing when it is empty. Every filter checkbox and location radio ends in
' MostrarFiltros, and picker buttons fill their own text box from a selection screen or calendar.
Namespace StrTrazabilidad
Partial Public Class FElementosLista
    Inherits System.Windows.Forms.Form

    Private Sub SelCambiarArticuloMenuItem_Click(sender As Object, e As EventArgs) Handles SelCambiarArticuloMenuItem.Click
        Try
            ' Bulk change of COD_ARTICULO on the selected rows. The final "ID" argument names the
            ' key column, which Seleccion guarantees by renaming the grid's first column.
            StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "COD_ARTICULO", "Código de artículo", True, "", "", "ID", LInfo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub SelCambiarUbicacionMenuItem_Click(sender As Object, e As EventArgs) Handles SelCambiarUbicacionMenuItem.Click
        Try
            Dim Ubi As String = ""
            ' The typed text goes to CambiarUbicacion unchanged. The word NULL in the prompt is
            ' not handled here, so its meaning depends on that call.
            If SW.Util.StrInputBox("Ubicación: (NULL para ninguna)", Ubi, False, False, "", False, False, False, False) Then
                ' Each row is processed on its own with no confirmation. Seleccion has already
                ' renamed column 0 to ID, so dr(0) is the element identifier.
                For Each dr As DataRow In Seleccion.Rows
                    Dim Id As String = dr(0).ToString
                    ' Rows with an empty identifier are skipped instead of being sent to
                    ' CambiarUbicacion.
                    If Id <> "" Then _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(Id, Ubi, False, "", "", "")
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the grid selection only when its first column is an accepted key name, so every
    ''' caller can treat column 0 as the element id. The name is upper-cased before matching, so
    ''' "Codigo" becomes CODIGO and is accepted and renamed to ID, while "Articulo" shows a message
    ''' and yields Nothing. A Nothing selection from the grid is passed through as is, and any
    ''' exception is reported and also yields Nothing.
    ''' </summary>
    Private Function Seleccion() As DataTable
        Try
            Dim tSel As DataTable = _StrGrid.Seleccion
            If Not tSel Is Nothing Then
                Select Case tSel.Columns(0).ColumnName.ToUpper
                    Case "ID", "CÓDIGO", "CODIGO", "COD", "PALET"
                        ' Renaming to ID is needed because the CambiarSeleccion calls in this
                        ' class pass "ID" as the key column name.
                        tSel.Columns(0).ColumnName = "ID"
                        Return tSel
                    Case Else
                        MsgBox("La primera columna debería ser el ID")
                        Return Nothing
                End Select
            Else
                Return tSel
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    Private Sub SelCambiarValorDeCampoMenuItem_Click(sender As Object, e As EventArgs) Handles SelCambiarValorDeCampoMenuItem.Click
        Try
            Dim Campo As String = ""
            ' Free-text field name from the user, sent as the column to change with an empty
            ' label. No check is made that the column exists before CambiarSeleccion runs.
            If SW.Util.StrInputBox("Campo cuyo valor desea cambiar", Campo, False, False, "", False, False, False, False) Then
                If StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), Campo, "", True, "", "", "ID", LInfo) > 0 Then
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub ActualEditarMenuItem_Click(sender As Object, e As EventArgs) Handles ActualEditarMenuItem.Click, TSB_Editar.Click
        Try
            ' Id of the grid's current row, used for both editor screens below.
            Dim Id As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            Dim TablaE As String = TST_Tabla.Text
            ' The ELEMPROC list is edited through ELEM_RECEPCION, so the editor opens the
            ' reception record for that id. Any other table name is passed through as shown in
            ' TST_Tabla.
            If TablaE.ToUpper = "ELEMPROC" Then TablaE = "ELEM_RECEPCION"
            ' No empty-Id check here, unlike the other current-row actions, and any exception
            ' below is reported through MostrarError.
            _ST.Core.Empresa.ProduccionElementos.WinPantallaEditarId(Id)
            ' Runs after WinPantallaEditarId, with the possibly remapped table name.
            Elemento.PantallaEditar(Id, TablaE)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImprimirInformeMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirInformeMenuItem.Click
        Try
            ' Params(3) allocates four entries, indices 0 to 3. Only 0 and 1 are filled below, so
            ' 2 and 3 remain Nothing.
            Dim Params(3) As String
            Params(0) = "TablaP=" & DimeTabla()
            Params(1) = "Filtro=" & DimeFiltro()

            ' Report group "PT", with the current filter passed both directly and inside Params as
            ' Filtro=.
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("PT", DimeFiltro, Params)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub RehacerListaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RehacerListaToolStripMenuItem.Click, TSB_RehacerLista.Click
        ' Reloads the list from the current filters. This handler has no Try, so errors from
        ' RellenaLV are not routed through MostrarError.
        RellenaLV()
    End Sub

    Private Sub CerrarPantallaMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarPantallaMenuItem.Click, TSB_Cerrar.Click
        Try
            Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ActualBorrarMenuItem_Click(sender As Object, e As EventArgs) Handles ActualBorrarMenuItem.Click, TSB_Borrar.Click
        Try
            Dim Id As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            ' Deletion happens only for a non-empty current Id. The list is then reloaded so the
            ' removed row no longer appears in the grid.
            If Id <> "" Then
                _ST.Core.Empresa.ProduccionElementos.BorrarElemento(Id, True, "", True, False, False, True, "")
                RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        ' Shows the print submenu as a popup over toolstrip TS1, eight button-widths from its left
        ' edge and level with its top.
        SW.Form.Control.__Menu.__PopUp(TS1, ImprimirMenuItem, TSB_Imprimir.Width * 8, TS1.Top)
    End Sub

    Private Sub CopiarCompletoMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarCompletoMenuItem.Click, TSB_Copiar.Click
        ' Copies the whole grid. Both flags are False.
        _StrGrid.Copiar(False, False)
    End Sub

    Private Sub CoDestino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDestino.SelectedIndexChanged
        ' This and the other filter checkbox handlers below only call MostrarFiltros, so the
        ' visible filter controls follow each change of destination or element type.
        MostrarFiltros()
    End Sub

    Private Sub ChMatanza_CheckedChanged(sender As Object, e As EventArgs) Handles ChMatanza.CheckedChanged
        MostrarFiltros()
    End Sub

    Private Sub BProveedor_Click(sender As Object, e As EventArgs) Handles BProveedor.Click
        ' Fills TProveedor from a third-party picker limited to type "P".
        StrT.Datos.Terceros.SeleccionarTercerosPorTipo(TProveedor, "P", "", False, "", "", "", "", "", "", "", False, "", "", "")
    End Sub
    Private Sub BMarca_Click(sender As Object, e As EventArgs) Handles BMarca.Click
        ' Brand picker writes into TMarca. The braced tokens are passed literally as format and
        ' option strings to the selection screen.
        _ST.Core.Empresa.Marcas.WinPantallaSeleccionar(TMarca, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub BOperario_Click(sender As Object, e As EventArgs) Handles BOperario.Click
        _ST.Core.Empresa.Personal.WinPantallaSeleccionarOperario(TOperario, True)
    End Sub

    Private Sub ChCompras_CheckedChanged(sender As Object, e As EventArgs) Handles ChCompras.CheckedChanged
        MostrarFiltros()
    End Sub

    Private Sub ChEntrTransformacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChEntrTransformacion.CheckedChanged
        MostrarFiltros()
    End Sub

    Private Sub ChAgrupacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgrupacion.CheckedChanged
        MostrarFiltros()
    End Sub

    Private Sub ChProduccion_CheckedChanged(sender As Object, e As EventArgs) Handles ChProduccion.CheckedChanged
        MostrarFiltros()
    End Sub

    Private Sub ChVenta_CheckedChanged(sender As Object, e As EventArgs) Handles ChVenta.CheckedChanged
        MostrarFiltros()
    End Sub
    ''' <summary>
    ''' One handler serves all six location radios, so it runs for both the radio being cleared and
    ''' the one being set. ChDeposito is shown only while the warehouse option is checked.
    ''' </summary>
    Private Sub RaUbicaAlmacen_CheckedChanged(sender As Object, e As EventArgs) Handles RaUbicaTodos.CheckedChanged, RaUbicaTransf.CheckedChanged, RaUbicaAlmacen.CheckedChanged, RaUbicaVendido.CheckedChanged, RaUbicaProducido.CheckedChanged, RaUbicaRecepcion.CheckedChanged
        ChDeposito.Visible = RaUbicaAlmacen.Checked
        MostrarFiltros()
    End Sub

    Private Sub ChEscaner_CheckedChanged(sender As Object, e As EventArgs) Handles ChEscaner.CheckedChanged
        ' Informational message only, shown when the box is checked, not when it is cleared.
        If ChEscaner.Checked Then
            MsgBox("Se utilizará la fecha en que se escaneó la entrada a transformación")
        End If
    End Sub

    Private Sub BSeriePr_Click(sender As Object, e As EventArgs) Handles BSeriePr.Click
        ' The three series buttons share one picker call and differ only in the text box that
        ' receives the chosen code.
        _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(TSeriePr, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub BSeriePrDestino_Click(sender As Object, e As EventArgs) Handles BSeriePrDestino.Click
        _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(TSeriePrDestino, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub BSeriePrOrigen_Click(sender As Object, e As EventArgs) Handles BSeriePrOrigen.Click
        _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(TSeriePrOrigen, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub BDespiece_Click(sender As Object, e As EventArgs) Handles BDespiece.Click
        StrT.Datos.Produccion.SeleccionarDespiece(TDespiece, True)
    End Sub

    Private Sub BFCadDesde_Click(sender As Object, e As EventArgs) Handles BFCadDesde.Click
        ' Each date button opens the calendar bound to its matching from/to text box.
        SW.Util.MostrarCalendario(TFCadDesde, "")
    End Sub
    Private Sub BFCadHasta_Click(sender As Object, e As EventArgs) Handles BFCadHasta.Click
        SW.Util.MostrarCalendario(TFCadHasta, "")
    End Sub
    Private Sub BFPrefDesde_Click(sender As Object, e As EventArgs) Handles BFPrefDesde.Click
        SW.Util.MostrarCalendario(TFPrefDesde, "")
    End Sub
    Private Sub BFPrefHasta_Click(sender As Object, e As EventArgs) Handles BFPrefHasta.Click
        SW.Util.MostrarCalendario(TFPrefHasta, "")
    End Sub
    Private Sub TSB_SelCambiarMarca_Click(sender As Object, e As EventArgs) Handles TSB_SelCambiarMarca.Click
        Try
            ' Bulk change of MARCA, with errors reported through MostrarError.
            StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "MARCA", "Marca", True, "", "", "ID", LInfo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSM_SelCambiarPaisOrigen_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarPaisOrigen.Click
        ' This and the similar selection handlers without Try let exceptions from Seleccion or
        ' CambiarSeleccion propagate out of the event handler.
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "PAIS_ORIGEN", "Pais origen", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarPaisCrianza_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarPaisCrianza.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "PAIS_CRIANZA", "Pais crianza", True, "", "", "ID", LInfo)
    End Sub
    Private Sub ActualListaProcesosMenuItem_Click(sender As Object, e As EventArgs) Handles ActualListaProcesosMenuItem.Click
        Try
            Dim Id As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            ' Passes the current Id through; MostrarProcesos itself ignores an empty one.
            MostrarProcesos(Id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the TB_PROCESO_SEG rows for one element, ordered by ORDEN, in a generic data grid
    ''' form. It returns True once the list has been shown. For an empty Id or after a reported
    ''' exception no Return runs, so the Boolean default False comes back. Id is declared ByRef but
    ''' is not assigned here.
    ''' </summary>
    Public Function MostrarProcesos(ByRef Id As String) As Boolean
        Try
            If Id <> "" Then
                ' PonComillas is used to quote the Id before it is placed into the WHERE clause.
                Dim Sql As String = "SELECT * FROM TB_PROCESO_SEG WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id) & " ORDER BY ORDEN"
                Dim FrmDatos As New SW.FGrDatos()
                FrmDatos.MostrarLista(_Sesion.Db, Sql, "Procesos de " & Id, False, False, False, True, False, Nothing)

                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSM_SelCambiarSerieOrigen_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarSerieOrigen.Click
        ' Origin and destination series, lots and lot2 values below are each changed with their
        ' own column name and label. They use the same selection and key column as the other bulk
        ' changes.
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "SeriePrOrigen", "Serie de producción origen", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarSerieDestino_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarSerieDestino.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "SeriePrDestino", "Serie de producción destino", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarLoteOrigen_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarLoteOrigen.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "LoteOrigen", "Lote origen", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarLoteDestino_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarLoteDestino.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "LoteDestino", "Lote destino", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarLote2Origen_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarLote2Origen.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "LOTE2Origen", "Lote2 origen", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarLote2Destino_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarLote2Destino.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "LOTE2Destino", "Lote2 destino", True, "", "", "ID", LInfo)
    End Sub
    Private Sub ModificarDatosDeListaActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarDatosDeListaActualToolStripMenuItem.Click
        Try
            ' Opens a record editor over the rows matching the current filter in ELEM_RECEPCION.
            ' The editor is limited to this fixed comma-separated column list, which starts with
            ' ID.
            _ST.Core.Empresa.ProduccionElementos.WinPantallaEditarRegistros(DimeFiltro, "ID,COD_ARTICULO,CLASIFICACION,TARA,PESO_BRUTO,PAIS_ORIGEN,FECHA_NACIMIENTO,PAIS_CRIANZA,PAIS_SACRIFICIO,NRS_MATADERO,FECHA_MATANZA,ORDEN,CROTAL,CROTAL_PROPIO,SEXO", "ELEM_RECEPCION")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_CambiarFechaEntrada_Click(sender As Object, e As EventArgs) Handles TSM_CambiarFechaEntrada.Click
        ' FECHA_ENTRADA is changed first. FechaDestino is updated only when that call returns a
        ' non-zero result, and then with the fifth argument False. If the first call returns 0,
        ' FechaDestino is left untouched. Seleccion is evaluated again for the second call.
        If StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "FECHA_ENTRADA", "Fecha de entrada a transformación", True, "", "", "ID", LInfo) <> 0 Then
            StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "FechaDestino", "Fecha de entrada a transformación", False, "", "", "ID", LInfo)
        End If
    End Sub
    Private Sub TSM_SelCambiarFechaOrigen_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarFechaOrigen.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "FechaOrigen", "Fecha origen", True, "", "", "ID", LInfo)
    End Sub

    Private Sub TSM_SelCambiarFechaDestino_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarFechaDestino.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "FechaDestino", "Fecha destino", True, "", "", "ID", LInfo)
    End Sub

    Private Sub TSM_SelCambiarFechaProd_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarFechaProd.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "FECHA_PROD", "Fecha de producción", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarFechaRec_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarFechaRec.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "FechaRec", "Fecha de recepción", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarPrecioCompra_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarPrecioCompra.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "PRECIO_COMPRA", "Precio compra", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarPrecioTransf_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarPrecioTransf.Click
        ' The menu item for the transform price writes column COSTE_DESH_KG.
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "COSTE_DESH_KG", "Coste/kg deshuesador", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarPrecioVenta_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarPrecioVenta.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "PrecioVenta", "Precio venta", True, "", "", "ID", LInfo)
    End Sub
    Private Sub TSM_SelCambiarPrecioOtrosCostes_Click(sender As Object, e As EventArgs) Handles TSM_SelCambiarPrecioOtrosCostes.Click
        StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "COSTE_VAR_KG", "Coste/kg otros", True, "", "", "ID", LInfo)
    End Sub
    Private Sub DividorElementoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DividorElementoToolStripMenuItem.Click, TSB_Dividir.Click
        Try
            Dim Id As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            If Id <> "" Then
                ' Splits only the current element. The list is not reloaded afterwards, unlike
                ' after deletion.
                StrT.Operaciones.DividirElementos(Id, False)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_SelMarcarComoFinalizados_Click(sender As Object, e As EventArgs) Handles TSM_SelMarcarComoFinalizados.Click
        Try
            ' Sets CH_FINALIZADO to the fixed value 1 for the selection. Any exception is
            ' reported through MostrarError.
            StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "CH_FINALIZADO", "Finalizado", True, "1", "", "ID", LInfo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_SelMarcarComoPteFinalizar_Click(sender As Object, e As EventArgs) Handles TSM_SelMarcarComoPteFinalizar.Click
        Try
            ' Sets CH_FINALIZADO back to 0. Any exception is reported through MostrarError, as with
            ' marking finished.
            StrT.Datos.CambiarSeleccion(Seleccion(), DimeTabla(), "CH_FINALIZADO", "Finalizado", True, "0", "", "ID", LInfo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_MostrarIncidencias_Click(sender As Object, e As EventArgs) Handles TSM_MostrarIncidencias.Click
        Try
            Dim Id As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            If Id <> "" Then
                ' Shows the incident list filtered by the current element Id.
                _ST.Core.Empresa.Produccion.Incidencias.WinPantallaListaIncidencias(Id, 0, "")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends the selection to waste after a Yes/No confirmation. A row is assigned only if it has
    ''' no FECHA_ENTRADA yet. The other rows are logged in a message list, shown at the end with a
    ''' count. For example, with 5 selected rows, of which 1 is already transformed and 1 updates 0
    ''' records, N ends at 3 and the dialog shows two problem lines plus "3 elementos asignados".
    ''' </summary>
    Private Sub AsignarAMermaMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionAsignarAMermasMenuItem.Click
        Try
            If MsgBox("Se va a asignar la selección a mermas.¿Está seguro?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                SW.Util.DarMensaje("Operación cancelada")
                ' Exit Sub is inside the Try, so the Finally block still runs and resets the
                ' cursor.
                Exit Sub
            End If
            Dim N As Integer = 0
            Dim ElemNoEncontrados As New SW.FListaMensajes()
            Cursor.Current = Cursors.WaitCursor
            For Each dr As DataRow In Seleccion.Rows
                Dim Id As String = dr(0).ToString
                If Id <> "" Then
                    ' An empty FECHA_ENTRADA is the only condition that lets a row be reassigned
                    ' to waste.
                    Dim FechaE As String = Elemento.DimeDato(Id, "FECHA_ENTRADA", "")
                    If FechaE = "" Then
                        ' The WHERE and the new values use tab-separated name/value pairs. Each
                        ' text value is quoted with PonComillas and the date goes through A_Fecha.
                        Dim Where As String = "ID" & vbTab & _Sesion.Db.SQL.PonComillas(Id)
                        ' Sets FECHA_ENTRADA to the session date _ST.Core.Fecha, LOTE to 0,
                        ' COD_PERSONAL to MERMA and COD_ARTICULO to MERMAS. A return of 0 counts
                        ' as not found, and any other value increments N.
                        If _Sesion.Db.CambiarValorDeCampo("ELEM_RECEPCION", Where, "FECHA_ENTRADA" & vbTab & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha, False) & vbTab & "LOTE" & vbTab & "0" & vbTab & "COD_PERSONAL" & vbTab & _Sesion.Db.SQL.PonComillas("MERMA") & vbTab & "COD_ARTICULO" & vbTab & _Sesion.Db.SQL.PonComillas("MERMAS"), False) = 0 Then
                            ElemNoEncontrados.NuevaLinea("Id no encontrado en los elementos recepcionados")
                        Else
                            N += 1
                        End If
                    Else
                        ElemNoEncontrados.NuevaLinea("El ID " & Id & " estaba transformado el día " & FechaE)
                    End If
                End If
            Next
            ' The summary line is added even when nothing was assigned, so the dialog always
            ' appears once the loop finishes.
            ElemNoEncontrados.NuevaLinea(N & " elementos asignados")
            ElemNoEncontrados.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            ' Restores the cursor after success, after an exception, and after the early cancel
            ' exit.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub AsignarAAlbaranDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarAPedidoDeVentaToolStripMenuItem.Click, SeleccionAsignarAAlbaranVentaMenuItem.Click
        Try
            ' Both the sales order and the delivery note menu items run this same expedition call
            ' over the selection.
            _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(Seleccion(), "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_VerOrigen_Click(sender As Object, e As EventArgs) Handles TSB_VerOrigen.Click
        Try
            Dim Id As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            ' Views where the current element came from, and is skipped when no row is current.
            If Id <> "" Then Elemento.VerOrigen(Id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_VerDestino_Click(sender As Object, e As EventArgs) Handles TSB_VerDestino.Click
        Try
            Dim Id As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            ' Views where the current element went, and is skipped when no row is current.
            If Id <> "" Then Elemento.VerDestino(Id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


End Class
End Namespace
