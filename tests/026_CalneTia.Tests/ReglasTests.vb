''' <summary>The rules and error paths the jobs rest on.</summary>
Public Class ReglasTests

    ''' <summary>
    ''' The first call creates the file, so the second opening of an unchanged file shows only the
    ''' password prompt. After its stored FileVersion is changed, the next opening also shows
    ''' FListaMensajes, and Version() then reads back the assembly's version.
    ''' </summary>
    <Fact>
    Public Sub SoloUnArchivoDeOtraVersionSeRevisaAlAbrirlo()
        Dim archivo = NuevoArchivo()
        Abrir(archivo, Clave)
        Dim vistos As New List(Of String)
        Dim s = Abrir(archivo, Clave, vistos)
        Assert.Equal({"XF_Inputbox"}, vistos)
        ' Lowering the FileVersion kept in UT_Version makes the file look, at the next opening,
        ' like one written by an earlier version.
        s.db.EjecutarSql("UPDATE UT_Version SET FileVersion='0.9'")
        vistos.Clear()
        s = Abrir(archivo, Clave, vistos)
        Assert.Equal({"XF_Inputbox", "FListaMensajes"}, vistos)
        Assert.Equal(GetType(__SnmpDb).Assembly.GetName.Version.ToString, s.Version())
    End Sub

    ''' <summary>
    ''' CambiarPassword, called on a connection opened with Clave, makes Clave fail, which shows as
    ''' a Nothing DbCnx. The string "null" removes the password: "nueva" then fails and an opening
    ''' with no password succeeds.
    ''' </summary>
    <Fact>
    Public Sub CambiarPasswordCierraElArchivoALaAnteriorYNullLaQuita()
        Dim archivo = NuevoArchivo()
        Assert.True(Abrir(archivo, Clave).CambiarPassword("nueva"))
        Assert.Null(Abrir(archivo, Clave).DbCnx)
        Dim s = Abrir(archivo, "nueva")
        Assert.NotNull(s.DbCnx)
        Assert.True(s.CambiarPassword("null"))
        Assert.Null(Abrir(archivo, "nueva").DbCnx)
        ' Abrir cancels the prompt when given an empty password, so this connection is made with
        ' no password at all.
        Assert.NotNull(Abrir(archivo, "").DbCnx)
    End Sub

    ''' <summary>
    ''' A parent row refuses to be deleted while children point to it, and throws an Exception whose
    ''' message names its key. So deletion has to go device, then zone and network, then branch,
    ''' then company, as at the end of this test.
    ''' </summary>
    <Fact>
    Public Sub NoSeBorraLoQueTieneDispositivosNiLaEmpresaConDelegaciones()
        Dim s = Abrir(NuevoArchivo(), Clave)
        Alta(s)
        ' Keys are the primary-key field values joined by commas, here Empresa,Delegacion,Zona.
        Assert.Equal("Existen dispositivos en la zona E1,D1,Z1", Assert.Throws(Of Exception)(Function() s.Zonas.Borrar("E1,D1,Z1")).Message)
        Assert.Equal("Existen dispositivos en la red E1,D1,LAN", Assert.Throws(Of Exception)(Function() s.Redes.Borrar("E1,D1,LAN")).Message)
        Assert.Equal("Existen redes en la delegación E1,D1", Assert.Throws(Of Exception)(Function() s.Delegaciones.Borrar("E1,D1")).Message)
        Assert.Equal("Existen delegaciones en la empresa", Assert.Throws(Of Exception)(Function() s.Empresas.Borrar("E1")).Message)
        ' BorrarWin does not throw. It returns False and shows the error in a message box, which
        ' Dialogos closes with OK and whose text it records.
        Using d As New Dialogos
            Assert.False(s.Zonas.BorrarWin("E1,D1,Z1"))
            Assert.Contains("No se puede borrar la zona", d.Vistos.Single)
        End Using
        ' An empty key gives False rather than an exception.
        Assert.False(s.Zonas.Borrar(""))
        Assert.True(s.Dispositivos.Borrar("E1,SW1"))
        Assert.True(s.Zonas.Borrar("E1,D1,Z1"))
        Assert.True(s.Redes.Borrar("E1,D1,LAN"))
        Assert.False(s.Zonas.Existe("E1,D1,Z1", False))
        Assert.True(s.Delegaciones.Borrar("E1,D1"))
        Assert.True(s.Empresas.Borrar("E1"))
    End Sub

    ''' <summary>
    ''' When the device has interfaces, Borrar asks in a message box. With No it throws and leaves
    ''' the interface in place. With Yes it removes both the device and its interface, and the
    ''' question is the only window shown.
    ''' </summary>
    <Fact>
    Public Sub UnDispositivoConInterfacesSoloSeBorraSiSeAceptaBorrarlas()
        Dim s = Abrir(NuevoArchivo(), Clave)
        Alta(s)
        s.Interfaces.Nuevo({"Empresa", "Dispositivo", "Interface", "Nombre", "IPv4"}, {"E1", "SW1", "ETH0", "Puerto 1", "127.0.0.1"})
        ' Respuesta is the DialogResult given to every message box while this Dialogos lives.
        Using d As New Dialogos With {.Respuesta = DialogResult.No}
            Assert.Equal("Existen interfaces en el dispositivo E1,SW1", Assert.Throws(Of Exception)(Function() s.Dispositivos.Borrar("E1,SW1")).Message)
        End Using
        Assert.True(s.Interfaces.Existe("E1,SW1,ETH0", False))
        Using d As New Dialogos With {.Respuesta = DialogResult.Yes}
            Assert.True(s.Dispositivos.Borrar("E1,SW1"))
            Assert.Contains("¿Desea borrar los interfaces del dispositivo?", d.Vistos.Single)
        End Using
        Assert.False(s.Interfaces.Existe("E1,SW1,ETH0", False))
        Assert.False(s.Dispositivos.Existe("E1,SW1", False))
    End Sub

    ''' <summary>
    ''' CargarControles creates each row's control type, here also from the lowercase "label" and
    ''' from DxLabel. It sets the Propiedades lines, nests each control under its ControlPadre and
    ''' orders siblings by Orden. The unknown type X and its child XL are not created.
    ''' </summary>
    <Fact>
    Public Sub LosControlesSeCreanAnidadosYSeBorranConSusHijos()
        Dim s = Abrir(NuevoArchivo(), Clave)
        s.Paneles.Nuevo({"Panel", "Nombre"}, {"P1", "Sala"})
        ' Propiedades holds one Property=Value pair per CrLf-separated line. Width=250 comes out
        ' as the integer width checked below.
        s.Controles.Nuevo({"Panel", "Control", "TipoControl", "Orden", "Propiedades"}, {"P1", "G", "GroupBox", 1, "Text=Rack" & vbCrLf & "Width=250"})
        s.Controles.Nuevo({"Panel", "Control", "TipoControl", "ControlPadre", "Propiedades"}, {"P1", "L", "label", "G", "Text=Hola"})
        s.Controles.Nuevo({"Panel", "Control", "TipoControl", "Orden"}, {"P1", "T", "DxLabel", 2})
        s.Controles.Nuevo({"Panel", "Control", "TipoControl", "Orden"}, {"P1", "X", "Desconocido", 3})
        s.Controles.Nuevo({"Panel", "Control", "TipoControl", "ControlPadre"}, {"P1", "XL", "Label", "X"})
        Using f As New Form
            ' Three means G, its child L and T. X, whose type is unknown, and its child XL are
            ' left out of the count.
            Assert.Equal(3, s.Controles.CargarControles(f, "P1", ""))
            Assert.Equal({"G", "T"}, f.Controls.Cast(Of Control).Select(Function(c) c.Name))
            Assert.Equal("Rack", f.Controls(0).Text)
            Assert.Equal(250, f.Controls(0).Width)
            Assert.Equal("Hola", f.Controls(0).Controls("L").Text)
        End Using
        ' Deleting G also removes its child L, but not its sibling T.
        Assert.True(s.Controles.Borrar("P1,G"))
        Assert.False(s.Controles.Existe("P1,L", False))
        Assert.True(s.Controles.Existe("P1,T", False))
        Assert.True(s.Paneles.Borrar("P1"))
        ' With no filter the control table is empty, so deleting the panel also took the controls
        ' still under it.
        Assert.Equal(0, s.Controles.DataTable("*", "", "{CampoCodigo}", False, True).Rows.Count)
    End Sub

    ''' <summary>
    ''' The agent is started on port 0 to obtain a free port and is stopped at once, so the device's
    ''' address has nothing answering. The sensor is still counted as processed, but not as ok.
    ''' Ultimo_Ko gets a value while Ultimo_Ok stays empty.
    ''' </summary>
    <Fact>
    Public Sub UnDispositivoQueNoRespondeMarcaElSensorComoFallido()
        Dim agente As New SnmpAgent.Agente(0, "public")
        Dim puerto = agente.Puerto
        agente.Parar()
        Dim s = Abrir(NuevoArchivo(), Clave)
        Alta(s, "127.0.0.1:" & puerto)
        ' The expression joins the quoted reply, a slash and {Snmp}. With no reply this gives
        ' "/0": the value is empty and {Snmp} is 0, against 1 in a successful read.
        PanelSnmp(s, "'{SnmpValue}' || '/' || {Snmp}")
        Using f As New Form
            s.Controles.CargarControles(f, "P1", "")
            ' Starting at -1 shows that CargarSensores writes 0 into ok itself.
            Dim ok As Integer = -1
            Assert.Equal(1, s.Propiedades.CargarSensores(f, "P1", Nothing, ok))
            Assert.Equal(0, ok)
            Assert.Equal("/0", Ctl(f, "LTemp").Text)
        End Using
        Assert.Equal("", s.Propiedades.ValorCampo_s("P1,LTemp,Text", "Ultimo_Ok", False))
        Assert.NotEqual("", s.Propiedades.ValorCampo_s("P1,LTemp,Text", "Ultimo_Ko", False))
    End Sub

    ''' <summary>
    ''' The SNMP row has an unclosed brace, the Otro row has an unknown sensor type and the DB row
    ''' names a control not on the panel. Two of the three rows land in mal and one in ok, and the
    ''' label shows the row's ValorError.
    ''' </summary>
    <Fact>
    Public Sub UnSensorMalDefinidoSeCuentaYUnaExpresionErroneaDaSuValorError()
        Dim s = Abrir(NuevoArchivo(), Clave)
        Alta(s, "")
        PanelSnmp(s, "{SnmpValue")
        s.Propiedades.Nuevo({"Panel", "Control", "Propiedad", "TipoSensor", "Valor"}, {"P1", "LTemp", "Tag", "Otro", "1"})
        s.Propiedades.Nuevo({"Panel", "Control", "Propiedad", "TipoSensor", "Valor"}, {"P1", "NoEsta", "Text", "DB", "2"})
        ' Dialogos closes the FUtilMensajes and FUtilError windows that loading opens, recording
        ' them in the order they appear.
        Using f As New Form, d As New Dialogos
            s.Controles.CargarControles(f, "P1", "")
            Dim ok, mal As Integer
            Assert.Equal(1, s.Propiedades.CargarSensores(f, "P1", Nothing, ok, mal))
            Assert.Equal(2, mal)
            Assert.Equal(1, ok)
            Assert.Equal("sin lectura", Ctl(f, "LTemp").Text)
            Assert.Equal({"FUtilMensajes", "FUtilError"}, d.Vistos)
        End Using
    End Sub

    ''' <summary>
    ''' With no CadenaConexion, the string is built from the fields in the connection type's own
    ''' format. Without user or database, SQLSERVER uses Integrated Security=SSPI. A stored string
    ''' is returned as it is with tipo Ninguno, while "{Auto}" still gets a built string, here in
    ''' MYSQL's format.
    ''' </summary>
    <Fact>
    Public Sub LaCadenaDeUnaBaseDeDatosSeFormaDeSusCamposSalvoQueSeGuarde()
        Dim s = Abrir(NuevoArchivo(), Clave)
        Alta(s)
        s.BBDD.Nuevo({"Empresa", "Dispositivo", "DB", "TipoConexion", "Servidor", "BaseDatos", "Usuario", "Pass"}, {"E1", "SW1", "A", "SQLSERVER", "srv1", "Red", "sa", "x"})
        s.BBDD.Nuevo({"Empresa", "Dispositivo", "DB", "TipoConexion", "Servidor"}, {"E1", "SW1", "B", "SQLSERVER", "srv1"})
        s.BBDD.Nuevo({"Empresa", "Dispositivo", "DB", "TipoConexion", "Servidor", "CadenaConexion"}, {"E1", "SW1", "C", "SQLSERVER", "srv1", "Data Source=otra.db"})
        s.BBDD.Nuevo({"Empresa", "Dispositivo", "DB", "TipoConexion", "Servidor", "BaseDatos", "Usuario", "Pass", "CadenaConexion"}, {"E1", "SW1", "D", "MYSQL", "srv2", "Red", "root", "y", "{Auto}"})
        Dim tipo As SL.__DB.TiposConexion
        Assert.Equal("Server=srv1;Database=Red;User=sa;Password=x;", s.BBDD.DimeCadenaConexion(s.BBDD.DataRow("E1,SW1,A"), tipo))
        Assert.Equal(SL.__DB.TiposConexion.SqlServer, tipo)
        Assert.Equal("Server=srv1;Integrated Security=SSPI;", s.BBDD.DimeCadenaConexion("E1,SW1,B"))
        ' Resetting tipo keeps the SqlServer value from the call above from passing the next
        ' assertion.
        tipo = SL.__DB.TiposConexion.Ninguno
        Assert.Equal("Data Source=otra.db", s.BBDD.DimeCadenaConexion(s.BBDD.DataRow("E1,SW1,C"), tipo))
        Assert.Equal(SL.__DB.TiposConexion.Ninguno, tipo)
        Assert.Equal("server=srv2; database=Red; user id=root; password=y; ", s.BBDD.DimeCadenaConexion("E1,SW1,D"))
    End Sub

    ''' <summary>
    ''' The walk returns exactly the three OIDs under 1.3.6.1.4.1.9999, one "OID: (type) value" line
    ''' each, joined by CrLf. The OID before the subtree and the one after it stay out, by both
    ''' GetNext and GetBulk. The number 27 comes back as Integer32 and the text as OctetString.
    ''' </summary>
    <Fact>
    Public Sub RecorreUnSubarbolPorGetNextYPorGetBulk()
        Dim agente As New SnmpAgent.Agente(0, "public")
        Try
            For Each v In {"1.3.6.1.2.1.1.5.0=router1", "1.3.6.1.4.1.9999.1.0=27", "1.3.6.1.4.1.9999.2.0=Sala", "1.3.6.1.4.1.9999.3.0=5", "1.3.6.1.4.2.1.0=fuera"}
                agente.Fijar(v)
            Next
            Dim esperado = "1.3.6.1.4.1.9999.1.0: (Integer32) 27" & vbCrLf & "1.3.6.1.4.1.9999.2.0: (OctetString) Sala" & vbCrLf & "1.3.6.1.4.1.9999.3.0: (Integer32) 5"
            Dim snmp As New __Snmp("127.0.0.1:" & agente.Puerto, "public")
            Assert.True(snmp.SnmpGetNext(snmp.DimeVersion(1), "1.3.6.1.4.1.9999"))
            Assert.Equal(esperado, snmp.log)
            ' log accumulates, so it is emptied before the second walk is compared.
            snmp.log = ""
            Assert.True(snmp.SnmpGetBulk(snmp.DimeVersion(2), "1.3.6.1.4.1.9999"))
            Assert.Equal(esperado, snmp.log)
            ' A community the agent does not accept gets no reply.
            snmp = New __Snmp("127.0.0.1:" & agente.Puerto, "otra")
            Assert.Equal("(Sin respuesta)", snmp.SnmpGet(snmp.DimeVersion(2), "1.3.6.1.2.1.1.5.0"))
            Assert.Equal("No results received.", snmp.log)
        Finally
            agente.Parar()
        End Try
    End Sub

End Class
