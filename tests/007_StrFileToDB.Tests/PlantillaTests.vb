' Tests __Plantilla.Grabar against a ZF_Plantilla table created for each test. A new code is
' inserted, and an existing code is updated only in its own row. A code that is not present
' inserts nothing when not flagged as new. A missing code or connection throws. xUnit builds a new
' instance per test, so each test gets its own database, created in the constructor and whose file
' Dispose removes.
Imports System.IO
Imports CV = SL.__DB.CampoValor

''' <summary>
''' Templates saved by __Plantilla.Grabar into ZF_Plantilla of a database of the SQL Server
''' stand-in (the table made here: the template code and its description).
''' </summary>
Public Class PlantillaTests
    Implements IDisposable

    ''' <summary>
    ''' The GUID gives each test instance its own database name.
    ''' </summary>
    Private ReadOnly _nombre As String = "Plantillas_" & Guid.NewGuid.ToString("N")
    Private ReadOnly _db As SW.__DB

    Public Sub New()
        ' Set before any call so that errors surface as exceptions Assert.Throws can catch.
        SW.Util.lanzarExcepcion = True
        _db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=SRV;database=" & _nombre, _nombre)
        Assert.True(_db.Conectar)
        _db.EjecutarSql("CREATE TABLE ZF_Plantilla (Plantilla varchar(20) NOT NULL PRIMARY KEY, Descripcion varchar(100) NULL)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The connection is closed before the database file under data is deleted.
        _db.Conexion.Close()
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", _nombre & ".db"))
    End Sub

    Private Function Descripcion(codigo As String) As String
        Return _db.DimeValorCampo("SELECT Descripcion FROM ZF_Plantilla WHERE Plantilla='" & codigo & "'")
    End Function

    <Fact>
    Public Sub Grabar_InsertaLaNueva_YActualizaSoloLaDeSuCodigo()
        ' True marks the record as new, so Grabar inserts it.
        Assert.True(New StrFileToDB.__Plantilla(_db, "ALB", True).Grabar({New CV("Plantilla", "ALB"), New CV("Descripcion", "Albaranes")}))
        Assert.True(New StrFileToDB.__Plantilla(_db, "FAC", True).Grabar({New CV("Plantilla", "FAC"), New CV("Descripcion", "Facturas")}))
        Assert.Equal("Albaranes", Descripcion("ALB"))

        ' False means an update of ALB. Only Descripcion is passed; the key comes from the
        ' constructor.
        Dim p As New StrFileToDB.__Plantilla(_db, "ALB", False)
        Assert.True(p.Grabar({New CV("Descripcion", "Albaranes de venta")}))
        Assert.Equal("Albaranes de venta", Descripcion("ALB"))
        Assert.Equal("Facturas", Descripcion("FAC"))
        ' Still two rows: the update did not insert a row.
        Assert.Equal(2, _db.DimeValorCampo_int("SELECT COUNT(*) FROM ZF_Plantilla"))
    End Sub

    <Fact>
    Public Sub Grabar_DeUnCodigoQueNoEsta_NoInsertaNada()
        ' With the update flag and a code that is absent, Grabar returns False and adds no row.
        Assert.False(New StrFileToDB.__Plantilla(_db, "O'Neil", False).Grabar({New CV("Descripcion", "Otra")}))
        Assert.Equal(0, _db.DimeValorCampo_int("SELECT COUNT(*) FROM ZF_Plantilla"))
    End Sub

    <Fact>
    Public Sub Grabar_SinCodigoOSinConexion_Lanza()
        Dim datos = {New CV("Descripcion", "x")}
        ' A code of Nothing fails with a message about the code, and a connection of Nothing fails
        ' with one about the connection.
        Dim ex = Assert.Throws(Of Exception)(Function() New StrFileToDB.__Plantilla(_db, Nothing, True).Grabar(datos))
        Assert.Contains("código", ex.Message)
        ex = Assert.Throws(Of Exception)(Function() New StrFileToDB.__Plantilla(Nothing, "ALB", False).Grabar(datos))
        Assert.Contains("conexión", ex.Message)
    End Sub

End Class
