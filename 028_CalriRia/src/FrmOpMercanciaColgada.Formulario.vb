' Code-behind for a weighing form. It books scanned IDs with the weight on Visor1, either into
' processing (lot, operator, cutting) or onto a line of a sales order. A scan is resolved by the
' ID box's key handler and checked by ColocaDatosPeso, which sets the article and weight on the
' display; BGrabar_Click then books it and adds it to the running totals. The constructor stores
' _core, the mode and the order, and Load reads them, so that order is required. ImprimirLinea and
' TotalizarPesadas fill a shared print buffer that FinalizarImpresion prints when the form is
' closed.
Imports SW
Imports StrConfig
Imports StrAuth
Imports StrExtensiones.Extensiones

Partial Public Class FrmOpMercanciaColgada
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Finds the ID of the element that went from Matanza to Almacen with this initial ID. A single
    ''' match is returned directly. With several matches, the scale is read and the row whose
    ''' PESO_BRUTO-TARA is nearest to that reading wins. Any failure returns "".
    ''' </summary>
    Private Function DimeId_EnAlmacen_DadoIdInicial(ByVal idInicial As String) As String
        Try
            'Buscamos en que formato está el Id Inicial localizado.
            Dim SQL As String = "SELECT ID,COD_ARTICULO,PESO_BRUTO-TARA FROM " & _core.Empresa.ProduccionElementos.Tabla
            SQL &= " WHERE ID_INICIAL=" & SQL_EntreComillas(idInicial, "'") & " AND Origen='Matanza' AND Destino='Almacen'"
            Dim TDirecta As DataTable = _core.dbE.DataTable(SQL, Nothing, "Table", False)
            ' Zero rows shows a message and returns "", the same result callers get on every other
            ' failure here.
            If IsNothing(TDirecta) OrElse TDirecta.Rows.Count = 0 Then
                _core.Utilidades.W_Ko("Id no encontrado" & vbCrLf & idInicial, 0, False)
                Return ""
            End If
            Select Case TDirecta.Rows.Count
                Case 1
                    Return TDirecta.Rows(0)(0).ToString
                Case Else
                    'Hay varios posibles artículos, los diferenciamos por el peso.
                    If SolicitarPesoVisor() Then
                        Dim PesoAcotacion As Decimal = Visor1.Logistica.PesoNeto
                        ' A reading of 3 or less is rejected rather than used to pick a row.
                        If PesoAcotacion > 3 Then
                            Dim IdMinimo As String = "" : Dim DifMinima As Decimal = 0
                            For n As Integer = 0 To TDirecta.Rows.Count - 1
                                ' Column 2 is the PESO_BRUTO-TARA expression, so each row is
                                ' compared by its net weight.
                                Dim MiPeso As Decimal = _core.dbE.A_Decimal(TDirecta.Rows(n)(2))
                                ' Row 0 seeds DifMinima. The strict < keeps the earlier row on a
                                ' tie. Example: nets 100 and 120 with a reading of 118 give
                                ' differences 18 and 2, so the second row's ID is returned.
                                If n = 0 OrElse Math.Abs(MiPeso - PesoAcotacion) < DifMinima Then
                                    DifMinima = Math.Abs(MiPeso - PesoAcotacion)
                                    IdMinimo = TDirecta.Rows(n)(0).ToString
                                End If
                            Next
                            Return IdMinimo
                        Else
                            _core.Utilidades.W_Ko("¿peso?", 0, False)
                            Return ""
                        End If
                    Else
                        _core.Utilidades.W_Ko("Error leyendo peso de visor", 0, False)
                        Return ""
                    End If
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' F6 empties the box and sets _BorrarIdAnterior. Enter resolves the text through DimeID and
    ''' loads the weight through ColocaDatosPeso; only if that succeeds is the ID passed to
    ''' ProcesarId. Otherwise the text is reselected so a rescan overwrites it. Exceptions are
    ''' swallowed.
    ''' </summary>
    Private Sub TId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F6
                    ' SuppressKeyPress stops the F6 keystroke from also reaching the text box.
                    _BorrarIdAnterior = True : e.SuppressKeyPress = True
                    TId.Text = ""
                Case Keys.Enter
                    Dim IdBuscar As String = DimeID(TId.Text)
                    If ColocaDatosPeso(IdBuscar) Then
                        If ProcesarId(IdBuscar) Then
                        End If
                        e.Handled = True
                    Else
                        TId.Focus() : TId.SelectAll()
                    End If
            End Select
        Catch
        End Try
    End Sub

    Private Sub ChDesBloquear_CheckedChanged(sender As Object, e As EventArgs) Handles ChDesBloquear.CheckedChanged
        Try
            ' The display control can only be used while this box is ticked.
            Visor1.Enabled = ChDesBloquear.Checked
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Repetición última_receptor
    ''' </summary>
    Private Sub RepetirUltimaRistraDespieceMenuItem_Click(sender As Object, e As EventArgs) Handles BRepetirRistra.Click
        Try

            ' Repeating needs processing-entry mode and an ID already stored in _UltimoId. Both
            ' the cutting code and the label code must also be filled in, or the user is asked for
            ' them.
            If _EntradaTransformacion And _UltimoId <> "" Then
                Dim CodDespiece As String = LCodDespiece.Text
                If CodDespiece <> "" Then
                    Dim CodEtiqueta As String = StrEtiquetado1.CodigoEtiqueta
                    If CodEtiqueta <> "" Then
                        ' The last ID is regenerated with the current cutting and label. Only a
                        ' result above zero shows the OK message; zero or less shows nothing.
                        If _core.Empresa.Operaciones.ET.GenerarDespiece(_UltimoId, CodDespiece, True, CodEtiqueta, "", 0, "", 0, False, "") > 0 Then
                            SW.Util.DarMensaje("OK Repetición")
                        End If
                    Else
                        MsgBox("Indique etiqueta")
                    End If
                Else
                    MsgBox("Indique despiece")
                End If
            Else
                MsgBox("No hay nada que repetir")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChTomarArticuloDelId_CheckedChanged(sender As Object, e As EventArgs) Handles ChTomarArticuloDelId.CheckedChanged
        ' Switching where the article comes from drops the order line and the display's article.
        ' The article labels are hidden while the article is taken from each ID. The handler at
        ' LNombreArticulo_TextChanged also runs on this event and recolours the caption.
        LNumLinea.Text = ""
        Visor1.Logistica.CodArticulo = ""
        LCodArticulo.Visible = Not ChTomarArticuloDelId.Checked
        LNombreArticulo.Visible = Not ChTomarArticuloDelId.Checked
    End Sub

    Private Sub LSerieProduccion_Click(sender As Object, e As EventArgs) Handles LSerieNombre.Click, LSerieProduccion.Click
        ' Both series labels open the same picker, which is handed LSerieProduccion. Any change to
        ' that label's text triggers LSerieProduccion_TextChanged, which refreshes the series
        ' name.
        _core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(LSerieProduccion, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub LSerieProduccion_TextChanged(sender As System.Object, e As System.EventArgs) Handles LSerieProduccion.TextChanged
        Try
            LSerieNombre.Text = _core.Empresa.Produccion.SeriesProd.DimeNombre(LSerieProduccion.Text)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LFechaMatanza_Click(sender As System.Object, e As System.EventArgs) Handles LFechaMatanza.Click
        Try
            Dim NuevaFecha As String = ""
            ' The label changes only when the calendar returns True; a cancelled calendar keeps
            ' the old date.
            If SW.Util.MostrarCalendario(NuevaFecha) Then
                LFechaMatanza.Text = NuevaFecha
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChAcumularPesos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChAcumularEnTaraPesoBrutoAnterior.CheckedChanged
        Try
            ' A salmon tare background marks accumulate mode; otherwise the tare copies the net
            ' label's colour.
            If ChAcumularEnTaraPesoBrutoAnterior.Checked Then
                Visor1.lblTara.BackColor = Color.LightSalmon
            Else
                Visor1.lblTara.BackColor = Visor1.lblPesoNeto.BackColor
            End If
        Catch
        End Try
    End Sub

    Private Sub TFecha_EditValueChanged(sender As Object, e As EventArgs) Handles TFecha.EditValueChanged
        Try
            ' The caption turns green when TFecha parses as a date and red otherwise, as a visual
            ' check before booking.
            If IsDate(TFecha.Text) Then
                LLFecha.ForeColor = Color.DarkGreen
            Else
                LLFecha.ForeColor = Color.Red
            End If
        Catch
        End Try
    End Sub

    Private Sub LLote_TextChanged(sender As Object, e As EventArgs) Handles LLote2.TextChanged, LLote.TextChanged
        Try
            ' Either lot field being filled is enough to turn the lot caption green.
            If LLote.Text <> "" OrElse LLote2.Text <> "" Then
                LLLote.ForeColor = Color.DarkGreen
            Else
                LLLote.ForeColor = Color.Red
            End If
        Catch
        End Try
    End Sub

    Private Sub LTercero_TextChanged(sender As Object, e As EventArgs) Handles LTercero.TextChanged
        Try
            ' The order caption LLPedido follows LTercero, not LPedido.
            If LTercero.Text = "" Then
                LLPedido.ForeColor = Color.Red
            Else
                LLPedido.ForeColor = Color.DarkGreen
            End If
        Catch
        End Try
    End Sub

    Private Sub LNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles ChTomarArticuloDelId.CheckedChanged, LNombreArticulo.TextChanged
        Try
            ' When the article comes from the ID, the caption is green even with no article name.
            If ChTomarArticuloDelId.Checked Then
                LLArticulo.ForeColor = Color.DarkGreen
            Else
                If LNombreArticulo.Text = "" Then
                    LLArticulo.ForeColor = Color.Red
                Else
                    LLArticulo.ForeColor = Color.DarkGreen
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub Visor1_CodArticulo_Changed() Handles Visor1.CodArticulo_Changed
        ' Every article change on the display reloads the article data and order-line totals.
        RellenaDatosArticulo()
    End Sub

    ''' <summary>
    ''' Carga batches a partir del artículo seleccionado 
    ''' </summary>
    Private Function RellenaDatosArticulo() As Boolean
        ' Shows the article's code and name and clears LV. In shipping mode it also reads
        ' N_ETI_EXPE and works out the order line. Every path ends in Finally, so TId is emptied
        ' and focused even after the early returns.
        Try
            Dim CodArticulo As String = Visor1.Logistica.CodArticulo
            LCodArticulo.Text = CodArticulo
            LNombreArticulo.Text = _core.Empresa.Articulos.DimeNombre(CodArticulo)
            LV.Items.Clear()
            If CodArticulo = "" Then
                ' With no article, _NEtiExpe is reset to 0; in shipping mode with an article it is
                ' at least 1.
                _NEtiExpe = 0
            Else
                ' In processing-entry mode nothing beyond the name and the list reset is loaded.
                If _EntradaTransformacion Then
                Else
                    LTotalPesadas.Text = "" : LTotalUd.Text = "" : LTotalKg.Text = ""
                    _NEtiExpe = _core.dbE.A_Integer(_core.Empresa.Articulos.ValorCampo(CodArticulo, "N_ETI_EXPE", False))
                    ' An empty or zero N_ETI_EXPE becomes 1.
                    _NEtiExpe = Math.Max(1, _NEtiExpe)

                    If LPedido.Text <> "" Then
                        Dim NumLinea As Integer = LNumLinea.Text.A_Integer
                        If NumLinea <> 0 Then
                            Dim CodArticuloSegunLinea As String = _core.Empresa.Docs.AlbV.Lineas.DimeCodArticulo(LPedido.Text, NumLinea)
                            ' A line number kept from an earlier article is dropped when the line
                            ' holds a different article, so the lookup below runs again.
                            If CodArticuloSegunLinea <> CodArticulo Then
                                LNumLinea.Text = ""
                                NumLinea = 0
                            End If
                        End If
                        If NumLinea = 0 Then
                            NumLinea = _core.Empresa.Docs.AlbV.DimeLinea(LPedido.Text, CodArticulo, 0, False, True)
                        End If
                        ' A negative line number from DimeLinea is treated as a cancelled choice.
                        ' The article is cleared and the function still returns True.
                        If NumLinea < 0 Then
                            _core.Utilidades.W_Ko("Selección de artículo cancelada", 1500, False)
                            Visor1.Logistica.CodArticulo = ""
                            Return True
                        End If

                        If NumLinea = 0 Then
                            ' Zero from GrabarLinea is taken as failure: the line number is
                            ' cleared and False is returned. Any other value becomes the current
                            ' line.
                            LNumLinea.Text = _core.Empresa.Docs.AlbV.GrabarLinea(LPedido.Text, Nothing, CodArticulo, "", "", "", "", 0, 0, 0, 0, 0, 0, 0, "", "", "", False, 0, "", "").ToString
                            If LNumLinea.Text.A_Integer <> 0 Then
                            Else
                                LNumLinea.Text = ""
                                _core.Utilidades.W_Ko("Error generando línea en el pedido: " & LPedido.Text & " del artículo " & CodArticulo, 0, False)
                                Return False
                            End If
                        Else
                            LNumLinea.Text = NumLinea.ToString
                        End If

                        ' The line's real units and kilograms are read by order code and
                        ' SIGES_NMLINEA to fill the totals.
                        Dim sql = "SELECT UD_REAL,KG_REAL FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & LPedido.Text.SQL_EntreComillas("'") & " AND SIGES_NMLINEA=" & LNumLinea.Text.A_Integer.ToString
                        Dim Valores = _core.dbE.DimeValorCampos(sql)
                        If Valores Is Nothing Then
                            MsgBox("Línea no encontrada:" & LNumLinea.Text)
                        Else
                            LTotalUd.Text = Format(_core.dbE.A_Double(Valores(0)))
                            LTotalKg.Text = Format(_core.dbE.A_Double(Valores(1)))
                        End If

                    End If

                End If
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        Finally
            ' Errors while resetting the ID box are ignored so they cannot hide the function's
            ' result.
            Try
                TId.Text = ""
                TId.Focus()
            Catch
            End Try
        End Try
    End Function

    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        Try
            ' The stock tab is filled only when selected, for the display's current article.
            If e.Page Is XtraTabPageExistencias Then
                RellenaExistencias(Visor1.Logistica.CodArticulo)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LLFecha_Click(sender As Object, e As EventArgs) Handles LLFecha.Click
        Try
            ' Clicking the date caption fires the date editor's first button.
            TFecha.PerformClick(TFecha.Properties.Buttons(0))
        Catch
        End Try
    End Sub

    Private Sub LFechaMatanza_VisibleChanged(sender As Object, e As EventArgs) Handles LFechaMatanza.VisibleChanged
        ' LId and the slaughter-date label share a place, so only one of them is visible at a
        ' time.
        LId.Visible = Not LFechaMatanza.Visible
    End Sub

    Private Sub TId_TextChanged(sender As Object, e As EventArgs) Handles TId.TextChanged
        ' Any edit to the ID invalidates the text shown for the previous one.
        LId.Text = ""
    End Sub


    ''' <summary>
    ''' The second argument opens the screen for entry into processing (True) or for shipping
    ''' carcasses and quarters against an order (False); codPedido_ starts that order.
    ''' </summary>
    Public Sub New(core_ As __Core, entradaTransformacion_ As Boolean, codPedido_ As String)
        InitializeComponent()
        ' These fields must be set before Load runs, because Load reads all three.
        _core = core_
        _EntradaTransformacion = entradaTransformacion_
        _CodPedidoVenta = codPedido_
    End Sub

    Private Sub FrmOpMercanciaColgada_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' ProgramaMatanza 1 selects the pig branch, but only in shipping mode.
            _ProgramaMatanza = _core.ParametroConfiguracion("ProgramaMatanza").A_Integer
            _UbicaExpColgado = _core.ParametroConfiguracion("UbicacionExpe")
            _ImprimirExpeCanales = _core.ParametroConfiguracion("ImprimirExpeCanales").A_Boolean
            XtraTabPageEntradaTransformacion.PageVisible = _EntradaTransformacion
            XtraTabPageExpedicion.PageVisible = Not _EntradaTransformacion
            ' Pig mode shows its own carcass-number and slaughter-date fields.
            Dim esPorcino As Boolean = Not _EntradaTransformacion AndAlso _ProgramaMatanza = 1
            LPorcino.Visible = esPorcino
            LNCanal.Visible = esPorcino
            LLNCanal.Visible = esPorcino
            LFechaMatanza.Visible = esPorcino
            LLFechaMatanza.Visible = esPorcino
            ' Called directly so LId matches LFechaMatanza even if no VisibleChanged event is
            ' raised while the form is still hidden.
            LFechaMatanza_VisibleChanged(Nothing, Nothing)
            ' The date defaults to _core.Fecha in short date format.
            TFecha.Text = Format(_core.Fecha, "d")
            If _EntradaTransformacion Then
                _TipoEtiqueta = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Despiece
            Else
                _TipoEtiqueta = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Expedicion
            End If
            Visor1.IniciarVisor(_core, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CR, False)
            ' StrEtiquetado1 is started with the label type chosen just above, so that choice must
            ' come first.
            StrEtiquetado1.Iniciar(_core, _TipoEtiqueta, "", 0)
            ' Both checkbox handlers run once so the controls match the boxes' starting state.
            ChDespiece_CheckedChanged(Nothing, Nothing)
            ChDirectoT_CheckedChanged(Nothing, Nothing)
            LInfo.Text = ""
            LProcesando.Visible = False
            _FormCargado = True
            ' An order passed to the constructor is opened once the form is loaded.
            If _CodPedidoVenta <> "" Then IniciarPedido(_CodPedidoVenta)
            TId.Focus()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrmOpMercanciaColgada_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F9 and F11 call the same handlers as the Grabar and Cerrar buttons, so the shortcuts
            ' follow the same checks.
            Case Keys.F2 : e.Handled = True : PreguntarPedido()
            Case Keys.F3 : e.Handled = True : PulsarF3()
            Case Keys.F4 : e.Handled = True : SeleccionarArticulo()
            Case Keys.F5 : e.Handled = True : SeleccionarDespiece()
            Case Keys.F9 : e.Handled = True : BGrabar_Click(BGrabar, EventArgs.Empty)
            Case Keys.F11 : e.Handled = True : BCerrar_Click(BCerrar, EventArgs.Empty)
        End Select
    End Sub

    ''' <summary>
    ''' Books the scanned ID with the weight on the display: into processing (lot, operator,
    ''' cutting), or onto the order line; a pig carcass under slaughter program 1 goes through
    ''' the slaughter table.
    ''' </summary>
    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        ' Each Exit Sub inside this Try still runs Finally, so the "processing" label is always
        ' hidden again.
        Try
            LProcesando.Visible = True : LProcesando.Refresh()
            Dim id As String = TId.Text.Trim
            ' A leading "+" on the scanned text is dropped before use.
            If id.StartsWith("+") Then id = id.Substring(1)
            If id = "" Then
                SW.Util.DarMensaje("¿ID?")
                TId.Focus()
                Exit Sub
            End If
            ' A weight already on the display is used; the scale is read only when the net is zero
            ' or less.
            If Visor1.PesoNeto <= 0 AndAlso Not SolicitarPesoVisor() Then
                SW.Util.DarMensaje("¿Peso?")
                Exit Sub
            End If
            ' Weight and packages are taken before booking, and only these values go into the
            ' totals on success.
            Dim pesoNeto As Double = Visor1.PesoNeto
            Dim uds As Double = Visor1.Logistica.NumBultos
            Dim ok As Boolean
            If Not _EntradaTransformacion AndAlso _ProgramaMatanza = 1 Then
                ' On this single-line If, Exit Sub belongs to the If and runs only when there is
                ' no order.
                If LPedido.Text = "" Then SW.Util.DarMensaje("PEDIDO!!") : Exit Sub
                ok = GrabarDatosPorcino(LPedido.Text, LNumLinea.Text.A_Integer, id)
            Else
                Dim codArticulo As String = Visor1.Logistica.CodArticulo
                If codArticulo = "" AndAlso Not ChTomarArticuloDelId.Checked Then
                    SW.Util.DarMensaje("¿Artículo?")
                    Exit Sub
                End If
                ' With no article chosen, the article is read from the element with this ID.
                If codArticulo = "" Then codArticulo = _core.Empresa.ProduccionElementos.DimeCodArticulo(id)
                If _EntradaTransformacion Then
                    ' In processing entry a missing lot opens the F3 dialog; cancelling it stops
                    ' the booking.
                    If LLote.Text = "" AndAlso Not PulsarF3() Then Exit Sub
                ElseIf LPedido.Text = "" Then
                    SW.Util.DarMensaje("PEDIDO!!")
                    Exit Sub
                End If
                Dim lote As Long = LLote.Text.A_Integer
                ' The cutting code is sent only while ChDespiece is ticked.
                Dim despiece As String = If(ChDespiece.Checked, LCodDespiece.Text, "")
                ok = GrabarDatosVacuno(lote, LCodDesh.Text, despiece, LPedido.Text, codArticulo, id, LMarca.Text)
            End If
            ' On success the totals grow and the ID box is cleared; on failure the ID is
            ' reselected for correction.
            If ok Then
                IncrementaTotales(uds, pesoNeto)
                TId.Text = ""
            Else
                TId.Focus()
                TId.SelectAll()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            LProcesando.Visible = False
            LInfo.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Drops the weight read for the current ID and waits for the next scan.
    ''' </summary>
    Private Sub BCancelarPeso_Click(sender As Object, e As EventArgs) Handles BCancelarPeso.Click
        Try
            ' Zeroing the display's gross discards the weight, so the next ID needs a new reading
            ' or recorded weight.
            Visor1.Logistica.PesoBrutoVisor = 0
            TId.Text = ""
            LId.Text = ""
            LInfo.Text = ""
            TId.Focus()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            ' The total line must be buffered before FinalizarImpresion runs; in the other order
            ' it would never be printed.
            TotalizarPesadas()
            FinalizarImpresion()
            Visor1.TimerPeso.Enabled = False
            Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lot, second lot, operator, series, brands and expected customer for entry into processing.
    ''' </summary>
    Private Function PulsarF3() As Boolean
        ' The current lot, operator, series, client and brands are passed into the dialog as
        ' starting values. The labels are updated only when it returns True, so a cancel leaves
        ' them unchanged. The country value is not kept.
        Try
            Dim lote As Long = LLote.Text.A_Integer
            Dim lote2 As String = LLote2.Text
            Dim paisOrigen As String = ""
            Dim operario As String = LCodDesh.Text
            Dim serie As String = LSerieProduccion.Text
            Dim cliente As String = _Cliente
            Dim marcas As String = LMarca.Text
            If Not _core.Empresa.Operaciones.ET.WinPantallaSeleccionarLoteET(lote, lote2, paisOrigen, operario, True, False, serie, cliente, marcas) Then Return False
            LLote.Text = Format(lote, "")
            LLote2.Text = lote2
            LCodDesh.Text = operario
            LSerieProduccion.Text = serie
            LMarca.Text = marcas
            _Cliente = cliente
            ' "..." stands in for an empty client.
            LClienteTransf.Text = If(cliente = "", "...", cliente)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function CambiarDespiece(codDespiece As String) As Boolean
        Try
            LCodDespiece.Text = codDespiece
            ' An empty code clears the name without a lookup.
            LNombreDespiece.Text = If(codDespiece = "", "", _core.Empresa.Despieces.DimeNombre(codDespiece))
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function SolicitarPesoVisor() As Boolean
        Try
            ' Any nonzero reading counts as success; an exception counts as failure.
            Return Visor1.LeerPeso() <> 0
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Puts the weight for the scanned ID on the display: the article of the ID when the
    ''' article is taken from it, and with "Tomar el peso de la recepción" the net recorded for the
    ''' ID (halved for half carcasses, less 2 % with "-2%"); otherwise the scale is read when it
    ''' shows no weight. False stops the ID.
    ''' </summary>
    Private Function ColocaDatosPeso(id As String) As Boolean
        ' Returns True when the ID is ready to process. "V" and codes of up to four characters
        ' starting with "U" skip this check, so "U12" passes while "U1234" is checked.
        Try
            If id = "" Then Return False
            If UCase(id) = "V" OrElse (id.Length <= 4 AndAlso id.ToUpper.StartsWith("U")) Then Return True
            ' The article is not taken from the ID in pig mode (shipping with program 1).
            If ChTomarArticuloDelId.Checked AndAlso Not (Not _EntradaTransformacion AndAlso _ProgramaMatanza = 1) Then
                Dim codArticulo As String = _core.Empresa.ProduccionElementos.DimeCodArticulo(id)
                If codArticulo = "" Then
                    _core.Utilidades.W_Ko("ID sin artículo: " & id, 0, False)
                    Return False
                End If
                Visor1.Logistica.CodArticulo = codArticulo
            End If
            If ChDirectoT.Checked Then
                ' With ChDirectoT, the weight comes from the stored PESO_BRUTO and TARA instead of
                ' the scale.
                Dim v() As Object = _core.dbE.DimeValorCampos("SELECT PESO_BRUTO,TARA FROM " & _core.Empresa.ProduccionElementos.Tabla & " WHERE ID=" & id.SQL_EntreComillas("'"))
                If v Is Nothing Then
                    _core.Utilidades.W_Ko("Id no encontrado" & vbCrLf & id, 0, False)
                    Return False
                End If
                Dim neto As Decimal = _core.dbE.A_Decimal(v(0)) - _core.dbE.A_Decimal(v(1))
                If ChMediasCanales.Checked Then neto /= 2
                If ChMenosOreo.Checked Then neto *= 0.98D
                ' Example: gross 250 and tare 10 give 240; halving gives 120, and "-2%" gives
                ' 117.6. The display's tare is added back because the value is written as gross.
                Visor1.Logistica.PesoBrutoVisor = neto + Visor1.Logistica.Tara
                Return True
            End If
            ' A weight already on the display is kept; only an empty display triggers a scale
            ' read.
            If Visor1.PesoNeto <= 0 Then Return SolicitarPesoVisor()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prints the count and net of the weighings listed since the last total, and starts again.
    ''' </summary>
    Private Function TotalizarPesadas() As Boolean
        Try
            ' With no weighings since the last total, no line is printed. The counters are reset
            ' only after the line is buffered.
            If _ContPesadas = 0 Then Return True
            ImprimirLinea("  TOTAL: " & Format(_ContPesadas).STR_PonEspacios(4) & "  " & Format(_ContPesadasNeto, _core.FormatoPeso).STR_PonEspacios(12))
            _ContPesadas = 0
            _ContPesadasNeto = 0
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Print buffer shared by ImprimirLinea and FinalizarImpresion.
    ''' </summary>
    Private _LineasImpresion As New System.Text.StringBuilder

    ''' <summary>
    ''' Lines go into a print buffer that FinalizarImpresion sends to the printer.
    ''' </summary>
    Private Function ImprimirLinea(texto As String) As Boolean
        _LineasImpresion.AppendLine(texto)
        ' This flag tells FinalizarImpresion that there is something to print.
        _HayQueFinalizarImpresion = True
        Return True
    End Function

    ''' <summary>
    ''' Does nothing while the buffer is empty. Finally clears the buffer and the flag even when
    ''' printing fails, so a failed print drops those lines.
    ''' </summary>
    Private Function FinalizarImpresion() As Boolean
        If Not _HayQueFinalizarImpresion Then Return True
        Try
            ' CRLF is listed before LF so a Windows line break is not split into two pieces.
            Dim lineas() As String = _LineasImpresion.ToString.Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Dim pos As Integer = 0
            Using doc As New System.Drawing.Printing.PrintDocument
                ' pos is shared across PrintPage calls, so each page resumes at the first line not
                ' yet printed.
                AddHandler doc.PrintPage,
                    Sub(s As Object, ev As System.Drawing.Printing.PrintPageEventArgs)
                        Using f As New Font("Courier New", 9)
                            Dim y As Single = ev.MarginBounds.Top
                            ' A line is drawn only if its full height fits above the bottom
                            ' margin.
                            While pos < lineas.Length AndAlso y + f.GetHeight(ev.Graphics) <= ev.MarginBounds.Bottom
                                ev.Graphics.DrawString(lineas(pos), f, Brushes.Black, ev.MarginBounds.Left, y)
                                y += f.GetHeight(ev.Graphics)
                                pos += 1
                            End While
                        End Using
                        ' Another page is requested while lines remain.
                        ev.HasMorePages = pos < lineas.Length
                    End Sub
                doc.Print()
            End Using
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        Finally
            _LineasImpresion.Clear()
            _HayQueFinalizarImpresion = False
        End Try
    End Function

End Class
