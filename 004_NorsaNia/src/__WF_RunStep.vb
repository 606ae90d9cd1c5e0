Imports StrConfig.BBDD.Conexion
Imports StrConfig.BBDD.Maestro
Imports StrExtensiones
Imports SL
Imports SW.Util
Imports SW

''' <summary>
''' Hereda el acceso a datos del padre __Maestro
''' </summary>
''' <remarks></remarks>
Public Class __WF_RunStep
    Inherits __Maestro

    Private ReadOnly _WF As WorkflowManager

    Sub New(wf_ As WorkflowManager, Optional tabla As String = "WF_RunStep", Optional AliasTabla As String = "RS", Optional campoId As String = "IdRunStep", Optional CampoCodigo As String = "", Optional CampoNombre As String = "", Optional CampoUsuarioCrea As String = "UsuarioCrea", Optional CampoFechaCrea As String = "FechaCrea", Optional CampoUsuarioAnulacion As String = "UsuarioAnulacion", Optional CampoFechaAnulacion As String = "FechaAnulacion", Optional CampoUsuarioModifica As String = "UsuarioModifica", Optional CampoFechaModifica As String = "FechaModifica", Optional CampoObservaciones As String = "Observaciones", Optional NombreMaestro As String = "WF_RunStep")
        MyBase.New(wf_.Conexion, NombreMaestro, Crear_DD(tabla, AliasTabla, campoId, CampoCodigo, CampoNombre, CampoUsuarioCrea, CampoFechaCrea, CampoUsuarioModifica, CampoFechaModifica, CampoUsuarioAnulacion, CampoFechaAnulacion, CampoObservaciones, True, 0), "", 300, __Conexion.BasesDeDatos.Principal)
        _WF = wf_
    End Sub

    ''' <summary>
    ''' El idRunStep que se pasa se da por ejecutado. Se crean todas las tareas hijas de idRunStep.
    ''' </summary>
    ''' <param name="idRunStep"></param>
    ''' <returns>Si hay alguna tarea que no se ha podido generar porque la tarea padre no está ejecutada, se devuelve FALSE</returns>
    ''' <remarks></remarks>
    Function CrearTareasHijas(idRunStep As Integer, idStepHijoForzado As Integer, Optional maestro As NorsaNia.__Maestro = Nothing) As Boolean

        Dim idRun As Integer = Me.ValorCampo_s(idRunStep, "IdRun").A_Integer

        If idRun = 0 Then Throw New Exception($"La tarea IdRunStep:{idRunStep} no tiene IdStep asociado")

        Dim idStep As Integer = Me.ValorCampo_s(idRunStep, "IdStep").A_Integer
        If idStep = 0 Then Throw New Exception($"La tarea IdRunStep:{idRunStep} no tiene IdStep asociado")

        Dim dt As DataTable

        If idStepHijoForzado = 0 Then
            dt = _WF.WF_EvdebexJoin.DT_IdStepHijos(idStep)
            ' Every step that is not an exit must have at least one child join. Otherwise the
            ' executed task is treated as an error.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Throw New Exception($"No hay tareas hijas: IdStep:{idStep}")
            Dim nTareasCreadas As Integer = 0
            Dim nTareasNoCreas As Integer = 0
            For Each dr As DataRow In dt.Rows
                Dim idStepHijo As Integer = Database.A_Integer(dr(0))
                ' A child whose other parents are still pending is not created and is not counted
                ' as a failure. It is created later, when the last of its parents finishes.
                If TareasPadreFinalizadas(idRun, idStepHijo) Then
                    ' Automatic execution is skipped for each child here. All due automatic tasks
                    ' run once in EjecutarTareasAutomaticas after the loop, so every sibling
                    ' exists before any of them runs. CrearTarea returns an Integer, and any
                    ' nonzero id counts as created.
                    If CrearTarea(idRun, idStepHijo, idRunStep, True, maestro) Then nTareasCreadas += 1 Else nTareasNoCreas += 1
                Else
                    'No se hacen nada porque no se han ejecutado todas las tareas padres
                End If
            Next

            If Not EjecutarTareasAutomaticas(maestro) Then Return False

            ' False when CrearTarea returned 0 for a child whose parents were all finished, or when
            ' running the due automatic tasks failed.
            If nTareasNoCreas = 0 Then Return True Else Return False
        Else

            ' With a forced child, only that branch is created and the parent check is skipped.
            ' This call lets CrearTarea run the child at once if it is automatic and has no wait hours.
            Dim idRunStepHijo As Integer = CrearTarea(idRun, idStepHijoForzado, idRunStep, False, maestro)
            If idRunStepHijo = 0 Then Return False Else Return True
        End If

    End Function

    Function DT_Acciones(idRunStep As Integer) As DataTable
        Dim idStep As Integer = _WF.WF_RunSep.DimeIdStep(idRunStep)
        Return _WF.WF_EvdebexStep.DT_Acciones(idStep)
    End Function

    Function EjecutarAcciones(idRunStep As Integer, drMaestro As DataRow, Optional ByRef detalle As String = "", Optional ByRef idStepFinSeleccionado As Integer = 0) As String

        Dim dt As DataTable = Me.DT_Acciones(idRunStep)

        Return _WF.WF_EvdebexAccion.EjecutarAcciones(dt, drMaestro, detalle, idStepFinSeleccionado)

    End Function

    ''' <summary>
    ''' Devuelve las tareas padre
    ''' </summary>
    ''' <param name="idRun"></param>
    ''' <param name="idStep"></param>
    ''' <returns>True si se puede continuar con la creación de la tarea hija porque todas las tareas padre ya están ejecutadas</returns>
    ''' <remarks></remarks>
    Function TareasPadreFinalizadas(idRun As Integer, idStep As Integer) As Boolean

        ' Only parent steps that already have a live run step in this run can block. A parent
        ' branch that never produced a run step does not hold the child back.
        Dim sql As String = "SELECT RS.IdRunStep FROM " & _WF.WF_EvdebexJoin.Tabla & " DJ"
        sql &= " JOIN " & _WF.WF_RunSep.Tabla & " RS ON RS.IdStep=DJ.IdStepIni AND RS.FechaAnulacion IS NULL"
        sql &= " WHERE RS.IdRun=" & idRun
        sql &= " AND DJ.IdStepFin=" & idStep

        'Tareas que no han sido ejecutadas
        sql &= " AND RS.FechaEjecucion IS NULL"

        Dim dt As DataTable = Database.DataTable(sql, Nothing, "Table", False)
        ' True when no pending parent remains, including when the step has no parents at all.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True Else Return False

    End Function

    Function CrearPrimeraTarea(idRun As Integer) As Integer

        Dim dr As DataRow = _WF.WF_Run.DataRow(idRun)
        If dr Is Nothing Then Throw New Exception("WF no iniciado: IdRun=" & idRun)

        Dim idWF As Integer = Database.A_Integer(dr("IdWF"))
        Dim idStep As Integer = _WF.WF_EvdebexStep.DimeIdStepEntrada(idWF)
        If idStep = 0 Then Throw New Exception("El IdStep de entrada no puede ser 0. IdWF=" & idWF)

        ' The entry step has no previous run step, so 0 is stored as IdRunStepPrevio.
        Return CrearTarea(idRun, idStep, 0) 'El idRunStepPrevio=0 porque es el primer paso del WF
    End Function

    ''' <summary>
    ''' Crea una tarea que hay que ejecutar.
    ''' </summary>
    ''' <param name="idRun"></param>
    ''' <param name="idStep"></param>
    ''' <returns>Devuelve el IdRunStep</returns>
    ''' <remarks></remarks>
    Function CrearTarea(idRun As Integer, idStep As Integer, idRunStepPrevio As Integer, Optional omitirEjecutarAutomaticas As Boolean = False, Optional maestro As NorsaNia.__Maestro = Nothing) As Integer

        Dim campos() As String = {"IdRun", "IdStep", "FechaPrevista", "IdRunStepPrevio"}
        Dim valores() As Object

        Dim horasEspera As Integer = _WF.WF_EvdebexStep.DimeHorasEspera(idStep)
        Dim fechaPrevista As DateTime

        ' With zero wait hours FechaPrevista is GETDATE(), so the task is due at once. Otherwise
        ' the local clock is used. For example, horasEspera=3 at 10:00 gives 13:00.
        If horasEspera = 0 Then
            valores = {idRun, idStep, "GETDATE()", idRunStepPrevio}
        Else
            fechaPrevista = DateAdd(DateInterval.Hour, CDbl(horasEspera), Now)
            valores = {idRun, idStep, fechaPrevista, idRunStepPrevio}
        End If

        Dim idRunStep As Object = Me.Nuevo(campos, valores, Nothing)

        ' A null id means the row was not inserted, so nothing after this point may run.
        If idRunStep Is Nothing Then Throw New Exception("Error creando tarea IdRun:" & idRun.ToString & "   IdStep:" & idStep)

        Dim idRunStepCreado As Integer = CInt(idRunStep)

        If Not omitirEjecutarAutomaticas Then
            ' Automatic tasks with no wait hours run immediately when created, unless the caller
            ' will run them together afterwards. The rest run once due.
            If horasEspera = 0 AndAlso EsAutomatico(idRunStepCreado) Then
                EjecutarTarea(idRunStepCreado, maestro)
            End If
        End If

        Return idRunStepCreado

    End Function

    Function DimeIdRunStep(idRun As Integer, idStep As Integer) As Integer
        ' A zero id on either side returns 0 without querying.
        If idRun = 0 OrElse idStep = 0 Then Return 0
        Dim sql As String = "SELECT IdRunStep FROM " & Me.Tabla & " WHERE IdRun=" & idRun & " AND IdStep=" & idStep & " AND FechaAnulacion IS NULL"
        Return Database.DimeValorCampo_int(sql)
    End Function

    Function DimeIdRun(idRunStep As Integer) As Integer
        Dim idRun As Integer = Me.ValorCampo_s(idRunStep, "IdRun").A_Integer
        If idRun = 0 Then Throw New Exception($"Definición incorrecta de la tarea IdRunStep={idRunStep} (IdRun=0)")
        Return idRun
    End Function

    Function DimeIdStep(idRunStep As Integer) As Integer
        Dim idStep As Integer = Me.ValorCampo_s(idRunStep, "IdStep").A_Integer
        If idStep = 0 Then Throw New Exception($"La tarea IdRunStep={idRunStep} no tiene definición (IdStep=0)")
        Return idStep
    End Function

    Function EsAutomatico(idRunStep As Integer) As Boolean
        Return _WF.WF_EvdebexStep.EsAutomatico(DimeIdStep(idRunStep))
    End Function

    ''' <summary>
    ''' Ejecuta las tareas de tipo automático cuya fecha prevista sea inferior a la actual.
    ''' </summary>
    ''' <param name="maestro">Si se informa actualiza físicamente el registro en función del resultado de ejecutar la tarea</param>
    ''' <remarks></remarks>
    Function EjecutarTareasAutomaticas(Optional maestro As NorsaNia.__Maestro = Nothing, Optional fLog As FListaMensajes = Nothing) As Boolean

        Dim sql As String

        sql = "SELECT RS.IdRunStep FROM " & Me.Tabla & " RS"
        sql &= " JOIN WF_EvdebexStep DS ON DS.IdStep=RS.IdStep"
        If maestro IsNot Nothing Then
            ' The WF_Evdebex.Maestro value is the maestro name prefixed with "M_". For example,
            ' NombreMaestro "Clientes" matches 'M_Clientes'. Without a maestro, due tasks of every
            ' workflow are run.
            sql &= " JOIN WF_Evdebex DW ON DW.IdWF=DS.IdWF AND DW.Maestro=" & ("M_" & maestro.NombreMaestro).SQL_EntreComillas("'")
        End If
        sql &= " WHERE DS.Automatico=1 AND DS.FechaAnulacion IS NULL AND RS.FechaAnulacion IS NULL"

        'Tareas pendientes que ya han vencido
        sql &= " AND RS.FechaPrevista<=GETDATE()"

        'Tareas que no han sido ejecutadas
        sql &= " AND RS.FechaEjecucion IS NULL"

        Dim dt As DataTable = Database.DataTable(sql, Nothing, "Table", False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            If fLog IsNot Nothing Then DarMensaje("No hay tareas automáticas pendientes")
            Return True
        End If

        Dim nTareasOK As Integer = 0
        Dim nTareasKO As Integer = 0

        For Each dr As DataRow In dt.Rows
            Dim idRunStep As Integer = Database.A_Integer(dr(0))
            If Ejecutado(idRunStep) Then Continue For
            Try
                If EjecutarTarea(idRunStep, maestro) Then
                    nTareasOK += 1
                    If fLog IsNot Nothing Then fLog.NuevaLinea("OK: IdRunStep:" & idRunStep.ToString)
                Else
                    nTareasKO += 1
                    If fLog IsNot Nothing Then fLog.NuevaLinea("*** KO ***: IdRunStep:" & idRunStep.ToString)
                End If
            Catch ex As Exception
                If fLog IsNot Nothing Then fLog.NuevaLinea(ex.Message)
                ' The first exception stops the loop. Tasks after it stay pending until the next
                ' call.
                Return False
            End Try
        Next

        Return True
    End Function

    Function PuedoEjecutarTarea(idRunStep As Integer, Optional ByRef info As String = "") As Boolean

        Dim drRunStep As DataRow = Database.DimeDataRow("SELECT DW.IdWF, DW.Maestro,RW.IdRun,RW.IdRegistro,RW.CodRegistro,RW.FechaFin,RW.IdRunStepSalida,DS.Condicion,DS.IdUsuario,DS.IdPerfil,DS.IdRol,RS.FechaPrevista,RS.FechaEjecucion,RS.IdUsuario IdUSuarioEjec,RS.Equipo,GETDATE() FechaActual FROM WF_Evdebex DW JOIN WF_EvdebexStep DS ON DS.IdWF=DW.IdWF JOIN WF_RunStep RS ON RS.IdStep=DS.IdStep JOIN WF_Run RW ON RW.IdRun=RS.IdRun WHERE RS.IdRunStep=" & idRunStep)
        If drRunStep Is Nothing Then
            info = "Tarea no encontrada: IdRunStep=" & idRunStep
            Return False
        End If

        Dim idWF As Integer = Database.A_Integer(drRunStep("IdWF"))
        Dim idWFRun As Integer = Database.A_Integer(drRunStep("IdRun"))
        Dim fechaFinWF As Object = drRunStep("FechaFin")
        Dim idUsuario As Integer 'El IdUsuario, perfil o rol puede que no gobieranda la ejecución de la tarea. Puede que se quiera tener la trazabilidad de quién ejecuta cada paso del Workflow independientemente de la restricción de volumentes.
        Dim idPerfil As Integer
        Dim idRol As Integer

        ' Once the run has a FechaFin, no task of it may run. IdRunStepSalida points to the run
        ' step whose Resultado closed it.
        If IsDate(fechaFinWF) Then
            Dim idStepFin As Integer = Database.A_Integer(drRunStep("IdRunStepSalida"))
            Dim resultado As String = Me.ValorCampo_s(idStepFin, "Resultado")
            info = "El Workflow IdRun:" & idWFRun & " finalizó el " & Format(CType(drRunStep("FechaFin"), DateTime), "G") & " IdRunStepSalida:" & idStepFin & " Resultado:" & resultado
            Return False
        End If

        'El Workflow no puede ejecutarse si la tarea ya ha sido procesada
        '-----------------------------------------------------------------
        If IsDate(drRunStep("FechaEjecucion")) Then
            info = "La tarea IdRunStep:" & idRunStep & " ya había sido ejecutada el " & Format(CType(drRunStep("FechaEjecucion"), DateTime), "G") & " por IdUsuario:" & drRunStep("IdUsuarioEjec").ToString & " Equipo:" & drRunStep("Equipo").ToString
            Return False
        End If

        'En el caso en que el WF tenga establecido que la ejecución no puede ser inmediata se analiza la FechaPrevista
        '-------------------------------------------------------------------------------------------------------------
        If IsDate(drRunStep("FechaPrevista")) Then
            Dim fechaPrevista As DateTime = drRunStep("FechaPrevista")
            ' The comparison uses the database clock read in the same query, not the local clock,
            ' so it agrees with the FechaPrevista<=GETDATE() filter used for automatic tasks.
            If fechaPrevista > CType(drRunStep("FechaActual"), DateTime) Then
                info = "La tarea IdRunStep:" & idRunStep & " no se puede ejecutar hasta: " & Format(fechaPrevista, "G")
                Return False
            End If
        End If

        idUsuario = Database.A_Integer(drRunStep("IdUsuario"))
        idPerfil = Database.A_Integer(drRunStep("IdPerfil"))
        idRol = Database.A_Integer(drRunStep("IdRol"))

        Return True
    End Function

    Function Ejecutado(idRunStep As Integer, Optional ByRef fechaEjecucion As DateTime = Nothing) As Boolean
        Dim val As Object = Me.ValorCampo(idRunStep, "FechaEjecucion")
        If IsDate(val) Then
            ' fechaEjecucion is written only when the task has been executed. Otherwise the
            ' caller's value is left as it was.
            fechaEjecucion = val
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Ejecuta una runStep y las acciones asociadas a ella
    ''' </summary>
    ''' <param name="idRunStep"></param>
    ''' <param name="maestro">Si se informa el maestro se actualizan los campos físicos del registro según indiquen las acciones de la tarea</param>
    ''' <returns>Falso si la tarea se canceló durante su ejecución o no, se ha podido ejecutar.</returns>
    ''' <remarks></remarks>
    Function EjecutarTarea(idRunStep As Integer, Optional maestro As NorsaNia.__Maestro = Nothing) As Boolean

        Dim drRunStep As DataRow = Database.DimeDataRow("SELECT DW.IdWF, DW.Maestro,RW.IdRun,RW.IdRegistro,RW.CodRegistro,DS.Tipo,DS.Automatico,DS.Condicion,DS.Salida FROM WF_Evdebex DW JOIN WF_EvdebexStep DS ON DS.IdWF=DW.IdWF JOIN WF_RunStep RS ON RS.IdStep=DS.IdStep JOIN WF_Run RW ON RW.IdRun=RS.IdRun WHERE RS.IdRunStep=" & idRunStep)

        If drRunStep Is Nothing Then Throw New Exception("Tarea no encontrada: IdRunStep=" & idRunStep)

        Dim stMensajeError As String = ""
        Dim ok As Boolean = PuedoEjecutarTarea(idRunStep, stMensajeError)

        If ok Then

            'Si no se indica el maestro buscamos el maestro
            If maestro Is Nothing Then
                ' The maestro resolved here is passed on to the child tasks, and through them to
                ' EjecutarTareasAutomaticas. That limits those runs to workflows of the same
                ' maestro.
                Dim nombreMaestro As String = drRunStep("Maestro").ToString
                maestro = _WF.WF_Run.DimeMaestro(nombreMaestro)
                If maestro Is Nothing Then Throw New Exception("Maestro no encontrado:" & nombreMaestro)
            End If

            Dim idRegistro As Integer = Database.A_Integer(drRunStep("IdRegistro"))
            Dim codRegistro As String = drRunStep("CodRegistro").ToString
            Dim drMaestro As DataRow = maestro.DataRow(idRegistro, codRegistro) 'Ya he resuelto en el if anterior si se pasaba o no el dr del maestro. Ahora hay que recuperar el dr del maestro que viene informado, o el dr del maestro físico del cual me ha pasado idRegistro, codRegistro, o el maestro
            If drMaestro Is Nothing Then Throw New Exception("Registro no encontrado: Maestro:" & maestro.NombreMaestro & " IdRegistro:" & idRegistro & " CodRegistro:" & codRegistro)

            Dim condicion As String = drRunStep("Condicion").ToString
            If _WF.WF_Run.CumpleCondicion(drMaestro, condicion) Then

                Dim idRunWF As Integer = Database.A_Integer(drRunStep("IdRun"))
                Dim tipoStep As String = drRunStep("Tipo").ToString
                ' Exit steps close the run instead of creating children.
                Dim salida As Boolean = Database.A_Boolean(drRunStep("Salida")) 'El step de salida no puede ser decisorio
                Dim automatico As Boolean = Database.A_Boolean(drRunStep("Automatico"))

                '***********************************************************'
                '** Hacemos validaciones previas antes de ejecutar acciones **'
                '***********************************************************'

                'Validaciones previas a la ejecución
                '------------------------------------
                If tipoStep.ToUpper = "Decision".ToUpper And salida Then
                    Dim msg As String = "El punto de salida del Workflow no puede ser a la vez un punto de decisión. Tarea cancelada IdRunStep=" & idRunStep
                    RegistrarLog("Error", "IdRunStep=" & idRunStep, msg)

                    ' Automatic tasks show no message box, so unattended runs are never held up by
                    ' a dialog. The error is only logged.
                    If automatico Then
                    Else
                        MsgBox(msg)
                    End If

                    Return False
                End If

                '************************'
                '** Ejecutamos la tarea **'
                '************************'
                Dim detalle As String = ""
                Dim idStepFinSeleccionado As Integer = 0 'Puede que la ejecución de las acciones asociadas a la runStep lleve parámetro de salida que derive la siguiente tarea a un step de fin concreto.
                Dim command As String = EjecutarAcciones(idRunStep, drMaestro, detalle, idStepFinSeleccionado).Trim

                '*****************************************''
                '** Escribimos el resultado en la fila  **'
                '**   de la tarea actualmente procesada **'
                '*****************************************'
                If command = "CANCEL" OrElse command = "CANCELAR" OrElse command = "CANCEL_TASK" Then
                    Dim msg As String = "Tarea cancelada" & vbCrLf & "IdRunStep:" & idRunStep & vbCrLf & detalle
                    RegistrarLog("Cancel", "IdRunStep=" & idRunStep, msg)

                    If Not automatico Then MsgBox(msg)

                    Return False
                End If

                'Segmento que se ejecuta en caso de que el Workflow esté en un punto de decisión donde se requiere que el usuario indique cuál es la ruta a seguir
                '-------------------------------------------------------------------------------------------------------------------------------------------------
                'A este punto sólo puede llegar cuando el WF está en un punto de decisión
                If tipoStep.ToUpper = "DECISION" Then

                    Dim mensaje As String = ""
                    'Comprobamos que la acción de decisión ha informado el punto de decisión por el que hay que continuar
                    If command = "" Then
                        mensaje = "Tarea cancelada. No se ha indicado el punto de decisión. IdRunStep=" & idRunStep
                    Else
                        Dim idStepActual As Integer = Me.DimeIdStep(idRunStep) 'RunSTep en el que se ha ejecutado la ultima acción
                        ' A step chosen by the actions takes precedence. Only when none was chosen
                        ' is the command text looked up as the name of a branch leaving the
                        ' current step.
                        If idStepFinSeleccionado = 0 Then idStepFinSeleccionado = _WF.WF_EvdebexJoin.DimeIdStepFin(idStepActual, command)
                        If idStepFinSeleccionado = 0 Then mensaje = "Tarea cancelada. El punto de decisión " & command & " no existe. IdRunStep=" & idRunStep
                    End If

                    If mensaje <> "" Then 'No se ha rellenado la tarea
                        RegistrarLog("Cancel", "IdRunStep=" & idRunStep, mensaje)
                        If Not automatico Then MsgBox(mensaje)
                        Return False
                    End If
                End If

                'Guardamos el resultado de la tarea
                '-----------------------------------
                Dim ok2 As Boolean = Me.Actualizar(idRunStep, {"FechaEjecucion", "IdUsuario", "Equipo", "Resultado", "Detalle"}, {"GETDATE()", 0, My.Computer.Name, command, detalle})
                If ok2 Then
                    If salida Then
                        'Si en el mismo paso el WF arranca y termina finaliza el WF
                        _WF.WF_Run.Actualizar(idRunWF, {"FechaFin", "IdRunStepSalida"}, {"GETDATE()", idRunStep})
                    Else
                        'Creamos las tareas hijas de IdRunStep (el que se pasa por parámetro)
                        If Not CrearTareasHijas(idRunStep, idStepFinSeleccionado, maestro) Then
                            Throw New Exception("Error creando las tareas hijas de IdRunStep:" & idRunStep)
                        End If
                    End If
                    Return True
                Else
                    Throw New Exception("La tarea IdRunStep:" & idRunStep & " se ejecutó correctamente pero no se pudo marcar el registro como ejecutado")
                End If

            Else
                Throw New Exception("No se puede ejecutar la tarea IdRunStep:" & idRunStep & " porque no se cumple la condición:" & condicion)
            End If
        Else
            ' A rejection with a reason from PuedoEjecutarTarea is raised as an exception. Only an
            ' empty reason falls through to False.
            If stMensajeError <> "" Then Throw New Exception(stMensajeError)
        End If

        Return False
    End Function


End Class
