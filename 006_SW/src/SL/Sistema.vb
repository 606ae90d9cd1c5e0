Imports System.Configuration
Imports System.Globalization
Imports System.IO

Namespace SL
''' <summary>
''' Operating-system helpers: decimal separator, pauses, folders, program data, sounds, text
''' files and the program's configuration file.
''' </summary>
Public Class Sistema

    ''' <summary>Decimal separator of the current culture ("," or ".").</summary>
    Public Shared Function SeparadorDecimal() As String
        Return CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    End Function

    ''' <summary>Waits the given milliseconds while the windows keep painting.</summary>
    Public Shared Sub Pausa(milisegundos As Integer)
        Dim fin As Date = Now.AddMilliseconds(milisegundos)
        While Now < fin
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(Math.Max(1, Math.Min(20, CInt((fin - Now).TotalMilliseconds))))
        End While
    End Sub

    ''' <summary>
    ''' With a host, True when it answers a ping within the timeout in one of the attempts;
    ''' without one, True when a network interface is up.
    ''' </summary>
    Public Shared Function HayConexionInternet(Optional host As String = "", Optional timeoutMs As Integer = 1000, Optional intentos As Integer = 1) As Boolean
        Try
            If host = "" Then Return Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable
            Using p As New Net.NetworkInformation.Ping
                For i As Integer = 1 To Math.Max(1, intentos)
                    Try
                        If p.Send(host, timeoutMs).Status = Net.NetworkInformation.IPStatus.Success Then Return True
                    Catch ex As Exception
                    End Try
                Next
            End Using
        Catch ex As Exception
        End Try
        Return False
    End Function

    Public Shared Function es64bits() As Boolean
        Return Environment.Is64BitProcess
    End Function

    Public Shared Function es32bits() As Boolean
        Return Not Environment.Is64BitProcess
    End Function

    Public Shared Function bits() As Integer
        Return IntPtr.Size * 8
    End Function

    ''' <summary>A key that identifies this computer: machine name and user domain, hashed.</summary>
    Public Shared Function claveEquipo() As String
        Using md5 = Security.Cryptography.MD5.Create
            Dim b = md5.ComputeHash(Text.Encoding.UTF8.GetBytes(Environment.MachineName & "|" & Environment.UserDomainName))
            Return BitConverter.ToString(b, 0, 8).Replace("-", "")
        End Using
    End Function

    ''' <summary>Latest date this program saw on the computer clock, kept in the user's data folder.</summary>
    Public Shared Function ultimaFechaPC() As Date
        Dim archivoFecha As String = Path.Combine(Carpeta.datosUsuario(True), "UltimaFecha.txt")
        Dim ultima As Date = Now
        Try
            If File.Exists(archivoFecha) Then
                Dim guardada As Date
                If Date.TryParse(File.ReadAllText(archivoFecha), CultureInfo.InvariantCulture, DateTimeStyles.None, guardada) AndAlso guardada > ultima Then ultima = guardada
            End If
            File.WriteAllText(archivoFecha, ultima.ToString("s", CultureInfo.InvariantCulture))
        Catch ex As Exception
        End Try
        Return ultima
    End Function

    Public Shared Function BloquearEquipo() As Boolean
        Return EjecutarComando("loginctl", "lock-session", "rundll32.exe", "user32.dll,LockWorkStation")
    End Function

    Public Shared Function ApagarEquipo() As Boolean
        Return EjecutarComando("shutdown", "-h now", "shutdown", "/s /t 0")
    End Function

    Private Shared Function EjecutarComando(unix As String, argsUnix As String, win As String, argsWin As String) As Boolean
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start(unix, argsUnix)
            Else
                Process.Start(win, argsWin)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Folders of the program and its user; the "conVersion" forms end in the program version.</summary>
    Public Class Carpeta
        Private Shared Function Crear(ruta As String) As String
            Try
                If Not Directory.Exists(ruta) Then Directory.CreateDirectory(ruta)
            Catch ex As Exception
            End Try
            Return ruta
        End Function

        Private Shared Function NombrePrograma() As String
            Dim a = Reflection.Assembly.GetEntryAssembly
            If a Is Nothing Then a = Reflection.Assembly.GetExecutingAssembly
            Return a.GetName.Name
        End Function

        Public Shared Function datosUsuarioRaiz() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        End Function

        Public Shared Function datosUsuarioLocal() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        End Function

        ''' <summary>The user's data folder of this program, created when missing.</summary>
        Public Shared Function datosUsuario(Optional conVersion As Boolean = False) As String
            Dim r = Path.Combine(datosUsuarioRaiz(), "STR", NombrePrograma())
            If conVersion Then r = Path.Combine(r, Programa.version())
            Return Crear(r)
        End Function

        Public Shared Function datosProgramaRaiz() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        End Function

        ''' <summary>The data folder of this program shared by all users, created when missing.</summary>
        Public Shared Function datosPrograma(Optional conVersion As Boolean = False) As String
            Dim r = Path.Combine(datosProgramaRaiz(), "STR", NombrePrograma())
            If conVersion Then r = Path.Combine(r, Programa.version())
            Return Crear(r)
        End Function

        Public Shared Function documentos() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End Function

        Public Shared Function sistema() As String
            Return Environment.SystemDirectory
        End Function

        Public Shared Function windows() As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.Windows)
        End Function
    End Class

    ''' <summary>The running program: its file, folder and version.</summary>
    Public Class Programa
        Public Shared Function ruta() As String
            Dim a = Reflection.Assembly.GetEntryAssembly
            If a Is Nothing Then a = Reflection.Assembly.GetExecutingAssembly
            Return a.Location
        End Function

        Public Shared Function carpeta() As String
            Return Path.GetDirectoryName(ruta())
        End Function

        ''' <summary>Path of this library's own assembly.</summary>
        Public Shared Function rutaEnsambladoStrLibrary() As String
            Return GetType(Programa).Assembly.Location
        End Function

        ''' <summary>Version of the given assembly file (default the program) with partes numbers.</summary>
        Public Shared Function version(Optional archivo As String = "", Optional partes As Integer = 4) As String
            Try
                If archivo = "" Then archivo = ruta()
                Dim v = Reflection.AssemblyName.GetAssemblyName(archivo).Version
                Return v.ToString(Math.Max(1, Math.Min(4, partes)))
            Catch ex As Exception
                Return "0.0.0.0"
            End Try
        End Function
    End Class

    Public Class Sonido
        Public Shared Sub SonidoSistema(sonido As Media.SystemSound)
            Try
                sonido.Play()
            Catch ex As Exception
            End Try
        End Sub

        Public Shared Sub SonidoError()
            SonidoSistema(Media.SystemSounds.Hand)
        End Sub
    End Class

    ''' <summary>Text files and the program's configuration file.</summary>
    Public Class Archivo
        ''' <summary>
        ''' Writes texto to the file, creating its folder. With anadir the text is added at the end
        ''' as a new line; otherwise the file is replaced by exactly texto. Nothing as the encoding
        ''' means UTF-8. False (and no exception) when the file cannot be written.
        ''' </summary>
        Public Shared Function GrabarTexto(archivo As String, texto As String, Optional anadir As Boolean = False, Optional codificacion As Text.Encoding = Nothing) As Boolean
            Try
                If codificacion Is Nothing Then codificacion = Text.Encoding.UTF8
                Dim carpeta = Path.GetDirectoryName(archivo)
                If carpeta <> "" AndAlso Not Directory.Exists(carpeta) Then Directory.CreateDirectory(carpeta)
                If anadir Then
                    File.AppendAllText(archivo, texto & vbCrLf, codificacion)
                Else
                    File.WriteAllText(archivo, texto, codificacion)
                End If
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Whole text of the file; "" when it does not exist.</summary>
        Public Shared Function LeerTodo(archivo As String, Optional codificacion As Text.Encoding = Nothing) As String
            If Not File.Exists(archivo) Then Return ""
            If codificacion Is Nothing Then Return File.ReadAllText(archivo)
            Return File.ReadAllText(archivo, codificacion)
        End Function

        ''' <summary>
        ''' Cuts the file to maxCaracteres: with conservarFinal the newest text at the end is kept,
        ''' otherwise the beginning.
        ''' </summary>
        Public Shared Function Recortar(archivo As String, maxCaracteres As Integer, Optional conservarFinal As Boolean = True) As Boolean
            Try
                If Not File.Exists(archivo) OrElse maxCaracteres <= 0 Then Return False
                Dim t = File.ReadAllText(archivo)
                If t.Length <= maxCaracteres Then Return True
                t = If(conservarFinal, t.Substring(t.Length - maxCaracteres), t.Substring(0, maxCaracteres))
                File.WriteAllText(archivo, t)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Puts texto at the beginning of the file (newest first) and keeps at most
        ''' maxCaracteres of it.
        ''' </summary>
        Public Shared Function InsertarTexto(archivo As String, texto As String, Optional maxCaracteres As Integer = 0, Optional codificacion As Text.Encoding = Nothing) As Boolean
            Try
                If codificacion Is Nothing Then codificacion = Text.Encoding.UTF8
                Dim previo As String = If(File.Exists(archivo), File.ReadAllText(archivo, codificacion), "")
                Dim t = texto & previo
                If maxCaracteres > 0 AndAlso t.Length > maxCaracteres Then t = t.Substring(0, maxCaracteres)
                File.WriteAllText(archivo, t, codificacion)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Files matching a path with wildcards, e.g. "C:\in\*.xml".</summary>
        Public Shared Function ListaArchivos(patron As String, Optional incluirSubcarpetas As Boolean = False) As String()
            Try
                Dim carpeta = Path.GetDirectoryName(patron)
                If carpeta = "" Then carpeta = "."
                Dim filtro = Path.GetFileName(patron)
                If filtro = "" Then filtro = "*"
                If Not Directory.Exists(carpeta) Then Return New String() {}
                Return Directory.GetFiles(carpeta, filtro, If(incluirSubcarpetas, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
            Catch ex As Exception
                Return New String() {}
            End Try
        End Function

        ''' <summary>True when another program holds the file open, so it cannot be opened for writing.</summary>
        Public Shared Function EstaBloqueado(archivo As String) As Boolean
            If Not File.Exists(archivo) Then Return False
            Try
                Using fs = File.Open(archivo, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
                Return False
            Catch ex As IOException
                Return True
            Catch ex As UnauthorizedAccessException
                Return True
            End Try
        End Function

        ''' <summary>Extension of the file without the dot.</summary>
        Public Shared Function Extension(archivo As String) As String
            Return Path.GetExtension(If(archivo, "")).TrimStart("."c)
        End Function

        ''' <summary>A new file name in the temporary folder, e.g. Document_....pdf.</summary>
        Public Shared Function DimeArchivoTemporal(Optional extension As String = "tmp", Optional prefijo As String = "") As String
            Dim nombre = If(prefijo = "", "", prefijo & "_") & Guid.NewGuid.ToString("N") & "." & extension.TrimStart("."c)
            Return Path.Combine(Path.GetTempPath, nombre)
        End Function

        ''' <summary>
        ''' The appSettings of a program's .config file: LeerParametro reads a key of the running
        ''' program ("" when absent); GrabarParametro writes one, into the .config of the program
        ''' file given (the running program when empty), adding the key when missing.
        ''' </summary>
        Public Class Configuracion
            Public Shared Function LeerParametro(nombre As String, Optional archivoPrograma As String = "") As String
                Try
                    If archivoPrograma = "" Then
                        Return If(ConfigurationManager.AppSettings(nombre), "")
                    End If
                    Dim cfg = ConfigurationManager.OpenExeConfiguration(archivoPrograma)
                    Dim e = cfg.AppSettings.Settings(nombre)
                    Return If(e Is Nothing, "", e.Value)
                Catch ex As Exception
                    Return ""
                End Try
            End Function

            Public Shared Function GrabarParametro(nombre As String, valor As String, Optional archivoPrograma As String = "", Optional seccion As String = "") As Boolean
                Try
                    Dim cfg As System.Configuration.Configuration
                    If archivoPrograma = "" Then
                        cfg = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
                    Else
                        cfg = ConfigurationManager.OpenExeConfiguration(archivoPrograma)
                    End If
                    Dim s = cfg.AppSettings.Settings
                    If s(nombre) Is Nothing Then
                        s.Add(nombre, valor)
                    Else
                        s(nombre).Value = valor
                    End If
                    cfg.Save(ConfigurationSaveMode.Modified)
                    ConfigurationManager.RefreshSection("appSettings")
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class
    End Class

End Class
End Namespace
