' Stock by running balances (AL_Movim): the movements of a warehouse and article, each with the
' balance after it.
Public Class AlmacenTests

    ' Two adjustments of 10 and 5 units on different days; when the first one's document is
    ' deleted, the later movement's balance drops to its own 5 units.
    <Fact>
    Public Sub BorrarElPrimerMovimientoRecalculaLosSaldosPosteriores()
        Using b As New Base
            b.Sql("DELETE FROM AL_Movim WHERE Almacen='ALM1'")
            Dim saldos = b.Core.Empresa.Almacen.PorSaldos
            Dim tipo = __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.RE
            Assert.True(saldos.RegistrarNuevoMovimiento("ALM1", #1/10/2026#, tipo, "REG-1", "A1", 10, 0, 0, "", ""))
            Assert.True(saldos.RegistrarNuevoMovimiento("ALM1", #1/20/2026#, tipo, "REG-2", "A1", 5, 0, 0, "", ""))
            Assert.Equal(15D, CDec(b.Valor("SELECT SaldoUnidades FROM AL_Movim WHERE Almacen='ALM1' AND Documento='REG-2'")))
            Assert.True(saldos.EliminarMovimientos(tipo, "REG-1"))
            Assert.Equal(5D, CDec(b.Valor("SELECT SaldoUnidades FROM AL_Movim WHERE Almacen='ALM1' AND Documento='REG-2'")))
        End Using
    End Sub

End Class
