''' <summary>The rules and error paths the jobs rest on.</summary>
Public Class ReglasTests

    <Fact>
    Public Sub NumeroEnLetra_ReglasDeCadaIdioma()
        ' The currency words are placed after the integer and cent parts of every amount.
        Dim n As New __Numero_A_Texto With {.Moneda_ParteEntera = "euros", .Moneda_ParteDecimal = "céntimos"}
        Dim es = __Numero_A_Texto.Idiomas.Castellano
        Assert.Equal("cien euros", n.CantidadEnLetra(100, es, 2))
        ' The cents are joined with "con". "uno" shortens to "un" before the currency word.
        Assert.Equal("ciento un euros con cinco céntimos", n.CantidadEnLetra(101.05, es, 2))
        ' 21 before "mil" becomes "veintiún".
        Assert.Equal("veintiún mil doscientos euros", n.CantidadEnLetra(21200, es, 0))
        Assert.Equal("un millón quinientos mil euros", n.CantidadEnLetra(1500000, es, 0))
        ' A negative amount starts with "menos", True uppercases the text, and "y" replaces "con".
        Assert.Equal("MENOS DOS EUROS Y DIEZ CÉNTIMOS", n.CantidadEnLetra(-2.1, es, 2, True, "y"))
        ' The amount is rounded to the given decimals first: 2.999 becomes 3.00, so no cents are
        ' written, and 3.4 at 0 decimals becomes 3.
        Assert.Equal("tres euros", n.CantidadEnLetra(2.999, es, 2))
        Assert.Equal("tres euros", n.CantidadEnLetra(3.4, es, 0))
        Assert.Equal("cero euros", n.CantidadEnLetra(0, es, 2))
        ' Palabras on its own keeps the full form "veintiuno".
        Assert.Equal("veintiuno", __Numero_A_Texto.Palabras(21, es))
        Assert.Equal("two million forty thousand eleven", __Numero_A_Texto.Palabras(2040011, __Numero_A_Texto.Idiomas.Ingles))
        ' Idiomas.Latin gives French words.
        Dim fr = __Numero_A_Texto.Idiomas.Latin
        Assert.Equal("soixante et onze", __Numero_A_Texto.Palabras(71, fr))
        ' "vingt" and "cent" take an s only when nothing follows, so "deux cents" but "deux cent
        ' mille".
        Assert.Equal("quatre-vingts", __Numero_A_Texto.Palabras(80, fr))
        Assert.Equal("quatre-vingt-dix-sept", __Numero_A_Texto.Palabras(97, fr))
        Assert.Equal("deux cents", __Numero_A_Texto.Palabras(200, fr))
        Assert.Equal("deux cent mille trois", __Numero_A_Texto.Palabras(200003, fr))
    End Sub

    <Fact>
    Public Sub NumeroEnLetra_DemasiadosDecimalesAvisanDelError()
        ' Respuestas closes the error window and records it. An absurd number of decimals must
        ' show exactly one error.
        Using f = Ventana(), r As New Respuestas
            Ctl(f, "TNumeroDecimales").Text = "40000"
            Assert.Single(r.Vistos.Where(Function(v) v.StartsWith("ERROR ")))
        End Using
    End Sub

    <Fact>
    Public Sub Redondeo_SoloCuentaLasFilasQueCambian()
        Dim db = DbArticulos()
        ' At 3 decimals only 12.3456 changes; 8.125 and 25.999 already fit. A second pass
        ' therefore finds nothing to change.
        Assert.Equal(1, FRedondeo.Redondear(db, "ARTICULOS", "PRECIO_PVP", 3))
        Assert.Equal(0, FRedondeo.Redondear(db, "ARTICULOS", "PRECIO_PVP", 3))
        Assert.Equal(8.125, db.A_Double(db.DimeValorCampo("SELECT PRECIO_PVP FROM ARTICULOS WHERE Cod_Articulo='A002'")))
    End Sub

    <Fact>
    Public Sub BorrarTablas_SinMarcarNiConfirmarNoBorraNada()
        Dim db = DbArticulos()
        ' Every confirmation is answered No.
        Using f = Principal(db), r As New Respuestas With {.Respuesta = DialogResult.No}
            Cuando("FBorrarTablas", Sub(b)
                                        ' The first click with nothing marked gives a message.
                                        ' ChTodas then marks the database's two tables, and the
                                        ' second click asks for confirmation.
                                        Pulsar(b, "BBorrar")
                                        CType(Ctl(b, "ChTodas"), CheckBox).Checked = True
                                        Pulsar(b, "BBorrar")
                                        b.Close()
                                    End Sub)
            Pulsar(f, "BBorrarTablas")
            Assert.Equal("No hay tablas marcadas", r.Vistos(0))
            Assert.StartsWith("¿Desea borrar el contenido de 2 tablas?", r.Vistos(1))
        End Using
        Assert.Equal(3, db.DimeValorCampo_int("SELECT COUNT(*) FROM ARTICULOS"))
    End Sub

    <Fact>
    Public Sub Comparar_BasesIgualesYSinSeleccionar()
        Dim a = DbArticulos(), b = DbArticulos()
        ' Comparar returns lines of differences, and identical schemas give a single line.
        Assert.Equal({"Las dos bases de datos tienen las mismas tablas y columnas"}, FCompara.Comparar(a, b))
        Using c As New FCompara, r As New Respuestas
            c.Show()
            Pulsar(c, "BComparar")
            Assert.Equal({"Seleccione las bases de datos A y B"}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub Transacciones_LosBotonesSiguenAlEstadoDeLaConexion()
        Using f = Principal(DbArticulos())
            Dim boton = Function(n As String) CType(Ctl(f, "ToolStrip1"), ToolStrip).Items(n)
            ' Begin disables itself and enables Commit and Rollback. Commit puts them back.
            PulsarBoton(f, "TSB_Transaccion_B")
            Assert.False(boton("TSB_Transaccion_B").Enabled)
            Assert.True(boton("TSB_Transaccion_C").Enabled AndAlso boton("TSB_Transaccion_R").Enabled)
            PulsarBoton(f, "TSB_Transaccion_C")
            Assert.True(boton("TSB_Transaccion_B").Enabled)
            Assert.False(boton("TSB_Transaccion_C").Enabled OrElse boton("TSB_Transaccion_R").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Buscar_TablaOColumnaQueNoExisten()
        ' The texts are taken in order: NOEXISTE for a table, then ARTICULOS and NOEXISTE for a
        ' column. "" answers the last search, which then shows nothing more. Input boxes are
        ' recorded as "prompt=default" with empty defaults.
        Using f = Principal(DbArticulos()), r As New Respuestas("NOEXISTE", "ARTICULOS", "NOEXISTE", "")
            Pulsar(f, "BBuscarTabla")
            Pulsar(f, "BBuscarColumna")
            Pulsar(f, "BBuscarTabla")
            Assert.Equal({"Tabla:=", "Tabla NO encontrada" & vbCrLf & "NOEXISTE", "Tabla:=", "Columna:=",
                          "Columna NO encontrada" & vbCrLf & "ARTICULOS" & vbCrLf & "NOEXISTE", "Tabla:="}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub Diccionario_SinDiccionarioOArchivoNoValido()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Ctl(f, "TRutaDiccionario").Text = Archivo("no.XmlDiccionario")
            Pulsar(f, "BDiccionarioAplicar")
            Pulsar(f, "BDiccionarioComprobar")
            ' Applying complains about the file first. Checking then reports that no dictionary is
            ' linked.
            Assert.Equal({"Indique un archivo válido", "No existe un diccionario asociado a la base de datos"}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub Ejecutar_ArchivoVacioOQueNoExiste()
        Using f = Ventana(), r As New Respuestas
            Ctl(f, "TEjecutar").Text = Archivo("no.sh")
            Pulsar(f, "BEjecutarArchivo")
            Pulsar(f, "BEjecutarShell")
            Ctl(f, "TEjecutar").Text = " "
            Pulsar(f, "BEjecutarNet")
            ' A missing file gives "Archivo incorrecto" for both Archivo and Shell. A blank path
            ' gives "Archivo??" for Net.
            Assert.Equal({"Archivo incorrecto", "Archivo incorrecto", "Archivo??"}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub InsertarDesdeExcel_LaLineaQueFallaSeCuentaYElTextoLargoSeRecorta()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Cuando("FInsertarRegistros", Sub(i)
                                             Ctl(i, "TTabla").Text = "ARTICULOS"
                                             Ctl(i, "TCampos").Text = "Cod_Articulo,Nombre"
                                             ' Two tab-separated lines. A001 repeats an existing
                                             ' key and fails. Z001 carries a 150-character name.
                                             Ctl(i, "TRegistros").Text = "A001" & vbTab & "Repetido" & vbCrLf & "Z001" & vbTab & New String("x"c, 150) & vbCrLf
                                             Pulsar(i, "BProcesar")
                                             i.Close()
                                         End Sub)
            Pulsar(f, "BInsertarDesdeExcel")
            Assert.StartsWith("Registros insertados:1" & vbCrLf & "Fallos en el portapapeles" & vbCrLf & vbCrLf & "Registros que fallaron:1" & vbCrLf & "A001", r.Vistos.Single)
        End Using
        ' The long name was stored cut to 100 characters.
        Assert.Equal(100, db.DimeValorCampo("SELECT Nombre FROM ARTICULOS WHERE Cod_Articulo='Z001'").ToString.Length)
        ' The failed line left the existing A001 as it was.
        Assert.Equal("Jamon serrano", db.DimeValorCampo("SELECT Nombre FROM ARTICULOS WHERE Cod_Articulo='A001'"))
    End Sub

    <Fact>
    Public Sub AgenteTcp_PuertoOcupadoDiceElMotivoYNoEmpieza()
        ' This listener holds the port so the agent cannot bind to it.
        Dim ocupado As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ocupado.Start()
        Using f = Ventana(), r As New Respuestas
            Ctl(f, "TAgentePuerto").Text = CType(ocupado.LocalEndpoint, Net.IPEndPoint).Port.ToString
            Pulsar(f, "BAgenteEscuchar")
            ' One message gives the reason, and the buttons stay as they are when not listening.
            Assert.Single(r.Vistos)
            Assert.True(Ctl(f, "BAgenteEscuchar").Enabled)
            Assert.False(Ctl(f, "BAgenteDetener").Enabled)
        End Using
        ocupado.Stop()
    End Sub

    <Fact>
    Public Sub ImportarXml_CancelarNoImportaNada()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            ' With no Archivos queued, the file dialog is cancelled, so nothing is shown or
            ' imported.
            Pulsar(f, "BImportarXML")
            Assert.Empty(r.Vistos)
        End Using
        Assert.Equal(3, db.DimeValorCampo_int("SELECT COUNT(*) FROM ARTICULOS"))
    End Sub

End Class
