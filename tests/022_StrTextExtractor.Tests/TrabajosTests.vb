''' <summary>One test a job, through the extractor as its windows call it.</summary>
Public Class TrabajosTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own Base;
    ''' Dispose below releases it when that test ends.
    ''' </summary>
    Private ReadOnly B As New Base

    Public Sub Dispose() Implements IDisposable.Dispose
        B.Dispose()
    End Sub

    <Fact>
    Public Sub ElProgramaSeConectaPorSuConfiguracionYAbreLaPantallaDeDocumentos()
        ' The connection string is written to the configuration before the extractor is built,
        ' because the next lines expect te.Db to reach the database named by B.Nombre without any
        ' other setup.
        Dim cfg As New StrConfig.__Config("StrTextExtractor", "", "", B.Carpeta)
        cfg.GrabarClave("Cadena", "server=.;database=" & B.Nombre)
        Dim te As New __TextExtractor(cfg)
        ' A count of "0" shows that the connection works and that ZX_Plantillas exists but is
        ' empty; DimeValorCampo returns the value as text.
        Assert.Equal("0", te.Db.DimeValorCampo("SELECT COUNT(*) FROM ZX_Plantillas"))
        ' The test writes neither TipoConexion nor Diccionario, so building the extractor must
        ' leave both in the configuration.
        Assert.Equal("SQL", cfg.LeerClave("TipoConexion"))
        Assert.StartsWith("%APP%", cfg.LeerClave("Diccionario"))

        Dim f = te.WinPantallaTextExtractor(False)
        Try
            Assert.True(f.IsMdiContainer)
            ' Assert.Single fails when there are zero children or more than one, so the main
            ' window must open exactly one child, and that child must be a FrmProceso.
            Assert.IsType(Of FrmProceso)(Assert.Single(f.MdiChildren))
        Finally
            ' Closing in Finally means a failed assertion still closes the MDI window, so it
            ' doesn't stay open in Application.OpenForms for later tests.
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Flattens a control tree depth first: each child is followed by all of its descendants. For
    ''' example, a form holding a panel that holds BPlantillas yields the panel, then BPlantillas,
    ''' so nested controls can be found by name.
    ''' </summary>
    Private Shared Function Controles(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Controles(h)))
    End Function

    ''' <summary>FMain's Plantillas button: the templates' list window.</summary>
    Private Shared Function Plantillas(f As FMain) As NorsaNia.FMaestro
        ' First throws if no control is named BPlantillas. The click opens the list the same way
        ' the user does.
        DirectCast(Controles(f).First(Function(c) c.Name = "BPlantillas"), Button).PerformClick()
        Return f.MdiChildren.OfType(Of NorsaNia.FMaestro).Single
    End Function

    <Fact>
    Public Sub PlantillasNuevoAbreLaFichaDePlantilla()
        ' The window reads its icons from the Images folder that the program's build leaves beside it.
        Dim raiz = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        ' Goes four folders up from the test binaries to the repository root and checks that the
        ' program's Debug build has left its Images folder, so a missing build fails here rather
        ' than inside the window.
        Assert.True(IO.Directory.Exists(IO.Path.Combine(raiz, "022_StrTextExtractor", "src", "bin", "Debug", "Images")))
        ' CreateDirectory does nothing if the folder already exists, so running the test again
        ' does no harm.
        IO.Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images"))
        Dim f = B.Te.WinPantallaTextExtractor(False)
        ' Holds the title of the first visible edit window that appears. If none appears it stays
        ' empty, and the final assertion fails.
        Dim abierta = ""
        ' PerformClick below does not return while the modal edit window is open. A WinForms Timer
        ' still ticks on the UI thread during the modal loop, so it is what finds that window and
        ' cancels it.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim e = Application.OpenForms.OfType(Of NorsaNia.FEdicion).FirstOrDefault(Function(x) x.Visible)
                                   If e Is Nothing Then Return
                                   abierta = e.Text
                                   ' Setting DialogResult on a modal form closes it, and the
                                   ' blocked PerformClick then returns.
                                   e.DialogResult = DialogResult.Cancel
                               End Sub
            t.Start()
            Try
                ' The New item is looked up by name among the master window's bar manager items;
                ' First throws if it is missing.
                Plantillas(f).Z_BarManager.Items.Cast(Of DevExpress.XtraBars.BarItem).First(Function(i) i.Name = "TSB_Nuevo").PerformClick()
            Finally
                f.Close()
            End Try
        End Using
        Assert.Equal("Nuevo registro: Plantillas", abierta)
    End Sub

    <Fact>
    Public Sub PlantillasMenuActualSobreUnaPlantilla()
        ' A template has to exist, because the Actual menu acts on the current record of the list.
        B.PlantillaFacturas()
        Dim f = B.Te.WinPantallaTextExtractor(False)
        Try
            ' The extractor's connection has no identification: the workflows it lists are not filtered by permissions.
            Dim actual = Controles(Plantillas(f)).OfType(Of ToolStrip).SelectMany(Function(t) t.Items.OfType(Of ToolStripDropDownItem)).First(Function(i) i.Text = "Actual")
            ' The drop-down is opened first, as the user would, so the Workflows entry is checked
            ' in the state it has when shown.
            actual.ShowDropDown()
            Assert.False(actual.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Workflows").Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CargarDocumentosEnUnaSesion()
        Dim sesiones As New List(Of Integer)
        ' Records every session id the extractor raises, so the test can show that two loads in a
        ' row share one session.
        AddHandler B.Te.IdSesionGenerado, Sub(id) sesiones.Add(id)
        ' The document is built from two page arrays, and its row must report two pages.
        Dim id1 = B.Te.Documentos.NuevoDocumento(B.Pdf("dos.pdf", {"2;28;UNO"}, {"2;28;DOS"}))
        Dim id2 = B.Te.Documentos.NuevoDocumento(B.Factura("f.pdf", "F-1"))

        ' Exactly one event, with id 1: the second load reuses the session of the first.
        Assert.Equal({1}, sesiones)
        Assert.Equal(2, B.Documento(id1)("NumeroPaginas"))
        Assert.Equal(1, B.Documento(id2)("IdSesion"))
        ' EndsWith is used because the stored path holds the full file location, not just the
        ' name.
        Assert.EndsWith("f.pdf", B.Documento(id2)("Ruta").ToString)
    End Sub

    <Fact>
    Public Sub CargarDesdeLaPantallaUnDocumentoConComaEnSuNombre()
        ' The comma in the file name checks that the picker's text is taken as one file, not split
        ' into several.
        Dim ruta = B.Factura("Factura 1,2.pdf", "F-1")
        Dim f = B.Te.WinPantallaTextExtractor(False)
        ' The file picker answered as the user picks the file and opens it; any message closed.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' Any visible modal window is handled. The file dialog appears
                                   ' as a form of type DialogForm; every other modal window, such
                                   ' as a message, is closed.
                                   Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                   If d Is Nothing Then Return
                                   If d.GetType.Name <> "DialogForm" Then d.Close() : Return
                                   Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                   ' FileDialog's name box and open button are private WinForms
                                   ' fields, reached by reflection through the dialog form's
                                   ' owner. The path is typed in and the button pressed, as the
                                   ' user would do.
                                   Dim fd = d.GetType.GetField("owner", bf).GetValue(d)
                                   DirectCast(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(fd), ComboBox).Text = ruta
                                   DirectCast(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(fd), Button).PerformClick()
                               End Sub
            t.Start()
            Try
                ' BArchivo opens the picker; the click returns only after the timer has answered
                ' it.
                DirectCast(Controles(f).First(Function(c) c.Name = "BArchivo"), DevExpress.XtraEditors.SimpleButton).PerformClick()
            Finally
                f.Close()
            End Try
        End Using
        ' The stored path must equal the full name, comma included, so the file was not read as
        ' two.
        Assert.Equal(ruta, B.Te.Db.DimeValorCampo("SELECT Ruta FROM ZX_Documentos"))
    End Sub

    <Fact>
    Public Sub AsignarPlantillaPorSusReglas()
        B.PlantillaFacturas()
        Dim fra = B.Te.Documentos.NuevoDocumento(B.Factura("f.pdf", "F-1"))
        Dim carta = B.Te.Documentos.NuevoDocumento(B.Pdf("carta.pdf", {"2;28;CARTA"}))
        Dim info = ""

        ' AssignPlantilla returns True whether or not a rule matches. The count of templates
        ' assigned goes out through info: 1 for the invoice, 0 for the letter.
        Assert.True(B.Te.Documentos.AsignarPlantilla(fra, info))
        Assert.Equal("1 plantillas asignadas", info)
        Assert.True(B.Te.Documentos.AsignarPlantilla(carta, info))
        Assert.Equal("0 plantillas asignadas", info)
        Assert.Equal("FACT", B.Documento(fra)("Plantilla"))
        ' ToString on a DBNull gives "", so this passes whether the column is empty text or null.
        Assert.Equal("", B.Documento(carta)("Plantilla").ToString)
    End Sub

    <Fact>
    Public Sub ProcesarExtraeLosCamposYEjecutaLaAccion()
        B.PlantillaFacturas()
        Dim id = B.Te.Documentos.NuevoDocumento(B.Factura("f.pdf", "F-2024/001"))
        ' Procesar works on the template already assigned, so the assignment must come first.
        B.Te.Documentos.AsignarPlantilla(id)
        Dim log As New SW.FListaMensajes

        Assert.Equal(1, B.Te.Documentos.Procesar(id, log))
        Dim dr = B.Documento(id)
        ' Observacion holds the extracted fields as N, C, T and F pairs joined by semicolons. The
        ' total is written with a comma as its decimal separator, and the date in year-month-day
        ' order.
        Assert.Equal("N=F-2024/001;C=Carnes del Norte;T=1234,5;F=2024-03-15", dr("Observacion"))
        Assert.Equal(True, dr("Ok"))
        Assert.True(IsDate(dr("FechaProcesado")))
        ' Each processed document adds a log line starting with "OK: " and its id.
        Assert.StartsWith("OK: " & id, log.TextoLineas)
    End Sub

    <Fact>
    Public Sub VerLosCamposDeUnDocumento()
        B.PlantillaFacturas()
        Dim id = B.Te.Documentos.NuevoDocumento(B.Factura("f.pdf", "F-7"))
        B.Te.Documentos.AsignarPlantilla(id)
        Dim log As New SW.FListaMensajes

        ' VerCampos returns the same count as Procesar and writes each field's value to the log as
        ' "Valor: '…'".
        Assert.Equal(1, B.Te.Documentos.VerCampos(id, log))
        Dim texto = log.TextoLineas
        Assert.Contains("Valor: 'F-7'", texto)
        ' The date appears here in day/month/year form, unlike the year-month-day form Procesar
        ' writes to Observacion.
        Assert.Contains("Valor: '15/03/2024'", texto)
        Assert.Contains("Valor: 'FACTURA'", texto)
        ' Viewing the fields does not mark the document as processed: FechaProcesado stays DBNull.
        Assert.True(IsDBNull(B.Documento(id)("FechaProcesado")))
    End Sub

    <Fact>
    Public Sub ClonarYBorrarUnaPlantillaConSusReglasYCampos()
        B.PlantillaFacturas()
        Assert.NotNull(B.Te.Plantillas.Clonar("FACT", "FACT2"))
        ' The clone gets the source's six fields, and its first rule keeps the condition text
        ' unchanged.
        Assert.Equal(6, B.Te.Plantillas.DtCampos("FACT2").Rows.Count)
        Assert.Equal("'{{TIPO}}'='FACTURA'", B.Te.Plantillas.DtReglas("FACT2").Rows(0)("Condicion"))

        ' Deleting the source removes its own fields and rules. The clone keeps all six fields, so
        ' the clone has rows of its own and is not linked to the source's.
        Assert.True(B.Te.Plantillas.Borrar("FACT"))
        Assert.Equal(0, B.Te.Plantillas.DtCampos("FACT").Rows.Count)
        Assert.Equal(0, B.Te.Plantillas.DtReglas("FACT").Rows.Count)
        Assert.Equal(6, B.Te.Plantillas.DtCampos("FACT2").Rows.Count)
    End Sub
End Class
