Imports NorsaNia
''' <summary>
''' Master for the Arboles table. It opens on the connection of the __Auth passed in, on its system
''' database as Ramas (whose menu query joins S_Arboles), and keeps that __Auth.
''' </summary>
Public Class __Arboles
    Inherits __Maestro
    Private _Auth As __Auth
    Sub New(auth_ As __Auth)
        MyBase.New(auth_.Conexion, "Arboles", __Maestro.Crear_DD("S_Arboles", "AR", "IdArbol", Nombre:="Nombre"), "Árboles", 0, __Conexion.BasesDeDatos.Superior)
        _Auth = auth_
    End Sub
End Class

''' <summary>
''' Master for the Entornos table, built the same way as __Arboles.
''' </summary>
Public Class __Entornos
    Inherits __Maestro
    Private _Auth As __Auth
    Sub New(auth_ As __Auth)
        MyBase.New(auth_.Conexion, "Entornos", __Maestro.Crear_DD("S_Entornos", "EN", "IdEntorno", "Entorno", "Nombre", MaxLen:=20), "Entornos", 300)
        _Auth = auth_
    End Sub
End Class
