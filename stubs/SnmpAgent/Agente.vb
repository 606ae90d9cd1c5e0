' Stand-in for an SNMP agent, the network device whose values CalneTia reads: a device, not rebuilt. It
' listens on 127.0.0.1 (UDP, the port given), holds the values set on its command line and on its
' standard input as lines oid=value (a whole number goes out as INTEGER, anything else as OCTET STRING),
' and answers Get, GetNext and GetBulk of SNMP v1 and v2c for its community; another community gets no
' answer. Start: SnmpAgent.exe port community [oid=value ...].
Imports System.Net
Imports System.Net.Sockets
Imports SnmpSharpNet

Public Class Agente
    Public ReadOnly Puerto As Integer
    Private ReadOnly _Comunidad As String
    Private ReadOnly _Udp As UdpClient
    Private ReadOnly _Valores As New Dictionary(Of Oid, AsnType)

    Public Sub New(ByVal Puerto As Integer, ByVal Comunidad As String)
        _Comunidad = Comunidad
        _Udp = New UdpClient(New IPEndPoint(System.Net.IPAddress.Loopback, Puerto))
        Me.Puerto = CType(_Udp.Client.LocalEndPoint, IPEndPoint).Port
        Dim Hilo As New System.Threading.Thread(AddressOf Atender) With {.IsBackground = True}
        Hilo.Start()
    End Sub

    ''' <summary>Sets a value from a line oid=value.</summary>
    Public Sub Fijar(ByVal Linea As String)
        Dim Igual = Linea.IndexOf("="c)
        If Igual < 0 Then Throw New FormatException("Se esperaba oid=valor: " & Linea)
        Dim Texto = Linea.Substring(Igual + 1)
        Dim Numero As Integer
        Dim Valor = If(Integer.TryParse(Texto, Numero), New AsnType(2, Ber.Entero(Numero).Skip(2).ToArray()), New OctetString(Texto))
        SyncLock _Valores
            _Valores(New Oid(Linea.Substring(0, Igual))) = Valor
        End SyncLock
    End Sub

    Public Sub Parar()
        _Udp.Close()
    End Sub

    Private Sub Atender()
        Try
            Do
                Dim Origen As IPEndPoint = Nothing
                Dim Respuesta = Responder(_Udp.Receive(Origen))
                If Respuesta IsNot Nothing Then _Udp.Send(Respuesta, Respuesta.Length, Origen)
            Loop
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
            ' Stopped.
        End Try
    End Sub

    Private Function Responder(ByVal Datos() As Byte) As Byte()
        Dim Version As Integer, Comunidad As String = Nothing
        Dim Pedido = Ber.Decodificar(Datos, Version, Comunidad)
        If Pedido Is Nothing OrElse Version > 1 OrElse Comunidad <> _Comunidad Then Return Nothing
        If Pedido.Type = PduType.GetBulk AndAlso Version = 0 Then Return Nothing
        Dim Respuesta As New Pdu(PduType.Response) With {.RequestId = Pedido.RequestId}
        SyncLock _Valores
            For I = 0 To Pedido.VbList.Count - 1
                Dim O = Pedido.VbList(I).Oid
                Dim Veces = If(Pedido.Type <> PduType.GetBulk OrElse I < Pedido.ErrorStatus, 1, Math.Max(Pedido.ErrorIndex, 0))
                For Vez = 1 To Veces
                    If Pedido.Type <> PduType.Get Then O = Siguiente(O)
                    Dim Valor As AsnType = Nothing
                    If O IsNot Nothing AndAlso _Valores.TryGetValue(O, Valor) Then
                        Respuesta.VbList.Add(New Vb(O, Valor))
                        Console.WriteLine("{0} {1} = {2}", Pedido.Type, O, Valor)
                    ElseIf Version = 0 Then
                        ' v1: noSuchName, the request's bindings sent back.
                        Dim Errores As New Pdu(PduType.Response) With {.RequestId = Pedido.RequestId, .ErrorStatus = 2, .ErrorIndex = I + 1}
                        For Each V In Pedido.VbList
                            Errores.VbList.Add(V)
                        Next
                        Return Ber.Codificar(Version, Comunidad, Errores)
                    Else
                        Respuesta.VbList.Add(New Vb(If(O, Pedido.VbList(I).Oid), New AsnType(If(Pedido.Type = PduType.Get, &H80, &H82), {})))
                        Exit For
                    End If
                Next
            Next
        End SyncLock
        Return Ber.Codificar(Version, Comunidad, Respuesta)
    End Function

    ''' <summary>The first OID after O that has a value; Nothing past the last.</summary>
    Private Function Siguiente(ByVal O As Oid) As Oid
        Return _Valores.Keys.Where(Function(K) Comparar(K, O) > 0).OrderBy(Function(K) K, Comparer(Of Oid).Create(AddressOf Comparar)).FirstOrDefault()
    End Function

    Private Shared Function Comparar(ByVal A As Oid, ByVal B As Oid) As Integer
        For I = 0 To Math.Min(A.Partes.Length, B.Partes.Length) - 1
            If A.Partes(I) <> B.Partes(I) Then Return A.Partes(I).CompareTo(B.Partes(I))
        Next
        Return A.Partes.Length.CompareTo(B.Partes.Length)
    End Function
End Class

Module Programa
    Sub Main(ByVal Args() As String)
        If Args.Length < 2 Then
            Console.WriteLine("SnmpAgent.exe puerto comunidad [oid=valor ...]")
            Environment.Exit(1)
        End If
        Dim Servidor As New Agente(CInt(Args(0)), Args(1))
        For Each A In Args.Skip(2)
            Servidor.Fijar(A)
        Next
        Console.WriteLine("Agente SNMP (stand-in) en 127.0.0.1:{0}, comunidad {1}", Servidor.Puerto, Args(1))
        Dim Linea = Console.ReadLine()
        While Linea IsNot Nothing
            If Linea.Trim() <> "" Then Servidor.Fijar(Linea.Trim())
            Linea = Console.ReadLine()
        End While
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
