''' <summary>
''' Tasks on records of masters (UT_Tareas): an SQL statement to run on a record at a planned date
''' (e.g. a price change that takes effect later). Pending tasks are those not yet run; they run
''' when their date has arrived.
''' </summary>
Public Class __Tarea
    Inherits __Maestro

    Public Enum Activaciones
        Manual
        Automatica
    End Enum

    Public Sub New(cnx As __Conexion)
        MyBase.New(cnx, "Tareas", Crear_DD("UT_Tareas", "TA", "IdTarea", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                          "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Tareas", 0)
    End Sub

    Private Function SqlPendientes(campos As String, soloVencidas As Boolean, conMaestro As Boolean) As String
        Dim sql As String = "SELECT " & campos & " FROM " & Tabla & " WHERE FechaEjecucion IS NULL AND FechaAnulacion IS NULL AND Activacion=@p0"
        If soloVencidas Then sql &= " AND FechaPrevista<=@p1"
        If conMaestro Then sql &= " AND Maestro=@p2"
        Return sql
    End Function

    Public Function NumeroTareasPendientes(activacion As Activaciones, Optional soloVencidas As Boolean = False, Optional maestro As String = "") As Integer
        Dim dt As DataTable = __Consulta.Tabla(Database, SqlPendientes("COUNT(*)", soloVencidas, maestro <> ""), activacion.ToString, Now, maestro)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return SL.__DB.__A_Integer(dt.Rows(0)(0))
    End Function

    ''' <summary>Runs the pending tasks of an activation (only those already due when soloVencidas). Returns how many ran.</summary>
    Public Function EjecutarTareas(activacion As Activaciones, Optional soloVencidas As Boolean = True, Optional maestro As String = "") As Integer
        Dim dt As DataTable = __Consulta.Tabla(Database, SqlPendientes("IdTarea,Accion", soloVencidas, maestro <> "") & " ORDER BY FechaPrevista", activacion.ToString, Now, maestro)
        If dt Is Nothing Then Return 0
        Dim n As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim id As Integer = SL.__DB.__A_Integer(r("IdTarea"))
            Dim accion As String = SL.__DB.__A_Texto(r("Accion"))
            Dim ok As Boolean = accion.Trim = "" OrElse Database.EjecutarSql(accion, False) >= 0
            Actualizar(id, {"FechaEjecucion", "Resultado"}, {Now, If(ok, "OK", "KO")}, Nothing, "", False, True, True)
            If ok Then n += 1
        Next
        Return n
    End Function

    ''' <summary>Opens the list of tasks (only the pending ones when soloPendientes).</summary>
    Public Function WinPantallaGestorTareas(Optional soloPendientes As Boolean = True, Optional maestro As String = "", Optional formPadre As Form = Nothing) As Form
        Dim filtro As String = If(soloPendientes, "FechaEjecucion IS NULL", "")
        If maestro <> "" Then filtro &= If(filtro = "", "", " AND ") & "Maestro=" & Database.SQL.PonComillas(maestro)
        Return WinPantallaMaestro(formPadre, filtro)
    End Function

End Class
