' Drives the sales and purchase lists through their menu items and checks the files, database rows
' and control state each item leaves behind. ListaConAlbaran seeds one customer, one article and
' one sales note with a single line, opens the sales list from FMain and selects that note; every
' test but the last builds on it. Parameters that name output files are set before a click and
' reset to Nothing in a Finally block, so a failed assertion leaves none of them in place.
' Handlers put in b.Dialogos.Acciones answer the windows a menu item opens, and b.Dialogos.Vistos
' is joined into the assertion messages so a failure shows which dialogs appeared.
Imports System.IO

''' <summary>
''' The handlers of the purchase and sales lists (FAlbCLista, FAlbVLista, opened from FMain's menus):
''' the sales list's EDI dispatch advice DESADV (Edicom files, or the flat
''' file asked for), its references deleted, the fiscal year's tables and the move of orders to
''' another company; the purchase list's company label and status line.
''' </summary>
Public Class EnlacesAlbaranesTests

    ''' <summary>
    ''' The Edicom test deletes and recreates this folder, so files left by an earlier run cannot
    ''' make its assertions pass.
    ''' </summary>
    Private Shared ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "i32alb")

    ' Customer CDA (EAN 8400000000031) with a note of 2 x 7 kg of article DA1, the company's EAN on
    ' its delegation; then FMain's Ventas › Albaranes › Lista with that note selected.
    Private Shared Function ListaConAlbaran(b As Base027, ByRef cod As String) As Form
        ' The type 'C' row is replaced rather than reused, so its Tipo is 'CLIENTE' whatever the
        ' base data held.
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
        ' Each seeded row is deleted before it is inserted, so every run starts from the same
        ' customer, centre and article.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='CDA'")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='CDA'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, EAN) VALUES ('CDA', 'Cliente DESADV', 'C', 'A', '8400000000031')")
        b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('CDA', '0', 'C', 'Central')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='DA1'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CODIGO_REMOTO, COD_EAN) VALUES ('DA1', 'Lomo', 'DA1', '8410000000316')")
        ' This delegation EAN is the sender code the Edicom header must carry just before the
        ' customer's EAN.
        b.Sql("UPDATE TB_DELEGACIONES SET EAN='8400000000994' WHERE Empresa='EMP1' AND Delegacion='01'")
        ' The AV/AA counter is created only when absent, so a repeated run keeps whatever NUMERO
        ' it has reached.
        If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
        End If
        Dim docs = b.ST.Core.Empresa.Docs
        ' Lines go before headers because the line delete finds its codes through the header
        ' table; in the other order the CDA lines would stay behind.
        b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CDA')")
        b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='CDA'")
        Dim albv = docs.AlbV
        ' The new code goes back through the ByRef parameter so the tests can query and update
        ' this note.
        cod = albv.GrabarCabecera("V", "CDA", "0", Today, Today, "C")
        ' A return of 0 is treated as a failed line save, which would leave the note with no line
        ' for the DESADV and copy checks.
        Assert.NotEqual(0, albv.GrabarLinea(cod, Today, "DA1", "CDA", "0", "C", "", 2, 7.0, 5.0, 2, 7.0))
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
        Dim l = Base027.Abierto("FAlbVLista")
        DirectCast(Base027.Ctl(l, "CoPreparados"), ComboBox).SelectedIndex = 2 ' Todos: its orders are open
        DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "CDA"
        ' RellenaLV is called directly so the list reloads with the status and customer filters
        ' just set, before row 0 is selected.
        Base027.Llamar(l, "RellenaLV")
        ' Row 0 is taken to be the note because the CDA filter leaves only the notes of that
        ' customer, and the deletes above leave just one.
        DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV.SelectRow(0)
        Return l
    End Function

    <Fact>
    Public Sub Ventas_DesadvEdicom_DeLaSeleccion_YBorrarSusReferencias()
        Using b As New Base027
            If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
            Directory.CreateDirectory(Carpeta)
            ' All four Edicom file parameters point into Carpeta, though only CAB and LIN are read
            ' below.
            Parametros(b, {"EdiDesadvArchivoCAB", Path.Combine(Carpeta, "CAB.TXT")}, {"EdiDesadvArchivoEMB", Path.Combine(Carpeta, "EMB.TXT")},
                       {"EdiDesadvArchivoLIN", Path.Combine(Carpeta, "LIN.TXT")}, {"EdiDesadvArchivoLOC", Path.Combine(Carpeta, "LOC.TXT")})
            Try
                Dim cod As String = ""
                Dim l = ListaConAlbaran(b, cod)
                ' Val turns the stored number into the digits expected after "DES" in the header;
                ' an empty result gives 0.
                Dim numero = Val(b.Valor("SELECT SIGES_CDNUMERO FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'"))
                ' The Edicom counter (ED, series AV) that numbers the files' records.
                b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='ED' AND SERIE='AV'")
                ' Deleting first keeps a single ED/AV counter row with a known starting value.
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('ED', 'EMP1', '01', '9999', 'AV', 40)")
                ' Selección › Edi - Generar aviso de expedición DESADV: the Edicom header and lines.
                Base027.Clic(Base027.Ctl(l, "SeleccionDesadvMenuItem"))
                ' A missing file reads as "" so the assertion fails with the file text and dialogs
                ' in its message instead of throwing.
                Dim cab = If(File.Exists(Path.Combine(Carpeta, "CAB.TXT")), File.ReadAllText(Path.Combine(Carpeta, "CAB.TXT")), "")
                ' The header must open with 41#DES and the note number, and hold the delegation
                ' EAN and the customer EAN as adjacent fields.
                Assert.True(cab.StartsWith("41#DES" & numero & "#") AndAlso cab.Contains("#8400000000994#8400000000031#"), cab & " / " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.StartsWith("41#1#", File.ReadAllText(Path.Combine(Carpeta, "LIN.TXT")))
                ' The line record must hold the article's EAN, an empty field and its remote code
                ' DA1, in that order.
                Assert.Contains("#8410000000316##DA1#", File.ReadAllText(Path.Combine(Carpeta, "LIN.TXT")))
                ' Selección › Edi - Borrar referencias DESADV: the note's pallets and its reference go.
                b.Sql("INSERT INTO TB_PALET_EAN (COD_PEDIDO, SSCC) VALUES ('" & cod & "', '384000000000000017')")
                b.Sql("INSERT INTO TB_PALET_EAN_LIN (COD_PEDIDO, SSCC, LINEA) VALUES ('" & cod & "', '384000000000000017', 1)")
                b.Sql("UPDATE " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " SET EDI_DESADV='D-1' WHERE COD_PEDIDO='" & cod & "'")
                Base027.Clic(Base027.Ctl(l, "EdiBorrarReferenciasDesadvMenuItem"))
                ' Both counts are concatenated with the reference, with COALESCE turning NULL into
                ' "", so "0|0|" means no pallets, no pallet lines and no reference.
                Assert.Equal("0|0|", b.Valor("SELECT (SELECT COUNT(*) FROM TB_PALET_EAN WHERE COD_PEDIDO='" & cod & "') || '|' || (SELECT COUNT(*) FROM TB_PALET_EAN_LIN WHERE COD_PEDIDO='" & cod & "') || '|' || COALESCE((SELECT EDI_DESADV FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'),'')"))
            Finally
                ' The parameters are cleared even when an assertion above fails.
                Parametros(b, {"EdiDesadvArchivoCAB", Nothing}, {"EdiDesadvArchivoEMB", Nothing}, {"EdiDesadvArchivoLIN", Nothing}, {"EdiDesadvArchivoLOC", Nothing})
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Ventas_DesadvSinArchivosEdicom_EsElArchivoPlano()
        Using b As New Base027
            Dim cod As String = ""
            Dim l = ListaConAlbaran(b, cod)
            ' No file named: the save dialog asks for it (its filter was a bare "*.asc", which the
            ' dialog refuses); cancelled, nothing is written.
            Base027.Clic(Base027.Ctl(l, "ActualEdiGenerardesadvMenuItem"))
            ' Only the dialog's title is checked; its answer writes nothing.
            Assert.True(b.Dialogos.Vistos.Any(Function(v) v.StartsWith("Archivo DESADV a generar")), String.Join(" / ", b.Dialogos.Vistos))
            ' EdiDesadvArchivo names it: Actual › Edi › Generar aviso de expedición writes the flat
            ' header record of the note.
            Dim archivo = Path.Combine(Path.GetTempPath(), "i32alb-desadv.asc")
            ' File.Delete does not throw when the file is missing, so this just guarantees the
            ' assertion reads a new file.
            File.Delete(archivo)
            Parametros(b, {"EdiDesadvArchivo", archivo})
            Try
                Base027.Clic(Base027.Ctl(l, "ActualEdiGenerardesadvMenuItem"))
                Dim s = If(File.Exists(archivo), File.ReadAllText(archivo), "")
                ' The flat header must begin with "0" followed by the customer's EAN.
                Assert.True(s.StartsWith("08400000000031"), s & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                Parametros(b, {"EdiDesadvArchivo", Nothing})
            End Try
        End Using
    End Sub

    ' The note's line weighing 0.5 kg, with no breakdown: the flat file's quantity record
    ' carries that weight.
    <Fact>
    Public Sub Ventas_DesadvPlano_LineaDeMedioKilo()
        Using b As New Base027
            Dim cod As String = ""
            Dim l = ListaConAlbaran(b, cod)
            ' Every line of the note is set to half a kilo with TIPO_PRECIO 0; ListaConAlbaran
            ' created just one.
            b.Sql("UPDATE " & b.ST.Core.Empresa.Docs.TablaAlbVLin & " SET KG_REAL=0.5, TIPO_PRECIO=0 WHERE COD_PEDIDO='" & cod & "'")
            Dim archivo = Path.Combine(Path.GetTempPath(), "i32alb-desadv-medio.asc")
            File.Delete(archivo)
            Parametros(b, {"EdiDesadvArchivo", archivo})
            Try
                Base027.Clic(Base027.Ctl(l, "ActualEdiGenerardesadvMenuItem"))
                Dim s = If(File.Exists(archivo), File.ReadAllLines(archivo), {})
                ' Lines starting with "4" are taken as the quantity records.
                Dim cantidades = s.Where(Function(x) x.StartsWith("4")).ToArray
                ' Exactly one quantity record must exist, and its 15 characters from index 77,
                ' trimmed, must read "0.5"; a shorter line makes Substring throw.
                Assert.True(cantidades.Length = 1 AndAlso cantidades(0).Substring(77, 15).Trim = "0.5", String.Join(vbLf, s) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                Parametros(b, {"EdiDesadvArchivo", Nothing})
                ' The output file is removed so the temp folder keeps nothing from this test.
                File.Delete(archivo)
            End Try
        End Using
    End Sub

    ' The list Actual › Edi shows for the note (FGridLista), as "title cod|rows|first cell of
    ' the column given".
    Private Shared Function Listado(l As Form, item As String, columna As String) As String
        ' Clicking the item opens FGridLista; if none is found the result is "" and the caller's
        ' assertion fails.
        Base027.Clic(Base027.Ctl(l, item))
        Dim g = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
        If g Is Nothing Then Return ""
        Dim gv = g.StrGrid.GridV
        ' The first cell goes through ?.ToString, so a NULL cell adds "" after the last bar; a
        ' grid of one pallet with 12 boxes gives "Palets del albarán <cod>|1|12".
        Dim s = g.Text & "|" & gv.RowCount & "|" & If(gv.RowCount > 0, gv.GetRowCellValue(0, columna)?.ToString, "")
        g.Close()
        Return s
    End Function

    <Fact>
    Public Sub Ventas_DatosEdiPaletsYSuContenido_YCopiarLineasParaExcel()
        Using b As New Base027
            Dim cod As String = ""
            Dim l = ListaConAlbaran(b, cod)
            ' These header values feed the first EDI grid and the graph's globe, which shows the
            ' closing date, 70 as 70.00€ and 14 as 14.00kg.
            b.Sql("UPDATE " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " SET EDI_ORDER='ORD-77', FECHA_CIERRE='2026-03-02', BASE_EUR=70, TOTAL_KGS=14 WHERE COD_PEDIDO='" & cod & "'")
            b.Sql("INSERT INTO TB_PALET_EAN (COD_PEDIDO, SSCC, N_CAJAS) VALUES ('" & cod & "', '384000000000000024', 12)")
            b.Sql("INSERT INTO TB_PALET_EAN_LIN (COD_PEDIDO, SSCC, LINEA) VALUES ('" & cod & "', '384000000000000024', 1)")
            Assert.Equal("Datos EDI del pedido y albarán " & cod & "|1|ORD-77", Listado(l, "ActualEdiDatosPedAlbVMenuItem", "EDI_ORDER"))
            Assert.Equal("Palets del albarán " & cod & "|1|12", Listado(l, "ActualEdiPaletsMenuItem", "N_CAJAS"))
            Assert.Equal("Contenido de palets " & cod & "|1|384000000000000024", Listado(l, "ActualEdiContenidoPaletsMenuItem", "SSCC"))
            ' The list's traceability graph follows the note selected.
            Dim gv = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
            ' Clearing and reselecting row 0 raises a new selection so the graph is rebuilt for
            ' this note.
            gv.ClearSelection() : gv.SelectRow(0)
            Dim grafico = DirectCast(Base027.Ctl(l, "_graficoTraza"), StrTrazabilidad.__GraficoTrazabilidadDocs)
            Assert.True(grafico IsNot Nothing AndAlso grafico.IdDoc = cod, String.Join(" / ", b.Dialogos.Vistos))
            ' The pointer over the graph: the note's globe shows its date and party, its amount and kilos.
            GetType(Control).GetMethod("OnMouseEnter", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grafico.PictBox, {EventArgs.Empty})
            Assert.Equal("02/03/2026 Cliente DESADV" & vbLf & "70.00€  14.00kg", CStr(Base027.Ctl(Base027.Ctl(grafico, "_globoCentral"), "InfoDoc")))
            ' Selección › Exportar › Copiar las líneas: titles, then the line, by tabs.
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(l, "SeleccionCopiarLineasExcelMenuItem"))
            ' Splitting on CRLF and expecting two rows means the copied text has a title row, one
            ' data row and no trailing line break.
            Dim filas = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
            Assert.True(filas.Length = 2 AndAlso filas(0).Split(CChar(vbTab)).Contains("COD_ARTICULO") AndAlso filas(1).Split(CChar(vbTab)).Contains("DA1"), String.Join(" / ", filas))
            ' The pallet rows are removed so later tests on the same database start without them.
            b.Sql("DELETE FROM TB_PALET_EAN WHERE COD_PEDIDO='" & cod & "'")
            b.Sql("DELETE FROM TB_PALET_EAN_LIN WHERE COD_PEDIDO='" & cod & "'")
        End Using
    End Sub

    <Fact>
    Public Sub Ventas_SeleccionarEjercicio_LeeSusTablas()
        Using b As New Base027
            Dim docs = b.ST.Core.Empresa.Docs
            ' The current table names are kept so the Finally block can restore them on the shared
            ' docs object.
            Dim antes = {docs.TablaAlbVCab, docs.TablaAlbVLin, docs.TablaAlbVRes}
            ' The 2025 views select from the current tables, so after the switch the list still
            ' finds the seeded note.
            For Each v In {"V_AVC_2025", "V_AVL_2025", "V_AVR_2025"}
                b.Sql("DROP VIEW IF EXISTS " & v)
            Next
            b.Sql("CREATE VIEW V_AVC_2025 AS SELECT * FROM " & antes(0))
            b.Sql("CREATE VIEW V_AVL_2025 AS SELECT * FROM " & antes(1))
            b.Sql("CREATE VIEW V_AVR_2025 AS SELECT * FROM " & antes(2))
            ' Rows for both years are cleared so only the entries inserted here decide what each
            ' year offers.
            b.Sql("DELETE FROM TB_TABLAS WHERE EJERCICIO IN ('2025','2024')")
            b.Sql("INSERT INTO TB_TABLAS (Tabla, Tipo, EJERCICIO) VALUES ('V_AVC_2025', 'AV-C', '2025')")
            b.Sql("INSERT INTO TB_TABLAS (Tabla, Tipo, EJERCICIO) VALUES ('V_AVL_2025', 'AV-L', '2025')")
            b.Sql("INSERT INTO TB_TABLAS (Tabla, Tipo, EJERCICIO) VALUES ('V_AVR_2025', 'AV-R', '2025')")
            ' Year 2024 gets only a header table, so choosing it should change nothing.
            b.Sql("INSERT INTO TB_TABLAS (Tabla, Tipo, EJERCICIO) VALUES ('V_AVC_2025', 'AV-C', '2024')")
            Try
                Dim cod As String = ""
                Dim l = ListaConAlbaran(b, cod)
                ' A year with its header table only: nothing changes.
                b.Dialogos.Acciones("XF_Inputbox") = Sub(w) Responder(w, "2024")
                Base027.Clic(Base027.Ctl(l, "SeleccionarEjercicioMenuItem"))
                ' With only AV-C listed for 2024 the header table keeps its old name.
                Assert.Equal(antes(0), docs.TablaAlbVCab)
                ' Origen de datos › Seleccionar EJERCICIO 2025: its three tables, and the list reads them.
                b.Dialogos.Acciones("XF_Inputbox") = Sub(w) Responder(w, "2025")
                Base027.Clic(Base027.Ctl(l, "SeleccionarEjercicioMenuItem"))
                Assert.True("V_AVC_2025|V_AVL_2025|V_AVR_2025" = docs.TablaAlbVCab & "|" & docs.TablaAlbVLin & "|" & docs.TablaAlbVRes, String.Join(" / ", b.Dialogos.Vistos))
                ' The grid is not empty because the views read the same rows, including the CDA
                ' note.
                Assert.True(DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV.RowCount > 0)
            Finally
                ' The names are restored in a Finally so later tests read the real tables, not the
                ' views.
                docs.TablaAlbVCab = antes(0) : docs.TablaAlbVLin = antes(1) : docs.TablaAlbVRes = antes(2)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Ventas_MoverPedidosAOtraEmpresa_ConservaElCodigo()
        Using b As New Base027
            ' The Sql folder is found by climbing four levels from the test's base directory into
            ' the project's src.
            Dim sql = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql"))
            ' The second company database is built from its schema script and its data script
            ' before the move.
            Base027.Crear(sql, "Empresa2", "Empresa.sql", "Empresa.Datos.sql")
            Dim cod As String = ""
            Dim l = ListaConAlbaran(b, cod)
            ' The export window is answered with company EMP2, delegation 01, the Empresa2
            ' connection and an empty prefix, then accepted.
            b.Dialogos.Acciones("FAlbVExportar") = Sub(w)
                                                       Dim c = DirectCast(Base027.Ctl(w, "Campos"), Dictionary(Of String, TextBox))
                                                       c("Empresa").Text = "EMP2" : c("Delegacion").Text = "01"
                                                       c("Conexion").Text = "server=(local);database=Empresa2" : c("Prefijo").Text = ""
                                                       Base027.Clic(w.AcceptButton)
                                                   End Sub
            Dim informe As String = ""
            ' The message list text is kept only to show in the assertion message.
            b.Dialogos.Acciones("FListaMensajes") = Sub(w)
                                                        informe = DirectCast(w, SW.FListaMensajes).TextoLineas()
                                                        w.Close()
                                                    End Sub
            Base027.Clic(Base027.Ctl(l, "SeleccionMoverPedidosOtraEmpresa"))
            ' A separate connection reads the destination, using the same table names as the
            ' source company.
            Dim destino As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Dim docs = b.ST.Core.Empresa.Docs
            ' The moved header must keep its code, customer CDA and company EMP2, with PACK
            ' holding the original code.
            Dim movido = SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT COUNT(*) FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "' AND COD_TERCERO='CDA' AND EMPRESA='EMP2' AND PACK='" & cod & "'"))
            Dim lineas = SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT COUNT(*) FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
            ' The destination connection is closed before the assertions, so a failure does not
            ' leave it open.
            destino.Conexion.Close()
            Assert.True("1" = movido, movido & " / " & informe & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("1", lineas)
            ' A move is not an export: the source keeps no export mark.
            Assert.Equal("", b.Valor("SELECT FECHA_EXP FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub Compras_EtiquetaEmpresa_DesbloqueaElFiltro_YLaLineaDeEstadoMuestraLosFiltros()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbCLista")
            Dim empresa = DirectCast(Base027.Ctl(l, "TEmpresa"), Control)
            ' The company box starts disabled.
            Assert.False(empresa.Enabled)
            Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            ' OnDoubleClick is protected, so the label's double-click is raised by reflection.
            GetType(Control).GetMethod("OnDoubleClick", bf).Invoke(Base027.Ctl(l, "LEmpresa"), {EventArgs.Empty})
            Assert.True(empresa.Enabled)
            ' The supplier type's name beside its code on leaving the box.
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRM'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('PRM', 'Proveedores', 'P')")
            DirectCast(Base027.Ctl(l, "TTipo"), Control).Text = "PRM"
            ' OnLeave is raised directly rather than by moving focus, which a hidden test form may
            ' not do.
            GetType(Control).GetMethod("OnLeave", bf).Invoke(Base027.Ctl(l, "TTipo"), {EventArgs.Empty})
            Assert.Equal("Proveedores", DirectCast(Base027.Ctl(l, "LTipo"), Control).Text)
            ' A left mouse-down on the status line opens a window whose text names the filters;
            ' Pausa gives it time to appear.
            GetType(Control).GetMethod("OnMouseDown", bf).Invoke(Base027.Ctl(l, "LInfo"), {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
            Base027.Pausa()
            Assert.True(b.Dialogos.Vistos.Any(Function(v) v.Contains("Pedidos pendientes")), String.Join(" / ", b.Dialogos.Vistos))
            ' The list is closed so the next click opens a new one that reads the parameter set
            ' below.
            l.Close()
            ' With the delegation fixed (AlbVFijarDelegacion) the company stays locked.
            Parametros(b, {"AlbVFijarDelegacion", "1"})
            Try
                Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
                l = Base027.Abierto("FAlbCLista")
                GetType(Control).GetMethod("OnDoubleClick", bf).Invoke(Base027.Ctl(l, "LEmpresa"), {EventArgs.Empty})
                ' With the delegation fixed the same double-click leaves the company box disabled.
                Assert.False(DirectCast(Base027.Ctl(l, "TEmpresa"), Control).Enabled)
            Finally
                ' The parameter is cleared even if the assertion above fails.
                Parametros(b, {"AlbVFijarDelegacion", Nothing})
            End Try
        End Using
    End Sub

End Class
