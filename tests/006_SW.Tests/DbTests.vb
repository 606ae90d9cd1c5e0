' Gives each test its own database holding T_Pruebas, with an identity Id, a required Codigo and
' an Activo that defaults to 0, and Dispose closes it and deletes its file. The tests check the
' layer as the programs use it: inserting and reading rows, transactions, failures returned as 0
' or Nothing, conversions of null and bad values, and SQL text helpers under a Spanish culture.
' They also cover saving grid edits and creating or extending tables from a described structure.
' The SQLite test opens a separate file and removes it itself.
Imports System.Globalization
Imports System.IO

''' <summary>
''' The database layer (SW.__DB) on the SQL Server stand-in, as the programs use it: each test opens
''' its own database file in the data folder the test assembly's .config names.
''' </summary>
Public Class DbTests
    Implements IDisposable

    Private ReadOnly _nombre As String = "DbTest_" & Guid.NewGuid.ToString("N")
    Private ReadOnly _db As SW.__DB

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        _db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "database=" & _nombre & ";server=SRV;Integrated Security=SSPI;", "Pruebas", Nothing, "", "", 45, "")
        Assert.True(_db.Conectar)
        ' A nonzero result means the CREATE ran; failing statements return 0, as
        ' ErroresDevuelvenCeroONada shows.
        Assert.NotEqual(0, _db.EjecutarSql("CREATE TABLE dbo.T_Pruebas (Id int IDENTITY(1,1) NOT NULL, Codigo varchar(10) NOT NULL, Nombre nvarchar(50) NULL, " &
                                           "Importe money NULL, Activo bit NOT NULL DEFAULT 0, Fecha datetime NULL, CONSTRAINT PK_T_Pruebas PRIMARY KEY CLUSTERED (Id))"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _db.Conexion.Close()
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", _nombre & ".db"))
    End Sub

    Private Function Nuevo(codigo As String, nombre As Object, importe As Object, fecha As Object) As Integer
        ' Returns the new Id, named by the "Id" argument, and sets Activo to True on every row it
        ' inserts.
        Return _db.NuevoRegistro("T_Pruebas", {"Codigo", "Nombre", "Importe", "Activo", "Fecha"}, {codigo, nombre, importe, True, fecha}, "Id", Nothing)
    End Function

    <Fact>
    Public Sub EscribirYLeer()
        ' The identity starts at 1, so the first two rows get 1 and 2; row 2's Date.MinValue comes
        ' back as a NULL Fecha.
        Assert.Equal(1, Nuevo("A1", "Uno", 10.5D, New Date(2024, 1, 31, 13, 45, 0)))
        Assert.Equal(2, Nuevo("B2", Nothing, DBNull.Value, Date.MinValue))
        ' This overload takes a tab-separated list of fields and ready-made SQL literals and
        ' returns only success.
        Assert.True(_db.NuevoRegistro("T_Pruebas", "Codigo" & vbTab & _db.SQL.PonComillas("C3") & vbTab & "Importe" & vbTab & _db.SQL.A_Numero(2.25)))

        ' TOP 2 leaves C3 out, and NOLOCK is accepted in the query.
        Dim dt As DataTable = _db.DataTable("SELECT TOP 2 Id, Codigo + '-' + Nombre AS Texto, Importe, Activo, Fecha FROM T_Pruebas WITH (NOLOCK) ORDER BY Id", Nothing, "Table", False)
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("A1-Uno", dt.Rows(0)("Texto"))
        Assert.Equal(New Date(2024, 1, 31, 13, 45, 0), dt.Rows(0)("Fecha"))
        Assert.Equal(True, dt.Rows(0)("Activo"))
        Assert.True(IsDBNull(dt.Rows(1)("Fecha")))

        Assert.Equal("C3", _db.DimeValorCampo("SELECT Codigo FROM T_Pruebas WHERE Importe=2.25"))
        ' With no matching row DimeValorCampo gives "" and DimeValorCampos Nothing; 'a1' still
        ' finds A1, so the comparison ignores case.
        Assert.Equal("", _db.DimeValorCampo("SELECT Codigo FROM T_Pruebas WHERE Id=99"))
        Assert.Null(_db.DimeValorCampos("SELECT Codigo FROM T_Pruebas WHERE Id=99"))
        Assert.Equal("Uno", _db.DimeValorCampos("SELECT Codigo, Nombre FROM T_Pruebas WHERE codigo='a1'")(1))

        ' The apostrophe in O'Neil survives the update, and updating an Id that does not exist
        ' returns False.
        Assert.True(_db.Actualizar("T_Pruebas", "Id=2", {"Nombre", "Importe"}, {"O'Neil", 3}, Nothing, "", False, 0))
        Assert.False(_db.Actualizar("T_Pruebas", "Id=99", {"Nombre"}, {"x"}))
        Dim r As DataRow = _db.DimeDataRow("SELECT Nombre, Importe FROM T_Pruebas WHERE Id=2")
        Assert.Equal("O'Neil", r("Nombre"))
        Assert.Equal(3D, _db.A_Decimal(r("Importe")))
        Assert.Null(_db.DimeDataRow("SELECT * FROM T_Pruebas WHERE 1=0"))
    End Sub

    <Fact>
    Public Sub TransaccionDeshechaNoDejaFilas()
        ' "B" begins, "R" rolls back and "C" commits; committing with nothing open returns False,
        ' and Transaccion() with no argument begins one.
        Assert.True(_db.Transaccion("B"))
        Assert.True(_db.HayTransaccion)
        Assert.NotEqual(0, Nuevo("T1", "x", 1, Now))
        Assert.Equal(1, _db.EjecutarSql("UPDATE T_Pruebas SET Nombre='y' WHERE Codigo='T1'", False))
        Assert.True(_db.Transaccion("R"))
        Assert.False(_db.HayTransaccion)
        Assert.Equal("0", _db.DimeValorCampo("SELECT COUNT(*) FROM T_Pruebas"))
        Assert.False(_db.Transaccion("C"))

        Assert.True(_db.Transaccion())
        Nuevo("T2", "x", 1, Now)
        Assert.True(_db.Transaccion("C"))
        Assert.Equal("1", _db.DimeValorCampo("SELECT COUNT(*) FROM T_Pruebas"))
    End Sub

    <Fact>
    Public Sub ErroresDevuelvenCeroONada()
        Assert.Equal(0, _db.EjecutarSql("UPDATE NoExiste SET x=1", False))
        Assert.Null(_db.DataTable("SELECT * FROM NoExiste", Nothing, "Table", False))
        ' An UPDATE that matches no rows also returns 0, the same as a failing statement.
        Assert.Equal(0, _db.EjecutarSql("UPDATE T_Pruebas SET Nombre='z' WHERE Id=1", False))
        Dim mensaje As String = ""
        ' Codigo is NOT NULL, so the insert fails and the message comes back filled.
        Assert.False(_db.NuevoRegistro("T_Pruebas", "Nombre" & vbTab & "'sin código'", False, mensaje))
        Assert.NotEqual("", mensaje)
    End Sub

    <Fact>
    Public Sub ConversionesDeNulosYValoresMalos()
        Assert.Equal(0, _db.A_Integer(DBNull.Value))
        Assert.Equal(0, _db.A_Integer("abc"))
        Assert.Equal(0, _db.A_Integer(Nothing))
        Assert.Equal(0.0, _db.A_Double(""))
        Assert.Equal(12.5, _db.A_Double(12.5D))
        ' "1e999" overflows Decimal and converts to 0.
        Assert.Equal(0D, _db.A_Decimal("1e999"))
        Assert.False(_db.A_Boolean(DBNull.Value))
        Assert.True(_db.A_Boolean("T"))
        Assert.True(_db.A_Boolean(1L))
        Assert.False(_db.A_Boolean("F"))
        Assert.Equal("", _db.A_Texto(DBNull.Value))
        Assert.Equal("x", _db.A_Texto(Nothing, "x"))
        Assert.Equal(Date.MinValue, _db.A_Fecha("no es fecha"))
        Assert.Equal(SL.__DB.TiposConexion.SqlServer, SL.__DB.__DimeTipoConexion("SQL"))
        Assert.Equal(SL.__DB.TiposConexion.Odbc, SL.__DB.__DimeTipoConexion(3))

        Dim campos() As String = Nothing, valores() As Object = Nothing
        ' "a" matches the earlier "A" regardless of case, so it replaces both name and value and
        ' only two entries remain.
        _db.CV_Incrementar(campos, valores, "A", 1)
        _db.CV_Incrementar(campos, valores, "B", "GETDATE()", -1, Nothing, False)
        _db.CV_Incrementar(campos, valores, "a", 2)
        Assert.Equal({"a", "B"}, campos)
        Assert.Equal(2, valores(0))
    End Sub

    <Fact>
    Public Sub AyudanteSqlComillasYFechas()
        Dim cultura = CultureInfo.CurrentCulture
        ' Under es-ES, A_Numero still writes a point while values read back are shown with a
        ' comma, as with "0,75"; Finally restores the culture.
        CultureInfo.CurrentCulture = New CultureInfo("es-ES")
        Try
            Assert.Equal("'O''Neil'", _db.SQL.PonComillas("O'Neil"))
            Assert.Equal("1234.5", _db.SQL.A_Numero(1234.5))
            Assert.Equal("NULL", _db.SQL.A_Fecha(Date.MinValue))
            Dim dia As New Date(2024, 2, 29, 18, 30, 0)

            Dim sql As String = "INSERT INTO T_Pruebas () VALUES ()"
            ' Codigo goes in as plain text with the default last argument, while Fecha and Importe
            ' are already SQL literals and are passed with False.
            sql = _db.SQL.ColocarCampoINSERT(sql, "Codigo", "F1")
            sql = _db.SQL.ColocarCampoINSERT(sql, "Fecha", _db.SQL.A_Fecha(dia, True), False)
            sql = _db.SQL.ColocarCampoINSERT(sql, "Importe", _db.SQL.A_Numero(0.75), False)
            Assert.Equal(1, _db.EjecutarSql(sql))
            Nuevo("F2", "x", 1, dia.AddDays(1))

            Assert.Equal("F1", _db.DimeValorCampo("SELECT Codigo FROM T_Pruebas WHERE Fecha=" & _db.SQL.A_Fecha(dia)))
            Assert.Equal("0,75", _db.DimeValorCampo("SELECT Importe FROM T_Pruebas WHERE Codigo='F1'"))
            ' Using the same day as both bounds matches F1 at 18:30 but not F2 on the next day.
            Dim filtro As String = _db.SQL.CondicionFechas("Fecha", "29/02/2024", "29/02/2024")
            Assert.Equal("F1", _db.DimeValorCampo("SELECT Codigo FROM T_Pruebas WHERE 1=1" & filtro))
            ' The list is split at ";" into equalities joined by OR under alias T; an empty list
            ' gives no filter at all.
            filtro = _db.SQL.DimeFiltroSucesivo("T", "Codigo", "F1;F2", False, False, ";")
            Assert.Equal(" AND (T.Codigo='F1' OR T.Codigo='F2')", filtro)
            Assert.Equal("2", _db.DimeValorCampo("SELECT COUNT(*) FROM T_Pruebas T WHERE 1=1" & filtro))
            Assert.Equal("", _db.SQL.DimeFiltroSucesivo("T", "Codigo", "", False, False, ";"))
        Finally
            CultureInfo.CurrentCulture = cultura
        End Try
    End Sub

    <Fact>
    Public Sub ConexionSQLite()
        ' SQLite takes a file path instead of a connection string, and Finally closes and deletes
        ' it.
        Dim archivo As String = Path.Combine(Path.GetTempPath(), _nombre & ".sqlite")
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SQLite, archivo, "", Nothing, "", "", 45, "")
        Try
            Assert.True(db.Conectar)
            db.EjecutarSql("CREATE TABLE C_Relojes (Id INTEGER PRIMARY KEY AUTOINCREMENT, Reloj VARCHAR(25), Alta DATETIME)")
            Assert.Equal(1, db.NuevoRegistro("C_Relojes", {"Reloj", "Alta"}, {"R1", New Date(2024, 5, 1)}, "Id", Nothing))
            Assert.Equal("R1", db.DimeValorCampo("SELECT Reloj FROM C_Relojes WHERE Alta=" & db.SQL.A_Fecha(New Date(2024, 5, 1))))
        Finally
            db.Conexion.Close()
            File.Delete(archivo)
        End Try
    End Sub

    <Fact>
    Public Sub RejillaGrabaLosCambios()
        Nuevo("G1", "uno", 1, Now)
        Nuevo("G2", "dos", 2, Now)
        Dim ds As DataSet = Nothing
        Using grid As New DataGridView
            ' Editing row 0, deleting row 1 and adding a row with no Id are all saved by
            ' GrabaCambios, which leaves G1 renamed, G2 gone and G3 new.
            Assert.True(_db.DataGr_RellenaLista(grid, ds, "SELECT Id, Codigo, Nombre FROM T_Pruebas ORDER BY Id"))
            ds.Tables(0).Rows(0)("Nombre") = "cambiado"
            ds.Tables(0).Rows(1).Delete()
            ds.Tables(0).Rows.Add(Nothing, "G3", "tres")
            Assert.True(_db.DataGr_GrabaCambios(grid, ds, False))
        End Using
        Assert.Equal("cambiado", _db.DimeValorCampo("SELECT Nombre FROM T_Pruebas WHERE Codigo='G1'"))
        Assert.Equal("G1,G3", String.Join(",", _db.DataTable("SELECT Codigo FROM T_Pruebas ORDER BY Id").AsEnumerable.Select(Function(r) r(0).ToString)))
    End Sub

    <Fact>
    Public Sub EstructuraCreaTablasYAnadeCampos()
        Dim e As New SL.__Estructura
        ' The first check creates UT_Prueba. Adding Alta to the description and checking again
        ' adds that column and reports it, and the identity Id makes the first insert return 1.
        Dim t = e.IncrementarTablas(_db.Info.Database, "dbo", "UT_Prueba", "Id", "", Nothing, "")
        t.IncrementarCampos(_db.TipoConexion, "Id", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
        t.IncrementarCampos(_db.TipoConexion, "Nombre", "VARCHAR", 30)
        Dim mensajes() As String = Nothing
        Assert.True(e.ComprobarEstructura(_db, mensajes))
        Assert.True(_db.Info.ExisteTabla("", "", "UT_Prueba"))

        t.IncrementarCampos(_db.TipoConexion, "Alta", "DATETIME")
        Assert.True(e.ComprobarEstructura(_db, mensajes))
        Assert.Contains("Campo añadido: dbo.UT_Prueba.Alta", mensajes)
        Assert.Equal(1, _db.NuevoRegistro("UT_Prueba", {"Nombre", "Alta"}, {"n", Now}, "Id", Nothing))
    End Sub

End Class
