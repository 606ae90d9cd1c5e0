Namespace StrTrazabilidad

    ' The handlers of FMatVPartidaLinea on the animal's article and country
    ' of birth: the article chooser (F12 in its box clicks it), the names beside the codes, and the
    ' age classes offered for the country, as the Load fills them; the reading box's confirmation.
    Partial Public Class FMatVPartidaLinea

        Private Sub BCodArticulo_Click(sender As Object, e As EventArgs) Handles BCodArticulo.Click
            StrT.Datos.Articulos.Seleccionar(TCodArticulo, False, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
            TCodArticulo_Leave(Nothing, Nothing)
        End Sub

        ''' <summary>Clears the stale article name while typing; Leave fills it again.</summary>
        Private Sub TCodArticulo_TextChanged(sender As Object, e As EventArgs) Handles TCodArticulo.TextChanged
            LArticulo.Text = ""
        End Sub

        Private Sub TPaisOri_Leave(sender As Object, e As EventArgs) Handles TPaisOri.Leave
            ColocaPaisOri()
        End Sub

        ''' <summary>The age classes of the country of birth and those of no country (MV_ClasifEdad).</summary>
        Private Sub TPaisOri_TextChanged(sender As Object, e As EventArgs) Handles TPaisOri.TextChanged
            StrT.Doc.MatV.Clasificacion.Edad.RellenarCombo(CoClasifEdad, "VACUNO", TPaisOri.Text)
        End Sub

        ''' <summary>
        ''' The reading box: "La segunda lectura confirma los datos sin necesidad de pulsar F3" (Label18).
        ''' A code read (Enter) is kept in _UltimaLectura; the same code read again saves the line as F3 does.
        ''' </summary>
        Private Sub TCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles TCodigo.KeyDown
            If e.KeyCode <> Keys.Enter OrElse TCodigo.Text.Trim = "" Then Return
            e.Handled = True
            If TCodigo.Text.Trim = _UltimaLectura Then
                PulsarGrabar()
            Else
                _UltimaLectura = TCodigo.Text.Trim
                TCodigo.SelectAll()
            End If
        End Sub

    End Class

End Namespace
