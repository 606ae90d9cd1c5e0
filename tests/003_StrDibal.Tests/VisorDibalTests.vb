Imports System.Net
Imports System.Net.Sockets
Imports StrDibal

' VisorDibal asks the Dibal display stand-in on a free port for its weight, as 028 and FDibal do.
Public Class VisorDibalTests
    Implements IDisposable

    Private ReadOnly Bascula As New DibalScale.Visor(0)
    Private ReadOnly Visor As New VisorDibal("127.0.0.1", Bascula.Puerto)

    Public Sub Dispose() Implements IDisposable.Dispose
        Bascula.Parar()
    End Sub

    <Fact>
    Public Sub LeePesoEstable()
        Bascula.Ajustar("12.345")
        Dim P = Visor.SolicitarPeso()
        Assert.Equal(12.345D, P.Valor)
        Assert.False(P.Inestable)
        Assert.False(P.PesoErroneo)
        Assert.Equal(15, P.Respuesta.Length)
    End Sub

    <Fact>
    Public Sub LeePesoInestable()
        Bascula.Ajustar("7.5 I")
        Dim P = Visor.SolicitarPeso()
        Assert.Equal(7.5D, P.Valor)
        Assert.True(P.Inestable)
        Assert.False(P.PesoErroneo)
    End Sub

    <Fact>
    Public Sub LeePesoErroneo()
        Bascula.Ajustar("1.2 E")
        Dim P = Visor.SolicitarPeso()
        Assert.True(P.PesoErroneo)
        Assert.False(P.Inestable)
    End Sub

    ' 33 kg is 00 00 80 E8: a byte from 80 to 9F must reach Asc unchanged.
    <Fact>
    Public Sub PesoConBytesAltos()
        Bascula.Ajustar("33")
        Assert.Equal(33D, Visor.SolicitarPeso().Valor)
    End Sub

    ' The request is STX, counter, NUL, "P", checksum, ETX, the counter one byte also above 7F;
    ' a display that closes without answering gives an empty reading.
    <Fact>
    Public Sub PeticionYSinRespuesta()
        Dim Escucha As New TcpListener(IPAddress.Loopback, 0)
        Escucha.Start()
        Dim Pedido(7) As Byte
        Dim Leidos = 0
        Dim Servidor = Threading.Tasks.Task.Run(
            Sub()
                Using C = Escucha.AcceptTcpClient()
                    Dim S = C.GetStream()
                    Do
                        Dim N = S.Read(Pedido, Leidos, Pedido.Length - Leidos)
                        Leidos += N
                        If N = 0 OrElse Leidos >= 6 Then Exit Do
                    Loop
                End Using
            End Sub)
        Dim V As New VisorDibal("127.0.0.1", CType(Escucha.LocalEndpoint, IPEndPoint).Port) With {.Contador = 128}
        Dim P = V.SolicitarPeso()
        Servidor.Wait()
        Escucha.Stop()
        Assert.Equal(6, Leidos)
        Assert.Equal(New Byte() {2, 128, 0, AscW("P"c)}, Pedido.Take(4).ToArray())
        Assert.Equal(3, Pedido(5))
        Assert.Equal(129, V.Contador)
        Assert.Null(P.Respuesta)
        Assert.Equal(0D, P.Valor)
    End Sub

    ' With no display listening the reading is empty, and the counter still advances, 255 to 0.
    <Fact>
    Public Sub SinVisor()
        Bascula.Parar()
        Visor.Contador = 255
        Dim P = Visor.SolicitarPeso()
        Assert.Null(P.Respuesta)
        Assert.Equal(0, Visor.Contador)
    End Sub
End Class
