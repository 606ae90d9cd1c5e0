' Drives the pig slaughter screens through their own windows. Each test seeds rows with b.Sql,
' deleting first so a rerun starts from the same data. It then registers handlers in
' b.Dialogos.Acciones, keyed by a form's type name, and calls the entry point that opens the
' screen: ClMatanzaPorcino.MostrarLista, MostrarPantallaPlanificacion or ShowDialog. The handlers
' click and type, then add what they see to a vistos list. After the entry point returns, that
' list is compared in order, so the order of clicks inside a handler fixes the order of the
' expected entries. Handlers for inner windows are registered inside the outer handler, just
' before the click that opens them.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The pig slaughter screens' items: the list's check items (Cambiar
''' incidencia › CheckN), the planning's links button, and the planning line's Líneas tab, lot
''' "..." and closing.
''' </summary>
Public Class BotonesPorcino2Tests

    ' VB's InputBox (a plain Form) answered with a text.
    Private Shared Sub Contestar(b As Base027, texto As String)
        ' Registers the answer for the next plain Form: its first TextBox gets the text and its
        ' button captioned "OK" is clicked. First throws if the dialog has no TextBox or no such
        ' button, so the answer only fits a dialog shaped like that.
        b.Dialogos.Acciones("Form") = Sub(w)
                                          CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = texto
                                          CerradorDialogos.Todos(w).OfType(Of Button).First(Function(x) x.Text = "OK").PerformClick()
                                      End Sub
    End Sub

    ''' <summary>
    ''' Checks that the list's Cambiar incidencia drop-down shows only the checks its slaughter type
    ''' names, and that each such item sets or clears its CHECKn column on every selected row.
    ''' </summary>
    <Fact>
    Public Sub ListaDeMatanzaPorcino_ChecksMarcanYDesmarcanLaSeleccion()
        Using b As New Base027
            ' The table name comes from the company settings (MatP.TablaMatanza). The inserts and
            ' the checks query therefore hit the same table the code under test is configured to
            ' use.
            Dim tabla = b.ST.Core.Empresa.MatP.TablaMatanza
            b.Sql("DELETE FROM Mat_Tipos WHERE Tipo='PW34'")
            ' Only TextoCheck2 and TextoCheck9 are filled. The expected drop-down text "Revisado
            ' W34,Sellado W34" shows that an item appears only for a check whose text the type
            ' gives.
            b.Sql("INSERT INTO Mat_Tipos (Tipo, Nombre, TextoCheck2, TextoCheck9) VALUES ('PW34', 'Porcino W34', 'Revisado W34', 'Sellado W34')")
            b.Sql("DELETE FROM " & tabla & " WHERE COD_TERCERO='GW34'")
            For Each id In {"W3401", "W3402"}
                ' Two rows of supplier GW34, dated today. Both are selected later, so each check
                ' change has to reach both of them, giving "1,1" or "0,0".
                b.Sql("INSERT INTO " & tabla & " (ID, COD_TERCERO, PARTIDA, BRUTO, TARA, N_ANIMAL, COD_ARTICULO, FECHA) VALUES ('" & id & "', 'GW34', 'LW1', 95, 0.5, 1, 'CANALH', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ")")
            Next
            ' checks(n) joins CHECKn of GW34's rows, ordered by ID, with NULL read as 0. For
            ' example, after check 2 is marked it reads "1,1".
            Dim checks = Function(n As Integer) b.Valor("SELECT GROUP_CONCAT(COALESCE(CHECK" & n & ",0)) FROM (SELECT * FROM " & tabla & " WHERE COD_TERCERO='GW34' ORDER BY ID)")
            Dim vistos As New List(Of String)
            Try
                ' A Yes answer, so any confirmation the check items ask for is accepted.
                b.Dialogos.Respuesta = DialogResult.Yes
                b.Dialogos.Acciones("FMatanzaPorcino") =
                    Sub(f)
                        DirectCast(Base027.Ctl(f, "TTipoMat"), TextBox).Text = "PW34"
                        DirectCast(Base027.Ctl(f, "TCodTercero"), TextBox).Text = "GW34"
                        ' BRellenar fills the grid using the type and supplier typed just above.
                        ' SelectAll then makes both rows the selection that the check items act
                        ' on.
                        Base027.Clic(Base027.Ctl(f, "BRellenar"))
                        Dim v = DirectCast(Base027.Ctl(f, "GridView1"), GridView)
                        v.SelectAll()
                        ' Cambiar incidencia shows the checks the slaughter type names.
                        Dim menu = DirectCast(Base027.Ctl(f, "CambiarIncidenciaMenuItem"), ToolStripMenuItem)
                        menu.ShowDropDown()
                        Base027.Pausa()
                        ' Available is read instead of Visible. Visible is False for any item
                        ' whose drop-down isn't on screen, while Available keeps the item's own
                        ' setting, so the joined texts are exactly the items the type switched on.
                        vistos.Add(String.Join(",", menu.DropDownItems.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Text)))
                        ' Revisado W34: 1 marks the selection, 0 unmarks it; Sellado W34 marks its own.
                        Contestar(b, "1")
                        ' Contestar is called before every click because each answer serves one
                        ' dialog. Clicking the same item with "1" and then "0" shows it can both
                        ' set and clear the column.
                        Base027.Clic(Base027.Ctl(f, "Check2ToolStripMenuItem"))
                        vistos.Add("marcar=" & checks(2))
                        Contestar(b, "0")
                        Base027.Clic(Base027.Ctl(f, "Check2ToolStripMenuItem"))
                        vistos.Add("desmarcar=" & checks(2))
                        Contestar(b, "1")
                        Base027.Clic(Base027.Ctl(f, "Check9ToolStripMenuItem"))
                        vistos.Add("check9=" & checks(9))
                        menu.HideDropDown()
                        f.Close()
                    End Sub
                ' MostrarLista opens FMatanzaPorcino, and the handler above runs on it. vistos is
                ' read only after this call returns.
                StrTrazabilidad.ClMatanzaPorcino.MostrarLista(Nothing, "")
                ' SequenceEqual checks the order as well as the content. On failure the message
                ' lists what was recorded and every dialog seen.
                Assert.True({"Revisado W34,Sellado W34", "marcar=1,1", "desmarcar=0,0", "check9=1,1"}.SequenceEqual(vistos),
                            String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                ' Done in Finally, so PW34 is removed even when an assertion fails.
                b.Sql("DELETE FROM Mat_Tipos WHERE Tipo='PW34'")
                ' The slaughter types' master keeps its rows in memory: later lists must not see PW34.
                StrTrazabilidad.ModGlobal._Sesion.Matanza.Tipos.BorrarCaches()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Drives a planning row: its links menu, then the Líneas tab of its line window (refill, copy,
    ''' edit, delete), and the lot picker. The database and the saved layout file are checked
    ''' afterwards.
    ''' </summary>
    <Fact>
    Public Sub PlanificacionPorcino_VinculosYLineasDeLaPartida()
        Using b As New Base027
            ' Tomorrow's date. The same literal (fecha) goes into the planning, its details and
            ' its lots, so all three share one date.
            Dim dia = Today.AddDays(1)
            Dim fecha = b.ST.Core.dbE.SQL.A_Fecha(dia, False)
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO IN ('GW34','GW34A','GW34B')")
            ' GW34 is the planning's supplier. GW34A and GW34B are the parties of its two details.
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('GW34', 'Granja W34', 'A'), ('GW34A', 'Origen A', 'A'), ('GW34B', 'Origen B', 'A')")
            b.Sql("DELETE FROM TB_MATANZA_PLANIF WHERE PROVEEDOR='GW34'")
            ' One planning line (LINEA 1, 12 units). The two details below, with 5 and 7 units,
            ' give the expected "lineas=1:GW34A:5,2:GW34B:7".
            b.Sql("INSERT INTO TB_MATANZA_PLANIF (PROVEEDOR, FECHA, LINEA, N_UDS) VALUES ('GW34', " & fecha & ", 1, 12)")
            b.Sql("DELETE FROM TB_MATANZA_PLANIFL WHERE PROVEEDOR='GW34'")
            b.Sql("INSERT INTO TB_MATANZA_PLANIFL (PROVEEDOR, FECHA, LINEA, DETALLE, TERCERO, UDS_PREV) VALUES ('GW34', " & fecha & ", 1, 1, 'GW34A', 5), ('GW34', " & fecha & ", 1, 2, 'GW34B', 7)")
            b.Sql("DELETE FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='GW34'")
            ' Two lots of GW34, so the lot list shows "partidas=2" and LW2 can be picked from it.
            b.Sql("INSERT INTO TB_MAQ_PARTIDAS (COD_TERCERO, PARTIDA, NOMBRE, FECHA) VALUES ('GW34', 'LW1', 'Lote 1', " & fecha & "), ('GW34', 'LW2', 'Lote 2', " & fecha & ")")
            ' Every PLANIF-MATP link is removed, so the links menu ends with this test's one link
            ' and nothing else.
            b.Sql("DELETE FROM TB_VINCULOS WHERE Documento='PLANIF-MATP'")
            ' A link of the line (supplier-date-line, as the planning names its rows).
            b.Sql("INSERT INTO TB_VINCULOS (Documento, Numero, Ruta, Tipo, Nombre) VALUES ('PLANIF-MATP', 'GW34-" & dia.ToString & "-1', '/tmp/guia.pdf', 'PDF', 'Guia W34')")
            Dim layout = IO.Path.Combine(SL.Sistema.Carpeta.datosUsuario(), "Layouts", "Grid_FMatanzaPorcinoRegistrarPartida.StrGrLineas.txt")
            ' The layout file is removed first. The final File.Exists assertion can then only pass
            ' if closing the line window wrote it again.
            If IO.File.Exists(layout) Then IO.File.Delete(layout)
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatanzaPorcinoPlanificacion") =
                Sub(p)
                    ' Refills the planning list. The following First throws if no row has GW34 in
                    ' column 0.
                    Base027.Clic(Base027.Ctl(p, "TSB_RehacerLista"))
                    Dim g = DirectCast(Base027.Ctl(p, "GridView1"), GridView)
                    Dim fila = Enumerable.Range(0, g.RowCount).First(Function(i) g.GetDataRow(i)(0).ToString = "GW34")
                    ' The row in view: the links button lists its links.
                    g.FocusedRowHandle = fila
                    Dim vinculos = DirectCast(Base027.Ctl(p, "BVinculos"), Button)
                    ' The click shows the button's ContextMenuStrip. The entry records whether the
                    ' button is enabled, whether the menu is visible and the item texts; the
                    ' expected text has an empty item between the fixed items and the link "PDF
                    ' Guia W34".
                    Base027.Clic(vinculos)
                    Dim menu = vinculos.ContextMenuStrip
                    vistos.Add("vinculos=" & vinculos.Enabled & ":" & (menu IsNot Nothing AndAlso menu.Visible) & ":" & If(menu Is Nothing, "", String.Join(",", menu.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))))
                    If menu IsNot Nothing Then menu.Close()
                    ' Registered before TSB_Editar is clicked at the end of this handler, because
                    ' that click opens the line window.
                    b.Dialogos.Acciones("FMatanzaPorcinoRegistrarPartida") =
                        Sub(r)
                            Dim tab = DirectCast(Base027.Ctl(r, "TabControl1"), TabControl)
                            tab.SelectedTab = DirectCast(Base027.Ctl(r, "TabLineas"), TabPage)
                            Dim lineas = DirectCast(Base027.Ctl(r, "StrGrLineas"), StrControles.StrGrid)
                            ' filas renders each non-new row as detail:party:units. CDbl turns the
                            ' units into a number, so 5 prints as "5" and the entries stay
                            ' comparable.
                            Dim filas = Function() String.Join(",", lineas.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells(0).Value.ToString & ":" & x.Cells(1).Value.ToString & ":" & CDbl(x.Cells(5).Value)))
                            ' (F5) Rehacer lista: the details of the line; Copiar: them to the clipboard.
                            Base027.Clic(Base027.Ctl(r, "TSB_DetalleRehacerLista"))
                            vistos.Add("lineas=" & filas())
                            ' The clipboard is emptied first, so the Contains checks prove that
                            ' Copiar put both parties there.
                            Clipboard.Clear()
                            Base027.Clic(Base027.Ctl(r, "TSB_DetalleCopiar"))
                            vistos.Add("copiadas=" & (Clipboard.GetText.Contains("GW34A") AndAlso Clipboard.GetText.Contains("GW34B")))
                            ' Editar: the second detail in its window, its units changed.
                            lineas.CurrentCell = lineas.Rows(1).Cells(0)
                            b.Dialogos.Acciones("FMatanzaPorcinoPlanifDetalle") = Sub(d)
                                                                                      vistos.Add("editar=" & Texto(d, "TDetalle") & ":" & Texto(d, "TTercero"))
                                                                                      DirectCast(Base027.Ctl(d, "TUdsPrev"), TextBox).Text = "9"
                                                                                      ' Units 7 become 9 and are accepted. "editada=…:9"
                                                                                      ' and the final database check "2:9" both depend on
                                                                                      ' this.
                                                                                      Base027.Clic(Base027.Ctl(d, "TSB_Aceptar"))
                                                                                  End Sub
                            Base027.Clic(Base027.Ctl(r, "TSB_DetalleEditar"))
                            vistos.Add("editada=" & filas())
                            ' Borrar: the first detail, once confirmed.
                            lineas.CurrentCell = lineas.Rows(0).Cells(0)
                            b.Dialogos.Respuesta = DialogResult.Yes
                            ' Deletes detail 1 once the Yes answer confirms it. Only detail 2 then
                            ' remains, both in the grid ("borrada=2:GW34B:9") and in
                            ' TB_MATANZA_PLANIFL.
                            Base027.Clic(Base027.Ctl(r, "TSB_DetalleBorrrar"))
                            vistos.Add("borrada=" & filas())
                            ' The lot's "...": the supplier's lots.
                            b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                                    Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                                    ' The lot list's rows are searched by column 0 for
                                                                    ' LW2. First throws if the supplier's lots don't
                                                                    ' include it.
                                                                    Dim i = Enumerable.Range(0, v.RowCount).First(Function(x) v.GetDataRow(x)(0).ToString = "LW2")
                                                                    vistos.Add("partidas=" & v.RowCount)
                                                                    v.ClearSelection()
                                                                    v.FocusedRowHandle = i
                                                                    ' Selection is cleared before LW2 is focused and
                                                                    ' selected, so the accept returns that lot and no
                                                                    ' other.
                                                                    v.SelectRow(i)
                                                                    ' PulsarAceptar is called by name through
                                                                    ' Base027.Llamar; TPartida then reads "LW2".
                                                                    Base027.Llamar(f, "PulsarAceptar")
                                                                End Sub
                            Base027.Clic(Base027.Ctl(r, "BPartida"))
                            vistos.Add("partida=" & Texto(r, "TPartida"))
                            r.Close()
                        End Sub
                    Base027.Clic(Base027.Ctl(p, "TSB_Editar"))
                    p.Close()
                End Sub
            ' Opens the planning screen. The handler registered above does all the clicking before
            ' this call returns.
            StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaPlanificacion(Nothing)
            Assert.True({"vinculos=True:True:Nuevo vínculo,Borrar vínculo,Editar vínculos,,PDF Guia W34", "lineas=1:GW34A:5,2:GW34B:7", "copiadas=True", "editar=2:GW34B",
                         "editada=1:GW34A:5,2:GW34B:9", "borrada=2:GW34B:9", "partidas=2", "partida=LW2"}.SequenceEqual(vistos),
                        String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' CAST AS INT makes units of 9 print as "9". GROUP_CONCAT then yields "2:9" for the
            ' one detail left.
            Assert.Equal("2:9", b.Valor("SELECT GROUP_CONCAT(DETALLE || ':' || CAST(UDS_PREV AS INT)) FROM TB_MATANZA_PLANIFL WHERE PROVEEDOR='GW34'"))
            ' Closing kept the lines grid's layout.
            Assert.True(IO.File.Exists(layout), layout)
        End Using
    End Sub

    ' The day's list, once filled, saves its layout when it closes (FormClosing empties the grid).
    <Fact>
    Public Sub ListaDeMatanzaPorcino_AlCerrarGuardaLaDisposicion()
        ' The layout path is worked out inside the handler while the list is open and filled; the
        ' file's presence is checked after the form has closed.
        Using b As New Base027
            Dim archivo = ""
            b.Dialogos.Acciones("FMatanzaPorcino") =
                Sub(f)
                    Base027.Clic(Base027.Ctl(f, "BRellenar"))
                    Dim g = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager)
                    ' Reads the grid manager's non-public properties by name through reflection
                    ' and converts them with CStr.
                    Dim anterior = Function(n As String) CStr(GetType(DorraLor.XtraGridManager).GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(g))
                    ' sh_DimeArchivoLayout builds the layout path from the previous list type and
                    ' code and from CarpetaLayouts. The file is deleted so that finding it
                    ' afterwards proves closing wrote it.
                    archivo = DorraLor.XtraGridManager.sh_DimeArchivoLayout(anterior("_TipoListaAnterior"), anterior("_CodigoListaAnterior"), g.CarpetaLayouts)
                    If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
                    f.Close()
                End Sub
            StrTrazabilidad.ClMatanzaPorcino.MostrarLista(Nothing, "")
            ' An empty archivo would mean the handler never ran, so that case fails as well.
            Assert.True(archivo <> "" AndAlso IO.File.Exists(archivo), archivo & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' The planning line: F3 accepts it as "(F3) Aceptar" does, writing TB_MATANZA_PLANIF.
    <Fact>
    Public Sub LineaDePlanificacion_F3Acepta()
        ' Opens the planning line window with ShowDialog. Its handler fills supplier GW35 and 3
        ' units, then sends F3.
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='GW35'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('GW35', 'Granja W35', 'A')")
            b.Sql("DELETE FROM TB_MATANZA_PLANIF WHERE PROVEEDOR='GW35'")
            b.Dialogos.Acciones("FMatanzaPorcinoRegistrarPartida") =
                Sub(r)
                    DirectCast(Base027.Ctl(r, "TTercero"), TextBox).Text = "GW35"
                    DirectCast(Base027.Ctl(r, "TUds"), TextBox).Text = "3"
                    ' OnKeyDown is protected, so it is invoked through reflection on Form. This
                    ' feeds F3 to the window's own key handling without a real keystroke.
                    GetType(Form).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(r, {New KeyEventArgs(Keys.F3)})
                End Sub
            ' The handler runs while the dialog is modal. ShowDialog returns the DialogResult the
            ' window closed with.
            Dim resultado = New StrTrazabilidad.FMatanzaPorcinoRegistrarPartida().ShowDialog()
            ' Both the OK result and N_UDS = 3 in TB_MATANZA_PLANIF are required, so F3 must both
            ' close the window and save the line.
            Assert.True(resultado = DialogResult.OK AndAlso "3" = b.Valor("SELECT N_UDS FROM TB_MATANZA_PLANIF WHERE PROVEEDOR='GW35'"), resultado.ToString & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
