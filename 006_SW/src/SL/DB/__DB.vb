' Wraps one ADO.NET connection for several database engines and gives query, insert, update,
' transaction and value-conversion helpers over it. Conectar chooses a provider factory from the
' connection type, completes the connection string and opens the connection. Every command is
' built by NuevoComando, which opens the connection first and joins the transaction begun by
' Transaccion, if there is one. Raw values in inserts and updates become parameters named to suit
' each provider. Errors go through the overridable MostrarErrorSql and give neutral results: 0,
' "", False or Nothing.
Imports System.Configuration
Imports System.Data.Common
Imports System.Globalization

Namespace SL

    ''' <summary>
    ''' Database connection of the suite, over ADO.NET. One object holds one open connection (opened
    ''' by Conectar and kept for its life), an optional transaction, and the dialect helpers SQL and
    ''' Info. TiposConexion.SqlServer (and its aliases) takes its provider from the appSetting
    ''' "SqlServerProvider" of the program's .config (default System.Data.SqlClient); SQLite takes it
    ''' from "SQLiteProvider" (default Mono.Data.Sqlite).
    ''' </summary>
    Partial Public Class __DB

        ''' <summary>Connection types. Names that stand for the same engine share its value.</summary>
        Public Enum TiposConexion
            ''' <summary>
            ''' Ninguno is also what __DimeTipoConexion returns for an empty, unknown or undefined
            ''' type, and __DimeProveedor throws for it.
            ''' </summary>
            Ninguno = 0
            SqlServer = 1
            OleDb = 2
            Odbc = 3
            Oracle = 4
            MySql = 5
            SQLite = 6
            Access = 7
            SqlServer_Compact = 8
            DWSQL_txt = 9
            ''' <summary>
            ''' From here down the names are aliases. Because they share a value, every Select Case
            ''' on _tipo sends an alias into the same branch as its engine.
            ''' </summary>
            Tipo_SQLServer = SqlServer
            _SQLSERVER = SqlServer
            SqlServerWin = SqlServer
            SqlServerClient = SqlServer
            SqlClient = SqlServer
            SqlServerLicenciado = SqlServer
            MSSQL = SqlServer
            M_SQL = SqlServer
            ADO = SqlServer
            AccesoDirecto = SqlServer
            OLE_DB = OleDb
            OLE_OtraCnx = OleDb
            MDB = Access
            MSAccess = Access
            Ace = Access
        End Enum

        ''' <summary>A column name with its raw value, for NuevoRegistro and Actualizar.</summary>
        Public Structure CampoValor
            ''' <summary>
            ''' Valor goes through ValorSql unchanged, so Nothing, DBNull, Date.MinValue and the
            ''' texts "NULL" or "GETDATE()" are not sent as parameters.
            ''' </summary>
            Public Campo As String
            Public Valor As Object
            Public Sub New(campo As String, valor As Object)
                Me.Campo = campo
                Me.Valor = valor
            End Sub
        End Structure

        ''' <summary>
        ''' Fixed at construction. It picks the provider, the connection-string completion, the
        ''' parameter placeholder style and the identity query.
        ''' </summary>
        Private _tipo As TiposConexion
        Private _cadena As String = ""
        Private _nombre As String = ""
        Private _diccionario As SW.__Diccionario
        Private _usuario As String = ""
        Private _password As String = ""
        ''' <summary>
        ''' Applied to each command only when greater than 0, so 0 or less leaves the provider's own
        ''' default in place.
        ''' </summary>
        Private _timeout As Integer = 30
        Private _empresa As String = ""
        ''' <summary>
        ''' Set only when Conectar builds a connection. NuevoAdaptador and DataSet rely on a command
        ''' having been made first, which runs Conectar.
        ''' </summary>
        Private _factory As DbProviderFactory
        ''' <summary>
        ''' Stays Nothing until the first successful open, and goes back to Nothing when an open
        ''' fails, so the next Conectar builds a new one.
        ''' </summary>
        Private _cnx As DbConnection
        ''' <summary>
        ''' Set only by Transaccion. NuevoComando copies it onto each new command, so every command
        ''' between "B" and "C"/"R" runs inside it.
        ''' </summary>
        Private _trans As DbTransaction
        Private _sql As __SQL
        Private _info As __Info

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each text argument passed as Nothing is stored as "", so later IndexOf and concatenation
        ''' calls need no null checks.
        ''' </summary>
        Public Sub New(tipo As TiposConexion, cadena As String, Optional nombre As String = "", Optional diccionario As SW.__Diccionario = Nothing,
                       Optional usuario As String = "", Optional password As String = "", Optional commandTimeout As Integer = 30, Optional empresa As String = "")
            _tipo = tipo
            _cadena = If(cadena, "")
            _nombre = If(nombre, "")
            _diccionario = diccionario
            _usuario = If(usuario, "")
            _password = If(password, "")
            _timeout = commandTimeout
            _empresa = If(empresa, "")
        End Sub

#Region "Properties"
        Public ReadOnly Property TipoConexion As TiposConexion
            Get
                Return _tipo
            End Get
        End Property
        Public ReadOnly Property CnxCadena As String
            Get
                Return _cadena
            End Get
        End Property
        Public ReadOnly Property CnxNombre As String
            Get
                Return _nombre
            End Get
        End Property
        Public ReadOnly Property Empresa As String
            Get
                Return _empresa
            End Get
        End Property
        Public Property Diccionario As SW.__Diccionario
            Get
                Return _diccionario
            End Get
            Set(value As SW.__Diccionario)
                _diccionario = value
            End Set
        End Property
        Public ReadOnly Property UsarTiposOracle As Boolean
            Get
                Return _tipo = TiposConexion.Oracle
            End Get
        End Property
        Public ReadOnly Property HayTransaccion As Boolean
            Get
                Return _trans IsNot Nothing
            End Get
        End Property
        Public ReadOnly Property slDB As __DB
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property SQL As __SQL
            Get
                ' Made on first use and then kept, so callers share one instance bound to this
                ' connection.
                If _sql Is Nothing Then _sql = New __SQL(Me)
                Return _sql
            End Get
        End Property
        Public ReadOnly Property Info As __Info
            Get
                If _info Is Nothing Then _info = New __Info(Me)
                Return _info
            End Get
        End Property

        ''' <summary>The connection string with the user and password given apart.</summary>
        Public ReadOnly Property CnxCadenaCompleta(Optional clave As String = "") As String
            Get
                Dim c As String = _cadena
                ' Credentials are added only when a user was given and the string mentions neither
                ' "user" nor "uid" in any case. For example, "Server=s;Database=d" with user "u"
                ' and password "p" becomes "Server=s;Database=d;User ID=u;Password=p;".
                If _usuario <> "" AndAlso c.IndexOf("user", StringComparison.OrdinalIgnoreCase) < 0 AndAlso c.IndexOf("uid", StringComparison.OrdinalIgnoreCase) < 0 Then
                    If c <> "" AndAlso Not c.EndsWith(";") Then c &= ";"
                    c &= "User ID=" & _usuario & ";Password=" & _password & ";"
                End If
                Return c
            End Get
        End Property

        ''' <summary>The provider connection, opened on first use.</summary>
        Public ReadOnly Property Conexion As DbConnection
            Get
                ' Opens the connection when needed. If the open fails, the result is Nothing
                ' rather than an exception.
                Conectar()
                Return _cnx
            End Get
        End Property
        Public ReadOnly Property ConectarSql As SqlClient.SqlConnection
            Get
                ' Gives Nothing when the open failed or when the configured provider does not
                ' produce a SqlConnection.
                Return TryCast(Conexion, SqlClient.SqlConnection)
            End Get
        End Property
        Public ReadOnly Property ConectarOleDb As OleDb.OleDbConnection
            Get
                Return TryCast(Conexion, OleDb.OleDbConnection)
            End Get
        End Property
#End Region

#Region "Connection"
        ''' <summary>Invariant name of the ADO.NET provider for a connection type.</summary>
        Public Shared Function __DimeProveedor(tipo As TiposConexion) As String
            Select Case tipo
                Case TiposConexion.SqlServer, TiposConexion.SqlServer_Compact
                    ' An appSetting that is missing gives Nothing, and then the default invariant
                    ' name is used. SqlServer_Compact reads the same setting as SqlServer.
                    Return If(ConfigurationManager.AppSettings("SqlServerProvider"), "System.Data.SqlClient")
                Case TiposConexion.SQLite
                    Return If(ConfigurationManager.AppSettings("SQLiteProvider"), "Mono.Data.Sqlite")
                Case TiposConexion.OleDb, TiposConexion.Access
                    Return "System.Data.OleDb"
                Case TiposConexion.Odbc, TiposConexion.DWSQL_txt
                    Return "System.Data.Odbc"
                Case TiposConexion.Oracle
                    Return "System.Data.OracleClient"
                Case TiposConexion.MySql
                    Return "MySql.Data.MySqlClient"
            End Select
            ' Reached by Ninguno and by any other value without a case. Conectar catches this and
            ' returns False.
            Throw New NotSupportedException("Tipo de conexión sin proveedor: " & tipo.ToString)
        End Function

        ''' <summary>Opens the connection when it is not open. False when it can't be opened.</summary>
        Public Function Conectar() As Boolean
            Try
                ' An existing connection that is not open is reopened with its original string and
                ' is not rebuilt.
                If _cnx IsNot Nothing AndAlso _cnx.State = ConnectionState.Open Then Return True
                If _cnx Is Nothing Then
                    _factory = DbProviderFactories.GetFactory(__DimeProveedor(_tipo))
                    Dim c As DbConnection = _factory.CreateConnection()
                    Dim cadena As String = CnxCadenaCompleta()
                    ' An Access string with no Provider keyword is taken as a bare file path, and
                    ' the Jet OLE DB provider is put in front of it.
                    If _tipo = TiposConexion.Access AndAlso cadena.IndexOf("provider", StringComparison.OrdinalIgnoreCase) < 0 Then
                        cadena = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & cadena
                    ElseIf _tipo = TiposConexion.SQLite AndAlso cadena.IndexOf("=") < 0 Then
                        cadena = "Data Source=" & cadena
                    End If
                    c.ConnectionString = cadena
                    _cnx = c
                End If
                _cnx.Open()
                Return True
            Catch ex As Exception
                ' Dropping the half-built connection makes the next call start again from the
                ' factory. The failure is only traced, and callers see False.
                _cnx = Nothing
                Trace.WriteLine("__DB.Conectar " & _nombre & ": " & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>Shows (SW) or logs (SL) a database error.</summary>
        Protected Overridable Sub MostrarErrorSql(ex As Exception, sql As String)
            ' Base behaviour only writes to Trace. Derived classes can override it, and most error
            ' paths in this class go through it.
            Trace.WriteLine("__DB " & _nombre & ": " & ex.Message & vbCrLf & sql)
        End Sub

        Private Function NuevoComando(sql As String) As DbCommand
            ' The connection is opened before each command is made. Without it, _cnx and _factory
            ' could still be Nothing.
            If Not Conectar() Then Throw New InvalidOperationException("Sin conexión con la base de datos " & _nombre)
            Dim cmd As DbCommand = _cnx.CreateCommand()
            cmd.CommandText = sql
            If _timeout > 0 Then cmd.CommandTimeout = _timeout
            ' Nothing when there is no transaction, which leaves the command outside one.
            cmd.Transaction = _trans
            Return cmd
        End Function

        Private Function NuevoParametro(cmd As DbCommand, valor As Object) As String
            Dim p As DbParameter = cmd.CreateParameter()
            ' The name is taken from the count before adding, so the first parameter is @p0, then
            ' @p1, and so on.
            p.ParameterName = "@p" & cmd.Parameters.Count.ToString
            p.Value = If(valor, DBNull.Value)
            cmd.Parameters.Add(p)
            Select Case _tipo
                ' These providers bind by position, so the order of calls must match the order of
                ' placeholders in the SQL text.
                Case TiposConexion.OleDb, TiposConexion.Access, TiposConexion.Odbc, TiposConexion.DWSQL_txt
                    Return "?"
                Case TiposConexion.Oracle
                    ' Oracle text uses the :pN form, while the DbParameter keeps its @pN name.
                    ' Both share the same index N.
                    Return ":p" & (cmd.Parameters.Count - 1).ToString
            End Select
            Return p.ParameterName
        End Function
#End Region

#Region "Transactions"
        ''' <summary>"B" begins, "C" commits, "R" rolls back. True when done.</summary>
        Public Function Transaccion(Optional accion As String = "B") As Boolean
            Try
                ' The action is trimmed and upper-cased, so " c " commits. Any other letter gives
                ' False without touching the connection.
                Select Case UCase(Trim(accion))
                    Case "B"
                        ' Nesting is refused: a second "B" while a transaction is open returns
                        ' False and keeps the first one.
                        If _trans IsNot Nothing Then Return False
                        If Not Conectar() Then Return False
                        _trans = _cnx.BeginTransaction()
                    Case "C"
                        If _trans Is Nothing Then Return False
                        _trans.Commit()
                        _trans = Nothing
                    Case "R"
                        If _trans Is Nothing Then Return False
                        _trans.Rollback()
                        _trans = Nothing
                    Case Else
                        Return False
                End Select
                Return True
            Catch ex As Exception
                ' After a failed begin, commit or rollback the transaction reference is dropped,
                ' so HayTransaccion turns False even if the server still holds one.
                _trans = Nothing
                MostrarErrorSql(ex, "Transaccion " & accion)
                Return False
            End Try
        End Function
#End Region

#Region "Queries"
        ''' <summary>Runs a statement (or batch) and returns the rows affected; 0 on error.</summary>
        Public Function EjecutarSql(sql As String, Optional mostrarError As Boolean = True) As Integer
            Try
                Using cmd As DbCommand = NuevoComando(sql)
                    ' Gives the provider's count of affected rows. An error also gives 0, so 0
                    ' alone does not mean the statement failed.
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                If mostrarError Then MostrarErrorSql(ex, sql)
                Return 0
            End Try
        End Function

        ''' <summary>Runs a statement and tells whether it ran without error (DDL gives no row count on every provider).</summary>
        Friend Function EjecutarSinError(sql As String) As Boolean
            Try
                Using cmd As DbCommand = NuevoComando(sql)
                    cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                ' Writes to Trace directly and not through MostrarErrorSql, so an override never
                ' sees these failures.
                Trace.WriteLine("__DB " & _nombre & ": " & ex.Message & vbCrLf & sql)
                Return False
            End Try
        End Function

        ''' <summary>Fills a table from a query; with a DataSet, into its table of that name. Nothing on error.</summary>
        Public Function DataTable(sql As String, Optional ds As DataSet = Nothing, Optional nombreTabla As String = "Table", Optional mostrarError As Boolean = True) As DataTable
            Try
                ' An empty or missing name falls back to "Table".
                If String.IsNullOrEmpty(nombreTabla) Then nombreTabla = "Table"
                Dim dt As DataTable
                ' A table of that name already in the DataSet is emptied and refilled in place, so
                ' bindings to it stay valid. Otherwise a new table is added to the DataSet.
                If ds IsNot Nothing AndAlso ds.Tables.Contains(nombreTabla) Then
                    dt = ds.Tables(nombreTabla)
                    dt.Clear()
                Else
                    dt = New DataTable(nombreTabla)
                    If ds IsNot Nothing Then ds.Tables.Add(dt)
                End If
                Using cmd As DbCommand = NuevoComando(sql)
                    Using da As DbDataAdapter = NuevoAdaptador(cmd)
                        da.Fill(dt)
                    End Using
                End Using
                Return dt
            Catch ex As Exception
                If mostrarError Then MostrarErrorSql(ex, sql)
                ' Nothing on error. A table already in the DataSet is left cleared but stays
                ' there.
                Return Nothing
            End Try
        End Function

        Private Function NuevoAdaptador(cmd As DbCommand) As DbDataAdapter
            ' Uses the factory of the current connection, so the adapter matches the provider of
            ' the command.
            Dim da As DbDataAdapter = _factory.CreateDataAdapter()
            da.SelectCommand = cmd
            Return da
        End Function

        ''' <summary>A DataSet with the query's table and the adapter that filled it, for DataSetAplicarCambios.</summary>
        Public Function DataSet(sql As String, ByRef adaptador As IDbDataAdapter) As DataSet
            Try
                Dim ds As New DataSet
                ' NuevoComando runs before NuevoAdaptador in this expression, which ensures
                ' _factory is set before it is used.
                Dim da As DbDataAdapter = NuevoAdaptador(NuevoComando(sql))
                Dim cb As DbCommandBuilder = _factory.CreateCommandBuilder()
                ' Linking a command builder lets the adapter generate INSERT, UPDATE and DELETE
                ' from the select. Providers without a builder give Nothing, and the adapter is
                ' kept without one.
                If cb IsNot Nothing Then cb.DataAdapter = da
                da.Fill(ds)
                ' The adapter is handed back undisposed because DataSetAplicarCambios later writes
                ' through it.
                adaptador = da
                Return ds
            Catch ex As Exception
                MostrarErrorSql(ex, sql)
                Return Nothing
            End Try
        End Function

        ''' <summary>Writes the changes of a DataSet through its adapter. False on error.</summary>
        Public Function DataSetAplicarCambios(ds As DataSet, adaptador As IDbDataAdapter, Optional pedirConfirmacion As Boolean = False, Optional indiceTabla As Integer = 0) As Boolean
            Try
                ' Nothing to write counts as success, which covers a missing DataSet, a missing
                ' adapter or a DataSet with no changes.
                If ds Is Nothing OrElse adaptador Is Nothing OrElse Not ds.HasChanges Then Return True
                ' A "No" answer returns False and leaves the pending changes in the DataSet.
                If pedirConfirmacion AndAlso MsgBox("¿Grabar los cambios?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return False
                Dim da As DbDataAdapter = TryCast(adaptador, DbDataAdapter)
                If da IsNot Nothing Then
                    ' Puts the select command in the open transaction, if there is one, before the
                    ' update runs.
                    If da.SelectCommand IsNot Nothing Then da.SelectCommand.Transaction = _trans
                    ' A DbDataAdapter updates only the table at indiceTabla, which is 0 by
                    ' default. Any other IDbDataAdapter updates the whole DataSet.
                    da.Update(ds.Tables(indiceTabla))
                Else
                    adaptador.Update(ds)
                End If
                Return True
            Catch ex As Exception
                MostrarErrorSql(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>The first row of a query, or Nothing.</summary>
        Public Function DimeDataRow(sql As String) As DataRow
            ' Fills the whole result to keep one row, so a query that may return many rows should
            ' limit itself.
            Dim dt As DataTable = DataTable(sql)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
            Return dt.Rows(0)
        End Function

        ''' <summary>The values of the first row of a query, or Nothing when there is none.</summary>
        Public Function DimeValorCampos(sql As String) As Object()
            Dim r As DataRow = DimeDataRow(sql)
            If r Is Nothing Then Return Nothing
            Return r.ItemArray
        End Function

        ''' <summary>First column of the first row as text; "" when there is no row or it is NULL.</summary>
        Public Function DimeValorCampo(sql As String) As String
            Try
                Using cmd As DbCommand = NuevoComando(sql)
                    Dim v As Object = cmd.ExecuteScalar()
                    ' ExecuteScalar gives Nothing when there are no rows and DBNull for a NULL
                    ' cell. Both become "", as does any error.
                    If v Is Nothing OrElse IsDBNull(v) Then Return ""
                    Return v.ToString
                End Using
            Catch ex As Exception
                MostrarErrorSql(ex, sql)
                Return ""
            End Try
        End Function

        Public Function DimeValorCampo_int(sql As String) As Integer
            ' A non-numeric, empty or out-of-range result gives 0.
            Return __A_Integer(DimeValorCampo(sql))
        End Function

        ''' <summary>Schema (GetSchemaTable) of a query or of an open reader.</summary>
        Public Function DimeSchemaTable(sqlOLector As Object) As DataTable
            Try
                Dim lector = TryCast(sqlOLector, IDataReader)
                ' An open reader is asked directly. Anything else is taken as SQL text.
                If lector IsNot Nothing Then Return lector.GetSchemaTable()
                Using cmd As DbCommand = NuevoComando(CStr(sqlOLector))
                    ' SchemaOnly returns columns without rows, and KeyInfo adds key and base-table
                    ' columns to the schema.
                    Using r As DbDataReader = cmd.ExecuteReader(CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo)
                        Return r.GetSchemaTable()
                    End Using
                End Using
            Catch ex As Exception
                MostrarErrorSql(ex, If(TryCast(sqlOLector, String), ""))
                Return Nothing
            End Try
        End Function

        ''' <summary>True when the SQL condition holds (evaluated by the database).</summary>
        Public Function ValidarCondicionExpresionSql(condicion As String) As Boolean
            ' An empty condition always holds.
            If String.IsNullOrWhiteSpace(condicion) Then Return True
            ' For example, "1=1" becomes "SELECT CASE WHEN 1=1 THEN 1 ELSE 0 END", which gives
            ' "1". A condition that fails to run gives "" and so False.
            Dim s As String = "SELECT CASE WHEN " & condicion & " THEN 1 ELSE 0 END"
            ' Oracle needs a FROM clause, so the dual table is added.
            If _tipo = TiposConexion.Oracle Then s &= " FROM DUAL"
            Return DimeValorCampo(s) = "1"
        End Function
#End Region

#Region "Insert and update"
        ''' <summary>SQL text for a raw value: NULL, the current date, or a new parameter.</summary>
        Private Function ValorSql(cmd As DbCommand, valor As Object) As String
            If valor Is Nothing OrElse IsDBNull(valor) Then Return "NULL"
            ' Date.MinValue is what __A_Fecha returns for no date, so an empty date is written as
            ' NULL.
            If TypeOf valor Is Date AndAlso CDate(valor) = Date.MinValue Then Return "NULL"
            If TypeOf valor Is String Then
                ' These texts, trimmed and in any case, are written into the SQL as keywords
                ' rather than as string parameters.
                Select Case UCase(CStr(valor).Trim)
                    Case "NULL" : Return "NULL"
                    Case "GETDATE()" : Return SQL.Getdate
                End Select
            End If
            ' Any other value, an empty string included, becomes a new parameter on cmd. Its
            ' placeholder text goes into the statement.
            Return NuevoParametro(cmd, valor)
        End Function

        ''' <summary>The statement that gives the identity of the last insert, or "" for the type.</summary>
        Private Function SqlIdentidad() As String
            Select Case _tipo
                Case TiposConexion.SqlServer : Return "SELECT SCOPE_IDENTITY()"
                Case TiposConexion.SQLite : Return "SELECT last_insert_rowid()"
                Case TiposConexion.MySql : Return "SELECT LAST_INSERT_ID()"
                Case TiposConexion.Oracle : Return ""
            End Select
            ' OleDb, Access, ODBC and the other types fall back to @@IDENTITY.
            Return "SELECT @@IDENTITY"
        End Function

        ''' <summary>Runs an INSERT; returns the new identity when the table has one, else the rows inserted (0 on error).</summary>
        Private Function Insertar(cmd As DbCommand, tabla As String, columnas As List(Of String), valores As List(Of String), mostrarError As Boolean, ByRef mensajeError As String) As Integer
            ' Column and table names and the values list go into the text as given. The values are
            ' placeholders or literals prepared by the caller.
            cmd.CommandText = "INSERT INTO " & tabla & " (" & String.Join(",", columnas) & ") VALUES (" & String.Join(",", valores) & ")"
            Try
                If _tipo = TiposConexion.SqlServer Then
                    ' SCOPE_IDENTITY only sees the insert of its own batch.
                    cmd.CommandText &= ";" & vbCrLf & SqlIdentidad()
                    ' Running the insert and SCOPE_IDENTITY as one batch keeps the identity query
                    ' in the insert's scope.
                    Dim nuevo As Long = __A_Long(cmd.ExecuteScalar())
                    ' A table without an identity gives NULL, which __A_Long turns into 0. The
                    ' result is then 1, meaning one row went in.
                    Return If(nuevo > 0, CInt(nuevo), 1)
                End If
                Dim n As Integer = cmd.ExecuteNonQuery()
                ' Zero rows, or a negative count from the provider, is returned as it is, and no
                ' identity is asked for.
                If n <= 0 Then Return n
                Dim si As String = SqlIdentidad()
                If si = "" Then Return n
                ' The insert's parameters are removed before the command is reused. Reusing it
                ' keeps the same connection and transaction for the identity query.
                cmd.Parameters.Clear()
                cmd.CommandText = si
                Dim id As Long = __A_Long(cmd.ExecuteScalar())
                ' When there is no usable identity, the row count is returned instead.
                Return If(id > 0, CInt(id), n)
            Catch ex As Exception
                mensajeError = ex.Message
                If mostrarError Then MostrarErrorSql(ex, cmd.CommandText)
                Return 0
            End Try
        End Function

        ''' <summary>INSERT from tab-separated pairs "CAMPO&lt;TAB&gt;literal" whose values are already SQL literals. True when the row went in (its callers test it).</summary>
        Public Function NuevoRegistro(tabla As String, camposValores As String, Optional mostrarError As Boolean = True, Optional ByRef mensajeError As String = "") As Boolean
            ' Tabs split the text into alternating names and values. For "A<TAB>1<TAB>B<TAB>'x'"
            ' the loop takes i=0 and i=2 and builds columns A,B with values 1,'x'. A trailing name
            ' with no value is dropped.
            Dim partes() As String = If(camposValores, "").Split(ControlChars.Tab)
            Dim cols As New List(Of String), vals As New List(Of String)
            For i As Integer = 0 To partes.Length - 2 Step 2
                If partes(i).Trim = "" Then Continue For
                cols.Add(partes(i).Trim)
                ' A blank value becomes NULL. Other values go in untrimmed, exactly as written,
                ' because they must already be valid SQL literals.
                vals.Add(If(partes(i + 1).Trim = "", "NULL", partes(i + 1)))
            Next
            Try
                Using cmd As DbCommand = NuevoComando("")
                    ' Any non-zero result counts as success. That is either an identity or a row
                    ' count.
                    Return Insertar(cmd, tabla, cols, vals, mostrarError, mensajeError) <> 0
                End Using
            Catch ex As Exception
                mensajeError = ex.Message
                If mostrarError Then MostrarErrorSql(ex, tabla)
                Return False
            End Try
        End Function

        ''' <summary>INSERT of raw values (an empty text leaves its column out, so it stays NULL, as SQL.ColocarCampoINSERT does). With campoId, returns that column's new value (identity); else the identity or the rows inserted. 0 on error.</summary>
        Public Function NuevoRegistro(tabla As String, campos() As String, valores() As Object, Optional campoId As String = "", Optional log As Object = Nothing) As Integer
            Try
                Using cmd As DbCommand = NuevoComando("")
                    Dim cols As New List(Of String), vals As New List(Of String)
                    Dim idDado As Object = Nothing
                    ' When campos is Nothing the upper bound is -1, so the loop is skipped and the
                    ' INSERT has no columns.
                    For i As Integer = 0 To If(campos Is Nothing, -1, campos.Length - 1)
                        If String.IsNullOrEmpty(campos(i)) Then Continue For
                        ' A missing or short valores array gives Nothing for the remaining fields,
                        ' and those fields are written as NULL.
                        Dim v As Object = If(valores IsNot Nothing AndAlso i < valores.Length, valores(i), Nothing)
                        ' The value given for campoId is remembered even when it is left out of
                        ' the insert on the next line.
                        If campoId <> "" AndAlso String.Equals(campos(i), campoId, StringComparison.OrdinalIgnoreCase) Then idDado = v
                        ' Empty text leaves the column out, so the database default or NULL
                        ' applies, and no empty string is stored.
                        If TypeOf v Is String AndAlso CStr(v) = "" Then Continue For
                        cols.Add(campos(i))
                        vals.Add(ValorSql(cmd, v))
                    Next
                    Dim res As Integer = Insertar(cmd, tabla, cols, vals, True, "")
                    ' After a successful insert, a non-zero value given for campoId is returned in
                    ' place of the identity. For example, ID=5 gives 5.
                    If res <> 0 AndAlso idDado IsNot Nothing AndAlso __A_Integer(idDado) <> 0 Then Return __A_Integer(idDado)
                    Return res
                End Using
            Catch ex As Exception
                MostrarErrorSql(ex, tabla)
                Return 0
            End Try
        End Function

        Public Function NuevoRegistro(tabla As String, camposValores() As CampoValor, Optional campoId As String = "", Optional log As Object = Nothing) As Integer
            Dim c() As String = Nothing, v() As Object = Nothing
            SepararCampoValor(camposValores, c, v)
            Return NuevoRegistro(tabla, c, v, campoId, log)
        End Function

        ''' <summary>
        ''' Splits the pairs into two arrays of the same length. Nothing gives empty arrays, because
        ''' ReDim to -1 makes zero elements.
        ''' </summary>
        Private Shared Sub SepararCampoValor(cv() As CampoValor, ByRef campos() As String, ByRef valores() As Object)
            Dim n As Integer = If(cv Is Nothing, 0, cv.Length)
            ReDim campos(n - 1)
            ReDim valores(n - 1)
            For i As Integer = 0 To n - 1
                campos(i) = cv(i).Campo
                valores(i) = cv(i).Valor
            Next
        End Sub

        ''' <summary>
        ''' UPDATE tabla SET campos=valores WHERE condicion, with raw values. True when a row was
        ''' updated. sqlGenerada receives the statement with the values written as literals; with
        ''' noEjecutar nothing runs and the result is True.
        ''' </summary>
        Public Function Actualizar(tabla As String, condicion As String, campos() As String, valores() As Object, Optional log As Object = Nothing,
                                   Optional ByRef sqlGenerada As String = "", Optional noEjecutar As Boolean = False, Optional timeout As Integer = 0) As Boolean
            Try
                Using cmd As DbCommand = NuevoComando("")
                    If timeout > 0 Then cmd.CommandTimeout = timeout
                    Dim sets As New List(Of String), literales As New List(Of String)
                    For i As Integer = 0 To If(campos Is Nothing, -1, campos.Length - 1)
                        ' Blank names are skipped. Unlike NuevoRegistro, an empty-text value is
                        ' sent as a parameter, so it sets the column to "".
                        If String.IsNullOrEmpty(campos(i)) Then Continue For
                        Dim v As Object = If(valores IsNot Nothing AndAlso i < valores.Length, valores(i), Nothing)
                        ' Two texts are built from each value. The parameterised one is executed,
                        ' and the literal one is only reported through sqlGenerada and in errors.
                        sets.Add(campos(i) & "=" & ValorSql(cmd, v))
                        literales.Add(campos(i) & "=" & SQL.FormateaValor(v))
                    Next
                    ' With no columns to set, nothing runs and the result is True.
                    If sets.Count = 0 Then Return True
                    ' A blank condition adds no WHERE clause, so the UPDATE applies to every row
                    ' of the table.
                    Dim donde As String = If(String.IsNullOrWhiteSpace(condicion), "", " WHERE " & condicion)
                    sqlGenerada = "UPDATE " & tabla & " SET " & String.Join(",", literales) & donde
                    If noEjecutar Then Return True
                    cmd.CommandText = "UPDATE " & tabla & " SET " & String.Join(",", sets) & donde
                    ' True only when at least one row matched. A condition that matches nothing
                    ' gives False without an error.
                    Return cmd.ExecuteNonQuery() > 0
                End Using
            Catch ex As Exception
                ' The message carries the literal form of the statement. Before that form is
                ' built, it is the value the caller passed in.
                MostrarErrorSql(ex, sqlGenerada)
                Return False
            End Try
        End Function

        Public Function Actualizar(tabla As String, condicion As String, camposValores() As CampoValor, Optional log As Object = Nothing) As Boolean
            Dim c() As String = Nothing, v() As Object = Nothing
            SepararCampoValor(camposValores, c, v)
            Return Actualizar(tabla, condicion, c, v, log)
        End Function

        ''' <summary>Adds a field and its value to the parallel arrays, or replaces the value of a field already there.</summary>
        Public Shared Function __CV_Incrementar(ByRef campos() As String, ByRef valores() As Object, campo As String, valor As Object,
                                               Optional indice As Integer = -1, Optional dtSchema As DataTable = Nothing, Optional formatear As Boolean = False) As Boolean
            If campos Is Nothing Then campos = New String() {}
            If valores Is Nothing Then valores = New Object() {}
            ' Without an index, the field is looked up ignoring case. A match replaces its value,
            ' and the name is rewritten as given.
            If indice < 0 Then indice = Array.FindIndex(campos, Function(c) String.Equals(c, campo, StringComparison.OrdinalIgnoreCase))
            If indice < 0 Then
                ' A field not found is appended at the end.
                indice = campos.Length
                ReDim Preserve campos(indice)
            End If
            ' valores is grown to at least campos' length, so the two arrays stay parallel. For
            ' example, adding "B" to {"A"} and {1} grows both arrays to two elements.
            If valores.Length <= indice Then ReDim Preserve valores(Math.Max(indice, campos.Length - 1))
            campos(indice) = campo
            valores(indice) = valor
            Return True
        End Function

        Public Function CV_Incrementar(ByRef campos() As String, ByRef valores() As Object, campo As String, valor As Object,
                                       Optional indice As Integer = -1, Optional dtSchema As DataTable = Nothing, Optional formatear As Boolean = False) As Boolean
            Return __CV_Incrementar(campos, valores, campo, valor, indice, dtSchema, formatear)
        End Function
#End Region

#Region "Conversions"
        Private Shared Function EsNulo(v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v)
        End Function

        Private Shared Function Numero(v As Object, ByRef d As Decimal) As Boolean
            If EsNulo(v) Then Return False
            Try
                ' True and False become 1 and 0, so a bit column converts like a number.
                If TypeOf v Is Boolean Then d = If(CBool(v), 1D, 0D) : Return True
                If TypeOf v Is String Then
                    Dim s As String = CStr(v).Trim
                    If s = "" Then Return False
                    ' The current culture is tried first, so its decimal and group separators win.
                    ' The invariant culture is the fallback.
                    If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return True
                    Return Decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d)
                End If
                ' Dates are refused, so a date is never turned into a number.
                If TypeOf v Is Date Then Return False
                ' Other types, such as integers, decimals or doubles, are converted. Values that
                ' overflow Decimal throw and end in False.
                d = Convert.ToDecimal(v, CultureInfo.InvariantCulture)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>A cell or text as Double; 0 for NULL, empty or not a number.</summary>
        Public Shared Function __A_Double(v As Object) As Double
            ' Doubles and singles are returned directly. This keeps values outside the Decimal
            ' range from being lost to 0.
            If TypeOf v Is Double OrElse TypeOf v Is Single Then Return CDbl(v)
            Dim d As Decimal
            Return If(Numero(v, d), CDbl(d), 0)
        End Function
        Public Shared Function __A_Decimal(v As Object) As Decimal
            Dim d As Decimal
            Return If(Numero(v, d), d, 0D)
        End Function
        Public Shared Function __A_Integer(v As Object) As Integer
            Dim d As Decimal
            ' Values outside the Integer range give 0 rather than an overflow. CInt rounds half to
            ' even, so 2.5 gives 2 and 3.5 gives 4.
            If Not Numero(v, d) OrElse d > Integer.MaxValue OrElse d < Integer.MinValue Then Return 0
            Return CInt(d)
        End Function
        Public Shared Function __A_Long(v As Object) As Long
            Dim d As Decimal
            If Not Numero(v, d) OrElse d > Long.MaxValue OrElse d < Long.MinValue Then Return 0
            Return CLng(d)
        End Function
        ''' <summary>True for bit 1, non-zero numbers and the texts T, S, Y, SI, TRUE, YES, VERDADERO.</summary>
        Public Shared Function __A_Boolean(v As Object) As Boolean
            If EsNulo(v) Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            If TypeOf v Is String Then
                Select Case CStr(v).Trim.ToUpperInvariant
                    ' The text is upper-cased with invariant rules, so "sí" and "Sí" both match
                    ' "SÍ".
                    Case "T", "S", "Y", "SI", "SÍ", "TRUE", "YES", "VERDADERO" : Return True
                End Select
            End If
            Dim d As Decimal
            ' Text not in the list still counts if it is a non-zero number, so "1" is True while
            ' "0" and "no" are False.
            Return Numero(v, d) AndAlso d <> 0
        End Function
        Public Shared Function __A_Texto(v As Object, Optional porDefecto As String = "") As String
            If EsNulo(v) Then Return porDefecto
            Return v.ToString
        End Function
        ''' <summary>A cell or text as Date; Nothing (Date.MinValue) when NULL or not a date.</summary>
        Public Shared Function __A_Fecha(v As Object) As Date
            ' Nothing for a Date is Date.MinValue, which ValorSql writes as NULL.
            If EsNulo(v) Then Return Nothing
            If TypeOf v Is Date Then Return CDate(v)
            Dim d As Date
            ' Like numbers, dates are read with the current culture first and then with the
            ' invariant culture.
            If Date.TryParse(v.ToString, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
            If Date.TryParse(v.ToString, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        Public Function A_Double(v As Object) As Double
            Return __A_Double(v)
        End Function
        Public Function A_Decimal(v As Object) As Decimal
            Return __A_Decimal(v)
        End Function
        Public Function A_Integer(v As Object) As Integer
            Return __A_Integer(v)
        End Function
        Public Function A_Long(v As Object) As Long
            Return __A_Long(v)
        End Function
        Public Function A_Boolean(v As Object) As Boolean
            Return __A_Boolean(v)
        End Function
        Public Function A_Texto(v As Object, Optional porDefecto As String = "") As String
            Return __A_Texto(v, porDefecto)
        End Function
        Public Function A_Fecha(v As Object) As Date
            Return __A_Fecha(v)
        End Function

        ''' <summary>A connection type from its number or its name (SQL, SQLSERVER, ORACLE, OLEDB, ODBC, MYSQL, SQLITE, ACCESS ...).</summary>
        Public Shared Function __DimeTipoConexion(tipo As Object) As TiposConexion
            If EsNulo(tipo) Then Return TiposConexion.Ninguno
            Dim s As String = tipo.ToString.Trim
            Dim n As Integer
            ' A number counts only if the enum defines it. For example, "6" gives SQLite and "42"
            ' gives Ninguno.
            If Integer.TryParse(s, n) Then Return If([Enum].IsDefined(GetType(TiposConexion), n), CType(n, TiposConexion), TiposConexion.Ninguno)
            ' Spaces are removed for these shortcut names, so "Sql Server" gives SqlServer.
            Select Case s.ToUpperInvariant.Replace(" ", "")
                Case "SQL", "SQLSERVER", "MSSQL", "SQLCLIENT" : Return TiposConexion.SqlServer
                Case "OLEDB", "OLE_DB", "OLE" : Return TiposConexion.OleDb
                Case "ODBC" : Return TiposConexion.Odbc
                Case "ACCESS", "MDB", "ACE", "MSACCESS" : Return TiposConexion.Access
            End Select
            Dim t As TiposConexion
            ' Any other text is matched against the enum names ignoring case, so "mysql" gives
            ' MySql and "Oracle" gives Oracle.
            If [Enum].TryParse(s, True, t) Then Return t
            Return TiposConexion.Ninguno
        End Function
#End Region

    End Class

End Namespace
