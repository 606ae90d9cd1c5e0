' Production elements reached through the grouping they belong to: the pallet's SSCC as the reader
' scans it, with its "00" prefix.
Public Class AgrupacionesTests

    <Fact>
    Public Sub UnSsccLeidoConSuPrefijoActualizaLosElementosDelPalet()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, COD_PALET, TipoRegistro) VALUES ('2612150010011', 'A1', 10, 1, '384000000000000031', 'CJ'), ('2612150010012', 'A1', 11, 1, '384000000000000031', 'CJ')")
            Assert.True(b.Core.Empresa.ProduccionElementos.ActualizarId("00384000000000000031", {"Destino"}, {"Devolucion"}), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE Destino='Devolucion'"))
        End Using
    End Sub

End Class
