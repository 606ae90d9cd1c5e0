' The box inventory of production: each box with the item it carries and its place on a stack.
Public Class InventarioCajasTests

    ' An item put in a box that the inventory does not hold yet: the box is registered with the
    ' item, in its place on the stack, used once.
    <Fact>
    Public Sub UnaCajaNuevaConUnElementoCuentaUnUso()
        Using b As New Base
            b.Sql("DELETE FROM P_InventarioCajas WHERE IdCaja IN (5001, 5002)")
            Assert.True(b.Core.Empresa.Produccion.InventarioCajas.AsignarElemento("5001", "2612150010001", "5002", 1, 3, "", "CJ1"))
            Assert.Equal("1", b.Valor("SELECT Usos FROM P_InventarioCajas WHERE IdCaja=5001"))
            Assert.Equal("2612150010001", b.Valor("SELECT IdElemento FROM P_InventarioCajas WHERE IdCaja=5001"))
            Assert.Equal("3", b.Valor("SELECT CajasTorre FROM P_InventarioCajas WHERE IdCaja=5001"))
        End Using
    End Sub

End Class
