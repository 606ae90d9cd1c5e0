' Sets up the albarán line grid, handles the header's selection buttons, and checks cancel and
' save against documents with no lines. ComprobarColumnas runs a one-time setup of alignment,
' widths and headers, then applies editability from the document state and the menu toggles on
' each call. It then calls PermitirColumnasPreparar, can read a stored layout, and returns what
' ColocarColoresGrid returns. In both grid methods yellow goes with read-only columns and white
' with editable ones. Cancel and save both go through ComprobarLineasDeDocumento, and cancelling a
' document with no lines can delete the stored albarán.
Option Strict Off
Imports System.Windows.Forms
Imports System.Drawing
Imports StrConfig.__Config
Imports SW
Imports SW.Dialogs
Imports StrExtensiones

Partial Public Class FAlbVEditar
    Inherits System.Windows.Forms.Form

    'NUEVO EN ALBARANES: Se pasa la referencia de pedido para la edición del albarán
    'Modola modo finalización modifica la rutina editar.
    'También hay un control especial en la creación que sirve para los dos tipos

    'CONTROL ESPECIAL PARA RECTIFICATIVAS



    '----------------------------------------------------------
    'COMPROBACIÓN DE COLUMNAS Y COLORES
    '-----------------------------------------------------------

    Private Function ComprobarColumnas(LeerLayout As Boolean) As Boolean
        ' Any exception in the grid setup is reported through SW.Util.MostrarError and returns
        ' False to the caller. This includes a column index the grid does not have, which makes
        ' Columns() throw.
        Try

            With StrGrLineas

                ' If the grid has no columns yet, all of the column work is skipped.
                ' ColocarColoresGrid still runs, and its result is still returned.
                If .DataGr.Columns.Count > 0 Then

                    ' The order-code column works as a one-time flag. The first pass finds it
                    ' visible, does the fixed alignment, width and header setup, and hides it.
                    ' Later calls skip this block and only redo the state-dependent settings
                    ' below.
                    If .DataGr.Columns(_ColCodPedido).Visible = True Then
                        .DataGr.Columns(_ColCodPedido).Visible = False
                        .DataGr.Columns(_ColLinea).DefaultCellStyle.BackColor = Color.Yellow
                        .DataGr.Columns(_ColLinea).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColLinea).ReadOnly = True
                        .DataGr.Columns(_ColUdPedido).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColKgPedido).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColPrecio).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        .DataGr.Columns(_ColUdAlbaran).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColKgAlbaran).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        ' _EsPedido locks the albarán units and kilos. This branch runs only on
                        ' the first pass, so changing _EsPedido afterwards does not re-lock or
                        ' unlock those columns.
                        If _EsPedido Then
                            .DataGr.Columns(_ColUdAlbaran).DefaultCellStyle.BackColor = Color.Yellow
                            .DataGr.Columns(_ColKgAlbaran).DefaultCellStyle.BackColor = Color.Yellow
                            .DataGr.Columns(_ColUdAlbaran).ReadOnly = True
                            .DataGr.Columns(_ColKgAlbaran).ReadOnly = True
                        Else
                            .DataGr.Columns(_ColUdAlbaran).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColKgAlbaran).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColUdAlbaran).ReadOnly = False
                            .DataGr.Columns(_ColKgAlbaran).ReadOnly = False

                        End If
                        .DataGr.Columns(_ColImporteBruto).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColImporteBruto).DefaultCellStyle.BackColor = Color.Yellow
                        .DataGr.Columns(_ColImporteBruto).ReadOnly = True


                        .DataGr.Columns(_ColTipoPrecio).DefaultCellStyle.BackColor = Color.Yellow
                        .DataGr.Columns(_ColTipoPrecio).ReadOnly = True

                        .DataGr.Columns(_ColPorcIva).DefaultCellStyle.BackColor = Color.Yellow
                        .DataGr.Columns(_ColPorcIva).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColPorcIva).ReadOnly = True
                        .DataGr.Columns(_ColPorcIva).HeaderText = "%iva"
                        .DataGr.Columns(_ColPorcRe).DefaultCellStyle.BackColor = Color.Yellow
                        .DataGr.Columns(_ColPorcRe).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColPorcRe).ReadOnly = True
                        .DataGr.Columns(_ColPorcRe).HeaderText = "%re"

                        .DataGr.Columns(_ColDesc1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColDesc2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColDesc3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColDesc4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .DataGr.Columns(_ColDesc5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        .DataGr.Columns(_ColDesc1).HeaderText = "%dto1"
                        .DataGr.Columns(_ColDesc2).HeaderText = "%dto2"
                        .DataGr.Columns(_ColDesc3).HeaderText = "%dto3"
                        .DataGr.Columns(_ColDesc4).HeaderText = "%dto4"
                        .DataGr.Columns(_ColDesc5).HeaderText = "%dto5"

                        .DataGr.Columns(_ColLote).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                        ' The two flag columns are hidden but stay in the grid, so their values
                        ' are still there for code that reads the rows.
                        .DataGr.Columns(_ColUdSonCalculadas).Visible = False
                        .DataGr.Columns(_ColKgSonCalculados).Visible = False

                        ' Widths are in pixels and are set only on the first pass. A layout read
                        ' later through LeerLayout comes after these values.
                        .DataGr.Columns(_ColLinea).Width = 40
                        .DataGr.Columns(_ColUdPedido).Width = 50
                        .DataGr.Columns(_ColUdIni).Width = 50

                        .DataGr.Columns(_ColKgPedido).Width = 60
                        .DataGr.Columns(_ColkgIni).Width = 60
                        .DataGr.Columns(_ColCodArticulo).Width = 100

                        .DataGr.Columns(_ColConcepto).Width = 140
                        .DataGr.Columns(_ColDescripcion).Width = 120
                        .DataGr.Columns(_ColEstado).Width = 40
                        .DataGr.Columns(_ColPrecio).Width = 60
                        .DataGr.Columns(_ColUdAlbaran).Width = 60
                        .DataGr.Columns(_ColKgAlbaran).Width = 60
                        .DataGr.Columns(_ColImporteBruto).Width = 70
                        .DataGr.Columns(_ColTipoPrecio).Width = 50
                        .DataGr.Columns(_ColTipIva).Width = 50
                        .DataGr.Columns(_ColPorcIva).Width = 40
                        .DataGr.Columns(_ColPorcRe).Width = 40
                        .DataGr.Columns(_ColDesc1).Width = 40
                        .DataGr.Columns(_ColDesc2).Width = 40
                        .DataGr.Columns(_ColDesc3).Width = 40
                        .DataGr.Columns(_ColDesc4).Width = 40
                        .DataGr.Columns(_ColDesc5).Width = 40
                        .DataGr.Columns(_ColLote).Width = 40

                    End If
                    ' Concepto is painted yellow on every call, before the branch below can turn
                    ' it white. For a confirmed or invoiced document it keeps the yellow, and the
                    ' read-only grid locks it.
                    .DataGr.Columns(_ColConcepto).DefaultCellStyle.BackColor = Color.Yellow

                    ' A confirmed or invoiced document makes the whole grid read-only and stops
                    ' rows being added or deleted. Column-level ReadOnly settings made elsewhere
                    ' then have no effect on editing.
                    If _EstaConformado Or _EstaFacturado Then
                        .DataGr.ReadOnly = True
                        .DataGr.AllowUserToAddRows = False
                        .DataGr.AllowUserToDeleteRows = False

                    Else
                        ' Row adding is enabled here, but PermitirColumnasPreparar runs later in
                        ' this method and may set AllowUserToAddRows again.
                        .DataGr.AllowUserToAddRows = True
                        ' Each menu toggle controls one group of columns. Checked means white and
                        ' editable, unchecked means read-only. When Concepto is unchecked it keeps
                        ' the yellow set just above.
                        If PermitirCambiarConceptoMenuItem.Checked Then ' de linea
                            .DataGr.Columns(_ColConcepto).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColConcepto).ReadOnly = False
                        Else
                            .DataGr.Columns(_ColConcepto).ReadOnly = True
                        End If
                        If PermitirCambiarTipoDeIvaMenuItem.Checked Then
                            .DataGr.Columns(_ColTipIva).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColTipIva).ReadOnly = False
                        Else
                            .DataGr.Columns(_ColTipIva).DefaultCellStyle.BackColor = Color.Yellow
                            .DataGr.Columns(_ColTipIva).ReadOnly = True
                        End If

                        If PermitirCambiarDtoLineaMenuItem.Checked Then
                            .DataGr.Columns(_ColDesc1).ReadOnly = False
                            .DataGr.Columns(_ColDesc1).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColDesc2).ReadOnly = False
                            .DataGr.Columns(_ColDesc2).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColDesc3).ReadOnly = False
                            .DataGr.Columns(_ColDesc3).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColDesc4).ReadOnly = False
                            .DataGr.Columns(_ColDesc4).DefaultCellStyle.BackColor = Color.White
                            .DataGr.Columns(_ColDesc5).ReadOnly = False
                            .DataGr.Columns(_ColDesc5).DefaultCellStyle.BackColor = Color.White
                        Else
                            .DataGr.Columns(_ColDesc1).ReadOnly = True
                            .DataGr.Columns(_ColDesc1).DefaultCellStyle.BackColor = Color.Yellow
                            .DataGr.Columns(_ColDesc2).ReadOnly = True
                            .DataGr.Columns(_ColDesc2).DefaultCellStyle.BackColor = Color.Yellow
                            .DataGr.Columns(_ColDesc3).ReadOnly = True
                            .DataGr.Columns(_ColDesc3).DefaultCellStyle.BackColor = Color.Yellow
                            .DataGr.Columns(_ColDesc4).ReadOnly = True
                            .DataGr.Columns(_ColDesc4).DefaultCellStyle.BackColor = Color.Yellow
                            .DataGr.Columns(_ColDesc5).ReadOnly = True
                            .DataGr.Columns(_ColDesc5).DefaultCellStyle.BackColor = Color.Yellow
                        End If

                        ' _NDtos sets how many discount columns are shown, and Desc1 is never
                        ' hidden here. For example, _NDtos = 3 shows Desc1 to Desc3 and hides
                        ' Desc4 and Desc5. This only runs when the document is editable.
                        .DataGr.Columns(_ColDesc2).Visible = _NDtos > 1
                        .DataGr.Columns(_ColDesc3).Visible = _NDtos > 2
                        .DataGr.Columns(_ColDesc4).Visible = _NDtos > 3
                        .DataGr.Columns(_ColDesc5).Visible = _NDtos > 4

                        'Permitir Cambiar Lote
                        If PermitirCambiarLoteMenuItem.Checked Then
                            .DataGr.Columns(_ColLote).ReadOnly = False
                            .DataGr.Columns(_ColLote).DefaultCellStyle.BackColor = Color.White
                        Else
                            .DataGr.Columns(_ColLote).ReadOnly = True
                            .DataGr.Columns(_ColLote).DefaultCellStyle.BackColor = Color.Yellow

                        End If


                    End If

                    ' Orden and the initial units and kilos columns are locked on every call,
                    ' whatever the document state.
                    .DataGr.Columns(_ColOrden).ReadOnly = True
                    .DataGr.Columns(_ColOrden).DefaultCellStyle.BackColor = Color.Yellow

                    .DataGr.Columns(_ColUdIni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DataGr.Columns(_ColUdIni).ReadOnly = True
                    .DataGr.Columns(_ColUdIni).DefaultCellStyle.BackColor = Color.Yellow

                    .DataGr.Columns(_ColkgIni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DataGr.Columns(_ColkgIni).ReadOnly = True
                    .DataGr.Columns(_ColkgIni).DefaultCellStyle.BackColor = Color.Yellow


                    ' This is called after the state-dependent block, so its preparation-mode
                    ' settings override those above, including AllowUserToAddRows.
                    PermitirColumnasPreparar()


                    .StrGr.Ordenacion = DataGridViewColumnSortMode.NotSortable

                    ' The stored layout is read only when the caller asks for it. Because it runs
                    ' after every default set here, nothing in this method overwrites what it
                    ' applies.
                    If LeerLayout Then
                        .StrGr.LeerLayout("")

                    End If

                End If
            End With
            ' The method's result is ColocarColoresGrid's result, so a column setup that succeeded
            ' can still return False.
            Return ColocarColoresGrid()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    '----------------------------------------------------------
    'PERMITIR COLUMNAS PREPARAR
    '-----------------------------------------------------------

    Private Function PermitirColumnasPreparar() As Boolean

        ' Errors are reported here and turn into False. ComprobarColumnas does not look at this
        ' result.
        Try
            ' In preparation mode the new-lines menu item is shown and the ordered units and kilos
            ' are locked.
            If _Preparar Then
                PermitirNuevasLineasMenuItem.Visible = True
                StrGrLineas.DataGr.Columns(_ColUdPedido).ReadOnly = True
                StrGrLineas.DataGr.Columns(_ColKgPedido).ReadOnly = True

                StrGrLineas.DataGr.Columns(_ColUdPedido).DefaultCellStyle.BackColor = Color.Yellow
                StrGrLineas.DataGr.Columns(_ColKgPedido).DefaultCellStyle.BackColor = Color.Yellow

                ' The one checked state of the new-lines menu item controls four columns and row
                ' adding together. Checked makes article, price, description and status editable
                ' and white. Unchecked makes them read-only and yellow.
                Dim pNuevaLinea As Boolean = PermitirNuevasLineasMenuItem.Checked

                StrGrLineas.DataGr.Columns(_ColCodArticulo).ReadOnly = Not pNuevaLinea
                StrGrLineas.DataGr.Columns(_ColPrecio).ReadOnly = Not pNuevaLinea
                StrGrLineas.DataGr.Columns(_ColDescripcion).ReadOnly = Not pNuevaLinea
                StrGrLineas.DataGr.Columns(_ColEstado).ReadOnly = Not pNuevaLinea
                ' This replaces the AllowUserToAddRows value ComprobarColumnas set, including the
                ' False it sets for confirmed or invoiced documents, because this method runs
                ' after that branch.
                StrGrLineas.DataGr.AllowUserToAddRows = pNuevaLinea

                If pNuevaLinea Then


                    StrGrLineas.DataGr.Columns(_ColCodArticulo).DefaultCellStyle.BackColor = Color.White
                    StrGrLineas.DataGr.Columns(_ColPrecio).DefaultCellStyle.BackColor = Color.White
                    StrGrLineas.DataGr.Columns(_ColDescripcion).DefaultCellStyle.BackColor = Color.White
                    StrGrLineas.DataGr.Columns(_ColEstado).DefaultCellStyle.BackColor = Color.White

                Else
                    StrGrLineas.DataGr.Columns(_ColCodArticulo).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.DataGr.Columns(_ColPrecio).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.DataGr.Columns(_ColDescripcion).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.DataGr.Columns(_ColEstado).DefaultCellStyle.BackColor = Color.Yellow


                End If
            Else
                ' Outside preparation mode the menu item is only hidden. The columns keep whatever
                ' ComprobarColumnas gave them.
                PermitirNuevasLineasMenuItem.Visible = False
            End If
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False

        End Try
    End Function

    '----------------------------------------------------------
    'Controles Cabecera
    '-----------------------------------------------------------

    Private Sub BAgente_Click(sender As System.Object, e As System.EventArgs) Handles BAgente.Click
        ' The agent selection screen receives the text box it is meant to fill. The other agent
        ' buttons below use the same call with a different box.
        _core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente, False)

    End Sub

    Private Sub BRuta_Click(sender As System.Object, e As System.EventArgs) Handles BRuta.Click
        ' Routes use the display template {Codigo},{Nombre}, plus placeholder tokens for omitting
        ' cancelled entries and for the code field.
        _core.Empresa.Rutas.WinPantallaSeleccionar(TRuta, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub


    Private Sub BRepartidor_Click(sender As System.Object, e As System.EventArgs) Handles BRepartidor.Click
        _core.Empresa.Personal.WinPantallaSeleccionarRepartidor(TRepartidor, False)
    End Sub

    Private Sub BVehiculo_Click(sender As System.Object, e As System.EventArgs) Handles BVehiculo.Click
        ' Vehicles are selected with the same arguments as routes, but into TVehiculo.
        _core.Empresa.Vehiculos.WinPantallaSeleccionar(TVehiculo, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    ' The tariffs' key is company and tariff: the tariff code is the one written.
    Private Sub BTarifa_Click(sender As System.Object, e As System.EventArgs) Handles BTarifa.Click
        ' Unlike routes and vehicles, this call passes the literal Tarifa as the code-field
        ' argument instead of the {CampoCodigo} token.
        _core.Empresa.Tarifas.WinPantallaSeleccionar(TTarifa, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "Tarifa", False, Nothing, "")
    End Sub


    ''' <summary>
    ''' The second agent, the third agent and the internal commercial all reuse the agent selection
    ''' screen, each with its own target text box.
    ''' </summary>
    Private Sub BAgente2_Click(sender As System.Object, e As System.EventArgs) Handles BAgente2.Click
        _core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente2, False)
    End Sub

    Private Sub BAgente3_Click(sender As System.Object, e As System.EventArgs) Handles BAgente3.Click
        _core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente3, False)
    End Sub

    Private Sub BComercialInterno_Click(sender As System.Object, e As System.EventArgs) Handles BComercialInterno.Click
        _core.Empresa.Personal.WinPantallaSeleccionarAgente(TComercialInterno, False)
    End Sub
    '----------------------------------------------------------
    'Cancelar Grabar
    '-----------------------------------------------------------

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        ' The form closes with Cancel only when the line check returns True. If the user refuses
        ' to delete an empty document, the form stays open.
        Try
            If ComprobarLineasDeDocumento(False) Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns whether closing may go ahead. PermitirContinuar picks the save wording (may
    ''' continue) or the cancel wording (will be deleted) when there are no lines.
    ''' </summary>
    Private Function ComprobarLineasDeDocumento(PermitirContinuar As Boolean) As Boolean
        Try
            Dim pOk As Boolean = True
            ' The edit is committed first, so a row the user is still typing counts before the
            ' rows are counted.
            StrGrLineas.StrGr.EndEdit()
            ' Lines are counted only when _CodigoPedido holds a code. With no code the method
            ' returns True straight away.
            If _CodigoPedido <> "" Then
                Dim pcuantasLineas As Integer = StrGrLineas.StrGr.RowCount

                ' The empty new-row placeholder is not a real line. For example, RowCount 1 with
                ' adding allowed gives 0 lines.
                If StrGrLineas.StrGr.AllowUserToAddRows Then pcuantasLineas -= 1
                If pcuantasLineas <= 0 Then


                    If PermitirContinuar Then

                        ' On save, answering No stops the save by returning False. Yes falls
                        ' through and returns True.
                        If MsgBox("El documento no tiene líneas. ¿Desea continuar de todas formas?", MsgBoxStyle.YesNo) = vbNo Then
                            Return False

                        End If

                    Else
                        ' On cancel, Yes deletes the stored albarán by _CodigoPedido and returns
                        ' True so the form closes. No returns False and keeps the form open.
                        If MsgBox("El documento no tiene líneas. Será eliminado.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            _core.Empresa.Docs.AlbV.Borrar(_CodigoPedido)

                            Return True
                        Else
                            Return False

                        End If


                    End If
                End If
            End If

            ' This is reached when there is no order code, when lines exist, or when an empty
            ' document is confirmed on save.
            Return pOk


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function
    '------------------------------------------------------------------
    'Grabar
    '-----------------------------------------------------------------

    Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
        Try
            ' The form closes with OK only when the line check passes and Grabar(False, False,
            ' False) returns True.
            If ComprobarLineasDeDocumento(True) Then
                If Grabar(False, False, False) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAduana_Click(sender As Object, e As EventArgs) Handles BAduana.Click
        Try
            ' The query lists distinct third parties of type AD from the company's centers table,
            ' as code and name.
            Dim StrSelect As String = "SELECT DISTINCT COD_TERCERO,NOMBRE FROM " & _core.Empresa.TablaCentros & " WHERE COD_TIPO='AD'"
            ' The current TAduana text is passed to the selection screen, which returns the chosen
            ' value as a string.
            Dim ResultadoSeleccion As String = _core.dbE.WPantalla_Seleccion(StrSelect, "Seleccione aduana", "COD_TERCERO,NOMBRE", TAduana.Text, False, 1, "~", ";", 0, 0, 2000, False)

            ' An empty result leaves TAduana as it was.
            If ResultadoSeleccion <> "" Then
                TAduana.Text = ResultadoSeleccion
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub ChRectificativo_CheckedChanged(sender As Object, e As EventArgs) Handles ChRectificativo.CheckedChanged
        Try
            ' Changes are ignored until the form is activated.
            If _FormularioActivado = False Then Return
            _EsRectificativo = ChRectificativo.Checked
            If _EsRectificativo Then
                ' While the form is being filled from data, no prompt is shown. Otherwise the
                ' InputBox starts from the current _RectificaA value. Unchecking the box only
                ' clears _EsRectificativo and keeps _RectificaA.
                If _Rellenando = False Then
                    'Preguntar qué albarán rectifica
                    _RectificaA = InputBox("Rectifica a:", , _RectificaA)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LTipoTercero_TextChanged(sender As Object, e As EventArgs) Handles LTipoTercero.TextChanged
        Try
            ' Only CI is handled: it shows the internal third-party label, text box and button.
            ' Any other text leaves their visibility as it is.
            Select Case LTipoTercero.Text
                Case "CI"
                    TTerceroInterno.Visible = True
                    LTerceroInterno.Visible = True
                    BTerceroInterno.Visible = True

            End Select

        Catch ex As Exception

        End Try
    End Sub



    Private Sub PesajeMenuItem_Click(sender As Object, e As EventArgs) Handles PesajeMenuItem.Click, BExpedicionPesaje.Click
        Try
            ' The menu item and BExpedicionPesaje share this handler. After a successful
            ' Grabar(True, True, True), Rellenar reloads the form.
            If Grabar(True, True, True) Then
                Rellenar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DataGrLineas_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles StrGrLineas.CellBeginEdit
        Try
            Select Case e.ColumnIndex

                ' When editing starts on the article code cell of a document with no order code,
                ' that row's concept and price are cleared first.
                Case _ColCodArticulo
                    If _CodigoPedido = "" Then
                        StrGrLineas.DataGr(_ColConcepto, e.RowIndex).Value = ""
                        StrGrLineas.DataGr(_ColPrecio, e.RowIndex).Value = ""
                    End If
            End Select
            ' The info label is cleared whenever any cell starts editing, whatever the column.
            TSL_Info.Text = ""

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


End Class
