Namespace StrTrazabilidad
Partial Friend Class FOpPesaje

    ' Datos › Seleccionar datos de origen: the traceability tab, where the origin data of
    ' frmDatosOrigen (countries, plants, dates, lot) are shown and chosen.
    Private Sub SeleccionarDatosDeOrigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarDatosDeOrigenToolStripMenuItem.Click
        XtraTabC.SelectedTabPage = XtraTabPageTrazabilidad
    End Sub

End Class
End Namespace
