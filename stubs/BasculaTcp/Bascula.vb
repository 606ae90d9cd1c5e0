' Stand-in for a weighing scale on TCP (a device, not rebuilt): the scales of TIPO_BASCULA TCP..TCP9
' that CalriRia's __BasculaActual.LeerPeso asks for their weight. It listens on 127.0.0.1; each
' request that arrives (the scale type's CadenaSolicitud, by default Chr(1) "q%" CR LF) is answered
' with the weight on the platform in kg, as text with "." for decimals ("12.50"), on the same
' connection. While the weight is unstable the answer carries a "?" before the number, which
' LeerPeso reads as no number yet and asks again until SegundosEsperaPesoEstable has passed.
' The weight and its state are what its operator sets: on the command line,
' BasculaTcp.exe [port] [weight] [I] (port 5031 by default), and then by lines typed on stdin with
' the same words: a number is the weight in kg, I unstable, S stable.
Public Class Bascula
    Public Property Peso As Decimal
    Public Property Inestable As Boolean
    Public ReadOnly Puerto As Integer
    Private ReadOnly _Escucha As System.Net.Sockets.TcpListener

    ''' <summary>Starts listening on 127.0.0.1:Puerto (0: a free port, then in Puerto).</summary>
    Public Sub New(ByVal Puerto As Integer)
        _Escucha = New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, Puerto)
        _Escucha.Start()
        Me.Puerto = CType(_Escucha.LocalEndpoint, System.Net.IPEndPoint).Port
        Dim Hilo As New System.Threading.Thread(AddressOf Aceptar) With {.IsBackground = True}
        Hilo.Start()
    End Sub

    Public Sub Parar()
        _Escucha.Stop()
    End Sub

    ''' <summary>Takes the words of a control line: a number (kg), I or S.</summary>
    Public Sub Ajustar(ByVal Linea As String)
        For Each Palabra In Linea.Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
            Dim Valor As Decimal
            Select Case Palabra.ToUpperInvariant()
                Case "I" : Inestable = True
                Case "S" : Inestable = False
                Case Else
                    If Decimal.TryParse(Palabra.Replace(","c, "."c), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, Valor) Then
                        Peso = Valor
                    Else
                        Console.WriteLine("? {0}: un peso en kg, I (inestable) o S (estable)", Palabra)
                    End If
            End Select
        Next
    End Sub

    ''' <summary>The answer to a weight request: the weight in kg, after "?" while unstable.</summary>
    Public Function Respuesta() As String
        Return If(Inestable, "?", "") & Peso.ToString(Globalization.CultureInfo.InvariantCulture)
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
                    Dim Texto = Respuesta()
                    Dim Datos = System.Text.Encoding.ASCII.GetBytes(Texto)
                    Flujo.Write(Datos, 0, Datos.Length)
                    Console.WriteLine("petición {0} -> {1}", BitConverter.ToString(Bufer, 0, N), Texto)
                Loop
            Catch ex As System.IO.IOException
                ' The client went away.
            End Try
        End Using
    End Sub
End Class

Module Programa
    Sub Main(ByVal Args() As String)
        Dim Servidor As New Bascula(If(Args.Length > 0, CInt(Args(0)), 5031))
        Servidor.Ajustar(String.Join(" ", Args.Skip(1)))
        Console.WriteLine("Báscula TCP (stand-in) en 127.0.0.1:{0}; escriba un peso en kg, I o S", Servidor.Puerto)
        Do
            Dim Linea = Console.ReadLine()
            If Linea Is Nothing Then
                System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
            End If
            Servidor.Ajustar(Linea)
            Console.WriteLine("peso {0} kg{1}", Servidor.Peso, If(Servidor.Inestable, ", inestable", ""))
        Loop
    End Sub
End Module
