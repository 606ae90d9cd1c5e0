''' <summary>
''' The sign-in 027's start uses (CalriRia's identification on the system database made from 027's
''' own Sql scripts, user ADMIN/admin) and the company it then connects (EMP1): a wrong password is
''' refused, the right one signs in and opens the company; then StrAuth's applications and the
''' screens an INICIAR: option opens without a parent.
''' </summary>
Public Class AccesoTests

    <Fact>
    Public Sub ContrasenaErronea_SeRechaza_YLaBuenaAbreLaEmpresa()
        Using b As New Base027
            Dim dbS As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Sistema", "Sistema")
            Assert.True(dbS.Conectar())
            ' No user given: the sign-in window. A wrong password is refused and the window comes back.
            Dim intentos = 0
            b.Dialogos.Acciones("FrmUsuarioPassword") = Sub(d)
                                                            intentos += 1
                                                            b.Dialogos.Acciones("FrmUsuarioPassword") = Sub(d2)
                                                                                                            intentos += 1
                                                                                                            Base027.Entrar(d2, "ADMIN", "admin")
                                                                                                        End Sub
                                                            Base027.Entrar(d, "ADMIN", "malo")
                                                        End Sub
            Dim ident = CalriRia.__Core.__IdentificacionStrTrazabilidad(dbS, "")
            Assert.Equal(2, intentos)
            Assert.True(ident.Usuario.Autenticado)
            Assert.False(ident.Autenticar("ADMIN", "malo"))

            Dim core As New CalriRia.__Core(New NorsaNia.__Conexion(Nothing, ident, dbS, Nothing, "G_Maestros", NorsaNia.__Listados.__EstructuraListadosStrTrazabilidad(), ""))
            Assert.True(core.ConectarEmpresa("EMP1"))
            Assert.Equal("EMP1", core.Sistema.Empresa.Codigo)
            ' AUTH: StrAuth's applications stay in the system database once the company is connected.
            Assert.NotEmpty(core.Auth.Aplicaciones.DataTable(, "{OmitirAnulados}", "Orden", False, False).Rows)

            ' INICIAR:FRAV:LISTA and INICIAR:TIPOS_TERCEROS: without a parent the screen opens modally.
            Dim f As New Windows.Forms.Form With {.Name = "FPrueba"}
            Dim lista = core.Empresa.TiposTercero.WinForm_Maestro()
            Dim modales As Integer = 0
            For Each v As Windows.Forms.Form In {f, lista}
                AddHandler v.Shown, Sub(o, e) If DirectCast(o, Windows.Forms.Form).Modal Then modales += 1 : DirectCast(o, Windows.Forms.Form).Close()
            Next
            core.Empresa.PropiedadesControl.IniciarFormulario(f, Nothing)
            core.Empresa.TiposTercero.WinPantallaMaestro(Nothing, "")
            Assert.Equal(2, modales)
        End Using
    End Sub

End Class
