Namespace StrTrazabilidad
Partial Public Class FAlbVLista

    ' Buttons of the sales list on the current order or delivery note, as their names say.

    Private Sub TSB_VistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_VistaPrevia.Click
        Try
            Dim cod As String = DimeCodPedidoActual(True)
            If cod = "" Then Exit Sub
            Dim Conf As New DrameZa.ControlImpresion.ConfiguracionImpresion
            Conf.VistaPrevia = True
            _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaranDX(cod, Conf)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' The header or lines tab chosen shows its own list.
    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As EventArgs) Handles XtraTabControl1.SelectedPageChanged
        RellenaLV()
    End Sub

    Private Sub BCodArticulo_Click(sender As Object, e As EventArgs) Handles BCodArticulo.Click
        Datos.Articulos.Seleccionar(TCodArticulo, True, "CH_VENTAS=1", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub BCodFamilia_Click(sender As Object, e As EventArgs) Handles BCodFamilia.Click
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TCodFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

End Class
End Namespace
