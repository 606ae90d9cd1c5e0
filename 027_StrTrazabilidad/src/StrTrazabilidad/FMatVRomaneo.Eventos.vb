Namespace StrTrazabilidad

    ' The handlers of FMatVRomaneo: marking the chosen carcasses fit or
    ' unfit (APTA / NO APTA, the analysis result), a field of the choice, and editing records;
    ' deleting carcasses and checking their weights.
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

        ''' <summary>Borrar (Actual / Selección): the carcass in focus, or those chosen, taken out of its lot with its incidences once confirmed, as the lot's card deletes an animal; the lots' totals follow.</summary>
        Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click, BorrarSeleccionMenuItem.Click
            Dim Filas = If(sender Is BorrarToolStripMenuItem, {_StrGrid?.FilaActual()}.Where(Function(r) r IsNot Nothing), Seleccion()?.Rows.Cast(Of DataRow))?.ToList
            If Filas Is Nothing OrElse Filas.Count = 0 OrElse Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return
            If MsgBox("¿Desea borrar " & Filas.Count & " animal(es) de su partida?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
            For Each r In Filas
                StrT.Doc.MatV.Partidas.BorrarLinea(CInt(r("Id")), CInt(r("Linea")))
            Next
            For Each Id In Filas.Select(Function(r) CInt(r("Id"))).Distinct
                StrT.Doc.MatV.Partidas.ColocarPesos(Id)
            Next
            RellenaLv()
        End Sub

        ''' <summary>Comprobar pesos: the chosen carcasses whose net (gross less tare) is outside their article's limits (Operaciones.PesoValido, as the pig weighing checks it).</summary>
        Private Sub ComprobarPesosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprobarPesosToolStripMenuItem.Click
            Dim Tb As DataTable = Seleccion()
            If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Return
            Dim Fuera As New List(Of String)
            For Each r As DataRow In Tb.Rows
                Dim d = StrT.Doc.MatV.Partidas.Linea.DimeValorCampos(CInt(r("Id")), CInt(r("Linea")), "COALESCE(PesoBruto,0)-COALESCE(Tara,0),CodArticulo,OrdenMatanza,Crotal")
                If d IsNot Nothing AndAlso Not _ST.Core.Empresa.Operaciones.PesoValido(_Sesion.Db.A_Double(d(0)), d(1).ToString) Then Fuera.Add("Canal " & d(2).ToString & " (" & d(3).ToString & "): " & _Sesion.Db.A_Double(d(0)) & " kg, artículo " & d(1).ToString)
            Next
            If Fuera.Count = 0 Then SW.Util.DarMensaje("Pesos correctos (" & Tb.Rows.Count & ")") : Return
            Dim la As New SW.FListaMensajes
            la.NuevoArray(Fuera.ToArray)
            la.ShowDialog()
        End Sub

    End Class

End Namespace
