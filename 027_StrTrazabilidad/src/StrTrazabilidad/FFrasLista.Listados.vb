Namespace StrTrazabilidad

    ' FFrasLista's Mantenimiento menu (the articles and third parties lists) and the listings of
    ' the invoices (D_Listados of type FraV/FraC) in the Listado combo and the Informes menu.
    Partial Class FFrasLista

        Private Sub ArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles ArticulosMenuItem.Click
            Datos.Articulos.PantallaLista(MdiParent, False)
        End Sub

        Private Sub TercerosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TercerosToolStripMenuItem.Click
            Datos.Terceros.PantallaLista(MdiParent, If(EsCompra, "P", "C"), False)
        End Sub

        Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoLista.SelectedIndexChanged
            If _StrGrid Is Nothing Then Exit Sub
            _StrGrid.Formatos = Nothing
            RehacerLista()
        End Sub

        ' What the grid shows: the listing chosen, or the list's own columns (Sql) when none is.
        Private Function SqlListado(Sql As String) As String
            Dim Cod As String = NorsaNia.__Listados.__CodigoDeTexto(CoLista.Text)
            _StrGrid.CodigoLista = Cod
            If Cod = "" Then Return Sql
            Dim Formatos As String = ""
            Sql = _ST.Core.Herramientas.Listados.DimeInstruccionSql(Cod, Formatos)
            CorrigeSqlListado(Sql, Formatos)
            Return Sql
        End Function

        ' A listing's tables of the side ({C}, {L}, {R}) and the invoices the filters give ({Filtro}, {WFiltro}).
        Public Function CorrigeSqlListado(ByRef SSQL As String, ByVal Formatos_DS As String) As Boolean
            SSQL = SSQL.Replace("{C}", TablaCab).Replace("{L}", TablaLin).Replace("{R}", TablaRes)
            SSQL = SSQL.Replace("{Filtro}", FiltroActual()).Replace("{WFiltro}", " WHERE " & FiltroActual())
            _StrGrid.PonFormato(Formatos_DS)
            Return True
        End Function

    End Class

End Namespace
