' Stand-in for the SnmpSharpNet library: the BER coding of SNMP v1/v2c messages (RFC 1157, RFC 3416),
' shared with the agent stand-in (stubs/SnmpAgent).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SnmpAgent")>

''' <summary>
''' Encodes and decodes SNMP v1/v2c messages in BER. Codificar nests the version, community, PDU
''' header integers and variable bindings as type-length-value elements. Decodificar walks them back
''' through Leer, which checks each expected type and moves a shared position past it. Lengths take
''' one byte below 128, else a length-of-length byte. Integers are trimmed to minimal two's
''' complement. OIDs pack the first two arcs as 40·a+b and each arc in base-128 groups. Malformed
''' input makes Decodificar return Nothing.
''' </summary>
Friend Module Ber

    ''' <summary>A message: version, community and PDU.</summary>
    Friend Function Codificar(ByVal Version As Integer, ByVal Comunidad As String, ByVal Pdu As Pdu) As Byte()
        Dim Vbs As New List(Of Byte)
        For Each V As Vb In Pdu.VbList
            Vbs.AddRange(Tlv(&H30, Tlv(6, CodificarOid(V.Oid)).Concat(Tlv(V.Value.Type, V.Value.Datos))))
        Next
        Dim Cuerpo = Entero(Pdu.RequestId).Concat(Entero(Pdu.ErrorStatus)).Concat(Entero(Pdu.ErrorIndex)).Concat(Tlv(&H30, Vbs))
        Return Tlv(&H30, Entero(Version).Concat(Tlv(4, System.Text.Encoding.UTF8.GetBytes(Comunidad))).Concat(Tlv(Pdu.Type, Cuerpo))).ToArray()
    End Function

    ''' <summary>Reads a message; Nothing when it is not one.</summary>
    Friend Function Decodificar(ByVal Datos() As Byte, ByRef Version As Integer, ByRef Comunidad As String) As Pdu
        Try
            Dim P = 0
            Dim Mensaje = Leer(Datos, P, &H30)
            P = 0
            Version = CInt(LeerEntero(Mensaje, P))
            Comunidad = System.Text.Encoding.UTF8.GetString(Leer(Mensaje, P, 4))
            Dim Tipo = Mensaje(P)
            Dim Cuerpo = Leer(Mensaje, P, -1)
            P = 0
            Dim Pdu As New Pdu(CType(Tipo, PduType))
            Pdu.RequestId = CInt(LeerEntero(Cuerpo, P))
            Pdu.ErrorStatus = CInt(LeerEntero(Cuerpo, P))
            Pdu.ErrorIndex = CInt(LeerEntero(Cuerpo, P))
            Dim Lista = Leer(Cuerpo, P, &H30)
            P = 0
            While P < Lista.Length
                Dim Par = Leer(Lista, P, &H30)
                Dim Q = 0
                Dim O = DecodificarOid(Leer(Par, Q, 6))
                Dim T = Par(Q)
                Pdu.VbList.Add(New Vb(O, New AsnType(T, Leer(Par, Q, -1))))
            End While
            Return Pdu
        Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
            Return Nothing
        End Try
    End Function

    Friend Function Tlv(ByVal Tipo As Byte, ByVal Valor As IEnumerable(Of Byte)) As List(Of Byte)
        Dim V = Valor.ToArray()
        Dim R As New List(Of Byte) From {Tipo}
        If V.Length < 128 Then
            R.Add(CByte(V.Length))
        Else
            Dim L = BitConverter.GetBytes(V.Length).Reverse().SkipWhile(Function(B) B = 0).ToArray()
            R.Add(CByte(&H80 Or L.Length))
            R.AddRange(L)
        End If
        R.AddRange(V)
        Return R
    End Function

    ''' <summary>The content of the element at P, whose type must be Tipo (-1: any); P moves past it.</summary>
    Private Function Leer(ByVal Datos() As Byte, ByRef P As Integer, ByVal Tipo As Integer) As Byte()
        If Tipo >= 0 AndAlso Datos(P) <> Tipo Then Throw New FormatException("BER: tipo " & Datos(P))
        Dim L As Integer = Datos(P + 1)
        P += 2
        If L >= 128 Then
            Dim N = L And &H7F
            L = 0
            For I = 1 To N
                L = L * 256 + Datos(P)
                P += 1
            Next
        End If
        Dim R(L - 1) As Byte
        Array.Copy(Datos, P, R, 0, L)
        P += L
        Return R
    End Function

    Friend Function Entero(ByVal N As Long) As List(Of Byte)
        Dim B = BitConverter.GetBytes(N).Reverse().ToList()
        While B.Count > 1 AndAlso ((B(0) = 0 AndAlso B(1) < 128) OrElse (B(0) = 255 AndAlso B(1) >= 128))
            B.RemoveAt(0)
        End While
        Return Tlv(2, B)
    End Function

    Private Function LeerEntero(ByVal Datos() As Byte, ByRef P As Integer) As Long
        Return ValorEntero(Leer(Datos, P, 2), True)
    End Function

    ''' <summary>Big-endian integer of the content, signed (INTEGER) or not (counters, gauges, ticks).</summary>
    Friend Function ValorEntero(ByVal Datos() As Byte, ByVal ConSigno As Boolean) As Long
        Dim N As Long = If(ConSigno AndAlso Datos.Length > 0 AndAlso Datos(0) >= 128, -1, 0)
        For Each B In Datos
            N = (N << 8) Or B
        Next
        Return N
    End Function

    Friend Function CodificarOid(ByVal O As Oid) As Byte()
        Dim A = O.Partes
        If A.Length < 2 Then Throw New FormatException("OID incompleto: " & O.ToString)
        Dim R As New List(Of Byte)
        For I = 1 To A.Length - 1
            Dim V As ULong = If(I = 1, CULng(A(0)) * 40UL + A(1), A(I))
            Dim Grupo As New List(Of Byte) From {CByte(V And &H7FUL)}
            V >>= 7
            While V > 0
                Grupo.Insert(0, CByte((V And &H7FUL) Or &H80UL))
                V >>= 7
            End While
            R.AddRange(Grupo)
        Next
        Return R.ToArray()
    End Function

    Friend Function DecodificarOid(ByVal Datos() As Byte) As Oid
        Dim Partes As New List(Of UInteger)
        Dim V As ULong = 0
        For Each B In Datos
            V = (V << 7) Or CULng(B And &H7F)
            If B < 128 Then
                If Partes.Count = 0 Then
                    Partes.Add(CUInt(Math.Min(V \ 40UL, 2UL)))
                    Partes.Add(CUInt(V - Partes(0) * 40UL))
                Else
                    Partes.Add(CUInt(V))
                End If
                V = 0
            End If
        Next
        Return New Oid(Partes.ToArray())
    End Function

End Module
