' Stand-in for the Siemens S7 PLC that 027 reads and writes through Libnodave_WinAC: a device, not
' rebuilt. It listens on 127.0.0.1 and keeps the bytes of each data block (DB) written, in the PLC's
' order (most significant byte first). It takes the line protocol of the Libnodave_WinAC stand-in, one
' request a line: R db byte length (1, 2 or 4) -> the integer; B db byte bit -> 0 or 1;
' W db byte length value and X db byte bit 0|1 -> OK; anything else -> ERR and why.
' Start: S7Plc.exe [port] (102, the S7 port, which needs root).
Public Class Plc
    Private ReadOnly _Bloques As New Dictionary(Of Integer, Byte())
    Public ReadOnly Puerto As Integer
    Private ReadOnly _Escucha As System.Net.Sockets.TcpListener

    Public Sub New(ByVal Puerto As Integer)
        _Escucha = New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, Puerto)
        _Escucha.Start()
        Me.Puerto = CType(_Escucha.LocalEndpoint, System.Net.IPEndPoint).Port
        Dim Hilo As New System.Threading.Thread(AddressOf Aceptar) With {.IsBackground = True}
        Hilo.Start()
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
            Dim Flujo = Cliente.GetStream()
            Dim Lector As New IO.StreamReader(Flujo)
            Dim Escritor As New IO.StreamWriter(Flujo) With {.AutoFlush = True, .NewLine = vbLf}
            Try
                Do
                    Dim Linea = Lector.ReadLine()
                    If Linea Is Nothing Then Exit Do
                    SyncLock _Bloques
                        Escritor.WriteLine(Responder(Linea))
                    End SyncLock
                Loop
            Catch ex As IO.IOException
                ' The client went away.
            End Try
        End Using
    End Sub

    ''' <summary>The answer to one request line.</summary>
    Public Function Responder(ByVal Linea As String) As String
        Dim p = Linea.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        If p.Length < 4 Then Return "ERR petición no válida: " & Linea
        Dim n(p.Length - 2) As Integer
        For i = 1 To p.Length - 1
            If Not Integer.TryParse(p(i), n(i - 1)) Then Return "ERR número no válido: " & p(i)
        Next
        If n(0) < 0 OrElse n(1) < 0 OrElse n(1) > 65531 Then Return "ERR petición no válida: " & Linea
        If Not _Bloques.ContainsKey(n(0)) Then _Bloques(n(0)) = New Byte(65535) {}
        Dim Bloque = _Bloques(n(0))
        Select Case p(0).ToUpperInvariant() & p.Length
            Case "R4"
                If n(2) <> 1 AndAlso n(2) <> 2 AndAlso n(2) <> 4 Then Return "ERR longitud no válida: " & n(2)
                Dim Valor As Long = 0
                For i = 0 To n(2) - 1
                    Valor = (Valor << 8) Or Bloque(n(1) + i)
                Next
                ' Signed as the PLC's INT and DINT; a byte is unsigned.
                If n(2) = 2 AndAlso Valor > Short.MaxValue Then Valor -= 65536
                If n(2) = 4 AndAlso Valor > Integer.MaxValue Then Valor -= 4294967296L
                Return Valor.ToString()
            Case "B4"
                Return If((Bloque(n(1)) >> (n(2) And 7) And 1) = 1, "1", "0")
            Case "W5"
                If n(2) <> 1 AndAlso n(2) <> 2 AndAlso n(2) <> 4 Then Return "ERR longitud no válida: " & n(2)
                For i = n(2) - 1 To 0 Step -1
                    Bloque(n(1) + i) = CByte(n(3) And &HFF)
                    n(3) >>= 8
                Next
                Return "OK"
            Case "X5"
                If n(3) = 0 Then Bloque(n(1)) = CByte(Bloque(n(1)) And Not (1 << (n(2) And 7))) Else Bloque(n(1)) = CByte(Bloque(n(1)) Or (1 << (n(2) And 7)))
                Return "OK"
        End Select
        Return "ERR petición no válida: " & Linea
    End Function
End Class

Public Module Programa
    Public Sub Main(ByVal Args As String())
        Dim Plc As New Plc(If(Args.Length > 0, CInt(Args(0)), 102))
        Console.WriteLine("PLC S7 en 127.0.0.1:{0}", Plc.Puerto)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
