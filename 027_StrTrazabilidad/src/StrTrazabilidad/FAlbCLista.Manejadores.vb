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
