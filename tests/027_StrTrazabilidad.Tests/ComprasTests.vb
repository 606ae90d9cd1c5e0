' Drives the purchase side of the program through its screens and through the StrT.Doc.AlbC calls,
' against the database that Base027 prepares, and checks each outcome by querying tables
' afterwards. Each test first writes the rows it needs, mostly through Datos, which deletes and
' then inserts so every run starts from the same rows. Screens are driven by registering an action
' in b.Dialogos.Acciones, keyed by form name, before the call that opens that form. Failure
' messages append b.Dialogos.Vistos so a failing run shows which dialogs appeared. Tests that need
' the scale or the label printer start them with Base027.StandIn and stop them in a Finally block,
' so a failed assertion does not leave them running.
Imports System.IO

''' <summary>
''' Purchases: goods received with INICIAR:RECEPCION and weighed on workstation 001's TCP
''' scale and label printer (the stand-ins of stubs/, on the ports the data gives), then the
''' purchase document in FAlbCEditar as INICIAR:ALBC:EDITAR opens it, saved and reopened.
''' </summary>
Public Class ComprasTests

    ' Supplier PC1 (type PRC) and the counter of the reception's order series PA.
    Private Shared Sub Datos(b As Base027)
        ' Each delete-then-insert pair keeps Datos re-runnable: whatever an earlier run left, the
        ' same rows result.
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRC'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('PRC', 'Proveedores', 'P', 'A')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PC1'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('PC1', 'Proveedor Compras', 'PRC', 'A')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('CANAL','CUARTO')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CANAL', 'Canal', 0)")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CUARTO', 'Cuarto', 0)")
        ' Clears PC1's headers in the table AlbC.Tabla() names, so later queries that find a
        ' document by COD_TERCERO='PC1' see only the one the test makes. Their lines in
        ' TB_ALBC_LIN are left, which is what BorrarLineasPC1 handles.
        b.Sql("DELETE FROM " & StrTrazabilidad.StrT.Doc.AlbC.Tabla() & " WHERE COD_TERCERO='PC1'")
        b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='CAMC'")
        b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('CAMC', 'Camara compras')")
        ' Every AC counter is removed here and only series PA gets one back. Tests that save in
        ' another series (A, AB, PF, PV, PS, PN, PD) insert their own counter after calling Datos,
        ' so Datos must run first or that insert would be deleted.
        b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC'")
        b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PA', 'EMP1', '01', '9999', 20, 0, 1)")
    End Sub

    ''' <summary>
    ''' Reception end to end. The wizard picks the supplier with no prior order, the weighing screen
    ''' weighs two articles, and the resulting document is then opened, priced, saved and opened
    ''' again to check that the totals persisted.
    ''' </summary>
    <Fact>
    Public Sub Recepcion_DosPesadas_ElDocumentoDeCompraLasMuestra_GrabadoYReabierto()
        Using b As New Base027
            ' A fresh folder name under the temp path for each run, handed to the label printer
            ' process through its arguments.
            Dim carpeta = Path.Combine(Path.GetTempPath(), "alc-etiquetas-" & Guid.NewGuid.ToString("N"))
            ' Both weighings below are expected to read 12.5, the figure this process is given in
            ' its arguments.
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 12.5")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                Datos(b)
                ' Yes answers every question box raised during the reception. It is switched to OK
                ' before the document editor is opened.
                b.Dialogos.Respuesta = DialogResult.Yes
                ' Declared as Nothing first so that the lambda assigned next can name itself and
                ' register itself again when it has to wait.
                Dim pesaje As Action(Of Form) = Nothing
                pesaje =
                    Sub(f)
                        ' The screen may be caught while its Load still asks for the record type: later then.
                        If Base027.Ctl(f, "Visor1").Logistica Is Nothing Then b.Dialogos.Acciones("FOpPesaje") = pesaje : Return
                        Dim art = DirectCast(Base027.Ctl(f, "TCodArticulo"), TextBox)
                        Dim destino = DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox)
                        ' Selects the last destination. With an empty combo this is -1, which a
                        ' ComboBox takes as no selection.
                        destino.SelectedIndex = destino.Items.Count - 1
                        ' One weighing per article: set the code, apply it, set the state, read
                        ' the weight with BPeso inside Visor1, and save with BGrabar. This should
                        ' leave two ELEM_RECEPCION rows for the order.
                        For Each codigo In {"CANAL", "CUARTO"}
                            art.Text = codigo
                            ' Base027.Llamar invokes the form's own CambiarArticuloManual by name
                            ' after the Text is set, so the article is taken up as a manually
                            ' typed one.
                            Base027.Llamar(f, "CambiarArticuloManual")
                            DirectCast(Base027.Ctl(f, "CoEstado"), ComboBox).SelectedIndex = 0
                            Base027.Clic(Base027.Ctl(Base027.Ctl(f, "Visor1"), "BPeso"))
                            Base027.Clic(Base027.Ctl(f, "BGrabar"))
                        Next
                        ' Closing the weighing form hands control back to the reception flow
                        ' started by Recepcion.
                        f.Close()
                    End Sub
                b.Dialogos.Acciones("FOpPesaje") = pesaje
                ' Walks the reception wizard: no prior order, supplier type PRC and supplier PC1,
                ' next, reference ALB-31, next. ALB-31 is what TRefTercero must show later in the
                ' document editor.
                b.Dialogos.Acciones("FRecepcionar") =
                    Sub(f)
                        ' The Activated handler is invoked directly, with the form as sender and
                        ' EventArgs.Empty as its arguments.
                        Base027.Llamar(f, "FRecepcionar_Activated", f, EventArgs.Empty)
                        DirectCast(Base027.Ctl(f, "RaNoHayPedidoPrevio"), RadioButton).Checked = True
                        DirectCast(Base027.Ctl(f, "LOrigenTipoTercero"), Control).Text = "PRC"
                        DirectCast(Base027.Ctl(f, "TOrigenTercero"), Control).Text = "PC1"
                        Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                        DirectCast(Base027.Ctl(f, "TReferencia"), Control).Text = "ALB-31"
                        Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                    End Sub
                ' The actions registered above run as their forms are shown during this call.
                StrTrazabilidad.StrT.Operaciones.Recepcion()
                Base027.Pausa(500)
                b.Dialogos.Respuesta = DialogResult.OK
                ' An empty value here means no header was written for PC1, which the next
                ' assertion reports along with the dialogs seen.
                Dim cod = b.Valor("SELECT COD_PEDIDO FROM " & StrTrazabilidad.StrT.Doc.AlbC.Tabla() & " WHERE COD_TERCERO='PC1'")
                Assert.True(cod <> "", String.Join(" / ", b.Dialogos.Vistos))
                ' Each reception row becomes article|gross weight, and the rows are joined by
                ' spaces. Two weighings of 12.5 kg give "CANAL|12.5 CUARTO|12.5".
                Dim pesadas = b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO || '|' || PESO_BRUTO, ' ') FROM ELEM_RECEPCION WHERE CodPedidoCompra='" & cod & "'")
                Assert.True(pesadas = "CANAL|12.5 CUARTO|12.5", pesadas & ": " & String.Join(" / ", b.Dialogos.Vistos))

                ' The document as INICIAR:ALBC:EDITAR:<cod> opens it: header, lines and totals; saved, then reopened.
                Dim vistos As New List(Of String)
                ' On each opening the editor records one string: supplier label, supplier
                ' reference, each grid line as column 4:column 12, and the LImpBruto label.
                ' Rows.Count - 1 leaves out the grid's last row, the empty row for new entries.
                Dim editor As Action(Of Form) =
                    Sub(e)
                        Dim lin = DirectCast(Base027.Ctl(e, "StrGrLineas"), StrControles.StrGrid).StrGr
                        vistos.Add(CStr(Base027.Ctl(e, "LTercero").Text) & "|" & CStr(Base027.Ctl(e, "TRefTercero").Text) & "|" &
                                   String.Join(",", Enumerable.Range(0, lin.Rows.Count - 1).Select(Function(i) lin.Item(4, i).Value.ToString & ":" & lin.Item(12, i).Value.ToString)) & "|" & CStr(Base027.Ctl(e, "LImpBruto").Text))
                        ' Only the first opening edits and saves. The second opening just reads,
                        ' to prove the saved values come back from the database.
                        If vistos.Count = 1 Then
                            ' A price of 2 on each line, then Grabar (its totals are worked out on saving).
                            lin.Item(9, 0).Value = 2 : lin.Item(9, 1).Value = 2
                            Base027.Clic(Base027.Ctl(e, "TSB_Grabar"))
                        End If
                        ' Closing the editor lets PantallaEditar return, so the loop can open the
                        ' document again.
                        e.Close()
                    End Sub
                ' The editor action is registered again before each opening, so both openings run
                ' it.
                For Each vez In {1, 2}
                    b.Dialogos.Acciones("FAlbCEditar") = editor
                    StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar(cod, False, "", False)
                Next
                Assert.True(vistos.Count = 2, String.Join(" / ", b.Dialogos.Vistos))
                ' First reading: no prices yet, so the gross amount is 0.00. Second reading, after
                ' a price of 2 on each line: 12.5 × 2 + 12.5 × 2 = 50.00.
                Assert.Equal({"Proveedor Compras|ALB-31|CANAL:12.5,CUARTO:12.5|0.00", "Proveedor Compras|ALB-31|CANAL:12.5,CUARTO:12.5|50.00"}, vistos)
            Finally
                ' Runs even when an assertion fails, so neither process outlives the test.
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' FMain's Compras › Pedidos › Nuevo pedido for PC1 in series A: "Líneas del documento" saves
    ' the header, then two lines typed in the grid's new row (article, kg ordered, price), saved
    ' with the currency's rate, which the second save of the header writes back.
    <Fact>
    Public Sub NuevoPedido_DosLineasTecleadasEnLaRejilla_SeGraban()
        Using b As New Base027
            Datos(b)
            ' The order is saved in series A, so that series needs its own counter after Datos has
            ' cleared the AC counters.
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'A', 'EMP1', '01', '9999', 460, 0, 1)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('LPC1','LPC2')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('LPC1', 'Lomo pedido', 0), ('LPC2', 'Panceta pedido', 0)")
            ' The order is created from FMain's menu item, which opens FAlbCEditar and so triggers
            ' the action registered next.
            Dim m = b.Mostrar(New LorvaRa.FMain)
            b.Dialogos.Acciones("FAlbCEditar") =
                Sub(e)
                    ' The series, supplier type and supplier are filled in and the supplier field
                    ' is left before BLineas is pressed, which saves the header first.
                    Escribir(e, "TSerie", "A")
                    Escribir(e, "LTipoTercero", "PRC")
                    Escribir(e, "TTercero", "PC1")
                    Salir(Ctrl(e, "TTercero"))
                    Base027.Clic(Base027.Ctl(e, "BLineas"))
                    Dim g = DirectCast(Base027.Ctl(e, "StrGrLineas"), StrControles.StrGrid).StrGr
                    ' Each triple is an article (column 4), kg ordered (column 3) and price
                    ' (column 9). They are typed into g.NewRowIndex, which moves on to the next
                    ' empty row once a row is entered, so two passes fill two rows.
                    For Each l In {({"LPC1", "10", "4"}), ({"LPC2", "5", "6"})}
                        Dim fila = g.NewRowIndex
                        Teclear(g, fila, 4, l(0))
                        Teclear(g, fila, 3, l(1))
                        Teclear(g, fila, 9, l(2))
                    Next
                    ' Saving the header a second time is what writes the currency rate that the
                    ' last assertion reads.
                    Base027.Clic(Base027.Ctl(e, "TSB_Grabar"))
                    e.Close()
                End Sub
            Base027.Clic(Base027.Ctl(m, "NuevoPedidoToolStripMenuItem"))
            ' Lines are joined to PC1's headers by COD_PEDIDO. CONCEPTO is expected to hold the
            ' article's name from ARTICULOS, filled in from the typed code: "LPC1:Lomo pedido:10:4
            ' LPC2:Panceta pedido:5:6".
            Dim lin = b.Valor("SELECT GROUP_CONCAT(L.COD_ARTICULO || ':' || L.CONCEPTO || ':' || L.KGS || ':' || L.PRECIO_DIV, ' ') FROM TB_ALBC_LIN L JOIN TB_ALBC_CAB C ON C.COD_PEDIDO=L.COD_PEDIDO WHERE C.COD_TERCERO='PC1'")
            Assert.True(lin = "LPC1:Lomo pedido:10:4 LPC2:Panceta pedido:5:6", lin & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' The rate is cast to int, so a stored 1 or 1.0 both compare as "1".
            Assert.Equal("1", b.Valor("SELECT CAST(CAMBIO_EUR AS int) FROM TB_ALBC_CAB WHERE COD_TERCERO='PC1'"))
        End Using
    End Sub

    ''' <summary>
    ''' A new document whose supplier code is not in TB_TERCEROS must be refused with a message, and
    ''' must not add a header.
    ''' </summary>
    <Fact>
    Public Sub AlbaranNuevo_ConUnProveedorQueNoExiste_NoSeGraba()
        Using b As New Base027
            Datos(b)
            ' Rows are counted before and after in the header table, so the check holds whatever
            ' other documents exist.
            Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
            Dim antes = b.Valor("SELECT COUNT(*) FROM " & tabla)
            b.Dialogos.Acciones("FAlbCEditar") =
                Sub(e)
                    DirectCast(Base027.Ctl(e, "LTipoTercero"), Control).Text = "PRC"
                    ' NOEXISTE is never inserted as a third party, so the supplier check on saving
                    ' has nothing to match.
                    DirectCast(Base027.Ctl(e, "TTercero"), Control).Text = "NOEXISTE"
                    Base027.Clic(Base027.Ctl(e, "TSB_Grabar"))
                    e.Close()
                End Sub
            ' As INICIAR:ALBC:NUEVO opens it.
            StrTrazabilidad.StrT.Doc.AlbC.PantallaNuevo("")
            ' The refusal is proven by the message text among the dialogs seen, and by the
            ' unchanged count on the next line.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("PROVEEDOR INCORRECTO"))
            Assert.Equal(antes, b.Valor("SELECT COUNT(*) FROM " & tabla))
        End Using
    End Sub

    ' Compras › MRP (XF_MRP) of December 2026, calculated: the planned production of formula CHF
    ' (MRA1 90 + MRA2 12,45 -> MRPT 100 kg) for 200 kg consumes its raw materials, and with no
    ' stock a purchase of each is suggested, listed in the Sugerencias de compra tab.
    <Fact>
    Public Sub Mrp_Calcular_SugiereComprarLasMateriasPrimasDeLaProduccion()
        ' MRP data is written directly, without Datos, since these tests use no supplier or
        ' counter.
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('MRA1','MRA2','MRPT')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO, CH_RECEPCION) VALUES ('MRA1', 'Magro', 0, 1), ('MRA2', 'Especias', 0, 1), ('MRPT', 'Chorizo', 0, 1)")
            b.Sql("DELETE FROM MRP_Formulas WHERE Formula='CHF'")
            b.Sql("DELETE FROM MRP_FormulasLin WHERE Formula='CHF'")
            b.Sql("DELETE FROM MRP_Produccion WHERE Formula='CHF'")
            ' The formula yields 100 kg of MRPT from 90 kg of MRA1 and 12.45 kg of MRA2.
            b.Sql("INSERT INTO MRP_Formulas (TipoFormula, Formula, Version, Nombre, Cantidad, Ud, Estado) VALUES ('AUXILIARES', 'CHF', '1', 'Chorizo fresco', 100, 'kg', 'Vigente')")
            b.Sql("INSERT INTO MRP_FormulasLin (TipoFormula, Formula, Version, Linea, TipoLinea, CodArticulo, Orden, Cantidad_IN, Cantidad_OUT) VALUES ('AUXILIARES', 'CHF', '1', 1, 'IN', 'MRA1', 1, 90, NULL), ('AUXILIARES', 'CHF', '1', 2, 'IN', 'MRA2', 2, 12.45, NULL), ('AUXILIARES', 'CHF', '1', 3, 'OUT', 'MRPT', 3, NULL, 100)")
            ' Producing 200 kg is twice the formula's 100 kg. The consumptions expected are
            ' therefore 90 × 2 = 180 and 12.45 × 2 = 24.9.
            b.Sql("INSERT INTO MRP_Produccion (Fecha, TipoFormula, Formula, Version, Cantidad, Ud) VALUES ('2026-12-10', 'AUXILIARES', 'CHF', '1', 200, 'kg')")
            ' The customer order of 200 kg of MRPT delivered in the month.
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='PVMRP'")
            b.Sql("DELETE FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO='PVMRP'")
            b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, FECHA_ENTREGA) VALUES ('PVMRP', 'CMRP', '2026-12-15')")
            b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, Peso, TIPO_PRECIO) VALUES ('PVMRP', 1, 'MRPT', 200, 0)")
            b.Sql("INSERT INTO MRP_Cab (Nombre, Fecha, Desde, Hasta) VALUES ('MRP diciembre', '2026-12-01', '2026-12-01', '2026-12-31')")
            ' Takes the header just inserted, as the highest Id in MRP_Cab.
            Dim id = b.Valor("SELECT MAX(Id) FROM MRP_Cab")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(m.MrpMenuItem)
            Dim x = Base027.Abierto("XF_MRP")
            ' Loads the MRP headers into GridCab. The handlers are invoked by name with Nothing
            ' for sender and arguments.
            Base027.Llamar(x, "BBI_Lista_ItemClick", Nothing, Nothing)
            Dim cab = DirectCast(DirectCast(Base027.Ctl(x, "GridCab"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' Focuses the row of this test's header. First throws if no loaded row carries that
            ' Id, which fails the test at this point.
            cab.FocusedRowHandle = Enumerable.Range(0, cab.RowCount).First(Function(i) cab.GetDataRow(i)("Id").ToString = id)
            Base027.Llamar(x, "BBI_Calcular_ItemClick", Nothing, Nothing)
            ' The inner ORDER BY sets the order GROUP_CONCAT reads rows in, so the expected string
            ' lists consumption before suggestion for each article.
            Dim movs = b.Valor("SELECT GROUP_CONCAT(CodArticulo || ':' || TipoMov || ':' || Cantidad, ' ') FROM (SELECT * FROM MRP_Mov WHERE Id=" & id & " AND CodArticulo IN ('MRA1','MRA2') ORDER BY CodArticulo, Movimiento)")
            ' With no stock, each raw material's suggested purchase equals its consumption: 180
            ' for MRA1 and 24.9 for MRA2.
            Assert.True(movs = "MRA1:Consumo:-180 MRA1:Sugerencia:180 MRA2:Consumo:-24.9 MRA2:Sugerencia:24.9", movs & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' Index 2 is the third tab, holding GridSugerencias.
            DirectCast(Base027.Ctl(x, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = 2
            Dim sug = DirectCast(DirectCast(Base027.Ctl(x, "GridSugerencias"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' MRPT, ordered at 200 kg and produced at 200 kg, does not appear; only the two raw
            ' materials do.
            Assert.Equal("MRA1 MRA2", String.Join(" ", Enumerable.Range(0, sug.RowCount).Select(Function(i) sug.GetDataRow(i)("CodArticulo").ToString)))
        End Using
    End Sub

    ' Compras › MRP of December 2026, calculated: a customer order of 50 kg of MRV, with no stock
    ' and nothing bought, takes 50 kg from the balance, so a purchase of 50 kg is suggested.
    <Fact>
    Public Sub Mrp_Calcular_UnPedidoDeClienteSinStockSugiereComprarlo()
        ' A single article with a 50 kg customer order in the period and no formula, production or
        ' stock.
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='MRV'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO, CH_RECEPCION) VALUES ('MRV', 'Lomo', 0, 1)")
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='PVMRV'")
            b.Sql("DELETE FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO='PVMRV'")
            b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, FECHA_ENTREGA) VALUES ('PVMRV', 'CMRP', '2026-12-15')")
            b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, Peso, TIPO_PRECIO) VALUES ('PVMRV', 1, 'MRV', 50, 0)")
            b.Sql("INSERT INTO MRP_Cab (Nombre, Fecha, Desde, Hasta) VALUES ('MRP diciembre', '2026-12-01', '2026-12-01', '2026-12-31')")
            ' The highest Id is the header just inserted, which the calculation is run on.
            Dim id = b.Valor("SELECT MAX(Id) FROM MRP_Cab")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(m.MrpMenuItem)
            Dim x = Base027.Abierto("XF_MRP")
            Base027.Llamar(x, "BBI_Lista_ItemClick", Nothing, Nothing)
            Dim cab = DirectCast(DirectCast(Base027.Ctl(x, "GridCab"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            cab.FocusedRowHandle = Enumerable.Range(0, cab.RowCount).First(Function(i) cab.GetDataRow(i)("Id").ToString = id)
            Base027.Llamar(x, "BBI_Calcular_ItemClick", Nothing, Nothing)
            ' Only MRV's movements, ordered by Movimiento, so the sale comes before the
            ' suggestion.
            Dim movs = b.Valor("SELECT GROUP_CONCAT(TipoMov || ':' || Cantidad, ' ') FROM (SELECT * FROM MRP_Mov WHERE Id=" & id & " AND CodArticulo='MRV' ORDER BY Movimiento)")
            ' The order's 50 kg is recorded as a sale of -50, and the same 50 kg is suggested as a
            ' purchase.
            Assert.True(movs = "Venta:-50 Sugerencia:50", movs & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' A purchase order of series AB (a code of 21 characters) with a line: its lines read with
    ' the columns' declared lengths.
    <Fact>
    Public Sub PedidoSerieAB_SusLineasSeLeenConLaLongitudDeclarada()
        Using b As New Base027
            Datos(b)
            ' Counter for series AB, which gives document codes 21 characters long.
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'AB', 'EMP1', '01', '9999', 0, 0, 1)")
            Dim cod = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Today, Today, "PRC", "PC1", "", SerieAlbC:="AB")
            StrTrazabilidad.StrT.Doc.AlbC.NuevaLinea(cod, 1, 2, 10, 0, 0, 0, "CANAL", "", 4, "", 0)
            ' The code is passed as parameter @p0 rather than concatenated into the SQL.
            Dim lin = StrTrazabilidad.ModConsultas.ConsultaDT(b.ST.Core.dbE, "SELECT * FROM TB_ALBC_LIN WHERE COD_PEDIDO=@p0", cod)
            Assert.Equal(21, cod.Length)
            ' The code read back must equal the one written, with nothing cut off or padded, at
            ' its full 21 characters.
            Assert.Equal(cod, lin.Rows(0)("COD_PEDIDO").ToString)
        End Using
    End Sub

    ' An open purchase order with a line, saved with the supplier's note number: one click on
    ' Generar factura closes it and invoices it (the close finished, the invoice's date and the
    ' supplier's number answered, the invoice window closed).
    <Fact>
    Public Sub PedidoAbierto_GenerarFacturaUnaVez_LoCierraYLoFactura()
        Using b As New Base027
            Datos(b)
            ' The invoices' table names the program's start reads (ModInicio.LeerTablas).
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            ' The invoice counter FPC/FC is added only when missing, so an existing numbering is
            ' kept.
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='FPC' AND SERIE='FC'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('FPC', 'EMP1', '01', '9999', 'FC', 0)")
            End If
            b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva='G'")
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PF', 'EMP1', '01', '9999', 0, 0, 1)")
            Dim cod = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Today, Today, "PRC", "PC1", "", SerieAlbC:="PF")
            StrTrazabilidad.StrT.Doc.AlbC.NuevaLinea(cod, 1, 2, 10, 2, 10, 0, "CANAL", "", 4, "G", 21)
            ' The date prompt gets today's date in the current culture's short format, then
            ' Aceptar.
            b.Dialogos.Acciones("FrmPreguntarFecha") = Sub(c)
                                                          Ctrl(c, "TFecha").Text = Today.ToShortDateString
                                                          Base027.Clic(Base027.Ctl(c, "BAceptar"))
                                                      End Sub
            ' The closing window is answered with a total close, which the FECHA_CIERRE check
            ' below relies on.
            b.Dialogos.Acciones("XF_DocCerrar") = Sub(c) Base027.Clic(Base027.Ctl(c, "BCierreTotal"))
            Responder(b, "FP-1")
            Dim fra = ""
            ' Keeps the invoice code the FFra form reports, to compare with COD_FRA on the order.
            b.Dialogos.Acciones("FFra") = Sub(f)
                                              fra = CStr(Base027.Ctl(f, "CodFra"))
                                              f.Close()
                                          End Sub
            ' The reference is saved before Generar factura. The editor is closed only if it is
            ' still visible, since generating the invoice may already have closed it.
            b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                     Escribir(e, "TRefTercero", "AP-7")
                                                     Base027.Clic(Base027.Ctl(e, "TSB_Grabar"))
                                                     Base027.Clic(Base027.Ctl(e, "TSB_GenerarFactura"))
                                                     If e.Visible Then e.Close()
                                                 End Sub
            StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar(cod, False, "", False)
            ' Builds "abierto" or "cerrado" from FECHA_CIERRE, then ':' and COD_FRA (empty when
            ' there is none). A closed, invoiced order gives "cerrado:<invoice code>".
            Dim estado = b.Valor("SELECT CASE WHEN FECHA_CIERRE IS NULL THEN 'abierto' ELSE 'cerrado' END || ':' || COALESCE(COD_FRA,'') FROM TB_ALBC_CAB WHERE COD_PEDIDO='" & cod & "'")
            Assert.True(fra <> "" AndAlso estado = "cerrado:" & fra, estado & " / " & fra & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' The invoice's number is whole and its line's VAT (21 % of 40) a number in any culture.
            Dim r = StrTrazabilidad.ModConsultas.ConsultaDT(b.ST.Core.dbE, "SELECT C.NUMERO, L.CUOTA_IVA FROM TB_CABFACTC C JOIN TB_LINFACTC L ON L.COD_FACTURA=C.COD_FACTURA WHERE C.COD_FACTURA=@p0", fra).Rows(0)
            ' NUMERO must come back as neither Decimal nor String, that is, as a whole-number
            ' type.
            Assert.False(TypeOf r("NUMERO") Is Decimal OrElse TypeOf r("NUMERO") Is String)
            Assert.Equal(8.4D, r("CUOTA_IVA"))
        End Using
    End Sub

    ' A piece of 12,5 kg received without an order (the reception's line writer) of an article bought
    ' at 10 % VAT, in the Spanish culture: the note's VAT is 10 % of its base.
    <Fact>
    Public Sub RecepcionSinPedido_ArticuloAl10_ElAlbaranCarga10PorCiento()
        Using b As New Base027
            Datos(b)
            b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva='R'")
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('R', 'Reducido', 10, 1.4)")
            ' CANAL is bought at the R rate (10 %) inserted above. The other articles keep
            ' whatever purchase rate they have.
            b.Sql("UPDATE ARTICULOS SET TIPOIVACOMPRA='R' WHERE Cod_Articulo='CANAL'")
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PV', 'EMP1', '01', '9999', 0, 0, 1)")
            Dim cod = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Today, Today, "PRC", "PC1", "", SerieAlbC:="PV")
            ' The culture is set to es-ES, where the decimal separator is a comma, for the line
            ' writing and the calculation. Finally restores the thread's own culture so later
            ' tests are not affected.
            Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Try
                ' 12.5 kg at a price of 8 gives a base of 100, and 10 % of that gives VAT of 10.
                ' Calcular then writes these totals to the header.
                StrTrazabilidad.StrT.Doc.AlbC.IncrementarLinea(cod, 0, "CANAL", 12.5, PrecioDiv:=8)
                b.ST.Core.Empresa.Docs.AlbC.Calcular(cod, 0, 0, True)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = cultura
            End Try
            Dim totales = b.Valor("SELECT BASE_DIV || '|' || IVA_DIV FROM TB_ALBC_CAB WHERE COD_PEDIDO='" & cod & "'")
            ' Base and VAT are concatenated as text, so "100|10" expects whole values with no
            ' decimal part shown.
            Assert.True(totales = "100|10", totales & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Two pieces received on one note line, the second given the line's number (as the weighing
    ' screen passes it): the line holds the units and kilos of both.
    <Fact>
    Public Sub Recepcion_SegundaPiezaEnSuLinea_SumaUnidadesYKilos()
        Using b As New Base027
            Datos(b)
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PS', 'EMP1', '01', '9999', 0, 0, 1)")
            Dim cod = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Today, Today, "PRC", "PC1", "", SerieAlbC:="PS")
            ' Datos resets the PS counter to 0 on every run, so the same code can come back. Lines
            ' left under it by an earlier run are removed first.
            b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO='" & cod & "'")
            ' Receives the number of the line the first call writes, through the RespLinea
            ' argument.
            Dim linea As Integer
            StrTrazabilidad.StrT.Doc.AlbC.IncrementarLinea(cod, 0, "CANAL", 12.5, Bultos:=1, RespLinea:=linea)
            ' The second piece is given that line number. The call's Boolean result must be True.
            Assert.True(StrTrazabilidad.StrT.Doc.AlbC.IncrementarLinea(cod, linea, "CANAL", 10, Bultos:=1), String.Join(" / ", b.Dialogos.Vistos))
            ' Expects one line holding 2 units and 12.5 + 10 = 22.5 kg. ROUND to one decimal keeps
            ' floating-point residue out of the text.
            Assert.Equal("1|2|22.5", b.Valor("SELECT COUNT(*) || '|' || CAST(SUM(UD_REAL) AS INT) || '|' || ROUND(SUM(KG_REAL), 1) FROM TB_ALBC_LIN WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    ' A piece of 12,5 kg received on an order through the element's own insert (its origin id left
    ' empty): the reception's break-down lists its article with its weight.
    <Fact>
    Public Sub Desglose_PiezaRecibida_SeListaConSuPeso()
        Using b As New Base027
            Datos(b)
            ' The fixed ID is deleted first so the insert can be repeated on every run.
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='DSG0000001'")
            ' Column names and values are paired by position: the element belongs to order DSG-1
            ' and weighs 12.5 kg with no tare.
            b.ST.Core.Empresa.ProduccionElementos.Nuevo({"ID", "COD_ARTICULO", "Origen", "CodPedidoCompra", "PESO_BRUTO", "TARA", "ID_INICIAL"}, {"DSG0000001", "CANAL", "Recepcion", "DSG-1", 12.5, 0, ""})
            Dim f = b.Mostrar(New StrTrazabilidad.FRecepcionDesglose)
            ' Setting the order label to DSG-1, the element's CodPedidoCompra, is what fills LV
            ' with that order's pieces.
            Ctrl(f, "LPedido_0").Text = "DSG-1"
            Dim lv = DirectCast(Base027.Ctl(f, "LV"), ListView)
            Assert.True(lv.Items.Count = 1 AndAlso lv.Items(0).Text = "CANAL", String.Join(" / ", b.Dialogos.Vistos))
            ' The third column holds the weight as text, converted back with __A_Double before
            ' comparing with 12.5.
            Assert.Equal(12.5, SL.__DB.__A_Double(lv.Items(0).SubItems(2).Text))
            f.Close()
        End Using
    End Sub

    ' An order approved in FAlbCEditar with Firmar: a wrong PIN says PIN incorrecto and signs
    ' nothing; the user's PIN signs it (S_PIN of the system database).
    <Fact>
    Public Sub AprobacionPorPin_ElPinCorrectoFirmaYElErroneoNo()
        Using b As New Base027
            Datos(b)
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PN', 'EMP1', '01', '9999', 0, 0, 1)")
            Dim cod = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Today, Today, "PRC", "PC1", "", SerieAlbC:="PN")
            Dim sis = b.ST.Core.dbComunes
            ' The PIN is written to ADMIN in the common database, and set back to NULL right after
            ' the screen closes and before the assertions.
            sis.EjecutarSql("UPDATE S_Usuarios SET Pin='2468' WHERE Usuario='ADMIN'", False)
            Dim mensajes As New List(Of String)
            ' Each message list shown is copied item by item, then closed, so the text "PIN
            ' incorrecto" can be checked.
            b.Dialogos.Acciones("FListaMensajes") = Sub(l)
                                                        mensajes.AddRange(DirectCast(Base027.Ctl(l, "Lista"), ListBox).Items.Cast(Of Object).Select(Function(x) x.ToString))
                                                        l.Close()
                                                    End Sub
            b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                     ' The wrong PIN is tried first, then the right one.
                                                     ' Each pass registers the answer for the plain
                                                     ' "Form" prompt before BFirmar is pressed.
                                                     For Each pin In {"1111", "2468"}
                                                         b.Dialogos.Acciones("Form") = Sub(w) Responder(w, pin)
                                                         Base027.Clic(Base027.Ctl(e, "BFirmar"))
                                                         Base027.Pausa()
                                                     Next
                                                     e.Close()
                                                 End Sub
            StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar(cod, False, "", False)
            sis.EjecutarSql("UPDATE S_Usuarios SET Pin=NULL WHERE Usuario='ADMIN'", False)
            Assert.True(mensajes.FirstOrDefault = "PIN incorrecto", String.Join(" / ", mensajes) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' Counts signatures of type PedC for this order. "ADMIN|1" means the correct PIN
            ' signed exactly once and the wrong one added nothing.
            Dim firma = SL.__DB.__A_Texto(sis.DimeValorCampo("SELECT Usuario || '|' || COUNT(Huella) FROM S_PIN WHERE Documento='PedC' AND Codigo='" & cod & "'"))
            Assert.True(firma = "ADMIN|1", firma & " / " & String.Join(" / ", mensajes) & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Recepción › Exp. devolución a proveedor: two pieces received on a note of PC1, read by their
    ' ids with a reason and confirmed, then Aceptar: the return document is made and both leave
    ' the stock with their reason, each labelled on the workstation's label printer.
    <Fact>
    Public Sub DevolucionAProveedor_DosElementos_SalenDelStockConSuMotivo()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "alc-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                Datos(b)
                ' Counters for series A and PD are both inserted, since Datos cleared every AC
                ' counter.
                b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'A', 'EMP1', '01', '9999', 0, 0, 1), ('AC', 'PD', 'EMP1', '01', '9999', 0, 0, 1)")
                b.Sql("DELETE FROM TB_MotivosDevolucion WHERE Motivo='ROTO'")
                b.Sql("INSERT INTO TB_MotivosDevolucion (Motivo, Nombre, COMPRAS) VALUES ('ROTO', 'Envase roto', 1)")
                ' The reason's generated Id is read back, because both the lookup and the
                ' assertion use it.
                Dim motivo = CInt(b.Valor("SELECT IdMotivo FROM TB_MotivosDevolucion WHERE Motivo='ROTO'"))
                Dim cod = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Today, Today, "PRC", "PC1", "", SerieAlbC:="PD")
                StrTrazabilidad.StrT.Doc.AlbC.NuevaLinea(cod, 1, 2, 25, 0, 0, 0, "CANAL", "", 4, "", 0)
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('DEV0000000001','DEV0000000002')")
                For Each id In {"DEV0000000001", "DEV0000000002"}
                    b.ST.Core.Empresa.ProduccionElementos.Nuevo({"ID", "COD_ARTICULO", "Origen", "CodPedidoCompra", "LinPedidoCompra", "PROVEEDOR", "PESO_BRUTO", "TARA", "NUM_BULTOS", "TIPO_PR"}, {id, "CANAL", "Recepcion", cod, 1, "PC1", 12.5, 0, 1, 0})
                Next
                b.Dialogos.Respuesta = DialogResult.Yes
                ' The return opens FAlbCEditar. The action closes it at once so the flow can go
                ' on.
                b.Dialogos.Acciones("FAlbCEditar") = Sub(e) e.Close()
                Dim f = b.Mostrar(New StrTrazabilidad.XF_Devolucion(StrTrazabilidad.XF_Devolucion.TiposDevoluciones.AlbC))
                DirectCast(Base027.Ctl(f, "SL_MotivoDevolucion"), DorraLor.StrSearchLookupEdit).ValorId = motivo
                ' Each piece is read by typing its id and invoking the Enter key handler, then
                ' confirmed.
                For Each id In {"DEV0000000001", "DEV0000000002"}
                    Escribir(f, "TId", id)
                    Base027.Llamar(f, "TId_KeyDown", f, New KeyEventArgs(Keys.Enter))
                    Base027.Clic(Base027.Ctl(f, "BConfirmar"))
                Next
                Base027.Clic(Base027.Ctl(f, "BAceptar"))
                Base027.Pausa(500)
                ' The return document is PC1's only other header, and its TIPO must be D.
                Dim dev = b.Valor("SELECT COD_PEDIDO || '|' || TIPO FROM TB_ALBC_CAB WHERE COD_TERCERO='PC1' AND COD_PEDIDO<>'" & cod & "'")
                Dim elems = b.Valor("SELECT GROUP_CONCAT(Destino || ':' || IdMotivo, ' ') FROM ELEM_RECEPCION WHERE ID IN ('DEV0000000001','DEV0000000002')")
                ' Both pieces must show destination Devolucion with the chosen reason's Id.
                Assert.True(dev.EndsWith("|D") AndAlso elems = "Devolucion:" & motivo & " Devolucion:" & motivo, dev & " / " & elems & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' The same return with the weight read lowered to 10 of the piece's 12.5 kg before confirming:
    ' the piece is split, and the part returned (10 kg) leaves the stock with its reason while
    ' the rest stays.
    <Fact>
    Public Sub DevolucionAProveedor_PesoCambiado_LaParteDevueltaLlevaElMotivo()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "alc-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                ' Must run before Datos: it finds the lines through PC1's headers, which Datos
                ' deletes.
                BorrarLineasPC1(b)
                Datos(b)
                b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'A', 'EMP1', '01', '9999', 0, 0, 1), ('AC', 'PD', 'EMP1', '01', '9999', 0, 0, 1)")
                b.Sql("DELETE FROM TB_MotivosDevolucion WHERE Motivo='ROTO'")
                b.Sql("INSERT INTO TB_MotivosDevolucion (Motivo, Nombre, COMPRAS) VALUES ('ROTO', 'Envase roto', 1)")
                Dim motivo = CInt(b.Valor("SELECT IdMotivo FROM TB_MotivosDevolucion WHERE Motivo='ROTO'"))
                Dim cod = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Today, Today, "PRC", "PC1", "", SerieAlbC:="PD")
                StrTrazabilidad.StrT.Doc.AlbC.NuevaLinea(cod, 1, 1, 12.5, 0, 0, 0, "CANAL", "", 4, "", 0)
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE CodPedidoCompra='" & cod & "'")
                b.ST.Core.Empresa.ProduccionElementos.Nuevo({"ID", "COD_ARTICULO", "Origen", "CodPedidoCompra", "LinPedidoCompra", "PROVEEDOR", "PESO_BRUTO", "TARA", "NUM_BULTOS", "TIPO_PR"}, {"DEV0000000003", "CANAL", "Recepcion", cod, 1, "PC1", 12.5, 0, 1, 0})
                b.Dialogos.Respuesta = DialogResult.Yes
                b.Dialogos.Acciones("FAlbCEditar") = Sub(e) e.Close()
                Dim f = b.Mostrar(New StrTrazabilidad.XF_Devolucion(StrTrazabilidad.XF_Devolucion.TiposDevoluciones.AlbC))
                DirectCast(Base027.Ctl(f, "SL_MotivoDevolucion"), DorraLor.StrSearchLookupEdit).ValorId = motivo
                Escribir(f, "TId", "DEV0000000003")
                Base027.Llamar(f, "TId_KeyDown", f, New KeyEventArgs(Keys.Enter))
                ' The weight is lowered to 10 before confirming, so only part of the 12.5 kg piece
                ' is returned.
                Escribir(f, "TBruto", "10")
                Base027.Clic(Base027.Ctl(f, "BConfirmar"))
                Base027.Clic(Base027.Ctl(f, "BAceptar"))
                Base027.Pausa(500)
                ' Weights are cast to int and ordered by weight: the rest, 12.5 - 10 = 2.5, shows
                ' as 2 with empty destination and reason, followed by the returned 10 kg.
                Dim elems = b.Valor("SELECT GROUP_CONCAT(CAST(PESO_BRUTO AS INT) || ':' || COALESCE(Destino, '') || ':' || COALESCE(IdMotivo, ''), ' ') FROM (SELECT * FROM ELEM_RECEPCION WHERE CodPedidoCompra='" & cod & "' ORDER BY PESO_BRUTO)")
                Assert.True(elems = "2:: 10:Devolucion:" & motivo, elems & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                ' Removes this test's lines again, even on failure, while the PC1 header still
                ' exists to find them by.
                BorrarLineasPC1(b)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' The lines of PC1's documents, which Datos leaves when it clears their headers, so the codes
    ' the counters give again start with no lines.
    Private Shared Sub BorrarLineasPC1(b As Base027)
        ' Lines are found through PC1's headers, so this must run while those headers still exist,
        ' that is, before Datos.
        b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & StrTrazabilidad.StrT.Doc.AlbC.Tabla() & " WHERE COD_TERCERO='PC1')")
    End Sub

End Class
