Namespace StrTrazabilidad

    ' What the first commit's FMatVPartidas joins to nothing: the lot in focus (reactivate, expected
    ' settlement, its purchase invoice, its farmer's slaughter data), the settlements of the chosen
    ' lots or of the whole list, and a field of the choice.
    Partial Public Class FMatVPartidas

        Private Function IdActual() As Integer
            Dim dr As DataRow = _StrGrid?.FilaActual()
            Return If(dr Is Nothing, 0, CInt(dr("Id")))
        End Function

        Private Sub ActualActivarMenuItem_Click(sender As Object, e As EventArgs) Handles ActualActivarMenuItem.Click
            If IdActual() = 0 Then Return
            EjecutarParam(_Sesion.Db, "UPDATE MV_Partidas SET FechaAnulacion=NULL,UsuarioAnulacion=NULL WHERE Id=@p0", IdActual())
            RellenaLista()
        End Sub

        Private Sub ActualImprimirLiqPrevistaMenuItem_Click(sender As Object, e As EventArgs) Handles ActualImprimirLiqPrevistaMenuItem.Click
            If IdActual() <> 0 Then StrT.Doc.MatV.Partidas.ImprimirLiqPrevistaDX(IdActual())
        End Sub

        Private Sub EditarFacturaCompraMenuItem_Click(sender As Object, e As EventArgs) Handles EditarFacturaCompraMenuItem.Click
            If IdActual() = 0 Then Return
            Dim fra As String = StrT.Doc.MatV.Partidas.DimeValorCampo(IdActual(), "FraCCanales")
            If fra = "" Then MsgBox("La partida no tiene factura de compra") Else StrT.Doc.Fra.PantallaEditar(MdiParent, True, fra)
        End Sub

        Private Sub DefiniciónDeClientesYProvedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefiniciónDeClientesYProvedoresToolStripMenuItem.Click
            Dim dr As DataRow = _StrGrid?.FilaActual()
            If dr IsNot Nothing Then StrT.Datos.Terceros.MostrarDatosMatanza(dr("CodTercero").ToString)
        End Sub

        ''' <summary>The purchase ("C") or commission ("M") settlement of each lot given, with the messages it leaves.</summary>
        Private Sub Liquidar(Tipo_CM As String, Ids As IEnumerable(Of String))
            If Ids Is Nothing Then Return
            Dim FF As New SW.FListaMensajes
            Dim Fecha As String = ""
            For Each Id In Ids
                If StrT.Doc.MatV.Partidas.GenerarLiquidacion(Tipo_CM, CInt(Id), FF, Fecha) Then FF.NuevaLinea("Partida " & Id & ": liquidación generada")
            Next
            FF.ShowDialog()
            RellenaLista()
        End Sub

        Private Function IdsLista() As IEnumerable(Of String)
            Return Enumerable.Range(0, _StrGrid.GridV.RowCount).Select(Function(i) _StrGrid.GridV.GetRowCellValue(i, "Id").ToString)
        End Function

        Private Sub GenerarLiquidacionesDeCompraMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarLiquidacionesDeCompraMenuItem.Click
            Liquidar("C", StrT.Datos.Grid.Seleccion(_StrGrid))
        End Sub

        Private Sub GenerarLiqMaquilaMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarLiqMaquilaMenuItem.Click
            Liquidar("M", StrT.Datos.Grid.Seleccion(_StrGrid))
        End Sub

        Private Sub GenerarLiquidacionesDeCompraToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GenerarLiquidacionesDeCompraToolStripMenuItem1.Click
            Liquidar("C", IdsLista())
        End Sub

        ''' <summary>Filtro actual > Generar liquidaciones de matanza: the slaughter settlement of the lots listed.</summary>
        Private Sub GenerarLiquidacionesMatanzaMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarLiquidacionesMatanzaMenuItem.Click
            Dim FF As New SW.FListaMensajes
            Dim ids = IdsLista()
            If ids.Any AndAlso StrT.Doc.MatV.Partidas.GenerarLiquidacionMatanza("Id IN (" & String.Join(",", ids.Select(Function(i) CInt(i))) & ")", FF, "") Then FF.NuevaLinea("Liquidación generada")
            FF.ShowDialog()
            RellenaLista()
        End Sub

        Private Sub SeleccionCambiarValorDeCampoMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCambiarValorDeCampoMenuItem.Click
            Dim Campo As String = ""
            If SW.Util.StrInputBox("Campo cuyo valor desea cambiar", Campo, False, False, "", False, False, False, False) AndAlso
               StrT.Datos.CambiarSeleccion(_StrGrid.Seleccion(), "MV_Partidas", Campo, "", True, "", "", "Id") > 0 Then RellenaLista()
        End Sub

    End Class

End Namespace
