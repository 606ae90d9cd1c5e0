Imports StrTrazabilidad.StrT

''' <summary>
''' The deposit of goods for customers (Depósito menu, INICIAR:DEPO:*), labels (INICIAR:ETIQUETAS)
''' and the A3ERP menu, through 027's own screens as FMain and its options open them: an entry of
''' two weighings for a customer, its balances, its exit and its invoice; then the rules those
''' jobs rest on.
''' </summary>
Public Class DepositoTests

    ' What the header window of a new deposit gets typed in before Aceptar (the layout's save).
    Private Shared Sub Cabecera(f As Form, valores As Dictionary(Of String, String))
        Dim layout = DirectCast(Base027.Ctl(f, "StrLayout"), NorsaNia.__Layout)
        For Each v In valores
            layout.DimeControl(v.Key).Text = v.Value
        Next
        Assert.True(layout.Grabar())
        f.DialogResult = DialogResult.OK
        f.Close()
    End Sub

    ' A deposit entry of two weighings for customer C1, as FMain's "Entrada a depósito" makes it;
    ' each weighing is what the weighing screen's F9 records for the deposit it was opened for.
    Private Shared Function Entrada(b As Base027, m As Form, cliente As String) As String
        Dim cod As String = ""
        b.Dialogos.Acciones("FEdicion") = Sub(f) Cabecera(f, New Dictionary(Of String, String) From {
                                              {"COD_DEPO", "DE-" & cliente}, {"TIPO_DOC", "E"}, {"SERIE", "DE"}, {"TIPO_TERCERO", "CLI"}, {"COD_TERCERO", cliente}, {"COD_CENTRO", "1"}})
        b.Dialogos.Acciones("FOpPesaje") = Sub(f)
                                               cod = CStr(Base027.Ctl(f, "z_CodDeposito"))
                                               Doc.Depo.GrabarElemDeposito(cod, Today, "A1", "Jamón", 20, 520, 10, "U1",,,, True)
                                               Doc.Depo.GrabarElemDeposito(cod, Today, "A2", "Paleta", 10, 310, 5, "U1",,,, True)
                                               f.Close()
                                           End Sub
        Base027.Llamar(m, "EntradaADepósitoToolStripMenuItem_Click", m, EventArgs.Empty)
        Return cod
    End Function

    <Fact>
    Public Sub Entrada_DosPesadas_DanLineasYSaldoDelCliente()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim cod = Entrada(b, m, "C1")
            Assert.True(cod <> "", String.Join(vbLf, b.Dialogos.Vistos))
            ' The entry's header defaults once the weighing screen closes: open, in euros, an entry.
            Assert.Equal("A", b.Valor("SELECT ESTADO FROM TB_DEPO_CAB WHERE COD_DEPO='" & cod & "'"))
            Assert.Equal("E", b.Valor("SELECT TIPO_MOV FROM TB_DEPO_CAB WHERE COD_DEPO='" & cod & "'"))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM TB_DEPO_LIN WHERE COD_DEPO='" & cod & "'"))
            Assert.Equal("800", b.Valor("SELECT SUM(KGS) FROM TB_DEPO_LIN WHERE COD_DEPO='" & cod & "'"))
            ' Depósito › Saldos por artículos: the customer holds both articles.
            Base027.Llamar(m, "SaldosPorArtículosToolStripMenuItem_Click", m, EventArgs.Empty)
            Dim saldos = Base027.Abierto("FDepoSaldos")
            Dim filas = DirectCast(DirectCast(Base027.Ctl(saldos, "Grid"), DataGridView).DataSource, DataTable).Select("COD_TERCERO='C1'")
            Assert.Equal({"A1", "A2"}, filas.Select(Function(r) r("COD_ARTICULO").ToString).OrderBy(Function(a) a))
            saldos.Close()
        End Using
    End Sub

    ' Depósito › Movimientos por artículos: each line of an entry is a row of its own.
    <Fact>
    Public Sub Movimientos_DeUnaEntrada_MuestranCadaLinea()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim cod = Entrada(b, m, "C4")
            Dim filas = -1
            b.Dialogos.Acciones("FDepoMovim") = Sub(f)
                                                   filas = DirectCast(DirectCast(Base027.Ctl(f, "Grid"), DataGridView).DataSource, DataTable).Select("COD_DEPO='" & cod & "'").Length
                                                   f.Close()
                                               End Sub
            Base027.Llamar(m, "MovimientosPorArtículosToolStripMenuItem_Click", m, EventArgs.Empty)
            Assert.Equal(2, filas)
        End Using
    End Sub

    ' An entry for C5 weighed in the weighing screen that FMain's Entrada a depósito opens (F9 on
    ' workstation 001's scale): its element is marked as in the deposit, so it is no own stock.
    <Fact>
    Public Sub Entrada_PesadaEnPantalla_NoEsStockPropio()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 12.5")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='A5'")
                b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE,TIPO_PRECIO,CH_DEPOSITO) VALUES ('A5','Lomo',0,1)")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='U5'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion,Nombre,CH_DEPOSITO) VALUES ('U5','Depósito 5',1)")
                b.Sql("DELETE FROM P_TiposRegistros WHERE TipoRegistro='PZ'")
                b.Sql("INSERT INTO P_TiposRegistros (TipoRegistro, Nombre) VALUES ('PZ', 'Pieza')")
                b.Dialogos.Acciones("FEdicion") = Sub(f) Cabecera(f, New Dictionary(Of String, String) From {
                                                      {"COD_DEPO", "DE-C5"}, {"TIPO_DOC", "E"}, {"SERIE", "DE"}, {"TIPO_TERCERO", "CLI"}, {"COD_TERCERO", "C5"}, {"COD_CENTRO", "1"}})
                ' The scale's record type is asked while the weighing screen starts: Pieza.
                Dim tipoElegido As Boolean
                b.Dialogos.Acciones("Form") = Sub(w)
                                                  tipoElegido = True
                                                  Base027.Clic(CerradorDialogos.Todos(w).OfType(Of Button).First(Function(x) x.Text.StartsWith("PZ")))
                                              End Sub
                Dim pesar As Action(Of Form) = Nothing
                pesar = Sub(p)
                            ' Until the screen has started (its record type and label asked, its states listed).
                            If Not tipoElegido OrElse DirectCast(Base027.Ctl(p, "CoEstado"), ComboBox).Items.Count = 0 Then
                                b.Dialogos.Acciones("FOpPesaje") = pesar
                                Return
                            End If
                            DirectCast(Base027.Ctl(p, "CoDetalleDestino"), ComboBox).SelectedValue = "U5"
                            ' The article typed, taken when typing pauses.
                            DirectCast(Base027.Ctl(p, "TCodArticulo"), Control).Text = "A5"
                            Base027.Llamar(p, "TimerArticulo_Tick", p, EventArgs.Empty)
                            DirectCast(Base027.Ctl(p, "CoEstado"), ComboBox).SelectedIndex = 0
                            Base027.Clic(Base027.Ctl(Base027.Ctl(p, "Visor1"), "BPeso"))
                            Base027.Clic(Base027.Ctl(p, "BGrabar"))
                            p.Close()
                        End Sub
                b.Dialogos.Acciones("FOpPesaje") = pesar
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Llamar(m, "EntradaADepósitoToolStripMenuItem_Click", m, EventArgs.Empty)
                Dim elem = b.Valor("SELECT E.Destino || '|' || E.PESO_BRUTO FROM ELEM_RECEPCION E JOIN TB_DEPO_ELEM D ON D.ID=E.ID WHERE D.COD_DEPO_E='DE-C5'")
                Assert.True(elem = "Deposito|12.5", elem & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                Base027.Parar(bascula)
            End Try
        End Using
    End Sub

    ' A weighing of 10 packages (exit gross 500, exit tare 20) split as the deposit asks it: 150 kg
    ' net, a tare of 5 and 3 packages leave as a new weighing, which takes the 3/10 share of the
    ' exit weights while the rest stays on the original.
    <Fact>
    Public Sub DividirPesada_RepartePesosDeSalidaPorBultos()
        Using b As New Base027
            Dim id = Doc.Depo.GrabarElemDeposito("DE-W88", Today, "A1", "Jamón", 20, 520, 10, "U1", Bruto_S:=500, Tara_S:=20)
            ' The net and the tare that leave, each accepted in its own input box.
            Dim respuestas As New Queue(Of String)({"150", "5"})
            Dim responder As Action(Of Form) = Sub(w)
                                                   CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = respuestas.Dequeue
                                                   If respuestas.Count > 0 Then b.Dialogos.Acciones("XF_Inputbox") = responder
                                                   If w.AcceptButton IsNot Nothing Then w.AcceptButton.PerformClick() Else w.DialogResult = DialogResult.OK
                                               End Sub
            b.Dialogos.Acciones("XF_Inputbox") = responder
            ' The packages that leave, in VB's InputBox.
            b.Dialogos.Acciones("Form") = Sub(w)
                                              CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = "3"
                                              CerradorDialogos.Todos(w).OfType(Of Button).First(Function(x) x.Text = "OK").PerformClick()
                                          End Sub
            Dim nuevo = Doc.Depo.PreguntarDividirPesadaDepo(id)
            Assert.True(nuevo <> "", String.Join(" / ", b.Dialogos.Vistos))
            Dim salida = Function(e As String) b.Valor("SELECT CAST(ROUND(BRUTO_S) AS INTEGER) || '|' || CAST(ROUND(TARA_S) AS INTEGER) FROM TB_DEPO_ELEM WHERE ID='" & e & "'")
            Assert.Equal("150|6", salida(nuevo))
            Assert.Equal("350|14", salida(id))
        End Using
    End Sub

    ' A deposit whose line 1 holds a weighing of 500 kg net, and a second weighing saved without
    ' touching the deposit's lines: deleting the second leaves line 1 as it was.
    <Fact>
    Public Sub BorrarPesada_SinLineaEnElDeposito_NoTocaLasLineas()
        Using b As New Base027
            b.Sql("DELETE FROM TB_DEPO_LIN WHERE COD_DEPO='DE-W89'")
            b.Sql("DELETE FROM TB_DEPO_ELEM WHERE COD_DEPO_E='DE-W89'")
            Assert.NotEqual("", Doc.Depo.GrabarElemDeposito("DE-W89", Today, "A1", "Jamón", 20, 520, 10, "U1",,,, True))
            Dim id = Doc.Depo.GrabarElemDeposito("DE-W89", Today, "A2", "Paleta", 10, 310, 5, "U1")
            Assert.NotEqual("", id)
            Assert.True(Doc.Depo.BorrarElemDeposito(id), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_DEPO_ELEM WHERE ID='" & id & "'"))
            Assert.Equal("1|500|520", b.Valor("SELECT CAST(UDS AS INTEGER) || '|' || CAST(KGS AS INTEGER) || '|' || CAST(BRUTO_LIN AS INTEGER) FROM TB_DEPO_LIN WHERE COD_DEPO='DE-W89' AND NUM_LINEA=1"))
        End Using
    End Sub

    ' The masters the jobs name, as Mantenimiento leaves them: two articles, customer type CLI and
    ' customers C1-C4 with their centre 1.
    Private Shared Sub Maestros(b As Base027)
        If b.Valor("SELECT COUNT(*) FROM ARTICULOS WHERE COD_ARTICULO='A1'") <> "0" Then Return
        b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE) VALUES ('A1','Jamón')")
        b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE) VALUES ('A2','Paleta')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('CLI','Clientes','C')")
        For Each c In {"C1", "C2", "C3", "C4"}
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_DEFECTO) VALUES ('" & c & "','Cliente " & c & "','CLI')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO,COD_TIPO,COD_CENTRO,NOMBRE) VALUES ('" & c & "','CLI','1','Cliente " & c & "')")
        Next
    End Sub

    <Fact>
    Public Sub Salida_DeLasDosPesadas_FinalizaLaEntrada()
        Using b As New Base027
            Maestros(b)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim cod = Entrada(b, m, "C2")
            b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='U1'")
            b.Sql("INSERT INTO UBICACION (Cod_Ubicacion,Nombre,CH_DEPOSITO) VALUES ('U1','Cámara depósito',1)")
            b.Sql("DELETE FROM TB_DEPO_PROCESOS WHERE Proceso='Expedición'")
            b.Sql("INSERT INTO TB_DEPO_PROCESOS (Proceso,Nombre) VALUES ('Expedición','Expedición')")
            ' The deposit's settings: exits of series DS.
            b.Sql("DELETE FROM CFG_Deposito")
            b.Sql("INSERT INTO CFG_Deposito (Empresa,Delegacion,AlbVSalidaSerie) VALUES ('EMP1','01','DS')")
            ' Depósito › Salida de depósito: the customer's elements, both moved to the list to ship, leave from U1, chosen in the box of deposit locations.
            b.Dialogos.Acciones("FDepoMovimiento") = Sub(f)
                                                         Dim ub = DirectCast(Base027.Ctl(f, "CoUbicacion"), DevExpress.XtraEditors.ComboBoxEdit)
                                                         DirectCast(Base027.Ctl(f, "LCodTipoTercero"), Control).Text = "CLI"
                                                         DirectCast(Base027.Ctl(f, "LCodTercero"), Control).Text = "C2"
                                                         Base027.Clic(Base027.Ctl(f, "BAceptar"))
                                                         Dim gv = DirectCast(Base027.Ctl(f, "GridView1"), DevExpress.XtraGrid.Views.Grid.GridView)
                                                         Assert.Equal(2, gv.RowCount)
                                                         gv.SelectRow(0) : gv.SelectRow(1)
                                                         Base027.Clic(Base027.Ctl(f, "BBajar"))
                                                         ub.SelectedItem = ub.Properties.Items.Cast(Of Object).First(Function(i) i.ToString.StartsWith("U1"))
                                                         Base027.Clic(Base027.Ctl(f, "BFinalizar"))
                                                     End Sub
            Base027.Llamar(m, "SalidaDeDepósitoToolStripMenuItem_Click", m, EventArgs.Empty)
            Assert.True("0" = b.Valor("SELECT COUNT(*) FROM TB_DEPO_ELEM WHERE COD_DEPO_E='" & cod & "' AND COD_DEPO_S IS NULL"), String.Join(vbLf, b.Dialogos.Vistos))
            Dim salida = b.Valor("SELECT MAX(COD_DEPO_S) FROM TB_DEPO_ELEM WHERE COD_DEPO_E='" & cod & "'")
            Assert.Equal("-800", b.Valor("SELECT SUM(KGS) FROM TB_DEPO_LIN WHERE COD_DEPO='" & salida & "'"))
            Assert.Equal("U1|U1", b.Valor("SELECT MAX(L.UBICACION) || '|' || MAX(E.UBICACION) FROM TB_DEPO_LIN L, TB_DEPO_ELEM E WHERE L.COD_DEPO='" & salida & "' AND E.COD_DEPO_S='" & salida & "'"))
            Assert.NotEqual("", b.Valor("SELECT FECHA_FIN FROM TB_DEPO_CAB WHERE COD_DEPO='" & cod & "'"))
            ' Depósito › Lista de documentos: the entry and the exit (a code the program made), with their lines.
            Dim codigos As New List(Of String)
            b.Dialogos.Acciones("FDepoDoc") = Sub(f)
                                                  For Each g In {"GridView1", "GridView2"}
                                                      Dim gv = DirectCast(Base027.Ctl(f, g), DevExpress.XtraGrid.Views.Grid.GridView)
                                                      codigos.AddRange(Enumerable.Range(0, gv.RowCount).Select(Function(i) g & ":" & gv.GetDataRow(i)("COD_DEPO").ToString))
                                                  Next
                                                  f.Close()
                                              End Sub
            Doc.Depo.PantallaLista(Nothing)
            b.Sql("DELETE FROM CFG_Deposito")
            Assert.True({cod, salida}.All(Function(c) codigos.Contains("GridView1:" & c) AndAlso codigos.Contains("GridView2:" & c)), salida & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    <Fact>
    Public Sub Factura_DeUnCliente_CobraSusSaldosPorKilo()
        Using b As New Base027
            Maestros(b)
            ' Depósito › Datos básicos › Conceptos and Tarifas: storage at 0.10 a kilo for C3.
            b.Sql("INSERT INTO TB_DEPO_CONC_EVDEBEX (CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,CodIva) VALUES ('ALM','Almacenaje','1',0.1,'G')")
            If b.Valor("SELECT COUNT(*) FROM D_Tipos_Iva WHERE TipIva='G'") = "0" Then b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
            b.Sql("INSERT INTO TB_DEPO_TARIFA (CODIGO,TIPO_TERCERO,COD_TERCERO,COD_CENTRO,PRECIO_KG,DIVISA) VALUES ('ALM','CLI','C3','1',0.1,'EUR')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim cod = Entrada(b, m, "C3")
            ' Dated today, so that the invoicing of the entries between two dates takes it.
            b.Sql("UPDATE TB_DEPO_CAB SET FECHA=" & b.ST.Core.dbE.SQL.A_Fecha(Today) & " WHERE COD_DEPO='" & cod & "'")
            ' INICIAR:DEPO:DOCS, the entry's "Conceptos a facturar": the customer's tariffs copied to it.
            b.Dialogos.Acciones("FDepoDoc") = Sub(f)
                                                  Dim gv = DirectCast(Base027.Ctl(f, "GridView1"), DevExpress.XtraGrid.Views.Grid.GridView)
                                                  gv.FocusedRowHandle = Enumerable.Range(0, gv.RowCount).First(Function(i) gv.GetDataRow(i)("COD_DEPO").ToString = cod)
                                                  Base027.Clic(Base027.Ctl(f, "ConceptosAFacturarMenuItem"))
                                                  f.Close()
                                              End Sub
            b.Dialogos.Acciones("FDepoConceptos") = Sub(f)
                                                        Base027.Clic(Base027.Ctl(f, "BTarifa_1"))
                                                        f.Close()
                                                    End Sub
            Doc.Depo.PantallaLista(Nothing)
            Assert.Equal("ALM|Almacenaje|1|G", b.Valor("SELECT CODIGO || '|' || CONCEPTO || '|' || PERIOCIDAD || '|' || CodIva FROM TB_DEPO_CONC WHERE COD_DEPO='" & cod & "'"))
            ' Depósito › Generación de facturas: customer C3, invoiced today with its balances.
            b.Dialogos.Acciones("FDepoFact") = Sub(f)
                                                   DirectCast(Base027.Ctl(f, "TCliente"), Control).Text = "C3"
                                                   DirectCast(Base027.Ctl(f, "TSerie"), Control).Text = "D"
                                                   DirectCast(Base027.Ctl(f, "TDesde"), DateTimePicker).Value = Today.AddDays(-1)
                                                   DirectCast(Base027.Ctl(f, "THasta"), DateTimePicker).Value = Today
                                                   Base027.Clic(CerradorDialogos.Todos(f).First(Function(c) c.Text = "Generar"))
                                                   f.Close()
                                               End Sub
            Base027.Llamar(m, "GeneraciónDeFacturasToolStripMenuItem_Click", m, EventArgs.Empty)
            Assert.True(b.Valor("SELECT COUNT(*) FROM TB_CABFACT WHERE COD_TERCERO='C3'") = "1", String.Join(vbLf, b.Dialogos.Vistos))
            ' Storage of the 830 kg gross held (520 + 310), one balance line an article.
            Assert.Equal("830", b.Valor("SELECT SUM(L.KG) FROM TB_LINFACT L JOIN TB_CABFACT C ON C.COD_FACTURA=L.COD_FACTURA WHERE C.COD_TERCERO='C3' AND L.CODIGO='ALM' AND COALESCE(L.ALBARAN,'')=''"))
            ' The entry's charge lines, one an article, named and taxed as the concept.
            Assert.Equal("2|Almacenaje|G|21", b.Valor("SELECT COUNT(*) || '|' || MIN(L.CONCEPTO) || '|' || MIN(L.CodIva) || '|' || MIN(L.P_IVA) FROM TB_LINFACT L JOIN TB_CABFACT C ON C.COD_FACTURA=L.COD_FACTURA WHERE C.COD_TERCERO='C3' AND L.CODIGO='ALM' AND L.ALBARAN='" & cod & "'"))
        End Using
    End Sub

    ' A customer whose goods are still held but who has no entry in the period invoiced: the
    ' invoice charges the balances alone and is finished with its totals.
    <Fact>
    Public Sub Factura_SoloSaldosSinEntradasEnElPeriodo_QuedaTotalizada()
        Using b As New Base027
            Maestros(b)
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='C6'")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='C6'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_DEFECTO) VALUES ('C6','Cliente C6','CLI')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO,COD_TIPO,COD_CENTRO,NOMBRE) VALUES ('C6','CLI','1','Cliente C6')")
            ' Storage at 0.10 a kilo for C6.
            b.Sql("DELETE FROM TB_DEPO_CONC_EVDEBEX WHERE CODIGO='ALS'")
            b.Sql("INSERT INTO TB_DEPO_CONC_EVDEBEX (CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,CodIva) VALUES ('ALS','Almacenaje saldos','1',0.1,'G')")
            If b.Valor("SELECT COUNT(*) FROM D_Tipos_Iva WHERE TipIva='G'") = "0" Then b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
            b.Sql("INSERT INTO TB_DEPO_TARIFA (CODIGO,TIPO_TERCERO,COD_TERCERO,COD_CENTRO,PRECIO_KG,DIVISA) VALUES ('ALS','CLI','C6','1',0.1,'EUR')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim cod = Entrada(b, m, "C6")
            ' Entered last month, before the period invoiced, with the storage to charge.
            b.Sql("UPDATE TB_DEPO_CAB SET FECHA=" & b.ST.Core.dbE.SQL.A_Fecha(Today.AddDays(-40)) & " WHERE COD_DEPO='" & cod & "'")
            b.Sql("INSERT INTO TB_DEPO_CONC (COD_DEPO,CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,DIVISA,CodIva) VALUES ('" & cod & "','ALS','Almacenaje saldos','1',0.1,'EUR','G')")
            ' Depósito › Generación de facturas: customer C6, invoiced today with its balances.
            b.Dialogos.Acciones("FDepoFact") = Sub(f)
                                                   DirectCast(Base027.Ctl(f, "TCliente"), Control).Text = "C6"
                                                   DirectCast(Base027.Ctl(f, "TSerie"), Control).Text = "D"
                                                   DirectCast(Base027.Ctl(f, "TDesde"), DateTimePicker).Value = Today.AddDays(-1)
                                                   DirectCast(Base027.Ctl(f, "THasta"), DateTimePicker).Value = Today
                                                   Base027.Clic(CerradorDialogos.Todos(f).First(Function(c) c.Text = "Generar"))
                                                   f.Close()
                                               End Sub
            Base027.Llamar(m, "GeneraciónDeFacturasToolStripMenuItem_Click", m, EventArgs.Empty)
            ' The 830 kg gross held (520 + 310) at 0.10: a base of 83.
            Dim fra = b.Valor("SELECT COUNT(*) || '|' || MAX(CAST(BASE_DIV AS INT)) || '|' || COUNT(FACTURADO_HASTA) FROM TB_CABFACT WHERE COD_TERCERO='C6'")
            Assert.True(fra = "1|83|1", fra & " / " & String.Join(vbLf, b.Dialogos.Vistos))
        End Using
    End Sub

    <Fact>
    Public Sub Etiqueta_DefinidaEnSuLista_SeImprimeEnLaEtiquetadoraDelPuesto()
        Using b As New Base027
            ' Workstation 001's TCP label printer, on a port of this test.
            Dim impresora As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            Dim recibido = Etiquetadora(b, impresora)
            ' INICIAR:ETIQUETAS › Nuevo: the label G1, a main (generic) one, in 028's label window.
            b.Dialogos.Acciones("FEtiquetas") = Sub(f)
                                                    Base027.Clic(DirectCast(Base027.Ctl(f, "Barra"), Control).Controls.Cast(Of Control).First(Function(c) c.Text = "Nuevo"))
                                                    f.Close()
                                                End Sub
            b.Dialogos.Acciones("frmEtiqueta") = Sub(f)
                                                     DirectCast(Base027.Ctl(f, "TCodigo"), Control).Text = "G1"
                                                     DirectCast(Base027.Ctl(f, "TNombre"), Control).Text = "Genérica"
                                                     DirectCast(Base027.Ctl(f, "TContenido"), Control).Text = "^XA^FDLote 7^FS^XZ"
                                                     DirectCast(Base027.Ctl(f, "ChPrincipal"), DevExpress.XtraEditors.CheckEdit).Checked = True
                                                     Base027.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                 End Sub
            StrT.Etiquetas.PantallaLista(Nothing)
            Assert.Equal("Genérica", b.Valor("SELECT DESCRIPCION FROM TB_ETIQUETAS WHERE COD_ETIQUETA='G1' AND CH_PRINCIPAL=1"))
            ' FMain › Ristra de etiquetas genéricas: G1 chosen from the list goes to the printer.
            Dim m = b.Mostrar(New LorvaRa.FMain)
            b.Dialogos.Acciones("FGridLista") = Sub(f) Base027.Llamar(f, "PulsarAceptar")
            Base027.Llamar(m, "RistraEtiMenuItem_Click", m, EventArgs.Empty)
            Assert.True(recibido.Wait(10000), String.Join(vbLf, b.Dialogos.Vistos))
            Assert.Contains("^FDLote 7^FS", recibido.Result)
            impresora.Stop()
            b.Sql("UPDATE TB_ETIQ_PUESTOS SET Serie_Puerto='9100' WHERE Puesto='001'")
            b.ST.Core.Utilidades.Etiquetado.CargarDatoEtiquetadora(0)
        End Using
    End Sub

    <Fact>
    Public Sub Errores_SalidaSinCliente_YEtiquetaRepetida_SeRechazan()
        Using b As New Base027
            ' An exit with no customer stays at its first step, and nothing leaves.
            b.Dialogos.Acciones("FDepoMovimiento") = Sub(f)
                                                         DirectCast(Base027.Ctl(f, "LCodTercero"), Control).Text = ""
                                                         Base027.Clic(Base027.Ctl(f, "BAceptar"))
                                                         Assert.True(DirectCast(Base027.Ctl(f, "BAceptar"), Control).Visible)
                                                         f.Close()
                                                     End Sub
            Dim salidas = b.Valor("SELECT COUNT(*) FROM TB_DEPO_CAB WHERE TIPO_DOC='S'")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Llamar(m, "SalidaDeDepósitoToolStripMenuItem_Click", m, EventArgs.Empty)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Tercero incorrecto"))
            Assert.Equal(salidas, b.Valor("SELECT COUNT(*) FROM TB_DEPO_CAB WHERE TIPO_DOC='S'"))
            ' A new label under a code already defined is refused and its window stays open.
            b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA,DESCRIPCION) VALUES ('E1','Cajas')")
            b.Dialogos.Acciones("frmEtiqueta") = Sub(f)
                                                     DirectCast(Base027.Ctl(f, "TCodigo"), Control).Text = "E1"
                                                     DirectCast(Base027.Ctl(f, "TNombre"), Control).Text = "Otra"
                                                     Base027.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                     Assert.False(f.IsDisposed)
                                                     f.Close()
                                                 End Sub
            b.ST.Core.Empresa.Etiquetas.WinPantallaNuevo()
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Ya existe la etiqueta E1"))
            Assert.Equal("Cajas", b.Valor("SELECT DESCRIPCION FROM TB_ETIQUETAS WHERE COD_ETIQUETA='E1'"))
        End Using
    End Sub

    <Fact>
    Public Sub CarteraA3_EfectosGenerados_SeAgrupanEnUno()
        Using b As New Base027
            Maestros(b)
            Respuestas.A3(b).Conexion.Close()
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' Administrador › A3erp › Generar apuntes de cartera: two effects to collect from C4, pasted as from Excel.
            Base027.Llamar(m, "GenerarApuntesDeCarteraToolStripMenuItem_Click", m, EventArgs.Empty)
            Dim g = Base027.Abierto("FNexusCartera")
            DirectCast(Base027.Ctl(g, "TDatos"), Control).Text = String.Join(vbLf, {"2026-12-15", "2027-01-15"}.Select(
                Function(v, i) String.Join(vbTab, {"2026-12-15", "C4", "EUR", "V", "D", CStr(i + 1), "False", "RECIBO", "F" & (i + 1), v, CStr(50 * (i + 1)), ""})))
            Dim informe As String = ""
            b.Dialogos.Acciones("FListaMensajes") = Sub(f)
                                                        informe = String.Join(vbLf, DirectCast(Base027.Ctl(f, "Lista"), ListBox).Items.Cast(Of Object))
                                                        f.Close()
                                                    End Sub
            Base027.Clic(Base027.Ctl(g, "BGenerar"))
            Assert.True(informe.Contains("2 registros generados correctamente"), informe)
            Dim a3 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=A3EMP1", "A3EMP1")
            Assert.True(a3.Conectar())
            Assert.Equal("2", SL.__DB.__A_Texto(a3.DimeValorCampo("SELECT COUNT(*) FROM CARTERA WHERE COBPAG='C' AND CODTERCERO='C4'")))
            ' Each effect holds its line's series, number, reference and invoice date.
            Assert.Equal("D 1 F1 2026-12-15,D 2 F2 2026-12-15", SL.__DB.__A_Texto(a3.DimeValorCampo("SELECT GROUP_CONCAT(SERIE || ' ' || NUMDOC || ' ' || REFERENCIA || ' ' || SUBSTR(FECHAFACTURA, 1, 10)) FROM CARTERA WHERE CODTERCERO='C4'")))
            ' A3ERP › Cartera: both pending effects, grouped into one of 150.
            b.Dialogos.Acciones("FormStrCartera") = Sub(f)
                                                        Dim gr = DirectCast(Base027.Ctl(f, "Gr"), DataGridView)
                                                        Assert.Equal(2, gr.Rows.Count)
                                                        gr.SelectAll()
                                                        f.Controls.OfType(Of ToolStrip).First.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Agrupar").PerformClick()
                                                        f.Close()
                                                    End Sub
            Base027.Llamar(m, "A3ErpCarteraMenuItem_Click", m, EventArgs.Empty)
            Assert.Equal("150", SL.__DB.__A_Texto(a3.DimeValorCampo("SELECT IMPORTE FROM CARTERA WHERE PROCEDE='AG'")).Replace(".00", ""))
            Assert.Equal("2", SL.__DB.__A_Texto(a3.DimeValorCampo("SELECT COUNT(*) FROM CARTERA WHERE PADREAGRU IS NOT NULL")))
            a3.Conexion.Close()
        End Using
    End Sub

End Class
