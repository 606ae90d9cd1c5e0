''' <summary>
''' A database of the connection by its name, the NombreConexion of the settings (024
''' ValroLio's main window shows the server and database of the one it names).
''' </summary>
Partial Public Class __Conexion

    ''' <summary>The database whose CnxNombre is nombre (any case); Nothing when none is.</summary>
    Public ReadOnly Property Db(nombre As String) As SW.__DB
        Get
            Return _dbs.Values.FirstOrDefault(Function(d) String.Equals(d.CnxNombre, nombre, StringComparison.OrdinalIgnoreCase))
        End Get
    End Property

End Class
