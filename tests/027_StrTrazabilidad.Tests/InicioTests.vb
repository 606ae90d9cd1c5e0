''' <summary>
''' The start of the program: the options a user or FMain gives it (USUARIO:, PUESTO:) and the
''' connection it builds from the slots of its .config, through 027's own ModInicio and
''' __StrTrazabilidad as Main uses them.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub UsuarioYPuestoDados_SeLeenDeLasOpciones()
        Dim puesto As String = ""
        Dim usuario = LorvaRa.ModInicio.UsuarioDado({"StrTrazabilidad.exe", "INICIAR:ARTICULOS", "usuario:ADMIN", "PUESTO:002"}, puesto)
        Assert.Equal("ADMIN", usuario)
        Assert.Equal("002", puesto)
    End Sub

    <Fact>
    Public Sub OpcionesCortas_SeIgnoran_YLaUltimaGana()
        Dim puesto As String = "001"
        ' "PUESTO:7" has only 8 characters: it is skipped and the workstation stays as it was.
        Dim usuario = LorvaRa.ModInicio.UsuarioDado({"USUARIO:A", "USUARIO:B", "PUESTO:7", ""}, puesto)
        Assert.Equal("B", usuario)
        Assert.Equal("001", puesto)
        Assert.Equal("", LorvaRa.ModInicio.UsuarioDado(Nothing, puesto))
    End Sub

    <Fact>
    Public Sub CadenaDeConexion_DeLaInstanciaYLaBase()
        Dim c = StrTrazabilidad.__StrTrazabilidad.__CadenaConexionSql("(local)", "Sistema", "", "")
        Assert.Contains("database=Sistema", c)
        Assert.Contains("server=(local)", c)
        Assert.Contains("Integrated Security=SSPI", c)
        Dim conUsuario = StrTrazabilidad.__StrTrazabilidad.__CadenaConexionSql("(local)", "Sistema", "str", "x")
        Assert.DoesNotContain("Integrated Security", conUsuario)
        ' A slot without instance or database is not configured.
        Assert.Equal("", StrTrazabilidad.__StrTrazabilidad.__CadenaConexionSql("", "Sistema", "", ""))
        Assert.Equal("", StrTrazabilidad.__StrTrazabilidad.__CadenaConexionSql("(local)", "", "", ""))
    End Sub

    <Fact>
    Public Sub SinOpciones_AbreFMainConLaSesionEnLaBarra()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Assert.Equal("EMP1", f.SBP_Info.Text)
            Assert.Equal("ADMIN", f.SBP_Usuario.Text)
            Assert.Equal("001", f.SBP_Puesto.Text)
            ' The FechaLimite check stays in force: the shipped data has no value for it.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Parámetros incompletos FL"))
        End Using
    End Sub

    ' A machine with no workstation of its own gets the next one, under its name, as the program starts.
    <Fact>
    Public Sub EquipoSinPuesto_SeLeCreaElSiguiente()
        Using b As New Base027
            Dim db = b.ST.Core.dbComunes
            ' Only the shipped workstation 001, now on another machine.
            db.EjecutarSql("DELETE FROM S_Puestos WHERE Puesto<>'001'", False)
            db.EjecutarSql("UPDATE S_Puestos SET Equipo='OTRO' WHERE Puesto='001'", False)
            Try
                Base027.Llamar(b.ST, "ComprobarPuestoEsNuevo")
                Assert.Equal("002", b.ST.Core.Puesto)
                Assert.Equal("002", SL.__DB.__A_Texto(db.DimeValorCampo("SELECT Puesto FROM S_Puestos WHERE Equipo=" & db.SQL.PonComillas(Environment.MachineName))))
            Finally
                db.EjecutarSql("DELETE FROM S_Puestos WHERE Puesto<>'001'", False)
                db.EjecutarSql("UPDATE S_Puestos SET Equipo=HOST_NAME() WHERE Puesto='001'", False)
            End Try
        End Using
    End Sub

End Class
