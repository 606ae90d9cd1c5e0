Imports System.Globalization
Imports System.Text

Namespace SL
''' <summary>
''' Text and data helpers shared by every part: pieces of delimited text (VCad), placeholders
''' filled from a row, text/table conversions and the basic data types of a column.
''' </summary>
Partial Public Class Datos

    ''' <summary>
    ''' Basic type of a column or value. Several names stand for the same kind, as the callers
    ''' use them.
    ''' </summary>
    Public Enum TiposBasicos
        Ninguno = 0
        Texto = 1
        Text = 1
        [String] = 1
        tTexto = 1
        Numerico = 2
        Numero = 2
        tNumerico = 2
        double_ = 2
        Fecha = 3
        [Date] = 3
        Logico = 4
        Bool = 4
        Booleano = 4
        tLogico = 4
        Hora = 5
        Time = 5
        TextUnicode = 6
        LogicoII = 7
        [Long] = 8
    End Enum

    ''' <summary>
    ''' Returns the text before the first separador and removes it, with the separador, from
    ''' texto. When separador is absent the whole text is returned and texto becomes "". An empty
    ''' separador means a tab when texto holds one (a picker's "code<Tab>name"), else a space, so
    ''' "A1  Name" gives "A1".
    ''' </summary>
    Public Shared Function VCad(ByRef texto As String, Optional separador As String = " ") As String
        If texto Is Nothing Then texto = ""
        If String.IsNullOrEmpty(separador) Then separador = If(texto.Contains(vbTab), vbTab, " ")
        Dim p As Integer = texto.IndexOf(separador, StringComparison.Ordinal)
        Dim r As String
        If p < 0 Then
            r = texto
            texto = ""
        Else
            r = texto.Substring(0, p)
            texto = texto.Substring(p + separador.Length)
        End If
        Return r
    End Function

    ''' <summary>
    ''' Like VCad from the right: returns the text after the last separador and leaves the rest
    ''' in texto.
    ''' </summary>
    Public Shared Function VCadR(ByRef texto As String, Optional separador As String = " ") As String
        If texto Is Nothing Then texto = ""
        If String.IsNullOrEmpty(separador) Then separador = " "
        Dim p As Integer = texto.LastIndexOf(separador, StringComparison.Ordinal)
        Dim r As String
        If p < 0 Then
            r = texto
            texto = ""
        Else
            r = texto.Substring(p + separador.Length)
            texto = texto.Substring(0, p)
        End If
        Return r
    End Function

    ''' <summary>
    ''' Replaces each prefijo &amp; COLUMN &amp; sufijo in texto with that column's value in the
    ''' row (or the first row of a table). Dates keep their time only when they have one. With
    ''' formatoSql the values go in as SQL literals. Unknown names are left as they are. Without a
    ''' sufijo, a prefijo that opens a brace ("{Snmp:") is closed by "}", any other by itself.
    ''' </summary>
    Public Shared Function ReemplazarCamposEntreTexto(ByRef texto As String, datos As Object,
                                                      Optional tipoConexion As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SqlServer,
                                                      Optional prefijo As String = "##", Optional sufijo As String = Nothing,
                                                      Optional formatoSql As Boolean = False) As Boolean
        If texto Is Nothing Then texto = ""
        If sufijo Is Nothing Then sufijo = If(prefijo.StartsWith("{"), "}", prefijo)
        Dim dr As DataRow = Nothing
        If TypeOf datos Is DataRow Then
            dr = CType(datos, DataRow)
        ElseIf TypeOf datos Is DataTable AndAlso CType(datos, DataTable).Rows.Count > 0 Then
            dr = CType(datos, DataTable).Rows(0)
        End If
        If dr Is Nothing Then Return True
        For Each col As DataColumn In dr.Table.Columns
            Dim clave As String = prefijo & col.ColumnName & sufijo
            If texto.IndexOf(clave, StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
            Dim v As Object = dr(col)
            Dim s As String
            If formatoSql Then
                s = ValorSql(v)
            ElseIf v Is DBNull.Value OrElse v Is Nothing Then
                s = ""
            ElseIf TypeOf v Is Date Then
                s = If(Fecha.TieneHora(CDate(v)), CDate(v).ToString("G"), CDate(v).ToString("d"))
            Else
                s = v.ToString
            End If
            texto = Strings.Replace(texto, clave, s, 1, -1, CompareMethod.Text)
        Next
        Return True
    End Function

    Private Shared Function ValorSql(v As Object) As String
        If v Is Nothing OrElse v Is DBNull.Value Then Return "NULL"
        If TypeOf v Is Date Then Return "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        If __Tipos.__EsNumerico(v.GetType) Then Return Convert.ToString(v, CultureInfo.InvariantCulture)
        Return "'" & v.ToString.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Builds a table from text: rows split on separadorFilas, columns on separadorColumnas.
    ''' With primeraFilaTitulos the first row names the columns; otherwise they are Col0, Col1...
    ''' or the names given in columnas.
    ''' </summary>
    Public Shared Function A_DataTable(texto As String, Optional nombreTabla As String = "Table",
                                       Optional primeraFilaTitulos As Boolean = False,
                                       Optional separadorColumnas As String = vbTab,
                                       Optional separadorFilas As String = vbCrLf,
                                       Optional columnas As String() = Nothing) As DataTable
        Dim dt As New DataTable(nombreTabla)
        If texto Is Nothing Then Return dt
        Dim filas As String() = texto.Split({separadorFilas}, StringSplitOptions.None)
        Dim primera As Boolean = True
        For Each fila As String In filas
            If fila = "" AndAlso Not primera Then Continue For
            Dim valores As String() = fila.Split({separadorColumnas}, StringSplitOptions.None)
            If primera Then
                For i As Integer = 0 To valores.Length - 1
                    Dim nombre As String = "Col" & i
                    If primeraFilaTitulos Then
                        nombre = valores(i)
                    ElseIf columnas IsNot Nothing AndAlso i < columnas.Length Then
                        nombre = columnas(i)
                    End If
                    dt.Columns.Add(nombre, GetType(String))
                Next
                primera = False
                If primeraFilaTitulos Then Continue For
            End If
            Dim r As DataRow = dt.NewRow
            For i As Integer = 0 To Math.Min(valores.Length, dt.Columns.Count) - 1
                r(i) = valores(i)
            Next
            dt.Rows.Add(r)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Plain text of a value: "" for Nothing and DBNull.
    ''' </summary>
    Public Shared Function A_Texto(valor As Object) As String
        If valor Is Nothing OrElse valor Is DBNull.Value Then Return ""
        Return valor.ToString
    End Function

    ''' <summary>
    ''' Text of a whole table: columns joined by separadorColumnas and rows by separadorFilas,
    ''' with the titles first when incluirTitulos. Separators found inside a value are replaced by
    ''' reemplazoColumna / reemplazoFila so the result can be split again.
    ''' </summary>
    Public Shared Function A_Texto(dt As DataTable, incluirTitulos As Boolean,
                                   Optional separadorColumnas As String = vbTab,
                                   Optional separadorFilas As String = vbCrLf,
                                   Optional separadorFinal As Boolean = False,
                                   Optional reemplazoColumna As String = " ",
                                   Optional reemplazoFila As String = " ") As String
        If dt Is Nothing Then Return ""
        Dim sb As New StringBuilder
        Dim limpiar = Function(s As String) s.Replace(separadorColumnas, reemplazoColumna).Replace(separadorFilas, reemplazoFila)
        If incluirTitulos Then
            sb.Append(String.Join(separadorColumnas, dt.Columns.Cast(Of DataColumn).Select(Function(c) limpiar(c.ColumnName))))
            sb.Append(separadorFilas)
        End If
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim r As DataRow = dt.Rows(i)
            sb.Append(String.Join(separadorColumnas, r.ItemArray.Select(Function(v) limpiar(A_Texto(v)))))
            If i < dt.Rows.Count - 1 OrElse separadorFinal Then sb.Append(separadorFilas)
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Values of one column of the table as text; with columna -1 each item joins all the row's
    ''' columns with a space (code, then description), which VCad splits again.
    ''' </summary>
    Public Shared Function A_Array(dt As DataTable, Optional columna As Integer = -1) As String()
        If dt Is Nothing Then Return New String() {}
        Dim l As New List(Of String)
        For Each r As DataRow In dt.Rows
            If columna >= 0 Then
                l.Add(A_Texto(r(columna)))
            Else
                l.Add(String.Join(" ", r.ItemArray.Select(Function(v) A_Texto(v))))
            End If
        Next
        Return l.ToArray
    End Function

    ''' <summary>
    ''' SQL type name for a .NET type. longitud 0 gives the widest text; decimales are used for
    ''' Decimal. The basic type found is returned in tipoBasico.
    ''' </summary>
    Public Shared Function TipoSqlDadoDataType(tipo As Type, Optional longitud As Integer = 0, Optional precision As Integer = 0,
                                               Optional decimales As Integer = 0, Optional usarTiposOracle As Boolean = False,
                                               Optional ByRef tipoBasico As TiposBasicos = TiposBasicos.Ninguno) As String
        If tipo Is Nothing Then tipo = GetType(String)
        Select Case Type.GetTypeCode(tipo)
            Case TypeCode.Boolean
                tipoBasico = TiposBasicos.Logico
                Return If(usarTiposOracle, "NUMBER(1)", "BIT")
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16
                tipoBasico = TiposBasicos.Long
                Return If(usarTiposOracle, "NUMBER(5)", "SMALLINT")
            Case TypeCode.Int32, TypeCode.UInt32
                tipoBasico = TiposBasicos.Long
                Return If(usarTiposOracle, "NUMBER(10)", "INT")
            Case TypeCode.Int64, TypeCode.UInt64
                tipoBasico = TiposBasicos.Long
                Return If(usarTiposOracle, "NUMBER(19)", "BIGINT")
            Case TypeCode.Single, TypeCode.Double
                tipoBasico = TiposBasicos.Numerico
                Return If(usarTiposOracle, "FLOAT", "FLOAT")
            Case TypeCode.Decimal
                tipoBasico = TiposBasicos.Numerico
                If precision <= 0 Then precision = 18
                Return If(usarTiposOracle, "NUMBER(", "DECIMAL(") & precision & "," & decimales & ")"
            Case TypeCode.DateTime
                tipoBasico = TiposBasicos.Fecha
                Return If(usarTiposOracle, "DATE", "DATETIME")
            Case Else
                If tipo Is GetType(TimeSpan) Then
                    tipoBasico = TiposBasicos.Hora
                    Return If(usarTiposOracle, "INTERVAL DAY TO SECOND", "TIME")
                End If
                If tipo Is GetType(Byte()) Then
                    tipoBasico = TiposBasicos.Ninguno
                    Return If(usarTiposOracle, "BLOB", "VARBINARY(MAX)")
                End If
                tipoBasico = TiposBasicos.Texto
                If longitud <= 0 Then Return If(usarTiposOracle, "CLOB", "NVARCHAR(MAX)")
                Return If(usarTiposOracle, "VARCHAR2(", "NVARCHAR(") & longitud & ")"
        End Select
    End Function

    ''' <summary>
    ''' Evaluates each arithmetic expression written between inicio and fin, e.g. "@[2*3.5]"
    ''' becomes "7". With decimales above 0 the result is rounded to them. An expression that
    ''' does not evaluate is left as written.
    ''' </summary>
    Public Shared Function ReemplazarOperaciones(texto As String, Optional inicio As String = "@[", Optional fin As String = "]", Optional decimales As Integer = 0) As String
        If texto Is Nothing Then Return ""
        Dim desde As Integer = 0
        Do
            Dim p As Integer = texto.IndexOf(inicio, desde, StringComparison.Ordinal)
            If p < 0 Then Exit Do
            Dim q As Integer = texto.IndexOf(fin, p + inicio.Length, StringComparison.Ordinal)
            If q < 0 Then Exit Do
            Dim expr As String = texto.Substring(p + inicio.Length, q - p - inicio.Length)
            Dim v As Object = Evaluar(expr)
            If v Is Nothing Then
                desde = q + fin.Length
            Else
                Dim s As String
                If IsNumeric(v) AndAlso Not TypeOf v Is Boolean Then
                    s = If(decimales > 0, Math.Round(CDbl(v), decimales), CDbl(v)).ToString
                Else
                    s = Convert.ToString(v)
                End If
                texto = texto.Substring(0, p) & s & texto.Substring(q + fin.Length)
                desde = p + s.Length
            End If
        Loop
        Return texto
    End Function

    ''' <summary>
    ''' Evaluates an expression with DataTable.Compute; the decimal comma of the system is
    ''' accepted. Returns Nothing when it cannot be evaluated.
    ''' </summary>
    Friend Shared Function Evaluar(expr As String) As Object
        Try
            Dim e As String = expr.Trim
            If e = "" Then Return Nothing
            If CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator = "," Then
                e = System.Text.RegularExpressions.Regex.Replace(e, "(\d),(\d)", "$1.$2")
            End If
            Dim v As Object = New DataTable().Compute(e, "")
            If v Is DBNull.Value Then Return Nothing
            Return v
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' True when the condition holds, e.g. "0&lt;=1" or "'A'='A'". An empty condition holds.
    ''' A condition that only the database can evaluate is asked to it.
    ''' </summary>
    Public Shared Function ValidarExpresion(condicion As String, Optional db As SL.__DB = Nothing) As Boolean
        If String.IsNullOrWhiteSpace(condicion) Then Return True
        Dim v As Object = Evaluar(condicion)
        If v IsNot Nothing Then
            If TypeOf v Is Boolean Then Return CBool(v)
            If IsNumeric(v) Then Return CDbl(v) <> 0
        End If
        If db IsNot Nothing Then
            Dim r As Object = db.DimeValorCampo("SELECT CASE WHEN " & condicion & " THEN 1 ELSE 0 END")
            Return Val(Convert.ToString(r)) <> 0
        End If
        Return False
    End Function

    ''' <summary>Data type names (as the dictionary and schemas write them) by kind.</summary>
    Public Shared Function EsFecha(tipo As String) As Boolean
        Dim t = (If(tipo, "")).ToUpper
        Return t.Contains("DATE") OrElse t.Contains("TIME") OrElse t.Contains("FECHA")
    End Function

    Public Shared Function EsNumerico(tipo As String) As Boolean
        Dim t = (If(tipo, "")).ToUpper
        For Each n In {"INT", "DECIMAL", "NUMERIC", "FLOAT", "REAL", "MONEY", "DOUBLE", "SINGLE", "NUMBER", "BIT", "BYTE", "LONG", "SHORT"}
            If t.Contains(n) Then Return True
        Next
        Return False
    End Function

    Public Shared Function EsTexto(tipo As String) As Boolean
        Dim t = (If(tipo, "")).ToUpper
        Return t.Contains("CHAR") OrElse t.Contains("TEXT") OrElse t.Contains("STRING") OrElse t.Contains("CLOB")
    End Function

    ''' <summary>Checks on .NET types.</summary>
    Public Class __Tipos
        Public Shared Function __EsNumerico(tipo As Type) As Boolean
            If tipo Is Nothing Then Return False
            Select Case Type.GetTypeCode(tipo)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function
    End Class

    ''' <summary>GS1 check digits of EAN-8, EAN-13, EAN-14 and SSCC codes.</summary>
    Partial Public Class __CodigosBarras
        ''' <summary>
        ''' Check digit (as text) of a code given without it: the digits are weighted 3,1,3...
        ''' from the right and the digit brings the sum to a multiple of 10. "" when the code holds
        ''' anything but digits. tipo is kept for the callers; the length decides.
        ''' </summary>
        Public Shared Function __DigitoEan(codigo As String, Optional tipo As Integer = 0) As String
            If String.IsNullOrEmpty(codigo) Then Return ""
            Dim suma As Integer = 0
            Dim peso As Integer = 3
            For i As Integer = codigo.Length - 1 To 0 Step -1
                Dim c As Char = codigo(i)
                If c < "0"c OrElse c > "9"c Then Return ""
                suma += (AscW(c) - AscW("0"c)) * peso
                peso = If(peso = 3, 1, 3)
            Next
            Return ((10 - (suma Mod 10)) Mod 10).ToString
        End Function
    End Class

    ''' <summary>
    ''' Texts for the EAN bar-code fonts (the common "code EAN13" font layout): digits of the
    ''' left half as letters A-J (set A) or K-T (set B), "*" as the centre guard, the right half
    ''' as a-j and "+" as the end guard. A code without its check digit gets it. "" when the code
    ''' is not 7/8 or 12/13 digits.
    ''' </summary>
    Partial Public Class __CodigosBarras
        Public Shared Function __Ean13_T(codigo As String, Optional complemento As String = "") As String
            Dim c = If(codigo, "").Trim
            If Not c.All(Function(x) Char.IsDigit(x)) Then Return ""
            If c.Length = 12 Then c &= __DigitoEan(c)
            If c.Length <> 13 Then Return ""
            Dim d = Function(i As Integer) AscW(c(i)) - 48
            Dim primero = d(0)
            ' Which of positions 2 to 6 (0-based) use set A, for each first digit.
            Dim juegoA = {"AAAAA", "ABABB", "ABBAB", "ABBBA", "BAABB", "BBAAB", "BBBAA", "BABAB", "BABBA", "BBABA"}(primero)
            Dim sb As New StringBuilder
            sb.Append(c(0)).Append(ChrW(65 + d(1)))
            For i As Integer = 2 To 6
                sb.Append(ChrW(If(juegoA(i - 2) = "A"c, 65, 75) + d(i)))
            Next
            sb.Append("*"c)
            For i As Integer = 7 To 12
                sb.Append(ChrW(97 + d(i)))
            Next
            sb.Append("+"c)
            Return sb.ToString & complemento
        End Function

        Public Shared Function __Ean8_T(codigo As String, Optional complemento As String = "") As String
            Dim c = If(codigo, "").Trim
            If Not c.All(Function(x) Char.IsDigit(x)) Then Return ""
            If c.Length = 7 Then c &= __DigitoEan(c)
            If c.Length <> 8 Then Return ""
            Dim sb As New StringBuilder(":")
            For i As Integer = 0 To 3
                sb.Append(ChrW(65 + AscW(c(i)) - 48))
            Next
            sb.Append("*"c)
            For i As Integer = 4 To 7
                sb.Append(ChrW(97 + AscW(c(i)) - 48))
            Next
            sb.Append("+"c)
            Return sb.ToString & complemento
        End Function
    End Class

    ''' <summary>DataSet and DataTable to and from XML text.</summary>
    Public Class XML
        Public Shared Function A_TextoXML(datos As Object, Optional incluirSchema As Boolean = True) As String
            If datos Is Nothing Then Return ""
            Using sw As New IO.StringWriter
                Dim modo = If(incluirSchema, XmlWriteMode.WriteSchema, XmlWriteMode.IgnoreSchema)
                If TypeOf datos Is DataSet Then
                    CType(datos, DataSet).WriteXml(sw, modo)
                ElseIf TypeOf datos Is DataTable Then
                    Dim dt = CType(datos, DataTable)
                    If dt.TableName = "" Then dt.TableName = "Table"
                    dt.WriteXml(sw, modo)
                Else
                    Return datos.ToString
                End If
                Return sw.ToString
            End Using
        End Function

        Public Shared Function A_DataSet(textoXML As String) As DataSet
            Dim ds As New DataSet
            ' No text holds no data set: Nothing, as the callers test it.
            If String.IsNullOrWhiteSpace(textoXML) Then Return Nothing
            Using sr As New IO.StringReader(textoXML)
                ds.ReadXml(sr, XmlReadMode.Auto)
            End Using
            Return ds
        End Function

        ''' <summary>First table of the XML text, or Nothing when it holds none.</summary>
        Public Shared Function A_DataTable(textoXML As String) As DataTable
            Dim ds = A_DataSet(textoXML)
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
            Return ds.Tables(0)
        End Function
    End Class

End Class
End Namespace
