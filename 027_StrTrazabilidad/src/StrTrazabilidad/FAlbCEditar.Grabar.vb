' Saves the document being edited in this form and drives its print, payment-method, closing-date
' and exchange-rate actions. Grabar is the main path: it checks edit rights, optionally removes
' all-zero lines, deletes a saved document left with no lines, and decides whether every article
' line has a delivered quantity so the document can be closed. It then wraps GrabarPedido between
' an Iniciar and a Finalizar call on StrT.Doc.PedC or StrT.Doc.AlbC, chosen by _EsPedido and
' _EsNuevo. The fields _CodigoPedido, _EsPedido and _EstaCerrado are read and changed along the
' way, so a successful close changes which Finalizar call runs. GrabaLineas saves the line grid
' and then fills cost centres and initial quantities by SQL.
Imports SL
Imports StrExtensiones
Imports SW.Util

Namespace StrTrazabilidad
Partial Friend Class FAlbCEditar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when there is nothing to save or the grid save succeeds. It returns False when
    ''' ColocarValoresDefecto or DataGr_GrabaCambios fails, or after an exception has been shown.
    ''' </summary>
    Private Function GrabaLineas() As Boolean
        Try
            If _DsLineas Is Nothing Then Return True

            If ColocarValoresDefecto() Then
                If _Sesion.Db.DataGr_GrabaCambios(StrGrLineas.StrGr, _DsLineas, False) Then
                    ' Copies the article's CCoste_C1 only into lines whose Centro_Coste is still
                    ' NULL, so a cost centre already set on a line is kept.
                    Dim Con As String = "UPDATE TB_ALBC_LIN SET Centro_Coste=A.CCoste_C1"
                    Con &= " FROM TB_ALBC_LIN L JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                    Con &= " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
                    Con &= " AND A.CCoste_C1 IS NOT NULL AND L.Centro_Coste IS NULL"
                    _Sesion.Db.EjecutarSql(Con, False)

                    ' Counts the documents whose COD_PEDIDO_ORI points at this one; the
                    ' initial-quantity step runs only when that count is exactly "0".
                    Con = "SELECT COUNT(COD_PEDIDO) FROM TB_ALBC_CAB WHERE COD_PEDIDO_ORI=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
                    Dim Respuesta As String = _Sesion.Db.DimeValorCampo(Con)
                    ' A non-numeric answer from DimeValorCampo skips the initial-quantity update
                    ' without any message.
                    If IsNumeric(Respuesta) Then
                        If Respuesta = "0" Then
                            '20/01/2021. Tengo que informar: unidades y peso pedido inicial. Si el documento se ha trasladado, las cantidades las tendra grabadas desde el principio
                            Con = "UPDATE TB_ALBC_LIN SET"
                            ' This runs on every save while the header has no COD_PEDIDO_ORI and
                            ' no FECHA_CIERRE, so UD_INI and KG_INI follow the current UDS and KGS
                            ' until the document is closed.
                            Con &= " UD_INI=L.UDS,KG_INI=L.KGS"
                            Con &= " FROM TB_ALBC_CAB C JOIN TB_ALBC_LIN L ON L.COD_PEDIDO=C.COD_PEDIDO"
                            Con &= " WHERE C.COD_PEDIDO_ORI IS NULL"
                            Con &= " AND C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
                            Con &= " AND C.FECHA_CIERRE IS NULL"
                            _Sesion.Db.EjecutarSql(Con, False)
                        End If
                    End If

                    ' The result of neither UPDATE is checked; success depends only on the grid
                    ' save.
                    Return True
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' A document not yet saved (empty _CodigoPedido) asks for confirmation first, while one that
    ''' already has a code is saved straight away.
    ''' </summary>
    Private Sub BTotal_Click(sender As Object, e As EventArgs) Handles BTotal.Click
        Try
            Dim Grabar As Boolean
            If _CodigoPedido = "" Then
                'No se ha grabado todavia el pedido
                If MsgBox("¿Desea grabar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Grabar = True
                End If
            Else
                Grabar = True
            End If

            If Grabar Then
                If GrabarPedido() Then
                    ' After a successful save the grid's columns are cleared and RellenaPedido
                    ' reloads the document into the grid.
                    StrGrLineas.StrGr.Columns.Clear()
                    RellenaPedido()
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless an exception occurs. RespBorrado reports whether the empty document was
    ''' actually deleted.
    ''' </summary>
    Private Function ComprobarHayLineas(ByVal Preguntar As Boolean, Optional ByRef RespBorrado As Boolean = False) As Boolean
        Try
            If _CodigoPedido <> "" Then
                ' The last grid row is not counted as a line, so Rows.Count = 1 means the document
                ' has no lines.
                If StrGrLineas.StrGr.Rows.Count - 1 > 0 Then Return True
                '26/11/2018: No tiene lineas el pedido
                Dim Borrar As Boolean
                ' With Preguntar False the empty document is deleted without asking.
                If Preguntar Then
                    If MsgBox("El pedido no tiene líneas. ¿Lo borro?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Borrar = True
                    End If
                Else
                    Borrar = True
                End If

                If Borrar Then
                    If StrT.Doc.AlbC.Borrar(_CodigoPedido, False) Then
                        RespBorrado = True
                        _CodigoPedido = ""  'Porque en la llamada no espera respuesta
                    End If
                End If
            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the caller may treat the form as done. This includes the no-permission
    ''' case, so TSB_Grabar_Click then sets DialogResult to OK.
    ''' </summary>
    Private Function Grabar(ByVal cierreParcial As Boolean) As Boolean
        Try
            If Not TienePermisosEditar() Then
                DarMensaje("NO TIENE PERMISOS PARA GRABAR")
                Return True
            End If

            ' This count excludes the last grid row and is taken again after any zero lines are
            ' removed below.
            Dim NumFilas As Integer = StrGrLineas.StrGr.RowCount - 1

            If _CodigoPedido <> "" And _EsPedido Then
                'Comprobamos si hay lineas 0 para eliminarlas
                Dim HayCeros As Boolean = False
                ' Scans from the second-to-last row down. A line counts as zero only when units
                ' and kg, both ordered and delivered, are all 0. The first match is enough to ask
                ' the question.
                For Fila As Integer = StrGrLineas.StrGr.Rows.Count - 1 - 1 To 0 Step -1
                    If StrGrLineas.StrGr.ValorD(_ColUdPedido, Fila) = 0 AndAlso StrGrLineas.StrGr.ValorD(_ColKgPedido, Fila) = 0 AndAlso
                       StrGrLineas.StrGr.ValorD(_ColUdAlbaran, Fila) = 0 AndAlso StrGrLineas.StrGr.ValorD(_ColKgAlbaran, Fila) = 0 Then

                        HayCeros = True
                        Exit For

                    End If
                Next

                If HayCeros Then
                    If MsgBox("¿Desea eliminar las líneas con cantidades=0?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Removing from the bottom up keeps the indexes of rows not yet checked
                        ' valid after each RemoveAt.
                        For Fila As Integer = StrGrLineas.StrGr.Rows.Count - 1 - 1 To 0 Step -1
                            If StrGrLineas.StrGr.ValorD(_ColUdPedido, Fila) = 0 AndAlso StrGrLineas.StrGr.ValorD(_ColKgPedido, Fila) = 0 AndAlso '06/03/2020: Añado Kg
                                StrGrLineas.StrGr.ValorD(_ColUdAlbaran, Fila) = 0 AndAlso StrGrLineas.StrGr.ValorD(_ColKgAlbaran, Fila) = 0 Then

                                StrGrLineas.StrGr.Rows.RemoveAt(Fila)
                            End If
                        Next
                        ' The count is taken again and the pruned lines are saved at once;
                        ' GrabaLineas' result is not checked here.
                        NumFilas = StrGrLineas.StrGr.RowCount - 1
                        GrabaLineas()
                    End If
                End If
            End If

            ' Example: removing every line leaves RowCount = 1, so NumFilas = 0.
            ' ComprobarHayLineas then offers deletion, and if the document is deleted Grabar stops
            ' with True without saving the header.
            If _CodigoPedido <> "" And NumFilas <= 0 Then
                Dim RespBorrado As Boolean = False
                If ComprobarHayLineas(True, RespBorrado) Then
                    If RespBorrado Then Return True
                End If
            End If

            'Validaciones de cierre
            Dim CierraTotal As Boolean
            ' An already closed document is never closed again. Otherwise closing is attempted
            ' only for _PrepararPedido or _EsAlbaranDirecto documents.
            If _EstaCerrado Then
                CierraTotal = False
            Else
                If _PrepararPedido Or _EsAlbaranDirecto Then
                    CierraTotal = True
                    ' Every row with an article code needs a non-empty delivered units or kg cell.
                    ' Example: one row with kg "5" and another with both cells empty gives
                    ' CierraTotal = False. Rows with no article are ignored.
                    For Fila As Integer = 0 To StrGrLineas.StrGr.RowCount - 1 - 1
                        Dim CodArticulo As String = StrGrLineas.StrGr.Item(_ColCodArticulo, Fila).Value.ToString
                        If CodArticulo <> "" Then
                            If StrGrLineas.StrGr.Item(_ColUdAlbaran, Fila).Value.ToString <> "" Or StrGrLineas.StrGr.Item(_ColKgAlbaran, Fila).Value.ToString <> "" Then
                            Else
                                CierraTotal = False
                            End If
                        End If
                    Next
                End If
            End If

            ' The Iniciar call chosen here must match a Finalizar call after GrabarPedido.
            If _EsPedido Then
                If _EsNuevo Then
                    StrT.Doc.PedC.IniciarNuevo()
                Else
                    StrT.Doc.PedC.IniciarActualizar(_CodigoPedido)
                End If
            Else
                If _EsNuevo Then
                    StrT.Doc.AlbC.IniciarNuevo()
                Else
                    StrT.Doc.AlbC.IniciarActualizar(_CodigoPedido)
                End If
            End If

            If GrabarPedido() Then
                Dim CierroTotal As Boolean = False
                If CierraTotal Then
                    Dim RespCierre As Boolean = False
                    ' A successful close marks the document closed and no longer a pedido. Because
                    ' of this, finalisation below goes through AlbC, and CierroTotal selects
                    ' FinalizarNuevo even for an existing document.
                    If StrT.Doc.AlbC.Cerrar(_CodigoPedido, RespCierre, False, False, "", "", 0, cierreParcial) Then
                        _EstaCerrado = True
                        _EsPedido = False
                        CierroTotal = True
                    End If
                End If

                ' The print prompts appear only for documents that are still open and only when
                ' their configuration parameter is on.
                If Not _EstaCerrado Then
                    If _ST.Core.ParametroConfiguracion("PedCPregImprimir").A_Boolean Then
                        If MsgBox("¿Imprimo PEDIDO?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then StrT.Doc.AlbC.ImprimePedido(_CodigoPedido, _Conf, False, False, Nothing)
                    End If
                    If _ST.Core.ParametroConfiguracion("PedCPregImprimirOC").A_Boolean Then
                        If MsgBox("¿Imprimo ORDEN DE COMPRA?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then StrT.Doc.AlbC.ImprimeOrdenCompra(_CodigoPedido, _Conf, False, False, Nothing)
                    End If
                End If

                '27/07/2018: BUG, ME GRABABA EL AVISO DE CORREO ANTES DE IMPRIMIR
                If Not _EstaCerrado AndAlso _EsPedido Then
                    If _EsNuevo Then
                        StrT.Doc.PedC.FinalizarNuevo(_CodigoPedido)
                    Else
                        StrT.Doc.PedC.FinalizarActualizar(_CodigoPedido)
                    End If
                Else
                    ' A document begun through PedC but closed above reaches this branch, because
                    ' _EsPedido is now False.
                    If _EsNuevo Or CierroTotal Then
                        StrT.Doc.AlbC.FinalizarNuevo(_CodigoPedido)
                    Else
                        StrT.Doc.AlbC.FinalizarActualizar(_CodigoPedido)
                    End If
                End If

                ' If GrabarPedido fails, execution falls through and the function returns False.
                Return True
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
        ' Only a successful Grabar sets DialogResult to OK, which closes the form when it is shown
        ' modally.
        If Grabar(False) Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ImprimirPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirPedidoToolStripMenuItem.Click
        ' Each print menu item does nothing until the document has a code, meaning it has been
        ' saved.
        If _CodigoPedido <> "" Then StrT.Doc.AlbC.ImprimePedido(_CodigoPedido, _Conf, False, False, Nothing)
    End Sub
    Private Sub ImprimirDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirDocumentoToolStripMenuItem.Click
        If _CodigoPedido <> "" Then StrT.Doc.AlbC.ImprimeOrdenCompra(_CodigoPedido, _Conf, False, False, Nothing)
    End Sub
    Private Sub ImprimirAlbaránToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirAlbaránToolStripMenuItem.Click
        If _CodigoPedido <> "" Then StrT.Doc.AlbC.ImprimeAlbaran(_CodigoPedido, _Conf, False, False, Nothing)
    End Sub
    Private Sub ImprimirPesadasMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirPesadasMenuItem.Click
        If _CodigoPedido <> "" Then StrT.Doc.AlbC.ImprimeListaPesadas(_CodigoPedido, _Conf, False, False, Nothing)
    End Sub

    ''' <summary>Imprimir › Configuración de impresora: the printer this document's prints go to (until then, their format's).</summary>
    Private _Conf As DrameZa.ControlImpresion.ConfiguracionImpresion
    ''' <summary>
    ''' On OK, the chosen printer name is copied into _Conf, which every print call in this form
    ''' passes on.
    ''' </summary>
    Private Sub ConfiguraciónDeImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfiguraciónDeImpresoraToolStripMenuItem.Click
        If SW.Impresora.Mostrar(_PSetting) = DialogResult.OK Then _Conf.Impresora = _PSetting.PrinterName
    End Sub

    Private Sub TSB_Imprimir_ButtonClick(sender As Object, e As EventArgs) Handles TSB_Imprimir.ButtonClick
        Try
            If _CodigoPedido <> "" Then
                ' Closed documents print as an albarán; open ones print as a pedido.
                If _EstaCerrado Then
                    StrT.Doc.AlbC.ImprimeAlbaran(_CodigoPedido, _Conf, False, False, Nothing)
                Else
                    StrT.Doc.AlbC.ImprimePedido(_CodigoPedido, _Conf, False, False, Nothing)
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFPago_Click(sender As Object, e As EventArgs) Handles BFPago.Click
        Try
            ' A non-empty selection moves the focus on to TDiaPago; otherwise the focus stays on
            ' TFPago for another attempt.
            Dim Respuesta As String = StrT.Datos.FormasPago.Seleccionar(TFPago)
            If Respuesta <> "" Then
                TDiaPago.Focus()
            Else
                TFPago.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TFPago_Leave(sender As Object, e As EventArgs) Handles TFPago.Leave
        Try
            ' The payment method's name becomes the tooltip. An unknown code gives an empty
            ' tooltip and leaves the focus where it is.
            Dim Respuesta As String = StrT.Datos.FormasPago.DimeNombre(TFPago.Text)
            ToolTip1.SetToolTip(TFPago, Respuesta)
            If Respuesta <> "" Then TDiaPago.Focus()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LFechaCierre_Click(sender As Object, e As EventArgs) Handles LFechaCierre.Click
        Try
            ' The closing date can be edited only on a saved document in state P, and only when
            ' the label already shows a date.
            If _CodigoPedido <> "" And DimeEstadoActual() = "P" Then
                Dim VAnt As String = LFechaCierre.Text
                If VAnt <> "" Then
                    Dim Respuesta As String = VAnt
                    If StrInputBox("Fecha de cierre:", Respuesta, False, True, "", False, False, False, False) Then
                        ' An answer that is not a date is reset to "", so nothing is written.
                        If Respuesta <> "" AndAlso Not IsDate(Respuesta) Then
                            MsgBox("Fecha incorrecta: " & Respuesta)
                            Respuesta = ""
                        End If

                    End If

                    ' Respuesta starts as the current value, so an unchanged answer writes
                    ' nothing.
                    If Respuesta <> "" And Respuesta <> VAnt Then
                        ' The date is written straight to the header table named by _TablaC. The
                        ' label changes only if EjecutarSql reports success.
                        If _Sesion.Db.EjecutarSql("UPDATE " & _TablaC & " SET FECHA_CIERRE=" & _Sesion.Db.SQL.A_Fecha(CDate(Respuesta), False) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido), False) Then
                            LFechaCierre.Text = Respuesta
                        Else
                            MsgBox("ERROR AL GRABAR LA FECHA DE CIERRE")
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub L_L_18_Click(sender As Object, e As EventArgs) Handles L_L_18.Click
        Try
            ' The currency dialog opens only while the document is in state P.
            If DimeEstadoActual() = "P" Then
                Dim f As New FMonedas
                f.ShowDialog()
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LCambio_0_Click(sender As Object, e As EventArgs) Handles LCambio_0.Click
        Try
            Dim L As Label = sender
            Dim Resp As String = L.Text
            Dim Msg As String = ""
            Msg = "Cambio a EUROS:"

            If StrInputBox(Msg, Resp, True, False, "", False, False, False, False) Then
                ' Example: entering 2 puts 2 in LCambio_1 and 2 × 166.386 = 332.772 in LCambio_0.
                Dim C As Double = Resp.A_Double
                LCambio_1.Text = Format(C, "")
                LCambio_0.Text = Format(C * 166.386, "")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Normalises the status label to one upper-case letter: empty becomes "P", "cerrado" becomes
    ''' "C", and anything other than P, C or F becomes "P". After an exception it returns "C".
    ''' </summary>
    Private Function DimeEstadoActual() As String
        Try
            Dim Estado As String = LEstado.Text.ToUpper.Trim
            If Estado = "" Then Estado = "P"
            If Estado.Length > 1 Then Estado = Estado.Substring(0, 1)
            If Estado = "P" OrElse Estado = "C" OrElse Estado = "F" Then
            Else
                Estado = "P" 'Ponemos en primer estado para que siga por alli
            End If

            Return Estado

        Catch ex As Exception
            MostrarError(ex, "")
            Return "C"
        End Try
    End Function

    ''' <summary>
    ''' Returns "" for an empty cell, so callers can compare text without checking for Nothing.
    ''' </summary>
    Private Function TextoCelda(ByVal Columna As Integer, ByVal Fila As Integer) As String
        Try
            If StrGrLineas.StrGr.Item(Columna, Fila).Value Is Nothing Then Return ""
            Return StrGrLineas.StrGr.Item(Columna, Fila).Value.ToString

        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Looks up articles matching the text typed in the article cell and shows them in CoCodigo
    ''' near the active cell. CoCodigo.Tag keeps the grid row for later use. A single match is
    ''' written into the cell at once; several matches open the drop-down list. Returns False when
    ''' there is no match, the cell is empty, or an error occurs.
    ''' </summary>
    Private Function MostrarComboArticulos(ByVal Fila As Integer) As Boolean
        Try
            If StrGrLineas.StrGr.Item(_ColCodArticulo, Fila).Value IsNot Nothing Then
                Dim Filtro As String = TextoCelda(_ColCodArticulo, Fila)
                If Filtro <> "" Then
                    Dim R As Point = StrGrLineas.StrGr.CoordenadasFinalCeldaActiva(Nothing, True, "")
                    CoCodigo.Tag = Fila
                    ' The combo's Left is based on where the active cell ends, adjusted by the
                    ' grid's Left, 8 and the width of column 3.
                    CoCodigo.Left = R.X - StrGrLineas.StrGr.Left - 8 - StrGrLineas.StrGr.Columns(3).Width
                    CoCodigo.Top = BFiltrar.Top + StrGrLineas.StrGr.Top
                    BFiltrar.Visible = False
                    Dim Sql As String = _ST.Core.Empresa.Articulos.DimeSqlListaArticulos(TTercero.Text, Filtro, "A.COD_ARTICULO,A.NOMBRE", "A.COD_ARTICULO,A.NOMBRE", True, False, "", False, "A.NOMBRE", False, "", "")
                    _Sesion.Db.Combo_Rellenar(Sql, CoCodigo, 15, False)

                    If CoCodigo.Items.Count = 1 Then
                        Dim Txt As String = CoCodigo.Items.Item(0).ToString
                        ' The article code is taken from the single entry's text with VCad; an
                        ' empty code leaves the cell unchanged.
                        Dim Codigo As String = Txt.VCad("")
                        If Codigo <> "" Then
                            StrGrLineas.StrGr.Item(_ColCodArticulo, Fila).Value = Codigo
                            If ColocaArticulo(Fila) Then
                                Try
                                    '09/07/2020. No puedo cambiar el foco porque me sale mal, pq me hace un updaterowar y cuando cambia de fila luego no se actualiza bien el row
                                Catch ex As Exception

                                End Try
                                Return True
                            End If

                        End If
                    End If

                    ' With several matches, MostrarDesplegable decides the result; with none, the
                    ' function returns False.
                    If CoCodigo.Items.Count > 1 Then
                        Return MostrarDesplegable(Fila)
                    End If
                Else
                    TSL_Info.Text = "Indique antes el código o nombre del artículo"
                End If
            Else
                TSL_Info.Text = "Indique antes el código o nombre del artículo"
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

End Class
End Namespace
