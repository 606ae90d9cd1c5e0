''' <summary>
''' The price lists (FTarifas), the sales list (FAlbVLista) and the purchase list
''' (FAlbCLista): their events, imports, reports, prints and signature, carried through to their effect.
''' </summary>
Public Class BotonesVarios6Tests

    ' A key pressed on a form (KeyPreview sends it to the form's KeyDown).
    Private Shared Sub Tecla(f As Form, k As Keys)
        Base027.Llamar(f, "OnKeyDown", New KeyEventArgs(k))
        Base027.Pausa()
    End Sub

    ' The price lists opened on tariff HJ6 (as INICIAR:TARIFAS:LISTA:HJ6 does): the first activation
    ' shows its prices; F5 fills them again; Escape with Editar precios pending asks "edición en
    ' curso", answered No it stays open, Yes closes it.
    <Fact>
    Public Sub Tarifas_AbiertaEnUnaTarifa_F5YEscape()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TARIFAS WHERE Tarifa='HJ6'")
            b.Sql("DELETE FROM TB_TARIFA_LIN WHERE TARIFA IN ('HJ6','HJ7')")
            b.Sql("INSERT INTO TB_TARIFAS (Empresa, Tarifa, Descripcion, DIVISA, CH_ACTIVA, TIPO_TARIFA) VALUES ('EMP1', 'HJ6', 'Tarifa hj', 'EUR', 1, 'V')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('HJ6A','HJ6B')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('HJ6A', 'Lomo hj'), ('HJ6B', 'Panceta hj')")
            b.Sql("INSERT INTO TB_TARIFA_LIN (Empresa, TARIFA, ARTICULO, Orden, Precio, DIVISA, FECHA_ALTA, PESO_MAYOR_A, UDS_MAYOR_A) VALUES ('EMP1', 'HJ6', 'HJ6A', 1, 5, 'EUR', '2020-01-01', 0, 0), ('EMP1', 'HJ7', 'HJ6A', 1, 9, 'EUR', '2020-01-01', 0, 0)")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FTarifas") =
                Sub(f)
                    Dim gr = DirectCast(Base027.Ctl(f, "DataGr"), StrControles.StrGrid).StrGr
                    Dim filas = Function() gr.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                    ' Activated raised as the window manager does on showing it (Xvfb alone has none).
                    Base027.Llamar(f, "OnActivated", EventArgs.Empty)
                    vistos.Add(DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedIndex & ":" & filas())
                    b.Sql("INSERT INTO TB_TARIFA_LIN (Empresa, TARIFA, ARTICULO, Orden, Precio, DIVISA, FECHA_ALTA, PESO_MAYOR_A, UDS_MAYOR_A) VALUES ('EMP1', 'HJ6', 'HJ6B', 1, 7, 'EUR', '2020-01-01', 0, 0)")
                    Tecla(f, Keys.F5)
                    vistos.Add("F5:" & filas())
                    Base027.Clic(Base027.Ctl(f, "EditarPreciosMenuItem"))
                    b.Dialogos.Respuesta = DialogResult.No
                    Tecla(f, Keys.Escape)
                    vistos.Add("No:" & f.Visible)
                    b.Dialogos.Respuesta = DialogResult.Yes
                    Tecla(f, Keys.Escape)
                    vistos.Add("Si:" & f.Visible)
                    If f.Visible Then f.Dispose()
                End Sub
            StrTrazabilidad.StrT.Datos.Tarifas.PantallaLista(Nothing, "HJ6")
            Assert.True("1:1|F5:2|No:True|Si:False" = String.Join("|", vistos), String.Join("|", vistos) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(2, b.Dialogos.Vistos.Where(Function(v) v.Contains("Hay una edición en curso")).Count)
            b.Sql("DELETE FROM TB_TARIFA_LIN WHERE TARIFA='HJ7'")
        End Using
    End Sub

    ' The sales list on client HJ6's open order: Importar › Registros Avanzasys receives the row the
    ' outside system left in its table (AvanzasysTablaAlbV) as an element, stamps the row and ships
    ' the element on the order; the two "Definidos con Str-Informes" print the report chosen.
    <Fact>
    Public Sub Ventas_RegistrosAvanzasys_YStrInformes()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='HJ6'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('HJ6', 'Cliente hj', 'C', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='HJ6A'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('HJ6A', 'Lomo hj', 0)")
            Dim docs = b.ST.Core.Empresa.Docs
            b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='HJ6')")
            b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='HJ6'")
            Dim cod = docs.AlbV.GrabarCabecera("V", "HJ6", "0", Today, Today, "C")
            b.Sql("DROP TABLE IF EXISTS HJ6_AVANZASYS")
            b.Sql("CREATE TABLE HJ6_AVANZASYS (Id varchar(20), CodigoOrden varchar(20), CodigoArticulo varchar(20), Cantidad decimal(18,3), Cantidad2Ud decimal(18,3), Preseleccion int, " &
                  "FechaProduccion datetime, FechaCaducidad datetime, FechaConsumo datetime, LoteProduccion varchar(20), Terminal varchar(10), StrId varchar(20), StrFecha varchar(20))")
            b.Sql("INSERT INTO HJ6_AVANZASYS (Id, CodigoOrden, CodigoArticulo, Cantidad, Cantidad2Ud, Preseleccion, FechaProduccion, FechaCaducidad, LoteProduccion, Terminal) " &
                  "VALUES ('AV1', '" & cod & "', 'HJ6A', 2, 12.5, 1, '" & Format(Today, "yyyy-MM-dd") & "', '" & Format(Today.AddDays(20), "yyyy-MM-dd") & "', 'LHJ6', 'T1')")
            Parametros(b, {"AvanzasysTablaAlbV", "HJ6_AVANZASYS"})
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            DirectCast(Base027.Ctl(l, "CoPreparados"), ComboBox).SelectedIndex = 2 ' Todos: its orders are open
            ' The list on another client; the client typed, the import then refills it on HJ6.
            Escribir(l, "TCliente", "HJ6X")
            Base027.Llamar(l, "RellenaLV")
            Escribir(l, "TCliente", "HJ6")
            Base027.Clic(Base027.Ctl(l, "ImportarRegistrosAvanzasysMenuItem"))
            Dim id = b.Valor("SELECT StrId FROM HJ6_AVANZASYS WHERE Id='AV1'")
            Assert.True(id <> "", String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(cod & "|HJ6A|LHJ6|Expedicion", b.Valor("SELECT COD_PEDIDO_VENTA || '|' || COD_ARTICULO || '|' || LoteOrigen || '|' || Destino FROM ELEM_RECEPCION WHERE ID='" & id & "'"))
            Assert.Equal("HJ6A:12.5", b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO || ':' || KG_REAL, ',') FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
            Assert.Equal(1, Vista(l).RowCount)
            Assert.Equal(cod, Vista(l).GetDataRow(0)("COD_PEDIDO").ToString)
            Parametros(b, {"AvanzasysTablaAlbV", Nothing})
            b.Sql("DROP TABLE HJ6_AVANZASYS")
            ' Informes › Definidos con Str-Informes (headers and lines): the AV report chosen prints.
            Informe(b, "AVHJ6", docs.TablaAlbVCab, "COD_PEDIDO")
            For Each item In {"InformesStrInformesToolStripMenuItem", "InformesStrInformesLineasMenuItem"}
                b.Dialogos.Acciones("FSeleccionaInforme") = Sub(s)
                                                                Dim g = DirectCast(Base027.Ctl(s, "Grid"), DataGridView)
                                                                Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells("INFORME").Value.ToString = "AVHJ6")
                                                                g.ClearSelection()
                                                                g.CurrentCell = r.Cells(0)
                                                                r.Selected = True
                                                                Base027.Clic(Base027.Ctl(s, "BAceptar"))
                                                            End Sub
                Dim antes = Base027.Trabajos()
                Base027.Clic(Base027.Ctl(l, item))
                Esperar(antes + 1)
                Assert.True(antes + 1 = Base027.Trabajos(), item & ": " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            l.Close()
        End Using
    End Sub

    ' The purchase list on supplier HJ6P's order HJ6-1, selected: Selección › Imprimir › Albarán de
    ' proveedor, Orden de compra and Lista de elementos each print once in their format; Firmar
    ' aprobación, with ADMIN's PIN typed, signs the order in S_PIN and clears it from those pending.
    <Fact>
    Public Sub Compras_SeleccionImprimirYFirmarAprobacion()
        Using b As New Base027
            Dim cab = StrTrazabilidad.StrT.Doc.AlbC.Tabla("C")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='HJ6P'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('HJ6P', 'Proveedor hj', 'A')")
            b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO='HJ6-1'")
            b.Sql("INSERT INTO " & cab & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, TIPO, FIRMAS_PTES_APR) " &
                  "VALUES ('HJ6-1', 'PA', 6, 'EMP1', '" & b.ST.Core.Sistema.Empresa.Delegacion & "', '" & Today.Year & "', 'HJ6P', '" & Format(Today, "yyyy-MM-dd") & "', 'D', 'ADMIN')")
            Informe(b, "HJ6C", cab, "COD_PEDIDO")
            Parametros(b, {"AlbCFmtAlbaran", "HJ6C"}, {"AlbCFmtOrdenCompra", "HJ6C"}, {"AlbCFmtListaPesadas", "HJ6C"})
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbCLista")
            Ctrl(l, "TTercero").Text = "HJ6P"
            Base027.Llamar(l, "RellenaLV")
            Todas(l)
            For Each item In {"SelImprimirAlbCMenu", "SelImprimirOrdenCompraMenu", "SelImprimirListaElementosMenu"}
                b.Dialogos.Acciones("FOpcionesImpresion") = Sub(o) Base027.Clic(Base027.Ctl(o, "BAceptar"))
                Dim antes = Base027.Trabajos()
                Base027.Clic(Base027.Ctl(l, item))
                Esperar(antes + 1)
                Assert.True(antes + 1 = Base027.Trabajos(), item & ": " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            Parametros(b, {"AlbCFmtAlbaran", Nothing}, {"AlbCFmtOrdenCompra", Nothing}, {"AlbCFmtListaPesadas", Nothing})
            ' Firmar aprobación: the PIN asked and typed.
            Dim sis = b.ST.Core.dbComunes
            NorsaNia.__PIN.__ComprobarEstructuraPin(sis, "S_PIN")
            sis.EjecutarSql("DELETE FROM S_PIN WHERE Documento='PedC' AND Codigo='HJ6-1'", False)
            sis.EjecutarSql("UPDATE S_Usuarios SET Pin='4321' WHERE Usuario='ADMIN'", False)
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, "4321")
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "FirmarAprobacionMenuItem"))
            Base027.Pausa()
            sis.EjecutarSql("UPDATE S_Usuarios SET Pin=NULL WHERE Usuario='ADMIN'", False)
            Assert.True("ADMIN|1" = SL.__DB.__A_Texto(sis.DimeValorCampo("SELECT Usuario || '|' || COUNT(Huella) FROM S_PIN WHERE Documento='PedC' AND Codigo='HJ6-1'")), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("ADMIN|", b.Valor("SELECT IFNULL(FIRMAS_VALIDAS,'') || '|' || IFNULL(FIRMAS_PTES_APR,'') FROM " & cab & " WHERE COD_PEDIDO='HJ6-1'"))
            l.Close()
        End Using
    End Sub

    ' The profiles still to sign an order's invoice are kept when its pending signatures are worked
    ' out again.
    <Fact>
    Public Sub Compras_FirmasPendientesConservaLasDeFactura()
        Using b As New Base027
            Dim cab = StrTrazabilidad.StrT.Doc.AlbC.Tabla("C")
            b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO='FP7-1'")
            b.Sql("INSERT INTO " & cab & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, TIPO, FIRMAS_PTES_APR, FIRMAS_PTES_FRA) " &
                  "VALUES ('FP7-1', 'PA', 7, 'EMP1', '" & b.ST.Core.Sistema.Empresa.Delegacion & "', '" & Today.Year & "', 'FP7P', '" & Format(Today, "yyyy-MM-dd") & "', 'D', 'ADMIN', 'JEFE')")
            StrTrazabilidad.StrT.Utilidades.Firma.FirmasPendientes(StrTrazabilidad.StrT.Utilidades.Firma.TiposDoc.PedC, "FP7-1")
            Dim firmas = b.Valor("SELECT IFNULL(FIRMAS_PTES_APR,'') || '|' || IFNULL(FIRMAS_PTES_FRA,'') FROM " & cab & " WHERE COD_PEDIDO='FP7-1'")
            b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO='FP7-1'")
            Assert.Equal("ADMIN|JEFE", firmas)
        End Using
    End Sub

    ' The weighing list of a purchase order printed in its format (AlbCFmtListaPesadas) tells that
    ' it printed.
    <Fact>
    Public Sub Compras_ListaDePesadasImpresa_DiceQueSeImprimio()
        Using b As New Base027
            Dim cab = StrTrazabilidad.StrT.Doc.AlbC.Tabla("C")
            b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO='HJ8-1'")
            b.Sql("INSERT INTO " & cab & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, TIPO) " &
                  "VALUES ('HJ8-1', 'PA', 8, 'EMP1', '" & b.ST.Core.Sistema.Empresa.Delegacion & "', '" & Today.Year & "', 'HJ8P', '" & Format(Today, "yyyy-MM-dd") & "', 'D')")
            Informe(b, "HJ8C", cab, "COD_PEDIDO")
            Parametros(b, {"AlbCFmtListaPesadas", "HJ8C"})
            Dim conf As New DrameZa.ControlImpresion.ConfiguracionImpresion
            b.Dialogos.Acciones("FOpcionesImpresion") = Sub(o) Base027.Clic(Base027.Ctl(o, "BAceptar"))
            Assert.True(DrameZa.ControlImpresion.FijarOpcionesImpresion(conf))
            Dim antes = Base027.Trabajos()
            Dim impresa = StrTrazabilidad.StrT.Doc.AlbC.ImprimeListaPesadas("HJ8-1", conf, True)
            Esperar(antes + 1)
            Parametros(b, {"AlbCFmtListaPesadas", Nothing})
            Assert.True(antes + 1 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
            Assert.True(impresa)
        End Using
    End Sub

End Class
