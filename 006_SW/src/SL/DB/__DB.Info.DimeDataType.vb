Namespace SL

    Partial Public Class __DB

        Partial Public Class __Info

            ''' <summary>
            ''' The basic type (text, number, date, logical) of a column of a table, for the callers
            ''' that format a value by it (NorsaNia's __Maestro.Condicion). False when the column is
            ''' not found.
            ''' </summary>
            Public Function DimeDataType(tabla As String, campo As String, ByRef tipo As SL.Datos.TiposBasicos, Optional ByRef longitud As Integer = 0, Optional dtSchema As DataTable = Nothing,
                                         Optional ByRef descripcion As String = "", Optional ByRef decimales As Integer = 0, Optional ByRef precision As Integer = 0,
                                         Optional ByRef noNulo As Boolean = False, Optional ByRef clavePrimaria As Boolean = False, Optional ByRef autoIncremento As Boolean = False,
                                         Optional ByRef requerido As Boolean = False) As Boolean
                Dim tipoSql As String = ""
                If Not DimeDataType(tabla, campo, tipoSql, longitud, dtSchema, descripcion, decimales, precision, noNulo, clavePrimaria, autoIncremento, requerido) Then Return False
                tipo = __TipoBasico(__DimeDataTypeDadoTipoCampo(tipoSql))
                Return True
            End Function

        End Class

    End Class

End Namespace
