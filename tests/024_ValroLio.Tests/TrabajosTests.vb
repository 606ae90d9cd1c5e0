' Drives each job of the attendance program the way its screens and processes start it, each test
' on a fresh Base. Turnstile accesses and clock marks are seeded, imported, processed into daily
' jornadas and then read back with SQL. Modal windows are answered by handlers registered with
' b.Responder or b.Aceptar before the click that opens them, because that click only returns once
' the window closes. DiaConUnMarcajeDeMenos is the shared setup for a day left Pendiente. The
' messages shown along the way are collected in b.Mensajes and compared in order.
Imports System.IO

''' <summary>One test per job of ValroLio, each started where the program starts it.</summary>
Public Class TrabajosTests

    ''' <summary>E001 passes the turnstile in and out but misses the last clock-out: the day stays Pendiente.</summary>
    Friend Shared Sub DiaConUnMarcajeDeMenos(b As Base, d As Date)
        ' Only three marks are made for the day: in at 08:00, out at 12:00 and in at 12:30, with
        ' no closing out, so the last tramo never ends. The accesses at 07:55 and 16:10 frame the
        ' day.
        b.Empleado("E001")
        b.Acceso("E001", d, "07:55", "E") : b.Acceso("E001", d, "16:10", "S")
        b.Marcaje("E001", d, "08:00", "E") : b.Marcaje("E001", d, "12:00", "S") : b.Marcaje("E001", d, "12:30", "E")
        ' Accesses and marks are imported before Procesar_MarcajesConAcceso runs, because
        ' processing works on the imported rows of the same date range.
        b.Fichajes.Accesos.ImportarAdv(d, d)
        b.Fichajes.Marcajes.ImportarAdv(d, d)
        b.Fichajes.Jornadas.Procesar_MarcajesConAcceso(d, d)
    End Sub

    <Fact>
    Public Sub ElMenuAbreElMaestroDeJornadas()
        Using b As New Base
            Dim main As New FrmMain(b.Fichajes)
            main.Show()
            ' Lets the main window handle its pending messages before a child form is launched
            ' into it.
            Application.DoEvents()
            ' The branch is looked up by its name, so the test does not depend on its numeric id.
            ' Launching it must also leave exactly one row in S_AuditoriaRamas.
            b.Fichajes.Auth.LanzarFormulario(CInt(b.Valor("SELECT IdRama FROM S_Ramas WHERE Nombre = 'Maestro de jornadas'")))
            Assert.IsType(Of FrmMaestro_Jornadas)(main.ActiveMdiChild)
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM S_AuditoriaRamas"))
        End Using
    End Sub

    <Fact>
    Public Sub ImportaMarcajesYAccesosDeAdvanced()
        Using b As New Base
            Dim d = b.Lunes
            b.Acceso("E001", d, "07:55", "E") : b.Acceso("E001", d, "16:10", "S")
            b.Marcaje("E001", d, "08:00", "E") : b.Marcaje("E001", d, "16:05", "S")
            b.Marcaje("E004", d, "09:00", "E")
            ' E004's card is lent to E003 from the start of the day for twelve hours, which covers
            ' the 09:00 mark made with it.
            b.Db.NuevoRegistro("RH_TarjetasPrestamo", {"EmpleadoPrestamo", "Empleado", "FechaPrestamo", "FechaDevolucion"}, {"E004", "E003", d, d.AddHours(12)})
            ' Both imports run twice over the same day. The counts below stay at two, so a second
            ' import adds no duplicate rows.
            For i = 1 To 2
                Assert.True(b.Fichajes.Accesos.ImportarAdv(d, d))
                Assert.True(b.Fichajes.Marcajes.ImportarAdv(d, d))
            Next
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM RH_AccesosDet WHERE Productor = 'E001' AND Estado = 'Insertado' AND Origen = 'Auto'"))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM RH_MarcajesDet WHERE Productor = 'E001' AND Estado = 'Insertado' AND Origen = 'Auto'"))
            ' The mark made with the lent card is stored under the borrower, E003, with an
            ' observation that names the card.
            Assert.Equal("Tarjeta Préstamo = 'E004'", b.Valor("SELECT Observacion FROM RH_MarcajesDet WHERE Productor = 'E003'"))
        End Using
    End Sub

    <Fact>
    Public Sub ProcesaLosMarcajesDesdeLaPantallaDeJornadas()
        Using b As New Base
            b.Empleado("E001")
            ' Terminal 4001 is registered with structure PROD, which later shows up as the entry
            ' structure of the jornada's marks.
            b.Terminal(4001, "PROD")
            Dim d = b.Lunes
            b.Acceso("E001", d, "07:55", "E") : b.Acceso("E001", d, "16:10", "S")
            b.Marcaje("E001", d, "08:00", "E") : b.Marcaje("E001", d, "12:00", "S") : b.Marcaje("E001", d, "12:30", "E") : b.Marcaje("E001", d, "16:05", "S")
            Dim f = b.Fichajes.Jornadas.WinForm_Maestro(Nothing, "")
            f.Show()
            ' The date window asks for the range. Both ends are set to the one Monday, so only
            ' that day is processed.
            b.Responder(Of TBF_IntervaloFechas)(Sub(i)
                                                    For Each c In {"ce_FechaDesde", "ce_FechaHasta"} ' typed, Aceptar clicked with the cursor still in the box
                                                        i.Controls.Find(c, True).First.Text = d.ToString("d")
                                                    Next
                                                    Base.Pulsar(i, "Aceptar")
                                                End Sub)
            b.Responder(Of TBF_OpcionesMultiples)(Sub(o)
                                                     Application.DoEvents() ' painted, its bar at the right
                                                     Base.Pulsar(o, "Aceptar")
                                                 End Sub)
            ' All answers are registered before Procesar marcajes is pressed, since the windows it
            ' opens are modal and the click only returns once they close.
            b.Aceptar()
            Base.Pulsar(f, "Procesar marcajes")
            Assert.Equal({"Procesos realizados correctamente"}, b.Mensajes)
            Dim j = b.Jornada("E001", d)
            Assert.Equal("Definitivo", j("Estado"))
            ' Four marks make two tramos: 08:00 to 12:00 and 12:30 to 16:05.
            Assert.Equal(2, CInt(j("NumTramos")))
            ' Worked: 08:00 to 12:00 is 4 h, and 12:30 to 16:05 is 3 h 35 min, or 3.583 h.
            ' Together they make 7.583 h, stored as 7.58.
            Assert.Equal(7.58D, CDec(j("HorasJornada")))
            ' Three of the jornada's four marks carry PROD as their entry structure.
            Assert.Equal("3", b.Valor("SELECT COUNT(*) FROM RH_JornadasMarcajes WHERE EstructuraEntrada = 'PROD' AND IdJornada = " & j("IdJornada").ToString))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM RH_JornadasAccesos WHERE IdJornada = " & j("IdJornada").ToString))
            ' Every imported mark moves to estado Ok once it is processed.
            Assert.Equal("4", b.Valor("SELECT COUNT(*) FROM RH_MarcajesDet WHERE Estado = 'Ok'"))
        End Using
    End Sub

    <Fact>
    Public Sub UnMarcajeGrabadoAManoCompletaLaJornadaAlReprocesarla()
        Using b As New Base
            Dim d = b.Lunes
            DiaConUnMarcajeDeMenos(b, d)
            Dim j = b.Jornada("E001", d)
            Assert.Equal("Pendiente", j("Estado"))
            ' drJornada tells the manual entry which jornada the new mark belongs to; the
            ' IdJornada check below depends on it.
            b.Fichajes.Marcajes.drJornada = j
            b.Responder(Of NorsaNia.FEdicion)(Sub(e)
                                                  CType(e.DimeControl("Fecha"), DevExpress.XtraEditors.BaseEdit).EditValue = d
                                                  ' Only the time part of Hora is used. Today plus
                                                  ' 16:05 is stored as the jornada's own day at 16:05,
                                                  ' as the Hora check shows.
                                                  CType(e.DimeControl("Hora"), DevExpress.XtraEditors.BaseEdit).EditValue = Today.AddHours(16).AddMinutes(5)
                                                  CType(e.DimeControl("TipoMov"), DevExpress.XtraEditors.BaseEdit).EditValue = "S"
                                                  CType(e.DimeControl("Empresa"), DevExpress.XtraEditors.BaseEdit).EditValue = 6
                                                  Base.Pulsar(e, "(F3) Aceptar")
                                              End Sub)
            ' The responder fills the fields and presses (F3) Aceptar, so the new-mark window
            ' returns OK.
            Assert.Equal(DialogResult.OK, b.Fichajes.Marcajes.WinPantallaNuevo())
            ' The Manual row is the one just written, while the imported rows have origin Auto.
            Dim m = b.Fichajes.Marcajes.DataRow_C("Origen = 'Manual'", False)
            Assert.Equal(d.AddHours(16).AddMinutes(5), CDate(m("Hora")))
            Assert.Equal("E001", m("Productor"))
            Assert.Equal(CInt(j("IdJornada")), CInt(m("IdJornada")))
            ' With the fourth mark the day has the same marks as the full day in the processing
            ' test, so it ends Definitivo with the same 7.58 hours.
            Assert.True(b.Fichajes.Jornadas.ReprocesarJornada(j))
            j = b.Jornada("E001", d)
            Assert.Equal("Definitivo", j("Estado"))
            Assert.Equal(7.58D, CDec(j("HorasJornada")))
        End Using
    End Sub

    <Fact>
    Public Sub RellenaLaPrevisionYCambiaElHorarioDeUnDia()
        Using b As New Base
            b.Empleado("E001")
            Dim f = b.Fichajes.Jornadas.WinForm_Maestro(Nothing, "")
            f.Show()
            ' Worked: on a Monday (DayOfWeek 1), (1 + 6) Mod 7 = 0, so 6 - 0 + 7 = 13 days ahead,
            ' which is a Sunday. From any day the result is the Sunday 7 to 13 days ahead.
            Dim sabado = Today.AddDays(6 - (Today.DayOfWeek + 6) Mod 7 + 7)
            ' The range runs from five days before that day to one day after it, seven days in
            ' all, which matches the seven rows counted below.
            b.Intervalo(sabado.AddDays(-5), sabado.AddDays(1))
            b.Aceptar()
            Base.Pulsar(f, "Rellenar previsión")
            Assert.Equal("Previsto", b.Jornada("E001", sabado.AddDays(-1))("Estado"))
            Assert.Equal("Descanso", b.Jornada("E001", sabado)("TipoJornada"))
            Assert.Equal("7", b.Valor("SELECT COUNT(*) FROM RH_JORNADAS"))
            ' Sets the grid's end date to the last filled day before the row is selected.
            CType(f.Controls.Find("ce_FechaHasta", True)(0), DevExpress.XtraEditors.DateEdit).DateTime = sabado.AddDays(1)
            Dim viernes = CInt(b.Jornada("E001", sabado.AddDays(-1))("IdJornada"))
            Base.Seleccionar(f, "IdJornada", viernes)
            ' The new schedule for that day runs from 06:00 to 14:00, and the stored
            ' CalendarioDesde must match its start.
            b.Intervalo(sabado.AddDays(-1).AddHours(6), sabado.AddDays(-1).AddHours(14))
            b.Aceptar()
            Base.Pulsar(f, "Modificar horario")
            Dim j = b.Fichajes.Jornadas.DataRow(viernes, False)
            Assert.Equal("MODIFICADO", j("Calendario"))
            Assert.Equal(sabado.AddDays(-1).AddHours(6), CDate(j("CalendarioDesde")))
            Assert.Equal({"Previsión rellenada con éxito.", "Horario modificado con éxito."}, b.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub MarcaUnaJornadaDefinitivaYDespuesPendiente()
        Using b As New Base
            Dim d = b.Lunes
            DiaConUnMarcajeDeMenos(b, d)
            Dim id = CInt(b.Jornada("E001", d)("IdJornada"))
            Dim f = b.Fichajes.Jornadas.WinForm_Maestro(Nothing, "")
            f.Show()
            CType(f.Controls.Find("ce_FechaDesde", True)(0), DevExpress.XtraEditors.DateEdit).DateTime = d
            Base.Seleccionar(f, "IdJornada", id)
            ' Two answers are queued before the menu is used: Yes to the confirmation, then an
            ' acceptance.
            b.Aceptar(DialogResult.Yes) : b.Aceptar()
            Base.PulsarMenu(f.Bar_BSI_Actual, "Marcar Definitivo")
            Assert.Equal("Definitivo", b.Fichajes.Jornadas.DataRow(id, False)("Estado"))
            ' Marking the day Definitivo moves its errors to Acusado. The DISTINCT query expects
            ' all of them to share that one estado.
            Assert.Equal("Acusado", b.Valor("SELECT DISTINCT Estado FROM RH_ERRORES WHERE IdJornada = " & id))
            b.Aceptar(DialogResult.Yes) : b.Aceptar()
            Base.PulsarMenu(f.Bar_BSI_Actual, "Marcar Pendiente")
            Assert.Equal("Pendiente", b.Fichajes.Jornadas.DataRow(id, False)("Estado"))
            ' Marking the day Pendiente again returns its errors to Pendiente.
            Assert.Equal("Pendiente", b.Valor("SELECT DISTINCT Estado FROM RH_ERRORES WHERE IdJornada = " & id))
        End Using
    End Sub

    <Fact>
    Public Sub MarcaDefinitivaLaJornadaSeleccionadaAunqueElCursorEsteEnOtra()
        Using b As New Base
            b.Empleado("E001")
            Dim d = b.Lunes
            For Each x In {d, d.AddDays(1)}
                b.Acceso("E001", x, "07:55", "E") : b.Acceso("E001", x, "16:10", "S")
                b.Marcaje("E001", x, "08:00", "E") : b.Marcaje("E001", x, "12:00", "S") : b.Marcaje("E001", x, "12:30", "E")
            Next
            b.Fichajes.Accesos.ImportarAdv(d, d.AddDays(1))
            b.Fichajes.Marcajes.ImportarAdv(d, d.AddDays(1))
            b.Fichajes.Jornadas.Procesar_MarcajesConAcceso(d, d.AddDays(1))
            Dim lunes = CInt(b.Jornada("E001", d)("IdJornada")), martes = CInt(b.Jornada("E001", d.AddDays(1))("IdJornada"))
            Dim f = b.Fichajes.Jornadas.WinForm_Maestro(Nothing, "")
            f.Show()
            CType(f.Controls.Find("ce_FechaDesde", True)(0), DevExpress.XtraEditors.DateEdit).DateTime = d
            Dim v = f.StrGrid.GridV
            ' Finds the grid row handle of a jornada by its IdJornada; First fails the test if the
            ' row is not listed.
            Dim fila = Function(id As Integer) Enumerable.Range(0, v.RowCount).First(Function(h) CInt(v.GetRowCellValue(h, "IdJornada")) = id)
            ' The focused row is Monday while the only selected row is Tuesday. The selection menu
            ' must act on the selection and leave Monday Pendiente.
            v.FocusedRowHandle = fila(lunes)
            v.ClearSelection()
            v.SelectRow(fila(martes))
            b.Aceptar(DialogResult.Yes) : b.Aceptar()
            Base.PulsarMenu(f.Bar_BSI_Seleccion, "Marcar Definitivo")
            Assert.Equal("Definitivo", b.Fichajes.Jornadas.DataRow(martes, False)("Estado"))
            Assert.Equal("Pendiente", b.Fichajes.Jornadas.DataRow(lunes, False)("Estado"))
        End Using
    End Sub

    <Fact>
    Public Sub ImportaLosFichajesDeLosTerminalesDeInspeccion()
        Using b As New Base
            Dim d = b.Lunes
            ' Two accesses are made on terminals 4132 and 4133 and one on the default terminal.
            ' Only the first two are expected in RH_Inspecciones.
            b.Acceso("E003", d, "10:00", "E", 4132) : b.Acceso("E003", d, "10:20", "S", 4133)
            b.Acceso("E003", d, "07:55", "E")
            Dim ins As New __Inspecciones(b.Fichajes)
            Dim f = ins.WinForm_Maestro(Nothing, "")
            f.Show()
            ' Importing twice over the same day still leaves one row per terminal, as the two-item
            ' result shows.
            For i = 1 To 2
                b.Intervalo(d, d)
                b.Aceptar()
                Base.Pulsar(f, "Importar fichajes")
            Next
            Assert.Equal({"Fichajes importados correctamente", "Fichajes importados correctamente"}, b.Mensajes)
            ' group_concat over the sorted subquery returns the terminals as one comma-separated
            ' string.
            Assert.Equal("4132,4133", b.Valor("SELECT group_concat(Terminal, ',') FROM (SELECT Terminal FROM RH_Inspecciones WHERE Productor = 'E003' AND Origen = 'Auto' ORDER BY Terminal)"))
        End Using
    End Sub

    <Fact>
    Public Sub DevuelveUnaTarjetaPrestadaYAnulaLaDevolucion()
        Using b As New Base
            Dim tp As New __TarjetasPrestamo(b.Fichajes)
            ' Nuevo returns the new loan's id, and the loan is created with no return date.
            Dim id = CInt(tp.Nuevo({"EmpleadoPrestamo", "Empleado", "FechaPrestamo"}, {"E004", "E003", Today}))
            Dim f = tp.WinForm_Maestro(Nothing, "")
            f.Show()
            ' The filter shows only loans that are still pending return.
            CType(f.Controls.Find("chk_PendientesDevolucion", True)(0), DevExpress.XtraEditors.CheckEdit).Checked = True
            Base.Seleccionar(f, "IdPrestamo", id)
            Dim vuelta = Today.AddHours(1)
            ' The Devolución prompt asks for the return date in its editor. The handler enters
            ' 01:00 today and confirms.
            b.Responder(Of DevExpress.XtraEditors.XtraMessageBoxForm)(Sub(x)
                                                                         CType(x.Editor, DevExpress.XtraEditors.BaseEdit).EditValue = vuelta
                                                                         x.DialogResult = DialogResult.OK
                                                                     End Sub)
            b.Aceptar()
            Base.PulsarMenu(f.Bar_BSI_Actual, "Devolución")
            Assert.Equal(vuelta, CDate(tp.DataRow(id, False)("FechaDevolucion")))
            ' Once returned, the loan drops out of the pending filter and the grid is left empty.
            Assert.Equal(0, f.StrGrid.GridV.RowCount)
            ' Clearing the filter lists the loan again so it can be selected for the annulment.
            CType(f.Controls.Find("chk_PendientesDevolucion", True)(0), DevExpress.XtraEditors.CheckEdit).Checked = False
            Base.Seleccionar(f, "IdPrestamo", id)
            b.Aceptar(DialogResult.Yes) : b.Aceptar()
            Base.PulsarMenu(f.Bar_BSI_Actual, "Anular devolución")
            Assert.True(IsDBNull(tp.DataRow(id, False)("FechaDevolucion")))
            ' The annulment asks for confirmation between the two success messages.
            Assert.Equal({"Registro actualizado correctamente", "¿Está seguro de que desea anular la devolución del registro seleccionado?", "Registro actualizado correctamente"}, b.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub ElProcesoDiarioTrabajaLosUltimosDiasYEnviaElResumen()
        Using b As New Base
            Dim buzon = "/tmp/ValroLio.Tests-mail"
            ' Emptying the mail folder first lets Single find the one message this run writes.
            If Directory.Exists(buzon) Then Directory.Delete(buzon, True)
            b.Empleado("E001")
            Dim ayer = Today.AddDays(-1)
            b.Acceso("E001", ayer, "07:55", "E") : b.Acceso("E001", ayer, "16:10", "S")
            b.Marcaje("E001", ayer, "08:00", "E") : b.Marcaje("E001", ayer, "16:05", "S")
            ' The daily process handles yesterday's marks and also fills the previsión ahead, as
            ' the checks on yesterday and on ten days ahead show.
            b.Fichajes.Jornadas.ProcesarMarcajesDI()
            Dim eml = File.ReadAllText(Directory.GetFiles(buzon, "*.eml").Single)
            Assert.Contains("Subject: ProcesarMarcajesDI - Tareas realizadas correctamente", eml)
            Assert.Contains("To: soporte@localhost, desarrollo@localhost", eml)
            ' The body starts after the first blank line, which separates it from the headers. It
            ' is Base64 text decoded as UTF-8.
            Dim cuerpo = Text.Encoding.UTF8.GetString(Convert.FromBase64String(eml.Substring(eml.IndexOf(vbCrLf & vbCrLf)).Trim))
            Assert.Contains("(8/8) Revisión de JORNADAS DE DESCANSO", cuerpo)
            Assert.Contains("Generación de la PREVISIÓN", cuerpo)
            Assert.Equal("Definitivo", b.Jornada("E001", ayer)("Estado"))
            Assert.Equal("Previsto", b.Jornada("E001", Today.AddDays(10))("Estado"))
        End Using
    End Sub

End Class
