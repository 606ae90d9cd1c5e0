Namespace StrTrazabilidad

    ' The buttons and menu items of FFra: the
    ' delivery notes imported into the invoice, the header, details and VAT summary edited, and
    ' the foot (VAT summary and due dates) shown.
    Partial Public Class FFra

        ' F7: the customer's (supplier's) closed delivery notes not yet invoiced, picked and imported.
        Private Sub BImpAlb_Click(sender As Object, e As EventArgs) Handles BImpAlb.Click
            If CodFra = "" Then MsgBox("Grabe antes la factura") : Exit Sub
            If EsCompra Then
                StrT.Doc.Fra.ImportarAlbC(CodFra)
            Else
                Dim Sel As String = _Sesion.Db.WPantalla_SeleccionarDatos("SELECT COD_PEDIDO,REF_PED_CLIENTE,FECHA_ENTREGA,FECHA_CIERRE,TOTAL_EUR FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab &
                    " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TTercero.Text) & " AND COD_FACTURA IS NULL AND FECHA_CIERRE IS NOT NULL AND FECHA_ANULACION IS NULL ORDER BY FECHA_CIERRE", "Seleccione albaranes")
                For Each CodAlb In Sel.Split(","c)
                    If CodAlb <> "" AndAlso Not StrT.Doc.Fra.ImportarAlbV(CodFra, CDate(TFecha.Text), CodAlb, False) Then MsgBox("Error facturando albarán " & CodAlb) : Exit For
                Next
            End If
            Recalcular()
        End Sub

        ' The delivery note of the line in focus taken out of the invoice: its lines go, and the
        ' note is free to be invoiced again (as deleting the invoice frees its notes).
        Private Sub BQuitarAlbaran_Click(sender As Object, e As EventArgs) Handles BQuitarAlbaran.Click
            If LvLineas.SelectedItems.Count = 0 OrElse Equals(LvLineas.SelectedItems(0).Tag, "TOTAL") Then Exit Sub
            Dim Alb As String = LvLineas.SelectedItems(0).SubItems(9).Text
            If Alb = "" OrElse MsgBox("¿Quitar el albarán " & Alb & " de la factura?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            _Sesion.Db.EjecutarSqlParametros("DELETE FROM " & TablaLin & " WHERE COD_FACTURA={0} AND ALBARAN={1}", {CodFra, Alb})
            If EsCompra Then
                _Sesion.Db.EjecutarSqlParametros("UPDATE " & StrT.Doc.AlbC.Tabla("C", False) & " SET COD_FRA=NULL,ESTADO='C' WHERE COD_PEDIDO={0}", {Alb})
            Else
                _Sesion.Db.EjecutarSqlParametros("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET COD_FACTURA=NULL WHERE COD_PEDIDO={0}", {Alb})
            End If
            Recalcular()
        End Sub

        Private Sub EditarCabeceraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarCabeceraToolStripMenuItem.Click, BEditarCabecera.Click
            If CodFra = "" Then Exit Sub
            StrT.Doc.Fra.EditarCamposCabecera(CodFra, EsCompra)
            RellenaFRA()
        End Sub

        Private Sub BDetalles_Click(sender As Object, e As EventArgs) Handles BDetalles.Click, EditarDetalleToolStripMenuItem.Click
            EditarTabla(TablaDet, "Detalle de la factura " & CodFra)
        End Sub

        Private Sub EditarResumenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarResumenToolStripMenuItem.Click, BEditarPie.Click
            EditarTabla(TablaRes, "Resumen de la factura " & CodFra)
        End Sub

        Private Sub EditarTabla(Tabla As String, Titulo As String)
            If CodFra = "" Then Exit Sub
            Dim F As New SW.FGrDatos
            F.MostrarLista(_Sesion.Db, "SELECT * FROM " & Tabla & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra), Titulo, False, True, True, False)
            RellenaFRA()
        End Sub

        Private Sub BPie_Click(sender As Object, e As EventArgs) Handles BPie.Click
            TabControlPie.Visible = Not TabControlPie.Visible
        End Sub

        ' The page shown of the foot: the VAT summary or the due dates (first column the number
        ' that the due date buttons take).
        Private Sub TabControlPie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlPie.SelectedIndexChanged
            If CodFra = "" Then Exit Sub
            Dim W As String = " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
            Select Case TabControlPie.SelectedIndex
                Case 0 : SW.Form.Control.LV.RellenaLV(LVResumen, _Sesion.Db.DataTable("SELECT * FROM " & TablaRes & W, Nothing, "Table", False))
                Case 1 : SW.Form.Control.LV.RellenaLV(LVVencimientos, _Sesion.Db.DataTable("SELECT LINEA,FECHA,IMPORTE,DIVISA,IMPORTE_EUR,PAGADO,DESCRIPCION FROM " &
                                                      StrT.Doc.Fra.Vencimientos.TablaV(EsCompra) & W & " ORDER BY LINEA", Nothing, "Table", False))
            End Select
        End Sub

        Private Sub ChRectificativa_CheckedChanged(sender As Object, e As EventArgs) Handles ChRectificativa.CheckedChanged
            TRectifica.Visible = ChRectificativa.Checked
        End Sub

    End Class

End Namespace
