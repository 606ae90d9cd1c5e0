Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The items and boxes of the invoice list (FFrasLista, from FMain's Ventas › Facturas) joined
''' last: posting the selection to the accounting file and taking the mark off, moving invoices to
''' another company, the export filter and the branch box.
''' </summary>
Public Class EnlacesFacturasTests

    ' The file dialog (Mono's DialogForm) answered with a name, as the user types it and saves.
    Private Shared Sub Guardar(b As Base027, archivo As String)
        b.Dialogos.Acciones("DialogForm") = Sub(d)
                                                Dim fd = d.GetType.GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(d)
                                                Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                                DirectCast(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(fd), ComboBox).Text = archivo
                                                DirectCast(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(fd), Button).PerformClick()
                                            End Sub
    End Sub

    ' Each input box answered in turn with the next value.
    Private Shared Sub Responder(b As Base027, ParamArray valores() As String)
        Dim i = 0
        Dim accion As Action(Of Form) = Nothing
        accion = Sub(f)
                     CerradorDialogos.Todos(f).OfType(Of TextBox).First.Text = valores(i)
                     i += 1
                     If i < valores.Length Then b.Dialogos.Acciones("XF_Inputbox") = accion
                     If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.DialogResult = DialogResult.OK
                 End Sub
        b.Dialogos.Acciones("XF_Inputbox") = accion
    End Sub

    <Fact>
    Public Sub Contabilizar_EscribeElAsientoYMarcaLaFactura()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CCON", Nothing, fra)
            ' The customer's account, on its centre (Datos.Terceros.DimeCuentaCliente).
            ' The accounts ColocarCuentas puts on the invoice: the customer's (on its centre), the
            ' article's sales account, the default one and the VAT account of
            ' the customer's regime.
            b.Sql("UPDATE TB_CENTROS SET NUM_CUENTA='43000001' WHERE COD_TERCERO='CCON'")
            b.Sql("UPDATE ARTICULOS SET CUENTA_VENTAS='70000001' WHERE COD_ARTICULO='AFAC'")
            b.Sql("UPDATE D_Tipos_Iva SET CTA_IVA_VNAC='47700021' WHERE TipIva='G'")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='ContabCuentaVentas'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('ContabCuentaVentas', '70000000', '*', '*', '*')")
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath, "CONTABIF-" & Guid.NewGuid.ToString("N") & ".TXT")
            ' Posted once definitive (its number, NUMEROD, is the reference).
            b.Dialogos.Respuesta = DialogResult.Yes
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "PasarDefinitivaMenuItem"))
            Responder(b, "1", "7")
            Guardar(b, archivo)
            Todas(l)
            ' Only a log this click opens counts (other tests may leave theirs open).
            Dim antes = Application.OpenForms.OfType(Of SW.FListaMensajes).ToList
            Base027.Clic(Base027.Ctl(l, "ContabilizarMenuItem"))
            Base027.Pausa()
            Dim avisos = Application.OpenForms.OfType(Of SW.FListaMensajes).Except(antes).LastOrDefault
            Assert.True(avisos Is Nothing, If(avisos Is Nothing, "", avisos.TextoLineas()) & String.Join("|", b.Dialogos.Vistos))
            Assert.Equal("True", b.Valor("SELECT CH_CONTA FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Dim lineas = IO.File.ReadAllLines(archivo)
            Assert.NotEmpty(lineas)
            Assert.All(lineas, Sub(x) Assert.StartsWith("     7", x))
            DirectCast(Base027.Ctl(l, "GridView1"), GridView).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "DescontabilizarToolStripMenuItem"))
            Assert.Equal("False", b.Valor("SELECT CH_CONTA FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            IO.File.Delete(archivo)
        End Using
    End Sub

    ' An invoice whose base goes to two sales accounts, the second one with 0.50: each account
    ' gets its own base in the posted entry.
    <Fact>
    Public Sub Contabilizar_CadaCuentaDeVentasLlevaSuBase()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CCDOS", Nothing, fra)
            b.Sql("UPDATE TB_CENTROS SET NUM_CUENTA='43000002' WHERE COD_TERCERO='CCDOS'")
            b.Sql("UPDATE ARTICULOS SET CUENTA_VENTAS='70000001' WHERE COD_ARTICULO='AFAC'")
            b.Sql("UPDATE D_Tipos_Iva SET CTA_IVA_VNAC='47700021' WHERE TipIva='G'")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='ContabCuentaVentas'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('ContabCuentaVentas', '70000000', '*', '*', '*')")
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath, "CONTABIF-" & Guid.NewGuid.ToString("N") & ".TXT")
            b.Dialogos.Respuesta = DialogResult.Yes
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "PasarDefinitivaMenuItem"))
            ' Once definitive, 0.50 of the article line's base moves to a line of its own on account
            ' 70500000.
            Dim base = Double.Parse(b.Valor("SELECT BASE_EUR FROM TB_LINFACT WHERE COD_FACTURA='" & fra & "' AND CODIGO='AFAC'"), Globalization.CultureInfo.InvariantCulture)
            b.Sql("UPDATE TB_LINFACT SET BASE_EUR=BASE_EUR-0.5 WHERE COD_FACTURA='" & fra & "' AND CODIGO='AFAC'")
            b.Sql("INSERT INTO TB_LINFACT (COD_FACTURA, NUM_LINEA, CODIGO, CUENTA_CONT, BASE_EUR, CodIva) VALUES ('" & fra & "', 99, 'ALB', '70500000', 0.5, 'G')")
            Responder(b, "1", "7")
            Guardar(b, archivo)
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "ContabilizarMenuItem"))
            Base027.Pausa()
            Assert.Equal("True", b.Valor("SELECT CH_CONTA FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Dim lineas = IO.File.ReadAllLines(archivo)
            Dim importe = Function(cuenta As String) lineas.Single(Function(x) x.Substring(14, 12).Trim = cuenta)
            Assert.Contains(" " & (base - 0.5).ToString("0.00", Globalization.CultureInfo.InvariantCulture), importe("70000001"))
            Assert.Contains(" 0.50", importe("70500000"))
            Assert.DoesNotContain(lineas, Function(x) x.Substring(14, 12).Trim = "70000000")
            IO.File.Delete(archivo)
        End Using
    End Sub

    ' Mover a otras tablas: to a second company (Empresa2, made from the shipped scripts) the invoice
    ' goes with its lines and leaves this one.
    <Fact>
    Public Sub MoverAOtraEmpresa_LaFacturaPasaConSusLineas()
        Using b As New Base027
            b.Empresa2()
            Dim fra = ""
            Dim l = ListaFacturas(b, "CMOV", Nothing, fra)
            Dim elegir = Function(empresa As String) New Action(Of Form)(Sub(f)
                                                                            Dim lv = CerradorDialogos.Todos(f).OfType(Of ListView).First
                                                                            lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = empresa).Selected = True
                                                                            Base027.Clic(f.AcceptButton)
                                                                        End Sub)
            b.Dialogos.Respuesta = DialogResult.Yes
            Dim lineas = b.Valor("SELECT COUNT(*) FROM TB_LINFACT WHERE COD_FACTURA='" & fra & "'")
            b.Dialogos.Acciones("FEmpresaSeleccionar") = elegir("EMP2")
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "MoverAOtrasTablasToolStripMenuItem"))
            Base027.Pausa()
            Dim destino As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Assert.Equal("1|" & lineas, SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT CAST((SELECT COUNT(*) FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "') AS VARCHAR)+'|'+CAST((SELECT COUNT(*) FROM TB_LINFACT WHERE COD_FACTURA='" & fra & "') AS VARCHAR)")))
            destino.Conexion.Close()
            Assert.Equal("0|0", b.Valor("SELECT CAST((SELECT COUNT(*) FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "') AS VARCHAR)+'|'+CAST((SELECT COUNT(*) FROM TB_LINFACT WHERE COD_FACTURA='" & fra & "') AS VARCHAR)"))
            Assert.Equal(0, DirectCast(Base027.Ctl(l, "GridView1"), GridView).RowCount)
            b.Empresa2(False)
        End Using
    End Sub

    ' The Exportación box keeps the invoices with or without the export mark; the branch typed
    ' shows its name and keeps its invoices.
    <Fact>
    Public Sub FiltrosExportacionYDelegacion()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CFIL", Nothing, fra)
            Dim g = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            Dim exp = DirectCast(Base027.Ctl(l, "CoExportacion"), ComboBox)
            b.Sql("UPDATE TB_CABFACT SET FECHA_EXP=GETDATE() WHERE COD_FACTURA='" & fra & "'")
            exp.SelectedIndex = 1
            Assert.Equal(0, g.RowCount)
            exp.SelectedIndex = 2
            Assert.Equal(1, g.RowCount)
            Dim del = DirectCast(Base027.Ctl(l, "TDelegacion"), TextBox)
            del.Text = b.Valor("SELECT DELEGACION FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'")
            Base027.Llamar(l, "TDelegacion_Leave", del, EventArgs.Empty)
            Assert.Equal(b.Valor("SELECT Nombre_Delega FROM TB_DELEGACIONES WHERE Delegacion='" & del.Text & "'"), DirectCast(Base027.Ctl(l, "LDelega"), Label).Text)
            Assert.NotEqual("", DirectCast(Base027.Ctl(l, "LDelega"), Label).Text)
            Assert.Equal(1, g.RowCount)
            del.Text = "99"
            Base027.Llamar(l, "TDelegacion_Leave", del, EventArgs.Empty)
            Assert.Equal(0, g.RowCount)
        End Using
    End Sub

    ' A double click on the branch box picks a branch from the list: the box gets its code and
    ' keeps its invoices.
    <Fact>
    Public Sub LaDelegacionElegidaEnSuCasillaDejaSuCodigo()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CDLG", Nothing, fra)
            Dim del = DirectCast(Base027.Ctl(l, "TDelegacion"), TextBox)
            b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                    Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                    v.FocusedRowHandle = 0
                                                    v.SelectRow(0)
                                                    Base027.Llamar(f, "PulsarAceptar")
                                                End Sub
            Base027.Llamar(l, "TDelegacion_DoubleClick", del, EventArgs.Empty)
            Base027.Llamar(l, "TDelegacion_Leave", del, EventArgs.Empty)
            Assert.Equal(b.Valor("SELECT DELEGACION FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"), del.Text)
            Assert.Equal(1, DirectCast(Base027.Ctl(l, "GridView1"), GridView).RowCount)
        End Using
    End Sub

    ' The boxes of the Filtros frame keep the invoices whose column holds the value typed: the
    ' payment method, and the number from/to ("from" alone is also the "to").
    <Fact>
    Public Sub FiltrosFormaPagoYNumero()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CFIP", Nothing, fra)
            Dim g = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            Dim filas = Function(caja As String, valor As String)
                            DirectCast(Base027.Ctl(l, caja), TextBox).Text = valor
                            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
                            Return g.RowCount
                        End Function
            b.Sql("UPDATE TB_CABFACT SET FORMA_COBRO_PREV='FPX' WHERE COD_FACTURA='" & fra & "'")
            Assert.Equal({1, 0, 1}, {filas("TFormaPago", "FPX"), filas("TFormaPago", "FPY"), filas("TFormaPago", "")})
            Dim n = CInt(b.Valor("SELECT NUMERO FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Dim desde = DirectCast(Base027.Ctl(l, "TNumero_0"), TextBox)
            desde.Text = CStr(n + 1)
            Base027.Llamar(l, "TNumero_0_Leave", desde, EventArgs.Empty)
            Assert.Equal({0, 1}, {filas("TNumero_1", CStr(n + 3)), filas("TNumero_0", CStr(n - 1))})
        End Using
    End Sub

    ' The links panel, opened as its collapse button does, shows the links of the invoice in focus.
    <Fact>
    Public Sub PanelDeVinculos_MuestraLosDeLaFacturaActual()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CVIN", Nothing, fra)
            DirectCast(Base027.Ctl(l, "GridView1"), GridView).FocusedRowHandle = 0
            Dim sc = DirectCast(Base027.Ctl(l, "SplitCCabVinculos"), DevExpress.XtraEditors.SplitContainerControl)
            Assert.Equal(0, sc.Panel2.Controls.Count)
            sc.Collapsed = False
            Base027.Pausa()
            Assert.NotEqual(0, sc.Panel2.Controls.Count)
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Exception"))
        End Using
    End Sub

End Class
