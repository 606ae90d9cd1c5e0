Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The system and company databases made once from the shipped scripts (027's Sql: Sistema.sql,
''' Sistema.Datos.sql, Empresa.sql, Empresa.Datos.sql) on the SQL Server stand-in, and the core
''' connected as 027 connects it: user ADMIN on the system database, then company EMP1.
''' </summary>
Public Class Base
    Implements IDisposable

    Private Shared _hecho, _estructura As Boolean
    Public ReadOnly Core As __Core
    Public ReadOnly Dialogos As New CerradorDialogos
    Private ReadOnly _formularios As New List(Of Form)

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Environment.CurrentDirectory = bin
        If Not _hecho Then
            Dim sql = Path.GetFullPath(Path.Combine(bin, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql"))
            Crear(sql, "Sistema", "Sistema.sql", "Sistema.Datos.sql")
            Crear(sql, "Empresa1", "Empresa.sql", "Empresa.Datos.sql")
            Directory.CreateDirectory(Path.Combine(bin, "Images"))
            _hecho = True
        End If
        Dim dbS As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Sistema", "Sistema")
        Assert.True(dbS.Conectar())
        ' No user given: the identification is made empty and the user signs in, as in the sign-in window.
        Dim ident = __Core.__IdentificacionStrTrazabilidad(dbS, "")
        Assert.True(ident.Autenticar("ADMIN", "admin"))
        Core = New __Core(New __Conexion(Nothing, ident, dbS, Nothing, "G_Maestros", __Listados.__EstructuraListadosStrTrazabilidad(), ""))
        Assert.True(Core.ConectarEmpresa("EMP1"))
        ' The structure check the program offers at its start makes the framework's tables (events, links).
        If Not _estructura Then _estructura = Core.Conexion.ComprobarEstructura()
        ' The workstation of this machine in S_Puestos, as 027's start sets it.
        Core.Puesto = "001"
    End Sub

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

    Public Function Valor(s As String) As String
        Return SL.__DB.__A_Texto(Core.dbE.DimeValorCampo(s))
    End Function

    Public Sub Sql(s As String)
        Core.dbE.EjecutarSql(s, False)
    End Sub

    ' A control or item of a form by its name (the designer's Friend fields).
    Public Shared Function Ctl(f As Object, nombre As String) As Object
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim p = f.GetType().GetProperty(nombre, bf)
        If p IsNot Nothing Then Return p.GetValue(f)
        Return f.GetType().GetField(nombre, bf).GetValue(f)
    End Function

    ' Clicks a control as the mouse does (its Click event).
    Public Shared Sub Clic(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        Pausa(50)
    End Sub

    ' Calls a private method of a form, as its own buttons do.
    Public Shared Function Llamar(f As Object, nombre As String, ParamArray args() As Object) As Object
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Return f.GetType().GetMethod(nombre, bf).Invoke(f, args)
    End Function

    Public Function Mostrar(Of T As Form)(f As T) As T
        _formularios.Add(f)
        f.Show()
        Pausa()
        Return f
    End Function

    Public Shared Sub Pausa(Optional ms As Integer = 300)
        Dim fin = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < fin
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogos.Dispose()
        For Each f In _formularios
            Try
                f.Dispose()
            Catch
            End Try
        Next
    End Sub

End Class
