''' <summary>
''' Maintains the ZX_Campos table through the __Maestro base, on the connection of the given
''' __TextExtractor; other code addresses its rows by "plantilla,campo" codes.
''' </summary>
Public Class __Campos
    Inherits NorsaNia.__Maestro
    Sub New(te_ As __TextExtractor)
        MyBase.New(te_.Cnx, "ZX_Campos", NorsaNia.__Maestro.Crear_DD("ZX_Campos", "C", "", "Plantilla,Campo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "Campos")
    End Sub
End Class
