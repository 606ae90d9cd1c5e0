' Handles the menus, toolbar buttons and field events of the sales order and delivery-note editing
' form, passing most work to _core.Empresa.Docs.AlbV and then reloading the form. Most actions
' depend on _CodigoPedido; while it is empty they stop with a message or do nothing. State shared
' across handlers includes _CodigoPedido, _Estado, _EstaConformado, _EstaFacturado, _Rellenando
' and _NDtos. The three grid managers (_StrGridDetalle, _StrGridDetalleLinea and _StrGridResumen)
' are created on first use and reused afterwards. Actions that rewrite lines call Grabar first and
' Rellenar afterwards, so the database and the grid stay in step.
Imports SL.BD.SQL

Imports SW.Util
Imports SW.Form.Control
Imports SW.Form.Control.Combo
Imports SW.Sistema
Imports DorraLor
Imports CalriRia.__Core
Imports StrExtensiones.Extensiones
Imports CalriRia.__Core.__Busquedas
Imports CalriRia.__Core.__Empresa.__Maestros.__Articulos
Imports CalriRia.__Core.__Mantenimientos.__AlbV

Imports DevExpress.XtraLayout

Imports DevExpress.XtraEditors
Imports DevExpress.Utils


Partial Public Class FAlbVEditar
    Inherits System.Windows.Forms.Form


