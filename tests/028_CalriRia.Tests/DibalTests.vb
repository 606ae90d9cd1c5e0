' A weight read from the workstation's Dibal display (PROTCOM, the stand-in on 127.0.0.1) in XF_PesoBrutoPalet.
Public Class DibalTests

    <Fact>
    Public Sub ElPesoSeLeeDelVisorDibalDelPuesto()
        Using b As New Base
            ' The display starts with a weight of 731.25, and its port is written into the scale
            ' row below.
            Dim visor As New DibalScale.Visor(0) With {.Peso = 731.25D}
            Try
                ' The workstation's scale as Empresa.Datos.sql gives it, on the stand-in's port.
                b.Sql("DELETE FROM TB_BASCULAS")
                b.Sql("DELETE FROM TB_BASCULAS_TIPOS")
                ' The scale type is DIBAL, with the PROTCOM request string and no wait for a
                ' stable weight.
                b.Sql("INSERT INTO TB_BASCULAS_TIPOS (Tipo_Bascula, Descripcion, CadenaSolicitud, SegundosEsperaPesoEstable) VALUES ('DIBAL', 'Visor Dibal', 'PROTCOM', 0)")
                b.Sql("INSERT INTO TB_BASCULAS (Puesto, Bascula, Nombre, TIPO_BASCULA, Puerto, Configuracion) VALUES ('001', '2', 'Visor Dibal', 'DIBAL', " & visor.Puerto & ", '127.0.0.1')")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='A1'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PALET) VALUES ('A1', 'Lomo', 'EUR')")
                b.Sql("DELETE FROM TB_TIPOS_PALET")
                b.Sql("INSERT INTO TB_TIPOS_PALET (Codigo, Nombre, TARA) VALUES ('EUR', 'Europalet', 25)")
                b.Sql("DELETE FROM TB_TIPOS_CAJA")
                b.Sql("INSERT INTO TB_TIPOS_CAJA (Codigo, Nombre, TARA) VALUES ('C5', 'Caja', 0.5)")
                b.Sql("DELETE FROM ELEM_RECEPCION")
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, COD_PALET, NumCajas, TaraCajas, TipoCaja, NumPalets, TaraPalets, TipoPalet, TipoRegistro) VALUES (1, 'A1', 0, 0, 1, '384000000000000024', 1, 0.5, 'C5', 0, 0, 'EUR', 'PL')")
                ' The pallet screen opens on the record's pallet code to assign its gross weight.
                Dim f = b.Mostrar(New XF_PesoBrutoPalet(b.Core, "384000000000000024", XF_PesoBrutoPalet.Acciones.AsignarPesoBruto))
                Base.Clic(Base.Ctl(f, "BPesoBruto"))
                ' No window or exception must have been recorded while the weight was read.
                Assert.Empty(b.Dialogos.Vistos)
                Assert.Equal(731.25D, CDec(CType(Base.Ctl(f, "TPesoBruto"), Control).Text))
            Finally
                ' The display is stopped in Finally, so it stops even when an assertion fails.
                visor.Parar()
            End Try
        End Using
    End Sub

End Class
