' Answers questions about the connected database's structure: its name, tables and views, columns,
' the server's databases and the types of columns. Almost everything rests on
' DbConnection.GetSchema collections or on the schema table of a query that returns no rows (WHERE
' 1=0). Tablas is the base for the existence checks, the counts and the combo fillers, and
' DimeCampos feeds the column lists. FilaColumna reads from a per-instance cache of schema tables
' and feeds DimeDataType and FormateaValor. These turn a column's .NET type into a basic type with
' __TipoBasico and then into a SQL literal with the dialect helper. Reads connect on demand
' through Conectar and mostly answer with Nothing, empty, False or 0 on failure.
Imports System.Data.Common

Namespace SL

    Partial Public Class __DB

        ''' <summary>Metadata of the connection (database name, tables, views, columns), read through DbConnection.GetSchema.</summary>
        Partial Public Class __Info

            ''' <summary>
            ''' The owning __DB; the connection, the SQL dialect helper and error reporting are all
            ''' reached through it.
            ''' </summary>
            Private ReadOnly _db As __DB

            Public Sub New(db As __DB)
                _db = db
            End Sub

            ''' <summary>Name of the current database.</summary>
            Public ReadOnly Property Database As String
                Get
                    ' A live connection's Database wins; without one, the name is read from the
                    ' connection string, with the "database" key tried before "initial catalog".
                    If _db.Conectar() Then Return _db.Conexion.Database
                    Try
                        ' DbConnectionStringBuilder matches keys ignoring case; a malformed
                        ' connection string throws here, is swallowed, and the property ends as
                        ' "".
                        Dim b As New DbConnectionStringBuilder With {.ConnectionString = _db.CnxCadena}
                        For Each k In {"database", "initial catalog"}
                            If b.ContainsKey(k) Then Return b(k).ToString
                        Next
                    Catch
                    End Try
                    Return ""
                End Get
            End Property

            Public Function ServerVersion() As String
                ' The provider's version text, or "" when Conectar fails; SqlServer_iVersion
                ' parses it.
                Return If(_db.Conectar(), _db.Conexion.ServerVersion, "")
            End Function

            ''' <summary>DbConnection.GetSchema of a collection ("" gives the list of collections).</summary>
            Public Function DimeSchema(coleccion As String, Optional restricciones() As String = Nothing) As DataTable
                Try
                    If Not _db.Conectar() Then Return Nothing
                    If String.IsNullOrEmpty(coleccion) Then Return _db.Conexion.GetSchema()
                    ' Restrictions are positional and follow the provider's order for the
                    ' collection; passing Nothing asks for the whole collection unfiltered.
                    If restricciones Is Nothing Then Return _db.Conexion.GetSchema(coleccion)
                    Return _db.Conexion.GetSchema(coleccion, restricciones)
                Catch ex As Exception
                    ' Errors are reported through MostrarErrorSql and then become Nothing, so
                    ' every caller in this class checks for Nothing before reading rows.
                    _db.MostrarErrorSql(ex, "GetSchema " & coleccion)
                    Return Nothing
                End Try
            End Function

            ''' <summary>Tables (GetSchema "Tables": catalog, schema, name, type), with the views when asked.</summary>
            Public Function Tablas(Optional incluirVistas As Boolean = False) As DataTable
                Dim dt As DataTable = DimeSchema("Tables")
                If dt Is Nothing Then Return Nothing
                ' Some providers give no TABLE_TYPE column; then nothing is filtered here and the
                ' type tests below are skipped.
                Dim tipo As DataColumn = If(dt.Columns.Contains("TABLE_TYPE"), dt.Columns("TABLE_TYPE"), Nothing)
                If tipo IsNot Nothing Then
                    ' Select() returns an array snapshot, so rows can be marked deleted while
                    ' looping; AcceptChanges then removes them, so later loops and Rows.Count do
                    ' not meet deleted rows. For example, rows typed "SYSTEM TABLE" always go,
                    ' "VIEW" rows go unless incluirVistas, and "BASE TABLE" rows stay.
                    For Each r As DataRow In dt.Select()
                        Dim t As String = r(tipo).ToString.ToUpperInvariant
                        If t.Contains("SYSTEM") OrElse (Not incluirVistas AndAlso t.Contains("VIEW")) Then r.Delete()
                    Next
                    dt.AcceptChanges()
                End If
                ' Views are fetched from the "Views" collection only when wanted and the Tables
                ' collection gave none; OrElse keeps the TABLE_TYPE filter from running when that
                ' column is missing.
                If incluirVistas AndAlso (tipo Is Nothing OrElse dt.Select("TABLE_TYPE LIKE '%VIEW%'").Length = 0) Then
                    Dim v As DataTable = DimeSchema("Views")
                    If v IsNot Nothing AndAlso v.Columns.Contains("TABLE_NAME") Then
                        For Each r As DataRow In v.Rows
                            ' Added view rows carry only TABLE_NAME and, when the column exists,
                            ' TABLE_TYPE "VIEW"; their other columns stay DBNull.
                            Dim n As DataRow = dt.NewRow()
                            n("TABLE_NAME") = r("TABLE_NAME")
                            If tipo IsNot Nothing Then n(tipo) = "VIEW"
                            dt.Rows.Add(n)
                        Next
                    End If
                End If
                Return dt
            End Function

            Public Function NumeroTablas(Optional incluirVistas As Boolean = False) As Integer
                Dim dt As DataTable = Tablas(incluirVistas)
                ' A failed read counts as 0 tables, the same as an empty database.
                Return If(dt Is Nothing, 0, dt.Rows.Count)
            End Function

            ''' <summary>
            ''' Strips owner, database and brackets: " [dbo].[Clientes] " trims to
            ''' "[dbo].[Clientes]", is cut after the last dot to "[Clientes]", and ends as
            ''' "Clientes". Nothing gives "".
            ''' </summary>
            Private Shared Function SinPrefijo(tabla As String) As String
                Dim t As String = If(tabla, "").Trim
                If t.Contains(".") Then t = t.Substring(t.LastIndexOf("."c) + 1)
                Return t.Trim("["c, "]"c)
            End Function

            ''' <summary>True when the table (or view) exists in the current database, or in baseDatos when it is another one.</summary>
            Public Function ExisteTabla(Optional baseDatos As String = "", Optional propietario As String = "", Optional tabla As String = "") As Boolean
                ' A database that differs from the current one, ignoring case, is checked by
                ' running a zero-row SELECT on baseDatos.propietario.tabla; any result table, even
                ' an empty one, means the object exists.
                If baseDatos <> "" AndAlso Not String.Equals(baseDatos, Database, StringComparison.OrdinalIgnoreCase) Then
                    Return _db.DataTable("SELECT * FROM " & baseDatos & "." & propietario & "." & SinPrefijo(tabla) & " WHERE 1=0", Nothing, "Table", False) IsNot Nothing
                End If
                ' In the current database, the bare name is compared with tables and views
                ' together, so owner and database parts given in tabla play no part.
                Return ExisteObjeto(SinPrefijo(tabla), True)
            End Function

            Public Function ExisteVista(baseDatos As String, Optional propietario As String = "", Optional vista As String = "") As Boolean
                ' With one argument, ExisteVista("MiVista") takes it as the view name in the
                ' current database. A table of that name also gives True, since ExisteTabla
                ' searches tables and views together.
                If vista = "" Then vista = baseDatos : baseDatos = ""
                Return ExisteTabla(baseDatos, propietario, vista)
            End Function

            Private Function ExisteObjeto(nombre As String, incluirVistas As Boolean) As Boolean
                Dim dt As DataTable = Tablas(incluirVistas)
                If dt Is Nothing Then Return False
                For Each r As DataRow In dt.Rows
                    ' Only TABLE_NAME is compared, ignoring case, so a name that exists under any
                    ' schema matches.
                    If String.Equals(r("TABLE_NAME").ToString, nombre, StringComparison.OrdinalIgnoreCase) Then Return True
                Next
                Return False
            End Function

            ''' <summary>The current database's name; propietario receives the default owner (dbo on SQL Server) when empty.</summary>
            Public Function IS_BaseDatosActual(Optional ByRef propietario As String = "") As String
                ' propietario is filled only when the caller left it empty and the connection is
                ' SQL Server; otherwise it comes back as given.
                If propietario = "" AndAlso _db.TipoConexion = TiposConexion.SqlServer Then propietario = "dbo"
                Return Database
            End Function

            ''' <summary>Columns of a table (COLUMN_NAME first, then DATA_TYPE, CHARACTER_MAXIMUM_LENGTH, NUMERIC_PRECISION, NUMERIC_SCALE, IS_NULLABLE, COLUMN_DEFAULT), in their order.</summary>
            Public Function DimeCampos(tabla As String) As DataTable
                ' Columns restrictions are {catalog, schema, table, column}. Only the table is
                ' restricted, so same-named tables in several schemas all contribute their
                ' columns.
                Dim dt As DataTable = DimeSchema("Columns", New String() {Nothing, Nothing, SinPrefijo(tabla), Nothing})
                If dt Is Nothing Then Return Nothing
                Dim cols As New List(Of String)
                ' Only the columns the provider supplies are kept, in this order, so COLUMN_NAME
                ' sits at index 0 whenever it exists; DimeCamposTablaSepComas and ExisteColumna
                ' read r(0).
                For Each c In {"COLUMN_NAME", "DATA_TYPE", "CHARACTER_MAXIMUM_LENGTH", "NUMERIC_PRECISION", "NUMERIC_SCALE", "IS_NULLABLE", "COLUMN_DEFAULT"}
                    If dt.Columns.Contains(c) Then cols.Add(c)
                Next
                Dim v As New DataView(dt)
                ' Without ORDINAL_POSITION the provider's row order is kept.
                If dt.Columns.Contains("ORDINAL_POSITION") Then v.Sort = "ORDINAL_POSITION"
                Return v.ToTable(False, cols.ToArray)
            End Function

            ''' <summary>The table's column names separated by commas, less those listed in excluir.</summary>
            Public Function DimeCamposTablaSepComas(tabla As String, Optional excluir As String = "") As String
                Dim dt As DataTable = DimeCampos(tabla)
                If dt Is Nothing Then Return ""
                Dim l As New List(Of String)
                For Each r As DataRow In dt.Rows
                    Dim n As String = r(0).ToString
                    ' excluir is a comma or semicolon list whose entries may carry a table prefix.
                    ' For example, with columns Id, Nombre and Email and excluir "t.Id;Nombre",
                    ' only Email is kept and the result is "Email", joined with no spaces.
                    If Not __SQL.__CampoEstaIncluidoEnListaCampos(n, excluir) Then l.Add(n)
                Next
                Return String.Join(",", l)
            End Function

            Public Function ExisteColumna(baseDatos As String, propietario As String, tabla As String, columna As String, Optional ByRef tipo As String = "", Optional ByRef tamaño As Integer = 0) As Boolean
                Dim dt As DataTable = DimeCampos(tabla)
                If dt Is Nothing Then Return False
                For Each r As DataRow In dt.Rows
                    ' The first column match wins, ignoring case; tipo and tamaño are written only
                    ' on a match.
                    If String.Equals(r(0).ToString, columna, StringComparison.OrdinalIgnoreCase) Then
                        tipo = r("DATA_TYPE").ToString
                        If dt.Columns.Contains("CHARACTER_MAXIMUM_LENGTH") Then tamaño = __A_Integer(r("CHARACTER_MAXIMUM_LENGTH"))
                        Return True
                    End If
                Next
                Return False
            End Function

            ''' <summary>Databases on the server (GetSchema "Databases").</summary>
            Public Function BasesDeDatos() As DataTable
                Return DimeSchema("Databases")
            End Function

            Public Function ExisteBaseDeDatos(nombre As String) As Boolean
                Dim dt As DataTable = BasesDeDatos()
                If dt Is Nothing OrElse dt.Columns.Count = 0 Then Return False
                For Each r As DataRow In dt.Rows
                    ' The database name is taken to be the collection's first column.
                    If String.Equals(r(0).ToString, nombre, StringComparison.OrdinalIgnoreCase) Then Return True
                Next
                Return False
            End Function

            Public Function NumeroVistas() As Integer
                Dim dt As DataTable = Tablas(True)
                ' Counts views whether they came from the Tables collection or were added from the
                ' Views collection.
                Return If(dt Is Nothing, 0, dt.Select("TABLE_TYPE LIKE '%VIEW%'").Length)
            End Function

            ''' <summary>Major version number of the server (the first number of ServerVersion).</summary>
            Public Function SqlServer_iVersion() As Integer
                ' The first run of digits in the version text: "9.8.7" gives 9; an empty text,
                ' when not connected, gives 0.
                Dim m = Text.RegularExpressions.Regex.Match(ServerVersion(), "\d+")
                Return If(m.Success, CInt(m.Value), 0)
            End Function

            ''' <summary>Connections open on a database of the server.</summary>
            Public Function SqlServer_Pool_NumeroConexiones(baseDatos As String) As Integer
                ' The database name is quoted with PonComillas, so embedded quotes are doubled.
                Return _db.DimeValorCampo_int("SELECT COUNT(*) FROM master..sysprocesses WHERE dbid=DB_ID(" & _db.SQL.PonComillas(baseDatos) & ")")
            End Function

            ''' <summary>Fills a ComboBox (or an editor with Properties.Items) with the tables or the views.</summary>
            Public Sub RellenaTablas(combo As Object, Optional incluirVistas As Boolean = False, Optional incluirBaseDatos As Boolean = False, Optional incluirPropietario As Boolean = False)
                Rellena(combo, Tablas(incluirVistas), Nothing, incluirBaseDatos, incluirPropietario)
            End Sub
            Public Sub RellenaVistas(combo As Object, Optional incluirBaseDatos As Boolean = False, Optional incluirPropietario As Boolean = False)
                Rellena(combo, Tablas(True), "VIEW", incluirBaseDatos, incluirPropietario)
            End Sub
            Private Sub Rellena(combo As Object, dt As DataTable, tipo As String, incluirBaseDatos As Boolean, incluirPropietario As Boolean)
                ' A WinForms ComboBox uses its Items; any other object is reached late-bound
                ' through combo.Properties.Items and must expose it as an IList.
                Dim items As IList = If(TypeOf combo Is ComboBox, CType(CType(combo, ComboBox).Items, IList), CType(combo.Properties.Items, IList))
                ' The list is cleared first, so a failed read leaves it empty rather than stale.
                items.Clear()
                If dt Is Nothing Then Return
                For Each r As DataRow In dt.Rows
                    ' The type test is used only by RellenaVistas, which passes "VIEW" against the
                    ' upper-cased TABLE_TYPE.
                    If tipo IsNot Nothing AndAlso Not r("TABLE_TYPE").ToString.ToUpperInvariant.Contains(tipo) Then Continue For
                    Dim n As String = r("TABLE_NAME").ToString
                    If incluirPropietario Then n = If(dt.Columns.Contains("TABLE_SCHEMA"), r("TABLE_SCHEMA").ToString, "") & "." & n
                    ' Names come out as "dbo.Clientes" with the owner, "Db.dbo.Clientes" with
                    ' both, and "Db..Clientes" with the database only; the empty owner keeps two
                    ' dots.
                    If incluirBaseDatos Then n = Database & "." & If(incluirPropietario, "", ".") & n
                    items.Add(n)
                Next
            End Sub

            ''' <summary>Key columns of the table a query reads (none when it can't be read).</summary>
            Public Function DimeClaves(sql As String, Optional indiceTabla As Integer = 0) As String()
                Dim dt As DataTable = _db.DimeSchemaTable(sql)
                If dt Is Nothing Then Return New String() {}
                ' DimeSchemaTable gives one row per result column; the rows whose IsKey reads true
                ' supply ColumnName.
                Return (From r As DataRow In dt.Rows Where __A_Boolean(r("IsKey")) Select n = r("ColumnName").ToString).ToArray
            End Function

            ''' <summary>Field definition, as the editing windows use it.</summary>
            Public Structure EvdebexCampos
                Public campo As String
                Public titulo As String
                Public descripcion As String
                ''' <summary>
                ''' Derived from dataType when built by evdebexCampo, or from the column's .NET type
                ''' when read from a schema.
                ''' </summary>
                Public tipoBasico As SL.Datos.TiposBasicos
                ''' <summary>
                ''' Holds a .NET type's full name when filled from a schema; evdebexCampo stores
                ''' whatever type name it receives.
                ''' </summary>
                Public dataType As String
                Public tipoSQL As String
                Public longitud As Integer
                Public precision As Integer
                Public escala As Integer
                Public esClave As Boolean
                Public esIdentidad As Boolean
                Public admiteNulos As Boolean
                Public valorDefecto As String
                Public valoresPosibles As String
                ''' <summary>
                ''' Schema-built definitions set this for auto-increment columns.
                ''' </summary>
                Public soloLectura As Boolean
                Public oculto As Boolean
                Public tipoEditor As String
                Public tab As String
                Public grupo As String
                Public sql As String
                Public sqlSelectName As String
                Public maestroTabla As String
                Public maestroCampoId As String
                Public maestroCampoCodigo As String
                Public maestroCampoDescripcion As String
                Public maestroFiltro As String
            End Structure

            Public Function evdebexCampo(campo As String, titulo As String, descripcion As String, dataType As String,
                                         Optional longitud As Integer = 0, Optional precision As Integer = 0, Optional escala As Integer = 0,
                                         Optional valorDefecto As String = "", Optional valoresPosibles As String = "", Optional admiteNulos As Boolean = True,
                                         Optional tipoEditor As String = "", Optional tab As String = "", Optional grupo As String = "",
                                         Optional sql As String = "", Optional sqlSelectName As String = "", Optional maestroTabla As String = "",
                                         Optional maestroCampoId As String = "", Optional maestroCampoCodigo As String = "", Optional maestroCampoDescripcion As String = "",
                                         Optional tipoSQL As String = "", Optional esClave As Boolean = False, Optional esIdentidad As Boolean = False,
                                         Optional soloLectura As Boolean = False, Optional oculto As Boolean = False) As EvdebexCampos
                ' For example, dataType "varchar(50)" is cut to "varchar", which maps to String
                ' and so to Texto, and tipoSQL stays "varchar(50)" when none is given.
                Return New EvdebexCampos With {.campo = campo, .titulo = titulo, .descripcion = descripcion, .dataType = dataType,
                    .tipoBasico = __TipoBasico(__DimeDataTypeDadoTipoCampo(dataType)), .longitud = longitud, .precision = precision, .escala = escala,
                    .valorDefecto = valorDefecto, .valoresPosibles = valoresPosibles, .admiteNulos = admiteNulos, .tipoEditor = tipoEditor,
                    .tab = tab, .grupo = grupo, .sql = sql, .sqlSelectName = sqlSelectName, .maestroTabla = maestroTabla, .maestroCampoId = maestroCampoId,
                    .maestroCampoCodigo = maestroCampoCodigo, .maestroCampoDescripcion = maestroCampoDescripcion,
                    .tipoSQL = If(tipoSQL = "", dataType, tipoSQL), .esClave = esClave, .esIdentidad = esIdentidad, .soloLectura = soloLectura, .oculto = oculto}
            End Function

            ''' <summary>The .NET type for a SQL (or .NET) type name.</summary>
            Public Shared Function __DimeDataTypeDadoTipoCampo(tipo As String) As Type
                Dim t As String = If(tipo, "").ToLowerInvariant
                ' Names such as "System.Int32" are first resolved as .NET types, ignoring case; an
                ' unresolved one loses "system." and goes through the table below.
                If t.StartsWith("system.") Then
                    Dim r As Type = Type.GetType(tipo, False, True)
                    If r IsNot Nothing Then Return r
                    t = t.Substring(7)
                End If
                ' Size parts are dropped before matching, so "decimal(18,2)" matches "decimal" and
                ' gives Decimal. Nothing, "" and unknown names give String.
                If t.Contains("(") Then t = t.Substring(0, t.IndexOf("("c))
                Select Case t.Trim
                    Case "bit", "boolean", "bool" : Return GetType(Boolean)
                    ' Small integer types and byte widen to Integer, and "timestamp" counts as a
                    ' date.
                    Case "int", "integer", "int32", "smallint", "tinyint", "int16", "byte" : Return GetType(Integer)
                    Case "bigint", "int64", "long", "counter" : Return GetType(Long)
                    Case "decimal", "numeric", "money", "smallmoney", "currency" : Return GetType(Decimal)
                    Case "float", "real", "double", "single" : Return GetType(Double)
                    Case "datetime", "date", "smalldatetime", "datetime2", "time", "timestamp" : Return GetType(Date)
                    Case "image", "varbinary", "binary", "blob", "byte[]" : Return GetType(Byte())
                End Select
                Return GetType(String)
            End Function

            ''' <summary>The basic type (SL.Datos.TiposBasicos) of a .NET type.</summary>
            Public Shared Function __TipoBasico(t As Type) As SL.Datos.TiposBasicos
                ' A Nothing type gives TypeCode.Empty, so it lands on Ninguno, as do byte arrays,
                ' Guid, Char and the unsigned integers.
                Select Case Type.GetTypeCode(t)
                    Case TypeCode.Boolean : Return SL.Datos.TiposBasicos.Logico
                    Case TypeCode.DateTime : Return SL.Datos.TiposBasicos.Fecha
                    Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Byte, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                        Return SL.Datos.TiposBasicos.Numerico
                    Case TypeCode.String : Return SL.Datos.TiposBasicos.Texto
                End Select
                Return SL.Datos.TiposBasicos.Ninguno
            End Function

            Private Function Definicion(col As DataRow) As EvdebexCampos
                ' A missing or non-Type DataType falls back to String, so the column is handled as
                ' text.
                Dim t As Type = TryCast(col("DataType"), Type)
                If t Is Nothing Then t = GetType(String)
                Dim nombre As String = col("ColumnName").ToString
                ' DataTypeName, when the provider supplies it, gives the database's own type name;
                ' otherwise the short .NET name, such as "Int32", is used.
                Dim tipoSql As String = If(col.Table.Columns.Contains("DataTypeName"), col("DataTypeName").ToString, t.Name)
                Return New EvdebexCampos With {.campo = nombre, .titulo = nombre, .descripcion = nombre, .dataType = t.FullName, .tipoSQL = tipoSql,
                    .tipoBasico = __TipoBasico(t), .longitud = __A_Integer(col("ColumnSize")), .precision = __A_Integer(col("NumericPrecision")),
                    .escala = __A_Integer(col("NumericScale")), .esClave = __A_Boolean(col("IsKey")), .esIdentidad = __A_Boolean(col("IsAutoIncrement")),
                    .admiteNulos = Not col.Table.Columns.Contains("AllowDBNull") OrElse __A_Boolean(col("AllowDBNull")),
                    .soloLectura = __A_Boolean(col("IsAutoIncrement")), .valorDefecto = "", .valoresPosibles = "", .tipoEditor = "", .tab = "", .grupo = "",
                    .sql = "", .sqlSelectName = "", .maestroTabla = "", .maestroCampoId = "", .maestroCampoCodigo = "", .maestroCampoDescripcion = ""}
            End Function

            ''' <summary>Definitions of the columns of a table ("*" or a comma list), from its schema or the one given.</summary>
            Public Function CamposDefinicion(campos As String, tabla As String, Optional dtSchema As DataTable = Nothing) As EvdebexCampos()
                ' A given dtSchema is used as it is; otherwise a zero-row SELECT of the listed
                ' fields, or of *, supplies the schema.
                If dtSchema Is Nothing Then dtSchema = _db.DimeSchemaTable("SELECT " & If(String.IsNullOrWhiteSpace(campos), "*", campos) & " FROM " & tabla & " WHERE 1=0")
                If dtSchema Is Nothing Then Return New EvdebexCampos() {}
                Dim l As New List(Of EvdebexCampos)
                For Each r As DataRow In dtSchema.Rows
                    ' The list is applied again here so that a given dtSchema holding more columns
                    ' is narrowed to the ones asked for.
                    If String.IsNullOrWhiteSpace(campos) OrElse campos.Trim = "*" OrElse __SQL.__CampoEstaIncluidoEnListaCampos(r("ColumnName").ToString, campos) Then l.Add(Definicion(r))
                Next
                Return l.ToArray
            End Function

            ''' <summary>Definitions of the columns of a row's table.</summary>
            Public Function CamposDefinicion(fila As DataRow, Optional usarTiposOracle As Boolean = False) As EvdebexCampos()
                Dim l As New List(Of EvdebexCampos)
                For Each c As DataColumn In fila.Table.Columns
                    ' Built from DataColumn properties, so precision, escala and esClave stay 0 or
                    ' False; MaxLength is -1 for columns that have no length.
                    l.Add(New EvdebexCampos With {.campo = c.ColumnName, .titulo = c.Caption, .descripcion = c.Caption, .dataType = c.DataType.FullName,
                        .tipoSQL = SL.Datos.TipoSqlDadoDataType(c.DataType, c.MaxLength, 0, 0, usarTiposOracle), .tipoBasico = __TipoBasico(c.DataType),
                        .longitud = c.MaxLength, .esIdentidad = c.AutoIncrement, .admiteNulos = c.AllowDBNull, .soloLectura = c.ReadOnly,
                        .valorDefecto = "", .valoresPosibles = "", .tipoEditor = "", .tab = "", .grupo = "", .sql = "", .sqlSelectName = "",
                        .maestroTabla = "", .maestroCampoId = "", .maestroCampoCodigo = "", .maestroCampoDescripcion = ""})
                Next
                Return l.ToArray
            End Function

            ''' <summary>
            ''' Keyed by table name ignoring case; entries are never removed, so later calls on this
            ''' instance see the schema as first read.
            ''' </summary>
            Private ReadOnly _esquemas As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)

            ''' <summary>Schema (GetSchemaTable) of a table, kept once read.</summary>
            Friend Function EsquemaTabla(tabla As String) As DataTable
                Dim dt As DataTable = Nothing
                If Not _esquemas.TryGetValue(tabla, dt) Then
                    dt = _db.DimeSchemaTable("SELECT * FROM " & tabla & " WHERE 1=0")
                    ' Failed reads are not stored, so the next call tries again.
                    If dt IsNot Nothing Then _esquemas(tabla) = dt
                End If
                Return dt
            End Function

            Private Function FilaColumna(tabla As String, campo As String, dtSchema As DataTable) As DataRow
                ' A given dtSchema bypasses the cache entirely.
                If dtSchema Is Nothing Then dtSchema = EsquemaTabla(tabla)
                If dtSchema Is Nothing Then Return Nothing
                For Each r As DataRow In dtSchema.Rows
                    If String.Equals(r("ColumnName").ToString, campo, StringComparison.OrdinalIgnoreCase) Then Return r
                Next
                Return Nothing
            End Function

            ''' <summary>Type and properties of a column of a table. False when the column is not found.</summary>
            Public Function DimeDataType(tabla As String, campo As String, ByRef tipo As String, Optional ByRef longitud As Integer = 0, Optional dtSchema As DataTable = Nothing,
                                         Optional ByRef descripcion As String = "", Optional ByRef decimales As Integer = 0, Optional ByRef precision As Integer = 0,
                                         Optional ByRef noNulo As Boolean = False, Optional ByRef clavePrimaria As Boolean = False, Optional ByRef autoIncremento As Boolean = False,
                                         Optional ByRef requerido As Boolean = False) As Boolean
                Dim r As DataRow = FilaColumna(tabla, campo, dtSchema)
                If r Is Nothing Then Return False
                Dim d As EvdebexCampos = Definicion(r)
                tipo = d.tipoSQL : longitud = d.longitud : descripcion = d.descripcion : decimales = d.escala : precision = d.precision
                ' For example, an identity key column has noNulo True and autoIncremento True, so
                ' requerido is False; a NOT NULL plain column gives requerido True.
                noNulo = Not d.admiteNulos : clavePrimaria = d.esClave : autoIncremento = d.esIdentidad : requerido = noNulo AndAlso Not autoIncremento
                Return True
            End Function

            ''' <summary>
            ''' A value typed as text written as the SQL literal for the type of tabla.campo (NULL when
            ''' empty and not text); text longer than the column is cut when ajustarTexto.
            ''' tipoCampo and tamaño receive the column's basic type and size.
            ''' </summary>
            Public Function FormateaValor(tabla As String, campo As String, valor As String, Optional ajustarTexto As Boolean = False, Optional nuloSiVacio As Boolean = True,
                                          Optional dtSchema As DataTable = Nothing, Optional ByRef tipoCampo As SL.Datos.TiposBasicos = SL.Datos.TiposBasicos.Ninguno,
                                          Optional ByRef tamaño As Integer = 0) As String
                Dim r As DataRow = FilaColumna(tabla, campo, dtSchema)
                ' An unknown column is handled as text of size 0, so its value is quoted and never
                ' cut.
                Dim t As Type = If(r Is Nothing, GetType(String), TryCast(r("DataType"), Type))
                tipoCampo = __TipoBasico(t)
                tamaño = If(r Is Nothing, 0, __A_Integer(r("ColumnSize")))
                ' tipoCampo and tamaño are set before the literal is built, so the caller gets
                ' them even when the result is NULL.
                Return Literal(t, valor, ajustarTexto, nuloSiVacio, tamaño)
            End Function

            ''' <summary>A value written as the SQL literal for a .NET type given by name.</summary>
            Public Function FormateaValor(tipoDato As String, valor As String) As String
                ' Size 0 means no truncation, and an empty value gives NULL.
                Return Literal(__DimeDataTypeDadoTipoCampo(tipoDato), valor, False, True, 0)
            End Function

            Private Function Literal(t As Type, valor As String, ajustarTexto As Boolean, nuloSiVacio As Boolean, tamaño As Integer) As String
                Dim b = __TipoBasico(t)
                ' Blank values give NULL for every non-text type. Text gives NULL only when
                ' nuloSiVacio; with it off, "  " in a text column stays untrimmed as '  '.
                If valor Is Nothing OrElse (valor.Trim = "" AndAlso (nuloSiVacio OrElse b <> SL.Datos.TiposBasicos.Texto)) Then Return "NULL"
                Select Case b
                    ' Numbers are written invariantly by __A_Numero, dates in the connection's
                    ' dialect, and logical values as 1 or 0; other basic types fall through to
                    ' quoting.
                    Case SL.Datos.TiposBasicos.Numerico : Return __SQL.__A_Numero(valor)
                    Case SL.Datos.TiposBasicos.Fecha : Return _db.SQL.A_Fecha(valor)
                    Case SL.Datos.TiposBasicos.Logico : Return If(__A_Boolean(valor), "1", "0")
                End Select
                ' For example, with tamaño 5 and ajustarTexto, "Barcelona" becomes "Barce" before
                ' quoting.
                If ajustarTexto AndAlso tamaño > 0 AndAlso valor.Length > tamaño Then valor = valor.Substring(0, tamaño)
                Return _db.SQL.PonComillas(valor)
            End Function

            ''' <summary>Writes the schema of every table to an XML schema file, named nombreSchema when given.</summary>
            Public Function SCH_GenerarSchema(archivo As String, Optional nombreSchema As String = "") As Boolean
                Try
                    Dim ds As New DataSet
                    ' The XSD text produced for all tables is parsed into a DataSet so that it can
                    ' be renamed and written out as a file.
                    ds.ReadXmlSchema(New IO.StringReader(_db.XML_GeneraSchemaTablas("*")))
                    If nombreSchema <> "" Then ds.DataSetName = nombreSchema
                    ds.WriteXmlSchema(archivo)
                    Return True
                Catch ex As Exception
                    _db.MostrarErrorSql(ex, archivo)
                    Return False
                End Try
            End Function

            ''' <summary>Creates the tables of an XML schema file that the database lacks.</summary>
            Public Function SCH_ImportarSchema(archivo As String) As Boolean
                Try
                    Dim ds As New DataSet
                    ds.ReadXmlSchema(archivo)
                    ' Parse errors and unreadable files land in the Catch, are reported and give
                    ' False; the import's own result passes through otherwise.
                    Return _db.DataSetImportarSchema(ds)
                Catch ex As Exception
                    _db.MostrarErrorSql(ex, archivo)
                    Return False
                End Try
            End Function
        End Class

    End Class

End Namespace
