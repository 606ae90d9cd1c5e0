''' <summary>One test a job: create the inventory, add a zone, network and device, read a device's SNMP value into it, list them, a wrong password.</summary>
Public Class TrabajosTests

    ''' <summary>
    ''' A new file shows the prompt and FListaMensajes on opening, as an outdated one does. It also
    ''' gets the tables and version and is held in a SQLite connection.
    ''' </summary>
    <Fact>
    Public Sub CreaElInventarioProtegidoConSusTablas()
        Dim archivo = NuevoArchivo()
        Dim vistos As New List(Of String)
        Dim s = Abrir(archivo, Clave, vistos)
        Assert.NotNull(s.DbCnx)
        Assert.Equal({"XF_Inputbox", "FListaMensajes"}, vistos)
        Assert.Equal(GetType(__SnmpDb).Assembly.GetName.Version.ToString, s.Version())
        For Each tabla In {"T_Empresas", "T_Zonas", "T_Redes", "T_Dispositivos", "T_SNMP", "T_Paneles", "T_Controles", "T_Propiedades", "UT_Listados"}
            Assert.NotNull(s.db.DataTable("SELECT * FROM " & tabla))
        Next
        Assert.IsType(Of System.Data.SQLite.SQLiteConnection)(s.db.Conexion)
    End Sub

    ''' <summary>
    ''' The rows from Alta read back by key: DimeNombre gives Nombre, and the device row keeps its
    ''' zone, network and host with port.
    ''' </summary>
    <Fact>
    Public Sub DaDeAltaUnaZonaUnaRedYUnDispositivo()
        Dim s = Abrir(NuevoArchivo(), Clave)
        Alta(s, "127.0.0.1:1161")
        Assert.Equal("Sala de servidores", s.Zonas.DimeNombre("E1,D1,Z1"))
        Assert.Equal("127.0.0.0/8", s.Redes.ValorCampo_s("E1,D1,LAN", "Rango", False))
        Dim dr = s.Dispositivos.DataRow("E1,SW1", False)
        Assert.Equal("Z1", dr("Zona"))
        Assert.Equal("LAN", dr("Red"))
        Assert.Equal("127.0.0.1:1161", dr("SnmpHost"))
    End Sub

    ''' <summary>
    ''' In Valor, {Snmp:Nombre} becomes the SNMP sensor's Nombre, {SnmpValue} the device's reply and
    ''' {Snmp} 1 after a successful read. That read sets Ultimo_Ok and leaves Ultimo_Ko empty.
    ''' </summary>
    <Fact>
    Public Sub LeeElValorSnmpDeUnDispositivoEnSuPanel()
        Dim agente As New SnmpAgent.Agente(0, "public")
        Try
            agente.Fijar(OidTemp & "=27")
            Dim s = Abrir(NuevoArchivo(), Clave)
            Alta(s, "127.0.0.1:" & agente.Puerto)
            PanelSnmp(s, "'{Snmp:Nombre}: {SnmpValue} ({Snmp})'")
            Using f As New Form
                Assert.Equal(1, s.Controles.CargarControles(f, "P1", ""))
                Assert.Equal(1, s.Propiedades.CargarSensores(f, "P1"))
                Assert.Equal("Temperatura: 27 (1)", Ctl(f, "LTemp").Text)
            End Using
            Assert.NotEqual("", s.Propiedades.ValorCampo_s("P1,LTemp,Text", "Ultimo_Ok", False))
            Assert.Equal("", s.Propiedades.ValorCampo_s("P1,LTemp,Text", "Ultimo_Ko", False))
            ' A text reply with an apostrophe is shown as the device gave it.
            agente.Fijar(OidTemp & "=Muelle d'Alba")
            ' Dialogos closes any window the reload opens, so the form cannot stay blocked.
            Using f As New Form, d As New Dialogos
                s.Controles.CargarControles(f, "P1", "")
                Assert.Equal(1, s.Propiedades.CargarSensores(f, "P1"))
                Assert.Equal("Temperatura: Muelle d'Alba (1)", Ctl(f, "LTemp").Text)
            End Using
        Finally
            agente.Parar()
        End Try
    End Sub

    ''' <summary>
    ''' Each master opens its list form, whose grid holds the single row from Alta.
    ''' </summary>
    <Fact>
    Public Sub ListaZonasRedesYDispositivosEnSusPantallas()
        Dim s = Abrir(NuevoArchivo(), Clave)
        Alta(s)
        For Each m As NorsaNia.__Maestro In {s.Zonas, s.Redes, s.Dispositivos}
            Dim f As NorsaNia.FMaestro = m.WinForm_Maestro()
            Assert.True(f.CargarFormulario())
            Dim dt = f.StrGrid.DimeDT
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("E1", dt.Rows(0)("Empresa"))
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' With a wrong password only the prompt is shown, DbCnx and the table objects stay Nothing,
    ''' and even reading db throws.
    ''' </summary>
    <Fact>
    Public Sub UnaPasswordErroneaDejaElInventarioSinConexion()
        Dim archivo = NuevoArchivo()
        Abrir(archivo, Clave)
        Dim vistos As New List(Of String)
        Dim s = Abrir(archivo, "otra", vistos)
        Assert.Equal({"XF_Inputbox"}, vistos)
        Assert.Null(s.DbCnx)
        Assert.Null(s.Dispositivos)
        Assert.Throws(Of NullReferenceException)(Function() s.db)
    End Sub

    ''' <summary>
    ''' The whole text, semicolon and equals sign included, is the password, so its first part alone
    ''' does not open the file.
    ''' </summary>
    <Fact>
    Public Sub UnaPasswordConPuntoYComaSeUsaEntera()
        Dim archivo = NuevoArchivo()
        Assert.NotNull(Abrir(archivo, "uno;dos=tres").DbCnx)
        Assert.Null(Abrir(archivo, "uno").DbCnx)
        Assert.NotNull(Abrir(archivo, "uno;dos=tres").DbCnx)
    End Sub

End Class
