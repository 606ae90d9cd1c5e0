Namespace StrTrazabilidad

    ' What FAlbCLista calls: the filters that apply only to closed
    ' (received) delivery notes are shown only when the list may hold them.
    Partial Friend Class FAlbCLista

        Private Sub MostrarOpciones()
            Dim Cerrados As Boolean = CoRecibido.SelectedIndex <> 0
            GrFechaCierre.Visible = Cerrados
            FrLiq.Visible = Cerrados
            CoConformado.Visible = Cerrados
        End Sub

    End Class

End Namespace
