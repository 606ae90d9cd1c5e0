Imports System.IO
Imports System.Text.RegularExpressions

' The tests share the program's databases and mail folders, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's two databases, fresh for each test on the SQL Server stand-in under the names its
''' .config gives them: Sistema from the shipped schema (027 Sql/Sistema.sql, table UT_Mail) with
''' the report tables, and Empresa1 with the customers and invoices of the company schema: F-001
''' (C1) and F-002 (C2) pending, F-003 already sent. Report FRA prints an invoice. Each test adds
''' its jobs with Trabajo; Manager is joined as ModSubs.main joins it.
''' </summary>
Public Class Base
    Implements IDisposable

    Public Const Correo As String = "/tmp/StrMail.Tests/correo"
    Public Const Documentos As String = "/tmp/StrMail.Tests/docs"
    Public ReadOnly Sistema As SW.__DB
    Public ReadOnly Empresa As SW.__DB
    Public ReadOnly Manager As __StrMailManager

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        For Each d In {Correo, Documentos}
            If Directory.Exists(d) Then Directory.Delete(d, True)
            Directory.CreateDirectory(d)
        Next
        For Each f In {"Sistema.db", "Empresa1.db"}
            File.Delete(Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), f))
        Next
        Dim sql = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql")
        Sistema = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Sistema", "StrTrazabilidad", Nothing)
        Empresa = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa1", "SCIC", Nothing)
        Dim esquema = File.ReadAllText(Path.Combine(sql, "Sistema.sql"))
        Script(Sistema, esquema)
        Sistema.NuevoRegistro("UT_Excelerator", {"Excelerator", "Nombre", "ISql"}, {"FACTURAS", "Facturas", "SELECT COD_FACTURA, COD_TERCERO, Total_Eur, Estado FROM Empresa1..TB_CABFACT"})
        Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(Sistema))
        Sistema.NuevoRegistro("ZI_INFORMES", {"INFORME", "NOMBRE", "CAPITULO", "N_COPIAS", "X_INI", "Y_INI", "COEF_X", "COEF_Y", "MOTOR"}, {"FRA", "Factura", "Ventas", 1, 0, 0, 1, 1, "DX"})
        Sistema.NuevoRegistro("ZI_SECCIONES", {"INFORME", "SECCION", "NOMBRE", "ORDEN_SECCION", "PAGINAS", "LINEAS", "SALTO_LINEA", "Y_INI", "CAMPOS", "TABLAS", "ORDEN"},
                              {"FRA", 1, "Factura", 1, "N", 1, 0.6, 3, "COD_FACTURA,Total_Eur", "Empresa1..TB_CABFACT", "COD_FACTURA"})
        Sistema.NuevoRegistro("ZI_OBJETOS", {"INFORME", "SECCION", "OBJETO", "ORDEN", "TIPO", "VALOR", "X1", "Y1"}, {"FRA", 1, 1, 1, "C", "COD_FACTURA", 1, 0})
        Dim empresaSql = File.ReadAllText(Path.Combine(sql, "Empresa.sql"))
        Script(Empresa, String.Concat(Regex.Matches(empresaSql, "^CREATE TABLE (TB_TERCEROS|TB_CABFACT) \(.*?^\);", RegexOptions.Singleline Or RegexOptions.Multiline).Cast(Of Match).Select(Function(m) m.Value & vbLf)))
        Empresa.NuevoRegistro("TB_TERCEROS", {"COD_TERCERO", "NOMBRE", "EMAIL"}, {"C1", "Carnicas Martin", "compras@carnicas.example"})
        Empresa.NuevoRegistro("TB_TERCEROS", {"COD_TERCERO", "NOMBRE", "EMAIL"}, {"C2", "Embutidos Pena", "ventas@embutidos.example"})
        For Each f In {({"F-001", "C1", 1234.5, "PENDIENTE"}), ({"F-002", "C2", 250, "PENDIENTE"}), ({"F-003", "C1", 99.95, "ENVIADA"})}
            Empresa.NuevoRegistro("TB_CABFACT", {"COD_FACTURA", "COD_TERCERO", "Total_Eur", "Estado"}, f)
        Next
        Manager = New __StrMailManager(New NorsaNia.__Conexion(Empresa, Nothing, Sistema, Nothing, "", NorsaNia.__Listados.__EstructuraListadosStrTrazabilidad()))
    End Sub

    Private Shared Sub Script(db As SW.__DB, texto As String)
        For Each s In Regex.Split(texto, ";[ \t]*\r?\n")
            s = Regex.Replace(s, "^\s*--.*$", "", RegexOptions.Multiline).Trim
            If s <> "" Then db.EjecutarSql(s)
        Next
    End Sub

    ''' <summary>
    ''' Adds a job to UT_Mail and returns its id: by default, each pending invoice with its PDF
    ''' (report FRA) to the accountant, marked ENVIADA when sent and ERROR when not, every 60
    ''' minutes. cambios are pairs of column and value that replace or add to those.
    ''' </summary>
    Public Function Trabajo(ParamArray cambios As Object()) As Integer
        Dim v As New Dictionary(Of String, Object) From {
            {"Mail", "FACTURAS"}, {"Descripcion", "Facturas pendientes"},
            {"SelectSql", "SELECT F.COD_FACTURA, F.Total_Eur, T.NOMBRE FROM Empresa1..TB_CABFACT F INNER JOIN Empresa1..TB_TERCEROS T ON T.COD_TERCERO = F.COD_TERCERO WHERE F.Estado = 'PENDIENTE' ORDER BY F.COD_FACTURA"},
            {"RutaDocumento", Documentos & "/Factura_##COD_FACTURA##.pdf"}, {"Informe", "FRA"}, {"Condicion", "COD_FACTURA='##COD_FACTURA##'"},
            {"UpdateSql_OK", "UPDATE Empresa1..TB_CABFACT SET Estado = 'ENVIADA' WHERE COD_FACTURA = '##COD_FACTURA##'"},
            {"UpdateSql_KO", "UPDATE Empresa1..TB_CABFACT SET Estado = 'ERROR' WHERE COD_FACTURA = '##COD_FACTURA##'"},
            {"Mail_De", "facturacion@empresa1.example"}, {"Mail_Para", "contabilidad@gestoria.example"},
            {"Mail_Asunto", "Factura ##COD_FACTURA##"}, {"Mail_Cuerpo", "Factura ##COD_FACTURA## de ##NOMBRE## por ##Total_Eur## EUR."},
            {"SMTP_Servidor", "localhost"}, {"SMTP_Puerto", 25}, {"SMTP_Anonimo", True}, {"PROG_MinutosIntervalo", 60}, {"Enviados", 0}}
        For i = 0 To cambios.Length - 1 Step 2
            v(CStr(cambios(i))) = cambios(i + 1)
        Next
        Dim id As Integer = Sistema.NuevoRegistro("UT_Mail", v.Keys.ToArray, v.Values.ToArray, "IdMail")
        Assert.NotEqual(0, id)
        Return id
    End Function

    ''' <summary>The messages written to a pickup folder, in the order they were written.</summary>
    Public Shared Function Mensajes(Optional carpeta As String = Correo) As String()
        Return Directory.GetFiles(carpeta, "*.eml").OrderBy(Function(f) File.GetLastWriteTimeUtc(f)).Select(Function(f) File.ReadAllText(f)).ToArray
    End Function

    ''' <summary>The text of a message's attachment (a base64 part).</summary>
    Public Shared Function Adjunto(eml As String, nombre As String) As String
        Dim m = Regex.Match(eml, "filename=" & Regex.Escape(nombre) & "\r?\n\r?\n([A-Za-z0-9+/=\r\n]+)")
        Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(Regex.Replace(m.Groups(1).Value, "\s", "")))
    End Function

    Public Function Valor(db As SW.__DB, sql As String) As String
        Return db.DimeValorCampo(sql)
    End Function

    Public Function Estado(factura As String) As String
        Return Valor(Empresa, "SELECT Estado FROM TB_CABFACT WHERE COD_FACTURA = '" & factura & "'")
    End Function

    Public Function Campo(id As Integer, columna As String) As Object
        Return Sistema.DataTable("SELECT " & columna & " FROM UT_Mail WHERE IdMail = " & id).Rows(0)(0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Sistema.Conexion.Close()
        Empresa.Conexion.Close()
    End Sub
End Class
