''' <summary>
''' Sales and shipping (areas G, H): an order whose lines are typed in 028 FAlbVEditar's lines grid
''' as FMain's Ventas › Pedidos › Nuevo pedido opens it, and the rules it rests on.
''' </summary>
Public Class ExpedicionTests

    ' Customer CX1 and the articles AX1, AX2 of these tests.
    Private Shared Sub Datos(b As Base027)
        ' Each fixture row is deleted before it is inserted, so the helper can run at the start of
        ' every test on a database that earlier runs have left filled.
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='CLX'")
        ' Type CLX is the type the editors are given in LTipoTercero; its SERIE_ALBARAN 'A' is the
        ' series the delivery-note test later expects in SIGES_CDSERIE.
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('CLX', 'Clientes', 'C', 'A')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='CX1'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('CX1', 'Cliente Expedicion', 'CLX', 'A')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('AX1','AX2')")
        ' The names Lomo and Panceta are what the saved lines carry as CONCEPTO and what the
        ' orders list shows next to each code.
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS, TIPO_PRECIO) VALUES ('AX1', 'Lomo', '', 1, 0)")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS, TIPO_PRECIO) VALUES ('AX2', 'Panceta', '', 1, 0)")
        Dim docs = b.ST.Core.Empresa.Docs
        ' Lines go first: they are found through their header's COD_TERCERO, so deleting the
        ' headers first would leave CX1's old lines out of reach of this subquery.
        b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CX1')")
        b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CX1'")
    End Sub

    ' Nuevo pedido of FMain for CX1: the lines button saves the header, then the lines are typed
    ' in a new row of the grid (article, units, kg). Returns the open editor.
    Private Shared Function Pedido(b As Base027, ParamArray lineas()() As String) As CalriRia.FAlbVEditar
        ' Fixtures are reset on every call, so each test starts with CX1 having no orders.
        Datos(b)
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Clic(m.VentasNuevoPedidoMenuItem)
        Dim f = DirectCast(Base027.Abierto("FAlbVEditar"), CalriRia.FAlbVEditar)
        f.LTipoTercero.Text = "CLX"
        f.TTercero.Text = "CX1"
        ' The handler is called by name on the form rather than through a click, with the BLineas
        ' control as sender; the tests read _CodigoPedido only after this step.
        Base027.Llamar(f, "BLineas_Click", Base027.Ctl(f, "BLineas"), EventArgs.Empty)
        Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).DataGr
        ' Each line in the grid's new row: it becomes the line, and the new row moves below it.
        For Each l In lineas
            ' Each array is typed as l(0), l(1), l(2) into columns 4, 2 and 3, article first, so
            ' {"AX1", "2", "10"} gives AX1 with 2 units and 10 kg.
            Dim fila = g.NewRowIndex
            Teclear(g, fila, 4, l(0))
            Teclear(g, fila, 2, l(1))
            Teclear(g, fila, 3, l(2))
            ' The assertion stops the test early when a typed row was not committed as a line,
            ' since NewRowIndex would then still point at the same row.
            Assert.Equal(fila + 1, g.NewRowIndex)
        Next
        Return f
    End Function

    <Fact>
    Public Sub NuevoPedido_LineasTecleadasEnLaRejilla_SeGrabanConSuArticulo()
        Using b As New Base027
            ' Two lines, AX1 with 10 kg and AX2 with 4 kg, are expected back numbered 1 and 2 in
            ' typing order, each with its article's name as CONCEPTO: "1:AX1:Lomo:10
            ' 2:AX2:Panceta:4".
            Dim f = Pedido(b, {"AX1", "2", "10"}, {"AX2", "1", "4"})
            ' The code is read from the editor before saving, because the query below filters the
            ' lines table by it.
            Dim cod = f._CodigoPedido
            Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
            Dim docs = b.ST.Core.Empresa.Docs
            Dim lin = b.Valor("SELECT GROUP_CONCAT(SIGES_NMLINEA || ':' || COD_ARTICULO || ':' || CONCEPTO || ':' || PESO, ' ') FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'")
            ' On failure the message joins the concatenated lines with every dialog text the
            ' harness recorded, which shows why a save may have been refused.
            Assert.True(lin = "1:AX1:Lomo:10 2:AX2:Panceta:4", lin & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Ventas › Pedidos › Lista de pedidos for CX1, Líneas tab: the saved order's lines, and the
    ' order of the line in focus.
    <Fact>
    Public Sub ListaDePedidos_PestanaLineas_ListaLasLineasDelPedido()
        Using b As New Base027
            Dim f = Pedido(b, {"AX1", "2", "10"}, {"AX2", "1", "4"})
            Dim cod = f._CodigoPedido
            Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
            ' FMain is found again among the open forms because Pedido does not return its own
            ' reference to it.
            Base027.Clic(Base027.Ctl(Base027.Abierto("FMain"), "VentasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbVLista")
            DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "CX1"
            ' Page index 1 is the Líneas tab, and GridView2 is the view read from it below.
            DirectCast(Base027.Ctl(l, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = 1
            Dim v = DirectCast(Base027.Ctl(l, "GridView2"), DevExpress.XtraGrid.Views.Grid.GridView)
            ' Rows are read through GetDataRow in view order, giving code:name pairs joined by
            ' spaces.
            Dim lin = String.Join(" ", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)("COD_ARTICULO").ToString & ":" & v.GetDataRow(i)("CONCEPTO").ToString))
            Assert.True("AX1:Lomo AX2:Panceta" = lin, lin & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' The order of the focused line is asked of the list by calling DimeCodPedidoActual
            ' with False, and it must be the order just saved.
            Assert.Equal(cod, Base027.Llamar(l, "DimeCodPedidoActual", False))
        End Using
    End Sub

    ' Detalle › Rehacer lista of the saved order: the element shipped on its line.
    <Fact>
    Public Sub Detalle_DelPedido_ListaSusElementosExpedidos()
        Using b As New Base027
            Dim f = Pedido(b, {"AX1", "2", "10"})
            Dim cod = f._CodigoPedido
            Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
            ' Deleting both EXD1 and any element already pointing at this order keeps the detail
            ' list at exactly the one row inserted next.
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='EXD1' OR COD_PEDIDO_VENTA='" & cod & "'")
            ' The element is tied to the order by COD_PEDIDO_VENTA and to its first line by
            ' LIN_PEDIDO 1, with Destino 'Expedicion'.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, Destino, COD_PEDIDO_VENTA, LIN_PEDIDO) VALUES ('EXD1', 'AX1', 10, 0, 'Expedicion', '" & cod & "', 1)")
            Base027.Clic(Base027.Ctl(f, "TSB_Detalle1RehacerLista"))
            Dim v = DirectCast(DirectCast(Base027.Ctl(f, "GridDetalle"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' Exactly one row is required, so an element of another order or a duplicate also
            ' fails the test.
            Assert.True(v.RowCount = 1 AndAlso v.GetDataRow(0)("Id").ToString = "EXD1", String.Join(" / ", b.Dialogos.Vistos))
            ' The editor is closed here, before the harness is disposed.
            f.Close()
        End Using
    End Sub

    ' FMain's Ventas › Albaranes › Nuevo albarán (the program's own editor): two lines typed in the
    ' grid's new row (article, price, kg delivered), saved and closed in series A.
    <Fact>
    Public Sub NuevoAlbaran_DosLineasTecleadas_SeGrabaYCierra()
        Using b As New Base027
            Datos(b)
            ' The NoUsarScic row is written for every profile, user and workstation ('*') and
            ' removed again in Finally, so later tests do not see it.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='NoUsarScic'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('NoUsarScic', '1', '*', '*', '*')")
            ' The AV counter of series A is reset to NUMERO 0, so the note is numbered from the
            ' same start in every run.
            b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AV' AND Serie='A'")
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AV', 'A', 'EMP1', '01', '9999', 0, 0, 1)")
            ' IniciarParametros is set after the config rows change, and set again in Finally
            ' after the row is deleted.
            b.ST.Core.IniciarParametros = True
            Try
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(m.NuevoAlbaránToolStripMenuItem)
                Dim f = DirectCast(Base027.Abierto("FAlbVEditar"), CalriRia.FAlbVEditar)
                f.LTipoTercero.Text = "CLX"
                f.TTercero.Text = "CX1"
                Base027.Llamar(f, "BLineas_Click", Base027.Ctl(f, "BLineas"), EventArgs.Empty)
                Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).DataGr
                ' Here l(1) goes to column 8 and l(2) to column 10, so AX1 gets price 7 with 10 kg
                ' and AX2 gets price 9 with 4 kg.
                For Each l In {({"AX1", "7", "10"}), ({"AX2", "9", "4"})}
                    Dim fila = g.NewRowIndex
                    Teclear(g, fila, 4, l(0))
                    Teclear(g, fila, 8, l(1))
                    Teclear(g, fila, 10, l(2))
                Next
                ' A click into the new row, left untouched, adds no line.
                g.CurrentCell = g(4, g.NewRowIndex)
                Dim cod = f._CodigoPedido
                Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
                Dim docs = b.ST.Core.Empresa.Docs
                ' Each IMPORTE is the price times the kg delivered: 7 × 10 = 70 for AX1 and 9 × 4
                ' = 36 for AX2.
                Assert.Equal("AX1:10:70 AX2:4:36", b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO || ':' || KG_REAL || ':' || IMPORTE, ' ') FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
                ' FECHA_CIERRE IS NOT NULL yields 1 once the note is closed; the expected BASE_EUR
                ' of 106 is 70 + 36, and the series A comes from CLX's SERIE_ALBARAN.
                Dim cab = b.Valor("SELECT SIGES_CDSERIE || '|' || BASE_EUR || '|' || (FECHA_CIERRE IS NOT NULL) FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'")
                Assert.True("A|106|1" = cab, cab & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='NoUsarScic'")
                b.ST.Core.IniciarParametros = True
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' With an article code that no article row has, saving is refused with a dialog naming the
    ''' misplaced article, and no line of the order reaches the lines table.
    ''' </summary>
    <Fact>
    Public Sub NuevoPedido_ArticuloDesconocidoEnLaRejilla_NoSeGraba()
        Using b As New Base027
            Dim f = Pedido(b, {"NOEXISTE", "1", "3"})
            Dim cod = f._CodigoPedido
            Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
            ' Only part of the dialog text is matched, so the check holds whatever row or article
            ' the message adds around it.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("tiene mal colocado el artículo"))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM " & b.ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
            ' The editor stays open after the refused save and is closed here.
            f.Close()
        End Using
    End Sub

    ' The order of CX1 with its two lines, served in FOpPesaje as INICIAR:EXPEDICION:PESAJE opens it
    ' for the order: one box of each line weighed on workstation 001's scale and labelled; then
    ' closed.
    ' Pieces of one line served one after another in FOpPesaje (its row selected each time), then
    ' one of the other line: each piece ships to its own line, and the row shows the kg still to
    ' serve.
    <Fact>
    Public Sub ExpedicionPesaje_VariasPiezasDeUnaLinea_VanASuLinea()
        Using b As New Base027
            ' A fresh folder name per run, built from a GUID, keeps label files of earlier runs
            ' out of this test.
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "exp-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 6.5")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                Dim f = Pedido(b, {"AX1", "4", "20"}, {"AX2", "1", "10"})
                Dim cod = f._CodigoPedido
                Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_PEDIDO_VENTA='" & cod & "'")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='EX1'")
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido) VALUES ('EX1', 'Caja', '^XA^FD{CodArticulo} {Id}^FS^XZ')")
                b.Dialogos.Vistos.Clear()
                ' resto is filled inside the FOpPesaje handler because the handler closes that
                ' form, and the value is needed after it.
                Dim resto = ""
                b.Dialogos.Acciones("FOpPesaje") =
                    Sub(p)
                        Base027.Ctl(p, "StrEtiquetado1").CodigoEtiqueta = "EX1"
                        ' Index 2 selects the shipment destination, so each saved piece is linked
                        ' to the order's lines.
                        DirectCast(Base027.Ctl(p, "CoDestino"), ComboBox).SelectedIndex = 2
                        Dim lv = DirectCast(Base027.Ctl(p, "LVArticulos"), ListView)
                        ' Row and weight of each piece, put on the scale one after another.
                        For Each pieza In {({0, 8.5}), ({0, 5.25}), ({0, 4.75}), ({1, 6.5})}
                            Dim i = CInt(pieza(0))
                            ' Weights are written with the invariant culture, so 8.5 reaches the
                            ' scale with a point whatever the machine's decimal separator.
                            bascula.StandardInput.WriteLine(pieza(1).ToString(Globalization.CultureInfo.InvariantCulture))
                            ' Clearing the selection first leaves row i as the only selected row,
                            ' and that row's line is the one the next piece is saved to.
                            lv.SelectedItems.Clear()
                            lv.Items(i).Selected = True
                            Base027.Pausa(50)
                            DirectCast(Base027.Ctl(p, "CoEstado"), ComboBox).SelectedIndex = 0
                            ' BPeso lives inside the Visor1 control, so it is looked up in two
                            ' steps and clicked before BGrabar saves the piece.
                            Base027.Clic(Base027.Ctl(Base027.Ctl(p, "Visor1"), "BPeso"))
                            Base027.Clic(Base027.Ctl(p, "BGrabar"))
                        Next
                        resto = lv.Items(0).SubItems(7).Text
                        p.Close()
                    End Sub
                ' Opening FOpPesaje for the order runs the handler registered above under that
                ' form's name.
                StrTrazabilidad.StrT.Datos.Produccion.ExpedicionPesaje(cod, True)
                Dim piezas = b.Valor("SELECT GROUP_CONCAT(LIN_PEDIDO || ':' || COD_ARTICULO, ' ') FROM (SELECT LIN_PEDIDO, COD_ARTICULO FROM ELEM_RECEPCION WHERE COD_PEDIDO_VENTA='" & cod & "' ORDER BY LIN_PEDIDO, ID)")
                Assert.True(piezas = "1:AX1 1:AX1 1:AX1 2:AX2", piezas & " / " & String.Join(" / ", b.Dialogos.Vistos))
                ' Format with an empty format string renders 1.5 in the current culture, the way
                ' the list view cell shows it.
                Assert.Equal(Format(1.5, ""), resto)
            Finally
                ' Both processes are stopped in Finally, so a failed assertion does not leave them
                ' running for the next test.
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ExpedicionPesaje_CajasPesadasYEtiquetadas_PasanAlAlbaranQueSeCierra()
        Using b As New Base027
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "exp-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 6.5")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                Dim f = Pedido(b, {"AX1", "2", "10"}, {"AX2", "1", "4"})
                Dim cod = f._CodigoPedido
                Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='EX1'")
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido) VALUES ('EX1', 'Caja', '^XA^FD{CodArticulo} {Id}^FS^XZ')")
                b.Dialogos.Vistos.Clear()
                b.Dialogos.Acciones("FOpPesaje") =
                    Sub(p)
                        Base027.Ctl(p, "StrEtiquetado1").CodigoEtiqueta = "EX1"
                        ' Destination: the shipment (Expedicion).
                        DirectCast(Base027.Ctl(p, "CoDestino"), ComboBox).SelectedIndex = 2
                        Dim lv = DirectCast(Base027.Ctl(p, "LVArticulos"), ListView)
                        ' Each pass repeats the selection steps of the previous test, but no
                        ' weight is written to the scale first.
                        For i = 0 To 1
                            lv.SelectedItems.Clear()
                            lv.Items(i).Selected = True
                            Base027.Pausa(50)
                            DirectCast(Base027.Ctl(p, "CoEstado"), ComboBox).SelectedIndex = 0
                            Base027.Clic(Base027.Ctl(Base027.Ctl(p, "Visor1"), "BPeso"))
                            Base027.Clic(Base027.Ctl(p, "BGrabar"))
                        Next
                        p.Close()
                    End Sub
                StrTrazabilidad.StrT.Datos.Produccion.ExpedicionPesaje(cod, True)
                Dim docs = b.ST.Core.Empresa.Docs
                Dim lin = b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO || ':' || KG_REAL, ' ') FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'")
                ' The failure message also lists every AX1 or AX2 element with its order code, or
                ' '-' when it has none, to show pieces that were saved but not linked.
                Assert.True(lin = "AX1:6.5 AX2:6.5", lin & " / " & String.Join(" / ", b.Dialogos.Vistos) & " / " & b.Valor("SELECT GROUP_CONCAT(ID || ':' || COD_ARTICULO || ':' || IFNULL(COD_PEDIDO_VENTA,'-'), ' ') FROM ELEM_RECEPCION WHERE COD_ARTICULO IN ('AX1','AX2')"))
                ' A half-second pause comes before reading the folder the label process was given,
                ' so the label files it writes can be checked.
                Base027.Pausa(500)
                Dim etiquetas = IO.Directory.GetFiles(carpeta).Select(Function(a) IO.File.ReadAllText(a)).ToArray()
                ' Label EX1 fills {CodArticulo} {Id}, so each file begins with the ^XA^FD prefix,
                ' then the article code and a space before the element id.
                Assert.Contains(etiquetas, Function(e) e.StartsWith("^XA^FDAX1 "))
                Assert.Contains(etiquetas, Function(e) e.StartsWith("^XA^FDAX2 "))
                ' Then closed as FMain's Expedición directa prepares it: saved and left closed
                ' (XF_DocCerrar, full close).
                For Each c In {"AlbVCrearPedNoServ=1", "AlbVCrearPedUdNoServ=1"}
                    Dim v = c.Split("="c)
                    b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='" & v(0) & "'")
                    b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('" & v(0) & "', '" & v(1) & "', '*', '*', '*')")
                Next
                Dim cierre As Boolean
                ' The handler records that the close dialog appeared and then chooses its full
                ' close button.
                b.Dialogos.Acciones("XF_DocCerrar") = Sub(x)
                                                          cierre = True
                                                          Base027.Clic(Base027.Ctl(x, "BCierreTotal"))
                                                      End Sub
                ' Any FAlbVEditar the call opens is saved at once, and the Respuesta of Yes
                ' answers any question asked on the way.
                b.Dialogos.Acciones("FAlbVEditar") = Sub(e) Base027.Clic(Base027.Ctl(e, "TSB_Grabar"))
                b.Dialogos.Respuesta = DialogResult.Yes
                b.ST.Core.Empresa.Docs.AlbV.WinPantallaEditarPedido(cod)
                ' cierre proves the close dialog was reached, and no dialog text may contain
                ' 'Exception', which would mean a failure was caught and reported on the way.
                Assert.True(cierre AndAlso Not b.Dialogos.Vistos.Any(Function(v) v.Contains("Exception")), String.Join(" / ", b.Dialogos.Vistos))
                ' A closed header has a FECHA_CIERRE, so the value read must not be empty.
                Assert.NotEqual("", b.Valor("SELECT FECHA_CIERRE FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'"))
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro IN ('AlbVCrearPedNoServ','AlbVCrearPedUdNoServ')")
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

End Class
