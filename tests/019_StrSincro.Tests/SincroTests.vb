' Exercises ClSincro templates between two throwaway databases. The constructor opens an origin
' and a destination named with fresh GUIDs, builds the template tables in the origin and a
' CLIENTES table in both, then seeds clients C1 to C3 in the origin and a conflicting C2 in the
' destination; Dispose closes both and deletes their files. Each test writes template CLI through
' Plantilla, adjusts its rows with SQL, and runs it through Ejecutar, a __Accion or the FMain
' window. Destino then reads the destination and Marca reads the EXPORTADO mark left on the
' origin.
Imports System.IO

''' <summary>
''' Templates run by ClSincro between two databases of the SQL Server stand-in: the origin holds the
''' template tables (made by ClSincro.ComprobarEstructura) and table CLIENTES; the destination
''' holds CLIENTES too.
''' </summary>
Public Class SincroTests
    Implements IDisposable

    ''' <summary>
    ''' Fresh GUIDs give each test instance its own pair of database files, so no test sees
    ''' another's rows.
    ''' </summary>
    Private ReadOnly _nombres As String() = {"SincroOri_" & Guid.NewGuid.ToString("N"), "SincroDes_" & Guid.NewGuid.ToString("N")}
    Private ReadOnly _ori As SW.__DB
    Private ReadOnly _des As SW.__DB

    Public Sub New()
        ' A shared flag that makes library errors surface as exceptions, which Errores relies on.
        SW.Util.lanzarExcepcion = True
        _ori = Abrir(_nombres(0))
        _des = Abrir(_nombres(1))
        ' The template tables must exist before Plantilla writes any template row.
        Assert.True(StrSincro.ClSincro.ComprobarEstructura(_ori))
        For Each db In {_ori, _des}
            db.EjecutarSql("CREATE TABLE CLIENTES (CODIGO varchar(10) NOT NULL PRIMARY KEY, NOMBRE varchar(50) NULL, SALDO decimal(12,2) NULL, ALTA datetime NULL, EXPORTADO varchar(1) NULL)")
        Next
        Cliente(_ori, "C1", "Uno", 10.5, "2024-01-31")
        Cliente(_ori, "C2", "Dos nuevo", 20, "2024-02-29")
        Cliente(_ori, "C3", "Tres", 0, Nothing)
        ' C2 already exists in the destination with other data, so it is the row that exercises
        ' the duplicate rules.
        Cliente(_des, "C2", "Dos viejo", 5, Nothing)
    End Sub

    ''' <summary>
    ''' Connections are closed before their data files under BaseDirectory\data are deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each db In {_ori, _des}
            db.Conexion.Close()
        Next
        For Each n In _nombres
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", n & ".db"))
        Next
    End Sub

    Private Shared Function Abrir(nombre As String) As SW.__DB
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=SRV;database=" & nombre, nombre)
        Assert.True(db.Conectar)
        Return db
    End Function

    Private Shared Sub Cliente(db As SW.__DB, codigo As String, nombre As String, saldo As Double, alta As String)
        ' A missing ALTA is stored as Nothing; otherwise the ISO text is converted to a date.
        db.NuevoRegistro("CLIENTES", {"CODIGO", "NOMBRE", "SALDO", "ALTA"}, {codigo, nombre, saldo, If(alta Is Nothing, Nothing, CObj(CDate(alta)))})
    End Sub

    ''' <summary>Template CLI: CLIENTES line by line to the destination, key CODIGO, origin rows marked as they go.</summary>
    Private Sub Plantilla(Optional duplicados As String = "DUPL_REEMPLAZAR", Optional transaccion As String = "", Optional condicionNombre As String = "")
        ' The duplicados argument names which duplicate column is set True. The run replaces
        ' VarMensaje in MENSAJE_OK with its message argument, giving "Hecho ya". The SQL1_OK
        ' statement runs on the origin after the copy, so C1 reads "Uno." there while the
        ' destination keeps "Uno".
        _ori.NuevoRegistro("ZS_SINCRO_CAB", {"CODIGO", "NOMBRE", "CONEX_TIPO", "DEST_TIPO", "DEST_CADENA", "COMPROBAR_EXISTE", duplicados, "MENSAJE_OK", "EJECUTAR_SQL1_OK"},
                           {"CLI", "Clientes", 0, 1, "server=SRV;database=" & _nombres(1), True, True, "Hecho VarMensaje", "UPDATE CLIENTES SET NOMBRE=NOMBRE+'.' WHERE CODIGO='C1'"})
        ' TIPO_DATOS "L" processes every origin row, sorted by CODIGO and keyed by CODIGO on both
        ' sides. The ACC_ statements mark each origin row I, R or G by outcome, and TRANSACCION
        ' stays empty unless a test passes one.
        _ori.NuevoRegistro("ZS_SINCRO_SECC", {"CODIGO", "SECCION", "NOMBRE", "ORDEN", "TIPO", "CAMPOS1", "TABLAS", "ORDENACION", "TIPO_DATOS", "CAMPOS_CLAVE_OR", "CAMPOS_CLAVE_DS",
                                              "ACC_INSERTADO", "ACC_REEMPLAZADO", "ACC_IGNORADO", "TRANSACCION"},
                           {"CLI", 1, "Clientes", 1, "N", "CODIGO,NOMBRE,SALDO,ALTA", "CLIENTES", "CODIGO", "L", "CODIGO", "CODIGO",
                            "EXPORTADO='I'", "EXPORTADO='R'", "EXPORTADO='G'", transaccion})
        ' Object 1 copies every column except NOMBRE; object 2 copies NOMBRE alone, guarded by
        ' condicionNombre when one is given.
        _ori.NuevoRegistro("ZS_SINCRO_OBJ", {"CODIGO", "SECCION", "OBJETO", "ORDEN", "CAMPO_ORIGEN", "TIPO", "EXCLUIR_CAMPOS"}, {"CLI", 1, 1, 1, "*", "C", "NOMBRE"})
        _ori.NuevoRegistro("ZS_SINCRO_OBJ", {"CODIGO", "SECCION", "OBJETO", "ORDEN", "CAMPO_ORIGEN", "CAMPO_DESTINO", "TIPO", "CONDICION"},
                           {"CLI", 1, 2, 2, "NOMBRE", "NOMBRE", "C", condicionNombre})
    End Sub

    ''' <summary>
    ''' respuesta starts as "?" so the assertion proves the run overwrote it; condicion filters the
    ''' origin rows.
    ''' </summary>
    Private Function Ejecutar(Optional condicion As String = "") As String
        Dim respuesta As String = "?"
        Assert.True(New StrSincro.ClSincro().EjecutarPlantilla(_ori, Nothing, "CLI", condicion, "ya", respuesta))
        Return respuesta
    End Function

    ''' <summary>
    ''' Returns Nothing when the destination has no such client, which tests check with Assert.Null.
    ''' </summary>
    Private Function Destino(codigo As String) As DataRow
        Return _des.DimeDataRow("SELECT NOMBRE, SALDO, ALTA FROM CLIENTES WHERE CODIGO='" & codigo & "'")
    End Function

    Private Function Marca(codigo As String) As String
        Return _ori.DimeValorCampo("SELECT EXPORTADO FROM CLIENTES WHERE CODIGO='" & codigo & "'")
    End Function

    <Fact>
    Public Sub PlantillaInsertaNuevosYReemplazaExistentes()
        Plantilla()
        Assert.Equal("Hecho ya", Ejecutar())
        Assert.Equal("Uno", Destino("C1")("NOMBRE"))
        Assert.Equal(10.5D, CDec(Destino("C1")("SALDO")))
        Assert.Equal(New Date(2024, 1, 31), CDate(Destino("C1")("ALTA")))
        Assert.Equal("Dos nuevo", Destino("C2")("NOMBRE"))
        Assert.Equal(20D, CDec(Destino("C2")("SALDO")))
        Assert.True(IsDBNull(Destino("C3")("SALDO")))
        Assert.Equal("3", _des.DimeValorCampo("SELECT COUNT(*) FROM CLIENTES"))
        Assert.Equal("I", Marca("C1"))
        Assert.Equal("R", Marca("C2"))
        Assert.Equal("Uno.", _ori.DimeValorCampo("SELECT NOMBRE FROM CLIENTES WHERE CODIGO='C1'"))
    End Sub

    ''' <summary>
    ''' With ignoring, C2 keeps "Dos viejo" and is marked G, while the new C3 is still inserted.
    ''' </summary>
    <Fact>
    Public Sub DuplicadosIgnoradosNoCambianYSeMarcan()
        Plantilla("DUPL_IGNORAR")
        Ejecutar()
        Assert.Equal("Dos viejo", Destino("C2")("NOMBRE"))
        Assert.Equal("G", Marca("C2"))
        Assert.Equal("I", Marca("C3"))
    End Sub

    ''' <summary>
    ''' A section transaction "S" that meets an ignored row is rolled back whole: only the seeded C2
    ''' remains, and no transaction is left open.
    ''' </summary>
    <Fact>
    Public Sub TransaccionDeSeccionSeDeshaceSiHayIgnorados()
        Plantilla("DUPL_IGNORAR", "S")
        Ejecutar()
        Assert.Equal("1", _des.DimeValorCampo("SELECT COUNT(*) FROM CLIENTES"))
        Assert.False(_des.HayTransaccion)
    End Sub

    ''' <summary>
    ''' With COMPR_SOLO_SI_FALLA the insert is tried first. For C2 it fails on the primary key and
    ''' the row is replaced (R), while C1 simply inserts (I).
    ''' </summary>
    <Fact>
    Public Sub SoloSiFallaReemplazaCuandoElInsertFalla()
        Plantilla()
        _ori.EjecutarSql("UPDATE ZS_SINCRO_CAB SET COMPR_SOLO_SI_FALLA=1")
        Ejecutar()
        Assert.Equal("Dos nuevo", Destino("C2")("NOMBRE"))
        Assert.Equal("R", Marca("C2"))
        Assert.Equal("I", Marca("C1"))
    End Sub

    ''' <summary>
    ''' The run condition leaves C3 out. NOMBRE is copied only where ##SALDO## exceeds 15: C2 (20)
    ''' gets its name, while C1 (10,5) arrives without one because object 1 excludes NOMBRE.
    ''' </summary>
    <Fact>
    Public Sub CondicionesDeEjecucionYDeObjeto()
        Plantilla(condicionNombre:="##SALDO##>15")
        Ejecutar("CODIGO<>'C3'")
        Assert.Null(Destino("C3"))
        Assert.True(IsDBNull(Destino("C1")("NOMBRE")))
        Assert.Equal(10.5D, CDec(Destino("C1")("SALDO")))
        Assert.Equal("Dos nuevo", Destino("C2")("NOMBRE"))
    End Sub

    ''' <summary>
    ''' Object 1 now leaves out both columns, and object 2's paired comma lists copy them instead,
    ''' so C1 still arrives complete.
    ''' </summary>
    <Fact>
    Public Sub UnObjetoDeVariosCamposLosCopiaTodos()
        Plantilla()
        _ori.EjecutarSql("UPDATE ZS_SINCRO_OBJ SET EXCLUIR_CAMPOS='NOMBRE,SALDO' WHERE OBJETO=1")
        _ori.EjecutarSql("UPDATE ZS_SINCRO_OBJ SET CAMPO_ORIGEN='NOMBRE,SALDO', CAMPO_DESTINO='NOMBRE,SALDO' WHERE OBJETO=2")
        Ejecutar()
        Assert.Equal("Uno", Destino("C1")("NOMBRE"))
        Assert.Equal(10.5D, CDec(Destino("C1")("SALDO")))
    End Sub

    ''' <summary>
    ''' With TIPO_DATOS empty, only the first row by CODIGO, C1, is copied.
    ''' </summary>
    <Fact>
    Public Sub SinTipoLineaSoloLaPrimeraFila()
        Plantilla()
        _ori.EjecutarSql("UPDATE ZS_SINCRO_SECC SET TIPO_DATOS=''")
        Ejecutar()
        Assert.NotNull(Destino("C1"))
        Assert.Null(Destino("C3"))
    End Sub

    ''' <summary>
    ''' An unknown template code throws directly; an unreachable destination throws with the
    ''' connection message as the inner exception.
    ''' </summary>
    <Fact>
    Public Sub Errores()
        Plantilla()
        Dim ex = Assert.Throws(Of Exception)(Sub() Call New StrSincro.ClSincro().EjecutarPlantilla(_ori, Nothing, "NOEXISTE", ""))
        Assert.StartsWith("Error ejecutando plantilla:NOEXISTE", ex.Message)
        _ori.EjecutarSql("UPDATE ZS_SINCRO_CAB SET DEST_CADENA='server=SRV;database=/no/existe/x'")
        ex = Assert.Throws(Of Exception)(Sub() Call New StrSincro.ClSincro().EjecutarPlantilla(_ori, Nothing, "CLI", ""))
        Assert.Equal("No hay conexión con la BBDD destino", ex.InnerException.Message)
    End Sub

    ''' <summary>
    ''' "SQL:" runs the statement with ##CODIGO## taken from the given row, C3, and returns 1.
    ''' "SINCRO:" runs template CLI with the condition written after the code, so only C1 goes
    ''' across.
    ''' </summary>
    <Fact>
    Public Sub AccionesSqlYSincro()
        Plantilla()
        Assert.Equal(1, New StrSincro.__Accion("SQL:UPDATE CLIENTES SET SALDO=1 WHERE CODIGO='##CODIGO##'", _ori, _ori.DimeDataRow("SELECT CODIGO FROM CLIENTES WHERE CODIGO='C3'")).Ejecutar())
        Assert.Equal("1", _ori.DimeValorCampo("SELECT SALDO FROM CLIENTES WHERE CODIGO='C3'"))
        _ori.EjecutarSql("UPDATE ZS_SINCRO_CAB SET MENSAJE_OK=NULL")
        Assert.Equal(1, New StrSincro.__Accion("SINCRO:CLI CODIGO='C1'", _ori).Ejecutar())
        Assert.Equal("1", _des.DimeValorCampo("SELECT COUNT(*) FROM CLIENTES WHERE CODIGO='C1'"))
        Assert.Null(Destino("C3"))
        Dim ex = Assert.Throws(Of Exception)(Sub() Call New StrSincro.__Accion("XYZ", _ori).Ejecutar())
        Assert.Equal("Acción mal definida: XYZ", ex.Message)
    End Sub

    ''' <summary>
    ''' Counts pooled connections to the origin database, so a run can be compared before and after.
    ''' </summary>
    Private Function ConexionesAlOrigen() As Integer
        Return _ori.Info.SqlServer_Pool_NumeroConexiones(_nombres(0))
    End Function

    <Fact>
    Public Sub ComprobacionesPreviasNoDejanConexionesAbiertas()
        Plantilla()
        _ori.EjecutarSql("UPDATE ZS_SINCRO_CAB SET DEST_ORIGEN=1")
        _ori.EjecutarSql("UPDATE ZS_SINCRO_SECC SET SQL_COMPR_1='SELECT NOMBRE FROM CLIENTES WHERE CODIGO=''@C{CODIGO}'''")
        Dim antes = ConexionesAlOrigen()
        Ejecutar()
        Assert.Equal("R", Marca("C3"))
        Assert.Equal(antes, ConexionesAlOrigen())
    End Sub

    ''' <summary>
    ''' The same connection check, with a line transaction "L" in place of a check query.
    ''' </summary>
    <Fact>
    Public Sub ComprobarSiExisteEnTransaccionNoDejaConexionesAbiertas()
        Plantilla(transaccion:="L")
        _ori.EjecutarSql("UPDATE ZS_SINCRO_CAB SET DEST_ORIGEN=1")
        Dim antes = ConexionesAlOrigen()
        Ejecutar()
        Assert.Equal("R", Marca("C3"))
        Assert.Equal(antes, ConexionesAlOrigen())
    End Sub

    ''' <summary>
    ''' FMain reads its database from the StrDb field of ModGlobal, so that field is set to the
    ''' origin by reflection before the window is built.
    ''' </summary>
    Private Function Ventana() As StrSincro.FMain
        GetType(StrSincro.ClSincro).Assembly.GetType("StrSincro.ModGlobal").GetField("StrDb").SetValue(Nothing, _ori)
        Dim f As New StrSincro.FMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Orders become 10 and 17 for objects 1 and 2, and object 3 is added with 4. Recalculating
    ''' renumbers from 1 in current order, so object 3 gets 1, object 1 gets 2 and object 2 gets 3,
    ''' read by OBJETO as "2,3,1".
    ''' </summary>
    <Fact>
    Public Sub VentanaRecalculaElOrdenDeLosObjetos()
        Plantilla()
        _ori.EjecutarSql("UPDATE ZS_SINCRO_OBJ SET ORDEN=ORDEN*7+3")
        _ori.NuevoRegistro("ZS_SINCRO_OBJ", {"CODIGO", "SECCION", "OBJETO", "ORDEN"}, {"CLI", 1, 3, 4})
        Using f = Ventana()
            CType(f.Controls.Find("BRecalcularOrden", True)(0), Button).PerformClick()
        End Using
        Assert.Equal("2,3,1", String.Join(",", _ori.DataTable("SELECT ORDEN FROM ZS_SINCRO_OBJ ORDER BY OBJETO").AsEnumerable.Select(Function(r) r(0).ToString)))
    End Sub

    ''' <summary>
    ''' The grid edit switches duplicates to ignore and the condition box leaves C3 out. BEjecutar
    ''' saves the header and runs: C2 keeps "Dos viejo", C3 is absent, and the log shows MENSAJE_OK
    ''' with VarMensaje replaced by empty text.
    ''' </summary>
    <Fact>
    Public Sub VentanaGrabaLaEdicionYEjecutaLaPlantilla()
        Plantilla()
        Using f = Ventana()
            Dim cabecera As DataView = CType(CType(f.Controls.Find("GCabecera", True)(0), DataGridView).DataSource, DataTable).DefaultView
            Assert.Equal(1, cabecera.Count)
            cabecera(0)("DUPL_REEMPLAZAR") = 0
            cabecera(0)("DUPL_IGNORAR") = 1
            f.Controls.Find("TCondicion", True)(0).Text = "CODIGO<>'C3'"
            CType(f.Controls.Find("BEjecutar", True)(0), Button).PerformClick()
            Assert.Equal("Plantilla CLI: ejecutada - Hecho ", CType(f.Controls.Find("ListaLog", True)(0), ListBox).Items(0))
        End Using
        Assert.Equal("1", _ori.DimeValorCampo("SELECT COUNT(*) FROM ZS_SINCRO_CAB WHERE DUPL_IGNORAR=1 AND DUPL_REEMPLAZAR=0"))
        Assert.Equal("Dos viejo", Destino("C2")("NOMBRE"))
        Assert.Equal("Uno", Destino("C1")("NOMBRE"))
        Assert.Null(Destino("C3"))
    End Sub

End Class
