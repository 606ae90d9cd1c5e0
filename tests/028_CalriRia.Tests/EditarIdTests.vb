' Reading an ID (a production record) in FrmEditarID, by its short code as the reader types it.
Public Class EditarIdTests

    <Fact>
    Public Sub UnIdSeLeePorSuCodigoCortoYSeMuestra()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            ' The record is given the short code 0001, which is what the screen is asked for
            ' below.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_CORTO, COD_ARTICULO, COD_PALET, PESO_BRUTO, TARA, ESTADO, FECHA_PROD, TipoRegistro, NumCajas, TaraCajas) VALUES ('2612150010001', '0001', 'A1', '384000000000000017', 10, 1, 'A', GETDATE(), 'CJ', 1, 1)")
            Dim visto As New Dictionary(Of String, String)
            ' The action reads the four boxes before BCerrar closes the window.
            b.Dialogos.Acciones("FrmEditarID") = Sub(f)
                                                     For Each n In {"TId", "TCodCorto", "TSSCC", "TEstado"}
                                                         visto(n) = CType(Base.Ctl(f, n), Control).Text
                                                     Next
                                                     Base.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            ' WinPantallaEditarId finds the record by its short code and returns True.
            Assert.True(b.Core.Empresa.ProduccionElementos.WinPantallaEditarId("0001"))
            Assert.Equal("2612150010001", visto("TId"))
            Assert.Equal("0001", visto("TCodCorto"))
            Assert.Equal("384000000000000017", visto("TSSCC"))
            Assert.Equal("A", visto("TEstado"))
            ' Nothing may have been closed or caught while the screen was open.
            Assert.Empty(b.Dialogos.Vistos)
        End Using
    End Sub

    ' An element of 21 kg net (22 gross, 1 tare) bought at 2.90 a kg: its amount is 60.90.
    <Fact>
    Public Sub ElImporteDeCompraEsElPesoNetoPorElPrecio()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            ' The amount follows from the weights: 22 gross − 1 tare = 21 net, and 21 × 2.90 =
            ' 60.90.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_CORTO, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, ESTADO, TipoRegistro, PRECIO_COMPRA, TIPO_PR, Origen) VALUES ('2612150010002', '0002', 'A1', 22, 1, 1, 'F', 'CJ', 2.9, 0, 'Recepcion')")
            Dim importe As String = Nothing
            b.Dialogos.Acciones("FrmEditarID") = Sub(f)
                                                     importe = CType(Base.Ctl(f, "TImporteCompra"), Control).Text
                                                     Base.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            Assert.True(b.Core.Empresa.ProduccionElementos.WinPantallaEditarId("0002"))
            ' The expected value is formatted with FormatoEur, so it matches the box's display
            ' format.
            Assert.Equal(Format(60.9D, b.Core.FormatoEur), importe)
        End Using
    End Sub

End Class
