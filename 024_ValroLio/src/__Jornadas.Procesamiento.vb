' Builds and maintains the per-employee daily working-day records held in the class's table.
' RellenarPrevision reads, for one date, the employees whose contract span covers that date
' together with their calendar line. Inside one transaction it inserts a forecast row for each of
' them, or refreshes the row while it is still forecast. ProcesarMarcajesDI is the batch driver:
' it runs eight import and processing steps over a window ending yesterday, then generates the
' forecast from today forward. It emails either a timestamped summary or the exception text, and
' any failed step stops everything after it.
Imports JalriLix
Imports NorsaNia

Partial Public Class __Jornadas
  Inherits __Maestro

#Region " Procesamiento "
  ''' <summary>
  ''' Returns True when the whole date has been processed; on any error the transaction is rolled
  ''' back and the exception is rethrown, so callers never see a False result from a completed run.
  ''' </summary>
  Private Function RellenarPrevision(Fecha_ As Date) As Boolean
    Dim Ok As Boolean = False
    Dim sql As String = ""
    Dim sqlJornadas As String = ""
    Dim Tabla As DataTable
    Dim nombreMetodo As String = "RellenarPrevision"

    Log.LogInfo($"{nombreMetodo}(Fecha_ = {A_SQL(DB, Fecha_)}) - Inicio")
    Try
      ' Opens the transaction that covers every insert and update below, so a failure part-way
      ' leaves no partial forecast for the date.
      DB.Transaccion("B")

      ' For night shifts (Desde later than Hasta) the shift is anchored to the side of midnight
      ' holding more minutes. For 22:00–06:00, 120 minutes fall before midnight and 360 after, so
      ' Desde becomes the previous day at 22:00 and Hasta stays the same day at 06:00. For
      ' 18:00–02:00, 360 minutes come before and 120 after, so Desde stays the same day and Hasta
      ' moves to 02:00 next day. A tie falls to the previous-day branch.
      sql = "SELECT E.Empleado
      ,E.NombreCompleto
      ,E.Mando
      ,P.Plaza
      ,P.Estructura
      ,F.Fecha
      ,COALESCE(E.CalendarioForzado, E.CALENDARIO) Calendario
      ,CASE
         WHEN L.Fecha IS NULL OR L.Desde IS NULL THEN
           NULL
         ELSE
           CASE
             WHEN L.Desde > L.Hasta THEN
               CASE
                 WHEN DATEDIFF(MINUTE, DATEADD(DAY, -1, DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Desde), L.Fecha)), L.Fecha)
                      > DATEDIFF(MINUTE, L.Fecha, DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Hasta), L.Fecha)) THEN
                   DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Desde), L.Fecha)
                 ELSE
                   DATEADD(DAY, -1, DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Desde), L.Fecha))
               END
             ELSE
               DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Desde), L.Fecha)
           END
       END AS Desde
      --,DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Hasta), L.Fecha) AS Hasta
      ,CASE
         WHEN L.Fecha IS NULL OR L.Fecha IS NULL THEN
           NULL
         ELSE
           CASE
             WHEN L.Desde > L.Hasta THEN
               CASE
                 WHEN DATEDIFF(MINUTE, DATEADD(DAY, -1, DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Desde), L.Fecha)), L.Fecha)
                      > DATEDIFF(MINUTE, L.Fecha, DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Hasta), L.Fecha)) THEN
                   DATEADD(DAY, 1, DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Hasta), L.Fecha))
                 ELSE
                   DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Hasta), L.Fecha)
               END
             ELSE
               DATEADD(MINUTE, DATEDIFF(MINUTE, '0:00:00', L.Hasta), L.Fecha)
           END
       END AS Hasta
      ,L.Jornada
      ,CASE
         WHEN L.Fecha IS NULL THEN
           NULL
         ELSE
           CASE
             WHEN COALESCE(L.Jornada, 0) = 0 THEN
               'Descanso'
             ELSE
               'Laboral'
           END
       END TipoJornada
      ,'Previsto' Estado
      ,'Auto' Origen
  FROM RH_Empleados E
  JOIN UT_FECHAS F ON F.Fecha >= (SELECT MIN(x) FROM (VALUES (E.FechaCrea), (E.FechaIngreso)) AS value(x)) 
                   AND F.Fecha <= (SELECT MIN(x) FROM (VALUES (COALESCE(E.FechaFinContrato, F.Fecha)), (COALESCE(E.FechaBaja, F.Fecha)), (F.Fecha)) AS value(x))
  LEFT JOIN RH_Plazas P ON P.Plaza = E.Plaza
  LEFT JOIN RH_Calendarios C ON C.Calendario = COALESCE(E.CalendarioForzado, E.Calendario)
  LEFT JOIN RH_CalendariosLin L ON L.FechaAnulacion IS NULL AND L.Calendario = C.Calendario AND L.Fecha = F.Fecha
 WHERE F.Fecha = {Fecha}
   AND NOT EXISTS(SELECT * FROM RH_Jornadas J WHERE J.FechaAnulacion IS NULL AND ((J.Fecha <= DATEADD(DAY, {DiasPrevision}, CONVERT(DATE,GETDATE())) AND NOT J.FechaManipula IS NULL) OR J.Estado <> {Jornada.Estado.Previsto}) AND J.Fecha = F.Fecha AND J.Empleado = E.Empleado)
