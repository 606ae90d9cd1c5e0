''' <summary>
''' Steps of the workflows (WF_EvdebexStep): type, entry and exit flags, automatic execution, wait
''' hours, condition, and their place on the drawing (X_cm, Y_cm, radius R_cm).
''' </summary>
Public Class __WF_EvdebexStep
    Inherits __Maestro

    ''' <summary>
    ''' Other masters are reached through _WF: DT_Acciones takes the action table from
    ''' WF_EvdebexAccion, Dibujar takes the run-step table from WF_RunSep, and WinPantallaNuevoStep
    ''' calls CalcularEntradasYSalidas after inserting a step.
    ''' </summary>
    Private ReadOnly _WF As WorkflowManager

    Sub New(wf_ As WorkflowManager, Optional tabla As String = "WF_EvdebexStep", Optional AliasTabla As String = "DS", Optional campoId As String = "IdStep", Optional CampoCodigo As String = "",
            Optional CampoNombre As String = "Nombre", Optional CampoUsuarioCrea As String = "UsuarioCrea", Optional CampoFechaCrea As String = "FechaCrea",
            Optional CampoUsuarioAnulacion As String = "UsuarioAnulacion", Optional CampoFechaAnulacion As String = "FechaAnulacion",
            Optional CampoUsuarioModifica As String = "UsuarioModifica", Optional CampoFechaModifica As String = "FechaModifica",
            Optional CampoObservaciones As String = "Observaciones", Optional NombreMaestro As String = "WF_EvdebexStep")
        MyBase.New(wf_.Conexion, NombreMaestro, Crear_DD(tabla, AliasTabla, campoId, CampoCodigo, CampoNombre, CampoUsuarioCrea, CampoFechaCrea, CampoUsuarioModifica, CampoFechaModifica,
                                                        CampoUsuarioAnulacion, CampoFechaAnulacion, CampoObservaciones, True, 0), "Tareas de workflows", 0, __Conexion.BasesDeDatos.Principal)
        _WF = wf_
        UsarWorkflows = False
    End Sub

    Public Function DimeHorasEspera(idStep As Integer) As Integer
        Return Database.A_Integer(ValorCampo(idStep, "HorasEspera", False))
    End Function

    Public Function EsAutomatico(idStep As Integer) As Boolean
        Return ValorCampo_bool(idStep, "Automatico", False)
    End Function

    Public Function EsEntrada(idStep As Integer) As Boolean
        Return ValorCampo_bool(idStep, "Entrada", False)
    End Function

    Public Function EsSalida(idStep As Integer) As Boolean
        Return ValorCampo_bool(idStep, "Salida", False)
    End Function

    ''' <summary>The entry step of a workflow (the first by id); 0 when it has none.</summary>
    Public Function DimeIdStepEntrada(idWF As Integer) As Integer
        ' Only steps flagged Entrada=1 and not cancelled count. ORDER BY IdStep makes the lowest
        ' id win when a workflow has several entry steps.
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT IdStep FROM " & Tabla & " WHERE IdWF=@p0 AND Entrada=1 AND FechaAnulacion IS NULL ORDER BY IdStep", idWF)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return Database.A_Integer(dt.Rows(0)(0))
    End Function

    ''' <summary>The actions of a step, in their order.</summary>
    Public Function DT_Acciones(idStep As Integer) As DataTable
        ' Cancelled actions are left out. Actions that share an Orden come back in IdAccion order,
        ' which is the order EjecutarAcciones walks them in when it is given this table.
        Return __Consulta.Tabla(Database, "SELECT * FROM " & _WF.WF_EvdebexAccion.Tabla & " WHERE IdStep=@p0 AND FechaAnulacion IS NULL ORDER BY Orden,IdAccion", idStep)
    End Function

    Private Function DtSteps(idWF As Integer) As DataTable
        ' Hit-testing, the bounding rectangle and drawing all use this query. Because cancelled
        ' steps are excluded here, they are neither clickable, measured nor drawn.
        Return __Consulta.Tabla(Database, "SELECT IdStep,Nombre,X_cm,Y_cm,R_cm,Entrada,Salida,Automatico FROM " & Tabla & " WHERE IdWF=@p0 AND FechaAnulacion IS NULL", idWF)
    End Function

    Private Shared Function Radio(r As DataRow) As Single
        Dim v As Single = CSng(SL.__DB.__A_Double(r("R_cm")))
        ' A radius of zero or less becomes 1 cm, so every step keeps a circle that can be clicked
        ' and that widens the bounding rectangle.
        Return If(v <= 0, 1.0F, v)
    End Function

    ''' <summary>The step whose circle holds a point of the drawing (in cm); 0 when none.</summary>
    Public Function DimeStepEnCoordenadas_W2D(idWF As Integer, x As Single, y As Single) As Integer
        Dim dt As DataTable = DtSteps(idWF)
        If dt Is Nothing Then Return 0
        For Each r As DataRow In dt.Rows
            ' The point is inside when its squared distance to the centre is at most the squared
            ' radius. For a step at (5,3) with radius 1, the point (5.6,3.8) gives 0.36+0.64=1.00,
            ' so it is a hit. When circles overlap, the first row returned wins.
            Dim dx As Double = x - SL.__DB.__A_Double(r("X_cm")), dy As Double = y - SL.__DB.__A_Double(r("Y_cm"))
            If dx * dx + dy * dy <= Radio(r) * Radio(r) Then Return Database.A_Integer(r("IdStep"))
        Next
        Return 0
    End Function

    ''' <summary>The rectangle (cm) that holds every step of a workflow.</summary>
    Public Function DimeRectanguloWF(idWF As Integer) As RectangleF
        Dim dt As DataTable = DtSteps(idWF)
        ' With no steps, a default 10 by 10 cm box at the origin is returned, so callers never get
        ' an empty rectangle.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return New RectangleF(0, 0, 10, 10)
        ' The bounds start at the extreme Single values so that the first step sets all four of
        ' them.
        Dim x0 As Single = Single.MaxValue, y0 As Single = Single.MaxValue, x1 As Single = Single.MinValue, y1 As Single = Single.MinValue
        For Each r As DataRow In dt.Rows
            Dim x As Single = CSng(SL.__DB.__A_Double(r("X_cm"))), y As Single = CSng(SL.__DB.__A_Double(r("Y_cm"))), rad As Single = Radio(r)
            ' Each circle is widened by its radius. Steps at (2,3) r1 and (8,5) r2 give left 1,
            ' top 2, right 10, bottom 7.
            x0 = Math.Min(x0, x - rad) : y0 = Math.Min(y0, y - rad) : x1 = Math.Max(x1, x + rad) : y1 = Math.Max(y1, y + rad)
        Next
        Return RectangleF.FromLTRB(x0, y0, x1, y1)
    End Function

    ''' <summary>
    ''' Draws the steps of a workflow as circles with their names: green when executed in the run,
    ''' orange when pending, grey otherwise; the selected step with a thick border.
    ''' </summary>
    Public Function Dibujar(dib As SL.Dibujo.__Dibujo, idWF As Integer, idRun As Integer, idStepSeleccionado As Integer) As Boolean
        Dim dt As DataTable = DtSteps(idWF)
        If dt Is Nothing Then Return False
        Dim estados As New Dictionary(Of Integer, Boolean)
        ' With idRun 0 the dictionary stays empty and every step is drawn grey.
        If idRun <> 0 Then
            Dim rs As DataTable = __Consulta.Tabla(Database, "SELECT IdStep,FechaEjecucion FROM " & _WF.WF_RunSep.Tabla & " WHERE IdRun=@p0 AND FechaAnulacion IS NULL", idRun)
            If rs IsNot Nothing Then
                For Each r As DataRow In rs.Rows
                    ' A step counts as executed when its run row has FechaEjecucion. If a step has
                    ' several rows in the run, the last one read decides its state.
                    estados(Database.A_Integer(r("IdStep"))) = Not IsDBNull(r("FechaEjecucion"))
                Next
            End If
        End If
        For Each r As DataRow In dt.Rows
            Dim id As Integer = Database.A_Integer(r("IdStep"))
            Dim color As Color = Color.LightGray
            ' A step with no row in the run stays light grey. A step that has a row is green once
            ' executed and orange while still pending.
            If estados.ContainsKey(id) Then color = If(estados(id), Color.LightGreen, Color.Orange)
            Dim x As Single = CSng(SL.__DB.__A_Double(r("X_cm"))), y As Single = CSng(SL.__DB.__A_Double(r("Y_cm"))), rad As Single = Radio(r)
            Dim xs, ys As Single
            dib.vista.Tr_W2D_SCREEN(x, y, xs, ys)
            Using relleno As New SolidBrush(color), pluma As New Pen(Color.Black, If(id = idStepSeleccionado, 3.0F, 1.0F))
                ' The centre has already been turned into screen coordinates. The radius is in cm,
                ' so it is multiplied by the view's Escala to match.
                SL.Dibujo.DibujaCirculo(dib.superficie, pluma, xs, ys, rad * dib.vista.Escala, relleno)
            End Using
            ' The name starts at the circle's left edge at the height of its centre, given in
            ' drawing coordinates.
            dib.TextoW2D(r("Nombre").ToString, x - rad, y, Brushes.Black)
        Next
        Return True
    End Function

    ''' <summary>Creates a step in a workflow, placed to the right of the selected one. Returns its id, 0 when cancelled.</summary>
    Public Function WinPantallaNuevoStep(idWF As Integer, idStepSeleccionado As Integer) As Integer
        Dim nombre As String = InputBox("Nombre de la tarea", "Nueva tarea").Trim
        ' A blank name cancels. InputBox returns an empty string on Cancel, so that also returns 0
        ' without creating anything.
        If nombre = "" Then Return 0
        Dim x As Double = 0, y As Double = 0
        If idStepSeleccionado <> 0 Then
            ' The new step goes 4 cm to the right of the selected one at the same height. With no
            ' selection it goes at the origin.
            x = SL.__DB.__A_Double(ValorCampo(idStepSeleccionado, "X_cm", False)) + 4
            y = SL.__DB.__A_Double(ValorCampo(idStepSeleccionado, "Y_cm", False))
        End If
        ' New steps get type "Tarea" and a 1 cm radius. Nothing Is returned when the insert fails,
        ' and that gives 0.
        Dim id As Object = Nuevo({"IdWF", "Nombre", "Tipo", "X_cm", "Y_cm", "R_cm"}, {idWF, nombre, "Tarea", x, y, 1})
        If id Is Nothing Then Return 0
        ' Recomputed after every insert, so the workflow's entry and exit flags take the new step
        ' into account.
        _WF.CalcularEntradasYSalidas(idWF)
        Return SL.__DB.__A_Integer(id)
    End Function

End Class
