Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The buttons and menu items that nothing handled on the offers' document (FDoc), the deposit
''' documents' list (FDepoDoc), the invoice (FFra) and the pork settlements' list (FLiquidaciones),
''' clicked as FMain opens those screens.
''' </summary>
Public Class BotonesDocTests

    ' A new supplier offer from FMain (Compras › Ofertas): the supplier, its centre and the date
    ' picked with the "..." buttons, then Últimos precios of the line's article for that supplier
    ' and centre, for the supplier and for anyone (purchase notes of two suppliers).
    <Fact>
    Public Sub Oferta_PickersYUltimosPrecios()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3P'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('W3P','Proveedores W3','P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO LIKE 'W3%'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_DEFECTO,SITUACION) VALUES ('W3A','Carnes W3A','W3P','A'), ('W3B','Granja W3B','W3P','A')")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO LIKE 'W3%'")
            b.Sql("INSERT INTO TB_CENTROS (COD_TIPO,COD_TERCERO,COD_CENTRO,NOMBRE) VALUES ('W3P','W3A','01','Norte'), ('W3P','W3A','02','Sur')")
            b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO LIKE 'W3-%'")
            b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_PEDIDO LIKE 'W3-%'")
            For Each p In {"W3-1|W3A|01|4.5", "W3-2|W3A|02|4.7", "W3-3|W3B|01|5.1"}
                Dim c = p.Split("|"c)
                b.Sql("INSERT INTO TB_ALBC_CAB (COD_PEDIDO,COD_TERCERO,TIPO_TERCERO,COD_CENTRO,FECHA_ENTREGA,DIVISA) VALUES ('" & c(0) & "','" & c(1) & "','W3P','" & c(2) & "','2026-12-01','EUR')")
                b.Sql("INSERT INTO TB_ALBC_LIN (COD_PEDIDO,NUM_LINEA,COD_ARTICULO,PRECIO_DIV,UD_REAL,KG_REAL) VALUES ('" & c(0) & "',1,'W3L'," & c(3) & ",1,10)")
            Next
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Llamar(m, "NuevaOfertaDeProveedorToolStripMenuItem_Click", m, EventArgs.Empty)
            Dim f = Base027.Abierto("FDoc")
            ' Opciones › Actualizar datos: the suppliers kept by an earlier test are read again.
            Base027.Clic(Base027.Ctl(f, "ActualizarDatosMenuItem"))
            ElegirEnDatos(b, "W3A")
            Base027.Clic(Base027.Ctl(f, "BTercero"))
            Base027.Pausa()
            Assert.True("W3A" = Texto(f, "TTercero"), String.Join(vbLf, b.Dialogos.Vistos))
            Assert.Equal("Carnes W3A", Texto(f, "LTerceroNombre"))
            ElegirEnDatos(b, "02")
            Base027.Clic(Base027.Ctl(f, "BCentro"))
            Base027.Pausa()
            Assert.Equal("02", Texto(f, "TCentro"))
            Assert.Equal("Sur", Texto(f, "LCentroNombre"))
            Fecha(b, New Date(2026, 12, 3))
            Base027.Clic(Base027.Ctl(f, "BFecha"))
            Base027.Pausa()
            Assert.Equal(Format(New Date(2026, 12, 3), "d"), Texto(f, "TFecha"))

            Dim lineas = DirectCast(Base027.Ctl(Base027.Ctl(f, "StrGrLineas"), "StrGr"), DataGridView)
            Dim nueva = lineas.Rows.Add()
            lineas.Rows(nueva).Cells(3).Value = "W3L"
            lineas.CurrentCell = lineas.Rows(nueva).Cells(3)
            Base027.Clic(Base027.Ctl(f, "BUltimosPrecios"))
            Assert.True(DirectCast(Base027.Ctl(f, "ContextMenuUltimosPrecios"), ContextMenuStrip).Visible)
            DirectCast(Base027.Ctl(f, "ContextMenuUltimosPrecios"), ContextMenuStrip).Close()
            Dim precios = Function(item As String)
                              Base027.Clic(Base027.Ctl(f, item))
                              Dim g = Base027.Abierto("FGridLista")
                              Dim v = DirectCast(Base027.Ctl(g, "_StrGrid"), DorraLor.XtraGridManager).GridV
                              Dim r = String.Join(" ", Enumerable.Range(0, v.RowCount).Select(Function(n) CDbl(v.GetDataRow(n)("Precio")).ToString("0.0", Globalization.CultureInfo.InvariantCulture)).OrderBy(Function(x) x))
                              g.Close()
                              Return r
                          End Function
            Assert.Equal("4.7", precios("UltimosPreciosClienteCentroMenuItem"))
            Assert.Equal("4.5 4.7", precios("UltimosPreciosClienteMenuItem"))
            Assert.Equal("4.5 4.7 5.1", precios("UltimosPreciosArticuloMenuItem"))
            f.Close()
        End Using
    End Sub

    ' A new supplier offer: a supplier and centre typed (Tab leaves each box) show their names,
    ' the centre among that supplier's (another supplier has a centre of the same code); saved,
    ' the offer keeps both names.
    <Fact>
    Public Sub Oferta_TerceroYCentroTecleados()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W36P'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('W36P','Proveedores W36','P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO LIKE 'W36%'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_DEFECTO,SITUACION) VALUES ('W36B','Granja W36B','W36P','A'), ('W36A','Carnes W36A','W36P','A')")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO LIKE 'W36%'")
            b.Sql("INSERT INTO TB_CENTROS (COD_TIPO,COD_TERCERO,COD_CENTRO,NOMBRE) VALUES ('W36P','W36B','01','Este'), ('W36P','W36A','01','Norte'), ('W36V','W36C','01','Oeste')")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W36V'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('W36V','Clientes W36','C')")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_DEFECTO,SITUACION) VALUES ('W36C','Cliente W36C','W36V','A')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Llamar(m, "NuevaOfertaDeProveedorToolStripMenuItem_Click", m, EventArgs.Empty)
            Dim f = Base027.Abierto("FDoc")
            Base027.Clic(Base027.Ctl(f, "ActualizarDatosMenuItem"))
            Escribir(f, "TTercero", "W36A") : Salir(Ctrl(f, "TTercero"))
            Assert.Equal("Carnes W36A", Texto(f, "LTerceroNombre"))
            Escribir(f, "TCentro", "01") : Salir(Ctrl(f, "TCentro"))
            Assert.Equal("Carnes W36A Norte", Texto(f, "LTerceroNombre") & " " & Texto(f, "LCentroNombre"))
            Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
            Dim id = Texto(f, "LId")
            Assert.Equal("Carnes W36A Norte", b.Valor("SELECT NombreTercero FROM DocOfeCCab WHERE Id=" & id) & " " & b.Valor("SELECT NombreCentro FROM DocOfeCCab WHERE Id=" & id))
            f.Close()
            ' A customer offer likewise (the customers' centres).
            Base027.Llamar(m, "OfeCNuevaMenuItem_Click", m, EventArgs.Empty)
            f = Base027.Abierto("FDoc")
            Escribir(f, "TTercero", "W36C") : Escribir(f, "TCentro", "01") : Salir(Ctrl(f, "TCentro"))
            Assert.Equal("Cliente W36C Oeste", Texto(f, "LTerceroNombre") & " " & Texto(f, "LCentroNombre"))
            f.Close()
        End Using
    End Sub

    ' A new customer offer from FMain (Ventas › Ofertas): Riesgo shows the customer's credit and risk.
    <Fact>
    Public Sub OfertaCliente_RiesgoMuestraElCreditoDelCliente()
        Using b As New Base027
            b.Sql("DELETE FROM TB_CREDITOS WHERE COD_TERCERO='W3K'")
            b.Sql("INSERT INTO TB_CREDITOS (COD_TERCERO,Empresa,IMP_CONCEDIDO,TOTAL_RIESGO,DIAS_PMC,IMPAGADO) VALUES ('W3K','EMP1',0,120,30,0)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Llamar(m, "OfeCNuevaMenuItem_Click", m, EventArgs.Empty)
            Dim f = Base027.Abierto("FDoc")
            DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = "W3K"
            Base027.Clic(Base027.Ctl(f, "TSB_Credito"))
            Base027.Pausa()
            Dim aviso = b.Dialogos.Vistos.LastOrDefault(Function(v) v.Contains("RIESGO ADMISIBLE DEL CLIENTE:W3K"))
            Assert.True(aviso IsNot Nothing, String.Join(vbLf, b.Dialogos.Vistos))
            Assert.Contains("RIESGO FACTURAS:" & Format(120, b.ST.Core.FormatoEur), aviso)
            Assert.Contains("DIAS P.M.COBRO: 30", aviso)
            f.Close()
        End Using
    End Sub

    ' A deposit entry of two weighings for customer W3D (type W3C), as DepositoTests makes it from
    ' FMain's "Entrada a depósito", then FMain's list of deposit documents: its filters picked with
    ' the "..." buttons leave the entry alone; its lines, deleted, are rebuilt from its elements
    ' by "Recalcular líneas según el detalle"; "Mostrar ficha de cliente" opens the customer's card;
    ' Copiar lista and Imprimir listado take the grid of the page in view, Exportar a archivo de texto
    ' the documents' one; Selección › Cambiar sets
    ' a field of the selected documents.
    <Fact>
    Public Sub Depositos_FiltrosRecalcularYFicha()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3C'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('W3C','Clientes W3','C')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W3D'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_DEFECTO,SITUACION) VALUES ('W3D','Cliente W3D','W3C','A')")
            b.Sql("DELETE FROM TB_DEPO_TIPO WHERE TIPO_DEPO='W3'")
            b.Sql("INSERT INTO TB_DEPO_TIPO (CODIGO_DEPOSITO,TIPO_DEPO) VALUES ('W3','W3')")
            b.Sql("DELETE FROM TB_DEPO_TIPOS_MOV WHERE TIPO='E'")
            b.Sql("INSERT INTO TB_DEPO_TIPOS_MOV (TIPO,DESCRIPCION) VALUES ('E','Entrada')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim cod As String = ""
            b.Dialogos.Acciones("FEdicion") = Sub(f)
                                                  Dim layout = DirectCast(Base027.Ctl(f, "StrLayout"), NorsaNia.__Layout)
                                                  For Each v In {"COD_DEPO|DE-W3D", "TIPO_DOC|E", "SERIE|DE", "TIPO_TERCERO|W3C", "COD_TERCERO|W3D", "COD_CENTRO|1"}
                                                      layout.DimeControl(v.Split("|"c)(0)).Text = v.Split("|"c)(1)
                                                  Next
                                                  Assert.True(layout.Grabar())
                                                  f.DialogResult = DialogResult.OK
                                                  f.Close()
                                              End Sub
            b.Dialogos.Acciones("FOpPesaje") = Sub(f)
                                                   cod = CStr(Base027.Ctl(f, "z_CodDeposito"))
                                                   StrTrazabilidad.StrT.Doc.Depo.GrabarElemDeposito(cod, Today, "A1", "Jamón", 20, 520, 10, "U1",,,, True)
                                                   StrTrazabilidad.StrT.Doc.Depo.GrabarElemDeposito(cod, Today, "A2", "Paleta", 10, 310, 5, "U1",,,, True)
                                                   f.Close()
                                               End Sub
            Base027.Llamar(m, "EntradaADepósitoToolStripMenuItem_Click", m, EventArgs.Empty)
            Assert.True(cod <> "", String.Join(vbLf, b.Dialogos.Vistos))
            ' The deposit type and the date (the header window leaves it empty) that the filters look for.
            b.Sql("UPDATE TB_DEPO_CAB SET TIPO_DEPO='W3', FECHA='" & Format(Today, "yyyy-MM-dd") & " 10:00:00' WHERE COD_DEPO='" & cod & "'")
            Dim kilos = b.Valor("SELECT SUM(KGS) FROM TB_DEPO_LIN WHERE COD_DEPO='" & cod & "'")

            Base027.Llamar(m, "ListaDocumentosMenuItem_Click", m, EventArgs.Empty)
            Dim l = Base027.Abierto("FDepoDoc")
            For Each p In {"BTipoTercero|W3C|TTipoTercero", "BTercero|W3D|TTercero", "BTipoDepo|W3|TTipoDepo", "BTipoMov|E|TTipoMov"}
                Dim c = p.Split("|"c)
                ElegirEnDatos(b, c(1))
                Base027.Clic(Base027.Ctl(l, c(0)))
                Base027.Pausa()
                Assert.True(c(1) = Texto(l, c(2)), p & ": " & String.Join(vbLf, b.Dialogos.Vistos))
            Next
            For Each n In {0, 1, 2, 3}
                Fecha(b, Today.AddDays(n))
                Base027.Clic(Base027.Ctl(l, "BFecha_" & n))
                Base027.Pausa()
                Assert.Equal(Format(Today.AddDays(n), "d"), Texto(l, "TFecha_" & n))
            Next
            ' The end-date boxes emptied (an open entry has none), the list rebuilt with the rest.
            DirectCast(Base027.Ctl(l, "TFecha_2"), Control).Text = ""
            DirectCast(Base027.Ctl(l, "TFecha_3"), Control).Text = ""
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            Dim gv = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            Assert.Equal(1, gv.RowCount)
            Assert.Equal(cod, gv.GetDataRow(0)("COD_DEPO").ToString)
            ' Copiar lista copies the grid of the page in view; Imprimir listado prints it (CUPS-PDF).
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(l, "CopiarListaToolStripMenuItem"))
            Assert.Equal(2, Clipboard.GetText().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
            Assert.Contains(cod, Clipboard.GetText())
            Dim pestanas = DirectCast(Base027.Ctl(l, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl)
            pestanas.SelectedTabPage = DirectCast(Base027.Ctl(l, "XtraTabPageLin"), DevExpress.XtraTab.XtraTabPage)
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(l, "TSB_Copiar"))
            Assert.Equal(3, Clipboard.GetText().Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
            pestanas.SelectedTabPage = DirectCast(Base027.Ctl(l, "XtraTabPageCab"), DevExpress.XtraTab.XtraTabPage)
            Dim antes = Base027.Trabajos()
            Base027.Clic(Base027.Ctl(l, "TSB_Imprimir"))
            Dim fin = Now.AddSeconds(20)
            Do While Base027.Trabajos() = antes AndAlso Now < fin
                Base027.Pausa(500)
            Loop
            Assert.True(antes + 1 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
            ' Filtro actual › Exportar a archivo de texto: the list to the file named in the dialog.
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "documento_deposito.txt")
            IO.File.Delete(archivo)
            b.Dialogos.Acciones("DialogForm") = Sub(d)
                                                    Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                                    Dim fd = d.GetType.GetField("owner", bf).GetValue(d)
                                                    DirectCast(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(fd), ComboBox).Text = archivo
                                                    DirectCast(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(fd), Button).PerformClick()
                                                End Sub
            Base027.Clic(Base027.Ctl(l, "ExportarFiltroActualAArchivoDeTextoMenuItem"))
            Base027.Pausa()
            Assert.True(IO.File.Exists(archivo), String.Join(vbLf, b.Dialogos.Vistos))
            Assert.Contains(cod, IO.File.ReadAllText(archivo))
            IO.File.Delete(archivo)
            gv.FocusedRowHandle = 0

            b.Sql("DELETE FROM TB_DEPO_LIN WHERE COD_DEPO='" & cod & "'")
            Base027.Clic(Base027.Ctl(l, "RecalcularLíneasSegunDetalleMenuItem"))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM TB_DEPO_LIN WHERE COD_DEPO='" & cod & "'"))
            Assert.Equal(kilos, b.Valor("SELECT SUM(KGS) FROM TB_DEPO_LIN WHERE COD_DEPO='" & cod & "'"))
            Assert.Equal("2", Texto(l, "LNRegistrosLin"))

            Dim ficha = ""
            b.Dialogos.Acciones("FTercero") = Sub(t)
                                                  ficha = CStr(Base027.Ctl(t, "_CodTercero"))
                                                  t.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(l, "MostrarFichaDeClienteMenuItem"))
            Base027.Pausa()
            Assert.True("W3D" = ficha, String.Join(vbLf, b.Dialogos.Vistos))

            ' Selección › Cambiar › Otro campo, then Cambiar cliente, on the selected document: the
            ' field and the values typed in, the change confirmed.
            Dim respuestas As New Queue(Of String)({"REF_TERCERO", "R33", "W3E"})
            Dim responder As Action(Of Form) = Sub(w)
                                                   CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = respuestas.Dequeue
                                                   If respuestas.Count > 0 Then b.Dialogos.Acciones("XF_Inputbox") = responder
                                                   If w.AcceptButton IsNot Nothing Then w.AcceptButton.PerformClick() Else w.DialogResult = DialogResult.OK
                                               End Sub
            b.Dialogos.Acciones("XF_Inputbox") = responder
            b.Dialogos.Respuesta = DialogResult.Yes
            gv.SelectRow(0)
            Base027.Clic(Base027.Ctl(l, "SelCambiarOtroCampoMenuItem"))
            Base027.Pausa()
            Assert.True("R33" = b.Valor("SELECT REF_TERCERO FROM TB_DEPO_CAB WHERE COD_DEPO='" & cod & "'"), String.Join(vbLf, b.Dialogos.Vistos))
            gv.SelectRow(0)
            Base027.Clic(Base027.Ctl(l, "SelCambiarClienteMenuItem"))
            Base027.Pausa()
            Assert.Equal("W3E", b.Valor("SELECT COD_TERCERO FROM TB_DEPO_CAB WHERE COD_DEPO='" & cod & "'"))
            ' The list, still filtered on W3D, no longer shows it.
            Assert.Equal(0, gv.RowCount)
            l.Close()
        End Using
    End Sub

    ' The invoice of a closed note (FacturacionTests' set-up) opened from FMain's invoice list:
    ' Factura › Recalcular totals it again. Then FMain's pork settlements: the list's "Imprimir
    ' listado" button opens the list's print preview, as the Lista menu's item does.
    <Fact>
    Public Sub FacturaRecalcularYLiquidacionesImprimirListado()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim albs = DirectCast(GetType(FacturacionTests).GetMethod("DosAlbaranes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {b, "CW33"}), String())
            Dim fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(albs(0))
            Assert.NotEqual("", fra)
            Base027.Clic(Base027.Ctl(m, "VentasFraLista"))
            Dim l = Base027.Abierto("FFrasLista")
            DirectCast(Base027.Ctl(l, "TTercero"), TextBox).Text = "CW33"
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            DirectCast(Base027.Ctl(l, "GridView1"), GridView).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FFra")
            b.Sql("UPDATE TB_CABFACT SET TOTAL_DIV=0 WHERE COD_FACTURA='" & fra & "'")
            Base027.Clic(Base027.Ctl(f, "RecalcularToolStripMenuItem"))
            Assert.Equal("6.05", b.Valor("SELECT TOTAL_DIV FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            f.Close()
            l.Close()

            Base027.Clic(Base027.Ctl(m, "MatPLiquidacionesMenuItem"))
            Dim q = Base027.Abierto("FLiquidaciones")
            Dim vista = ""
            b.Dialogos.Acciones("PrintPreviewDialog") = Sub(v)
                                                            vista = DirectCast(v, PrintPreviewDialog).Document.DocumentName
                                                            v.Close()
                                                        End Sub
            Base027.Clic(Base027.Ctl(q, "TSB_ImprimirLista"))
            Base027.Pausa()
            Assert.True("LIQUIDACIONES" = vista, String.Join(" / ", b.Dialogos.Vistos))
            q.Close()
        End Using
    End Sub


End Class
