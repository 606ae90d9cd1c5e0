' Master for the per-process variable definitions (UT_ProcesoArchivosVar).
' __UtilidadProcesoArchivos.Variables reads its rows, and that class's Variables button opens its
' screen.
Imports NorsaNia

Namespace StrTrazabilidad
Friend Class __UtilidadProcesoArchivosVariables
    Inherits NorsaNia.__Maestro
    Public Sub New(Cnx As __Conexion)
        MyBase.New(Cnx, "ProcesoArchivosVar", Crear_DD("UT_ProcesoArchivosVar", "UPAV", "", "Proceso,Variable", "Nombre", "UsuarioCrea", "FechaCrea", _
                    "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True), "Variables")
    End Sub

End Class
End Namespace