ORDER BY E.Empleado, F.Fecha"

      ' The query keeps an employee only when the date lies between the earlier of FechaCrea and
      ' FechaIngreso and the earliest of FechaFinContrato, FechaBaja and the date itself. It uses
      ' the forced calendar before the regular one. TipoJornada is null without a calendar line,
      ' Descanso when Jornada is null or 0, and Laboral otherwise.
      sql = Replace(sql, "{Fecha}", DB.SQL.A_Fecha(Fecha_))
      sql = Replace(sql, "{DiasPrevision}", DB.SQL.A_Numero(DiasPrevision))
      ' With these placeholders filled, an employee and date are skipped if an active jornada
      ' exists in a state other than Previsto. They are also skipped if that jornada has been
      ' manipulated and lies within DiasPrevision days of today. Such rows are therefore never
      ' overwritten by the automatic forecast.
      sql = Replace(sql, "{Jornada.Estado.Previsto}", DB.SQL.PonComillas(EnumEstados.Previsto.ToString))

      Log.LogInfo($"{nombreMetodo} - Consulta para rellenar la previsión: {vbCrLf & sql}")

      Dim cId As Integer

      Log.LogInfo($"{nombreMetodo} - Lanzamiento de la consulta")
      Tabla = DB.DataTable(sql)
      If Tabla IsNot Nothing AndAlso Tabla.Rows.Count > 0 Then
        Log.LogInfo($"{nombreMetodo} - Inserción de JORNADAS en estado {A_SQL(DB, EnumEstados.Previsto.ToString())}. Se van a procesar {A_SQL(DB, Tabla.Rows.Count)} registros")
        For Each Row As DataRow In Tabla.Rows
          Dim Empleado As String = DB.A_Texto(Row("Empleado"))
          Dim NombreCompleto As String = DB.A_Texto(Row("NombreCompleto"))
          Dim Mando As String = DB.A_Texto(Row("Mando"))
          Dim Plaza As String = DB.A_Texto(Row("Plaza"))
          Dim Estructura As String = DB.A_Texto(Row("Estructura"))
          Dim Fecha As Date = DB.A_Fecha(Row("Fecha"))
          Dim Calendario As String = DB.A_Texto(Row("Calendario"))
          Dim CalendarioDesde As Date = DB.A_Fecha(Row("Desde"))
          Dim CalendarioHasta As Date = DB.A_Fecha(Row("Hasta"))
          Dim CalendarioJornada As Decimal = DB.A_Decimal(Row("Jornada"))
          Dim TipoJornada As String = DB.A_Texto(Row("TipoJornada"))
          Dim Estado As String = DB.A_Texto(Row("Estado"))
          Dim Origen As String = DB.A_Texto(Row("Origen"))
          ' Field names and values are matched by position, so both arrays must keep the same
          ' order and length. TipoJornada is deliberately supplied for both CalendarioTipo and
          ' TipoJornada.
          Dim CamposJornada() As String = {"Empleado", "NombreCompleto", "Mando", "Plaza", "Estructura", "Fecha", "Calendario", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada", "CalendarioTipo", "TipoJornada", "Estado", "Origen"}
          Dim ValoresJornada() As Object = {Empleado, NombreCompleto, Mando, Plaza, Estructura, Fecha, Calendario, CalendarioDesde, CalendarioHasta, CalendarioJornada, TipoJornada, TipoJornada, Estado, Origen}

          '-- Obtiene la JORNADA
          Log.LogInfo($"{nombreMetodo} - Búsqueda de la jornada del empleado {A_SQL(DB, Empleado)} y fecha {A_SQL(DB, Fecha)}")
          ' Looks only at non-annulled rows for this employee and date, the same pairing the
          ' query's exclusion check uses.
          sqlJornadas = "Empleado = " & DB.SQL.PonComillas(Empleado) & " AND Fecha = " & DB.SQL.A_Fecha(Fecha) & " AND FechaAnulacion IS NULL"
          ' Row now points to the stored jornada rather than the query row; all the query values
          ' were already copied into locals above.
          Row = DataRow_C(sqlJornadas)

          '-- Inserta o actualiza la JORNADA
          If Row Is Nothing Then
            '-- Inserta la JORNADA
            Log.LogInfo($"{nombreMetodo} - Jornada no encontrada para el empleado {A_SQL(DB, Empleado)} y fecha {A_SQL(DB, Fecha)}.")
            Log.LogInfo($"{nombreMetodo} - Nuevo registro en {MyBase.Tabla}: Empleado = {A_SQL(DB, Empleado)}, Fecha = {A_SQL(DB, Fecha)}, Calendario = {A_SQL(DB, Calendario)}, CalendarioTipo = {A_SQL(DB, TipoJornada)}, TipoJornada = {A_SQL(DB, TipoJornada)}, Estado = {A_SQL(DB, Estado)}, Origen = {A_SQL(DB, Origen)}")
            ' Nuevo returns the new record's id, which is then used to reload the inserted row.
            cId = Nuevo(CamposJornada, ValoresJornada, Nothing)
            Row = DataRow(cId)
          Else
            ' Only rows still in the Previsto state are refreshed; any other state is left
            ' untouched even if the query returned it.
            cId = DB.A_Integer(Row(CampoId))
            Dim EstadoAux = DB.A_Texto(Row("Estado"))
            Log.LogInfo($"{nombreMetodo} - Jornada encontrada para el empleado {A_SQL(DB, Empleado)} y fecha {A_SQL(DB, Fecha)} en estado = {A_SQL(DB, EstadoAux)} (IdJornada = {A_SQL(DB, cId)}).")
            If EstadoAux = EnumEstados.Previsto.ToString Then
              Log.LogInfo($"{nombreMetodo} - Se actualiza registro en {MyBase.Tabla} del empleado {A_SQL(DB, Empleado)} y fecha {A_SQL(DB, Fecha)} (IdJornada = {A_SQL(DB, cId)}): Calendario = {A_SQL(DB, Calendario)}, CalendarioTipo = {A_SQL(DB, TipoJornada)}, TipoJornada = {A_SQL(DB, TipoJornada)}, Estado = {A_SQL(DB, Estado)}, Origen = {A_SQL(DB, Origen)}")
              Actualizar(cId, CamposJornada, ValoresJornada, Nothing)
            End If
          End If

        Next
        Log.LogInfo($"{nombreMetodo} - Previsión de jornadas procesada con éxito.")
      Else
        Log.LogInfo($"{nombreMetodo} - No se encontraron datos.")
      End If

      ' Commit happens only after every row has been handled, including when the query returned
      ' nothing.
      DB.Transaccion("C")

      Ok = True

    Catch ex As Exception
      Log.LogError($"{nombreMetodo} - Error", ex)
      DB.Transaccion("R")
      ' The rollback runs before rethrowing, so the caller receives the original exception with no
      ' open transaction.
      Throw ex
    End Try
    Log.LogInfo($"{nombreMetodo}(Fecha_ = {A_SQL(DB, Fecha_)}) - Fin")

    Return Ok
  End Function

  ''' <summary>
  ''' Runs the daily chain: synchronise and process the past DiasSincro days, then build the
  ''' forecast. Each step returns a Boolean, and False is turned into an exception so that control
  ''' jumps straight to the error email.
  ''' </summary>
  Public Sub ProcesarMarcajesDI()
    Const nombreMetodo As String = "ProcesarMarcajesDI"
    Dim DesdeFecha, HastaFecha As Date
    Dim Evento As String

    HastaFecha = DateAdd(DateInterval.Day, -1, Now.Date()) ' ayer
    ' The window spans DiasSincro whole days ending yesterday. For example, with DiasSincro = 7
    ' and today the 10th, HastaFecha is the 9th and DesdeFecha is the 3rd, giving seven days
    ' inclusive.
    DesdeFecha = DateAdd(DateInterval.Day, -1 * (DiasSincro - 1), HastaFecha)

    Log.LogInfo($"{nombreMetodo} - Inicio")
    Try
      Dim Resumen As String = "Tareas realizadas: " & vbCrLf

      Evento = $"Procesamiento de MARCAJES del {A_SQL(DB, DesdeFecha)} al {A_SQL(DB, HastaFecha)} - Inicio"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")

      Evento = "(1/8) Importar MARCAJES de Advanced"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      ' The steps run in fixed order over the same window, and the first one returning False
      ' aborts the rest, so later steps never run after a failed import.
      If Not Marcajes.ImportarAdv(DesdeFecha, HastaFecha, False, "Importando marcajes de Advanced", False) Then Throw New Exception("Error al importar los MARCAJES de Advanced.")

      Evento = "(2/8) Importar ACCESOS de Advanced"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not Accesos.ImportarAdv(DesdeFecha, HastaFecha, False, "Importando accesos de Advanced", False) Then Throw New Exception("Error al importar los ACCESOS de Advanced")

      Evento = "(3/8) Revisión de JORNADAS SIN CONTRATO"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not Procesar_JornadasSinContrato(DesdeFecha, HastaFecha, False, "Revisando Jornadas sin Contrato", False) Then Throw New Exception("Error al revisar JORNADAS SIN CONTRATO")

      Evento = "(4/8) Procesamiento de MARCAJES CON ACCESO"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not Procesar_MarcajesConAcceso(DesdeFecha, HastaFecha, "", False, "Procesando marcajes con acceso", False) Then Throw New Exception("Error al procesar MARCAJES CON ACCESO")

      Evento = "(5/8) Procesamiento de MARCAJES SIN ACCESO"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not Procesar_MarcajesSinAcceso(DesdeFecha, HastaFecha, "", False, "Procesando marcajes sin acceso", False) Then Throw New Exception("Error al procesar MARCAJES SIN ACCESO")

      Evento = "(6/8) Procesamiento de INCIDENCIAS"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not Procesar_Incidencias(DesdeFecha, HastaFecha, "", False, "Procesando incidencias", False) Then Throw New Exception("Error al procesar INCIDENCIAS")

      Evento = "(7/8) Procesamiento de VACACIONES y BOLSA DE HORAS"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not Procesar_VacacionesBolsa(DesdeFecha, HastaFecha, "", False, "Procesando solicitudes", False) Then Throw New Exception("Error al procesar VACACIONES y BOLSA DE HORAS")

      Evento = "(8/8) Revisión de JORNADAS DE DESCANSO"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not Procesar_JornadasDescanso(DesdeFecha, HastaFecha, False, "Procesando Jornadas de Descanso", False) Then Throw New Exception("Error al revisar JORNADAS DE DESCANSO")

      Evento = $"Procesamiento de MARCAJES del {A_SQL(DB, DesdeFecha)} al {A_SQL(DB, HastaFecha)} - Finalizado correctamente"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")

      '-------------------------------------------

      DesdeFecha = Now.Date()
      ' The forecast range starts today and runs DiasPrevision days ahead. This matches the window
      ' that RellenarPrevision's exclusion check measures from the current date.
      HastaFecha = DesdeFecha.AddDays(DiasPrevision)

      Evento = $"Generación de la PREVISIÓN del {A_SQL(DB, DesdeFecha)} al {A_SQL(DB, HastaFecha)} - Inicio"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")
      If Not RellenarPrevision(DesdeFecha, HastaFecha, False, "Rellenando previsión", False) Then Throw New Exception("Error al generar la previsión")
      Evento = $"Generación de la PREVISIÓN del {A_SQL(DB, DesdeFecha)} al {A_SQL(DB, HastaFecha)} - Finalizada correctamente"
      Resumen &= vbCrLf & $"{DB.SQL.A_Fecha(Now, True)} - {Evento}"
      Log.LogInfo($"{nombreMetodo} - {Evento}")

      ' On success the accumulated Resumen, one timestamped line per step, is sent as the mail
      ' body.
      With _Fichajes(Log)
        .Subject = $"{nombreMetodo} - Tareas realizadas correctamente"
        .Body = Resumen
        .Enviar(False)
      End With

    Catch ex As Exception
      Log.LogError($"{nombreMetodo} - Error", ex)
      ' The exception is logged and mailed but not rethrown, so a caller of ProcesarMarcajesDI
      ' cannot detect failure other than through the log and the email.
      With _Fichajes(Log)
        .Subject = $"{nombreMetodo} - Error"
        .Body = ex.ToString
        .Enviar(False)
      End With
    End Try
    Log.LogInfo($"{nombreMetodo} - Fin")
  End Sub
#End Region

End Class
