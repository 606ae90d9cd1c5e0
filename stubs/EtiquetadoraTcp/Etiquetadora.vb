' Stand-in for a label printer fed on raw TCP (a device, not rebuilt): the printers of CONEXION_SPA "T"
' to which CalriRia's __Etiquetado sends a label (connect, send the label text, close; no answer is
' read). It listens on 127.0.0.1 and writes what each connection sends, up to its close, to one file
' in the folder, in the order the labels arrive (etiqueta_0001.txt, ..., after those already there),
' one byte per character as the printer gets them.
' Start: EtiquetadoraTcp.exe [port] [folder] (9100, etiquetas).
Public Class Etiquetadora
    Public ReadOnly Puerto As Integer
    Public ReadOnly Carpeta As String
    Private _Numero As Integer
    Private ReadOnly _Escucha As System.Net.Sockets.TcpListener

    Public Sub New(ByVal Puerto As Integer, ByVal Carpeta As String)
        Me.Carpeta = Carpeta
        System.IO.Directory.CreateDirectory(Carpeta)
        ' Numbering goes on after the labels of an earlier run, which stay.
        _Numero = System.IO.Directory.GetFiles(Carpeta, "etiqueta_*.txt").Length
        _Escucha = New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, Puerto)
        _Escucha.Start()
        Me.Puerto = CType(_Escucha.LocalEndpoint, System.Net.IPEndPoint).Port
        Dim Hilo As New System.Threading.Thread(AddressOf Aceptar) With {.IsBackground = True}
        Hilo.Start()
    End Sub

    Public Sub Parar()
        _Escucha.Stop()
    End Sub

    Private Sub Aceptar()
        Try
            Do
                Dim Cliente = _Escucha.AcceptTcpClient()
                Dim Hilo As New System.Threading.Thread(Sub() Atender(Cliente)) With {.IsBackground = True}
                Hilo.Start()
            Loop
        Catch ex As Exception
            ' The listener was stopped.
        End Try
    End Sub

    Private Sub Atender(ByVal Cliente As System.Net.Sockets.TcpClient)
        Dim Recibido As New System.IO.MemoryStream
        Using Cliente
            Try
                Cliente.GetStream().CopyTo(Recibido)
            Catch ex As System.IO.IOException
                ' The client went away; what came is kept.
            End Try
        End Using
        If Recibido.Length = 0 Then Exit Sub
        Dim Archivo = System.IO.Path.Combine(Carpeta, "etiqueta_" & System.Threading.Interlocked.Increment(_Numero).ToString("0000") & ".txt")
        System.IO.File.WriteAllBytes(Archivo, Recibido.ToArray())
        Console.WriteLine("{0}: {1} bytes", Archivo, Recibido.Length)
    End Sub
End Class

Module Programa
    Sub Main(ByVal Args() As String)
        Dim Servidor As New Etiquetadora(If(Args.Length > 0, CInt(Args(0)), 9100), If(Args.Length > 1, Args(1), "etiquetas"))
        Console.WriteLine("Etiquetadora TCP (stand-in) en 127.0.0.1:{0}, etiquetas en {1}", Servidor.Puerto, Servidor.Carpeta)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
