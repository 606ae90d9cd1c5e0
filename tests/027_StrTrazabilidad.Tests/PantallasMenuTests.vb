''' <summary>
''' Masters, lists and dialogs, each opened as the running program opens it: by FMain's menu item,
''' or by the item or button of the screen FMain opened.
''' </summary>
Public Class PantallasMenuTests

    ' A button of a window by its text, as the user clicks it.
    Private Shared Sub Pulsar(f As Form, texto As String)
        ' Every control reached from the window is searched; First throws if no button has exactly
        ' that text, so a renamed caption fails at this point.
        Base027.Clic(CerradorDialogos.Todos(f).OfType(Of Button).First(Function(c) c.Text = texto))
    End Sub

    ' The new-record window (SW.FEdRegistro) filled with field=value pairs and accepted.
    Private Shared Function Registro(ParamArray campos() As String) As Action(Of Form)
        ' Nothing is filled here: the returned action is stored in Dialogos.Acciones and runs only
        ' when FEdRegistro opens.
        Return Sub(w)
                   ' _cajas maps each field name of the record window to its input control.
                   Dim cajas = DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))
                   For Each c In campos
                       ' "DESCRIPCION=Contado 30" gives field DESCRIPCION and text "Contado 30";
                       ' only the part after the first '=' is used as the value.
                       Dim p = c.Split("="c)
                       ' A field name that is not in _cajas throws here.
                       cajas(p(0)).Text = p(1)
                   Next
                   Base027.Clic(Base027.Ctl(w, "BAceptar"))
               End Sub
    End Function

    ''' <summary>
    ''' Only the first DataGridView found in the window is counted.
    ''' </summary>
    Private Shared Function FilasDe(f As Form) As Integer
        Return CerradorDialogos.Todos(f).OfType(Of DataGridView).First.Rows.Count
    End Function

    ' Mantenimiento › Datos básicos COMUNES › Formas de pago and Equivalencias, Transformación ›
    ' Escandallos teóricos: each list opens inside FMain and its Nuevo stores a row.
    <Fact>
    Public Sub MaestrosDeFMain_FormasDePagoEquivalenciasYEscandallos()
        Using b As New Base027
            ' These deletes let the test run again: each Nuevo below must create its row, not find
            ' an old one.
            b.Sql("DELETE FROM TB_FPAGO WHERE FORMA_PAGO='C30'")
            b.Sql("DELETE FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA='EQ9'")
            b.Sql("DELETE FROM TB_ART_TIPOS_ESCANDALLO WHERE TipoEsc='T9'")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "FormasPagoMenuItem"))
            Dim fp = Base027.Abierto("FFormasPago")
            ' Assert.Same proves the list opened as a child of FMain rather than as a separate
            ' window.
            Assert.Same(m, fp.MdiParent)
            ' The handler is set before Nuevo is pressed, because the record window opens during
            ' that click.
            b.Dialogos.Acciones("FEdRegistro") = Registro("FORMA_PAGO=C30", "DESCRIPCION=Contado 30")
            Pulsar(fp, "Nuevo")
            Assert.Equal("Contado 30", b.Valor("SELECT DESCRIPCION FROM TB_FPAGO WHERE FORMA_PAGO='C30'"))

            Base027.Clic(Base027.Ctl(m, "DatosBasicosEquivalenciasMenuItem"))
            Dim eq = Base027.Abierto("FEquivalencias")
            ' The first TextBox of the window takes EQ9, the equivalence under which the new line
            ' is stored.
            CerradorDialogos.Todos(eq).OfType(Of TextBox).First.Text = "EQ9"
            ' Two input boxes open one after the other: the first handler replaces itself before
            ' answering A100, so the second box finds the new handler and answers B200.
            b.Dialogos.Acciones("XF_Inputbox") = Sub(w)
                                                     b.Dialogos.Acciones("XF_Inputbox") = Sub(w2) Responder(w2, "B200")
                                                     Responder(w, "A100")
                                                 End Sub
            Pulsar(eq, "Nuevo")
            ' A100 as the starting code and B200 as the final code show that both answers reached
            ' the stored line.
            Assert.Equal("B200", b.Valor("SELECT CODIGO_FIN FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA='EQ9' AND CODIGO_INI='A100'"))
            Assert.Equal(1, FilasDe(eq))

            Base027.Clic(Base027.Ctl(m, "EscandallosTeoricosMenuItem"))
            Dim et = Base027.Abierto("FEscandalloTeorico")
            ' Registering the same dialog type again replaces the earlier Formas de pago filler.
            b.Dialogos.Acciones("FEdRegistro") = Registro("TipoEsc=T9", "Nombre=Canal vacuno")
            Pulsar(et, "Nuevo")
            Assert.Equal("Canal vacuno", b.Valor("SELECT Nombre FROM TB_ART_TIPOS_ESCANDALLO WHERE TipoEsc='T9'"))
        End Using
    End Sub

    ' Mantenimiento › Terceros: the third party's slaughter data (Tercero actual › Datos de
    ' liquidaciones de matanza) and a new contact on the Contactos tab.
    <Fact>
    Public Sub Terceros_DatosDeMatanzaYNuevoContacto()
        Using b As New Base027
            ' LeerTablas is private and static on ModInicio, so it is invoked by reflection with
            ' no arguments before the third-party screens open.
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T930'")
            b.Sql("DELETE FROM TB_TERC_MATANZA WHERE COD_TERCERO='T930'")
            b.Sql("DELETE FROM TB_TERC_CONTACTOS WHERE TERCERO='T930'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('T930','Ganaderia Sur','A')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "TercerosToolStripMenuItem"))
            Dim l = DirectCast(Base027.Abierto("FTercerosLista"), StrTrazabilidad.FTercerosLista)
            l.TFiltro.Text = "T930"
            ' OnKeyDown is protected, so reflection calls it with Enter to act like the user
            ' pressing Enter in the filter.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(l.TFiltro, {New KeyEventArgs(Keys.Enter)})
            b.Dialogos.Acciones("FTercerosMatanza") = Sub(w)
                                                          ' The record filler is set inside the matanza
                                                          ' window's handler, so it exists only once that
                                                          ' window has opened.
                                                          b.Dialogos.Acciones("FEdRegistro") = Registro("COD_TERCERO=T930", "PORC_RENDIMIENTO=58")
                                                          Pulsar(w, "Nuevo")
                                                          Assert.Equal(1, FilasDe(w))
                                                          w.Close()
                                                      End Sub
            Base027.Clic(Base027.Ctl(l, "ActualDatosLiqMatanza"))
            ' Replace(".0", "") makes a stored "58.0" compare as "58".
            Assert.True("58" = b.Valor("SELECT PORC_RENDIMIENTO FROM TB_TERC_MATANZA WHERE COD_TERCERO='T930'").Replace(".0", ""), String.Join(" / ", b.Dialogos.Vistos))

            ' Index 2 is the tab the contact test needs; Pausa follows so the change of tab takes
            ' effect before the click.
            l.TabC.SelectedIndex = 2
            Base027.Pausa()
            b.Dialogos.Acciones("FContacto") = Sub(w)
                                                   For Each c In {"TCentro=C1", "TTipo=C", "TCodigo=K1", "TNombre=Ana Ruiz"}
                                                       ' Each "name=text" entry is split on '=' into a
                                                       ' control name and the text typed into it.
                                                       DirectCast(Base027.Ctl(w, c.Split("="c)(0)), Control).Text = c.Split("="c)(1)
                                                   Next
                                                   Base027.Clic(w.AcceptButton)
                                               End Sub
            ' TSBNuevo opens FContacto, which the handler above fills and accepts.
            Base027.Clic(l.TSBNuevo)
            Assert.True("Ana Ruiz" = b.Valor("SELECT NOMBRE FROM TB_TERC_CONTACTOS WHERE TERCERO='T930' AND CODIGO='K1'"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub
    ' Two delivery notes of the customer, made and closed by the program's own AlbV (1 unit each,
    ' 10 and 4 kg, 5 € a unit), with what their invoicing asks for.
    Private Shared Function Albaranes(b As Base027, cliente As String) As String()
        ' Type C and the customer's tables are recreated on each call, so both tests using this
        ' helper start from the same rows.
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & cliente & "'")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='" & cliente & "'")
        ' SERIE_FRAV MM matches the invoice counters ensured below, and the VAT regimes are the
        ' ones the notes and invoice read.
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, REGIVAVENTA, REGIVACOMPRA, SERIE_FRAV) VALUES ('" & cliente & "', 'Cliente', 'C', 'A', 'VNAC', 'CNAC', 'MM')")
        b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('" & cliente & "', '0', 'C', 'Central')")
        b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva='G'")
        ' Type G carries 21 % VAT, the rate behind the invoice total checked later.
        b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AP31'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TipoIvaCompra, TIPO_PRECIO) VALUES ('AP31', 'Lomo', 'G', 'G', 1)")
        ' Each "TIPO|SERIE" entry is split on '|'; a counter is inserted only when none exists, so
        ' existing counters keep their numbers.
        For Each c In {"AV|AA", "FPV|MM", "FD|MM"}
            Dim t = c.Split("|"c)
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='" & t(0) & "' AND SERIE='" & t(1) & "'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('" & t(0) & "', 'EMP1', '01', '9999', '" & t(1) & "', 0)")
            End If
        Next
        ' AlbV is the program's own delivery-note object, so the notes go through its normal
        ' creation and closing.
        Dim albv = b.ST.Core.Empresa.Docs.AlbV
        ' Each weight gives one note: a header, one line of AP31 with that weight, then closing;
        ' the codes come back in order, so the first belongs to the 10 kg note and the second to
        ' the 4 kg note.
        Return {10.0, 4.0}.Select(Function(kg)
                                      Dim cod = albv.GrabarCabecera("V", cliente, "0", Today, Today, "C")
                                      ' GrabarLinea returning 0 fails the test here, before the
                                      ' note is closed.
                                      Assert.NotEqual(0, albv.GrabarLinea(cod, Today, "AP31", cliente, "0", "C", "", 1, kg, 5.0, 1, kg))
                                      Assert.True(albv.Cerrar(cod, Date.Today, False, "", 0, True))
                                      Return cod
                                  End Function).ToArray
    End Function

    ' Ventas › Albaranes › Lista de albaranes, both notes selected, Selección › Generar documento
    ' de control de transporte (Yes: a new one): the sheet sums the notes and opens; Ventas ›
    ' Albaranes › Hojas de control de transporte lists it. A note already on a sheet stays on it.
    <Fact>
    Public Sub HojaDeControlDeTransporte_DesdeLaListaDeAlbaranes()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim albs = Albaranes(b, "CTT1")
            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            ' The customer is typed and RellenaLV is run by name, so the grid holds only this
            ' customer's notes.
            DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "CTT1"
            Base027.Llamar(l, "RellenaLV")
            Dim gv = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
            ' Two rows are expected: the two notes the helper just made.
            Assert.Equal(2, gv.RowCount)
            gv.SelectRow(0) : gv.SelectRow(1)
            ' enHoja starts at -1, so the check fails if the sheet window never opens.
            Dim hoja As Integer, enHoja As Integer = -1
            ' Yes answers the question whether to make a new sheet.
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("FAlbVHojaControlTte") = Sub(w)
                                                             hoja = CInt(Base027.Ctl(w, "z_Id"))
                                                             enHoja = FilasDe(w)
                                                             w.Close()
                                                         End Sub
            Base027.Clic(Base027.Ctl(l, "SeleccionGenerarDocControlTte"))
            ' The message lists the dialog titles seen, which shows where the flow stopped if the
            ' sheet did not open.
            Assert.True(enHoja = 1, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(hoja.ToString, b.Valor("SELECT IdDocControlTte FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & albs(1) & "'"))
            ' The expected string sums both notes: 2 lines, 10 + 4 = 14 kg, 1 + 1 = 2 units, state
            ' P and RepartoPropio 1.
            Assert.Equal("2|14|2|P|1", b.Valor("SELECT CAST(NumeroLineas AS VARCHAR)+'|'+CAST(CAST(KgNetoDoc AS INT) AS VARCHAR)+'|'+CAST(CAST(Unidades AS INT) AS VARCHAR)+'|'+Estado+'|'+CAST(RepartoPropio AS VARCHAR) FROM DocControlTte WHERE Id=" & hoja))

            ' A second sheet takes neither note: both stay on the first.
            b.Dialogos.Acciones("FAlbVHojaControlTte") = Sub(w) w.Close()
            ' Both notes are still selected, so this second generation tries to place notes that
            ' already have a sheet.
            Base027.Clic(Base027.Ctl(l, "SeleccionGenerarDocControlTte"))
            ' Both notes still point at the first sheet, so the second generation took neither of
            ' them.
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE IdDocControlTte=" & hoja))

            Dim lista As Integer = 0
            b.Dialogos.Acciones("FAlbVHojaControlTteLista") = Sub(w)
                                                                  lista = FilasDe(w)
                                                                  w.Close()
                                                              End Sub
            Base027.Clic(Base027.Ctl(m, "HojasDeControlDeTransporteToolStripMenuItem"))
            ' At least two sheets are expected because the list may also hold sheets from earlier
            ' runs.
            Assert.True(lista >= 2, String.Join(" / ", b.Dialogos.Vistos))
            ' The standing answer goes back to OK so later dialogs of this test are not answered
            ' Yes.
            b.Dialogos.Respuesta = DialogResult.OK
        End Using
    End Sub

    ' Ventas › Facturas › Lista de facturas: the invoice opened from the list takes a new due date
    ' (FFraVencimiento).
    <Fact>
    Public Sub Facturas_VencimientoDesdeLaFactura()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim albs = Albaranes(b, "CFC1")
            ' The invoice is generated from the 10 kg note only: one unit at 5 €.
            Dim fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(albs(0))
            Assert.NotEqual("", fra)
            ' Due dates already stored for this invoice are removed, so the sum below counts only
            ' what this test causes.
            b.Sql("DELETE FROM TB_FRAV_VENC WHERE COD_FACTURA='" & fra & "'")
            Base027.Clic(Base027.Ctl(m, "VentasFraLista"))
            Dim l = Base027.Abierto("FFrasLista")
            DirectCast(Base027.Ctl(l, "TTercero"), TextBox).Text = "CFC1"
            ' Rehacer lista is clicked after the customer is typed, so exactly one invoice is
            ' listed.
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            Dim g = DirectCast(Base027.Ctl(l, "GridView1"), DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.Equal(1, g.RowCount)
            ' Focusing row 0 makes TSB_Editar open this invoice.
            g.FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FFra")
            Dim titulo = ""
            ' The title is kept to prove the window belongs to this invoice.
            b.Dialogos.Acciones("FFraVencimiento") = Sub(w)
                                                         titulo = w.Text
                                                         ' 8.1 is typed on purpose; after recalculation the
                                                         ' due dates are expected to follow the invoice
                                                         ' total, not this amount.
                                                         DirectCast(Base027.Ctl(w, "TImporte"), TextBox).Text = "8.1"
                                                         Base027.Clic(w.AcceptButton)
                                                     End Sub
            Base027.Clic(Base027.Ctl(f, "TSB_VencimientoNuevo"))
            Assert.Equal("Vencimiento nuevo de la factura " & fra, titulo)
            ' Saved, then the invoice is calculated again: its due dates add up to its total.
            Assert.Equal(6.05, CDbl(b.Valor("SELECT SUM(IMPORTE) FROM TB_FRAV_VENC WHERE COD_FACTURA='" & fra & "'")), 2)
        End Using
    End Sub
    ' What the user does in a window that a click opens, modal or inside FMain.
    Private Shared Sub EnVentana(b As Base027, tipo As String, accion As Action(Of Form), clic As Action)
        ' hecho tells the two ways a window opens apart: as a modal dialog handled through
        ' Acciones, or inside FMain, where no handler fires.
        Dim hecho = False
        b.Dialogos.Acciones(tipo) = Sub(w)
                                        hecho = True
                                        accion(w)
                                    End Sub
        ' The click runs first; a modal window is handled while it runs.
        clic()
        If hecho Then Return
        ' When no modal dialog opened, the handler is removed so a later window of the same type
        ' does not run the action again.
        b.Dialogos.Acciones.Remove(tipo)
        ' The window is then looked up among the open forms by its type name and the action runs
        ' on it directly.
        Dim f = Base027.Abierto(tipo)
        Assert.True(f IsNot Nothing, tipo & ": " & String.Join(" / ", b.Dialogos.Vistos))
        accion(f)
    End Sub

    ' Compras › Pedidos › Nuevo pedido: a click on its currency label opens the currencies
    ' (FMonedas), where a new one is stored; Compras › Albaranes › Lista, Reorganizar on the
    ' current document moves its second line first (FAlbCReorganizar).
    <Fact>
    Public Sub Compras_MonedasDesdeElPedidoYReorganizarLineas()
        Using b As New Base027
            ' T_Monedas is on the common database, so USX is removed there before the test and
            ' again after it.
            b.ST.DbComunes.EjecutarSql("DELETE FROM T_Monedas WHERE Moneda='USX'", False)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' The new order screen is an FAlbCEditar window; its currency label opens FMonedas.
            EnVentana(b, "FAlbCEditar", Sub(e)
                                            b.Dialogos.Acciones("FMonedas") = Sub(w)
                                                                                  b.Dialogos.Acciones("FEdRegistro") = Registro("Moneda=USX", "Nombre=Dolar", "CambioEur=0.92")
                                                                                  Pulsar(w, "Nuevo")
                                                                                  w.Close()
                                                                              End Sub
                                            Base027.Clic(Base027.Ctl(e, "L_L_18"))
                                            e.Close()
                                        End Sub, Sub() Base027.Clic(Base027.Ctl(m, "ComprasPedNuevo")))
            ' __A_Double turns the stored exchange rate into a number, compared with 0.92 to three
            ' decimals.
            Assert.Equal(0.92, SL.__DB.__A_Double(b.ST.DbComunes.DimeValorCampo("SELECT CambioEur FROM T_Monedas WHERE Moneda='USX'")), 3)
            b.ST.DbComunes.EjecutarSql("DELETE FROM T_Monedas WHERE Moneda='USX'", False)

            ' Tabla() gives the purchase-note header table, which is used in both the delete and
            ' the insert.
            Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
            b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO='PR31'")
            b.Sql("DELETE FROM " & tabla & " WHERE COD_TERCERO='PRV31'")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PRV31'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('PRV31','Proveedor','A')")
            ' A delivery note of the supplier closed today (the list shows those of the day).
            Dim hoy = "CONVERT(DATETIME,'" & Format(Today, "yyyy-MM-dd") & "',120)"
            b.Sql("INSERT INTO " & tabla & " (COD_PEDIDO,TIPO_TERCERO,COD_TERCERO,FECHA_PEDIDO,FECHA_CIERRE,EMPRESA,DELEGACION,EJERCICIO) VALUES ('PR31','PRV','PRV31'," & hoy & "," & hoy & ",'EMP1','01','" & Today.Year & "')")
            b.Sql("INSERT INTO TB_ALBC_LIN (COD_PEDIDO,NUM_LINEA,COD_ARTICULO) VALUES ('PR31',1,'A')")
            b.Sql("INSERT INTO TB_ALBC_LIN (COD_PEDIDO,NUM_LINEA,COD_ARTICULO) VALUES ('PR31',2,'B')")
            Base027.Clic(Base027.Ctl(m, "ComprasAlbLista"))
            Dim l = DirectCast(Base027.Abierto("FAlbCLista"), StrTrazabilidad.FAlbCLista)
            ' The Activated handler is run by name, since the list is not activated in the normal
            ' way during the test.
            Base027.Llamar(l, "FAlbCLista_Activated", l, EventArgs.Empty)
            ' Index 2 is the CoRecibido choice under which the supplier's closed note is listed.
            l.CoRecibido.SelectedIndex = 2
            l.TTercero.Text = "PRV31"
            ' Rehacer lista (its button stands in FMain's tool strip while the list is maximised there).
            Base027.Llamar(l, "TSB_RehacerLista_Click", l, EventArgs.Empty)
            ' The list's current document must be PR31 before Reorganizar runs on it.
            Assert.True("PR31" = CStr(Base027.Llamar(l, "CodPedidoActual")), String.Join(" / ", b.Dialogos.Vistos))
            b.Dialogos.Acciones("FAlbCReorganizar") = Sub(w)
                                                          Dim g = CerradorDialogos.Todos(w).OfType(Of DataGridView).First
                                                          ' Row 1 is the second line (B); Subir moves it up
                                                          ' and Grabar orden stores the new numbering.
                                                          g.CurrentCell = g.Rows(1).Cells(0)
                                                          Pulsar(w, "Subir")
                                                          Pulsar(w, "Grabar orden")
                                                          w.Close()
                                                      End Sub
            Base027.Clic(Base027.Ctl(l, "ReorganizarMenuItem"))
            Assert.Equal("B", b.Valor("SELECT COD_ARTICULO FROM TB_ALBC_LIN WHERE COD_PEDIDO='PR31' AND NUM_LINEA=1"))
            Assert.Equal("A", b.Valor("SELECT COD_ARTICULO FROM TB_ALBC_LIN WHERE COD_PEDIDO='PR31' AND NUM_LINEA=2"))
        End Using
    End Sub

    ' Programas › Vantix Text (a file opened, edited and saved), Diagramas (two boxes), Vantix
    ' Office (its Diagramas button) and Square (its stand-in, with no RutaStrSquare).
    <Fact>
    Public Sub Programas_TextoDiagramasOfficeYSquare()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' The file lives in the temp folder and starts with "uno", so the editor's save is
            ' checked by reading it back.
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "hscr-texto.txt")
            IO.File.WriteAllText(archivo, "uno")
            b.Dialogos.Acciones("FrmStrText") = Sub(w)
                                                    ' Abrir and Grabar are run by name with the file
                                                    ' path and False.
                                                    Base027.Llamar(w, "Abrir", archivo)
                                                    Dim t = DirectCast(Base027.Ctl(w, "Texto"), RichTextBox)
                                                    Assert.Equal("uno", t.Text)
                                                    t.Text = "uno dos"
                                                    Base027.Llamar(w, "Grabar", False)
                                                    w.Close()
                                                End Sub
            Base027.Clic(Base027.Ctl(m, "StrTextMenuItem"))
            Assert.Equal("uno dos", IO.File.ReadAllText(archivo))

            Dim cajas = 0
            b.Dialogos.Acciones("FrmDiagrama") = Sub(w)
                                                     For Each texto As String In {"Recepción", "Despiece"}
                                                         ' The handler for the plain "Form" window is set
                                                         ' anew on each pass, so each input box answers the
                                                         ' text of its own box.
                                                         b.Dialogos.Acciones("Form") = Sub(i) Responder(i, texto)
                                                         Pulsar2(w, "Nueva caja")
                                                     Next
                                                     ' Each box becomes one control on Lienzo, so two
                                                     ' answers give a count of 2.
                                                     cajas = DirectCast(Base027.Ctl(w, "Lienzo"), Panel).Controls.Count
                                                     w.Close()
                                                 End Sub
            Base027.Clic(Base027.Ctl(m, "DiagramasMenuItem"))
            Assert.Equal(2, cajas)

            Base027.Clic(Base027.Ctl(m, "StrOfficeMenuItem"))
            Dim o = Base027.Abierto("FrmMain")
            Pulsar(o, "Diagramas")
            ' The Diagramas button of the office window opens FrmDiagrama, found among the open
            ' forms.
            Dim d = Base027.Abierto("FrmDiagrama")
            Assert.NotNull(d)
            d.Close() : o.Close()

            Base027.Clic(Base027.Ctl(m, "SquareMenuItem"))
            Dim q = Base027.Abierto("Form1")
            ' The window must exist and its type must be in the StrSquare namespace; the message
            ' lists the dialog titles seen.
            Assert.True(q IsNot Nothing AndAlso q.GetType.Namespace = "StrSquare", String.Join(" / ", b.Dialogos.Vistos))
            q.Close()
        End Using
    End Sub

    ' A tool-strip button by its text.
    Private Shared Sub Pulsar2(f As Form, texto As String)
        ' Items of every ToolStrip in the window are searched; PerformClick fires the item as a
        ' user click would.
        CerradorDialogos.Todos(f).OfType(Of ToolStrip).SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)).First(Function(i) i.Text = texto).PerformClick()
    End Sub

    ' Artículos (FMain's button): the due task of the articles runs as the list opens; its
    ' Tareas pendientes button (XF_Tareas) lists the one still pending, and both without the
    ' pending filter; running the pending ones runs none before its date.
    <Fact>
    Public Sub Articulos_TareasPendientes()
        Using b As New Base027
            ' The framework's tables, as Conexión › Propiedades de la conexión checks them.
            Assert.True(b.ST.Core.Conexion.ComprobarEstructura())
            ' The task rows are keyed by the articles master's own name, so the list finds them.
            Dim maestro = b.ST.Core.Empresa.Articulos.NombreMaestro
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AT31'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('AT31', 'Lomo')")
            ' All tasks are deleted, so the counts of 1 and 2 below include only the two inserted
            ' here.
            b.Sql("DELETE FROM UT_Tareas")
            ' The template takes the task's name, its date in ISO form and its SQL action; doubled
            ' quotes keep the action's own quotes inside the SQL string.
            Dim tarea = "INSERT INTO UT_Tareas (Maestro,Codigo,Nombre,Activacion,FechaPrevista,Accion) VALUES ('" & maestro & "','AT31','{0}','Manual',CONVERT(DATETIME,'{1}',120),'{2}')"
            ' Dated yesterday, this task is due and renames the article to "Lomo extra" when the
            ' list opens.
            b.Sql(String.Format(tarea, "Nombre", Format(Today.AddDays(-1), "yyyy-MM-dd"), "UPDATE ARTICULOS SET Nombre=''Lomo extra'' WHERE Cod_Articulo=''AT31''"))
            ' Dated seven days ahead, this task stays pending, and "Ejecutar pendientes" must not
            ' run it.
            b.Sql(String.Format(tarea, "Precio", Format(Today.AddDays(7), "yyyy-MM-dd"), "UPDATE ARTICULOS SET Nombre=''Lomo 2'' WHERE Cod_Articulo=''AT31''"))
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' Both counts start at -1, so the check fails if XF_Tareas never opens.
            Dim cuenta() As Integer = {-1, -1}
            EnVentana(b, "FArticulosLista", Sub(l)
                                                Base027.Llamar(l, "FArticulosLista_Activated", l, EventArgs.Empty)
                                                b.Dialogos.Acciones("XF_Tareas") = Sub(w)
                                                                                       cuenta(0) = FilasDe(w)
                                                                                       ' Unchecking the first CheckBox drops the pending
                                                                                       ' filter: the grid goes from the one pending task to
                                                                                       ' both.
                                                                                       CerradorDialogos.Todos(w).OfType(Of CheckBox).First.Checked = False
                                                                                       cuenta(1) = FilasDe(w)
                                                                                       Pulsar(w, "Ejecutar pendientes")
                                                                                       w.Close()
                                                                                   End Sub
                                                Base027.Clic(Base027.Ctl(l, "BTareasPtes"))
                                                l.Close()
                                            End Sub, Sub() Base027.Clic(Base027.Ctl(m, "ArticulosButton")))
            Assert.Equal("Lomo extra", b.Valor("SELECT Nombre FROM ARTICULOS WHERE Cod_Articulo='AT31'"))
            Assert.True(cuenta(0) = 1 AndAlso cuenta(1) = 2, String.Join(" / ", b.Dialogos.Vistos))
            ' The message confirms that running the pending tasks ran none, because the remaining
            ' one is not yet due.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("0 tareas ejecutadas"))
        End Using
    End Sub
    ' Transformación › Partes de trabajo › Partes de despiece, the part edited, Leer trazabilidad
    ' (FParteTrazabilidadId): a scanned ID goes to the part; an unknown one is refused.
    <Fact>
    Public Sub PartesDeDespiece_LeerTrazabilidadAsignaElId()
        Using b As New Base027
            b.Sql("DELETE FROM TB_PARTES WHERE PARTE='D3100001'")
            ' TIPO D and today's date place the part among the cutting parts listed.
            b.Sql("INSERT INTO TB_PARTES (PARTE,TIPO,NOMBRE,FECHA) VALUES ('D3100001','D','Despiece cerdo',CONVERT(DATETIME,'" & Format(Today, "yyyy-MM-dd") & "',120))")
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='931000001'")
            ' Element 931000001 is the valid ID the trazabilidad window should accept.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID,COD_ARTICULO,Lote,PESO_BRUTO,TARA,Cantidad) VALUES ('931000001','AP31','L1',25,1,24)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim filas = -1
            EnVentana(b, "FPartes", Sub(l)
                                        Dim g = DirectCast(Base027.Ctl(l, "_strGridPartes"), DorraLor.XtraGridManager).GridV
                                        ' The row whose first column is D3100001 is focused, so
                                        ' BEditar opens this part.
                                        g.FocusedRowHandle = Enumerable.Range(0, g.RowCount).First(Function(i) g.GetDataRow(i)(0).ToString = "D3100001")
                                        b.Dialogos.Acciones("FParte") = Sub(p)
                                                                            b.Dialogos.Acciones("FParteTrazabilidadId") = Sub(w)
                                                                                                                              Dim t = CerradorDialogos.Todos(w).OfType(Of TextBox).First
                                                                                                                              ' 999 is tried first and refused, then the real ID
                                                                                                                              ' is accepted, so the grid ends with one row and
                                                                                                                              ' Vistos holds the refusal.
                                                                                                                              For Each id In {"999", "931000001"}
                                                                                                                                  t.Text = id
                                                                                                                                  ' Enter reaches the box through the protected
                                                                                                                                  ' OnKeyDown, called by reflection as the user's key
                                                                                                                                  ' press.
                                                                                                                                  GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {New KeyEventArgs(Keys.Enter)})
                                                                                                                              Next
                                                                                                                              filas = FilasDe(w)
                                                                                                                              w.Close()
                                                                                                                          End Sub
                                                                            Base027.Clic(Base027.Ctl(p, "LeerTrazabilidadToolStripMenuItem"))
                                                                            p.Close()
                                                                        End Sub
                                        Base027.Clic(Base027.Ctl(l, "BEditar"))
                                        l.Close()
                                    End Sub, Sub() Base027.Clic(Base027.Ctl(m, "PartesDeDespieceToolStripMenuItem")))
            Assert.True(filas = 1, String.Join(" / ", b.Dialogos.Vistos))
            ' Accepting the ID writes the part into ParteDestino of the element.
            Assert.Equal("D3100001", b.Valor("SELECT ParteDestino FROM ELEM_RECEPCION WHERE ID='931000001'"))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No existe el ID 999"))
            ' The part's window read its header without fault (TB_PARTES holds COD_GANADERO and the order codes it reads).
            Assert.True(Not b.Dialogos.Vistos.Any(Function(v) v.Contains("Exception")), String.Join(vbLf, b.Dialogos.Vistos))
        End Using
    End Sub
    ' Transformación › Partes de trabajo › Partes de despiece, the part edited: two raw-material
    ' lines selected and deleted together (answered Yes) take exactly those lines; the others stay,
    ' numbered 1 and 2.
    <Fact>
    Public Sub PartesDeDespiece_BorrarDosLineasBorraLasElegidas()
        Using b As New Base027
            b.Sql("DELETE FROM TB_PARTES WHERE PARTE='D3100002'")
            b.Sql("DELETE FROM TB_PARTES_MP WHERE PARTE='D3100002'")
            b.Sql("INSERT INTO TB_PARTES (PARTE,TIPO,NOMBRE,FECHA) VALUES ('D3100002','D','Despiece vacuno',CONVERT(DATETIME,'" & Format(Today, "yyyy-MM-dd") & "',120))")
            ' Four lines, MP1 to MP4, with LINEA 1 to 4.
            For i = 1 To 4
                b.Sql("INSERT INTO TB_PARTES_MP (PARTE,LINEA,CODIGO,ARTICULO) VALUES ('D3100002'," & i & ",'MP" & i & "','Pieza " & i & "')")
            Next
            Dim m = b.Mostrar(New LorvaRa.FMain)
            EnVentana(b, "FPartes", Sub(l)
                                        Dim g = DirectCast(Base027.Ctl(l, "_strGridPartes"), DorraLor.XtraGridManager).GridV
                                        g.FocusedRowHandle = Enumerable.Range(0, g.RowCount).First(Function(i) g.GetDataRow(i)(0).ToString = "D3100002")
                                        b.Dialogos.Acciones("FParte") = Sub(p)
                                                                            Dim lv = DirectCast(Base027.Ctl(p, "LV_0"), ListView)
                                                                            ' Item indexes start at 0, so items 1 and 2 are MP2
                                                                            ' and MP3.
                                                                            lv.Items(1).Selected = True
                                                                            lv.Items(2).Selected = True
                                                                            ' Yes is set before BBorrar_0 is clicked, because
                                                                            ' the delete question appears while the click runs.
                                                                            b.Dialogos.Respuesta = DialogResult.Yes
                                                                            Base027.Clic(Base027.Ctl(p, "BBorrar_0"))
                                                                            p.Close()
                                                                        End Sub
                                        Base027.Clic(Base027.Ctl(l, "BEditar"))
                                        l.Close()
                                    End Sub, Sub() Base027.Clic(Base027.Ctl(m, "PartesDeDespieceToolStripMenuItem")))
            Assert.True("1:MP1,2:MP4" = b.Valor("SELECT GROUP_CONCAT(LINEA || ':' || CODIGO) FROM (SELECT LINEA, CODIGO FROM TB_PARTES_MP WHERE PARTE='D3100002' ORDER BY LINEA)"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub
End Class
