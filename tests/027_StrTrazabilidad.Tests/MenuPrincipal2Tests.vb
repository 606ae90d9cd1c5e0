''' <summary>
''' FMain's menu items, clicked as the user does, each carried through to its job.
''' </summary>
Public Class MenuPrincipal2Tests

    ' Conexión › Impresora, Generar HTML and Salir; Mantenimiento › Operaciones, Posiciones, DC de
    ' cuentas; Vacuno › Información a ganaderos; Compras › Recepción, Nuevo albarán de compra;
    ' Ventas › Nuevo albarán; A3ERP › Asientos desde Excel; Ventana › Mostrar barra de herramientas.
    <Fact>
    Public Sub MenuPrincipal_OpcionesSinPrueba()
        ' Every step drives a real FMain through Base027. The Finally block clears NoUsarScic and
        ' deletes the help folder, so the next test starts from the same parameters and disk even
        ' when an assertion fails here.
        Using b As New Base027
            ' Generar HTML builds its items from the pages under this folder beside the test
            ' binaries. The folder therefore needs one page before the menu is clicked, and its
            ' name comes back without the ".html" extension.
            Dim html = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Html", "LorvaRa")
            IO.Directory.CreateDirectory(html)
            IO.File.WriteAllText(IO.Path.Combine(html, "Ayuda general.html"), "<html></html>")
            ' Deleting the W39U rows before inserting them lets the test run again on a database
            ' where an earlier run left them behind.
            b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='W39U'")
            b.Sql("DELETE FROM TB_POSICIONES WHERE UBICACION='W39U'")
            ' The location gets CH_Por_Posiciones = 1 and exactly one position, so the Posiciones
            ' step has a single value, W39-P1, to report.
            b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre, CH_Por_Posiciones) VALUES ('W39U', 'Cámara W39', 1)")
            b.Sql("INSERT INTO TB_POSICIONES (UBICACION, POSICION) VALUES ('W39U', 'W39-P1')")
            ' NoUsarScic is "1" only for this test. It is set back to Nothing in the Finally
            ' block.
            Parametros(b, {"NoUsarScic", "1"})
            ' nexus is the connection that is queried at the end of the Excel step for the
            ' ASIENTOS rows the import posted.
            Dim nexus = A3(b)
            Try
                Dim m = b.Mostrar(New LorvaRa.FMain)
                ' abre clicks a menu item and looks for its screen in two places. It first looks
                ' for an MDI child of FMain whose type name equals tipo, and closes it so the next
                ' check starts clean. Failing that, it looks for a dialog recorded after the click
                ' whose entry starts with tipo and a colon. Counting Vistos before the click keeps
                ' dialogs from earlier steps from matching.
                Dim abre = Function(item As String, tipo As String) As Boolean
                               Dim antes = b.Dialogos.Vistos.Count
                               Base027.Clic(Base027.Ctl(m, item))
                               ' The pause gives the click time to open its window before the
                               ' children and the recorded dialogs are inspected.
                               Base027.Pausa()
                               Dim hijo = m.MdiChildren.FirstOrDefault(Function(h) h.GetType.Name = tipo)
                               If hijo IsNot Nothing Then hijo.Close() : Return True
                               Return b.Dialogos.Vistos.Skip(antes).Any(Function(v) v.StartsWith(tipo & ":"))
                           End Function
                ' Screens that open (a child of FMain, or a modal window by its title).
                Assert.True(abre("ImpresoraToolStripMenuItem", "Print"), String.Join(" / ", b.Dialogos.Vistos))
                ' tipo can be a form's type name (FrmOperaciones, FAlbVEditar) or a window title
                ' (Información de sacrificio, Recepción), because abre tries both.
                Assert.True(abre("OperacionesDeRegistroDeDatosToolStripMenuItem", "FrmOperaciones"))
                Assert.True(abre("MatVInfoGanaderosMenuItem", "Información de sacrificio"))
                Assert.True(abre("RecepcionPedidosMenuItem", "Recepción"))
                Assert.True(abre("ComprasNuevoAlbaranMenuItem", "Documento de compra"))
                Assert.True(abre("NuevoAlbaránToolStripMenuItem", "FAlbVEditar"))
                ' Generar HTML: the pages of Html\LorvaRa as items.
                Base027.Clic(Base027.Ctl(m, "GenerarHtmlMenuItem"))
                ' After the click the drop-down holds one item, the page written above, named
                ' without its extension.
                Assert.Equal({"Ayuda general"}, DirectCast(Base027.Ctl(m, "GenerarHtmlMenuItem"), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem).Select(Function(x) x.Text))
                ' Posiciones: the positions of the location chosen.
                Dim posiciones = ""
                ' When the program asks for a location, the list answer is W39U. The FGrDatos
                ' action then reads the chosen location's positions from the grid.
                ElegirEnLista(b, "W39U")
                ' The action joins the second column (SubItems(1)) of every ListView row with
                ' commas and closes the grid. With one position the result is just "W39-P1".
                b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                      posiciones = String.Join(",", DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(1).Text))
                                                      g.Close()
                                                  End Sub
                Base027.Clic(Base027.Ctl(m, "AmacenPosicionesMenuItem"))
                Base027.Pausa()
                Assert.Equal("W39-P1", posiciones)
                ' DC de cuentas bancarias: entidad, oficina and cuenta asked in turn.
                Dim datos As New Queue(Of String)({"2100", "0418", "0200051332"})
                Dim pedir As Action(Of Form) = Nothing
                ' pedir puts itself back under "Form" while more than one value is left. With
                ' three values the check is true on the first call (3 left) and the second (2
                ' left), and false on the third (1 left). Each of the three windows is therefore
                ' answered once, in turn.
                pedir = Sub(w)
                            If datos.Count > 1 Then b.Dialogos.Acciones("Form") = pedir
                            Responder(w, datos.Dequeue)
                        End Sub
                b.Dialogos.Acciones("Form") = pedir
                Base027.Clic(Base027.Ctl(m, "CalculoDeDCDeCuentasBancariasToolStripMenuItem"))
                Base027.Pausa()
                ' The calculator's result shows up in a recorded dialog. For these three values
                ' the two control digits must be 45.
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("DC: 45"))
                ' Asientos desde Excel: the entry pasted is posted in A3.
                b.Dialogos.Acciones("FImportarPegado") = Sub(w)
                                                             Dim p = DirectCast(w, PelvoTra.FImportarPegado)
                                                             p.TDatos.Text = "Fecha" & vbTab & "Cuenta" & vbTab & "Debe" & vbTab & "Haber" & vbTab & "Concepto" & vbCrLf &
                                                                 "2026-12-01" & vbTab & "472" & vbTab & "10" & vbTab & "0" & vbTab & "W39" & vbCrLf &
                                                                 "2026-12-01" & vbTab & "4700" & vbTab & "0" & vbTab & "10" & vbTab & "W39"
                                                             p.Importar()
                                                             p.Close()
                                                         End Sub
                Base027.Clic(Base027.Ctl(m, "AsientosDesdeExcelMenuItem"))
                Base027.Pausa()
                ' GROUP_CONCAT over the subquery ordered by LINEA gives "472,4700". That shows
                ' both lines were posted, in the pasted order.
                Assert.Equal("472,4700", SL.__DB.__A_Texto(nexus.DimeValorCampo("SELECT GROUP_CONCAT(CUENTA) FROM (SELECT CUENTA FROM ASIENTOS WHERE CONCEPTO='W39' ORDER BY LINEA)")))
                ' Mostrar barra de herramientas: the check hides and shows the toolbar.
                Dim barra = DirectCast(Base027.Ctl(m, "TS_Barra"), Control)
                ' Two clicks cover both directions of the toggle. After each one, the item's
                ' Checked state must match the toolbar's Visible.
                Dim check = DirectCast(Base027.Ctl(m, "MostrarBarraHerramientasMenu"), ToolStripMenuItem)
                For i = 1 To 2
                    Base027.Clic(check)
                    Assert.Equal(check.Checked, barra.Visible)
                Next
                ' Salir closes the program's window.
                Base027.Clic(Base027.Ctl(m, "SalirToolStripMenuItem"))
                ' Salir may dispose FMain or only hide it, so either outcome passes.
                Assert.True(m.IsDisposed OrElse Not m.Visible)
            Finally
                Parametros(b, {"NoUsarScic", Nothing})
                IO.Directory.Delete(html, True)
            End Try
        End Using
    End Sub

    ' Administrador › StrSincro: Cancelar in the connection chooser leaves no window and no error;
    ' with the company's database chosen the window opens on its templates, and Ejecutar runs the
    ' one selected: template HN1 copies workstation 001's scales into EMP2.
    <Fact>
    Public Sub StrSincro_CancelarYEjecutarPlantilla()
        Using b As New Base027
            ' Empresa2() here is paired with Empresa2(False) at the end. In between, the test
            ' reads database Empresa2 over its own connection.
            b.Empresa2()
            ' Template HN1 copies columns Puesto, Bascula, Nombre and TIPO_BASCULA with
            ' TB_BASCULAS as both tables, and Puesto,Bascula as its last argument.
            PlantillaSincro(b, "HN1", "Básculas", "Puesto,Bascula,Nombre,TIPO_BASCULA", "TB_BASCULAS", "TB_BASCULAS", "Puesto,Bascula")
            ' The shared StrDb field of StrSincro.ModGlobal is reached by reflection and set to
            ' Nothing. The first click then has to go through the connection chooser. The field is
            ' cleared again at the end so later tests start the same way.
            Dim strDb = GetType(StrSincro.ClSincro).Assembly.GetType("StrSincro.ModGlobal").GetField("StrDb")
            strDb.SetValue(Nothing, Nothing)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' No action is registered for FDbSeleccionarCnx yet, so the chooser closes without a
            ' choice and no StrSincro window may be left open.
            Base027.Clic(Base027.Ctl(m, "IniciarStrSincroMenu"))
            Base027.Pausa()
            Assert.Empty(m.MdiChildren.OfType(Of StrSincro.FMain))
            ' On the second click the chooser gets Empresa1's connection string and is accepted
            ' with BAceptar.
            b.Dialogos.Acciones("FDbSeleccionarCnx") = Sub(w)
                                                           DirectCast(Base027.Ctl(w, "TCadena"), Control).Text = "server=(local);database=Empresa1"
                                                           Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                                       End Sub
            Base027.Clic(Base027.Ctl(m, "IniciarStrSincroMenu"))
            Base027.Pausa()
            Dim s = m.MdiChildren.OfType(Of StrSincro.FMain).Single
            ' Seleccionar is invoked with "HN1", and TCondicion limits the copy to workstation
            ' 001.
            Base027.Llamar(s, "Seleccionar", "HN1")
            DirectCast(Base027.Ctl(s, "TCondicion"), Control).Text = "Puesto='001'"
            Base027.Clic(Base027.Ctl(s, "BEjecutar"))
            Assert.Equal("Plantilla HN1: ejecutada", DirectCast(Base027.Ctl(s, "ListaLog"), ListBox).Items.Cast(Of String).Last)
            ' e2 is a direct connection to Empresa2, used to compare the copied scales with the
            ' company's own.
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Dim basculas = "SELECT GROUP_CONCAT(Nombre) FROM (SELECT Nombre FROM TB_BASCULAS WHERE Puesto='001' ORDER BY Bascula)"
            ' The non-empty check keeps the equality below from passing on two empty results.
            Assert.NotEqual("", b.Valor(basculas))
            Assert.Equal(b.Valor(basculas), SL.__DB.__A_Texto(e2.DimeValorCampo(basculas)))
            e2.Conexion.Close()
            strDb.SetValue(Nothing, Nothing)
            b.Empresa2(False)
        End Using
    End Sub

    ' Conexión › Copia de seguridad, twice to a file of the data folder: both copies are made, and
    ' opened as a database the file holds the company's rows, the article added in between too.
    <Fact>
    Public Sub CopiaDeSeguridad_AbreComoLaEmpresa()
        Using b As New Base027
            ' The backup goes to the data folder so that connecting to database CopiaW89 opens it.
            ' The file is deleted first, so the first backup creates it anew.
            Dim copia = IO.Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), "CopiaW89.db")
            IO.File.Delete(copia)
            ' W89C is removed so it exists only after the first backup. Finding it in the file
            ' later shows the file holds the second backup.
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W89C'")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' The backup asks for its destination in an input window, answered with the file's
            ' path. The action is registered again before the second click.
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, copia)
            Base027.Clic(Base027.Ctl(m, "BackUpDatabaseMenuItem"))
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W89C', 'Copia')")
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, copia)
            Base027.Clic(Base027.Ctl(m, "BackUpDatabaseMenuItem"))
            ' Both runs must record "Copia finalizada". On failure, the message lists every
            ' recorded dialog.
            Assert.True(2 = b.Dialogos.Vistos.Where(Function(x) x.Contains("Copia finalizada")).Count, String.Join(" / ", b.Dialogos.Vistos))
            Dim c As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=CopiaW89", "CopiaW89")
            ' Workstations come out in Puesto, Bascula order, so company and copy yield the same
            ' string only when their TB_BASCULAS rows match.
            Dim empresa = "SELECT GROUP_CONCAT(Puesto) FROM (SELECT Puesto FROM TB_BASCULAS ORDER BY Puesto, Bascula)"
            Assert.NotEqual("", b.Valor(empresa))
            Assert.Equal(b.Valor(empresa), SL.__DB.__A_Texto(c.DimeValorCampo(empresa)))
            ' The article was inserted between the two backups, so it can only be here if the
            ' second copy overwrote the first.
            Assert.Equal("Copia", SL.__DB.__A_Texto(c.DimeValorCampo("SELECT Nombre FROM ARTICULOS WHERE Cod_Articulo='W89C'")))
            c.Conexion.Close()
        End Using
    End Sub

    ' Almacén › Etiquetas de posición: label W95E chosen, location W95U and 2 digits of position
    ' give one label per prefix (A1, A2), each with the location and its prefix in its fields.
    <Fact>
    Public Sub EtiquetasDePosicion_CadaUnaLlevaSuUbicacionYPosicion()
        Using b As New Base027
            ' A folder with a new GUID per run keeps earlier label files out of the comparison.
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "ubic-etiquetas-" & Guid.NewGuid.ToString("N"))
            ' StandIn is given "EtiquetadoraTcp" with port 9100 and the quoted folder. The labels
            ' are read back as files from that folder, and Parar runs in Finally.
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='W95U'")
                b.Sql("DELETE FROM TB_POSICIONES WHERE UBICACION='W95U'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre, CH_Por_Posiciones) VALUES ('W95U', 'Cámara W95', 1)")
                ' There are three positions but two prefixes. With 2 digits, A1-01 and A1-02 both
                ' become A1 and A2-01 becomes A2, so two labels are expected, not three.
                b.Sql("INSERT INTO TB_POSICIONES (UBICACION, POSICION) VALUES ('W95U', 'A1-01'), ('W95U', 'A1-02'), ('W95U', 'A2-01')")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='W95E'")
                ' The label's placeholders are filled per label. For W95U and prefix A1 the
                ' content becomes "^XA^FDW95U A1^FS^XZ".
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido) VALUES ('W95E', 'Posición', '^XA^FD{UBICACION} {POSICION}^FS^XZ')")
                Dim m = b.Mostrar(New LorvaRa.FMain)
                ' In the selection window the test picks location W95U, filters on label W95E,
                ' calls Aceptar and sets DialogResult to OK.
                b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                        Elegir(b, "W95U")
                                                        DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "W95E"
                                                        Base027.Llamar(s, "Aceptar")
                                                        s.DialogResult = DialogResult.OK
                                                    End Sub
                ' The one input window, which asks for the digits of position, gets "2".
                b.Dialogos.Acciones("Form") = Sub(w) Responder(w, "2")
                Base027.Clic(Base027.Ctl(m, "AlmacenEtiquetasDePosicionMenuItem"))
                ' The longer pause leaves time for the label files to appear in the folder before
                ' it is read.
                Base027.Pausa(500)
                ' Sorting the file contents makes the comparison independent of file names and
                ' arrival order.
                Dim etiquetas = IO.Directory.GetFiles(carpeta).Select(Function(a) IO.File.ReadAllText(a)).OrderBy(Function(t) t).ToArray()
                Assert.True({"^XA^FDW95U A1^FS^XZ", "^XA^FDW95U A2^FS^XZ"}.SequenceEqual(etiquetas), String.Join(" | ", etiquetas) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' Opciones › Importar XML de documentos, a file whose name holds a comma picked: that file is
    ' read whole; its header's CIFs are not the company's, so it is listed as failed for them.
    <Fact>
    Public Sub ImportarXmlDeDocumentos_ArchivoConComaEnSuNombre()
        Using b As New Base027
            ' A fresh folder per run holds the single XML file.
            Dim dir = IO.Path.Combine(IO.Path.GetTempPath, "XmlDocs-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(dir)
            ' The comma in the file name is the case under test. The whole path must reach the
            ' import as one file.
            Dim archivo = IO.Path.Combine(dir, "Albaranes 1,2.xml")
            IO.File.WriteAllText(archivo, "<Docs><Cab><Id>W116</Id><DocTipo>ALB</DocTipo><OrigenCif>B00000001</OrigenCif><DestinoCif>B00000002</DestinoCif></Cab></Docs>")
            ' The open-file window is a common dialog, so the action reaches its non-public owner
            ' field by reflection. Through FileDialog's fileNameComboBox and openSaveButton it
            ' types the full path and presses open, as a user would.
            b.Dialogos.Acciones("DialogForm") = Sub(d)
                                                    Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                                    Dim fd = d.GetType.GetField("owner", bf).GetValue(d)
                                                    DirectCast(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(fd), ComboBox).Text = archivo
                                                    DirectCast(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(fd), Button).PerformClick()
                                                End Sub
            Dim lista = ""
            ' The result window's lines are taken through TextoLineas, then the window is closed.
            b.Dialogos.Acciones("FListaMensajes") = Sub(w)
                                                        lista = DirectCast(w, SW.FListaMensajes).TextoLineas()
                                                        w.Close()
                                                    End Sub
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ImportarXMLDeDocumentosMenuItem"))
            Base027.Pausa()
            Assert.Contains("CIF incorrecto: ORIGEN: B00000001", lista)
            ' Only one file was picked, so the summary counts 1 failed file.
            Assert.Contains("1 archivos con fallos", lista)
            IO.Directory.Delete(dir, True)
        End Using
    End Sub

End Class
