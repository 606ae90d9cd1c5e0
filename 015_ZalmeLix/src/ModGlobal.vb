Imports StrL
Friend Module ModGlobal
    Public StrW As WS_STR.WS_StrDatos
    Public _CadenaConexion As String = "database=STR;server=localhost;user=STR;password=<password>;"
    ''' <summary>
    ''' Month comes before day, and HH gives a 24-hour clock.
    ''' </summary>
    Public _FormatoFecha As String = "MM/dd/yyyy HH:mm:ss"
    Public _DelimitadorFecha As String = "'"
End Module
