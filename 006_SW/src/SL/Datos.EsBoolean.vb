Namespace SL
    Partial Public Class Datos

        ''' <summary>
        ''' Whether a data type name (as the dictionary and schemas write it) is a true/false type.
        ''' </summary>
        Public Shared Function EsBoolean(tipo As String) As Boolean
            Dim t = (If(tipo, "")).ToUpper
            Return t.Contains("BIT") OrElse t.Contains("BOOL") OrElse t.Contains("LOGIC")
        End Function

        ''' <summary>
        ''' SQL type name for a data type name such as "datetime", "int" or "varchar".
        ''' </summary>
        Public Shared Function TipoSqlDadoDataType(tipo As String, Optional longitud As Integer = 0, Optional precision As Integer = 0,
                                                   Optional decimales As Integer = 0, Optional usarTiposOracle As Boolean = False,
                                                   Optional ByRef tipoBasico As TiposBasicos = TiposBasicos.Ninguno) As String
            Return TipoSqlDadoDataType(SL.__DB.__Info.__DimeDataTypeDadoTipoCampo(tipo), longitud, precision, decimales, usarTiposOracle, tipoBasico)
        End Function

    End Class
End Namespace
