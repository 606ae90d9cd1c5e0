' Stand-in for the Dibal scale display (a device, not rebuilt) that StrDibal.VisorDibal asks for its
' weight over TCP. It listens on 127.0.0.1 and answers each weight request
'   STX, counter, NUL, "P", checksum, ETX
' with the frame that VisorDibal reads:
'   STX, counter, NUL, "P", 2 reserved bytes (0), weight in thousandths as a signed 32-bit
'   big-endian count (bytes 6-9), 3 status bytes (10-12: bit 1 of byte 11 unstable, bit 6 of
'   byte 12 weight error), XOR of bytes 1-12, ETX
' and then closes the connection. The weight and the flags are what its operator sets: on the
' command line, DibalScale.exe [port] [weight] [I] [E] (port 1024 by default), and then by lines
' typed on stdin with the same words: a number is the weight in kg, I unstable, E error, S
' stable and without error.
Public Class Visor
    Public Property Peso As Decimal
    Public Property Inestable As Boolean
    Public Property PesoErroneo As Boolean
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

    ''' <summary>Takes the words of a control line: a number (kg), I, E or S.</summary>
    Public Sub Ajustar(ByVal Linea As String)
        For Each Palabra In Linea.Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
            Dim Valor As Decimal
            Select Case Palabra.ToUpperInvariant()
                Case "I" : Inestable = True
                Case "E" : PesoErroneo = True
                Case "S" : Inestable = False : PesoErroneo = False
                Case Else
                    If Decimal.TryParse(Palabra.Replace(","c, "."c), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, Valor) Then
                        Peso = Valor
                    Else
                        Console.WriteLine("? {0}: un peso en kg, I (inestable), E (error) o S (estable)", Palabra)
                    End If
            End Select
        Next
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
        Using Cliente
            Try
                Dim Flujo = Cliente.GetStream()
                Flujo.ReadTimeout = 5000
                Dim Pedido(5) As Byte
                Dim Leidos = 0
                While Leidos < Pedido.Length
                    Dim N = Flujo.Read(Pedido, Leidos, Pedido.Length - Leidos)
                    If N = 0 Then Return
                    Leidos += N
                End While
                If Pedido(0) <> 2 OrElse Pedido(3) <> AscW("P"c) OrElse Pedido(5) <> 3 Then
                    Console.WriteLine("petición no reconocida: {0}", BitConverter.ToString(Pedido))
                    Return
                End If
                Dim Respuesta = Trama(Pedido(1))
                Flujo.Write(Respuesta, 0, Respuesta.Length)
                Console.WriteLine("petición {0} -> {1}", Pedido(1), BitConverter.ToString(Respuesta))
            Catch ex As System.IO.IOException
                ' The client went away or sent nothing.
            End Try
        End Using
    End Sub

    Private Function Trama(ByVal Contador As Byte) As Byte()
        Dim Milesimas = CInt(Decimal.Round(Peso * 1000D))
        Dim T As New List(Of Byte) From {2, Contador, 0, CByte(AscW("P"c)), 0, 0,
            CByte((Milesimas >> 24) And &HFF), CByte((Milesimas >> 16) And &HFF), CByte((Milesimas >> 8) And &HFF), CByte(Milesimas And &HFF),
            0, If(Inestable, CByte(2), CByte(0)), If(PesoErroneo, CByte(&H40), CByte(0))}
        Dim Suma As Byte = 0
        For I = 1 To T.Count - 1
            Suma = Suma Xor T(I)
        Next
        T.Add(Suma)
        T.Add(3)
        Return T.ToArray()
    End Function
End Class

Module Programa
    Sub Main(ByVal Args() As String)
        Dim Bascula As New Visor(If(Args.Length > 0, CInt(Args(0)), 1024))
        Bascula.Ajustar(String.Join(" ", Args.Skip(1)))
        Console.WriteLine("Visor Dibal (stand-in) en 127.0.0.1:{0}; escriba un peso en kg, I, E o S", Bascula.Puerto)
        Do
            Dim Linea = Console.ReadLine()
            If Linea Is Nothing Then
                System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
            End If
            Bascula.Ajustar(Linea)
            Console.WriteLine("peso {0} kg{1}{2}", Bascula.Peso, If(Bascula.Inestable, ", inestable", ""), If(Bascula.PesoErroneo, ", error", ""))
        Loop
    End Sub
End Module
