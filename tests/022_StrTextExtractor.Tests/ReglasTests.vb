' Checks the rules behind template assignment, field extraction and processing. Each test gets its
' own Base, which builds a fresh database with the ZX_ tables, a temporary folder and an
' extractor. The test defines templates, rules and fields through Base's helpers and writes small
' PDFs, then either registers them with NuevoDocumento before AsignarPlantilla and Procesar, or
' evaluates fields directly with EvaluarCampo_P and ReemplazarCampos. Dispose hands the cleanup to
' Base.
Imports System.IO

''' <summary>The rules the jobs rest on: template matching, field extraction and formats, page ranges, the action's transaction, and the error paths.</summary>
Public Class ReglasTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds one instance per test, so every test starts on an empty database and folder.
    ''' </summary>
    Private ReadOnly B As New Base

    Public Sub Dispose() Implements IDisposable.Dispose
        B.Dispose()
    End Sub

    ''' <summary>
    ''' AsignarPlantilla must return True even when no template fits; the template column then reads
    ''' "".
    ''' </summary>
    Private Function Asignada(ruta As String) As String
        Dim id = B.Te.Documentos.NuevoDocumento(ruta)
        Assert.True(B.Te.Documentos.AsignarPlantilla(id))
        Return B.Documento(id)("Plantilla").ToString
    End Function

    <Fact>
    Public Sub TodasLasReglasDeUnaPlantillaDebenCumplirse()
        B.PlantillaFacturas()
        B.Regla("FACT", "R2", "'{{CLIENTE}}'='Embutidos Sur'")
        ' R2 fails because the customer is Carnes del Norte, so FACT is not assigned although R1
        ' holds.
        Assert.Equal("", Asignada(B.Factura("f.pdf", "F-1")))

        ' A rule with FechaAnulacion set no longer counts, leaving only R1.
        B.Te.Db.EjecutarSql("UPDATE ZX_Reglas SET FechaAnulacion=GETDATE() WHERE Regla='R2'", False)
        Assert.Equal("FACT", Asignada(B.Factura("f2.pdf", "F-2")))
    End Sub

    <Fact>
    Public Sub UnaPlantillaSinReglasValeParaCualquierDocumento()
        B.Plantilla("TODO", "")
        Assert.Equal("TODO", Asignada(B.Pdf("carta.pdf", {"2;28;CARTA"})))
    End Sub

    <Fact>
    Public Sub UnDocumentoQueCumpleVariasPlantillasTomaLaPrimeraPorOrden()
        B.PlantillaFacturas()
        B.Plantilla("TODO", "")
        Dim id = B.Te.Documentos.NuevoDocumento(B.Factura("f.pdf", "F-1"))
        Dim info = ""

        Assert.True(B.Te.Documentos.AsignarPlantilla(id, info))
        Assert.Equal("1 plantillas asignadas", info)
        Assert.Equal("FACT", B.Documento(id)("Plantilla"))
    End Sub

    <Fact>
    Public Sub CamposPorAreaYPorTextoConExpresionRegular()
        B.PlantillaFacturas()
        B.Campo("FACT", "LINEA", "", "", "Cliente:\s*(.+)")
        ' The area spans x 1 to 10 and y 19 to 27, so it takes Numero at y 26 and Cliente at y 20
        ' but not FACTURA at y 28 or the date at x 12.
        B.Campo("FACT", "ZONA", "1", "1;19;10;27")
        B.Campo("FACT", "ZONAS", "1", "1;19;10;27", multilinea:=True)
        Dim ruta = B.Factura("f.pdf", "F-1")

        ' The area holds only what lies inside it; one line unless the field is multi-line.
        Assert.Equal("Numero: F-1", B.Te.EvaluarCampo_P("FACT", "ZONA", ruta, 0))
        ' Carriage returns are removed so the comparison holds whichever line break the text uses.
        Assert.Equal("Numero: F-1" & vbLf & "Cliente: Carnes del Norte", B.Te.EvaluarCampo_P("FACT", "ZONAS", ruta, 0).Replace(vbCr, ""))
        Assert.Equal("Carnes del Norte", B.Te.EvaluarCampo_P("FACT", "CLIENTE", ruta, 0))
        ' A single-line field keeps the first line of the document before the pattern is applied.
        Assert.Equal("", B.Te.EvaluarCampo_P("FACT", "LINEA", ruta, 0))
    End Sub

    <Fact>
    Public Sub FormatosDeLosCamposYNombresDelArchivo()
        B.PlantillaFacturas()
        B.Campo("FACT", "NOMBRE", "{File}.{Ext} en {Folder}", "")
        B.Campo("FACT", "ENTERO", "", "", "Total:\s*(\d+)", "ENTERO", True)
        B.Campo("FACT", "MALA", "1", "1;27.5;10;29", "", "FECHA")
        Dim ruta = B.Factura("f.pdf", "F-1")
        Dim texto = "{{NUMERO::TSQL}}|{{TOTAL::NSQL}}|{{FECHA::FSQL}}|{{ENTERO}}|{{MALA::yyyy}}|{{MALA::FSQL}}|{{NOMBRE}}|{{VAR:x}}"

        ' TSQL quotes text, NSQL writes 1234,50 with a point, FSQL uses the database's date
        ' literal, ENTERO keeps the digits before the comma, MALA's area has no date so a format
        ' gives "" and FSQL gives NULL, the name placeholders come from the path, and the unknown
        ' {{VAR:x}} is left as it is.
        Assert.Equal("'F-1'|1234.5|" & B.Te.Db.SQL.A_Fecha(New Date(2024, 3, 15), False) & "|1234||NULL|f.pdf en " & B.Carpeta & "|{{VAR:x}}",
                     B.Te.ReemplazarCampos("FACT", texto, ruta, 0))
    End Sub

    <Fact>
    Public Sub CampoAlternativoCuandoNoHayValorYBucleDeAlternativos()
        B.PlantillaFacturas()
        B.Campo("FACT", "PEDIDO", "", "", "Pedido:\s*(\S+)", multilinea:=True, alternativo:="NUMERO")
        B.Campo("FACT", "A", "", "", "no existe", alternativo:="B")
        B.Campo("FACT", "B", "", "", "tampoco", alternativo:="A")
        B.Campo("FACT", "C", "", "", "ni esto", alternativo:="A")
        Dim ruta = B.Factura("f.pdf", "F-9")

        ' No "Pedido:" in the text, so the value falls back to NUMERO.
        Assert.Equal("F-9", B.Te.EvaluarCampo_P("FACT", "PEDIDO", ruta, 0))
        ' A leads to B and B back to A.
        Assert.Contains("bucle", Assert.ThrowsAny(Of Exception)(Function() B.Te.EvaluarCampo_P("FACT", "A", ruta, 0)).Message)
        ' A loop that the first field only leads into is caught too.
        Assert.Contains("bucle", Assert.ThrowsAny(Of Exception)(Function() B.Te.EvaluarCampo_P("FACT", "C", ruta, 0)).Message)
    End Sub

    <Fact>
    Public Sub UnCampoEnCacheGuardaSuValorHastaIniciarLaCache()
        B.PlantillaFacturas()
        B.Campo("FACT", "NUMC", "", "", "Numero:\s*(\S+)", multilinea:=True, cache:=True)
        Assert.Equal("F-1", B.Te.EvaluarCampo_P("FACT", "NUMC", B.Factura("f1.pdf", "F-1"), 0))
        Dim otro = B.Factura("f2.pdf", "F-2")
        ' The cached value from the first invoice is returned for the second until Cache_Iniciar
        ' clears it.
        Assert.Equal("F-1", B.Te.EvaluarCampo_P("FACT", "NUMC", otro, 0))
        B.Te.Cache_Iniciar()
        Assert.Equal("F-2", B.Te.EvaluarCampo_P("FACT", "NUMC", otro, 0))
    End Sub

    <Fact>
    Public Sub CadaPaginaSeProcesaAPartirDeLaPaginaDesde()
        ' Pages are processed one by one from page 2, so the three-page file gives 2 and the
        ' numbers of pages 2 and 3.
        B.Plantilla("ALB", "<NREG_SQL>UPDATE ZX_Documentos SET Observacion=ISNULL(Observacion,'')+'{{NUMERO}} ' WHERE Ruta={{RUTA::TSQL}}</NREG_SQL>=1", cadaPagina:=True, desde:=2)
        B.Campo("ALB", "NUMERO", "", "1;25.5;10;27", "Numero:\s*(\S+)")
        B.Campo("ALB", "RUTA", "{Path}", "")
        Dim id = B.Te.Documentos.NuevoDocumento(B.Pdf("alb.pdf", {"2;26;Numero: A-1"}, {"2;26;Numero: A-2"}, {"2;26;Numero: A-3"}))
        B.Te.Documentos.AsignarPlantilla(id)

        Assert.Equal(2, B.Te.Documentos.Procesar(id))
        Assert.Equal("A-2 A-3 ", B.Documento(id)("Observacion"))
    End Sub

    <Fact>
    Public Sub UnaAccionQueNoSeCumpleDeshaceLaTransaccionYEjecutaLaAccionKo()
        ' The condition compares 'F-1' with 'otro', so with the transaction on the update is
        ' undone and the KO action runs instead.
        B.PlantillaFacturas("<ACCION_SQL>UPDATE ZX_Documentos SET Observacion='hecho' WHERE Ruta={{RUTA::TSQL}}</ACCION_SQL>'{{NUMERO}}'='otro'",
                            "<ACCION_SQL>INSERT INTO ZX_Sesiones (Equipo) VALUES ('KO')</ACCION_SQL>", True)
        Dim id = B.Te.Documentos.NuevoDocumento(B.Factura("f.pdf", "F-1"))
        B.Te.Documentos.AsignarPlantilla(id)
        Dim log As New SW.FListaMensajes

        Assert.Equal(0, B.Te.Documentos.Procesar(id, log))
        Dim dr = B.Documento(id)
        ' The rolled back update leaves Observacion NULL and the document marked not OK.
        Assert.True(IsDBNull(dr("Observacion")))
        Assert.Equal(False, dr("Ok"))
        Assert.Equal("KO", B.Te.Db.DimeValorCampo("SELECT Equipo FROM ZX_Sesiones WHERE IdSesion=2"))
        Assert.StartsWith("** Error: Resultado: KO:'F-1'='otro'", log.TextoLineas)
    End Sub

    <Fact>
    Public Sub ErroresAlAsignarYProcesar()
        Dim info = ""
        ' 99 names no document.
        Assert.False(B.Te.Documentos.AsignarPlantilla(99, info))
        Assert.Equal("No existe IdDoc=99", info)

        Dim ruta = B.Factura("f.pdf", "F-1")
        Dim id = B.Te.Documentos.NuevoDocumento(ruta)
        Assert.False(B.Te.Documentos.AsignarPlantilla(id, info))
        Assert.Equal("No existen plantillas", info)
        ' Without an assigned template nothing is processed.
        Assert.Equal(0, B.Te.Documentos.Procesar(id))

        ' With the file gone, assignment reports the path, field evaluation returns "" instead of
        ' throwing, and a new document gets 0 pages.
        File.Delete(ruta)
        B.PlantillaFacturas()
        Assert.False(B.Te.Documentos.AsignarPlantilla(id, info))
        Assert.Equal("No existe el archivo: " & ruta, info)
        Assert.Equal("", B.Te.EvaluarCampo_P("FACT", "NUMERO", ruta, 0))
        Assert.Equal(0, B.Documento(B.Te.Documentos.NuevoDocumento(ruta))("NumeroPaginas"))
    End Sub
End Class
