Namespace StrTrazabilidad

    ' FFra's "F5 - Editar" of the lines page: the line in focus in the record editor (as the
    ' header, summary and details are edited), and the invoice recalculated from its lines.
    Partial Public Class FFra

        Private Sub BEditar_Click(sender As Object, e As EventArgs) Handles BEditar.Click
            Dim Id As String = SW.Form.Control.LV.SeleccionId(LvLineas, True)
            If Id = "" Then Exit Sub
            If Not _Editable Then MsgBox("La factura debe ser provisional para poder editarla") : Exit Sub
            Dim F As New SW.FEdRegistro
            If F.EditarRegistro(_Sesion.Db, "SELECT * FROM " & TablaLin & " WHERE " & StrT.Doc.Fra.Condicion(CodFra) & " AND NUM_LINEA=" & CInt(Id), "Línea " & Id & " de la factura " & CodFra) Then Recalcular()
        End Sub

    End Class

End Namespace
