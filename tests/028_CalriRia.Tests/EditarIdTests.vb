' Reading an ID (a production record) in FrmEditarID, by its short code as the reader types it.
Public Class EditarIdTests

    <Fact>
    Public Sub UnIdSeLeePorSuCodigoCortoYSeMuestra()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_CORTO, COD_ARTICULO, COD_PALET, PESO_BRUTO, TARA, ESTADO, FECHA_PROD, TipoRegistro, NumCajas, TaraCajas) VALUES ('2612150010001', '0001', 'A1', '384000000000000017', 10, 1, 'A', GETDATE(), 'CJ', 1, 1)")
            Dim visto As New Dictionary(Of String, String)
            b.Dialogos.Acciones("FrmEditarID") = Sub(f)
                                                     For Each n In {"TId", "TCodCorto", "TSSCC", "TEstado"}
                                                         visto(n) = CType(Base.Ctl(f, n), Control).Text
                                                     Next
                                                     Base.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            Assert.True(b.Core.Empresa.ProduccionElementos.WinPantallaEditarId("0001"))
            Assert.Equal("2612150010001", visto("TId"))
            Assert.Equal("0001", visto("TCodCorto"))
            Assert.Equal("384000000000000017", visto("TSSCC"))
            Assert.Equal("A", visto("TEstado"))
            Assert.Empty(b.Dialogos.Vistos)
        End Using
    End Sub

End Class
