Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports WF = System.Windows.Forms

Namespace StrL
Partial Public Class Utils
''' <summary>TCP/IP client, lasting connection and server.</summary>
Public Class TcpIp
''' <summary>
''' Sends a text to a TCP server (a scale, a label printer, a PLC) and reads its answer.
''' Character codes in the text written as prefijo &amp; n &amp; sufijo ("@&lt;2&gt;") go out as
''' that byte; the answer comes back as received. Text travels in the Windows ANSI code page
''' (1252), one byte per character, as VB's Chr and Asc read and write it.
''' </summary>
Public Class ClienteTcp
    Friend Shared ReadOnly Codificacion As Encoding = Encoding.GetEncoding(1252)

    ''' <summary>The answer of the last EnviarDatos.</summary>
    Public Property Respuesta As String = ""
    ''' <summary>Why the last EnviarDatos failed ("" when it did not).</summary>
    Public Property MensajeError As String = ""

    ''' <summary>
    ''' Connects, sends datos and, when segundosEspera is above 0, waits up to that many seconds
    ''' for the answer (ending when 200 ms pass without more data). True when the text was sent
    ''' (and, when waiting, an answer came).
    ''' </summary>
    Public Function EnviarDatos(identificador As String, host As String, puerto As Integer, datos As String, segundosEspera As Integer,
                                Optional prefijo As String = "@<", Optional sufijo As String = ">", Optional mostrarError As Boolean = False) As Boolean
        Respuesta = ""
        MensajeError = ""
        Try
            Using cli As New TcpClient
                Dim conexion = cli.BeginConnect(host, puerto, Nothing, Nothing)
                If Not conexion.AsyncWaitHandle.WaitOne(5000) Then Throw New TimeoutException("Sin conexión con " & host & ":" & puerto)
                cli.EndConnect(conexion)
                Dim s = cli.GetStream
                Dim bytes = Codificacion.GetBytes(StrExtensiones.STR_ReemplazaCodigosAscii(datos, prefijo, sufijo))
                s.Write(bytes, 0, bytes.Length)
                s.Flush()
                If segundosEspera <= 0 Then Return True
                Dim recibido As New List(Of Byte)
                Dim buf(4095) As Byte
                Dim fin = Now.AddSeconds(segundosEspera)
                Dim ultimo = Now
                While Now < fin
                    If cli.Available > 0 Then
                        Dim n = s.Read(buf, 0, buf.Length)
                        If n <= 0 Then Exit While
                        recibido.AddRange(buf.Take(n))
                        ultimo = Now
                    ElseIf recibido.Count > 0 AndAlso (Now - ultimo).TotalMilliseconds > 200 Then
                        Exit While
                    ElseIf cli.Client.Poll(0, SelectMode.SelectRead) AndAlso cli.Available = 0 Then
                        Exit While
                    Else
                        Threading.Thread.Sleep(10)
                    End If
                End While
                Respuesta = Codificacion.GetString(recibido.ToArray)
                If Respuesta = "" Then MensajeError = "Sin respuesta de " & host & ":" & puerto
                Return Respuesta <> ""
            End Using
        Catch ex As Exception
            MensajeError = ex.Message
            If mostrarError Then SW.Util.MostrarError(ex, identificador & " " & host & ":" & puerto)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One exchange as EnviarDatos, with the answer, the start and end of the exchange (for a log)
    ''' and the result returned in the ByRef arguments.
    ''' </summary>
    Public Shared Function sh_EnviarDatos(identificador As String, host As String, puerto As Integer, datos As String, segundosEspera As Integer,
                                          prefijo As String, sufijo As String, ByRef respuesta As String,
                                          Optional ByRef logInicio As String = "", Optional ByRef logFin As String = "", Optional ByRef ok As Boolean = False) As Boolean
        Dim c As New ClienteTcp
        logInicio = Format(Now, "HH:mm:ss") & " " & identificador & " -> " & host & ":" & puerto
        ok = c.EnviarDatos(identificador, host, puerto, datos, segundosEspera, prefijo, sufijo, False)
        respuesta = c.Respuesta
        logFin = If(ok, "", c.MensajeError)
        Return ok
    End Function

    Public Sub DarMensajeDeAyuda()
        SW.Util.DarMensaje("Envía un texto a un servidor TCP/IP y espera su respuesta los segundos indicados." & vbCrLf &
                           "Los caracteres de control se escriben @<n>, por ejemplo @<2> para STX y @<13> para CR.")
    End Sub
End Class

''' <summary>
''' A lasting connection to a TCP server: what arrives is raised in DatosRecibidos on the thread
''' that connected (the window's), and ConexionTerminada when the server closes.
''' </summary>
Public Class Cliente
    Public Property IPDelHost As String = ""
    Public Property PuertoDelHost As Integer
    Public Event DatosRecibidos(datos As String)
    Public Event ConexionTerminada()

    Private _cliente As TcpClient
    Private _hilo As Threading.Thread
    Private _contexto As Threading.SynchronizationContext

    Public ReadOnly Property Conectado As Boolean
        Get
            Return _cliente IsNot Nothing AndAlso _cliente.Connected
        End Get
    End Property

    Public Function Conectar() As Boolean
        Desconectar()
        _contexto = If(Threading.SynchronizationContext.Current, New Threading.SynchronizationContext)
        _cliente = New TcpClient
        _cliente.Connect(IPDelHost, PuertoDelHost)
        Dim c = _cliente
        _hilo = New Threading.Thread(Sub() Leer(c)) With {.IsBackground = True}
        _hilo.Start()
        Return True
    End Function

    Private Sub Leer(c As TcpClient)
        Dim buf(4095) As Byte
        Try
            Dim s = c.GetStream
            Do
                Dim n = s.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                Dim texto = ClienteTcp.Codificacion.GetString(buf, 0, n)
                _contexto.Post(Sub(x) RaiseEvent DatosRecibidos(texto), Nothing)
            Loop
        Catch ex As Exception
        End Try
        If c Is _cliente Then _contexto.Post(Sub(x) RaiseEvent ConexionTerminada(), Nothing)
    End Sub

    Public Function EnviarDatos(datos As String) As Boolean
        If Not Conectado Then Return False
        Dim b = ClienteTcp.Codificacion.GetBytes(datos)
        _cliente.GetStream.Write(b, 0, b.Length)
        Return True
    End Function

    Public Sub Desconectar()
        Dim c = _cliente
        _cliente = Nothing
        If c IsNot Nothing Then c.Close()
    End Sub
