Namespace StrTrazabilidad

    ' What FAlbVAgruparEnFra reads: the flag of its first activation
    ' and the total of the delivery notes chosen to invoice.
    Partial Friend Class FAlbVAgruparEnFra

        Private ax As Boolean

        ''' <summary>Shows the sum of the chosen delivery notes' base amounts (LALB) in LImporte_0.</summary>
        Private Sub PonImporteFra()
            Dim Total As Double = 0
            For Each it As Object In LALB.Items
                Total += SL.__DB.__A_Double(_Sesion.Db.DimeValorCampo("SELECT BASE_EUR FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(it.ToString)))
            Next
            LImporte_0.Text = Format(Total, Gl_FormatoEur)
        End Sub

    End Class

End Namespace
