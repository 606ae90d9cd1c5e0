Namespace StrTrazabilidad

    ' The handlers of FFra: the header saved before the
    ' lines are entered (F4), a new line through FFraLinea, a line deleted (F6), the totals
    ' recalculated, the invoice printed, a new due date, and the boxes of the header.
    Partial Public Class FFra

        Private Sub BLineas_Click(sender As Object, e As EventArgs) Handles BLineas.Click, EditarLíneasToolStripMenuItem.Click
            If GrabarCabecera() Then VerLineas()
        End Sub

        Private Sub BNuevaLinea_Click(sender As Object, e As EventArgs) Handles BNuevaLinea.Click
            Try
                If CodFra = "" Then MsgBox("Grabe antes la factura") : Exit Sub
                Dim F As New FFraLinea
                F.EsCompra = EsCompra : F.CodFactura = CodFra : F.z_FechaFra = TFecha.Text
                F.NumLinea = StrT.Doc.Fra.SiguienteLinea(EsCompra, CodFra)
                F.DelTercero = TCentro.Text : F.Divisa = LDivisa.Text : F.FMTMoneda = FMTMoneda
                F._CodTercero = TTercero.Text : F._TipoTercero = LTipo.Text
                F.z_RegIva = SL_TipoOperacion.Text : F.PorcIrpf = TipoIrpf : F.Tarifa = Tarifa
                F.ShowDialog()
                Recalcular()
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BBorrarLinea_Click(sender As Object, e As EventArgs) Handles BBorrarLinea.Click
            Dim Id As String = SW.Form.Control.LV.SeleccionId(LvLineas, True)
            If Id = "" Then Exit Sub
            If StrT.Doc.Fra.BorrarLinea(EsCompra, CodFra, CInt(Id), False, True, False) Then Recalcular()
        End Sub

        Private Sub BCalc_Click(sender As Object, e As EventArgs) Handles BCalc.Click, RecalcularToolStripMenuItem.Click
            Recalcular()
        End Sub

        Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click, ImprimirToolStripMenuItem.Click
            If Imprimir(False) Then RellenaFRA()
        End Sub

        Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
            Close()
        End Sub

        Private Sub TSB_VencimientoNuevo_Click(sender As Object, e As EventArgs) Handles TSB_VencimientoNuevo.Click
            If CodFra = "" Then Exit Sub
            If StrT.Doc.Fra.Vencimientos.Nuevo(EsCompra, CodFra) Then RellenaFRA()
        End Sub

        Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
            If TTercero.Text <> "" Then TTercero_Leave(TTercero, EventArgs.Empty)
        End Sub

        ' F4 enters the lines (or a new one once they are shown), F5 edits and F6 deletes the line in
        ' focus; the form gets the keys first (KeyPreview).
        Private Sub FFra_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
            Select Case e.KeyCode
                Case Keys.F4
                    If BLineas.Visible Then BLineas.PerformClick() Else BNuevaLinea.PerformClick()
                Case Keys.F5
                    If BEditar.Visible Then BEditar.PerformClick()
                Case Keys.F6
                    If BBorrarLinea.Visible Then BBorrarLinea.PerformClick()
            End Select
        End Sub

        Private Sub TTercero_KeyDown(sender As Object, e As KeyEventArgs) Handles TTercero.KeyDown, TCentro.KeyDown
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
        End Sub

        Private Sub TTercero_Enter(sender As Object, e As EventArgs) Handles TTercero.Enter, TCentro.Enter, TFecha.Enter
            DirectCast(sender, TextBox).SelectAll()
        End Sub

        ' A third party or centre typed anew: the names shown beside them are no longer theirs
        ' (leaving the box, or its "..." picker, looks them up again).
        Private Sub TTercero_TextChanged(sender As Object, e As EventArgs) Handles TTercero.TextChanged
            LTercero.Text = "" : LCentro.Text = ""
        End Sub

        Private Sub TCentro_TextChanged(sender As Object, e As EventArgs) Handles TCentro.TextChanged
            LCentro.Text = ""
        End Sub

        ' The state read from the invoice (P or D): its lines can be added, deleted or brought from
        ' delivery notes only while it is provisional (as F5 and Cambiar IVA require).
        Private Sub LEstado_TextChanged(sender As Object, e As EventArgs) Handles LEstado.TextChanged
            Dim Provisional As Boolean = LEstado.Text = "" OrElse LEstado.Text = "P"
            BNuevaLinea.Enabled = Provisional : BBorrarLinea.Enabled = Provisional : BImpAlb.Enabled = Provisional : BQuitarAlbaran.Enabled = Provisional
        End Sub

    End Class

End Namespace
