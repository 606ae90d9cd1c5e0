Namespace StrTrazabilidad

    ' What FAlbVAgruparEnFra reads: the flag of its first activation
    ' and the total of the delivery notes chosen to invoice.
    Partial Friend Class FAlbVAgruparEnFra

        Private _FormActivado As Boolean

        ''' <summary>
        ''' Shows in LImporte_0 the sum of the amounts in euros (base, VAT and surcharge, as the lists
        ''' show them) of the delivery notes chosen in LALB: its lines after the two header lines,
        ''' each ending in the note's code in its last 20 characters.
        ''' </summary>
        Private Sub PonImporteFra()
            Dim Total As Double = 0
            For I As Integer = 2 To LALB.Items.Count - 1
                Dim s As String = LALB.Items(I).ToString
                Total += SL.__DB.__A_Double(_Sesion.Db.DimeValorCampo("SELECT COALESCE(BASE_EUR,0)+COALESCE(IVA_EUR,0)+COALESCE(RE_EUR,0) FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(s.Substring(s.Length - 20).Trim)))
            Next
            LImporte_0.Text = Format(Total, Gl_FormatoEur)
        End Sub

    End Class

End Namespace
