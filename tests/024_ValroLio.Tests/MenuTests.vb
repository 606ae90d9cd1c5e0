Public Class MenuTests
    <Fact>
    Public Sub Debug()
        Using b As New Base
            Dim f As New FrmMain(b.Fichajes)
            f.Show()
            Application.DoEvents()
            Dim idRama = CInt(b.Valor("SELECT IdRama FROM S_Ramas WHERE Nombre = 'Maestro de jornadas'"))
            b.Fichajes.Auth.LanzarFormulario(idRama)
            Application.DoEvents()
            Assert.Contains(f.MdiChildren, Function(c) TypeOf c Is FrmMaestro_Jornadas)
        End Using
    End Sub
End Class
