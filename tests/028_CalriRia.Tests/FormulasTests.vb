' Formulas (XF_Formulas): the list of formulas and their lines, and preparing one (XF_FormulasPreparar)
' for another quantity, which scales its ingredient and product lines.
Public Class FormulasTests

    ''' <summary>
    ''' The master window lists one formula. Preparing it for 120 kg, over its base of 50 kg, scales
    ''' every line by 2.4: 10 kg of MP1 becomes 24 and 50 kg of PT1 becomes 120.
    ''' </summary>
    <Fact>
    Public Sub UnaFormulaSePreparaEscaladaALaCantidadPedida()
        Using b As New Base
            ' Both formula tables are emptied so the list holds exactly the one formula inserted
            ' here.
            b.Sql("DELETE FROM MRP_Formulas")
            b.Sql("DELETE FROM MRP_FormulasLin")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('MP1','PT1')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('MP1', 'Pimentón')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('PT1', 'Adobo')")
            ' Formula ADOBO of type ESP, version 1, made for 50 kg: 10 kg of paprika give 50 kg of marinade.
            b.Sql("INSERT INTO MRP_Formulas (TipoFormula, Formula, Version, Nombre, Cantidad, Ud, Estado) VALUES ('ESP', 'ADOBO', '1', 'Adobo rojo', 50, 'kg', 'Vigente')")
            ' Ingredient lines keep their quantity in Cantidad_IN and product lines in
            ' Cantidad_OUT. TipoLinea IN or OUT decides whether a line appears in GridIn or
            ' GridOut.
            b.Sql("INSERT INTO MRP_FormulasLin (TipoFormula, Formula, Version, Linea, TipoLinea, CodArticulo, Orden, Cantidad_IN) VALUES ('ESP', 'ADOBO', '1', 1, 'IN', 'MP1', 1, 10)")
            b.Sql("INSERT INTO MRP_FormulasLin (TipoFormula, Formula, Version, Linea, TipoLinea, CodArticulo, Orden, Cantidad_OUT) VALUES ('ESP', 'ADOBO', '1', 2, 'OUT', 'PT1', 1, 50)")
            Dim f = b.Mostrar(b.Core.Empresa.Formulas.WinPantallaMaestro())
            Assert.Equal(1, Filas(f, "GridFormula").Count)
            ' The user picks the formula in the list: its lines are shown.
            Base.Llamar(f, "GridView1_SelectionChanged", Nothing, Nothing)
            Assert.Empty(b.Dialogos.Vistos)
            Assert.Equal("MP1", Filas(f, "GridIn")(0)("CodArticulo").ToString)
            Assert.Equal("PT1", Filas(f, "GridOut")(0)("CodArticulo").ToString)
            ' Preparing the selected formula for 120 kg: the lines are 2.4 times the formula's.
            Dim mp, pt As Decimal()
            ' The name is captured inside the action because the dialog is closed once
            ' BBI_Preparar_ItemClick returns.
            Dim nombre = ""
            b.Dialogos.Acciones("XF_FormulasPreparar") = Sub(p)
                                                             nombre = CType(Base.Ctl(p, "LFormulaNombre"), Control).Text
                                                             CType(Base.Ctl(p, "TCantidadPreparar"), Control).Text = "120"
                                                             ' BComenzar_Click computes the scaled lines from the
                                                             ' quantity just typed.
                                                             Base.Llamar(p, "BComenzar_Click", Nothing, EventArgs.Empty)
                                                             ' Each row's Cantidad is read as Decimal, so the
                                                             ' expected arrays are the exact Decimal values 24D
                                                             ' and 120D.
                                                             mp = Filas(p, "GridMP").Select(Function(r) CDec(r("Cantidad"))).ToArray()
                                                             pt = Filas(p, "GridPT").Select(Function(r) CDec(r("Cantidad"))).ToArray()
                                                             ' Closing the modal window lets
                                                             ' BBI_Preparar_ItemClick return to the test.
                                                             p.Close()
                                                         End Sub
            Base.Llamar(f, "BBI_Preparar_ItemClick", Nothing, Nothing)
            Assert.True(mp IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("Adobo rojo", nombre)
            Assert.Equal({24D}, mp)
            Assert.Equal({120D}, pt)
        End Using
    End Sub

    ' The list opens with its first formula's lines shown; picking the second shows its own.
    <Fact>
    Public Sub AlAbrirMuestraLasLineasDeLaPrimeraYAlElegirOtraLasSuyas()
        Using b As New Base
            b.Sql("DELETE FROM MRP_Formulas")
            b.Sql("DELETE FROM MRP_FormulasLin")
            ' These two formulas have no Cantidad, since only the display of their lines is
            ' checked.
            b.Sql("INSERT INTO MRP_Formulas (TipoFormula, Formula, Version, Nombre, Estado) VALUES ('DES', 'CANAL', '1', 'Despiece canal', 'Vigente'), ('DES', 'PALETA', '1', 'Despiece paleta', 'Vigente')")
            b.Sql("INSERT INTO MRP_FormulasLin (TipoFormula, Formula, Version, Linea, TipoLinea, CodArticulo, Orden, Cantidad_IN, Cantidad_OUT) VALUES " &
                  "('DES', 'CANAL', '1', 1, 'IN', 'CAN1', 1, 100, NULL), ('DES', 'CANAL', '1', 2, 'OUT', 'LOM1', 2, NULL, 20), " &
                  "('DES', 'PALETA', '1', 1, 'IN', 'PAL1', 1, 10, NULL), ('DES', 'PALETA', '1', 2, 'OUT', 'MAG1', 2, NULL, 6)")
            ' On opening, the first formula's lines (CAN1 in, LOM1 out) are shown with no
            ' selection handler called.
            Dim f = b.Mostrar(b.Core.Empresa.Formulas.WinPantallaMaestro())
            Assert.Equal("CAN1|LOM1", Filas(f, "GridIn")(0)("CodArticulo").ToString & "|" & Filas(f, "GridOut")(0)("CodArticulo").ToString)
            ' Focus moves to the second row through the GridView itself rather than through a
            ' handler call, so only the window's own event wiring can reload the lines.
            CType(Base.Ctl(f, "GridView1"), DevExpress.XtraGrid.Views.Grid.GridView).FocusedRowHandle = 1
            ' The pause lets pending window events run before the grids are read again.
            Base.Pausa()
            Assert.Equal("PAL1|MAG1", Filas(f, "GridIn")(0)("CodArticulo").ToString & "|" & Filas(f, "GridOut")(0)("CodArticulo").ToString)
        End Using
    End Sub

    ' Preparing by FIFO: for each ingredient the oldest stock is listed, weighed and moved into the
    ' preparation (its work order and destination are the preparation's code).
    <Fact>
    Public Sub LosIngredientesSePasanALaPreparacionPorFifo()
        ' The formula needs 10 kg of MP1 and 4 kg of MP2 per 50 kg, so preparing 100 kg needs 20
        ' kg and 8 kg. These equal the weights of the only stock pieces (tare 0), so each piece
        ' moves whole.
        Using b As New Base
            b.Sql("DELETE FROM MRP_Formulas")
            b.Sql("DELETE FROM MRP_FormulasLin")
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('MP1','MP2','PT2')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('MP1', 'Magro'), ('MP2', 'Sal'), ('PT2', 'Picadillo')")
            b.Sql("INSERT INTO MRP_Formulas (TipoFormula, Formula, Version, Nombre, Cantidad, Ud, Estado) VALUES ('ESP', 'PICA', '1', 'Picadillo', 50, 'kg', 'Vigente')")
            b.Sql("INSERT INTO MRP_FormulasLin (TipoFormula, Formula, Version, Linea, TipoLinea, CodArticulo, Orden, Cantidad_IN, Cantidad_OUT) VALUES " &
                  "('ESP', 'PICA', '1', 1, 'IN', 'MP1', 1, 10, NULL), ('ESP', 'PICA', '1', 2, 'IN', 'MP2', 2, 4, NULL), ('ESP', 'PICA', '1', 3, 'OUT', 'PT2', 3, NULL, 50)")
            ' One piece per ingredient, both in Almacen with one box each. They are the oldest,
            ' and the only, stock the FIFO fill can propose.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, Destino, FechaRec) VALUES " &
                  "('1000000000011', 'MP1', 20, 0, 1, 'Almacen', '2026-01-02'), ('1000000000028', 'MP2', 8, 0, 1, 'Almacen', '2026-01-02')")
            Dim f = b.Mostrar(b.Core.Empresa.Formulas.WinPantallaMaestro())
            Base.Llamar(f, "GridView1_SelectionChanged", Nothing, Nothing)
            Dim codigo = ""
            b.Dialogos.Acciones("XF_FormulasPreparar") = Sub(p)
                                                             CType(Base.Ctl(p, "TCantidadPreparar"), Control).Text = "100"
                                                             Base.Llamar(p, "BComenzar_Click", Nothing, EventArgs.Empty)
                                                             ' The preparation's code is read after Comenzar.
                                                             ' Each moved piece must end with both PARTE and
                                                             ' ParteDestino equal to it.
                                                             codigo = CType(Base.Ctl(p, "LCodigoPreparado"), Control).Text
                                                             CType(Base.Ctl(p, "XtraTabMP"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = 1
                                                             ' Row 0 is MP1 and row 1 is MP2. For each row the
                                                             ' test focuses it, fills it by FIFO, types tare 0
                                                             ' and the gross weight picked by i, then registers.
                                                             For i = 0 To 1
                                                                 CType(CType(Base.Ctl(p, "GridMP"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView).FocusedRowHandle = i
                                                                 Base.Llamar(p, "RellenarFIFO")
                                                                 CType(Base.Ctl(p, "TTaraMP"), Control).Text = "0"
                                                                 CType(Base.Ctl(p, "TBrutoMP"), Control).Text = {"20", "8"}(i)
                                                                 Base.Llamar(p, "BRegistrarMP_Click", Nothing, EventArgs.Empty)
                                                             Next
                                                             p.Close()
                                                         End Sub
            Base.Llamar(f, "BBI_Preparar_ItemClick", Nothing, Nothing)
            Assert.NotEqual("", codigo)
            ' The query keeps the pieces whose ParteDestino equals their PARTE, ordered by ID, and
            ' joins article, integer net weight and PARTE: "MP1 20 code,MP2 8 code".
            Assert.Equal("MP1 20 " & codigo & ",MP2 8 " & codigo, b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO || ' ' || CAST(PESO_BRUTO-TARA AS INTEGER) || ' ' || PARTE, ',') FROM (SELECT * FROM ELEM_RECEPCION WHERE ParteDestino=PARTE ORDER BY ID)"))
        End Using
    End Sub

    ' Weighing less than the oldest stock holds: the weighed part, with its share of the boxes, is
    ' split off into a new piece that goes into the preparation; the rest stays in the store.
    <Fact>
    Public Sub UnaPesadaMenorQueElIdPasaSoloLaParteYElRestoQuedaEnAlmacen()
        ' 25 kg of PICA needs 10 × 25 / 50 = 5 kg of MP1, but the only piece holds 20 kg, so
        ' weighing 5 kg must split it.
        Using b As New Base
            b.Sql("DELETE FROM MRP_Formulas")
            b.Sql("DELETE FROM MRP_FormulasLin")
            b.Sql("DELETE FROM ELEM_RECEPCION")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('MP1','PT2')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('MP1', 'Magro'), ('PT2', 'Picadillo')")
            b.Sql("INSERT INTO MRP_Formulas (TipoFormula, Formula, Version, Nombre, Cantidad, Ud, Estado) VALUES ('ESP', 'PICA', '1', 'Picadillo', 50, 'kg', 'Vigente')")
            b.Sql("INSERT INTO MRP_FormulasLin (TipoFormula, Formula, Version, Linea, TipoLinea, CodArticulo, Orden, Cantidad_IN, Cantidad_OUT) VALUES " &
                  "('ESP', 'PICA', '1', 1, 'IN', 'MP1', 1, 10, NULL), ('ESP', 'PICA', '1', 2, 'OUT', 'PT2', 2, NULL, 50)")
            ' 20 kg of lean meat in 4 boxes; 5 kg are weighed.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, Destino, FechaRec) VALUES " &
                  "('1000000000011', 'MP1', 20, 0, 4, 'Almacen', '2026-01-02')")
            Dim f = b.Mostrar(b.Core.Empresa.Formulas.WinPantallaMaestro())
            Base.Llamar(f, "GridView1_SelectionChanged", Nothing, Nothing)
            Dim codigo = ""
            b.Dialogos.Acciones("XF_FormulasPreparar") = Sub(p)
                                                             CType(Base.Ctl(p, "TCantidadPreparar"), Control).Text = "25"
                                                             Base.Llamar(p, "BComenzar_Click", Nothing, EventArgs.Empty)
                                                             codigo = CType(Base.Ctl(p, "LCodigoPreparado"), Control).Text
                                                             CType(Base.Ctl(p, "XtraTabMP"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = 1
                                                             Base.Llamar(p, "RellenarFIFO")
                                                             CType(Base.Ctl(p, "TTaraMP"), Control).Text = "0"
                                                             CType(Base.Ctl(p, "TBrutoMP"), Control).Text = "5"
                                                             ' One registration with gross 5 and tare 0 is the
                                                             ' weighing that splits the 20 kg piece.
                                                             Base.Llamar(p, "BRegistrarMP_Click", Nothing, EventArgs.Empty)
                                                             p.Close()
                                                         End Sub
            Base.Llamar(f, "BBI_Preparar_ItemClick", Nothing, Nothing)
            Assert.NotEqual("", codigo)
            ' The split-off piece holds 5 kg net and 1 box (5 of 20 kg is a quarter, and a quarter
            ' of 4 boxes is 1) and belongs to the preparation.
            Assert.Equal("5 1 " & codigo, b.Valor("SELECT GROUP_CONCAT(CAST(PESO_BRUTO-TARA AS INTEGER) || ' ' || NUM_BULTOS || ' ' || PARTE, ',') FROM ELEM_RECEPCION WHERE ParteDestino=PARTE"))
            ' The original ID keeps the remaining 15 kg and 3 boxes and stays in Almacen.
            Assert.Equal("15 3 Almacen", b.Valor("SELECT CAST(PESO_BRUTO-TARA AS INTEGER) || ' ' || NUM_BULTOS || ' ' || Destino FROM ELEM_RECEPCION WHERE ID='1000000000011'"))
        End Using
    End Sub

    ' The rows a grid of the form shows.
    Private Shared Function Filas(f As Form, grid As String) As DataRow()
        ' The grid's DataSource may be a DataView, a DataTable or a DataSet. Each case returns the
        ' DataRows behind it.
        Dim d = CType(Base.Ctl(f, grid), DevExpress.XtraGrid.GridControl).DataSource
        ' From a DataView, the rows come in the view's own order and filter.
        If TypeOf d Is DataView Then Return CType(d, DataView).Cast(Of DataRowView).Select(Function(r) r.Row).ToArray()
        If TypeOf d Is DataTable Then Return CType(d, DataTable).Rows.Cast(Of DataRow).ToArray()
        ' Any other source is cast to DataSet, so a source of any other type throws
        ' InvalidCastException. The table is chosen by the grid's DataMember.
        Dim ds = CType(d, DataSet)
        Return ds.Tables(CType(Base.Ctl(f, grid), DevExpress.XtraGrid.GridControl).DataMember).Rows.Cast(Of DataRow).ToArray()
    End Function

End Class
