' Stand-in for System.Data.SQLite, whose password (encryption) needs a licensed extension that can't be
' had here, and which Mono.Data.Sqlite over Debian's libsqlite3 refuses (sqlite3_key is missing): an
' ADO.NET connection and factory that hand on to Mono.Data.Sqlite. The password is a plain one: the
' file is not encrypted; a SHA-256 of the password is kept in the file's table StandIn_Password, and
' opening checks it. A new (empty) file opened with a password takes it; a file with a password opens
' only with that password, one without only with none. Registration in a program's .config:
'   <system.data><DbProviderFactories><add name="SQLite stand-in" invariant="System.Data.SQLite"
'     description="System.Data.SQLite over Mono.Data.Sqlite" type="System.Data.SQLite.SQLiteFactory, System.Data.SQLite" />
'   </DbProviderFactories></system.data>   and appSetting SQLiteProvider = System.Data.SQLite (SL.__DB).
Imports System.Data.Common
Imports Mono.Data.Sqlite

Public NotInheritable Class SQLiteFactory
    Inherits DbProviderFactory
    Public Shared ReadOnly Instance As New SQLiteFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New SQLiteConnection
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New SqliteDataAdapter
    End Function

    Public Overrides Function CreateCommandBuilder() As DbCommandBuilder
        Return New SqliteCommandBuilder
    End Function
End Class

''' <summary>Connection string keys: Data Source, Password, FailIfMissing, foreign keys (Pooling is ignored).</summary>
Public NotInheritable Class SQLiteConnection
    Inherits DbConnection
    Private Const Tabla As String = "StandIn_Password"
    Private _cadena As String = ""
    Private _archivo As String = ""
    Private _interna As Mono.Data.Sqlite.SqliteConnection

    Public Sub New()
    End Sub

    Public Sub New(cadena As String)
        ConnectionString = cadena
    End Sub

    Public Overrides Property ConnectionString As String
        Get
            Return _cadena
        End Get
        Set(value As String)
            _cadena = If(value, "")
            _archivo = Clave("Data Source")
        End Set
    End Property

    Private Function Clave(nombre As String) As String
        Dim b As New DbConnectionStringBuilder With {.ConnectionString = _cadena}
        Return If(b.ContainsKey(nombre), CStr(b(nombre)), "")
    End Function

    Public Overrides ReadOnly Property Database As String
        Get
            Return "main"
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return _archivo
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return If(_interna Is Nothing, "", _interna.ServerVersion)
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return If(_interna Is Nothing, ConnectionState.Closed, _interna.State)
        End Get
    End Property

    ''' <summary>Opens the file and checks its password; an open connection stays as it is.</summary>
    Public Overrides Sub Open()
        If State = ConnectionState.Open Then Return
        If _archivo = "" Then Throw New ArgumentException("Data Source vacío")
        If Clave("FailIfMissing").ToLower = "true" AndAlso Not IO.File.Exists(_archivo) Then Throw New IO.FileNotFoundException("No existe la base de datos", _archivo)
        Dim c As New Mono.Data.Sqlite.SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = _archivo}.ConnectionString)
        c.Open()
        Try
            Dim password = Clave("Password")
            Dim guardado = If(Valor(c, "SELECT count(*) FROM sqlite_master WHERE name='" & Tabla & "'") = "0", Nothing, Valor(c, "SELECT Hash FROM " & Tabla))
            If guardado Is Nothing AndAlso password <> "" AndAlso Valor(c, "SELECT count(*) FROM sqlite_master") = "0" Then
                Guardar(c, password)
            ElseIf If(guardado, "") <> If(password = "", "", Resumen(password)) Then
                Throw New SqliteException("file is not a database: wrong password")
            End If
            If Clave("foreign keys").ToLower = "true" Then Valor(c, "PRAGMA foreign_keys = ON")
        Catch
            c.Dispose()
            Throw
        End Try
        _interna = c
    End Sub

    ''' <summary>Gives the open file a new password; an empty one removes it.</summary>
    Public Sub ChangePassword(nueva As String)
        If State <> ConnectionState.Open Then Throw New InvalidOperationException("La conexión no está abierta")
        If String.IsNullOrEmpty(nueva) Then
            Valor(_interna, "DROP TABLE IF EXISTS " & Tabla)
        Else
            Guardar(_interna, nueva)
        End If
    End Sub

    Private Shared Sub Guardar(c As Mono.Data.Sqlite.SqliteConnection, password As String)
        Valor(c, "CREATE TABLE IF NOT EXISTS " & Tabla & " (Hash TEXT)")
        Valor(c, "DELETE FROM " & Tabla)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "INSERT INTO " & Tabla & " (Hash) VALUES (@h)"
            cmd.Parameters.Add(New SqliteParameter("@h", Resumen(password)))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Resumen(password As String) As String
        Using sha = Security.Cryptography.SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(password))).Replace("-", "")
        End Using
    End Function

    Private Shared Function Valor(c As Mono.Data.Sqlite.SqliteConnection, sql As String) As String
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            Return Convert.ToString(cmd.ExecuteScalar())
        End Using
    End Function

    Public Overrides Sub Close()
        If _interna IsNot Nothing Then _interna.Dispose()
        _interna = Nothing
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Close()
        MyBase.Dispose(disposing)
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Throw New NotSupportedException("ChangeDatabase")
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return _interna.BeginTransaction(isolationLevel)
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New SqliteCommand With {.Connection = _interna}
    End Function

    Public Overrides Function GetSchema() As DataTable
        Return _interna.GetSchema()
    End Function

    Public Overrides Function GetSchema(collectionName As String) As DataTable
        Return _interna.GetSchema(collectionName)
    End Function

    Public Overrides Function GetSchema(collectionName As String, restrictionValues() As String) As DataTable
        Return _interna.GetSchema(collectionName, restrictionValues)
    End Function
End Class
