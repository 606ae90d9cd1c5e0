' Master for the PerfilesEntorno table over the connection of the given __Auth, which it keeps.
Imports NorsaNia

Public Class __PerfilesEntorno
    Inherits __Maestro
    Private _Auth As __Auth
    Sub New(auth_ As __Auth)
        MyBase.New(auth_.Conexion, "PerfilesEntorno", __Maestro.Crear_DD("S_PerfilesEntorno", "PE", "IdPerfilEntorno", "IdAplicacion,IdEntorno"), "PerfilesEntorno")
        _Auth = auth_
    End Sub
End Class
