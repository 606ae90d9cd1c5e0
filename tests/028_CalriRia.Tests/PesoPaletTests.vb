' Weighing a pallet (XF_PesoBrutoPalet) on the workstation's TCP scale (the stand-in on 127.0.0.1).
Public Class PesoPaletTests

    <Fact>
    Public Sub ElPesoBrutoDelPaletSeLeeDeLaBasculaDelPuestoYSeGraba()
        Using b As New Base
            Dim bascula As New BasculaTcp.Bascula(0) With {.Peso = 512.4D}
            Try
                b.Sql("DELETE FROM TB_BASCULAS")
                b.Sql("DELETE FROM TB_BASCULAS_TIPOS")
                b.Sql("INSERT INTO TB_BASCULAS_TIPOS (Tipo_Bascula, Descripcion, CadenaSolicitud, CaracteresAnular) VALUES ('TCP', 'Báscula TCP', 'P', '')")
                b.Sql("INSERT INTO TB_BASCULAS (Puesto, Bascula, Nombre, TIPO_BASCULA, Puerto, Configuracion, Milisegundos) VALUES ('001', '1', 'Palets', 'TCP', 0, '127.0.0.1:" & bascula.Puerto & "', 0)")
                ' A pallet of one box record of 480 kg net, 12 kg of box tares.
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='A1'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PALET) VALUES ('A1', 'Lomo', 'EUR')")
                b.Sql("DELETE FROM TB_TIPOS_PALET")
                b.Sql("INSERT INTO TB_TIPOS_PALET (Codigo, Nombre, TARA) VALUES ('EUR', 'Europalet', 25)")
                b.Sql("DELETE FROM TB_TIPOS_CAJA")
                b.Sql("INSERT INTO TB_TIPOS_CAJA (Codigo, Nombre, TARA) VALUES ('C5', 'Caja', 0.5)")
                b.Sql("DELETE FROM ELEM_RECEPCION")
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, COD_PALET, NumCajas, TaraCajas, TipoCaja, NumPalets, TaraPalets, TipoPalet, TipoRegistro) VALUES (1, 'A1', 492, 12, 24, '384000000000000017', 24, 12, 'C5', 0, 0, 'EUR', 'PL')")
                Dim f = b.Mostrar(New XF_PesoBrutoPalet(b.Core, "384000000000000017", XF_PesoBrutoPalet.Acciones.AsignarPesoBruto))
                Base.Clic(Base.Ctl(f, "BPesoBruto"))
                Assert.Equal(512.4D, CDec(CType(Base.Ctl(f, "TPesoBruto"), Control).Text))
                Assert.Empty(b.Dialogos.Vistos)
                Base.Clic(Base.Ctl(f, "BAceptar"))
                ' Accepting writes the weighed gross and the tare of boxes and pallet to the pallet's record.
                Assert.Equal(DialogResult.OK, f.DialogResult)
                Assert.Equal(512.4D, CDec(b.Valor("SELECT PESO_BRUTO FROM ELEM_RECEPCION")))
                Assert.Equal(37D, CDec(b.Valor("SELECT TARA FROM ELEM_RECEPCION")))
            Finally
                bascula.Parar()
            End Try
        End Using
    End Sub

    ' A single-lot pallet record with no box tare of its own: the boxes' tare comes from the box type
    ' (24 boxes of 0.5 kg) and, with the pallet's, is what the screen shows and what is stored.
    <Fact>
    Public Sub LaTaraDeLasCajasSaleDelTipoDeCajaYSeGrabaConLaDelPalet()
        Using b As New Base
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='A2'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PALET) VALUES ('A2', 'Panceta', 'EUR')")
            b.Sql("DELETE FROM TB_TIPOS_PALET")
            b.Sql("INSERT INTO TB_TIPOS_PALET (Codigo, Nombre, TARA) VALUES ('EUR', 'Europalet', 25)")
            b.Sql("DELETE FROM TB_TIPOS_CAJA")
            b.Sql("INSERT INTO TB_TIPOS_CAJA (Codigo, Nombre, TARA, TaraTapa, Flejes) VALUES ('C5', 'Caja', 0.5, 0, 0)")
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, COD_PALET, NumCajas, TaraCajas, TipoCaja, NumPalets, TaraPalets, TipoPalet, TipoRegistro) VALUES (2, 'A2', 275.4, 12, 24, '384000000000000024', 0, 0, 'C5', 0, 0, 'EUR', 'PL')")
            Dim f = b.Mostrar(New XF_PesoBrutoPalet(b.Core, "384000000000000024", XF_PesoBrutoPalet.Acciones.AsignarPesoBruto))
            Dim neto = CDec(CType(Base.Ctl(f, "LPesoNetoCalc"), Control).Text)
            Base.Clic(Base.Ctl(f, "BAceptar"))
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal({37D, neto}, {CDec(b.Valor("SELECT TARA FROM ELEM_RECEPCION")), CDec(b.Valor("SELECT PESO_BRUTO-TARA FROM ELEM_RECEPCION"))})
        End Using
    End Sub

    ' A pallet of two box records of the same box (0.5 kg each: 10 boxes with 5 kg, 12 with 6 kg):
    ' the screen shows that one tare of a box.
    <Fact>
    Public Sub DosRegistrosConLaMismaCajaMuestranSuTaraDeUnaCaja()
        Using b As New Base
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='A2'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PALET) VALUES ('A2', 'Panceta', 'EUR')")
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, COD_PALET, NumCajas, TaraCajas, TipoCaja, NumPalets, TaraPalets, TipoPalet, TipoRegistro) VALUES (3, 'A2', 105, 5, 10, '384000000000000031', 0, 0, '', 0, 0, '', 'PL')")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, COD_PALET, NumCajas, TaraCajas, TipoCaja, NumPalets, TaraPalets, TipoPalet, TipoRegistro) VALUES (4, 'A2', 126, 6, 12, '384000000000000031', 0, 0, '', 0, 0, '', 'PL')")
            Dim f = b.Mostrar(New XF_PesoBrutoPalet(b.Core, "384000000000000031", XF_PesoBrutoPalet.Acciones.AsignarPesoBruto))
            Assert.Equal(0.5D, CDec(CType(Base.Ctl(f, "TTaraCaja"), Control).Text))
        End Using
    End Sub

    ' Editing a pallet with no SSCC: the message is shown and the window closes as cancelled.
    <Fact>
    Public Sub EditarUnPaletSinSsccSeCancela()
        Using b As New Base
            Using f As New XF_PesoBrutoPalet(b.Core, "", XF_PesoBrutoPalet.Acciones.EditarPalet)
                Assert.Equal(DialogResult.Cancel, f.ShowDialog())
                ' The closer may also meet the window itself before its own Close on load takes effect.
                Assert.Equal(1, b.Dialogos.Vistos.Where(Function(v) Not v.StartsWith(f.Text & ": ")).Count)
            End Using
        End Using
    End Sub

End Class
