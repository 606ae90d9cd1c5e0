''' <summary>
''' Actions of the workflow steps (WF_EvdebexAccion): SQL run in order when a task is executed,
''' with the fields of the master's record written as {Campo}. An action that is a SELECT gives
''' the task's result (its first value): the branch to follow from a decision step, or CANCEL.
''' An action whose condition does not hold for the record is skipped.
''' </summary>
Public Class __WF_EvdebexAccion
    Inherits __Maestro

    Private ReadOnly _WF As WorkflowManager

    Sub New(wf_ As WorkflowManager, Optional tabla As String = "WF_EvdebexAccion", Optional AliasTabla As String = "DA", Optional campoId As String = "IdAccion", Optional CampoCodigo As String = "",
            Optional CampoNombre As String = "Nombre", Optional CampoUsuarioCrea As String = "UsuarioCrea", Optional CampoFechaCrea As String = "FechaCrea",
            Optional CampoUsuarioAnulacion As String = "UsuarioAnulacion", Optional CampoFechaAnulacion As String = "FechaAnulacion",
            Optional CampoUsuarioModifica As String = "UsuarioModifica", Optional CampoFechaModifica As String = "FechaModifica",
            Optional CampoObservaciones As String = "Observaciones", Optional NombreMaestro As String = "WF_EvdebexAccion")
        MyBase.New(wf_.Conexion, NombreMaestro, Crear_DD(tabla, AliasTabla, campoId, CampoCodigo, CampoNombre, CampoUsuarioCrea, CampoFechaCrea, CampoUsuarioModifica, CampoFechaModifica,
                                                        CampoUsuarioAnulacion, CampoFechaAnulacion, CampoObservaciones, True, 0), "Acciones de workflows", 0, __Conexion.BasesDeDatos.Principal)
        _WF = wf_
        CampoOrden = "Orden"
        UsarWorkflows = False
    End Sub

    ''' <summary>
    ''' Runs the actions for a record. Returns the result of the last SELECT action ("" when none);
    ''' detalle receives one line per action run.
    ''' </summary>
    Public Function EjecutarAcciones(dt As DataTable, drMaestro As DataRow, Optional ByRef detalle As String = "", Optional ByRef idStepFinSeleccionado As Integer = 0) As String
        Dim resultado As String = ""
        If dt Is Nothing Then Return resultado
        Dim ev As __Eventos = Conexion.Eventos_P
        For Each a As DataRow In dt.Rows
            Dim condicion As String = ev.ReemplazaCamposRegistro(SL.__DB.__A_Texto(a("Condicion")), drMaestro)
            If condicion.Trim <> "" AndAlso Not Database.ValidarCondicionExpresionSql(condicion) Then Continue For
            Dim sql As String = ev.ReemplazaCamposRegistro(SL.__DB.__A_Texto(a("Accion")), drMaestro).Trim
            If sql = "" Then Continue For
            Dim linea As String
            If sql.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then
                resultado = Database.DimeValorCampo(sql).Trim
                linea = resultado
            Else
                linea = Database.EjecutarSql(sql, True).ToString & " registros"
            End If
            detalle &= If(detalle = "", "", vbCrLf) & SL.__DB.__A_Texto(a("Nombre")) & ": " & linea
        Next
        Return resultado
    End Function

End Class
