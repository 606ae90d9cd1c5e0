''' <summary>Variables of templates: a master keyed by template and variable, with their description and value.</summary>
Public Class __Variables
    Inherits __Maestro

    Public Sub New(cnx As __Conexion, nombre As String, tabla As String, aliasTabla As String, campoPlantilla As String, campoVariable As String)
        MyBase.New(cnx, nombre, Crear_DD(tabla, aliasTabla, "", campoPlantilla & "," & campoVariable, "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                        "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 50), nombre, 0)
    End Sub

    ''' <summary>The values of the variables of a template, by variable name.</summary>
    Public Function Valores(plantilla As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim campos() As String = CamposCodigo
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT * FROM " & Tabla & " WHERE " & campos(0) & "=@p0", plantilla)
        If dt IsNot Nothing Then
            For Each r As DataRow In dt.Rows
                d(SL.__DB.__A_Texto(r(campos(1)))) = If(dt.Columns.Contains("Valor"), SL.__DB.__A_Texto(r("Valor")), "")
            Next
        End If
        Return d
    End Function

End Class
