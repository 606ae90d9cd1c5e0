Namespace StrTrazabilidad
Partial Friend Class FOpPesaje

    ' Pesadas › Mostrar última pesada: the last weighing's element, as LInfo's "Grabado" opens it.
    Private Sub MostarUltimaPesadaMenuItem_Click(sender As Object, e As EventArgs) Handles MostarUltimaPesadaMenuItem.Click
        If _UltimoId = "" Then MsgBox("No hay última pesada") : Return
        Elemento.PantallaEditar(_UltimoId)
    End Sub

    ' Pesadas › Modificar pesada: the weighing chosen in the detail tab (the last one when none),
    ' edited in its element screen; totals and detail then refilled, as Borrar pesada does.
    Private Sub ModificarPesadaMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarPesadaMenuItem.Click
        Dim Fila As DataRow = If(_strGridDetalle Is Nothing, Nothing, _strGridDetalle.FilaActual)
        Dim Id As String = If(Fila Is Nothing, _UltimoId, Fila(0).ToString)
        If Id = "" Then MsgBox("No hay pesada seleccionada") : Return
        If Elemento.PantallaEditar(Id) Then
            RecalcularTotales()
            RellenaDetalle()
        End If
    End Sub

    ' Pesadas › Mostrar pesadas del pedido actual: every weighing of the purchase or sales order
    ' being weighed, from any workstation (the detail tab holds this workstation's only).
    Private Sub MostrarPesadasDelPedidoActualMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarPesadasDelPedidoActualMenuItem.Click
        Dim Campo As String = If(_CodPedidoCompra <> "", "CODPEDIDOCOMPRA", "COD_PEDIDO_VENTA")
        Dim Pedido As String = If(_CodPedidoCompra <> "", _CodPedidoCompra, _CodPedidoVenta)
        If Pedido = "" Then MsgBox("No hay pedido") : Return
        Dim dt As DataTable = ConsultaDT(_Sesion.Db, "SELECT ID,COD_ARTICULO,LOTE,NUM_BULTOS,PESO_BRUTO,TARA,PESO_BRUTO-TARA AS NETO FROM ELEM_RECEPCION WHERE " & Campo & "=@p0 ORDER BY ID", Pedido)
        DorraLor.XtraGridManager.MostrarGrid_Listado("Pesadas del pedido " & Pedido, dt)
    End Sub

    ' Datos › Cambiar ubicación: the destination becomes the warehouse and its location is picked.
    Private Sub CambiarUbicacionMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarUbicacionMenuItem.Click
        CoDestino.SelectedIndex = TiposDestinoPesaje.Ubicacion
        Dim u As String = _ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionarCodigo()
        If u <> "" Then CoDetalleDestino.SelectedValue = u
    End Sub

    ' Etiquetas › Repetir etiquetas del despiece: the total label of a cutting's box, asked by its
    ' SSCC (the box code SacaTotalesDespiece gave it).
    Private Sub RepetirEtiquetasDelDespieceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RepetirEtiquetasDelDespieceToolStripMenuItem.Click
        Dim Caja As String = ""
        If SW.Util.StrInputBox("SSCC de la caja del despiece:", Caja) AndAlso Caja <> "" Then SacaEtiquetaCaja(Caja)
    End Sub

    ' Etiquetas › Etiquetado de piezas: the piece weighing, with this screen's family and lot.
    Private Sub EtiquetadoDePiezasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EtiquetadoDePiezasToolStripMenuItem.Click
        StrT.Datos.Produccion.PantallaPiezas(_Familia, TLote.Text)
    End Sub

    ' The totals label "...", as the box and pallet ones pick theirs (LTotalKg prints with it).
    Private Sub BEtiTotales_Click(sender As Object, e As EventArgs) Handles BEtiTotales.Click
        Dim cod As String = ""
        If _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(DimeTipoEti(), cod) Then TEtiTotales.Text = cod
    End Sub

End Class
End Namespace
