Imports SW

Module ModGlobal
    Public StrDb As SW.__DB        ' Acceso a la BD
    Public NombreConexion As String
    Public CadenaConexion As String
    Public TipoConexion As Integer

End Module
