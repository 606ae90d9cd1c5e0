' What 027 calls: the value of a column of the row in focus (Nothing: its first
' column, the row's code), "" when no row is in focus.
Partial Public Class XtraGridManager

    Public Function Actual(columna As Object) As String
        Dim dr As DataRow = FilaActual()
        If dr Is Nothing Then Return ""
        If columna Is Nothing Then Return dr(0).ToString
        If TypeOf columna Is Integer Then Return dr(CInt(columna)).ToString
        Return dr(columna.ToString).ToString
    End Function

End Class
