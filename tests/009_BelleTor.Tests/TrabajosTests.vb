' Drives each tool of the main window the way a user would: it fills text boxes, presses buttons,
' and then checks labels, the messages collected by Respuestas, and the database or files
' afterwards. Tests that need a database open the window with Principal over an ARTICULOS table
' holding three rows (A001, A002, V001); the others use Ventana. A form that a tool opens is
' handled by the action given to Cuando, which each test registers before pressing the button that
' opens that form. The action copies what it needs into a local and closes the form. Valores
' flattens query results into one string for comparison.
Imports System.IO

''' <summary>One test a job of the toolbox, each from FMain as a user starts it.</summary>
Public Class TrabajosTests

    ''' <summary>
    ''' Flattens a query into one string: fields within a row are joined by "|" and rows by ",". Two
    ''' rows of two columns give "X001|OVINO,X002|OVINO", and a single column gives plain
    ''' comma-separated values such as "A001,A002".
    ''' </summary>
    Private Shared Function Valores(db As SL.__DB, sql As String) As String
        Return String.Join(",", db.DataTable(sql).AsEnumerable.Select(Function(r) String.Join("|", r.ItemArray)))
    End Function

    <Fact>
    Public Sub EjecutarSql_DiceLosRegistrosAfectados()
        ' The database is kept in a local so it can be queried again after the window is disposed,
        ' which shows the update was really written and not only reported.
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Ctl(f, "TEjecutarSql").Text = "UPDATE ARTICULOS SET FAMILIA='IBERICO' WHERE FAMILIA='CERDO'"
            PulsarBoton(f, "TSB_EjecutarSql")
            ' Only the two CERDO rows, A001 and A002, match the WHERE clause, hence the count of
            ' 2.
            Assert.Equal({"2 registros afectados"}, r.Vistos)
            ' The sessions on the database: the test's own connection and the window's.
            Assert.Equal("2", Ctl(f, "LPool").Text)
        End Using
        Assert.Equal("A001,A002", Valores(db, "SELECT Cod_Articulo FROM ARTICULOS WHERE FAMILIA='IBERICO' ORDER BY 1"))
    End Sub

    <Fact>
    Public Sub Conexion_FallidaDiceFallo()
        Using f = Ventana()
            ' A string that cannot be parsed as a connection string must leave the info label at
            ' FALLO and the database panel hidden.
            Conexion("cadena;mal=formada")
            Pulsar(f, "BSeleccionarConexion")
            Assert.Equal("FALLO", Ctl(f, "LInfoConexion").Text)
            Assert.False(Ctl(f, "GrDB").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub MostrarDatos_AbreLaRejillaDeEdicionConLasFilas()
        Using f = Principal(DbArticulos())
            ' The count starts at -1 so that a grid that never opened fails the check instead of
            ' matching a real count.
            Dim filas As Integer = -1
            Cuando("FGridLista", Sub(g)
                                     filas = CType(g, DorraLor.FGridLista).StrGrid.GridV.RowCount
                                     g.Close()
                                 End Sub)
            Ctl(f, "TEjecutarSql").Text = "SELECT * FROM ARTICULOS"
            PulsarBoton(f, "TSB_MostrarDatos")
            Assert.Equal(3, filas)
        End Using
    End Sub

    <Fact>
    Public Sub MostrarRegistro_ListaLosCamposYAbreLaFicha()
        Using f = Principal(DbArticulos()), r As New Respuestas
            Dim nombre As String = ""
            ' The edit form is read before closing it: its name field must show the selected row's
            ' value.
            Cuando("FEdicion", Sub(e)
                                   nombre = Ctl(e, "CC_DR_Nombre").Text
                                   e.Close()
                               End Sub)
            Ctl(f, "TEjecutarSql").Text = "SELECT Cod_Articulo, Nombre FROM ARTICULOS WHERE Cod_Articulo='V001'"
            PulsarBoton(f, "TSB_MostrarRegistro")
            ' Each field of the single row becomes a Name=value line preceded by a line break, so
            ' the message itself starts with one.
            Assert.Equal({vbCrLf & "Cod_Articulo=V001" & vbCrLf & "Nombre=Solomillo"}, r.Vistos)
            Assert.Equal("Solomillo", nombre)
        End Using
    End Sub

    <Fact>
    Public Sub Seleccion_DiceLasFilasElegidasYLaPrimera()
        Using f = Principal(DbArticulos()), r As New Respuestas
            ' Rows come in code order (A001, A002, V001), so after clearing the selection, row
            ' handle 1 is A002. Accepting must then report one selected row and that code.
            Cuando("FGridLista", Sub(g)
                                     Dim v = CType(g, DorraLor.FGridLista).StrGrid.GridV
                                     v.ClearSelection()
                                     v.FocusedRowHandle = 1
                                     v.SelectRow(1)
                                     Campo(g, "TSB_Aceptar").PerformClick()
                                 End Sub)
            Ctl(f, "TEjecutarSql").Text = "SELECT Cod_Articulo, Nombre FROM ARTICULOS ORDER BY Cod_Articulo"
            PulsarBoton(f, "TSB_Seleccion")
            Assert.Equal({"1 filas seleccionadas" & vbCrLf & "A002"}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub Transacciones_RollbackDeshaceYCommitGuarda()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Dim sql = Ctl(f, "TEjecutarSql")
            ' A begun transaction: the UPDATE has no WHERE and touches all three rows, and rolling
            ' back must restore the three original names.
            PulsarBoton(f, "TSB_Transaccion_B")
            sql.Text = "UPDATE ARTICULOS SET Nombre='CAMBIADO'"
            PulsarBoton(f, "TSB_EjecutarSql")
            PulsarBoton(f, "TSB_Transaccion_R")
            Assert.Equal("Jamon serrano,Lomo,Solomillo", Valores(db, "SELECT Nombre FROM ARTICULOS ORDER BY 1"))
            ' A second transaction is committed, so deleting V001 must persist, as the check after
            ' the window closes shows. The "3 registros afectados" message from the rolled-back
            ' update is still among those seen.
            PulsarBoton(f, "TSB_Transaccion_B")
            sql.Text = "DELETE FROM ARTICULOS WHERE Cod_Articulo='V001'"
            PulsarBoton(f, "TSB_EjecutarSql")
            PulsarBoton(f, "TSB_Transaccion_C")
            Assert.Contains("3 registros afectados", r.Vistos)
        End Using
        Assert.Equal("A001,A002", Valores(db, "SELECT Cod_Articulo FROM ARTICULOS ORDER BY 1"))
    End Sub

    <Fact>
    Public Sub MostrarBI_AbreLaTablaDinamicaConLaConsulta()
        Using f = Principal(DbArticulos())
            Dim datos As DataTable = Nothing
            Cuando("FTablaDinamica", Sub(t)
                                         ' The pivot grid's data source is read back to check that
                                         ' it holds the query's three rows, with columns in SELECT
                                         ' order.
                                         datos = CType(Campo(Campo(t, "PivotGridControl1"), "DataSource"), DataTable)
                                         t.Close()
                                     End Sub)
            Ctl(f, "TEjecutarSql").Text = "SELECT FAMILIA, PRECIO_PVP FROM ARTICULOS"
            PulsarBoton(f, "TSB_MostrarBI")
            Assert.Equal(3, datos.Rows.Count)
            Assert.Equal("FAMILIA", datos.Columns(0).ColumnName)
        End Using
    End Sub

    <Fact>
    Public Sub Esquema_ColumnasDeUnaTablaConSusRestricciones()
        Dim db = DbArticulos()
        Using f = Principal(db)
            ' Choosing the Columns collection relabels the third restriction as the table and
            ' shows a fourth restriction box but not a fifth.
            Ctl(f, "CoEsquemaColeccion").Text = "Columns"
            Assert.Equal("Tabla", Ctl(f, "LRestriccion3").Text)
            Assert.True(Ctl(f, "CoEsquemaRestriccion4").Visible)
            Assert.False(Ctl(f, "CoEsquemaRestriccion5").Visible)
            Ctl(f, "CoEsquemaRestriccion3").Text = "LiqTipos"
            Pulsar(f, "BObtenerEsquema")
            ' No Cuando action is used here. After the pause the grid is looked up among the open
            ' forms, must be the only one, and is closed by the test. Its row count must equal the
            ' field count the database reports for LiqTipos.
            Pausa()
            Dim g = Application.OpenForms.OfType(Of DorraLor.FGridLista).Single
            Assert.Equal(db.Info.DimeCampos("LiqTipos").Rows.Count, g.StrGrid.GridV.RowCount)
            g.Close()
        End Using
    End Sub

    <Fact>
    Public Sub BuscarTablaYColumna_DicenDondeEstan()
        ' The answers are given in the order the two searches ask for them: a table for the first,
        ' then a table and a column for the second. Entries 1 and 4 of Vistos hold the two
        ' results, and the column result also names its type.
        Using f = Principal(DbArticulos()), r As New Respuestas("ARTICULOS", "ARTICULOS", "PRECIO_PVP")
            Pulsar(f, "BBuscarTabla")
            Pulsar(f, "BBuscarColumna")
            Assert.Equal("Encontrada la tabla:..ARTICULOS", r.Vistos(1))
            Assert.StartsWith("Encontrada la columna:..ARTICULOS.PRECIO_PVP decimal", r.Vistos(4))
        End Using
    End Sub

    <Fact>
    Public Sub Diccionario_AplicarArchivoMostrarYComprobarLaEstructura()
        Dim db = DbArticulos()
        Dim xml = Archivo("prueba.XmlDiccionario")
        ' The dictionary lists ARTICULOS with one existing and one new field, plus a new table
        ' TB_NUEVA with two fields. Applying it must create both the new column and the new table.
        File.WriteAllText(xml, "<Diccionario><Tabla Nombre=""ARTICULOS"" Descripcion=""Artículos""><Campo Campo=""Cod_Articulo"" Tipo=""varchar"" Longitud=""7"" Clave=""true"" />" &
                               "<Campo Campo=""NUEVO_CAMPO"" Tipo=""varchar"" Longitud=""30"" /></Tabla>" &
                               "<Tabla Nombre=""TB_NUEVA""><Campo Campo=""Id"" Tipo=""int"" Clave=""true"" /><Campo Campo=""Texto"" Tipo=""varchar"" Longitud=""50"" /></Tabla></Diccionario>")
        Using f = Principal(db)
            Ctl(f, "TRutaDiccionario").Text = xml
            Pulsar(f, "BDiccionarioAplicar")
            Dim nodos As New List(Of String)
            ' The dictionary viewer is matched by its plain Form name. Each top-level tree node
            ' reads as a table name with its field count, giving ARTICULOS(2) and TB_NUEVA(2).
            Cuando("Form", Sub(d)
                               Dim arbol = d.Controls.OfType(Of TreeView).Single
                               nodos.AddRange(arbol.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & "(" & n.Nodes.Count & ")"))
                               d.Close()
                           End Sub)
            Pulsar(f, "BDiccionario")
            Assert.Equal({"ARTICULOS(2)", "TB_NUEVA(2)"}, nodos)
            Pulsar(f, "BDiccionarioComprobar")
        End Using
        Assert.True(db.Info.ExisteTabla("", "", "TB_NUEVA"))
        Assert.True(db.Info.ExisteColumna("", "", "ARTICULOS", "NUEVO_CAMPO"))
    End Sub

    <Fact>
    Public Sub BorrarTablas_VaciaLasMarcadasTrasConfirmar()
        Dim db = DbArticulos()
        ' LiqTipos gets a row first, so its count of 1 at the end proves that only the checked
        ' table was emptied.
        db.EjecutarSql("INSERT INTO LiqTipos (TipoLiq) VALUES ('T1')")
        Using f = Principal(db), r As New Respuestas
            Dim info As String = ""
            Cuando("FBorrarTablas", Sub(b)
                                        Dim tablas = CType(Ctl(b, "LTablas"), CheckedListBox)
                                        tablas.SetItemChecked(tablas.Items.IndexOf("ARTICULOS"), True)
                                        Pulsar(b, "BBorrar")
                                        info = Ctl(b, "LInfo").Text
                                        b.Close()
                                    End Sub)
            Pulsar(f, "BBorrarTablas")
            ' ARTICULOS held three rows, hence 3 borrados. The confirmation gives the number of
            ' checked tables and lists their names below.
            Assert.Equal("3 registros borrados", info)
            Assert.Equal({"¿Desea borrar el contenido de 1 tablas?" & vbCrLf & "ARTICULOS"}, r.Vistos)
        End Using
        Assert.Equal(0, db.DimeValorCampo_int("SELECT COUNT(*) FROM ARTICULOS"))
        Assert.Equal(1, db.DimeValorCampo_int("SELECT COUNT(*) FROM LiqTipos"))
    End Sub

    <Fact>
    Public Sub CompararBBDD_TablasYColumnasQueDifierenYAnadeLasQueFaltan()
        ' B has ARTICULOS without TARA plus a table A lacks, so the comparison must find one table
        ' only on each side and one missing column.
        Dim a = DbArticulos(), b = NuevaDb("ARTICULOS", "ContratosTipos")
        b.EjecutarSql("ALTER TABLE ARTICULOS DROP COLUMN TARA")
        Using f = Principal(a)
            Dim resultado As String = ""
            Cuando("FCompara", Sub(c)
                                   ' Each Conexion call is made just before the button that picks
                                   ' database A or B, so each side gets its own connection string.
                                   Conexion(a.CnxCadena)
                                   Pulsar(c, "BConexionA")
                                   Conexion(b.CnxCadena)
                                   Pulsar(c, "BConexionB")
                                   ' With adding enabled, the missing column is created in B, as
                                   ' the check after the window closes confirms, and the result
                                   ' lists the ALTER statement used.
                                   CType(Ctl(c, "ChAnadirColumnas"), CheckBox).Checked = True
                                   Pulsar(c, "BComparar")
                                   resultado = Ctl(c, "TResultado").Text
                                   c.Close()
                               End Sub)
            Pulsar(f, "BCompararBBDD")
            Assert.Equal({"Tabla sólo en A: LiqTipos", "Tabla sólo en B: ContratosTipos", "Tabla ARTICULOS, columnas que faltan en B (añadidas):",
                          "ALTER TABLE ARTICULOS ADD TARA decimal NULL;"}, resultado.Split({vbCrLf}, StringSplitOptions.None))
        End Using
        Assert.True(b.Info.ExisteColumna("", "", "ARTICULOS", "TARA"))
    End Sub

    <Fact>
    Public Sub Redondeo_RedondeaElCampoALosDecimales()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Dim info As String = ""
            Cuando("FRedondeo", Sub(d)
                                    CType(Ctl(d, "CoTabla"), ComboBox).SelectedItem = "ARTICULOS"
                                    CType(Ctl(d, "CoCampo"), ComboBox).SelectedItem = "PRECIO_PVP"
                                    CType(Ctl(d, "NDecimales"), NumericUpDown).Value = 2
                                    Pulsar(d, "BAplicar")
                                    info = Ctl(d, "LInfo").Text
                                    d.Close()
                                End Sub)
            Pulsar(f, "BAplicarFomatoDatos")
            Assert.Equal("3 registros redondeados", info)
        End Using
        ' Rows come back in code order A001, A002, V001. After rounding PRECIO_PVP to two decimals
        ' they must read 12.35, 8.13 and 26.0, and all three count as rounded.
        Assert.Equal({12.35, 8.13, 26.0}, db.DataTable("SELECT PRECIO_PVP FROM ARTICULOS ORDER BY Cod_Articulo").AsEnumerable.Select(Function(x) CDbl(x(0))))
    End Sub

    <Fact>
    Public Sub ImportarXml_InsertaLasFilasEnSusTablas()
        Dim db = DbArticulos()
        Dim xml = Archivo("articulos.xml")
        File.WriteAllText(xml, "<NewDataSet><ARTICULOS><Cod_Articulo>X001</Cod_Articulo><FAMILIA>OVINO</FAMILIA><Nombre>Cordero</Nombre></ARTICULOS>" &
                               "<ARTICULOS><Cod_Articulo>X002</Cod_Articulo><FAMILIA>OVINO</FAMILIA><Nombre>Paletilla</Nombre></ARTICULOS></NewDataSet>")
        Using f = Principal(db), r As New Respuestas
            ' The file path is queued on Respuestas before pressing the import button. The
            ' messages window must then report two rows for ARTICULOS followed by the closing
            ' line.
            r.Archivos.Enqueue(xml)
            Dim lineas As String = ""
            Cuando("FListaMensajes", Sub(l)
                                         lineas = CType(l, SW.FListaMensajes).TextoLineas
                                         l.Close()
                                     End Sub)
            Pulsar(f, "BImportarXML")
            Assert.Equal("ARTICULOS: 2 registros" & vbCrLf & "PROCESO TERMINADO CORRECTAMENTE", lineas)
        End Using
        Assert.Equal("X001|OVINO,X002|OVINO", Valores(db, "SELECT Cod_Articulo, FAMILIA FROM ARTICULOS WHERE Cod_Articulo LIKE 'X%' ORDER BY 1"))
    End Sub

    <Fact>
    Public Sub InsertarDesdeExcel_UnRegistroPorLineaPegada()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Cuando("FInsertarRegistros", Sub(i)
                                             Ctl(i, "TTabla").Text = "ARTICULOS"
                                             Ctl(i, "TCampos").Text = "Cod_Articulo,FAMILIA,Nombre"
                                             ' Columns are tab-separated and rows end with CR LF,
                                             ' as in cells pasted from a spreadsheet. The trailing
                                             ' line break must not yield a third record, since
                                             ' exactly 2 inserted and 0 failed are expected.
                                             Ctl(i, "TRegistros").Text = "Y001" & vbTab & "CAPRINO" & vbTab & "Cabrito" & vbCrLf & "Y002" & vbTab & "CAPRINO" & vbTab & "Chuleta" & vbCrLf
                                             Pulsar(i, "BProcesar")
                                             i.Close()
                                         End Sub)
            Pulsar(f, "BInsertarDesdeExcel")
            Assert.Equal({"Registros insertados:2" & vbCrLf & "Registros que fallaron:0" & vbCrLf}, r.Vistos)
        End Using
        Assert.Equal("Y001|Cabrito,Y002|Chuleta", Valores(db, "SELECT Cod_Articulo, Nombre FROM ARTICULOS WHERE FAMILIA='CAPRINO' ORDER BY 1"))
    End Sub

    <Fact>
    Public Sub PuertoSerie_SinPuertoDiceQueNoPudoComunicar()
        Using f = Ventana(), r As New Respuestas
            Dim modem As String = ""
            Cuando("FPuertoSerie", Sub(p)
                                       ' Clearing the port list leaves no port to open, so sending
                                       ' fails. The expected error shows an empty port name,
                                       ' settings 9600,n,8,1, and the <13> token sent as a
                                       ' carriage return after AT.
                                       CType(Ctl(p, "CoPuertoSerie"), ComboBox).Items.Clear()
                                       Ctl(p, "TDatos").Text = "AT@<13>"
                                       Pulsar(p, "BEnviar")
                                       Pulsar(p, "BTipo")
                                       modem = Ctl(p, "LModem").Text
                                       p.Close()
                                   End Sub)
            Pulsar(f, "BPuertosSerie")
            Assert.Single(r.Vistos)
            Assert.StartsWith("Error comunicando con  config.:9600,n,8,1" & vbCrLf & "->AT" & vbCr & vbCrLf & "<-", r.Vistos(0))
            Assert.Equal("..", modem)
        End Using
    End Sub

    <Fact>
    Public Sub TcpIp_ElAgenteGuardaLoRecibidoYElClienteLeeLaRespuesta()
        ' Binding to port 0 lets the system pick a free port, and stopping at once frees it for
        ' the agent under test to bind.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim puerto = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim fichero = Archivo("agente.txt")
        Using f = Ventana(), r As New Respuestas
            Ctl(f, "TAgentePuerto").Text = puerto.ToString
            Ctl(f, "TAgenteArchivo").Text = fichero
            Pulsar(f, "BAgenteEscuchar")
            Assert.False(Ctl(f, "BAgenteEscuchar").Enabled)
            Ctl(f, "TClienteTcpIp").Text = "127.0.0.1"
            Ctl(f, "TClienteTcpPuerto").Text = puerto.ToString
            Ctl(f, "TClienteTcpDatosEnvio").Text = "PESO 12.5"
            Pulsar(f, "BClienteTcpConectar")
            ' The pause gives the agent time to receive the data, store it and reply over loopback
            ' before anything is checked.
            Pausa(500)
            Assert.Equal(vbNewLine & "OK", Ctl(f, "TClienteTcpDatosRespuesta").Text)
            Assert.Equal("", Ctl(f, "TClienteTcpDatosEnvio").Text)
            Assert.Equal(vbNewLine & "PESO 12.5", Ctl(f, "TAgenteContenido").Text)
            ' The agent's file may begin with a byte order mark, which is trimmed before
            ' comparing. The received text is stored as one line ending in CR LF.
            Assert.Equal("PESO 12.5" & vbCrLf, File.ReadAllText(fichero).TrimStart(ChrW(&HFEFF)))
            Pulsar(f, "BAgenteDetener")
            Assert.True(Ctl(f, "BAgenteEscuchar").Enabled)
            Assert.Equal({"PESO 12.5"}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub Impresoras_PredeterminarLaElegidaYGenerarPdfSinPdfCreatorNoImprime()
        Using f = Ventana(), r As New Respuestas
            Dim combo = CType(Ctl(f, "CoImpresoras"), ComboBox)
            ' The combo must list every installed printer, and the default-setting steps run only
            ' when there is at least one.
            Assert.Equal(Drawing.Printing.PrinterSettings.InstalledPrinters.Count, combo.Items.Count)
            If combo.Items.Count > 0 Then
                combo.SelectedIndex = combo.Items.Count - 1
                Pulsar(f, "BImpresoraPredeterminar")
                Assert.Equal({"¿Desea establecer la impresora '" & combo.Text & "' como predeterminada?", "OK"}, r.Vistos)
                Assert.Equal(combo.Text, SW.Impresora.Predeterminada)
            End If
            ' Messages are cleared so the check can show that generating a PDF raises none and
            ' leaves the default printer as it was.
            r.Vistos.Clear()
            Dim antes = SW.Impresora.Predeterminada
            Pulsar(f, "BGenerarPDF")
            Assert.Empty(r.Vistos)
            Assert.Equal(antes, SW.Impresora.Predeterminada)
        End Using
    End Sub

    <Fact>
    Public Sub EjecutarArchivo_LanzaElPrograma()
        Dim script = Archivo("tarea.sh"), marca = Archivo("hecho.txt")
        ' The script writes a marker file and relies on /bin/sh and chmod, so a Unix-like system
        ' is expected. The marker is polled for up to 10 seconds because the launched program runs
        ' on its own.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo hecho > " & marca & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Using f = Ventana()
            Ctl(f, "TEjecutar").Text = script
            Pulsar(f, "BEjecutarArchivo")
            Dim fin = Date.Now.AddSeconds(10)
            While Not File.Exists(marca) AndAlso Date.Now < fin
                Pausa(100)
            End While
            Assert.True(File.Exists(marca))
        End Using
    End Sub

    <Fact>
    Public Sub Procesos_ListaLosDelEquipoPorSesion()
        Using f = Ventana()
            Dim ids As New List(Of String)
            Cuando("Form", Sub(p)
                               ' The third column of the process list holds the process id, and
                               ' the test's own process must be among the ids.
                               ids.AddRange(p.Controls.OfType(Of ListView).Single.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
                               p.Close()
                           End Sub)
            Pulsar(f, "BProcesos")
            Assert.Contains(Process.GetCurrentProcess.Id.ToString, ids)
        End Using
    End Sub

    <Fact>
    Public Sub NumeroEnLetra_ConMonedaDecimalesEIdioma()
        Using f = Ventana()
            ' Two decimals make .75 read as seventy-five cents. The label follows the text as it
            ' changes, and switching the language to index 1 rewrites it in English.
            Ctl(f, "TNumeroDecimales").Text = "2"
            Ctl(f, "TNumeroALetra").Text = "1521.75"
            Assert.Equal("mil quinientos veintiún € con setenta y cinco cent.", Ctl(f, "LNumeroALetra").Text)
            CType(Ctl(f, "CoIdioma"), ComboBox).SelectedIndex = 1
            Assert.Equal("one thousand five hundred twenty-one € and seventy-five cent.", Ctl(f, "LNumeroALetra").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Ean_CalculaElDigitoDeControl()
        Using f = Ventana()
            Dim resultado As String = ""
            Cuando("FCodigosEan", Sub(e)
                                      ' EAN-13 check for 841234567890: odd positions give
                                      ' 8+1+3+5+7+9=33 and even positions (4+2+4+6+8+0)×3=72. The
                                      ' total is 105, and 10 minus 105 mod 10 gives 5, which is
                                      ' appended to form the full code.
                                      CType(Campo(e, "TCodigo"), TextBox).Text = "841234567890"
                                      resultado = CStr(Campo(e, "LResultado").Text)
                                      e.Close()
                                  End Sub)
            Pulsar(f, "BEan")
            Assert.Equal("Dígito de control: 5" & vbCrLf & "Código completo: 8412345678905", resultado)
        End Using
    End Sub

    <Fact>
    Public Sub Hash_DelTextoConLaClave()
        ' The two answers supply the text and the key, and the third message seen holds the
        ' resulting digest.
        Using f = Ventana(), r As New Respuestas("hola", "clave")
            Pulsar(f, "BHash")
            Assert.Equal("Resultado=67C0066D5104AF2BD88DECC45269DDB529A0097B8DA4CFBBE58EC2A5F63CA50D", r.Vistos(2))
        End Using
    End Sub

    <Fact>
    Public Sub AccessReparar_SinElMotorDeAccessLoDice()
        Dim mdb = Archivo("vieja.mdb")
        ' The file holds one character and no database, and the tool must stop at reporting that
        ' the engine it needs is missing.
        File.WriteAllText(mdb, "x")
        Using f = Principal(DbArticulos()), r As New Respuestas
            r.Archivos.Enqueue(mdb)
            Pulsar(f, "BAccessReparar")
            Assert.Equal({"El motor de Access (JRO.JetEngine) no está instalado en este equipo"}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub EmailCarpeta_EnviaCadaArchivoYLoApartaEnEnviados()
        Dim salida = Archivo("salida")
        Directory.CreateDirectory(salida)
        File.WriteAllText(Path.Combine(salida, "alb1.txt"), "albaran 1")
        File.WriteAllText(Path.Combine(salida, "alb2.txt"), "albaran 2")
        Dim correo = Path.Combine(Carpeta, "correo")
        Using f = Ventana()
            Pulsar(f, "BEmailAuto")
            Dim e = Application.OpenForms.OfType(Of FEmailFolder).Single
            Ctl(e, "TCarpeta").Text = salida
            Ctl(e, "TDe").Text = "expedicion@localhost"
            Ctl(e, "TPara").Text = "cliente@localhost"
            Ctl(e, "TAsunto").Text = "Albaran"
            Pulsar(e, "BEnviar")
            ' The first nine characters of each log line are dropped before comparing, leaving
            ' only the event text.
            Dim log = CType(Ctl(e, "LLog"), ListBox).Items.Cast(Of String).Select(Function(x) x.Substring(9)).ToArray
            e.Close()
            Assert.Equal({"Enviado alb1.txt", "Enviado alb2.txt", "2 archivos enviados"}, log)
        End Using
        ' Sent files are moved into an Enviados subfolder, leaving none directly in the source
        ' folder; GetFiles does not look into subfolders.
        Assert.Equal({"alb1.txt", "alb2.txt"}, Directory.GetFiles(Path.Combine(salida, "Enviados")).Select(Function(a) Path.GetFileName(a)).OrderBy(Function(a) a))
        Assert.Empty(Directory.GetFiles(salida))
        ' Each mail is found as an .eml file in the correo folder, and its Subject line is the
        ' subject box followed by the file name.
        Dim asuntos = Directory.GetFiles(correo, "*.eml").Select(Function(a) File.ReadAllLines(a).First(Function(x) x.StartsWith("Subject:")))
        Assert.Equal({"Subject: Albaran alb1.txt", "Subject: Albaran alb2.txt"}, asuntos.OrderBy(Function(a) a))
    End Sub

End Class
