' One test per job of 020, each started where the program starts it.
Public Class TrabajosTests

    ''' <summary>
    ''' Covers creating a panel through NuevoGadget, then adding a label and a plain panel control
    ''' with NuevoControl.
    ''' </summary>
    <Fact>
    Public Sub DefineUnPanelYSusControlesConSql()
        Dim db = NuevaDb("t_definir")
        ' Started with an empty code; the code, loaded flag and stored row asserted below all come
        ' from the dialog that NuevoGadget shows.
        Dim g As New __Gadget(db, "")
        ' Each Dialogos lambda receives the form opened by the call under test and fills it in as
        ' a user would, ending with the accept button.
        Using d As New Dialogos(Sub(f)
                                    Ctl(f, "TCodigo").Text = "PESAJE 1"
                                    Ctl(f, "TTitulo").Text = "Pesaje @@CICLO@@"
                                    Ctl(f, "TMilisegundos").Text = "2000"
                                    Pulsar(f, "ToolStrip1", "TSB_Aceptar")
                                End Sub)
            Assert.True(g.NuevoGadget(db))
        End Using
        ' The typed code "PESAJE 1" is saved as "PESAJE_1", so the space becomes an underscore.
        Assert.Equal("PESAJE_1", g.Codigo)
        Assert.True(g.GadgetCargado)
        ' Title and milliseconds are stored as typed, with the placeholder left unresolved; width
        ' 300 and opacity 100 are not typed in the dialog, so they come from the creation
        ' defaults.
        Assert.Equal("Pesaje @@CICLO@@ 2000 300 100", db.DimeValorCampo("SELECT TITULO+' '+CAST(MILISEGUNDOS AS VARCHAR)+' '+CAST(ANCHO AS VARCHAR)+' '+CAST(OPACIDAD AS VARCHAR) FROM ZG_FORMULARIO WHERE CODIGO='PESAJE_1'"))
        Using d As New Dialogos(Sub(f) Contestar(f, "Kilos: {{SQL:SELECT SUM(KILOS) FROM T_PESADAS}}"))
            ' The type is passed in lower case and read back below as ETIQUETA.
            Assert.True(g.NuevoControl("etiqueta", 0))
            Assert.True(g.NuevoControl("PANEL", 0))
            ' Only the label asks for its text, so one dialog is seen across both calls.
            Assert.Single(d.Vistos)
        End Using
        ' Ordered by CONTROL, so the label, numbered 1, is row 0 and the panel row 1.
        Dim t = db.DataTable("SELECT CONTROL,TIPO,TEXTO,ANCHO,DOCK,ANCHOR FROM ZG_CONTROL WHERE CODIGO='PESAJE_1' ORDER BY CONTROL")
        Assert.Equal(2, t.Rows.Count)
        ' The label text is kept raw with its SQL template; width 60, dock NO and anchor "T,L" are
        ' what a new label gets.
        Assert.Equal({"1", "ETIQUETA", "Kilos: {{SQL:SELECT SUM(KILOS) FROM T_PESADAS}}", "60", "NO", "T,L"}, t.Rows(0).ItemArray.Select(Function(v) v.ToString))
        Assert.Equal("PANEL", t.Rows(1)("TIPO"))
        ' The panel was created without a prompt, so its text column stays NULL.
        Assert.True(IsDBNull(t.Rows(1)("TEXTO")))
    End Sub

    <Fact>
    Public Sub MuestraElPanelConValoresVivosYLosRefresca()
        Dim db = NuevaDb("t_mostrar")
        Dim g = GadgetDefinido(db, "Kilos: {{SQL:SELECT SUM(KILOS) FROM T_PESADAS}}", "Pesaje @@CICLO@@")
        Using d As New Dialogos
            Assert.True(g.Iniciar(False))
            ' Gives the first refresh time to run before the screen is read.
            Pausa(300)
            Dim p = g.Pantalla
            Assert.True(p.Visible)
            ' The template is resolved against the database: the seeded weighings sum to 1500.
            Assert.Equal("Kilos: 1500", p.Controls("1").Text)
            ' The cycle placeholder reads 1 on the first cycle.
            Assert.Equal("Pesaje 1", p.Text)
            ' Setting lot L1 to 750 raises the sum to 1750, so L1 held 500 before (250 more).
            db.EjecutarSql("UPDATE T_PESADAS SET KILOS=750 WHERE LOTE='L1'")
            Pausa(1400)
            Assert.Equal("Kilos: 1750", p.Controls("1").Text)
            ' After a further refresh the cycle number is no longer 1, so the title changes.
            Assert.NotEqual("Pesaje 1", p.Text)
            ' Neither refresh raised an error dialog.
            Assert.Empty(d.Vistos)
            p.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EditaLasPropiedadesDeUnControlYElPanelLasMuestra()
        Dim db = NuevaDb("t_propiedades")
        Dim g = GadgetDefinido(db, "Lote")
        Using d As New Dialogos(Sub(f)
                                    Ctl(f, "CoFuente").Text = "DejaVu Sans"
                                    Ctl(f, "CoTamaFuente").Text = "16"
                                    CType(Ctl(f, "ChNegrita"), CheckBox).Checked = True
                                    CType(Ctl(f, "RaDockArriba"), RadioButton).Checked = True
                                    ' Saved below as "TLR": the right anchor joined to top and
                                    ' left, written without commas.
                                    CType(Ctl(f, "ChAnclaR"), CheckBox).Checked = True
                                    CType(Ctl(f, "RaC"), RadioButton).Checked = True
                                    ' The colour is stored as its ARGB integer text.
                                    Ctl(f, "LColorFondo").BackColor = Color.Gold
                                    Ctl(f, "TAlto").Text = "45"
                                    Pulsar(f, "ToolStrip1", "TSB_Aceptar")
                                End Sub)
            Assert.True(g.PantallaPropiedadesControl("1"))
            Assert.Single(d.Vistos)
        End Using
        Dim r = db.DimeDataRow("SELECT FUENTE,FUENTE_DIM,NEGRITA,DOCK,ANCHOR,ALINEACION,ALTO,COLOR_FONDO FROM ZG_CONTROL WHERE CODIGO='P' AND CONTROL=1")
        Assert.Equal({"DejaVu Sans", "16", "True", "TOP", "TLR", "C", "45", Color.Gold.ToArgb.ToString}, r.ItemArray.Select(Function(v) v.ToString))
        Using d As New Dialogos
            Assert.True(g.Iniciar(False))
            Pausa(200)
            Dim l = g.Pantalla.Controls("1")
            Assert.True(l.Font.Bold)
            Assert.Equal(16.0F, l.Font.Size)
            Assert.Equal(DockStyle.Top, l.Dock)
            ' A control docked to the top keeps the height it is given, so 45 still shows on
            ' screen.
            Assert.Equal(45, l.Height)
            Assert.Equal(Color.Gold.ToArgb, l.BackColor.ToArgb)
            Assert.Empty(d.Vistos)
            g.Pantalla.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LasPropiedadesDeUnControlAncladoSoloALaDerechaLoGuardanIgual()
        Dim db = NuevaDb("t_ancla")
        Dim g = GadgetDefinido(db, "Lote")
        ' Sets a right-only anchor straight in the table, bypassing the dialog.
        db.EjecutarSql("UPDATE ZG_CONTROL SET ANCHOR='R' WHERE CODIGO='P' AND CONTROL=1")
        ' Accepting without touching anything has to write the same anchor back.
        Using d As New Dialogos(Sub(f) Pulsar(f, "ToolStrip1", "TSB_Aceptar"))
            Assert.True(g.PantallaPropiedadesControl("1"))
            Assert.Single(d.Vistos)
        End Using
        ' The right-only anchor survives the round trip, with no top or left added.
        Assert.Equal("R", db.DimeValorCampo("SELECT ANCHOR FROM ZG_CONTROL WHERE CODIGO='P' AND CONTROL=1").ToString)
    End Sub

    <Fact>
    Public Sub ElAdministradorListaLosPanelesYAbreUnoParaDisenarlo()
        Dim db = NuevaDb("t_fmain")
        GadgetDefinido(db, "{{SQL:SELECT COUNT(*) FROM T_PESADAS}} lotes")
        Dim f As New FMain With {.z_StrDb = db}
        Using d As New Dialogos
            f.Show()
            Pausa(300)
            Dim lv = CType(Ctl(f, "LV"), ListView)
            ' Columns are code, name and a third value, here "Pesaje".
            Assert.Equal({"P", "Panel", "Pesaje"}, lv.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
            lv.Items(0).Selected = True
            ' Designing the selected panel opens it as the single MDI child checked below.
            Pulsar(f, "TS", "TSB_Disenar")
            Pausa(300)
            Dim g = CType(f.MdiChildren.Single, Formulario)
            ' In design the raw template is shown.
            Assert.Equal("{{SQL:SELECT COUNT(*) FROM T_PESADAS}} lotes", g.Controls("1").Text)
            Pulsar(g, "TS", "TSB_Iniciar")
            ' Starting resolves the template: T_PESADAS has 2 rows.
            Assert.Equal("2 lotes", g.Controls("1").Text)
            ' The same button stops the panel and brings the raw template back.
            Pulsar(g, "TS", "TSB_Iniciar")
            Assert.Equal("{{SQL:SELECT COUNT(*) FROM T_PESADAS}} lotes", g.Controls("1").Text)
            Assert.Empty(d.Vistos)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ClonaUnPanelYLoTraspasaAOtraBaseDeDatos()
        Dim db = NuevaDb("t_clonar")
        Dim g = GadgetDefinido(db, "Kilos")
        ' Clonar copies the header and its controls to code P2 in the same database.
        Assert.True(g.Clonar("P2"))
        Assert.Equal("Panel", New __Gadget(db, "P2").Nombre)
        Assert.Equal("Kilos", db.DimeValorCampo("SELECT TEXTO FROM ZG_CONTROL WHERE CODIGO='P2' AND CONTROL=1"))
        Dim destino = NuevaDb("t_clonar_destino")
        ' Traspasar writes the panel under its own code P into another database.
        Assert.True(g.Traspasar(destino))
        Assert.Equal("Panel", New __Gadget(destino, "P").Nombre)
        Assert.Equal("Kilos", destino.DimeValorCampo("SELECT TEXTO FROM ZG_CONTROL WHERE CODIGO='P'"))
    End Sub

End Class
