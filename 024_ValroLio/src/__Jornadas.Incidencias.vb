' Turns absence incidents into workday records, and handles workday records that have no calendar
' coverage, both within a date range. Procesar_Incidencias reads absence incidents expanded to one
' row per calendar day and finds or creates the matching row in this class's table. It then
' rebuilds that row's linked records in JornadaIncidencias and its Incidencias error rows, and
' marks the day as a rest day caused by absence. Procesar_JornadasSinContrato finds workday rows
' with no calendar entry. It flags past ones with a SinContrato error and passes the rest to
' Borrar. Both follow the same pattern of query, optional progress bar, transaction and rollback
' on error, and report the outcome as a Boolean.
Imports NorsaNia.Util

Partial Public Class __Jornadas
    Inherits NorsaNia.__Maestro

#Region "Procesar Incidencias"

    ''' <summary>
    ''' Returns True when the run finishes, including when no incidents match, and False when any
    ''' exception is caught. Errors are always logged and are shown only if bMostrarError is set. An
    ''' empty Empleado_ processes every employee.
    ''' </summary>
    Public Function Procesar_Incidencias(ByVal FechaDesde As Date, ByVal FechaHasta As Date, Optional Empleado_ As String = "", Optional bShowProgressBar As Boolean = False, Optional Titulo As String = "Procesando incidencias", Optional bMostrarError As Boolean = False) As Boolean

        Dim bReturn As Boolean = False
        Dim sFuncion As String = "Procesar_Incidencias"

        Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Inicio", sFuncion, A_SQL(DB, FechaDesde), A_SQL(DB, FechaHasta)))

        Dim bTransaccion As Boolean = False
        Dim Progreso As DorraLor.XF_BarraProgreso = Nothing

        Try

            Dim sSQL As String
            Dim sCondicion As String
            Dim Valores() As String
            Dim Fila() As Object
            Dim Tabla As System.Data.DataTable

            sCondicion = ""

            ' The employee is quoted with PonComillas before being spliced into the SQL text; with
            ' an empty Empleado_ the {Condicion} placeholder becomes an empty string.
            If Not Empleado_ = "" Then
                sCondicion = String.Format("AND I.Empleado = {0}", DB.SQL.PonComillas(Empleado_))
            End If

            ' The join expands each incident into one row per calendar day of the employee between
            ' FechaInicio and FechaFinT, keeping only calendar entries whose FechaAlta is on or
            ' before the incident start. Only non-annulled incidents marked as absence are read,
            ' clipped to the requested range. The loop below relies on the ordering by employee
            ' and then date to detect employee and day changes.
            sSQL = "SELECT F.Empleado" & vbCrLf &
                   "      ,F.Fecha" & vbCrLf &
                   "      ,IdIncidencia" & vbCrLf &
                   "      ,Descripcion" & vbCrLf &
                   "      ,TipoIncidencia" & vbCrLf &
                   "      ,TipoDescripcion" & vbCrLf &
                   "      ,FechaInicio" & vbCrLf &
                   "      ,FechaFin" & vbCrLf &
                   "      ,DiasPrevistos" & vbCrLf &
                   "      ,FechaFinT" & vbCrLf &
                   "      ,DiasIT" & vbCrLf &
                   "      ,Absentismo" & vbCrLf &
                   "      ,Sustituto" & vbCrLf &
                   "      ,Observaciones" & vbCrLf &
                   "  FROM V_RH_Incidencias I" & vbCrLf &
                   "  JOIN V_RH_CalendarioEmpleados F ON F.Empleado = I.Empleado AND F.FechaAlta <= I.FechaInicio AND F.Fecha BETWEEN I.FechaInicio AND I.FechaFinT" & vbCrLf &
                   " WHERE I.FechaAnulacion IS NULL" & vbCrLf &
                   "   AND Absentismo = 1" & vbCrLf &
                   "   AND F.Fecha BETWEEN {Desde} AND {Hasta}" & vbCrLf &
                   "   {Condicion}" & vbCrLf &
                   " ORDER BY Empleado, F.Fecha"

            ' Placeholders are replaced as plain text, and dates go through A_Fecha so they reach
            ' the SQL in the format the database layer produces.
            sSQL = Replace(sSQL, "{Condicion}", sCondicion)
            sSQL = Replace(sSQL, "{Desde}", Me.DB.SQL.A_Fecha(FechaDesde))
            sSQL = Replace(sSQL, "{Hasta}", Me.DB.SQL.A_Fecha(FechaHasta))

            Log.LogInfo(String.Format("{0} - Consulta de incidencias: {1}", sFuncion, vbCrLf & sSQL))

            Log.LogInfo(String.Format("{0} - Lanzamiento de la consulta", sFuncion))

            Tabla = DB.DataTable(sSQL, Nothing)

            ' A null table or zero rows skips all processing and only logs that no data was found;
            ' the method still returns True.
            If Not Tabla Is Nothing AndAlso Tabla.Rows.Count > 0 Then
                Log.LogInfo(String.Format("{0} - Se van a procesar {1} registros", sFuncion, A_SQL(DB, Tabla.Rows.Count)))

                Dim iRegistro As Integer = 0

                If bShowProgressBar Then
                    Progreso = New DorraLor.XF_BarraProgreso(Titulo, "", Tabla.Rows.Count + 1, 75)
                    Progreso.Show()
                End If

                ' Loop state carried between rows: sEmpleado and dFechaActual identify the workday
                ' currently being filled, iActual and Jornada hold its id and row, lErrores holds
                ' its error codes, and bNew says whether rows for the current day should be
                ' written.
                Dim iActual As Integer = -1
                Dim sEmpleado As String = ""
                Dim dFechaActual As Date = Nothing
                Dim bNew As Boolean = False
                Dim lErrores As __Errores.ErrorList = Nothing
                Dim Jornada As System.Data.DataRow = Nothing
                Dim JornadaCalendario As System.Data.DataRow = Nothing

                ' One transaction is open at a time. It is committed and reopened when the
                ' employee changes, and committed for the last employee after the loop, so a
                ' failure rolls back only the employee being processed.
                DB.Transaccion("B")
                bTransaccion = True

                For Each Incidencia As System.Data.DataRow In Tabla.Rows
                    iRegistro += 1

                    If Not Progreso Is Nothing Then Progreso.Valor(iRegistro)

                    Dim sEmpleado_Incidencia As String = DB.A_Texto(Incidencia("Empleado"))
                    Dim dFecha As Date = DB.A_Fecha(Incidencia("Fecha"))
                    Dim iIdIncidencia As Integer = DB.A_Integer(Incidencia("IdIncidencia"))
                    ' Description and type description are cut to 20 characters before being
                    ' stored in the incidence link row.
                    Dim sDescripcion As String = Left(DB.A_Texto(Incidencia("Descripcion")), 20)
                    Dim sTipo As String = DB.A_Texto(Incidencia("TipoIncidencia"))
                    Dim sTipoDescripcion As String = Left(DB.A_Texto(Incidencia("TipoDescripcion")), 20)
                    Dim bAbsentismo As Boolean = DB.A_Boolean(Incidencia("Absentismo"))
                    Dim sObservacion_Incidencia As String = DB.A_Texto(Incidencia("Observaciones"))
                    Dim TablaCalendario As System.Data.DataTable

                    ' A change of employee or day triggers a fresh calendar lookup through the
                    ' _sSqlEmpleado template, which is expected to contain the {Empleado} and
                    ' {Fecha} placeholders. Several incidents on the same day share one lookup.
                    If Not sEmpleado = sEmpleado_Incidencia OrElse Not dFechaActual = dFecha Then
                        sSQL = _sSqlEmpleado
                        sSQL = Replace(sSQL, "{Empleado}", DB.SQL.PonComillas(sEmpleado_Incidencia))
                        sSQL = Replace(sSQL, "{Fecha}", Me.DB.SQL.A_Fecha(dFecha))
                        TablaCalendario = DB.DataTable(sSQL, Nothing)
                        If Not TablaCalendario Is Nothing AndAlso TablaCalendario.Rows.Count > 0 Then
                            JornadaCalendario = TablaCalendario.Rows(0)
                        Else
                            JornadaCalendario = Nothing
                        End If

                        ' Resetting dFechaActual forces the workday lookup below. Clearing bNew
                        ' means that if no calendar row was found, this incident row writes
                        ' nothing.
                        dFechaActual = Nothing
                        lErrores = Nothing
                        bNew = False
                    End If

                    If Not JornadaCalendario Is Nothing Then
                        ' The commit happens only when a calendar row exists for the new employee.
                        ' If it does not, sEmpleado keeps the previous employee and that
                        ' employee's changes stay in the open transaction until a later commit.
                        If Not sEmpleado = "" AndAlso Not sEmpleado = sEmpleado_Incidencia Then
                            'Commit the previous employee data
                            DB.Transaccion("C")
                            bTransaccion = False
                            DB.Transaccion("B")
                            bTransaccion = True
                        End If

                        sEmpleado = sEmpleado_Incidencia

                        Dim sNombreCompleto As String = DB.A_Texto(JornadaCalendario("NombreCompleto"))
                        Dim sMando As String = DB.A_Texto(JornadaCalendario("Mando"))
                        Dim sPlaza As String = DB.A_Texto(JornadaCalendario("Plaza"))
                        Dim sEstructura As String = DB.A_Texto(JornadaCalendario("Estructura"))
                        Dim sCalendario As String = DB.A_Texto(JornadaCalendario("Calendario"))
                        Dim sCalendarioTipo As String = DB.A_Texto(JornadaCalendario("TipoJornada"))
                        Dim sCalendarioDesde As Date = DB.A_Fecha(JornadaCalendario("Desde"))
                        Dim sCalendarioHasta As Date = DB.A_Fecha(JornadaCalendario("Hasta"))
                        Dim iCalendarioJornada As Decimal = DB.A_Decimal(JornadaCalendario("Jornada"))

                        ' After the reset above, dFechaActual holds the default Date, so this
                        ' block runs once per employee and day. Later incidents on the same day
                        ' skip it and only add their link rows.
                        If dFechaActual = Nothing OrElse Not dFechaActual = dFecha Then
                            sCondicion = "Empleado = " & DB.SQL.PonComillas(sEmpleado_Incidencia) &
                            " AND Fecha = " & DB.SQL.A_Fecha(dFecha) &
                            " AND FechaAnulacion IS NULL"
                            ' DataRow_C looks up the non-annulled workday for this employee and
                            ' day in this class's table; the False argument is passed as is.
                            Jornada = DataRow_C(sCondicion, False)

                            If Jornada Is Nothing Then
                                Log.LogInfo(String.Format("{0} - Jornada no encontrada para el empleado {1} y fecha {2}.", sFuncion, A_SQL(DB, sEmpleado_Incidencia), A_SQL(DB, dFecha)))

                                Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: Empleado = {2}, Fecha = {3}, Calendario = {4}, CalendarioTipo = {5}, Estado = {6}, Origen = {7}",
                                                          sFuncion, MyBase.Tabla, A_SQL(DB, sEmpleado_Incidencia), A_SQL(DB, dFecha), A_SQL(DB, sCalendario), A_SQL(DB, sCalendarioTipo), A_SQL(DB, EnumEstados.Pendiente.ToString), A_SQL(DB, EnumOrigenes.Auto.ToString)))
                                ' A missing workday is created from the calendar data in Pendiente
                                ' state with Auto origin. It is then reloaded by the id Nuevo
                                ' returns, so later reads of Estado and NumTramos come from the
                                ' stored row.
                                Valores = {"Empleado", "NombreCompleto", "Mando", "Plaza", "Estructura", "Fecha", "Calendario", "CalendarioTipo", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada", "Estado", "Origen"}
                                Fila = {sEmpleado_Incidencia, sNombreCompleto, sMando, sPlaza, sEstructura, dFecha, sCalendario, sCalendarioTipo, sCalendarioDesde, sCalendarioHasta, iCalendarioJornada, EnumEstados.Pendiente.ToString, EnumOrigenes.Auto.ToString}

                                iActual = CInt(Nuevo(Valores, Fila))
                                Jornada = DataRow(iActual)
                                ' A new workday starts with an empty comma-separated error list.
                                lErrores = New __Errores.ErrorList("", ","c)
                                bNew = True
                            Else
                                Dim bCreado As Boolean = True

                                iActual = DB.A_Integer(Jornada(CampoId))
                                ' An existing workday keeps its stored error codes, parsed from
                                ' the comma-separated Errores column, except the Incidencias code
                                ' removed below.
                                lErrores = New __Errores.ErrorList(DB.A_Texto(Jornada("Errores"), ""), ","c)

                                Log.LogInfo(String.Format("{0} - Se borran los registros de {1} asociados a la jornada {2}", sFuncion, A_SQL(DB, JornadaIncidencias.Tabla), A_SQL(DB, iActual)))
                                sCondicion = "IdJornada = " & DB.A_Texto(iActual)
                                ' Existing incidence links and Incidencias error rows of this
                                ' workday are deleted before the incidents are written again, so
                                ' rerunning the same range replaces them instead of duplicating
                                ' them. Error rows with other codes are left in place.
                                DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", JornadaIncidencias.Tabla, sCondicion))

                                Log.LogInfo(String.Format("{0} - Se borran los registros de {1} del tipo {2} asociados a la jornada {3}", sFuncion, A_SQL(DB, Errores.Tabla), A_SQL(DB, __Errores.EnumCodigos.Incidencias.ToString), A_SQL(DB, iActual)))
                                ' The condition extends the IdJornada condition above with the
                                ' ErrorCod filter, so only this workday's Incidencias errors are
                                ' removed.
                                sCondicion = String.Format("{0} AND ErrorCod = {1}", sCondicion, DB.SQL.PonComillas(__Errores.EnumCodigos.Incidencias.ToString))
                                DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", Errores.Tabla, sCondicion))

                                lErrores.RemoveItem(__Errores.EnumCodigos.Incidencias.ToString)

                                ' Both branches set bNew, so every day with a calendar row gets
                                ' its incidents written whether the workday existed before or not.
                                bNew = True
                            End If

                            If bNew Then
                                'Patch#1: cuando en la jornada no tenemos el calendario pero si que tenemos una manipulacion
                                'no se cambia el calendario a los datos de la nueva manipulacion.
                                If sCalendario <> "" AndAlso Jornada("Calendario") Is DBNull.Value AndAlso Jornada("FechaManipula") Is DBNull.Value Then
                                    Valores = {"Calendario", "CalendarioTipo", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada"}
                                    Fila = {sCalendario, sCalendarioTipo, sCalendarioDesde, sCalendarioHasta, iCalendarioJornada}
                                    Log.LogInfo(String.Format("{0} - Se actualizan los datos de la jornada del empleado {1} y fecha {2} (IdJornada = {3}): Calendario = {4}, CalendarioTipo = {5}",
                                                               sFuncion, A_SQL(DB, sEmpleado_Incidencia), A_SQL(DB, dFecha), A_SQL(DB, iActual), A_SQL(DB, sCalendario), A_SQL(DB, sCalendarioTipo)))
                                    Actualizar(iActual, Valores, Fila)
                                End If

                                ' Recording the day marks it as prepared. For example, with rows
                                ' A/day1, A/day1, A/day2, B/day1, the second row reuses day1's
                                ' workday and adds a second link, the third looks up day2, and the
                                ' fourth commits employee A before starting B.
                                dFechaActual = dFecha

                                Log.LogInfo(String.Format("{0} - Procesando incidencias del Empleado = {1} y Fecha = {2} (IdJornada = {3}).",
                                                           sFuncion, A_SQL(DB, sEmpleado_Incidencia), A_SQL(DB, dFecha), A_SQL(DB, iActual)))
                            End If
                        End If
                    End If

                    ' Links the incident to the current workday with Auto origin, once per
                    ' incident row of a day that has a calendar row.
                    If bNew Then
                        Valores = {"IdJornada", "FechaJornada", "IdIncidencia", "Descripcion", "TipoIncidencia", "Observacion", "Absentismo", "Origen"}
                        Fila = {iActual, dFecha, iIdIncidencia, sDescripcion, sTipo, sObservacion_Incidencia, bAbsentismo, __JornadasIncidencias.EnumOrigenes.Auto.ToString}
                        Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: IdJornada = {2}, FechaJornada = {3}, IdIncidencia = {4}, Descripcion = {5}, TipoIncidencia = {6}, Absentismo = {7}, Observacion = {8}",
                                                   sFuncion, JornadaIncidencias.Tabla, A_SQL(DB, iActual), A_SQL(DB, dFecha), A_SQL(DB, iIdIncidencia), A_SQL(DB, sDescripcion), A_SQL(DB, sTipo), A_SQL(DB, bAbsentismo), A_SQL(DB, sObservacion_Incidencia)))
                        JornadaIncidencias.Nuevo(Valores, Fila)

                        ' The query keeps only rows with Absentismo = 1, so this branch is
                        ' expected for each incident reaching it. The workday becomes a Descanso
                        ' day with Absentismo as its reason and the incident type as the detail.
                        If bAbsentismo Then
                            Dim Tipo As EnumTiposJornada = EnumTiposJornada.Descanso
                            Dim sMotivo As String = EnumMotivos.Absentismo.ToString
                            Dim sTipoMotivo As String = sTipo
                            Dim sAuto_Estado As String = DB.A_Texto(Jornada("Estado"))
                            Dim iNumTramos As Integer = DB.A_Integer(Jornada("NumTramos"))

                            ' NumTramos is the value read when the day was loaded. A value above
                            ' zero means the day has recorded segments despite the absence, so it
                            ' gets an Incidencias error row, the Incidencias code in the list and
                            ' a combined reason text.
                            If iNumTramos > 0 Then
                                sTipoMotivo = "Absent. & Marcaje"

                                Valores = {"IdJornada", "FechaJornada", "ErrorCod", "ErrorMsg", "Estado"}
                                Fila = {iActual, dFecha, __Errores.EnumCodigos.Incidencias.ToString, sTipoMotivo, __Errores.EnumEstados.Pendiente.ToString}
                                Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: IdJornada = {2}, FechaJornada = {3}, ErrorCod = {4}, ErrorMsg = {5}",
                                                            sFuncion, Errores.Tabla, A_SQL(DB, iActual), A_SQL(DB, dFecha), A_SQL(DB, __Errores.EnumCodigos.Incidencias.ToString), A_SQL(DB, sTipoMotivo)))
                                Errores.Nuevo(Valores, Fila)

                                lErrores.AddItem(__Errores.EnumCodigos.Incidencias.ToString)
                            End If

                            ' Errores is written as the list's text, so codes kept from the stored
                            ' value, plus any Incidencias code just added, end up in the column.
                            Valores = {"TipoJornada", "Motivo", "TipoMotivo", "Errores"}
                            Fila = {Tipo.ToString, sMotivo, sTipoMotivo, lErrores.ToString}

                            ' Only past days still in Previsto state move to Pendiente. Today,
                            ' future days and days in any other state keep their state; Estado is
                            ' the value read when the day was loaded.
                            If dFecha < Now.Date AndAlso sAuto_Estado = EnumEstados.Previsto.ToString Then
                                Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada del empleado {1} y fecha {2} al estado {3}", sFuncion, A_SQL(DB, sEmpleado_Incidencia), A_SQL(DB, dFecha), A_SQL(DB, EnumEstados.Pendiente.ToString)))
                                CambiarEstado(iActual, EnumEstados.Pendiente)
                            End If

                            Log.LogInfo(String.Format("{0} - Se cambian los datos de la jornada (IdJornada = {1}): TipoJornada = {2}, Motivo = {3}, TipoMotivo = {4}, Errores = {5}",
                                                       sFuncion, A_SQL(DB, iActual), A_SQL(DB, Tipo.ToString), A_SQL(DB, sMotivo), A_SQL(DB, sTipoMotivo), A_SQL(DB, lErrores.ToString)))
                            Actualizar(iActual, Valores, Fila)
                        End If
                    End If
                Next

                ' This final commit covers the last employee processed, and no transaction is left
                ' open afterwards.
                DB.Transaccion("C")
                bTransaccion = False

                If Not Progreso Is Nothing Then Progreso.Close()

                Log.LogInfo(String.Format("{0} - {1}", sFuncion, "Incidencias procesadas con éxito."))
            Else
                Log.LogInfo(String.Format("{0} - {1}", sFuncion, "No se encontraron datos."))
            End If

            bReturn = True
        Catch ex As Exception
            bReturn = False
            ' Only the transaction still open is rolled back. Employees already committed at an
            ' earlier employee change stay stored.
            If bTransaccion Then
                DB.Transaccion("R")
                bTransaccion = False
            End If
            If Not Progreso Is Nothing Then Progreso.Close()
            Log.LogError(String.Format("{0} - Error", sFuncion), ex)
            If bMostrarError Then SW.Util.MostrarError(ex)
        End Try

        Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Fin", sFuncion, A_SQL(DB, FechaDesde), A_SQL(DB, FechaHasta)))

        Return bReturn
    End Function

#End Region


#Region "Procesar Sin Contrato"

    ''' <summary>
    ''' Returns True when the run finishes, including when nothing matches, and False on a caught
    ''' exception. Unlike Procesar_Incidencias, all changes go into a single transaction, so an
    ''' error rolls back the whole run.
    ''' </summary>
    Public Function Procesar_JornadasSinContrato(ByVal FechaDesde As Date, ByVal FechaHasta As Date, Optional bShowProgressBar As Boolean = False, Optional Titulo As String = "Revisando Jornadas sin Contrato", Optional bMostrarError As Boolean = False) As Boolean

        Dim bReturn As Boolean = False
        Dim sFuncion As String = "Procesar_JornadasSinContrato"

        Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Inicio", sFuncion, A_SQL(DB, FechaDesde), A_SQL(DB, FechaHasta)))

        Dim bTransaccion As Boolean = False
        Dim Progreso As DorraLor.XF_BarraProgreso = Nothing

        Try

            Dim sSQL As String
            Dim sCondicion As String
            Dim Valores() As String
            Dim Fila() As Object
            Dim Tabla As System.Data.DataTable

            sCondicion = ""

            ' The LEFT JOIN with F.Empleado IS NULL keeps only non-annulled workdays in the range
            ' that have no calendar row for that employee and day. TipoJornada falls back to the
            ' workday's stored CalendarioTipo when it has no own type, and that value is written
            ' back for past days below.
            sSQL = "SELECT J.IdJornada" & vbCrLf &
                   "      ,J.Empleado" & vbCrLf &
                   "      ,J.NombreCompleto" & vbCrLf &
                   "      ,J.Mando" & vbCrLf &
                   "      ,J.Estructura" & vbCrLf &
                   "      ,J.Plaza" & vbCrLf &
                   "      ,J.Fecha" & vbCrLf &
                   "      ,J.Calendario" & vbCrLf &
                   "      ,J.CalendarioDesde" & vbCrLf &
                   "      ,J.CalendarioHasta" & vbCrLf &
                   "      ,J.CalendarioJornada" & vbCrLf &
                   "      ,J.Estado" & vbCrLf &
                   "      ,COALESCE(J.TipoJornada, J.CalendarioTipo) AS TipoJornada" & vbCrLf &
                   "      ,J.Motivo" & vbCrLf &
                   "      ,J.TipoMotivo" & vbCrLf &
                   "      ,J.Errores" & vbCrLf &
                   "      ,J.AccesoEntrada" & vbCrLf &
                   "      ,J.AccesoSalida" & vbCrLf &
                   "      ,J.Temperatura" & vbCrLf &
                   "      ,J.NumTramos" & vbCrLf &
                   "      ,J.MarcajeEntrada" & vbCrLf &
                   "      ,J.MarcajeSalida" & vbCrLf &
                   "      ,J.HorasJornada" & vbCrLf &
                   "      ,J.HorasDescanso" & vbCrLf &
                   "      ,J.NumDescansos" & vbCrLf &
                   "      ,J.Origen" & vbCrLf &
                   "      ,J.EmpleadoManipula" & vbCrLf &
                   "      ,J.FechaManipula" & vbCrLf &
                   "      ,J.MotivoManipula" & vbCrLf &
                   "      ,J.UsuarioCrea" & vbCrLf &
                   "      ,J.FechaCrea" & vbCrLf &
                   "      ,J.UsuarioModifica" & vbCrLf &
                   "      ,J.FechaModifica" & vbCrLf &
                   "      ,J.UsuarioAnulacion" & vbCrLf &
                   "      ,J.FechaAnulacion" & vbCrLf &
                   "      ,J.Observacion" & vbCrLf &
                   "      ,J.HorasBolsa" & vbCrLf &
                   "  FROM RH_Jornadas J WITH (NOLOCK)" & vbCrLf &
                   "  LEFT JOIN V_RH_CalendarioEmpleados F WITH (NOLOCK) ON F.Empleado = J.Empleado AND F.Fecha = J.Fecha" & vbCrLf &
                   " WHERE J.FechaAnulacion IS NULL" & vbCrLf &
                   "   AND J.Fecha BETWEEN {Desde} AND {Hasta}" & vbCrLf &
                   "   AND F.Empleado IS NULL" & vbCrLf &
                   " ORDER BY J.Empleado, F.Fecha"

            sSQL = Replace(sSQL, "{Desde}", Me.DB.SQL.A_Fecha(FechaDesde))
            sSQL = Replace(sSQL, "{Hasta}", Me.DB.SQL.A_Fecha(FechaHasta))

            Log.LogInfo(String.Format("{0} - Consulta de Jornadas sin Contrato: {1}", sFuncion, vbCrLf & sSQL))

            Log.LogInfo(String.Format("{0} - Lanzamiento de la consulta", sFuncion))

            Tabla = DB.DataTable(sSQL, Nothing)

            If Not Tabla Is Nothing AndAlso Tabla.Rows.Count > 0 Then
                Log.LogInfo(String.Format("{0} - Se van a procesar {1} registros", sFuncion, A_SQL(DB, Tabla.Rows.Count)))

                Dim iRegistro As Integer = 0

                If bShowProgressBar Then
                    Progreso = New DorraLor.XF_BarraProgreso(Titulo, "", Tabla.Rows.Count + 1, 75)
                    Progreso.Show()
                End If

                DB.Transaccion("B")
                bTransaccion = True
                ' This local Errores hides the class's Errores member inside this method, so here
                ' it is the error code list. It is created once and cleared for each workday.
                Dim Errores As __Errores.ErrorList = Nothing
                For Each Jornada As System.Data.DataRow In Tabla.Rows
                    iRegistro += 1

                    If Not Progreso Is Nothing Then Progreso.Valor(iRegistro)

                    Dim iJornada As Integer = DB.A_Integer(Jornada(CampoId))
                    Dim Tipo_Jornada As String = DB.A_Texto(Jornada("TipoJornada"))
                    Dim sEmpleado_Jornada As String = DB.A_Texto(Jornada("Empleado"))
                    Dim dFecha As Date = DB.A_Fecha(Jornada("Fecha"))
                    Dim sEstado As String = DB.A_Texto(Jornada("Estado"))

                    If Errores Is Nothing Then
                        Errores = New __Errores.ErrorList("", ","c)
                    Else
                        Errores.Clear()
                    End If

                    ' Each workday is first set to Previsto through CambiarEstado. Past days then
                    ' get Pendiente through the update below, and the other days go to Borrar.
                    CambiarEstado(iJornada, EnumEstados.Previsto)

                    ' Example: on a run made on the 10th, a workday dated the 9th is kept and
                    ' flagged, while one dated the 10th or later goes to Borrar because it is not
                    ' before Now.Date.
                    If dFecha < Now.Date Then
                        Errores.AddItem(__Errores.EnumCodigos.SinContrato.ToString)

                        Valores = {"Estado", "TipoJornada", "Errores", "Calendario", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada", "CalendarioTipo"}
                        ' The error list holds only SinContrato, so codes previously stored in the
                        ' workday's Errores are replaced. The calendar columns are passed the text
                        ' NULL, matching the log line.
                        Fila = {EnumEstados.Pendiente.ToString, Tipo_Jornada, Errores.ToString, "NULL", "NULL", "NULL", "NULL", "NULL"}
                        Log.LogInfo(String.Format("{0} - Se actualizan los datos de la jornada del empleado {1} y fecha {2} (IdJornada = {3}): Estado = {4}, TipoJornada = {5}, Errores = {6}, Calendario = NULL, CalendarioDesde = NULL, CalendarioHasta = NULL, CalendarioJornada = NULL, CalendarioTipo = NULL",
                                                    sFuncion, A_SQL(DB, sEmpleado_Jornada), A_SQL(DB, dFecha), A_SQL(DB, iJornada), A_SQL(DB, EnumEstados.Pendiente.ToString), Tipo_Jornada, A_SQL(DB, Errores.ToString)))
                        Actualizar(iJornada, Valores, Fila)
                    Else
                        Borrar(iJornada)
                    End If

                Next

                DB.Transaccion("C")
                bTransaccion = False

                If Not Progreso Is Nothing Then Progreso.Close()

                Log.LogInfo(String.Format("{0} - {1}", sFuncion, "Jornadas sin Contrato procesadas con éxito."))
            Else
                Log.LogInfo(String.Format("{0} - {1}", sFuncion, "No se encontraron datos."))
            End If

            bReturn = True
        Catch ex As Exception
            bReturn = False
            If bTransaccion Then
                DB.Transaccion("R")
                bTransaccion = False
            End If
            If Not Progreso Is Nothing Then Progreso.Close()
            Log.LogError(String.Format("{0} - Error", sFuncion), ex)
            If bMostrarError Then SW.Util.MostrarError(ex)
        End Try

        Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Fin", sFuncion, A_SQL(DB, FechaDesde), A_SQL(DB, FechaHasta)))

        Return bReturn
    End Function

#End Region

End Class
