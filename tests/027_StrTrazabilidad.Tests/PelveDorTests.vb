''' <summary>
''' 020 PelveDor as 027 reaches it: Mantenimiento › Administrador › Utilidades del administrador ›
''' PelveDor opens PelveDor's FMain on the database the user connects (here the company's), where
''' an information panel is defined on a company table, shown with its live values and its
''' controls' properties edited.
''' </summary>
Public Class PelveDorTests

    ' Clicks 027's menu item with the connection window answered as the user does: the company database.
    Private Shared Function AbrirPelveDor(b As Base027) As PelveDor.FMain
        ' The handler is registered before the menu click, so the connection window is filled and
        ' accepted as soon as it opens. The name Empresa1 given here is what the first test later
        ' expects in the status label.
        b.Dialogos.Acciones("FDbSeleccionarCnx") = Sub(f)
                                                       DirectCast(Base027.Ctl(f, "TCadena"), Control).Text = "server=(local);database=Empresa1"
                                                       DirectCast(Base027.Ctl(f, "TNombre"), Control).Text = "Empresa1"
                                                       Base027.Clic(Base027.Ctl(f, "BAceptar"))
                                                   End Sub
        Dim m = b.Mostrar(New LorvaRa.FMain)
        ' The pause gives PelveDor's window time to open. Last takes the most recently opened
        ' PelveDor.FMain, so a window left open by an earlier step is not the one returned.
        Base027.Clic(m.IniciarPelveDorMenuItem)
        Base027.Pausa(600)
        Return Application.OpenForms.OfType(Of PelveDor.FMain).Last
    End Function

    ' A panel PD with one label (control 1) on 027's weighings (ELEM_RECEPCION), refreshed every second.
    Private Shared Sub PanelDefinido(b As Base027)
        ' The structure check on the company database must succeed before any rows are written, so
        ' the ZG_ tables used below exist.
        Assert.True(PelveDor.__Gadget.ComprobarEstructura(b.ST.Core.dbE))
        ' Controls are removed before their form, and old PD1 weighings are cleared. Each run
        ' therefore starts with exactly one weighing of 12.5, and the label's count and sum start
        ' at 1 and 12.5.
        b.Sql("DELETE FROM ZG_CONTROL WHERE CODIGO='PD'")
        b.Sql("DELETE FROM ZG_FORMULARIO WHERE CODIGO='PD'")
        b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_ARTICULO='PD1'")
        b.Sql("INSERT INTO ELEM_RECEPCION (ID,COD_ARTICULO,PESO_BRUTO) VALUES ('PD-1','PD1',12.5)")
        ' MILISEGUNDOS 1000 is the refresh interval that the refresh test waits past with its 1500
        ' ms pause.
        b.Sql("INSERT INTO ZG_FORMULARIO (CODIGO,NOMBRE,TITULO,MILISEGUNDOS,POSICION,ANCHO,ALTO,COLOR,OPACIDAD,CONTROL_BOX,BORDE) VALUES ('PD','Pesaje','Rol de pesos',1000,'C',400,250,-1,100,1,0)")
        ' The label text holds two {{SQL:...}} placeholders, and the doubled quotes keep 'PD1'
        ' inside the SQL string literal. With the single row the label reads Piezas 1 Kg 12.5.
        b.Sql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ORIGEN_X,ORIGEN_Y,ANCHO,ALTO,COLOR_FONDO,COLOR_TEXTO,TEXTO,DOCK,ANCHOR) VALUES ('PD',1,'ETIQUETA',0,10,40,300,30,-1,-16777216," &
              "'Piezas {{SQL:SELECT COUNT(*) FROM ELEM_RECEPCION WHERE COD_ARTICULO=''PD1''}} Kg {{SQL:SELECT SUM(PESO_BRUTO) FROM ELEM_RECEPCION WHERE COD_ARTICULO=''PD1''}}','NO','T,L')")
    End Sub

    ''' <summary>
    ''' Single throws if the code is missing from the list or appears twice, so the panel must be
    ''' defined before FMain is opened.
    ''' </summary>
    Private Shared Sub Elegir(p As PelveDor.FMain, codigo As String)
        Dim lv = DirectCast(Base027.Ctl(p, "LV"), ListView)
        lv.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = codigo).Selected = True
    End Sub

    <Fact>
    Public Sub MenuPelveDor_AbreLosPanelesDeLaEmpresa_YDefineUnoNuevo()
        Using b As New Base027
            Dim p = AbrirPelveDor(b)
            Try
                Assert.Equal("Empresa1", DirectCast(Base027.Ctl(p, "TSL_Conexion"), ToolStripItem).Text)
                ' The panel tables are made in the company database when they are missing.
                Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM ZG_FORMULARIO WHERE CODIGO='PESO LINEA'"))
                ' The code is typed with a space, yet the assertions read PESO_LINEA, so the
                ' stored and listed code has an underscore. The title's @@CICLO@@ is saved as
                ' typed.
                b.Dialogos.Acciones("FPropiedades") = Sub(f)
                                                          DirectCast(Base027.Ctl(f, "TCodigo"), Control).Text = "PESO LINEA"
                                                          DirectCast(Base027.Ctl(f, "TTitulo"), Control).Text = "Línea @@CICLO@@"
                                                          Base027.Clic(Base027.Ctl(f, "TSB_Aceptar"))
                                                      End Sub
                Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                ' The pause lets the properties dialog close and the new row be saved before the
                ' database is read.
                Base027.Pausa(600)
                Assert.Equal("Línea @@CICLO@@", b.Valor("SELECT TITULO FROM ZG_FORMULARIO WHERE CODIGO='PESO_LINEA'"))
                Assert.Contains("PESO_LINEA", DirectCast(Base027.Ctl(p, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Finally
                p.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub UnPanelSobreElRolDePesos_MuestraSusValoresYLosRefresca()
        Using b As New Base027
            PanelDefinido(b)
            Dim p = AbrirPelveDor(b)
            Try
                Elegir(p, "PD")
                Base027.Clic(Base027.Ctl(p, "TSB_Ejecutar"))
                ' After Ejecutar, the running panel is taken as the last open Formulario, and its
                ' controls are named by their CONTROL number.
                Dim g = Application.OpenForms.OfType(Of PelveDor.Formulario).Last
                Assert.Equal("Piezas 1 Kg 12.5", g.Controls("1").Text)
                ' A new weighing is counted at the next refresh.
                b.Sql("INSERT INTO ELEM_RECEPCION (ID,COD_ARTICULO,PESO_BRUTO) VALUES ('PD-2','PD1',7.5)")
                ' 1500 ms exceeds the 1000 ms interval, so at least one refresh runs. That gives a
                ' count of 2 and a sum of 12.5 + 7.5 = 20, shown as 20.
                Base027.Pausa(1500)
                Assert.Equal("Piezas 2 Kg 20", g.Controls("1").Text)
                g.Close()
            Finally
                p.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PropiedadesDeUnControl_SeGrabanYElPanelEnDisenoLasMuestra()
        Using b As New Base027
            PanelDefinido(b)
            Dim p = AbrirPelveDor(b)
            Try
                Elegir(p, "PD")
                Base027.Clic(Base027.Ctl(p, "TSB_Disenar"))
                ' In design the panel opens as an MDI child of FMain. Single requires it to be the
                ' only child.
                Dim g = DirectCast(p.MdiChildren.Single, PelveDor.Formulario)
                ' In design the label shows its SQL; its menu's Propiedades opens FPropiedadesControl.
                Assert.StartsWith("Piezas {{SQL:", g.Controls("1").Text)
                ' The control the menu was opened on, as its Opening handler keeps it.
                GetType(PelveDor.Formulario).GetField("_origenMenu", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(g, g.Controls("1"))
                b.Dialogos.Acciones("FPropiedadesControl") = Sub(f)
                                                                 DirectCast(Base027.Ctl(f, "TAlto"), Control).Text = "45"
                                                                 Base027.Clic(Base027.Ctl(f, "TSB_Aceptar"))
                                                             End Sub
                ' The click handler is invoked directly with no sender, because the menu is never
                ' opened. It relies on _origenMenu having been set just above.
                Base027.Llamar(g, "CMI_Propiedades_Click", Nothing, EventArgs.Empty)
                ' The height typed in the dialog must reach both the ZG_CONTROL row and the live
                ' label.
                Assert.Equal("45", b.Valor("SELECT ALTO FROM ZG_CONTROL WHERE CODIGO='PD' AND CONTROL=1"))
                Assert.Equal(45, g.Controls("1").Height)
            Finally
                p.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SinConexion_ElAdministradorNoMuestraNingunPanel()
        Using b As New Base027
            ' The connection window is closed with Cancel.
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' No handler is registered for the connection window here, so nothing is filled in and
            ' the administrator opens without a database.
            Base027.Clic(m.IniciarPelveDorMenuItem)
            Base027.Pausa(600)
            Dim p = Application.OpenForms.OfType(Of PelveDor.FMain).Last
            Try
                Assert.Equal("Sin conexión", DirectCast(Base027.Ctl(p, "TSL_Conexion"), ToolStripItem).Text)
                ' With nothing selected, Ejecutar only shows a message. The message is recorded in
                ' Dialogos.Vistos, and no Formulario opens.
                Base027.Clic(Base027.Ctl(p, "TSB_Ejecutar"))
                Base027.Pausa()
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Seleccione un gadget"))
                Assert.Empty(Application.OpenForms.OfType(Of PelveDor.Formulario))
            Finally
                p.Close()
            End Try
        End Using
    End Sub

End Class
