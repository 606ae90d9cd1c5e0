' Manages database-backed workflows attached to master records. It builds wrappers for six tables
' on first use: definitions, steps, actions, joins, runs and run steps. All of them reach the
' database through the connection held by the definition wrapper. GeneraMenuWF fills three
' submenus for a record from queries for workflows that can start, pending tasks and finished
' workflows, and stores in each item's Tag the ids a click needs, as key=value lines. A click
' parses that Tag back and either starts a run and runs its first step, runs a pending step, or
' draws a finished run in a modal form. CalcularEntradasYSalidas derives the step entry and exit
' flags that these queries filter on, and __ComprobarEstructura checks the six tables' columns
' against the database.
Imports SL
Imports SW
Imports DevExpress.XtraBars
Imports DorraLor
Imports StrExtensiones

Public Class WorkflowManager
    ''' <summary>
    ''' The definition wrapper is created on first read and is the only wrapper given _cnx directly;
    ''' every other wrapper receives Me, so Conexion, Db and all queries depend on this one
    ''' existing. Its "DW" argument matches the alias the queries below give the definitions table.
    ''' </summary>
    Public ReadOnly Property WF_Evdebex() As WorkflowDefinition
        Get
            If _WF_Evdebex Is Nothing Then
                _WF_Evdebex = New WorkflowDefinition(_cnx, "WF_Evdebex", "DW", "IdWF", "WF", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion", "UsuarioModifica", "FechaModifica", "Observaciones", "WF_Evdebex", "Orden")
            End If
            Return _WF_Evdebex
        End Get
    End Property

    ''' <summary>
    ''' Reading this property creates WF_Evdebex if it does not exist yet, because the connection is
    ''' taken from it.
    ''' </summary>
    Public ReadOnly Property Conexion() As __Conexion
        Get
            Return Me.WF_Evdebex.Conexion
        End Get
    End Property

    ''' <summary>
    ''' Every query and update in the class goes through this property. It asks the connection for
    ''' its Principal database each time it is read, and yields Nothing when there is no connection.
    ''' </summary>
    Public ReadOnly Property Db() As SW.__DB
        Get
            If Me.Conexion Is Nothing Then
                Return Nothing
            Else
                Return Me.Conexion.Db(__Conexion.BasesDeDatos.Principal)
            End If
        End Get
    End Property
    ''' <summary>
    ''' The step table is queried under the alias DS, which this wrapper also receives. It holds the
    ''' Entrada, Salida, Automatico and Condicion columns the menu queries filter on.
    ''' </summary>
    Public ReadOnly Property WF_EvdebexStep() As __WF_EvdebexStep
        Get
            If _WF_EvdebexStep Is Nothing Then
                _WF_EvdebexStep = New __WF_EvdebexStep(Me, "WF_EvdebexStep", "DS", "IdStep", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion", "UsuarioModifica", "FechaModifica", "Observaciones", "WF_EvdebexStep")
            End If
            Return _WF_EvdebexStep
        End Get
    End Property

    Public ReadOnly Property WF_EvdebexAccion() As __WF_EvdebexAccion
        Get
            If _WF_EvdebexAccion Is Nothing Then
                _WF_EvdebexAccion = New __WF_EvdebexAccion(Me, "WF_EvdebexAccion", "DA", "IdAccion", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion", "UsuarioModifica", "FechaModifica", "Observaciones", "WF_EvdebexAccion")
            End If
            Return _WF_EvdebexAccion
        End Get
    End Property

    ''' <summary>
    ''' This wrapper gets fewer column names than the others. That matches the structure declared
    ''' below, where WF_EvdebexJoin has no annulment or Observaciones columns.
    ''' </summary>
    Public ReadOnly Property WF_EvdebexJoin() As __WF_EvdebexJoin
        Get
            If _WF_EvdebexJoin Is Nothing Then
                _WF_EvdebexJoin = New __WF_EvdebexJoin(Me, "WF_EvdebexJoin", "DJ", "IdJoin", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "WF_EvdebexJoin")
            End If
            Return _WF_EvdebexJoin
        End Get
    End Property

    Public ReadOnly Property WF_Run() As __WF_Run
        Get
            If _WF_Run Is Nothing Then
                _WF_Run = New __WF_Run(Me, "WF_Run", "RW", "IdRun", "", "", "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion", "UsuarioModifica", "FechaModifica", "Observaciones", "WF_Run")
            End If
            Return _WF_Run
        End Get
    End Property

    ''' <summary>
    ''' The property is named WF_RunSep but backs the _WF_RunStep field. Its table is joined as RS
    ''' in the pending and finished queries.
    ''' </summary>
    Public ReadOnly Property WF_RunSep() As __WF_RunStep
        Get
            If _WF_RunStep Is Nothing Then
                _WF_RunStep = New __WF_RunStep(Me, "WF_RunStep", "RS", "IdRunStep", "", "", "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion", "UsuarioModifica", "FechaModifica", "Observaciones", "WF_RunStep")
            End If
            Return _WF_RunStep
        End Get
    End Property

    ''' <summary>
    ''' Each wrapper field stays Nothing until its property is first read. _cnx is set once by the
    ''' constructor and reaches the rest of the class only through the definition wrapper.
    ''' </summary>
    Private ReadOnly _cnx As __Conexion
    Private _WF_Evdebex As WorkflowDefinition
    Private _WF_EvdebexStep As __WF_EvdebexStep
    Private _WF_EvdebexAccion As __WF_EvdebexAccion
    Private _WF_EvdebexJoin As __WF_EvdebexJoin
    Private _WF_Run As __WF_Run
    Private _WF_RunStep As __WF_RunStep
    Public Sub New(ByVal cnx_ As __Conexion)
        _cnx = cnx_
    End Sub
    ''' <summary>
    ''' Recomputes which steps of workflow idWf are entries and which are exits, using only the join
    ''' table. The start query needs Entrada=1 and the finished query needs Salida=1, so this must
    ''' run after joins change. It returns True once the three updates have been issued.
    ''' </summary>
    Public Function CalcularEntradasYSalidas(idWf As Integer) As Boolean
        ' An id of 0 returns False without touching any row.
        If idWf = 0 Then Return False

        Dim tabla = Me.WF_EvdebexStep.Tabla
        ' Clearing both flags first keeps a step from holding a stale flag after its joins were
        ' removed or added.
        Dim sql = "UPDATE " & tabla & " SET ENTRADA=0,SALIDA=0 WHERE IdWF=" & idWf
        Me.Db.EjecutarSql(sql, False)

        Dim tablaJoin = Me.WF_EvdebexJoin.Tabla
        ' A step with no join row starting at it gets NULLs from the left join and becomes an
        ' exit. A join whose IdStepFin is NULL also marks its start step as an exit. With joins
        ' A→B and B→C, only C gets Salida=1.
        sql = "UPDATE " & tabla & " SET Salida=1 FROM " & tabla & " LEFT JOIN " & tablaJoin & " ON " & tablaJoin & ".IdStepIni=" & tabla & ".IdStep WHERE " & tabla & ".IdWF=" & idWf & " AND " & tablaJoin & ".IdStepFin IS NULL"
        Me.Db.EjecutarSql(sql, False)

        ' This mirrors the previous update on IdStepFin. In the A→B→C example only A gets
        ' Entrada=1, and a step with no joins at all ends up with both flags set.
        sql = "UPDATE " & tabla & " SET Entrada=1 FROM " & tabla & " LEFT JOIN " & tablaJoin & " ON " & tablaJoin & ".IdStepFin=" & tabla & ".IdStep WHERE " & tabla & ".IdWF=" & idWf & " AND " & tablaJoin & ".IdStepIni IS NULL"
        Me.Db.EjecutarSql(sql, False)

        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the workflow menu for one record of a master. It returns False only when an
    ''' exception was shown to the user.
    ''' </summary>
    Public Function GeneraMenuWF(menuWF As BarSubItem,
                           menuWfIniciar As BarSubItem,
                           menuWfEjecutarTarea As BarSubItem,
                           menuWfFinalizados As BarSubItem,
                           maestro As __Maestro,
                           idReg As Integer,
                           codigoReg As String) As Boolean
        Try
            ' BeginUpdate is paired with EndUpdate in the Finally block, so the bar manager
            ' resumes drawing even after the early return or an exception.
            menuWF.Manager.BeginUpdate()
            ' The submenus are cleared before the UsarWorkflows check, so a hidden menu never
            ' keeps the items of the previously shown record.
            If menuWfIniciar.ItemLinks.Count > 0 Then menuWfIniciar.ItemLinks.Clear()
            If menuWfEjecutarTarea.ItemLinks.Count > 0 Then menuWfEjecutarTarea.ItemLinks.Clear()
            If menuWfFinalizados.ItemLinks.Count > 0 Then menuWfFinalizados.ItemLinks.Clear()

            If Not maestro.UsarWorkflows Then
                menuWF.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Return True
            Else
                menuWF.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If
            ' Each generator disables its submenu first and enables it only when it adds items.
            ' The check below relies on that to disable the parent menu when all three are empty.
            Me.GeneraMenuWfPendientesIniciar(menuWfIniciar, maestro, idReg, codigoReg)
            Me.GeneraMenuWfTareasPendientes(menuWfEjecutarTarea, maestro, idReg, codigoReg)
            Me.GeneraMenuWfFinalizados(menuWfFinalizados, maestro, idReg, codigoReg)

            If Not menuWfIniciar.Enabled AndAlso Not menuWfEjecutarTarea.Enabled AndAlso Not menuWfFinalizados.Enabled Then
                menuWF.Enabled = False
            Else
                menuWF.Enabled = True
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        Finally
            menuWF.Manager.EndUpdate()
        End Try
    End Function

    ''' <summary>
    ''' Lists entry steps of workflows for this master that are triggered from the menu. A master
    ''' named Clientes matches rows with Maestro='M_Clientes'. IdRun and IdRunStep are fixed at 0,
    ''' which the click handler takes to mean that no run exists yet. The rows are ordered by the
    ''' workflow's Orden and then thinned by condition, run limit and permission.
    ''' </summary>
    Public Function DT_WfPendientesIniciar(maestro As __Maestro, idRegistro As Integer, codRegistro As String) As DataTable
        Dim campos = "DW.IdWF,DW.MaxEjec,DS.IdStep,0 AS IdRun,0 AS IdRunStep,COALESCE(DW.Nombre + ': ','') + DS.Nombre Nombre,DW.Condicion CondicionWF"
        Dim sql = "SELECT " & campos _
        & " FROM " & Me.WF_Evdebex.Tabla & " DW" _
        & " JOIN " & Me.WF_EvdebexStep.Tabla & " DS ON DS.IdWf=DW.IdWf" _
        & " WHERE DW.Maestro=" & SQL_EntreComillas("M_" & maestro.NombreMaestro, "'") _
        & " AND Desencadenador='Menu'"
        sql &= " AND DS.Entrada=1"
        sql &= " ORDER BY DW.Orden"

        Dim dt = Me.Db.DataTable(sql, Nothing, "Table", False)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            ' The loop walks backwards because it removes rows. Walking forward would skip the row
            ' after each removal.
            For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                Dim dr = dt.Rows(i)
                Dim condicion = dr("CondicionWF").ToString
                ' The workflow's condition is evaluated against this record, and rows that fail it
                ' are dropped.
                If Me.WF_Run.CumpleCondicion(maestro, idRegistro, codRegistro, condicion) Then
                    Dim maxEjec = Me.Db.A_Integer(dr("MaxEjec"))
                    ' MaxEjec 0 means no limit. A negative value is compared, as its absolute
                    ' value, against the count obtained with True. With MaxEjec=-2 and a count of
                    ' 2, the row goes. A positive value uses the count with False: with MaxEjec=3
                    ' and 3 runs, the row goes. Each entry step of the same workflow is counted
                    ' separately.
                    If maxEjec = 0 Then
                        '' No hay restricción
                    ElseIf maxEjec < 0 Then
                        Dim idWorkflow = Me.Db.A_Integer(dr("IdWF"))
                        Dim numEjec = Me.WF_Run.DimeNumeroEjecuciones(idWorkflow, idRegistro, codRegistro, True)
                        If numEjec >= -maxEjec Then
                            dt.Rows.Remove(dr)
                            Continue For
                        End If
                    Else
                        Dim idWorkflow = Me.Db.A_Integer(dr("IdWF"))
                        Dim numEjec = Me.WF_Run.DimeNumeroEjecuciones(idWorkflow, idRegistro, codRegistro, False)
                        If numEjec >= maxEjec Then
                            dt.Rows.Remove(dr)
                            Continue For
                        End If
                    End If
                Else
                    dt.Rows.Remove(dr)
                End If
            Next
        End If
        ' The permission filter runs after the condition and run-limit checks, on the rows that
        ' remain. A connection without identification filters nothing, as a master's permissions.
        If Me.Conexion.Identificacion IsNot Nothing Then dt = Me.Conexion.Identificacion.EliminaRegistrosSinPermisos(dt, "WF_Ejecutar_tarea", "IdStep", "", False)

        Return dt
    End Function
    ''' <summary>
    ''' Lists run steps of this record that are not yet executed and whose FechaPrevista has passed.
    ''' With automaticas True it takes Automatico=1 steps, otherwise steps where Automatico is 0 or
    ''' NULL. The caption carries the IdRunStep, for example "Alta: Revisar (RunStep:17)", so two
    ''' pending copies of one step stay distinguishable.
    ''' </summary>
    Public Function DT_WfTareasPendientes(maestro As __Maestro, idRegistro As Integer, codRegistro As String, automaticas As Boolean) As DataTable
        Dim campos = "DW.IdWF,DW.MaxEjec,DS.IdStep,RW.IdRun,RS.IdRunStep,COALESCE(DW.Nombre + ': ','') + DS.Nombre + ' (RunStep:' + CAST(RS.IdRunStep AS VARCHAR) + ')' Nombre,DW.Condicion CondicionWF,DS.Condicion CondicionStep"
        Dim sql = "SELECT " & campos _
        & " FROM " & Me.WF_Evdebex.Tabla & " DW" _
        & " JOIN " & Me.WF_EvdebexStep.Tabla & " DS ON DS.IdWf=DW.IdWf" _
        & " JOIN " & Me.WF_RunSep.Tabla & " RS ON RS.IdStep=DS.IdStep AND RS.FechaEjecucion IS NULL" _
        & " JOIN " & Me.WF_Run.Tabla & " RW ON RW.IdRun=RS.IdRun" _
        & " WHERE DW.Maestro=" & SQL_EntreComillas("M_" & maestro.NombreMaestro, "'")
        If automaticas Then
            sql &= " AND DS.Automatico=1"
        Else
            sql &= " AND COALESCE(DS.Automatico,0)=0"
        End If
        ' A master without CampoId identifies its records by code; otherwise the numeric id is
        ' used and the code is ignored. The same rule appears in DT_WfFinalizados.
        If maestro.CampoId = "" Then
            sql &= " AND RW.CodRegistro=" & SQL_EntreComillas(codRegistro, "'")
        Else
            sql &= " AND RW.IdRegistro=" & idRegistro.ToString()
        End If
        ' Because the comparison with NULL is never true, a step without FechaPrevista is never
        ' listed. A step scheduled in the future appears only once its time has passed.
        sql &= " AND RS.FechaPrevista<=GETDATE() ORDER BY DW.Orden"

        Dim dt = Me.Db.DataTable(sql, Nothing, "Table", False)
        If Me.Conexion.Identificacion IsNot Nothing Then dt = Me.Conexion.Identificacion.EliminaRegistrosSinPermisos(dt, "WF_Ejecutar_tarea", "IdStep", "", False)

        Return dt
    End Function
    ''' <summary>
    ''' Lists the executed exit steps of finished runs of this record, oldest run first. Unlike the
    ''' other two queries, this result gets no condition check and no permission filter.
    ''' </summary>
    Public Function DT_WfFinalizados(maestro As __Maestro, idRegistro As Integer, codRegistro As String) As DataTable
        Dim campos = "DW.IdWF,DW.MaxEjec,DS.IdStep,RW.IdRun,RS.IdRunStep,COALESCE(DW.Nombre + ': ','') + DS.Nombre Nombre,DW.Condicion CondicionWF,DS.Condicion CondicionStep"
        Dim sql = "SELECT " & campos _
        & " FROM " & Me.WF_Evdebex.Tabla & " DW" _
        & " JOIN " & Me.WF_EvdebexStep.Tabla & " DS ON DS.IdWf=DW.IdWf" _
        & " JOIN " & Me.WF_RunSep.Tabla & " RS ON RS.IdStep=DS.IdStep AND RS.FechaEjecucion IS NOT NULL" _
        & " JOIN " & Me.WF_Run.Tabla & " RW ON RW.IdRun=RS.IdRun AND RW.FechaFin IS NOT NULL" _
        & " WHERE DW.Maestro=" & SQL_EntreComillas("M_" & maestro.NombreMaestro, "'") _
        & " AND DS.Salida=1"
        If maestro.CampoId = "" Then
            sql &= " AND RW.CodRegistro=" & SQL_EntreComillas(codRegistro, "'")
        Else
            sql &= " AND RW.IdRegistro=" & idRegistro.ToString()
        End If
        sql &= " ORDER BY RW.FechaIni"

        Dim dt = Me.Db.DataTable(sql, Nothing, "Table", False)

        Return dt
    End Function
    ''' <summary>
    ''' Fills the start submenu with one item per startable step, each tagged with the IniciarWF
    ''' action. It leaves the submenu disabled when nothing is returned.
    ''' </summary>
    Public Function GeneraMenuWfPendientesIniciar(menuWF As BarSubItem, maestro As __Maestro, idReg As Integer, codigoReg As String) As Boolean
        menuWF.Enabled = False
        Dim dt = Me.DT_WfPendientesIniciar(maestro, idReg, codigoReg)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
        If dt.Rows.Count > 0 Then
            menuWF.Enabled = True
            Dim barras = New __XtraBar(menuWF.Manager, "M_" & maestro.NombreMaestro, "{UserProgramData}", False, False, False)
            For Each dr As DataRow In dt.Rows
                Me.CrearElementoMenu(barras, menuWF, dr, idReg, codigoReg, AccionesMenu.IniciarWF, Nothing)
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' Fills the task submenu with non-automatic pending steps only. An item whose step condition
    ''' fails is still added but disabled, so the user sees the task but cannot run it. The created
    ''' item comes back through the ByRef argument.
    ''' </summary>
    Public Function GeneraMenuWfTareasPendientes(menuWF As BarSubItem, maestro As __Maestro, idReg As Integer, codigoReg As String) As Boolean
        menuWF.Enabled = False
        Dim dt = Me.DT_WfTareasPendientes(maestro, idReg, codigoReg, False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
        If dt.Rows.Count > 0 Then
            menuWF.Enabled = True
            Dim barras = New __XtraBar(menuWF.Manager, "M_" & maestro.NombreMaestro, "{UserProgramData}", False, False, False)
            For Each dr As DataRow In dt.Rows
                Dim BBI As DevExpress.XtraBars.BarButtonItem = Nothing
                If Me.CrearElementoMenu(barras, menuWF, dr, idReg, codigoReg, AccionesMenu.EjecutarStep, BBI) Then
                    Dim condicion = dr("CondicionStep").ToString
                    Dim ok = Me.WF_Run.CumpleCondicion(maestro, idReg, codigoReg, condicion)
                    If Not ok Then
                        BBI.Enabled = False
                    End If
                End If
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' Fills the finished submenu. Each item is tagged MostrarWF so that a click draws that run.
    ''' </summary>
    Public Function GeneraMenuWfFinalizados(menuWF As BarSubItem, maestro As __Maestro, idReg As Integer, codigoReg As String) As Boolean
        menuWF.Enabled = False
        Dim dt = Me.DT_WfFinalizados(maestro, idReg, codigoReg)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
        If dt.Rows.Count > 0 Then
            menuWF.Enabled = True
            Dim barras = New __XtraBar(menuWF.Manager, "M_" & maestro.NombreMaestro, "{UserProgramData}", False, False, False)
            For Each dr As DataRow In dt.Rows
                Me.CrearElementoMenu(barras, menuWF, dr, idReg, codigoReg, AccionesMenu.MostrarWF, Nothing)
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' Creates a button under menuPadre captioned with the row's Nombre and wired to
    ''' BBI_WF_ItemClick. The handler receives no data row, so everything it needs is written into
    ''' the Tag. The function always returns True, and the item is also returned through BBI.
    ''' </summary>
    Private Function CrearElementoMenu(barras As __XtraBar, menuPadre As BarSubItem, drWF As DataRow, idRegistro As Integer, codRegistro As String, accion As AccionesMenu, Optional ByRef BBI As BarButtonItem = Nothing) As Boolean
        Dim nombre = drWF("Nombre").ToString
        BBI = barras.Crear_BarButtonItem(menuPadre, nombre, 0, nombre, AddressOf BBI_WF_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, False, Nothing)
        ' A start item for workflow 5, step 12 and record 40 gets "IdWF=5", "IdStep=12",
        ' "IdRun=0", "IdRunStep=0", "IdRegistro=40", "CodRegistro=" and "Accion=IniciarWF",
        ' separated by CR LF.
        Dim tag = "IdWF=" & (drWF("IdWF").ToString) _
            & vbCrLf & "IdStep=" & (drWF("IdStep").ToString) _
            & vbCrLf & "IdRun=" & (drWF("IdRun").ToString) _
            & vbCrLf & "IdRunStep=" & (drWF("IdRunStep").ToString) _
            & vbCrLf & "IdRegistro=" & idRegistro.ToString _
            & vbCrLf & "CodRegistro=" & codRegistro _
            & vbCrLf & "Accion=" & accion.ToString

        BBI.Tag = tag
        Return True
    End Function
    ''' <summary>
    ''' Reverses the Tag format written by CrearElementoMenu. All ids are reset to 0 and the code to
    ''' empty, but accion keeps the caller's value when no Accion line exists. It returns True only
    ''' when a non-zero IdWF was read.
    ''' </summary>
    Private Function DimeValoresTag(tag As String, ByRef idWF As Integer, ByRef idStep As Integer, ByRef idRun As Integer, ByRef idRunStep As Integer,
                                    ByRef idRegistro As Integer, ByRef codRegistro As String, ByRef accion As AccionesMenu) As Boolean
        idWF = 0
        idStep = 0
        idRun = 0
        idRunStep = 0
        idRegistro = 0
        codRegistro = ""
        ' Line ends are normalised so that tags separated by CR LF or by LF alone split the same
        ' way.
        tag = tag.Replace(vbCrLf, vbLf)
        Dim l = tag.Split(Chr(10))
        For Each linea In l
            If String.IsNullOrWhiteSpace(linea) Then Continue For
            ' The key is taken up to "="; each branch then converts whatever linea holds after
            ' this call.
            Dim c = Datos.VCad(linea, "=")
            Select Case c
                Case "IdWF"
                    idWF = linea.A_Integer
                Case "IdStep"
                    idStep = linea.A_Integer
                Case "IdRun"
                    idRun = linea.A_Integer
                Case "IdRunStep"
                    idRunStep = linea.A_Integer
                Case "IdRegistro"
                    idRegistro = linea.A_Integer
                Case "CodRegistro"
                    codRegistro = linea
                Case "Accion"
                    ' The action is matched by enum name, the same ToString text used when the tag
                    ' was built. An unknown name falls back to EjecutarStep.
                    Select Case linea
                        Case AccionesMenu.IniciarWF.ToString()
                            accion = AccionesMenu.IniciarWF
                        Case AccionesMenu.EjecutarStep.ToString()
                            accion = AccionesMenu.EjecutarStep
                        Case AccionesMenu.MostrarWF.ToString()
                            accion = AccionesMenu.MostrarWF
                        Case Else
                            accion = AccionesMenu.EjecutarStep
                    End Select
            End Select
        Next

        If idWF <> 0 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Handles a click on any workflow item. Every exception, including the ones thrown here for
    ''' inconsistent tags, is shown to the user instead of propagating into the bar manager.
    ''' </summary>
    Private Sub BBI_WF_ItemClick(sender As Object, e As ItemClickEventArgs)
        Try
            Dim itemLink = e.Link
            If itemLink Is Nothing Then Return

            ' A link whose item is not a BarButtonItem makes DirectCast throw, which the Catch
            ' below reports.
            Dim BBI = DirectCast(itemLink.Item, BarButtonItem)
            If BBI.Tag Is Nothing Then Return

            Dim idWf As Integer
            Dim idStep As Integer
            Dim idRun As Integer
            Dim idRunStep As Integer
            Dim idRegistro As Integer
            Dim codRegistro As String
            Dim accion As AccionesMenu

            codRegistro = ""
            If Not Me.DimeValoresTag(BBI.Tag.ToString(), idWf, idStep, idRun, idRunStep, idRegistro, codRegistro, accion) Then Return

            ' Starting is accepted only when the tag carries IdRunStep 0, as rows from
            ' DT_WfPendientesIniciar do. idRunStep is passed to IniciarWF, and the following lines
            ' use it as the id of the run step just created.
            If accion = AccionesMenu.IniciarWF Then
                If idRunStep = 0 Then
                    Dim ok = Me.WF_Run.IniciarWF(idWf, idRegistro, codRegistro, idRunStep, False)
                    If ok Then
                        ' When Ejecutado returns True the click ends here. Otherwise the action
                        ' becomes EjecutarStep, so the new step is run at once by the branch
                        ' below.
                        If Me.WF_RunSep.Ejecutado(idRunStep, DateTime.MinValue) Then
                            Return
                        End If
                    Else
                        Throw New Exception("Error iniciando WorkFlow" & vbCrLf & BBI.Tag.ToString())
                    End If

                Else
                    Throw New Exception("El WF ya está iniciado. IdRunStep=" & idRunStep)
                End If

                accion = AccionesMenu.EjecutarStep
            End If

            If accion = AccionesMenu.EjecutarStep Then
                ' Both a pending-task click and a freshly started run end here, identified only by
                ' idRunStep.
                Me.WF_RunSep.EjecutarTarea(idRunStep, Nothing)
            ElseIf accion = AccionesMenu.MostrarWF Then
                ' Drawing needs a run. Finished rows always carry one from their query, but a tag
                ' with IdRun 0 is refused.
                If idRun = 0 Then Throw New Exception("El WF no tiene registro. IdRun=0")

                Using frm As New System.Windows.Forms.Form
                    Dim dibu = New __WF_Dibujo(Me, frm, idRun, idWf, 0, "", __WF_Run.Estados.Todos)
                    frm.ShowDialog()
                End Using
            End If


        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Member names are written into tags with ToString and parsed back by name. Renaming a member
    ''' therefore changes both sides together.
    ''' </summary>
    Public Enum AccionesMenu
        IniciarWF
        EjecutarStep
        MostrarWF
    End Enum
    ''' <summary>
    ''' The instance form checks the database of this manager's connection; the shared form can
    ''' check any database.
    ''' </summary>
    Public Function ComprobarEstructura(Optional listaLog As ListBox = Nothing) As Boolean
        Return WorkflowManager.__ComprobarEstructura(Me.Db, listaLog)
    End Function
    ''' <summary>
    ''' Declares the expected columns of the six workflow tables and compares them with the
    ''' database. The column names used by the queries above must stay in step with these
    ''' declarations.
    ''' </summary>
    Shared Function __ComprobarEstructura(ByVal Db_ As SW.__DB, Optional listaLog As ListBox = Nothing) As Boolean
        Try
            Dim est = New __Estructura
            Dim tipoConexion = Db_.TipoConexion
            Dim schema = ""
            ' SQL Server connections use the dbo schema; other connection types get an empty
            ' schema.
            If schema = "" AndAlso tipoConexion = SL.__DB.TiposConexion.SQLServer Then
                schema = "dbo"
            End If
            Dim db = Db_.Info.Database

            ' The start query compares Maestro with "M_" plus the master name and Desencadenador
            ' with 'Menu'. It also reads MaxEjec and Condicion, and every menu query orders by
            ' Orden.
            With est.IncrementarTablas(db, schema, "WF_Evdebex", "IdWF", "", Nothing, "")
                .IncrementarCampos(tipoConexion, "IdWF", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                .IncrementarCampos(tipoConexion, "WF", "VARCHAR", 15, 0, 0, False, "", False, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Nombre", "VARCHAR", 50, 0, 0, False, "", False, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Descripcion", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Maestro", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Desencadenador", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "MaxEjec", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Condicion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

                .IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
            End With

            ' Entrada and Salida are written by CalcularEntradasYSalidas. Automatico separates
            ' automatic tasks from menu tasks, and Condicion decides whether a pending task's item
            ' is enabled.
            With est.IncrementarTablas(db, schema, "WF_EvdebexStep", "IdStep", "", Nothing, "")
                .IncrementarCampos(tipoConexion, "IdStep", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdWF", "INT", 0, 0, 0, False, "", False, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Nombre", "VARCHAR", 50, 0, 0, False, "", False, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Descripcion", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Tipo", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Entrada", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Salida", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Automatico", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "HorasEspera", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Condicion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "SaltarSiNoCumple", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdUsuario", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdPerfil", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdRol", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")

                .IncrementarCampos(tipoConexion, "X_cm", "DECIMAL", 0, 8, 2, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Y_cm", "DECIMAL", 0, 8, 2, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "R_cm", "DECIMAL", 0, 8, 2, False, "", True, False, False, "", "", "")

                .IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

            End With

            With est.IncrementarTablas(db, schema, "WF_EvdebexAccion", "IdAccion", "", Nothing, "")
                .IncrementarCampos(tipoConexion, "IdAccion", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Nombre", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdStep", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Accion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Condicion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")

                .IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

            End With

            ' IdStepIni and IdStepFin are the two columns CalcularEntradasYSalidas joins on to
            ' find entries and exits.
            With est.IncrementarTablas(db, schema, "WF_EvdebexJoin", "IdJoin", "", Nothing, "")
                .IncrementarCampos(tipoConexion, "IdJoin", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdStepIni", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdStepFin", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Valor", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")

                .IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")

            End With

            ' IdRegistro or CodRegistro ties a run to a record, depending on the master's CampoId.
            ' A non-null FechaFin marks the run finished, and FechaIni orders the finished list.
            With est.IncrementarTablas(db, schema, "WF_Run", "IdRun", "", Nothing, "")
                .IncrementarCampos(tipoConexion, "IdRun", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdWF", "INT", 0, 0, 0, False, "", False, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdRegistro", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "CodRegistro", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaIni", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaFin", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdRunStepEntrada", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdRunStepSalida", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Resultado", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")

                .IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
            End With

            ' A NULL FechaEjecucion marks a run step as pending. FechaPrevista is the time after
            ' which it appears in the task menu.
            With est.IncrementarTablas(db, schema, "WF_RunStep", "IdRunStep", "", Nothing, "")
                .IncrementarCampos(tipoConexion, "IdRunStep", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdRun", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdStep", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdRunStepPrevio", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaPrevista", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaEjecucion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "IdUsuario", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Equipo", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Resultado", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Detalle", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

                .IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

            End With
            ' Whatever errores holds after the check is appended to the list box when one was
            ' given. The check's result is returned unchanged.
            Dim errores = {""}
            Dim ok = est.ComprobarEstructura(Db_, errores)
            If listaLog IsNot Nothing Then
                SW.Form.Control.List.AgregarLineas(listaLog, errores)
            End If
            Return ok

        Catch ex As Exception
            ' Exceptions are passed to the caller here rather than shown, unlike in the menu code.
            Throw ex
        End Try
    End Function
End Class
