' What 027 calls: filling the list of a query under the list type and code whose
' layout and formats apply (TipoLista, CodigoLista).
Partial Public Class XtraGridManager

    Public Function RellenaLista(tipoLista_ As String, codigoLista_ As String, instruccionSql As String) As Boolean
        TipoLista = tipoLista_
        CodigoLista = codigoLista_
        Return RellenaLista(instruccionSql)
    End Function

End Class
