' Handles the header events of the document edit form. These cover the currency and its exchange
' rate, picking and checking the cost centre, switching the counterparty between client and
' supplier, entering the series and number by hand, the save and expedition actions, and the
' original-order views. Several handlers branch on _CodigoPedido. An empty code stops access
' registration and decides whether the operation combo is wired. Most handlers report errors with
' SW.Util.MostrarError, but some ignore them.
Imports SW
Imports StrExtensiones

Partial Public Class FAlbVEditar

    Private Sub CoDivisa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDivisa.SelectedIndexChanged
        Try
            Dim moneda As String = CoDivisa.Text
            moneda = SL.Datos.VCad(moneda, "").Trim()
            If moneda <> "" Then
                ' The rate comes from the currency's CambioEur field. LCambio_1 then shows the
                ' rate times 166.386, so a rate of 2 displays 332.772.
                LCambio_0.Text = _core.Sistema.Monedas.ValorCampo(moneda, "CambioEur", False).ToString()
                LCambio_1.Text = Format(LCambio_0.Text.A_Double() * 166.386, "")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LCambio_0_Click(sender As Object, e As EventArgs) Handles LCambio_0.Click
        Try
            Dim moneda As String = CoDivisa.Text
            moneda = SL.Datos.VCad(moneda, "").Trim()
            If moneda <> "" Then
                ' The upper-case comparison lets "eur" match too. For EUR no prompt is shown: the
                ' rate is fixed at 1 and LCambio_1 shows 166.386.
                If moneda.ToUpper() = "EUR" Then
                    LCambio_0.Text = "1"
                    LCambio_1.Text = Format(166.386, "")
                Else
                    Dim cambio As String = LCambio_0.Text
                    ' The edited rate comes back in cambio. The labels change only when the prompt
                    ' returns True, so cancelling keeps the old rate.
                    If SW.Util.StrInputBox("Cambio para pasar a EUROS:", cambio, True, False, "", False, False, False, False) Then
                        LCambio_0.Text = cambio
                        LCambio_1.Text = Format(LCambio_0.Text.A_Double() * 166.386, "")
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCentroCoste_Click(sender As Object, e As EventArgs) Handles BCentroCoste.Click
        Dim tabla As DataTable = Nothing
        ' On OK the picker has written a code into TCentroCoste. That write fired TextChanged and
        ' turned it red, so the colour is reset to normal here.
        If _core.Empresa.CentrosCoste.WinPantallaSeleccionar(TCentroCoste, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, tabla, "") = DialogResult.OK Then
            TCentroCoste.ForeColor = SystemColors.WindowText
        End If
    End Sub

    Private Sub TCentroCoste_Leave(sender As Object, e As EventArgs) Handles TCentroCoste.Leave
        Try
            ' Red marks text that has not been confirmed. Leaving the box clears the red only when
            ' the code exists. Lookup errors are ignored, so the focus change goes through.
            If _core.Empresa.CentrosCoste.Existe(TCentroCoste.Text, False) Then
                TCentroCoste.ForeColor = SystemColors.WindowText
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TCentroCoste_TextChanged(sender As Object, e As EventArgs) Handles TCentroCoste.TextChanged
        ' Every change, typed or set by code, paints the text red until the picker or the Leave
        ' check confirms it.
        TCentroCoste.ForeColor = Color.Red
    End Sub

    Private Sub CoTipoExpedicion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoExpedicion.SelectedIndexChanged
        ' esProveedor starts as False. If SelectedIndex is neither 0 nor 1, for example -1, the
        ' labels keep their text and the client settings ("C", False) are used.
        Dim esProveedor As Boolean
        Try
            Dim tipo As String = "C"
            Select Case CoTipoExpedicion.SelectedIndex
                Case 0
                    GrTercero.Text = "Cliente"
                    LLTercero.Text = "Cliente"
                    tipo = "C"
                    esProveedor = False
                Case 1
                    GrTercero.Text = "Proveedor"
                    LLTercero.Text = "Proveedor"
                    tipo = "P"
                    esProveedor = True
            End Select
            ' The operation-type combo is refilled with the list that matches the chosen
            ' counterparty kind.
            _core.Sistema.TiposOperacion.WinRellenaCombo(CoTipoOperacionVenta, esProveedor, False)
            Dim comboOperacion As ComboBox
            ' Once the document has a code, Nothing is passed instead of the combo.
            If _CodigoPedido = "" Then
                comboOperacion = CoTipoOperacionVenta
            Else
                comboOperacion = Nothing
            End If
            _ClEvT.AsignarEventos(esProveedor, tipo, BTipoTercero, LTipoTercero, BTercero, TTercero, BCentro, TCentro, comboOperacion, Nothing, LTercero, LCentro, BLineas, Nothing, ImBloqueo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LNumero_DoubleClick(sender As Object, e As EventArgs) Handles LNumero.DoubleClick
        Try
            ' This works only while the date field is enabled. An empty series cancels the whole
            ' edit. The number is taken only if it is numeric and above zero, so "0" leaves it
            ' unchanged even though the series has already changed. A value too large for CInt
            ' throws, and the error is ignored.
            If TFecha_0.Enabled Then
                Dim serie As String = InputBox("Serie", "", TSerie.Text)
                If serie <> "" Then
                    TSerie.Text = serie
                    Dim numero As String = InputBox("Número", "", TNumero.Text)
                    If IsNumeric(numero) Then
                        If CInt(numero) > 0 Then TNumero.Text = numero
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_GrabarDejandoAbierto_Click(sender As Object, e As EventArgs) Handles TSB_GrabarDejandoAbierto.Click
        Try
            ' The lines are checked before saving. If both steps succeed, the form closes with
            ' DialogResult OK.
            If ComprobarLineasDeDocumento(True) Then
                If Grabar(True, False, False) Then
                    DialogResult = DialogResult.OK
                    Close()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ExpMercanciaColgadaMenuItem_Click(sender As Object, e As EventArgs) Handles ExpMercanciaColgadaMenuItem.Click, BExpMercanciaColgada.Click
        Try
            ' The document is saved first, with different flags. The expedition screen then opens
            ' for _CodigoPedido, and the form is refilled afterwards.
            If Grabar(True, True, True) Then
                _core.Empresa.Docs.AlbV.WinPantallaExpedicionCanales(_CodigoPedido)
                Rellenar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LCodPedido_Click(sender As Object, e As EventArgs) Handles LCodPedido.Click
        ColocarColoresGrid()
    End Sub

    Private Sub LCodPedidoOri_Click(sender As Object, e As EventArgs) Handles LCodPedidoOri.Click
        Try
            ' The code shown in LCodPedidoOri is opened in the same edit screen, under this form's
            ' parent.
            If LCodPedidoOri.Text <> "" Then
                SW.Util.DarMensaje("Abriendo pedido original")
                Dim codigo As String = LCodPedidoOri.Text
                Dim padre As System.Windows.Forms.Form = Me.ParentForm
                _core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(codigo, padre)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BIdAcceso_Click(sender As Object, e As EventArgs) Handles BIdAcceso.Click
        Try
            If _CodigoPedido <> "" Then
                ' TIdAcceso is rewritten from idAcceso after the call, and 0 is shown as empty. If
                ' registration returns False, the box is left as it was.
                Dim idAcceso As Integer = TIdAcceso.Text.A_Integer()
                If Not _core.Empresa.Docs.AlbV.RegistrarAcceso(_CodigoPedido, idAcceso) Then Exit Sub
                If idAcceso = 0 Then
                    TIdAcceso.Text = ""
                Else
                    TIdAcceso.Text = idAcceso.ToString()
                End If
            Else
                SW.Util.DarMensaje("Grabe antes el documento")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            ' The original-order tab is filled only when it is selected.
            If TabC.SelectedTab Is TabPagePedidoOriginal Then RellenaPedidoOriginal()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RaPedidoOriginalDetallado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RaPedidoOriginalDetallado.SelectedIndexChanged
        RellenaPedidoOriginal()
    End Sub

    Private Sub BCierrePrev_Click(sender As Object, e As EventArgs) Handles BCierrePrev.Click
        Dim formato As String = ""
        SW.Util.MostrarCalendario(TCierrePrev, formato)
    End Sub

    Private Sub BPreparacionPrev_Click(sender As Object, e As EventArgs) Handles BPreparacionPrev.Click
        Dim formato As String = ""
        SW.Util.MostrarCalendario(TPreparacionPrev, formato)
    End Sub

    ''' <summary>
    ''' Holds one original line: its line number, its article code, and its units and kilograms.
    ''' </summary>
    Public Structure LineasOriginales
        Dim Linea As Integer
        Dim CodArticulo As String
        Dim UdAlbV As Double
        Dim kgAlbV As Double
    End Structure

End Class
