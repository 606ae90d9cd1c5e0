' The purchase amount of a batch of live animals (MV_PartidasLin), summed over a weight range.
Public Class PartidasTests

    ' Carcasses of 70, 85 and 120 kg bought for 100, 200 and 300: from 80 kg with no upper bound
    ' the amount is 200 + 300 = 500.
    <Fact>
    Public Sub ElImporteDesdeUnPesoSinLimiteSuperiorSumaLasCanalesMasPesadas()
        Using b As New Base
            b.Sql("DELETE FROM MV_PartidasLin WHERE Id=9001")
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, PesoNetoConOreo, ImporteCompra) VALUES (9001, 1, 70, 100), (9001, 2, 85, 200), (9001, 3, 120, 300)")
            Assert.Equal(500.0, b.Core.Empresa.MatV.Partidas.CalculaImporte("9001", 80, 0, "", "SUM(ImporteCompra)", False))
        End Using
    End Sub

End Class
