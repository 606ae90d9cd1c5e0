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

    ' A supplier's centre with its own purchase tax regime gives that regime, in place of the
    ' supplier's, to the document that looks the centre up.
    <Fact>
    Public Sub UnCentroDaSuRegimenDeIvaDeCompra()
        Using b As New Base
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='WP6'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('WP6', 'Granjas', 'P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PC6'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_P, SITUACION, REGIVACOMPRA) VALUES ('PC6', 'Granja Centros', 'WP6', 'A', 'G')")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='PC6'")
            b.Sql("INSERT INTO TB_CENTROS (COD_TIPO, COD_TERCERO, COD_CENTRO, NOMBRE, RegIvaCompra) VALUES ('WP6', 'PC6', '01', 'Nave Norte', 'E')")
            Dim codigo As String = "PC6", regIva As String = ""
            Assert.Equal(1, b.Core.Empresa.Terceros.DimeTerceroCentro(True, "", "01", codigo, RegIva:=regIva))
            Assert.Equal("E", regIva)
        End Using
    End Sub

    ' A blocked supplier of a known type, entered on a document, shows the blocked mark.
    <Fact>
    Public Sub UnProveedorBloqueadoMuestraLaMarcaDeBloqueo()
        Using b As New Base
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='WP7'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('WP7', 'Granjas', 'P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PB7'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_P, SITUACION, FECHA_BLOQUEO) VALUES ('PB7', 'Granja Bloqueada', 'WP7', 'A', '2026-01-10 00:00:00')")
            Dim f = b.Mostrar(New Form)
            Dim tercero As New TextBox With {.Text = "PB7"}, bloqueo As New PictureBox With {.Visible = False}
            f.Controls.AddRange({tercero, bloqueo})
            Dim ev As New __Core.__Empresa.__Terceros.__EventosTercero(b.Core)
            ev.AsignarEventos(True, "P", New Button, New Label, New Button, tercero, New Button, New TextBox, Nothing, Nothing, New Label, New Label, Nothing, Nothing, bloqueo)
            ev.ColocaTercero(True)
            Assert.True(bloqueo.Visible)
        End Using
    End Sub

End Class
