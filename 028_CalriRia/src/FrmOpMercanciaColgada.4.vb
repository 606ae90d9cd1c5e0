Imports SW
Imports StrConfig
Imports StrAuth
Imports StrExtensiones.Extensiones

Partial Public Class FrmOpMercanciaColgada
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Finds the Matanza-to-Almacen element for a scanned initial ID. One row returns its ID
    ''' directly. Several rows are told apart by net weight (PESO_BRUTO-TARA) against the scale.
    ''' Every failure returns "".
    ''' </summary>
    Private Function DimeId_EnAlmacen_DadoIdInicial(ByVal idInicial As String) As String
        Try
            'Buscamos en que formato está el Id Inicial localizado.
            Dim SQL As String = "SELECT ID,COD_ARTICULO,PESO_BRUTO-TARA FROM " & _core.Empresa.ProduccionElementos.Tabla
            SQL &= " WHERE ID_INICIAL=" & SQL_EntreComillas(idInicial, "'") & " AND Origen='Matanza' AND Destino='Almacen'"
            Dim TDirecta As DataTable = _core.dbE.DataTable(SQL, Nothing, "Table", False)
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
                        ' A net reading of 3 or less is rejected and "" is returned, so the weight
                        ' only breaks a tie once something real is on the scale.
                        If PesoAcotacion > 3 Then
                            Dim IdMinimo As String = "" : Dim DifMinima As Decimal = 0
                            For n As Integer = 0 To TDirecta.Rows.Count - 1
                                Dim MiPeso As Decimal = _core.dbE.A_Decimal(TDirecta.Rows(n)(2))
                                ' The first row seeds the minimum, since DifMinima starts at 0.
                                ' The strict < keeps the earlier row on a tie. Example: rows of
                                ' 10.2 and 12.5 kg against a reading of 12.0 give differences of
                                ' 1.8 and 0.5, so the second ID is returned.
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

    Private Sub TId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            Select Case e.KeyCode
                Case Keys.F6
                    ' SuppressKeyPress keeps F6 from reaching the text box.
                    _BorrarIdAnterior = True : e.SuppressKeyPress = True
                    TId.Text = ""
                Case Keys.Enter
                    Dim IdBuscar As String = DimeID(TId.Text)
                    ' ProcesarId runs only when ColocaDatosPeso accepts the ID. On failure the
                    ' text stays selected so a rescan overwrites it.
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
            ' The scale display can only be edited while the unlock box is checked.
            Visor1.Enabled = ChDesBloquear.Checked
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Repetición última_receptor
    ''' </summary>
    Private Sub RepetirUltimaRistraDespieceMenuItem_Click(sender As Object, e As EventArgs)
        Try

            ' Repeating needs transformation entry and an earlier ID. The cutting code and label
            ' are then checked in that order.
            If _EntradaTransformacion And _UltimoId <> "" Then
                Dim CodDespiece As String = LCodDespiece.Text
                If CodDespiece <> "" Then
                    Dim CodEtiqueta As String = StrEtiquetado1.CodigoEtiqueta
                    If CodEtiqueta <> "" Then
                        ' Only a result above zero counts as done. Any other result shows no
                        ' message.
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
        ' Switching where the article comes from drops the current line and article, so both must
        ' be chosen again.
        LNumLinea.Text = ""
        Visor1.Logistica.CodArticulo = ""
        LCodArticulo.Visible = Not ChTomarArticuloDelId.Checked
        LNombreArticulo.Visible = Not ChTomarArticuloDelId.Checked
    End Sub

    Private Sub LSerieProduccion_Click(sender As Object, e As EventArgs) Handles LSerieNombre.Click, LSerieProduccion.Click
        _core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(LSerieProduccion, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub LSerieProduccion_TextChanged(sender As System.Object, e As System.EventArgs) Handles LSerieProduccion.TextChanged
        Try
            LSerieNombre.Text = _core.Empresa.Produccion.SeriesProd.DimeNombre(LSerieProduccion.Text)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LFechaMatanza_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim NuevaFecha As String = ""
            If SW.Util.MostrarCalendario(NuevaFecha) Then
                LFechaMatanza.Text = NuevaFecha
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChAcumularPesos_CheckedChanged(sender As System.Object, e As System.EventArgs)
        Try
            ' Salmon marks accumulate mode on the tare. Unchecking restores the net-weight label's
            ' colour.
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
            ' The lot counts as filled if either lot label has text.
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
            ' The order label's colour follows LTercero, not LPedido.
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
            ' When the article is taken from the ID, the label is green even with no article name.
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
        RellenaDatosArticulo()
    End Sub

    ''' <summary>
    ''' Carga batches a partir del artículo seleccionado 
    ''' </summary>
    Private Function RellenaDatosArticulo() As Boolean
        Try
            Dim CodArticulo As String = Visor1.Logistica.CodArticulo
            LCodArticulo.Text = CodArticulo
            LNombreArticulo.Text = _core.Empresa.Articulos.DimeNombre(CodArticulo)
            LV.Items.Clear()
            If CodArticulo = "" Then
                ' With no article there are no shipping labels to print.
                _NEtiExpe = 0
            Else
                ' In transformation entry the totals and label count are left as they were.
                If _EntradaTransformacion Then
                Else
                    LTotalPesadas.Text = "" : LTotalUd.Text = "" : LTotalKg.Text = ""
                    _NEtiExpe = _core.dbE.A_Integer(_core.Empresa.Articulos.ValorCampo(CodArticulo, "N_ETI_EXPE", False))
                    ' A missing or zero N_ETI_EXPE still gives one shipping label. For example, 0
                    ' becomes 1 and 3 stays 3.
                    _NEtiExpe = Math.Max(1, _NEtiExpe)

                    If LPedido.Text <> "" Then
                        Dim NumLinea As Integer = LNumLinea.Text.A_Integer
                        If NumLinea <> 0 Then
                            Dim CodArticuloSegunLinea As String = _core.Empresa.Docs.AlbV.Lineas.DimeCodArticulo(LPedido.Text, NumLinea)
                            ' A stored line number is kept only if that order line holds the
                            ' current article. Otherwise it is cleared and looked up again.
                            If CodArticuloSegunLinea <> CodArticulo Then
                                LNumLinea.Text = ""
                                NumLinea = 0
                            End If
                        End If
                        If NumLinea = 0 Then
                            NumLinea = _core.Empresa.Docs.AlbV.DimeLinea(LPedido.Text, CodArticulo, 0, False, True)
                        End If
                        ' A negative result means the line choice was cancelled. The article is
                        ' cleared, and True is returned because a cancel is not treated as an
                        ' error.
                        If NumLinea < 0 Then
                            _core.Utilidades.W_Ko("Selección de artículo cancelada", 1500, False)
                            Visor1.Logistica.CodArticulo = ""
                            Return True
                        End If

                        ' Zero means the order has no line for this article, so one is created.
                        ' GrabarLinea returning 0 counts as a failure.
                        If NumLinea = 0 Then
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

                        ' The totals shown come from the real units and kilos already booked on
                        ' this order line.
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
            Try
                TId.Text = ""
                TId.Focus()
            Catch
            End Try
        End Try
    End Function

    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        Try
            If e.Page Is XtraTabPageExistencias Then
                ' Stock is reloaded every time the tab is selected, for the article currently on
                ' the scale display.
                RellenaExistencias(Visor1.Logistica.CodArticulo)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LLFecha_Click(sender As Object, e As EventArgs)
        Try
            TFecha.PerformClick(TFecha.Properties.Buttons(0))
        Catch
        End Try
    End Sub

    Private Sub LFechaMatanza_VisibleChanged(sender As Object, e As EventArgs)
        ' LId and the slaughter date are never shown together.
        LId.Visible = Not LFechaMatanza.Visible
    End Sub

    Private Sub TId_TextChanged(sender As Object, e As EventArgs)
        ' Any edit of the ID clears the previous result shown in LId.
        LId.Text = ""
    End Sub

End Class
