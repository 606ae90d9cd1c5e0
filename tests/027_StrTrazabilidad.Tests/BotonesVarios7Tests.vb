''' <summary>
''' Items carried through to their effect: the invoice list's e-mail, EDI and export, the
''' third-party list's e-mail form, and the operations hub's slaughter option checks.
''' </summary>
Public Class BotonesVarios7Tests

    Private Const Correo As String = "/tmp/StrTrazabilidad.Tests/correo"

    ' The mails in the pickup folder that the test .config names (SL.ClienteSmtp).
    Private Shared Function Correos() As String()
        Return If(IO.Directory.Exists(Correo), IO.Directory.GetFiles(Correo, "*.eml"), {})
    End Function

    ' Enviar por email prints the invoice to PDF and mails it to the customer's address (an .eml
    ' with the PDF lands and the invoice keeps who sent it); EDI with the branch's, the customer's
    ' and the centre's EAN codes writes the INVOIC file and the EDI date; Exportar facturas with
    ' FraVCodExport "+HKX" runs that StrSincro template, which copies the invoice into EMP2, and
    ' marks it exported.
    <Fact>
    Public Sub Lista_EmailEdiYExportacion()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CL1", Nothing, fra)
            Dim v = Function(c As String) b.Valor("SELECT " & c & " FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'")
            Dim dir = IO.Path.Combine(IO.Path.GetTempPath, "FrasHK-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(dir)
            b.Sql("UPDATE TB_TERCEROS SET EMAIL='compras@cliente1.es', EAN='8400000000011' WHERE COD_TERCERO='CL1'")
            b.Sql("UPDATE TB_CENTROS SET EDI_EanComprador='8400000000028', EDI_EanReceptorMercancia='8400000000035', EDI_EanEmisorFra='8400000000042', EDI_EanReceptorFra='8400000000059' WHERE COD_TERCERO='CL1'")
            Informe(b, "HKF", "TB_CABFACT", "COD_FACTURA")
            Parametros(b, {"FraVCodImpresion", "HKF"}, {"FraVRutaCarpetaPdf", dir}, {"Mail_SmtpServidor", "localhost"}, {"Mail_De", "fras@hk.es"},
                       {"Mail_SmtpPassword", "x"}, {"MailFraV_Para", "##EMAIL##"}, {"MailFraV_Asunto", "Factura {{COD_FRA}}"})
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("FrmDocEmail") = Sub(w) DirectCast(Base027.Ctl(w, "BBI_Enviar"), DevExpress.XtraBars.BarItem).PerformClick()
            Dim antes = Correos()
            Todas(l) : Base027.Clic(Base027.Ctl(l, "SeleccionEnviarPorEmailMenuItem"))
            Dim eml = IO.File.ReadAllText(Correos().Except(antes).Single)
            Assert.Contains("compras@cliente1.es", eml)
            Assert.Contains("Factura_" & fra.Replace("~", "_") & ".pdf", eml)
            Assert.Equal("D|ADMIN", v("ESTADO+'|'+EmailUsuario"))
            ' EDI: the file named in the save dialog.
            b.Sql("UPDATE TB_DELEGACIONES SET EAN='8400000000066' WHERE Empresa='EMP1'")
            Dim invoic = IO.Path.Combine(dir, "invoic.asc")
            b.Dialogos.Acciones("DialogForm") = Sub(d)
                                                    Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                                    Dim fd = d.GetType.GetField("owner", bf).GetValue(d)
                                                    DirectCast(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(fd), ComboBox).Text = invoic
                                                    DirectCast(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(fd), Button).PerformClick()
                                                End Sub
            Todas(l) : Base027.Clic(Base027.Ctl(l, "EdiMenuItem"))
            b.Sql("UPDATE TB_DELEGACIONES SET EAN=NULL WHERE Empresa='EMP1'")
            Dim edi = IO.File.ReadAllLines(invoic)
            Assert.StartsWith("CAB8400000000011380", edi(0))
            Assert.Contains("8400000000066", edi(0))
            Assert.Equal({"CAB", "LIN", "TOT", "TAX"}, edi.Where(Function(x) x <> "").Select(Function(x) x.Substring(0, 3)))
            Assert.NotEqual("", v("EDI_FECHA"))
            ' Exportar facturas through the StrSincro route ("+").
            b.Empresa2()
            PlantillaSincro(b, "HKX", "Facturas", "C.COD_FACTURA,C.COD_TERCERO,C.TOTAL_DIV", "TB_CABFACT C", "TB_CABFACT", "COD_FACTURA")
            Parametros(b, {"FraVCodExport", "+HKX"})
            Todas(l) : Base027.Clic(Base027.Ctl(l, "ExportarFacturasMenuItem"))
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Assert.Equal("CL1|6.05", SL.__DB.__A_Texto(e2.DimeValorCampo("SELECT COD_TERCERO+'|'+CAST(TOTAL_DIV AS VARCHAR) FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'")))
            e2.Conexion.Close()
            Assert.NotEqual("", v("FECHA_EXP"))
            b.Empresa2(False)
            Parametros(b, {"FraVCodImpresion", Nothing}, {"FraVRutaCarpetaPdf", Nothing}, {"Mail_SmtpServidor", Nothing}, {"Mail_De", Nothing},
                       {"Mail_SmtpPassword", Nothing}, {"MailFraV_Para", Nothing}, {"MailFraV_Asunto", Nothing}, {"FraVCodExport", Nothing})
            IO.Directory.Delete(dir, True)
        End Using
    End Sub

    ' With ComandoNuevoEmail "StrMail" the e-mail button opens the program's own mail form on the
    ' party's address, and Enviar there sends it (an .eml lands).
    <Fact>
    Public Sub Terceros_EmailConElFormularioPropio()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='CL2'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION, EMAIL) VALUES ('CL2', 'Cliente CL2', 'A', 'ventas@cliente2.es')")
            Parametros(b, {"ComandoNuevoEmail", "StrMail"})
            Dim f = ListaTerceros(b, "CL2")
            b.Dialogos.Acciones("frmEmail") = Sub(w)
                                                  Escribir(w, "TDe", "terceros@hk.es")
                                                  Escribir(w, "TAsunto", "Saludo al cliente")
                                                  Base027.Clic(Base027.Ctl(w, "BEnviar"))
                                              End Sub
            Dim antes = Correos()
            Base027.Clic(f.TSB_EnviarEmail)
            Dim eml = IO.File.ReadAllText(Correos().Except(antes).Single)
            Assert.Contains("ventas@cliente2.es", eml)
            Assert.Contains("Saludo al cliente", eml)
            Parametros(b, {"ComandoNuevoEmail", Nothing})
        End Using
    End Sub

    ' Opciones › Sacrificio with the Matanza_Vacuno module on (the shipped data leaves it off, and
    ' then the Vacuno check is hidden and unticked): Vacuno shows its page and option checks, and
    ' Clasificación / Crotales / Despojos / Porcino each show their panel, button or page.
    <Fact>
    Public Sub Operaciones_ChecksDeSacrificio()
        Using b As New Base027
            b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", True, "CLAVE_ACTIVACION")
            Try
                Dim op = b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core))
                Base027.Llamar(op, "FrmOperaciones_Activated", op, EventArgs.Empty)
                Dim ch = Function(n As String) DirectCast(Base027.Ctl(op, n), DevExpress.XtraEditors.CheckEdit)
                ch("ChVerSacrificio").Checked = True
                op.XtraTabC.SelectedTabPage = op.XtraTabPageOpciones
                op.XtraTabC.SelectedTabPage = op.XtraTabPageSacrificio
                For Each par In {({"ChSacVacuno", "XtraTabPageSacVacuno"}), ({"ChSacPorcino", "XtraTabPageSacPorcino"})}
                    For Each valor In {False, True}
                        ch(par(0)).Checked = valor
                        Assert.True(valor = DirectCast(Base027.Ctl(op, par(1)), DevExpress.XtraTab.XtraTabPage).PageVisible, par(0))
                    Next
                Next
                ' The Vacuno page in view (chosen anew, as a click on its tab does), so that its
                ' panels' Visible can be read.
                op.XtraTabCSacrificio.SelectedTabPage = op.XtraTabPageSacPorcino
                op.XtraTabCSacrificio.SelectedTabPage = op.XtraTabPageSacVacuno
                Base027.Pausa()
                For Each par In {({"ChSacVacunoClasificacion", "BMatVClasificacion"}), ({"ChSacVacunoCrotales", "BMatVCrotales"}), ({"ChSacVacunoDespojos", "PanelSacVacunoDespojos"})}
                    For Each valor In {False, True}
                        ch(par(0)).Checked = valor
                        Assert.True(valor = Ctrl(op, par(1)).Visible, par(0))
                    Next
                Next
                op.XtraTabC.SelectedTabPage = op.XtraTabPageOpciones
                Assert.True(Ctrl(op, "ChSacVacuno").Visible AndAlso Ctrl(op, "ChSacVacunoDespojos").Visible)
                op.Close()
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    ' Lots: Enviar por email mails the lot's file to its party, counts it sent and marks the lot
    ' with who sent it.
    <Fact>
    Public Sub Partidas_EnviarPorEmailMarcaLaPartida()
        Using b As New Base027
            Dim dir = IO.Path.Combine(IO.Path.GetTempPath, "MatV-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(dir)
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W95G'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION, EMAIL) VALUES ('W95G', 'Ganadero W95', 'A', 'ganadero@w95.es')")
            b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '2026-12-01', 'W95G', 'D')")
            Dim id = CInt(b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='W95G'"))
            Parametros(b, {"MatVRutaCarpetaPdf", dir}, {"MailMatV_Archivo", "Partida_{{ID}}.xls"}, {"Mail_SmtpServidor", "localhost"}, {"Mail_De", "matadero@hk.es"},
                       {"Mail_SmtpPassword", "x"}, {"MailMatV_Para", "##EMAIL##"})
            b.Dialogos.Acciones("FrmDocEmail") = Sub(w) DirectCast(Base027.Ctl(w, "BBI_Enviar"), DevExpress.XtraBars.BarItem).PerformClick()
            Dim lista = ""
            b.Dialogos.Acciones("FListaMensajes") = Sub(w)
                                                        lista = DirectCast(w, SW.FListaMensajes).TextoLineas()
                                                        w.Close()
                                                    End Sub
            Dim antes = Correos()
            Assert.True(b.ST.Core.Empresa.MatV.Partidas.EnviarPorEmail({id}))
            Parametros(b, {"MatVRutaCarpetaPdf", Nothing}, {"MailMatV_Archivo", Nothing}, {"Mail_SmtpServidor", Nothing}, {"Mail_De", Nothing},
                       {"Mail_SmtpPassword", Nothing}, {"MailMatV_Para", Nothing})
            IO.Directory.Delete(dir, True)
            Assert.Contains("ganadero@w95.es", IO.File.ReadAllText(Correos().Except(antes).Single))
            Assert.True(lista.Contains("1 documentos enviados") AndAlso Not lista.Contains("no puedieron"), lista)
            Assert.Equal("ADMIN", b.Valor("SELECT EmailUsuario FROM MV_Partidas WHERE Id=" & id))
        End Using
    End Sub

End Class
