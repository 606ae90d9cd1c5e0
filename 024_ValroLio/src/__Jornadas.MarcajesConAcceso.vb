' Builds or refreshes daily workday records (Jornadas) from a SQL query that pairs each employee's
' access entries and exits with the clock-in pairs recorded between them.
' Procesar_MarcajesConAcceso fills the query template and walks its rows grouped by employee and
' date. For each group it finds or creates the day's Jornada, rewrites its totals, and inserts
' detail rows in JornadaMarcajes and JornadaAccesos, stamping the source Marcajes and Accesos with
' the day. Problems are stored in Errores and in the day's comma-separated error list, which
' decides whether the day closes as Definitivo or Pendiente. Work runs in a transaction that is
' committed whenever the employee changes and at the end, and rolled back on any failure.
Imports System.Runtime.InteropServices.WindowsRuntime
Imports System.Math
Imports NorsaNia
Imports DorraLor
Imports SL

Partial Public Class __Jornadas
    Inherits __Maestro

#Region "Marcajes / Accesos"

    ''' <summary>
    ''' Processes every row returned for the date range, optionally for one employee, and reports
    ''' success through the return value instead of throwing. An empty Empleado_ means all
    ''' employees. On failure it returns False after rolling back only the work since the last
    ''' commit, so groups for earlier employees stay saved.
    ''' </summary>
    Public Function Procesar_MarcajesConAcceso(ByVal FechaDesde As Date, ByVal FechaHasta As Date,
                                               Optional ByVal Empleado_ As String = "",
                                               Optional bShowProgressBar As Boolean = False,
                                               Optional Titulo As String = "Procesando marcajes con acceso",
                                               Optional bMostrarError As Boolean = False) As Boolean
        Dim Action As String = "Procesar_MarcajesConAcceso"
        Dim Resultado As Boolean = False

        ' The start and end log lines carry the same parameters, so one run can be paired in the
        ' log.
        Log.LogInfo($"{Action}(FechaDesde = {A_SQL(DB, FechaDesde)}, FechaHasta = {A_SQL(DB, FechaHasta)}) - Inicio")

        Dim bTransaccion As Boolean = False
        Dim PBar As XF_BarraProgreso = Nothing
        Try
            Dim sSql As String
            Dim Condicion As String = ""
            Dim Campos() As String
            Dim Datos() As Object

            ' Only days up to yesterday may be processed. If today is day D, FechaHasta must be
            ' D-1 or earlier; D itself throws before anything is queried, and the Catch returns
            ' False.
            If FechaHasta > DateAdd(DateInterval.Day, -1, Now.Date) Then Throw New Exception($"Error. No se pueden procesar marcajes del día actual o posteriores.")

            ' The condition is injected into the query template through {Condicion}, so it starts
            ' with AND to extend a WHERE clause there; quoting goes through PonComillas.
            If Empleado_ <> "" Then Condicion = $"AND Productor = {DB.SQL.PonComillas(Empleado_)}"

            ' Each placeholder in the template is replaced textually. A placeholder missing from
            ' the template leaves the query unchanged, and a value put in that is not valid SQL
            ' breaks the query when it runs.
            sSql = _sSqlMarcajesConAcceso
            sSql = Replace(sSql, "{Condicion}", Condicion)
            sSql = Replace(sSql, "{Desde}", DB.SQL.A_Fecha(FechaDesde))
            sSql = Replace(sSql, "{Hasta}", DB.SQL.A_Fecha(FechaHasta))
            ' The perimeter turnstiles and telework terminals come from _Fichajes settings and are
            ' inserted as they are, without quoting, so they must already be SQL-ready text.
            sSql = Replace(sSql, "{TornosPerimetro}", _Fichajes.AdvSoftTornosPerimetro)
            sSql = Replace(sSql, "{TerminalesTeletrabajo}", _Fichajes.AdvSoftTerminalesTeletrabajo)

            ' The clock-in pair types are passed as quoted enum strings, so the Tipo column of the
            ' result holds the same strings that are compared with Error_ further down.
            sSql = Replace(sSql, "{JornadasMarcajes.Tipo.Jornada}", DB.SQL.PonComillas(CType(__JornadasMarcajes.EnumTipos.Jornada, EnumStringType).ToString()))
            sSql = Replace(sSql, "{JornadasMarcajes.Tipo.Descanso}", DB.SQL.PonComillas(CType(__JornadasMarcajes.EnumTipos.Descanso, EnumStringType).ToString()))
            sSql = Replace(sSql, "{JornadasMarcajes.Tipo.Error}", DB.SQL.PonComillas(CType(__JornadasMarcajes.EnumTipos.Error_, EnumStringType).ToString()))

            Log.LogInfo($"{Action} - Consulta _sSqlMarcajesConAcceso: {vbNewLine & sSql}")

            Dim DT As DataTable
            Log.LogInfo($"{Action} - Lanzamiento de la consulta")
            ' The whole result is loaded into memory before any row is processed, so the later
            ' writes in the loop cannot change the rows being iterated.
            DT = DB.DataTable(sSql)

            If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                Log.LogInfo($"{Action} - Se van a procesar {A_SQL(DB, DT.Rows.Count)} registros")

                Dim i As Integer = 0
                If bShowProgressBar Then
                    ' The bar's maximum is the row count plus one, and it advances once per row.
                    PBar = New XF_BarraProgreso(Titulo, "", DT.Rows.Count + 1, 75)
                    PBar.Show()
                End If

                ' Productor and FechaJornada hold the key of the group being processed, and
                ' IdJornadaActualizar the day still waiting to be closed (-1 when none). Together
                ' they carry state from one row to the next.
                Dim Productor As String = ""
                Dim IdJornada As Integer = -1
                Dim IdJornadaActualizar As Integer = -1

                Dim FechaJornada As DateTime = Nothing
                Dim ErrorJornada As Boolean = False
                Dim TipoMotivoJornada As String = ""

                Dim ListaErrores As __Errores.ErrorList = Nothing
                Dim bJornadaValida As Boolean = False

                ' Last access entry written to JornadaAccesos for the current day, used to avoid
                ' inserting the same access once for every clock-in row it spans.
                Dim IdAccesoEntrada As Integer = -1

                Dim JornadaRow As DataRow = Nothing
                Dim EmpleadoRow As DataRow = Nothing

                ' A transaction starts before the loop; it is committed when the employee changes
                ' and after the loop, and bTransaccion tells the Catch whether a rollback is
                ' needed.
                DB.Transaccion("B")
                bTransaccion = True

                ' Rows are treated as groups by consecutive employee and date, so the query must
                ' return each employee's rows for one day next to each other. A key that appears
                ' again later would reopen the same day.
                For Each R As DataRow In DT.Rows
                    i += 1
                    If Not PBar Is Nothing Then PBar.Valor(i)

                    ' Entry and exit describe the access pair; IdMarcaje and the _Sig columns
                    ' describe one clock-in pair inside it, and Tipo and Error belong to that
                    ' clock-in pair.
                    Dim IdEmpresa As Integer = DB.A_Integer(R("Empresa"))
                    Dim IdProductor As String = DB.A_Texto(R("Productor"))
                    Dim Fecha As Date = DB.A_Fecha(R("Fecha"))
                    Dim AccesoEntrada As Integer = DB.A_Integer(R("IdAcceso_Entrada"))
                    Dim MarcajeEntrada As Integer = DB.A_Integer(R("Terminal_Entrada"))
                    Dim FechaEntrada As Date = DB.A_Fecha(R("Entrada"))
                    Dim AccesoSalida As Integer = DB.A_Integer(R("IdAcceso_Salida"))
                    Dim MarcajeSalida As Integer = DB.A_Integer(R("Terminal_Salida"))
                    Dim FechaSalida As Date = DB.A_Fecha(R("Salida"))
                    Dim IdMarcaje As Integer = DB.A_Integer(R("IdMarcaje"))
                    Dim Terminal As Integer = DB.A_Integer(R("Terminal"))
                    Dim FechaHora As Date = DB.A_Fecha(R("Fecha_Hora"))
                    Dim IdMarcaje_Sig As Integer = DB.A_Integer(R("IdMarcaje_Sig"))
                    Dim Terminal_Sig As Integer = DB.A_Integer(R("Terminal_Sig"))
                    Dim FechaHora_Sig As Date = DB.A_Fecha(R("Fecha_Hora_Sig"))
                    Dim Tipo_Sig As String = DB.A_Texto(R("Tipo"))
                    Dim Observacion_Sig As String = DB.A_Texto(R("Error"))

                    'empleado nuevo
                    If Productor <> IdProductor OrElse FechaJornada <> Fecha Then
                        EmpleadoRow = Nothing

                        ' Closes the previous day before its state is overwritten. The final
                        ' motive and error list are saved first, then the state is set to
                        ' Definitivo only when no error was recorded for that day.
                        If IdJornadaActualizar <> -1 Then
                            MyBase.Actualizar(IdJornadaActualizar, {"TipoMotivo", "Errores"}, {TipoMotivoJornada, ListaErrores.ToString})

                            Dim EstadoJornada As EnumEstados = EnumEstados.Definitivo
                            If ErrorJornada Then EstadoJornada = EnumEstados.Pendiente

                            Log.LogInfo($"{Action} - Se cambia el estado de la jornada del empleado {A_SQL(DB, Productor)} y fecha {A_SQL(DB, FechaJornada)} al estado {A_SQL(DB, CType(EstadoJornada, EnumStringType).ToString())}")
                            CambiarEstado(IdJornadaActualizar, EstadoJornada)
                        End If

                        ' Resetting bJornadaValida here means rows of a group are skipped unless
                        ' the lookup below finds the employee and an open Jornada.
                        IdJornadaActualizar = -1
                        FechaJornada = Nothing
                        ListaErrores = Nothing
                        TipoMotivoJornada = ""
                        bJornadaValida = False

                        ' The employee query is filtered by the row's date, so the organisation
                        ' and calendar data copied into the Jornada are those in force on that
                        ' day.
                        sSql = _sSqlEmpleado
                        sSql = Replace(sSql, "{Empleado}", DB.SQL.PonComillas(IdProductor))
                        sSql = Replace(sSql, "{Fecha}", DB.SQL.A_Fecha(Fecha))

                        Dim DTEmpleado As DataTable = DB.DataTable(sSql)

                        If Not DTEmpleado Is Nothing AndAlso DTEmpleado.Rows.Count > 0 Then
                            EmpleadoRow = DTEmpleado.Rows(0)
                        Else
                            Log.LogWarning($"{Action} - Emplado no encontrado (Empleado = {A_SQL(DB, IdProductor)})")
                        End If
                    End If

                    ' Commits when the employee changes but not when only the date changes, so
                    ' each employee's days form one unit of work. Closing the previous day above
                    ' happens before this commit, so it is saved with that employee.
                    If Productor <> "" AndAlso Productor <> IdProductor Then
                        DB.Transaccion("C")
                        bTransaccion = False

                        DB.Transaccion("B")
                        bTransaccion = True
                    End If

                    Productor = IdProductor

                    ' When the employee was not found, nothing more is done for the row, so no
                    ' Jornada is created and no clock-in or access is stamped.
                    If Not EmpleadoRow Is Nothing Then
                        Dim NombreCompleto As String = DB.A_Texto(EmpleadoRow("NombreCompleto"))
                        Dim Mando As String = DB.A_Texto(EmpleadoRow("Mando"))
                        Dim Plaza As String = DB.A_Texto(EmpleadoRow("Plaza"))
                        Dim Estructura As String = DB.A_Texto(EmpleadoRow("Estructura"))
                        Dim Calendario As String = DB.A_Texto(EmpleadoRow("Calendario"))
                        Dim CalendarioTipo As String = DB.A_Texto(EmpleadoRow("TipoJornada"))
                        Dim CalendarioDesde As Date = DB.A_Fecha(EmpleadoRow("Desde"))
                        Dim CalendarioHasta As Date = DB.A_Fecha(EmpleadoRow("Hasta"))
                        Dim CalendarioJornada As Decimal = DB.A_Decimal(EmpleadoRow("Jornada"))

                        ' Only the first row of each group looks up the Jornada; later rows of the
                        ' same day find FechaJornada already equal to Fecha and go straight to the
                        ' detail inserts.
                        If FechaJornada = Nothing OrElse FechaJornada <> Fecha Then
                            'Cargo el objeto
                            Log.LogInfo($"{Action} - Búsqueda de la jornada del empleado {A_SQL(DB, IdProductor)} y fecha {A_SQL(DB, Fecha)}")
                            ' Annulled Jornadas are ignored, so an employee's day can be created
                            ' again after a previous record for it was annulled.
                            Condicion = $"Empleado = {DB.SQL.PonComillas(IdProductor)} AND Fecha = {DB.SQL.A_Fecha(Fecha)} AND FechaAnulacion IS NULL"
                            JornadaRow = MyBase.DataRow_C(Condicion)
                            If JornadaRow Is Nothing Then
                                Log.LogInfo($"{Action} - Jornada no encontrada para el empleado {A_SQL(DB, IdProductor)} y fecha {A_SQL(DB, Fecha)}. Se crea una nueva jornada en estado {DB.SQL.PonComillas(CType(EnumEstados.EnProceso, EnumStringType).ToString())}")
                                Log.LogInfo($"{Action} - Nuevo registro en {MyBase.Tabla}: Empleado = {A_SQL(DB, IdProductor)}, Fecha = {A_SQL(DB, Fecha)}, Calendario = {A_SQL(DB, Calendario)}, CalendarioTipo = {A_SQL(DB, CalendarioTipo)}, TipoJornada = {A_SQL(DB, CType(EnumTiposJornada.Laboral, EnumStringType).ToString())}, Motivo = {A_SQL(DB, CType(EnumMotivos.Sede, EnumStringType).ToString())}, Estado = {A_SQL(DB, CType(EnumEstados.EnProceso, EnumStringType).ToString())}, Origen = {A_SQL(DB, CType(EnumOrigenes.Auto, EnumStringType).ToString())}")

                                ' A new day is created as a workday at the site, in state
                                ' EnProceso with origin Auto, with the employee's calendar data
                                ' for that date copied into it.
                                Campos = {"Empleado", "NombreCompleto", "Mando", "Plaza", "Estructura", "Fecha", "Calendario", "CalendarioTipo", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada", "TipoJornada", "Motivo", "Estado", "Origen"}
                                Datos = {IdProductor,
                                         NombreCompleto, Mando, Plaza, Estructura,
                                         Fecha,
                                         Calendario, CalendarioTipo, CalendarioDesde, CalendarioHasta, CalendarioJornada,
                                         CType(EnumTiposJornada.Laboral, EnumStringType).ToString(), CType(EnumMotivos.Sede, EnumStringType).ToString(), CType(EnumEstados.EnProceso, EnumStringType).ToString(), CType(EnumOrigenes.Auto, EnumStringType).ToString()}

                                ' Nuevo returns the new identifier, which is used to read the row
                                ' back so that JornadaRow is filled in the same way as for an
                                ' existing day.
                                IdJornada = CInt(Nuevo(Campos, Datos))

                                'cargo la jornada recién creada
                                JornadaRow = MyBase.DataRow(IdJornada)

                                ' A new day starts with an empty comma-separated error list.
                                ListaErrores = New __Errores.ErrorList("", ","c)
                                bJornadaValida = True
                            Else
                                Dim EstadoJornada As String = DB.A_Texto(JornadaRow("Estado"))
                                ' An existing day keeps the error codes it already holds, which
                                ' are merged with those added during this run.
                                ListaErrores = New __Errores.ErrorList(DB.A_Texto(JornadaRow("Errores")), ","c)
                                IdJornada = DB.A_Integer(JornadaRow(MyBase.CampoId))

                                Log.LogInfo($"{Action} - Jornada encontrada para el empleado {A_SQL(DB, IdProductor)} y fecha {A_SQL(DB, Fecha)} en estado = {A_SQL(DB, EstadoJornada)}")

                                ' A day already Definitivo is left as it is. bJornadaValida stays
                                ' False, so all rows of this group are skipped and no detail rows
                                ' or stamps are written.
                                If EstadoJornada = CType(EnumEstados.Definitivo, EnumStringType).ToString() Then
                                    Log.LogWarning($"{Action} - No se procesa la jornada del empleado {A_SQL(DB, IdProductor)} y fecha {A_SQL(DB, Fecha)} por encontrarse en estado {A_SQL(DB, EstadoJornada)} (IdJornada = {A_SQL(DB, IdJornada)})")
                                Else
                                    ' A workday already EnProceso is reused as it is. Any other
                                    ' state, such as Pendiente, is moved back to EnProceso, and
                                    ' its previous clock-in and access detail and Marcajes errors
                                    ' are deleted so reprocessing does not duplicate them.
                                    If EstadoJornada <> CType(EnumEstados.EnProceso, EnumStringType).ToString() Then
                                        Log.LogInfo($"{Action} - Se cambia la jornada del empleado {A_SQL(DB, IdProductor)} y fecha {A_SQL(DB, Fecha)} al estado {A_SQL(DB, CType(EnumEstados.EnProceso, EnumStringType).ToString())} para poder procesarla (IdJornada = {A_SQL(DB, IdJornada)})")
                                        CambiarEstado(IdJornada, EnumEstados.EnProceso)

                                        Log.LogInfo($"{Action} - Se borran los registros de {A_SQL(DB, JornadaMarcajes.Tabla)} asociados a la jornada {A_SQL(DB, IdJornada)}")
                                        Condicion = $"IdJornada = {DB.A_Texto(IdJornada)}"
                                        ' Uses SQL Server's DELETE with an alias. All clock-in and
                                        ' access detail rows for the day go, whatever their
                                        ' origin.
                                        DB.EjecutarSql($"DELETE T FROM {JornadaMarcajes.Tabla} T WHERE {Condicion}")

                                        Log.LogInfo($"{Action} - Se borran los registros de {A_SQL(DB, JornadaAccesos.Tabla)} asociados a la jornada {A_SQL(DB, IdJornada)}")
                                        DB.EjecutarSql($"DELETE T FROM {JornadaAccesos.Tabla} T WHERE {Condicion}")

                                        Log.LogInfo($"{Action} - Se borran los registros de {A_SQL(DB, Errores.Tabla)} del tipo {A_SQL(DB, CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString())} asociados a la jornada {A_SQL(DB, IdJornada)}")
                                        ' Only Marcajes errors are removed; errors with other
                                        ' codes stay in the table and in ListaErrores.
                                        Condicion = $"{Condicion} AND ErrorCod = {DB.SQL.PonComillas(CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString())}"
                                        DB.EjecutarSql($"DELETE T FROM {Errores.Tabla} T WHERE {Condicion}")

                                        ListaErrores.RemoveItem(CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString())
                                    End If

                                    bJornadaValida = True
                                End If
                            End If

                            If bJornadaValida Then
                                ' The day totals are read from the group's first row, since later
                                ' rows of the same day do not reach this block.
                                Dim FechaTipoMotivo As String = DB.A_Texto(R("FechaTipoMotivo"))
                                Dim Fecha_NumTramos As Integer = DB.A_Integer(R("Fecha_NumTramos"))
                                Dim Fecha_MarcajeEntrada As Date = DB.A_Fecha(R("Fecha_MarcajeEntrada"))
                                Dim Fecha_MarcajeSalida As Date = DB.A_Fecha(R("Fecha_MarcajeSalida"))
                                Dim Fecha_HorasJornada As Decimal = DB.A_Decimal(R("Fecha_HorasJornada"))
                                Dim Fecha_HorasDescanso As Decimal = DB.A_Decimal(R("Fecha_HorasDescanso"))
                                Dim Fecha_NumDescansos As Integer = DB.A_Integer(R("Fecha_NumDescansos"))
                                ' A motive from the query takes priority. Only when it is empty
                                ' does a long day get one: 10.5 hours gives "Exceso Horas", while
                                ' exactly 10 does not.
                                If FechaTipoMotivo = "" Then
                                    If Fecha_HorasJornada > 10 Then FechaTipoMotivo = "Exceso Horas"
                                End If

                                'Datos calculados en qUpdateJornadas_Marcajes y que tienen que actualizarse en la tabla Jornadas
                                If JornadaRow("FechaManipula") Is DBNull.Value Then
                                    Campos = {"Mando", "Plaza", "Estructura", "Calendario", "CalendarioTipo", "CalendarioDesde", "CalendarioHasta", "CalendarioJornada", "AccesoEntrada", "AccesoSalida", "NumTramos", "MarcajeEntrada", "MarcajeSalida", "HorasJornada", "HorasDescanso", "NumDescansos", "TipoJornada", "Motivo", "TipoMotivo", "Origen"}
                                    Datos = {Mando, Plaza, Estructura, Calendario, CalendarioTipo, CalendarioDesde, CalendarioHasta, CalendarioJornada, FechaEntrada, FechaSalida, Fecha_NumTramos, Fecha_MarcajeEntrada, Fecha_MarcajeSalida, Fecha_HorasJornada, Fecha_HorasDescanso, Fecha_NumDescansos, CType(EnumTiposJornada.Laboral, EnumStringType).ToString(), CType(EnumMotivos.Sede, EnumStringType).ToString(), FechaTipoMotivo, CType(EnumOrigenes.Auto, EnumStringType).ToString()}

                                    Log.LogInfo($"{Action} - Jornada NO Manipulada. Se actualizan los todos datos de la jornada del empleado {A_SQL(DB, IdProductor)} y fecha {A_SQL(DB, Fecha)} (IdJornada = {A_SQL(DB, IdJornada)}): Calendario = {A_SQL(DB, Calendario)}, CalendarioTipo = {A_SQL(DB, CalendarioTipo)}, Origen = {A_SQL(DB, CType(EnumOrigenes.Auto, EnumStringType).ToString())}, TipoJornada = {A_SQL(DB, CType(EnumTiposJornada.Laboral, EnumStringType).ToString())}, Motivo = {A_SQL(DB, CType(EnumMotivos.Sede, EnumStringType).ToString())}, TipoMotivo = {A_SQL(DB, FechaTipoMotivo)}, AccesoEntrada = {DB.SQL.A_Fecha(FechaEntrada, True)}, AccesoSalida = {DB.SQL.A_Fecha(FechaSalida, True)}, NumTramos = {A_SQL(DB, Fecha_NumTramos)}, MarcajeEntrada = {DB.SQL.A_Fecha(Fecha_MarcajeEntrada, True)}, MarcajeSalida = {DB.SQL.A_Fecha(Fecha_MarcajeSalida, True)}, HorasJornada = {A_SQL(DB, Fecha_HorasJornada)}, HorasDescanso = {A_SQL(DB, Fecha_HorasDescanso)}, NumDescansos = {A_SQL(DB, Fecha_NumDescansos)}")
                                Else
                                    Campos = {"Mando", "Plaza", "Estructura", "AccesoEntrada", "AccesoSalida", "NumTramos", "MarcajeEntrada", "MarcajeSalida", "HorasJornada", "HorasDescanso", "NumDescansos", "TipoJornada", "Motivo", "TipoMotivo", "Origen"}
                                    Datos = {Mando, Plaza, Estructura, FechaEntrada, FechaSalida, Fecha_NumTramos, Fecha_MarcajeEntrada, Fecha_MarcajeSalida, Fecha_HorasJornada, Fecha_HorasDescanso, Fecha_NumDescansos, CType(EnumTiposJornada.Laboral, EnumStringType).ToString(), CType(EnumMotivos.Sede, EnumStringType).ToString(), FechaTipoMotivo, CType(EnumOrigenes.Auto, EnumStringType).ToString()}

                                    Log.LogInfo($"{Action} - Jornada Manipulada. Se actualizan los datos de la jornada (sin actualizar los datos del calendario) del empleado {A_SQL(DB, IdProductor)} y fecha {A_SQL(DB, Fecha)} (IdJornada = {A_SQL(DB, IdJornada)}): Origen = {A_SQL(DB, CType(EnumOrigenes.Auto, EnumStringType).ToString())}, TipoJornada = {A_SQL(DB, CType(EnumTiposJornada.Laboral, EnumStringType).ToString())}, Motivo = {A_SQL(DB, CType(EnumMotivos.Sede, EnumStringType).ToString())}, TipoMotivo = {A_SQL(DB, FechaTipoMotivo)}, AccesoEntrada = {DB.SQL.A_Fecha(FechaEntrada, True)}, AccesoSalida = {DB.SQL.A_Fecha(FechaSalida, True)}, NumTramos = {A_SQL(DB, Fecha_NumTramos)}, MarcajeEntrada = {DB.SQL.A_Fecha(Fecha_MarcajeEntrada, True)}, MarcajeSalida = {DB.SQL.A_Fecha(Fecha_MarcajeSalida, True)}, HorasJornada = {A_SQL(DB, Fecha_HorasJornada)}, HorasDescanso = {A_SQL(DB, Fecha_HorasDescanso)}, NumDescansos = {A_SQL(DB, Fecha_NumDescansos)}")
                                End If
                                ' Either branch writes TipoJornada, Motivo and Origen back to
                                ' Laboral, Sede and Auto, so values set elsewhere for those fields
                                ' are replaced on every run.
                                MyBase.Actualizar(IdJornada, Campos, Datos)

                                ' This remembers the workday so that it is closed when the key
                                ' changes or after the loop. ErrorJornada restarts here because
                                ' errors are tracked per day; codes the day still holds, such as
                                ' Incidencias, keep it Pendiente.
                                FechaJornada = Fecha
                                IdJornadaActualizar = IdJornada
                                ErrorJornada = ListaErrores.Count > 0
                                TipoMotivoJornada = FechaTipoMotivo

                                ' A day over 10 hours gets a Marcajes error whose message is the
                                ' motive, which may be "Exceso Horas" or the motive from the
                                ' query, and it closes as Pendiente.
                                If Fecha_HorasJornada > 10 Then
                                    Campos = {"IdJornada", "FechaJornada", "ErrorCod", "ErrorMsg", "Estado"}
                                    Datos = {IdJornada, Fecha, CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString(), FechaTipoMotivo, CType(__Errores.EnumEstados.Pendiente, EnumStringType).ToString()}
                                    Errores.Nuevo(Campos, Datos)

                                    ListaErrores.AddItem(CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString())

                                    ErrorJornada = True
                                End If

                                Log.LogInfo($"{Action} - Procesando Marcajes Con Acceso del Empleado = {A_SQL(DB, IdProductor)} y Fecha = {A_SQL(DB, Fecha)} (IdJornada = {A_SQL(DB, IdJornada)}).")

                                ' Reset per day so the first access of the new day is always
                                ' written, even if its id equals the last one of the previous day.
                                IdAccesoEntrada = -1
                            Else
                                FechaJornada = Fecha
                            End If
                        End If
                    End If

                    ' Runs for every row of a valid day, including the first, so each row adds its
                    ' clock-in pair and possibly its access.
                    If bJornadaValida Then
                        Dim EstructuraEntrada As String = String.Empty
                        ' A terminal that is not found leaves its structure empty rather than
                        ' failing the row.
                        Dim DR As DataRow = Terminales.DataRow(Terminal)
                        If Not DR Is Nothing Then
                            EstructuraEntrada = DB.A_Texto(DR("Estructura"))
                        End If
                        Dim EstructuraSalida As String = String.Empty
                        DR = Terminales.DataRow(Terminal_Sig)
                        If Not DR Is Nothing Then
                            EstructuraSalida = DB.A_Texto(DR("Estructura"))
                        End If
                        ' An IdMarcaje of 0 means the row has an access with no clock-in pair. It
                        ' is recorded only as an error, but the access below is still written.
                        If IdMarcaje = 0 Then
                            Campos = {"IdJornada", "FechaJornada", "ErrorCod", "ErrorMsg", "Estado"}
                            Datos = {IdJornada, Fecha, CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString(), "Acceso sin marcajes", CType(__Errores.EnumEstados.Pendiente, EnumStringType).ToString()}
                            Errores.Nuevo(Campos, Datos)

                            ' The first problem found in a day sets its motive; later problems
                            ' keep it, and only the error list grows.
                            If TipoMotivoJornada = "" Then TipoMotivoJornada = "Sin marcajes"
                            ListaErrores.AddItem(CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString())
                            ErrorJornada = True
                        Else
                            Campos = {"IdJornada", "FechaJornada", "IdMarcajeEntrada", "TerminalEntrada", "EstructuraEntrada", "MarcajeEntrada", "IdMarcajeSalida", "TerminalSalida", "EstructuraSalida", "MarcajeSalida", "Tipo", "Observacion", "Estado", "Origen"}
                            ' Both ends of the clock-in pair are written in one JornadaMarcajes
                            ' row, together with the type and observation the query assigned to
                            ' that pair.
                            Datos = {IdJornada, Fecha, IdMarcaje, Terminal, EstructuraEntrada, FechaHora, IdMarcaje_Sig, Terminal_Sig, EstructuraSalida, FechaHora_Sig, Tipo_Sig, Observacion_Sig, CType(__JornadasMarcajes.EnumEstados.EnProceso, EnumStringType).ToString(), CType(__JornadasMarcajes.EnumOrigenes.Auto, EnumStringType).ToString()}
                            Log.LogInfo($"{Action} - Nuevo registro en {JornadaMarcajes.Tabla}: IdJornada = {A_SQL(DB, IdJornada)}, FechaJornada = {A_SQL(DB, Fecha)}, MarcajeEntrada = {DB.SQL.A_Fecha(FechaHora, True)}, MarcajeSalida = {DB.SQL.A_Fecha(FechaHora_Sig, True)}, Tipo = {A_SQL(DB, Tipo_Sig)}, Observacion = {A_SQL(DB, Observacion_Sig)}")
                            JornadaMarcajes.Nuevo(Campos, Datos)

                            ' A pair that the query typed as Error also becomes a Marcajes error
                            ' on the day, using the query's observation as the message.
                            If Tipo_Sig = CType(__JornadasMarcajes.EnumTipos.Error_, EnumStringType).ToString() Then
                                Campos = {"IdJornada", "FechaJornada", "ErrorCod", "ErrorMsg", "Estado"}
                                Datos = {IdJornada, Fecha, CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString(), Observacion_Sig, CType(__Errores.EnumEstados.Pendiente, EnumStringType).ToString()}
                                Errores.Nuevo(Campos, Datos)

                                ' The motive takes at most the first 20 characters of the
                                ' observation; a 35-character text is cut to 20.
                                If TipoMotivoJornada = "" Then TipoMotivoJornada = Left(Observacion_Sig, 20)
                                ListaErrores.AddItem(CType(__Errores.EnumCodigos.Marcajes, EnumStringType).ToString())
                                ErrorJornada = True
                            End If

                            Log.LogInfo($"{Action} - Se actualizan los marcajes de entrada y salida (IdMarcajeEntrada = {A_SQL(DB, IdMarcaje)}, IdMarcajeSalida = {A_SQL(DB, IdMarcaje_Sig)}) al estado {A_SQL(DB, CType(__Marcajes.EnumEstados.EnProceso, EnumStringType).ToString())}")
                            ' The two clock-in records of the pair are linked to the day first.
                            ' Moving them out of Insertado keeps them out of the Ko update below,
                            ' whose time range includes their own times.
                            Marcajes.Actualizar(IdMarcaje, {"IdJornada", "FechaJornada", "Estado"}, {IdJornada, Fecha, CType(__Marcajes.EnumEstados.EnProceso, EnumStringType).ToString()})
                            Marcajes.Actualizar(IdMarcaje_Sig, {"IdJornada", "FechaJornada", "Estado"}, {IdJornada, Fecha, CType(__Marcajes.EnumEstados.EnProceso, EnumStringType).ToString()})

                            Log.LogInfo($"{Action} - Se actualizan al estado {A_SQL(DB, CType(__Marcajes.EnumEstados.Ko, EnumStringType).ToString())} los marcajes en estado {A_SQL(DB, CType(__Marcajes.EnumEstados.Insertado, EnumStringType).ToString())} con Empleado = {A_SQL(DB, IdProductor)} y Fecha_Hora between {DB.SQL.A_Fecha(FechaHora, True)} and {DB.SQL.A_Fecha(FechaHora_Sig, True)}")
                            ' The DATEADD/DATEDIFF expression joins the date part of Fecha with
                            ' the time part of Hora into one date-time. Insertado clock-ins of
                            ' this employee and company between the pair's start and end are then
                            ' marked Ko and linked to the day.
                            Condicion = $"Empresa = {DB.A_Texto(IdEmpresa)} AND Productor = {DB.SQL.PonComillas(IdProductor)} AND Estado = {DB.SQL.PonComillas(CType(__Marcajes.EnumEstados.Insertado, EnumStringType).ToString())} AND DATEADD(day, 0, DATEDIFF(day, 0, Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, Hora), Hora) BETWEEN {DB.SQL.A_Fecha(FechaHora, True)} AND {DB.SQL.A_Fecha(FechaHora_Sig, True)} AND FechaAnulacion IS NULL"
                            sSql = $"IdJornada = {DB.A_Texto(IdJornada)}, FechaJornada = {DB.SQL.A_Fecha(Fecha)}, Estado = {DB.SQL.PonComillas(CType(__Marcajes.EnumEstados.Ko, EnumStringType).ToString())}"
                            DB.EjecutarSql($"UPDATE {Marcajes.Tabla} SET {sSql} WHERE {Condicion}")
                        End If

                        ' Several clock-in rows can share one access pair, so an access is written
                        ' only when its entry id differs from the previous row's. Non-adjacent
                        ' rows with the same access would write it again.
                        If IdAccesoEntrada = AccesoEntrada Then
                            'es la misma... lo marcaba antes
                        Else
                            EstructuraEntrada = String.Empty
                            ' Here the terminals are those of the access entry and exit, read from
                            ' the Terminal_Entrada and Terminal_Salida columns.
                            DR = Terminales.DataRow(MarcajeEntrada)
                            If Not DR Is Nothing Then
                                EstructuraEntrada = DB.A_Texto(DR("Estructura"))
                            End If
                            EstructuraSalida = String.Empty
                            DR = Terminales.DataRow(MarcajeSalida)
                            If Not DR Is Nothing Then
                                EstructuraSalida = DB.A_Texto(DR("Estructura"))
                            End If
                            Campos = {"IdJornada", "FechaJornada", "IdAccesoEntrada", "TerminalEntrada", "EstructuraEntrada", "AccesoEntrada", "IdAccesoSalida", "TerminalSalida", "EstructuraSalida", "AccesoSalida", "Estado", "Origen"}
                            Datos = {IdJornada, Fecha, AccesoEntrada, MarcajeEntrada, EstructuraEntrada, FechaEntrada, AccesoSalida, MarcajeSalida, EstructuraSalida, FechaSalida, CType(__JornadasAccesos.EnumEstados.EnProceso, EnumStringType).ToString(), CType(__JornadasAccesos.EnumOrigenes.Auto, EnumStringType).ToString()}
                            Log.LogInfo($"{Action} - Nuevo registro en {JornadaAccesos.Tabla}: IdJornada = {A_SQL(DB, IdJornada)}, FechaJornada = {A_SQL(DB, Fecha)}, AccesoEntrada = {DB.SQL.A_Fecha(FechaEntrada, True)}, AccesoSalida = {DB.SQL.A_Fecha(FechaSalida, True)}")
                            JornadaAccesos.Nuevo(Campos, Datos)

                            Log.LogInfo($"{Action} - Se actualizan los Accesos de entrada y salida (IdAccesoEntrada = {A_SQL(DB, AccesoEntrada)}, IdMarcajeSalida = {A_SQL(DB, AccesoSalida)}) al estado {A_SQL(DB, CType(__Marcajes.EnumEstados.EnProceso, EnumStringType).ToString())}")
                            ' As with the clock-ins, the access pair is moved to EnProceso before
                            ' the Ko update, so it is not caught by the range that matches its own
                            ' entry and exit times.
                            Accesos.Actualizar(AccesoEntrada, {"IdJornada", "FechaJornada", "Estado"}, {IdJornada, Fecha, CType(__Accesos.EnumEstados.EnProceso, EnumStringType).ToString()})
                            Accesos.Actualizar(AccesoSalida, {"IdJornada", "FechaJornada", "Estado"}, {IdJornada, Fecha, CType(__Accesos.EnumEstados.EnProceso, EnumStringType).ToString()})

                            Log.LogInfo($"{Action} - Se actualizan al estado {A_SQL(DB, CType(__Accesos.EnumEstados.Ko, EnumStringType).ToString())} los accesos en estado {A_SQL(DB, CType(__Accesos.EnumEstados.Insertado, EnumStringType).ToString())} con Empleado = {A_SQL(DB, IdProductor)} y Fecha_Hora between {DB.SQL.A_Fecha(FechaEntrada, True)} and {DB.SQL.A_Fecha(FechaSalida, True)}")
                            ' Insertado accesses of this employee and company between the entry
                            ' and exit are marked Ko and linked to the day, using the same
                            ' date-plus-time expression as for clock-ins.
                            Condicion = $"Empresa = {DB.A_Texto(IdEmpresa)} AND Productor = {DB.SQL.PonComillas(IdProductor)} AND Estado = {DB.SQL.PonComillas(CType(__Accesos.EnumEstados.Insertado, EnumStringType).ToString())} AND DATEADD(day, 0, DATEDIFF(day, 0, Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, Hora), Hora) BETWEEN {DB.SQL.A_Fecha(FechaEntrada, True)} AND {DB.SQL.A_Fecha(FechaSalida, True)} AND FechaAnulacion IS NULL"
                            sSql = $"IdJornada = {DB.A_Texto(IdJornada)}, FechaJornada = {DB.SQL.A_Fecha(Fecha)}, Estado = {DB.SQL.PonComillas(CType(__Accesos.EnumEstados.Ko, EnumStringType).ToString())}"
                            DB.EjecutarSql($"UPDATE {Accesos.Tabla} SET {sSql} WHERE {Condicion}")

                            ' Stored only after the detail row and updates succeed, so the check
                            ' above compares against the last access actually written.
                            IdAccesoEntrada = AccesoEntrada
                        End If
                    End If
                Next

                ' The last day has no following key change to close it, so it is closed here with
                ' the same rule: Pendiente if any error was recorded, otherwise Definitivo.
                If IdJornadaActualizar <> -1 Then
                    MyBase.Actualizar(IdJornadaActualizar, {"TipoMotivo", "Errores"}, {TipoMotivoJornada, ListaErrores.ToString})

                    Dim EstadoJornada As EnumEstados = EnumEstados.Definitivo
                    If ErrorJornada Then EstadoJornada = EnumEstados.Pendiente

                    Log.LogInfo($"{Action} - Se cambia la jornada (IdJornada = {A_SQL(DB, IdJornadaActualizar)}) al estado {A_SQL(DB, CType(EstadoJornada, EnumStringType).ToString())}")
                    CambiarEstado(IdJornadaActualizar, EstadoJornada)
                End If
                ' Commits the work since the last employee change; after this the Catch no longer
                ' rolls back.
                DB.Transaccion("C")
                bTransaccion = False

                If Not PBar Is Nothing Then PBar.Close()

                Log.LogInfo($"{Action} - Marcajes con Acceso procesados con éxito.")
            Else
                Log.LogInfo($"{Action} - No se encontraron Marcajes con Acceso.")
            End If

            ' Reached both after processing and when the query returned no rows, so an empty range
            ' still counts as success.
            Resultado = True
        Catch ex As Exception
            Resultado = False

            ' Only uncommitted work is undone; employees committed earlier in the loop keep their
            ' changes.
            If bTransaccion Then
                DB.Transaccion("R")
                bTransaccion = False
            End If

            If Not PBar Is Nothing Then PBar.Close()

            Log.LogError($"{Action} - Error", ex)

            ' The error is always logged, and shown to the user only when the caller asks for it.
            If bMostrarError Then SW.Util.MostrarError(ex)
        End Try

        Log.LogInfo($"{Action}(FechaDesde = {A_SQL(DB, FechaDesde)}, FechaHasta = {A_SQL(DB, FechaHasta)}) - Fin")
        Return Resultado
    End Function

#End Region

End Class
