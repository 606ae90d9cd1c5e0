' Reads the rows of the _sSqlMarcajesSinAcceso query for a date range and, inside a transaction,
' turns them into day records of this table, segment rows in JornadaMarcajes, error rows in
' Errores and state changes on the punches in Marcajes. Rows are grouped by employee and date in
' the order they arrive. The first row of a group looks up the employee and finds or creates the
' day, and every row of a processed group adds one segment. A group is closed with its reason,
' error list and final state when the next group starts, or after the loop. Work is committed each
' time the employee changes, so a failure rolls back only the changes not yet committed.
Imports StrConfig.Config
Imports StrExtensiones
Imports ValroLio.__JornadasMarcajes
Imports NorsaNia.MaestroForm
Imports DorraLor

Partial Public Class __Jornadas
    Inherits NorsaNia.__Maestro

    ''' <summary>
    ''' Returns True when the range was processed or the query returned no rows, and False after any
    ''' exception, which is logged and shown only when bMostrarError is set. An empty Empleado_
    ''' processes every employee the query returns.
    ''' </summary>
    Public Function Procesar_MarcajesSinAcceso(FechaDesde As Date, FechaHasta As Date, Optional Empleado_ As String = "", Optional bShowProgressBar As Boolean = False, Optional Titulo As String = "Procesando marcajes sin acceso", Optional bMostrarError As Boolean = False) As Boolean

        ' Stays False unless the Try block reaches its end, so any exception thrown inside it
        ' makes the function return False.
        Dim bRes As Boolean = False
        Dim sNomFuncion As String = "Procesar_MarcajesSinAcceso"
        Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Inicio", sNomFuncion, A_SQL(DB, FechaDesde), A_SQL(DB, FechaHasta)))

        ' Tracks whether a transaction is open, so the Catch block rolls back only when there is
        ' something to roll back.
        Dim bInicioTrans As Boolean = False
        Dim BarraProgreso As XF_BarraProgreso = Nothing

        Try
            Dim sCondicion As String = ""
            Dim Campos() As String
            Dim Valores() As Object

            ' Date.Now.Date.AddDays(-1) is yesterday at midnight, so today or any later date is
            ' rejected. A FechaHasta on yesterday that carries a time of day is also later than
            ' midnight and is rejected. The exception goes to the Catch block before any
            ' transaction starts.
            If FechaHasta > Date.Now.Date.AddDays(-1) Then Throw New Exception("Error. No se pueden procesar marcajes del día actual o posteriores.")

            ' With no employee the {Condicion} placeholder is replaced by an empty string, so the
            ' query is not filtered by Productor.
            If Empleado_ <> "" Then sCondicion = String.Format("AND Productor = {0}", DB.SQL.PonComillas(Empleado_))

            ' The template's placeholders are filled by plain text replacement, and the three Tipo
            ' placeholders receive the quoted names of the EnumTipos values the query compares
            ' against.
            Dim sSql As String = _sSqlMarcajesSinAcceso
            sSql = Replace(sSql, "{Condicion}", sCondicion)
            sSql = Replace(sSql, "{Desde}", DB.SQL.A_Fecha(FechaDesde))
            sSql = Replace(sSql, "{Hasta}", DB.SQL.A_Fecha(FechaHasta))
            sSql = Replace(sSql, "{JornadasMarcajes.Tipo.Jornada}", DB.SQL.PonComillas(EnumTipos.Jornada.ToString()))
            sSql = Replace(sSql, "{JornadasMarcajes.Tipo.Descanso}", DB.SQL.PonComillas(EnumTipos.Descanso.ToString()))
            sSql = Replace(sSql, "{JornadasMarcajes.Tipo.Error}", DB.SQL.PonComillas(EnumTipos.Error_.ToString()))

            Log.LogInfo(String.Format("{0} - Consulta _sSqlMarcajesSinAcceso: {1}", sNomFuncion, vbCrLf & sSql))

            Log.LogInfo(String.Format("{0} - Lanzamiento de la consulta", sNomFuncion))
            Dim Tabla As DataTable = DB.DataTable(sSql, Nothing)

            If Not Tabla Is Nothing AndAlso Tabla.Rows.Count > 0 Then
                Log.LogInfo(String.Format("{0} - Se van a procesar {1} registros", sNomFuncion, A_SQL(DB, Tabla.Rows.Count)))

                Dim iReg As Integer = 0
                If bShowProgressBar Then
                    ' The maximum is one more than the number of rows, and the bar advances once
                    ' per row, including rows that end up skipped.
                    BarraProgreso = New XF_BarraProgreso(Titulo, "", Tabla.Rows.Count + 1, 75)
                    BarraProgreso.Show()
                End If

                ' State of the day group being built. idJornadaPrev stays -1 until a day has
                ' actually been processed, and that is what tells the closing code whether there
                ' is a day to close.
                Dim idJornadaPrev As Integer = -1
                Dim idJornadaUltimoActualizado As Integer = -1
                Dim FechaPrevJornada As Date = Nothing
                Dim bActualizarEstadoJornada As Boolean = False
                Dim TipoMotivoJornada As String = ""
                Dim ErroresJornada As __Errores.ErrorList = Nothing

                Dim bProcesarMarcajes As Boolean = False
                Dim EmpPrev As String = ""
                Dim drJor As DataRow = Nothing
                Dim drEmp As DataRow = Nothing
                ' One transaction is opened before the loop. It is committed and reopened when the
                ' employee changes, and committed a final time after the loop.
                DB.Transaccion() : bInicioTrans = True
                For Each dr As DataRow In Tabla.Rows
                    iReg += 1
                    If Not BarraProgreso Is Nothing Then BarraProgreso.Valor(iReg)

                    Dim Empresa As Integer = DB.A_Integer(dr.Item("Empresa"))
                    Dim Empleado As String = DB.A_Texto(dr.Item("Productor"))
                    Dim Fecha As Date = DB.A_Fecha(dr.Item("Fecha"))
                    Dim TerminalEnt As Integer = DB.A_Integer(dr.Item("Terminal_Entrada"))
                    Dim Entrada As Date = DB.A_Fecha(dr.Item("Entrada"))
                    Dim TerminalSalida As Integer = DB.A_Integer(dr.Item("Terminal_Salida"))
                    Dim Salida As Date = DB.A_Fecha(dr.Item("Salida"))

#Region "Registro Marcaje"

                    Dim idMarcaje As Integer = DB.A_Integer(dr.Item("IdMarcaje"))
                    Dim Terminal As Integer = DB.A_Integer(dr.Item("Terminal"))
                    Dim Fecha_Hora As Date = DB.A_Fecha(dr.Item("Fecha_Hora"))
                    Dim idMarcaje_Sig As Integer = DB.A_Integer(dr.Item("IdMarcaje_Sig"))
                    Dim Terminal_Sig As Integer = DB.A_Integer(dr.Item("Terminal_Sig"))
                    Dim Fecha_Hora_Sig As Date = DB.A_Fecha(dr.Item("Fecha_Hora_Sig"))
                    Dim Tipo As String = DB.A_Texto(dr.Item("Tipo"))
                    Dim _Error As String = DB.A_Texto(dr.Item("Error"))

#End Region


                    ' A new group starts when the employee or the date differs from the previous
                    ' processed row. Rows of one day are only handled together while they are
                    ' consecutive. A day that is skipped never sets FechaPrevJornada, so each of
                    ' its rows repeats the employee and day lookups.
                    If EmpPrev <> Empleado OrElse FechaPrevJornada <> Fecha Then

                        ' Cleared first, so a failed employee lookup leaves it Nothing and every
                        ' row of this group is skipped at the check below.
                        drEmp = Nothing

                        ' Closes the previous day before the next one starts. It writes the day's
                        ' reason and error list, then sets Pendiente if the day still holds an
                        ' error code or this run raised an error or excess hours, and Definitivo
                        ' otherwise. ErroresJornada is never Nothing here, because idJornadaPrev
                        ' is only set after a list has been created.
                        If idJornadaPrev <> -1 Then
                            Actualizar(idJornadaPrev, {"TipoMotivo", "Errores"}, {TipoMotivoJornada, ErroresJornada.ToString()})

                            Dim NewEstado As EnumEstados = EnumEstados.Definitivo
                            If bActualizarEstadoJornada Then NewEstado = EnumEstados.Pendiente
                            Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada del empleado {1} y fecha {2} al estado {3}", sNomFuncion, A_SQL(DB, EmpPrev), A_SQL(DB, FechaPrevJornada), A_SQL(DB, NewEstado.ToString)))
                            Me.CambiarEstado(idJornadaPrev, NewEstado)
                        End If
                        ' Resets the group state whether or not a day was closed, so the next
                        ' group starts with no day, no error list and no processing.
                        idJornadaPrev = -1
                        FechaPrevJornada = Nothing
                        ErroresJornada = Nothing
                        TipoMotivoJornada = ""
                        bProcesarMarcajes = False

                        ' The employee data is read for this row's date, so the calendar values
                        ' written to the day are the ones returned for that date. Only the first
                        ' returned row is used.
                        sSql = _sSqlEmpleado
                        sSql = Replace(sSql, "{Empleado}", DB.SQL.PonComillas(Empleado))
                        sSql = Replace(sSql, "{Fecha}", DB.SQL.A_Fecha(Fecha))

                        Dim TablaEmpleado As DataTable = DB.DataTable(sSql, Nothing)
                        If Not TablaEmpleado Is Nothing AndAlso TablaEmpleado.Rows.Count > 0 Then
                            drEmp = TablaEmpleado.Rows(0)
                        Else
                            Log.LogWarning(String.Format("{0} - Emplado no encontrado (Empleado = {1})", sNomFuncion, A_SQL(DB, Empleado)))
                        End If
                    End If

                    ' Rows whose employee was not found change nothing and do not update EmpPrev.
                    If Not drEmp Is Nothing Then

                        ' Commits all work on the previous employee, including the closing of that
                        ' employee's last day done above, before starting the new employee's work.
                        ' The first employee found has an empty EmpPrev and commits nothing.
                        If EmpPrev <> "" AndAlso EmpPrev <> Empleado Then

                            DB.Transaccion("C") : bInicioTrans = False
                            DB.Transaccion() : bInicioTrans = True

                        End If
                        EmpPrev = Empleado


#Region "Datos Empleado"

                        ' Employee and calendar values from the lookup. They fill a new day and,
                        ' unless the day was manually changed, refresh an existing one.
                        Dim NombreCompleto As String = DB.A_Texto(drEmp.Item("NombreCompleto"))
                        Dim Mando As String = DB.A_Texto(drEmp.Item("Mando"))
                        Dim Plaza As String = DB.A_Texto(drEmp.Item("Plaza"))
                        Dim Estructura As String = DB.A_Texto(drEmp.Item("Estructura"))

                        Dim Calendario As String = DB.A_Texto(drEmp.Item("Calendario"))
                        Dim TipoJornada As String = DB.A_Texto(drEmp.Item("TipoJornada"))
                        Dim CalDesde As Date = DB.A_Fecha(drEmp.Item("Desde"))
                        Dim CalHasta As Date = DB.A_Fecha(drEmp.Item("Hasta"))
                        Dim CalJornada As Decimal = DB.A_Decimal(drEmp.Item("Jornada"))

#End Region

                        ' Only the first row of a group gets here with FechaPrevJornada unset,
                        ' because the reset above clears it. Later rows of a processed day match
                        ' Fecha and skip the day lookup.
                        If FechaPrevJornada = Nothing OrElse FechaPrevJornada <> Fecha Then

                            Log.LogInfo(String.Format("{0} - Búsqueda de la jornada del empleado {1} y fecha {2}", sNomFuncion, A_SQL(DB, Empleado), A_SQL(DB, Fecha)))

                            ' Finds the employee's day for this date, ignoring annulled records.
                            sCondicion = String.Concat("Empleado = ", DB.SQL.PonComillas(Empleado), _
                                                          " AND Fecha = ", DB.SQL.A_Fecha(Fecha), _
                                                          " AND FechaAnulacion IS NULL")

                            drJor = DataRow_C(sCondicion)

                            If drJor Is Nothing Then
                                Log.LogInfo(String.Format("{0} - Jornada no encontrada para el empleado {1} y fecha {2}. Se crea una nueva jornada en estado {3}", _
                                                           sNomFuncion, A_SQL(DB, Empleado), A_SQL(DB, Fecha), DB.SQL.PonComillas(EnumEstados.EnProceso.ToString)))


                                Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: Empleado = {2}, Fecha = {3}, Calendario = {4}, CalendarioTipo = {5}, TipoJornada = {6}, Motivo = {7}, Estado = {8}, Origen = {9}", sNomFuncion, MyBase.Tabla, _
                                                               A_SQL(DB, Empleado), A_SQL(DB, Fecha), A_SQL(DB, Calendario), A_SQL(DB, TipoJornada), _
                                                               A_SQL(DB, EnumTiposJornada.Laboral.ToString), A_SQL(DB, EnumMotivos.Teletrabajo.ToString), _
                                                               A_SQL(DB, EnumEstados.EnProceso.ToString), A_SQL(DB, EnumOrigenes.Auto.ToString)))

                                ' The employee's TipoJornada value is stored in the CalendarioTipo
                                ' column, while the TipoJornada column always receives Laboral.
                                ' The new day starts as EnProceso with origin Auto and reason
                                ' Teletrabajo.
                                Campos = {"Empleado", "NombreCompleto", "Mando", "Plaza", "Estructura", "Fecha", "Calendario", _
                                          "CalendarioTipo", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada", "TipoJornada", "Motivo", "Estado", "Origen"}
                                Valores = {Empleado, NombreCompleto, Mando, Plaza, Estructura, Fecha, Calendario, _
                                           TipoJornada, CalDesde, CalHasta, CalJornada, EnumTiposJornada.Laboral.ToString, EnumMotivos.Teletrabajo.ToString, EnumEstados.EnProceso.ToString, EnumOrigenes.Auto.ToString}
                                idJornadaUltimoActualizado = Nuevo(Campos, Valores)
                                ' The new record is read back so drJor has the columns used
                                ' further down, such as FechaManipula.
                                drJor = Me.DataRow(idJornadaUltimoActualizado)
                                ' A new day starts with an empty, comma-separated error list.
                                ErroresJornada = New __Errores.ErrorList("", ","c)

                                bProcesarMarcajes = True
                            Else
                                ' For an existing day, the error list is rebuilt from the
                                ' comma-separated codes already stored in its Errores column, so
                                ' codes from other sources are kept.
                                Dim EstadoJor As String = DB.A_Texto(drJor.Item("Estado"))
                                idJornadaUltimoActualizado = DB.A_Integer(drJor.Item(CampoId))
                                ErroresJornada = New __Errores.ErrorList(DB.A_Texto(drJor.Item("Errores")), ","c)

                                Log.LogInfo(String.Format("{0} - Jornada encontrada para el empleado {1} y fecha {2} en estado = {3}", sNomFuncion, A_SQL(DB, Empleado), A_SQL(DB, Fecha), A_SQL(DB, EstadoJor)))

                                ' A Definitivo day is left untouched. Any other state is
                                ' processed. A day in a state other than EnProceso is first moved
                                ' to EnProceso and cleared of earlier segments and Marcajes
                                ' errors, so reprocessing does not duplicate them. A day already
                                ' in EnProceso is processed without that cleanup.
                                If EstadoJor <> EnumEstados.Definitivo.ToString Then
                                    If EstadoJor <> EnumEstados.EnProceso.ToString Then
                                        Log.LogInfo(String.Format("{0} - Se cambia la jornada del empleado {1} y fecha {2} al estado {3} para poder procesarla (IdJornada = {4})", sNomFuncion, _
                                                                  A_SQL(DB, Empleado), A_SQL(DB, Fecha), A_SQL(DB, EnumEstados.EnProceso.ToString), _
                                                                  A_SQL(DB, idJornadaUltimoActualizado)))

                                        CambiarEstado(idJornadaUltimoActualizado, EnumEstados.EnProceso)

                                        Log.LogInfo(String.Format("{0} - Se borran los registros de {1} asociados a la jornada {2}", _
                                                                   sNomFuncion, A_SQL(DB, JornadaMarcajes.Tabla), _
                                                                   A_SQL(DB, idJornadaUltimoActualizado)))
                                        sCondicion = String.Concat("IdJornada = ", DB.A_Texto(idJornadaUltimoActualizado))
                                        ' Removes every segment of the day before new ones are
                                        ' inserted for it.
                                        DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", JornadaMarcajes.Tabla, sCondicion))

                                        Log.LogInfo(String.Format("{0} - Se borran los registros de {1} del tipo {2} asociados a la jornada {3}", _
                                                                   sNomFuncion, A_SQL(DB, Errores.Tabla), _
                                                                   A_SQL(DB, __Errores.EnumCodigos.Marcajes.ToString), _
                                                                   A_SQL(DB, idJornadaUltimoActualizado)))
                                        ' Extends the IdJornada condition, so this delete removes
                                        ' only the day's errors with code Marcajes and keeps
                                        ' errors with other codes.
                                        sCondicion = String.Format("{0} AND ErrorCod = {1}", _
                                                                   sCondicion, DB.SQL.PonComillas(__Errores.EnumCodigos.Marcajes.ToString))
                                        DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", Errores.Tabla, sCondicion))
                                        ' Keeps the in-memory list in step with the delete, so the
                                        ' codes that remain decide later whether the day stays
                                        ' Pendiente.
                                        ErroresJornada.RemoveItem(__Errores.EnumCodigos.Marcajes.ToString)
                                    End If

                                    'Laborable y En Proceso
                                    bProcesarMarcajes = True
                                Else
                                    Log.LogWarning(String.Format("{0} - No se procesa la jornada del empleado {1} y fecha {2} por encontrarse en estado {3} (IdJornada = {4})", _
                                                                 sNomFuncion, A_SQL(DB, Empleado), A_SQL(DB, Fecha), A_SQL(DB, EstadoJor), A_SQL(DB, idJornadaUltimoActualizado)))
                                    'Laborable y Definitiva no se procesa nada

                                End If
                            End If


                            If bProcesarMarcajes Then

#Region "Actualiza registro Jornada"

                                Dim TipoMotivo As String = ""

                                ' Day-level totals come from the first row of the group. They are
                                ' read once per day, and later rows of the same day only supply
                                ' their own punch pair.
                                Dim NumTramos As Integer = DB.A_Integer(dr.Item("Fecha_NumTramos"))
                                Dim JornadaEntrada As Date = DB.A_Fecha(dr.Item("Entrada"))
                                Dim JornadaSalida As Date = DB.A_Fecha(dr.Item("Salida"))
                                Dim JornadaHoras As Decimal = DB.A_Decimal(dr.Item("Fecha_HorasJornada"))
                                Dim DescansoHoras As Decimal = DB.A_Decimal(dr.Item("Fecha_HorasDescanso"))
                                Dim NumDescansos As Integer = DB.A_Integer(dr.Item("Fecha_NumDescansos"))

                                ' TipoMotivo is always empty at this point, so the check depends
                                ' only on the hours. For example 10.5 hours gives Exceso Horas,
                                ' while exactly 10 hours leaves the reason empty.
                                If TipoMotivo = "" AndAlso JornadaHoras > 10 Then TipoMotivo = "Exceso Horas"

                                ' A day with FechaManipula set keeps its calendar columns, and
                                ' only the punch totals, reason and origin are refreshed.
                                If drJor.Item("FechaManipula") Is DBNull.Value Then
                                    'La jornada no ha sido manipulada por lo que se actualizan todos los datos
                                    Campos = {"Mando", "Plaza", "Estructura", _
                                              "Calendario", "CalendarioTipo", _
                                              "CalendarioDesde", "CalendarioHasta", "CalendarioJornada", _
                                              "AccesoEntrada", "AccesoSalida", _
                                              "NumTramos", "MarcajeEntrada", "MarcajeSalida", _
                                              "HorasJornada", "HorasDescanso", "NumDescansos", "TipoJornada", "Motivo", "TipoMotivo", "Origen"}
                                    Valores = {Mando, Plaza, Estructura, _
                                               Calendario, TipoJornada, _
                                               CalDesde, CalHasta, CalJornada, _
                                               "NULL", "NULL", _
                                               NumTramos, JornadaEntrada, JornadaSalida, _
                                               JornadaHoras, DescansoHoras, NumDescansos, EnumTiposJornada.Laboral.ToString, EnumMotivos.Teletrabajo.ToString, TipoMotivo, EnumOrigenes.Auto.ToString}

                                    Log.LogInfo(String.Format("{0} - Jornada NO Manipulada. " & _
                                                               "Se actualizan los todos datos de la jornada del empleado {1} y fecha {2} (IdJornada = {3}): " & _
                                                               "Calendario = {4}, CalendarioTipo = {5}, Origen = {6}, TipoJornada = {7}, Motivo = {8}, TipoMotivo = {9}, " & _
                                                               "AccesoEntrada = {10}, AccesoSalida = {11}, " & _
                                                               "NumTramos = {12}, MarcajeEntrada = {13}, MarcajeSalida = {14}, " & _
                                                               "HorasJornada = {15}, HorasDescanso = {16}, NumDescansos = {17}", _
                                                               sNomFuncion, A_SQL(DB, Empleado), A_SQL(DB, Fecha), A_SQL(DB, idJornadaUltimoActualizado), _
                                                               A_SQL(DB, Calendario), A_SQL(DB, TipoJornada), A_SQL(DB, EnumOrigenes.Auto.ToString), _
                                                               A_SQL(DB, EnumTiposJornada.Laboral.ToString), A_SQL(DB, EnumMotivos.Teletrabajo.ToString), _
                                                               A_SQL(DB, TipoMotivo), "NULL", "NULL", _
                                                               A_SQL(DB, NumTramos), DB.SQL.A_Fecha(JornadaEntrada, True), DB.SQL.A_Fecha(JornadaSalida, True), _
                                                               A_SQL(DB, JornadaHoras), A_SQL(DB, DescansoHoras), A_SQL(DB, NumDescansos)))
                                Else
                                    'La jornada ha sido manipulada por lo que no se actualizan los datos del calendario
                                    Campos = {"Mando", "Plaza", "Estructura", _
                                              "AccesoEntrada", "AccesoSalida", _
                                              "NumTramos", "MarcajeEntrada", "MarcajeSalida", _
                                              "HorasJornada", "HorasDescanso", "NumDescansos", "TipoJornada", "Motivo", "TipoMotivo", "Origen"}
                                    Valores = {Mando, Plaza, Estructura, _
                                               "NULL", "NULL", _
                                               NumTramos, JornadaEntrada, JornadaSalida, _
                                               JornadaHoras, DescansoHoras, NumDescansos, EnumTiposJornada.Laboral.ToString, EnumMotivos.Teletrabajo.ToString, TipoMotivo, EnumOrigenes.Auto.ToString}

                                    Log.LogInfo(String.Format("{0} - Jornada Manipulada. " & _
                                                               "Se actualizan los datos de la jornada (sin actualizar los datos del calendario) del empleado {1} y fecha {2} (IdJornada = {3}): " & _
                                                               "Origen = {4}, TipoJornada = {5}, Motivo = {6}, TipoMotivo = {7}, " & _
                                                               "AccesoEntrada = {8}, AccesoSalida = {9}, " & _
                                                               "NumTramos = {10}, MarcajeEntrada = {11}, MarcajeSalida = {12}, " & _
                                                               "HorasJornada = {13}, HorasDescanso = {14}, NumDescansos = {15}", _
                                                               sNomFuncion, A_SQL(DB, Empleado), A_SQL(DB, Fecha), A_SQL(DB, idJornadaUltimoActualizado), _
                                                               A_SQL(DB, EnumOrigenes.Auto.ToString), A_SQL(DB, EnumTiposJornada.Laboral.ToString), A_SQL(DB, EnumMotivos.Teletrabajo.ToString), A_SQL(DB, TipoMotivo), _
                                                               "NULL", "NULL", _
                                                               A_SQL(DB, NumTramos), DB.SQL.A_Fecha(JornadaEntrada, True), DB.SQL.A_Fecha(JornadaSalida, True), _
                                                               A_SQL(DB, JornadaHoras), A_SQL(DB, DescansoHoras), A_SQL(DB, NumDescansos)))
                                End If

                                ' Written before FechaPrevJornada and idJornadaPrev are set, so
                                ' the day counts as open only after its values are saved.
                                Actualizar(idJornadaUltimoActualizado, Campos, Valores)
                                FechaPrevJornada = Fecha
                                idJornadaPrev = idJornadaUltimoActualizado
                                ' Codes the day still holds, such as Incidencias, keep it
                                ' Pendiente, as do errors raised in this run.
                                bActualizarEstadoJornada = ErroresJornada.Count > 0
                                TipoMotivoJornada = TipoMotivo
                                ' Excess hours add a Marcajes error row whose message is the
                                ' reason text, and they force the day to Pendiente when it is
                                ' closed.
                                If JornadaHoras > 10 Then
                                    Campos = {"IdJornada", "FechaJornada", "ErrorCod", "ErrorMsg", "Estado"}
                                    Valores = {idJornadaUltimoActualizado, Fecha, __Errores.EnumCodigos.Marcajes.ToString, TipoMotivo, __Errores.EnumEstados.Pendiente.ToString}
                                    Errores.Nuevo(Campos, Valores)
                                    ErroresJornada.AddItem(__Errores.EnumCodigos.Marcajes.ToString)
                                    bActualizarEstadoJornada = True
                                End If

#End Region

                                Log.LogInfo(String.Format("{0} - Procesando Marcajes Sin Acceso del Empleado = {1} y Fecha = {2} (IdJornada = {3}).", _
                                                          sNomFuncion, A_SQL(DB, Empleado), A_SQL(DB, Fecha), A_SQL(DB, idJornadaUltimoActualizado)))

                            End If

                        End If

                        ' Runs for every row of a processed day, including its first row, and adds
                        ' one segment per entry and next punch pair.
                        If bProcesarMarcajes Then

                            Dim EstructuraEntrada As String = String.Empty
                            ' A terminal that is not found gives an empty structure instead of
                            ' failing the row.
                            Dim drTerm As DataRow = Me.Terminales.DataRow(Terminal)
                            If Not drTerm Is Nothing Then EstructuraEntrada = DB.A_Texto(drTerm.Item("Estructura"))
                            Dim EstructuraSalida As String = String.Empty
                            Dim drTermSig As DataRow = Me.Terminales.DataRow(Terminal_Sig)
                            If Not drTermSig Is Nothing Then EstructuraSalida = DB.A_Texto(drTermSig.Item("Estructura"))

                            ' The segment links the row's punch with the following punch returned
                            ' by the query, as entry and exit of one span.
                            Campos = {"IdJornada", "FechaJornada", "IdMarcajeEntrada", "TerminalEntrada", "EstructuraEntrada", "MarcajeEntrada", _
                                      "IdMarcajeSalida", "TerminalSalida", "EstructuraSalida", "MarcajeSalida", _
                                      "Tipo", "Estado", "Origen"}
                            Valores = {idJornadaUltimoActualizado, Fecha, idMarcaje, Terminal, EstructuraEntrada, Fecha_Hora, _
                                       idMarcaje_Sig, Terminal_Sig, EstructuraSalida, Fecha_Hora_Sig, _
                                       Tipo, __JornadasMarcajes.EnumEstados.EnProceso.ToString, __JornadasMarcajes.EnumOrigenes.Auto.ToString}

                            Log.LogInfo(String.Format("{0} - Nuevo registro en {1}: IdJornada = {2}, FechaJornada = {3}, MarcajeEntrada = {4}, MarcajeSalida = {5}, Tipo = {6}", _
                                                       sNomFuncion, JornadaMarcajes.Tabla, A_SQL(DB, idJornadaUltimoActualizado), A_SQL(DB, Fecha), _
                                                       DB.SQL.A_Fecha(Fecha_Hora, True), DB.SQL.A_Fecha(Fecha_Hora_Sig, True), _
                                                       A_SQL(DB, Tipo)))
                            JornadaMarcajes.Nuevo(Campos, Valores)

                            ' Rows the query marks as Error add a Marcajes error with the row's
                            ' message and make the day Pendiente when it is closed.
                            If Tipo = EnumTipos.Error_.ToString Then
                                Campos = {"IdJornada", "FechaJornada", "ErrorCod", "ErrorMsg", "Estado"}
                                Valores = {idJornadaUltimoActualizado, Fecha, __Errores.EnumCodigos.Marcajes.ToString, _Error, __Errores.EnumEstados.Pendiente.ToString}
                                Errores.Nuevo(Campos, Valores)
                                ' The reason only takes the error text when no reason is set yet,
                                ' so Exceso Horas, set earlier for the day, takes precedence. The
                                ' text is cut to 20 characters, so a 35-character message keeps
                                ' its first 20 and a shorter one is kept whole.
                                If TipoMotivoJornada = "" Then TipoMotivoJornada = Strings.Left(_Error, 20)
                                ErroresJornada.AddItem(__Errores.EnumCodigos.Marcajes.ToString)
                                bActualizarEstadoJornada = True
                            End If


                            Log.LogInfo(String.Format("{0} - Se actualizan los marcajes de entrada y salida (IdMarcajeEntrada = {1}, IdMarcajeSalida = {2}) al estado {3}", sNomFuncion, _
                                                      A_SQL(DB, idMarcaje), A_SQL(DB, idMarcaje_Sig), A_SQL(DB, __Marcajes.EnumEstados.EnProceso.ToString)))

                            ' Both punches of the pair are linked to the day and set to EnProceso.
                            ' Because this happens before the bulk update below, the pair is
                            ' already out of Insertado when that update runs.
                            Marcajes.Actualizar(idMarcaje, {"IdJornada", "FechaJornada", "Estado"}, _
                                                           {idJornadaUltimoActualizado, Fecha, __Marcajes.EnumEstados.EnProceso.ToString}, _
                                                           Nothing, "", , , True)

                            Marcajes.Actualizar(idMarcaje_Sig, {"IdJornada", "FechaJornada", "Estado"}, _
                                                               {idJornadaUltimoActualizado, Fecha, __Marcajes.EnumEstados.EnProceso.ToString}, _
                                                               Nothing, "", , , True)

                            Log.LogInfo(String.Format("{0} - Se actualizan al estado {1} los marcajes en estado {2} con Empleado = {3} y Fecha_Hora between {4} and {5}", _
                                                      sNomFuncion, _
                                                      A_SQL(DB, __Marcajes.EnumEstados.Ko.ToString), A_SQL(DB, __Marcajes.EnumEstados.Insertado.ToString), A_SQL(DB, Empleado), _
                                                      DB.SQL.A_Fecha(Fecha_Hora, True), DB.SQL.A_Fecha(Fecha_Hora_Sig, True)))

                            ' The DATEADD and DATEDIFF expression combines the date of Fecha with
                            ' the time of day of Hora into one datetime. For example, a Hora
                            ' holding 08:15 gives Fecha's day at 08:15. That value is compared,
                            ' bounds included, with the pair's two timestamps.
                            sCondicion = String.Concat("Empresa = ", DB.A_Texto(Empresa), _
                                                      " AND Productor = ", DB.SQL.PonComillas(Empleado), _
                                                      " AND Estado = ", DB.SQL.PonComillas(__Marcajes.EnumEstados.Insertado.ToString), _
                                                      " AND DATEADD(day, 0, DATEDIFF(day, 0, Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, Hora), Hora) BETWEEN ", _
                                                       DB.SQL.A_Fecha(Fecha_Hora, True), " AND ", DB.SQL.A_Fecha(Fecha_Hora_Sig, True), _
                                                       " AND FechaAnulacion IS NULL")

                            sSql = String.Format("IdJornada = {0}, FechaJornada = {1}, Estado = {2}", _
                                                 DB.A_Texto(idJornadaUltimoActualizado), _
                                                 DB.SQL.A_Fecha(Fecha), DB.SQL.PonComillas(__Marcajes.EnumEstados.Ko.ToString))
                            ' Other punches of the same company and employee that are still
                            ' Insertado and fall inside the pair's span are linked to the day and
                            ' marked Ko.
                            DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Marcajes.Tabla, sSql, sCondicion))

                        End If

                    End If

                Next dr

                ' Closes the last day the loop processed, in the same way as at a group change: it
                ' writes the reason and error list, then sets Pendiente or Definitivo.
                If idJornadaPrev <> -1 Then
                    Actualizar(idJornadaPrev, {"TipoMotivo", "Errores"}, {TipoMotivoJornada, ErroresJornada.ToString()})

                    Dim NewEstado As EnumEstados = EnumEstados.Definitivo
                    If bActualizarEstadoJornada Then NewEstado = EnumEstados.Pendiente
                    Log.LogInfo(String.Format("{0} - Se cambia la jornada (IdJornada = {1}) al estado {2}", sNomFuncion, A_SQL(DB, idJornadaPrev), A_SQL(DB, NewEstado.ToString)))
                    Me.CambiarEstado(idJornadaPrev, NewEstado)
                End If

                ' Commits the last employee's work, including the closing of the final day above.
                DB.Transaccion("C") : bInicioTrans = False

                If Not BarraProgreso Is Nothing Then BarraProgreso.Close()

                Log.LogInfo(sNomFuncion & " - Marcajes sin Acceso procesados con éxito.")
            Else
                Log.LogInfo(sNomFuncion & " - No se encontraron Marcajes con Acceso.")
            End If

            ' Reached both after processing and when the query returned no rows, so an empty range
            ' still counts as success.
            bRes = True

        Catch ex As Exception
            bRes = False
            ' Rolls back only the work since the last commit. Employees already committed at an
            ' employee change keep their changes.
            If bInicioTrans Then DB.Transaccion("R") : bInicioTrans = False
            If Not BarraProgreso Is Nothing Then BarraProgreso.Close()
            Log.LogError(sNomFuncion & " - Error", ex)

            ' The error is always logged above. Showing it to the user is optional.
            If bMostrarError Then SW.Util.MostrarError(ex, "")
        End Try

        Log.LogInfo(String.Format("{0}(FechaDesde = {1}, FechaHasta = {2}) - Fin", sNomFuncion, A_SQL(DB, FechaDesde), A_SQL(DB, FechaHasta)))

        Return bRes

    End Function

End Class
