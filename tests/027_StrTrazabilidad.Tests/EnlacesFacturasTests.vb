Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The items and boxes of the invoice list (FFrasLista, from FMain's Ventas › Facturas) joined
''' last: posting the selection to the accounting file and taking the mark off, moving invoices to
''' another company, the export filter and the branch box.
''' </summary>
Public Class EnlacesFacturasTests

    ' The list on a customer's invoice, as FacturasMenusTests opens it from FMain.
    Private Shared Function Lista(b As Base027, cliente As String, ByRef fra As String) As Form
        Dim args As Object() = {b, cliente, Nothing, ""}
        Dim l = DirectCast(GetType(FacturasMenusTests).GetMethod("Lista", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, args), Form)
        fra = CStr(args(3))
        Return l
    End Function

    Private Shared Function Todas(l As Form) As GridView
        Dim g = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
        g.SelectAll()
        Return g
    End Function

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
            Dim l = Lista(b, "CCON", fra)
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
            Base027.Clic(Base027.Ctl(l, "ContabilizarMenuItem"))
            Base027.Pausa()
            Dim avisos = Application.OpenForms.OfType(Of SW.FListaMensajes).LastOrDefault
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

End Class
