' An article looked up by the code a reader or the user gives.
Public Class ArticulosTests

    ' A short code that starts with 2 and matches no stored barcode gives the article for codes without one.
    <Fact>
    Public Sub UnCodigoCortoSinEanDaElArticuloSinEan()
        Using b As New Base
            b.Sql("DELETE FROM ARTICULOS WHERE COD_EAN LIKE '2001%'")
            Assert.Equal(b.Core.ParametroConfiguracion("ArticuloSinEan"), b.Core.Empresa.Articulos.DimeArticuloEan("2001"))
        End Using
    End Sub

End Class
