' Polls a networked scale for its weight over TCP. SolicitarPeso builds a framed request carrying
' Contador and an XOR checksum, sends it through the TCP client helper and decodes the reply into
' an EvdebexPeso. Contador is state shared across calls: each call sends it and then advances it,
' wrapping after 255.
Option Explicit On
Option Strict On

Imports StrExtensiones.Extensiones

Public Class VisorDibal
    Public Enum TipoConexion As Integer
        Ethernet
        Serie
    End Enum

    Public Property IP As String
    Public Property Puerto As Integer
    Public Property Contador As Integer

    Public Structure EvdebexPeso
        Dim Valor As Decimal
        Dim Respuesta As String
        Dim PesoErroneo As Boolean
        Dim Negativo As Boolean
        Dim Inestable As Boolean
    End Structure

    Public Function SolicitarPeso() As EvdebexPeso
        Dim i_mensaje As String
        Dim i_bytespregunta As Integer
        Dim i_respuesta As String
        Dim i_textoerror As String
        Dim i_puertodisponible As String
        Dim i_exito As Boolean
        ' The checksum on the next line is computed over this whole prefix, so the prefix must be
        ' complete first.
        i_mensaje = "@<2>" & Chr(Contador) & vbNullChar & "P"
        i_mensaje = i_mensaje & i_mensaje.STR_XOR_CheckSum() & "@<3>"
        i_bytespregunta = 3
        i_respuesta = ""
        i_textoerror = ""
        i_puertodisponible = ""
        i_exito = False
        ' This call has already sent the old value, so at 255 it sends Chr(255) and the next call
        ' sends Chr(0).
        Contador += 1
        If Contador > 255 Then Contador = 0
        If StrL.Utils.TcpIp.ClienteTcp.sh_EnviarDatos("STR", Me.IP, Me.Puerto, i_mensaje, i_bytespregunta, "@<", ">", i_respuesta, i_textoerror, i_puertodisponible, i_exito) Then
            If i_puertodisponible <> "" Then
            End If
            If String.IsNullOrWhiteSpace(i_respuesta) Then
                ' An empty EvdebexPeso looks like a stable zero weight; only Respuesta being Nothing
                ' tells it apart.
                Return New EvdebexPeso
            Else
                ' Characters 6 to 9 are read as a big-endian four-byte value; a reply shorter than
                ' 13 characters makes Substring throw here or below.
                Dim i_b1 As Byte = CByte(Asc(i_respuesta.Substring(6, 1)))
                Dim i_b2 As Byte = CByte(Asc(i_respuesta.Substring(7, 1)))
                Dim i_b3 As Byte = CByte(Asc(i_respuesta.Substring(8, 1)))
                Dim i_b4 As Byte = CByte(Asc(i_respuesta.Substring(9, 1)))

                Dim i_h1 As String = Hex(i_b1)
                Dim i_h2 As String = Hex(i_b2)
                Dim i_h3 As String = Hex(i_b3)
                Dim i_h4 As String = Hex(i_b4)
                ' Two-digit padding keeps the bytes aligned, so byte 04 does not shrink to 4.
                If i_h1.Length = 1 Then i_h1 = "0" & i_h1
                If i_h2.Length = 1 Then i_h2 = "0" & i_h2
                If i_h3.Length = 1 Then i_h3 = "0" & i_h3
                If i_h4.Length = 1 Then i_h4 = "0" & i_h4

                Dim i_valorhex As String = "&H" & i_h1 & i_h2 & i_h3 & i_h4
                Dim i_peso As New EvdebexPeso
                ' Example: bytes 00 00 04 D2 give &H000004D2 = 1234, and dividing by 1000 gives
                ' 1.234.
                i_peso.Valor = CDec(CInt(i_valorhex) / 1000)

                Dim i_bb1 As Byte = CByte(Asc(i_respuesta.Substring(10, 1)))
                Dim i_bb2 As Byte = CByte(Asc(i_respuesta.Substring(11, 1)))
                Dim i_bb3 As Byte = CByte(Asc(i_respuesta.Substring(12, 1)))

                ' BitArray counts from the lowest bit of i_bb1, so index 9 is bit 1 of i_bb2 and
                ' index 22 is bit 6 of i_bb3.
                Dim i_bits As New System.Collections.BitArray(New Byte() {i_bb1, i_bb2, i_bb3})

                i_peso.Inestable = i_bits.Item(9)
                i_peso.PesoErroneo = i_bits.Item(22)

                i_peso.Respuesta = i_respuesta
                Return i_peso
            End If
        Else
            Return New EvdebexPeso
        End If
    End Function

    Public Sub New(DireccionIp As String, NumeroPuerto As Integer)
        IP = DireccionIp
        Puerto = NumeroPuerto
        Contador = 0
    End Sub

End Class
