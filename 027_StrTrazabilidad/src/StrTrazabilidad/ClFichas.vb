' Defines the Fichas master over the UT_Fichas table on the company database, passing its Ficha,
' Nombre and audit column names to the __Maestro base.
Imports NorsaNia
Imports SL.Datos

Namespace StrTrazabilidad
Friend Class ClFichas
    Inherits __Maestro

    Friend Sub New(conexion_ As __Conexion)
        MyBase.New(conexion_, "Fichas", Crear_DD("UT_Fichas", "FCH", "", "Ficha", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 20), "Fichas", 300, __Conexion.BasesDeDatos.Empresa)
        ' These are the default list columns.
        CamposListaDefectoEvdebexMaestro = "Ficha,Nombre,Tipo"
    End Sub
End Class
End Namespace
