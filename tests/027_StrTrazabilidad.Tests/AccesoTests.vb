Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The sign-in 027's start uses (CalriRia's identification on the system database made from 027's
''' own Sql scripts, user ADMIN/admin) and the company it then connects (EMP1): a wrong password is
''' refused, the right one signs in and opens the company; then StrAuth's applications and the
''' screens an INICIAR: option opens without a parent.
''' </summary>
Public Class AccesoTests

    Private Shared Sub Crear(carpeta As String, nombre As String, ParamArray scripts() As String)
        File.Delete(Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), nombre & ".db"))
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=" & nombre, nombre)
        For Each archivo In scripts
            For Each s In Regex.Split(File.ReadAllText(Path.Combine(carpeta, archivo)), ";[ \t]*\r?\n")
                s = Regex.Replace(s, "^\s*--.*$", "", RegexOptions.Multiline).Trim
                If s <> "" Then db.EjecutarSql(s, False)
            Next
        Next
        db.Conexion.Close()
    End Sub

    <Fact>
    Public Sub ContrasenaErronea_SeRechaza_YLaBuenaAbreLaEmpresa()
        SW.Util.lanzarExcepcion = True
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Environment.CurrentDirectory = bin
        Dim sql = Path.GetFullPath(Path.Combine(bin, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql"))
        Crear(sql, "Sistema", "Sistema.sql", "Sistema.Datos.sql")
        Crear(sql, "Empresa1", "Empresa.sql", "Empresa.Datos.sql")

        Dim dbS As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Sistema", "Sistema")
        Assert.True(dbS.Conectar())
        ' No user given: the sign-in window's path.
        Dim ident = CalriRia.__Core.__IdentificacionStrTrazabilidad(dbS, "")
        Assert.False(ident.Autenticar("ADMIN", "malo"))
        Assert.False(ident.Usuario.Autenticado)
        Assert.True(ident.Autenticar("ADMIN", "admin"))
        Assert.True(ident.Usuario.Autenticado)

        Dim core As New CalriRia.__Core(New NorsaNia.__Conexion(Nothing, ident, dbS, Nothing, "G_Maestros", NorsaNia.__Listados.__EstructuraListadosStrTrazabilidad(), ""))
        Assert.True(core.ConectarEmpresa("EMP1"))
        Assert.Equal("EMP1", core.Sistema.Empresa.Codigo)
        ' AUTH: StrAuth's applications stay in the system database once the company is connected.
        Assert.NotEmpty(core.Auth.Aplicaciones.DataTable(, "{OmitirAnulados}", "Orden", False, False).Rows)

        ' INICIAR:FRAV:LISTA and INICIAR:TIPOS_TERCEROS: without a parent the screen opens modally.
        Dim f As New Windows.Forms.Form With {.Name = "FPrueba"}
        Dim lista = core.Empresa.TiposTercero.WinForm_Maestro()
        Dim modales As Integer = 0
        For Each v As Windows.Forms.Form In {f, lista}
            AddHandler v.Shown, Sub(o, e) If DirectCast(o, Windows.Forms.Form).Modal Then modales += 1 : DirectCast(o, Windows.Forms.Form).Close()
        Next
        core.Empresa.PropiedadesControl.IniciarFormulario(f, Nothing)
        core.Empresa.TiposTercero.WinPantallaMaestro(Nothing, "")
        Assert.Equal(2, modales)
    End Sub

End Class
