' Gives each test its own database with a random name, user and profile tables, a customer table,
' and a connection and customer master. The constructor runs in a fixed order: the tables are
' created first, then the identification structure is checked, then __Conexion is built and checks
' its own structure, and only then is the master made, because it needs Cnx. Tests use Sql and
' Valor to write rows and read single values directly. Dispose only closes the connection and does
' not drop the database.
Imports System.IO

''' <summary>
''' A fresh database on the SQL Server stand-in for each test, with the users and profiles of the
''' trazabilidad programs, a signed-in user and a small master of customers built with Crear_DD.
''' </summary>
Public Class Base
    Implements IDisposable

    Public ReadOnly Db As SW.__DB
    Public ReadOnly Cnx As __Conexion
    Public ReadOnly Clientes As __Maestro

    Public Sub New(Optional usuario As String = "ana")
        ' Format "N" gives 32 hex digits without dashes, so the database name is a plain
        ' identifier that no other test shares.
        Db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=N" & Guid.NewGuid.ToString("N"), "Pruebas")
        Assert.True(Db.Conectar())
        ' The flag is set on the type rather than on an instance, so it stays on for every later
        ' test in the same process.
        SW.Util.lanzarExcepcion = True
        Sql("CREATE TABLE S_Usuarios (Usuario VARCHAR(20) PRIMARY KEY, Descripcion VARCHAR(50), Perfil VARCHAR(20), Password VARCHAR(50), Administrador BIT, FechaAnulacion DATETIME)")
        Sql("CREATE TABLE S_Perfiles (Perfil VARCHAR(20) PRIMARY KEY, Descripcion VARCHAR(50), FechaAnulacion DATETIME)")
        Sql("INSERT INTO S_Perfiles (Perfil, Descripcion) VALUES ('OFI', 'Oficina')")
        Sql("INSERT INTO S_Usuarios (Usuario, Descripcion, Perfil, Password, Administrador) VALUES ('ana', 'Ana', 'OFI', 'clave', 0)")
        Sql("INSERT INTO S_Usuarios (Usuario, Descripcion, Perfil, Password, Administrador) VALUES ('luis', 'Luis', 'OFI', 'otra', 0)")
        Sql("CREATE TABLE T_Clientes (IdCliente INT IDENTITY(1,1) PRIMARY KEY, Codigo VARCHAR(10), Nombre VARCHAR(50), Orden INT, " &
            "UsuarioCrea VARCHAR(25), FechaCrea DATETIME, UsuarioModifica VARCHAR(25), FechaModifica DATETIME, UsuarioAnulacion VARCHAR(25), FechaAnulacion DATETIME, Observaciones TEXT)")
        Assert.True(__PermisosEntidades_Estructura())
        ' G_Maestros is the table that MaestroTests later counts to find a Borrar action, and the
        ' user given to the constructor becomes the signed-in user.
        Cnx = New __Conexion(Db, Identificacion(usuario), Db, Nothing, "G_Maestros", __Listados.__EstructuraListadosStrTrazabilidad())
        Assert.True(Cnx.ComprobarEstructura())
        Clientes = NuevoMaestroClientes()
    End Sub

    Public Function Identificacion(usuario As String, Optional password As String = "") As __Identificacion
        ' The structure starts from Nothing, and each field name below points at a column of the
        ' S_Usuarios or S_Perfiles tables created in the constructor.
        Dim d As __Identificacion.EvdebexIdentificacion__OLD = Nothing
        d.TablaUsuarios = "S_Usuarios" : d.CampoUsuario = "Usuario" : d.CampoNombreUsuario = "Descripcion" : d.CampoPerfilUsuario = "Perfil" : d.CampoPassword = "Password"
        d.TablaPerfiles = "S_Perfiles" : d.CampoPerfil = "Perfil" : d.CampoNombrePerfil = "Descripcion"
        d.Usuario = usuario : d.Password = password
        Return New __Identificacion(Db, d)
    End Function

    Public Function NuevoMaestroClientes() As __Maestro
        ' The field names passed to Crear_DD must match the T_Clientes columns created in the
        ' constructor, including the audit columns that the tests later read back.
        Return New __Maestro(Cnx, "Clientes", __Maestro.Crear_DD("T_Clientes", "C", "IdCliente", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                                "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 10), "Clientes")
    End Function

    Private Function __PermisosEntidades_Estructura() As Boolean
        ' An identification with an empty user is enough to check or build the permission
        ' structure before the connection exists.
        Return Identificacion("").ComprobarEstructura()
    End Function

    Public Sub Sql(s As String)
        Db.EjecutarSql(s, False)
    End Sub

    Public Function Valor(s As String) As String
        Return Db.DimeValorCampo(s)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' A failure while closing is swallowed so that teardown cannot hide the test's own
            ' result.
            Db.Conexion.Close()
        Catch
        End Try
    End Sub

End Class
