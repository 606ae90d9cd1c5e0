' Gives every test two new databases, an origin holding 2 headers and 3 lines and an empty
' destination with the same tables, plus its own temporary folder. Tabla builds each <TABLA> block
' and Definicion writes the header keys followed by those blocks into pedidos.sync. Each test then
' calls Leer and Ejecutar on a ClStrSync and checks row counts on both sides, together with the
' .log file kept next to the definition. Dispose closes both connections, deletes the two database
' files and removes the folder.
Imports System.IO

''' <summary>
''' Definition files run by ClStrSync between two databases of the SQL Server stand-in: the origin
''' holds order headers (Cab) and lines (Lin), the destination the same tables empty. The copy
''' runs on the origin's connection into the destination's tables (db..table).
''' </summary>
Public Class SyncTests
    Implements IDisposable

    ''' <summary>
    ''' GUID suffixes keep each test's files apart; index 0 is the origin and index 1 the
    ''' destination, which Tabla uses to qualify destination tables.
    ''' </summary>
    Private ReadOnly _nombres As String() = {"SyncOri_" & Guid.NewGuid.ToString("N"), "SyncDes_" & Guid.NewGuid.ToString("N")}
    Private ReadOnly _ori As SW.__DB
    Private ReadOnly _des As SW.__DB
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath, "StrSyncTests_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        Directory.CreateDirectory(_dir)
        _ori = Abrir(_nombres(0))
        _des = Abrir(_nombres(1))
        ' The destination gets the same schema but no rows. The origin ends up with headers 1 and
        ' 2, two lines for Id 1 and one for Id 2, which is where the counts 2, 3 and 5 in the
        ' tests come from.
        For Each db In {_ori, _des}
            db.EjecutarSql("CREATE TABLE Cab (Id int NOT NULL PRIMARY KEY, Cliente varchar(20) NULL)")
            db.EjecutarSql("CREATE TABLE Lin (Id int NOT NULL, Linea int NOT NULL, Kilos int NULL, PRIMARY KEY (Id, Linea))")
        Next
        _ori.EjecutarSql("INSERT INTO Cab (Id, Cliente) VALUES (1, 'Uno')")
        _ori.EjecutarSql("INSERT INTO Cab (Id, Cliente) VALUES (2, 'Dos')")
        _ori.EjecutarSql("INSERT INTO Lin (Id, Linea, Kilos) VALUES (1, 1, 10)")
        _ori.EjecutarSql("INSERT INTO Lin (Id, Linea, Kilos) VALUES (1, 2, 20)")
        _ori.EjecutarSql("INSERT INTO Lin (Id, Linea, Kilos) VALUES (2, 1, 30)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each db In {_ori, _des}
            ' The connections are closed before their files are deleted; the files sit under data
            ' in the base directory, named after _nombres with a .db extension.
            db.Conexion.Close()
        Next
        For Each n In _nombres
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", n & ".db"))
        Next
        ' The recursive delete also removes the definition files and their .log files.
        Directory.Delete(_dir, True)
    End Sub

    Private Shared Function Abrir(nombre As String) As SW.__DB
        ' Uses the same "server=SRV;database=" form that Definicion writes as ConexionOrigen and
        ' ConexionDestino, so the sync reaches these same databases.
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=SRV;database=" & nombre, nombre)
        Assert.True(db.Conectar)
        Return db
    End Function

    Private Function Cuenta(db As SW.__DB, tabla As String) As Integer
        Return db.DimeValorCampo_int("SELECT COUNT(*) FROM " & tabla)
    End Function

    ''' <summary>A table block: the destination is the same table in the destination database.</summary>
    Private Function Tabla(origen As String, sqlOrigen As String, Optional padre As String = "", Optional destino As String = Nothing, Optional ejecutarSql As String = "") As String
        ' Without a destino the block targets, for example, SyncDes_<guid>..Cab; the
        ' instruction-only test passes "." instead.
        If destino Is Nothing Then destino = _nombres(1) & ".." & origen
        ' Each key is written on its own indented line, even when empty, so a block with no parent
        ' or instruction still carries blank TablaPadre and EjecutarSql keys.
        Return "<TABLA>" & vbCrLf & "   TablaOrigen=" & origen & vbCrLf & "   TablaDestino=" & destino & vbCrLf & "   SqlOrigen=" & sqlOrigen & vbCrLf &
               "   TablaPadre=" & padre & vbCrLf & "   EjecutarSql=" & ejecutarSql & vbCrLf & "</TABLA>" & vbCrLf
    End Function

    ''' <summary>Writes a definition file and returns its path.</summary>
    Private Function Definicion(tipo As String, transaccion As Integer, registroARegistro As Integer, ParamArray tablas() As String) As String
        ' The file name is fixed, so a second Definicion in the same test overwrites the first,
        ' and its log is always this path plus ".log".
        Dim ruta As String = Path.Combine(_dir, "pedidos.sync")
        ' "StrSync" comes first because the reader ignores keys before that line; the two switches
        ' are written as 0 or 1.
        File.WriteAllText(ruta, "StrSync" & vbCrLf & "Nombre=Pedidos" & vbCrLf & "Tipo=" & tipo & vbCrLf &
                          "ConexionOrigen=server=SRV;database=" & _nombres(0) & vbCrLf & "ConexionDestino=server=SRV;database=" & _nombres(1) & vbCrLf &
                          "UsarTransaccion=" & transaccion & vbCrLf & "RegistroARegistro=" & registroARegistro & vbCrLf & String.Concat(tablas))
        Return ruta
    End Function

    Private Function Log(ruta As String) As String
        ' Returns an empty string when no log exists, so Assert.Contains fails on the text instead
        ' of throwing on a missing file.
        Return If(File.Exists(ruta & ".log"), File.ReadAllText(ruta & ".log"), "")
    End Function

    <Fact>
    Public Sub Copia_CopiaLasTablasEnUnaTransaccionYLoAnotaEnElLog()
        Dim ruta = Definicion("Copia", 1, 0, Tabla("Cab", "SELECT * FROM Cab"), Tabla("Lin", "SELECT * FROM Lin"))
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Dim n As Integer
        ' False in the second argument runs for real (True simulates); the fourth argument
        ' receives the count, here 2 + 3 = 5 rows.
        Assert.True(s.Ejecutar(False, False, Nothing, n))
        Assert.Equal(5, n)
        Assert.Equal(2, Cuenta(_des, "Cab"))
        Assert.Equal(3, Cuenta(_des, "Lin"))
        Assert.Equal("Dos", _des.DimeValorCampo("SELECT Cliente FROM Cab WHERE Id=2"))
        Assert.Equal(2, Cuenta(_ori, "Cab"))
        Assert.Contains("Pedidos - 5 registros copiados", Log(ruta))
    End Sub

    <Fact>
    Public Sub Traspaso_RegistroARegistro_MueveCadaCabeceraConSusLineas()
        ' The child names its parent in other capitals than the parent's block.
        Dim ruta = Definicion("Traspaso", 1, 1, Tabla("Cab", "SELECT * FROM Cab"), Tabla("Lin", "SELECT * FROM Lin WHERE 1=1 {AND_CONDI}", "cab"))
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Dim n As Integer
        Assert.True(s.Ejecutar(False, False, Nothing, n))
        Assert.Equal(2, n)
        Assert.Equal(2, Cuenta(_des, "Cab"))
        Assert.Equal(3, Cuenta(_des, "Lin"))
        ' Line (2,1) keeps its 30 kilos, so values travel with the rows.
        Assert.Equal(30, _des.DimeValorCampo_int("SELECT Kilos FROM Lin WHERE Id=2 AND Linea=1"))
        Assert.Equal(0, Cuenta(_ori, "Cab"))
        Assert.Equal(0, Cuenta(_ori, "Lin"))
    End Sub

    <Theory>
    <InlineData(1, 0)>
    <InlineData(0, 2)>
    Public Sub UnaTablaHijaQueFalla_ConTransaccionDeshaceLoCopiado(transaccion As Integer, cabecerasCopiadas As Integer)
        ' A child block without SqlOrigen fails once its parent has been copied.
        Dim ruta = Definicion("Copia", transaccion, 0, Tabla("Cab", "SELECT * FROM Cab"), Tabla("Lin", "", "CAB"))
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Assert.False(s.Ejecutar())
        Assert.Equal(cabecerasCopiadas, Cuenta(_des, "Cab"))
        Assert.Equal(0, Cuenta(_des, "Lin"))
        Assert.Contains("*** ERROR ****", Log(ruta))
    End Sub

    <Fact>
    Public Sub UnBloqueDeSoloInstruccion_LaEjecutaEnElOrigenSinCopiar()
        ' With "." as destination and an instruction, the UPDATE runs on the origin and renames
        ' both Cab rows, while the destination Cab stays empty.
        Dim ruta = Definicion("Copia", 0, 0, Tabla("Cab", "SELECT * FROM Cab", destino:=".", ejecutarSql:="UPDATE Cab SET Cliente='Hecho'"))
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Assert.True(s.Ejecutar())
        Assert.Equal(2, _ori.DimeValorCampo_int("SELECT COUNT(*) FROM Cab WHERE Cliente='Hecho'"))
        Assert.Equal(0, Cuenta(_des, "Cab"))
    End Sub

    <Fact>
    Public Sub Simulacion_NoCopiaNiBorra_YListaLoQueHaria()
        ' A simulated transfer fills the list with the origin SQL, the DELETE it would run and the
        ' commit line, and leaves both databases untouched.
        Dim ruta = Definicion("Traspaso", 1, 0, Tabla("Cab", "SELECT * FROM Cab"))
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Using lista As New SW.FListaMensajes
            Assert.True(s.Ejecutar(False, True, lista))
            Dim texto As String = lista.TextoLineas
            Assert.Contains("SQL Origen:SELECT * FROM Cab", texto)
            Assert.Contains("DELETE Cab FROM Cab", texto)
            Assert.Contains("Transaccion C", texto)
        End Using
        Assert.Equal(0, Cuenta(_des, "Cab"))
        Assert.Equal(2, Cuenta(_ori, "Cab"))
    End Sub

    <Fact>
    Public Sub RegistroARegistro_SinCamposClave_NoCopia()
        ' Notas has no primary key, so a record-by-record copy has no key fields; Ejecutar fails,
        ' copies nothing and logs the definition's name.
        _ori.EjecutarSql("CREATE TABLE Notas (Texto varchar(20) NULL)")
        _ori.EjecutarSql("INSERT INTO Notas (Texto) VALUES ('a')")
        _des.EjecutarSql("CREATE TABLE Notas (Texto varchar(20) NULL)")
        Dim ruta = Definicion("Copia", 0, 1, Tabla("Notas", "SELECT * FROM Notas"))
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Assert.False(s.Ejecutar())
        Assert.Equal(0, Cuenta(_des, "Notas"))
        Assert.Contains("No se han indicado los campos clave: Pedidos", Log(ruta))
    End Sub

    <Fact>
    Public Sub SinConexionOrigen_NoEjecuta_YSincroNoEstaDisponible()
        Dim ruta = Definicion("Copia", 0, 0, Tabla("Cab", "SELECT * FROM Cab"))
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        ' Blanking ConexionA after reading makes the connection fail; this failure is logged and
        ' returned as False, while the Sincro type below throws instead.
        s.ConexionA = ""
        Assert.False(s.Ejecutar())
        Assert.Contains(".Error conectando: Pedidos", Log(ruta))

        ruta = Definicion("Sincro", 0, 0, Tabla("Cab", "SELECT * FROM Cab"))
        s = New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Dim ex = Assert.Throws(Of Exception)(Function() s.Ejecutar())
        Assert.Contains("Tipo SINCRO no disponible", ex.Message)
        Assert.Equal(0, Cuenta(_des, "Cab"))
    End Sub

    <Fact>
    Public Sub Leer_TomaLasClavesTrasLaLineaStrSync_YGrabarLasDevuelveIguales()
        Dim ruta As String = Path.Combine(_dir, "leer.sync")
        ' Uses LF line ends. "Nombre=antes" comes before the "strsync 2" line and is ignored, and
        ' the quoted line is skipped. "Nombre=a=b" splits at the first "=", "Otro" reads as
        ' Traspaso and "si" as True. Inside the block, TABLA_A fills TablaOrigen and Nombre=dentro
        ' leaves the definition's name unchanged.
        File.WriteAllText(ruta, "Nombre=antes" & vbLf & "strsync 2" & vbLf & "' comentario" & vbLf & "Nombre=a=b" & vbLf & "Tipo=Otro" & vbLf &
                          "UsarTransaccion=0" & vbLf & "RegistroARegistro=si" & vbLf & "<TABLA>" & vbLf & " TABLA_A=Cab" & vbLf &
                          " SqlOrigen=SELECT * FROM Cab WHERE Id=1" & vbLf & " Nombre=dentro" & vbLf & "</TABLA>" & vbLf)
        Dim s As New StrSync.ClStrSync
        Assert.True(s.Leer(ruta))
        Assert.Equal("a=b", s.Nombre)
        Assert.Equal(StrSync.ClStrSync.TiposSync.Traspaso, s.Tipo)
        Assert.False(s.UsarTransaccion)
        Assert.True(s.RegistroARegistro)
        Assert.Equal(1, s.Tablas.Rows.Count)
        Assert.Equal("Cab", s.Tablas.Rows(0)("TablaOrigen"))
        Assert.Equal("SELECT * FROM Cab WHERE Id=1", s.Tablas.Rows(0)("SqlOrigen"))

        Dim copia As String = Path.Combine(_dir, "copia.sync")
        ' The round trip holds when a second reader of the written copy produces the same
        ' TextoGrabar.
        Assert.True(s.Grabar(copia))
        Dim s2 As New StrSync.ClStrSync
        Assert.True(s2.Leer(copia))
        Assert.Equal(s.TextoGrabar, s2.TextoGrabar)

        ' A file without the StrSync line is rejected. Reading a missing file throws, and its
        ' error goes to the log of the file set in Archivo, not the missing path.
        File.WriteAllText(ruta, "Nombre=x" & vbLf)
        Assert.False(New StrSync.ClStrSync().Leer(ruta))
        Assert.Throws(Of Exception)(Function() New StrSync.ClStrSync With {.Archivo = ruta}.Leer(Path.Combine(_dir, "no.sync")))
        Assert.Contains("Leer: Archivo incorrecto:", File.ReadAllText(ruta & ".log"))
    End Sub

End Class
