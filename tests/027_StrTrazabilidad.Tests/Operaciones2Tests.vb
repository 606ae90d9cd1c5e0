''' <summary>
''' The operations hub (FrmOperaciones): its buttons and option checks, clicked as the user does.
''' </summary>
Public Class Operaciones2Tests

    ' Each button opens its screen (a modal window, known by its title); Grupo operarios keeps the
    ' operators chosen and shows them; the Despiece option checks show and hide their panel or button.
    <Fact>
    Public Sub Operaciones_BotonesYOpciones()
        Using b As New Base027
            ' Deleting both codes first lets the test run again, so the rows below start fresh
            ' instead of adding to leftovers from an earlier run.
            b.Sql("DELETE FROM PERSONAL WHERE COD_PERSONAL IN ('W39O1','W39O2')")
            For Each c In {"W39O1", "W39O2"}
                ' c.Substring(3) drops the first three characters, so "W39O1" stores "O1" in
                ' Cod_Pesonal and the full code in COD_PERSONAL; Nombre becomes "Operario W39O1"
                ' and CH_DESHUESADOR is 1.
                b.Sql("INSERT INTO PERSONAL (Cod_Pesonal, COD_PERSONAL, Nombre, CH_DESHUESADOR) VALUES ('" & c.Substring(3) & "', '" & c & "', 'Operario " & c & "', 1)")
            Next
            ' Mostrar shows the hub built on the test's core, and every button, label and check
            ' below is looked up by name on the form it returns.
            Dim op = b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core))
            ' Each pair is a button name and the title text its screen should show; the two "Nº de
            ' pedido" entries are matched by containment rather than by prefix, as the assertion
            ' below does.
            For Each boton In {({"BSacInfoGanaderos", "Información de sacrificio:"}), ({"BDespojosPZ", "Operaciones de pesaje:"}),
                               ({"BDespojosPT", "Operaciones de pesaje:"}), ({"BDespiecePlanificacion", "Órdenes de producción:"}),
                               ({"BCYE_PantallaGeneral", "Producción:"}), ({"BCYE_PlanPT", "Órdenes de producción:"}),
                               ({"BCYE_Encajado", "Encajado de carros de vianda:"}), ({"BCYE_Enfardado", "Enfardado de fiambres:"}),
                               ({"BCYE_PaletizadoAutomatico", "Paletizado automático:"}), ({"BCYE_PT", ":    SSCC del palet"}),
                               ({"BSgaPuntosDecision", "Puntos de decisión:"}), ({"BExpComprobarCodigos", "Comprobar artículos de expedición:"}),
                               ({"BExpedicionPorId", "Nº de pedido"}), ({"BExpedicionPesaje", "Nº de pedido"}),
                               ({"BExpMedianteEtiPedido", "Expedición mediante etiquetas de pedido:"})}
                ' Counting Vistos before the click makes the check read only titles recorded after
                ' it; without this, a title from an earlier button could satisfy a later one.
                Dim antes = b.Dialogos.Vistos.Count
                Base027.Clic(Base027.Ctl(op, boton(0)))
                ' The check comes after Pausa, so whatever the click showed up to that point is
                ' already in Vistos.
                Base027.Pausa()
                ' A title passes if it starts with the expected text, or, when the expected text
                ' starts with "Nº", if it contains it anywhere; on failure the message names the
                ' button and lists every title seen after its click.
                Assert.True(b.Dialogos.Vistos.Skip(antes).Any(Function(v) v.StartsWith(boton(1)) OrElse (boton(1).StartsWith("Nº") AndAlso v.Contains(boton(1)))), boton(0) & ": " & String.Join(" / ", b.Dialogos.Vistos.Skip(antes)))
            Next
            ' Grupo operarios: two operators picked.
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    ' "W39O" is the shared start of both inserted codes,
                                                    ' so the grid is expected to hold W39O1 and W39O2
                                                    ' when SelectAll runs.
                                                    DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "W39O"
                                                    DirectCast(Base027.Ctl(s, "Grid"), DataGridView).SelectAll()
                                                    ' Aceptar is run by name through Llamar, and
                                                    ' DialogResult is then set to OK so the hub treats
                                                    ' the window as accepted.
                                                    Base027.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            ' This click opens FSeleccion, where the action set above fills and accepts it.
            Base027.Clic(Base027.Ctl(op, "BGrupoOperarios"))
            Base027.Pausa()
            ' Sorting Operarios first makes the check independent of the order in which the grid
            ' returned the selection.
            Assert.Equal({"W39O1", "W39O2"}, b.ST.Core.Empresa.Produccion.Productividad.Operarios.OrderBy(Function(x) x))
            ' The label puts a dash before each code, so two operators give "-W39O1-W39O2".
            Assert.Equal("-W39O1-W39O2", Texto(op, "LGrupoOperarios"))
            ' Clearing Operarios stops the chosen group from carrying over to anything else that
            ' runs on b.ST.Core.
            b.ST.Core.Empresa.Produccion.Productividad.Operarios = Nothing
            ' Opciones: each Despiece check shows or hides its panel or button.
            Dim o = DirectCast(op, StrTrazabilidad.FrmOperaciones)
            ' In WinForms, Visible reads false while a parent is hidden, so the Despiece tab is
            ' selected first; otherwise every panel on it would read as hidden.
            o.XtraTabC.SelectedTabPage = o.XtraTabPageDespiece
            ' Each pair is an option check and the panel or button whose visibility it drives.
            For Each par In {({"ChDesProcesosPrevios", "PanelDespiecePocesosPrevios"}), ({"ChDesMP", "PanelDespieceMP"}), ({"ChDesPZ", "PanelDespiecePZ"}),
                             ({"ChDesPT", "PanelDespiecePT"}), ({"ChDesMP_Parcial", "BMP_Parcial"}), ({"ChDesMP_Completo", "BMP_Completo"}),
                             ({"ChDesMP_Palets", "BMP_Palets"}), ({"ChDesMpAsignarOperario", "BDesMpAsignarOperario"}), ({"ChDesPT_PaletMonolote", "BPT_PaletMonolote"}),
                             ({"ChDesPT_PaletMultilote", "BPT_PaletMultilote"}), ({"ChFoss", "BFoss"}), ({"ChDesClasificador", "BDesClasificador"})}
                Dim ch = DirectCast(Base027.Ctl(o, par(0)), DevExpress.XtraEditors.CheckEdit)
                ' Each check is set off and then on, so every target is tested both hidden and
                ' shown, not in one state only.
                For Each v In {False, True}
                    ch.Checked = v
                    ' The assertion message is the check's name, which identifies the failing
                    ' pair.
                    Assert.True(v = Ctrl(o, par(1)).Visible, par(0))
                Next
            Next
            ' The hub is closed while b is still alive.
            op.Close()
        End Using
    End Sub

    ' Recepción › Rec. una expedición de otra delegación: a closed shipment of company EMP2 (Empresa2,
    ' made from the shipped schema) to this company as its customer (Cliente_EMP2) is chosen and
    ' imported as a purchase note of the supplier CodPro_EMP2 names: its line under our code for
    ' EMP2's article (an alternative code of Articulos for EMP2), and its packing-list element now
    ' stock of that note in the UbicacionMP location, under our code as well.
    <Fact>
    Public Sub Recepcion_ExpedicionDeOtraDelegacion_CreaElAlbaranDeCompraYSuStock()
        Using b As New Base027
            ' Empresa2() is paired with Empresa2(False) near the end, which runs only after the
            ' hub has been closed.
            b.Empresa2()
            ' This separate connection writes the remote company's side: the article, a closed
            ' order, its line and the packing-list element.
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            e2.EjecutarSql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE) VALUES ('W4MR', 'Lomo remoto')", False)
            ' FECHA_CIERRE is filled, so this is the closed shipment, and its customer W4MC is the
            ' value given to Cliente_EMP2 below.
            e2.EjecutarSql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, SIGES_CDSERIE, SIGES_CDNUMERO, COD_TERCERO, NOMBRE_TERCERO, FECHA_ENTREGA, FECHA_CIERRE, TOTAL_UDS, TOTAL_KGS) VALUES ('W4MV1', 'V', '1', 'W4MC', 'Delegacion 1', GETDATE(), GETDATE(), 2, 20.5)", False)
            e2.EjecutarSql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, CONCEPTO, DESCRIPCION, UD_REAL, KG_REAL, Precio) VALUES ('W4MV1', 1, 'W4MR', 'Lomo', 'Lomo remoto', 2, 20.5, 3)", False)
            e2.EjecutarSql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, COD_PEDIDO_VENTA, LIN_PEDIDO, Cantidad, LoteOrigen, COD_UBICACION) VALUES ('W4ME1', 'W4MR', 'W4MV1', 1, 20.5, 'L4M', 'EXP')", False)
            ' The remote connection is closed before the hub starts reading Empresa2.
            e2.Conexion.Close()
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W4P'")
            ' The supplier type's SERIE_ALBARAN W4 is the series whose counter is inserted below.
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('W4P', 'Delegaciones', 'P', 'W4')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W4MP'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W4MP', 'Delegacion 2', 'W4P', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='W4ML'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE, TIPO_PRECIO) VALUES ('W4ML', 'Lomo', 0)")
            b.Sql("DELETE FROM UT_CodigosAlternativos WHERE CodigoOrigen='W4ML'")
            ' This alternative code, of type EMP2 in the Articulos master, links our W4ML to the
            ' remote W4MR; the imported line and stock are checked under W4ML.
            b.Sql("INSERT INTO UT_CodigosAlternativos (Maestro, Tipo, CodigoOrigen, CodigoAlternativo) VALUES ('Articulos', 'EMP2', 'W4ML', 'W4MR')")
            b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC' AND Serie='W4'")
            ' The counter for Tipo AC and series W4 starts NUMERO at 0, so the note's number is
            ' drawn from a known state.
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'W4', 'EMP1', '01', '9999', 0, 0, 1)")
            ' W4ME1 is removed from our own ELEM_RECEPCION because the import is expected to
            ' create it here; a leftover row would make the final check meaningless.
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='W4ME1'")
            ' These parameters name the supplier and its type, the customer code the remote
            ' shipment uses, and the location for the received stock.
            Parametros(b, {"CodPro_EMP2", "W4MP"}, {"TipoPro_EMP2", "W4P"}, {"Cliente_EMP2", "W4MC"}, {"UbicacionMP", "W4U"})
            Dim op = b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core))
            b.Dialogos.Acciones("FEmpresaSeleccionar") = Sub(d)
                                                             ' In the company picker, the ListView item whose
                                                             ' text is EMP2 is selected and the window is
                                                             ' accepted.
                                                             CerradorDialogos.Todos(d).OfType(Of ListView).First.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "EMP2").Selected = True
                                                             Base027.Clic(d.AcceptButton)
                                                         End Sub
            ElegirEnLista(b, "W4MV1")
            ' Yes to "¿Está seguro de que desea importar el albarán W4MV1?".
            b.Dialogos.Respuesta = DialogResult.Yes
            ' Every handler and the Yes answer are set before this click, because the dialogs open
            ' while it runs.
            Base027.Clic(Base027.Ctl(op, "BRecExpedicionDeOtraDelegacion"))
            Base027.Pausa()
            op.Close()
            ' The parameters are reset, and the second company released, before any assertion, so
            ' a failing check cannot leave them set.
            Parametros(b, {"CodPro_EMP2", Nothing}, {"TipoPro_EMP2", Nothing}, {"Cliente_EMP2", Nothing}, {"UbicacionMP", Nothing})
            b.Empresa2(False)
            ' The new purchase note is found by its supplier and supplier type.
            Dim cod = b.Valor("SELECT COD_PEDIDO FROM TB_ALBC_CAB WHERE COD_TERCERO='W4MP' AND TIPO_TERCERO='W4P'")
            ' An empty code means no note was created; the message then lists every dialog title
            ' seen.
            Assert.True(cod <> "", String.Join(" / ", b.Dialogos.Vistos))
            ' Val turns the stored weight into a number, so a stored 20.50 prints as 20.5 and the
            ' expected text is "W4ML 20.5".
            Assert.Equal("W4ML 20.5", b.Valor("SELECT COD_ARTICULO FROM TB_ALBC_LIN WHERE COD_PEDIDO='" & cod & "'") & " " & Val(b.Valor("SELECT KG_REAL FROM TB_ALBC_LIN WHERE COD_PEDIDO='" & cod & "'")))
            ' One concatenated string checks the moved element: it now belongs to the new note,
            ' sits in W4U, has ORIGEN Recepcion, carries our supplier and article, and its
            ' COD_PEDIDO_VENTA is null.
            Assert.Equal(cod & " W4U Recepcion W4MP W4ML", b.Valor("SELECT CodPedidoCompra+' '+COD_UBICACION+' '+ORIGEN+' '+PROVEEDOR+' '+COD_ARTICULO FROM ELEM_RECEPCION WHERE ID='W4ME1' AND COD_PEDIDO_VENTA IS NULL"))
        End Using
    End Sub

    ' Rec. una expedición de otra delegación: a shipment once imported is not offered again, so it
    ' cannot be imported twice.
    <Fact>
    Public Sub Recepcion_ExpedicionDeOtraDelegacion_YaImportadaNoSeOfreceOtraVez()
        Using b As New Base027
            b.Empresa2()
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            e2.EjecutarSql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE) VALUES ('W5MR', 'Lomo remoto')", False)
            e2.EjecutarSql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, SIGES_CDSERIE, SIGES_CDNUMERO, COD_TERCERO, NOMBRE_TERCERO, FECHA_ENTREGA, FECHA_CIERRE, TOTAL_UDS, TOTAL_KGS) VALUES ('W5MV1', 'V', '1', 'W5MC', 'Delegacion 1', GETDATE(), GETDATE(), 2, 20.5)", False)
            e2.EjecutarSql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, CONCEPTO, DESCRIPCION, UD_REAL, KG_REAL, Precio) VALUES ('W5MV1', 1, 'W5MR', 'Lomo', 'Lomo remoto', 2, 20.5, 3)", False)
            ' This test inserts no remote packing-list element and sets no UbicacionMP; only the
            ' header and its line must be imported.
            e2.Conexion.Close()
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W5P'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('W5P', 'Delegaciones', 'P', 'W5')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W5MP'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W5MP', 'Delegacion 2', 'W5P', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='W5ML'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE, TIPO_PRECIO) VALUES ('W5ML', 'Lomo', 0)")
            b.Sql("DELETE FROM UT_CodigosAlternativos WHERE CodigoOrigen='W5ML'")
            b.Sql("INSERT INTO UT_CodigosAlternativos (Maestro, Tipo, CodigoOrigen, CodigoAlternativo) VALUES ('Articulos', 'EMP2', 'W5ML', 'W5MR')")
            b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC' AND Serie='W5'")
            b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'W5', 'EMP1', '01', '9999', 0, 0, 1)")
            ' The customer W5MC set here is the customer of the remote shipment W5MV1.
            Parametros(b, {"CodPro_EMP2", "W5MP"}, {"TipoPro_EMP2", "W5P"}, {"Cliente_EMP2", "W5MC"})
            Dim op = b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core))
            ' The picker action is kept in a variable so the same choice of EMP2 can be set again
            ' for the second opening.
            Dim emp2 As Action(Of Form) = Sub(d)
                                              CerradorDialogos.Todos(d).OfType(Of ListView).First.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "EMP2").Selected = True
                                              Base027.Clic(d.AcceptButton)
                                          End Sub
            b.Dialogos.Acciones("FEmpresaSeleccionar") = emp2
            ElegirEnLista(b, "W5MV1")
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(op, "BRecExpedicionDeOtraDelegacion"))
            Base027.Pausa()
            ' The count is taken right after the first import, before the second opening could add
            ' another note.
            Dim importados = b.Valor("SELECT COUNT(*) FROM TB_ALBC_CAB WHERE COD_TERCERO='W5MP'")
            ' The import opened again: what its list offers.
            b.Dialogos.Acciones("FEmpresaSeleccionar") = emp2
            ' ofrecida stays empty if the list never opens, and then the final check fails as
            ' well.
            Dim ofrecida As String = ""
            ' On the second opening, the list only records whether W5MV1 is among its rows and
            ' closes without choosing anything, so nothing is imported twice by the test itself.
            b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                    Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                    ' Only the first column of each row is compared with
                                                    ' the shipment code.
                                                    ofrecida = If(Enumerable.Range(0, v.RowCount).Any(Function(i) v.GetDataRow(i)(0).ToString = "W5MV1"), "sí", "no")
                                                    f.Close()
                                                End Sub
            Base027.Clic(Base027.Ctl(op, "BRecExpedicionDeOtraDelegacion"))
            Base027.Pausa()
            op.Close()
            ' Parameters and the second company are reset before asserting, as in the previous
            ' test.
            Parametros(b, {"CodPro_EMP2", Nothing}, {"TipoPro_EMP2", Nothing}, {"Cliente_EMP2", Nothing})
            b.Empresa2(False)
            ' Exactly one note for W5MP after the first import shows the shipment was imported
            ' once.
            Assert.True("1" = importados, String.Join(" / ", b.Dialogos.Vistos))
            Assert.True("no" = ofrecida, ofrecida & ": " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
