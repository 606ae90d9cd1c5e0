Partial Public Class __Maestro

    ''' <summary>
    ''' The condition of a code; with colocarAlias each field carries the table's alias (a filter),
    ''' without it none (a delete, or a count in another table with the same key fields).
    ''' </summary>
    Public ReadOnly Property Condicion(codigo As String, colocarAlias As Boolean) As String
        Get
            Return Condicion(codigo, If(colocarAlias, AliasTabla(True), ""))
        End Get
    End Property

End Class