End Class

''' <summary>
''' A TCP server: it listens on ip:puerto; each text received is appended to the file (when
''' given), listed in Lista and raised in TextoRecibido on the window's thread, and then the
''' connection is answered with Respuesta (which the handler may change; "" or "NULL" sends
''' nothing) and closed, unless NoCerrarSocket.
''' </summary>
Public Class AgenteEscucha
    Public Event TextoRecibido(texto As String)
    ''' <summary>The answer; set by the handler, it goes at once to the frame being handled.</summary>
    Public Property Respuesta As String
        Get
            Return _respuesta
        End Get
        Set(value As String)
            _respuesta = value
            If _atendiendo IsNot Nothing Then _atendiendo.Set()
        End Set
    End Property
    Private _respuesta As String = ""
    ' The wait of the frame whose handler is running.
    Private _atendiendo As Threading.ManualResetEventSlim
    Public Property Lista As WF.ListBox
    Public Property NoCerrarSocket As Boolean
    Public Property Archivo As String = ""

    Private _escucha As TcpListener
    Private _hilo As Threading.Thread
    Private _contexto As Threading.SynchronizationContext
    Private _segundos As Integer = 5

    Public ReadOnly Property Puerto As Integer
        Get
            Return If(_escucha Is Nothing, 0, CType(_escucha.LocalEndpoint, IPEndPoint).Port)
        End Get
    End Property

    ''' <summary>Starts listening (ip "" means every address, puerto 0 any free port). False with the reason in mensaje when it cannot.</summary>
    Public Function IniciarEscucha(ip As String, puerto As Integer, Optional archivo As String = "", Optional respuesta As String = "",
                                   Optional segundosLectura As Integer = 5, Optional ByRef mensaje As String = "") As Boolean
        Try
            DetenerEscucha()
            Me.Archivo = If(archivo, "")
            Me.Respuesta = If(respuesta, "")
            _segundos = If(segundosLectura <= 0, 5, segundosLectura)
            _contexto = If(Threading.SynchronizationContext.Current, New Threading.SynchronizationContext)
            _escucha = New TcpListener(If(String.IsNullOrWhiteSpace(ip), IPAddress.Any, IPAddress.Parse(ip)), puerto)
            _escucha.Start()
            Dim l = _escucha
            _hilo = New Threading.Thread(Sub() Aceptar(l)) With {.IsBackground = True}
            _hilo.Start()
            Return True
        Catch ex As Exception
            mensaje = ex.Message
            Return False
        End Try
    End Function

    Private Sub Aceptar(l As TcpListener)
        Try
            Do
                Dim c = l.AcceptTcpClient
                Dim h As New Threading.Thread(Sub() Atender(c)) With {.IsBackground = True}
                h.Start()
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Atender(c As TcpClient)
        Try
            c.ReceiveTimeout = _segundos * 1000
            Dim s = c.GetStream
            Dim buf(4095) As Byte
            Do
                Dim n As Integer
                Try
                    n = s.Read(buf, 0, buf.Length)
                Catch ex As IO.IOException
                    Exit Do
                End Try
                If n <= 0 Then Exit Do
                Dim texto = ClienteTcp.Codificacion.GetString(buf, 0, n)
                ' The handler runs on the window's thread: begun within the seconds, the answer goes once it sets Respuesta or ends (it may
                ' show a box before it sets it); not begun (the window busy, e.g. its own client waiting for this answer), the one held goes.
                Dim empezado As New Threading.ManualResetEventSlim, hecho As New Threading.ManualResetEventSlim
                _contexto.Post(Sub(x)
                                   Dim antes = _atendiendo
                                   _atendiendo = hecho
                                   empezado.Set()
                                   Try
                                       Recibido(texto)
                                   Finally
                                       _atendiendo = antes
                                       hecho.Set()
                                   End Try
                               End Sub, Nothing)
                If empezado.Wait(_segundos * 1000) Then hecho.Wait()
                Dim r = Respuesta
                If r <> "" AndAlso r.ToUpper <> "NULL" Then
                    Dim b = ClienteTcp.Codificacion.GetBytes(StrExtensiones.STR_ReemplazaCodigosAscii(r, "@<", ">"))
                    s.Write(b, 0, b.Length)
                End If
                If Not NoCerrarSocket Then Exit Do
            Loop
        Catch ex As Exception
        Finally
            c.Close()
        End Try
    End Sub

    Private Sub Recibido(texto As String)
        If Archivo <> "" Then SL.Sistema.Archivo.GrabarTexto(Archivo, texto, True)
        If Lista IsNot Nothing Then Lista.Items.Add(Format(Now, "HH:mm:ss") & " " & texto)
        RaiseEvent TextoRecibido(texto)
    End Sub

    Public Sub DetenerEscucha(Optional motivo As String = "")
        Dim l = _escucha
        _escucha = Nothing
        If l IsNot Nothing Then l.Stop()
    End Sub
End Class
End Class
End Class
End Namespace
