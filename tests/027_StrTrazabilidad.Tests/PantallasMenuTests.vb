Imports Xunit
''' <summary>
''' The screens written where the first commit lacked them (issue 31), each opened as the running
''' program opens it: by FMain's menu item, or by the item or button of the screen FMain opened.
''' </summary>
Public Class PantallasMenuTests

    ' A button of a window by its text, as the user clicks it.
    Private Shared Sub Pulsar(f As Form, texto As String)
        Base027.Clic(CerradorDialogos.Todos(f).OfType(Of Button).First(Function(c) c.Text = texto))
    End Sub

    ' The new-record window (SW.FEdRegistro) filled with field=value pairs and accepted.
    Private Shared Function Registro(ParamArray campos() As String) As Action(Of Form)
        Return Sub(w)
                   Dim cajas = DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))
                   For Each c In campos
                       Dim p = c.Split("="c)
                       cajas(p(0)).Text = p(1)
                   Next
                   Base027.Clic(Base027.Ctl(w, "BAceptar"))
               End Sub
    End Function

    ' An input box (SW's XF_Inputbox) answered with a text.
    Private Shared Sub Responder(w As Form, texto As String)
        CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = texto
        If w.AcceptButton IsNot Nothing Then w.AcceptButton.PerformClick() Else w.DialogResult = DialogResult.OK
    End Sub

    Private Shared Function Filas(f As Form) As Integer
        Return CerradorDialogos.Todos(f).OfType(Of DataGridView).First.Rows.Count
    End Function

    ' Mantenimiento › Datos básicos COMUNES › Formas de pago and Equivalencias, Transformación ›
    ' Escandallos teóricos: each list opens inside FMain and its Nuevo stores a row.
    <Fact>
    Public Sub MaestrosDeFMain_FormasDePagoEquivalenciasYEscandallos()
        Using b As New Base027
            b.Sql("DELETE FROM TB_FPAGO WHERE FORMA_PAGO='C30'")
            b.Sql("DELETE FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA='EQ9'")
            b.Sql("DELETE FROM TB_ART_TIPOS_ESCANDALLO WHERE TipoEsc='T9'")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "FormasPagoMenuItem"))
            Dim fp = Base027.Abierto("FFormasPago")
            Assert.Same(m, fp.MdiParent)
            b.Dialogos.Acciones("FEdRegistro") = Registro("FORMA_PAGO=C30", "DESCRIPCION=Contado 30")
            Pulsar(fp, "Nuevo")
            Assert.Equal("Contado 30", b.Valor("SELECT DESCRIPCION FROM TB_FPAGO WHERE FORMA_PAGO='C30'"))

            Base027.Clic(Base027.Ctl(m, "DatosBasicosEquivalenciasMenuItem"))
            Dim eq = Base027.Abierto("FEquivalencias")
            CerradorDialogos.Todos(eq).OfType(Of TextBox).First.Text = "EQ9"
            b.Dialogos.Acciones("XF_Inputbox") = Sub(w)
                                                     b.Dialogos.Acciones("XF_Inputbox") = Sub(w2) Responder(w2, "B200")
                                                     Responder(w, "A100")
                                                 End Sub
            Pulsar(eq, "Nuevo")
            Assert.Equal("B200", b.Valor("SELECT CODIGO_FIN FROM TB_EQUIVALENCIAS_LIN WHERE EQUIVALENCIA='EQ9' AND CODIGO_INI='A100'"))
            Assert.Equal(1, Filas(eq))

            Base027.Clic(Base027.Ctl(m, "EscandallosTeoricosMenuItem"))
            Dim et = Base027.Abierto("FEscandalloTeorico")
            b.Dialogos.Acciones("FEdRegistro") = Registro("TipoEsc=T9", "Nombre=Canal vacuno")
            Pulsar(et, "Nuevo")
            Assert.Equal("Canal vacuno", b.Valor("SELECT Nombre FROM TB_ART_TIPOS_ESCANDALLO WHERE TipoEsc='T9'"))
        End Using
    End Sub

    ' Mantenimiento › Terceros: the third party's slaughter data (Tercero actual › Datos de
    ' liquidaciones de matanza) and a new contact on the Contactos tab.
    <Fact>
    Public Sub Terceros_DatosDeMatanzaYNuevoContacto()
        Using b As New Base027
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T930'")
            b.Sql("DELETE FROM TB_TERC_MATANZA WHERE COD_TERCERO='T930'")
            b.Sql("DELETE FROM TB_TERC_CONTACTOS WHERE TERCERO='T930'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('T930','Ganaderia Sur','A')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "TercerosToolStripMenuItem"))
            Dim l = DirectCast(Base027.Abierto("FTercerosLista"), StrTrazabilidad.FTercerosLista)
            l.TFiltro.Text = "T930"
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(l.TFiltro, {New KeyEventArgs(Keys.Enter)})
            b.Dialogos.Acciones("FTercerosMatanza") = Sub(w)
                                                          b.Dialogos.Acciones("FEdRegistro") = Registro("COD_TERCERO=T930", "PORC_RENDIMIENTO=58")
                                                          Pulsar(w, "Nuevo")
                                                          Assert.Equal(1, Filas(w))
                                                          w.Close()
                                                      End Sub
            Base027.Clic(Base027.Ctl(l, "ActualDatosLiqMatanza"))
            Assert.True("58" = b.Valor("SELECT PORC_RENDIMIENTO FROM TB_TERC_MATANZA WHERE COD_TERCERO='T930'").Replace(".0", ""), String.Join(" / ", b.Dialogos.Vistos))

            l.TabC.SelectedIndex = 2
            Base027.Pausa()
            b.Dialogos.Acciones("FContacto") = Sub(w)
                                                   For Each c In {"TCentro=C1", "TTipo=C", "TCodigo=K1", "TNombre=Ana Ruiz"}
                                                       DirectCast(Base027.Ctl(w, c.Split("="c)(0)), Control).Text = c.Split("="c)(1)
                                                   Next
                                                   Base027.Clic(w.AcceptButton)
                                               End Sub
            Base027.Clic(l.TSBNuevo)
            Assert.True("Ana Ruiz" = b.Valor("SELECT NOMBRE FROM TB_TERC_CONTACTOS WHERE TERCERO='T930' AND CODIGO='K1'"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub
End Class
