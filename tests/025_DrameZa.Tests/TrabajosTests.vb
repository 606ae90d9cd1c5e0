' Runs each job of the report library end to end, each test on a fresh Base holding report CLI
' over the three customers. Print jobs go through ControlImpresion: NuevoDocumento adds a report
' and condition, then ImprimeDocumentos renders it to PDF, printer, preview or mail according to
' ConfiguracionImpresion. Designer jobs open FMain and reach its private fields, menu items and
' methods through reflection with the bf flags. Modal windows are answered by Base.Cuando timers,
' which must be started before the click that opens them, because that click blocks until the
' window closes. Results are read back from the ZI_ tables, the PDF pages or the written mail
' file.
Imports System.IO

''' <summary>One test a job of the report library: design, PDF, preview, mail, XML export and import, buffer, choose and print.</summary>
Public Class TrabajosTests

    <Fact>
    Public Sub Tablas_EditarAbreLaFichaDeLaTabla()
        ' The edit window reads its icons from the Images folder that the program's build leaves beside it.
        Dim raiz = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Assert.True(Directory.Exists(Path.Combine(raiz, "025_DrameZa", "src", "bin", "Debug", "Images")))
        ' CreateDirectory does nothing if the folder already exists, so reruns are harmless.
        Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images"))
        Using b As New Base
            b.Fila("ZI_TABLAS", {"INFORME", "TABLA", "ALIAS"}, {"CLI", "CLIENTES", "C"})
            Using f As New FTablas(New __Informe(b.Db, "CLI", "", Nothing, False), FTablas.Acciones.Tablas)
                f.Show()
                Dim abierta = ""
                ' Cancel closes the edit window without saving, after its title has been recorded.
                Base.Cuando("FEdicion", Sub(e)
                                            abierta = e.Text
                                            e.DialogResult = DialogResult.Cancel
                                        End Sub)
                ' Selects the table row added above so that Editar has a row to open.
                Base.Controles(f).OfType(Of ListView).Single.Items(0).Selected = True
                Base.Controles(f).OfType(Of Button).Single(Function(c) c.Name = "BEditar").PerformClick()
                Assert.Equal("Edición de registro:Tablas", abierta)
                ' Refreshed after the edit: the one table once, under the list's own headers.
                Dim lv = Base.Controles(f).OfType(Of ListView).Single
                Assert.Equal("CLIENTES|Tabla,Alias,Relación", String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)) & "|" & String.Join(",", lv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Diseno_LeeSeccionesYObjetosYMueveUnObjeto()
        Using b As New Base
            Dim inf As New __Informe(b.Db, "CLI", "", Nothing, False)
            Assert.Equal(2, inf.ColSecciones.Count)
            Assert.Equal("Clientes", inf.ColSecciones("S2").Nombre)
            Dim obj As __Objeto = inf.ColSecciones("S2").ColObjetos("2~2")
            ' Object 2 starts at X1 3, so a shift of 1.5 stores 4.5.
            Assert.True(obj.Desplazar(1.5, 0.5))
            Assert.Equal("4.5", b.Db.DimeValorCampo("SELECT X1 FROM ZI_OBJETOS WHERE INFORME='CLI' AND SECCION=2 AND OBJETO=2"))
        End Using
    End Sub

    <Fact>
    Public Sub Pdf_UnaPaginaPorFilaDeLaCondicion()
        Using b As New Base
            Dim archivo As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".pdf")
            Dim ci As New ControlImpresion(b.Db)
            ' COD<>'C2' leaves C1 and C3, and each row takes its own page, so the PDF has two
            ' pages.
            Assert.True(ci.NuevoDocumento("CLI", "COD<>'C2'"))
            Assert.True(ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.GenerarPdf = True, .ArchivoPdf = archivo}))
            Assert.Equal(2, Base.Paginas(archivo))
        End Using
    End Sub

    ' A line section with a unique field prints a row only when that field differs from the row
    ' before: the second customer, named as the first, takes no page of its own.
    <Fact>
    Public Sub Pdf_CampoUnicoNoRepiteLaFilaIgualALaAnterior()
        Using b As New Base
            b.Db.EjecutarSql("UPDATE CLIENTES SET NOMBRE='Carnicas Martin' WHERE COD='C2'")
            ' Rows come in COD order, so C2 directly follows C1 with the same name and is skipped,
            ' while C3 still prints: two pages.
            b.Db.EjecutarSql("UPDATE ZI_SECCIONES SET CAMPO_UNICO='NOMBRE' WHERE INFORME='CLI' AND SECCION=2")
            Dim archivo As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".pdf")
            Dim ci As New ControlImpresion(b.Db)
            Assert.True(ci.NuevoDocumento("CLI", ""))
            Assert.True(ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.GenerarPdf = True, .ArchivoPdf = archivo}))
            Assert.Equal(2, Base.Paginas(archivo))
        End Using
    End Sub

    <Fact>
    Public Sub Diseno_CampoNuevoSeMueveDesdeSuTextoADondeSeSuelta()
        Using b As New Base
            Dim f As New FMain(b.Db, "CLI")
            f.Show()
            f.TSeccion.Text = "2"
            ' Accepting the selection window places the first listed field as a new object.
            Base.Cuando("FSeleccion", Sub(s) s.AcceptButton.PerformClick())    ' the first field, COD
            Base.Controles(f).OfType(Of Button).Single(Function(c) c.Name = "BObjCampo").PerformClick()
            ' The new field stands at 1,1 cm: its text is drawn in its box (1-2 cm, 1-1.6 cm), where it is picked.
            Dim imagen = CType(GetType(FMain).GetField("Imagen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Drawing.Bitmap)
            Dim pp1 = Base.Controles(f).OfType(Of PictureBox).Single(Function(c) c.Name = "PP1")
            ' Converts centimetres to pixels at the screen's DPI. Worked: at 96 DPI, 1 cm is 96 /
            ' 2.54 = 37.8, rounded to 38 px.
            Dim cm = Function(v As Double) CInt(v * pp1.CreateGraphics.DpiX / 2.54)
            ' Scans inside the box, 2 px in from each edge to stay off its border, for a dark
            ' pixel of the text. First fails the test if there is none.
            Dim texto = (From x In Enumerable.Range(cm(1) + 2, cm(1) - 4), y In Enumerable.Range(cm(1) + 2, cm(0.6) - 4)
                         Where imagen.GetPixel(x, y).GetBrightness < 0.3 Select New Drawing.Point(x, y)).First
            ' OnMouseDown and OnMouseUp are protected, so they are invoked through reflection with
            ' a left-button event at the given pixel.
            Dim raton = Sub(evento As String, x As Integer, y As Integer) GetType(Control).GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pp1, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
            raton("OnMouseDown", texto.X, texto.Y)
            ' The drop lies 2 cm right and 3 cm down from the pick, so X1 goes from 1 to 3 and Y1
            ' from 1 to 4. The new object is number 4, after the three already in the section.
            raton("OnMouseUp", texto.X + cm(2), texto.Y + cm(3))
            Assert.Equal("3|4", b.Db.DimeValorCampo("SELECT X1 || '|' || Y1 FROM ZI_OBJETOS WHERE INFORME='CLI' AND SECCION=2 AND VALOR='COD' AND OBJETO=4"))
            f.Close()
        End Using
    End Sub

    ' Objeto › Orden with nothing selected changes the last clicked object, found by its number:
    ' here the section's first object is OBJETO 2, as object 1 was deleted.
    <Fact>
    Public Sub Diseno_OrdenDelUltimoObjetoPulsadoTrasBorrarOtro()
        Using b As New Base
            b.Db.EjecutarSql("DELETE FROM ZI_OBJETOS WHERE INFORME='CLI' AND SECCION=2 AND OBJETO=1")
            Dim f As New FMain(b.Db, "CLI")
            f.Show()
            f.TSeccion.Text = "2"
            ' Index 1 points at the first object left in the section, OBJETO 2, and stands for the
            ' last clicked object.
            GetType(FMain).GetField("_IndiceUltimoObjeto", bf).SetValue(f, 1)
            Base.Cuando("XF_Inputbox", Sub(i)
                                          Base.Controles(i).OfType(Of TextBox).First.Text = "7"
                                          CType(i.AcceptButton, Button).PerformClick()
                                      End Sub)
            CType(GetType(FMain).GetProperty("SelCambiarOrdenMenuItem", bf).GetValue(f), ToolStripItem).PerformClick()
            ' Object 2 takes the typed order 7, while object 3 keeps order 3, its number, as set
            ' by Objeto.
            Assert.Equal("7|3", b.Db.DimeValorCampo("SELECT (SELECT ORDEN FROM ZI_OBJETOS WHERE INFORME='CLI' AND SECCION=2 AND OBJETO=2) || '|' || (SELECT ORDEN FROM ZI_OBJETOS WHERE INFORME='CLI' AND SECCION=2 AND OBJETO=3)"))
            f.Close()
        End Using
    End Sub

    ' A section over two tables with aliases: the Campo tool lists the fields of both under their
    ' aliases, and the chosen one is placed as the section's query names it.
    <Fact>
    Public Sub Diseno_CampoDeUnaSeccionConAliasSeEligeDeSusTablas()
        Using b As New Base
            ' The section now reads two tables, each under an alias.
            b.Db.EjecutarSql("UPDATE ZI_SECCIONES SET TABLAS='CLIENTES C,ZI_INFORMES I' WHERE INFORME='CLI' AND SECCION=2")
            Dim f As New FMain(b.Db, "CLI")
            f.Show()
            f.TSeccion.Text = "2"
            Dim filas As Integer
            Base.Cuando("FSeleccion", Sub(s)
                                          filas = Base.Controles(s).OfType(Of DataGridView).Single.RowCount
                                          ' On an empty list the test cancels and closes the input
                                          ' box that may follow, so the click returns and the row
                                          ' count is reported.
                                          If filas = 0 Then Base.Cuando("XF_Inputbox", Sub(i) i.Close())
                                          If filas = 0 Then s.CancelButton.PerformClick() Else s.AcceptButton.PerformClick()
                                      End Sub)
            Base.Controles(f).OfType(Of Button).Single(Function(c) c.Name = "BObjCampo").PerformClick()
            ' CLIENTES alone has three fields, so more than three rows means the fields of
            ' ZI_INFORMES are listed too.
            Assert.True(filas > 3, filas.ToString)
            ' The chosen field is stored under its alias, C.COD.
            Assert.Equal("1", b.Db.DimeValorCampo("SELECT COUNT(*) FROM ZI_OBJETOS WHERE INFORME='CLI' AND SECCION=2 AND VALOR='C.COD'"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Impresora_ImprimeCadaTextoEntero()
        Using b As New Base
            b.Fila("CLIENTES", {"COD", "NOMBRE", "IMPORTE"}, {"C9", "Salazones Villanueva del Arzobispo", 10})
            ' The one-second margin keeps only PDFs written from this print onward.
            Dim desde = Date.Now.AddSeconds(-1)
            Dim ci As New ControlImpresion(b.Db)
            ci.NuevoDocumento("CLI", "COD='C9'")
            ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.MostrarEstado = False})
            ' The words of the PDF the CUPS-PDF printer writes for this print (in a folder it makes with its first job).
            Dim carpeta = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
            Dim palabras As New List(Of String)
            ' The loop polls up to 150 times, 200 ms apart, about 30 seconds in all.
            For i = 1 To 150
                For Each pdf In If(Directory.Exists(carpeta), Directory.GetFiles(carpeta, "*.pdf"), {}).Where(Function(a) File.GetLastWriteTime(a) >= desde)
                    Try
                        Using d = UglyToad.PdfPig.PdfDocument.Open(pdf)
                            Dim p = d.GetPages.SelectMany(Function(x) x.GetWords).Select(Function(w) w.Text).ToList
                            ' Only the PDF holding this customer's name is kept, since older
                            ' prints may share the folder.
                            If p.Contains("Salazones") Then palabras = p
                        End Using
                    Catch ex As Exception   ' still being written
                    End Try
                Next
                If palabras.Count > 0 Then Exit For
                Threading.Thread.Sleep(200)
            Next
            ' The last word of the long name is present, so the name was printed whole.
            Assert.Contains("Arzobispo", palabras)
        End Using
    End Sub

    <Fact>
    Public Sub Grafico_DibujaLasBarrasDeSuConsulta()
        Using b As New Base
            ' A G object in section 1 charts the names and amounts of its query, inside the box
            ' from 2,3 to 12,9.
            b.Objeto(1, 2, "G", "SELECT NOMBRE, IMPORTE FROM CLIENTES", 2, 3, 12, 9)
            Dim archivo As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".pdf")
            Dim ci As New ControlImpresion(b.Db)
            ci.NuevoDocumento("CLI", "COD='C1'")
            ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.GenerarPdf = True, .ArchivoPdf = archivo})
            ' The page is read back as its first embedded image and loaded as a bitmap.
            Using d = UglyToad.PdfPig.PdfDocument.Open(archivo), pagina As New Drawing.Bitmap(New MemoryStream(d.GetPage(1).GetImages.First.RawBytes.ToArray))
                ' The bars are the page's only colour: blue columns within the chart's box.
                Dim azules = Enumerable.Range(0, pagina.Width \ 4).Sum(Function(x) Enumerable.Range(0, pagina.Height \ 4).Count(Function(y)
                                                                                                                          Dim c = pagina.GetPixel(x * 4, y * 4)
                                                                                                                          Return CInt(c.B) - c.R > 60
                                                                                                                      End Function))
                Assert.True(azules > 500, azules & " puntos azules")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub VistaPrevia_MuestraCadaPagina()
        Using b As New Base
            Dim ci As New ControlImpresion(b.Db)
            ci.NuevoDocumento("CLI", "")
            ' The preview is opened non-modal so the test can go on and count its pages.
            ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.VistaPrevia = True, .VistaPreviaNoModal = True})
            ' With a printer the preview is the print preview of the document; without one, a picture a page.
            Dim vista As Form = Application.OpenForms.Cast(Of Form).Last(Function(v) TypeOf v Is PrintPreviewDialog OrElse v.Text = "Vista previa")
            Dim paginas As Integer
            If TypeOf vista Is PrintPreviewDialog Then
                Dim previa As New Printing.PreviewPrintController
                Dim documento As Printing.PrintDocument = CType(vista, PrintPreviewDialog).Document
                documento.PrintController = previa
                documento.Print()
                paginas = previa.GetPreviewPageInfo.Length
            Else
                paginas = Base.Controles(vista).OfType(Of PictureBox).Count
            End If
            ' Three customers, each on its own page, make three pages.
            Assert.Equal(3, paginas)
            vista.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Correo_LlevaElPdfAdjunto()
        Using b As New Base
            Dim carpeta As String = "/tmp/DrameZa.Tests/correo"
            ' Emptying the mail folder first lets Single find the one message this print writes.
            If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
            Dim archivo As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".pdf")
            Base.Cuando("frmEmail", Sub(f)
                                        Dim correo = CType(f, SW.frmEmail)
                                        correo.TPara.Text = "cliente@example.com"
                                        correo.Enviar()
                                        correo.Close()
                                    End Sub)
            Dim ci As New ControlImpresion(b.Db)
            ci.NuevoDocumento("CLI", "")
            ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.GenerarPdf = True, .ArchivoPdf = archivo, .EnviarMailPdf = True})
            Dim eml As String = File.ReadAllText(Directory.GetFiles(carpeta, "*.eml").Single)
            ' The attachment carries the PDF's own file name.
            Assert.Contains("filename=" & Path.GetFileName(archivo), eml)
        End Using
    End Sub

    ' DrameZa -I:CLI (its help: "Inicia el informe indicado") opens the designer on report CLI.
    <Fact>
    Public Sub Inicio_MenosIAbreElInformeEnElDisenador()
        Using b As New Base
            Using f = Disenador(b)
                Dim inf = CType(GetType(FMain).GetField("Infor", bf).GetValue(f), __Informe)
                Assert.Equal("CLI", inf?.Informe)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' bf reaches public, private, instance and shared members alike.
    ''' </summary>
    Private Const bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic

    ' The designer as the program starts it with -I:CLI on the test's database (its resources included).
    Private Shared Function Disenador(b As Base) As FMain
        Dim programa = GetType(FMain).Assembly
        ' Points the program's connection setting at the test database before the designer reads
        ' it.
        programa.GetType("DrameZa.ModGlobal").GetField("Gl_Configuracion", bf).SetValue(Nothing, "server=.;database=" & b.Db.Info.Database)
        Dim app = programa.GetType("DrameZa.My.MyProject").GetProperty("Application", bf).GetValue(Nothing)
        Dim linea = GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", bf)
        ' The command line is read-only, so the internal property is set through reflection to
        ' hold -I:CLI.
        linea.SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)({"-I:CLI"}))
        Try
            Dim f As New FMain
            f.Show()
            Return f
        Finally
            ' Restores an empty command line so later tests start the designer with no arguments.
            linea.SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)(New String() {}))
        End Try
    End Function

    ' Informe › Borrar, confirmed: the report and its sections and objects are gone, and "Borrado" is said.
    <Fact>
    Public Sub Borrar_QuitaElInformeYSusFilas()
        Using b As New Base
            Using f = Disenador(b)
                Dim dicho = ""
                Base.Cuando("MessageBoxForm", Sub(m)
                                                  ' The message window is watched only once the
                                                  ' confirmation has appeared, and its first label
                                                  ' holds what was said.
                                                  Base.Cuando("FUtilMensajes", Sub(d)
                                                                                   dicho = Base.Controles(d).OfType(Of Label).First.Text
                                                                                   d.Close()
                                                                               End Sub)
                                                  m.DialogResult = DialogResult.Yes
                                                  m.Close()
                                              End Sub)
                CType(GetType(FMain).GetProperty("MeBorrarInforme", bf).GetValue(f), ToolStripItem).PerformClick()
                ' The three counts add up to 0 only when the report, its sections and its objects
                ' are all deleted.
                Assert.Equal("Borrado|0", dicho & "|" & b.Db.DimeValorCampo("SELECT (SELECT COUNT(*) FROM ZI_INFORMES WHERE INFORME='CLI') + (SELECT COUNT(*) FROM ZI_SECCIONES WHERE INFORME='CLI') + (SELECT COUNT(*) FROM ZI_OBJETOS WHERE INFORME='CLI')"))
            End Using
        End Using
    End Sub

    ' Crear vista a otra base de datos, confirmed and given the administrator key of the settings
    ' (App.config): the list of databases to hold the views opens.
    <Fact>
    Public Sub CrearVistas_ConLaClaveDeLaConfiguracionPideLaBaseDeDatos()
        Using b As New Base
            Using f As New FMain(b.Db, "CLI")
                f.Show()
                Dim lista = False
                Base.Cuando("MessageBoxForm", Sub(m)
                                                  ' The key from the settings is typed into the input
                                                  ' box that follows the confirmation; the database
                                                  ' list opening afterwards proves it was accepted.
                                                  Base.Cuando("XF_Inputbox", Sub(i)
                                                                                 Base.Cuando("FGridLista", Sub(g)
                                                                                                               lista = True
                                                                                                               g.Close()
                                                                                                           End Sub)
                                                                                 Base.Controles(i).First(Function(c) c.Name = "TRespuesta").Text = "SUPERVISOR"
                                                                                 CType(Base.Controles(i).First(Function(c) c.Name = "BAceptar"), Button).PerformClick()
                                                                             End Sub)
                                                  m.DialogResult = DialogResult.Yes
                                                  m.Close()
                                              End Sub)
                CType(GetType(FMain).GetProperty("CrearVistaAOtraBaseDeDatosMenuItem", bf).GetValue(f), ToolStripItem).PerformClick()
                Assert.True(lista)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Xml_ExportaEImportaConOtroCodigo()
        Using b As New Base
            Dim archivo As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".XML_INFORME")
            Dim f As New FMain(b.Db, "")
            Dim tipo As Type = GetType(FMain)
            ' Sets the private Infor field so that ExportarXml writes report CLI without a report
            ' being opened in the designer.
            tipo.GetField("Infor", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, New __Informe(b.Db, "CLI", "", Nothing, False))
            ' Every window the jobs open on the way is answered: the code asked for (the library
            ' suggests a free one) is CLI2, messages are accepted, the import log is closed.
            Dim respuesta As New Timer With {.Interval = 150}
            AddHandler respuesta.Tick, Sub()
                                           For Each v As Form In Application.OpenForms.Cast(Of Form).ToList
                                               ' The designer itself and hidden forms are skipped,
                                               ' and any other window is answered on each tick.
                                               If v Is f OrElse Not v.Visible Then Continue For
                                               Dim texto = Base.Controles(v).OfType(Of TextBox).FirstOrDefault
                                               If TypeOf v Is SW.FListaMensajes Then
                                                   v.Close()
                                               ElseIf texto IsNot Nothing AndAlso v.AcceptButton IsNot Nothing Then
                                                   ' Any window with a text box and an accept button is
                                                   ' taken to ask for the code, and CLI2 is entered.
                                                   texto.Text = "CLI2" : v.AcceptButton.PerformClick()
                                               ElseIf v.AcceptButton IsNot Nothing Then
                                                   v.AcceptButton.PerformClick()
                                               Else
                                                   v.Close()
                                               End If
                                           Next
                                       End Sub
            respuesta.Start()
            ' ExportarXml is private, so it is invoked through reflection with the target file.
            Assert.True(CBool(tipo.GetMethod("ExportarXml", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {archivo})))
            Dim codigo As String = ""
            ' ImportarArchivoXml returns the code the report was stored under through its ByRef
            ' argument.
            Assert.True(New ControlImpresion(b.Db).ImportarArchivoXml(archivo, codigo))
            respuesta.Stop()
            Assert.Equal("CLI2", codigo)
            ' The four objects of CLI are copied under the new code.
            Assert.Equal("4", b.Db.DimeValorCampo("SELECT COUNT(*) FROM ZI_OBJETOS WHERE INFORME='CLI2'"))
        End Using
    End Sub

    <Fact>
    Public Sub Buffer_ImprimeYVaciaLasFilas()
        Using b As New Base
            ' One pending print of CLI, restricted to customer C1, is left in the buffer.
            b.Fila("ZI_BUFFER", {"FECHA", "USUARIO", "INFORME", "CONDICION"}, {New Date(2026, 1, 2, 10, 0, 0), "ana", "CLI", "COD=""C1"""})
            Using f As New FBuffer(b.Db, False)
                ' ImprimirPendientes returns the number of buffered prints it handled.
                Assert.Equal(1, f.ImprimirPendientes())
            End Using
            ' Printed rows are removed from the buffer.
            Assert.Equal("0", b.Db.DimeValorCampo("SELECT COUNT(*) FROM ZI_BUFFER"))
        End Using
    End Sub

    <Fact>
    Public Sub Seleccion_DevuelveElInformeYLaVistaPrevia()
        Using b As New Base
            Base.Cuando("FSeleccionaInforme", Sub(s)
                                                  Base.Controles(s).OfType(Of CheckBox).Single(Function(c) c.Text = "Vista previa").Checked = True
                                                  CType(s.AcceptButton, Button).PerformClick()
                                              End Sub)
            ' Ventas is the chapter of report CLI, so CLI is the report offered and returned as
            ' Formato.
            Dim conf = New ControlImpresion(b.Db).SeleccionaInforme_Imprimir("Ventas")
            Assert.Equal("CLI", conf.Formato)
            Assert.True(conf.VistaPrevia)
        End Using
    End Sub

End Class
