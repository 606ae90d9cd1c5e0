' Each test runs one job through Manager.Mails.Ejecutar on a fresh Base. It uses Trabajo's
' defaults with a few pairs replaced to force one failure. It then reads back what went out from
' the pickup folder, the invoice states, and the job's UT_Mail columns.
Imports System.IO

''' <summary>The rules a job rests on: failed rows, no rows, an unknown id, a failing update.</summary>
Public Class ReglasTests

    <Fact>
    Public Sub FilaQueFalla_EjecutaSuUpdateKoYNoMueveLaUltimaOk()
        Using b As New Base
            ' No report: the file of F-001 is there, the one of F-002 is missing, so its mail fails.
            Dim id = b.Trabajo("Informe", "", "Enviados", 10)
            File.WriteAllText(Base.Documentos & "/Factura_F-001.pdf", "F-001")
            Dim antes = Now
            ' One failed row makes the result False, yet the other row's mail still goes out.
            Assert.False(b.Manager.Mails.Ejecutar(id))
            Assert.Contains("Subject: Factura F-001", Base.Mensajes().Single)
            Assert.Equal({"ENVIADA", "ERROR"}, {b.Estado("F-001"), b.Estado("F-002")})
            ' 10 stored plus the one mail sent gives 11; the failed row adds nothing.
            Assert.Equal(11, CInt(b.Campo(id, "Enviados")))
            Assert.Equal(DBNull.Value, b.Campo(id, "PROG_UltimaOK"))
            ' The next run is set 60 minutes after the run, so it falls between before plus 60 and
            ' after plus 60.
            Assert.InRange(CDate(b.Campo(id, "PROG_Siguiente")), antes.AddMinutes(60), Now.AddMinutes(60))
        End Using
    End Sub

    <Fact>
    Public Sub InformeQueNoSeGenera_NoEnviaElArchivoQueHabia()
        Using b As New Base
            ' The Excel report names a workbook that does not exist, so no file is produced and
            ' the stale file written next must not be sent.
            Dim id = b.Trabajo("Informe", "EXCEL:NO_EXISTE")
            File.WriteAllText(Base.Documentos & "/Factura_F-001.pdf", "viejo")
            Assert.False(b.Manager.Mails.Ejecutar(id))
            Assert.Empty(Base.Mensajes())
            ' F-001 stays PENDIENTE, so neither update ran for it.
            Assert.Equal("PENDIENTE", b.Estado("F-001"))
        End Using
    End Sub

    <Fact>
    Public Sub SinFilas_ReprogramaSinMoverLaUltimaOk()
        Using b As New Base
            ' No invoice is ANULADA, so the query returns no rows; 1440 minutes is one day.
            Dim id = b.Trabajo("SelectSql", "SELECT COD_FACTURA FROM Empresa1..TB_CABFACT WHERE Estado = 'ANULADA'", "PROG_MinutosIntervalo", 1440)
            Dim antes = Now
            ' A run with no rows still counts as success, yet PROG_UltimaOK stays null because
            ' nothing was sent.
            Assert.True(b.Manager.Mails.Ejecutar(id))
            Assert.Empty(Base.Mensajes())
            Assert.Equal(0, CInt(b.Campo(id, "Enviados")))
            Assert.Equal(DBNull.Value, b.Campo(id, "PROG_UltimaOK"))
            Assert.InRange(CDate(b.Campo(id, "PROG_Siguiente")), antes.AddDays(1), Now.AddDays(1))
        End Using
    End Sub

    <Fact>
    Public Sub IdDesconocido_NoEnviaNiReprograma()
        Using b As New Base
            Dim id = b.Trabajo()
            ' The id after the one just added has no row, so the result is False and the real
            ' job's PROG_Ultima is left untouched.
            Assert.False(b.Manager.Mails.Ejecutar(id + 1))
            Assert.Empty(Base.Mensajes())
            Assert.Equal(DBNull.Value, b.Campo(id, "PROG_Ultima"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateQueFalla_CortaElTrabajoSinReprogramarlo()
        Using b As New Base
            ' The OK update names a missing table, so it fails right after the first mail is sent.
            Dim id = b.Trabajo("UpdateSql_OK", "UPDATE Empresa1..TB_NO_EXISTE SET Estado = 'ENVIADA'")
            Assert.ThrowsAny(Of Exception)(Sub() b.Manager.Mails.Ejecutar(id))
            ' The exception leaves Ejecutar before F-002 is reached, so only F-001's mail exists
            ' and the job is not rescheduled.
            Assert.Contains("Subject: Factura F-001", Base.Mensajes().Single)
            Assert.Equal(DBNull.Value, b.Campo(id, "PROG_Ultima"))
        End Using
    End Sub
End Class
