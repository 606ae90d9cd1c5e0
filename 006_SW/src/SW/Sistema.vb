Imports System.IO
Imports System.IO.Ports
Imports WF = System.Windows.Forms

Namespace SW.Sistema
''' <summary>
''' Running files and programs, the clipboard and user inactivity (SW.Sistema is a namespace, so
''' that files importing SW and SL read Sistema as SL.Sistema).
''' </summary>
Public Module Funciones

    ''' <summary>
    ''' Opens a file, program or web address with its associated program. False when it could not
    ''' be started (the error is shown). The window style and verb apply where the shell supports them.
    ''' </summary>
    Public Function EjecutarArchivo(archivo As String, Optional argumentos As String = "", Optional carpeta As String = "",
                                           Optional estilo As ProcessWindowStyle = ProcessWindowStyle.Normal,
                                           Optional verbo As String = "open", Optional esperarMs As Integer = 0) As Boolean
        Try
            If String.IsNullOrWhiteSpace(archivo) Then Return False
            Dim psi As New ProcessStartInfo(archivo, If(argumentos, ""))
            psi.UseShellExecute = True
            psi.WindowStyle = estilo
            If carpeta <> "" Then psi.WorkingDirectory = carpeta
            If verbo <> "" AndAlso verbo <> "open" Then psi.Verb = verbo
            If Environment.OSVersion.Platform = PlatformID.Unix AndAlso archivo.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) AndAlso File.Exists(archivo) Then
                psi = New ProcessStartInfo("mono", """" & archivo.Replace("\"c, Path.DirectorySeparatorChar) & """ " & argumentos) With {.UseShellExecute = False}
                If carpeta <> "" Then psi.WorkingDirectory = carpeta
            End If
            Dim p = Process.Start(psi)
            If esperarMs > 0 AndAlso p IsNot Nothing Then p.WaitForExit(esperarMs)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, archivo)
            Return False
        End Try
    End Function

    ''' <summary>Runs a .NET program in this process (in its own application domain) and waits for it.</summary>
    Public Function EjecutarArchivoNet(archivo As String, Optional argumentos As String() = Nothing) As Boolean
        Try
            Dim d = AppDomain.CreateDomain(Path.GetFileNameWithoutExtension(archivo))
            Try
                d.ExecuteAssembly(archivo, If(argumentos, New String() {}))
            Finally
                AppDomain.Unload(d)
            End Try
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, archivo)
            Return False
        End Try
    End Function

    ''' <summary>Puts the text on the clipboard; False when the clipboard is not available.</summary>
    Public Function CopiarTexto(texto As String) As Boolean
        Try
            If String.IsNullOrEmpty(texto) Then
                WF.Clipboard.Clear()
            Else
                WF.Clipboard.SetText(texto)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Text on the clipboard ("" when there is none).</summary>
    Public Function PegarTexto() As String
        Try
            If WF.Clipboard.ContainsText Then Return WF.Clipboard.GetText
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>The user's data folder of this program for this version.</summary>
    Public Function CarpetaDatosUsuarioConVersion() As String
        Return SL.Sistema.Carpeta.datosUsuario(True)
    End Function

    Private _ultimaActividad As Date = Now
    Private _filtro As FiltroActividad

    ''' <summary>Seconds since the user last pressed a key or moved the mouse in this program.</summary>
    Public Function SegundosInactividad() As Integer
        If _filtro Is Nothing Then
            _filtro = New FiltroActividad
            WF.Application.AddMessageFilter(_filtro)
        End If
        Return CInt((Now - _ultimaActividad).TotalSeconds)
    End Function

    Private Class FiltroActividad
        Implements WF.IMessageFilter
        Public Function PreFilterMessage(ByRef m As WF.Message) As Boolean Implements WF.IMessageFilter.PreFilterMessage
            ' Keyboard (0x100-0x109) and mouse (0x200-0x20E) messages.
            If (m.Msg >= &H100 AndAlso m.Msg <= &H109) OrElse (m.Msg >= &H200 AndAlso m.Msg <= &H20E) Then _ultimaActividad = Now
            Return False
        End Function
    End Class

End Module

''' <summary>Serial ports: one exchange (open, send, read the answer, close) and the port list.</summary>
Public Class PuertosSerie
    ''' <summary>"COM3" for 3 or "3"; a name is kept as given.</summary>
    Friend Shared Function NombrePuerto(puerto As Object) As String
        Dim s = Convert.ToString(puerto).Trim
        If IsNumeric(s) Then Return "COM" & s
        Return s
    End Function

    ''' <summary>Fills the combo with the serial ports of this computer.</summary>
    Public Shared Function RellenaComboPuertosDisponibles(combo As WF.ComboBox) As Boolean
        combo.Items.Clear()
        For Each p In SerialPort.GetPortNames.OrderBy(Function(x) x)
            combo.Items.Add(p)
        Next
        If combo.Items.Count > 0 Then combo.SelectedIndex = 0
        Return combo.Items.Count > 0
    End Function

    ''' <summary>
    ''' Sends mensaje (character codes written "@&lt;n&gt;" are sent as that byte) through the
    ''' port with configuracion "speed,data bits,parity,stop bits" (e.g. "9600,8,N,1"); with
    ''' esperarRespuesta reads until no more data arrives or the timeout ends. The exchange is
    ''' logged in the temporary folder with grabarLog and shown on controlInfo.
    ''' </summary>
    Public Shared Function Enviar(puerto As Object, configuracion As String, mensaje As String, esperarRespuesta As Boolean,
                                  Optional ByRef respuesta As String = "", Optional msTimeout As Integer = 10000,
                                  Optional grabarLog As Boolean = False, Optional controlInfo As WF.Control = Nothing,
                                  Optional usarRs232 As Boolean = False, Optional log As Object = Nothing) As Boolean
        respuesta = ""
        Try
            Using sp As New PuertoRs232(NombrePuerto(puerto), configuracion)
                If controlInfo IsNot Nothing Then controlInfo.Text = "Enviando a " & sp.Puerto.PortName : controlInfo.Refresh()
                Dim datos = StrExtensiones.STR_ReemplazaCodigosAscii(mensaje, "@<", ">")
                sp.Escribir(datos)
                If grabarLog Then SL.Sistema.Archivo.GrabarTexto(Path.Combine(Path.GetTempPath, "PuertoSerie.log"), Format(Now, "G") & " -> " & sp.Puerto.PortName & ": " & mensaje, True)
                If esperarRespuesta Then
                    If controlInfo IsNot Nothing Then controlInfo.Text = "Esperando respuesta" : controlInfo.Refresh()
                    respuesta = sp.Leer(If(msTimeout <= 0, 10000, msTimeout))
                    If grabarLog Then SL.Sistema.Archivo.GrabarTexto(Path.Combine(Path.GetTempPath, "PuertoSerie.log"), Format(Now, "G") & " <- " & respuesta, True)
                    Return respuesta <> ""
                End If
                Return True
            End Using
        Catch ex As Exception
            respuesta = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>An open serial port with the configuration text "speed,data bits,parity,stop bits".</summary>
    Public Class PuertoRs232
        Implements IDisposable
        Public ReadOnly Property Puerto As SerialPort

        Public Sub New(nombre As String, Optional configuracion As String = "9600,8,N,1")
            Puerto = New SerialPort(NombrePuerto(nombre))
            Dim c = If(configuracion, "").Split(New Char() {","c, ";"c})
            If c.Length > 0 AndAlso IsNumeric(c(0)) Then Puerto.BaudRate = CInt(c(0))
            If c.Length > 1 AndAlso IsNumeric(c(1)) Then Puerto.DataBits = CInt(c(1))
            If c.Length > 2 AndAlso c(2).Trim <> "" Then
                Select Case c(2).Trim.ToUpper()(0)
                    Case "E"c, "P"c : Puerto.Parity = Parity.Even
                    Case "O"c, "I"c : Puerto.Parity = Parity.Odd
                    Case "M"c : Puerto.Parity = Parity.Mark
                    Case "S"c : Puerto.Parity = Parity.Space
                    Case Else : Puerto.Parity = Parity.None
                End Select
            End If
            If c.Length > 3 AndAlso IsNumeric(c(3)) Then Puerto.StopBits = If(CDbl(c(3)) >= 2, StopBits.Two, If(CDbl(c(3)) = 1.5, StopBits.OnePointFive, StopBits.One))
            Puerto.Encoding = Text.Encoding.GetEncoding(28591)
            Puerto.Open()
        End Sub

        Public Sub Escribir(datos As String)
            Puerto.Write(datos)
        End Sub

        ''' <summary>Reads what arrives until 200 ms pass without data or the timeout ends.</summary>
        Public Function Leer(msTimeout As Integer) As String
            Dim sb As New Text.StringBuilder
            Dim fin = Now.AddMilliseconds(msTimeout)
            Dim ultimo = Now
            While Now < fin
                If Puerto.BytesToRead > 0 Then
                    sb.Append(Puerto.ReadExisting)
                    ultimo = Now
                ElseIf sb.Length > 0 AndAlso (Now - ultimo).TotalMilliseconds > 200 Then
                    Exit While
                Else
                    Threading.Thread.Sleep(10)
                End If
            End While
            Return sb.ToString
        End Function

        ''' <summary>True when the device answers "OK" to the modem command "AT".</summary>
        Public Function EsUnModem() As Boolean
            Try
                Puerto.Write("AT" & vbCr)
                Return Leer(1000).Contains("OK")
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Puerto.IsOpen Then Puerto.Close()
            Puerto.Dispose()
        End Sub
    End Class
End Class
End Namespace
