Namespace StrTrazabilidad

    ' What the first commit's FMatVRomaneo joins to nothing: marking the chosen carcasses fit or
    ' unfit (APTA / NO APTA, the analysis result), a field of the choice, and editing records.
    Partial Public Class FMatVRomaneo

        ''' <summary>The analysis result of the chosen carcasses: A (APTA), N (NO APTA), or the value asked.</summary>
        Private Sub SeleccionResultadoAnalisisMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionResultadoAnalisisMenuItem.Click, MarcarComoAPTAToolStripMenuItem.Click, MarcarComoNOAPTAToolStripMenuItem.Click
            Dim valor As String = If(sender Is MarcarComoAPTAToolStripMenuItem, "A", If(sender Is MarcarComoNOAPTAToolStripMenuItem, "N", ""))
            If Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", "ResultadoAnalisis", "Resultado análisis", True, valor, "", "Id,Linea", LInfo) > 0 Then RellenaLv()
        End Sub

        Private Sub ValorDeCampoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ValorDeCampoToolStripMenuItem.Click
            Dim Campo As String = ""
            If SW.Util.StrInputBox("Campo cuyo valor desea cambiar", Campo, False, False, "", False, False, False, False) AndAlso
               Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", Campo, "", True, "", "", "Id,Linea", LInfo) > 0 Then RellenaLv()
        End Sub

        ''' <summary>Edición de registros > Clasificación y precios: the list's price columns made editable, as the toolbar's button does.</summary>
        Private Sub EdicionPreciosMenuItem_Click(sender As Object, e As EventArgs) Handles EdicionPreciosMenuItem.Click
            TSB_EditarPrecios_Click(sender, e)
        End Sub

        ''' <summary>Edición de registros > Todos los campos: the animal in focus in the record editor.</summary>
        Private Sub TodosLosCamposToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosLosCamposToolStripMenuItem.Click
            Dim dr As DataRow = _StrGrid?.FilaActual()
            If dr Is Nothing Then Return
            If New SW.FEdRegistro().EditarRegistro(_Sesion.Db, "SELECT * FROM MV_PartidasLin WHERE Id=" & CInt(dr("Id")) & " AND Linea=" & CInt(dr("Linea")), "Editar registro") Then RellenaLv()
        End Sub

    End Class

End Namespace
