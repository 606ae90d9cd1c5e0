Namespace StrTrazabilidad
Partial Friend Class FAlbCLista

    ' The supplier filter's pickers (their boxes' F12 presses them), as the invoice list and the
    ' purchase note screen pick the same values, and the type's name beside its code.
    Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
        _ST.Core.Empresa.TiposTercero.WinSeleccionar(TTipo, True, "P")
        TTipo_Leave(TTipo, EventArgs.Empty)
    End Sub

    Private Sub TTipo_Leave(sender As Object, e As EventArgs) Handles TTipo.Leave
        Try
            LTipo.Text = _ST.Core.Empresa.TiposTercero.DimeNombre(TTipo.Text)
        Catch ex As Exception
            LTipo.Text = ""
        End Try
    End Sub

    Private Sub BCentro_Click(sender As Object, e As EventArgs) Handles BCentro.Click
        _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(TCentro, TTercero.Text, TTipo.Text, CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Proveedor, True, False, "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
    End Sub

    Private Sub BCentroCoste_Click(sender As Object, e As EventArgs) Handles BCentroCoste.Click
        _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionar(TCentroCoste, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    ' The documents linked to the selected one, as the panel's collapse refreshes them.
    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        _ST.Core.Empresa.Docs.RefrescarVinculos(SplitCab, _StrGrid, _ST.Core.Empresa.Docs.AlbC)
    End Sub

End Class
End Namespace
