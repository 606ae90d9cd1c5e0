' Binds the RamasRol table on the Superior database to the __Maestro base, so every operation
' comes from that base. The __Roles and __Ramas deletes reach it through _Auth.RamasRol.
Imports NorsaNia

Public Class __RamasRol
  Inherits __Maestro

#Region "DECLARACIONES"

  Private _Auth As StrAuth.__Auth

#Region "Contructors"
  Public Sub New(auth_ As StrAuth.__Auth)
    MyBase.New(auth_.Conexion, "RamasRol",
               Crear_DD("S_RamasRol", "RR", "", "IdRol,IdRama", "Nombre",
                        "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                        "Observacion",
                        False, 20),
                        "Ramas Rol", 0, __Conexion.BasesDeDatos.Superior)

    _Auth = auth_
  End Sub

#End Region

#End Region

End Class
