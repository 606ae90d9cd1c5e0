''' <summary>
''' Invoicing: closed delivery notes of a customer grouped into one sales invoice from
''' FMain's Ventas › Agrupar albaranes (FAlbVAgruparEnFra), the invoice in the list (FFrasLista) and
''' on its own screen (FFra), printed; a purchase invoice; and the rules those jobs rest on.
''' </summary>
Public Class FacturacionTests

    ' A customer CFAC (type C, VAT regime VNAC) with two closed delivery notes of article AFAC,
    ' made through 028's own delivery-note code; the masters they name are the test's set-up.
    Private Shared Function DosAlbaranes(b As Base027, Optional cliente As String = "CFAC") As String()
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO IN ('C','P')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('P', 'Proveedores', 'PROVEEDOR')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & cliente & "'")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='" & cliente & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, REGIVAVENTA, REGIVACOMPRA, SERIE_FRAV) VALUES ('" & cliente & "', 'Cliente " & cliente & "', 'C', 'A', 'VNAC', 'CNAC', 'MM')")
        b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('" & cliente & "', '0', 'C', 'Central')")
        b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva='G'")
        b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AFAC'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TipoIvaCompra, TIPO_PRECIO) VALUES ('AFAC', 'Lomo', 'G', 'G', 1)")
        ' The counters the program asks for the first time a series is numbered ("X-0").
        For Each c In {"AV|AA", "FPV|MM", "FD|MM", "FPC|FC"}
            Dim t = c.Split("|"c)
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='" & t(0) & "' AND SERIE='" & t(1) & "'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('" & t(0) & "', 'EMP1', '01', '9999', '" & t(1) & "', 0)")
            End If
        Next
        Dim albv = b.ST.Core.Empresa.Docs.AlbV
        Dim codigos As New List(Of String)
        For Each kg In {10.0, 4.0}
            Dim cod = albv.GrabarCabecera("V", cliente, "0", Today, Today, "C")
            Assert.NotEqual("", cod)
            Assert.NotEqual(0, albv.GrabarLinea(cod, Today, "AFAC", cliente, "0", "C", "", 1, kg, 5.0, 1, kg))
            Assert.True(albv.Cerrar(cod, Date.Today, False, "", 0, True))
            codigos.Add(cod)
        Next
        Return codigos.ToArray
    End Function

    <Fact>
    Public Sub AgruparAlbaranes_UnaFacturaPorCliente()
        Using b As New Base027
            Dim albs = DosAlbaranes(b)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasFraAgruparAlb"))
            Dim f = Base027.Abierto("FAlbVAgruparEnFra")
            Assert.NotNull(f)
            DirectCast(Base027.Ctl(f, "OCliente_0"), RadioButton).Checked = True
            DirectCast(Base027.Ctl(f, "TCliente"), TextBox).Text = "CFAC"
            Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
            Dim disp = DirectCast(Base027.Ctl(f, "LDISP"), ListBox)
            Assert.Equal(4, disp.Items.Count)
            disp.SetSelected(2, True) : disp.SetSelected(3, True)
            Base027.Clic(Base027.Ctl(f, "BFlecha_0"))
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(f, "BFacturar"))
            Base027.Pausa()
            Dim fra = b.Valor("SELECT COD_FACTURA FROM TB_PEDIDOS WHERE COD_PEDIDO='" & albs(0) & "'")
            Assert.NotEqual("", fra)
            Assert.Equal(fra, b.Valor("SELECT COD_FACTURA FROM TB_PEDIDOS WHERE COD_PEDIDO='" & albs(1) & "'"))
            ' Price per unit (TIPO_PRECIO 1): 1 ud at 5 in each note, 21 % VAT.
            Assert.Equal("12.1", b.Valor("SELECT TOTAL_EUR FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
        End Using
    End Sub

    ' The report engine's tables and an invoice report (code and customer), named in the settings.
    Private Shared Sub InformeFactura(b As Base027)
        Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
        For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
            b.Sql("DELETE FROM " & t & " WHERE INFORME='FRAV'")
        Next
        b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('FRAV', 'Factura', 'Ventas', 1, 0, 0, 1, 1, 'DX')")
        b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('FRAV', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'C.COD_FACTURA,C.RAZON_SOCIAL', 'TB_CABFACT C', 'C.COD_FACTURA', 1)")
        b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('FRAV', 1, 1, 1, 'C', 'RAZON_SOCIAL', 1, 0, 0, 0)")
        b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='FraVCodImpresion'")
        b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('FraVCodImpresion', 'FRAV', '*', '*', '*')")
    End Sub


    <Fact>
    Public Sub ListaDeFacturas_AbreLaFacturaYLaImprime()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim albs = DosAlbaranes(b, "CLIS")
            ' The program's own invoicing of one note (the table names are set by FMain's start).
            Dim fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(albs(0))
            Assert.NotEqual("", fra)
            Base027.Clic(Base027.Ctl(m, "VentasFraLista"))
            Dim l = Base027.Abierto("FFrasLista")
            DirectCast(Base027.Ctl(l, "TTercero"), TextBox).Text = "CLIS"
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            Dim g = DirectCast(Base027.Ctl(l, "GridView1"), DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.Equal(1, g.RowCount)
            g.FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FFra")
            Assert.Equal(fra, DirectCast(Base027.Ctl(f, "LCodigo"), Label).Text)
            Assert.Equal(2, DirectCast(Base027.Ctl(f, "LvLineas"), ListView).Items.Count)
            ' Printing asks to make it definitive (Yes), then sends it to the default printer.
            InformeFactura(b)
            Dim antes = Base027.Trabajos()
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(f, "BImprimir"))
            Assert.Equal("D", b.Valor("SELECT ESTADO FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Assert.Equal("1", b.Valor("SELECT N_IMPRESA FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Dim fin = Now.AddSeconds(20)
            Do While Base027.Trabajos() = antes AndAlso Now < fin
                Base027.Pausa(500)
            Loop
            Assert.Equal(antes + 1, Base027.Trabajos())
        End Using
    End Sub

    ' An invoice whose first VAT group (10 %) has a whole base and the second (21 %) a base with
    ' decimals: each group's base keeps its decimals, as do the note's and the invoice's totals.
    <Fact>
    Public Sub Factura_BaseEnteraYBaseConDecimales_TotalesConDecimales()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            DosAlbaranes(b, "CIVA")
            b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva='R'")
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('R', 'Reducido', 10, 1.4)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AIVA'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TipoIvaVenta, TipoIvaCompra, TIPO_PRECIO) VALUES ('AIVA', 'Paleta', 'R', 'R', 1)")
            Dim albv = b.ST.Core.Empresa.Docs.AlbV
            Dim cod = albv.GrabarCabecera("V", "CIVA", "0", Today, Today, "C")
            ' 10 ud at 2,00 (10 %) and 3 ud at 4,15 (21 %).
            Assert.NotEqual(0, albv.GrabarLinea(cod, Today, "AIVA", "CIVA", "0", "C", "", 10, 10.0, 2.0, 10, 10.0))
            Assert.NotEqual(0, albv.GrabarLinea(cod, Today, "AFAC", "CIVA", "0", "C", "", 3, 3.0, 4.15, 3, 3.0))
            Assert.True(albv.Cerrar(cod, Date.Today, False, "", 0, True))
            Assert.Equal("37.06", b.Valor("SELECT TOTAL_EUR FROM TB_PEDIDOS WHERE COD_PEDIDO='" & cod & "'"))
            Dim fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(cod)
            Assert.NotEqual("", fra)
            Assert.Equal("12.45", b.Valor("SELECT BASE_EUR FROM TB_RESFACT WHERE COD_FACTURA='" & fra & "' AND TIPO_IVA=21"))
            Assert.Equal("32.45", b.Valor("SELECT BASE_EUR FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Assert.Equal("37.06", b.Valor("SELECT TOTAL_EUR FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
        End Using
    End Sub

    ' A note in dollars at 0.5 euro each with 3 euros of green point: its invoice holds the
    ' green point as 3 euros and as 6 dollars.
    <Fact>
    Public Sub Factura_EnOtraDivisa_PuntoVerdeEnLaDivisa()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim albs = DosAlbaranes(b, "CUSD")
            b.Sql("DELETE FROM T_Monedas WHERE Moneda='USD'")
            b.Sql("INSERT INTO T_Monedas (Moneda, Nombre, Abreviatura, FormatoImportes, FormatoPrecios, CambioPts, CambioEur) VALUES ('USD', 'Dólar', 'USD', '#,###,##0.00', '#,###,##0.00', 83.193, 0.5)")
            b.Sql("UPDATE TB_PEDIDOS SET DIVISA='USD', CAMBIO_EUR=0.5, IMP_P_VERDE=3 WHERE COD_PEDIDO='" & albs(0) & "'")
            Dim fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(albs(0))
            Assert.NotEqual("", fra)
            Assert.Equal("3", b.Valor("SELECT IMP_P_VERDE FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Assert.Equal("6", b.Valor("SELECT IMP_P_VERDE_DIV FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
        End Using
    End Sub

    ' A purchase invoice on its own screen (as Doc.Fra opens it for a supplier's delivery note):
    ' the header is saved, with its number from the purchase series, when the lines are entered.
    <Fact>
    Public Sub FacturaDeCompra_GrabaLaCabeceraAlIntroducirConceptos()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            DosAlbaranes(b, "PFAC")
            Dim f = b.Mostrar(New StrTrazabilidad.FFra With {.EsCompra = True, .CodFra = ""})
            DirectCast(Base027.Ctl(f, "LTipo"), Label).Text = "C"
            DirectCast(Base027.Ctl(f, "TTercero"), TextBox).Text = "PFAC"
            DirectCast(Base027.Ctl(f, "TRefTercero"), TextBox).Text = "P-77"
            Base027.Clic(Base027.Ctl(f, "BLineas"))
            Assert.NotEqual("", f.CodFra)
            Assert.Equal("PFAC", b.Valor("SELECT COD_TERCERO FROM TB_CABFACTC WHERE COD_FACTURA='" & f.CodFra & "'"))
            Assert.Equal("P-77", b.Valor("SELECT REF_TERCERO FROM TB_CABFACTC WHERE COD_FACTURA='" & f.CodFra & "'"))
            Assert.True(DirectCast(Base027.Ctl(f, "TabControlPie"), Control).Visible)
        End Using
    End Sub

    ' The mistakes the invoicing checks for: a header without third party is not saved, and
    ' invoicing with no delivery note in the lower list makes no invoice.
    <Fact>
    Public Sub SinTerceroOSinAlbaranes_NoSeFactura()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim albs = DosAlbaranes(b, "CERR")
            Dim f = b.Mostrar(New StrTrazabilidad.FFra With {.EsCompra = False, .CodFra = ""})
            Base027.Clic(Base027.Ctl(f, "BLineas"))
            Assert.Equal("", f.CodFra)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Indique el tercero"))
            Base027.Clic(Base027.Ctl(m, "VentasFraAgruparAlb"))
            Dim a = Base027.Abierto("FAlbVAgruparEnFra")
            Base027.Clic(Base027.Ctl(a, "BFacturar"))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No hay albaranes para facturar"))
            Assert.Equal("", b.Valor("SELECT COD_FACTURA FROM TB_PEDIDOS WHERE COD_PEDIDO='" & albs(0) & "'"))
        End Using
    End Sub

    ' A purchase invoice of series LC without reference, made definitive, takes the reference
    ' after its supplier's highest one in that series: 11 after 9 and 10.
    <Fact>
    Public Sub FacturaDeCompraLC_SinReferencia_TomaLaSiguienteDelProveedor()
        Using b As New Base027
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            Dim ejercicio = Today.Year.ToString
            Dim codigo = Function(n As String) "EMP1~01~" & ejercicio & "~LC~PLC" & n
            b.Sql("DELETE FROM TB_CABFACTC WHERE COD_TERCERO='PLC'")
            For Each f In {("9", "'9'"), ("10", "'10'"), ("11", "NULL")}
                b.Sql("INSERT INTO TB_CABFACTC (COD_FACTURA, EMPRESA, DELEGACION, EJERCICIO, SERIE, COD_TERCERO, FECHA, NUMEROD, BASE_EUR, ESTADO, REF_TERCERO) VALUES ('" & codigo(f.Item1) & "', 'EMP1', '01', '" & ejercicio & "', 'LC', 'PLC', '" & Today.ToString("yyyy-MM-dd") & "', 0, 0, 'P', " & f.Item2 & ")")
            Next
            b.Dialogos.Respuesta = DialogResult.Yes
            StrTrazabilidad.StrT.Doc.Fra.PasarADefinitiva(True, "TB_CABFACTC", codigo("11"))
            Assert.Equal("11", b.Valor("SELECT REF_TERCERO FROM TB_CABFACTC WHERE COD_FACTURA='" & codigo("11") & "'"))
        End Using
    End Sub

    ' A year with no tables of its own in TB_TABLAS keeps the usual sales invoice tables, the
    ' observations table among them.
    <Fact>
    Public Sub EjercicioSinTablasPropias_TablasDeSiempre()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TABLAS WHERE EJERCICIO='1999'")
            Dim c = "", l = "", r = "", o = "", v = ""
            Assert.True(StrTrazabilidad.StrT.Doc.Fra.DimeTablasEjercicio("1999", False, c, l, r, o, v))
            Assert.Equal("TB_CABFACT TB_LINFACT TB_RESFACT TB_FACT_OBS TB_FRAV_VENC", String.Join(" ", c, l, r, o, v))
        End Using
    End Sub

End Class
