' Stand-in for a weighing scale on TCP (the TCP scales CalriRia reads: a request string, the weight as the
' answer): a device, not rebuilt. It listens on 127.0.0.1; each request that arrives is answered with the
' weight on the platform, which is the number written in the weight file (0 when the file is missing or
' holds no number), in kg with two decimals. Start: BasculaTcp.exe [port] [weight file] (5031, peso.txt).
Public Class Bascula
    Public ReadOnly Puerto As Integer
    Public ReadOnly ArchivoPeso As String
    Private ReadOnly _Escucha As System.Net.Sockets.TcpListener

    Public Sub New(ByVal Puerto As Integer, ByVal ArchivoPeso As String)
        Me.ArchivoPeso = ArchivoPeso
        _Escucha = New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, Puerto)
        _Escucha.Start()
        Me.Puerto = CType(_Escucha.LocalEndpoint, System.Net.IPEndPoint).Port
        Dim Hilo As New System.Threading.Thread(AddressOf Aceptar) With {.IsBackground = True}
        Hilo.Start()
    End Sub

    Public Sub Parar()
        _Escucha.Stop()
    End Sub

    ''' <summary>The weight on the platform: the number in the weight file, 0 without one.</summary>
    Public Function Peso() As Decimal
        Try
            Dim Texto = System.IO.File.ReadAllText(ArchivoPeso).Trim().Replace(",", ".")
            Dim Valor As Decimal
            If Decimal.TryParse(Texto, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, Valor) Then Return Valor
        Catch ex As System.IO.IOException
        End Try
        Return 0
    End Function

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
        Using Cliente
            Dim Flujo = Cliente.GetStream()
            Dim Bufer(1023) As Byte
            Try
                Do
                    Dim N = Flujo.Read(Bufer, 0, Bufer.Length)
                    If N = 0 Then Exit Do
                    Dim Respuesta = Peso().ToString("0.00", Globalization.CultureInfo.InvariantCulture)
                    Dim Datos = System.Text.Encoding.ASCII.GetBytes(Respuesta)
                    Flujo.Write(Datos, 0, Datos.Length)
                    Console.WriteLine("petición de {0} bytes: {1} kg", N, Respuesta)
                Loop
            Catch ex As System.IO.IOException
                ' The client went away.
            End Try
        End Using
    End Sub
End Class

Module Programa
    Sub Main(ByVal Args() As String)
        Dim Servidor As New Bascula(If(Args.Length > 0, CInt(Args(0)), 5031), If(Args.Length > 1, Args(1), "peso.txt"))
        Console.WriteLine("Báscula TCP (stand-in) en 127.0.0.1:{0}, peso en {1}", Servidor.Puerto, Servidor.ArchivoPeso)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
