' The rules and error paths the jobs rest on.
Public Class ReglasTests

    <Fact>
    Public Sub ElLogGuardaElMinimoDeRegistrosAunqueSeanAntiguos()
        ' The log's minimum-records rule: with the default configuration of 90 days and 10000
        ' records, four entries are below the minimum, so none is trimmed, not even the three
        ' dated 2020.
        Dim db = NuevaDb("r_log")
        Dim log As New __Log(db)
        Assert.True(log.ComprobarEstructura())
        For i = 1 To 4 : log.Registrar("T", "B" & i, "Crear", "", "") : Next
        ' Ages every entry except B4, so three of the four are old enough to be trimmed by date
        ' alone.
        db.EjecutarSql("UPDATE G_LOG SET FECHA='2020-01-01' WHERE ID<>'B4'")
        ' Starts at -1 so the next assertion shows that RecortarLog wrote the count, not that it
        ' was left unset.
        Dim borrados As Integer = -1
        Assert.True(log.RecortarLog(borrados))
        Assert.Equal(0, borrados)
        Assert.Equal(4, db.A_Integer(db.DimeValorCampo("SELECT COUNT(*) FROM G_LOG")))
        ' Reading the configuration created its default row.
        Assert.Equal("90 10000", db.DimeValorCampo("SELECT CAST(DIAS AS VARCHAR)+' '+CAST(NUM_REGISTROS AS VARCHAR) FROM G_LOG_CFG WHERE CODIGO='1'"))
    End Sub

    <Fact>
    Public Sub UnVinculoAUnArchivoQueNoExisteNoSeGuarda()
        Dim db = NuevaDb("r_vinc1")
        __Vinculos.ComprobarEstructura(db)
        Dim v As New __Vinculos(db, Nothing, "M_Articulos", "A1", True, True, "UT_Vinculos", "")
        Using c As New CerradorDialogos
            ' A missing file gives 0 instead of a new id, and the one dialog seen is the only sign
            ' of the failure.
            Assert.Equal(0, v.GuardarNuevoVinculo("x", "/no/existe/doc.pdf", __Vinculos.TiposVinculos.Archivo, Nothing))
            Assert.Single(c.Vistos)
        End Using
        ' The failed call stored no row, so the record still has no links.
        Assert.Equal(0, v.NumeroDocumentosVinculados())
        ' A web address is stored as given, without checking or copying it.
        Assert.True(v.GuardarNuevoVinculo("", "https://example.invalid/a/b.pdf", __Vinculos.TiposVinculos.Archivo, Nothing) > 0)
        ' An empty name is filled from the last path segment of the address, "b.pdf".
        Assert.Equal("b.pdf", v.DtListaDocumentos().Rows(0)("Nombre"))
    End Sub

    <Fact>
    Public Sub UnVinculoAnuladoSoloSeListaAlPedirAnulados()
        Dim db = NuevaDb("r_vinc2")
        __Vinculos.ComprobarEstructura(db)
        Dim v As New __Vinculos(db, Nothing, "M_Articulos", "A1", True, True, "UT_Vinculos", "")
        Dim id = v.GuardarNuevoVinculo("Web", "https://example.invalid/x", __Vinculos.TiposVinculos.Archivo, Nothing)
        ' The date passed to Actualizar annuls the link without deleting its row.
        Assert.True(v.Actualizar(id, "Web", "https://example.invalid/x", __Vinculos.TiposVinculos.Archivo, Nothing, #1/1/2024#))
        ' The default count leaves annulled links out, so it drops from 1 to 0.
        Assert.Equal(0, v.NumeroDocumentosVinculados())
        ' The shared listing with True includes annulled links, so the same row appears again.
        Assert.Equal(1, __Vinculos.__DtListaDocumentos(db, "M_Articulos", "A1", "UT_Vinculos", True).Rows.Count)
    End Sub

    <Fact>
    Public Sub UnCampoObligatorioVaciadoNoSeGraba()
        Dim db = NuevaDb("r_edicion")
        ' The field list chooses the editors, and each control is named CC_<layout>_<field>, as in
        ' CC_PruebaObl_Nombre.
        Dim f As New FEdicion(db, "Artículo", "PruebaObl", "Codigo,Nombre,Importe", "T_Prueba", "Codigo='B1'")
        Mostrar(f)
        Ctl(f, "CC_PruebaObl_Nombre").Text = ""
        ' The shared flag turns the reported error into an exception the test can catch. Finally
        ' puts it back even if the assertion fails, because the flag outlives this test.
        SW.Util.lanzarExcepcion = True
        Try
            Dim ex = Assert.ThrowsAny(Of Exception)(Function() f.strLayout.Grabar())
            ' The message names the emptied field, Nombre.
            Assert.Contains("Nombre", ex.Message)
        Finally
            SW.Util.lanzarExcepcion = False
        End Try
        ' The failed save left the stored value, "Arandela", in place.
        Assert.Equal("Arandela", db.DimeValorCampo("SELECT Nombre FROM T_Prueba WHERE Codigo='B1'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SinConfirmarLaTransaccionLaSqlSeDeshace()
        Dim db = NuevaDb("r_sql")
        Dim log As New __Log(db)
        log.ComprobarEstructura()
        Dim q As New XF_SqlQuery(db, log)
        Mostrar(q)
        ' With the transaction box ticked, the DELETE runs inside a transaction that waits for the
        ' user's answer before it is committed.
        CType(Ctl(q, "ChUsarTransaccion"), DevExpress.XtraEditors.CheckEdit).Checked = True
        Ctl(q, "TSql").Text = "DELETE FROM T_Prueba"
        ' Answering No rolls the transaction back. T_Prueba keeps all 5 rows, and the log records
        ' "Rollback:5", the rows the statement had touched.
        Using c As New CerradorDialogos With {.Respuesta = DialogResult.No}
            CType(Ctl(q, "BEjecutar"), Button).PerformClick()
            ' The click's work finishes within the pause, so the assertions below see the database
            ' after the rollback.
            Pausa(300)
        End Using
        Assert.Equal(5, db.A_Integer(db.DimeValorCampo("SELECT COUNT(*) FROM T_Prueba")))
        Assert.Equal("Rollback:5", db.DimeValorCampo("SELECT ID FROM G_LOG"))
        q.Close()
    End Sub

    <Fact>
    Public Sub LaSentenciaGuardadaSeCargaDesdeElArbolDeCapitulos()
        Dim db = NuevaDb("r_capitulos")
        ' The structure check creates the chapter and statement tables that the inserts below use.
        Assert.True(XF_SqlQuery.__ComprobarEstructura(db))
        db.EjecutarSql("INSERT INTO UT_SqlCapitulos (Capitulo,Padre,Nombre,Orden) VALUES ('INF','','Informes',1)")
        db.EjecutarSql("INSERT INTO UT_SqlSentencias (Capitulo,Nombre,SentenciaSql,Orden) VALUES ('INF','Caros','SELECT * FROM T_Prueba WHERE Importe>20',1)")
        Dim q As New XF_SqlQuery(db)
        Mostrar(q)
        Dim arbol = CType(Ctl(q, "TreeListCap"), DevExpress.XtraTreeList.TreeList)
        ' The tree has one root, the chapter INF, and the saved statement is the chapter's only
        ' child.
        Assert.Equal(1, arbol.Nodes.Count)
        Dim sentencia = arbol.Nodes(0).Nodes(0)
        ' The statement's node takes its chapter's code as Padre.
        Assert.Equal("INF", sentencia("Padre"))
        arbol.FocusedNode = sentencia
        ' Focusing the node loads the statement; the pause lets that happen before the text boxes
        ' are read.
        Pausa()
        Assert.Equal("SELECT * FROM T_Prueba WHERE Importe>20", Ctl(q, "TSql").Text)
        Assert.Equal("Caros", Ctl(q, "TNombre").Text)
        q.Close()
    End Sub

    <Fact>
    Public Sub ExportarNoSobrescribeUnArchivo()
        Dim db = NuevaDb("r_export")
        Dim grid As New DevExpress.XtraGrid.GridControl()
        Dim vista As New DevExpress.XtraGrid.Views.Grid.GridView()
        grid.MainView = vista
        Dim g As New XtraGridManager(grid, db)
        Assert.True(g.RellenaLista("SELECT Codigo,Nombre FROM T_Prueba"))
        ' GetTempFileName creates the file, so the export target already exists before anything is
        ' written to it.
        Dim archivo = IO.Path.GetTempFileName()
        IO.File.WriteAllText(archivo, "previo")
        Using c As New CerradorDialogos
            ' Export refuses an existing file and returns False, and the content "previo" is still
            ' there afterwards.
            Assert.False(g.Exportar(XtraGridManager.TiposExportacion.XML, archivo))
        End Using
        Assert.Equal("previo", IO.File.ReadAllText(archivo))
    End Sub

    <Fact>
    Public Sub ElBuscadorMuestraElNombreDelCodigoYSuId()
        Dim db = NuevaDb("r_buscador")
        db.EjecutarSql("CREATE TABLE T_Tipos (Id INT, Codigo VARCHAR(5), Nombre VARCHAR(20))")
        db.EjecutarSql("INSERT INTO T_Tipos VALUES (1,'NAC','Nacional')")
        db.EjecutarSql("INSERT INTO T_Tipos VALUES (2,'EXT','Extranjero')")
        Dim s As New StrSearchLookupEdit()
        Dim cambios As Integer
        ' Counts EditValueChanged events, so the test can see that both loading and setting the id
        ' raised them.
        AddHandler s.EditValueChanged, Sub() cambios += 1
        ' The last argument is the starting code. "NAC" resolves to name "Nacional" and id 1
        ' through the query's columns.
        Assert.True(s.CargarFuncionesSeleccion("Id", "Codigo", "Nombre", db, "SELECT Id,Codigo,Nombre FROM T_Tipos", "NAC"))
        Assert.Equal("Nacional", s.ValorNombre)
        Assert.Equal(1, s.ValorId)
        ' Setting the id moves the text to code "EXT" and the name to "Extranjero".
        s.ValorId = 2
        Assert.Equal("EXT", s.Text)
        Assert.Equal("Extranjero", s.ValorNombre)
        ' At least two changes: one from loading "NAC", one from setting id 2.
        Assert.True(cambios >= 2)
        ' Reloading keeps the value; emptying clears list and value.
        Assert.True(s.CargarFuncionesSeleccion("Id", "Codigo", "Nombre", db, "SELECT Id,Codigo,Nombre FROM T_Tipos", "NAC"))
        ' Reloading with "NAC" as the starting code still keeps the current value, "EXT".
        Assert.Equal("EXT", s.EditValue)
        ' After Vaciar(True), the code reads "" and the id reads 0.
        s.Vaciar(True)
        Assert.Equal("", s.ValorCodigo)
        Assert.Equal(0, s.ValorId)
    End Sub

    <Fact>
    Public Sub LaEtiquetaDeUnEditorDaSusDatos()
        Dim campo = "", valor = "", longitud = 0, nulos = True, id = "", nombre = ""
        Dim tipo As ClXtraEditors.TiposDatos
        Dim editor As ClXtraEditors.TiposEditor
        ' The tag is key=value lines with mixed CrLf and Lf breaks. "Admite nulos=0" gives False,
        ' "Longitud=8" gives 8, and with no name key the name stays "".
        Assert.True(ClXtraEditors.DimeValoresTag("Column=Importe" & vbCrLf & "Editor=CalcEdit" & vbLf & "TipoDato=Numerico" & vbLf & "Longitud=8" & vbLf & "Admite nulos=0" & vbLf & "SqlSelectId=SELECT 1",
                                                 0, campo, editor, valor, tipo, longitud, nulos, id, nombre))
        Assert.Equal(("Importe", ClXtraEditors.TiposEditor.DX_CalcEdit, ClXtraEditors.TiposDatos.Numerico, 8, False, "SELECT 1", ""), (campo, editor, tipo, longitud, nulos, id, nombre))
        ' An unknown type value still parses, and the data type falls back to Texto.
        Assert.True(ClXtraEditors.DimeValoresTag("Tipo=Desconocido", 0, , , , tipo))
        Assert.Equal(ClXtraEditors.TiposDatos.Texto, tipo)
        ' An empty tag yields False.
        Assert.False(ClXtraEditors.DimeValoresTag("", 0, campo))
    End Sub

    <Fact>
    Public Sub UnComentarioDeLineaNoAnulaLasLineasSiguientes()
        Dim db = NuevaDb("r_comentario")
        Dim q As New XF_SqlQuery(db)
        Mostrar(q)
        ' The "--" comment ends at the line break, so the WHERE on the next line still applies.
        Ctl(q, "TSql").Text = "DELETE FROM T_Prueba -- solo los caros" & vbCrLf & "WHERE Importe>20"
        Using c As New CerradorDialogos With {.Respuesta = DialogResult.Yes}
            CType(Ctl(q, "BEjecutar"), Button).PerformClick()
            Pausa(300)
        End Using
        ' WHERE Importe>20 matches only B2 (25), so 5 rows become 4.
        Assert.Equal(4, db.A_Integer(db.DimeValorCampo("SELECT COUNT(*) FROM T_Prueba")))
        q.Close()
    End Sub

    <Fact>
    Public Sub RellenarDeNuevoUnaFichaConPanelesNoDejaCambiosPendientes()
        Dim db = NuevaDb("r_ficha")
        Dim dr = db.DimeDataRow("SELECT * FROM T_Prueba WHERE Codigo='A1'")
        Dim f As New Form
        Dim panel As New Panel
        ' A field inside a panel checks that nested controls are filled and compared too.
        panel.Controls.Add(New TextBox With {.Tag = "T_Prueba.Nombre"})
        f.Controls.Add(panel)
        Dim codigo As New TextBox With {.Tag = "T_Prueba.Codigo"}
        f.Controls.Add(codigo)
        ' Building the data object fills the tagged controls from the row straight away; codigo
        ' already shows "A1".
        Dim datos As New __XtraForm.__Datos(f, "T_Prueba", dr)
        Assert.Equal("A1", codigo.Text)
        ' Changing the row after filling makes the next Rellenar visible: the text box goes from
        ' A1 to A9.
        dr("Codigo") = "A9"
        Assert.True(datos.Rellenar(f))
        Assert.Equal("A9", codigo.Text)
        ' An empty string from AsignarValores means no field differs from the row, including the
        ' panel's text box, so refilling left no pending change.
        Assert.Equal("", datos.AsignarValores(f, "T_Prueba", db))
    End Sub

    <Fact>
    Public Sub UnaNotaGuardadaConSaltosDeLineaSeMuestraTalCual()
        Dim editor = ClXtraEditors.TiposEditor.DX_MemoEdit
        Dim nota = "Primera" & vbCrLf & "Segunda"
        ' A memo editor created with a two-line value keeps the CrLf intact in its Text.
        Dim c = ClXtraEditors.GeneraControl(editor, ClXtraEditors.TiposDatos.Memo, 200, "Nota", "Prueba", "Nota", nota, "", False, "", True, "")
        Assert.Equal(nota, c.Text)
    End Sub

    ' Black switches the selection colour off, also when the list has been filled again.
    <Fact>
    Public Sub ElNegroQuitaElColorDeSeleccionTrasRehacerLaLista()
        Dim db = NuevaDb("r_seleccion")
        Dim grid As New DevExpress.XtraGrid.GridControl()
        Dim vista As New DevExpress.XtraGrid.Views.Grid.GridView()
        grid.MainView = vista
        Dim f As New Form
        f.Controls.Add(grid)
        Mostrar(f)
        Dim g As New XtraGridManager(grid, db)
        Assert.True(g.RellenaLista("SELECT Codigo,Nombre FROM T_Prueba"))
        ' Filling the list twice checks that the colour setting still holds after the list is
        ' rebuilt.
        Assert.True(g.RellenaLista("SELECT Codigo,Nombre FROM T_Prueba"))
        ' Black is the value that switches the selection colour off, so a selected row must not
        ' get a black background.
        g.CambiarColorFondoSeleccion(Color.Black)
        vista.FocusedRowHandle = 0
        vista.SelectRow(0)
        Dim fondo As Color? = Nothing
        ' Captures the background the view gives a cell while it draws it.
        AddHandler vista.RowCellStyle, Sub(s, e) fondo = e.Appearance.BackColor
        Dim celda = grid.Controls.OfType(Of DataGridView).Single.Rows(0).Cells(0).FormattedValue
        Assert.NotEqual(Color.Black, fondo.Value)
        f.Close()
    End Sub

    ' The pivot gets the rows the list shows: its own filter and the grid's text condition.
    <Fact>
    Public Sub LaTablaDinamicaRecibeLasFilasQueMuestraLaLista()
        Dim db = NuevaDb("r_pivot")
        Dim grid As New DevExpress.XtraGrid.GridControl()
        Dim vista As New DevExpress.XtraGrid.Views.Grid.GridView()
        grid.MainView = vista
        Dim f As New Form
        f.Controls.Add(grid)
        Mostrar(f)
        ' The manager's own filter, Importe > 2, keeps A1 (12.5), A2 (3.2) and B2 (25).
        Dim g As New XtraGridManager(grid, db) With {.Filtro = "Importe > 2"}
        Assert.True(g.RellenaLista("SELECT Codigo,Nombre,Importe FROM T_Prueba"))
        ' The grid's text condition drops A2, because "Tuerca" contains no "o". That leaves A1
        ' (Tornillo) and B2 (Perno).
        vista.ActiveFilterString = "Contains([Nombre], 'o')"
        ' DimeDV applies both filters, so the table holds exactly what the list shows.
        Dim filas = g.DimeDV().ToTable
        Assert.Equal({"A1", "B2"}, filas.Rows.Cast(Of DataRow).Select(Function(r) r("Codigo").ToString).OrderBy(Function(c) c).ToArray)
        f.Close()
    End Sub

    ' An amount changed while editing columns stays marked on its own record when the list is sorted.
    <Fact>
    Public Sub UnImporteCambiadoSigueMarcadoEnSuRegistroAlOrdenar()
        Dim db = NuevaDb("r_edicioncolumnas")
        Dim grid As New DevExpress.XtraGrid.GridControl()
        Dim vista As New DevExpress.XtraGrid.Views.Grid.GridView()
        grid.MainView = vista
        Dim f As New Form
        f.Controls.Add(grid)
        Mostrar(f)
        Dim g As New XtraGridManager(grid, db)
        Assert.True(g.RellenaLista("SELECT Codigo,Nombre,Importe FROM T_Prueba ORDER BY Codigo"))
        ' Starts column editing on Importe, which then tracks changed cells by record.
        Assert.True(g.MEC_IniciarEdicionColumnas("Importe"))
        ' Row 0 is A1 while the list is still in Codigo order.
        vista.SetRowCellValue(0, "Importe", 99)
        ' Sorting by Nombre moves A1 away from row 0. The mark must follow the record, not the row
        ' position.
        vista.Columns("Nombre").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        Dim cambiados = Enumerable.Range(0, vista.RowCount).Where(Function(i) g.MEC_CeldaCambiada(i, "Importe"))
        Assert.Equal({"A1"}, cambiados.Select(Function(i) vista.GetRowCellValue(i, "Codigo").ToString).ToArray)
        f.Close()
    End Sub

    ' A block copied from a spreadsheet ends with a line break: the row after the block keeps its value.
    <Fact>
    Public Sub PegarUnBloqueNoVaciaLaFilaQueLeSigue()
        Dim f As Form = Nothing
        Dim vista = VistaEditable(NuevaDb("r_pegar_siguiente"), f)
        vista.FocusedRowHandle = 0
        vista.FocusedColumn = vista.Columns("Nombre")
        ' The trailing CrLf leaves an empty last line. It must not be pasted as a blank value into
        ' row 2, B1 "Arandela".
        Clipboard.SetText("Uno" & vbCrLf & "Dos" & vbCrLf)
        Assert.True(CType(f.Tag, XtraGridManager).Pegar())
        Assert.Equal({"Uno", "Dos", "Arandela"}, Enumerable.Range(0, 3).Select(Function(i) vista.GetRowCellValue(i, "Nombre").ToString).ToArray)
        f.Close()
    End Sub

    ' A block pasted on the last rows fills them and adds no empty row to the list.
    <Fact>
    Public Sub PegarUnBloqueEnLasUltimasFilasNoAnadeFilasVacias()
        Dim f As Form = Nothing
        Dim vista = VistaEditable(NuevaDb("r_pegar_final"), f)
        ' Row 3 is B2, so the two lines fill B2 and C1, the last two rows.
        vista.FocusedRowHandle = 3
        vista.FocusedColumn = vista.Columns("Nombre")
        Clipboard.SetText("Uno" & vbCrLf & "Dos" & vbCrLf)
        Assert.True(CType(f.Tag, XtraGridManager).Pegar())
        ' The table keeps 5 rows: Perno and C1's name become "Uno" and "Dos", and no sixth row is
        ' added.
        Assert.Equal({"Tornillo", "Tuerca", "Arandela", "Uno", "Dos"}, CType(f.Tag, XtraGridManager).DimeDT().Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r("Nombre"))).ToArray)
        f.Close()
    End Sub

    ' A block wider than the columns left from the focused one is pasted, and its values past the last column are dropped.
    <Fact>
    Public Sub PegarUnBloqueMasAnchoQueLasColumnasRestantesPegaLasQueCaben()
        Dim f As Form = Nothing
        Dim vista = VistaEditable(NuevaDb("r_pegar_ancho"), f)
        vista.FocusedRowHandle = 0
        ' Importe is the last column, so in the tab-separated "7 8" only 7 fits; 8 is dropped.
        vista.FocusedColumn = vista.Columns("Importe")
        Clipboard.SetText("7" & vbTab & "8" & vbCrLf)
        Assert.True(CType(f.Tag, XtraGridManager).Pegar())
        Assert.Equal(7D, vista.GetRowCellValue(0, "Importe"))
        f.Close()
    End Sub

    ' A pasted value that the column cannot take is reported to the user.
    <Fact>
    Public Sub PegarUnValorQueLaColumnaNoAdmiteDaElError()
        Dim f As Form = Nothing
        Dim vista = VistaEditable(NuevaDb("r_pegar_error"), f)
        vista.FocusedRowHandle = 0
        vista.FocusedColumn = vista.Columns("Importe")
        ' "doce" is text that the numeric Importe column cannot take.
        Clipboard.SetText("doce" & vbCrLf)
        ' As in the mandatory-field test, the flag makes the reported error throw, and Finally
        ' restores it.
        SW.Util.lanzarExcepcion = True
        Try
            Assert.ThrowsAny(Of Exception)(Function() CType(f.Tag, XtraGridManager).Pegar())
        Finally
            SW.Util.lanzarExcepcion = False
        End Try
        ' The failed paste leaves A1's amount at 12.5.
        Assert.Equal(12.5D, vista.GetRowCellValue(0, "Importe"))
        f.Close()
    End Sub

    ''' <summary>
    ''' Shows a form with an editable grid of T_Prueba in Codigo order: A1, A2, B1, B2, C1. It
    ''' returns the form through f and keeps the grid manager in f.Tag, so the paste tests can reach
    ''' Pegar.
    ''' </summary>
    Private Shared Function VistaEditable(db As SW.__DB, ByRef f As Form) As DevExpress.XtraGrid.Views.Grid.GridView
        Dim grid As New DevExpress.XtraGrid.GridControl()
        Dim vista As New DevExpress.XtraGrid.Views.Grid.GridView()
        grid.MainView = vista
        f = New Form
        f.Controls.Add(grid)
        Mostrar(f)
        Dim g As New XtraGridManager(grid, db)
        Assert.True(g.RellenaLista("SELECT Codigo,Nombre,Importe FROM T_Prueba ORDER BY Codigo"))
        vista.OptionsBehavior.Editable = True
        f.Tag = g
        Return vista
    End Function

End Class
