''' <summary>
''' A sales invoice's due dates in its card (FFra: the Vencimientos tab and the FFraVencimiento
''' dialog its buttons open), and the header a new invoice of the card stores; the customer pays
''' at 30 and 60 days (F3060), so an invoice falls due 60 days after its date.
''' </summary>
Public Class FacturaVencimientosTests

    ' The customer pays by F3060.
    Private Shared Sub F3060(b As Base027, cliente As String)
        b.Sql("DELETE FROM TB_FPAGO_LIN WHERE FORMA_PAGO='F3060'")
        b.Sql("INSERT INTO TB_FPAGO_LIN (FORMA_PAGO, MEDIO_PAGO, DIAS_VTO, LINEA) VALUES ('F3060', 'RE', 30, 1)")
        b.Sql("INSERT INTO TB_FPAGO_LIN (FORMA_PAGO, MEDIO_PAGO, DIAS_VTO, LINEA) VALUES ('F3060', 'RE', 60, 2)")
        b.Sql("UPDATE TB_TERCEROS SET FORMA_PAGO='F3060' WHERE COD_TERCERO='" & cliente & "'")
    End Sub

    ' The invoice (6.05) of one of the customer's delivery notes (made as FacturacionTests makes
    ' them), in its card.
    Private Shared Function Ficha(b As Base027, cliente As String, ByRef fra As String) As StrTrazabilidad.FFra
        Dim albs = DirectCast(GetType(FacturacionTests).GetMethod("DosAlbaranes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {b, cliente}), String())
        F3060(b, cliente)
        fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(albs(0))
        Assert.NotEqual("", fra)
        Return b.Mostrar(New StrTrazabilidad.FFra With {.EsCompra = False, .CodFra = fra})
    End Function

    ' The instalment the invoice got (its due date, 6.05 in euros) shows in the tab and in the
    ' dialog Editar opens; a date set there is the instalment's date.
    <Fact>
    Public Sub Vencimiento_FechaEImporteEurEnLaPestanaYElDialogo()
        Using b As New Base027
            Dim fra = ""
            Dim f = Ficha(b, "CVT1", fra)
            DirectCast(Base027.Ctl(f, "TabControlPie"), TabControl).SelectedIndex = 1
            Base027.Pausa()
            Dim fila = DirectCast(Base027.Ctl(f, "LVVencimientos"), ListView).Items(0)
            Assert.Equal(Today.AddDays(60), CDate(fila.SubItems(1).Text).Date)
            Assert.Equal(6.05, CDbl(fila.SubItems(4).Text), 2)
            fila.Selected = True
            Dim visto As Date
            b.Dialogos.Acciones("FFraVencimiento") = Sub(w)
                                                         Dim t = DirectCast(Base027.Ctl(w, "TFecha"), DateTimePicker)
                                                         visto = t.Value.Date
                                                         t.Value = Today.AddDays(90)
                                                         Base027.Clic(w.AcceptButton)
                                                     End Sub
            Base027.Clic(Base027.Ctl(f, "TSB_VencimientoEditar"))
            Assert.Equal(Today.AddDays(60), visto)
            Assert.Equal(Today.AddDays(90), CDate(b.Valor("SELECT FECHA FROM TB_FRAV_VENC WHERE COD_FACTURA='" & fra & "' AND LINEA=1")).Date)
        End Using
    End Sub

    ' Cobrar on the chosen instalment opens the invoice's payment window; the payment accepted
    ' there (the whole 6.05) is stored and leaves nothing pending.
    <Fact>
    Public Sub Vencimiento_CobrarRegistraElCobroDeLaFactura()
        Using b As New Base027
            Dim fra = ""
            Dim f = Ficha(b, "CVT4", fra)
            DirectCast(Base027.Ctl(f, "TabControlPie"), TabControl).SelectedIndex = 1
            Base027.Pausa()
            DirectCast(Base027.Ctl(f, "LVVencimientos"), ListView).Items(0).Selected = True
            b.Dialogos.Acciones("FFraCobro") = Sub(w) Base027.Clic(w.AcceptButton)
            Base027.Clic(Base027.Ctl(f, "TSB_VencimientoCobro"))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM TB_COBROS WHERE COD_FACTURA='" & fra & "'"))
            Assert.Equal("0", b.Valor("SELECT IMPORTE_PENDIENTE FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
        End Using
    End Sub

    ' Nuevo 3.02 on the invoice of 6.05: the first instalment (no payment) keeps the rest, each
    ' in its currency and in euros.
    <Fact>
    Public Sub Vencimiento_NuevoRepartePendienteConElPrimero()
        Using b As New Base027
            Dim fra = ""
            Dim f = Ficha(b, "CVT2", fra)
            b.Dialogos.Acciones("FFraVencimiento") = Sub(w)
                                                         Escribir(w, "TImporte", "3.02")
                                                         Base027.Clic(w.AcceptButton)
                                                     End Sub
            Base027.Clic(Base027.Ctl(f, "TSB_VencimientoNuevo"))
            Dim v = Function(linea As Integer, c As String) CDbl(b.Valor("SELECT " & c & " FROM TB_FRAV_VENC WHERE COD_FACTURA='" & fra & "' AND LINEA=" & linea))
            Assert.Equal({3.03, 3.03, 3.02, 3.02}, {v(1, "IMPORTE"), v(1, "IMPORTE_EUR"), v(2, "IMPORTE"), v(2, "IMPORTE_EUR")}.Select(Function(x) Math.Round(x, 2)))
        End Using
    End Sub

    ' Facturas › Lista › Nuevo: the card's header saved (F4 to the lines) stores the customer's
    ' name, its payment method and the due date that method gives, and the peseta rate.
    <Fact>
    Public Sub NuevaDesdeLaLista_CabeceraConFormaDePagoYVencimiento()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CVT3", Nothing, fra)
            F3060(b, "CVT3")
            Base027.Clic(Base027.Ctl(l, "TSB_Nueva"))
            Dim f = DirectCast(Base027.Abierto("FFra"), StrTrazabilidad.FFra)
            Escribir(f, "TTercero", "CVT3")
            Salir(Ctrl(f, "TTercero"))
            Escribir(f, "TSerie", "MM")
            Assert.Equal("F3060", Texto(f, "LFormaPago"))
            Base027.Clic(Base027.Ctl(f, "BLineas"))
            Dim w = " FROM TB_CABFACT WHERE COD_FACTURA='" & f.CodFra & "'"
            Assert.Equal("Cliente CVT3|F3060|166.386", b.Valor("SELECT RAZON_SOCIAL+'|'+FORMA_COBRO_PREV+'|'+CAST(CAMBIO_PTS AS VARCHAR)" & w))
            Assert.Equal(Today.AddDays(60), CDate(b.Valor("SELECT VENCIMIENTO_PREV" & w)).Date)
        End Using
    End Sub

End Class
