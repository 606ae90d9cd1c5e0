Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The program as its start leaves it, made once for the tests of 027: the system and company
''' databases from 027's shipped scripts on the SQL Server stand-in, then _ST built as Main builds it
''' (slot 0 of the .config, the sign-in window answered ADMIN / admin, the default company EMP1), on
''' workstation 001 with the devices the data gives it. Modal windows are closed, or answered as
''' a test says, by Dialogos.
''' </summary>
Public Class Base027
    Implements IDisposable

    Private Shared _iniciado As Boolean
    Private Shared _ajustes As Specialized.NameValueCollection
    Public ReadOnly Dialogos As New CerradorDialogos
    Private ReadOnly _formularios As New List(Of Form)

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Environment.CurrentDirectory = bin
        AjustesCargados()
        If Not _iniciado Then
            Dim sql = Path.GetFullPath(Path.Combine(bin, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql"))
            Crear(sql, "Sistema", "Sistema.sql", "Sistema.Datos.sql")
            Crear(sql, "Empresa1", "Empresa.sql", "Empresa.Datos.sql")
            Directory.CreateDirectory(Path.Combine(bin, "Images"))
            Dialogos.Acciones("FrmUsuarioPassword") = Sub(f) Entrar(f, "ADMIN", "admin")
            StrTrazabilidad.ModGlobal._ST = New StrTrazabilidad.__StrTrazabilidad(True)
            _iniciado = True
        End If
        ST.Core.Puesto = "001"
    End Sub

    ' Under Mono the first read of an assembly's My.Settings reloads the configuration from the
    ' running .exe's .config, which for the program is its own but here is the test runner's: the
    ' settings of 027 and of the parts it references are read once at the start, and this
    ' assembly's appSettings (the SQL Server stand-in's provider) are kept and put back before
    ' each test, so its connections still find them.
    Private Shared Sub AjustesCargados()
        If _ajustes Is Nothing Then
            _ajustes = New Specialized.NameValueCollection(Configuration.ConfigurationManager.AppSettings)
            Dim programa = GetType(StrTrazabilidad.FOpPesaje).Assembly
            ' The parts beside the program (not the framework's).
            For Each n In programa.GetReferencedAssemblies().Select(Function(r) r.Name).Append(programa.GetName.Name)
                If Not {".dll", ".exe"}.Any(Function(x) File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, n & x))) Then Continue For
                Dim t = Reflection.Assembly.Load(n).GetType("My.MySettings")
                Dim s = TryCast(t?.GetProperty("Default")?.GetValue(Nothing), Configuration.ApplicationSettingsBase)
                If s IsNot Nothing AndAlso s.Properties.Count > 0 Then Dim v = s(s.Properties.Cast(Of Configuration.SettingsProperty).First.Name)
            Next
        End If
        Dim ahora = Configuration.ConfigurationManager.AppSettings
        For Each k As String In _ajustes
            If ahora(k) <> _ajustes(k) Then ahora.Set(k, _ajustes(k))
        Next
    End Sub

    Public ReadOnly Property ST As StrTrazabilidad.__StrTrazabilidad
        Get
            Return StrTrazabilidad.ModGlobal._ST
        End Get
    End Property

    Public Shared Sub Crear(carpeta As String, nombre As String, ParamArray scripts() As String)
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

    ' A second company EMP2 (database Empresa2 from the shipped schema) that the company choosers
    ' offer; Empresa2(False) takes it out of T_Empresas again.
    Public Sub Empresa2(Optional registrar As Boolean = True)
        If registrar Then Crear(Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql")), "Empresa2", "Empresa.sql")
        ST.Core.dbComunes.EjecutarSql("DELETE FROM T_Empresas WHERE Empresa='EMP2'", False)
        If registrar Then ST.Core.dbComunes.EjecutarSql("INSERT INTO T_Empresas (Empresa, Nombre, Orden, Conexion, DelegacionDefecto, MonedaDefecto) VALUES ('EMP2', 'Empresa 2', 2, 'server=(local);database=Empresa2', '01', 'EUR')", False)
    End Sub

    Public Function Valor(s As String) As String
        Return SL.__DB.__A_Texto(ST.Core.dbE.DimeValorCampo(s))
    End Function

    Public Sub Sql(s As String)
        ST.Core.dbE.EjecutarSql(s, False)
    End Sub

    ' The sign-in window (FrmUsuarioPassword) filled and entered as the user does.
    Public Shared Sub Entrar(f As Form, usuario As String, password As String)
        DirectCast(Ctl(f, "TUsuario"), Control).Text = usuario
        DirectCast(Ctl(f, "TPassWord"), Control).Text = password
        Clic(Ctl(f, "BEntrar"))
    End Sub

    ' A control or item of a form by its name (the designer's Friend fields).
    Public Shared Function Ctl(f As Object, nombre As String) As Object
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim p = f.GetType().GetProperty(nombre, bf)
        If p IsNot Nothing Then Return p.GetValue(f)
        Return f.GetType().GetField(nombre, bf).GetValue(f)
    End Function

    ' Clicks a control as the mouse does (its Click event), or a menu item.
    Public Shared Sub Clic(c As Object)
        If TypeOf c Is ToolStripItem Then
            DirectCast(c, ToolStripItem).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
        End If
        Pausa(50)
    End Sub

    ' Calls a private method of a form, as its own buttons do.
    Public Shared Function Llamar(f As Object, nombre As String, ParamArray args() As Object) As Object
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Return f.GetType().GetMethod(nombre, bf).Invoke(f, args)
    End Function

    ' A device stand-in of stubs/ (its own process), ready once it has said where it listens; its
    ' output and errors are its own, so a run that ends it early leaves no pipe of the runner open.
    Public Shared Function StandIn(nombre As String, argumentos As String) As Process
        Dim exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", nombre, "bin", "Debug", nombre & ".exe"))
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & argumentos) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True})
        p.StandardOutput.ReadLine()
        Return p
    End Function

    ' The jobs the default printer (CUPS-PDF "PDF") has completed, once none is left pending (a
    ' job of an earlier step still printing is counted before, not after): the number of the last
    ' one, as CUPS keeps only the last 500 in its history.
    Public Shared Function Trabajos() As Integer
        For i = 1 To 100
            If Lpstat("-o") = "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return Lpstat("-W completed -o").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) CInt(Val(l.Split(" "c)(0).Split("-"c).Last()))).DefaultIfEmpty(0).Max()
    End Function

    Private Shared Function Lpstat(argumentos As String) As String
        Dim p = Process.Start(New ProcessStartInfo("lpstat", argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim s = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return s.Trim
    End Function

    Public Shared Sub Parar(p As Process)
        If Not p.HasExited Then p.Kill()
    End Sub

    ' Shows a form as the program does without a parent, and disposes it with the test.
    Public Function Mostrar(Of T As Form)(f As T) As T
        _formularios.Add(f)
        f.Show()
        Pausa()
        Return f
    End Function

    ' The open window of a type, shown by what a test clicked.
    Public Shared Function Abierto(nombreTipo As String) As Form
        Return Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.GetType.Name = nombreTipo)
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
        ' The fonts of the windows the test left are freed now, while nothing else draws: libgdiplus
        ' frees a font on the finalizer thread unsafely beside one being made on this thread.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

End Class
