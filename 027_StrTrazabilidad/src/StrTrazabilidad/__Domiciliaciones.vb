' Registers table TB_Domiciliaciones, keyed on Id, with the base master class through the given
' connection, and adds no behaviour of its own.
Imports NorsaNia

Namespace StrTrazabilidad
Class __Domiciliaciones
    Inherits __Maestro

    Public Sub New(Cnx As __Conexion)
        MyBase.New(Cnx, "Domiciliaciones", Crear_DD("TB_Domiciliaciones", "Dom", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                          "Observacion", True, 0), "Domiciliaciones")

    End Sub

End Class

End Namespace
