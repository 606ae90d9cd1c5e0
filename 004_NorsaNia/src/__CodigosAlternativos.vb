''' <summary>Alternative codes of records of any master (UT_CodigosAlternativos): e.g. the code a customer gives an article.</summary>
Public Class __CodigosAlternativos
    Inherits __Maestro

    Public Sub New(cnx As __Conexion)
        ' There is no code field: rows are found through Valor by master, type and either code.
        MyBase.New(cnx, "CodigosAlternativos", Crear_DD("UT_CodigosAlternativos", "CA", "IdCodigo", "", "CodigoAlternativo", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                       "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Códigos alternativos", 0)
    End Sub

    ''' <summary>
    ''' Goes from alternative to origin: the row holding that alternative code gives its
    ''' CodigoOrigen. CodigoAlternativo below is the same lookup the other way.
    ''' </summary>
    Public Function CodigoOrigen(maestro As String, tipo As String, codAlternativo As String) As String
        Return Valor("CodigoOrigen", "CodigoAlternativo", maestro, tipo, codAlternativo)
    End Function

    Public Function CodigoAlternativo(maestro As String, tipo As String, codOrigen As String) As String
        Return Valor("CodigoAlternativo", "CodigoOrigen", maestro, tipo, codOrigen)
    End Function

    ''' <summary>
    ''' Only non-cancelled rows count, and the first row returned wins when several match. No row,
    ''' or a failed query, gives an empty string.
    ''' </summary>
    Private Function Valor(campo As String, campoDado As String, maestro As String, tipo As String, dado As String) As String
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT " & campo & " FROM " & Tabla & " WHERE Maestro=@p0 AND Tipo=@p1 AND " & campoDado & "=@p2 AND FechaAnulacion IS NULL", maestro, tipo, dado)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return ""
        Return SL.__DB.__A_Texto(dt.Rows(0)(0))
    End Function

End Class
