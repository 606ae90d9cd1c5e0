' Registers table ExpedientesTipos, keyed on TipoExp and named by Nombre, with the base master
' class, and adds no behaviour of its own.
Imports NorsaNia
Imports NorsaNia.__Maestro

Namespace StrTrazabilidad
Class __ExpedientesTipos
    Inherits __Maestro

    Public Sub New(Cnx As __Conexion)
        MyBase.New(Cnx, "ExpedTipos", Crear_DD("ExpedientesTipos", "ExpT", "", "TipoExp", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                          "Observacion", True, 20), "Tipos de expedientes")
    End Sub

End Class
End Namespace
