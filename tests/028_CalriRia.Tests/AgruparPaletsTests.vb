' Regrouping boxes into a pallet (FrmAgruparPalets): the pallet type is picked among the types that
' are pallets and the new pallet's boxes keep it.
Public Class AgruparPaletsTests

    <Fact>
    Public Sub ElTipoDePaletSeEligeEntreLosPaletsYSeGrabaEnLasCajas()
        Using b As New Base
            b.Sql("DELETE FROM TB_TIPOS_PALET")
            ' Only the type flagged with Palet=1 should be offered, so the dialog is expected to
            ' list EUR and not CONT.
            b.Sql("INSERT INTO TB_TIPOS_PALET (Codigo, Nombre, TARA, Palet) VALUES ('EUR', 'Europalet', 25, 1), ('CONT', 'Contenedor', 40, 0)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='A3'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('A3', 'Costilla')")
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, TipoRegistro, Destino) VALUES ('2000000000017', 'A3', 20.5, 0.5, 1, 'CJ', 'Almacen')")
            Dim f = b.Mostrar(New FrmAgruparPalets(b.Core))
            Dim tipos As String = Nothing
            ' The handler for the "Form" dialog keeps the first line of each button's text, then
            ' clicks the first button.
            b.Dialogos.Acciones("Form") = Sub(p)
                                              Dim botones = CerradorDialogos.Todos(p).OfType(Of Button).ToArray
                                              ' Each button's text is split at the carriage
                                              ' return, and only its first line is kept, which
                                              ' holds the type code.
                                              tipos = String.Join(",", botones.Select(Function(x) x.Text.Split(CChar(vbCr))(0)))
                                              botones(0).PerformClick()
                                          End Sub
            ' The dialog opens only after this click, so the handler must be set beforehand.
            Base.Clic(Base.Ctl(f, "BTipoPalet"))
            Assert.Equal("EUR", tipos)
            Assert.Equal("EUR", CType(Base.Ctl(f, "TTipoPalet"), Control).Text)
            CType(Base.Ctl(f, "TNumeroPalets"), Control).Text = "1"
            ' Reading the box's ID returns True once the box is admitted into the new pallet.
            Assert.True(CBool(Base.Llamar(f, "ProcesarId", "2000000000017")))
            Base.Clic(Base.Ctl(f, "BGrabar"))
            ' A non-null COD_PALET shows that saving put the box on a pallet, with type EUR and
            ' pallet count 1.
            Assert.Equal("EUR|1", b.Valor("SELECT TipoPalet || '|' || NumPalets FROM ELEM_RECEPCION WHERE ID='2000000000017' AND COD_PALET IS NOT NULL"))
        End Using
    End Sub

    ' A pallet whose only box is already sold: its reading leaves no box to regroup, so nothing
    ' is saved and the sold box keeps its pallet.
    <Fact>
    Public Sub UnPaletSinCajasAdmitidasNoSeGraba()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, COD_PALET, PESO_BRUTO, TARA, NUM_BULTOS, TipoRegistro, Destino, FechaVenta) VALUES ('2000000000024', 'A3', '384000000000000024', 20.5, 0.5, 1, 'CJ', 'Vendido', GETDATE())")
            Dim f = b.Mostrar(New FrmAgruparPalets(b.Core))
            CType(Base.Ctl(f, "TNumeroPalets"), Control).Text = "0"
            ' Reading the sold box's pallet SSCC admits nothing, so it returns False.
            Assert.False(CBool(Base.Llamar(f, "ProcesarId", "384000000000000024")))
            Assert.False(CBool(Base.Llamar(f, "Grabar")))
            ' The sold box still keeps its original pallet code after the save fails.
            Assert.Equal("384000000000000024", b.Valor("SELECT COD_PALET FROM ELEM_RECEPCION WHERE ID='2000000000024'"))
        End Using
    End Sub

End Class
