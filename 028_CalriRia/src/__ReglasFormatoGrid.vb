''' <summary>
''' The format rules of the grids (UT_ReglasGrid, read by XtraGridManager.CargarReglasFormatos)
''' as a master, so they can be kept from the tools menu.
''' </summary>
Public Class __ReglasFormatoGrid
    Inherits NorsaNia.__Maestro

    Public Sub New(cnx As NorsaNia.__Conexion)
        MyBase.New(cnx, "ReglasFormatoGrid", Crear_DD("UT_ReglasGrid", "URG", "", "TipoLista,CodLista,Regla", "Expresion"),
                   "Reglas de formato de grids", 0, NorsaNia.__Conexion.BasesDeDatos.Empresa)
    End Sub

End Class
