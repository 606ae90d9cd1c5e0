Namespace StrTrazabilidad
Partial Friend Class FAlbCLista

    ' The list's buttons and menu items on the current purchase order or delivery note (the focused
    ' row of the header or lines grid), as their names say; the list is refilled after each change.

    Private Sub TSB_Nuevo_ButtonClick(sender As Object, e As EventArgs) Handles TSB_Nuevo.ButtonClick
        ' The list of orders makes an order; the list of delivery notes, or of both, a delivery note.
        If CoRecibido.SelectedIndex = 0 Then
            Doc.PedC.PantallaNuevo()
        Else
            Doc.AlbC.PantallaNuevo(TTercero.Text)
        End If
        RellenaLV()
    End Sub

    Private Sub NuevoPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoPedidoToolStripMenuItem.Click
        Doc.PedC.PantallaNuevo()
        RellenaLV()
    End Sub

    Private Sub NuevoAlbaranDirectoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoAlbaránDirectoToolStripMenuItem.Click
        Doc.AlbC.PantallaNuevo(TTercero.Text)
        RellenaLV()
    End Sub

    Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click, EditarMenuItem.Click, GridControl1.DoubleClick
        Dim cod As String = CodPedidoActual()
        If cod = "" Then Exit Sub
        Doc.AlbC.PantallaEditar(cod)
        RellenaLV()
    End Sub

    Private Sub TSB_CerrarPedido_Click(sender As Object, e As EventArgs) Handles TSB_CerrarPedido.Click, CerrarPedidoMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod = "" Then Exit Sub
        Doc.AlbC.Cerrar(cod, True)
        RellenaLV()
    End Sub

    Private Sub ImprimirAlbaranMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirAlbaranMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" Then Doc.AlbC.ImprimeAlbaran(cod)
    End Sub

    Private Sub ImprimirListaElementosMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirListaElementosMenuItem.Click, TSB_ListaPesadas.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" Then Doc.AlbC.ImprimeListaPesadas(cod)
    End Sub

    ' The elements received with the current document, on the elements list (as the traceability
    ' graph shows a purchase delivery note's).
    Private Sub ListaDeElementosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaDeElementosToolStripMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" Then Doc.Elementos.PantallaLista(Me.MdiParent, FElementosLista.tiposRegistros.Recepcion, "PEDIDOCOMPRA=" & cod)
    End Sub

    ' Rows pasted from Excel made elements of the current (open) note, each as the purchase XML
    ' import (Doc.ImportarArchivoXml) makes one and adds it to the note's line of its article; the
    ' screen counts those made and lists the rows refused.
    Private Sub GenerarListaDeElementosDesdeExcelMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarListaDeElementosDesdeExcelMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod = "" Then Exit Sub
        If _ST.Core.Empresa.Docs.AlbC.EstaCerrado(cod) Then MsgBox("El pedido " & cod & " ya está cerrado") : Exit Sub
        Dim proveedor As String = Doc.AlbC.DimeValorCampo(cod, "COD_TERCERO")
        Dim f As New PelvoTra.FImportarPegado("Elementos del albarán " & cod & " desde Excel", "Articulo,Kg,Cajas,Lote,FechaCad",
            Function(dt As DataTable, log As List(Of String))
                Dim n = 0
                For Each r As DataRow In dt.Rows
                    Dim kg As String = r(1).ToString
                    If InStr(kg, _ST.Core.SeparadorDecimal) = 0 Then kg = Replace(kg, ".", _ST.Core.SeparadorDecimal)
                    Dim L As CalriRia.__Logistica = CalriRia.__Logistica.__NuevaLogistica(_ST.Core, CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen.Compra, r(0).ToString, 0, SL.__DB.__A_Decimal(kg), SL.__DB.__A_Integer(r(2)))
                    Dim el As New Elemento
                    el.AsignarDatosBasicos(L, "F", "Recepcion", "Almacen", Now, Now, , _ST.Core.ParametroConfiguracion("XmlPedCUbicaDefecto"), r(3).ToString, , , , , , r(3).ToString)
                    el.AsignarDatosCompra(Now, proveedor, cod, 0)
                    el.FechaCaducidad = r(4).ToString
                    Dim id As String = el.GrabarNuevo()
                    If id <> "" AndAlso Doc.AlbC.IncrementarLinea(cod, 0, el.Logistica.CodArticulo, el.Logistica.PesoNeto, , el.Logistica.NumBultos, id) Then
                        n += 1
                    Else
                        log.Add("Error en " & r(0).ToString & ": " & If(id = "", "elemento no grabado", "línea no incrementada " & id))
                    End If
                Next
                Return n
            End Function)
        f.ShowDialog()
        RellenaLV()
    End Sub

    Private Sub AnularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod = "" Then Exit Sub
        If AnularPedidoCompra(cod) Then RellenaLV()
    End Sub

    Private Sub ReorganizarMenuItem_Click(sender As Object, e As EventArgs) Handles ReorganizarMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" AndAlso Doc.AlbC.PantallaReorganizar(cod) Then RellenaLV()
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod = "" Then Exit Sub
        If Doc.AlbC.Borrar(cod) Then RellenaLV()
    End Sub

    ' A filter or listing chosen refills the list (a new listing with its own column formats).
    Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoLista.SelectedIndexChanged
        If _StrGrid IsNot Nothing Then _StrGrid.Formatos = Nothing
        RellenaLV()
    End Sub

    Private Sub CoFiltros_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoConformado.SelectedIndexChanged, CoFacturacion.SelectedIndexChanged, CoExportado.SelectedIndexChanged, CoAprobacion.SelectedIndexChanged
        RellenaLV()
    End Sub

End Class
End Namespace
