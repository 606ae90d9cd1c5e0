' One test per job of 014, each started where the program starts it.
Public Class TrabajosTests

    <Fact>
    Public Sub ListaFiltraOrdenaExportaYGuardaLaDisposicion()
        Dim db = NuevaDb("t_grid")
        Dim f As New FGridLista(FGridLista.Accion.Listado, db, "SELECT * FROM T_Prueba", "PruebaGrid", "Test", "Artículos")
        Mostrar(f)
        Dim g = f.StrGrid
        ' All 5 rows of T_Prueba are listed before any filter is applied.
        Assert.Equal(5, g.GridV.RowCount)
        g.GridV.Columns("Nombre").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        ' Sorted by Nombre, "Arandela" (B1) comes first.
        Assert.Equal("Arandela", g.GridV.GetRowCellValue(0, "Nombre"))
        g.GridV.ActiveFilterString = "[Importe] > 2"
        ' Importe > 2 keeps A1 12.5, A2 3.2 and B2 25, so 3 rows remain.
        Assert.Equal(3, g.GridV.RowCount)
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "t_grid_" & Guid.NewGuid.ToString("N") & ".txt")
        Assert.True(g.Exportar(XtraGridManager.TiposExportacion.TXT, archivo))
        Dim lineas = IO.File.ReadAllLines(archivo)
        ' The export writes a header line plus the 3 visible rows, so 4 lines.
        Assert.Equal(4, lineas.Length)
        ' The export follows the view's sort. Perno (B2) comes before Tornillo and Tuerca, so it
        ' is the first data line.
        Assert.StartsWith("B2" & vbTab & "Perno", lineas(1))
        g.GridV.Columns("Fecha").Visible = False
        ' Closing the form stores the layout with Fecha hidden under "PruebaGrid". The pause lets
        ' the close finish.
        f.Close() : Pausa()

        Dim f2 As New FGridLista(FGridLista.Accion.Listado, db, "SELECT * FROM T_Prueba", "PruebaGrid", "Test", "Artículos")
        Mostrar(f2)
        ' A new list with the same layout name reads the stored layout back, so Fecha stays
        ' hidden.
        Assert.False(f2.StrGrid.GridV.Columns("Fecha").Visible)
        ' Deletes the stored layout that this second form loaded.
        f2.StrGrid.EliminarLayout()
        f2.Close()
    End Sub

    <Fact>
    Public Sub EditaUnRegistroYLoGraba()
        Dim db = NuevaDb("t_edicion")
        Dim f As New FEdicion(db, "Artículo", "PruebaEd", "Codigo,Nombre,Importe,Fecha,Activo", "T_Prueba", "Codigo='A1'")
        Mostrar(f)
        Assert.Equal("Tornillo", Ctl(f, "CC_PruebaEd_Nombre").Text)
        ' The field Activo is given a check editor rather than a text box.
        Assert.IsType(Of DevExpress.XtraEditors.CheckEdit)(Ctl(f, "CC_PruebaEd_Activo"))
        Ctl(f, "CC_PruebaEd_Nombre").Text = "Tornillo M6"
        Ctl(f, "CC_PruebaEd_Importe").Text = "13"
        ' PulsarGrabar writes the edited fields to the row picked by Codigo='A1'.
        Assert.True(f.strLayout.PulsarGrabar())
        Assert.Equal("Tornillo M6", db.DimeValorCampo("SELECT Nombre FROM T_Prueba WHERE Codigo='A1'"))
        Assert.Equal(13.0, db.A_Double(db.DimeValorCampo("SELECT Importe FROM T_Prueba WHERE Codigo='A1'")))
        ' After a successful save, the layout reports no pending changes.
        Assert.False(f.strLayout.HayCambios)
        f.Close()
    End Sub

    <Fact>
    Public Sub EjecutaSqlConfirmandoYLoRegistraEnElLog()
        Dim db = NuevaDb("t_sql")
        Dim log As New __Log(db)
        Assert.True(log.ComprobarEstructura())
        Dim mdi As New Form With {.IsMdiContainer = True}
        mdi.Show()
        ' Opens the query window as a child of the MDI form. The pause lets it appear before
        ' MdiChildren(0) is read.
        Assert.True(__UtilidadesDB.__WPantalla_EjecutarSql(db, log, mdi))
        Pausa(300)
        Dim q = CType(mdi.MdiChildren(0), XF_SqlQuery)
        Ctl(q, "TSql").Text = "UPDATE T_Prueba SET Importe=Importe*2 WHERE Codigo LIKE 'A%'"
        Using c As New CerradorDialogos With {.Respuesta = DialogResult.Yes}
            CType(Ctl(q, "BEjecutar"), Button).PerformClick()
            Pausa(300)
            ' Running the statement asks for exactly one confirmation, and answering Yes commits
            ' it.
            Assert.Single(c.Vistos)
        End Using
        ' Doubling A1 12.5 and A2 3.2 gives 25 + 6.4 = 31.4.
        Assert.Equal(31.4, db.A_Double(db.DimeValorCampo("SELECT SUM(Importe) FROM T_Prueba WHERE Codigo LIKE 'A%'")), 3)
        Dim dr = db.DimeDataRow("SELECT ELEMENTO,ID,ACCION,OBSERVACION FROM G_LOG")
        Assert.Equal("SQL", dr("ELEMENTO"))
        ' The ID holds the outcome and the rows touched: Commit and the 2 A rows.
        Assert.Equal("Commit:2", dr("ID"))
        Assert.StartsWith("UPDATE T_Prueba", dr("OBSERVACION").ToString)
        mdi.Close()
    End Sub

    <Fact>
    Public Sub VinculaDocumentosAUnRegistroYLosRecorre()
        Dim db = NuevaDb("t_vinculos")
        Assert.True(__Vinculos.ComprobarEstructura(db))
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "t_vinculos_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        Dim doc = IO.Path.Combine(carpeta, "albaran.txt")
        IO.File.WriteAllText(doc, "x")
        Dim b As New Button
        ' The last argument is the documents folder that linked files are copied into. The button
        ' receives the links' context menu.
        Dim v As New __Vinculos(db, b, "M_Articulos", "A1", True, True, "UT_Vinculos", IO.Path.Combine(carpeta, "docs"))
        Dim id1 = v.GuardarNuevoVinculo("", doc, __Vinculos.TiposVinculos.Archivo, #1/1/2030#)
        Dim id2 = v.GuardarNuevoVinculo("Carpeta", carpeta, __Vinculos.TiposVinculos.Carpeta, Nothing)
        ' Each new link gets a higher id than the one before it.
        Assert.True(id1 > 0 AndAlso id2 > id1)
        ' The file is copied into the documents folder of its type, named by the record number.
        Dim ruta = v.Datarow(id1)("Ruta").ToString
        Assert.EndsWith("A1-001.txt", ruta.Replace("\", "/"))
        Assert.True(IO.File.Exists(ruta.Replace("\", "/")))
        Assert.Equal(2, v.NumeroDocumentosVinculados())
        Assert.True(v.CargarMenu("A1"))
        ' The menu entry joins the link type, the file name and the date in short date format.
        Assert.Contains(b.ContextMenuStrip.Items.Cast(Of ToolStripItem), Function(i) i.Text = "Archivo albaran.txt (" & Format(#1/1/2030#, "d") & ")")

        ' Opened with -1, the window shows the first link, albaran.txt.
        Dim f As New XF_Vinculo(v, -1)
        Mostrar(f)
        Assert.Equal("albaran.txt", Ctl(f, "TNombre").Text)
        ' Moves to the next link, the folder, shown as the second of two.
        Assert.True(f.MostrarVinculo(True, "S"))
        Assert.Equal("2/2", Ctl(f, "LOrden").Text)
        Assert.Equal(carpeta, Ctl(f, "TRuta").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub RegistraMuestraYRecortaElLogPorDias()
        Dim db = NuevaDb("t_log")
        Dim log As New __Log(db)
        Using c As New CerradorDialogos
            ' The first entry finds no table: the structure is created and the entry written.
            Assert.True(log.Registrar("T_Prueba", "A1", "Editar", "admin", "Nombre"))
            Assert.True(log.PantallaLogs())
            ' The log window's text reports one row, the entry just written.
            Assert.Contains(c.Vistos, Function(v) v.StartsWith("Log:") AndAlso v.EndsWith("filas=1"))
        End Using
        For i = 1 To 3 : log.Registrar("T_Prueba", "B" & i, "Crear", "admin", "") : Next
        ' Ages the three B entries so that only they fall outside the days kept.
        db.EjecutarSql("UPDATE G_LOG SET FECHA='2020-01-01' WHERE ID LIKE 'B%'")
        ' Each pass copies every recent row, doubling them from 1 to 2^14 = 16384. With the 3 old
        ' rows that makes 16387, past the 10000 minimum.
        For i = 1 To 14
            db.EjecutarSql("INSERT INTO G_LOG (FECHA,ELEMENTO,ID,ACCION) SELECT GETDATE(),'Carga','x','Crear' FROM G_LOG WHERE FECHA>'2021-01-01'")
        Next
        Dim borrados As Integer
        Assert.True(log.RecortarLog(borrados))
        ' Only the 3 aged entries are deleted. The recent rows stay even though they number more
        ' than the minimum.
        Assert.Equal(3, borrados)
        Assert.Equal(0, db.A_Integer(db.DimeValorCampo("SELECT COUNT(*) FROM G_LOG WHERE FECHA<'2021-01-01'")))
    End Sub

    ' The pivot table's Gráfico: a bar a row, as high as its amount, and again when the amount changes.
    <Fact>
    Public Sub TablaDinamicaMuestraSuGraficoDeLosImportes()
        Dim dt = NuevaDb("t_grafico").DataTable("SELECT Codigo, Importe FROM T_Prueba ORDER BY Codigo", Nothing, "Table", False)
        Dim f As New FTablaDinamica("Importes", dt)
        Mostrar(f)
        CType(Ctl(f, "BGrafico"), DevExpress.XtraEditors.SimpleButton).PerformClick()
        Pausa()
        Dim grafico = CType(Ctl(Application.OpenForms.OfType(Of FGrafico).Single, "ChartControl1"), DevExpress.XtraCharts.ChartControl)
        ' Measures the bars in the exported chart image. Each new run of columns with SteelBlue
        ' pixels starts a bar, and the bar's height is the SteelBlue count in its first column.
        Dim barras = Function()
                         Dim ms As New IO.MemoryStream
                         grafico.ExportToImage(ms, Drawing.Imaging.ImageFormat.Png)
                         Dim bmp As New Drawing.Bitmap(ms)
                         Dim altos As New List(Of Integer)
                         Dim enBarra = False
                         For x = 0 To bmp.Width - 1
                             Dim alto = Enumerable.Range(0, bmp.Height).Count(Function(y) bmp.GetPixel(x, y).ToArgb = Drawing.Color.SteelBlue.ToArgb)
                             If alto > 0 AndAlso Not enBarra Then altos.Add(alto)
                             enBarra = alto > 0
                         Next
                         Return altos
                     End Function
        Dim h = barras()                               ' A1 12.5, A2 3.2, B1 0.75, B2 25, C1 1.1
        Assert.Equal(5, h.Count)
        ' A1 12.5 against B2 25 gives a ratio of 0.5.
        Assert.InRange(h(0) / h(3), 0.45, 0.55)
        ' Raising A1 to 25 matches B2, so after the chart redraws the ratio should be about 1.
        dt.Rows(0)("Importe") = 25
        h = barras()
        Assert.InRange(h(0) / h(3), 0.95, 1.05)
        f.Close()
    End Sub

End Class
