' Runs mail jobs end to end in three ways: directly through Manager.Mails.Ejecutar, as the
' StrMail.exe process with ids on its command line, and from the FMain window's grid and button.
' Every path is checked the same way. The tests read the .eml files in a pickup folder, then the
' invoice states and the job's UT_Mail row.
Imports System.IO

''' <summary>One test a job: a job by id with its report PDF, one with its Excel file, the program with ids, FMain.</summary>
Public Class TrabajosTests

    <Fact>
    Public Sub Ejecutar_UnCorreoPorFilaConSuPdfYReprograma()
        Using b As New Base
            ' The default job selects the two PENDIENTE invoices, F-001 and F-002, so two mails go
            ' out; F-003 is already ENVIADA and is left out.
            Dim id = b.Trabajo()
            Dim antes = Now
            Assert.True(b.Manager.Mails.Ejecutar(id))
            Dim m = Base.Mensajes()
            Assert.Equal(2, m.Length)
            Assert.Contains("Subject: Factura F-001", m(0))
            ' The decoded attachment starts with %PDF, so report FRA printed the file; nothing was
            ' written there beforehand.
            Assert.StartsWith("%PDF", Base.Adjunto(m(0), "Factura_F-001.pdf"))
            Assert.Contains("Subject: Factura F-002", m(1))
            Assert.Contains("filename=Factura_F-002.pdf", m(1))
            Assert.Equal({"ENVIADA", "ENVIADA"}, {b.Estado("F-001"), b.Estado("F-002")})
            Assert.Equal(2, CInt(b.Campo(id, "Enviados")))
            Assert.InRange(CDate(b.Campo(id, "PROG_Siguiente")), antes.AddMinutes(60), Now.AddMinutes(60))
            ' A run where every row succeeds sets PROG_UltimaOK to the run time, unlike the
            ' failing cases.
            Assert.InRange(CDate(b.Campo(id, "PROG_UltimaOK")), antes, Now)
        End Using
    End Sub

    <Fact>
    Public Sub EjecutarExcel_AdjuntaElLibroYLoBorraTrasEnviar()
        Using b As New Base
            Dim archivo = Base.Documentos & "/Facturas.xls"
            ' COUNT(*) gives one row with NUM = 3, so there is a single mail with subject
            ' "Facturas (3)". The Condicion narrows the FACTURAS Excelerator query to pending
            ' invoices. The empty UpdateSql_OK means no update runs, and BorrarTrasEnvio removes
            ' the workbook once it is sent.
            Dim id = b.Trabajo("SelectSql", "SELECT COUNT(*) AS NUM FROM Empresa1..TB_CABFACT", "RutaDocumento", archivo, "Informe", "EXCEL:FACTURAS",
                               "Condicion", "Estado = 'PENDIENTE'", "UpdateSql_OK", "", "Mail_Asunto", "Facturas (##NUM##)", "BorrarTrasEnvio", True)
            Assert.True(b.Manager.Mails.Ejecutar(id))
            Dim m = Base.Mensajes().Single
            Assert.Contains("Subject: Facturas (3)", m)
            Dim libro = Base.Adjunto(m, "Facturas.xls")
            ' The workbook is spreadsheet XML text; it holds F-002 and not the ENVIADA F-003,
            ' because the Condicion was applied.
            Assert.Contains("<Worksheet", libro)
            Assert.Contains("F-002", libro)
            Assert.DoesNotContain("F-003", libro)
            ' The file is gone because BorrarTrasEnvio deleted it after sending.
            Assert.False(File.Exists(archivo))
        End Using
    End Sub

    <Fact>
    Public Sub Programa_EjecutaCadaIdYSaltaLosVaciosYNoNumericos()
        Using b As New Base
            Dim facturas = b.Trabajo()
            ' This job has no document and no report, so its one row becomes one mail with only
            ' the count in its subject.
            Dim listado = b.Trabajo("Mail", "LISTADO", "SelectSql", "SELECT COUNT(*) AS NUM FROM Empresa1..TB_CABFACT", "RutaDocumento", "", "Informe", "", "UpdateSql_OK", "", "Mail_Asunto", "Facturas (##NUM##)")
            ' This job is not passed to the process, so it must stay unrun.
            Dim otro = b.Trabajo("Mail", "OTRO")
            Dim carpeta = "/tmp/StrMail-mail"
            ' The process's mail is read from this folder, not Base.Correo, so the folder is
            ' cleared first and holds only this run's messages.
            If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
            Dim bin = AppDomain.CurrentDomain.BaseDirectory
            ' The arguments are an empty string, "abc", and the two ids; the first two must be
            ' skipped without stopping the run.
            Dim p = Process.Start(New ProcessStartInfo("mono", $"StrMail.exe """" abc {facturas} {listado}") With {.WorkingDirectory = bin, .UseShellExecute = False})
            ' With no id run, FMain would open and the program would not end.
            If Not p.WaitForExit(90000) Then p.Kill()
            Assert.True(p.HasExited)
            ' Two invoice mails plus one count mail gives 3.
            Assert.Equal(3, Base.Mensajes(carpeta).Length)
            Assert.Equal(2, CInt(b.Campo(facturas, "Enviados")))
            Assert.Equal(1, CInt(b.Campo(listado, "Enviados")))
            Assert.Equal(DBNull.Value, b.Campo(otro, "PROG_Ultima"))
        End Using
    End Sub

    <Fact>
    Public Sub FMain_ListaLosTrabajosYEjecutaElElegido()
        Using b As New Base
            Dim facturas = b.Trabajo()
            Dim listado = b.Trabajo("Mail", "LISTADO", "SelectSql", "SELECT COUNT(*) AS NUM FROM Empresa1..TB_CABFACT", "RutaDocumento", "", "Informe", "", "UpdateSql_OK", "", "Mail_Asunto", "Facturas (##NUM##)")
            ' The window gets the same Manager, so it lists the jobs this test just added.
            Using f As New FMain(b.Manager)
                f.Show()
                Application.DoEvents()
                Dim grid = CType(f.Controls.Find("GrdMails", True).Single, DataGridView)
                ' The grid lists both jobs, in the order they were added.
                Assert.Equal({"FACTURAS", "LISTADO"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Mail").Value.ToString).ToArray)
                grid.CurrentCell = grid.Rows(1).Cells("Mail")
                ' Only the selected row, LISTADO, is run.
                CType(f.Controls.Find("BEjecutar", True).Single, Button).PerformClick()
                Assert.Contains("Subject: Facturas (3)", Base.Mensajes().Single)
                Assert.Equal("LISTADO: enviado", f.Controls.Find("LResultado", True).Single.Text)
                ' The grid row is refreshed with the new count of 1.
                Assert.Equal(1, CInt(grid.Rows(1).Cells("Enviados").Value))
                ' The unselected job keeps a null PROG_Ultima.
                Assert.Equal(DBNull.Value, b.Campo(facturas, "PROG_Ultima"))
            End Using
        End Using
    End Sub
End Class
