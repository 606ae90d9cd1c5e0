''' <summary>
''' Purchases, sales and shipping of 027 through its own screens as the program opens them: the
''' goods reception wizard (INICIAR:RECEPCION), the new sales order of FMain's Ventas menu, and the
''' rules and error paths they rest on.
''' </summary>
Public Class VentasTests

    ''' <summary>
    ''' Each row is deleted before it is inserted, so the helper can run again on a database that
    ''' already holds PRV, CLV, PV1 or CV1 without breaking a key. PRV is of Tipo 'P' and CLV of
    ''' Tipo 'C', and both use delivery-note series 'A'.
    ''' </summary>
    Private Shared Sub Terceros(b As Base027)
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO IN ('PRV','CLV')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('PRV', 'Proveedores', 'P', 'A')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('CLV', 'Clientes', 'C', 'A')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO IN ('PV1','CV1')")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('PV1', 'Proveedor Uno', 'PRV', 'A')")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('CV1', 'Cliente Uno', 'CLV', 'A')")
    End Sub

    ' The wizard in supplier mode ("No hay pedido previo") with the supplier typed, then Next.
    Private Shared Sub Proveedor(f As Form, codigo As String)
        ' The Activated handler is called by name before any control is touched, as it would run
        ' when the wizard is shown. Without it the supplier page would not be set up for the
        ' asserts below.
        Base027.Llamar(f, "FRecepcionar_Activated", f, EventArgs.Empty)
        ' Choosing "No hay pedido previo" is what brings the supplier fields into view. The Assert
        ' just below depends on that.
        DirectCast(Base027.Ctl(f, "RaNoHayPedidoPrevio"), RadioButton).Checked = True
        ' The supplier's page, moved into view, shows its fields.
        Assert.True(DirectCast(Base027.Ctl(f, "TOrigenTercero"), Control).Visible)
        ' The supplier type as its picker (BOrigenTipoTercero) leaves it, then the supplier.
        DirectCast(Base027.Ctl(f, "LOrigenTipoTercero"), Control).Text = "PRV"
        ' The code goes in as typed. Recepcion_SinProveedorOConCodigoDesconocido passes "" and
        ' "NOEXISTE" here to check that Next then stays on the first page.
        DirectCast(Base027.Ctl(f, "TOrigenTercero"), Control).Text = codigo
        ' Next checks the supplier. With a known supplier the wizard moves to the data tab;
        ' otherwise it shows "Seleccione antes el pedido o el proveedor".
        Base027.Clic(Base027.Ctl(f, "BSiguiente"))
    End Sub

    ' INICIAR:RECEPCION without a previous order: the supplier PV1, its delivery note ALB-77, then
    ' the weighing screen (closed at once; its operation is returned). Leaves the order's code in cod.
    Private Shared Function Recibir(b As Base027, ByRef cod As String) As String
        ' The supplier PV1 and its type PRV must exist before the wizard can accept them.
        Terceros(b)
        ' The purchase table's name comes from AlbC.Tabla(), so every query here follows whatever
        ' table the program uses for these documents.
        Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
        ' PV1's earlier orders are removed, so the lookup by COD_TERCERO at the end finds only the
        ' order this run creates.
        b.Sql("DELETE FROM " & tabla & " WHERE COD_TERCERO='PV1'")
        ' The counter of the purchase orders of the reception's series PA.
        b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC'")
        ' The AC counter of series PA is rebuilt with fixed values, so the number given to the new
        ' order does not depend on earlier runs.
        b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PA', 'EMP1', '01', '9999', 7, 0, 1)")
        ' pesaje stays "" if the weighing screen never opens. The caller then compares "Recepcion"
        ' with "" and fails, instead of throwing.
        Dim pesaje As String = ""
        ' Yes answers the question that Next asks on the data tab before it opens the weighing
        ' screen.
        b.Dialogos.Respuesta = DialogResult.Yes
        ' The weighing form is closed straight after its operation is read, so Recepcion can
        ' return.
        b.Dialogos.Acciones("FOpPesaje") = Sub(p)
                                               pesaje = DirectCast(p, StrTrazabilidad.FOpPesaje).Operacion.ToString
                                               p.Close()
                                           End Sub
        ' This action drives the wizard: the supplier page, then the delivery note on the data
        ' tab.
        b.Dialogos.Acciones("FRecepcionar") = Sub(f)
                                                  Proveedor(f, "PV1")
                                                  ' The data tab: the supplier's delivery note number, then Next asks to weigh.
                                                  DirectCast(Base027.Ctl(f, "TReferencia"), Control).Text = "ALB-77"
                                                  Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                                              End Sub
        ' Recepcion opens the wizard, which runs the FRecepcionar action registered above and,
        ' through it, the FOpPesaje one.
        StrTrazabilidad.StrT.Operaciones.Recepcion()
        ' Pausa(500) lets the work the wizard started finish before the answer is reset and the
        ' table is read.
        Base027.Pausa(500)
        ' The answer goes back to OK, so later dialogs of the same Base027 are not answered Yes.
        b.Dialogos.Respuesta = DialogResult.OK
        ' The code is read by supplier. That finds exactly this order only because the DELETE
        ' above removed PV1's others.
        cod = b.Valor("SELECT COD_PEDIDO FROM " & tabla & " WHERE COD_TERCERO='PV1'")
        Return pesaje
    End Function

    ''' <summary>
    ''' With no previous order, the wizard creates PV1's purchase order itself. The order keeps the
    ''' supplier's note number and the type chosen in the picker, then the weighing screen opens in
    ''' reception mode.
    ''' </summary>
    <Fact>
    Public Sub Recepcion_SinPedidoPrevio_CreaElPedidoDelProveedorYPasaAlPesaje()
        Using b As New Base027
            Dim cod As String = ""
            ' Recibir returns the Operacion of the weighing form, so "Recepcion" shows the
            ' weighing was opened for a reception.
            Assert.Equal("Recepcion", Recibir(b, cod))
            ' A seen dialog must mention "pantalla de pesaje". The list of seen dialogs is the
            ' failure message.
            Assert.True(b.Dialogos.Vistos.Any(Function(v) v.Contains("pantalla de pesaje")), String.Join(" / ", b.Dialogos.Vistos))
            Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
            ' REF_TERCERO keeps what was typed in TReferencia on the data tab.
            Assert.Equal("ALB-77", b.Valor("SELECT REF_TERCERO FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "'"))
            ' TIPO_TERCERO keeps the type set in LOrigenTipoTercero, not the supplier's default
            ' type.
            Assert.Equal("PRV", b.Valor("SELECT TIPO_TERCERO FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    ''' <summary>
    ''' The purchase list opened as INICIAR:PEDC:LISTA shows the reception's order as its current
    ''' row, and its Editar opens the edit window on that same order.
    ''' </summary>
    <Fact>
    Public Sub ListaDeCompras_MuestraLaRecepcion_YEditarAbreSuDocumento()
        Using b As New Base027
            Dim cod As String = ""
            ' The list's current order is the first one: other tests' orders go first.
            b.Sql("DELETE FROM " & StrTrazabilidad.StrT.Doc.AlbC.Tabla())
            ' Only cod is used here. The weighing operation returned by Recibir is ignored.
            Recibir(b, cod)
            Dim actual As String = "", editado As String = ""
            b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                     ' Ctl also reads a form member by name, here the
                                                     ' edit window's _CodigoPedido.
                                                     editado = CStr(Base027.Ctl(e, "_CodigoPedido"))
                                                     e.Close()
                                                 End Sub
            b.Dialogos.Acciones("FAlbCLista") = Sub(f)
                                                    ' The list is filled only after its Activated
                                                    ' handler and the Rehacer button. CodPedidoActual is
                                                    ' read after both.
                                                    Base027.Llamar(f, "FAlbCLista_Activated", f, EventArgs.Empty)
                                                    Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
                                                    actual = CStr(Base027.Llamar(f, "CodPedidoActual"))
                                                    ' Editar opens FAlbCEditar, whose action above
                                                    ' records its code and closes it before this line
                                                    ' returns.
                                                    Base027.Clic(Base027.Ctl(f, "TSB_Editar"))
                                                    f.Close()
                                                End Sub
            ' As INICIAR:PEDC:LISTA opens it (the list of purchase orders).
            StrTrazabilidad.StrT.Doc.AlbC.PantallaLista(Nothing, "P")
            ' Assert.True is used with a message so that a failure shows the dialogs seen, not
            ' just the two codes.
            Assert.True(cod = actual, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(cod, editado)
        End Using
    End Sub

    ' Customer CV1, supplier PV1, articles AV1 and AV2, no order of CV1, and the counters of series A.
    Private Shared Sub Articulos(b As Base027)
        ' The third parties come first, since the orders made later are for CV1.
        Terceros(b)
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('AV1','AV2')")
        ' Both articles have CH_VENTAS set to 1.
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS) VALUES ('AV1', 'Lomo', '', 1)")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS) VALUES ('AV2', 'Panceta', '', 1)")
        Dim docs = b.ST.Core.Empresa.Docs
        ' Lines go before headers, because the subquery finds CV1's orders through the headers.
        ' Deleting the headers first would leave the lines unreachable.
        b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CV1')")
        b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CV1'")
        ' The PV and AV counters of series A are rebuilt to 3, so the new order's number does not
        ' depend on earlier runs.
        b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo IN ('AV','PV')")
        b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('PV', 'A', 'EMP1', '01', '9999', 3, 0, 1)")
        b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AV', 'A', 'EMP1', '01', '9999', 3, 0, 1)")
    End Sub

    ' FMain's Ventas › Pedidos › Nuevo pedido (028 FAlbVEditar inside FMain) for customer CV1: the
    ' lines button saves the header, then two articles go on the order. Returns its code.
    Private Shared Function Pedido(b As Base027) As String
        ' Articulos resets the data each time, so every test that calls Pedido starts from the
        ' same customer, articles and counters.
        Articulos(b)
        Dim m = b.Mostrar(New LorvaRa.FMain)
        ' Clicking the menu item opens the edit window inside FMain rather than as a dialog. That
        ' is why Abierto looks for it below.
        Base027.Clic(m.VentasNuevoPedidoMenuItem)
        ' Abierto finds the open window by name. The Assert reports the dialogs seen if it is not
        ' open.
        Dim f = DirectCast(Base027.Abierto("FAlbVEditar"), CalriRia.FAlbVEditar)
        Assert.True(f IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
        ' _EsPedido must be set, or the window would be editing something other than an order.
        Assert.True(f._EsPedido)
        f.LTipoTercero.Text = "CLV"
        f.TTercero.Text = "CV1"
        ' The lines button's handler is called directly. It saves the header, which gives the
        ' window its _CodigoPedido.
        Base027.Llamar(f, "BLineas_Click", Base027.Ctl(f, "BLineas"), EventArgs.Empty)
        Dim cod = f._CodigoPedido
        ' An empty code here means the header was not saved, and the lines below would have no
        ' order.
        Assert.True(cod <> "", String.Join(" / ", b.Dialogos.Vistos))
        Dim av = b.ST.Core.Empresa.Docs.AlbV
        ' AV1 is 2 units, 10 kg at 6, and AV2 is 1 unit, 4 kg at 5. The returns asserted, 1 then
        ' 2, follow the order of the calls.
        Assert.Equal(1, av.GrabarLineaPedido(cod, CodArt:="AV1", UdsPedido:=2, KgsPedido:=10, Precio:=6))
        Assert.Equal(2, av.GrabarLineaPedido(cod, CodArt:="AV2", UdsPedido:=1, KgsPedido:=4, Precio:=5))
        f.Close()
        Return cod
    End Function

    ' Two lines typed in the new row of the document window's (FDoc) grid: article, kg, price; then
    ' F3. Returns the saved document's code.
    Private Shared Function DosLineasYGrabar(f As Form, tercero As String) As String
        ' The third party goes in before the grid, so the lines are typed against the chosen
        ' customer or supplier.
        Escribir(f, "TTercero", tercero)
        ' StrGrid wraps the grid. Its StrGr is the grid whose new row is typed into.
        Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
        For Each l In {({"AV1", "10", "6"}), ({"AV2", "4", "5"})}
            ' NewRowIndex is read again for each line, so the second line goes into the row that
            ' is new after the first has been typed.
            Dim fila = g.NewRowIndex
            ' Columns 3, 10 and 14 take the article, kg and price, so AV1 gets 10 kg at 6 and AV2
            ' gets 4 kg at 5.
            Teclear(g, fila, 3, l(0))
            Teclear(g, fila, 10, l(1))
            Teclear(g, fila, 14, l(2))
        Next
        ' F3 is sent to the window's KeyDown handler, which saves the document with its lines.
        Base027.Llamar(f, "FDoc_KeyDown", f, New KeyEventArgs(Keys.F3))
        ' After saving, LId shows the saved document's code. The callers query the database by it.
        Return Texto(f, "LId")
    End Function

    ' The VENTAS panel's Nuevo pedido opens the document window as a sales order of CV1: F3 saves
    ' it with its two lines as the order screen does, and its totals are shown.
    <Fact>
    Public Sub PanelVentasNuevoPedido_GrabaElPedidoDeVentaTecleado()
        Using b As New Base027
            Articulos(b)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' The panel's VentasPedNuevo control is clicked, not the Ventas menu item used in
            ' Pedido.
            Base027.Clic(Base027.Ctl(m, "VentasPedNuevo"))
            Dim f = Base027.Abierto("FDoc")
            ' The title tells that the window opened as a customer order and not as a purchase.
            Assert.Equal("Pedido de cliente", f.Text)
            Dim cod = DosLineasYGrabar(f, "CV1")
            Dim docs = b.ST.Core.Empresa.Docs
            ' The header's customer and each line's article, PESO and PRECIO are joined into one
            ' string. AV1 typed as 10 kg at 6 becomes "AV1:10:6".
            Assert.True("CV1|AV1:10:6 AV2:4:5" = b.Valor("SELECT C.COD_TERCERO || '|' || GROUP_CONCAT(L.COD_ARTICULO || ':' || L.PESO || ':' || L.PRECIO, ' ') FROM " & docs.TablaAlbVCab & " C JOIN " & docs.TablaAlbVLin & " L ON L.COD_PEDIDO=C.COD_PEDIDO WHERE C.COD_PEDIDO='" & cod & "'"), String.Join(" / ", b.Dialogos.Vistos))
            ' A visible TSL_InfoError would mean the window reported an error while saving or
            ' computing totals.
            Assert.False(DirectCast(Base027.Ctl(f, "TSL_InfoError"), ToolStripItem).Visible)
            f.Close()
        End Using
    End Sub

    ' The third party's analysis (028 FrmAnalisisTercero) of supplier PV1: Nuevo pedido de compra
    ' opens the document window as a purchase order, which F3 saves with its two lines.
    <Fact>
    Public Sub AnalisisTerceroNuevoPedidoCompra_GrabaElPedidoDeCompraTecleado()
        Using b As New Base027
            Articulos(b)
            ' The series' counter starts again, so no earlier note of the series may keep its codes.
            b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM TB_ALBC_CAB WHERE COD_TERCERO='PV1' OR COD_PEDIDO LIKE '%~A~%')")
            b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_TERCERO='PV1' OR COD_PEDIDO LIKE '%~A~%'")
            b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC' AND Serie='A'")
            ' The AC counter of series A restarts at 0. That is why earlier series-A notes were
            ' removed above.
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'A', 'EMP1', '01', '9999', 0, 0, 1)")
            Dim cod = "", titulo = ""
            ' The analysis window opens FDoc as a dialog. This action types the two lines, saves,
            ' records title and code, and closes it.
            b.Dialogos.Acciones("FDoc") = Sub(f)
                                              titulo = f.Text
                                              cod = DosLineasYGrabar(f, "PV1")
                                              f.Close()
                                          End Sub
            ' The analysis window is built for supplier PV1 and disposed by Using once the button
            ' has run.
            Using a As New CalriRia.FrmAnalisisTercero(b.ST.Core, "PV1")
                ' The handler is called with no sender, as only its effect on the new FDoc is
                ' checked.
                Base027.Llamar(a, "BNuevoPedidoCompra_Click", Nothing, EventArgs.Empty)
            End Using
            Assert.Equal("Pedido a proveedor", titulo)
            ' Purchase lines keep kg in KGS and price in PRECIO_DIV, where sales lines use PESO
            ' and PRECIO. So the same typed values are read from other columns here.
            Assert.True("PV1|AV1:10:6 AV2:4:5" = b.Valor("SELECT C.COD_TERCERO || '|' || GROUP_CONCAT(L.COD_ARTICULO || ':' || L.KGS || ':' || L.PRECIO_DIV, ' ') FROM TB_ALBC_CAB C JOIN TB_ALBC_LIN L ON L.COD_PEDIDO=C.COD_PEDIDO WHERE C.COD_PEDIDO='" & cod & "'"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    <Fact>
    Public Sub VentasNuevoPedido_DeFMain_GrabaElPedidoDelClienteConDosArticulos()
        Using b As New Base027
            Dim cod = Pedido(b)
            Dim docs = b.ST.Core.Empresa.Docs
            ' The header is checked for the customer typed in TTercero before the lines button was
            ' used.
            Assert.Equal("CV1", b.Valor("SELECT COD_TERCERO FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'"))
            ' Exactly the two lines written by GrabarLineaPedido must hang from the order.
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub ListaDePedidosDeVenta_MuestraElPedido_YEditarLoAbre()
        Using b As New Base027
            Dim cod = Pedido(b)
            ' The list holds this order alone (other tests leave theirs).
            For Each tabla In {b.ST.Core.Empresa.Docs.TablaAlbVLin, b.ST.Core.Empresa.Docs.TablaAlbVCab}
                b.Sql("DELETE FROM " & tabla & " WHERE COD_PEDIDO<>'" & cod & "'")
            Next
            Dim actual As String = "", editado As String = ""
            b.Dialogos.Acciones("FAlbVEditar") = Sub(e)
                                                     editado = DirectCast(e, CalriRia.FAlbVEditar)._CodigoPedido
                                                     e.Close()
                                                 End Sub
            b.Dialogos.Acciones("FAlbVLista") = Sub(f)
                                                    ' The lines tab and back to the headers refill the list.
                                                    Dim t = Base027.Ctl(f, "XtraTabControl1")
                                                    t.SelectedTabPageIndex = 1
                                                    t.SelectedTabPageIndex = 0
                                                    ' DimeCodPedidoActual is called with False, and its
                                                    ' result is the order the list has as current.
                                                    actual = CStr(Base027.Llamar(f, "DimeCodPedidoActual", False))
                                                    ' Editar opens FAlbVEditar, whose action records its
                                                    ' _CodigoPedido and closes it.
                                                    Base027.Clic(Base027.Ctl(f, "EditarMenuItem"))
                                                    f.Close()
                                                End Sub
            ' As INICIAR:PEDV:LISTA opens it.
            StrTrazabilidad.StrT.Doc.PedV.PantallaLista(Nothing, "")
            Assert.True(cod = actual, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(cod, editado)
        End Using
    End Sub

    <Fact>
    Public Sub ExpedicionPesaje_DelPedido_AbreElPesajeDeProductoConElPedido()
        Using b As New Base027
            Dim cod = Pedido(b)
                Dim visto As String = ""
            b.Dialogos.Acciones("FOpPesaje") = Sub(p)
                                                   Dim op = DirectCast(p, StrTrazabilidad.FOpPesaje)
                                                   ' The operation and the sales order given to the
                                                   ' weighing form are joined, so one string checks
                                                   ' both.
                                                   visto = op.Operacion.ToString & " " & op._CodPedidoVenta
                                                   p.Close()
                                               End Sub
            ' As INICIAR:EXPEDICION:PESAJE runs it, with the order's code given.
            StrTrazabilidad.StrT.Datos.Produccion.ExpedicionPesaje(cod, True)
            ' "PT " followed by the code means a product weighing opened for this order.
            Assert.True("PT " & cod = visto, String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    <Fact>
    Public Sub RolDeRecepciones_ListaLasPesadasSinError()
        Using b As New Base027
            Dim marcado As Boolean
            b.Dialogos.Acciones("FElementosLista") = Sub(f)
                                                         Base027.Llamar(f, "FElementosLista_Activated", f, EventArgs.Empty)
                                                         ' The radio is read after Activated, to check that
                                                         ' opening with tiposRegistros.Recepcion selects the
                                                         ' reception role.
                                                         marcado = DirectCast(Base027.Ctl(f, "RaUbicaRecepcion"), RadioButton).Checked
                                                         Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
                                                         f.Close()
                                                     End Sub
            ' As INICIAR:ROL:RC opens it.
            StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, StrTrazabilidad.FElementosLista.tiposRegistros.Recepcion)
            Assert.True(marcado)
            ' Any message or error shown while listing would be recorded, so an empty list of seen
            ' dialogs means the list was rebuilt quietly.
            Assert.True(b.Dialogos.Vistos.Count = 0, String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    <Fact>
    Public Sub Almacen_ListaElStockSinError()
        Using b As New Base027
            Dim abierto As Boolean
            b.Dialogos.Acciones("FAlmacen") = Sub(f)
                                                  Base027.Llamar(f, "FAlmacen_Activated", f, EventArgs.Empty)
                                                  Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
                                                  ' abierto is set only if the FAlmacen action ran,
                                                  ' which shows the screen was actually opened.
                                                  abierto = True
                                                  f.Close()
                                              End Sub
            ' As INICIAR:ALMACEN opens it.
            StrTrazabilidad.StrT.Datos.Almacen.PantallaLista(Nothing, "")
            Assert.True(abierto)
            Assert.True(b.Dialogos.Vistos.Count = 0, String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Almacén › Mapa of location CAM5: positions P1 and P2 drawn, P1 filled as it holds stock, and
    ' the pointer over P1 tells what it holds.
    <Fact>
    Public Sub Almacen_Mapa_DibujaLasPosicionesYSuStock()
        Using b As New Base027
            ' P1 covers x 0–100 and y 0–60, and P2 covers x 110–210. The point (90,50) used below
            ' falls inside P1 only.
            b.Sql("DELETE FROM TB_POSICIONES WHERE UBICACION='CAM5'")
            b.Sql("INSERT INTO TB_POSICIONES (UBICACION,POSICION,X1,Y1,X2,Y2) VALUES ('CAM5','P1',0,0,100,60)")
            b.Sql("INSERT INTO TB_POSICIONES (UBICACION,POSICION,X1,Y1,X2,Y2) VALUES ('CAM5','P2',110,0,210,60)")
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='M5'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE) VALUES ('M5','Jamón')")
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='MAP5'")
            ' The element's COD_UBICACION is "CAM5P1", the location followed by the position,
            ' which ties its 2 bundles of M5 to P1.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID,COD_ARTICULO,NUM_BULTOS,NETOORIGEN,Destino,COD_UBICACION) VALUES ('MAP5','M5',2,20,'Almacen','CAM5P1')")
            Dim info As String = "", pixel As Color
            b.Dialogos.Acciones("XF_Lienzo") = Sub(l)
                                                   ' The canvas is set up in its Activated handler
                                                   ' before it is pointed at or drawn.
                                                   Base027.Llamar(l, "XF_Lienzo_Activated", l, EventArgs.Empty)
                                                   ' The picture the user sees and points at, inside the canvas.
                                                   Dim caja = DirectCast(Base027.Ctl(l, "PictLienzo"), Control).Controls(0)
                                                   ' OnMouseMove is protected, so it is invoked by
                                                   ' reflection with the pointer at (90,50), inside P1.
                                                   GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(caja, {New MouseEventArgs(MouseButtons.None, 0, 90, 50, 0)})
                                                   info = DirectCast(Base027.Ctl(l, "LInfo"), Control).Text
                                                   ' The picture is drawn to a bitmap of its own size,
                                                   ' and the colour is read at the same point the
                                                   ' pointer was moved to.
                                                   Using bmp As New Bitmap(caja.Width, caja.Height)
                                                       caja.DrawToBitmap(bmp, New Rectangle(0, 0, caja.Width, caja.Height))
                                                       pixel = bmp.GetPixel(90, 50)
                                                   End Using
                                                   l.Close()
                                               End Sub
            b.Dialogos.Acciones("FAlmacen") = Sub(f)
                                                  ' The answer CAM5 is prepared before Mapa asks which
                                                  ' location to draw.
                                                  Responder(b, "CAM5")
                                                  Base027.Clic(Base027.Ctl(f, "MapaMenuItem"))
                                                  f.Close()
                                              End Sub
            StrTrazabilidad.StrT.Datos.Almacen.PantallaLista(Nothing, "")
            ' The "2x" comes from NUM_BULTOS, followed by the article's code and name.
            Assert.True(info.StartsWith("P1: 2x M5 Jamón"), info & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' A Salmon pixel inside P1 shows the position is filled because it holds stock.
            Assert.Equal(Color.Salmon.ToArgb, pixel.ToArgb)
        End Using
    End Sub

    ' Almacén › Almacén por saldos, inside FMain: it opens with the stock of the articles kept by balances.
    <Fact>
    Public Sub AlmacenPorSaldos_AbreConElStock()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='S5'")
            ' StockPorSaldos 1 puts S5 among the articles kept by balances.
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE,StockPorSaldos) VALUES ('S5','Chorizo',1)")
            b.Sql("DELETE FROM AL_Movim WHERE CodArticulo='S5'")
            ' The movement's SaldoKg of 20 is the balance the stock grid is expected to show.
            b.Sql("INSERT INTO AL_Movim (Almacen,Fecha,TipoMov,Documento,CodArticulo,Signo,Unidades,kg,SaldoUnidades,SaldoKg,SaldoImporte) VALUES ('AL5',GETDATE(),'IN','5','S5','+',4,20,4,20,60)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "AlmacenPorSaldosMenuItem"))
            Dim w = Base027.Abierto("XF_AlmacenSaldos")
            Dim v = DirectCast(DirectCast(Base027.Ctl(w, "GridControlStock"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' Column 1 of each stock row holds the article's code, and FirstOrDefault leaves fila
            ' as Nothing when S5 is missing.
            Dim fila = Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)).FirstOrDefault(Function(r) r(1).ToString = "S5")
            Assert.True(fila IsNot Nothing AndAlso CDbl(fila("SaldoKg")) = 20, String.Join(" / ", b.Dialogos.Vistos))
            w.Close()
        End Using
    End Sub

    ' An inventory count with a line of S9: Borrar in its window removes the line, and no window
    ' to edit it opens after the message that it was deleted.
    <Fact>
    Public Sub Inventario_BorrarLinea_NoAbreSuEdicion()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='S9'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE,StockPorSaldos) VALUES ('S9','Panceta',1)")
            b.Sql("INSERT INTO AL_Inventarios (Nombre,Almacen,Fecha) VALUES ('Recuento S9','AL9','2026-12-14')")
            ' MAX(Inventario) picks the inventory just inserted, the highest number in the table.
            Dim inv = CInt(b.Valor("SELECT MAX(Inventario) FROM AL_Inventarios"))
            b.Sql("INSERT INTO AL_InventariosLin (Inventario,CodArticulo,Unidades,kg,Importe) VALUES (" & inv & ",'S9',3,12,24)")
            Dim f = b.Mostrar(New StrTrazabilidad.XF_Inventario(inv))
            Dim v = DirectCast(DirectCast(Base027.Ctl(f, "GridControlInv"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' The S9 row is focused, since Borrar acts on the focused row.
            v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)("CodArticulo").ToString = "S9")
            Base027.Llamar(f, "BBorrar_Click", Nothing, EventArgs.Empty)
            ' Pausa lets anything Borrar starts after its message run before the checks.
            Base027.Pausa()
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM AL_InventariosLin WHERE Inventario=" & inv))
            ' Every dialog seen must be the deletion message, so an error or another prompt fails.
            ' All is also true when none were seen.
            Assert.True(b.Dialogos.Vistos.All(Function(d) d.StartsWith("Mensaje: Registro borrado")), String.Join(" / ", b.Dialogos.Vistos))
            f.Close()
        End Using
    End Sub

    ' A conformed purchase note and an inventory saved in its window move an article kept by
    ' balances: Almacén por saldos shows the note's series-number beside its movement, and
    ' Recalcular stock takes the inventory's count as the balance.
    <Fact>
    Public Sub AlmacenPorSaldos_CompraEInventario_DanSuDocumentoYElSaldoContado()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='S7'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE,StockPorSaldos) VALUES ('S7','Lomo',1)")
            b.Sql("DELETE FROM AL_Movim WHERE CodArticulo='S7'")
            b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_PEDIDO='W7A'") : b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO='W7A'")
            ' The note has series AB and number 7. Its movement is expected to show "AB-7" in
            ' Alb.Compra.
            b.Sql("INSERT INTO TB_ALBC_CAB (COD_PEDIDO,SERIE,NUMERO,REF_TERCERO,Almacen,FECHA_ENTREGA,FECHA_CIERRE) VALUES ('W7A','AB',7,'R7','AL7','2026-12-01','2026-12-01')")
            b.Sql("INSERT INTO TB_ALBC_LIN (COD_PEDIDO,NUM_LINEA,COD_ARTICULO,UD_REAL,KG_REAL,PRECIO_EUR,PRECIO_DIV) VALUES ('W7A',1,'S7',10,45,2,2)")
            ' Conformar writes the note's movement of 10 units and 45 kg of S7 into AL_Movim.
            Assert.True(StrTrazabilidad.StrT.Doc.AlbC.Conformar("W7A"), String.Join(" / ", b.Dialogos.Vistos))
            b.Sql("INSERT INTO AL_Inventarios (Nombre,Almacen,Fecha) VALUES ('Recuento S7','AL7','2026-12-14')")
            Dim inv = CInt(b.Valor("SELECT MAX(Inventario) FROM AL_Inventarios"))
            ' The count is 5 units and 22.5 kg, below the 45 kg the purchase moved in.
            b.Sql("INSERT INTO AL_InventariosLin (Inventario,CodArticulo,Unidades,kg,Importe) VALUES (" & inv & ",'S7',5,22.5,45)")
            Dim f = b.Mostrar(New StrTrazabilidad.XF_Inventario(inv))
            ' Grabar returns whether the inventory was saved. Its IN movement is checked below.
            Assert.True(CBool(Base027.Llamar(f, "Grabar")), String.Join(" / ", b.Dialogos.Vistos))
            f.Close()
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "AlmacenPorSaldosMenuItem"))
            Dim w = Base027.Abierto("XF_AlmacenSaldos")
            ' Tab 1 holds the movements grid. Its rows are read by column name, not by index.
            DirectCast(Base027.Ctl(w, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = 1
            Dim mov = DirectCast(DirectCast(Base027.Ctl(w, "GridControlMov"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim filas = Enumerable.Range(0, mov.RowCount).Select(Function(i) mov.GetDataRow(i)).Where(Function(r) r("Código").ToString = "S7").ToList
            ' The expected order is the purchase first and then the inventory. The inventory has
            ' no purchase note, so its row ends blank after "IN ".
            Assert.Equal("AC AB-7|IN ", String.Join("|", filas.Select(Function(r) r("TipoMov").ToString & " " & r("Alb.Compra").ToString)))
            DirectCast(Base027.Ctl(w, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = 0
            Dim v = DirectCast(DirectCast(Base027.Ctl(w, "GridControlStock"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            v.SelectRow(Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(1).ToString = "S7"))
            ' Yes answers the confirmation that Recalcular asks for.
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Llamar(w, "BBI_Recalcular_ItemClick", Nothing, Nothing)
            Dim fila = Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)).First(Function(r) r(1).ToString = "S7")
            ' The balance must be the counted 22.5 kg, not the 45 kg of the purchase. The count
            ' overrides what moved before it.
            Assert.True(CDbl(fila("SaldoKg")) = 22.5, String.Join(" / ", b.Dialogos.Vistos))
            w.Close()
        End Using
    End Sub

    ' Mantenimiento › Datos básicos de ALMACENES: a warehouse type and two warehouses made with their
    ' masters' Nuevo are offered by the purchase document's Almacén combo and Almacén por saldos'
    ' picker; there Recalcular stock gives the balance of what two purchase notes moved into AL1.
    <Fact>
    Public Sub Almacenes_DeSusMaestros_SeOfrecenYDanSaldo()
        Using b As New Base027
            ' Both masters are emptied, so the combo below can hold exactly AL1 and AL2.
            b.Sql("DELETE FROM AL_TiposAlmacen") : b.Sql("DELETE FROM AL_Almacenes")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' Each call opens a master through its menu handler, then clicks Nuevo. The FEdicion
            ' action is registered first, because Nuevo opens the edit window at once.
            Dim alta = Sub(menu As String, campos As String())
                           Base027.Llamar(m, menu, m, EventArgs.Empty)
                           b.Dialogos.Acciones("FEdicion") = Sub(f)
                                                                 Dim layout = DirectCast(Base027.Ctl(f, "StrLayout"), NorsaNia.__Layout)
                                                                 ' campos holds the key field's name, its value and
                                                                 ' the name. For a type it is Tipo, Saldos, "Por
                                                                 ' saldos".
                                                                 layout.DimeControl(campos(0)).Text = campos(1)
                                                                 layout.DimeControl("Nombre").Text = campos(2)
                                                                 ' DialogResult is set to OK only when Grabar
                                                                 ' succeeds. Otherwise the edit window stays as it
                                                                 ' was.
                                                                 If layout.Grabar() Then f.DialogResult = DialogResult.OK
                                                             End Sub
                           Base027.Llamar(Base027.Abierto("FMaestro"), "TSB_Nuevo_ItemClick", Nothing, Nothing)
                       End Sub
            alta("DatosBasicosAlmacenesTiposMenuItem_Click", {"Tipo", "Saldos", "Por saldos"})
            alta("DatosBasicosAlmacenesMaestroMenuItem_Click", {"Almacen", "AL1", "Cámara 1"})
            alta("DatosBasicosAlmacenesMaestroMenuItem_Click", {"Almacen", "AL2", "Cámara 2"})
            Assert.True(b.Valor("SELECT COUNT(*) FROM AL_TiposAlmacen WHERE Tipo='Saldos'") = "1", String.Join(" / ", b.Dialogos.Vistos))
            Dim combo As String = ""
            b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                     Dim dt = DirectCast(DirectCast(Base027.Ctl(e, "SL_Almacen"), DevExpress.XtraEditors.SearchLookUpEdit).Properties.DataSource, DataTable)
                                                     ' The first column of the combo's data source holds
                                                     ' the warehouse codes, joined in the order the
                                                     ' source gives them.
                                                     combo = String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
                                                     e.Close()
                                                 End Sub
            StrTrazabilidad.StrT.Doc.PedC.PantallaNuevo()
            Assert.Equal("AL1,AL2", combo)
            ' Two purchase notes of 10 and 5.5 kg of S6 into AL1, their movements where conforming writes them.
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='S6'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE,StockPorSaldos) VALUES ('S6','Salchichón',1)")
            For Each n In {("W6A", 10.0), ("W6B", 5.5)}
                b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_PEDIDO='" & n.Item1 & "'") : b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO='" & n.Item1 & "'")
                b.Sql("INSERT INTO TB_ALBC_CAB (COD_PEDIDO,Almacen,FECHA_ENTREGA) VALUES ('" & n.Item1 & "','AL1',GETDATE())")
                ' Str always writes the decimal point, so 5.5 enters the SQL as 5.5 whatever the
                ' current culture.
                b.Sql("INSERT INTO TB_ALBC_LIN (COD_PEDIDO,NUM_LINEA,COD_ARTICULO,UD_REAL,KG_REAL,PRECIO_EUR) VALUES ('" & n.Item1 & "',1,'S6',1," & Str(n.Item2) & ",2)")
                ' RegistrarMovimientos with TiposMov.AC writes each note's movement, as conforming
                ' does.
                Assert.True(b.ST.Core.Empresa.Almacen.PorSaldos.RegistrarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC, n.Item1))
            Next
            ' The balances are zeroed, so the 15.5 expected below can only come from the
            ' recalculation: 10 + 5.5.
            b.Sql("UPDATE AL_Movim SET SaldoKg=0 WHERE CodArticulo='S6'")
            ' Almacén › Almacén por saldos: AL1 chosen with the picker, its row recalculated.
            Base027.Clic(Base027.Ctl(m, "AlmacenPorSaldosMenuItem"))
            Dim w = Base027.Abierto("XF_AlmacenSaldos")
            ' The answer AL1 is prepared before the button opens the picker that asks for it.
            ElegirCodigo(b, "AL1")
            Base027.Llamar(w, "TAlmacen_ButtonClick", Nothing, Nothing)
            Assert.Equal("AL1", DirectCast(Base027.Ctl(w, "TAlmacen"), Control).Text)
            ' The list is rebuilt for AL1, so the S6 row selected below belongs to that warehouse.
            Base027.Llamar(w, "BBI_RehacerLista_ItemClick", Nothing, Nothing)
            Dim v = DirectCast(DirectCast(Base027.Ctl(w, "GridControlStock"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            v.SelectRow(Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(1).ToString = "S6"))
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Llamar(w, "BBI_Recalcular_ItemClick", Nothing, Nothing)
            Dim fila = Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)).First(Function(r) r(1).ToString = "S6")
            Assert.True(fila("Almacen").ToString = "AL1" AndAlso CDbl(fila("SaldoKg")) = 15.5, String.Join(" / ", b.Dialogos.Vistos))
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Trazabilidad_DeFMain_AbreLaListaDeElementosSinError()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' Dialogs from opening FMain are cleared, so only what the Trazabilidad item shows is
            ' counted.
            b.Dialogos.Vistos.Clear()
            ' Almacén › Trazabilidad: the elements by lot, origin and dates (FTrazabilidad inside FMain).
            Base027.Clic(m.TrazabilidadMenuItem)
            ' Pausa lets the window finish loading before it is looked for and the dialogs are
            ' counted.
            Base027.Pausa()
            Assert.NotNull(Base027.Abierto("FTrazabilidad"))
            Assert.True(b.Dialogos.Vistos.Count = 0, String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    <Fact>
    Public Sub Recepcion_SinProveedorOConCodigoDesconocido_NoAvanzaNiCreaPedido()
        Using b As New Base027
            Terceros(b)
            Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
            ' The count before is compared at the end, so any order created by either attempt
            ' would show.
            Dim antes = b.Valor("SELECT COUNT(*) FROM " & tabla)
            ' The page starts at -1, so it still fails if the action never runs.
            Dim pagina As Integer = -1
            b.Dialogos.Acciones("FRecepcionar") = Sub(f)
                                                      Proveedor(f, "")
                                                      ' Each call reactivates the wizard and presses Next
                                                      ' again, so each attempt shows its own message. That
                                                      ' is why exactly 2 are expected.
                                                      Proveedor(f, "NOEXISTE")
                                                      ' Page 0 is the supplier page. Staying there means
                                                      ' neither attempt moved on.
                                                      pagina = DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedIndex
                                                      f.Close()
                                                  End Sub
            StrTrazabilidad.StrT.Operaciones.Recepcion()
            Assert.Equal(2, b.Dialogos.Vistos.Where(Function(v) v.Contains("Seleccione antes el pedido o el proveedor")).Count)
            Assert.Equal(0, pagina)
            Assert.Equal(antes, b.Valor("SELECT COUNT(*) FROM " & tabla))
        End Using
    End Sub

    ' Customer W77A orders article W77B (12 trays a box) in trays: the first order asks for the
    ' customer's unit (answered X-BQ, kept in TB_UD_TERCERO), 25 trays make 2 boxes and 1 tray
    ' (2,01); the next orders read the unit kept, 13 trays make 1,01 and 22 make 1 box and 10
    ' trays (1,1).
    <Fact>
    Public Sub PedidoBarquetas_UnidadDelClienteGuardada_CuentaBandejasEnCajas()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W77B'")
            ' UDS_CAJA 12 is the box size that turns trays into boxes and trays.
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, UDS_CAJA) VALUES ('W77B', 'Lomo bandeja W77', 12)")
            b.Sql("DELETE FROM TB_UD_TERCERO WHERE COD_TERCERO='W77A'")
            Dim f = b.Mostrar(New StrTrazabilidad.FPedidoBarquetas)
            Ctrl(f, "TTipoCliente").Text = "W77C"
            Ctrl(f, "TCliente").Text = "W77A"
            Ctrl(f, "TCentro").Text = "0"
            ' OnKeyDown is protected, so Enter is sent by reflection. Enter in each field is what
            ' takes its value.
            Dim intro = Sub(c As String) GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Ctrl(f, c), {New KeyEventArgs(Keys.Enter)})
            ' The prompt for the customer's unit is answered X-BQ. That happens only on the first
            ' order, as later ones read TB_UD_TERCERO.
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, "X-BQ")
            ' 25 = 2·12 + 1 gives 2,01; 13 = 12 + 1 gives 1,01; 22 = 12 + 10 gives 1,1.
            For Each bandejas In {"25", "13", "22"}
                Ctrl(f, "TReferencia").Text = "W77B"
                intro("TReferencia")
                Ctrl(f, "TUds").Text = bandejas
                intro("TUds")
            Next
            Dim lv = DirectCast(Ctrl(f, "LV"), ListView)
            ' Subitems 6 and 7 are the unit and the boxes. Format(…, "") writes them with the
            ' current culture's decimal separator, as the window does.
            Assert.Equal({"BQ|" & Format(2.01, ""), "BQ|" & Format(1.01, ""), "BQ|" & Format(1.1, "")}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(6).Text & "|" & i.SubItems(7).Text))
            ' The unit is kept per customer, centre, type and article, and is kept as BQ.
            Assert.Equal("BQ", b.Valor("SELECT UD_REC FROM TB_UD_TERCERO WHERE COD_TERCERO='W77A' AND COD_CENTRO='0' AND TIPO_TERCERO='W77C' AND COD_ARTICULO='W77B'"))
        End Using
    End Sub

    ' Ventas › Albaranes › Comparativos by customer, as the window manager activates the window:
    ' each customer's closed notes of the first period (count, kg) beside those of the second.
    <Fact>
    Public Sub Comparativos_VentasDeDosClientesEnDosPeriodos()
        Using b As New Base027
            ' The W90 orders are removed, so only the three inserted below are counted.
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO LIKE 'W90%'")
            For Each t In {"W90A", "W90B"}
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & t & "'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('" & t & "', 'Cliente " & t & "')")
            Next
            Dim empresa = b.ST.Core.Sistema.Empresa.Codigo
            ' Each order has its code, customer, date, kg and base amount. Its date is both the
            ' delivery and the closing date, so it counts as closed.
            For Each p In {({"W901", "W90A", "2026-01-10", 100, 250}), ({"W902", "W90A", "2026-02-10", 40, 90}), ({"W903", "W90B", "2026-02-12", 10, 30})}
                b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, EMPRESA, COD_TERCERO, FECHA_ENTREGA, FECHA_CIERRE, TOTAL_KGS, BASE_EUR) VALUES ('" & p(0) & "', '" & empresa & "', '" & p(1) & "', '" & p(2) & "', '" & p(2) & "', " & p(3) & ", " & p(4) & ")")
            Next
            Dim f = b.Mostrar(New StrTrazabilidad.FAlbVComparativos)
            ' OnActivated is invoked by reflection, as the window manager would, so the window
            ' sets itself up.
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
            DirectCast(Ctrl(f, "OTipoLista_2"), RadioButton).Checked = True
            ' The first period is TFecha_0–1 and the second TFecha_2–3. The dates are written in
            ' the culture's short format, as the user types them.
            Escribir(f, "TFecha_0", Format(#2/1/2026#, "d")) : Escribir(f, "TFecha_1", Format(#2/28/2026#, "d"))
            Escribir(f, "TFecha_2", Format(#1/1/2026#, "d")) : Escribir(f, "TFecha_3", Format(#1/31/2026#, "d"))
            Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
            Dim filas = DirectCast(Ctrl(f, "LV"), ListView).Items.Cast(Of ListViewItem).Where(Function(i) i.Text Like "W90*").
                Select(Function(i) i.Text & "|" & i.SubItems(2).Text & "|" & i.SubItems(3).Text & "|" & i.SubItems(6).Text & "|" & i.SubItems(7).Text).ToArray
            ' W90A has 1 note of 40 kg in the first period and 1 of 100 kg in the second. W90B has
            ' only its 10 kg note in the first, so its second-period columns are empty.
            Assert.True({"W90A|1|" & Format(40, "0.00") & "|1|" & Format(100, "0.00"), "W90B|1|" & Format(10, "0.00") & "||"}.SequenceEqual(filas), String.Join(" / ", b.Dialogos.Vistos.Concat(filas)))
        End Using
    End Sub

    ' Comparativos by article: each article's units, kilos and amount in the closed notes' lines of
    ' the first period beside those of the second (two articles sold to two customers).
    <Fact>
    Public Sub Comparativos_ArticulosDeDosPeriodos()
        Using b As New Base027
            b.Sql("DELETE FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO LIKE 'W91%'")
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO LIKE 'W91%'")
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('W91A', 'W91B')")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE) VALUES ('W91A', 'Lomo'), ('W91B', 'Paleta')")
            Dim empresa = b.ST.Core.Sistema.Empresa.Codigo
            For Each p In {({"W911", "C1", "2026-02-10"}), ({"W912", "C2", "2026-02-12"}), ({"W913", "C1", "2026-01-10"})}
                b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, EMPRESA, COD_TERCERO, FECHA_ENTREGA, FECHA_CIERRE) VALUES ('" & p(0) & "', '" & empresa & "', '" & p(1) & "', '" & p(2) & "', '" & p(2) & "')")
            Next
            ' W911 and W912 fall in the first period and W913 in the second. Each line holds
            ' units, kg and base.
            For Each l In {"'W911', 1, 'W91A', 3, 6, 30", "'W912', 1, 'W91A', 1, 2, 10", "'W912', 2, 'W91B', 4, 8, 40", "'W913', 1, 'W91A', 2, 5, 20"}
                b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, UD_REAL, KG_REAL, BASE_EUR) VALUES (" & l & ")")
            Next
            Dim f = b.Mostrar(New StrTrazabilidad.FAlbVComparativos)
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
            DirectCast(Ctrl(f, "OTipoLista_0"), RadioButton).Checked = True
            Escribir(f, "TFecha_0", Format(#2/1/2026#, "d")) : Escribir(f, "TFecha_1", Format(#2/28/2026#, "d"))
            Escribir(f, "TFecha_2", Format(#1/1/2026#, "d")) : Escribir(f, "TFecha_3", Format(#1/31/2026#, "d"))
            Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
            Dim filas = DirectCast(Ctrl(f, "LV"), ListView).Items.Cast(Of ListViewItem).Where(Function(i) i.Text Like "W91*").
                Select(Function(i) String.Join("|", {0, 2, 3, 5, 6, 7, 9}.Select(Function(c) i.SubItems(c).Text))).ToArray
            ' W91A sums 3+1 units, 6+2 kg and 30+10 in the first period, and has 2, 5 and 20 in
            ' the second. W91B has only W912's line, so its second period is blank.
            Assert.True({"W91A|4|" & Format(8, "0.00") & "|" & Format(40, "0.00") & "|2|" & Format(5, "0.00") & "|" & Format(20, "0.00"),
                         "W91B|4|" & Format(8, "0.00") & "|" & Format(40, "0.00") & "|||"}.SequenceEqual(filas), String.Join(" / ", b.Dialogos.Vistos.Concat(filas)))
        End Using
    End Sub

    <Fact>
    Public Sub Comparativos_PeriodicoMensualUnaFilaPorArticulo()
        Using b As New Base027
            b.Sql("DELETE FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO LIKE 'W92%'")
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO LIKE 'W92%'")
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('W92A', 'W92B')")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE) VALUES ('W92A', 'Lomo'), ('W92B', 'Paleta')")
            Dim empresa = b.ST.Core.Sistema.Empresa.Codigo
            For Each p In {({"W921", "2026-09-10"}), ({"W922", "2026-10-12"})}
                b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, EMPRESA, COD_TERCERO, FECHA_ENTREGA, FECHA_CIERRE) VALUES ('" & p(0) & "', '" & empresa & "', 'C1', '" & p(1) & "', '" & p(1) & "')")
            Next
            For Each l In {"'W921', 1, 'W92A', 10", "'W921', 2, 'W92B', 20", "'W922', 1, 'W92A', 30", "'W922', 2, 'W92B', 40"}
                b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, BASE_EUR) VALUES (" & l & ")")
            Next
            Dim f = b.Mostrar(New StrTrazabilidad.FAlbVComparativos)
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
            ' Tab 1 is the periodic view, with its own dates TDesde and THasta.
            DirectCast(Ctrl(f, "TabC"), TabControl).SelectedIndex = 1
            DirectCast(Ctrl(f, "OTipoLista_0"), RadioButton).Checked = True
            Escribir(f, "TDesde", Format(#9/1/2026#, "d")) : Escribir(f, "THasta", Format(#10/31/2026#, "d"))
            Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
            Dim filas = DirectCast(Ctrl(f, "LV"), ListView).Items.Cast(Of ListViewItem).Where(Function(i) i.Text Like "W92*" OrElse i.Text Like "TOTAL*").
                Select(Function(i) i.Text & "|" & i.SubItems(2).Text & "|" & i.SubItems(3).Text).ToArray
            ' W92A is 10 then 30 and W92B is 20 then 40. The single TOTAL row follows them and
            ' ends with the last month's 30 + 40 = 70.
            Assert.True({"W92A|" & Format(10, "0.00") & "|" & Format(30, "0.00"), "W92B|" & Format(20, "0.00") & "|" & Format(40, "0.00")}.
                SequenceEqual(filas.Take(2)) AndAlso filas.Length = 3 AndAlso filas(2).EndsWith("|" & Format(70, "0.00")), String.Join(" / ", b.Dialogos.Vistos.Concat(filas)))
        End Using
    End Sub

End Class
