' Stand-in for the Modbus TCP master library that StrModbusTcp (010) and StrTrazabilidad (027) call;
' no package registry here serves one. A small working master written from those callers: one TCP
' connection, the MBAP header, function 3 (read holding registers) and function 16 (write multiple
' registers). Each request waits for its reply on the caller's thread and hands it to OnResponseData;
' a Modbus exception reply, a missing connection or a silent device raises an error.
Namespace StrModbusTcp.ModbusTCP
    Public Class Master
        Public Delegate Sub ResponseData(ID As UShort, unit As Byte, [function] As Byte, values() As Byte)
        ''' <summary>The reply's data: for function 3 the registers' bytes as sent (high byte first),
        ''' for function 16 the start address and register count.</summary>
        Public Event OnResponseData As ResponseData

        Private _Cliente As System.Net.Sockets.TcpClient
        Private _Flujo As System.Net.Sockets.NetworkStream

        Public Sub connect(ip As String, port As UShort)
            disconnect()
            Dim Cliente As New System.Net.Sockets.TcpClient()
            Cliente.ReceiveTimeout = 3000
            Cliente.Connect(ip, port)
            _Cliente = Cliente
            _Flujo = Cliente.GetStream()
        End Sub

        Public Sub disconnect()
            If _Cliente IsNot Nothing Then _Cliente.Close()
            _Cliente = Nothing
            _Flujo = Nothing
        End Sub

        Public Sub ReadHoldingRegister(id As UShort, unit As Byte, startAddress As UShort, numInputs As Byte)
            Dim Respuesta = Pedir(id, unit, {3, Alto(startAddress), Bajo(startAddress), 0, numInputs})
            ' The first byte is the byte count; the registers follow.
            RaiseEvent OnResponseData(id, unit, 3, Respuesta.Skip(1).ToArray())
        End Sub

        Public Sub WriteMultipleRegister(id As UShort, unit As Byte, startAddress As UShort, values() As Byte)
            Dim Registros = values.Length \ 2
            Dim Pdu As New List(Of Byte) From {16, Alto(startAddress), Bajo(startAddress), 0, CByte(Registros), CByte(Registros * 2)}
            Pdu.AddRange(values.Take(Registros * 2))
            Dim Respuesta = Pedir(id, unit, Pdu.ToArray())
            RaiseEvent OnResponseData(id, unit, 16, Respuesta)
        End Sub

        ''' <summary>Sends one request (MBAP header: transaction id, protocol 0, length, unit) and
        ''' returns the reply's data after the function code.</summary>
        Private Function Pedir(id As UShort, unit As Byte, pdu() As Byte) As Byte()
            If _Flujo Is Nothing Then Throw New InvalidOperationException("Modbus TCP: no conectado")
            Dim Trama As New List(Of Byte) From {Alto(id), Bajo(id), 0, 0, Alto(pdu.Length + 1), Bajo(pdu.Length + 1), unit}
            Trama.AddRange(pdu)
            _Flujo.Write(Trama.ToArray(), 0, Trama.Count)
            Dim Cabecera = Leer(7)
            Dim Respuesta = Leer(Cabecera(4) * 256 + Cabecera(5) - 1)
            If (Respuesta(0) And &H80) <> 0 Then
                Throw New Exception("Modbus TCP: excepción " & Respuesta(1).ToString & " en la función " & (Respuesta(0) And &H7F).ToString)
            End If
            Return Respuesta.Skip(1).ToArray()
        End Function

        Private Function Leer(cantidad As Integer) As Byte()
            Dim Datos(cantidad - 1) As Byte
            Dim Leidos = 0
            While Leidos < cantidad
                Dim n = _Flujo.Read(Datos, Leidos, cantidad - Leidos)
                If n = 0 Then Throw New System.IO.IOException("Modbus TCP: conexión cerrada por el equipo")
                Leidos += n
            End While
            Return Datos
        End Function

        Private Shared Function Alto(valor As Integer) As Byte
            Return CByte((valor >> 8) And &HFF)
        End Function

        Private Shared Function Bajo(valor As Integer) As Byte
            Return CByte(valor And &HFF)
        End Function
    End Class
End Namespace
