' Runs the lane dialog FVias, the belt window FCinta and ModBusFlejado against a ModbusPlc.Plc,
' with the PLC's registers checked after each action. xUnit builds a new instance per test, so
' each test gets a fresh Plc and a fresh Master, connected in the constructor and torn down in
' Dispose. CerrandoAvisos runs a call that may block on a modal window while a 100 ms timer closes
' every FOk that appears and keeps its text. It then closes the window too, so tests can compare
' the texts shown.
Imports StrModbusTcp
Imports StrModbusTcp.ModbusTCP

' Each test runs 010's screens against the PLC stand-in on a free port, as 027 joins them:
' connect, test read, then FVias / FCinta / ModBusFlejado on that master.
Public Class ModbusTests
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the Plc take a free port, which is read back through Plc.Puerto when connecting.
    ''' </summary>
    Private ReadOnly Plc As New ModbusPlc.Plc(0)
    Private ReadOnly Master As New Master()

    Public Sub New()
        Master.connect("127.0.0.1", CUShort(Plc.Puerto))
        Master.ReadHoldingRegister(3, 1, 0, 32)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Master.disconnect()
        Plc.Parar()
    End Sub

    ''' <summary>Runs the action; each FOk that opens meanwhile is closed and its text kept. Once one
    ''' has gone, or after 10 s, the form that is still open is closed too.</summary>
    Private Shared Function CerrandoAvisos(ByVal Ventana As Form, ByVal Accion As Action) As List(Of String)
        Dim Textos As New List(Of String)
        Dim Inicio = Date.Now
        Using T As New Timer With {.Interval = 100}
            ' The tick comes from a Windows Forms timer, so it runs only while a message loop
            ' pumps, as inside the ShowDialog of Accion or a modal FOk.
            AddHandler T.Tick, Sub()
                                   Dim Avisos = Application.OpenForms.OfType(Of FOk)().ToList()
                                   For Each Aviso In Avisos
                                       Textos.Add(Aviso.Controls("LTexto").Text)
                                       Aviso.Close()
                                   Next
                                   ' The window is closed only once no FOk is left and one has
                                   ' been recorded or 10 s have passed, so a dialog that shows no
                                   ' FOk still ends.
                                   If Avisos.Count = 0 AndAlso Ventana IsNot Nothing AndAlso Ventana.Visible AndAlso (Textos.Count > 0 OrElse (Date.Now - Inicio).TotalSeconds > 10) Then Ventana.Close()
                               End Sub
            T.Start()
            Accion()
        End Using
        Return Textos
    End Function

    Private Shared Function Asignar(ByVal F As FVias) As List(Of String)
        Return CerrandoAvisos(F, Sub() F.ShowDialog())
    End Function

    Private Shared Function Control(ByVal F As Form, ByVal Nombre As String) As Control
        Return F.Controls.Find(Nombre, True)(0)
    End Function

    <Fact>
    Public Sub AsignaLaViaYSeLeeDelPlc()
        Dim F As New FVias(Master, 3, True)
        Assert.Equal({"VIA 3"}, Asignar(F))
        Assert.Equal(3, F.z_Via)
        ' Lane 3 maps to bit 2, so register 0 must read &H4.
        Assert.Equal(&H4US, Plc.Registros(0))
        Assert.Equal(1US, Plc.Registros(12))
        Dim Leido() As Byte = Nothing
        AddHandler Master.OnResponseData, Sub(id, unit, fn, values) Leido = values
        ' Reading register 0 through the master returns its value as two big-endian bytes, 0 and
        ' 4.
        Master.ReadHoldingRegister(99, 1, 0, 1)
        Assert.Equal(New Byte() {0, 4}, Leido)
    End Sub

    <Fact>
    Public Sub ArrancaYParaLaCintaYPideElFleje()
        Using F As New FCinta(Master)
            F.Show()
            CType(Control(F, "BArrancar"), Button).PerformClick()
            Assert.Equal(1US, Plc.Registros(ModBusFlejado.RegCinta))
            Assert.Equal("Cinta en marcha", Control(F, "LEstado").Text)
            CType(Control(F, "NFlejes"), NumericUpDown).Value = 2
            CType(Control(F, "BFlejar"), Button).PerformClick()
            ' Asking for 2 straps writes 3 to the strap register. Stopping then sets the belt
            ' register back to 0, and the status reports the count asked for.
            Assert.Equal(3US, Plc.Registros(ModBusFlejado.RegFleje))
            CType(Control(F, "BParar"), Button).PerformClick()
            Assert.Equal(0US, Plc.Registros(ModBusFlejado.RegCinta))
            Assert.Equal("Cinta parada" & vbCrLf & "Flejes pedidos: 2", Control(F, "LEstado").Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnaConexionRechazadaSeMuestraEnLaVentana()
        ' The port is freed before connecting, so the connection is refused, and FCinta given this
        ' unconnected master must show its state in red.
        Dim Libre As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        Libre.Start()
        Dim Puerto = CType(Libre.LocalEndpoint, System.Net.IPEndPoint).Port
        Libre.Stop()
        Dim SinPlc As New Master()
        Assert.Throws(Of System.Net.Sockets.SocketException)(Sub() SinPlc.connect("127.0.0.1", CUShort(Puerto)))
        Using F As New FCinta(SinPlc)
            F.Show()
            Assert.Equal(Color.Red, Control(F, "LEstado").BackColor)
            Assert.Equal("Modbus TCP: no conectado", Control(F, "LEstado").Text)
        End Using
    End Sub

    ' Lanes 1-8 go to register bits 0-7, lanes 9-13 to bits 8-12 and lane 14 to bit 14.
    <Theory>
    <InlineData(9, &H100)>
    <InlineData(14, &H4000)>
    Public Sub CadaViaMarcaSuBit(ByVal Via As Integer, ByVal Registro As Integer)
        Assert.Equal({"VIA " & Via}, Asignar(New FVias(Master, Via, True)))
        Assert.Equal(Registro, CInt(Plc.Registros(0)))
    End Sub

    <Fact>
    Public Sub UnaViaLlenaNoSeAsigna()
        ' Bits 4 and 13 are set. Lane 5 is refused, nothing is written to register 0, and the lane
        ' labels turn red for full lanes and green for free ones.
        Plc.Registros(2) = &H2010US   ' lanes 5 and 14 full
        Dim F As New FVias(Master, 5, True)
        Assert.Equal({"VIA 5 LLENA"}, Asignar(F))
        Assert.Equal(0, F.z_Via)
        Assert.Equal(0US, Plc.Registros(0))
        Assert.Equal(Color.Red, Control(F, "LVia14").BackColor)
        Assert.Equal(Color.Green, Control(F, "LVia13").BackColor)
    End Sub

    <Fact>
    Public Sub UnDialogoCerradoDejaDeLeerElPlc()
        Dim F As New FVias(Master, 3, True)
        Asignar(F)
        Plc.Registros(2) = 1US   ' lane 1 full
        ' Messages are pumped for 1.5 s after lane 1 is marked full. The closed dialog's label
        ' staying green shows that it no longer polls.
        Dim Hasta = Date.Now.AddSeconds(1.5)
        While Date.Now < Hasta
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Assert.Equal(Color.Green, Control(F, "LVia1").BackColor)
    End Sub

    <Fact>
    Public Sub ConVerOkElFlejeSeMuestra()
        ' With no window to close, the timer only closes the FOk that Flejar shows and keeps its
        ' text.
        Dim Textos = CerrandoAvisos(Nothing, Sub() Call New ModBusFlejado(Master).Flejar(4, True))
        Assert.Equal({"FLEJE 3"}, Textos)
        Assert.Equal(4US, Plc.Registros(ModBusFlejado.RegFleje))
    End Sub
End Class
