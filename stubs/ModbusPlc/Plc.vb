' Stand-in for the Modbus TCP PLC that StrModbusTcp drives (carcass classifier lanes, belt and strapping
' machine): a device, not rebuilt. It listens on 127.0.0.1, keeps the holding registers that function 16
' writes and answers function 3 reads from them; any other function gets exception 1, an address past
' the table exception 2. One register table serves every unit id. Start: ModbusPlc.exe [port] (502).
Public Class Plc
    Public ReadOnly Registros(65535) As UShort
    Public ReadOnly Puerto As Integer
    Private ReadOnly _Escucha As System.Net.Sockets.TcpListener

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
            Try
                Do
                    Dim Cabecera = Leer(Flujo, 7)
                    If Cabecera Is Nothing Then Exit Do
                    Dim Pdu = Leer(Flujo, Cabecera(4) * 256 + Cabecera(5) - 1)
                    If Pdu Is Nothing Then Exit Do
                    Dim Respuesta = Responder(Cabecera(6), Pdu)
                    Dim Trama As New List(Of Byte)(Cabecera.Take(4))
                    Trama.AddRange({CByte((Respuesta.Length + 1) >> 8), CByte((Respuesta.Length + 1) And &HFF), Cabecera(6)})
                    Trama.AddRange(Respuesta)
                    Flujo.Write(Trama.ToArray(), 0, Trama.Count)
                Loop
            Catch ex As System.IO.IOException
                ' The master went away.
            End Try
        End Using
    End Sub

    Private Function Responder(ByVal Unidad As Byte, ByVal Pdu() As Byte) As Byte()
        Dim Funcion = Pdu(0)
        If Funcion <> 3 AndAlso Funcion <> 16 Then Return {CByte(Funcion Or &H80), CByte(1)}
        Dim Direccion = Pdu(1) * 256 + Pdu(2)
        Dim Cantidad = Pdu(3) * 256 + Pdu(4)
        ' Only the address range is checked here; a Modbus server that follows the standard also
        ' answers exception 3 when the quantity lies outside 1..125 for function 3 or 1..123 for
        ' function 16, or when the byte count of function 16 is not twice the quantity. This stub
        ' ignores that byte count.
        If Direccion + Cantidad > Registros.Length Then Return {CByte(Funcion Or &H80), CByte(2)}
        SyncLock Registros
            If Funcion = 3 Then
                Dim Datos As New List(Of Byte) From {3, CByte(Cantidad * 2)}
                For I = Direccion To Direccion + Cantidad - 1
                    Datos.AddRange({CByte(Registros(I) >> 8), CByte(Registros(I) And &HFF)})
                Next
                Console.WriteLine("unidad {0}: leídos {1} registros desde {2}", Unidad, Cantidad, Direccion)
                Return Datos.ToArray()
            End If
            For I = 0 To Cantidad - 1
                Registros(Direccion + I) = CUShort(Pdu(6 + 2 * I) * 256 + Pdu(7 + 2 * I))
                Console.WriteLine("unidad {0}: registro {1} = 0x{2:X4}", Unidad, Direccion + I, Registros(Direccion + I))
            Next
            Return Pdu.Take(5).ToArray()
        End SyncLock
    End Function

    ''' <summary>Reads exactly that many bytes; Nothing when the master closes the connection.</summary>
    Private Shared Function Leer(ByVal Flujo As System.IO.Stream, ByVal Cantidad As Integer) As Byte()
        Dim Datos(Cantidad - 1) As Byte
        Dim Leidos = 0
        While Leidos < Cantidad
            Dim N = Flujo.Read(Datos, Leidos, Cantidad - Leidos)
            If N = 0 Then Return Nothing
            Leidos += N
        End While
        Return Datos
    End Function
End Class

Module Programa
    Sub Main(ByVal Args() As String)
        Dim Servidor As New Plc(If(Args.Length > 0, CInt(Args(0)), 502))
        Console.WriteLine("PLC Modbus TCP (stand-in) en 127.0.0.1:{0}", Servidor.Puerto)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
