' Rebuilds employees' daily workday records from their vacation and hour-bank movements over a
' date range. One query returns the movements ordered by employee, date and Id, with per-day
' totals worked out in SQL. The loop then loads the employee's data once per employee and date,
' finds or creates that day's workday, clears the links and VacacionesBolsa errors left by an
' earlier run, classifies the day against the workday length, and links every movement row to the
' workday. Variables kept across rows (current employee, processed date, error list, bOk) decide
' which rows do the per-day work and which only add links. All writes run in a transaction that is
' committed each time the employee changes, and an exception rolls back only the open one.
Imports SW.Extensiones
Imports SL.Extensiones
Imports NorsaNia.Extensiones
Imports DorraLor.Extensiones

Partial Public Class __Jornadas
  Inherits NorsaNia.__Maestro

#Region "Métodos"

  ''' <summary>
  ''' Returns True when the run finishes, including when no movements fall in the range, and False
  ''' when any exception is caught. An empty Empleado_ processes every employee.
  ''' </summary>
  Public Function Procesar_VacacionesBolsa(FechaDesde As Date,
                                          FechaHasta As Date,
                                  Optional Empleado_ As String = "",
                                  Optional bShowProgressBar As Boolean = False,
                                  Optional Titulo As String = "Procesando solicitudes",
                                  Optional bMostrarError As Boolean = False) As Boolean

    Procesar_VacacionesBolsa = False

    Const sFunctionName As String = "Procesar_VacacionesBolsa"
    Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Inicio", sFunctionName, Comunes.A_SQL(DB, FechaDesde), Comunes.A_SQL(DB, FechaHasta)))

    Dim bIniTran As Boolean = False
    Dim oBarra As DorraLor.XF_BarraProgreso = Nothing

    Try

      Dim aFields() As String
      Dim aValues() As Object

      Dim sCond As String = ""
      ' The filter is spliced into the query text in place of the {Condicion} placeholder, with
      ' the employee code quoted by PonComillas.
      If Empleado_ <> "" Then sCond = $"AND Empleado = {DB.SQL.PonComillas(Empleado_)}"

      ' Both window sums partition and order by the same columns, so all rows of a partition are
      ' peers under SQL's default RANGE frame. Each row therefore carries the whole day's total,
      ' not a running total. FechaNumero takes hour-bank rows (Tipo B) as they are and multiplies
      ' other rows by Jornada. For example, a row with Numero 0.5 and Jornada 8 plus a B row with
      ' Numero 4 give 0.5×8 + 4 = 8 on both rows, and FechaHorasBolsa keeps only the B part, 4.
      Dim sSQL = "SELECT Empleado" & vbCrLf &
                 "      ,Id" & vbCrLf &
                 "      ,Tipo" & vbCrLf &
                 "      ,Concepto" & vbCrLf &
                 "      ,FechaSol" & vbCrLf &
                 "      ,NumeroSol" & vbCrLf &
                 "      ,Fecha" & vbCrLf &
                 "      ,Motivo" & vbCrLf &
                 "      ,SUM(" & vbCrLf &
                 "           CASE" & vbCrLf &
                 "             WHEN Tipo = 'B' THEN" & vbCrLf &
                 "               Numero" & vbCrLf &
                 "             ELSE" & vbCrLf &
                 "               (Numero * Jornada)" & vbCrLf &
                 "           END" & vbCrLf &
                 "          ) OVER (PARTITION BY Empleado, Fecha ORDER BY Empleado, Fecha) AS FechaNumero" & vbCrLf &
                 "      ,Numero" & vbCrLf &
                 "      ,NumeroAcum" & vbCrLf &
                 "      ,SUM(" & vbCrLf &
                 "           CASE" & vbCrLf &
                 "             WHEN Tipo = 'B' THEN" & vbCrLf &
                 "               Numero" & vbCrLf &
                 "             ELSE" & vbCrLf &
                 "               0" & vbCrLf &
                 "           END" & vbCrLf &
                 "          ) OVER (PARTITION BY Empleado, Fecha ORDER BY Empleado, Fecha) AS FechaHorasBolsa" & vbCrLf &
                 "      ,Jornada" & vbCrLf &
                 "      ,UsuarioCrea" & vbCrLf &
                 "      ,FechaCrea" & vbCrLf &
                 "      ,UsuarioAnulacion" & vbCrLf &
                 "      ,FechaAnulacion" & vbCrLf &
                 "      ,UsuarioModifica" & vbCrLf &
                 "      ,FechaModifica" & vbCrLf &
                 "      ,Observaciones" & vbCrLf &
                 "  FROM V_RH_MovVacacionesBolsa" & vbCrLf &
                 " WHERE 1 = 1" & vbCrLf &
                 "   AND Fecha BETWEEN {Desde} AND {Hasta}" & vbCrLf &
                 "   {Condicion}" & vbCrLf &
                 " ORDER BY Empleado, Fecha, Id"

      ' Placeholders are filled after the text is built, and BETWEEN makes both FechaDesde and
      ' FechaHasta inclusive.
      sSQL = Replace(sSQL, "{Condicion}", sCond)
      sSQL = Replace(sSQL, "{Desde}", DB.SQL.A_Fecha(FechaDesde))
      sSQL = Replace(sSQL, "{Hasta}", DB.SQL.A_Fecha(FechaHasta))
      Log.LogInfo($"{sFunctionName} - Consulta de Vacaciones y bolsa de horas: {vbCrLf & sSQL}")

      Log.LogInfo($"{sFunctionName} - Lanzamiento de la consulta")
      Dim oDT As DataTable = DB.DataTable(sSQL)

      ' A null or empty result skips the loop and the transaction and still counts as success.
      If oDT IsNot Nothing AndAlso oDT.Rows.Count > 0 Then

        Log.LogInfo($"{sFunctionName} - Se van a procesar {A_SQL(DB, oDT.Rows.Count)} registros")

        Dim iReg As Integer = 0

        If bShowProgressBar Then
          ' The bar maximum is one more than the row count, and the bar advances once per row in
          ' the loop.
          oBarra = New DorraLor.XF_BarraProgreso(Titulo, "", oDT.Rows.Count + 1, 75)
          oBarra.Show()
        End If

        ' These variables live outside the loop so they carry over from row to row. The day-level
        ' work runs only on the first row of each employee and date, and later rows of that day
        ' reuse iId, oJornada and bOk.
        Dim iId As Integer = -1

        Dim sEmpleadoRow As String = ""
        Dim sLogMando As String = ""
        ' CDate(Nothing) is Date.MinValue, and it is used throughout to mean that no day has been
        ' processed yet.
        Dim dFecha As Date = CDate(Nothing)

        Dim bOk As Boolean = False
        Dim oErrores As __Errores.ErrorList = Nothing

        Dim oJornada As DataRow = Nothing

        Dim oEmpleado As DataRow = Nothing

        ' The transaction opens before the first row and is committed and reopened whenever the
        ' employee changes. bIniTran tells the Catch block whether there is one to roll back.
        DB.Transaccion("B")
        bIniTran = True

        For Each row As DataRow In oDT.Rows

          iReg += 1

          If oBarra IsNot Nothing Then oBarra.Valor(iReg, "NULL")

          ' dHorasSol and dHorasBolsa are the day totals from the query, so they are identical on
          ' every row of the same employee and date.
          Dim sEmpl As String = DB.A_Texto(row("Empleado"))
          Dim dFech As Date = DB.A_Fecha(row("Fecha"))
          Dim iIdSol As Integer = DB.A_Integer(row("Id"))
          Dim sTipo As String = DB.A_Texto(row("Tipo"))
          Dim sConcepto As String = DB.A_Texto(row("Concepto"))
          Dim dNumeroSol As Decimal = DB.A_Decimal(row("Numero"))
          Dim dHorasSol As Decimal = DB.A_Decimal(row("FechaNumero"))
          Dim dHorasBolsa As Decimal = DB.A_Decimal(row("FechaHorasBolsa"))
          Dim dJornada As Decimal = DB.A_Decimal(row("Jornada"))
          Dim sObservaciones As String = DB.A_Texto(row("Observaciones"))

          'Si el registro está asociado a otro empleado o fecha cargo la información del Empleado
          If sEmpleadoRow <> sEmpl OrElse dFecha <> dFech Then

            ' _sSqlEmpleado is a template with {Empleado} and {Fecha} placeholders, and only its
            ' first row is used. When it returns nothing, oEmpleado stays Nothing and every row
            ' for that employee and date is skipped without a link, because bOk has just been
            ' cleared.
            sSQL = _sSqlEmpleado
            sSQL = Replace(sSQL, "{Empleado}", DB.SQL.PonComillas(sEmpl))
            sSQL = Replace(sSQL, "{Fecha}", DB.SQL.A_Fecha(dFech))

            Dim oDTEmpl As DataTable = DB.DataTable(sSQL)

            If oDTEmpl IsNot Nothing AndAlso oDTEmpl.Rows.Count > 0 Then
              oEmpleado = oDTEmpl.Rows(0)
            Else
              oEmpleado = Nothing
            End If

            ' Resetting dFecha forces the per-day block to run for the new day. Clearing bOk and
            ' oErrores keeps links from being written against the previous day's workday.
            dFecha = CDate(Nothing)
            oErrores = Nothing
            bOk = False

          End If

          'Si se ha encontrado el Empleado procesa el registro
          If oEmpleado IsNot Nothing Then

            'Si es un registro de otro empleado confirma los datos anteriores
            If sEmpleadoRow <> "" AndAlso sEmpleadoRow <> sEmpl Then
              ' Committing between employees makes each employee's changes permanent before the
              ' next one starts, so a later failure rolls back only the current employee. The
              ' non-empty test on sEmpleadoRow avoids a commit before any employee has been
              ' processed.
              DB.Transaccion("C")
              bIniTran = False
              DB.Transaccion("B")
              bIniTran = True
            End If

            ' sEmpleadoRow changes only here, after the employee was found. An employee without
            ' data leaves the previous value, so the reload test fires again on that employee's
            ' next row.
            sEmpleadoRow = sEmpl

            Dim sEmplNombre As String = DB.A_Texto(oEmpleado("NombreCompleto"))
            Dim sEmplMando As String = DB.A_Texto(oEmpleado("Mando"))
            Dim sEmplPlaza As String = DB.A_Texto(oEmpleado("Plaza"))
            Dim sEmplEstructura As String = DB.A_Texto(oEmpleado("Estructura"))
            Dim sEmplCalendario As String = DB.A_Texto(oEmpleado("Calendario"))
            Dim sEmplJornadaTipo As String = DB.A_Texto(oEmpleado("TipoJornada"))
            Dim dEmplCalendarioDesde As Date = DB.A_Fecha(oEmpleado("Desde"))
            Dim dEmplCalendarioHasta As Date = DB.A_Fecha(oEmpleado("Hasta"))
            Dim dEmplJornada As Decimal = DB.A_Decimal(oEmpleado("Jornada"))

            ' The Mando kept here is written on the link rows as both Mando and MandoFinal.
            sLogMando = sEmplMando

            ' Runs once per employee and date, because dFecha is set to the processed date at the
            ' end of this block. The remaining rows of that day go straight to the link insert.
            If dFecha = CDate(Nothing) OrElse dFecha <> dFech Then

              Dim sEstado As String = ""

              sCond = $"Empleado = {DB.SQL.PonComillas(sEmpl)} AND Fecha = {DB.SQL.A_Fecha(dFech)} AND FechaAnulacion IS NULL"

              ' Only a workday with a null FechaAnulacion counts as existing.
              oJornada = Me.DataRow_C(sCond)

              'Si no existe, se crea la jornada
              If oJornada Is Nothing Then

                ' A new workday starts as Pendiente unless the day total equals the movement row's
                ' Jornada. For example, 8 against a Jornada of 8 gives Definitivo, while 4 against
                ' 8 stays Pendiente.
                sEstado = EnumEstados.Pendiente.ToString
                If dHorasSol = dJornada Then sEstado = EnumEstados.Definitivo.ToString

                Log.LogInfo(String.Format("{0} - Jornada no encontrada para el empleado {1} y fecha {2}.",
                            sFunctionName,
                            A_SQL(DB, sEmpl),
                            A_SQL(DB, dFech)))

                Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: Empleado = {2}, Fecha = {3}, Calendario = {4}, CalendarioTipo = {5}, Estado = {6}, TipoJornada = {7}, Origen = {8}",
                            sFunctionName,
                            Tabla,
                            A_SQL(DB, sEmpl),
                            A_SQL(DB, dFech),
                            A_SQL(DB, sEmplCalendario),
                            A_SQL(DB, sEmplJornadaTipo),
                            A_SQL(DB, sEstado),
                            A_SQL(DB, EnumTiposJornada.Descanso.ToString),
                            A_SQL(DB, EnumOrigenes.Auto.ToString)))

                aFields = {"Empleado", "NombreCompleto", "Mando", "Plaza", "Estructura", "Fecha",
                           "Calendario", "CalendarioTipo", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada",
                           "Estado", "TipoJornada", "Origen"}
                aValues = {sEmpl, sEmplNombre, sEmplMando, sEmplPlaza, sEmplEstructura, dFech,
                           sEmplCalendario, sEmplJornadaTipo, dEmplCalendarioDesde, dEmplCalendarioHasta, dEmplJornada,
                           sEstado, EnumTiposJornada.Descanso.ToString, EnumOrigenes.Auto.ToString}

                ' The new Id is kept for the links and errors. The row is then read back so the
                ' checks below take Estado, NumTramos and the other columns from the stored
                ' record.
                iId = CInt(Nuevo(aFields, aValues))
                oJornada = Me.DataRow(iId)

                ' A fresh workday has no earlier errors, so its list starts empty.
                oErrores = New __Errores.ErrorList("", ","c)

                bOk = True

              Else

                'Existe una jornada para el empleado y la fecha

                Dim bIncidencia As Boolean = True

                ' An existing workday is rebuilt for this process. Its error list is loaded, then
                ' the solicitation links and VacacionesBolsa error records from an earlier run are
                ' deleted, so rerunning a range does not duplicate them.
                iId = DB.A_Integer(oJornada(CampoId))

                oErrores = New __Errores.ErrorList(DB.A_Texto(oJornada("Errores")))

                Log.LogInfo(String.Format("{0} - Se borran los registros de {1} asociados a la jornada {2}",
                            sFunctionName,
                            A_SQL(DB, JornadaSolicitudes.Tabla),
                            A_SQL(DB, iId)))

                sCond = $"IdJornada = {DB.A_Texto(iId)}"
                DB.EjecutarSql($"DELETE T FROM {JornadaSolicitudes.Tabla} T WHERE {sCond}")

                Log.LogInfo(String.Format("{0} - Se borran los registros de {1} del tipo {2} asociados a la jornada {3}",
                            sFunctionName,
                            A_SQL(DB, Errores.Tabla),
                            A_SQL(DB, __Errores.EnumCodigos.VacacionesBolsa.ToString),
                            A_SQL(DB, iId)))

                ' Adding ErrorCod to the condition limits the delete to VacacionesBolsa records,
                ' so errors with other codes are kept.
                sCond = $"{sCond} And ErrorCod = {DB.SQL.PonComillas(__Errores.EnumCodigos.VacacionesBolsa.ToString)}"
                DB.EjecutarSql($"DELETE T FROM {Errores.Tabla} T WHERE {sCond}")

                oErrores.RemoveItem(__Errores.EnumCodigos.VacacionesBolsa.ToString)

                'Actualización de la jornada
                If sEmplCalendario <> "" AndAlso
                    oJornada("Calendario") Is DBNull.Value AndAlso
                    oJornada("FechaManipula") Is DBNull.Value Then

                  ' Calendar data is copied only when the workday has none yet and FechaManipula
                  ' is null. The row is read back afterwards so the checks below see the new
                  ' CalendarioTipo.
                  aFields = {"Calendario", "CalendarioTipo", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada"}
                  aValues = {sEmplCalendario, sEmplJornadaTipo, dEmplCalendarioDesde, dEmplCalendarioHasta, dEmplJornada}

                  Log.LogInfo(String.Format("{0} - Se actualizan los datos de la jornada del empleado {1} y fecha {2} (IdJornada = {3}): Calendario = {4}, CalendarioTipo = {5}",
                              sFunctionName,
                              A_SQL(DB, sEmpl),
                              A_SQL(DB, dFech),
                              A_SQL(DB, iId),
                              A_SQL(DB, sEmplCalendario),
                              A_SQL(DB, sEmplJornadaTipo)))

                  Actualizar(iId, aFields, aValues, Nothing, "", False, False, True)
                  oJornada = Me.DataRow(iId)

                End If

                bOk = True

              End If

              ' Both branches above set bOk, so the reclassification always follows the
              ' find-or-create step.
              If bOk Then

                sEstado = DB.A_Texto(oJornada("Estado"))
                Dim sTipoJornada As String = DB.A_Texto(oJornada("TipoJornada"))
                Dim sMotivo As String = DB.A_Texto(oJornada("Motivo"))
                Dim sTipoMotivo As String = DB.A_Texto(oJornada("TipoMotivo"))
                Dim iNumTramos As Integer = DB.A_Integer(oJornada("NumTramos"))
                Dim sCalendarioTipo As String = DB.A_Texto(oJornada("CalendarioTipo"))

                'Si no hay horario y no hay motivo especial (absentismo) se marca el tipo de Jornada Descanso
                If iNumTramos = 0 And sMotivo <> EnumMotivos.Absentismo.ToString Then

                  ' A day with no time segments and no Absentismo motive becomes a rest day. It
                  ' takes the Motivo of the day's first movement and drops every pending error.
                  sTipoJornada = EnumTiposJornada.Descanso.ToString
                  sMotivo = DB.A_Texto(row("Motivo"))
                  sTipoMotivo = ""

                  oErrores.Clear()

                End If

                'Si las vacaciones de la Solicitud no son superiores a las Horas de la Jornada no se desmarca definitivo
                Dim bVacPresentes As Boolean = False
                ' The workday's own reasons are the starting point, and they are replaced only for
                ' a flagged day or one without segments. sTipo and row("Motivo") come from the
                ' day's lowest-Id movement, because this block runs only on that row.
                Dim sMotivoVacaciones As String = sMotivo
                Dim sTipoMotivoVacaciones As String = sTipoMotivo
                ' The day total is compared with the movement row's Jornada. Over a full day is
                ' always flagged. A full day is flagged when segments exist, or when none exist
                ' and the calendar type is Descanso. Below a full day nothing is flagged. For
                ' example, 10 against 8 gives "Exceso Vac./Bolsa".
                If dHorasSol > dJornada Then
                  sMotivoVacaciones = DB.A_Texto(row("Motivo"))
                  sTipoMotivoVacaciones = "Exceso Vac./Bolsa"
                  oErrores.AddItem(__Errores.EnumCodigos.VacacionesBolsa.ToString)
                  bVacPresentes = True
                ElseIf dHorasSol = dJornada Then
                  ' Vacation and hour-bank movements follow the same rules and differ only in the
                  ' message text.
                  If sTipo = __JornadasSolicitudes.EnumTipo.V.ToString Then
                    If iNumTramos > 0 Then
                      sTipoMotivoVacaciones = "Vac. & Marcajes"
                      oErrores.AddItem(__Errores.EnumCodigos.VacacionesBolsa.ToString)
                      bVacPresentes = True
                    Else
                      ' Without segments, a full-day absence turns the day into rest, and it is
                      ' flagged only when the calendar already marks the day as Descanso.
                      sTipoJornada = EnumTiposJornada.Descanso.ToString
                      sMotivoVacaciones = DB.A_Texto(row("Motivo"))
                      If sCalendarioTipo = EnumCalendarioTipos.Descanso.ToString Then
                        sTipoMotivoVacaciones = "Vac. & Descanso"
                        oErrores.AddItem(__Errores.EnumCodigos.VacacionesBolsa.ToString)
                        bVacPresentes = True
                      End If
                    End If
                  Else
                    If iNumTramos > 0 Then
                      sTipoMotivoVacaciones = "Bolsa & Marcajes"
                      oErrores.AddItem(__Errores.EnumCodigos.VacacionesBolsa.ToString)
                      bVacPresentes = True
                    Else
                      sTipoJornada = EnumTiposJornada.Descanso.ToString
                      sMotivoVacaciones = DB.A_Texto(row("Motivo"))
                      If sCalendarioTipo = EnumCalendarioTipos.Descanso.ToString Then
                        sTipoMotivoVacaciones = "Bolsa & Descanso"
                        oErrores.AddItem(__Errores.EnumCodigos.VacacionesBolsa.ToString)
                        bVacPresentes = True
                      End If
                    End If
                  End If
                End If

                ' Only past days get a final state. A flagged day goes back to Pendiente and gets
                ' an error record, an unflagged full day becomes Definitivo, and a partial day
                ' keeps its state. Today and later days move to Previsto unless they are already
                ' Definitivo or marked Absentismo.
                If dFech < Now.Date Then
                  If bVacPresentes Then
                    If sEstado <> EnumEstados.Pendiente.ToString Then
                      Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada del empleado {1} y fecha {2} al estado {3}",
                            sFunctionName,
                            A_SQL(DB, sEmpl),
                            A_SQL(DB, dFech),
                            A_SQL(DB, EnumEstados.Pendiente.ToString)))
                      CambiarEstado(iId, EnumEstados.Pendiente)
                    End If

                    ' The error record is written only for past days, but the code stays in
                    ' oErrores for any flagged day. A future flagged day therefore carries the
                    ' code in its Errores text without a record.
                    aFields = {"IdJornada", "FechaJornada", "ErrorCod", "ErrorMsg", "Estado"}
                    aValues = {iId, dFech, __Errores.EnumCodigos.VacacionesBolsa.ToString, sTipoMotivoVacaciones, __Errores.EnumEstados.Pendiente.ToString}

                    Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: IdJornada = {2}, FechaJornada = {3}, ErrorCod = {4}, ErrorMsg = {5}",
                    sFunctionName,
                    Errores.Tabla,
                    A_SQL(DB, iId),
                    A_SQL(DB, dFech),
                    A_SQL(DB, __Errores.EnumCodigos.VacacionesBolsa.ToString),
                    A_SQL(DB, sTipoMotivoVacaciones)))

                    Errores.Nuevo(aFields, aValues)

                  ElseIf dHorasSol = dJornada Then
                    If sEstado <> EnumEstados.Definitivo.ToString Then
                      Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada del empleado {1} y fecha {2} al estado {3}",
                                  sFunctionName,
                                  A_SQL(DB, sEmpl),
                                  A_SQL(DB, dFech),
                                  A_SQL(DB, EnumEstados.Definitivo.ToString)))
                      CambiarEstado(iId, EnumEstados.Definitivo)
                    End If
                  End If
                Else
                  If sEstado <> EnumEstados.Definitivo.ToString Then
                    If sMotivo <> EnumMotivos.Absentismo.ToString Then
                      Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada del empleado {1} y fecha {2} al estado {3}",
                                  sFunctionName,
                                  A_SQL(DB, sEmpl),
                                  A_SQL(DB, dFech),
                                  A_SQL(DB, EnumEstados.Previsto.ToString)))
                      CambiarEstado(iId, EnumEstados.Previsto)
                    End If
                  End If
                End If

                ' The vacation reasons replace the workday's only when the motive is not
                ' Absentismo, no error other than VacacionesBolsa is listed, and the day is
                ' flagged or has no segments. A day with an unrelated error keeps its own Motivo
                ' even when flagged.
                If (sMotivo <> EnumMotivos.Absentismo.ToString) AndAlso ((oErrores.Count = 0) Or (oErrores.Count = 1 And oErrores.Exists(__Errores.EnumCodigos.VacacionesBolsa.ToString))) Then
                  If bVacPresentes OrElse iNumTramos = 0 Then
                    sMotivo = sMotivoVacaciones
                    sTipoMotivo = sTipoMotivoVacaciones
                  End If
                End If

                ' HorasBolsa stores the day's hour-bank total. Errores stores the list as text,
                ' which is the form read back on the next run.
                aFields = {"HorasBolsa", "TipoJornada", "Motivo", "TipoMotivo", "Errores"}
                aValues = {dHorasBolsa, sTipoJornada, sMotivo, sTipoMotivo, oErrores.ToString}

                Log.LogInfo(String.Format("{0} - Se actualizan los datos de la jornada del empleado {1} y fecha {2} (IdJornada = {3}): HorasBolsa = {4}, TipoJornada = {5}, Motivo = {6}, TipoMotivo = {7}",
                            sFunctionName,
                            A_SQL(DB, sEmpl),
                            A_SQL(DB, dFech),
                            A_SQL(DB, iId),
                            A_SQL(DB, dHorasBolsa),
                            A_SQL(DB, sTipoJornada),
                            A_SQL(DB, sMotivo),
                            A_SQL(DB, sTipoMotivo)))

                Actualizar(iId, aFields, aValues)

                ' Marks the day as processed so the rest of its movements skip the per-day block.
                dFecha = dFech

                Log.LogInfo(String.Format("{0} - Procesando Vacaciones y Bolsa de horas del Empleado = {1} y Fecha = {2} (IdJornada = {3}).",
                            sFunctionName,
                            A_SQL(DB, sEmpl),
                            A_SQL(DB, dFech),
                            A_SQL(DB, iId)))

              End If

            End If

          End If

          ' Every movement row of a processed day is linked to the workday, the first row
          ' included. Rows of an employee without data are skipped because bOk is False.
          If bOk Then

            ' Each link stores the row's own Numero, not the day total.
            aFields = {"IdJornada", "FechaJornada", "IdSol", "Numero", "Tipo", "Concepto", "Mando", "MandoFinal", "Observacion", "Origen"}
            aValues = {iId, dFech, iIdSol, dNumeroSol, sTipo, sConcepto, sLogMando, sLogMando, sObservaciones, __JornadasSolicitudes.EnumOrigenes.Auto.ToString}

            Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: IdJornada = {2}, FechaJornada = {3}, IdSol = {4}, Numero = {5}, Tipo = {6}, Concepto = {7}, Observacion = {8}",
                         sFunctionName,
                         JornadaSolicitudes.Tabla,
                         A_SQL(DB, iId),
                         A_SQL(DB, dFech),
                         A_SQL(DB, iIdSol),
                         A_SQL(DB, dNumeroSol),
                         A_SQL(DB, sTipo),
                         A_SQL(DB, sConcepto),
                         A_SQL(DB, sObservaciones)))

            JornadaSolicitudes.Nuevo(aFields, aValues)

          End If

        Next

        ' The final commit covers the last employee. The bar is closed after the commit succeeds,
        ' and the Catch block closes it when something fails.
        DB.Transaccion("C")
        bIniTran = False

        If oBarra IsNot Nothing Then oBarra.Close()

        Log.LogInfo($"{sFunctionName} - Movimientos de Vacaciones y Bolsa de horas procesados con éxito.")

      Else

        Log.LogInfo($"{sFunctionName} - No se encontraron datos.")

      End If

      Procesar_VacacionesBolsa = True

    Catch ex As Exception

      ' Commits already made for earlier employees stand, and only the open transaction is undone.
      Procesar_VacacionesBolsa = False

      If bIniTran Then
        DB.Transaccion("R")
        bIniTran = False
      End If

      If oBarra IsNot Nothing Then oBarra.Close()

      Log.LogError($"{sFunctionName} - Error", ex)
      If bMostrarError Then SW.Util.MostrarError(ex)

    End Try

    ' Sits after the Try block, so the end is logged on both success and failure.
    Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Fin", sFunctionName, Comunes.A_SQL(DB, FechaDesde), Comunes.A_SQL(DB, FechaHasta)))

  End Function

#End Region 'Métodos

End Class
