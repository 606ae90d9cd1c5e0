' The form's menu and control handlers act on the rows of the Seleccion table, whose first column
' holds an element ID. They print grouping and element labels, copy pasted tab-separated values
' into ELEM_RECEPCION columns, request elements from the external warehouse after an older-stock
' check, move rows to a backup database, assign tariff prices, and change weights or flags. Most
' handlers follow one shape: ask for confirmation or parameters, loop over Seleccion skipping
' empty IDs, count results, then report them in a message box or an SW.FListaMensajes list.
' Grouping controls switch actions on or off and refill the list through RellenaLV, which other
' handlers also call after changes. Handler exceptions go to MostrarError instead of propagating.
Imports DorraLor
Imports StrExtensiones.Extensiones
Imports CalriRia.__Core.__Empresa.__Almacen
Imports CalriRia.__Core.__Utilidades
Imports CalriRia.__Core.__Utilidades.__Etiquetado
Imports StrTrazabilidad.StrT.Datos
Imports SW.Form.Control
Imports SW.Str30
Imports SW.Util
Imports SL
Imports CalriRia.__Core.__Empresa
Imports StrTrazabilidad.StrT
Namespace StrTrazabilidad
Partial Public Class FElementosLista
    Inherits System.Windows.Forms.Form

#Region "Etiquetas de agrupación"
    ''' <summary>
    ''' Prints one grouping label per distinct box code (EsCaja True) or pallet (EsCaja False) among
    ''' the selected elements. It returns False when label selection is declined, and also after an
    ''' exception, because the Catch path reaches End Function with the Boolean default.
    ''' </summary>
    Private Function SacarEtiquetasAgrupacion(ByVal EsCaja As Boolean) As Boolean
        Try
            Dim Impresora As String = ""
            Dim Port As String = ""

            ' The printer is chosen once, before the loop. If the choice is declined, nothing
            ' prints.
            If EsCaja Then
                If Not _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(TiposEtiqueta.Agrupacion_caja, Impresora, Port) Then
                    Return False
                End If
            Else
                If Not _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(TiposEtiqueta.Agrupacion_palet, Impresora, Port) Then
                    Return False
                End If
            End If

            ' Etiquetados is used from index 1 and index 0 stays empty, so NEtiquetados is both
            ' the count and the last used index. Example: selected rows with refs A, B, A leave
            ' {"", A, B} with NEtiquetados = 2, and two labels print.
            Dim Etiquetados(0) As String
            Dim NEtiquetados As Integer = 0
            For Each fila As DataRow In Seleccion.Rows
                Dim ID As String = fila.Item(0).ToString
                If ID <> "" Then
                    Dim E As New Elemento()
                    E.CargarDatos(ID)
                    Dim CP As String = E.CodPedidoVenta
                    Dim Ref As String
                    ' The grouping key is the box code for box labels and the pallet for pallet
                    ' labels.
                    If EsCaja Then
                        Ref = E.CodCaja
                    Else
                        Ref = E.Palet
                    End If

                    ' Elements with no box or pallet are skipped and do not count toward the
                    ' total.
                    If Ref <> "" Then
                        Dim Existe As Boolean = False
                        ' A linear scan over refs already printed, with no early exit, so the work
                        ' grows with the square of the number of distinct refs.
                        For i = 1 To NEtiquetados
                            If Etiquetados(i) = Ref Then
                                Existe = True
                            End If
                        Next
                        If Not Existe Then
                            ' The count is raised first and the array is resized with Preserve, so
                            ' earlier refs survive and the new ref lands in the new last slot.
                            NEtiquetados += 1
                            ReDim Preserve Etiquetados(NEtiquetados)
                            Etiquetados(NEtiquetados) = Ref
                            ' The order code comes from the first selected element that carries
                            ' this ref. Later elements with the same ref are never printed, even
                            ' if their order differs.
                            _ST.Core.Empresa.ProduccionAgrupaciones.SacarEtiquetaAgrupacion(Ref, CP, False, "", Impresora, EsCaja, "")
                        End If
                    End If
                End If
            Next
            ' The total counts distinct refs labelled, not selected rows.
            MsgBox(NEtiquetados & " etiquetas generadas")
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region

#Region "Etiquetas"

    ''' <summary>
    ''' Prints only the element label, without cutting labels.
    ''' </summary>
    Private Sub DelElementoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DelElementoToolStripMenuItem.Click
        SacarEtiquetas(True, False)
    End Sub

    ''' <summary>
    ''' DelElemento prints each element's own label and DelDespiece prints its cutting piece labels.
    ''' A printer is requested only when DelElemento is True, and returning False means that request
    ''' was declined or an exception occurred.
    ''' </summary>
    Private Function SacarEtiquetas(ByVal DelElemento As Boolean, ByVal DelDespiece As Boolean) As Boolean
        Try
            'Saca la etiqueta de despiece
            Dim Impresora As String = ""
            Dim Port As String = ""
            If DelElemento Then
                If Not _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(TiposEtiqueta.Despiece, Impresora, Port) Then
                    Return False
                End If
            End If
            ' These strings are declared outside the loop, so the same two variables reach every
            ' EtiquetarPiezasRecepcion call for the whole selection.
            Dim Etiquetados As String = ""
            Dim EtiquetadosDespiece As String = ""
            Dim EtiquetadosPiezas As String = ""
            Dim Total As Integer = 0
            For Each fila As DataRow In Seleccion.Rows
                Dim ID As String = fila.Item(0).ToString
                If ID <> "" Then
                    'Etiquetado del elemento
                    Dim E As New Elemento
                    ' A blank table box loads the element from the default source. Otherwise the
                    ' typed table name is used, and the same text is passed on to SacarEtiqueta.
                    If TST_Tabla.Text.Trim = "" Then
                        E.CargarDatos(ID)
                    Else
                        E.CargarDatos(ID, TST_Tabla.Text)
                    End If
                    Dim Tipo As TiposEtiqueta
                    'Determina el tipo de etiqueta del elemento a partir de su origen
                    Select Case E.Origen
                        Case "Matanza"
                            Tipo = TiposEtiqueta.Matanza
                        Case "Recepcion"
                            Tipo = TiposEtiqueta.Recepcion
                        Case Else
                            Tipo = TiposEtiqueta.Despiece
                    End Select
                    If DelElemento Then
                        E.SacarEtiqueta(Tipo, Impresora, Port, 1, TST_Tabla.Text)
                    End If

                    'Etiqueta de despiece
                    If DelDespiece Then
                        StrTrazabilidad.StrT.Etiquetas.EtiquetarPiezasRecepcion(ID, EtiquetadosDespiece, EtiquetadosPiezas)
                    End If
                    ' Every non-empty ID counts, whichever labels were actually requested for it.
                    Total += 1
                End If
            Next
            MsgBox(Total & " elementos etiquetados")
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Private Sub ElementoDespieceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ElementoDespieceToolStripMenuItem.Click
        SacarEtiquetas(True, True)
    End Sub
#End Region

    ''' <summary>
    ''' Matches pasted rows to selected elements by a key column, then writes the row's remaining
    ''' cells into the listed columns of ELEM_RECEPCION. If any of the three prompts is cancelled,
    ''' nothing is updated and the final message reports 0.
    ''' </summary>
    Private Sub PegarValoresDeCamposPegandoDesdeExcel_Click(sender As Object, e As EventArgs) Handles PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem.Click
        Try
            Dim actualizados As Integer = 0
            Dim Campo1 As String = "ORDEN"
            Dim camposrelacion As String = "CROTAL,PAIS_ORIGEN,PAIS_CRIANZA,PAIS_SACRIFICIO,NRS_MATADERO"
            ' The defaults shown are the key field ORDEN and five target columns. The edited
            ' values are then used as typed.
            If StrInputBox("Nombre de campo que relaciona: ID,ORDEN", Campo1) Then

                If StrInputBox("Nombre de los campo cuyos valores pegará desde Excel (ordenados):", camposrelacion) Then

                    Dim texto As String = ""
                    If StrInputBox("Pegue aquí los valores", texto, False, False, "", False, True) Then

                        'El texto copiado de excel llega de la siguiente forma:
                        'Cada celda esta separada con el caracter tabulador
                        'Cada celda puede constar de varias lineas
                        'Cada fila (grupo de celdas) está separada por el carácter cambio de linea "\r\n"
                        While texto <> ""
                            ' CRLF is reduced to CR so each row can be split on one character.
                            ' VCad is relied on to return the text up to the separator and shorten
                            ' its first argument, because this While loop ends only when texto
                            ' becomes empty.
                            texto = texto.Replace(vbNewLine, vbCr)
                            Dim Fila As String = SL.Datos.VCad(texto, vbCr)
                            If Fila <> "" Then
                                Fila = Fila.Trim
                                If Fila <> "" Then
                                    ' The first cell is the key value. After this call, Fila keeps
                                    ' the remaining cells, which must follow the order of the
                                    ' names in camposrelacion.
                                    Dim Valores As String = SL.Datos.VCad(Fila, vbTab)
                                    If Valores <> "" Then
                                        ' Each pasted row is checked against every selected
                                        ' element with one SELECT per element. A key value shared
                                        ' by several selected elements updates all of them.
                                        For Each F As DataRow In Seleccion.Rows
                                            Dim ID As String = F(0).ToString
                                            If ID <> "" Then
                                                ' The key column name goes through NombreColumna,
                                                ' and the ID has its quotes doubled before being
                                                ' placed in the literal.
                                                Dim sql As String = "SELECT " & NombreColumna(Campo1) & " FROM ELEM_RECEPCION WHERE ID='" & ID.Replace("'", "''") & "'"
                                                Dim B() = _Sesion.Db.DimeValorCampos(sql)
                                                If B IsNot Nothing Then
                                                    If Not IsDBNull(B(0)) Then
                                                        ' The match compares text. Example: a stored 12
                                                        ' matches the cell "12" but not "012" or "12.0".
                                                        If B(0).ToString = Valores Then 'Ha encontrado coincidencia
                                                            ' Working on a copy keeps Fila whole, so a second
                                                            ' matching element receives the same cells from the
                                                            ' start.
                                                            Dim Vr As String = Fila
                                                            Dim Campos As String = camposrelacion
                                                            Dim coma As Boolean = False
                                                            sql = "UPDATE ELEM_RECEPCION SET "
                                                            While Campos <> ""
                                                                If coma Then sql += ","
                                                                Dim camp As String = SL.Datos.VCad(Campos, ",")
                                                                ' Valores is reused to hold each quoted cell.
                                                                ' Example: O'Neil becomes 'O''Neil', and an empty
                                                                ' cell becomes NULL instead of ''.
                                                                Valores = "'" & SL.Datos.VCad(Vr, vbTab).Replace("'", "''") & "'"
                                                                If Valores = "''" Then Valores = "NULL"
                                                                sql += NombreColumna(camp) + "=" + Valores
                                                                coma = True
                                                            End While
                                                            sql += " WHERE ID='" & ID.Replace("'", "''") & "'"

                                                            ' The total sums whatever EjecutarSql returns for
                                                            ' each UPDATE, and that sum is what the final
                                                            ' message reports.
                                                            actualizados += _Sesion.Db.EjecutarSql(sql)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        End While
                    End If
                End If
            End If
            MsgBox(actualizados & " registros afectados")
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Brackets a column name for SQL. One outer pair of brackets is removed and its doubled ]] is
    ''' undone first, so already bracketed input is not wrapped twice. Example: ORDEN gives [ORDEN],
    ''' and [A]]B] gives [A]]B] again.
    ''' </summary>
    Private Shared Function NombreColumna(ByVal Nombre As String) As String
        Dim N As String = Nombre.Trim
        ' The Length check stops a lone "[" (which both starts and ends with a bracket) from
        ' reaching Substring(1, -1).
        If N.StartsWith("[") AndAlso N.EndsWith("]") AndAlso N.Length >= 2 Then
            N = N.Substring(1, N.Length - 2).Replace("]]", "]")
        End If
        Return "[" & N.Replace("]", "]]") & "]"
    End Function

#Region "MECALUX"
    ''' <summary>
    ''' Asks the external warehouse for each selected element after confirmation and a template
    ''' choice. It first warns when older stock of the same article exists at the same location,
    ''' then moves each successful element to the exit location.
    ''' </summary>
    Private Sub GenerarArchivoDeExpediciónMECALUXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarArchivoDeExpediciónMECALUXToolStripMenuItem.Click, SeleccionGenerarArchivoMECALUXMenuItem.Click
        Try

            If MsgBox("Se va a solicitar la selección al almacén de MECALUX.¿Está seguro?", vbYesNo) = vbNo Then
                DarMensaje("Operación cancelada")
                Return
            End If

            Dim Plantilla As String
            Dim Palet As Boolean
            ' In grouped mode only pallet grouping is supported. Grouped mode without pallets
            ' returns with no message.
            If RaAgrupados.Checked Then
                If ChAgruparPalet.Checked Then
                    Palet = True
                    Plantilla = _ST.Core.ParametroConfiguracion("MecaluxSolicitaPalet")
                Else
                    Return
                End If
            Else
                Plantilla = _ST.Core.ParametroConfiguracion("MecaluxSolicitarElem")
                Palet = False
            End If

            ' The configured template is only a default. Clearing the box ends the handler
            ' silently.
            Plantilla = InputBox("Plantilla:", , Plantilla)
            If Plantilla <> "" Then
                Dim Asignados As Integer = 0


                ' This list is used only to show the final assigned count.
                Dim ListaAdvertencias = New SW.FListaMensajes
                Cursor.Current = Cursors.WaitCursor

                'Comprobaciones 
                Dim ListaImportaciones = New SW.FListaMensajes
                Dim HayFallo As Boolean
                For Each fila As DataRow In Seleccion.Rows
                    Dim ID As String = fila.Item(0).ToString
                    If ID <> "" Then
                        ' Rows missing from ELEM_RECEPCION are listed and mark the batch as having
                        ' problems.
                        Dim sql As String = "SELECT COD_ARTICULO, FECHA_PROD, COD_UBICACION FROM ELEM_RECEPCION WHERE ID=" & _Sesion.Db.SQL.PonComillas(ID)
                        Dim R As DataRow = _Sesion.Db.DimeDataRow(sql)
                        If R Is Nothing Then
                            ListaImportaciones.NuevaLinea("No encontrado: " & ID)
                            HayFallo = True
                        Else
                            ' The older-stock check runs only when FECHA_PROD holds a date.
                            If IsDate(R(1)) Then
                                Dim Art As String = R(0).ToString
                                Dim Fecha As Date = R(1)
                                Dim Ubi As String = R(2).ToString
                                ' Counts elements bound for the warehouse with the same article
                                ' and location and a strictly earlier production date. Example: an
                                ' element produced on the 10th, with two matching elements from
                                ' the 8th and 9th, gives N = 2 and adds a warning line. Same-day
                                ' elements, including the element itself, are not counted.
                                sql = "SELECT COUNT(ID) FROM ELEM_RECEPCION WHERE Destino='Almacen'"
                                sql += " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(Art)
                                sql += " AND COD_UBICACION=" & _Sesion.Db.SQL.PonComillas(Ubi)
                                sql += " AND FECHA_PROD<" & _Sesion.Db.SQL.A_Fecha(Fecha)
                                Dim N As Integer = _Sesion.Db.DimeValorCampo(sql).A_Integer
                                If N > 0 Then
                                    ListaImportaciones.NuevaLinea("HAY " & N & " ELEMENTOS DEL ARTÍCULO " & Art & " MAS ANTIGUOS")
                                    HayFallo = True
                                End If

                            End If

                        End If
                    End If
                Next

                Dim Aborta As Boolean = False
                ' The problem list appears only when something was flagged. Answering No goes
                ' ahead with the whole selection, not-found IDs included.
                If HayFallo Then
                    ListaImportaciones.ShowDialog()
                    If MsgBox("¿Desea cancelar la importación?", vbYesNo) = vbYes Then
                        Aborta = True
                    End If
                End If
                If Aborta Then
                    DarMensaje("Proceso cancelado")
                    Return
                End If
                For Each fila As DataRow In Seleccion.Rows
                    Dim ID As String = fila.Item(0).ToString
                    If ID <> "" Then
                        'Solicita y cambia
                        If _ST.Core.Empresa.Almacen.Mecalux.Solicitar(ID, Plantilla, LInfo, Palet) Then
                            Asignados += 1
                            ' The exit location is read from configuration for each element, and
                            ' MECA_EXP is used when that setting is empty.
                            Dim Ubicacion As String = _ST.Core.ParametroConfiguracion("UbicaSalidaMecalux")
                            If Ubicacion = "" Then Ubicacion = "MECA_EXP"
                            _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(ID, Ubicacion, False, "")
                            DarMensaje("OK: " & ID & vbCrLf & "..Espere..")
                            ' A five-second pause follows each successful request, so n successes
                            ' take at least 5n seconds. Failed requests do not pause.
                            SL.Sistema.Pausa(5000)
                        End If
                    End If
                Next

                ListaAdvertencias.NuevaLinea(Asignados & " elementos asignados")
                ListaAdvertencias.ShowDialog()
                ' The info label is cleared after the summary dialog closes.
                LInfo.Text = ""
            End If
        Catch ex As Exception
            MostrarError(ex)
        Finally
            ' Restores the cursor on every path, including the early returns after the wait cursor
            ' was set.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Backup"
    ''' <summary>
    ''' Copies each selected row into the company's backup database through Elemento.ClonarId,
    ''' counts successes and failures, and reloads the list. Nothing happens unless a backup
    ''' database is configured and the user confirms.
    ''' </summary>
    Private Sub SeleccionBackupMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionBackupMenuItem.Click
        Try
            Dim bbdd_bak As String = _ST.Core.Sistema.Empresa.BaseDatosBak()
            If bbdd_bak = "" Then
                MsgBox("No se ha indicado la BBDD de backup en las propiedades de la empresa")
            Else
                If MsgBox("¿Está seguro de que desea mover los elementos seleccionados?", vbYesNo) = vbYes Then
                    Dim T As String = "ELEM_RECEPCION"
                    If Me.TST_Tabla.Text <> "" Then T = Me.TST_Tabla.Text
                    ' The destination is a three-part name with an empty schema. Example: backup
                    ' BAK with the default table gives BAK..ELEM_RECEPCION.
                    Dim destino As String = bbdd_bak & ".." & T
                    If T <> "ELEM_RECEPCION" Then
                        ' The destination can be edited only when a non-default table is in use.
                        ' Accepting continues, and cancelling stops before any row is touched.
                        If StrInputBox("Destino:", destino) Then

                        Else
                            MsgBox("Proceso cancelado")
                            Return
                        End If
                    End If

                    Dim Movidos As Integer = 0
                    Dim Fallos As Integer = 0
                    Dim ListaFallos = New SW.FListaMensajes
                    For Each fila As DataRow In Seleccion.Rows
                        Dim ID As String = fila.Item(0).ToString
                        If ID <> "" Then
                            If Elemento.ClonarId(ID, T, destino, True) Then
                                Movidos += 1
                            Else
                                Fallos += 1
                                ListaFallos.NuevaLinea("Fallo moviendo " & ID)
                            End If
                        End If
                    Next
                    ListaFallos.NuevaLinea(Movidos & " registros movidos")
                    ' The fallos line is added only when at least one row failed.
                    If Fallos > 0 Then ListaFallos.NuevaLinea(Fallos & " FALLOS *****")
                    ListaFallos.ShowDialog()
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Grouped mode disables the per-element actions and shows the grouping panel. The grouped
    ''' generate-file item is visible only when a pallet template is configured. ChAgruparPalet is
    ''' also handled by the next handler, so changing it refills the list twice.
    ''' </summary>
    Private Sub RaSinAgrupar_CheckedChanged(sender As Object, e As EventArgs) Handles RaAgrupados.CheckedChanged, RaSinAgrupar.CheckedChanged, ChAgruparPalet.CheckedChanged
        Try
            Dim SinAgrupar As Boolean = RaSinAgrupar.Checked
            ElementoActualMenuItem.Enabled = SinAgrupar
            SeleccionMenuItem.Enabled = SinAgrupar
            TSB_Editar.Enabled = SinAgrupar
            TSB_VerOrigen.Enabled = SinAgrupar
            TSB_VerDestino.Enabled = SinAgrupar
            TSB_Borrar.Enabled = SinAgrupar
            CoLista.Enabled = SinAgrupar

            GrAgrupacionDatos.Visible = Not SinAgrupar
            If Not SinAgrupar Then
                ' Pallet menu visibility follows the pallet checkbox only while grouping. In
                ' ungrouped mode the visibility of these items is left unchanged.
                SeleccionPaletMenuItem.Visible = ChAgruparPalet.Checked
                If ChAgruparPalet.Checked Then
                    Dim Plantilla As String = _ST.Core.ParametroConfiguracion("MecaluxSolicitaPalet")
                    If Plantilla = "" Then
                        SeleccionGenerarArchivoMECALUXMenuItem.Visible = False
                    Else
                        SeleccionGenerarArchivoMECALUXMenuItem.Visible = True
                    End If

                End If
            End If

            RellenaLV()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ChAgruparArticulo_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgruparPalet.CheckedChanged, ChAgruparCaja.CheckedChanged, ChAgruparUbicacion.CheckedChanged, ChAgruparArticulo.CheckedChanged, ChAgruparFechaProduccion.CheckedChanged, ChAgruparFechaRecepcion.CheckedChanged, ChAgruparFechaEntradaTransformacion.CheckedChanged, ChAgruparFechaExpedicion.CheckedChanged, ChAgruparDestino.CheckedChanged, ChAgruparOrigen.CheckedChanged, ChAgruparFechaCaducidad.CheckedChanged, ChAgruparFechaPref.CheckedChanged, ChAgruparProveedor.CheckedChanged, ChAgruparCliente.CheckedChanged, ChAgruparMarca.CheckedChanged, CHAgruparOperario.CheckedChanged, ChAgruparLoteOrigen.CheckedChanged, ChAgruparLoteDestino.CheckedChanged, ChAgruparLote2Origen.CheckedChanged, ChAgruparLote2Destino.CheckedChanged
        ' Any grouping checkbox change rebuilds the list with the new grouping.
        RellenaLV()
    End Sub

    Private Sub TSM_BorrarElementosEscaneando_Click(sender As Object, e As EventArgs) Handles TSM_BorrarElementosEscaneando.Click
        _ST.Core.Empresa.ProduccionElementos.WinPantallaBorrarElementos()
    End Sub

    Private Sub BFechaUbicaDesde_Click(sender As Object, e As EventArgs) Handles BFechaUbicaDesde.Click
        MostrarCalendario(TFechaUbicaDesde, "")
    End Sub

    Private Sub BFechaUbicaHasta_Click(sender As Object, e As EventArgs) Handles BFechaUbicaHasta.Click
        MostrarCalendario(TFechaUbicaHasta, "")
    End Sub

    Private Sub TFechaUbica_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaUbicaHasta.KeyDown, TFechaUbicaDesde.KeyDown
        ' Lets the arrow keys step the date in either date box.
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode)
    End Sub

    ''' <summary>
    ''' Assigns tariff prices to each selected element as of a date the user can edit, defaulting to
    ''' today's short date. The list groups success counts by the tariff text returned in Er.
    ''' </summary>
    Private Sub AsignarPreciosMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionAsignarPreciosDeTarifaDeVentaMenuItem.Click
        Try
            Dim ListaMsg = New SW.FListaMensajes
            If Seleccion.Rows.Count = 0 Then
                ListaMsg.NuevaLinea("No hay selección")
            Else
                Dim Fecha As String = Format(Now, "d")
                Dim N As Integer = 0
                Dim Fallos As Integer = 0
                If StrInputBox("Fecha de cálculo", Fecha, False, True) Then
                    Dim Tant As String = ""
                    For Each fila As DataRow In Seleccion.Rows
                        Dim Er As String = ""
                        Dim ID As String = fila.Item(0).ToString
                        If ID <> "" Then
                            If Elemento.AsignarPrecioTarifa(ID, Fecha, Er) Then
                                If Er <> Tant Then
                                    ListaMsg.NuevaLinea("Tarifa: " & Er)
                                    If N > 0 Then ListaMsg.NuevaLinea(N & " registros")
                                    N = 0
                                End If
                                N += 1
                            Else
                                Fallos += 1
                            End If
                        End If
                        ' Tant is updated for every row, including failed ones and empty IDs, so
                        ' the next row is compared with the last result seen.
                        Tant = Er
                    Next fila
                End If
                If N > 0 Then ListaMsg.NuevaLinea(N & " Registros")

                ' The Integer converts to Boolean, so any nonzero failure count adds the line.
                If Fallos Then ListaMsg.NuevaLinea(Fallos & " FALLOS")

            End If
            ListaMsg.ShowDialog()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub GenerarArchivoConFiltroActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarArchivoConFiltroActualToolStripMenuItem.Click
        Try
            ' The export runs only when the PtExpArchivo template is configured. Otherwise nothing
            ' happens and no message is shown.
            Dim Plantilla As String = _ST.Core.ParametroConfiguracion("PtExpArchivo")
            If Plantilla <> "" Then
                Dim GA As New StrGeneradorArchivos.ClGeneradorArchivos
                Dim Destino As String = ""
                If GA.EjecutarPlantilla(_Sesion.Db, Plantilla, Destino) Then
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ImprimirListaActualMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirListaActualMenuItem.Click
        Try
            ' False prints directly and True, in the next handler, shows a preview.
            _StrGrid.Imprimir(False)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    Private Sub VistaPreviaListaActualMenuItem_Click(sender As Object, e As EventArgs) Handles VistaPreviaListaActualMenuItem.Click
        Try
            _StrGrid.Imprimir(True)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoLista.SelectedIndexChanged
        Try
            ' Formats are cleared so RellenaLV starts the newly chosen list without the previous
            ' list's formats.
            _StrGrid.Formatos = Nothing
            RellenaLV()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub SeleccionCambiarOperarioMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCambiarOperarioMenuItem.Click
        Try
            ' Sets COD_PERSONAL on the selected rows of the current table.
            CambiarSeleccion(Seleccion, DimeTabla, "COD_PERSONAL", "Operario", True, , , , LInfo)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub SelProvisionalMenuItem_Click(sender As Object, e As EventArgs) Handles SelProvisionalMenuItem.Click
        ' Sets the Provisional column using "1" as its values. The next handler differs only in
        ' passing "0". Neither handler is wrapped in Try.
        CambiarSeleccion(Seleccion, DimeTabla, "Provisional", "Provisional", True, "1", "1", "ID", LInfo)
    End Sub

    Private Sub SelDefinitivaMenuItem_Click(sender As Object, e As EventArgs) Handles SelDefinitivaMenuItem.Click
        CambiarSeleccion(Seleccion, DimeTabla, "Provisional", "Provisional", True, "0", "0", "ID", LInfo)
    End Sub


    ''' <summary>
    ''' Works on the grid's current row, not the selection, and shows the stored gross weight and
    ''' tare as defaults.
    ''' </summary>
    Private Sub CambiarPesoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarPesoToolStripMenuItem.Click
        Try
            Dim ID As String = StrT.Datos.Grid.Actual(_StrGrid)

            If ID <> "" Then
                Dim P As String = Elemento.SH_DimeValorCampo(ID, "PESO_BRUTO")
                Dim T As String = Elemento.SH_DimeValorCampo(ID, "TARA")
                If StrInputBox("Peso bruto:", P, True, , , , , True) Then
                    If StrInputBox("Tara:", T, True, , , , , True) Then

                        ' Both inputs are converted with A_Double before being sent. A False
                        ' result shows a failure box instead of the OK message.
                        If _ST.Core.Empresa.ProduccionElementos.CambiarPeso(ID, P.A_Double, T.A_Double) Then
                            DarMensaje("OK")
                        Else
                            MsgBox("Fallo asignando peso")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        ' Opens the third-party picker filtered to type "C", and the choice goes into TCliente.
        StrT.Datos.Terceros.SeleccionarTercerosPorTipo(TCliente, "C")
    End Sub
End Class

End Namespace
