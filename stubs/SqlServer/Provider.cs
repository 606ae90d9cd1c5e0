// Stand-in for Microsoft SQL Server (not to be had here): an ADO.NET provider (factory, connection,
// command, transaction, adapter, command builder) that hands on to SQLite through Mono.Data.Sqlite and
// rewrites the T-SQL the suite sends (TSql.cs). Readers are the inner provider's (keys in their schema only under KeyInfo).
//
// Registration in a program's .config (Mono ignores an override of System.Data.SqlClient):
//   <system.data><DbProviderFactories>
//     <add name="SQL Server stand-in" invariant="SqlServerStandIn" description="SQL Server over SQLite"
//          type="SqlServerStandIn.SqlServerStandInFactory, SqlServerStandIn" />
//   </DbProviderFactories></system.data>
//   <appSettings><add key="SqlServerProvider" value="SqlServerStandIn" />
//                <add key="SqlServerStandIn.DataFolder" value="data" /></appSettings>
// "server=X;database=Y" opens the file Y.db in the data folder (relative to the program's folder;
// default "data"); the file is created when missing. db..table and db.dbo.table ATTACH the file db.db.
// master..sysprocesses lists this process's open connections (spid, dbid, dbname; DB_ID numbers databases).
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Globalization;
using System.IO;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    public sealed class SqlServerStandInFactory : DbProviderFactory
    {
        public static readonly SqlServerStandInFactory Instance = new SqlServerStandInFactory();
        public override DbConnection CreateConnection() => new StandInConnection();
        public override DbCommand CreateCommand() => new StandInCommand();
        public override DbParameter CreateParameter() => new SqliteParameter();
        public override DbDataAdapter CreateDataAdapter() => new StandInDataAdapter();
        public override DbCommandBuilder CreateCommandBuilder() => new StandInCommandBuilder();
        /// <summary>
        /// A plain DbConnectionStringBuilder, without the typed properties (DataSource,
        /// InitialCatalog and so on) of SqlClient's SqlConnectionStringBuilder.
        /// </summary>
        public override DbConnectionStringBuilder CreateConnectionStringBuilder() => new DbConnectionStringBuilder();
    }

    public sealed class StandInConnection : DbConnection
    {
        string _cs = "", _database = "", _server = "";
        internal SqliteConnection Inner;
        internal StandInTransaction Transaction;
        readonly HashSet<string> _attached = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        Dictionary<string, List<KeyValuePair<string, char>>> _columns;
        internal readonly Dictionary<string, string[]> Cache = new Dictionary<string, string[]>();

        public StandInConnection() { }
        public StandInConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get => _cs;
            set
            {
                _cs = value ?? "";
                var b = new DbConnectionStringBuilder { ConnectionString = _cs };
                _database = Key(b, "database", "initial catalog");
                // Only the database and server names are read, and the server name is only
                // reported back by DataSource; user, password and other keys are ignored, while
                // SqlClient logs in to the named server with them.
                _server = Key(b, "server", "data source", "address", "addr");
            }
        }

        static string Key(DbConnectionStringBuilder b, params string[] keys)
        {
            foreach (var k in keys) if (b.ContainsKey(k)) return b[k].ToString();
            return "";
        }

        public override string Database => _database;
        public override string DataSource => _server;
        /// <summary>
        /// Not a version number such as SqlClient gives (like '15.00.2000'); code that parses the
        /// number finds none.
        /// </summary>
        public override string ServerVersion => "SQL Server stand-in on SQLite " + (Inner?.ServerVersion ?? "");
        public override ConnectionState State => Inner?.State ?? ConnectionState.Closed;

        /// <summary>The folder of the database files: appSetting SqlServerStandIn.DataFolder, relative to the program's folder (default "data").</summary>
        public static string DataFolder()
        {
            var f = ConfigurationManager.AppSettings["SqlServerStandIn.DataFolder"];
            if (string.IsNullOrWhiteSpace(f)) f = "data";
            if (!Path.IsPathRooted(f)) f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f);
            Directory.CreateDirectory(f);
            return f;
        }

        internal static string DataFile(string database) => Path.Combine(DataFolder(), database + ".db");

        public override void Open()
        {
            // A second Open on an open connection does nothing; SqlClient's Open throws
            // InvalidOperationException then.
            if (State == ConnectionState.Open) return;
            if (_database == "") throw new InvalidOperationException("SQL Server stand-in: the connection string names no database: " + _cs);
            Functions.Register();
            // A missing file is created, so any database name opens; SQL Server refuses a database
            // that does not exist.
            Inner = new SqliteConnection("Data Source=" + DataFile(_database));
            Inner.Open();
            _attached.Clear();
            SchemaChanged();
            lock (Sessions) Sessions.Add(this);
        }

        /// <summary>The open connections of this process: the sessions that master..sysprocesses lists.</summary>
        static readonly List<StandInConnection> Sessions = new List<StandInConnection>();

        /// <summary>Fills master.sysprocesses with one row a session (spid, dbid, database name) before a statement reads it.</summary>
        internal void ListSessions()
        {
            using (var c = Inner.CreateCommand())
            {
                c.CommandText = "DELETE FROM master.sysprocesses";
                c.ExecuteNonQuery();
                c.CommandText = "INSERT INTO master.sysprocesses (spid, dbid, dbname) VALUES (@s, @d, @n)";
                lock (Sessions)
                    for (int i = 0; i < Sessions.Count; i++)
                    {
                        c.Parameters.Clear();
                        // Sessions are numbered 1, 2, ... by their place in the list, so a number
                        // shifts when an earlier connection closes; SQL Server keeps one spid for
                        // each session.
                        c.Parameters.AddWithValue("@s", i + 1);
                        c.Parameters.AddWithValue("@d", Functions.DbId(Sessions[i]._database));
                        c.Parameters.AddWithValue("@n", Sessions[i]._database);
                        c.ExecuteNonQuery();
                    }
            }
        }

        public override void Close()
        {
            lock (Sessions) Sessions.Remove(this);
            Inner?.Close();
            Inner = null;
            Transaction = null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }

        public override void ChangeDatabase(string databaseName)
        {
            // On a closed connection only the name changes, where SqlClient throws; on an open one
            // the file is closed and reopened, which ends any open transaction.
            var open = State == ConnectionState.Open;
            Close();
            _database = databaseName;
            if (open) Open();
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            if (Transaction != null) throw new InvalidOperationException("SQL Server stand-in: a transaction is already open");
            // SQL Server holds nothing until the transaction writes: SQLite's BEGIN waits for the first write (Begin), reads before it hold no lock.
            Transaction = new StandInTransaction(this, isolationLevel);
            return Transaction;
        }

        protected override DbCommand CreateDbCommand() => new StandInCommand { Connection = this };

        /// <summary>ATTACHes the file of another database under its name, once.</summary>
        internal void Attach(string database)
        {
            if (_attached.Contains(database)) return;
            var file = DataFile(database);
            // With no file of its own, master holds only the server's view of its sessions.
            var master = !File.Exists(file) && database.Equals("master", StringComparison.OrdinalIgnoreCase);
            if (!File.Exists(file) && !master) throw new InvalidOperationException("SQL Server stand-in: database '" + database + "' does not exist (" + file + ")");
            using (var c = Inner.CreateCommand())
            {
                c.CommandText = "ATTACH DATABASE @f AS [" + database + "]";
                c.Parameters.AddWithValue("@f", master ? ":memory:" : file);
                c.ExecuteNonQuery();
                if (master)
                {
                    c.CommandText = "CREATE TABLE master.sysprocesses (spid INTEGER, dbid INTEGER, dbname TEXT)";
                    c.ExecuteNonQuery();
                }
            }
            _attached.Add(database);
        }

        internal void SchemaChanged()
        {
            _columns = null;
            Cache.Clear();
        }

        /// <summary>Kind of a column by name: 'T' text, 'D' date, 'F' decimal or float, 'N' other; tables of the statement first. '\0' when unknown.</summary>
        internal char ColumnKind(string column, ICollection<string> tables)
        {
            if (_columns == null) LoadColumns();
            if (!_columns.TryGetValue(column, out var l)) return '\0';
            foreach (var kv in l) if (tables.Contains(kv.Key)) return kv.Value;
            return l[0].Value;
        }

        internal bool IsTable(string name)
        {
            if (_columns == null) LoadColumns();
            return _tables.Contains(name);
        }

        readonly HashSet<string> _tables = new HashSet<string>(StringComparer.OrdinalIgnoreCase);

        void LoadColumns()
        {
            _columns = new Dictionary<string, List<KeyValuePair<string, char>>>(StringComparer.OrdinalIgnoreCase);
            _tables.Clear();
            var names = new List<string>();
            using (var c = Inner.CreateCommand())
            {
                c.CommandText = "SELECT name FROM sqlite_master WHERE type IN ('table','view')";
                using (var r = c.ExecuteReader()) while (r.Read()) names.Add(r.GetString(0));
                foreach (var t in names)
                {
                    _tables.Add(t);
                    c.CommandText = "PRAGMA table_info([" + t + "])";
                    using (var r = c.ExecuteReader())
                        while (r.Read())
                        {
                            var type = (r["type"] as string ?? "").ToUpperInvariant();
                            var k = type.Contains("CHAR") || type.Contains("TEXT") || type.Contains("CLOB") ? 'T'
                                  : type.Contains("DATE") || type.Contains("TIME") ? 'D'
                                  : type.Contains("DEC") || type.Contains("NUM") || type.Contains("MONEY") || type.Contains("FLOA") || type.Contains("REAL") || type.Contains("DOUB") ? 'F' : 'N';
                            var col = r["name"].ToString();
                            if (!_columns.TryGetValue(col, out var l)) _columns[col] = l = new List<KeyValuePair<string, char>>();
                            l.Add(new KeyValuePair<string, char>(t, k));
                        }
                }
            }
        }

        public override DataTable GetSchema() => Inner.GetSchema();
        public override DataTable GetSchema(string collectionName) => GetSchema(collectionName, null);

        /// <summary>The inner collections, shaped like SqlClient's for Tables (views included, TABLE_TYPE BASE TABLE/VIEW) and Databases.</summary>
        public override DataTable GetSchema(string collectionName, string[] restrictionValues)
        {
            if (string.Equals(collectionName, "Databases", StringComparison.OrdinalIgnoreCase))
            {
                var d = new DataTable("Databases");
                d.Columns.Add("database_name"); d.Columns.Add("dbid", typeof(short)); d.Columns.Add("create_date", typeof(DateTime));
                short id = 0;
                // Only the files in the data folder are listed, with no tempdb, model or msdb, and
                // dbid counts in file order from 1.
                foreach (var f in Directory.GetFiles(DataFolder(), "*.db"))
                    d.Rows.Add(Path.GetFileNameWithoutExtension(f), ++id, File.GetCreationTime(f));
                return d;
            }
            var dt = restrictionValues == null ? Inner.GetSchema(collectionName) : Inner.GetSchema(collectionName, restrictionValues);
            if (string.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase))
            {
                foreach (DataRow r in dt.Select())
                    if (r["TABLE_TYPE"].ToString().StartsWith("SYSTEM", StringComparison.OrdinalIgnoreCase)) r.Delete();
                    else r["TABLE_TYPE"] = "BASE TABLE";
                var v = restrictionValues == null ? Inner.GetSchema("Views") : Inner.GetSchema("Views", new[] { null, null, restrictionValues.Length > 2 ? restrictionValues[2] : null });
                foreach (DataRow r in v.Rows)
                {
                    var n = dt.NewRow();
                    n["TABLE_NAME"] = r["TABLE_NAME"];
                    n["TABLE_TYPE"] = "VIEW";
                    dt.Rows.Add(n);
                }
                foreach (DataRow r in dt.Rows)
                    if (r.RowState != DataRowState.Deleted) { r["TABLE_CATALOG"] = _database; r["TABLE_SCHEMA"] = "dbo"; }
                dt.AcceptChanges();
            }
            return dt;
        }
    }

    public sealed class StandInTransaction : DbTransaction
    {
        readonly StandInConnection _c;
        readonly IsolationLevel _level;
        internal SqliteTransaction Inner;
        internal StandInTransaction(StandInConnection c, IsolationLevel level) { _c = c; _level = level; }
        /// <summary>
        /// Every isolation level runs as SQLite's ReadCommitted here; the level asked for is only
        /// reported back, while SqlClient sets it on the session.
        /// </summary>
        internal SqliteTransaction Begin() => Inner ?? (Inner = _c.Inner.BeginTransaction(IsolationLevel.ReadCommitted));
        public override IsolationLevel IsolationLevel => _level;
        protected override DbConnection DbConnection => _c;
        public override void Commit() { Inner?.Commit(); _c.Transaction = null; }
        public override void Rollback() { Inner?.Rollback(); _c.Transaction = null; }
    }

    public sealed class StandInCommand : DbCommand
    {
        readonly SqliteCommand _inner = new SqliteCommand();
        StandInConnection _conn;
        string _text = "", _columns = "";

        public override string CommandText { get => _text; set => _text = value ?? ""; }
        public override int CommandTimeout { get => _inner.CommandTimeout; set => _inner.CommandTimeout = value; }
        public override CommandType CommandType { get; set; } = CommandType.Text;
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        protected override DbConnection DbConnection { get => _conn; set => _conn = (StandInConnection)value; }
        protected override DbParameterCollection DbParameterCollection => _inner.Parameters;
        protected override DbTransaction DbTransaction { get; set; }
        protected override DbParameter CreateDbParameter() => _inner.CreateParameter();
        public override void Cancel() => _inner.Cancel();
        /// <summary>
        /// Prepare does nothing here; SqlClient prepares the statement on the server.
        /// </summary>
        public override void Prepare() { }

        /// <summary>Translates the T-SQL and points the inner command at it. False when nothing is left to run.</summary>
        bool Setup(out bool ddl)
        {
            // Stored procedures are refused; SqlClient runs them.
            if (CommandType == CommandType.StoredProcedure) throw new NotSupportedException("SQL Server stand-in: stored procedure " + _text);
            if (_conn == null || _conn.State != ConnectionState.Open) throw new InvalidOperationException("SQL Server stand-in: the connection is not open");
            if (!_conn.Cache.TryGetValue(_text, out var t))
            {
                t = new TSql(_conn).Translate(_text);
                if (t[1] == "") _conn.Cache[_text] = t;
            }
            foreach (var db in t[2].Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
            {
                _conn.Attach(db);
                if (db.Equals("master", StringComparison.OrdinalIgnoreCase) && !File.Exists(StandInConnection.DataFile(db))) _conn.ListSessions();
            }
            ddl = t[1] == "D";
            _inner.Connection = _conn.Inner;
            // The command's own Transaction property is not used and the connection's transaction
            // is taken, where SqlClient throws when a command on a connection with a pending
            // transaction has none or another one set.
            _inner.Transaction = t[0].TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) ? _conn.Transaction?.Inner : _conn.Transaction?.Begin();
            _inner.CommandText = t[0];
            _columns = t[3];
            return t[0].Trim() != "";
        }

        public override int ExecuteNonQuery()
        {
            // A script runs one statement at a time, each translated after the one before has run,
            // so a statement sees the tables and column types that the script has just created.
            var partes = TSql.Statements(_text);
            if (partes.Count > 1)
            {
                var script = _text;
                int total = -1;
                try
                {
                    foreach (var p in partes) { _text = p; var r = ExecuteNonQuery(); if (r >= 0) total = Math.Max(total, 0) + r; }
                }
                finally { _text = script; }
                return total;
            }
            if (!Setup(out var ddl)) return -1;
            var n = _inner.ExecuteNonQuery();
            if (ddl) { _conn.SchemaChanged(); return -1; }
            return n;
        }

        public override object ExecuteScalar()
        {
            if (!Setup(out var ddl)) return null;
            var v = _inner.ExecuteScalar();
            if (ddl) _conn.SchemaChanged();
            return v;
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            Setup(out var ddl);
            if (ddl) _conn.SchemaChanged();
            var r = _inner.ExecuteReader(behavior);
            return (behavior & CommandBehavior.KeyInfo) != 0 ? (DbDataReader)r : new StandInDataReader(r, _columns);
        }
    }

    /// <summary>The inner reader, whose schema names no key column: SQL Server's reports keys only under CommandBehavior.KeyInfo
    /// (else DataTable.Load would make the table's key a primary key and merge the rows of a join).
    /// A computed column (no declared type) is typed by its expression (TSql.ColumnTypes), not by the first row's value.</summary>
    public sealed class StandInDataReader : DbDataReader
    {
        readonly DbDataReader _r;
        string _columns;
        internal StandInDataReader(DbDataReader r, string columns) { _r = r; _columns = columns; }
        public override DataTable GetSchemaTable()
        {
            var t = _r.GetSchemaTable();
            if (t != null) foreach (DataRow row in t.Rows) { row["IsKey"] = false; row["IsUnique"] = false; }
            if (t != null) for (int i = 0; i < t.Rows.Count; i++) if (Typed(i) != null) t.Rows[i]["DataType"] = Typed(i);
            return t;
        }

        /// <summary>The type of a column that SQLite declares none for, by its expression; null to take the inner reader's.</summary>
        Type Typed(int i) =>
            i >= _columns.Length || _columns[i] == ' ' || _r.GetDataTypeName(i) != "" ? null
            : _columns[i] == 'F' ? typeof(decimal) : _columns[i] == 'I' ? typeof(int) : typeof(string);
        public override void Close() => _r.Close();
        protected override void Dispose(bool disposing) { if (disposing) _r.Dispose(); base.Dispose(disposing); }
        public override int Depth => _r.Depth;
        public override int FieldCount => _r.FieldCount;
        public override bool HasRows => _r.HasRows;
        public override bool IsClosed => _r.IsClosed;
        public override int RecordsAffected => _r.RecordsAffected;
        public override object this[int i] => GetValue(i);
        public override object this[string name] => GetValue(GetOrdinal(name));
        public override bool Read() => _r.Read();
        public override bool NextResult() { _columns = ""; return _r.NextResult(); }
        public override bool GetBoolean(int i) => _r.GetBoolean(i);
        public override byte GetByte(int i) => _r.GetByte(i);
        public override long GetBytes(int i, long o, byte[] b, int bo, int n) => _r.GetBytes(i, o, b, bo, n);
        public override char GetChar(int i) => _r.GetChar(i);
        public override long GetChars(int i, long o, char[] b, int bo, int n) => _r.GetChars(i, o, b, bo, n);
        public override string GetDataTypeName(int i) => _r.GetDataTypeName(i);
        public override DateTime GetDateTime(int i) => _r.GetDateTime(i);
        public override decimal GetDecimal(int i) => Typed(i) == null ? _r.GetDecimal(i) : Convert.ToDecimal(GetValue(i), CultureInfo.InvariantCulture);
        public override double GetDouble(int i) => _r.GetDouble(i);
        public override System.Collections.IEnumerator GetEnumerator() => new DbEnumerator(this);
        public override Type GetFieldType(int i) => Typed(i) ?? _r.GetFieldType(i);
        public override float GetFloat(int i) => _r.GetFloat(i);
        public override Guid GetGuid(int i) => _r.GetGuid(i);
        public override short GetInt16(int i) => _r.GetInt16(i);
        public override int GetInt32(int i) => _r.GetInt32(i);
        public override long GetInt64(int i) => _r.GetInt64(i);
        public override string GetName(int i) => _r.GetName(i);
        public override int GetOrdinal(string name) => _r.GetOrdinal(name);
        public override string GetString(int i) => _r.GetString(i);
        public override object GetValue(int i)
        {
            var v = _r.GetValue(i);
            var t = Typed(i);
            return t == null || v is DBNull || t.IsInstanceOfType(v) || (t != typeof(string) && !(v is long || v is double)) ? v : Convert.ChangeType(v, t, CultureInfo.InvariantCulture);
        }
        public override int GetValues(object[] values)
        {
            int n = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < n; i++) values[i] = GetValue(i);
            return n;
        }
        public override bool IsDBNull(int i) => _r.IsDBNull(i);
    }

    public sealed class StandInDataAdapter : DbDataAdapter
    {
        public event EventHandler<RowUpdatingEventArgs> RowUpdating;
        protected override void OnRowUpdating(RowUpdatingEventArgs value) => RowUpdating?.Invoke(this, value);
    }

    public sealed class StandInCommandBuilder : DbCommandBuilder
    {
        public StandInCommandBuilder() { QuotePrefix = "["; QuoteSuffix = "]"; }
        /// <summary>
        /// Parameters get no type, size, precision or scale from the schema row, which
        /// SqlCommandBuilder sets from it.
        /// </summary>
        protected override void ApplyParameterInfo(DbParameter parameter, DataRow row, StatementType statementType, bool whereClause) { }
        protected override string GetParameterName(int parameterOrdinal) => "@p" + parameterOrdinal;
        protected override string GetParameterName(string parameterName) => "@" + parameterName;
        protected override string GetParameterPlaceholder(int parameterOrdinal) => "@p" + parameterOrdinal;
        protected override void SetRowUpdatingHandler(DbDataAdapter adapter)
        {
            var a = (StandInDataAdapter)adapter;
            if (adapter == DataAdapter) a.RowUpdating -= Handler; else a.RowUpdating += Handler;
        }
        void Handler(object sender, RowUpdatingEventArgs e) => RowUpdatingHandler(e);
    }
}
