Imports System.IO

''' <summary>One test a job of the report library: design, PDF, preview, mail, XML export and import, buffer, choose and print.</summary>
Public Class TrabajosTests

    <Fact>
    Public Sub Diseno_LeeSeccionesYObjetosYMueveUnObjeto()
        Using b As New Base
            Dim inf As New __Informe(b.Db, "CLI", "", Nothing, False)
            Assert.Equal(2, inf.ColSecciones.Count)
            Assert.Equal("Clientes", inf.ColSecciones("S2").Nombre)
            Dim obj As __Objeto = inf.ColSecciones("S2").ColObjetos("2~2")
            Assert.True(obj.Desplazar(1.5, 0.5))
            Assert.Equal("4.5", b.Db.DimeValorCampo("SELECT X1 FROM ZI_OBJETOS WHERE INFORME='CLI' AND SECCION=2 AND OBJETO=2"))
        End Using
    End Sub

    <Fact>
    Public Sub Pdf_UnaPaginaPorFilaDeLaCondicion()
        Using b As New Base
            Dim archivo As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".pdf")
            Dim ci As New ControlImpresion(b.Db)
            Assert.True(ci.NuevoDocumento("CLI", "COD<>'C2'"))
            Assert.True(ci.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.GenerarPdf = True, .ArchivoPdf = archivo}))
            Assert.Equal(2, Base.Paginas(archivo))
        End Using
    End Sub

    <Fact>
    Public Sub VistaPrevia_MuestraCadaPagina()
        Using b As New Base
            Dim ci As New ControlImpresion(b.Db)
            ci.NuevoDocumento("CLI", "")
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
            Assert.Equal(3, paginas)
            vista.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Correo_LlevaElPdfAdjunto()
        Using b As New Base
            Dim carpeta As String = "/tmp/DrameZa.Tests/correo"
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
            Assert.Contains("filename=" & Path.GetFileName(archivo), eml)
        End Using
    End Sub

    ' DrameZa -I:CLI (its help: "Inicia el informe indicado") opens the designer on report CLI.
    <Fact>
    Public Sub Inicio_MenosIAbreElInformeEnElDisenador()
        Using b As New Base
            Const bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
            Dim programa = GetType(FMain).Assembly
            programa.GetType("DrameZa.ModGlobal").GetField("Gl_Configuracion", bf).SetValue(Nothing, "server=.;database=" & b.Db.Info.Database)
            Dim app = programa.GetType("DrameZa.My.MyProject").GetProperty("Application", bf).GetValue(Nothing)
            Dim linea = GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", bf)
            linea.SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)({"-I:CLI"}))
            Try
                Using f As New FMain
                    f.Show()
                    Dim inf = CType(GetType(FMain).GetField("Infor", bf).GetValue(f), __Informe)
                    Assert.Equal("CLI", inf?.Informe)
                End Using
            Finally
                linea.SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)(New String() {}))
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Xml_ExportaEImportaConOtroCodigo()
        Using b As New Base
            Dim archivo As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".XML_INFORME")
            Dim f As New FMain(b.Db, "")
            Dim tipo As Type = GetType(FMain)
            tipo.GetField("Infor", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, New __Informe(b.Db, "CLI", "", Nothing, False))
            ' Every window the jobs open on the way is answered: the code asked for (the library
            ' suggests a free one) is CLI2, messages are accepted, the import log is closed.
            Dim respuesta As New Timer With {.Interval = 150}
            AddHandler respuesta.Tick, Sub()
                                           For Each v As Form In Application.OpenForms.Cast(Of Form).ToList
                                               If v Is f OrElse Not v.Visible Then Continue For
                                               Dim texto = Base.Controles(v).OfType(Of TextBox).FirstOrDefault
                                               If TypeOf v Is SW.FListaMensajes Then
                                                   v.Close()
                                               ElseIf texto IsNot Nothing AndAlso v.AcceptButton IsNot Nothing Then
                                                   texto.Text = "CLI2" : v.AcceptButton.PerformClick()
                                               ElseIf v.AcceptButton IsNot Nothing Then
                                                   v.AcceptButton.PerformClick()
                                               Else
                                                   v.Close()
                                               End If
                                           Next
                                       End Sub
            respuesta.Start()
            Assert.True(CBool(tipo.GetMethod("ExportarXml", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {archivo})))
            Dim codigo As String = ""
            Assert.True(New ControlImpresion(b.Db).ImportarArchivoXml(archivo, codigo))
            respuesta.Stop()
            Assert.Equal("CLI2", codigo)
            Assert.Equal("4", b.Db.DimeValorCampo("SELECT COUNT(*) FROM ZI_OBJETOS WHERE INFORME='CLI2'"))
        End Using
    End Sub

    <Fact>
    Public Sub Buffer_ImprimeYVaciaLasFilas()
        Using b As New Base
            b.Fila("ZI_BUFFER", {"FECHA", "USUARIO", "INFORME", "CONDICION"}, {New Date(2026, 1, 2, 10, 0, 0), "ana", "CLI", "COD=""C1"""})
            Using f As New FBuffer(b.Db, False)
                Assert.Equal(1, f.ImprimirPendientes())
            End Using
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
            Dim conf = New ControlImpresion(b.Db).SeleccionaInforme_Imprimir("Ventas")
            Assert.Equal("CLI", conf.Formato)
            Assert.True(conf.VistaPrevia)
        End Using
    End Sub

End Class
