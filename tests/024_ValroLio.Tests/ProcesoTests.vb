Public Class ProcesoTests

    <Fact>
    Public Sub Debug()
        Using b As New Base
            b.Empleado("E001") : b.Empleado("E002") : b.Empleado("E003") : b.Empleado("E004", b.Lunes.AddDays(1))
            Dim d = b.Lunes
            For i = 0 To 4
                b.Acceso("E001", d.AddDays(i), "07:55", "E") : b.Acceso("E001", d.AddDays(i), "16:10", "S")
                b.Marcaje("E001", d.AddDays(i), "08:00", "E") : b.Marcaje("E001", d.AddDays(i), "12:00", "S") : b.Marcaje("E001", d.AddDays(i), "12:30", "E")
                If i <> 3 Then b.Marcaje("E001", d.AddDays(i), "16:05", "S")
            Next
            For Each i In {0, 1, 4}
                b.Marcaje("E002", d.AddDays(i), "08:00", "E", 4002) : b.Marcaje("E002", d.AddDays(i), "17:00", "S", 4002)
            Next
            b.Marcaje("E004", d, "09:00", "E") : b.Marcaje("E004", d, "14:00", "S")
            b.Acceso("E003", d, "10:00", "E", 4132) : b.Acceso("E003", d, "10:20", "S", 4132)
            b.Sql("INSERT INTO RH_TiposIncidencia (TipoIncidencia, Descripcion, Absentismo) VALUES ('IT', 'Incapacidad temporal', 1)")
            b.Sql("INSERT INTO RH_Incidencias (Empleado, Descripcion, TipoIncidencia, FechaInicio, FechaFin) VALUES ('E003', 'Baja por gripe', 'IT', " & b.Db.SQL.A_Fecha(d.AddDays(1)) & ", " & b.Db.SQL.A_Fecha(d.AddDays(2)) & ")")
            b.Sql("INSERT INTO RH_MovVacacionesBolsa (Empleado, Tipo, Concepto, Fecha, Numero) VALUES ('E002', 'V', 'Vacaciones', " & b.Db.SQL.A_Fecha(d.AddDays(2)) & ", 1)")
            b.Sql("INSERT INTO RH_MovVacacionesBolsa (Empleado, Tipo, Concepto, Fecha, Numero) VALUES ('E002', 'B', 'Bolsa', " & b.Db.SQL.A_Fecha(d.AddDays(3)) & ", 2)")
            b.Sql("INSERT INTO RH_TarjetasPrestamo (EmpleadoPrestamo, Empleado, FechaPrestamo, FechaDevolucion) VALUES ('E004', 'E003', " & b.Db.SQL.A_Fecha(d, True) & ", " & b.Db.SQL.A_Fecha(d.AddHours(23), True) & ")")
            Dim j = b.Fichajes.Jornadas
            Dim h = d.AddDays(6)
            Assert.True(b.Fichajes.Accesos.ImportarAdv(d, h))
            Assert.True(b.Fichajes.Marcajes.ImportarAdv(d, h))
            Assert.True(j.Procesar_JornadasSinContrato(d, h, False, "", True))
            Assert.True(j.Procesar_MarcajesConAcceso(d, h, "", False, "", True))
            Assert.True(j.Procesar_MarcajesSinAcceso(d, h, "", False, "", True))
            Assert.True(j.Procesar_Incidencias(d, h, "", False, "", True))
            Assert.True(j.Procesar_VacacionesBolsa(d, h, "", False, "", True))
            Assert.True(j.Procesar_JornadasDescanso(d, h, False, "", True))
            Assert.True(j.RellenarPrevision(Today, Today.AddDays(3), False, "", True))
            Dim ins As New __Inspecciones(b.Fichajes)
            Assert.True(ins.ImportarFichajesAdv(d, h))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM RH_Inspecciones"))
            b.Fichajes.Jornadas.ProcesarMarcajesDI()
        End Using
    End Sub

End Class
