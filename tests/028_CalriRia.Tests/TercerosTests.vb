' Third parties looked up by code, as the documents look up their supplier or customer.
Public Class TercerosTests

    ' An inactive supplier is left out of a search of active parties, and found by the next
    ' search that allows inactive ones.
    <Fact>
    Public Sub UnProveedorInactivoSeEncuentraAlPermitirInactivos()
        Using b As New Base
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PI1'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_P, SITUACION) VALUES ('PI1', 'Granja Inactiva', 'P', 'I')")
            Assert.Equal(0, b.Core.Empresa.Terceros.DimeTercero(True, "PI1"))
            Dim codigo As String = ""
            Assert.Equal(1, b.Core.Empresa.Terceros.DimeTercero(True, "PI1", codigo, PermitirInactivos:=True))
            Assert.Equal("PI1", codigo)
        End Using
    End Sub

End Class
