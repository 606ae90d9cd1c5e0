Namespace StrTrazabilidad

    ' FTercero's handlers that the first commit names and nothing joined.
    Partial Class FTercero

        Private Sub TSigla2_KeyDown(sender As Object, e As KeyEventArgs) Handles TSigla2.KeyDown
            ' F12 picks the street type (sigla) of the second address, as TSigla does in FEmpresa.
            If e.KeyCode = Keys.F12 Then _ST.Core.Empresa.Siglas.WinPantallaSeleccionar(CType(sender, TextBox), "{Codigo},{Nombre}")
        End Sub

    End Class

End Namespace
