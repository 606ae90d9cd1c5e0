' A line of a livestock purchase batch (MV_PartidasLin) edited after it was entered.
Public Class MatVTests

    ''' <summary>
    ''' Updating a line changes its crotal from ES0001 to ES0002. UsuarioCrea and the date part of
    ''' FechaCrea, the first 10 characters, must keep their inserted values.
    ''' </summary>
    <Fact>
    Public Sub UnaLineaEditadaConservaQuienYCuandoLaCreo()
        Using b As New Base
            b.Sql("DELETE FROM MV_PartidasLin WHERE Id=90")
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, FechaCrea, UsuarioCrea) VALUES (90, 1, 'ES0001', '2026-11-02 08:15:00', 'PESADOR')")
            ' The dialogs seen are the failure message, so a false result shows its cause.
            Assert.True(b.Core.Empresa.MatV.Partidas.Lineas.Actualizar(90, 1, "A1", "F", "", 0, "ES0002", "M", "", "", "", "", "", "", "", "", 0, 0, 0, 0, False, False, False, False, False, False, False, False), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("ES0002|PESADOR|2026-11-02", b.Valor("SELECT Crotal || '|' || UsuarioCrea || '|' || substr(FechaCrea, 1, 10) FROM MV_PartidasLin WHERE Id=90 AND Linea=1"))
        End Using
    End Sub

End Class
