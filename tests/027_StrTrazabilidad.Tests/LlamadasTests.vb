''' <summary>
''' Deleting elements by scanning (FrmOpElementosBorrar, as INICIAR:ELEMENTOS:BORRAR opens it), a
''' route deleted from its master (Datos básicos de VENTAS › Rutas) and a master deleted by id, a
''' customer offer of typed lines (FDoc, Ventas › Ofertas › Nueva) saved and totalled, a pallet closed
''' as INICIAR:ETI:PALE closes it, and the preparation labels of a group of orders (FExpeSalaEti).
''' </summary>
Public Class LlamadasTests

    ' An unknown ID scanned is not deleted nor counted; the element's ID is.
    <Fact>
    Public Sub BorrarElementos_UnIdDesconocidoNoSeCuenta_YElDelElementoSeBorra()
        ' The Using block disposes b at End Using, also when an assertion fails.
        Using b As New Base027
            ' Both IDs are deleted first, so a row left by an earlier run cannot make the unknown
            ' ID known or collide with the insert that follows.
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('2612158600001','2612158600009')")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, TipoRegistro) VALUES ('2612158600001', 'A1', 10, 1, 'Recepcion')")
            Dim vistos As New List(Of String)
            ' The action is registered under the form's name before the call below opens that
            ' form; the lambda writes into vistos, which the assertions read afterwards.
            b.Dialogos.Acciones("FrmOpElementosBorrar") =
                Sub(f)
                    ' The order matters: the unknown ID goes first, so its counter still reads 0,
                    ' and the real one then brings it to 1.
                    For Each id In {"2612158600009", "2612158600001"}
                        Escribir(f, "TId", id)
                        ' OnKeyDown is Protected, so it is reached by reflection with Instance Or
                        ' NonPublic; Invoke dispatches to the control's override, as a real Enter
                        ' key would.
                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Ctrl(f, "TId"), {New KeyEventArgs(Keys.Enter)})
                        ' The info label and the counter are taken right after each Enter, so each
                        ' entry pairs a message with the count at that moment, for example
                        ' "BORRADO 2612158600001|1".
                        vistos.Add(Ctrl(f, "LInfo").Text & "|" & Ctrl(f, "LCont").Text)
                    Next
                    f.Close()
                End Sub
            b.ST.Core.Empresa.ProduccionElementos.WinPantallaBorrarElementos()
            ' The first entry is checked only by its start and its "|0" end, since only that part
            ' of its text is fixed; the failure message joins the collected labels and the dialogs
            ' seen.
            Assert.True(vistos.Count = 2 AndAlso vistos(0).StartsWith("No se borró 2612158600009") AndAlso vistos(0).EndsWith("|0") AndAlso vistos(1) = "BORRADO 2612158600001|1",
                        String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' The table is checked as well, so a label saying BORRADO without the row being gone
            ' still fails.
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE ID='2612158600001'"))
        End Using
    End Sub

    ' The routes' master deletes route W86R (Borrar asks first); a master with an id (return reasons) still deletes by it.
    <Fact>
    Public Sub Rutas_BorrarUnaRuta_YUnMaestroPorId()
        Using b As New Base027
            ' Each master row is deleted before it is inserted, so a rerun starts from the same
            ' single row.
            b.Sql("DELETE FROM TB_RUTAS WHERE Cod_Ruta='W86R'")
            b.Sql("INSERT INTO TB_RUTAS (Cod_Ruta, Descripcion) VALUES ('W86R', 'Ruta W86')")
            b.Sql("DELETE FROM TB_MotivosDevolucion WHERE Motivo='W86M'")
            b.Sql("INSERT INTO TB_MotivosDevolucion (Motivo, Nombre) VALUES ('W86M', 'Motivo W86')")
            ' Set once before both calls, so the same Yes answers the confirmation of each
            ' deletion.
            b.Dialogos.Respuesta = DialogResult.Yes
            Assert.True(b.ST.Core.Empresa.Rutas.BorrarWin("W86R"), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_RUTAS WHERE Cod_Ruta='W86R'"))
            ' IdMotivo is not given in the insert, so the value the database assigned is read back
            ' and converted from the returned string.
            Dim id = CInt(b.Valor("SELECT IdMotivo FROM TB_MotivosDevolucion WHERE Motivo='W86M'"))
            Assert.True(b.ST.Core.Empresa.MotivosDevolucion.BorrarWin(id), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_MotivosDevolucion WHERE Motivo='W86M'"))
        End Using
    End Sub

    ' Two articles typed in a new customer offer show their names and take their VAT types (21 and
    ' 10 %); the offer saves both lines and Calcular totals 100 + 50 + 21 + 5 = 176.
    <Fact>
    Public Sub OfertaACliente_DosLineasTecleadas_SeGrabanYTotalizan()
        Using b As New Base027
            b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva IN ('G','R')")
            ' Only P_IVA enters the expected total: 21 % of 100 is 21 and 10 % of 50 is 5; the
            ' P_RE values play no part in it.
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2), ('R', 'Reducido', 10, 1.4)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W86A','W86B')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta) VALUES ('W86A', 'Lomo W86', 'G'), ('W86B', 'Pan W86', 'R')")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W86K'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W86K', 'Clientes W86', 'C')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W86C'")
            ' SITUACION 'A' and the 'C' type created above give the offer an active customer to
            ' take.
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W86C', 'Cliente W86', 'W86K', 'A')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "OfeCNuevaMenuItem"))
            Dim f = Base027.Abierto("FDoc")
            Escribir(f, "TTercero", "W86C")
            Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
            ' Each triple is the article code, then the values for columns 10 and 14; their
            ' products, 10 × 10 = 100 and 10 × 5 = 50, are the bases of the expected 176.
            For Each l In {({"W86A", "10", "10"}), ({"W86B", "10", "5"})}
                Dim i = g.Rows.Add()
                ' The code goes through the cell's editing control and EndEdit, as typing does,
                ' and after that the name and VAT columns checked below are filled; columns 10 and
                ' 14 are set directly.
                g.CurrentCell = g(3, i)
                g.BeginEdit(True)
                g.EditingControl.Text = l(0)
                g.EndEdit()
                g(10, i).Value = l(1) : g(14, i).Value = l(2)
            Next
            ' Columns 4 and 23 hold the article name and the VAT type of each row.
            Assert.Equal("Lomo W86|G|Pan W86|R", String.Join("|", {g(4, 0).Value, g(23, 0).Value, g(4, 1).Value, g(23, 1).Value}))
            Base027.Clic(Base027.Ctl(f, "TSB_Calcular"))
            ' Both "176.00" and "176,00" are accepted, since the separator depends on the current
            ' culture.
            Assert.True(Ctrl(f, "LTotalEur").Text = "176.00" OrElse Ctrl(f, "LTotalEur").Text = "176,00", Ctrl(f, "LTotalEur").Text & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' LId holds the offer's id after the save; GROUP_CONCAT follows the order of the
            ' subquery, which sorts by Linea, so W86A comes before W86B.
            Assert.Equal("W86A|G,W86B|R", b.Valor("SELECT GROUP_CONCAT(CodArticulo || '|' || CodIva, ',') FROM (SELECT * FROM DocOfeVLin WHERE Id=" & Ctrl(f, "LId").Text & " ORDER BY Linea)"))
            f.Close()
        End Using
    End Sub

    ' INICIAR:ETI:PALE:{sscc}:{pedido}:::{formato}::0 ends the program once done, so its call is made
    ' here with the option's values in its order: the pallet's label goes to the workstation's label
    ' printer and, with CerrarPaletContEt, every element of the pallet takes the next ET counter.
    <Fact>
    Public Sub CerrarPalet_ComoLaOpcionEtiPale_ImprimeLaEtiquetaDelPalet()
        Using b As New Base027
            ' A new folder on each run, so only the files of this run are read.
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "palet-" & Guid.NewGuid.ToString("N"))
            ' The process gets port 9100 and the folder as arguments; the files that appear in the
            ' folder are what the label check reads.
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            ' Finally undoes the config row and stops the process even when an assertion fails.
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W92L'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W92L', 'Lomo W92')")
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_PALET='384360000000000924'")
                ' The two elements share pallet and lot; net is (10.5 − 0.5) + (12 − 0.5) = 21.5
                ' and bultos 1 + 1 = 2, which is "W92L 2 21.50" on the expected label.
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, COD_PALET, LOTE, NUM_BULTOS) VALUES ('W92E1', 'W92L', 10.5, 0.5, '384360000000000924', '7', 1), ('W92E2', 'W92L', 12, 0.5, '384360000000000924', '7', 1)")
                b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='W92P'")
                b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, NOMBRE_TERCERO) VALUES ('W92P', 'W92C', 'Cliente W92')")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='W92PAL'")
                ' CH_PALETS = 1 marks the label as a pallet label; the braces are the fields
                ' filled at print time.
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PALETS) VALUES ('W92PAL', 'Palet', '^XA^FD{SSCC} {CLIENTE} {GRUP_COD01} {GRUP_UDS01} {GRUP_NETO01}^FS^XZ', 1)")
                b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='ET'")
                ' The ET counter is left at 41 for the current year, so the next value, 42, is the
                ' one expected on both elements.
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('ET', 'EMP1', '01', '" & Today.Year & "', 'ET', 41)")
                ' '*' in Perfil, Usuario and Puesto makes the row apply to any profile, user and
                ' station.
                b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('CerrarPaletContEt', '1', '*', '*', '*')")
                ' Set right after TB_CONFIG is changed, here and in Finally, together with each
                ' change to the parameters.
                b.ST.Core.IniciarParametros = True
                Assert.True(b.ST.Core.Empresa.ProduccionAgrupaciones.CerrarPalet("384360000000000924", False, "W92P", "", "", False, "W92PAL", "", True), String.Join(" / ", b.Dialogos.Vistos))
                ' The wait leaves time for the printer process to write its file before the folder
                ' is listed.
                Base027.Pausa(500)
                ' Commas are turned into points, so 21.50 matches whichever decimal separator the
                ' label was printed with.
                Assert.Equal({"^XA^FD384360000000000924 Cliente W92 W92L 2 21.50^FS^XZ"}, IO.Directory.GetFiles(carpeta).Select(Function(a) IO.File.ReadAllText(a).Replace(",", ".")).ToArray())
                ' GROUP_CONCAT's default separator is a comma, so "42,42" means both elements got
                ' 42.
                Assert.Equal("42,42", b.Valor("SELECT GROUP_CONCAT(CONT_ET) FROM ELEM_RECEPCION WHERE COD_PALET='384360000000000924'"))
            Finally
                ' Removing the row keeps CerrarPaletContEt from reaching the tests that follow.
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='CerrarPaletContEt'")
                b.ST.Core.IniciarParametros = True
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' Ventas › Pedidos › Generar etiquetas, tab Grupo de pedidos, with the Cliente box at its "*": the
    ' preparation label of each line of the day's orders of two customers goes to the label printer,
    ' and the lines are marked labelled.
    <Fact>
    Public Sub EtiquetasDePreparacion_ClienteTodos_ImprimeLasDeCadaPedidoDelGrupo()
        Using b As New Base027
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "prep-" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W92L'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W92L', 'Lomo W92')")
                b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO IN ('W92A','W92B')")
                ' A_Fecha writes today's date as the database expects, so both orders fall on the
                ' day the group run picks up.
                b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, NOMBRE_TERCERO, FECHA_ENTREGA) VALUES ('W92A', 'W92C', 'Cliente W92', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & "), ('W92B', 'W92D', 'Bar W92', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ")")
                b.Sql("DELETE FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO IN ('W92A','W92B')")
                ' One line per order, with weights 5 and 3, which print as NETO 5.00 and 3.00.
                b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, Peso, UDS) VALUES ('W92A', 1, 'W92L', 5, 1), ('W92B', 1, 'W92L', 3, 1)")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='W92PRE'")
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PICKING) VALUES ('W92PRE', 'Preparación', '^XA^FD{CLIENTE} {CodArticulo} {NETO}^FS^XZ', 1)")
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(m, "GenerarEtiquetasArticulosAPrepararMenuItem"))
                Dim f = Base027.Abierto("FExpeSalaEti")
                ' Index 1 is the Grupo de pedidos tab.
                DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedIndex = 1
                Assert.Equal("*", Ctrl(f, "TCliente").Text)
                ' The range W92A to W92B covers exactly the two orders of this test.
                Escribir(f, "TPedidoDesde", "W92A")
                Escribir(f, "TPedidoHasta", "W92B")
                SW.Form.Control.Combo.Situar(Base027.Ctl(f, "CoEtiqueta"), "W92PRE")
                Base027.Clic(Base027.Ctl(f, "TSB_SacarEtiquetas"))
                Base027.Pausa(500)
                ' The files are sorted by name, so the comparison does not depend on the order in
                ' which the folder lists them.
                Assert.Equal({"^XA^FDCliente W92 W92L 5.00^FS^XZ", "^XA^FDBar W92 W92L 3.00^FS^XZ"}, IO.Directory.GetFiles(carpeta).OrderBy(Function(a) a).Select(Function(a) IO.File.ReadAllText(a).Replace(",", ".")).ToArray())
                ' N_ETI_PREP reads 1 on the single line of each order once it has been labelled.
                Assert.Equal("W92A|1,W92B|1", b.Valor("SELECT GROUP_CONCAT(COD_PEDIDO || '|' || N_ETI_PREP) FROM (SELECT * FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO IN ('W92A','W92B') ORDER BY COD_PEDIDO)"))
                f.Close()
            Finally
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' A group run answered "not all went well" and "print them again": the labelled mark is cleared on
    ' the lines of this run only; the line of another order, labelled by another station while the
    ' question was up, keeps its mark.
    <Fact>
    Public Sub EtiquetasDePreparacion_VolverASacar_NoLimpiaLasDeOtroPuesto()
        Using b As New Base027
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "prep-" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W93L'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W93L', 'Lomo W93')")
                b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO IN ('W93A','W93Z')")
                b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, NOMBRE_TERCERO, FECHA_ENTREGA) VALUES ('W93A', 'W93C', 'Cliente W93', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & "), ('W93Z', 'W93D', 'Bar W93', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ")")
                b.Sql("DELETE FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO IN ('W93A','W93Z')")
                b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, Peso, UDS) VALUES ('W93A', 1, 'W93L', 5, 1), ('W93Z', 1, 'W93L', 3, 1)")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='W93PRE'")
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PICKING) VALUES ('W93PRE', 'Preparación', '^XA^FD{CLIENTE} {CodArticulo} {NETO}^FS^XZ', 1)")
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(m, "GenerarEtiquetasArticulosAPrepararMenuItem"))
                Dim f = Base027.Abierto("FExpeSalaEti")
                DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedIndex = 1
                Escribir(f, "TPedidoDesde", "W93A")
                ' The range ends at W93A, so W93Z is outside this run and its mark comes only from
                ' the update inside the dialog action.
                Escribir(f, "TPedidoHasta", "W93A")
                SW.Form.Control.Combo.Situar(Base027.Ctl(f, "CoEtiqueta"), "W93PRE")
                ' The action runs while the message box is up: it marks W93Z as if another station
                ' had labelled it, answers this box No and leaves Yes ready for the next question.
                b.Dialogos.Acciones("MessageBoxForm") = Sub(x)
                                                            ' The mark is set one minute ahead, so it falls
                                                            ' after the run started.
                                                            b.Sql("UPDATE TB_ELEM_PEDIDO SET ETI_PREP=" & b.ST.Core.dbE.SQL.A_Fecha(Now.AddMinutes(1)) & " WHERE COD_PEDIDO='W93Z'")
                                                            b.Dialogos.Respuesta = DialogResult.Yes
                                                            x.DialogResult = DialogResult.No
                                                            x.Close()
                                                        End Sub
                Base027.Clic(Base027.Ctl(f, "TSB_SacarEtiquetas"))
                Base027.Pausa(500)
                ' The affected-records message has to appear among the dialogs seen, which shows
                ' the clearing step ran.
                Assert.True(b.Dialogos.Vistos.Any(Function(v) v.Contains("REGISTROS AFECTADOS")), String.Join(" / ", b.Dialogos.Vistos))
                ' W93Z must keep its ETI_PREP after the clearing.
                Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO='W93Z' AND ETI_PREP IS NOT NULL"))
                f.Close()
            Finally
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

End Class
