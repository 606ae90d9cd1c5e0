Namespace SW

    ''' <summary>The database connection of the windows layer: SL.__DB plus the members that fill or open windows. Errors are shown with SW.Util.MostrarError.</summary>
    Partial Public Class __DB
        Inherits SL.__DB

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(tipo As TiposConexion, cadena As String, Optional nombre As String = "", Optional diccionario As SW.__Diccionario = Nothing,
                       Optional usuario As String = "", Optional password As String = "", Optional commandTimeout As Integer = 30, Optional empresa As String = "")
            MyBase.New(tipo, cadena, nombre, diccionario, usuario, password, commandTimeout, empresa)
        End Sub

        Protected Overrides Sub MostrarErrorSql(ex As Exception, sql As String)
            MyBase.MostrarErrorSql(ex, sql)
            SW.Util.MostrarError(ex, sql)
        End Sub

    End Class

End Namespace
