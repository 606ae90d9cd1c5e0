Namespace StrTrazabilidad
Partial Public Class FAlbVLista

    ' The traceability graph of the selected note (GridView1_SelectionChanged feeds it), drawn in
    ' PictTrazaDocs from the list's first activation.
    Private Sub FAlbVLista_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If _graficoTraza Is Nothing Then _graficoTraza = New __GraficoTrazabilidadDocs(PictTrazaDocs)
    End Sub

End Class
End Namespace
