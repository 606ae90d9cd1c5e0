Namespace StrExtensiones
    Partial Public Module Extensiones

        ''' <summary>
        ''' Number of non-empty lines of a block of text copied from a grid or a spreadsheet, and in
        ''' columnas the largest number of tab-separated values on one line.
        ''' </summary>
        Public Function STR_NumeroLineasTexto(texto As String, Optional ByRef columnas As Integer = 0) As Integer
            columnas = 0
            Dim n As Integer = 0
            For Each linea In If(texto, "").Replace(vbCr, "").Split(CChar(vbLf))
                If linea = "" Then Continue For
                n += 1
                columnas = Math.Max(columnas, linea.Split(CChar(vbTab)).Length)
            Next
            Return n
        End Function

    End Module
End Namespace
