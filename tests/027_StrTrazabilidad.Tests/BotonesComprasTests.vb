' Drives the purchase delivery note's editor and list through their own buttons and menu items,
' answering each modal window with a handler registered in b.Dialogos.Acciones under that window's
' form name. Documento seeds third-party types, two third parties and a header row without lines.
' Editar opens the editor the way the program does and runs the test's body from the editor's own
' handler, so every click happens while the editor is shown. Each test gathers the texts it sees
' into a list and compares the whole sequence at the end; a failure prints those values together
' with the dialogs seen.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The buttons of the purchase document (FAlbCEditar, as INICIAR:ALBC:EDITAR opens it) and the
''' purchase list (FAlbCLista, from FMain's Compras menu): the header's
''' pickers, the toolbar's incidence, refresh and cancel, and the list's elements of a document.
''' </summary>
Public Class BotonesComprasTests

    ' Supplier W3P (internal-supplier type PI), internal third party W3I (type CI) and the purchase
    ' delivery note W33-1 of W3P, without lines.
    Private Shared Function Documento(b As Base027) As String
        ' Each DELETE before its INSERT lets the seed run again on a database kept between tests.
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO IN ('PI','CI')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('PI', 'Proveedores internos', 'P'), ('CI', 'Internos', 'C')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO IN ('W3P','W3I')")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W3P', 'Proveedor W33', 'PI', 'A'), ('W3I', 'Sala de despiece', 'CI', 'A')")
        ' The table name comes from the AlbC helper, so the seeded row lands in the table the
        ' editor reads.
        Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
        ' The year of the program's current date and the company's own delegation put the row in
        ' the period and delegation the editor works with.
        Dim ej = b.ST.Core.DimeFecha(False).Year, dl = b.ST.Core.Sistema.Empresa.Delegacion
        b.Sql("DELETE FROM " & tabla & " WHERE COD_PEDIDO LIKE 'W33-%'")
        ' REF_TERCERO starts as R1; the refresh test later changes it to R2 directly in the table.
        b.Sql("INSERT INTO " & tabla & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, TIPO_TERCERO, FECHA_PEDIDO, FECHA_ENTREGA, REF_TERCERO, TIPO) " &
              "VALUES ('W33-1', 'PA', 1, 'EMP1', '" & dl & "', '" & ej & "', 'W3P', 'PI', '" & ej & "-12-01', '" & ej & "-12-01', 'R1', 'D')")
        ' The code is returned for Editar and for the tests' queries.
        Return "W33-1"
    End Function

    ' The editor opened on the document as the program does, with what the test does in it.
    Private Shared Sub Editar(b As Base027, cod As String, accion As Action(Of Form))
        ' hecho proves the handler ran; without it, a test whose editor never appeared would pass
        ' having asserted nothing.
        Dim hecho = False
        b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                 accion(e)
                                                 hecho = True
                                                 ' Closing from inside the handler ends the modal
                                                 ' PantallaEditar call. The Visible check skips the
                                                 ' close when the test's body already closed the
                                                 ' editor, as Cancelar does.
                                                 If e.Visible Then e.Close()
                                             End Sub
        ' This call blocks until the editor closes, so the handler above runs inside it.
        StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar(cod, False, "", False)
        ' On failure the message lists the dialogs seen, showing which window came up instead of
        ' the editor.
        Assert.True(hecho, String.Join(" / ", b.Dialogos.Vistos))
    End Sub

    <Fact>
    Public Sub Editor_LosSelectoresDeLaCabecera_RellenanSusCasillas()
        Using b As New Base027
            Dim cod = Documento(b)
            b.Sql("DELETE FROM TB_CONDICIONES WHERE CODIGO LIKE 'W3%'")
            b.Sql("INSERT INTO TB_CONDICIONES (CODIGO, DESCRIPCION) VALUES ('W31', 'Portes pagados'), ('W32', 'Entrega en muelle')")
            Dim vistos As New List(Of String)
            Editar(b, cod,
                Sub(e)
                    ' The dates' "..." buttons: the calendar answered with a date.
                    For Each par In {({"BFechaPedido", "TFechaPedido", "03/12/2026"}), ({"BFechaEntrega", "TFechaEntrega", "05/12/2026"})}
                        ' Copied into a local so the lambda below captures this pass's date rather
                        ' than the loop variable.
                        Dim fecha = par(2)
                        ' The calendar's handler is replaced on each pass, so each "..." button
                        ' gets its own date.
                        b.Dialogos.Acciones("FrmPreguntarFecha") = Sub(c)
                                                                      Ctrl(c, "TFecha").Text = fecha
                                                                      Base027.Clic(Base027.Ctl(c, "BAceptar"))
                                                                  End Sub
                        Base027.Clic(Base027.Ctl(e, par(0)))
                        ' The box is read after the click, so what is recorded is what the
                        ' calendar wrote into it.
                        vistos.Add(Ctrl(e, par(1)).Text)
                    Next
                    ' Lugar de entrega: the delegation picked from the company's delegations.
                    b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                            Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                            ' Focusing and selecting row 0 picks the first
                                                            ' delegation offered; the expected value is "01".
                                                            v.FocusedRowHandle = 0
                                                            v.SelectRow(0)
                                                            Base027.Llamar(f, "PulsarAceptar")
                                                        End Sub
                    Base027.Clic(Base027.Ctl(e, "BDelEntrega"))
                    vistos.Add(Ctrl(e, "TDelEntrega").Text)
                    ' Departamento: shown for a supplier of type PI; the internal third party picked.
                    vistos.Add(Ctrl(e, "BTerceroInterno").Visible.ToString)
                    b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                            ' Typing the code into the filter before Aceptar
                                                            ' narrows the choice to W3I. DialogResult OK then
                                                            ' makes the picker report an acceptance.
                                                            Ctrl(s, "TFiltro").Text = "W3I"
                                                            Base027.Llamar(s, "Aceptar")
                                                            s.DialogResult = DialogResult.OK
                                                        End Sub
                    Base027.Clic(Base027.Ctl(e, "BTerceroInterno"))
                    vistos.Add(Ctrl(e, "TTerceroInterno").Text)
                    ' Condiciones: one of the predefined conditions, by its text.
                    b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                          Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                                          ' First throws if no item has that text, so a
                                                          ' missing condition fails the test here.
                                                          lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Entrega en muelle").Selected = True
                                                          Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                                      End Sub
                    Base027.Clic(Base027.Ctl(e, "BCondiciones"))
                    vistos.Add(Ctrl(e, "TCondiciones").Text)
                End Sub)
            ' SequenceEqual checks order as well as values, so the expected array follows the
            ' order of the vistos.Add calls above.
            Assert.True({"03/12/2026", "05/12/2026", "01", "True", "W3I", "Entrega en muelle"}.SequenceEqual(vistos), String.Join("|", vistos) & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Lugar de entrega offers only the delegations of the company in use, not those of another
    ' company kept in the same database.
    <Fact>
    Public Sub Editor_ElLugarDeEntrega_OfreceSoloLasDelegacionesDeLaEmpresa()
        Using b As New Base027
            Dim cod = Documento(b)
            ' Another company's delegation 00 is added in the same database; it must not appear
            ' among the choices.
            b.Sql("DELETE FROM TB_DELEGACIONES WHERE Empresa='EMP0'")
            b.Sql("INSERT INTO TB_DELEGACIONES (Empresa, Delegacion, Nombre_Delega) VALUES ('EMP0', '00', 'Otra empresa')")
            Dim ofrecidas = "", elegida = ""
            Try
                Editar(b, cod,
                    Sub(e)
                        b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                                Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                                ' Every row offered is joined, so the assertion sees
                                                                ' the whole list and not only the row picked.
                                                                ofrecidas = String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)("Delegacion").ToString))
                                                                v.FocusedRowHandle = 0
                                                                v.SelectRow(0)
                                                                Base027.Llamar(f, "PulsarAceptar")
                                                            End Sub
                        Base027.Clic(Base027.Ctl(e, "BDelEntrega"))
                        elegida = Ctrl(e, "TDelEntrega").Text
                    End Sub)
                ' Any extra delegation, such as EMP0's 00, would lengthen the first part and fail
                ' the comparison.
                Assert.Equal("01|01", ofrecidas & "|" & elegida)
            Finally
                ' Finally removes EMP0's row even when the assertion fails, so later tests do not
                ' see a second company.
                b.Sql("DELETE FROM TB_DELEGACIONES WHERE Empresa='EMP0'")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Editor_Incidencias_Refrescar_YCancelar()
        Using b As New Base027
            Dim cod = Documento(b)
            b.Sql("DELETE FROM TB_INCIDENCIAS_EVDEBEX WHERE Cod_Incidencia='W3T'")
            ' CH_ALB_RECEPCION = 1 makes this incidence one of those offered for reception notes.
            b.Sql("INSERT INTO TB_INCIDENCIAS_EVDEBEX (Cod_Incidencia, Incidencia, CH_ALB_RECEPCION) VALUES ('W3T', 'Temperatura alta', 1)")
            ' Clearing the document's earlier incidences lets the single-value query below read
            ' only the one registered here.
            b.Sql("DELETE FROM TB_INCIDEN WHERE ID='" & cod & "'")
            Dim vistos As New List(Of String)
            Editar(b, cod,
                Sub(e)
                    ' Incidencias: one of the reception notes' incidences picked, with its value.
                    b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                          Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                                          lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "W3T").Selected = True
                                                          Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                                      End Sub
                    ' Declared as Nothing first so that the lambda can name itself.
                    Dim registrar As Action(Of Form) = Nothing
                    registrar = Sub(i)
                                    ' Caught while its Load still has the picker open: later then.
                                    If Ctrl(i, "LIncidencia").Text = "" Then b.Dialogos.Acciones("FrmIncidencia") = registrar : Return
                                    Ctrl(i, "TValor").Text = "9"
                                    Base027.Clic(Base027.Ctl(i, "BAceptar"))
                                End Sub
                    b.Dialogos.Acciones("FrmIncidencia") = registrar
                    Base027.Clic(Base027.Ctl(e, "TSB_Incidencias"))
                    ' The expected row is "S|W3T|Temperatura alta|9": type, code, text and the
                    ' value typed.
                    vistos.Add(b.Valor("SELECT TIPO || '|' || CODIGO || '|' || INCIDENCIA || '|' || VALOR FROM TB_INCIDEN WHERE ID='" & cod & "'"))
                    ' (F5) Refrescar datos: the document read again.
                    b.Sql("UPDATE " & StrTrazabilidad.StrT.Doc.AlbC.Tabla() & " SET REF_TERCERO='R2' WHERE COD_PEDIDO='" & cod & "'")
                    ' Reading the box before and after Refrescar records R1 and then R2, so only a
                    ' re-read of the table can pass.
                    vistos.Add(Ctrl(e, "TRefTercero").Text)
                    Base027.Clic(Base027.Ctl(e, "TSB_Rellenar"))
                    vistos.Add(Ctrl(e, "TRefTercero").Text)
                    ' Cancelar: the note has no lines, its deletion is offered (Yes, with its incidences), the editor closes.
                    b.Dialogos.Respuesta = DialogResult.Yes
                    Base027.Clic(Base027.Ctl(e, "TSB_Cancelar"))
                    ' False shows that the editor closed itself; Editar then skips its own Close.
                    vistos.Add(e.Visible.ToString)
                End Sub)
            Assert.True({"S|W3T|Temperatura alta|9", "R1", "R2", "False"}.SequenceEqual(vistos), String.Join("|", vistos) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' The "no tiene líneas" message shows the deletion was offered and not done silently.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("no tiene líneas"))
            ' A count of 0 proves the header row was deleted.
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM " & StrTrazabilidad.StrT.Doc.AlbC.Tabla() & " WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub Lista_ListaDeElementos_DelDocumentoActual()
        Using b As New Base027
            Dim cod = Documento(b)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
            ' Abierto finds the list the menu opened; Nothing means something else came up,
            ' reported with the dialogs seen.
            Dim l = Base027.Abierto("FAlbCLista")
            Assert.True(l IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Ctrl(l, "TTercero").Text = "W3P"
            ' RellenaLV is called directly so the grid refills with the filter typed above.
            Base027.Llamar(l, "RellenaLV")
            Dim v = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            ' Column 0 holds the document code; First throws if the document is not listed.
            Dim fila = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(0).ToString = cod)
            ' Clearing the selection first leaves only this row selected, so the menu item acts on
            ' this document alone.
            v.ClearSelection()
            v.FocusedRowHandle = fila
            v.SelectRow(fila)
            ' Actual › Lista de elementos: the received elements of that document.
            Base027.Clic(Base027.Ctl(l, "ListaDeElementosToolStripMenuItem"))
            Dim el = Base027.Abierto("FElementosLista")
            Assert.True(el IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Try
                Assert.Equal(cod, Ctrl(el, "TPedidoCompra").Text)
                ' The reception location option, checked, shows the elements list opened for
                ' received elements.
                Assert.True(DirectCast(Base027.Ctl(el, "RaUbicaRecepcion"), RadioButton).Checked)
            Finally
                ' Finally closes the elements list even when an assertion fails.
                el.Close()
            End Try
        End Using
    End Sub

End Class
