''' <summary>Workflow definitions (WF_Evdebex): name, master ("M_" and its name), trigger, condition and run limit.</summary>
Public Class WorkflowDefinition
    Inherits __Maestro

    ''' <summary>
    ''' Every table and field name is optional; the defaults describe WF_Evdebex, and the master's
    ''' name defaults to the same text as the table.
    ''' </summary>
    Public Sub New(cnx_ As __Conexion, Optional tabla As String = "WF_Evdebex", Optional AliasTabla As String = "DW", Optional campoId As String = "IdWF", Optional CampoCodigo As String = "WF",
                   Optional CampoNombre As String = "Nombre", Optional CampoUsuarioCrea As String = "UsuarioCrea", Optional CampoFechaCrea As String = "FechaCrea",
                   Optional CampoUsuarioAnulacion As String = "UsuarioAnulacion", Optional CampoFechaAnulacion As String = "FechaAnulacion",
                   Optional CampoUsuarioModifica As String = "UsuarioModifica", Optional CampoFechaModifica As String = "FechaModifica",
                   Optional CampoObservaciones As String = "Observaciones", Optional NombreMaestro As String = "WF_Evdebex", Optional campoOrden_ As String = "Orden")
        ' The base master is always built on the principal database slot, with "Workflows" as its
        ' description, whichever database the caller might use for other masters.
        MyBase.New(cnx_, NombreMaestro, Crear_DD(tabla, AliasTabla, campoId, CampoCodigo, CampoNombre, CampoUsuarioCrea, CampoFechaCrea, CampoUsuarioModifica, CampoFechaModifica,
                                                 CampoUsuarioAnulacion, CampoFechaAnulacion, CampoObservaciones, True, 15), "Workflows", 0, __Conexion.BasesDeDatos.Principal)
        CampoOrden = campoOrden_
        ' Set after the base constructor has run, so this master works with UsarWorkflows off
        ' whatever the base set.
        UsarWorkflows = False
    End Sub

End Class
