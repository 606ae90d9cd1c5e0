' Moves data between the database, DataSets and XML text. It reads and writes DataSet XML files,
' renders query rows as DataSet XML or SpreadsheetML, builds XSD schemas and CREATE TABLE
' statements from column metadata, and inserts a DataSet's rows into tables of the same names.
' XML_ImportarArchivo chains XML_ImportarArchivoDS into DataSetImportarDatos, which reports row
' errors and per-table counts through Registrar. ReemplazaInstruccionesSql expands a template's
' variables and SQL tags in a fixed order, calling itself one level deeper for query text. File
' errors go to MostrarErrorSql and come back as Nothing or False instead of exceptions.
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace SL

    Partial Public Class __DB

        ''' <summary>Adds a line to a log given as a ListBox or as an object with NuevaLinea (SW.FListaMensajes).</summary>
        Protected Shared Sub Registrar(log As Object, texto As String)
            ' A Nothing log means logging is off, so callers can pass it freely.
            If log Is Nothing Then Return
            If TypeOf log Is ListBox Then
                CType(log, ListBox).Items.Add(texto)
            ElseIf TypeOf log Is IList Then
                CType(log, IList).Add(texto)
            Else
                ' Any other object is called late-bound, so it must expose a NuevaLinea method
                ' taking the text or the call fails at run time.
                log.NuevaLinea(texto)
            End If
        End Sub

#Region "XML"
        ''' <summary>A DataSet read from an XML file (with its XSD schema when given).</summary>
        Public Function XML_ImportarArchivoDS(archivo As String, Optional archivoXsd As String = "") As DataSet
            Try
                Dim ds As New DataSet
                ' Loading the schema first gives ReadXml typed columns; a blank or missing XSD
                ' path is skipped and the XML is read on its own.
                If archivoXsd <> "" AndAlso IO.File.Exists(archivoXsd) Then ds.ReadXmlSchema(archivoXsd)
                ds.ReadXml(archivo)
                Return ds
            Catch ex As Exception
                ' Callers must check for Nothing; XML_ImportarArchivo does this before touching
                ' the database.
                MostrarErrorSql(ex, archivo)
                Return Nothing
            End Try
        End Function

        ''' <summary>Writes a DataSet to an XML file, with its schema when conSchema (only the changes when soloCambios).</summary>
        Public Function XML_GeneraArchivo(ds As DataSet, archivo As String, Optional conSchema As Boolean = True, Optional soloCambios As Boolean = False, Optional sobreescribir As Boolean = False) As Boolean
            Try
                ' GetChanges returns Nothing when nothing is pending, which the next line turns
                ' into False with no file written.
                If soloCambios Then ds = ds.GetChanges()
                If ds Is Nothing Then Return False
                ' WriteSchema embeds the XSD in the file, which is what XML_GeneraDataSet's
                ' ReadSchema mode expects when reading it back.
                ds.WriteXml(archivo, If(conSchema, XmlWriteMode.WriteSchema, XmlWriteMode.IgnoreSchema))
                Return True
            Catch ex As Exception
                MostrarErrorSql(ex, archivo)
                Return False
            End Try
        End Function

        ''' <summary>The rows of a query as XML text (table element nombreTabla).</summary>
        Public Function XML_DimeContenido(sql As String, Optional nombreTabla As String = "Table", Optional conSchema As Boolean = False) As String
            ' The table name becomes the element wrapping each row inside the root DataSet
            ' element; a failed query yields "" rather than an empty document.
            Dim dt As DataTable = DataTable(sql, Nothing, nombreTabla)
            If dt Is Nothing Then Return ""
            Dim ds As New DataSet("DataSet")
            ds.Tables.Add(dt)
            Using w As New IO.StringWriter
                ds.WriteXml(w, If(conSchema, XmlWriteMode.WriteSchema, XmlWriteMode.IgnoreSchema))
                Return w.ToString
            End Using
        End Function

        ''' <summary>A table as an Excel XML spreadsheet (SpreadsheetML) text.</summary>
        Public Function XML_DimeContenidoExcel(dt As DataTable) As String
            Dim sb As New Text.StringBuilder
            Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.Indent = True})
                ' Every element and the Name and Type attributes use this namespace; together with
                ' the mso-application instruction it lets Excel open the text as a workbook.
                Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ss)
                w.WriteStartElement("Worksheet", ss)
                w.WriteAttributeString("Name", ss, If(dt.TableName = "", "Hoja1", dt.TableName))
                w.WriteStartElement("Table", ss)
                ' Writes one Row with a Cell and Data element per value; the header and every data
                ' row go through it, so all cells are typed by the same rule.
                Dim fila = Sub(valores As IEnumerable(Of Object))
                               w.WriteStartElement("Row", ss)
                               For Each v In valores
                                   w.WriteStartElement("Cell", ss)
                                   w.WriteStartElement("Data", ss)
                                   ' Strings, dates and booleans are excluded before IsNumeric, so
                                   ' text such as "007" stays a String with its leading zeros and
                                   ' True is not written as a number; Nothing and DBNull fall
                                   ' through to String.
                                   Dim num As Boolean = v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Date AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v)
                                   w.WriteAttributeString("Type", ss, If(num, "Number", If(TypeOf v Is Date, "DateTime", "String")))
                                   ' Dates are written as ISO text, e.g. 5 March 2024 15:30
                                   ' becomes 2024-03-05T15:30:00.
                                   w.WriteString(If(num, __SQL.__A_Numero(v), If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-ddTHH:mm:ss"), __A_Texto(v))))
                                   w.WriteEndElement()
                                   w.WriteEndElement()
                               Next
                               w.WriteEndElement()
                           End Sub
                ' Header row from the column names; they are strings, so every header cell is
                ' typed String.
                fila(dt.Columns.Cast(Of DataColumn).Select(Function(c) CObj(c.ColumnName)))
                For Each r As DataRow In dt.Rows
                    fila(r.ItemArray)
                Next
                ' Closes Table, Worksheet and Workbook in the reverse order they were opened.
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
            Return sb.ToString
        End Function

        ''' <summary>XML schema of tables ("*" for all, else separated by commas or semicolons).</summary>
        Public Function XML_GeneraSchemaTablas(tablas As String) As String
            ' The DataSet name becomes the root element name in the generated schema.
            Dim ds As New DataSet(If(Info.Database = "", "DataSet", Info.Database))
            Dim lista As IEnumerable(Of String)
            ' Nothing, blank or "*" all mean every table listed by Info.Tablas(False).
            If tablas Is Nothing OrElse tablas.Trim = "*" OrElse tablas.Trim = "" Then
                lista = Info.Tablas(False).AsEnumerable.Select(Function(r) r("TABLE_NAME").ToString)
            Else
                ' Commas and semicolons both separate names and blanks are dropped, so "Clientes;
                ' Pedidos,," gives Clientes and Pedidos.
                lista = tablas.Split(","c, ";"c).Select(Function(t) t.Trim).Where(Function(t) t <> "")
            End If
            For Each t In lista
                ' WHERE 1=0 returns no rows, so only the column metadata is read.
                Using cmd = NuevoComando("SELECT * FROM " & t & " WHERE 1=0")
                    Using da = NuevoAdaptador(cmd)
                        ' Source schema keeps the database column names and keys, and adds a table
                        ' named t to ds.
                        da.FillSchema(ds, SchemaType.Source, t)
                    End Using
                End Using
            Next
            Return ds.GetXmlSchema()
        End Function

        ''' <summary>A DataSet read from an XML file with its schema (or from an XSD schema file).</summary>
        Public Function XML_GeneraDataSet(tablas As String, archivo As String) As DataSet
            Try
                Dim ds As New DataSet
                ' An .xsd file yields empty tables from the schema alone; any other file is read
                ' with its inline schema.
                If IO.Path.GetExtension(archivo).Equals(".xsd", StringComparison.OrdinalIgnoreCase) Then ds.ReadXmlSchema(archivo) Else ds.ReadXml(archivo, XmlReadMode.ReadSchema)
                Return ds
            Catch ex As Exception
                MostrarErrorSql(ex, archivo)
                Return Nothing
            End Try
        End Function

        ''' <summary>Inserts the rows of an XML file (with its XSD schema) into the tables of the same names.</summary>
        Public Function XML_ImportarArchivo(archivo As String, Optional archivoXsd As String = "", Optional log As Object = Nothing) As Boolean
            Dim ds As DataSet = XML_ImportarArchivoDS(archivo, archivoXsd)
            ' AndAlso stops a failed read from reaching the insert step, returning False.
            Return ds IsNot Nothing AndAlso DataSetImportarDatos(ds, log)
        End Function

        ''' <summary>Creates the tables of a DataSet's schema that the database lacks.</summary>
        Public Function DataSetImportarSchema(ds As DataSet) As Boolean
            Dim ok As Boolean = True
            For Each t As DataTable In ds.Tables
                ' Existing tables are left as they are; EjecutarSql runs before ok is tested, so
                ' one failed CREATE does not stop later tables from being created, and ok stays
                ' True only if every CREATE returned nonzero.
                If Not Info.ExisteTabla("", "", t.TableName) Then ok = EjecutarSql(InstruccionSql_CreateTable(t, t.TableName)) <> 0 AndAlso ok
            Next
            Return ok
        End Function

        ''' <summary>Inserts the rows of every table of a DataSet into the table of the same name. True when all went in.</summary>
        Public Function DataSetImportarDatos(ds As DataSet, Optional log As Object = Nothing, Optional reemplazar As Object = Nothing) As Boolean
            Dim ok As Boolean = True
            For Each t As DataTable In ds.Tables
                ' Sums what InsertarFila returns for the rows of this table.
                Dim n As Integer = 0
                For Each r As DataRow In t.Rows
                    ' Each row has its own Try, so a bad row is logged with its table name and
                    ' sets ok to False while the rest are still inserted.
                    Try
                        n += InsertarFila(t.TableName, r, "", "", False)
                    Catch ex As Exception
                        ok = False
                        Registrar(log, t.TableName & ": " & ex.Message)
                    End Try
                Next
                ' Logged for every table even when some rows failed, e.g. "Clientes: 12
                ' registros".
                Registrar(log, t.TableName & ": " & n & " registros")
            Next
            Return ok
        End Function

        ''' <summary>CREATE TABLE for the columns of a query or table (its schema), named nombreTabla, with its key when conClave.</summary>
        Public Function InstruccionSql_CreateTable(sqlOTabla As String, nombreTabla As String, Optional conClave As Boolean = True) As String
            Dim s As String = If(sqlOTabla, "").Trim
            ' Text without a space is taken as a bare table name, e.g. "Clientes" becomes "SELECT
            ' * FROM Clientes WHERE 1=0".
            If Not s.Contains(" ") Then s = "SELECT * FROM " & s & " WHERE 1=0"
            Dim esquema As DataTable = DimeSchemaTable(s)
            If esquema Is Nothing Then Return ""
            Dim dt As New DataTable(nombreTabla)
            Dim claves As New List(Of DataColumn)
            For Each r As DataRow In esquema.Rows
                ' A DataType entry that is not a Type falls back to String.
                Dim c = dt.Columns.Add(r("ColumnName").ToString, If(TryCast(r("DataType"), Type), GetType(String)))
                ' Only string columns take a length from ColumnSize.
                If c.DataType Is GetType(String) Then c.MaxLength = __A_Integer(r("ColumnSize"))
                c.AllowDBNull = __A_Boolean(r("AllowDBNull"))
                c.AutoIncrement = __A_Boolean(r("IsAutoIncrement"))
                ' Key columns are collected in schema order, giving the order of the PRIMARY KEY
                ' clause.
                If conClave AndAlso __A_Boolean(r("IsKey")) Then claves.Add(c)
            Next
            dt.PrimaryKey = claves.ToArray
            ' Hands off to the DataTable overload so both forms produce the same statement text.
            Return InstruccionSql_CreateTable(dt, nombreTabla)
        End Function

        Public Function InstruccionSql_CreateTable(dt As DataTable, nombreTabla As String) As String
            Dim cols As New List(Of String)
            For Each c As DataColumn In dt.Columns
                ' A length is passed only when MaxLength is 1 to 7999; DataColumn's default of -1
                ' or anything larger passes 0.
                Dim tipo As String = SL.Datos.TipoSqlDadoDataType(c.DataType, If(c.MaxLength > 0 AndAlso c.MaxLength < 8000, c.MaxLength, 0), 18, 4, UsarTiposOracle)
                ' IDENTITY is added only on a SQL Server connection; other connection types get no
                ' auto-increment clause.
                If c.AutoIncrement AndAlso _tipo = TiposConexion.SqlServer Then tipo &= " IDENTITY(1,1)"
                ' Key columns are always NOT NULL whatever their AllowDBNull says.
                cols.Add(c.ColumnName & " " & tipo & If(c.AllowDBNull AndAlso Not dt.PrimaryKey.Contains(c), " NULL", " NOT NULL"))
            Next
            ' For a key on A and B this adds "PRIMARY KEY (A,B)" after the column list.
            If dt.PrimaryKey.Length > 0 Then cols.Add("PRIMARY KEY (" & String.Join(",", dt.PrimaryKey.Select(Function(c) c.ColumnName)) & ")")
            Return "CREATE TABLE " & nombreTabla & " (" & String.Join(", ", cols) & ")"
        End Function
#End Region

#Region "Templates"
        ''' <summary>The variables ReemplazaInstruccionesSql replaces in a text besides its tags.</summary>
        Public Shared Function __ListaVariablesEntorno() As String
            ' One line per placeholder, describing the variables ReemplazaInstruccionesSql
            ' replaces before any tag.
            Return "{Fecha}  fecha actual" & vbCrLf & "{Hora}  hora actual" & vbCrLf & "{Equipo}  nombre del equipo" & vbCrLf & "{UsuarioWindows}  usuario de Windows"
        End Function

        Private Function Formatear(v As Object, formato As String) As String
            ' Outer quotes are stripped, so "0.00" captured by the {Sql} forms arrives as 0.00.
            formato = If(formato, "").Trim.Trim(""""c)
            ' A null with a format ending in SQL gives the literal NULL so the result can be
            ' spliced into a query; otherwise it gives "".
            If v Is Nothing OrElse IsDBNull(v) Then Return If(formato.EndsWith("SQL"), "NULL", "")
            ' Format names are matched without regard to case; anything unlisted falls through to
            ' Format.
            Select Case formato.ToUpperInvariant
                Case "" : Return v.ToString
                Case "TSQL" : Return SQL.PonComillas(v)
                Case "NSQL" : Return __SQL.__A_Numero(__A_Double(v))
                Case "FSQL" : Return SQL.A_Fecha(v, False)
                Case "FHSQL" : Return SQL.A_Fecha(v, True)
                ' Day of the year in three digits, e.g. 1 February gives "032".
                Case "JUL" : Return __A_Fecha(v).DayOfYear.ToString("000")
            End Select
            ' Numeric text is converted to Double so a number format applies to its value rather
            ' than to the string.
            If TypeOf v Is String AndAlso IsNumeric(v) Then v = __A_Double(v)
            Return Microsoft.VisualBasic.Format(v, formato)
        End Function

        ''' <summary>A field reference "Campo", "Campo::formato" or "Campo&lt;FMT&gt;formato&lt;/FMT&gt;" of a row, formatted.</summary>
        Private Function Campo(fila As DataRow, referencia As String) As String
            Dim formato As String = ""
            ' The lazy first group makes the first "::" the split, so "Importe::0.00" gives
            ' Importe and 0.00, and "Fecha<FMT>dd/MM</FMT>" gives Fecha and dd/MM; only one of
            ' groups 2 and 3 can match, so joining them yields the format.
            Dim m = Regex.Match(referencia, "^(.*?)(?:::(.*)|<FMT>(.*)</FMT>)$", RegexOptions.Singleline)
            If m.Success Then referencia = m.Groups(1).Value : formato = m.Groups(2).Value & m.Groups(3).Value
            ' No row or an unknown column gives "" rather than an error.
            If fila Is Nothing OrElse Not fila.Table.Columns.Contains(referencia.Trim) Then Return ""
            Return Formatear(fila(referencia.Trim), formato)
        End Function

        ''' <summary>
        ''' Replaces in a text the environment variables and the SQL tags: {REEMPLAZA:a:b},
        ''' &lt;SQL_DRnn&gt;query&lt;/SQL_DRnn&gt; with &lt;DRnn&gt;Campo[::formato]&lt;/DRnn&gt;,
        ''' &lt;TABLA_LINEAS&gt;&lt;DT_LINEAS&gt;query&lt;/DT_LINEAS&gt;...&lt;C&gt;Campo&lt;/C&gt;...&lt;/TABLA_LINEAS&gt;,
        ''' &lt;SQL&gt;query[&lt;FMT&gt;f&lt;/FMT&gt;]&lt;/SQL&gt;, {{Sql::query::"f"}}, {Sql:query:"f"},
        ''' &lt;NREG_SQL&gt;, &lt;BOOL_SQL&gt;, &lt;ACCION_SQL&gt; and &lt;SI&gt;condicion;verdadero;falso&lt;/SI&gt;.
        ''' </summary>
        Public Function ReemplazaInstruccionesSql(texto As String, Optional nivel As Integer = 0) As String
            If String.IsNullOrEmpty(texto) Then Return ""
            ' Environment variables go first, so they can be used inside the queries of every
            ' later tag.
            Dim t As String = texto.Replace("{Fecha}", Date.Today.ToShortDateString).Replace("{Hora}", Date.Now.ToShortTimeString) _
                                   .Replace("{Equipo}", Environment.MachineName).Replace("{UsuarioWindows}", Environment.UserName)
            Const O As RegexOptions = RegexOptions.Singleline Or RegexOptions.IgnoreCase
            ' The tag is removed and every occurrence of its first part in the whole text becomes
            ' the second, e.g. {REEMPLAZA:@id:5} turns each @id into 5.
            For Each m As Match In Regex.Matches(t, "\{REEMPLAZA:([^:}]*):([^}]*)\}", O)
                t = t.Replace(m.Value, "").Replace(m.Groups(1).Value, m.Groups(2).Value)
            Next
            ' The backreference requires the closing tag to carry the same number; the block is
            ' removed and its row then fills every <DRnn> field with that number anywhere in the
            ' text.
            For Each m As Match In Regex.Matches(t, "<SQL_DR(\d+)>(.*?)</SQL_DR\1>", O)
                Dim fila As DataRow = DimeDataRow(ReemplazaInstruccionesSql(m.Groups(2).Value, nivel + 1))
                t = t.Replace(m.Value, "")
                t = Regex.Replace(t, "<DR" & m.Groups(1).Value & ">(.*?)</DR" & m.Groups(1).Value & ">", Function(x) Campo(fila, x.Groups(1).Value), O)
            Next
            ' The DT_LINEAS query runs once as the text stands at this point, and the body is
            ' repeated per row; on the third row {{IndiceB0}} becomes 2 and {{IndiceB1}},
            ' {{Indice}} and {{Linea}} become 3.
            t = Regex.Replace(t, "<TABLA_LINEAS>\s*<DT_LINEAS>(.*?)</DT_LINEAS>(.*?)</TABLA_LINEAS>", Function(m)
                                                                                                        Dim dt As DataTable = DataTable(m.Groups(1).Value)
                                                                                                        Dim sb As New Text.StringBuilder
                                                                                                        ' A failed query gives an upper bound of -1, so the
                                                                                                        ' whole block becomes empty.
                                                                                                        For i As Integer = 0 To If(dt Is Nothing, -1, dt.Rows.Count - 1)
                                                                                                            Dim fila As DataRow = dt.Rows(i)
                                                                                                            sb.Append(Regex.Replace(m.Groups(2).Value, "<C>(.*?)</C>", Function(x) Campo(fila, x.Groups(1).Value), O) _
                                                                                                                .Replace("{{IndiceB0}}", i.ToString).Replace("{{IndiceB1}}", (i + 1).ToString) _
                                                                                                                .Replace("{{Indice}}", (i + 1).ToString).Replace("{{Linea}}", (i + 1).ToString))
                                                                                                        Next
                                                                                                        Return sb.ToString
                                                                                                    End Function, O)
            ' Done after row expansion, so repeated line bodies can use these placeholders too.
            t = t.Replace("{{Intro}}", vbCrLf).Replace("{{Tab}}", vbTab)
            ' Expands the query one level deeper, then formats the first column of its first row;
            ' no rows pass Nothing, giving "" or NULL.
            Dim valor = Function(sql As String, formato As String) As String
                            Dim dt As DataTable = DataTable(ReemplazaInstruccionesSql(sql, nivel + 1))
                            Return Formatear(If(dt Is Nothing OrElse dt.Rows.Count = 0, Nothing, dt.Rows(0)(0)), formato)
                        End Function
            ' The lazy query group stops before an optional <FMT> part.
            t = Regex.Replace(t, "<SQL>(.*?)(?:<FMT>(.*?)</FMT>)?</SQL>", Function(m) valor(m.Groups(1).Value, m.Groups(2).Value), O)
            ' The format must be in double quotes, e.g. {{Sql::SELECT 1::"0.00"}}; Formatear
            ' removes the quotes.
            t = Regex.Replace(t, "\{\{Sql::(.*?)(?:::(""[^""]*""))?\}\}", Function(m) valor(m.Groups(1).Value, m.Groups(2).Value), O)
            ' Runs after the double-brace form, whose text would otherwise contain a match for
            ' this pattern.
            t = Regex.Replace(t, "\{Sql:(.*?)(?::(""[^""]*""))?\}", Function(m) valor(m.Groups(1).Value, m.Groups(2).Value), O)
            ' Replaced by the number EjecutarSql returns for the statement.
            t = Regex.Replace(t, "<NREG_SQL>(.*?)</NREG_SQL>", Function(m) EjecutarSql(m.Groups(1).Value).ToString, O)
            ' The first value from DimeValorCampo becomes "1" or "0".
            t = Regex.Replace(t, "<BOOL_SQL>(.*?)</BOOL_SQL>", Function(m) If(__A_Boolean(DimeValorCampo(m.Groups(1).Value)), "1", "0"), O)
            ' Runs the statement only for its effect; the tag is replaced by "".
            t = Regex.Replace(t, "<ACCION_SQL>(.*?)</ACCION_SQL>", Function(m)
                                                                      EjecutarSql(m.Groups(1).Value)
                                                                      Return ""
                                                                  End Function, O)
            ' Runs last so conditions can use values produced above; the lazy groups split at the
            ' first two semicolons, so only the false branch may contain one.
            t = Regex.Replace(t, "<SI>(.*?);(.*?);(.*?)</SI>", Function(m)
                                                                  Dim c As String = m.Groups(1).Value.Trim
                                                                  ' "<REG_EX>pattern</REG_EX>text" tests the text
                                                                  ' against the pattern; any other condition goes to
                                                                  ' ValidarCondicionExpresionSql with an optional SQL:
                                                                  ' prefix removed.
                                                                  Dim re = Regex.Match(c, "^<REG_EX>(.*?)</REG_EX>(.*)$", O)
                                                                  Dim cumple As Boolean
                                                                  If re.Success Then
                                                                      cumple = Regex.IsMatch(re.Groups(2).Value, re.Groups(1).Value)
                                                                  Else
                                                                      cumple = ValidarCondicionExpresionSql(If(c.StartsWith("SQL:", StringComparison.OrdinalIgnoreCase), c.Substring(4), c))
                                                                  End If
                                                                  Return If(cumple, m.Groups(2).Value, m.Groups(3).Value)
                                                              End Function, O)
            Return t
        End Function
#End Region

    End Class

End Namespace
