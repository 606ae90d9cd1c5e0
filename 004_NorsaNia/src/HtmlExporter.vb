''' <summary>
''' Writes a list as an HTML page: a title and a table of the rows, between the "Cabecera" and "Pie"
''' variables of an HTML template (UT_HtmlVar) when one is given.
''' </summary>
Public Class HtmlExporter

    Private ReadOnly _conexion As __Conexion

    Public Sub New(conexion As __Conexion)
        _conexion = conexion
    End Sub

    Public Function Exportar(titulo As String, dt As DataTable, archivo As String, Optional plantilla As String = "") As Boolean
        Dim vars As New Dictionary(Of String, String)
        If plantilla <> "" Then vars = New __HtmlVar(_conexion).Valores(plantilla)
        Dim h As New Text.StringBuilder("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>")
        h.Append(Net.WebUtility.HtmlEncode(titulo)).AppendLine("</title></head><body>")
        If vars.ContainsKey("Cabecera") Then h.AppendLine(vars("Cabecera"))
        h.Append("<h1>").Append(Net.WebUtility.HtmlEncode(titulo)).AppendLine("</h1><table border=""1""><tr>")
        For Each c As DataColumn In dt.Columns
            h.Append("<th>").Append(Net.WebUtility.HtmlEncode(c.ColumnName)).Append("</th>")
        Next
        h.AppendLine("</tr>")
        For Each r As DataRow In dt.Rows
            h.Append("<tr>")
            For Each v As Object In r.ItemArray
                h.Append("<td>").Append(Net.WebUtility.HtmlEncode(SL.__DB.__A_Texto(v))).Append("</td>")
            Next
            h.AppendLine("</tr>")
        Next
        h.AppendLine("</table>")
        If vars.ContainsKey("Pie") Then h.AppendLine(vars("Pie"))
        h.AppendLine("</body></html>")
        IO.File.WriteAllText(archivo, h.ToString, Text.Encoding.UTF8)
        Return True
    End Function

End Class
