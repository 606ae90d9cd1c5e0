' Stand-in for the SnmpSharpNet library, which no package registry here serves: a small SNMP v1/v2c
' client over UDP with only the members that CalneTia's __Snmp calls, written from those calls. Get,
' GetNext and GetBulk go to the agent as real requests and come back decoded; SNMP v3 (security) is not
' spoken, so a v3 request gets no result. A host may carry its UDP port as "host:port" (161 by default).
Imports System.Net
Imports System.Net.Sockets

Public Enum SnmpVersion
    Ver1 = 0
    Ver2 = 1
    Ver3 = 3
End Enum

Public Enum PduType As Byte
    [Get] = &HA0
    GetNext = &HA1
    Response = &HA2
    GetBulk = &HA5
End Enum

Public Module SnmpConstants
    Public Function GetTypeName(ByVal Tipo As Byte) As String
        Select Case Tipo
            Case 2 : Return "Integer32"
            Case 4 : Return "OctetString"
            Case 5 : Return "Null"
            Case 6 : Return "ObjectId"
            Case &H40 : Return "IPAddress"
            Case &H41 : Return "Counter32"
            Case &H42 : Return "Gauge32"
            Case &H43 : Return "TimeTicks"
            Case &H44 : Return "Opaque"
            Case &H46 : Return "Counter64"
            Case &H80 : Return "NoSuchObject"
            Case &H81 : Return "NoSuchInstance"
            Case &H82 : Return "EndOfMibView"
        End Select
        Return "Unknown"
    End Function
End Module

''' <summary>An object identifier, "1.3.6.1.2.1.1.1.0".</summary>
Public Class Oid
    Friend ReadOnly Partes() As UInteger

    Public Sub New(ByVal Texto As String)
        Partes = Texto.Trim().TrimStart("."c).Split("."c).Select(Function(S) UInteger.Parse(S)).ToArray()
    End Sub

    Friend Sub New(ByVal Partes() As UInteger)
        Me.Partes = Partes
    End Sub

    ''' <summary>True when O lies below this OID in the tree.</summary>
    Public Function IsRootOf(ByVal O As Oid) As Boolean
        Return O.Partes.Length > Partes.Length AndAlso O.Partes.Take(Partes.Length).SequenceEqual(Partes)
    End Function

    Public Overrides Function ToString() As String
        Return String.Join(".", Partes)
    End Function

    Public Overrides Function Equals(ByVal Otro As Object) As Boolean
        Return TypeOf Otro Is Oid AndAlso CType(Otro, Oid).Partes.SequenceEqual(Partes)
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return ToString().GetHashCode()
    End Function
End Class

''' <summary>A value as it came on the wire: its BER type and content.</summary>
Public Class AsnType
    Public ReadOnly Property Type As Byte
    Friend ReadOnly Datos() As Byte

    Friend Sub New(ByVal Tipo As Byte, ByVal Datos() As Byte)
        Type = Tipo
        Me.Datos = Datos
    End Sub

    Public Overrides Function ToString() As String
        Select Case Type
            Case 2 : Return Ber.ValorEntero(Datos, True).ToString()
            Case &H41, &H42, &H43, &H46 : Return Ber.ValorEntero(Datos, False).ToString()
            Case 4
                If Datos.All(Function(B) B >= 32 OrElse B = 9 OrElse B = 10 OrElse B = 13) Then Return System.Text.Encoding.UTF8.GetString(Datos)
                Return BitConverter.ToString(Datos).Replace("-", " ")
            Case 6 : Return Ber.DecodificarOid(Datos).ToString()
            Case &H40 : Return String.Join(".", Datos)
        End Select
        Return GetTypeName(Type)
    End Function
End Class

Public Class OctetString
    Inherits AsnType
    Public Sub New(ByVal Texto As String)
        MyBase.New(4, System.Text.Encoding.UTF8.GetBytes(Texto))
    End Sub
End Class

''' <summary>A variable binding: an OID and its value.</summary>
Public Class Vb
    Public ReadOnly Property Oid As Oid
    Public ReadOnly Property Value As AsnType

    Friend Sub New(ByVal O As Oid, ByVal Valor As AsnType)
        Oid = O
        Value = Valor
    End Sub
