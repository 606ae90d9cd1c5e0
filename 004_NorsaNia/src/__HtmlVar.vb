' Binds __Variables to a connection with fixed string arguments and "Orden" as CampoOrden.
Imports DorraLor

Public Class __HtmlVar
    Inherits __Variables
    Public Sub New(ByVal conexion As __Conexion)
        MyBase.New(conexion, "HtmlVar", "UT_HtmlVar", "HV", "Plantilla", "Variable")
        CampoOrden = "Orden"
    End Sub
End Class
