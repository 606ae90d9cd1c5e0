' Handles header and line events of the delivery-note editing form. These cover moving detail
' elements between lines, deleting lines, signing and checking signatures, lookups for header
' fields, and checking each line's price against contract and tariff. Handlers that change the
' stored document identified by _CodigoPedido then call RellenaPedido, and sometimes Calcular
' first, so the grids are rebuilt from stored data rather than patched in place. Entering a row
' calls RellenaDatosArticulo, which fills the article panel and then calls
' MostrarImagenComprobacionPrecios, which reads back the panel texts just written. Leave and
' text-change handlers swallow exceptions, while button actions report them through MostrarError.
Imports SW.Util
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Class FAlbCEditar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text decides whether a tariff price is looked up: when empty, RellenaDatosArticulo shows
    ''' "NO" instead of calling DimePrecioTarifa.
    ''' </summary>
    Public WithEvents TTarifa As TextBox
    ''' <summary>
    ''' Made visible only by ComprobarEsGenerico, when the supplier code is a generic supplier and a
    ''' document is loaded.
    ''' </summary>
    Public WithEvents BGenerico As Button

    ''' <summary>
    ''' Moves every selected row of the second detail grid to a destination line number typed by the
    ''' user. Each element is attempted on its own, so some may move while others fail, and totals
    ''' are recalculated once at the end.
    ''' </summary>
    Private Sub TSB_CambiarLinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_CambiarLinea.Click
        Try
            If StrGrDetalle2.StrGr.SelectedRows.Count > 0 Then
                If StrGrLineas.StrGr.SelectedRows Is Nothing Then Exit Sub

                ' The current line is remembered because RellenaPedido rebuilds the lines grid,
                ' and the same line must then be reselected and its detail reloaded.
                Dim fila As Integer = StrGrLineas.StrGr.CurrentCell.RowIndex

                Dim respuesta As String = ""
                If StrInputBox("¿Nº de línea destino?", respuesta, True, False, "", False, False, True, False) Then
                    ' Non-numeric input makes CInt throw; the outer Catch reports it and nothing
                    ' is moved.
                    Dim linea As Integer = CInt(respuesta)
                    ' Zero or negative line numbers end the handler silently.
                    If linea > 0 Then
                        Dim cambiados As Integer = 0
                        Dim fallo As Integer = 0

                        For i As Integer = 0 To StrGrDetalle2.StrGr.Rows.Count() - 1
                            If StrGrDetalle2.StrGr.Rows(i).Selected Then
                                ' Column 0 of the detail row is passed as the element key. With 5
                                ' rows selected and one rejected, the message reads "4 elementos
                                ' cambiados" followed by "1 FALLOS".
                                If StrT.Doc.AlbC.CambiarLineaElemento(_CodigoPedido, StrGrDetalle2.StrGr(0, i).Value.ToString(), linea) Then
                                    cambiados += 1
                                Else
                                    fallo += 1
                                End If
                            End If
                        Next

                        Dim mensaje As String = cambiados & " elementos cambiados"
                        If fallo > 0 Then mensaje += vbNewLine & fallo & " FALLOS ***** "

                        MsgBox(mensaje)
                        ' Recalculated after the loop so the totals reflect all moves at once,
                        ' before the grid is refilled.
                        _ST.Core.Empresa.Docs.AlbC.Calcular(_CodigoPedido, 0, 0, False)

                        RellenaPedido()
                        StrGrLineas.StrGr.Rows(fila).Selected = True
                        RellenaListaDetalle(StrGrDetalle2, fila + 1)
                    End If
                End If
            Else
                MsgBox("Seleccione las línea a cambiar")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub PermitirCambiarTipoDeIvaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PermitirCambiarTipoDeIvaMenuItem.Click
        ' Re-runs the totals so the VAT setting takes effect on the figures shown.
        BTotal_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The field turns red on every edit and returns to the normal colour only when the typed code
    ''' exists, so an unknown cost centre stays red after leaving.
    ''' </summary>
    Private Sub TCentroCoste_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TCentroCoste.Leave
        Try
            If _ST.Core.Empresa.CentrosCoste.Existe(TCentroCoste.Text, False) Then
                TCentroCoste.ForeColor = SystemColors.WindowText
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TCentroCoste_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TCentroCoste.TextChanged
        TCentroCoste.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Saves the order first so the deletion acts on stored data. The grid's own row removal is
    ''' cancelled in both outcomes; on success the lines are instead rebuilt by RellenaPedido. The
    ''' line number is the row index plus one.
    ''' </summary>
    Private Sub DataGrLineas_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs)
        Try
            GrabarPedido()

            If StrT.Doc.AlbC.BorrarLinea(_CodigoPedido, e.Row.Index + 1, False) Then
                e.Cancel = True
                RellenaPedido()
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VerCentroCostePorLinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VerCentroCostePorLinea.Click
        Try
            ' The per-line cost-centre column follows the menu check, and totals are recomputed
            ' afterwards.
            StrGrLineas.StrGr.Columns(_ColCentroCoste).Visible = VerCentroCostePorLinea.Checked
            BTotal_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CoTipoOperacion_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CoTipoOperacion.SelectedIndexChanged
        Try
            ' Every line is passed through ColocaIva again when the operation type changes; an
            ' exception on one row stops the loop without a message.
            For i As Integer = 0 To StrGrLineas.StrGr.RowCount - 1
                ColocaIva(i)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_ImprimirDetalle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_ImprimirDetalle.Click
        _grDet1.Imprimir("Detalle de albarán " & LCodPedido.Text, "", "", Nothing)
    End Sub

    Private Sub TSB_ImprimirDetalleLinea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_ImprimirDetalleLinea.Click
        ' The title uses the current row index plus one, which is the line number as the user sees
        ' it.
        _grDet2.Imprimir("Detalle de albarán " & LCodPedido.Text & " Línea " & Format(StrGrLineas.StrGr.CurrentRow.Index + 1), "", "", Nothing)
    End Sub

    Private Sub MostrarDetalleDeMercanciaPrevistaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MostrarDetalleDeMercanciaPrevistaToolStripMenuItem.Click
        Try
            ' Lists the reception elements linked to this document's detail, with article name and
            ' supplier chain. Net weight is gross minus tare, for example 120 - 20 = 100, and
            ' N_Ids is a constant 1 per row so that summing it counts elements.
            Dim s As String = "SELECT D.Elemento Palet,E.COD_ARTICULO CodArticulo,A.Nombre,E.Id"
            s &= ",1 N_Ids,E.Num_Bultos,E.PESO_BRUTO-E.TARA PesoNeto,E.Marca,E.Cod_Ubicacion,E.Fecha_Ubica"
            s &= ",E.CodCaja,E.Destino,E.Estado,E.FechaBloqueo,E.UsuBloqueo,T.Cod_Cadena"
            s &= ",E.LoteOrigen,E.Lote,E.Lote2Origen,E.Lote2"
            s &= ",E.Fecha_Cad"
            s &= " FROM TB_ALBC_DET D "
            s &= " JOIN ELEM_RECEPCION E ON E.COD_PALET=D.Elemento"
            s &= " JOIN ARTICULOS A ON A.COD_ARTICULO=E.COD_ARTICULO"
            ' LEFT JOIN keeps elements whose supplier has no matching third-party row; Cod_Cadena
            ' is then null.
            s &= " LEFT JOIN TB_TERCEROS T ON T.COD_TERCERO=E.PROVEEDOR"
            ' Single quotes in the code are doubled so that the value stays inside the SQL
            ' literal.
            s &= " WHERE D.CodPedido='" & Replace(_CodigoPedido, "'", "''") & "'"

            DorraLor.XtraGridManager.MostrarGrid_Listado("Detalle mercancía prevista", s, "", _Sesion.Db, "", "PedCDetallePrev", "Defecto", False, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LTercero_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LTercero.Click
    End Sub

    Private Sub BFirmar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFirmar.Click
        Try
            ' Without a code the document has not been saved, so there is nothing to sign.
            If _CodigoPedido = "" Then Exit Sub

            StrT.Utilidades.Firma.Firmar(StrT.Utilidades.Firma.TiposDoc.PedC, StrT.Utilidades.Firma.Operaciones.Aprobacion, _CodigoPedido)
            RellenaFirmas()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFirmasComprobar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFirmasComprobar.Click
        Try
            If _CodigoPedido = "" Then Exit Sub

            ' When no object is returned the check is abandoned silently and the signatures list
            ' is not refreshed.
            Dim PP As NorsaNia.__PIN = _ST.Core.Pin(True)
            If PP Is Nothing Then Exit Sub

            PP.ComprobarDoc(StrT.Utilidades.Firma.TiposDoc.PedC.ToString, _CodigoPedido, True, "")
            RellenaFirmas()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFirmaValidar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFirmaValidar.Click
        Try
            ' For each selected signature row, the id is taken from column 0. A valid signature is
            ' reported as valid; an invalid one is reapplied only when it belongs to the current
            ' user, otherwise an error line is added. Rows with id 0 or less, or where no object
            ' is returned by Pin, produce no line.
            Dim n As Integer = _StrGridFirmas.Seleccion.Rows.Count
            If n > 0 Then
                Dim FM As New SW.FListaMensajes

                For Each R As DataRow In _StrGridFirmas.Seleccion.Rows
                    Dim idFirma As Integer = _Sesion.Db.A_Integer(R(0))
                    If idFirma > 0 Then
                        Dim PP As NorsaNia.__PIN = _ST.Core.Pin(False)
                        If PP IsNot Nothing Then
                            If PP.ComprobarHuellaDigital(idFirma) Then
                                FM.NuevaLinea("+ La firma -" & idFirma.ToString & "- es válida")
                            Else
                                Dim A As String = R.Item("Usuario").ToString
                                ' Only the row's user is upper-cased, so the match holds only when
                                ' _ST.Usuario is stored in upper case.
                                If A.ToUpper = _ST.Usuario Then
                                    If PP.ColocarHuellaDigital(idFirma) Then
                                        FM.NuevaLinea("+ La firma -" & idFirma.ToString & "- se ha aplicado correctamente")
                                    Else
                                        FM.NuevaLinea("- ERROR: La firma -" & idFirma.ToString & "- NO se ha aplicado")
                                    End If
                                Else
                                    FM.NuevaLinea("- ERROR: No se puede validar la firma -" & idFirma.ToString & "- ya que es de otro usuario")
                                End If
                            End If
                        End If
                    End If
                Next

                ' One dialog shows the outcome of all rows after the loop, and the signatures grid
                ' is refreshed afterwards.
                FM.ShowDialog()
                RellenaFirmas()
            Else
                MsgBox("No hay ninguna línea de firma seleccionada")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BProvOrigen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BProvOrigen.Click
        ' Selection is limited to third parties with COD_TIPO_P set. The leave handler is then
        ' called directly so the tooltip updates even though focus never left the field.
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TProvOrigen, True, False,
            "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "COD_TIPO_P IS NOT NULL", "A", Nothing)
        TProvOrigen_Leave(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the province from the first two characters of the postal code, but only when the
    ''' province is empty and the code has at least two characters. For example, "28001" gives "28",
    ''' and the name is looked up with the key "ES,28".
    ''' </summary>
    Private Sub TGenCodPostal_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TGenCodPostal.Leave
        Try
            If TGenCodPostal.Text = "" Then Exit Sub
            If TGenCodProvincia.Text <> "" Then Exit Sub
            If TGenCodPostal.Text.Length < 2 Then Exit Sub

            TGenCodProvincia.Text = TGenCodPostal.Text.Trim.Substring(0, 2)
            TGenProvincia.Text = _ST.Core.Empresa.Provincias.DimeNombre("ES," & TGenCodProvincia.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TGenCodPostal_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TGenCodPostal.TextChanged

    End Sub

    Private Sub TTercero_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TTercero.Leave
        ComprobarEsGenerico()
    End Sub

    ''' <summary>
    ''' The button is hidden first so it stays hidden whenever a check exits early or throws.
    ''' </summary>
    Private Function ComprobarEsGenerico() As Boolean
        Try
            BGenerico.Visible = False

            If _CodigoPedido = "" Then Exit Function
            If TTercero.Text = "" Then Exit Function

            If StrT.Datos.Terceros.EsProveedorGenerico(TTercero.Text) Then
                BGenerico.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Sub BGenerico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BGenerico.Click
        ' The form is refilled only when the generic-data dialog reports a change.
        If StrT.Doc.AlbC.WinPantallaDatosGenerico(_CodigoPedido) Then
            RellenaPedido()
        End If
    End Sub

    Private Sub LTercero_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LTercero.TextChanged
        Try
            ' The tariff is re-derived whenever the supplier label changes, so the price panel
            ' compares against that supplier's tariff.
            ColocaTarifa()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TProvOrigen_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TProvOrigen.Leave
        Try
            ' The trimmed text is written back. An empty code clears the tooltip; otherwise the
            ' tooltip shows the supplier name.
            TProvOrigen.Text = TProvOrigen.Text.Trim

            If TProvOrigen.Text = "" Then
                ToolTip1.SetToolTip(TProvOrigen, "")
            Else
                ToolTip1.SetToolTip(TProvOrigen, _ST.Core.Empresa.Terceros.DimeNombre(TProvOrigen.Text))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TProvOrigen_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TProvOrigen.TextChanged


    End Sub

    Private Sub LExpediente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LExpediente.Click

    End Sub

    Private Sub LExpediente_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LExpediente.DoubleClick
        Try
            If LExpediente.Text = "" Then Exit Sub
            ' Double-clicking opens the linked file only when the label holds a code.
            _Sesion.Expedientes.WinPantallaEditar(LExpediente.Text, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TTercero_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TTercero.TextChanged
        ' Any edit to the supplier code marks the form as changed.
        _hayCambios = True
    End Sub

    Private Sub RaPedidoOriginalDetallado_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RaPedidoOriginalDetallado.SelectedIndexChanged
        RellenaPedidoOriginal()
    End Sub

    Private Sub LCodPedidoOri_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LCodPedidoOri.Click
        Try
            Dim CodPedido As String = LCodPedidoOri.Text
            If CodPedido = "" Then Exit Sub

            DarMensaje("Cargando " & CodPedido)
            ' Opens the originating order in its own editor, with a status message shown before
            ' loading.
            StrT.Doc.AlbC.PantallaEditar(CodPedido, False, "", False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In preparation mode, unless the note is direct, ordered quantity columns are locked and
    ''' shown yellow, while article, price and description stay editable and new rows are allowed.
    ''' Otherwise, for orders, the delivered quantity columns are locked and shown grey.
    ''' </summary>
    Private Function PermitirColumnasPreparar() As Boolean
        Try
            If _PrepararPedido And Not _EsAlbaranDirecto Then
                StrGrLineas.DataGr.Columns(_ColUdPedido).ReadOnly = True
                StrGrLineas.DataGr.Columns(_ColKgPedido).ReadOnly = True
                StrGrLineas.DataGr.Columns(_ColUdPedido).DefaultCellStyle.BackColor = Color.Yellow
                StrGrLineas.DataGr.Columns(_ColKgPedido).DefaultCellStyle.BackColor = Color.Yellow
                'SI EL USUARIO SALE DE LA FUNCION PREDEFINIDA
                'COMO De PREPARACIÓN
                Dim bSiPermitir As Boolean = True
                StrGrLineas.DataGr.Columns(_ColCodArticulo).ReadOnly = Not bSiPermitir
                StrGrLineas.DataGr.Columns(_ColPrecio).ReadOnly = Not bSiPermitir
                StrGrLineas.DataGr.Columns(_ColDescripcion).ReadOnly = Not bSiPermitir
                StrGrLineas.DataGr.AllowUserToAddRows = bSiPermitir

                If bSiPermitir Then
                    StrGrLineas.DataGr.Columns(_ColCodArticulo).DefaultCellStyle.BackColor = Color.White
                    StrGrLineas.DataGr.Columns(_ColPrecio).DefaultCellStyle.BackColor = Color.White
                    StrGrLineas.DataGr.Columns(_ColDescripcion).DefaultCellStyle.BackColor = Color.White
                Else
                    StrGrLineas.DataGr.Columns(_ColCodArticulo).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.DataGr.Columns(_ColPrecio).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.DataGr.Columns(_ColDescripcion).DefaultCellStyle.BackColor = Color.Yellow
                End If
            Else
                ' Without a loaded document the grid is left as it is.
                If _CodigoPedido = "" Then Exit Function
                If _EsPedido Then
                    StrGrLineas.DataGr.Columns(_ColUdAlbaran).ReadOnly = True
                    StrGrLineas.DataGr.Columns(_ColKgAlbaran).ReadOnly = True
                    StrGrLineas.DataGr.Columns(_ColUdAlbaran).DefaultCellStyle.BackColor = Color.LightGray
                    StrGrLineas.DataGr.Columns(_ColKgAlbaran).DefaultCellStyle.BackColor = Color.LightGray
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_CierreParcial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_CierreParcial.Click
        Try
            ' Closes with OK only when the partial save succeeds; on failure the form stays open.
            If Grabar(True) Then DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LEstado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LEstado.Click
        Try
            ' Opens the invoice only when the status text is exactly "Facturado".
            If LEstado.Text = "Facturado" Then StrT.Doc.AlbC.MostrarFactura(_CodigoPedido, Me.ParentForm)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LContrato_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LContrato.DoubleClick
        Try
            ' A non-numeric or zero contract label opens nothing.
            Dim IdContrato As Integer = LContrato.Text.A_Integer
            If IdContrato > 0 Then _ST.Core.Empresa.Contratos.WinPantallaEditar(IdContrato, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub StrGrLineas_Load(ByVal sender As Object, ByVal e As EventArgs) Handles StrGrLineas.Load
    End Sub

    ''' <summary>
    ''' Fills the article panel for a grid row. It shows the contract price and its breakdown when a
    ''' contract is set, and the tariff price when a tariff is set, then sets the price check
    ''' indicator. An empty article code clears the panel and leaves both indicators hidden.
    ''' </summary>
    Private Function RellenaDatosArticulo(ByVal fila As Integer) As Boolean
        Try
            ' Both indicators are hidden first so that exactly one is made visible by
            ' MostrarImagenComprobacionPrecios.
            LPreciosKo.Visible = False
            LPreciosOk.Visible = False

            Dim CodArticulo As String = StrGrLineas.StrGr.Texto(_ColCodArticulo, fila)
            If CodArticulo = "" Then
                TCodArticulo.Text = ""
                TNombreArticulo.Text = ""
                TPrecioContrato.Text = ""
                TPrecioContrato.ToolTip = ""
                TPrecioTarifa.Text = ""
            Else
                TCodArticulo.Text = CodArticulo
                TNombreArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)

                '1/2 .-
                If LContrato.Text = "" Then
                    TPrecioContrato.Text = "NO"
                    TPrecioContrato.ToolTip = "No hay contrato"
                Else
                    Dim OriPrecio As String = ""
                    Dim OriDescuento As String = ""
                    Dim UMedida As String = ""
                    Dim PrecioNeto As Decimal
                    Dim PDdto1 As Decimal
                    Dim PDdto2 As Decimal
                    Dim PDdto3 As Decimal

                    ' The breakdown tooltip uses UMedida, PrecioNeto and the three discounts as
                    ' they stand after this call.
                    TPrecioContrato.Text = _ST.Core.Empresa.Contratos.DimePrecio(LContrato.Text.A_Integer, CodArticulo,
                        UMedida, PrecioNeto, PDdto1, PDdto2, PDdto3, OriPrecio, OriDescuento).ToString
                    TOriPrecio.Text = OriPrecio

                    '2/2 .-
                    Dim ToolContrato As String = "Precio bruto " & PrecioNeto.ToString & " " & UMedida
                    ' Only non-zero discounts add a line. For example, a gross price of 10 with
                    ' dto1 5 gives two tooltip lines.
                    If PDdto1 <> 0 Then ToolContrato &= vbNewLine & "% dto1 " & PDdto1.ToString
                    If PDdto2 <> 0 Then ToolContrato &= vbNewLine & "% dto2 " & PDdto2.ToString
                    If PDdto3 <> 0 Then ToolContrato &= vbNewLine & "% dto3 " & PDdto3.ToString
                    TPrecioContrato.ToolTip = ToolContrato
                End If

                If TTarifa.Text = "" Then
                    TPrecioTarifa.Text = "NO"
                Else
                    TPrecioTarifa.Text = DimePrecioTarifa(fila).ToString
                End If

                MostrarImagenComprobacionPrecios(fila)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Compares the line's price with the reference price and shows OK or KO. The contract price is
    ''' the reference unless its origin is "T", or there is no contract, or the contract price is
    ''' zero or empty; the tariff is used then. Without a tariff the result is KO. With contract
    ''' 2.50 and line price 2.50 it shows OK; with no contract, tariff 3.10 and line price 3.00 it
    ''' shows KO.
    ''' </summary>
    Private Function MostrarImagenComprobacionPrecios(ByVal fila As Integer) As Boolean
        Dim PrecioAlbaran As Double = StrGrLineas.StrGr.ValorD(_ColPrecio, fila)

        '1/2 .-
        If TOriPrecio.Text = "T" Or TPrecioContrato.Text = "NO" Or TPrecioContrato.Text.A_Double = 0 Or TPrecioContrato.Text = "" Then
            If TPrecioTarifa.Text = "NO" Then
                LPreciosKo.Visible = True
            Else
                If TPrecioTarifa.Text.A_Double = PrecioAlbaran Then LPreciosOk.Visible = True Else LPreciosKo.Visible = True
            End If
        Else
            '2/2 .-
            If PrecioAlbaran = TPrecioContrato.Text.A_Double Then LPreciosOk.Visible = True Else LPreciosKo.Visible = True
        End If
    End Function

    Private Sub StrGrLineas_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles StrGrLineas.RowEnter
        Try
            ' Entering a row refreshes the article panel for that row; any errors are ignored.
            RellenaDatosArticulo(e.RowIndex)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BFechaPedido_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFechaPedido.Click
        SW.Util.MostrarCalendario(TFechaPedido, "")
    End Sub

    Private Sub BFechaEntrega_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFechaEntrega.Click
        SW.Util.MostrarCalendario(TFechaEntrega, "")
    End Sub

    Private Sub BDelEntrega_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDelEntrega.Click
        ' An empty selection leaves the delivery field unchanged.
        Dim Delegacion As String = _ST.Core.Empresa.Delegaciones.Seleccionar(False)
        If Delegacion <> "" Then TDelEntrega.Text = Delegacion
    End Sub

    Private Sub BTerceroInterno_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTerceroInterno.Click
        _ST.Core.Empresa.Terceros.SeleccionarTercerosInternos(TTerceroInterno, False)
    End Sub

    ' One of the predefined purchase and sale conditions (FMain's Condiciones de compra/venta), by its text.
    Private Sub BCondiciones_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCondiciones.Click
        _ST.Core.Utilidades.Seleccionar(TCondiciones, "SELECT DESCRIPCION,CODIGO FROM TB_CONDICIONES ORDER BY CODIGO", "Condiciones", False)
    End Sub

    ' Registers an incidence of the reception delivery notes (type S) on this document.
    Private Sub TSB_Incidencias_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Incidencias.Click
        If _CodigoPedido <> "" Then _ST.Core.Empresa.Produccion.Incidencias.WinPantallaRegistrarIncidencia(_CodigoPedido, "S")
    End Sub

    Private Sub TSB_Rellenar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Rellenar.Click
        ' Reloads the form from stored data, discarding what the grids show.
        RellenaPedido()
    End Sub

    ' As the sales editor's: an order left without lines is offered for deletion, then the form closes.
    Private Sub TSB_Cancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Cancelar.Click
        If ComprobarHayLineas(True) Then Me.DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close()
    End Sub

End Class
End Namespace
