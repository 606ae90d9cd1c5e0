Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions

Namespace StrExtensiones
    Partial Public Module Extensiones

        ''' <summary>RegEx_Extraer with regular-expression options (022 reads a field's pattern ignoring case).</summary>
        <Extension()>
        Public Function RegEx_Extraer(texto As String, patron As String, opciones As RegexOptions) As String
            If texto Is Nothing Then Return ""
            Dim m = Regex.Match(texto, patron, opciones)
            If Not m.Success Then Return ""
            If m.Groups.Count > 1 Then Return m.Groups(1).Value
            Return m.Value
        End Function

    End Module
End Namespace
