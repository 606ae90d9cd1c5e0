Namespace StrTrazabilidad

    ' FTercero's handlers that the first commit names and nothing joined.
    Partial Class FTercero

        Private Sub TSigla2_KeyDown(sender As Object, e As KeyEventArgs) Handles TSigla2.KeyDown
            ' F12 picks the street type (sigla) of the second address, as TSigla does in FEmpresa.
            If e.KeyCode = Keys.F12 Then _ST.Core.Empresa.Siglas.WinPantallaSeleccionar(CType(sender, TextBox), "{Codigo},{Nombre}")
        End Sub

        ' The "..." of the a3ERP effects open the third party's effects in the A3 portfolio.
        Private Sub BNexusEnCartera_Click(sender As Object, e As EventArgs) Handles BNexusEnCartera.Click
            ClNexus.PantallaCarteraTercero(_CodTercero, "", "Efectos en cartera")
        End Sub

        Private Sub BNexusPteCobro_Click(sender As Object, e As EventArgs) Handles BNexusPteCobro.Click
            ClNexus.PantallaCarteraTercero(_CodTercero, "C.COBPAG='C'", "Pendiente cobro")
        End Sub

        Private Sub BNexusPteRecibir_Click(sender As Object, e As EventArgs) Handles BNexusPteRecibir.Click
            ClNexus.PantallaCarteraTercero(_CodTercero, "C.COBPAG='C' AND C.RECIBIR='T'", "Pendiente recibir")
        End Sub

    End Class

End Namespace
