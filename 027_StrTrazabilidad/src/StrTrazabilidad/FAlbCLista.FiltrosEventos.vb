Namespace StrTrazabilidad

    ' The supplier filters of FAlbCLista beside those of FAlbCLista.Proveedor.vb: the type's
    ' name beside its box is that of the code it was found for, and the centre (hidden in the
    ' designer with its label) is shown only for one supplier, as the sales comparisons do.
    Partial Friend Class FAlbCLista

        Private Sub TTipo_TextChanged(sender As Object, e As EventArgs) Handles TTipo.TextChanged
            LTipo.Text = ""
        End Sub

        Private Sub TTercero_Leave(sender As Object, e As EventArgs) Handles TTercero.Leave
            Dim Uno As Boolean = TTercero.Text <> "" AndAlso InStr(TTercero.Text, ";") = 0
            l_l_2.Visible = Uno : TCentro.Visible = Uno : BCentro.Visible = Uno
            If Not Uno Then TCentro.Text = ""
        End Sub

    End Class

End Namespace