End Class

Public Class VbCollection
    Implements IEnumerable(Of Vb)
    Private ReadOnly _Lista As New List(Of Vb)

    ''' <summary>Adds an OID to ask for (its value Null).</summary>
    Public Sub Add(ByVal O As String)
        _Lista.Add(New Vb(New Oid(O), New AsnType(5, {})))
    End Sub

    Friend Sub Add(ByVal V As Vb)
        _Lista.Add(V)
    End Sub

    Default Public ReadOnly Property Item(ByVal I As Integer) As Vb
        Get
            Return _Lista(I)
        End Get
    End Property

    Friend ReadOnly Property Count As Integer
        Get
            Return _Lista.Count
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator(Of Vb) Implements IEnumerable(Of Vb).GetEnumerator
        Return _Lista.GetEnumerator()
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function
End Class

Public Class Pdu
    Public ReadOnly Property VbList As New VbCollection
    Friend Property Type As PduType
    Friend Property RequestId As Integer
    ''' <summary>Error status of a response (non-repeaters in a GetBulk request).</summary>
    Public Property ErrorStatus As Integer
    ''' <summary>Error index of a response (max-repetitions in a GetBulk request).</summary>
    Public Property ErrorIndex As Integer

    Public Sub New(ByVal Tipo As PduType)
        Type = Tipo
    End Sub
End Class

Public Class SnmpPacket
    Public ReadOnly Property Pdu As Pdu

    Friend Sub New(ByVal Pdu As Pdu)
        Me.Pdu = Pdu
    End Sub
End Class

''' <summary>A reply to a version 1 request.</summary>
Public Class SnmpV1Packet
    Inherits SnmpPacket
    Friend Sub New(ByVal Pdu As Pdu)
        MyBase.New(Pdu)
    End Sub
End Class

Public Class AgentParameters
    Friend ReadOnly Comunidad As String
    Public Property Version As SnmpVersion = SnmpVersion.Ver1

    Public Sub New(ByVal Comunidad As OctetString)
        Me.Comunidad = Comunidad.ToString()
    End Sub
End Class

