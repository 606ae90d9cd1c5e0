Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The offer (FDoc), the invoice (FFra), the invoice list (FFrasLista) and the deposit
''' documents' list (FDepoDoc): their items and events, clicked as FMain opens
''' those screens.
''' </summary>
Public Class BotonesFacturas2Tests

    ' A new supplier offer from FMain (Compras › Ofertas): entering a line shows its article's last
    ' price for the supplier (a purchase note); a line left at price 0 asks for it; Calcular totals
    ' the offer and the euro totals show in the status bar and the header; Imprimir prints it in
    ' the default format (OFEC), Impresora keeps a printer, Modificar formato opens the designer;
    ' Bloquear documento locks it.
    <Fact>
    Public Sub Oferta_UltimoPrecioPrecioCeroCalcularEImprimir()
        Using b As New Base027
            Informe(b, "OFEC", "DocOfeCCab", "CodTercero")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W34P'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('W34P','Proveedores W34','P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W34A'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_DEFECTO,COD_TIPO_P,SITUACION) VALUES ('W34A','Carnes W34A','W34P','W34P','A')")
            b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO='W34-1'")
            b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_PEDIDO='W34-1'")
            b.Sql("INSERT INTO TB_ALBC_CAB (COD_PEDIDO,COD_TERCERO,TIPO_TERCERO,COD_CENTRO,FECHA_ENTREGA,DIVISA) VALUES ('W34-1','W34A','W34P','01','2026-12-01','EUR')")
            b.Sql("INSERT INTO TB_ALBC_LIN (COD_PEDIDO,NUM_LINEA,COD_ARTICULO,PRECIO_DIV,UD_REAL,KG_REAL) VALUES ('W34-1',1,'W34L',3.2,1,10)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "NuevaOfertaDeProveedorToolStripMenuItem"))
            Dim f = Base027.Abierto("FDoc")
            DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = "W34A"
            DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedTab = DirectCast(Base027.Ctl(f, "TabLineas"), TabPage)
            Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
            Dim i = g.Rows.Add()
            g.Rows(i).Cells(3).Value = "W34L" : g.Rows(i).Cells(7).Value = "Jamón"
            g.Rows(i).Cells(10).Value = 100 : g.Rows(i).Cells(23).Value = "G"
            ' Leaving the line at price 0: its price asked for, and taken.
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, "4")
            g.CurrentCell = g.Rows(g.Rows.Count - 1).Cells(3)
            g.CurrentCell = g.Rows(i).Cells(3)
            Base027.Pausa()
            Assert.True(DirectCast(Base027.Ctl(f, "LUltPrecio"), Control).Visible, Texto(f, "LUltPrecio") & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(Format(3.2, "0.00") & " / " & Format(3.2, "0.00"), Texto(f, "LUltPrecio"))
            g.CurrentCell = g.Rows(g.Rows.Count - 1).Cells(3)
            Base027.Pausa()
            Assert.True("4" = CStr(g.Rows(i).Cells(14).Value), String.Join(" / ", b.Dialogos.Vistos))
            ' Calcular: 100 kg at 4 give a base of 400, in the status bar too.
            Base027.Clic(Base027.Ctl(f, "TSB_Calcular"))
            Dim id = Texto(f, "LId")
            Assert.Equal(400, Val(b.Valor("SELECT ImpBaseEur FROM DocOfeCCab WHERE Id=" & id)))
            Assert.Equal(Format(400, "0.00"), Texto(f, "TSL_Base"))
            Dim total = Format(CDbl(b.Valor("SELECT ImpTotalEur FROM DocOfeCCab WHERE Id=" & id)), "0.00")
            Assert.Equal(Format(400 + Val(b.Valor("SELECT ImpIvaEur+ImpReEur FROM DocOfeCCab WHERE Id=" & id)), "0.00"), total)
            Assert.Equal(total, Texto(f, "TSL_Total"))
            Assert.Equal(total & " €", Texto(f, "LTotalEurCab"))
            ' Imprimir: one job, the offer counted as printed.
            Dim antes = Base027.Trabajos()
            Base027.Clic(Base027.Ctl(f, "ImprimirToolStripMenuItem"))
            Esperar(antes + 1)
            Assert.True(antes + 1 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("1", b.Valor("SELECT NumImpresiones FROM DocOfeCCab WHERE Id=" & id))
            ' Impresora: the print dialog, its settings kept for the next prints.
            Base027.Clic(Base027.Ctl(f, "ImpresoraToolStripMenuItem"))
            Base027.Pausa()
            Assert.NotNull(Base027.Ctl(f, "_Impresora"))
            ' Modificar formato: the report designer on the offer's format.
            Base027.Clic(Base027.Ctl(f, "ModificarFormatoToolStripMenuItem"))
            Base027.Pausa()
            Dim d = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) Equals(x.Tag, "StrInformes DX"))
            Assert.True(d IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            d.Close()
            ' Bloquear documento: third party and lines locked until Desbloquear.
            Base027.Clic(Base027.Ctl(f, "TSB_BloqueoAbierto"))
            Assert.True(DirectCast(Base027.Ctl(f, "TTercero"), TextBox).ReadOnly AndAlso g.ReadOnly AndAlso DirectCast(Base027.Ctl(f, "TSB_BloqueoCerrado"), ToolStripItem).Available)
            Base027.Clic(Base027.Ctl(f, "TSB_BloqueoCerrado"))
            Assert.False(DirectCast(Base027.Ctl(f, "TTercero"), TextBox).ReadOnly OrElse g.ReadOnly)
            f.Close()
        End Using
    End Sub

    ' A customer's invoice (FacturacionTests' set-up) in FMain's invoice list: the exercise picked
    ' with a double click filters the list, an end date typed refreshes it; the invoice opened shows
    ' only a provisional one takes new lines, and a third party or centre typed clears the names beside them.
    <Fact>
    Public Sub Factura_EjercicioFechaEstadoYNombres()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim albs = DirectCast(GetType(FacturacionTests).GetMethod("DosAlbaranes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {b, "CW34"}), String())
            Dim fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(albs(0))
            Assert.NotEqual("", fra)
            b.Sql("UPDATE TB_CABFACT SET EJERCICIO=NULL WHERE EJERCICIO='W34'")
            b.Sql("UPDATE TB_CABFACT SET EJERCICIO='W34' WHERE COD_FACTURA='" & fra & "'")
            Base027.Clic(Base027.Ctl(m, "VentasFraLista"))
            Dim l = Base027.Abierto("FFrasLista")
            Dim gv = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "W34"
                                                    Base027.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            Dim te = DirectCast(Base027.Ctl(l, "TEjercicio"), Control)
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(te, {EventArgs.Empty})
            Base027.Pausa()
            Assert.True("W34" = te.Text, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(1, gv.RowCount)
            Assert.Equal(fra, gv.GetDataRow(0)("COD_FACTURA").ToString)
            ' An end date before the invoice's, typed: the list follows without Rehacer.
            DirectCast(Base027.Ctl(l, "TFecha_1"), Control).Text = Format(New Date(2000, 1, 1), "d")
            Assert.Equal(0, gv.RowCount)
            DirectCast(Base027.Ctl(l, "TFecha_1"), Control).Text = ""
            Assert.Equal(1, gv.RowCount)
            gv.FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FFra")
            ' Provisional: its lines can be added; made definitive and shown again, they can't.
            Assert.True(DirectCast(Base027.Ctl(f, "BNuevaLinea"), Control).Enabled)
            b.Sql("UPDATE TB_CABFACT SET ESTADO='D' WHERE COD_FACTURA='" & fra & "'")
            Base027.Llamar(f, "RellenaFRA")
            Assert.Equal("D|False|False", Texto(f, "LEstado") & "|" & DirectCast(Base027.Ctl(f, "BNuevaLinea"), Control).Enabled & "|" & DirectCast(Base027.Ctl(f, "BImpAlb"), Control).Enabled)
            DirectCast(Base027.Ctl(f, "LTercero"), Control).Text = "Cliente"
            DirectCast(Base027.Ctl(f, "LCentro"), Control).Text = "Centro"
            DirectCast(Base027.Ctl(f, "TCentro"), Control).Text = "9"
            Assert.Equal("Cliente|", Texto(f, "LTercero") & "|" & Texto(f, "LCentro"))
            DirectCast(Base027.Ctl(f, "LCentro"), Control).Text = "Centro"
            DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = "OTRO"
            Assert.Equal("|", Texto(f, "LTercero") & "|" & Texto(f, "LCentro"))
            f.Close()
            l.Close()
        End Using
    End Sub

    ' A deposit entry of customer W34D in FMain's list of deposit documents: Selección › Cambiar
    ' propietario sets its owner.
    <Fact>
    Public Sub Depositos_CambiarPropietario()
        Using b As New Base027
            b.Sql("DELETE FROM TB_DEPO_CAB WHERE COD_DEPO='W34-D1'")
            b.Sql("INSERT INTO TB_DEPO_CAB (COD_DEPO,TIPO_DOC,COD_TERCERO,FECHA) VALUES ('W34-D1','E','W34D','" & Format(Today, "yyyy-MM-dd") & "')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Llamar(m, "ListaDocumentosMenuItem_Click", m, EventArgs.Empty)
            Dim l = Base027.Abierto("FDepoDoc")
            DirectCast(Base027.Ctl(l, "TTercero"), Control).Text = "W34D"
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            Dim gv = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            Assert.Equal(1, gv.RowCount)
            ' Cambiar propietario: the value typed in, the change confirmed.
            b.Dialogos.Acciones("XF_Inputbox") = Sub(w) Responder(w, "W34O")
            b.Dialogos.Respuesta = DialogResult.Yes
            gv.SelectRow(0)
            Base027.Clic(Base027.Ctl(l, "SelCambiarPropietarioMenuItem"))
            Base027.Pausa()
            Base027.Pausa(1000)
            Assert.True("W34O" = b.Valor("SELECT CodPropietario FROM TB_DEPO_CAB WHERE COD_DEPO='W34-D1'"), b.Valor("SELECT CodPropietario || '|' || COD_DEPO FROM TB_DEPO_CAB WHERE CodPropietario IS NOT NULL") & " / " & String.Join(" / ", b.Dialogos.Vistos))
            l.Close()
        End Using
    End Sub

End Class
