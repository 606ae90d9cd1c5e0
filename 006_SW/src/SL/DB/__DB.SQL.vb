Imports System.Globalization

Namespace SL

    Partial Public Class __DB

        ''' <summary>
        ''' Dialect helper: writes values as SQL literals for the connection type (quotes, numbers,
        ''' dates), builds filters and splits SELECT statements.
        ''' </summary>
        Public Class __SQL

            Private ReadOnly _db As __DB

            Public Sub New(db As __DB)
                _db = db
            End Sub

            Private ReadOnly Property Tipo As TiposConexion
                Get
                    Return If(_db Is Nothing, TiposConexion.SqlServer, _db.TipoConexion)
                End Get
            End Property

            ''' <summary>Text as a quoted SQL literal, quotes doubled. DBNull gives NULL.</summary>
            Public Function PonComillas(texto As Object) As String
                If texto IsNot Nothing AndAlso IsDBNull(texto) Then Return "NULL"
                Return "'" & If(texto Is Nothing, "", texto.ToString).Replace("'", "''") & "'"
            End Function

            ''' <summary>A number as an invariant SQL literal (decimal point). NULL for DBNull.</summary>
            Public Shared Function __A_Numero(valor As Object) As String
                If valor IsNot Nothing AndAlso IsDBNull(valor) Then Return "NULL"
                If TypeOf valor Is Boolean Then Return If(CBool(valor), "1", "0")
                If TypeOf valor Is String Then Return __A_Decimal(valor).ToString(CultureInfo.InvariantCulture)
                If TypeOf valor Is Double OrElse TypeOf valor Is Single Then Return CDbl(valor).ToString("R", CultureInfo.InvariantCulture)
                Return Convert.ToDecimal(If(valor, 0), CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
            End Function
            Public Function A_Numero(valor As Object) As String
                Return __A_Numero(valor)
            End Function

            ''' <summary>
            ''' A date as a SQL literal for the connection type; NULL for Nothing, DBNull, Date.MinValue
            ''' or what is not a date. SQL Server: CONVERT(DATETIME,'yyyy-MM-dd HH:mm:ss',120).
            ''' </summary>
            Public Shared Function __A_Fecha(fecha As Object, Optional conHora As Boolean = True, Optional tipo As TiposConexion = TiposConexion.SqlServer) As String
                Dim d As Date = __DB.__A_Fecha(fecha)
                If d = Date.MinValue Then Return "NULL"
                If Not conHora Then d = d.Date
                Dim iso As String = d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Select Case tipo
                    Case TiposConexion.SqlServer, TiposConexion.SqlServer_Compact
                        Return "CONVERT(DATETIME,'" & iso & "',120)"
                    Case TiposConexion.Access, TiposConexion.OleDb
                        Return "#" & d.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#"
                    Case TiposConexion.Oracle
                        Return "TO_DATE('" & iso & "','YYYY-MM-DD HH24:MI:SS')"
                    Case TiposConexion.Odbc
                        Return "{ts '" & iso & "'}"
                End Select
                Return "'" & iso & "'"
            End Function
            Public Function A_Fecha(fecha As Object, Optional conHora As Boolean = True) As String
                Return __A_Fecha(fecha, conHora, Tipo)
            End Function

            ''' <summary>A raw value as a SQL literal, by its .NET type or by the basic type named (Numero, Fecha, Booleano, Texto ...).</summary>
            Public Function FormateaValor(valor As Object, Optional tipoBasico As Object = Nothing) As String
                If valor Is Nothing OrElse IsDBNull(valor) Then Return "NULL"
                Dim t As String = If(tipoBasico Is Nothing, "", tipoBasico.ToString.ToLowerInvariant)
                If TypeOf valor Is String Then
                    Select Case UCase(CStr(valor).Trim)
                        Case "NULL" : Return "NULL"
                        Case "GETDATE()" : Return Getdate
                    End Select
                End If
                If t.Contains("fecha") OrElse t.Contains("date") OrElse t.Contains("hora") OrElse t.Contains("time") OrElse (t = "" AndAlso TypeOf valor Is Date) Then
                    Return A_Fecha(valor, True)
                End If
                If t.Contains("bool") OrElse t.Contains("logico") OrElse (t = "" AndAlso TypeOf valor Is Boolean) Then Return If(__A_Boolean(valor), "1", "0")
                If t.Contains("num") OrElse t.Contains("double") OrElse t.Contains("long") OrElse
                   (t = "" AndAlso (TypeOf valor Is Decimal OrElse TypeOf valor Is Double OrElse TypeOf valor Is Single OrElse
                                    TypeOf valor Is Integer OrElse TypeOf valor Is Long OrElse TypeOf valor Is Short OrElse TypeOf valor Is Byte)) Then
                    Return __A_Numero(valor)
                End If
                Return PonComillas(valor)
            End Function

            ''' <summary>String concatenation operator.</summary>
            Public ReadOnly Property concat As String
                Get
                    Select Case Tipo
                        Case TiposConexion.SqlServer, TiposConexion.SqlServer_Compact : Return "+"
                        Case TiposConexion.Access, TiposConexion.OleDb : Return "&"
                    End Select
                    Return "||"
                End Get
            End Property

            ''' <summary>LIKE wildcard for any text.</summary>
            Public ReadOnly Property comodin As String
                Get
                    Return If(Tipo = TiposConexion.Access, "*", "%")
                End Get
            End Property

            ''' <summary>Expression for the current date and time.</summary>
            Public ReadOnly Property Getdate As String
                Get
                    Select Case Tipo
                        Case TiposConexion.SQLite : Return "datetime('now','localtime')"
                        Case TiposConexion.Oracle : Return "SYSDATE"
                        Case TiposConexion.MySql : Return "NOW()"
                        Case TiposConexion.Access, TiposConexion.OleDb : Return "Now()"
                    End Select
                    Return "GETDATE()"
                End Get
            End Property

            ''' <summary>
            ''' Adds one column and its value to an "INSERT INTO T (...) VALUES (...)" statement (the
            ''' lists may start empty). With ponerComillas the value is quoted as text (an empty one
            ''' leaves the column out, so it stays NULL), else it is written as given (an SQL literal;
            ''' empty gives NULL).
            ''' </summary>
            Public Function ColocarCampoINSERT(sql As String, campo As String, valor As String, Optional ponerComillas As Boolean = True) As String
                If ponerComillas AndAlso String.IsNullOrEmpty(valor) Then Return sql
                ' A date that A_Fecha made is already a SQL literal (callers pass it with the default).
                Dim v As String = If(ponerComillas AndAlso Not (valor IsNot Nothing AndAlso valor.StartsWith("CONVERT(DATETIME,")), PonComillas(valor), If(String.IsNullOrWhiteSpace(valor), "NULL", valor))
                Dim a As Integer = sql.IndexOf("("c)
                Dim b As Integer = sql.IndexOf(")"c, a + 1)
                Dim c As Integer = sql.LastIndexOf(")"c)
                Dim va As Integer = sql.IndexOf("("c, b + 1)
                If a < 0 OrElse b < 0 OrElse va < 0 OrElse c <= va Then Throw New ArgumentException("No es una instrucción INSERT INTO T () VALUES (): " & sql)
                Dim cols As String = sql.Substring(a + 1, b - a - 1)
                Dim vals As String = sql.Substring(va + 1, c - va - 1)
                cols = If(cols.Trim = "", campo, cols & "," & campo)
                vals = If(vals.Trim = "", v, vals & "," & v)
                Return sql.Substring(0, a + 1) & cols & sql.Substring(b, va - b + 1) & vals & sql.Substring(c)
            End Function

            ''' <summary>
            ''' " AND (campo=v1 OR campo=v2 ...)" for a list of values separated by separador.
            ''' comodines: values with % or _ go by LIKE; esNumero: values unquoted and "a-b" a
            ''' range; igual=False: each value matches as a part (LIKE '%v%'); an empty item matches
            ''' NULL or '' unless omitirVacios. An empty list or "*" (all) gives "".
            ''' </summary>
            Public Function DimeFiltroSucesivo(tabla As String, campo As String, valor As String, Optional comodines As Boolean = False, Optional esNumero As Boolean = False,
                                               Optional separador As String = ";", Optional omitirVacios As Boolean = True, Optional igual As Boolean = True) As String
                If String.IsNullOrWhiteSpace(valor) OrElse valor.Trim = "*" Then Return ""
                If String.IsNullOrEmpty(separador) Then separador = ";"
                Dim col As String = If(String.IsNullOrEmpty(tabla), campo, tabla & "." & campo)
                Dim partes As New List(Of String)
                For Each item As String In valor.Split(New String() {separador}, StringSplitOptions.None)
                    Dim v As String = item.Trim
                    If v = "" Then
                        If Not omitirVacios Then partes.Add("(" & col & " IS NULL OR " & col & "='')")
                    ElseIf esNumero AndAlso v.IndexOf("-"c, 1) > 0 Then
                        Dim p As Integer = v.IndexOf("-"c, 1)
                        partes.Add("(" & col & " BETWEEN " & __A_Numero(v.Substring(0, p)) & " AND " & __A_Numero(v.Substring(p + 1)) & ")")
                    ElseIf esNumero Then
                        partes.Add(col & "=" & __A_Numero(v))
                    ElseIf Not igual Then
                        partes.Add(col & " LIKE " & PonComillas(comodin & v & comodin))
                    ElseIf comodines AndAlso (v.Contains("%") OrElse v.Contains("_") OrElse v.Contains("*")) Then
                        partes.Add(col & " LIKE " & PonComillas(v.Replace("*", comodin)))
                    Else
                        partes.Add(col & "=" & PonComillas(v))
                    End If
                Next
                If partes.Count = 0 Then Return ""
                Return " AND (" & String.Join(" OR ", partes) & ")"
            End Function

            ''' <summary>
            ''' " AND campo&gt;=desde AND campo&lt;hasta+1 day" for dates written as text; an empty or
            ''' invalid end adds nothing for that end. diaCompleto=False compares hasta with &lt;=.
            ''' </summary>
            Public Function CondicionFechas(campo As String, desde As String, Optional hasta As String = "", Optional diaCompleto As Boolean = True, Optional conHora As Boolean = False) As String
                Dim r As String = ""
                Dim d As Date = __DB.__A_Fecha(desde)
                If d <> Date.MinValue Then r &= " AND " & campo & ">=" & A_Fecha(d, conHora)
                Dim h As Date = __DB.__A_Fecha(hasta)
                If h <> Date.MinValue Then
                    If diaCompleto AndAlso Not conHora Then
                        r &= " AND " & campo & "<" & A_Fecha(h.Date.AddDays(1), False)
                    Else
                        r &= " AND " & campo & "<=" & A_Fecha(h, conHora)
                    End If
                End If
                Return r
            End Function

            ''' <summary>The table qualified with the owner (dbo.) on SQL Server; a name with a dot stays.</summary>
            Public Function ColocarPrefijoTabla(tabla As String) As String
                If tabla.Contains(".") OrElse Tipo <> TiposConexion.SqlServer Then Return tabla
                Return "dbo." & tabla
            End Function

            ''' <summary>Turns the user wildcards * and ? into the database ones.</summary>
            Public Shared Function __ReemplazarComodines(texto As String, Optional multiple As String = "%", Optional simple As String = "_") As String
                Return If(texto, "").Replace("*", multiple).Replace("?", simple)
            End Function

            ''' <summary>True when campo is in a comma (or semicolon) separated list; a list entry may carry a table prefix.</summary>
            Public Shared Function __CampoEstaIncluidoEnListaCampos(campo As String, lista As String) As Boolean
                If String.IsNullOrEmpty(campo) OrElse String.IsNullOrEmpty(lista) Then Return False
                For Each c As String In lista.Split(","c, ";"c)
                    Dim n As String = c.Trim
                    If n.Contains(".") Then n = n.Substring(n.LastIndexOf("."c) + 1)
                    If String.Equals(n.Trim("["c, "]"c), campo.Trim("["c, "]"c), StringComparison.OrdinalIgnoreCase) Then Return True
                Next
                Return False
            End Function

            ''' <summary>The value that a condition fixes for a field ("... campo='x' ..." gives x), or "".</summary>
            Public Shared Function __CondicionSql_DimeValor(campo As String, condicion As String) As String
                If String.IsNullOrEmpty(campo) OrElse String.IsNullOrEmpty(condicion) Then Return ""
                Dim m = Text.RegularExpressions.Regex.Match(condicion, "(?<![\w.])(?:\w+\.)?" & Text.RegularExpressions.Regex.Escape(campo) & "\s*=\s*('(?:[^']|'')*'|[-\d.]+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
                If Not m.Success Then Return ""
                Dim v As String = m.Groups(1).Value
                If v.StartsWith("'") Then v = v.Substring(1, v.Length - 2).Replace("''", "'")
                Return v
            End Function

            ''' <summary>Each top-level clause keyword of a SELECT (outside quotes and parentheses): {start, end of keyword}.</summary>
            Private Shared Function Clausulas(sql As String) As Dictionary(Of String, Integer())
                Dim r As New Dictionary(Of String, Integer())
                Dim nivel As Integer = 0, i As Integer = 0
                While i < sql.Length
                    Dim ch As Char = sql(i)
                    If ch = "'"c Then
                        i = sql.IndexOf("'"c, i + 1)
                        If i < 0 Then Exit While
                    ElseIf ch = "("c Then
                        nivel += 1
                    ElseIf ch = ")"c Then
                        nivel -= 1
                    ElseIf nivel = 0 AndAlso Char.IsLetter(ch) AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c)) Then
                        For Each k As String In {"SELECT", "FROM", "WHERE", "GROUP BY", "HAVING", "ORDER BY"}
                            If r.ContainsKey(k) Then Continue For
                            Dim m = Text.RegularExpressions.Regex.Match(sql.Substring(i), "^" & k.Replace(" ", "\s+") & "(?!\w)", Text.RegularExpressions.RegexOptions.IgnoreCase)
                            If m.Success Then r(k) = {i, i + m.Length} : i += m.Length - 1 : Exit For
                        Next
                    End If
                    i += 1
                End While
                Return r
            End Function

            ''' <summary>Splits a SELECT into its fields, tables (FROM), condition (WHERE), GROUP BY and ORDER BY parts. False when it has no SELECT ... FROM.</summary>
            Public Shared Function __SELECT_Descomponer(sql As String, ByRef campos As String, ByRef tablas As String, ByRef condicion As String, ByRef agrupacion As String, ByRef orden As String) As Boolean
                campos = "" : tablas = "" : condicion = "" : agrupacion = "" : orden = ""
                If String.IsNullOrEmpty(sql) Then Return False
                Dim c = Clausulas(sql)
                If Not c.ContainsKey("SELECT") OrElse Not c.ContainsKey("FROM") Then Return False
                Dim parte = Function(k As String) As String
                                If Not c.ContainsKey(k) Then Return ""
                                Dim ini As Integer = c(k)(1), fin As Integer = sql.Length
                                For Each otra In c.Values
                                    If otra(0) >= ini AndAlso otra(0) < fin Then fin = otra(0)
                                Next
                                Return sql.Substring(ini, fin - ini).Trim
                            End Function
                campos = parte("SELECT") : tablas = parte("FROM") : condicion = parte("WHERE")
                agrupacion = parte("GROUP BY") : orden = parte("ORDER BY")
                Return True
            End Function
            Public Function SELECT_Descomponer(sql As String, ByRef campos As String, ByRef tablas As String, ByRef condicion As String, ByRef agrupacion As String, ByRef orden As String) As Boolean
                Return __SELECT_Descomponer(sql, campos, tablas, condicion, agrupacion, orden)
            End Function

            ''' <summary>The FROM part of a SELECT; campos and condicion receive its fields and WHERE.</summary>
            Public Shared Function __Select_DimeTablas(sql As String, Optional ByRef campos As String = "", Optional ByRef condicion As String = "") As String
                Dim t As String = "", g As String = "", o As String = ""
                __SELECT_Descomponer(sql, campos, t, condicion, g, o)
                Return t
            End Function

            ''' <summary>Adds a condition to a SELECT's WHERE (with AND), or gives it a WHERE. operador replaces AND when given.</summary>
            Public Shared Function __Select_ColocaCondicion(sql As String, condicion As String, Optional operador As String = "") As String
                If String.IsNullOrWhiteSpace(condicion) Then Return sql
                If operador = "" Then operador = "AND"
                Dim c = Clausulas(sql)
                If c.ContainsKey("WHERE") Then
                    Dim ini As Integer = c("WHERE")(1)
                    Dim fin As Integer = sql.Length
                    For Each k In {"GROUP BY", "HAVING", "ORDER BY"}
                        If c.ContainsKey(k) AndAlso c(k)(0) > ini Then fin = Math.Min(fin, c(k)(0))
                    Next
                    Return sql.Substring(0, ini) & " (" & sql.Substring(ini, fin - ini).Trim & ") " & operador & " (" & condicion & ") " & sql.Substring(fin)
                End If
                Dim pos As Integer = sql.Length
                For Each k In {"GROUP BY", "HAVING", "ORDER BY"}
                    If c.ContainsKey(k) Then pos = Math.Min(pos, c(k)(0))
                Next
                Return sql.Substring(0, pos).TrimEnd & " WHERE " & condicion & " " & sql.Substring(pos)
            End Function
        End Class

    End Class

End Namespace
