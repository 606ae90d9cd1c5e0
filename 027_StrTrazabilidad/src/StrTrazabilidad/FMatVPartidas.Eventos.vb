Namespace StrTrazabilidad

    ' The handlers of FMatVPartidas: the lot in focus (reactivate, expected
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
            Dim Fecha As String = Format(Now, "d")
            If ids.Any AndAlso SW.Util.StrInputBox("Fecha de las liquidaciones:", Fecha, False, True, "", False, False, False, False) AndAlso
               StrT.Doc.MatV.Partidas.GenerarLiquidacionMatanza("Id IN (" & String.Join(",", ids.Select(Function(i) CInt(i))) & ")", FF, Fecha) Then FF.NuevaLinea("Liquidación generada")
            FF.ShowDialog()
            RellenaLista()
        End Sub

        Private Sub SeleccionCambiarValorDeCampoMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCambiarValorDeCampoMenuItem.Click
            Dim Campo As String = ""
            If SW.Util.StrInputBox("Campo cuyo valor desea cambiar", Campo, False, False, "", False, False, False, False) AndAlso
               StrT.Datos.CambiarSeleccion(_StrGrid.Seleccion(), "MV_Partidas", Campo, "", True, "", "", "Id") > 0 Then RellenaLista()
        End Sub

        ''' <summary>Actual > Borrar liquidaciones de compra: the purchase invoice of the lot in focus deleted as any invoice is (Fra.Borrar lifts the lots' settlement mark).</summary>
        Private Sub BorrarLiquidacionesDeCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarLiquidacionesDeCompraToolStripMenuItem.Click
            If IdActual() = 0 Then Return
            Dim fra As String = StrT.Doc.MatV.Partidas.DimeValorCampo(IdActual(), "FraCCanales")
            If fra = "" Then MsgBox("La partida no tiene factura de compra") : Return
            If StrT.Doc.Fra.Borrar(True, fra) Then RellenaLista()
        End Sub

        ''' <summary>Selección > Generar registros de entrada en almacén: each animal of the chosen lots as its element (the weighing's ID), as the hanging-goods entry makes it.</summary>
        Private Sub SeleccionGenerarAlmacenMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionGenerarAlmacenMenuItem.Click
            Dim Ids = StrT.Datos.Grid.Seleccion(_StrGrid)
            If Ids Is Nothing OrElse Ids.Length = 0 Then Return
            Dim FF As New SW.FListaMensajes
            For Each Id In Ids
                FF.NuevaLinea("Partida " & Id & ": " & _ST.Core.Empresa.MatV.Partidas.GenerarIdPesadaDefinitiva(CInt(Id), FF) & " registros generados")
            Next
            FF.ShowDialog()
        End Sub

        ''' <summary>Filtro actual > Exportar a archivo de texto: the lots listed through the export template asked (as the romaneo exports); Selección > Exportar, the lots chosen.</summary>
        Private Sub GenerarArchivoDeTextoMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarArchivoDeTextoMenuItem.Click, ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Click, ExportarSeleccionMenuItem.Click
            Dim formato As String = ""
            Dim ids = If(sender Is ExportarSeleccionMenuItem, If(StrT.Datos.Grid.Seleccion(_StrGrid), {}), IdsLista()).Select(Function(i) CInt(i).ToString).ToArray
            If ids.Length > 0 AndAlso SW.Util.StrInputBox("Formato de exportacion:", formato, False, False, "", False, False, False, False) Then
                Call New StrGeneradorArchivos.ClGeneradorArchivos().EjecutarPlantilla(_Sesion.Db, formato, "C.Id IN (" & String.Join(",", ids) & ")")
            End If
        End Sub

        ''' <summary>Lista > Instrucción SQL: the last query of the list, for administrators (as the other lists show it).</summary>
        Private Sub InstruccionSqlMenuItem_Click(sender As Object, e As EventArgs) Handles InstruccionSqlMenuItem.Click
            If _ST.Core.Sistema.EsAdministrador(False, "") Then SW.Util.StrInputBox("Ultima SQL", _UltimaSql, False, False, "", False, True, False, False)
        End Sub

        Private Sub BComercial_Click(sender As Object, e As EventArgs) Handles BComercial.Click
            _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TComercial, True)
        End Sub

    End Class

End Namespace
