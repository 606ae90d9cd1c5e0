' Runs a TCP round trip on loopback. AgenteEscucha listens on a port the system picks and raises
' TextoRecibido with the text it decoded. ClienteTcp.sh_EnviarDatos turns "@<n>" codes into
' characters, sends the message and returns the reply set by the handler. The second test sends to
' a port that was just released.
Imports System.Text
Imports StrL.Utils.TcpIp

' 003 StrDibal asks a scale for its weight through ClienteTcp; 027 listens to the line
' controller with AgenteEscucha and answers on the same connection.
Public Class TcpIpTests

    <Fact>
    Public Sub ElClienteEnviaCodigosYRecibeLaRespuestaDelAgente()
        Dim recibido As String = Nothing
        Dim agente As New AgenteEscucha
        AddHandler agente.TextoRecibido, Sub(t)
                                             recibido = t
                                             ' Setting Respuesta inside the event is what the
                                             ' agent sends back on the same connection. "OK3"
                                             ' counts the three characters received.
                                             agente.Respuesta = "@<6>OK" & t.Length
                                         End Sub
        Dim m As String = ""
        ' Port 0 lets the system choose a free port, which Puerto then reports.
        Assert.True(agente.IniciarEscucha("127.0.0.1", 0, "", "", 5, m), m)
        Try
            Dim respuesta As String = "", ini As String = "", fin As String = "", ok As Boolean
            Assert.True(ClienteTcp.sh_EnviarDatos("STR", "127.0.0.1", agente.Puerto, "@<2>P@<3>", 3, "@<", ">", respuesta, ini, fin, ok))
            Assert.True(ok)
            Assert.Equal(ChrW(2) & "P" & ChrW(3), recibido)
            Assert.Equal(ChrW(6) & "OK3", respuesta)
        Finally
            agente.DetenerEscucha()
        End Try
    End Sub

    <Fact>
    Public Sub SinServidorNoHayRespuesta()
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        ' The port is freed straight away, so nothing is listening when the client connects.
        Dim puerto = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim respuesta As String = "x", ini As String = "", fin As String = ""
        Assert.False(ClienteTcp.sh_EnviarDatos("STR", "127.0.0.1", puerto, "P", 1, "@<", ">", respuesta, ini, fin, False))
        Assert.Equal("", respuesta)
        ' On failure respuesta is emptied and fin carries a message.
        Assert.NotEqual("", fin)
    End Sub
End Class
