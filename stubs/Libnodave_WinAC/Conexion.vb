' Stand-in for the Libnodave_WinAC library (Siemens S7 PLC access over libnodave). The real
' library speaks ISO-on-TCP to the PLC; this one speaks a plain line protocol to the PLC
' stand-in (stubs/S7Plc), one request a line:
'   R <db> <byte> <length>   -> the integer at DB<db>.<byte> (length 1, 2 or 4 bytes)
'   B <db> <byte> <bit>      -> 0 or 1
'   W <db> <byte> <length> <value>, X <db> <byte> <bit> <0|1> -> OK
Imports System.IO
Imports System.Net.Sockets

Namespace Libnodave_WinAC
    Public Class __Conexion
        Public ReadOnly Property Nombre As String
        Public ReadOnly Property IP As String
        Public ReadOnly Property Puerto As Integer
        Public ReadOnly Property Rack As Integer
        Public ReadOnly Property Slot As Integer
        Private _cliente As TcpClient
        Private _lector As StreamReader
        Private _escritor As StreamWriter

        Public Sub New(nombre As String, ip As String, puerto As Integer, rack As Integer, slot As Integer)
            Me.Nombre = nombre
            Me.IP = ip
            Me.Puerto = If(puerto = 0, 102, puerto)
            ' Rack and Slot are only stored here and never sent, whereas a connection to an S7 PLC
            ' over ISO-on-TCP uses them to choose the CPU it talks to.
            Me.Rack = rack
            Me.Slot = slot
        End Sub

        Public ReadOnly Property Conectado As Boolean
            Get
                Return _cliente IsNot Nothing AndAlso _cliente.Connected
            End Get
        End Property

        Public Function Conectar() As Boolean
            If Conectado Then Return True
            Try
                _cliente = New TcpClient With {.ReceiveTimeout = 3000, .SendTimeout = 3000}
                _cliente.Connect(IP, Puerto)
                Dim s = _cliente.GetStream()
                _lector = New StreamReader(s)
                _escritor = New StreamWriter(s) With {.AutoFlush = True, .NewLine = vbLf}
                Return True
            Catch
                Desconectar()
                Return False
            End Try
        End Function

        Public Sub Desconectar()
            If _cliente IsNot Nothing Then _cliente.Close()
            _cliente = Nothing
        End Sub

        Private Function Pedir(linea As String) As String
            If Not Conectar() Then Throw New IOException("Sin conexión con el PLC " & IP & ":" & Puerto)
            SyncLock Me
                _escritor.WriteLine(linea)
                Dim r = _lector.ReadLine()
                If r Is Nothing Then Desconectar() : Throw New IOException("El PLC cerró la conexión")
                If r.StartsWith("ERR") Then Throw New IOException(r)
                Return r
            End SyncLock
        End Function

        Public Function LeerEntero(db As Integer, direccion As Integer, longitud As Integer) As Integer
            Return CInt(Pedir($"R {db} {direccion} {longitud}"))
        End Function

        Public Function LeerBit(db As Integer, direccion As Integer, bit As Integer) As Boolean
            Return Pedir($"B {db} {direccion} {bit}") = "1"
        End Function

        Public Function EscribirEntero(db As Integer, direccion As Integer, longitud As Integer, valor As Integer) As Boolean
            Return Pedir($"W {db} {direccion} {longitud} {valor}") = "OK"
        End Function

        Public Function EscribirBit(db As Integer, direccion As Integer, bit As Integer, valor As Boolean) As Boolean
            Return Pedir($"X {db} {direccion} {bit} {If(valor, 1, 0)}") = "OK"
        End Function

        ''' <summary>Reads a variable: its integer, or its bit as Boolean.</summary>
        Public Function Leer(v As __Variable) As Object
            If v.Tipo = __Variable.TiposDato.Bit Then Return LeerBit(v.DB, v.Direccion, v.Longitud)
            Return LeerEntero(v.DB, v.Direccion, v.Longitud)
        End Function

        Public Function Escribir(v As __Variable, valor As Object) As Boolean
            If v.Tipo = __Variable.TiposDato.Bit Then Return EscribirBit(v.DB, v.Direccion, v.Longitud, CBool(valor))
            Return EscribirEntero(v.DB, v.Direccion, v.Longitud, CInt(valor))
        End Function
    End Class

    ''' <summary>A PLC variable: DB, byte address and length in bytes (for a Bit, the bit number).</summary>
    Public Class __Variable
        Public Enum TiposDato
            Bit
            Byte_
            Entero
            DobleEntero
        End Enum

        Public Property Nombre As String
        Public Property Descripcion As String
        Public Property DB As Integer
        Public Property Direccion As Integer
        Public Property Longitud As Integer
        Public Property Tipo As TiposDato
        Public Property Lectura As Boolean
        Public Property Escritura As Boolean
        Public Property Monitorizar As Boolean
        Public Property Formato As String
        Public Property Valor As Object

        Public Sub New(nombre As String, descripcion As String, db As Integer, direccion As Integer, longitud As Integer, tipo As TiposDato,
                       lectura As Boolean, escritura As Boolean, monitorizar As Boolean, formato As String)
            Me.Nombre = nombre : Me.Descripcion = descripcion : Me.DB = db : Me.Direccion = direccion
            Me.Longitud = longitud : Me.Tipo = tipo : Me.Lectura = lectura : Me.Escritura = escritura
            Me.Monitorizar = monitorizar : Me.Formato = formato
        End Sub
    End Class
End Namespace
