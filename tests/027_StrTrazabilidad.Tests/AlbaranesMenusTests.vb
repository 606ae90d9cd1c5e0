' Drives the purchase list, the sales list and the weighing screen through their own menus and
' dialogs, then checks each outcome by reading the company database, the print-job count or a
' captured window. A dialog is answered by a handler stored in b.Dialogos.Acciones under the
' form's name, registered before the click that opens it. When the same form comes up twice, the
' first handler swaps in the second. ListaConPedido builds the common start for the purchase
' tests: it rewrites supplier PM1, empties the order table and its counter, creates one order from
' FMain and returns the list with that order selected. Most tests delete the TB_CONFIG settings
' they add and set IniciarParametros after each change.
Imports System.IO

''' <summary>
''' The menu items of the purchase and sales lists (FAlbCLista, FAlbVLista, opened from FMain's
''' menus) and of the weighing screen: a purchase order made on FMain's
''' Compras › Nuevo pedido, then cloned, marked invoiced and unmarked, a field changed over the
''' selection and its order printed to the CUPS-PDF printer; the sales list's transfer note and
''' customer list; the weighing screen's origin data.
''' </summary>
Public Class AlbaranesMenusTests

    ' Supplier PM1 and, through FMain's Compras › Pedidos › Nuevo pedido, an order of it (series
    ' A); then FMain's list of purchase orders with that order selected.
    Private Shared Function ListaConPedido(b As Base027, ByRef cod As String) As Form
        ' PRM is a 'P' type whose notes use series A, the same series the counter below and the
        ' edit dialog use.
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRM'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('PRM', 'Proveedores', 'P', 'A')")
        ' PM1 takes PRM as its default type, which is the type typed into LTipoTercero in the edit
        ' dialog.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PM1'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('PM1', 'Proveedor Menus', 'PRM', 'A')")
        Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
        ' The whole order table is emptied, so the order created below is the only row the list
        ' shows and the one SelectRow(0) picks.
        b.Sql("DELETE FROM " & tabla)
        b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC' AND Serie='A'")
        ' The single AC counter for series A is rewritten on every run, so numbering always starts
        ' from the same row.
        b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'A', 'EMP1', '01', '9999', 40, 0, 1)")
        Dim m = b.Mostrar(New LorvaRa.FMain)
        ' This handler for the order edit dialog opened by Nuevo pedido types the series, supplier
        ' type and supplier, then saves and closes.
        b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                 DirectCast(Base027.Ctl(e, "TSerie"), Control).Text = "A"
                                                 DirectCast(Base027.Ctl(e, "LTipoTercero"), Control).Text = "PRM"
                                                 Dim t = DirectCast(Base027.Ctl(e, "TTercero"), Control)
                                                 ' Control.OnLeave is Protected, so after the text is
                                                 ' set the next step raises it through reflection
                                                 ' with the NonPublic binding flag.
                                                 t.Text = "PM1"
                                                 ' Leaving the box fills in the supplier's name, as Tab does.
                                                 GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {EventArgs.Empty})
                                                 Base027.Clic(Base027.Ctl(e, "TSB_Grabar"))
                                                 e.Close()
                                             End Sub
        ' The handler runs while this click is handled, so the saved order can be read as soon as
        ' the click returns.
        Base027.Clic(Base027.Ctl(m, "NuevoPedidoToolStripMenuItem"))
        cod = b.Valor("SELECT COD_PEDIDO FROM " & tabla & " WHERE COD_TERCERO='PM1'")
        ' The message joins the dialogs seen, so a failed save shows which windows came up
        ' instead.
        Assert.True(cod <> "", String.Join(" / ", b.Dialogos.Vistos))
        Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
        Dim l = Base027.Abierto("FAlbCLista")
        ' Rehacer lista reloads the grid so it includes the order just saved, and row 0 is then
        ' selected for the Selección items.
        Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
        DirectCast(Base027.Ctl(l, "GridView1"), DevExpress.XtraGrid.Views.Grid.GridView).SelectRow(0)
        Return l
    End Function

    ''' <summary>
    ''' Clones the order once, then marks it invoiced and unmarks it, reading COD_FRA and ESTADO
    ''' after each step.
    ''' </summary>
    <Fact>
    Public Sub Compras_ClonarPedido_YMarcarFacturadoYDesmarcar()
        Using b As New Base027
            Dim cod As String = ""
            Dim l = ListaConPedido(b, cod)
            Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
            ' Actual › Clonar pedido: one copy delivered on the day given.
            b.Dialogos.Acciones("FClonarFechasPeriodo") = Sub(f)
                                                              ' The date is written in the current culture's short
                                                              ' date format, so the dialog's box parses it as 24
                                                              ' December 2026 on any locale.
                                                              DirectCast(Base027.Ctl(f, "TDesde"), Control).Text = Format(#12/24/2026#, "d")
                                                              Base027.Clic(Base027.Ctl(f, "BAceptar"))
                                                          End Sub
            Base027.Clic(Base027.Ctl(l, "ClonarPedidoToolStripMenuItem"))
            ' Two rows for PM1 means the original order plus exactly one clone.
            Assert.True(b.Valor("SELECT COUNT(*) FROM " & tabla & " WHERE COD_TERCERO='PM1'") = "2", String.Join(" / ", b.Dialogos.Vistos))
            ' MAX takes the later delivery date of the two rows, and SUBSTR keeps the first ten
            ' characters (the yyyy-MM-dd part), so any time part is ignored.
            Assert.Equal("2026-12-24", b.Valor("SELECT MAX(SUBSTR(FECHA_ENTREGA,1,10)) FROM " & tabla & " WHERE COD_TERCERO='PM1'"))
            ' Selección › Marcar como facturado, with the invoice asked; then Quitar marca.
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, "FC-31")
            ' The invoice prompt is a plain window named Form, and Responder answers it with
            ' FC-31.
            Base027.Clic(Base027.Ctl(l, "SelMarcarFacturadoMenu"))
            Assert.Equal("FC-31|F", b.Valor("SELECT COD_FRA || '|' || ESTADO FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "'"))
            ' Unmarking asks for confirmation, and Respuesta Yes gives it.
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(l, "SelDesmarcarFacturadoMenu"))
            ' COALESCE turns the cleared COD_FRA into an empty string so the concatenation isn't
            ' null; '|C' means no invoice and state C.
            Assert.Equal("|C", b.Valor("SELECT COALESCE(COD_FRA,'') || '|' || ESTADO FROM " & tabla & " WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    ' Selección › Exportar a SGI with the SGI and Ross templates set (StrSincro templates that
    ' copy the order into EMP2): the order exported through SGI's template goes through Ross's next.
    <Fact>
    Public Sub Compras_ExportarSgi_ExportadoTambienARoss()
        Using b As New Base027
            Dim cod As String = ""
            Dim l = ListaConPedido(b, cod)
            Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
            ' The second company is set up before the templates that copy into it, and is taken
            ' down again with Empresa2(False) before any assertion.
            b.Empresa2()
            PlantillaSincro(b, "HS1", "SGI", "C.COD_PEDIDO,C.COD_TERCERO", tabla & " C", tabla, "COD_PEDIDO")
            PlantillaSincro(b, "HR1", "Ross", "C.COD_PEDIDO,C.COD_TERCERO", tabla & " C", "TB_PEDIDOS", "COD_PEDIDO")
            ' These two parameters name the templates the export uses; they are reset to Nothing
            ' once the results have been read.
            Parametros(b, {"AlbCSincroSGI", "HS1"}, {"AlbCSincroRoss", "HR1"})
            Base027.Clic(Base027.Ctl(l, "ExportarSgiMenuItem"))
            ' A separate connection to Empresa2 reads what arrived there; __A_Texto turns each
            ' looked-up COD_TERCERO into text for the comparison.
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Dim enEmp2 = Function(t As String) SL.__DB.__A_Texto(e2.DimeValorCampo("SELECT COD_TERCERO FROM " & t & " WHERE COD_PEDIDO='" & cod & "'"))
            Dim sgi = enEmp2(tabla), ross = enEmp2("TB_PEDIDOS")
            ' The connection is closed and the settings undone before the assertions, so a failure
            ' doesn't leave EMP2 or the templates set for later tests.
            e2.Conexion.Close()
            b.Empresa2(False)
            Parametros(b, {"AlbCSincroSGI", Nothing}, {"AlbCSincroRoss", Nothing})
            Assert.True(sgi = "PM1", String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("PM1", ross)
        End Using
    End Sub

    ''' <summary>
    ''' Changes one field over the selection: one input box takes the field name, a second takes its
    ''' value, and a Yes confirms.
    ''' </summary>
    <Fact>
    Public Sub Compras_CambiarValorDeCampo_EnLaSeleccion()
        Using b As New Base027
            Dim cod As String = ""
            Dim l = ListaConPedido(b, cod)
            ' Selección › Cambiar › Cambiar valor de campo: the field, then its value, confirmed.
            b.Dialogos.Acciones("XF_Inputbox") = Sub(w)
                                                     ' The first input box swaps in the handler for the
                                                     ' second, so TRANSPORTE answers the field prompt and
                                                     ' 'Camion 7' answers the value prompt.
                                                     b.Dialogos.Acciones("XF_Inputbox") = Sub(w2) Responder(w2, "Camion 7")
                                                     Responder(w, "TRANSPORTE")
                                                 End Sub
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(l, "CambiarValorDeCampoMenuItem"))
            Assert.True("Camion 7" = b.Valor("SELECT TRANSPORTE FROM " & StrTrazabilidad.StrT.Doc.AlbC.Tabla() & " WHERE COD_PEDIDO='" & cod & "'"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub


    ''' <summary>
    ''' Prints the selected order twice, once from the single-order item and once from Selección ›
    ''' Imprimir, and counts print jobs after each.
    ''' </summary>
    <Fact>
    Public Sub Compras_ImprimirPedido_SaleEnLaImpresora()
        Using b As New Base027
            Dim cod As String = ""
            Dim l = ListaConPedido(b, cod)
            ' The report engine's tables and an order report on the header, named in the settings.
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
            ' Earlier PEDC rows are removed from the three report tables so the inserts below
            ' don't clash.
            For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                b.Sql("DELETE FROM " & t & " WHERE INFORME='PEDC'")
            Next
            ' Report PEDC prints one copy on engine 'DX'. It has a header section over TB_ALBC_CAB
            ' and a single field object that prints COD_TERCERO.
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('PEDC', 'Pedido', 'Compras', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('PEDC', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'C.COD_PEDIDO,C.COD_TERCERO', 'TB_ALBC_CAB C', 'C.COD_PEDIDO', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('PEDC', 1, 1, 1, 'C', 'COD_TERCERO', 1, 0, 0, 0)")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbCFmtPedido'")
            ' '*' for profile, user and workstation makes PEDC the order format for everyone.
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('AlbCFmtPedido', 'PEDC', '*', '*', '*')")
            b.ST.Core.IniciarParametros = True
            ' The count is taken before the click. The print finishes on its own time, so the loop
            ' polls every 500 ms for up to 20 s until the count moves.
            Dim antes = Base027.Trabajos()
            Base027.Clic(Base027.Ctl(l, "ImprimirPedidoMenuItem"))
            Dim fin = Now.AddSeconds(20)
            Do While Base027.Trabajos() = antes AndAlso Now < fin
                Base027.Pausa(500)
            Loop
            ' Exactly one new job is expected, so a duplicated print fails here too.
            Assert.True(antes + 1 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
            ' Selección › Imprimir › Pedido: the printer options accepted once for the selection.
            b.Dialogos.Acciones("FOpcionesImpresion") = Sub(o) Base027.Clic(Base027.Ctl(o, "BAceptar"))
            ' With a single row selected, accepting the options once should add one job, antes + 2
            ' in total.
            Base027.Clic(Base027.Ctl(l, "SelImprimirPedidoMenu"))
            fin = Now.AddSeconds(20)
            Do While Base027.Trabajos() = antes + 1 AndAlso Now < fin
                Base027.Pausa(500)
            Loop
            Assert.True(antes + 2 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
            ' Only the format setting is removed; the PEDC report rows stay in the tables.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbCFmtPedido'")
            b.ST.Core.IniciarParametros = True
        End Using
    End Sub

    ''' <summary>
    ''' Opens a new transfer note from the sales list and then the per-customer sales report, with
    ''' NoUsarScic set for the test's length.
    ''' </summary>
    <Fact>
    Public Sub Ventas_NuevoTraspaso_YListaPorClientes()
        Using b As New Base027
            ' NoUsarScic = 1 is removed again in the Finally block, even when an assertion fails.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='NoUsarScic'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('NoUsarScic', '1', '*', '*', '*')")
            b.ST.Core.IniciarParametros = True
            Try
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(m, "VentasListaDePedidosMenuItem"))
                Dim l = Base027.Abierto("FAlbVLista")
                ' Nuevo › Nuevo albarán de traspaso: a direct note for the transfer type (TT).
                Base027.Clic(Base027.Ctl(l, "NuevoTraspasoMenuItem"))
                ' The transfer-note item opens FAlbVEditar directly, and its fields must show type
                ' TT and a direct note.
                Dim e = DirectCast(Base027.Abierto("FAlbVEditar"), CalriRia.FAlbVEditar)
                Assert.True(e IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("TT", e._TipoTercero)
                Assert.True(e._EsAlbaranDirecto)
                e.Close()
                ' Informes › Por clientes › Ordenado por nombre: the sales per customer.
                Dim titulo As String = ""
                ' The report window's title is captured and the window closed; Pausa gives the
                ' report time to open before the title is checked.
                b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                      titulo = g.Text
                                                      g.Close()
                                                  End Sub
                Base027.Clic(Base027.Ctl(l, "ImporteIvaOrdenNombreMenuItem"))
                Base027.Pausa()
                Assert.True(titulo.Contains("Ventas por clientes"), titulo & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='NoUsarScic'")
                b.ST.Core.IniciarParametros = True
            End Try
        End Using
    End Sub

    ' Importar › Pedidos SAP, a file whose name holds a comma picked: its order for client SW116,
    ' out and delivered today, is imported and the file renamed as imported.
    <Fact>
    Public Sub Ventas_ImportarPedidosSap_ArchivoConComaEnSuNombre()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='SW116'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('SW116', 'Cliente SAP', 'A')")
            ' A GUID-named folder keeps each run's file apart and lets the whole folder be deleted
            ' afterwards.
            Dim dir = IO.Path.Combine(IO.Path.GetTempPath, "PedidosSap-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(dir)
            Dim archivo = IO.Path.Combine(dir, "Pedidos 1,2.txt")
            Dim hoy = Format(Today, "yyyyMMdd")
            ' Both records are fixed columns. In the first, 'EDI_DC40' fills 39 characters before
            ' 'DESADV01' and all of it is padded to 378; today's date is padded to 126 and today's
            ' date follows. The two dates therefore start at columns 378 and 504 (from 0), and the
            ' line is 512 long. The second record is 'E2EDKA2001' padded to 63, then 'WE W116',
            ' padded to 512.
            IO.File.WriteAllText(archivo, ("EDI_DC40".PadRight(39) & "DESADV01").PadRight(378) & hoy.PadRight(126) & hoy & vbCrLf &
                                          ("E2EDKA2001".PadRight(63) & "WE W116").PadRight(512) & vbCrLf)
            ' The open-file dialog's window is named DialogForm. Its private owner field gives the
            ' FileDialog, whose private name box and open button are filled and clicked through
            ' reflection.
            b.Dialogos.Acciones("DialogForm") = Sub(d)
                                                    Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                                    Dim fd = d.GetType.GetField("owner", bf).GetValue(d)
                                                    DirectCast(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(fd), ComboBox).Text = archivo
                                                    DirectCast(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(fd), Button).PerformClick()
                                                End Sub
            Dim lista = ""
            ' The import reports its results in FListaMensajes; the lines are kept for the
            ' assertions and the window is closed.
            b.Dialogos.Acciones("FListaMensajes") = Sub(w)
                                                        lista = DirectCast(w, SW.FListaMensajes).TextoLineas()
                                                        w.Close()
                                                    End Sub
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasListaDePedidosMenuItem"))
            Base027.Clic(Base027.Ctl(Base027.Abierto("FAlbVLista"), "ImportarPedidosSAPMenuItem"))
            Base027.Pausa()
            Assert.True(lista.Contains("Archivo importado: " & archivo), lista & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Contains("1 pedidos importados", lista)
            ' The original file name no longer exists because the file was renamed once imported.
            Assert.False(IO.File.Exists(archivo))
            IO.Directory.Delete(dir, True)
            ' SW116's imported orders are removed so a later run again finds one order imported.
            b.Sql("DELETE FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_TERCERO='SW116'")
        End Using
    End Sub

    ''' <summary>
    ''' Opens the weighing screen as the pieces entry does, selects origin data from its menu, and
    ''' records which tab is shown and where the origin grid now sits.
    ''' </summary>
    <Fact>
    Public Sub Pesaje_SeleccionarDatosDeOrigen_MuestraLaTrazabilidad()
        Using b As New Base027
            Dim visto As String = ""
            b.Dialogos.Acciones("FOpPesaje") = Sub(f)
                                                   Base027.Clic(Base027.Ctl(f, "SeleccionarDatosDeOrigenToolStripMenuItem"))
                                                   Dim t = DirectCast(Base027.Ctl(f, "XtraTabC"), DevExpress.XtraTab.XtraTabControl)
                                                   ' frmDatosOrigen is found among the weighing
                                                   ' screen's controls; the Parent of its grid names
                                                   ' the container the grid was moved into.
                                                   Dim origen = DirectCast(Base027.Ctl(f, "frmDatosOrigen"), Form)
                                                   ' The origin data's boxes are moved into the tab shown.
                                                   visto = t.SelectedTabPage.Name & "|" & DirectCast(Base027.Ctl(origen, "GrOrigen"), Control).Parent.Name
                                                   f.Close()
                                               End Sub
            ' As INICIAR:TRANSFORMACION:PIEZAS opens it.
            StrTrazabilidad.StrT.Datos.Produccion.PantallaPiezas("", "", "")
            Assert.True("XtraTabPageTrazabilidad|XtraScrollableControlTrazabilidad" = visto, visto & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
