Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The menu items of the invoice list (FFrasLista, from FMain's Ventas › Facturas) and the buttons
''' of the invoice screen (FFra) on sales invoices the program makes from closed delivery notes.
''' </summary>
Public Class FacturasMenusTests

    <Fact>
    Public Sub DefinitivaProvisionalYRecalcular_DesdeElMenu()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CMEN", albs, fra)
            Dim estado = Function() b.Valor("SELECT ESTADO FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'")
            Todas(l)
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(l, "PasarDefinitivaMenuItem"))
            Assert.Equal("D", estado())
            ' Back to provisional asks for the administrator's code.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='CodigoBorrado'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('CodigoBorrado', '4711', '*', '*', '*')")
            b.Dialogos.Acciones("XF_Inputbox") = Sub(i)
                                                     CerradorDialogos.Todos(i).OfType(Of TextBox).First.Text = "4711"
                                                     If i.AcceptButton IsNot Nothing Then i.AcceptButton.PerformClick() Else i.DialogResult = DialogResult.OK
                                                 End Sub
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "PasarProvisionalMenuItem"))
            Base027.Pausa()
            Assert.Equal("P", estado())
            b.Sql("UPDATE TB_CABFACT SET TOTAL_DIV=0 WHERE COD_FACTURA='" & fra & "'")
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "RecalcularFacturasToolStripMenuItem"))
            Assert.Equal("6.05", b.Valor("SELECT TOTAL_DIV FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicarYAgrupar_DejanUnaFacturaConLasLineasDeAmbas()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CDUP", albs, fra)
            Vista(l).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "MenuActualDuplicar"))
            Assert.Equal(2, Vista(l).RowCount)
            b.Dialogos.Respuesta = DialogResult.Yes
            Todas(l)
            ' At 140 a line, grouped on a Spanish workstation (thousands point): its pesetas are its euros
            ' at 166.386 (280 make 46588), the total the sum of its rounded parts.
            b.Sql("UPDATE TB_LINFACT SET PRECIO_DIVISA=140 WHERE CODIGO='AFAC' AND COD_FACTURA IN (SELECT COD_FACTURA FROM TB_CABFACT WHERE COD_TERCERO='CDUP')")
            Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Try
                Base027.Clic(Base027.Ctl(l, "AgruparFrasMenuItem"))
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = cultura
            End Try
            Assert.Equal(1, Vista(l).RowCount)
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM TB_LINFACT L JOIN TB_CABFACT C ON C.COD_FACTURA=L.COD_FACTURA WHERE C.COD_TERCERO='CDUP' AND L.CODIGO='AFAC'"))
            For Each t In {"TB_CABFACT", "TB_RESFACT"}
                Assert.Equal("280|46588|56372", b.Valor("SELECT CAST(SUM(BASE_EUR) AS VARCHAR)+'|'+CAST(SUM(BASE_PTS) AS VARCHAR)+'|'+CAST(SUM(TOTAL_PTS) AS VARCHAR) FROM " & t & " WHERE COD_FACTURA IN (SELECT COD_FACTURA FROM TB_CABFACT WHERE COD_TERCERO='CDUP')"))
            Next
        End Using
    End Sub

    ' The duplicate keeps the text of the original as it is: a postal code 03001 stays 03001.
    <Fact>
    Public Sub Duplicar_CodigoPostalConCeroDelante_SeCopiaIgual()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CDCP", albs, fra)
            b.Sql("UPDATE TB_CABFACT SET COD_POSTAL='03001' WHERE COD_FACTURA='" & fra & "'")
            Vista(l).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "MenuActualDuplicar"))
            Assert.Equal(2, Vista(l).RowCount)
            Assert.Equal("03001", b.Valor("SELECT COD_POSTAL FROM TB_CABFACT WHERE COD_TERCERO='CDCP' AND COD_FACTURA<>'" & fra & "'"))
        End Using
    End Sub

    ' Duplicated on a Spanish workstation (decimal comma), the copy keeps the exchange rate to
    ' pesetas 166.386 and so the pesetas of the original.
    <Fact>
    Public Sub Duplicar_EnEspañol_ConservaLosDecimales()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CDES", albs, fra)
            Vista(l).FocusedRowHandle = 0
            Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Try
                Base027.Clic(Base027.Ctl(l, "MenuActualDuplicar"))
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = cultura
            End Try
            Assert.Equal(2, Vista(l).RowCount)
            Assert.Equal("166.386|832", b.Valor("SELECT CAST(CAMBIO_PTS AS VARCHAR)+'|'+CAST(BASE_PTS AS VARCHAR) FROM TB_CABFACT WHERE COD_TERCERO='CDES' AND COD_FACTURA<>'" & fra & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub RegistrarCobro_DesdeLaLista_DejaLaFacturaSinPendiente()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CCOB", albs, fra)
            Assert.NotEqual("0", b.Valor("SELECT IMPORTE_PENDIENTE FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            ' Two payments the same day (3 and the rest): the second takes the next payment code.
            b.Dialogos.Acciones("FFraCobro") = Sub(f)
                                                   DirectCast(Base027.Ctl(f, "TImporte"), TextBox).Text = "3"
                                                   Assert.False(CBool(Base027.Llamar(f, "Aceptar")))
                                                   If CBool(Base027.Llamar(f, "Aceptar")) Then f.DialogResult = DialogResult.OK
                                               End Sub
            Vista(l).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "RegistrarCobroMenuItem"))
            Base027.Pausa()
            Assert.Equal("0", b.Valor("SELECT IMPORTE_PENDIENTE FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Assert.Equal("2", b.Valor("SELECT COUNT(DISTINCT ID_COBRO) FROM TB_COBROS WHERE COD_FACTURA='" & fra & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub VerLineasYBorrarSeleccion_LiberanLosAlbaranes()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CBOR", albs, fra)
            Vista(l).FocusedRowHandle = 0
            Base027.Pausa()
            ' The item comes checked: one click hides the lines, the next shows those of the invoice.
            Dim ver = Base027.Ctl(l, "VerLineasMenuItem")
            Base027.Clic(ver)
            Assert.True(DirectCast(Base027.Ctl(l, "SplitC"), SplitContainer).Panel2Collapsed)
            Base027.Clic(ver)
            Assert.False(DirectCast(Base027.Ctl(l, "SplitC"), SplitContainer).Panel2Collapsed)
            Assert.Equal("2", DirectCast(Base027.Ctl(l, "LNLineas"), Label).Text)
            b.Dialogos.Respuesta = DialogResult.Yes
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "SeleccionBorrarMenuItem"))
            Assert.Equal(0, Vista(l).RowCount)
            Assert.Equal("", b.Valor("SELECT COD_FACTURA FROM TB_PEDIDOS WHERE COD_PEDIDO='" & albs(0) & "'"))
        End Using
    End Sub

    ' A deposit invoice that is not the last cannot be deleted: it stays, and so does the
    ' settlement mark of the slaughter lot it settled.
    <Fact>
    Public Sub BorrarSeleccion_FacturaQueNoSeBorra_LaPartidaSigueLiquidada()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CPAR", albs, fra)
            b.Sql("UPDATE TB_CABFACT SET ORIGEN='D', FACTURADO_HASTA=NULL WHERE COD_FACTURA='" & fra & "'")
            b.Sql("DELETE FROM MV_Partidas WHERE CodTercero='CPAR'")
            b.Sql("INSERT INTO MV_Partidas (CodTercero, TipoLiquidacion, FraVMatanza) VALUES ('CPAR', 'KG', '" & fra & "')")
            b.Dialogos.Respuesta = DialogResult.Yes
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "SeleccionBorrarMenuItem"))
            Assert.Equal(1, Vista(l).RowCount)
            Assert.Equal("KG|" & fra, b.Valor("SELECT TipoLiquidacion+'|'+FraVMatanza FROM MV_Partidas WHERE CodTercero='CPAR'"))
        End Using
    End Sub

    ' The invoice settles a slaughter lot: answering No to deleting that settlement keeps the
    ' invoice and the lot's mark.
    <Fact>
    Public Sub BorrarSeleccion_LiquidacionDePartidaNoConfirmada_NoSeBorra()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CPNO", albs, fra)
            b.Sql("DELETE FROM MV_Partidas WHERE CodTercero='CPNO'")
            b.Sql("INSERT INTO MV_Partidas (CodTercero, TipoLiquidacion, FraVMatanza) VALUES ('CPNO', 'KG', '" & fra & "')")
            ' Yes to deleting the selection, No to deleting the lot's settlement.
            b.Dialogos.Acciones("MessageBoxForm") = Sub(m)
                                                        b.Dialogos.Acciones("MessageBoxForm") = Sub(p)
                                                                                                    p.DialogResult = DialogResult.No
                                                                                                    p.Close()
                                                                                                End Sub
                                                        m.DialogResult = DialogResult.Yes
                                                        m.Close()
                                                    End Sub
            Todas(l)
            Base027.Clic(Base027.Ctl(l, "SeleccionBorrarMenuItem"))
            Assert.Equal(1, Vista(l).RowCount)
            Assert.Equal("KG|" & fra, b.Valor("SELECT TipoLiquidacion+'|'+FraVMatanza FROM MV_Partidas WHERE CodTercero='CPNO'"))
        End Using
    End Sub

    ' An invoice moved to a company whose database cannot take its lines (it has no lines
    ' table) is not moved: it stays here with its lines, and nothing of it is there.
    <Fact>
    Public Sub MoverAOtraEmpresa_SinTablaDeLineas_NoSeMueve()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            ListaFacturas(b, "CMOV", albs, fra)
            b.Empresa2()
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            e2.EjecutarSql("DROP TABLE TB_LINFACT", False)
            ' The error is shown as the program shows it, not thrown.
            SW.Util.lanzarExcepcion = False
            Dim movida As Boolean
            Try
                movida = StrTrazabilidad.StrT.Doc.Fra.Mover(b.ST.Core.dbE, e2, fra, False, True)
            Finally
                SW.Util.lanzarExcepcion = True
            End Try
            Dim enEmp2 = SL.__DB.__A_Texto(e2.DimeValorCampo("SELECT COUNT(*) FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            e2.Conexion.Close()
            b.Empresa2(False)
            Assert.False(movida)
            Assert.Equal("0", enEmp2)
            Assert.Equal("1|2", b.Valor("SELECT CAST((SELECT COUNT(*) FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "') AS VARCHAR)+'|'+CAST((SELECT COUNT(*) FROM TB_LINFACT WHERE COD_FACTURA='" & fra & "') AS VARCHAR)"))
        End Using
    End Sub

    ' The invoice's own screen: F7 imports the customer's other closed note, the foot shows the
    ' VAT summary of both, the line details and the header editor open, and Quitar albarán takes the note out again.
    <Fact>
    Public Sub FacturaImportaAlbaranYMuestraElPie()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CIMP", albs, fra)
            Vista(l).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FFra")
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    Base027.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            Base027.Clic(Base027.Ctl(f, "BImpAlb"))
            Base027.Pausa()
            Assert.Equal(fra, b.Valor("SELECT COD_FACTURA FROM TB_PEDIDOS WHERE COD_PEDIDO='" & albs(1) & "'"))
            Assert.Equal("12.1", b.Valor("SELECT TOTAL_DIV FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Assert.Equal(1, DirectCast(Base027.Ctl(f, "LVResumen"), ListView).Items.Count)
            Base027.Clic(Base027.Ctl(f, "BDetalles"))
            Base027.Clic(Base027.Ctl(f, "EditarCabeceraToolStripMenuItem"))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("no such"))
            ' Quitar albarán on a line of the second note (F4, Líneas page) gives it back.
            Base027.Clic(Base027.Ctl(f, "BLineas"))
            DirectCast(Base027.Ctl(f, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPage = DirectCast(Base027.Ctl(f, "XtraTabPageLineas"), DevExpress.XtraTab.XtraTabPage)
            Base027.Pausa()
            Dim lv = DirectCast(Base027.Ctl(f, "LvLineas"), ListView)
            lv.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems.Count > 9 AndAlso i.SubItems(9).Text = albs(1)).Selected = True
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(f, "BQuitarAlbaran"))
            Assert.Equal("", b.Valor("SELECT COD_FACTURA FROM TB_PEDIDOS WHERE COD_PEDIDO='" & albs(1) & "'"))
            Assert.Equal("6.05", b.Valor("SELECT TOTAL_DIV FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Dim ch = DirectCast(Base027.Ctl(f, "ChRectificativa"), CheckBox)
            ch.Checked = True
            Assert.True(DirectCast(Base027.Ctl(f, "TRectifica"), TextBox).Visible)
        End Using
    End Sub

    ' A day's payment codes grow past 999: after ...999 and ...1000 the next payment takes ...1001.
    <Fact>
    Public Sub RegistrarCobro_TrasElCobro1000_TomaElSiguienteCodigo()
        Using b As New Base027
            Dim albs() As String = Nothing, fra = ""
            Dim l = ListaFacturas(b, "CMIL", albs, fra)
            Dim dia = Format(b.ST.Core.DimeFecha(), "ddMMyyyy")
            b.Sql("INSERT INTO TB_COBROS (COD_FACTURA, ID_COBRO, IMPORTE) VALUES ('CMIL0', '" & dia & "999', 1), ('CMIL0', '" & dia & "1000', 1)")
            b.Dialogos.Acciones("FFraCobro") = Sub(f)
                                                   If CBool(Base027.Llamar(f, "Aceptar")) Then f.DialogResult = DialogResult.OK
                                               End Sub
            Vista(l).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "RegistrarCobroMenuItem"))
            Base027.Pausa()
            Assert.Equal(dia & "1001", b.Valor("SELECT ID_COBRO FROM TB_COBROS WHERE COD_FACTURA='" & fra & "'"))
        End Using
    End Sub

End Class