Public Class IpAddress
    Private ReadOnly _Ip As System.Net.IPAddress

    ''' <summary>An address in dotted form or a host name.</summary>
    Public Sub New(ByVal Texto As String)
        If Not System.Net.IPAddress.TryParse(Texto, _Ip) Then
            _Ip = Dns.GetHostAddresses(Texto).First(Function(A) A.AddressFamily = AddressFamily.InterNetwork)
        End If
    End Sub

    Public Shared Widening Operator CType(ByVal A As IpAddress) As System.Net.IPAddress
        Return A._Ip
    End Operator
End Class

''' <summary>An agent at an address and UDP port; each request waits Timeout ms, and is sent again Retry times.</summary>
Public Class UdpTarget
    Private ReadOnly _Destino As IPEndPoint
    Private ReadOnly _Timeout As Integer
    Private ReadOnly _Reintentos As Integer
    Private ReadOnly _Udp As UdpClient
    Private Shared ReadOnly _Azar As New Random

    Public Sub New(ByVal Agente As System.Net.IPAddress, ByVal Puerto As Integer, ByVal Timeout As Integer, ByVal Retry As Integer)
        _Destino = New IPEndPoint(Agente, Puerto)
        _Timeout = Timeout
        _Reintentos = Retry
        _Udp = New UdpClient(Agente.AddressFamily)
        _Udp.Client.ReceiveTimeout = Timeout
    End Sub

    ''' <summary>Sends the PDU and returns the agent's reply; Nothing when none came.</summary>
    Public Function Request(ByVal Pdu As Pdu, ByVal Parametros As AgentParameters) As SnmpPacket
        SyncLock _Azar
            Pdu.RequestId = _Azar.Next(1, Integer.MaxValue)
        End SyncLock
        Dim Datos = Ber.Codificar(Parametros.Version, Parametros.Comunidad, Pdu)
        For Intento = 0 To _Reintentos
            _Udp.Send(Datos, Datos.Length, _Destino)
            Try
                Do
                    Dim Origen As IPEndPoint = Nothing
                    Dim Version As Integer, Comunidad As String = Nothing
                    Dim Respuesta = Ber.Decodificar(_Udp.Receive(Origen), Version, Comunidad)
                    If Respuesta IsNot Nothing AndAlso Respuesta.Type = PduType.Response AndAlso Respuesta.RequestId = Pdu.RequestId Then
                        Return If(Version = 0, New SnmpV1Packet(Respuesta), New SnmpPacket(Respuesta))
                    End If
                Loop
            Catch ex As SocketException
                ' No reply in time: send again.
            End Try
        Next
        Return Nothing
    End Function

    Public Sub Close()
        _Udp.Close()
    End Sub
End Class

''' <summary>Get, GetNext and GetBulk in one call each, against host[:port] with a community.</summary>
Public Class SimpleSnmp
    Private ReadOnly _Ip As System.Net.IPAddress
    Private ReadOnly _Puerto As Integer = 161
    Private ReadOnly _Comunidad As String
    Public Property NonRepeaters As Integer
    Public Property MaxRepetitions As Integer = 10

    Public Sub New(ByVal Host As String, ByVal Comunidad As String)
        _Comunidad = If(Comunidad, "")
        Host = If(Host, "").Trim()
        Dim Dos = Host.LastIndexOf(":"c)
        If Dos > 0 AndAlso Host.IndexOf(":"c) = Dos Then
            If Not Integer.TryParse(Host.Substring(Dos + 1), _Puerto) Then Return
            Host = Host.Substring(0, Dos)
        End If
        Try
            If Host <> "" Then _Ip = CType(New IpAddress(Host), System.Net.IPAddress)
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is InvalidOperationException
            ' An unknown host leaves the object not Valid.
        End Try
    End Sub

    Public ReadOnly Property Valid As Boolean
        Get
            Return _Ip IsNot Nothing AndAlso _Comunidad <> ""
        End Get
    End Property

    Public Function [Get](ByVal Version As SnmpVersion, ByVal Oids() As String) As Dictionary(Of Oid, AsnType)
        Return Pedir(Version, PduType.Get, Oids, 0, 0)
    End Function

    Public Function GetNext(ByVal Version As SnmpVersion, ByVal Oids() As String) As Dictionary(Of Oid, AsnType)
        Return Pedir(Version, PduType.GetNext, Oids, 0, 0)
    End Function

    ''' <summary>A GetBulk request (SNMP v2c) with NonRepeaters and MaxRepetitions.</summary>
    Public Function GetBulk(ByVal Oids() As String) As Dictionary(Of Oid, AsnType)
        Return Pedir(SnmpVersion.Ver2, PduType.GetBulk, Oids, NonRepeaters, MaxRepetitions)
    End Function

    ''' <summary>The values the agent returned, in its order; Nothing on no reply, an error reply or v3.</summary>
    Private Function Pedir(ByVal Version As SnmpVersion, ByVal Tipo As PduType, ByVal Oids() As String, ByVal E1 As Integer, ByVal E2 As Integer) As Dictionary(Of Oid, AsnType)
        If Not Valid OrElse Version = SnmpVersion.Ver3 Then Return Nothing
        Dim Pdu As New Pdu(Tipo) With {.ErrorStatus = E1, .ErrorIndex = E2}
        For Each O In Oids
            Pdu.VbList.Add(O)
        Next
        Dim Destino As New UdpTarget(_Ip, _Puerto, 2000, 1)
        Dim Respuesta As SnmpPacket
        Try
            Respuesta = Destino.Request(Pdu, New AgentParameters(New OctetString(_Comunidad)) With {.Version = Version})
        Finally
            Destino.Close()
        End Try
        If Respuesta Is Nothing OrElse Respuesta.Pdu.ErrorStatus <> 0 Then Return Nothing
        Dim Valores As New Dictionary(Of Oid, AsnType)
        For Each V In Respuesta.Pdu.VbList
            Valores(V.Oid) = V.Value
        Next
        Return Valores
    End Function
End Class
