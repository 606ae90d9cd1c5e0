''' <summary>
''' The user's record sheet (UT_Fichas/UT_FichasLin, parameter FichaUsuario) in the main window:
''' the session builds it as the company starts, FMain shows it on its first activation and a
''' screen opened in FMain hides it.
''' </summary>
Public Class FichasTests

    <Fact>
    Public Sub FichaUsuario_EnFMainConSusValoresYOcultaAlAbrirUnaPantalla()
        Using b As New Base027
            b.Sql("DELETE FROM UT_Fichas WHERE Ficha='FT1'")
            b.Sql("DELETE FROM UT_FichasLin WHERE Ficha='FT1'")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='FichaUsuario'")
            ' Posición X 'W-w-20' with a width of 300 gives the panel's left edge. For a form 1000
            ' wide that is 1000 - 300 - 20 = 680, which is what m.Width - 320 checks.
            b.Sql("INSERT INTO UT_Fichas (Ficha,Nombre,Tipo,Tama_Ancho,Tama_Alto,Posicion_X,Posicion_Y,Anchor) VALUES ('FT1','Turno','Usuario','300','120','W-w-20','30',9)")
            ' {Usuario} and {Puesto} in Valor become the session's user and workstation. The TEXT
            ' line has Enabled 0, so it is expected disabled.
            b.Sql("INSERT INTO UT_FichasLin (Ficha,Grupo,Orden,Nombre,Titulo,Control,Valor,Enabled) VALUES ('FT1','Turno',1,'USUARIO','Usuario','LABEL','{Usuario}',1)")
            b.Sql("INSERT INTO UT_FichasLin (Ficha,Grupo,Orden,Nombre,Titulo,Control,Valor,Enabled) VALUES ('FT1','Turno',2,'PUESTO','Puesto','TEXT','{Puesto}',0)")
            b.Sql("INSERT INTO TB_CONFIG (Parametro,Valor,Perfil,Usuario,Puesto) VALUES ('FichaUsuario','FT1','*','*','*')")
            Dim sesion = StrTrazabilidad.ModGlobal._Sesion
            Try
                ' No parameter: the first activation shows nothing.
                sesion.FichaUsuario = Nothing
                Dim sin = b.Mostrar(New LorvaRa.FMain)
                Base027.Llamar(sin, "FMain_Activated", sin, EventArgs.Empty)
                Assert.Null(Base027.Ctl(sin, "_FichaUsuarioContenedor"))
                sin.Close()
                b.ST.Core.IniciarParametros = True
                ' The sheet is built here, after the flag is raised so the FichaUsuario row just
                ' written is the one used.
                Assert.True(sesion.GeneraMaestrosEmpresa())
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Llamar(m, "FMain_Activated", m, EventArgs.Empty)
                Dim cont = DirectCast(Base027.Ctl(m, "_FichaUsuarioContenedor"), LorvaRa.ClFichaContenedor)
                Dim lay = cont.LayoutControl
                Assert.Same(m, lay.Parent)
                ' The panel is 300 by 120 at Y 30, with X taken from the form's own width.
                Assert.Equal(New Drawing.Rectangle(m.Width - 320, 30, 300, 120), lay.Bounds)
                Assert.Equal("ADMIN", CerradorDialogos.Todos(lay).Single(Function(c) TypeOf c Is DevExpress.XtraEditors.LabelControl).Text)
                Dim puesto = CerradorDialogos.Todos(lay).Single(Function(c) TypeOf c Is DevExpress.XtraEditors.TextEdit)
                Assert.Equal("001", puesto.Text)
                Assert.False(puesto.Enabled)
                Assert.True(lay.Visible)
                ' Opening the payment-methods screen inside FMain hides the panel without removing
                ' it.
                Base027.Clic(Base027.Ctl(m, "FormasPagoMenuItem"))
                Assert.False(lay.Visible)
                ' Later activations leave the same panel.
                Base027.Llamar(m, "FMain_Activated", m, EventArgs.Empty)
                ' A later activation keeps the same container instead of building a second one.
                Assert.Same(cont, Base027.Ctl(m, "_FichaUsuarioContenedor"))
            Finally
                ' Both the setting and the session's sheet are cleared, so later tests open FMain
                ' with no panel.
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='FichaUsuario'")
                sesion.FichaUsuario = Nothing
            End Try
        End Using
    End Sub

End Class
