Namespace StrTrazabilidad

    ' The handlers of FMatVPartidas on its list: the listing chosen in
    ' CoLista (the saved listings of type MatV, as the other lists use theirs, over the lots in the
    ' filter kept in _UltimoFiltro) and the preview of the lot in focus.
    Partial Public Class FMatVPartidas

        Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoLista.SelectedIndexChanged
            If Not _FormCargado Then Return
            _StrGrid.Formatos = Nothing
            RellenaLista()
        End Sub

        ''' <summary>The listing's tables and the list's filter written in ({C}, {L}, {Filtro}, {WFiltro}, {AFiltro}).</summary>
        Public Function CorrigeSqlListado(ByRef SSQL As String, Formatos_DS As String) As Boolean
            SSQL = SSQL.Replace("{C}", "MV_Partidas").Replace("{L}", "MV_PartidasLin").Replace("{Filtro}", _UltimoFiltro)
            SSQL = SSQL.Replace("{WFiltro}", If(_UltimoFiltro = "", "", " WHERE " & _UltimoFiltro)).Replace("{AFiltro}", If(_UltimoFiltro = "", "", " AND " & _UltimoFiltro))
            _StrGrid.PonFormato(Formatos_DS)
            Return True
        End Function

        ''' <summary>The SQL of the listing chosen in CoLista over the filter given; "" with none chosen.</summary>
        Private Function SqlListado(Filtro As String) As String
            Dim Codigo As String = NorsaNia.__Listados.__CodigoDeTexto(CoLista.Text)
            _StrGrid.CodigoLista = Codigo
            If Codigo = "" Then Return ""
            _UltimoFiltro = Filtro
            Dim Formatos As String = ""
            Dim Sql As String = _ST.Core.Herramientas.Listados.DimeInstruccionSql(Codigo, Formatos)
            CorrigeSqlListado(Sql, Formatos)
            Return Sql
        End Function

        ''' <summary>The lot in focus printed to the screen, in its format (MV_Partida_FmtImpr).</summary>
        Private Sub TSB_VistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_VistaPrevia.Click
            If IdActual() = 0 Then Return
            Dim Conf As New DrameZa.ControlImpresion.ConfiguracionImpresion With {.VistaPrevia = True}
            _ST.Core.Empresa.MatV.Partidas.ImprimirPartida(IdActual(), Conf)
        End Sub

    End Class

End Namespace
