''' <summary>Runs of the workflows on master records (WF_Run): start, end, entry and exit tasks and result.</summary>
Public Class __WF_Run
    Inherits __Maestro

    Public Enum Estados
        Todos
        NoIniciado
        Iniciado
        Finalizado
    End Enum

    Private ReadOnly _WF As WorkflowManager

    Sub New(wf_ As WorkflowManager, Optional tabla As String = "WF_Run", Optional AliasTabla As String = "RW", Optional campoId As String = "IdRun", Optional CampoCodigo As String = "",
            Optional CampoNombre As String = "", Optional CampoUsuarioCrea As String = "UsuarioCrea", Optional CampoFechaCrea As String = "FechaCrea",
            Optional CampoUsuarioAnulacion As String = "UsuarioAnulacion", Optional CampoFechaAnulacion As String = "FechaAnulacion",
            Optional CampoUsuarioModifica As String = "UsuarioModifica", Optional CampoFechaModifica As String = "FechaModifica",
            Optional CampoObservaciones As String = "Observaciones", Optional NombreMaestro As String = "WF_Run")
        MyBase.New(wf_.Conexion, NombreMaestro, Crear_DD(tabla, AliasTabla, campoId, CampoCodigo, CampoNombre, CampoUsuarioCrea, CampoFechaCrea, CampoUsuarioModifica, CampoFechaModifica,
                                                        CampoUsuarioAnulacion, CampoFechaAnulacion, CampoObservaciones, True, 0), "Ejecuciones de workflows", 0, __Conexion.BasesDeDatos.Principal)
        _WF = wf_
        UsarWorkflows = False
    End Sub

    ''' <summary>Whether a record meets an SQL condition written with its fields as {Campo}; an empty condition always holds.</summary>
    Public Function CumpleCondicion(drMaestro As DataRow, condicion As String) As Boolean
        If String.IsNullOrWhiteSpace(condicion) Then Return True
        If drMaestro Is Nothing Then Return False
        Return Database.ValidarCondicionExpresionSql(Conexion.Eventos_P.ReemplazaCamposRegistro(condicion, drMaestro))
    End Function

    Public Function CumpleCondicion(maestro As __Maestro, idRegistro As Integer, codRegistro As String, condicion As String) As Boolean
        If String.IsNullOrWhiteSpace(condicion) Then Return True
        Return CumpleCondicion(maestro.DataRow(idRegistro, codRegistro), condicion)
    End Function

    ''' <summary>Condition on WF_Run that finds the runs of a record ("" when no record is given).</summary>
    Public Function DimeCondicionSqlRegistro(idRegistro As Integer, codRegistro As String, Optional aliasTabla As String = "") As String
        Dim a As String = If(aliasTabla = "", "", aliasTabla & ".")
        If idRegistro <> 0 Then Return a & "IdRegistro=" & idRegistro
        If codRegistro <> "" Then Return a & "CodRegistro=" & Database.SQL.PonComillas(codRegistro)
        Return ""
    End Function

    ''' <summary>How many runs of a workflow a record has: all of them, or only those not finished.</summary>
    Public Function DimeNumeroEjecuciones(idWF As Integer, idRegistro As Integer, codRegistro As String, soloEnCurso As Boolean) As Integer
        Dim sql As String = "SELECT COUNT(*) FROM " & Tabla & " WHERE IdWF=@p0 AND FechaAnulacion IS NULL AND " & If(idRegistro <> 0, "IdRegistro=@p1", "CodRegistro=@p2")
        If soloEnCurso Then sql &= " AND FechaFin IS NULL"
        Dim dt As DataTable = __Consulta.Tabla(Database, sql, idWF, idRegistro, codRegistro)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return Database.A_Integer(dt.Rows(0)(0))
    End Function

    Public Function RunFinalizado(idRun As Integer) As Boolean
        If idRun = 0 Then Return False
        Return IsDate(ValorCampo(idRun, "FechaFin", False))
    End Function

    ''' <summary>
    ''' Starts a workflow on a record: the run and its first task (run at once when automatic).
    ''' idRunStep receives the first task. With comprobarMaxEjec a workflow at its run limit is
    ''' not started.
    ''' </summary>
    Public Function IniciarWF(idWf As Integer, idRegistro As Integer, codRegistro As String, ByRef idRunStep As Integer, Optional comprobarMaxEjec As Boolean = False) As Boolean
        If comprobarMaxEjec Then
            Dim maxEjec As Integer = Database.A_Integer(_WF.WF_Evdebex.ValorCampo(idWf, "MaxEjec", False))
            If maxEjec <> 0 AndAlso DimeNumeroEjecuciones(idWf, idRegistro, codRegistro, maxEjec < 0) >= Math.Abs(maxEjec) Then Return False
        End If
        Dim idRun As Object = Nuevo({"IdWF", "IdRegistro", "CodRegistro", "FechaIni"}, {idWf, idRegistro, codRegistro, Now})
        If idRun Is Nothing Then Return False
        idRunStep = _WF.WF_RunSep.CrearPrimeraTarea(CInt(idRun))
        Actualizar(CInt(idRun), {"IdRunStepEntrada"}, {idRunStep}, Nothing, "", False, True, False)
        Return idRunStep <> 0
    End Function

    ''' <summary>The master of a workflow by the name kept in WF_Evdebex.Maestro ("M_" and its name).</summary>
    Public Function DimeMaestro(nombreMaestro As String) As __Maestro
        If nombreMaestro.StartsWith("M_") Then nombreMaestro = nombreMaestro.Substring(2)
        Return Conexion.DimeMaestro(nombreMaestro)
    End Function

End Class
