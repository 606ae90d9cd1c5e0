''' <summary>
''' Excel exports (UT_Excelerator): an SQL statement by code and type, written as an Excel
''' workbook (SpreadsheetML) with the rows that meet the condition given when it runs.
''' </summary>
Public Class __Excelerator
    Inherits __Maestro

    Public Sub New(cnx As __Conexion)
        MyBase.New(cnx, "Excelerator", Crear_DD("UT_Excelerator", "EXC", "", "Excelerator", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                               "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), "Excelerator", 0)
    End Sub

    ''' <summary>
    ''' Writes the rows of an export to an Excel file. Without a file name one is asked for. False
    ''' (and the reason in err) when the export does not exist or fails.
    ''' </summary>
    Public Function Ejecutar(codigo As String, condicion As String, archivo As String, Optional abrir As Boolean = False, Optional preguntar As Boolean = True, Optional ByRef err As String = "") As Boolean
        Try
            Dim sql As String = ReemplazaVariablesSql(ValorCampo_s(codigo, "ISql", False))
            If sql.Trim = "" Then Throw New Exception("Excelerator sin instrucción SQL: " & codigo)
            sql = SL.__DB.__SQL.__Select_ColocaCondicion(sql, condicion)
            Dim dt As DataTable = Database.DataTable(sql, Nothing, codigo, True)
            If dt Is Nothing Then Throw New Exception("Error en la instrucción SQL de " & codigo)
            If archivo = "" AndAlso preguntar Then
                Using d As New SaveFileDialog With {.Filter = "Excel|*.xls", .FileName = codigo & ".xls"}
                    If d.ShowDialog() = DialogResult.OK Then archivo = d.FileName
                End Using
            End If
            If archivo = "" Then Throw New Exception("No se ha indicado el archivo")
            IO.File.WriteAllText(archivo, __LibroExcel(dt, DimeNombre(codigo)), Text.Encoding.UTF8)
            If abrir Then Process.Start(archivo)
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>A workbook (SpreadsheetML 2003) with one sheet: the column names and the rows of a table.</summary>
    Public Shared Function __LibroExcel(dt As DataTable, hoja As String) As String
        Dim x As New Text.StringBuilder
        x.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?><?mso-application progid=""Excel.Sheet""?>")
        x.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
        x.Append("<Worksheet ss:Name=""").Append(Net.WebUtility.HtmlEncode(If(hoja = "", "Hoja1", Left(hoja, 31)))).AppendLine("""><Table>")
        x.Append("<Row>")
        For Each c As DataColumn In dt.Columns
            x.Append("<Cell><Data ss:Type=""String"">").Append(Net.WebUtility.HtmlEncode(c.ColumnName)).Append("</Data></Cell>")
        Next
        x.AppendLine("</Row>")
        For Each r As DataRow In dt.Rows
            x.Append("<Row>")
            For Each v As Object In r.ItemArray
                Dim numero As Boolean = TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Short
                Dim texto As String = If(IsDBNull(v) OrElse v Is Nothing, "", If(numero, Convert.ToString(v, Globalization.CultureInfo.InvariantCulture),
                                                                                If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"), v.ToString)))
                x.Append("<Cell><Data ss:Type=""").Append(If(numero, "Number", "String")).Append(""">").Append(Net.WebUtility.HtmlEncode(texto)).Append("</Data></Cell>")
            Next
            x.AppendLine("</Row>")
        Next
        x.AppendLine("</Table></Worksheet></Workbook>")
        Return x.ToString
    End Function

    ''' <summary>Adds a menu entry for each export of a type; choosing one asks for the file and writes it.</summary>
    Public Function CrearMenusExcelerator(tipo As String, menu As ToolStripMenuItem, Optional vaciar As Boolean = True) As Boolean
        If vaciar Then menu.DropDownItems.Clear()
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT Excelerator,Nombre FROM " & Tabla & " WHERE Tipo=@p0 AND FechaAnulacion IS NULL ORDER BY Excelerator", tipo)
        If dt Is Nothing Then Return False
        For Each r As DataRow In dt.Rows
            Dim it As New ToolStripMenuItem(r(0).ToString & ": " & r(1).ToString) With {.Tag = r(0).ToString}
            AddHandler it.Click, Sub(s, e)
                                     Dim err As String = ""
                                     If Not Ejecutar(CStr(DirectCast(s, ToolStripMenuItem).Tag), "", "", True, True, err) AndAlso err <> "" Then SW.Util.DarMensaje(err)
                                 End Sub
            menu.DropDownItems.Add(it)
        Next
        Return True
    End Function

End Class
