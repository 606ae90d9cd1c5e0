''' <summary>The arrows between steps of the workflows (WF_EvdebexJoin); Valor names the branch of a decision.</summary>
Public Class __WF_EvdebexJoin
    Inherits __Maestro

    Private ReadOnly _WF As WorkflowManager

    Sub New(wf_ As WorkflowManager, Optional tabla As String = "WF_EvdebexJoin", Optional AliasTabla As String = "DJ", Optional campoId As String = "IdJoin",
            Optional CampoUsuarioCrea As String = "UsuarioCrea", Optional CampoFechaCrea As String = "FechaCrea",
            Optional CampoUsuarioModifica As String = "UsuarioModifica", Optional CampoFechaModifica As String = "FechaModifica", Optional NombreMaestro As String = "WF_EvdebexJoin")
        MyBase.New(wf_.Conexion, NombreMaestro, Crear_DD(tabla, AliasTabla, campoId, "", "Valor", CampoUsuarioCrea, CampoFechaCrea, CampoUsuarioModifica, CampoFechaModifica,
                                                        "", "", "", True, 0), "Flechas de workflows", 0, __Conexion.BasesDeDatos.Principal)
        _WF = wf_
        CampoOrden = "Orden"
        UsarWorkflows = False
    End Sub

    ''' <summary>The steps that follow a step (one row per arrow, IdStepFin first).</summary>
    Public Function DT_IdStepHijos(idStep As Integer) As DataTable
        Return __Consulta.Tabla(Database, "SELECT IdStepFin,Valor FROM " & Tabla & " WHERE IdStepIni=@p0 ORDER BY Orden,IdJoin", idStep)
    End Function

    ''' <summary>The step an arrow named valor leads to from a step; 0 when there is no such arrow.</summary>
    Public Function DimeIdStepFin(idStepIni As Integer, valor As String) As Integer
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT IdStepFin FROM " & Tabla & " WHERE IdStepIni=@p0 AND Valor=@p1", idStepIni, valor)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return Database.A_Integer(dt.Rows(0)(0))
    End Function

    ''' <summary>Draws the arrows of a workflow between the centres of their steps, with their names.</summary>
    Public Function Dibujar(dib As SL.Dibujo.__Dibujo, idWF As Integer) As Boolean
        Dim t As String = _WF.WF_EvdebexStep.Tabla
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT J.Valor,I.X_cm XI,I.Y_cm YI,F.X_cm XF,F.Y_cm YF FROM " & Tabla & " J" &
                                                         " JOIN " & t & " I ON I.IdStep=J.IdStepIni JOIN " & t & " F ON F.IdStep=J.IdStepFin WHERE I.IdWF=@p0", idWF)
        If dt Is Nothing Then Return False
        For Each r As DataRow In dt.Rows
            Dim xi As Single = CSng(SL.__DB.__A_Double(r("XI"))), yi As Single = CSng(SL.__DB.__A_Double(r("YI")))
            Dim xf As Single = CSng(SL.__DB.__A_Double(r("XF"))), yf As Single = CSng(SL.__DB.__A_Double(r("YF")))
            Dim x1, y1, x2, y2 As Single
            dib.vista.Tr_W2D_SCREEN(xi, yi, x1, y1)
            dib.vista.Tr_W2D_SCREEN(xf, yf, x2, y2)
            Using pluma As New Pen(Color.DarkBlue, 2)
                SL.Dibujo.DibujaFlecha(dib.superficie, pluma, x1, y1, x2, y2, 10, SL.__DB.__A_Texto(r("Valor")), dib.fuenteDefecto)
            End Using
        Next
        Return True
    End Function

End Class
