' Drives the third parties' list through one long test. It loads the program's table names and
' seeds customer W36A, whose web address is a shell script. It also sets the new-mail command to a
' `touch` of a marker file. Then it checks the filter, the centres tab, the window each item
' opens, the NIF check, and the mail and web actions. Windows are answered or recorded through
' `b.Dialogos.Acciones` handlers keyed by form name, and are matched by the captions collected in
' `Vistos`. The TB_CONFIG rows are removed in `Finally` and the parameters are flagged to be taken
' again, so the next test starts without them.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The third-party list's items: the filter's "..." and combo, Rehacer
''' lista and the centres of the party in focus, the masters, Buscar, e-mail, www, the NIF check,
''' and the Ventas and Compras menus opened for the party in focus.
''' </summary>
Public Class BotonesTerceros3Tests

    <Fact>
    Public Sub Lista_FiltrosMaestrosCorreoYMenusDeVentasYCompras()
        Using b As New Base027
            ' `LeerTablas` is private and static, so it is invoked through reflection with no
            ' target and no arguments. This loads the table names the program's start would set.
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            Dim marca = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lista_correo_")
            ' Marker files left by earlier runs are deleted, so the existence checks at the end
            ' prove that this run made them.
            For Each v In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "lista_correo_*") : IO.File.Delete(v) : Next
            Dim web = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lista_web.sh")
            ' The script only touches the marker plus "web". Used as W36A's WWW, opening the
            ' party's page creates that file, and `chmod` makes the script runnable.
            IO.File.WriteAllText(web, "#!/bin/sh" & vbLf & "touch " & marca & "web" & vbLf)
            Process.Start("chmod", "+x " & web).WaitForExit()
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W6C'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W6C', 'Clientes W36', 'C')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO LIKE 'W36A%'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION, NIF, EMAIL, WWW, COD_TIPO_DEFECTO) VALUES ('W36A', 'Cliente W36A', 'A', 'X36', 'clientes@granja.es', '" & web & "', 'W6C')")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO LIKE 'W36A%'")
            b.Sql("INSERT INTO TB_CENTROS (COD_TIPO, COD_TERCERO, COD_CENTRO, NOMBRE) VALUES ('W6C', 'W36A', '01', 'Norte'), ('W6C', 'W36AB', '01', 'Sur')")
            b.Sql("DELETE FROM TB_RUTAS WHERE Cod_Ruta='W6R'")
            b.Sql("INSERT INTO TB_RUTAS (Cod_Ruta, Descripcion) VALUES ('W6R', 'Ruta W36')")
            b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO IN ('ComandoNuevoEmail', 'NoUsarScic')")
            ' The mail command is `touch` of the marker prefix. The check at the end expects a
            ' file named prefix plus W36A's e-mail, so the address is appended to the command.
            ' Both rows apply to every user, station and profile ('*').
            b.Sql("INSERT INTO TB_CONFIG (PARAMETRO, VALOR, USUARIO, PUESTO, PERFIL) VALUES ('ComandoNuevoEmail', 'touch " & marca & "', '*', '*', '*'), ('NoUsarScic', '1', '*', '*', '*')")
            ' Set after changing TB_CONFIG, and set again in `Finally` after the rows are gone, so
            ' this test's settings don't reach later tests.
            b.ST.Core.IniciarParametros = True
            Try
                Dim f = ListaTerceros(b, "W36A")
                ' The filter: the route's and the type's "..." fill their boxes; Proveedores leaves
                ' out the customer; Rehacer lista finds a new party.
                ElegirCodigo(b, "W6R")
                Base027.Clic(f.BRuta)
                ElegirCodigo(b, "W6C")
                Base027.Clic(f.BTipoTercero)
                Dim filtros = f.TRuta.Text & "|" & f.TTipoTercero.Text
                f.TRuta.Text = "" : f.TTipoTercero.Text = ""
                ' Index 1 of the short type combo shows suppliers only. W36A is of customer type
                ' W6C, so the row count taken here is 0.
                f.CoTipoCorto.SelectedIndex = 1
                filtros &= "|" & f.GridView2.RowCount
                f.CoTipoCorto.SelectedIndex = 0
                ' W36AB is added after the list was built. Its centre was seeded earlier, so after
                ' Rehacer lista the list holds 2 parties and the centres tab shows 2 centres.
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W36AB', 'Otro W36AB', 'A')")
                Base027.Clic(f.RehacerListaToolStripMenuItem)
                filtros &= "|" & f.GridView2.RowCount
                ' Centros: both parties' centres, or only the one in focus's.
                f.GridView2.FocusedRowHandle = Enumerable.Range(0, 2).First(Function(i) f.GridView2.GetRowCellValue(i, "COD_TERCERO").ToString = "W36A")
                f.TabC.SelectedIndex = 1
                Base027.Pausa()
                filtros &= "|" & f.GridView1.RowCount
                f.ChVerCentrosTerceroActual.Checked = True
                filtros &= "|" & f.GridView1.RowCount
                f.ChVerCentrosTerceroActual.Checked = False
                f.TabC.SelectedIndex = 0
                Base027.Pausa()
                ' W36A is refocused after returning to the first tab, so each menu item below
                ' opens for W36A. The risk caption, for example, ends in W36A.
                f.GridView2.FocusedRowHandle = Enumerable.Range(0, 2).First(Function(i) f.GridView2.GetRowCellValue(i, "COD_TERCERO").ToString = "W36A")
                Assert.Equal("W6R|W6C|0|2|2|1", filtros)
                ' The windows each item opens, by their caption (the lists filtered on W36A).
                Dim vistas As New List(Of String)
                ' Each entry is "control name|expected caption start". Mismatches are collected
                ' rather than asserted inside the loop, so one run reports every failing item.
                For Each p In {"BAgente_0|Seleccione agente", "MaestroDeTercerosMenuItem|Terceros", "MaestroDeCentrosMenuItem|Centros", "CanalesEnvioDocMenuItem|Canales de envío",
                               "TSB_Buscar|Buscador", "VentasListaDePedidosMenuItem|Lista de pedidos de venta", "VentasListaDeAlbaranesMenuItem|Lista de albaranes de venta",
                               "VentasListaDeFacturasMenuItem|Lista de facturas", "VentasNuevoPedidoMenuItem|Documento de venta", "VentasNuevoAlbaranMenuItem|Documento de venta", "VentasNuevaFacturaMenuItem|FraV",
                               "VentasRiesgoMenuItem|CalriRia: RIESGO ADMISIBLE DEL CLIENTE:W36A", "ComprasListaPedidosMenuItem|Lista de pedidos y albaranes de compra",
                               "ComprasListaAlbaranesMenuItem|Lista de pedidos y albaranes de compra", "ComprasListaFacturasMenuItem|Lista de facturas",
                               "ComprasNuevoPedidoMenuItem|Documento de compra", "ComprasNuevoAlbaranMenuItem|Documento de compra", "ComprasNuevaFacturaMenuItem|FraC"}
                    Dim c = p.Split("|"c)
                    ' The count of captions before the click lets `Skip(n)` keep only the windows
                    ' this click opened.
                    Dim n = b.Dialogos.Vistos.Count
                    ' A new invoice opens the new document's window (FDoc) of that type.
                    b.Dialogos.Acciones("FDoc") = Sub(d)
                                                      b.Dialogos.Vistos.Add(CallByName(Base027.Ctl(d, "z_Doc"), "Tipo", CallType.Get).ToString)
                                                      d.Close()
                                                  End Sub
                    Base027.Clic(Base027.Ctl(f, c(0)))
                    ' A half-second pause lets the windows opened by the click appear and be
                    ' handled.
                    Base027.Pausa(500)
                    Dim vista = String.Join(" / ", b.Dialogos.Vistos.Skip(n))
                    If Not vista.StartsWith(c(1)) Then vistas.Add(c(0) & ": " & vista)
                Next
                Assert.True(vistas.Count = 0, String.Join(" // ", vistas))
                ' The NIF check lists W36A's; e-mail (button and menu) and www open the party's.
                Dim cif = ""
                ' The NIF check's message window is read through `TextoLineas` and closed, so the
                ' assertion sees its text.
                b.Dialogos.Acciones("FListaMensajes") = Sub(w)
                                                            cif = DirectCast(w, SW.FListaMensajes).TextoLineas()
                                                            w.Close()
                                                        End Sub
                Base027.Clic(f.BuscarCIFIncorrectosToolStripMenuItem)
                Assert.Contains("W36A Cliente W36A NIF: X36", cif)
                For Each c In {"TSB_EnviarEmail", "EnviarPorEmailMenuItem", "TSB_www"}
                    Base027.Clic(Base027.Ctl(f, c))
                Next
                ' The mail and web actions start outside processes, so a one-second wait comes
                ' before checking their marker files. The button and the menu item both write the
                ' same mail file.
                Base027.Pausa(1000)
                Assert.True(IO.File.Exists(marca & "clientes@granja.es") AndAlso IO.File.Exists(marca & "web"), String.Join(" / ", b.Dialogos.Vistos))
                ' COMPRAS drops the Compras menu.
                Base027.Clic(f.TSL_Compras)
                ' Clicking the COMPRAS label must drop the Compras menu down. It is closed
                ' afterwards so no open drop-down remains.
                Assert.True(f.ComprasMenuItem.DropDown.Visible)
                f.ComprasMenuItem.DropDown.Close()
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO IN ('ComandoNuevoEmail', 'NoUsarScic')")
                b.ST.Core.IniciarParametros = True
            End Try
        End Using
    End Sub

End Class
