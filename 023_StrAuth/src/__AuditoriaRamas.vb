Imports NorsaNia

''' <summary>
''' Master for the AuditoriaRamas table, using the connection of the given __Auth (its system database, as Ramas).
''' </summary>
Public Class __AuditoriaRamas
    Inherits __Maestro
    Private _Auth As __Auth
    Sub New(auth_ As __Auth)
        MyBase.New(auth_.Conexion, "AuditoriaRamas", __Maestro.Crear_DD("S_AuditoriaRamas", "AUR", "IdAuditoriaRama"), "AuditoriaRamas", 0, __Conexion.BasesDeDatos.Superior)
        _Auth = auth_

    End Sub
End Class
