' Ties the Razas master to the MV_Razas table through the inherited master class, naming its key,
' description, audit and observation columns, and keeps the core it was built from.
Imports SW
Imports StrLib
Imports NorsaNia

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __MatV
            Public Class __Razas
                Inherits __Maestro

                Dim _core As __Core

                Public Sub New(ByVal core_ As __Core)
                    MyBase.New(core_.Conexion, "Razas", __Maestro.Crear_DD("MV_Razas", "RZ", "", "Raza", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 4))
                    ' _core keeps the same core_ whose Conexion the base class received.
                    _core = core_
                End Sub
            End Class

        End Class
    End Class

End Class