#Region "Menús contextuales detalle"

    ''' <summary>
    ''' Passes True to PermitirCliente, which unlocks the customer fields for this document.
    ''' </summary>
    Private Sub PermitirCambiarClienteMenuItem_Click(sender As Object, e As EventArgs) Handles PermitirCambiarClienteMenuItem.Click

        PermitirCliente(True)

    End Sub

    ''' <summary>
    ''' Calls RellenaDetalle with its default Linea of 0, which refreshes the packing grid for the
    ''' whole document.
    ''' </summary>
    Private Sub TSB_Detalle1RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_Detalle1RehacerLista.Click

        RellenaDetalle()

    End Sub

    ''' <summary>
    ''' RellenaDetalle rellena el GridDetalle
    ''' </summary>
    ''' <returns>devuelve true si todo va bien</returns>
    Private Function RellenaDetalle(Optional Linea As Int32 = 0) As Boolean

        Try

            ' A saved document is required. Without a code the user is prompted and False is
            ' returned before any grid manager is created.
            If _CodigoPedido <> "" Then

                Dim G As XtraGridManager

                ' Linea 0 uses GridDetalle with layout key AlbVDetallePL1. Any other value uses
                ' GridDetalleLinea with key AlbVDetallePL2. Each manager is stored in its field
                ' the first time, so later refreshes reuse the same instance.
                If Linea = 0 Then

                    If _StrGridDetalle Is Nothing Then _StrGridDetalle = New XtraGridManager(GridDetalle, _core.dbE, "AlbVDetallePL1")
                    G = _StrGridDetalle

                Else

                    If _StrGridDetalleLinea Is Nothing Then _StrGridDetalleLinea = New XtraGridManager(GridDetalleLinea, _core.dbE, "AlbVDetallePL2")
                    G = _StrGridDetalleLinea

                End If

                ' Both grids are filled by the same call, and Linea is passed through unchanged.
                ' The result of RellenaPackingList becomes this function's result.
                Return _core.Empresa.Docs.AlbV.RellenaPackingList(G, _CodigoPedido, Linea)

            Else
                DarMensaje("¿Código de pedido?")
                Return False
            End If

        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try

    End Function

    Private Sub TSB_Detalle1Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Detalle1Copiar.Click

        Try

            ' Copies only after the whole-document grid has been filled at least once. Any error
            ' while copying is silently ignored.
            If _StrGridDetalle IsNot Nothing Then _StrGridDetalle.Copiar()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This item and the next three (IVA type, lot and concept) all do the same thing: they re-run
    ''' ComprobarColumnas with False.
    ''' </summary>
    Private Sub PermitirCambiarDtoLineaMenuItem_Click(sender As Object, e As EventArgs) Handles PermitirCambiarDtoLineaMenuItem.Click

        ComprobarColumnas(False)

    End Sub

    Private Sub PermitirCambiarTipoDeIvaMenuItem_Click(sender As Object, e As EventArgs) Handles PermitirCambiarTipoDeIvaMenuItem.Click

        ComprobarColumnas(False)

    End Sub

    Private Sub PermitirCambiarLoteMenuItem_Click(sender As Object, e As EventArgs) Handles PermitirCambiarLoteMenuItem.Click

        ComprobarColumnas(False)

    End Sub


    Private Sub PermitirCambiarConceptoMenuItem_Click(sender As Object, e As EventArgs) Handles PermitirCambiarConceptoMenuItem.Click

        ComprobarColumnas(False)

    End Sub


#End Region

    Private Sub TSB_Imprimir_ButtonClick(sender As Object, e As EventArgs) Handles TSB_Imprimir.ButtonClick

        Try
            If _CodigoPedido <> "" Then
                ' _EsPedido chooses between printing as an order (with _PSetting) and printing as
                ' a delivery note. When no code has been saved yet, nothing is printed.
                If _EsPedido = True Then
                    _core.Empresa.Docs.AlbV.ImprimirPedido(_CodigoPedido, "", False, False, _PSetting)
                Else
                    _core.Empresa.Docs.AlbV.ImprimirAlbaran(_CodigoPedido, False, "")
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

#Region "Reordenar"

    Private Sub ReordenarPorCodigoMenuItem_Click(sender As Object, e As EventArgs) Handles ReordenarPorCodigoMenuItem.Click
        ' The field name is placed directly in the ORDER BY clause of ReordenarLineas.
        ReordenarLineas("COD_ARTICULO")
    End Sub

    Private Sub ReordenarPorConceptoMenuItem_Click(sender As Object, e As EventArgs) Handles ReordenarPorConceptoMenuItem.Click
        ReordenarLineas("CONCEPTO")
    End Sub

    Private Function ReordenarLineas(Campo As String) As Boolean

        Try

            ' Renumbering needs a saved document and is refused once the note is conformed or
            ' invoiced. Both refusals return False without touching the database.
            If _CodigoPedido = "" Then

                MsgBox("Grabe antes el pedido")
                Return False

            ElseIf _EstaConformado Or _EstaFacturado Then

                MsgBox("El albarán esta conformado (o facturado). Operación cancelada.")
                Return False

            End If

            ' The form is saved first so the database lines match what is on screen. If Grabar
            ' fails, nothing is renumbered.
            If Grabar(False, True, True) = True Then

                'Se suma 1000 al orden actual para luego reordenar
                Dim SQL As String = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET ORDEN=ORDEN+1000 WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido)
                Dim Nl As Integer = _core.dbE.EjecutarSql(SQL)

                ' Nl is the number of rows that received the +1000 shift. Zero means the document
                ' has no lines, so the user is told and False is returned.
                If Nl > 0 Then

                    'Sentencia para obtener el orden correcto (por codigo de articulo o bien por concepto)
                    SQL = "SELECT SIGES_NMLINEA FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido) & " ORDER BY " & Campo

                    ' The first column of each row is SIGES_NMLINEA, returned in the order of the
                    ' chosen field.
                    Dim DT As DataTable = _core.dbE.DataTable(SQL)

                    If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then

                        Dim C As Integer
                        For Each FilaDT As DataRow In DT.Rows

                            'Por cada fila de la DataTable, obtenemos la SIGES_NMLINEA y se la asignamos al campo ORDEN
                            'Como la DataTable está ordenada por el campo que hayamos elegido el orden será el correcto
                            C += 1
                            SQL = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET Orden=" & C & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido) & " AND SIGES_NMLINEA=" & FilaDT(0).ToString
                            _core.dbE.EjecutarSql(SQL)

                        Next

                    End If

                    ' Reloads the form so the grid shows the new order.
                    Rellenar()
                    Return True

                Else
                    MsgBox("No hay líneas")
                    Return False
                End If

            Else
                Return False
            End If

        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try

    End Function

#End Region

    Private Sub GrTercero_Enter(sender As Object, e As EventArgs) Handles GrTercero.Enter

    End Sub


    Private Sub StrGrLineas_Load(sender As Object, e As EventArgs) Handles StrGrLineas.Load

    End Sub

    Private Sub ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReemplazarDatosDeCabeceraPorLosDelClienteToolStripMenuItem.Click

        Try

            ' Overwrites the saved header with the current customer's data. False and three empty
            ' strings are passed in the longer overload.
            _core.Empresa.Docs.AlbV.AsignarDatosCliente(_CodigoPedido, LTipoTercero.Text, TTercero.Text, TCentro.Text, False, "", "", "")

            ' RowCount − 1 is the last row index. On an empty grid this is −1 and the loop does
            ' not run.
            Dim FinColumnaCod As Integer = StrGrLineas.StrGr.RowCount - 1

            For Linea As Int32 = 0 To FinColumnaCod
                ' Each line is run through ColocaArticulo again after the header data has changed.
                ColocaArticulo(Linea)
            Next

        Catch ex As Exception
            MostrarError(ex)
        End Try


    End Sub

    Private Sub TCentro_KeyDown(sender As Object, e As KeyEventArgs) Handles TCentro.KeyDown

        Try

            Select Case e.KeyCode

                Case Keys.Enter
                    ' Enter in the centre field moves focus on to the lines button.
                    BLineas.Focus()

            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Cliente_TextChanged(sender As Object, e As EventArgs) Handles TCentro.TextChanged, TTercero.TextChanged, LTipoTercero.TextChanged

        Try

            ' _Rellenando stops the three fields from writing back while the form is being loaded.
            ' An unsaved document is skipped. Any error here is swallowed.
            If _Rellenando = False And _CodigoPedido <> "" Then

                _core.Empresa.Docs.AlbV.AsignarDatosCliente(_CodigoPedido, LTipoTercero.Text, TTercero.Text, TCentro.Text, True)

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub NumeroDtosLinMenuItem_Click(sender As Object, e As EventArgs) Handles NumeroDtosLinMenuItem.Click

        Try

            ' The current count pre-fills the input box.
            Dim SInput As String = _NDtos.ToString

            If StrInputBox("Número de descuentos en línea:", SInput, True) = True Then

                Dim N As Integer

                ' The text is converted implicitly to Integer. Non-numeric input raises an
                ' exception, which the Catch below reports.
                N = SInput

                ' Only 1 to 5 is accepted. For example, 6 leaves _NDtos, the menu caption and the
                ' columns unchanged, with no message.
                If N >= 1 And N <= 5 Then

                    _NDtos = N
                    NumeroDtosLinMenuItem.Text = "Número de descuentos en línea: " & _NDtos.ToString

                    ' Re-checks the grid columns so they match the new number of discounts.
                    ComprobarColumnas(False)

                End If

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try


    End Sub

    Private Sub LTercero_Click(sender As Object, e As EventArgs) Handles LTercero.Click

    End Sub


    Private Sub LTercero_TextChanged(sender As Object, e As EventArgs) Handles LTercero.TextChanged

        Try

            ' The label and tooltip are reset first so a previous customer's figures do not stay
            ' visible.
            TSL_Riesgo.ToolTipText = ""
            TSL_Riesgo.Text = "."

            ' The RiesgoComprPedido parameter is read as an integer and converted to Boolean. Zero
            ' turns the risk display off, and any other value turns it on.
            Dim Igual As Boolean = CBool(_core.ParametroConfiguracion("RiesgoComprPedido").A_Integer)

            If Igual Then

                Dim CreditoMaximo As Double = 0
                Dim Actual As Double = 0

                ' The label is updated only when ComprobarRiesgoCliente returns True. The values
                ' used afterwards are whatever the call leaves in CreditoMaximo and Actual.
                If _core.Empresa.Clientes.ComprobarRiesgoCliente(TTercero.Text, False, CreditoMaximo, Actual) = True Then

                    ' Available credit is the maximum minus current risk. For example, 10000 and
                    ' 7250.5 give 2749.5, shown as 2,749.50 using the current culture's
                    ' separators.
                    Dim RiesgoPermitido As Double = CreditoMaximo - Actual

                    TSL_Riesgo.Text = Format(RiesgoPermitido, "#,###,##0.00")

                    Dim S As String = "Credito máximo: " & Format(CreditoMaximo, "#,###,##0.00")
                    S &= vbCrLf & "Riesgo actual: " & Format(Actual, "#,###,##0.00")

                    TSL_Riesgo.ToolTipText = S

                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BTransporte_Click(sender As Object, e As EventArgs) Handles BTransporte.Click

        Try
            ' The picker lists only third parties flagged CH_TRANSPORTISTA=1, sorted by name. The
            ' chosen code goes into TTransporte, whose TextChanged handler fills in the carrier
            ' name.
            _core.Utilidades.Seleccionar(TTransporte, "COD_TERCERO,NOMBRE", _core.Empresa.TablaTerceros, "COD_TERCERO,NOMBRE", "CH_TRANSPORTISTA=1", "NOMBRE", "Seleccione transportista")
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    ' The payment terms (TB_FPAGO), as the reception note's picker; a choice moves on to the payment day.
    Private Sub BFPago_Click(sender As Object, e As EventArgs) Handles BFPago.Click
        ' An empty result (a cancelled picker) leaves the focus on TFPago.
        If _core.Utilidades.Seleccionar(TFPago, "FORMA_PAGO,DESCRIPCION", "TB_FPAGO", "FORMA_PAGO,DESCRIPCION", "", "FORMA_PAGO", "Seleccione forma de pago") <> "" Then TDiaPago.Focus() Else TFPago.Focus()
    End Sub

    Private Sub TTransporte_TextChanged(sender As Object, e As EventArgs) Handles TTransporte.TextChanged

        ' The name lookup runs on every text change, including each keystroke.
        LTransportista.Text = _core.Empresa.Terceros.DimeNombre(TTransporte.Text)

    End Sub

    Private Sub GrFechas_Enter(sender As Object, e As EventArgs) Handles GrFechas.Enter

    End Sub

#Region "Cheques"

    Private Sub ChMarca_CheckedChanged(sender As Object, e As EventArgs) Handles ChMarca.CheckedChanged

        Try

            ' The type label and combo are shown only while the box is ticked.
            LTipoMarca.Visible = ChMarca.Checked
            CoTipoMarca.Visible = ChMarca.Checked

            If ChMarca.Checked Then

                ' The combo is refilled every time the box is ticked.
                _core.Empresa.Docs.AlbV.RellenaComboTiposCheck(CoTipoMarca)

                ' The configured default type (AlbVTipoCheckDefecto) is applied only to a document
                ' that has not been saved yet. For a saved one, the combo is refilled without a
                ' preselection.
                If _CodigoPedido = "" Then

                    Dim S As String = ""

                    S = _core.ParametroConfiguracion("AlbVTipoCheckDefecto")

                    If S <> "" Then Situar(CoTipoMarca, S)

                End If

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try


    End Sub

#End Region

#Region "Menú IR"

    Private Sub EditarRegistroCabeceraMenuItem_Click(sender As Object, e As EventArgs) Handles EditarRegistroCabeceraMenuItem.Click

        Try

            If _CodigoPedido <> "" Then
                _core.Empresa.Docs.AlbV.EditarRegistros(_CodigoPedido, "C")
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub EditarRegistroLineasMenuItem_Click(sender As Object, e As EventArgs) Handles EditarRegistroLineasMenuItem.Click

        Try
            If _CodigoPedido <> "" Then
                _core.Empresa.Docs.AlbV.EditarRegistros(_CodigoPedido, "L")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub EditarRegistroResumenMenuItem_Click(sender As Object, e As EventArgs) Handles EditarRegistroResumenMenuItem.Click

        Try
            If _CodigoPedido <> "" Then
                _core.Empresa.Docs.AlbV.EditarRegistros(_CodigoPedido, "R")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub IncidenciasMenuItem_Click(sender As Object, e As EventArgs) Handles IncidenciasMenuItem.Click

        Try
            If _CodigoPedido <> "" Then
                _core.Empresa.Docs.AlbV.EditarRegistros(_CodigoPedido, "I")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

#End Region

#Region "Gestión resumen IVA"


    Private Sub TSB_ResumenCopiarLista_Click(sender As Object, e As EventArgs) Handles TSB_ResumenCopiarLista.Click

        Try

            ' Copies only if the summary grid has been filled. Errors are ignored.
            If _StrGridResumen IsNot Nothing Then _StrGridResumen.Copiar()

        Catch ex As Exception

        End Try

    End Sub

    Private Function RellenaResumen() As Boolean

        Try

            ' Created on first use with layout key AlbVEditarResumen and reused after that.
            If _StrGridResumen Is Nothing Then _StrGridResumen = New XtraGridManager(GridResumen, _core.dbE, "AlbVEditarResumen")

            ' Reads one summary row per LINEA of this document from TablaAlbVRes. Aliases
            ' containing spaces or symbols are bracketed so the grid shows them as column headers.
            Dim SQL As String = "SELECT " _
                & "LINEA Línea," _
                & "CodIva," _
                & "BASE_EUR [Base(€)]," _
                & "TIPO_IVA [%Iva]," _
                & "IVA_EUR [Iva(€)]," _
                & "TIPO_RE [%R.e.]," _
                & "RE_EUR [R.e.(€)]," _
                & "TOTAL_EUR [Total (€)]," _
                & "UDS Ud," _
                & "KGS Kg" _
                & " FROM " & _core.Empresa.Docs.TablaAlbVRes _
                & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido) _
                & " ORDER BY LINEA"

            Return _StrGridResumen.RellenaLista(SQL)

        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try

    End Function

    Private Sub TSB_ResumenRehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_ResumenRehacerLista.Click

        RellenaResumen()

    End Sub

#End Region

    Private Sub LFactura_DoubleClick(sender As Object, e As EventArgs) Handles LFacturaEvdebex.DoubleClick, LFactura.DoubleClick, LFacturado.DoubleClick

        Try

            ' All three labels share this handler, and it always reads LFactura.Text, whichever
            ' label was clicked.
            Dim Factura As String = LFactura.Text

            If Factura <> "" Then
                ' Builds the trace command from a fixed prefix and the invoice number. For
                ' example, invoice F123 gives INICIAR:FRAV:EDITAR:F123.
                _core.Utilidades.IniciarStrTrazabilidad("INICIAR:FRAV:EDITAR:" & Factura)
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

#Region "RELLENAR LINEAS"

    Private Sub TSB_Rellenar_Click(sender As Object, e As EventArgs) Handles TSB_Rellenar.Click

        Try

            ' Answering No skips saving and reloads straight away. A failed save stops the handler
            ' before the reload.
            If MsgBox("¿Grabo los cambios ralizados?", MsgBoxStyle.YesNo) = vbYes Then

                If Grabar(False, True, True) = False Then Exit Sub

            End If

            Rellenar()

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

#End Region

#Region "Rellenar detalle"

    Private Function DimeLineaActual() As Integer

        Try

            ' Reads the line number from the _ColLinea column of the current row. Zero means "no
            ' line" to callers. Zero is also returned for a negative row index, or after an error
            ' such as having no current cell.
            Dim IndiceFila As Integer = StrGrLineas.DataGr.CurrentCell.RowIndex
            If IndiceFila >= 0 Then
                Return StrGrLineas.DataGr.Item(_ColLinea, IndiceFila).Value.ToString.A_Integer
            Else
                Return 0
            End If

        Catch ex As Exception
            MostrarError(ex)
            Return 0
        End Try

    End Function

    Private Sub TSB_Detalle2RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_Detalle2RehacerLista.Click

        Try

            Dim Linea As Integer = DimeLineaActual()

            ' The per-line detail is refreshed only when a real line is selected.
            If Linea > 0 Then
                RellenaDetalle(Linea)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TSB_Detalle2CopiarLista_Click(sender As Object, e As EventArgs) Handles TSB_Detalle2CopiarLista.Click

        ' Copies only if the per-line grid has been filled at least once.
        If _StrGridDetalleLinea IsNot Nothing Then _StrGridDetalleLinea.Copiar()

    End Sub

#End Region

    Private Sub TSB_CambiarLinea_Click(sender As Object, e As EventArgs) Handles TSB_CambiarLinea.Click

        Try

            ' A destination row in the lines grid and a selection in the per-line detail grid are
            ' both required before asking anything.
            If StrGrLineas.StrGr.SelectedRows Is Nothing Then

                DarMensaje("No hay línea destino seleccionada")
                Exit Sub

            ElseIf _StrGridDetalleLinea Is Nothing OrElse _StrGridDetalleLinea.Seleccion Is Nothing Then

                DarMensaje("No hay detalle seleccionado")
                Exit Sub

            End If

            Dim DT As DataTable = _StrGridDetalleLinea.Seleccion

            If DT.Rows.Count > 0 Then

                ' The grid row index is remembered so the same row can be reselected after
                ' Rellenar rebuilds the grid.
                Dim OldLinea As Integer = StrGrLineas.StrGr.CurrentCell.RowIndex

                Dim S As String = ""

                If StrInputBox("¿Nº de línea destino?", S, True, False, "", False, False, True, False) Then

                    ' The answer is converted implicitly to Integer. Zero or a negative value ends
                    ' the handler without moving anything.
                    Dim NewLinea As Integer = S

                    If NewLinea > 0 Then


                        Dim NOk As Integer
                        Dim Nfail As Integer

                        For Each FilaDT As DataRow In DT.Rows

                            ' The first column of each selected detail row identifies the element
                            ' to move.
                            Dim LineaDetalle As String = FilaDT(0).ToString

                            ' Elements are moved one at a time and the outcomes are counted. For
                            ' example, 5 selected with 1 failure reports "4 elementos cambiados"
                            ' followed by "1 FALLOS".
                            If _core.Empresa.Docs.AlbV.CambiarLineaElemento(_CodigoPedido, LineaDetalle, NewLinea) Then
                                NOk += 1
                            Else
                                Nfail += 1
                            End If

                        Next


                        Dim MSG As String = NOk & " elementos cambiados"
                        If Nfail > 0 Then MSG &= vbCrLf & Nfail & " FALLOS ***** "

                        MsgBox(MSG)

                        ' The document is recalculated after the moves, so line and summary totals
                        ' include the moved elements.
                        _core.Empresa.Docs.AlbV.Calcula(_CodigoPedido, False, True)

                        Rellenar()

                        ' The row is restored by index, not by line number. The detail grid is
                        ' then refilled for whatever line now occupies that row, if its number is
                        ' above 0.
                        If OldLinea >= 0 Then
                            StrGrLineas.StrGr.Rows(OldLinea).Selected = True
                            Dim LineaSeleccionada As Integer = StrGrLineas.DataGr.Item(_ColLinea, OldLinea).Value.ToString.A_Integer
                            If LineaSeleccionada > 0 Then RellenaDetalle(LineaSeleccionada)
                        End If

                    End If

                End If

            Else

                MsgBox("Seleccione las línea a cambiar")

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub


#Region "TSB"

    Private Sub TSB_RehacerSegunPacking_Click(sender As Object, e As EventArgs) Handles TSB_RehacerSegunPacking.Click

        Try

            If _CodigoPedido <> "" Then

                Select Case _Estado

                    ' Only the status "P" or an empty status is accepted. Every other value,
                    ' including lowercase "p", is refused.
                    Case "P", ""

                    Case Else

                        MsgBox("El albarán debe estar en provisional para realizar esta acción")
                        Exit Sub

                End Select

                If MsgBox("Está seguro de que desea rehacer el albarán en base a las pesadas?. Se recalcularán KG y UD.", MsgBoxStyle.YesNo) = vbYes Then

                    ' The success message and the reload happen only when MontarSegunPacking
                    ' returns True.
                    If _core.Empresa.Docs.AlbV.MontarSegunPacking(_CodigoPedido) Then
                        DarMensaje("Proceso OK")
                        Rellenar()
                    End If
                End If
            Else
                DarMensaje("Código de pedido?")
            End If


        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub TSB_ModificarPesadasLinea_Click(sender As Object, e As EventArgs) Handles TSB_ModificarPesadasLinea.Click

        Try

            If _CodigoPedido <> "" Then

                ' A selected line is required, since the elements are filtered by its number.
                Dim Linea As Int32 = DimeLineaActual()

                If Linea > 0 Then

                    'Obtenemos el estado del albarán
                    Select Case _Estado

                        'Si el estado es provisional, actualizaremos el peso neto y bruto atraves de los elementos.
                        Case "P", "p", ""

                            'Montamos el filtro para recuperar elementos del albarán de la línea seleccionada
                            Dim F As String = "COD_PEDIDO_VENTA=" & _core.dbE.SQL.PonComillas(_CodigoPedido)

                            F &= " AND LIN_PEDIDO=" & Linea.ToString

                            ' Opens the element editor limited to the listed columns, with
                            ' ELEM_RECEPCION as the last argument. The detail grid for the line is
                            ' refreshed after it returns.
                            _core.Empresa.ProduccionElementos.WinPantallaEditarRegistros(F, "ID,COD_ARTICULO,FECHA_PROD,PESO_BRUTO,TARA,LOTE,LOTE2,FECHA_CAD", "ELEM_RECEPCION")

                            'Rellenamos el detalle
                            RellenaDetalle(Linea)

                            Exit Sub
                        Case Else

                            ' Any status other than P, p or empty blocks the editing.
                            MsgBox("EL ALBARÁN NO ESTÁ EN PROVISIONAL")
                            Exit Sub

                    End Select

                Else
                    MsgBox("¿LÍNEA?")
                End If

            Else
                MsgBox("¿CÓDIGO DE PEDIDO?")
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub LCodPedido_DoubleClick(sender As Object, e As EventArgs) Handles LCodPedido.DoubleClick

        Try

            If LCodPedido.Text <> "" Then
                ' "Copiado" is shown only when CopiarTexto reports success. Errors are swallowed.
                If CopiarTexto(LCodPedido.Text) Then
                    DarMensaje("Copiado")
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ChControlEnvases_CheckedChanged(sender As Object, e As EventArgs) Handles ChControlEnvases.CheckedChanged

        ' The containers toolbar button follows the state of the check box.
        TSB_Envases.Visible = ChControlEnvases.Checked

    End Sub


    Private Sub LTotalKgs_TextChanged(sender As Object, e As EventArgs) Handles LTotalKgs.TextChanged
        ' Keeps the second total-kilos label in step with the first.
        LTotalKg.Text = LTotalKgs.Text
    End Sub

#End Region

#Region "Artículos"

    Private Sub AplicarPrecioDeTarifaMenuItem_Click(sender As Object, e As EventArgs) Handles AplicarPrecioDeTarifaMenuItem.Click

        Try

            ' Applies the rate price to the current grid row. With no current cell the error is
            ' shown.
            ColocaTarifa(StrGrLineas.DataGr.CurrentCell.RowIndex)

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub StrGrLineas_KeyDownGrid(sender As Object, e As KeyEventArgs) Handles StrGrLineas.KeyDownGrid

        Try

            Select Case e.KeyCode

                ' F12 opens the article picker for the current row, but only when the code or
                ' concept column is focused.
                Case Keys.F12

                    If StrGrLineas.StrGr.CurrentCell IsNot Nothing Then

                        Dim ColumnaActual As Integer = StrGrLineas.StrGr.CurrentCell.ColumnIndex

                        If ColumnaActual = _ColCodArticulo OrElse ColumnaActual = _ColConcepto Then
                            MostrarComboArticulos(StrGrLineas.StrGr.CurrentCell.RowIndex)
                        End If

                    End If

            End Select


        Catch ex As Exception

        End Try

    End Sub

#End Region


#Region "Preparar"

    Private Sub PermitirNuevasLineasMenuItem_Click(sender As Object, e As EventArgs) Handles PermitirNuevasLineasMenuItem.Click

        ' Enables the preparation columns so new lines can be added.
        PermitirColumnasPreparar()

    End Sub

#End Region

    Private Sub LMotivoModificacion_Click(sender As Object, e As EventArgs) Handles LMotivoModificacion.Click

        If _CodigoPedido <> "" Then

            Dim MotivoSeleccionado As String = _core.Empresa.Docs.AlbV.MotivoModificacion_Seleccionar(_CodigoPedido)

            ' An empty selection keeps the previous reason text.
            If MotivoSeleccionado <> "" Then LMotivoModificacion.Text = MotivoSeleccionado

        End If

    End Sub

    Private Sub ObtenerEtiDireccionMenuItem_Click(sender As Object, e As EventArgs) Handles ObtenerEtiDireccionMenuItem.Click, ImprimirEtiDireccionMenuItem.Click, BEtiDireccion.Click

        ' The button and both menu items share this handler and pass the current code as it is.
        _core.Empresa.Docs.AlbV.SacarEtiquetaCliente(_CodigoPedido)

    End Sub


End Class
