Namespace StrTrazabilidad

    ' FTarifas' tool buttons that the first commit names and nothing joined: the lists, a new or
    ' edited price list (FTarifa), a new price of the list in view (FTarifasNuevaLinea), close.
    Partial Class FTarifas

        Private Sub TSB_TarifasLista_Click(sender As Object, e As EventArgs) Handles TSB_TarifasLista.Click
            RellenaLvTarifas()
        End Sub

        Private Sub TSB_PreciosLista_Click(sender As Object, e As EventArgs) Handles TSB_PreciosLista.Click
            RellenaLista()
        End Sub

        Private Sub TSB_TarifasNuevo_Click(sender As Object, e As EventArgs) Handles TSB_TarifasNuevo.Click
            If StrT.Datos.Tarifas.PantallaNueva() Then RellenaLvTarifas()
        End Sub

        Private Sub TSB_TarifasEditar_Click(sender As Object, e As EventArgs) Handles TSB_TarifasEditar.Click
            Dim cTarifa As String = StrT.Datos.Grid.Actual(_StrGridTarifas)
            If cTarifa <> "" AndAlso StrT.Datos.Tarifas.PantallaEditar(cTarifa) Then RellenaLvTarifas()
        End Sub

        Private Sub TSB_PreciosNuevo_Click(sender As Object, e As EventArgs) Handles TSB_PreciosNuevo.Click
            If StrT.Datos.Tarifas.PantallaNuevoPrecio(TTarifa.Text, TArticulo.Text) Then RellenaLista()
        End Sub

        Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_TarifaCerrar.Click, TSB_PreciosCerrar.Click
            Close()
        End Sub

    End Class

End Namespace
