' Checks the rules that workday processing rests on: how clock-ins become a workday, and how
' incidences, holidays, the hour bank, missing contracts and rest days change it, plus the error
' paths. Most tests build a fresh Base, seed employees and Advanced clock-ins through its helpers,
' run `ImportarAdv` and then one `Procesar_` step of `Fichajes.Jornadas`, and read back the
' workday row and its error and link tables. The import must run before the processing, because
' processing works on the imported detail rows, not on Advanced. One test needs no database at
' all.
Imports System.IO

''' <summary>The rules the jobs rest on: how a workday is built, incidences, holidays and the hour bank, and the error paths.</summary>
Public Class ReglasTests

    ''' <summary>
    ''' Imports and processes only day d, so clock-ins on neighbouring days are not brought in.
    ''' Types alternate by position: even index is an entry and odd is an exit, so
    ''' "08:00","12:00","12:30","16:30" gives E,S,E,S. With no times it just imports and processes
    ''' the clock-ins already written for d.
    ''' </summary>
    Private Shared Function Dia(b As Base, empleado As String, d As Date, ParamArray marcajes As String()) As DataRow
        For i = 0 To marcajes.Length - 1
            b.Marcaje(empleado, d, marcajes(i), If(i Mod 2 = 0, "E", "S"))
        Next
        b.Fichajes.Marcajes.ImportarAdv(d, d)
        b.Fichajes.Jornadas.Procesar_MarcajesSinAcceso(d, d)
        Return b.Jornada(empleado, d)
    End Function

    <Fact>
    Public Sub NiSeImportaNiSeProcesaElDiaDeHoy()
        ' Today is refused by every step: the import throws, and each processing call returns
        ' False. A range that also covers yesterday is refused as a whole. Nothing reaches
        ' `RH_MarcajesDet`.
        Using b As New Base
            b.Empleado("E001")
            b.Marcaje("E001", Today, "08:00", "E")
            Assert.ThrowsAny(Of Exception)(Function() b.Fichajes.Marcajes.ImportarAdv(Today, Today))
            Assert.False(b.Fichajes.Jornadas.Procesar_MarcajesConAcceso(Today, Today))
            Assert.False(b.Fichajes.Jornadas.Procesar_MarcajesSinAcceso(Today.AddDays(-1), Today))
            b.Fichajes.Jornadas.RellenarPrevision(Today, Today)
            Assert.False(b.Fichajes.Jornadas.ReprocesarJornada(b.Jornada("E001", Today)))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM RH_MarcajesDet"))
        End Using
    End Sub

    <Fact>
    Public Sub MasDeDiezHorasDejanLaJornadaPendiente()
        ' 07:00 to 18:00 is 11 hours, which leaves the day pending with a "Marcajes" error that
        ' also stands as a pending row in `RH_ERRORES`.
        Using b As New Base
            b.Empleado("E001")
            Dim j = Dia(b, "E001", b.Lunes, "07:00", "18:00")
            Assert.Equal("Pendiente", j("Estado"))
            Assert.Equal("Exceso Horas", j("TipoMotivo"))
            Assert.Equal("Marcajes", j("Errores"))
            Assert.Equal("Marcajes", b.Valor("SELECT ErrorCod FROM RH_ERRORES WHERE Estado = 'Pendiente' AND IdJornada = " & j("IdJornada").ToString))
            ' 08:00-12:00 plus 12:30-16:30 gives 4 + 4 = 8 hours, and the 12:00-12:30 gap gives
            ' 0.5 hours of break.
            j = Dia(b, "E001", b.Lunes.AddDays(1), "08:00", "12:00", "12:30", "16:30")
            Assert.Equal("Definitivo", j("Estado"))
            Assert.Equal(8D, CDec(j("HorasJornada")))
            ' Without turnstile accesses the exit-to-entry pair of the same day is the break.
            Assert.Equal(2, CInt(j("NumTramos")))
            Assert.Equal(1, CInt(j("NumDescansos")))
            Assert.Equal(0.5D, CDec(j("HorasDescanso")))
            Assert.Equal("Teletrabajo", j("Motivo"))
        End Using
    End Sub

    <Fact>
    Public Sub DosEntradasSeguidasDejanLaJornadaPendiente()
        Using b As New Base
            b.Empleado("E001")
            Dim d = b.Lunes
            ' Two entries in a row, with no exit between them, make the sequence E,E,S.
            b.Marcaje("E001", d, "08:00", "E") : b.Marcaje("E001", d, "12:30", "E") : b.Marcaje("E001", d, "16:30", "S")
            b.Fichajes.Marcajes.ImportarAdv(d, d)
            b.Fichajes.Jornadas.Procesar_MarcajesSinAcceso(d, d)
            Dim j = b.Jornada("E001", d)
            Assert.Equal("Pendiente|Tipo Marcaje|Marcajes", String.Join("|", j("Estado"), j("TipoMotivo"), j("Errores")))
        End Using
    End Sub

    <Fact>
    Public Sub UnTurnoDeNocheNoTieneDescansoEntreSalidaYEntrada()
        ' The import spans three days so that both night pairs are stored, but only day d is
        ' processed. The pair from 22:00 of the previous day to 06:00 of d is what counts for d: 8
        ' hours, with its exit at 06:00. The 16 hours from 06:00 to 22:00 are not taken as a
        ' break.
        Using b As New Base
            b.Empleado("E001")
            Dim d = b.Lunes.AddDays(1)
            b.Marcaje("E001", d.AddDays(-1), "22:00", "E")
            b.Marcaje("E001", d, "06:00", "S") : b.Marcaje("E001", d, "22:00", "E")
            b.Marcaje("E001", d.AddDays(1), "06:00", "S")
            b.Fichajes.Marcajes.ImportarAdv(d.AddDays(-1), d.AddDays(1))
            b.Fichajes.Jornadas.Procesar_MarcajesSinAcceso(d, d)
            Dim j = b.Jornada("E001", d)
            Assert.Equal("Definitivo", j("Estado"))
            Assert.Equal(8D, CDec(j("HorasJornada")))
            Assert.Equal(0D, CDec(j("HorasDescanso")))
            Assert.Equal(d.AddHours(6), CDate(j("MarcajeSalida")))
        End Using
    End Sub

    <Fact>
    Public Sub UnaJornadaDefinitivaNoCambiaAlProcesarDeNuevo()
        Using b As New Base
            b.Empleado("E001")
            Dim j = Dia(b, "E001", b.Lunes, "08:00", "16:00")
            Assert.Equal("Definitivo", j("Estado"))
            ' The new 17:00-18:00 pair on a day already Definitivo leaves its 8 hours and its
            ' single link unchanged. The two new clock-ins stay with no workday.
            j = Dia(b, "E001", b.Lunes, "17:00", "18:00")
            Assert.Equal(8D, CDec(j("HorasJornada")))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM RH_JornadasMarcajes"))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM RH_MarcajesDet WHERE IdJornada IS NULL"))
        End Using
    End Sub

    <Fact>
    Public Sub VolverAPrevistoDesligaLosMarcajes()
        Using b As New Base
            b.Empleado("E001")
            ' The day starts pending, at 11 hours, so there are errors and links to remove.
            Dim j = Dia(b, "E001", b.Lunes, "07:00", "18:00")
            Assert.True(b.Fichajes.Jornadas.CambiarEstado(CInt(j("IdJornada")), __Jornadas.EnumEstados.Previsto))
            j = b.Jornada("E001", b.Lunes)
            Assert.Equal("Previsto", j("Estado"))
            Assert.True(IsDBNull(j("HorasJornada")))
            ' The two counts are joined as text, so "00" means no links and no errors remain. The
            ' clock-ins go back to Insertado with no workday.
            Assert.Equal("00", b.Valor("SELECT COUNT(*) FROM RH_JornadasMarcajes") & b.Valor("SELECT COUNT(*) FROM RH_ERRORES"))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM RH_MarcajesDet WHERE IdJornada IS NULL AND Estado = 'Insertado'"))
        End Using
    End Sub

    <Fact>
    Public Sub LasJornadasSinContratoQuedanPendientesOSeBorran()
        Using b As New Base
            ' E004 leaves on the Monday, so the Monday is still within contract and the later days
            ' are not.
            b.Empleado("E004", b.Lunes)
            b.Fichajes.Jornadas.Nuevo({"Empleado", "Fecha", "Estado", "Calendario"}, {"E004", b.Lunes.AddDays(2), "Previsto", "CAL1"})
            b.Fichajes.Jornadas.Nuevo({"Empleado", "Fecha", "Estado", "Calendario"}, {"E004", Today.AddDays(2), "Previsto", "CAL1"})
            b.Fichajes.Jornadas.Nuevo({"Empleado", "Fecha", "Estado", "Calendario"}, {"E004", b.Lunes, "Previsto", "CAL1"})
            ' The range reaches past today so that the future row is included. The past day after
            ' the leave date becomes pending with a SinContrato error and no calendar. The future
            ' day is deleted. The leave day itself stays Previsto.
            Assert.True(b.Fichajes.Jornadas.Procesar_JornadasSinContrato(b.Lunes, Today.AddDays(5)))
            Dim j = b.Jornada("E004", b.Lunes.AddDays(2))
            Assert.Equal("Pendiente", j("Estado"))
            Assert.Equal("SinContrato", j("Errores"))
            Assert.True(IsDBNull(j("Calendario")))
            Assert.Null(b.Jornada("E004", Today.AddDays(2)))
            Assert.Equal("Previsto", b.Jornada("E004", b.Lunes)("Estado"))
        End Using
    End Sub

    <Fact>
    Public Sub UnaBajaConMarcajesEsAbsentismoConError()
        Using b As New Base
            b.Empleado("E003")
            Dim d = b.Lunes
            ' The Monday is first made a worked, Definitivo 8-hour day, before the absence
            ' covering it and the next day is recorded.
            Dia(b, "E003", d, "08:00", "16:00")
            b.Db.NuevoRegistro("RH_TiposIncidencia", {"TipoIncidencia", "Descripcion", "Absentismo"}, {"IT", "Incapacidad temporal", 1})
            b.Db.NuevoRegistro("RH_Incidencias", {"Empleado", "Descripcion", "TipoIncidencia", "FechaInicio", "FechaFin"}, {"E003", "Baja", "IT", d, d.AddDays(1)})
            Assert.True(b.Fichajes.Jornadas.Procesar_Incidencias(d, d.AddDays(1)))
            Dim j = b.Jornada("E003", d)
            ' A worked day under an absence incidence turns into rest and absence and gets an
            ' "Incidencias" error. The next day has no clock-ins and shows the incidence type as
            ' its reason. Both days get an automatic link to the incidence.
            Assert.Equal("Descanso|Absentismo|Absent. & Marcaje|Incidencias", String.Join("|", j("TipoJornada"), j("Motivo"), j("TipoMotivo"), j("Errores")))
            j = b.Jornada("E003", d.AddDays(1))
            Assert.Equal("Pendiente|Descanso|Absentismo|IT", String.Join("|", j("Estado"), j("TipoJornada"), j("Motivo"), j("TipoMotivo")))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM RH_JornadasIncidencias WHERE Origen = 'Auto'"))
        End Using
    End Sub

    <Fact>
    Public Sub UnaBajaConMarcajesSigueTeniendoErrorAlCompletarLosMarcajes()
        Using b As New Base
            b.Empleado("E003")
            Dim d = b.Lunes
            ' E,S,S has two exits in a row, so the day starts pending before the absence is added.
            b.Marcaje("E003", d, "08:00", "E") : b.Marcaje("E003", d, "12:00", "S") : b.Marcaje("E003", d, "16:30", "S")
            Assert.Equal("Pendiente", Dia(b, "E003", d)("Estado"))
            b.Db.NuevoRegistro("RH_TiposIncidencia", {"TipoIncidencia", "Descripcion", "Absentismo"}, {"IT", "Incapacidad temporal", 1})
            b.Db.NuevoRegistro("RH_Incidencias", {"Empleado", "Descripcion", "TipoIncidencia", "FechaInicio", "FechaFin"}, {"E003", "Baja", "IT", d, d})
            Assert.True(b.Fichajes.Jornadas.Procesar_Incidencias(d, d))
            ' The missing clock-in arrives; the absence with clock-ins is still to be settled.
            b.Marcaje("E003", d, "12:30", "E")
            b.Fichajes.Marcajes.ImportarAdv(d, d)
            b.Fichajes.Jornadas.Procesar_MarcajesSinAcceso(d, d)
            Dim j = b.Jornada("E003", d)
            Assert.Equal("Pendiente|Incidencias", String.Join("|", j("Estado"), j("Errores")))
        End Using
    End Sub

    <Fact>
    Public Sub VacacionesYBolsaDeHoras()
        Using b As New Base
            b.Empleado("E002")
            Dim d = b.Lunes
            ' Writes one request of type V (holiday) or B (hour bank) for E002, dated f, for n
            ' units.
            Dim sol = Sub(tipo As String, f As Date, n As Decimal) b.Db.NuevoRegistro("RH_MovVacacionesBolsa", {"Empleado", "Tipo", "Concepto", "Fecha", "Numero"}, {"E002", tipo, "Solicitud", f, n})
            sol("V", d, 1)
            ' Two holiday requests for the same day give the excess case.
            sol("V", d.AddDays(1), 1) : sol("V", d.AddDays(1), 1)
            ' Six hours worked plus the 2 hours of bank on that day make up the calendar's 8
            ' hours, so the day settles as Laboral.
            Dia(b, "E002", d.AddDays(2), "08:00", "14:00")
            sol("B", d.AddDays(2), 2)
            Assert.True(b.Fichajes.Jornadas.Procesar_VacacionesBolsa(d, d.AddDays(2)))
            Dim j = b.Jornada("E002", d)
            Assert.Equal("Definitivo|Descanso|Vacaciones", String.Join("|", j("Estado"), j("TipoJornada"), j("Motivo")))
            j = b.Jornada("E002", d.AddDays(1))
            Assert.Equal("Pendiente|Exceso Vac./Bolsa|VacacionesBolsa", String.Join("|", j("Estado"), j("TipoMotivo"), j("Errores")))
            j = b.Jornada("E002", d.AddDays(2))
            Assert.Equal("Definitivo|Laboral|2", String.Join("|", j("Estado"), j("TipoJornada"), CDec(j("HorasBolsa"))))
            ' 1 + 2 + 1 = 4: every request is linked, including both duplicates of the pending
            ' day.
            Assert.Equal("4", b.Valor("SELECT COUNT(*) FROM RH_JornadasSolicitudes"))
        End Using
    End Sub

    <Fact>
    Public Sub LasVacacionesEnUnDiaDeDescansoQuedanPendientes()
        Using b As New Base
            b.Empleado("E002")
            ' The calendar's Saturday line has 0 hours, so the day reads as Descanso and a holiday
            ' request on it stays pending.
            Dim sabado = b.Lunes.AddDays(5)
            b.Fichajes.Jornadas.Nuevo({"Empleado", "Fecha", "Estado"}, {"E002", sabado, "Previsto"})
            b.Db.NuevoRegistro("RH_MovVacacionesBolsa", {"Empleado", "Tipo", "Concepto", "Fecha", "Numero"}, {"E002", "V", "Solicitud", sabado, 1})
            Assert.True(b.Fichajes.Jornadas.Procesar_VacacionesBolsa(sabado, sabado))
            Dim j = b.Jornada("E002", sabado)
            Assert.Equal("Pendiente|Descanso|VacacionesBolsa", String.Join("|", j("Estado"), j("CalendarioTipo"), j("Errores")))
        End Using
    End Sub

    <Fact>
    Public Sub LosDiasPrevistosPasadosSeCierran()
        Using b As New Base
            b.Empleado("E001")
            Dim d = b.Lunes
            ' The forecast for the week comes first, so the rest-day step has Previsto rows to
            ' close.
            Assert.True(b.Fichajes.Jornadas.RellenarPrevision(d, d.AddDays(6)))
            Dia(b, "E001", d.AddDays(1), "08:00", "16:00")
            Assert.True(b.Fichajes.Jornadas.Procesar_JornadasDescanso(d, d.AddDays(6)))
            Dim j = b.Jornada("E001", d)
            ' The worked Tuesday stays Definitivo. The Saturday is closed as a Definitivo rest
            ' day. The Monday, a workday with no clock-ins, is left pending.
            Assert.Equal("Pendiente|Sin marcajes|Marcajes", String.Join("|", j("Estado"), j("TipoMotivo"), j("Errores")))
            Assert.Equal("Definitivo", b.Jornada("E001", d.AddDays(1))("Estado"))
            Assert.Equal("Definitivo|Descanso", String.Join("|", b.Jornada("E001", d.AddDays(5))("Estado"), b.Jornada("E001", d.AddDays(5))("TipoJornada")))
        End Using
    End Sub

    <Fact>
    Public Sub ReprocesarUnaJornadaPendienteNoRepiteSusAccesos()
        Using b As New Base
            Dim d = b.Lunes
            ' The shared `TrabajosTests` day leaves E001's workday pending, as the next assertion
            ' shows.
            TrabajosTests.DiaConUnMarcajeDeMenos(b, d)
            Dim j = b.Jornada("E001", d)
            Assert.Equal("Pendiente", j("Estado"))
            ' Processing the day again with accesses must not link the same access twice, so the
            ' count stays at 1.
            Assert.True(b.Fichajes.Jornadas.Procesar_MarcajesConAcceso(d, d))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM RH_JornadasAccesos WHERE IdJornada = " & j("IdJornada").ToString))
        End Using
    End Sub

    <Fact>
    Public Sub UnaJornadaConUnaBajaPendienteSigueAsiAlCompletarSusMarcajes()
        Using b As New Base
            Dim d = b.Lunes
            TrabajosTests.DiaConUnMarcajeDeMenos(b, d)
            b.Db.NuevoRegistro("RH_TiposIncidencia", {"TipoIncidencia", "Descripcion", "Absentismo"}, {"IT", "Incapacidad temporal", 1})
            b.Db.NuevoRegistro("RH_Incidencias", {"Empleado", "Descripcion", "TipoIncidencia", "FechaInicio", "FechaFin"}, {"E001", "Baja", "IT", d, d})
            Assert.True(b.Fichajes.Jornadas.Procesar_Incidencias(d, d))
            ' The missing clock-out arrives; the absence with clock-ins is still to be settled.
            b.Marcaje("E001", d, "16:05", "S")
            b.Fichajes.Marcajes.ImportarAdv(d, d)
            Assert.True(b.Fichajes.Jornadas.Procesar_MarcajesConAcceso(d, d))
            Dim j = b.Jornada("E001", d)
            Assert.Equal("Pendiente|Incidencias", String.Join("|", j("Estado"), j("Errores")))
            ' The error row itself stays pending, and not only the workday's error list.
            Assert.Equal("Pendiente", b.Valor("SELECT Estado FROM RH_ERRORES WHERE ErrorCod = 'Incidencias'"))
        End Using
    End Sub

    <Fact>
    Public Sub ElFiltroDeUnaEstructuraNoTomaLaHermanaDeCodigoMasLargo()
        Using b As New Base
            ' PRODX starts with PROD, and PRODX1 hangs under PRODX. This is what separates a
            ' prefix match from a match on the structure tree.
            b.Db.NuevoRegistro("RH_Estructuras", {"Estructura", "Nombre", "Orden"}, {"PROD", "Producción", 1})
            b.Db.NuevoRegistro("RH_Estructuras", {"Estructura", "Nombre", "Orden"}, {"PRODX", "Producción externa", 2})
            b.Db.NuevoRegistro("RH_Estructuras", {"Estructura", "Nombre", "Orden", "Padre"}, {"PRODX1", "Línea externa", 1, "PRODX"})
            Dim f = b.Fichajes.Jornadas.WinForm_Maestro(Nothing, "")
            f.Show()
            Dim cb = CType(f.Controls.Find("cb_Estructura", True)(0), DevExpress.XtraEditors.ComboBoxEdit)
            ' Each combo entry holds a quoted SQL list as its value. PROD must list only itself,
            ' while PRODX lists itself and its child.
            Dim valor = Function(e As String) cb.Properties.Items.Cast(Of Object).First(Function(i) i.ToString = e).Value.ToString
            Assert.Equal("'PROD'", valor("PROD"))
            Assert.Equal("'PRODX','PRODX1'", valor("PRODX"))
        End Using
    End Sub

    <Fact>
    Public Sub LaListaDeErroresNoRepiteCodigos()
        Dim l As New __Errores.ErrorList("", ","c)
        ' Codes are trimmed before the duplicate check, so " Marcajes " is the same as "Marcajes".
        ' Items are joined with the separator given to the constructor.
        l.AddItem("Marcajes") : l.AddItem(" Marcajes ") : l.AddItem("Incidencias")
        Assert.Equal("Marcajes,Incidencias", l.ToString)
        l.RemoveItem("Marcajes")
        Assert.False(l.Exists("Marcajes"))
        Assert.Equal(1, l.Count)
        ' A null list gives an empty string, and a blank string gives no items.
        Assert.Equal("", __Errores.ListToString(Nothing))
        Assert.Empty(__Errores.StringToList("  "))
    End Sub

    <Fact>
    Public Sub UnaListaDeEmpresasNoValidaNoSeImporta()
        Using b As New Base
            b.Marcaje("E001", b.Lunes, "08:00", "E")
            b.Acceso("E001", b.Lunes, "07:55", "E")
            ' A company list carrying SQL text makes the clock-in import throw.
            Assert.ThrowsAny(Of Exception)(Function() b.Fichajes.Marcajes.ImportarAdv("6) OR (1=1", b.Lunes))
            ' With "6, x" the access import still returns True and brings in the company-6 access.
            ' The counts read "0" then "1".
            Assert.True(b.Fichajes.Accesos.ImportarAdv("6, x", b.Lunes))
            Assert.Equal("01", b.Valor("SELECT COUNT(*) FROM RH_MarcajesDet") & b.Valor("SELECT COUNT(*) FROM RH_AccesosDet"))
        End Using
    End Sub

    <Fact>
    Public Sub ElProcesoDiarioAvisaDelError()
        Using b As New Base
            ' The folder is emptied first so that `Single` finds only this run's message.
            Dim buzon = "/tmp/ValroLio.Tests-mail"
            If Directory.Exists(buzon) Then Directory.Delete(buzon, True)
            ' A clock-in of yesterday that can't be stored stops the run before the forecast.
            b.Empleado("E001")
            b.Marcaje("E001", Today.AddDays(-1), "08:00", "E")
            ' Dropping `RH_MarcajesDet` makes storing yesterday's clock-in fail inside the daily
            ' run.
            b.Sql("DROP TABLE RH_MarcajesDet")
            b.Fichajes.Jornadas.ProcesarMarcajesDI()
            ' The error mail is read back as a .eml file from the folder, and no workday was
            ' written.
            Dim eml = File.ReadAllText(Directory.GetFiles(buzon, "*.eml").Single)
            Assert.Contains("Subject: ProcesarMarcajesDI - Error", eml)
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM RH_JORNADAS"))
        End Using
    End Sub

End Class
