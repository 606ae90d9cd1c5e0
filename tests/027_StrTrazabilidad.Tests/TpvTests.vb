''' <summary>
''' The shop till (FTpv, Ventas › TPV) selling to its generic customer, and the reception of customer
''' returns by scanner (FDevolucion, INICIAR:DEVOLUCION).
''' </summary>
Public Class TpvTests

    ' The till's masters and parameters: generic customer CTPV (type C, VAT regime VNAC), articles
    ' ATP1 at 12.45 and ATP2 at 3.30 with 21 % VAT included, cash payment and invoice series TP.
    ' Returns the till shown with the customer chosen by its button.
    Private Shared Function Tpv(b As Base027) As StrTrazabilidad.FTpv
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('C', 'Clientes', 'CLIENTE', 'TA')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='CTPV'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, REGIVAVENTA) VALUES ('CTPV', 'Contado', 'C', 'A', 'VNAC')")
        b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva='G'")
        b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('ATP1','ATP2')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TIPO_PRECIO, PRECIO_PVP) VALUES ('ATP1', 'Lomo', 'G', 1, 12.45)")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TIPO_PRECIO, PRECIO_PVP) VALUES ('ATP2', 'Panceta', 'G', 1, 3.3)")
        b.Sql("DELETE FROM TB_MEDIOS_PAGO WHERE COD_M_PAGO='EF'")
        b.Sql("INSERT INTO TB_MEDIOS_PAGO (COD_M_PAGO, Nombre, CH_TARJETA, CH_EFECTIVO) VALUES ('EF', 'Efectivo', 0, 1)")
        For Each c In {"FPV|TP", "AV|TA"}
            Dim t = c.Split("|"c)
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='" & t(0) & "' AND SERIE='" & t(1) & "'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('" & t(0) & "', 'EMP1', '01', '9999', '" & t(1) & "', 0)")
            End If
        Next
        Parametros(b, {"TPV_ClienteGenerico", "CTPV"}, {"TPV_TipoTercero", "C"}, {"TPV_SerieFrasGen", "TP"}, {"TPV_IvaIncluido", "1"})
        ' The invoice table names the program's start reads.
        GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
        Dim f = b.Mostrar(New StrTrazabilidad.FTpv)
        Base027.Clic(Base027.Ctl(f, "BGen"))
        Return f
    End Function

    ' Typed in the reference box and entered: "*n" sets the units, "C" and a code adds the article.
    Private Shared Sub Teclear(f As Form, ParamArray textos() As String)
        For Each t In textos
            Escribir(f, "TReferencia", t)
            Base027.Llamar(f, "TReferencia_KeyDown", Base027.Ctl(f, "TReferencia"), New KeyEventArgs(Keys.Return))
        Next
    End Sub

    ' A ticket of 2 × ATP1 and 3 × ATP2 (34.80), paid cash with 50. Returns the invoice's code.
    Private Shared Function Cobrar(b As Base027, f As Form) As String
        Teclear(f, "*2", "CATP1", "*3", "CATP2")
        Assert.Equal(34.8, CDbl(Texto(f, "LImporteTotal")))
        DirectCast(Base027.Ctl(f, "RaContado"), RadioButton).Checked = True
        Escribir(f, "TEntregado", "50")
        Base027.Clic(Base027.Ctl(f, "BFinalizar"))
        Return Texto(f, "LFactura")
    End Function

    <Fact>
    Public Sub Tpv_TicketDeDosLineas_LaFacturaIgualaAlTicket()
        Using b As New Base027
            Dim cod = Cobrar(b, Tpv(b))
            Assert.True(cod <> "", String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("34.8", b.Valor("SELECT TOTAL_EUR FROM TB_CABFACT WHERE COD_FACTURA='" & cod & "'"))
            Assert.Equal("ATP2", b.Valor("SELECT CODIGO FROM TB_LINFACT WHERE COD_FACTURA='" & cod & "' AND NUM_LINEA=2"))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("NO SE GRABO"))
        End Using
    End Sub

    <Fact>
    Public Sub Tpv_TicketRecuperado_MuestraSuIva()
        Using b As New Base027
            Dim f = Tpv(b)
            Dim cod = Cobrar(b, f)
            ' Recovered (Ticket › Recuperar ticket) on a Spanish workstation (decimal comma).
            Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Try
                Base027.Llamar(f, "RellenaDatos", cod)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = cultura
            End Try
            ' 24.90 and 9.90 with 21 % VAT included: 4.32 and 1.72.
            Assert.Equal("6,04", Texto(f, "LIva"))
        End Using
    End Sub

    <Fact>
    Public Sub Tpv_TicketPendienteEnAlbaran_GrabaLasLineasSinError()
        Using b As New Base027
            Dim f = Tpv(b)
            Teclear(f, "*2", "CATP1", "*3", "CATP2")
            DirectCast(Base027.Ctl(f, "ChAlbaran"), DevExpress.XtraEditors.CheckEdit).Checked = True
            Base027.Clic(Base027.Ctl(f, "BFinalizar"))
            Dim cod = Texto(f, "LFactura")
            Assert.True(cod <> "", String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM " & b.ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & cod & "'"))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Error al grabar"))
        End Using
    End Sub

    ' A self-service label with its amount (TB_TPV_CONFIG prefix 28: self-service, with amount, VAT G):
    ' 2812345001250 sells the article whose PLU is 12345 (at its price, 1.25).
    <Fact>
    Public Sub Tpv_EtiquetaLibreServicio_VendeElArticuloDeSuPlu()
        Using b As New Base027
            Dim f = Tpv(b)
            b.Sql("DELETE FROM TB_TPV_CONFIG WHERE PREFIJO_EAN='28'")
            b.Sql("INSERT INTO TB_TPV_CONFIG (PREFIJO_EAN, CH_TICKET_MOSTRADOR, CH_LLEVA_IMPORTE, CodIva, CH_LIBRE_SERVICIO, CH_ARTICULO, ART_REFERENCIA, CH_CALCULAR_PESO) VALUES ('28', 0, 1, 'G', 1, 0, '', 0)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='TPLU001'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TIPO_PRECIO, PRECIO_PVP, ETI_PLU) VALUES ('TPLU001', 'Filetes', 'G', 1, 1.25, '12345')")
            Teclear(f, "2812345001250")
            b.Sql("DELETE FROM TB_TPV_CONFIG WHERE PREFIJO_EAN='28'")
            Dim lineas = DirectCast(Base027.Ctl(f, "_DtLineas"), DataTable)
            Assert.True(lineas IsNot Nothing AndAlso lineas.Rows.Count = 1, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("TPLU001", lineas.Rows(0)("Código").ToString)
            Assert.Equal(1.25, CDbl(Texto(f, "LImporteTotal")))
        End Using
    End Sub

    <Fact>
    Public Sub Devolucion_IdDesconocidoYElementoVendido_SinErrores()
        Using b As New Base027
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='EDEV000001'")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, COD_PEDIDO_VENTA, COD_CLIENTE, NUM_BULTOS, PrecioVenta) VALUES ('EDEV000001', 'ATP1', 21, 0.5, 'PV-1', 'CTPV', 1, 7.5)")
            Dim f = b.Mostrar(New StrTrazabilidad.FDevolucion)
            For Each id In {"NOHAY00001", "EDEV000001"}
                Escribir(f, "TId", id)
                Base027.Llamar(f, "TId_KeyDown", Base027.Ctl(f, "TId"), New KeyEventArgs(Keys.Enter))
            Next
            Assert.True(b.Dialogos.Vistos.Count = 1 AndAlso b.Dialogos.Vistos(0).Contains("No encontrado NOHAY00001"), String.Join(" / ", b.Dialogos.Vistos))
            Dim lv = DirectCast(Base027.Ctl(f, "LV"), ListView)
            Assert.Equal("EDEV000001", lv.Items.Cast(Of ListViewItem).Single.Text)
            Assert.Equal(20.5, CDbl(lv.Items(0).SubItems(6).Text))
        End Using
    End Sub

    ' Credit notes for one customer (Cliente) when the order of its scanned element is not found: the
    ' one message said, and the element is taken off the list, so the run ends.
    <Fact>
    Public Sub Devolucion_AbonoDeUnClienteSinAlbaran_AvisaUnaVezYLaQuita()
        Using b As New Base027
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='EDEV000002'")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, COD_PEDIDO_VENTA, COD_CLIENTE, NUM_BULTOS, PrecioVenta) VALUES ('EDEV000002', 'ATP1', 21, 0.5, 'PV-NOHAY', 'CTPV', 1, 7.5)")
            Dim f = b.Mostrar(New StrTrazabilidad.FDevolucion)
            Escribir(f, "TId", "EDEV000002")
            Base027.Llamar(f, "TId_KeyDown", Base027.Ctl(f, "TId"), New KeyEventArgs(Keys.Enter))
            DirectCast(Base027.Ctl(f, "OCliente_1"), RadioButton).Checked = True
            Escribir(f, "TCliente", "CTPV")
            Base027.Clic(Base027.Ctl(f, "BGenerarAbonos"))
            Assert.True(1 = b.Dialogos.Vistos.Where(Function(v) v.Contains("PV-NOHAY")).Count, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(0, DirectCast(Base027.Ctl(f, "LV"), ListView).Items.Count)
        End Using
    End Sub

End Class
