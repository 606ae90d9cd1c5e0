' The rules and error paths the jobs rest on.
Public Class ReglasTests

    ''' <summary>
    ''' Reads control 1 of gadget P as "x,y wxh"; GadgetDefinido stores it as "10,40 300x30".
    ''' </summary>
    Private Shared Function Geometria(db As SW.__DB) As String
        Return db.DimeValorCampo("SELECT CAST(ORIGEN_X AS VARCHAR)+','+CAST(ORIGEN_Y AS VARCHAR)+' '+CAST(ANCHO AS VARCHAR)+'x'+CAST(ALTO AS VARCHAR) FROM ZG_CONTROL WHERE CODIGO='P' AND CONTROL=1")
    End Function

    ''' <summary>
    ''' Starting from 10,40 300x30, MM moves by 5,-3 to 15,37. UL moves the origin by 10,10 and
    ''' shrinks the size by the same, giving 25,47 290x20. DR only resizes, to 250x25. ML moves x by
    ''' 400 and takes the width to 250 − 400.
    ''' </summary>
    <Fact>
    Public Sub MoverUnControlDesplazaORedimensionaSegunLaZonaArrastrada()
        Dim db = NuevaDb("r_mover")
        Dim g = GadgetDefinido(db, "x")
        Assert.True(g.MoverControl(1, "MM", 5, -3))
        Assert.Equal("15,37 300x30", Geometria(db))
        Assert.True(g.MoverControl(1, "UL", 10, 10))
        Assert.Equal("25,47 290x20", Geometria(db))
        Assert.True(g.MoverControl(1, "DR", -40, 5))
        Assert.Equal("25,47 250x25", Geometria(db))
        ' A width or height left at zero or less becomes 15.
        Assert.True(g.MoverControl(1, "ML", 400, 0))
        Assert.Equal("425,47 15x25", Geometria(db))
        ' An unknown zone is refused with False, and a zero move succeeds without any change.
        Assert.False(g.MoverControl(1, "XX", 1, 1))
        Assert.True(g.MoverControl(1, "MM", 0, 0))
        Assert.Equal("425,47 15x25", Geometria(db))
    End Sub

    ''' <summary>
    ''' Panel 2 holds text control 3 through PADRE. Controls are named after their number, so
    ''' Pantalla.Controls("2") finds the panel and the panel finds "3".
    ''' </summary>
    <Fact>
    Public Sub UnControlHijoVaDentroDeSuPanelYSeBorraConEl()
        Dim db = NuevaDb("r_hijos")
        Dim g = GadgetDefinido(db, "x")
        db.EjecutarSql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ANCHO,ALTO,COLOR_FONDO,TEXTO,DOCK,ANCHOR) VALUES ('P',2,'PANEL',0,200,100,16766720,NULL,'NO','T,L')")
        db.EjecutarSql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ANCHO,ALTO,TEXTO,DOCK,ANCHOR) VALUES ('P',3,'TEXTO',2,80,20,'dentro','FILL','')")
        Assert.True(g.AplicarPropiedadesFormulario())
        g.ActualizarControles()
        Dim panel = g.Pantalla.Controls("2")
        ' A stored colour without alpha is shown opaque.
        Assert.Equal(Color.FromArgb(255, 255, 215, 0), panel.BackColor)
        ' Type TEXTO builds a TextBox, and DOCK FILL becomes DockStyle.Fill.
        Assert.IsType(Of TextBox)(panel.Controls("3"))
        Assert.Equal(DockStyle.Fill, panel.Controls("3").Dock)
        ' Deleting the panel removes its child's row too, leaving only control 1.
        Assert.True(g.BorrarControl(2))
        Assert.Equal("1", db.DimeValorCampo("SELECT CAST(COUNT(*) AS VARCHAR)+'' FROM ZG_CONTROL WHERE CODIGO='P'"))
    End Sub

    ''' <summary>
    ''' Label 4 sits in panel 3, which sits in panel 2. Calcular on the screen still reaches it and
    ''' fills ##FECHA:yyyy## with the current year.
    ''' </summary>
    <Fact>
    Public Sub UnPanelDentroDeOtroRecibeSusControlesConLaFecha()
        Dim db = NuevaDb("r_anidado")
        Dim g = GadgetDefinido(db, "x")
        db.EjecutarSql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ANCHO,ALTO,TEXTO,DOCK,ANCHOR) VALUES ('P',2,'PANEL',0,200,100,NULL,'NO','T,L')")
        db.EjecutarSql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ANCHO,ALTO,TEXTO,DOCK,ANCHOR) VALUES ('P',3,'PANEL',2,150,80,NULL,'NO','T,L')")
        db.EjecutarSql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ANCHO,ALTO,TEXTO,DOCK,ANCHOR) VALUES ('P',4,'ETIQUETA',3,80,20,'##FECHA:yyyy##','NO','T,L')")
        Assert.True(g.AplicarPropiedadesFormulario())
        g.ActualizarControles()
        Dim l = g.Pantalla.Controls("2").Controls("3").Controls("4")
        g.Calcular(g.Pantalla)
        Assert.Equal(Now.Year.ToString, l.Text)
    End Sub

    <Fact>
    Public Sub LosParametrosYLaFechaSeReemplazanEnCadaCiclo()
        Dim db = NuevaDb("r_variables")
        db.EjecutarSql("INSERT INTO ZG_FORMULARIO (CODIGO,NOMBRE,TITULO,ANCHO,ALTO,OPACIDAD) VALUES ('P','Panel','Ciclo @@CICLO@@ ##FECHA:yyyy##',300,200,100)")
        db.EjecutarSql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ANCHO,ALTO,TEXTO,DOCK,ANCHOR) VALUES ('P',1,'ETIQUETA',0,200,20,'@@P1@@={{SQL:SELECT KILOS FROM T_PESADAS WHERE LOTE=''@@P1@@''}} @@P2@@','NO','T,L')")
        ' The parameter "L1~L2" gives L1 and L2 in turn on each Calcular, while "fijo" stays the
        ' same. @@P1@@ is replaced inside the SQL before it runs, so cycle 1 reads 500, cycle 2
        ' reads 1000 and cycle 3 starts over at L1. The title's @@CICLO@@ counts the calls.
        Dim g As New __Gadget(db, "P", {"L1~L2", "fijo"})
        Assert.True(g.AplicarPropiedadesFormulario())
        g.ActualizarControles()
        Dim l = g.Pantalla.Controls("1")
        Dim textos As New List(Of String)
        For i = 1 To 3
            g.Calcular(g.Pantalla)
            textos.Add(l.Text)
        Next
        Assert.Equal({"L1=500 fijo", "L2=1000 fijo", "L1=500 fijo"}, textos)
        Assert.Equal("Ciclo 3 " & Now.Year, g.Pantalla.Text)
    End Sub

    ''' <summary>
    ''' An empty code and an unknown code each show exactly one message, in that order, and Iniciar
    ''' returns False. The unknown code is already flagged as not loaded when the gadget is built.
    ''' </summary>
    <Fact>
    Public Sub UnPanelSinCodigoOQueNoExisteNoSeInicia()
        Dim db = NuevaDb("r_iniciar")
        Using d As New Dialogos
            Assert.False(New __Gadget(db, "").Iniciar(False))
            Dim g As New __Gadget(db, "NOEXISTE")
            Assert.False(g.GadgetCargado)
            Assert.False(g.Iniciar(False))
            Assert.Equal(2, d.Vistos.Count)
            Assert.Contains("no tiene código", d.Vistos(0))
            Assert.Contains("código de gadget incorrecto", d.Vistos(1))
        End Using
    End Sub

    ''' <summary>
    ''' An unknown control type shows one message and adds no row to ZG_CONTROL.
    ''' </summary>
    <Fact>
    Public Sub UnTipoDeControlDesconocidoNoSeCrea()
        Dim db = NuevaDb("r_tipo")
        Dim g = GadgetDefinido(db, "x")
        Using d As New Dialogos
            Assert.False(g.NuevoControl("BOTON", 0))
            Assert.Contains("Tipo incorrecto BOTON", Assert.Single(d.Vistos))
        End Using
        Assert.Equal("1", db.DimeValorCampo("SELECT CAST(COUNT(*) AS VARCHAR)+'' FROM ZG_CONTROL"))
    End Sub

    ''' <summary>
    ''' Control 9 does not exist. The responder presses accept, records whether the window is still
    ''' visible, then cancels; Pausa lets the queued responder run before the assertions.
    ''' </summary>
    <Fact>
    Public Sub GrabarUnControlQueNoExisteAvisaYLaVentanaSigueAbierta()
        Dim db = NuevaDb("r_grabar")
        Dim g = GadgetDefinido(db, "x")
        Dim abierta As Boolean
        Using d As New Dialogos(Sub(f)
                                    Pulsar(f, "ToolStrip1", "TSB_Aceptar")
                                    abierta = f.Visible
                                    Pulsar(f, "ToolStrip1", "TSB_Cancelar")
                                End Sub)
            g.PantallaPropiedadesControl("9")
            Pausa(300)
            Assert.True(abierta)
            Assert.Contains(d.Vistos, Function(v) v.Contains("Error grabando"))
        End Using
    End Sub

    ''' <summary>
    ''' The new code P clashes with the stored gadget. A message is shown, NuevoGadget returns
    ''' False, g.Codigo stays empty and ZG_FORMULARIO still holds one row.
    ''' </summary>
    <Fact>
    Public Sub UnCodigoDePanelRepetidoNoSeGraba()
        Dim db = NuevaDb("r_repetido")
        GadgetDefinido(db, "x")
        Dim g As New __Gadget(db, "")
        Using d As New Dialogos(Sub(f)
                                    Ctl(f, "TCodigo").Text = "P"
                                    Pulsar(f, "ToolStrip1", "TSB_Aceptar")
                                    Pulsar(f, "ToolStrip1", "TSB_Cancelar")
                                End Sub)
            Assert.False(g.NuevoGadget(db))
            Pausa(200)
            Assert.Contains(d.Vistos, Function(v) v.Contains("Ya existe un gadget con el código P"))
        End Using
        Assert.Equal("", g.Codigo)
        Assert.Equal("1", db.DimeValorCampo("SELECT CAST(COUNT(*) AS VARCHAR)+'' FROM ZG_FORMULARIO"))
    End Sub

    ''' <summary>
    ''' The first copy to the empty destination succeeds. "p" is refused as the same code as P, and
    ''' a second copy fails because the gadget is already there, leaving one control in the
    ''' destination.
    ''' </summary>
    <Fact>
    Public Sub NoSeClonaConElMismoCodigoNiSeTraspasaSobreUnoQueYaExiste()
        Dim db = NuevaDb("r_clonar")
        Dim g = GadgetDefinido(db, "x")
        Dim destino = NuevaDb("r_clonar_destino")
        Assert.True(g.Traspasar(destino))
        Using d As New Dialogos
            Assert.False(g.Clonar("p"))
            Assert.False(g.Traspasar(destino))
            Assert.Equal(2, d.Vistos.Count)
            Assert.Contains("diferente al original", d.Vistos(0))
            Assert.Contains("NO SE HA PODIDO COPIAR", d.Vistos(1))
        End Using
        Assert.Equal("1", destino.DimeValorCampo("SELECT CAST(COUNT(*) AS VARCHAR)+'' FROM ZG_CONTROL"))
    End Sub

End Class
