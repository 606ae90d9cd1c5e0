' A production record (ID) changed from the floor screens: its brand and its weight.
Public Class ElementosTests

    ' The brand typed on the reader screen is stored as typed.
    <Fact>
    Public Sub LaMarcaDeUnIdSeGrabaComoSeEscribe()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_CORTO, COD_ARTICULO, ESTADO, TipoRegistro) VALUES ('2612150010003', '0003', 'A1', 'F', 'CJ')")
            Assert.True(b.Core.Empresa.ProduccionElementos.ActualizarMarca("2612150010003", "M1"))
            Assert.Equal("M1", b.Valor("SELECT MARCA FROM ELEM_RECEPCION WHERE ID='2612150010003'"))
        End Using
    End Sub

    ' A product counted in units (TIPO_PR 1) keeps its 12 units as quantity when its gross weight is 0.
    <Fact>
    Public Sub UnProductoPorUnidadesSinPesoGuardaSusUnidadesComoCantidad()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_CORTO, COD_ARTICULO, ESTADO, TipoRegistro, Destino, TIPO_PR, NUM_BULTOS, PESO_BRUTO, TARA) VALUES ('2612150010004', '0004', 'A1', 'F', 'CJ', 'Almacen', 1, 12, 10, 1)")
            Assert.True(b.Core.Empresa.ProduccionElementos.ActualizarPesoBruto("2612150010004", 0))
            Assert.Equal(12D, b.Core.dbE.A_Decimal(b.Valor("SELECT Cantidad FROM ELEM_RECEPCION WHERE ID='2612150010004'")))
        End Using
    End Sub

End Class
