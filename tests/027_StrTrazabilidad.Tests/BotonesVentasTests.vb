Imports System.IO

''' <summary>
''' The buttons and menu items of the sales screens: the sales list's
''' filter pickers and calendars (FAlbVLista, from FMain's Ventas menu), its Rehacer/Copiar lista,
''' Editar, Preparar, print button and Cerrar pantalla; the pickers and calendars of the grouping
''' into invoices, the items to prepare and the tray order; the vehicle of 028's note editor and
''' the containers screen's Cerrar.
''' </summary>
Public Class BotonesVentasTests

    ' Customer type W3C, customers W3A (centres 0, 1) and W3B, agent W3G, delivery man W3R, route
    ' W3T, vehicle W3V; three orders: W3A centre 1 and centre 0 on the 3rd, W3B on the 4th, all of
    ' agent W3G. Then FMain's Ventas › Pedidos › Lista.
    Private Shared Function Lista(b As Base027, ByRef pedidos() As String) As Form
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3C'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W3C', 'Clientes W3', 'C')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO LIKE 'W3%'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W3A', 'Carnes W3A', 'W3C', 'A'), ('W3B', 'Carnes W3B', 'W3C', 'A')")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO LIKE 'W3%'")
        b.Sql("INSERT INTO TB_CENTROS (COD_TIPO, COD_TERCERO, COD_CENTRO, NOMBRE) VALUES ('W3C', 'W3A', '0', 'Central'), ('W3C', 'W3A', '1', 'Tienda'), ('W3C', 'W3B', '0', 'Central')")
        b.Sql("DELETE FROM PERSONAL WHERE COD_PERSONAL LIKE 'W3%'")
        b.Sql("INSERT INTO PERSONAL (Cod_Pesonal, COD_PERSONAL, Nombre, CH_AGENTE, CH_REPARTIDOR) VALUES ('W3G', 'W3G', 'Agente W3', 1, 0), ('W3R', 'W3R', 'Repartidor W3', 0, 1)")
        b.Sql("DELETE FROM TB_RUTAS WHERE Cod_Ruta='W3T'")
        b.Sql("INSERT INTO TB_RUTAS (Cod_Ruta, Descripcion) VALUES ('W3T', 'Ruta W3')")
        b.Sql("DELETE FROM TB_VEHICULOS WHERE Matricula='W3V'")
        b.Sql("INSERT INTO TB_VEHICULOS (Matricula, Descripcion) VALUES ('W3V', 'Camion W3')")
        If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
        End If
        Dim docs = b.ST.Core.Empresa.Docs
        b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO LIKE 'W3%')")
        b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO LIKE 'W3%'")
        pedidos = {docs.AlbV.GrabarCabecera("V", "W3A", "1", #12/3/2026#, #12/3/2026#, "W3C"),
                   docs.AlbV.GrabarCabecera("V", "W3A", "0", #12/3/2026#, #12/3/2026#, "W3C"),
                   docs.AlbV.GrabarCabecera("V", "W3B", "0", #12/4/2026#, #12/4/2026#, "W3C")}
        b.Sql("UPDATE " & docs.TablaAlbVCab & " SET AGENTE='W3G' WHERE COD_TERCERO LIKE 'W3%'")
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Clic(Base027.Ctl(m, "VentasPedLista"))
        Return Base027.Abierto("FAlbVLista")
    End Function

    Private Shared Function Filas(l As Form) As List(Of String)
        Dim v = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
        Return Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)("COD_PEDIDO").ToString).ToList
    End Function

    <Fact>
    Public Sub Lista_SelectoresYCalendariosDeLosFiltros_YRehacerLista()
        Using b As New Base027
            Dim p() As String = Nothing
            Dim l = Lista(b, p)
            ' Tipo, Cliente, Centro (of that customer) and Agente picked; the delivery dates from the calendar.
            ElegirEnLista(b, "W3C")
            Base027.Clic(Base027.Ctl(l, "BTipo"))
            ElegirEnLista(b, "W3A")
            Base027.Clic(Base027.Ctl(l, "BCliente"))
            Dim centros As New List(Of String)
            b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                  Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                                  centros.AddRange(lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                  lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "1").Selected = True
                                                  Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                              End Sub
            Base027.Clic(Base027.Ctl(l, "BCentro"))
            Elegir(b, "W3G")
            Base027.Clic(Base027.Ctl(l, "BAgente"))
            Fecha(b, #12/3/2026#)
            Base027.Clic(Base027.Ctl(l, "BFEntregaIni"))
            Fecha(b, #12/3/2026#)
            Base027.Clic(Base027.Ctl(l, "BFEntregaFin"))
            Assert.True("W3C|Clientes W3|W3A|0,1|1|W3G" = String.Join("|", Texto(l, "TTipo"), Texto(l, "LTipo"), Texto(l, "TCliente"), String.Join(",", centros), Texto(l, "TCentro"), Texto(l, "TAgente")), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(Format(#12/3/2026#, "d") & "|" & Format(#12/3/2026#, "d"), Texto(l, "TFEntregaIni") & "|" & Texto(l, "TFEntregaFin"))
            ' Rehacer lista: the one order the filter leaves; Lista › Rehacer lista without the centre: both of W3A.
            Base027.Clic(Base027.Ctl(l, "TS_RehacerLista"))
            Assert.Equal({p(0)}, Filas(l))
            DirectCast(Base027.Ctl(l, "TCentro"), Control).Text = ""
            Base027.Clic(Base027.Ctl(l, "RehacerListaMenuItem"))
            Assert.Equal({p(0), p(1)}, Filas(l).OrderBy(Function(c) c).ToArray)
            ' The other representatives, the delivery man, the route and the other dates.
            For Each bt In {"BAgente2", "BAgente3", "BComercialInt"}
                Elegir(b, "W3G")
                Base027.Clic(Base027.Ctl(l, bt))
            Next
            Elegir(b, "W3R")
            Base027.Clic(Base027.Ctl(l, "BRepart"))
            ElegirEnLista(b, "W3T")
            Base027.Clic(Base027.Ctl(l, "BRutas"))
            Assert.Equal("W3G|W3G|W3G|W3R|W3T", String.Join("|", {"TAgente2", "TAgente3", "TComercialInt", "TRepart", "TRutas"}.Select(Function(t) Texto(l, t))))
            ' The list filters on them: only W3A's order of centre 0 has them.
            b.Sql("UPDATE " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " SET AGENTE2='W3G', AGENTE3='W3G', COMERCIAL_INT='W3G', REPARTIDOR='W3R', COD_RUTA='W3T' WHERE COD_PEDIDO='" & p(1) & "'")
            Base027.Clic(Base027.Ctl(l, "TS_RehacerLista"))
            Assert.Equal({p(1)}, Filas(l))
            Dim fechas = {"FPedidoIni", "FPedidoFin", "FCierreIni", "FCierreFin", "FConformacionIni", "FConformacionFin", "FExportacionIni", "FExportacionFin"}
            For Each f In fechas
                Fecha(b, #12/9/2026#)
                Base027.Clic(Base027.Ctl(l, "B" & f))
            Next
            Assert.All(fechas, Sub(f) Assert.Equal(Format(#12/9/2026#, "d"), Texto(l, "T" & f)))
        End Using
    End Sub


    ' W3B's order closed and invoiced in Portugal: Pedidos lists the two open, Albaranes the closed
    ' one, Todos the three, each with its count; Todos narrowed by Albaranes sin factura and by País.
    <Fact>
    Public Sub Lista_PedidosAlbaranesYTodos_ConSuCuenta_YFiltrosDeFacturaYLocalizacion()
        Using b As New Base027
            Dim p() As String = Nothing
            Dim l = Lista(b, p)
            b.Sql("UPDATE " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " SET FECHA_CIERRE='2026-12-05', COD_FACTURA='W3F', PAIS='PT' WHERE COD_PEDIDO='" & p(2) & "'")
            DirectCast(Base027.Ctl(l, "TTipo"), Control).Text = "W3C"
            Dim Ver = Function(c As String, i As Integer) As String
                          DirectCast(Base027.Ctl(l, c), ComboBox).SelectedIndex = i
                          Base027.Clic(Base027.Ctl(l, "TS_RehacerLista"))
                          Return String.Join(",", Filas(l).OrderBy(Function(x) x)) & "|" & Texto(l, "LNRegistros")
                      End Function
            Assert.Equal(p(0) & "," & p(1) & "|2", Ver("CoPreparados", 0))
            Assert.Equal(p(2) & "|1", Ver("CoPreparados", 1))
            Assert.Equal(String.Join(",", p) & "|3", Ver("CoPreparados", 2))
            Assert.Equal(p(0) & "," & p(1) & "|2", Ver("CoFacturados", 3))
            DirectCast(Base027.Ctl(l, "TPais"), Control).Text = "PT"
            Assert.Equal(p(2) & "|1", Ver("CoFacturados", 1))
        End Using
    End Sub

    <Fact>
    Public Sub Lista_CopiarEditarPrepararImprimirYCerrar()
        Using b As New Base027
            Dim p() As String = Nothing
            Dim l = Lista(b, p)
            DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "W3A"
            DirectCast(Base027.Ctl(l, "TCentro"), Control).Text = "1"
            Base027.Clic(Base027.Ctl(l, "TS_RehacerLista"))
            Dim v = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
            v.FocusedRowHandle = 0
            v.SelectRow(0)
            ' Copiar lista: titles, then the order, by tabs.
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(l, "TS_CopiarLista"))
            Dim filas = Clipboard.GetText().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.True(filas.Length = 2 AndAlso filas(1).Split(CChar(vbTab)).Contains(p(0)), p(0) & " / " & filas.Length & " / " & String.Join(" / ", filas))
            ' Editar: the order's editing window; Actual › Preparar: the same in preparation.
            Base027.Clic(Base027.Ctl(l, "TS_Editar"))
            Dim e = DirectCast(Base027.Abierto("FAlbVEditar"), CalriRia.FAlbVEditar)
            Assert.True(e IsNot Nothing AndAlso e._CodigoPedido = p(0) AndAlso e._EsPedido, String.Join(" / ", b.Dialogos.Vistos))
            e.Close()
            Base027.Clic(Base027.Ctl(l, "ActualPrepararMenuItem"))
            e = DirectCast(Base027.Abierto("FAlbVEditar"), CalriRia.FAlbVEditar)
            Assert.True(e IsNot Nothing AndAlso e._CodigoPedido = p(0) AndAlso CBool(Base027.Ctl(e, "_Preparar")), String.Join(" / ", b.Dialogos.Vistos))
            e.Close()
            ' The print button: the open order printed (direct print) on the default printer.
            Dim antes = Base027.Trabajos()
            DirectCast(Base027.Ctl(l, "TSB_Imprimir"), ToolStripSplitButton).PerformButtonClick()
            Dim fin = Now.AddSeconds(20)
            Do While Base027.Trabajos() = antes AndAlso Now < fin
                Base027.Pausa(500)
            Loop
            Assert.True(antes + 1 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
            ' Lista › Cerrar pantalla.
            Base027.Clic(Base027.Ctl(l, "CerrarPantallaToolStripMenuItem"))
            Assert.True(l.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub OtrasPantallas_SelectoresYCalendarios()
        Using b As New Base027
            Dim p() As String = Nothing
            Dim m = Lista(b, p).MdiParent
            ' Ventas › Agrupar albaranes en facturas: currency and agent filters.
            Base027.Clic(Base027.Ctl(m, "VentasAlbVAgruparMenuItem"))
            Dim a = Base027.Abierto("FAlbVAgruparEnFra")
            ElegirEnLista(b, "EUR")
            Base027.Clic(Base027.Ctl(a, "BDivisa"))
            Elegir(b, "W3G")
            Base027.Clic(Base027.Ctl(a, "BAgente"))
            Assert.True("EUR|W3G" = Texto(a, "TDivisa") & "|" & Texto(a, "TAgente"), String.Join(" / ", b.Dialogos.Vistos))
            a.Close()
            ' Ventas › Lista de artículos a preparar: the planned closing and making dates.
            Base027.Clic(Base027.Ctl(m, "VentasListaDeArticulosAPrepararMenuItem"))
            Dim r = Base027.Abierto("FAlbVArticulosPedidos")
            Dim fechas = {"CierrePrevIni", "CierrePrevFin", "PreparacionPrevIni", "PreparacionPrevFin"}
            For Each f In fechas
                Fecha(b, #12/10/2026#)
                Base027.Clic(Base027.Ctl(r, "B" & f))
            Next
            Assert.All(fechas, Sub(f) Assert.Equal(Format(#12/10/2026#, "d"), Texto(r, "T" & f)))
            r.Close()
            ' Nuevo pedido de barquetas: the order date.
            Base027.Clic(Base027.Ctl(m, "NuevoPedidoBarquetasToolStripMenuItem"))
            Dim t = Base027.Abierto("FPedidoBarquetas")
            Fecha(b, #12/10/2026#)
            Base027.Clic(Base027.Ctl(t, "BFechaPedido"))
            Assert.Equal(Format(#12/10/2026#, "d"), Texto(t, "TFechaPedido"))
            t.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Editar_VehiculoYTarifaElegidosSeGraban_YEnvasesCerrar()
        Using b As New Base027
            Dim p() As String = Nothing
            Dim l = Lista(b, p)
            b.Sql("DELETE FROM TB_TARIFAS WHERE Tarifa='W3P'")
            b.Sql("INSERT INTO TB_TARIFAS (Empresa, Tarifa, Descripcion, CH_ACTIVA) VALUES ('EMP1', 'W3P', 'Tarifa W3', 1)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W3X'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CH_VENTAS) VALUES ('W3X', 'Lomo W3', 1)")
            Assert.NotEqual(0, b.ST.Core.Empresa.Docs.AlbV.GrabarLinea(p(0), #12/3/2026#, "W3X", "W3A", "1", "W3C", "", 1, 5.0, 4.0, 1, 5.0))
            DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "W3A"
            DirectCast(Base027.Ctl(l, "TCentro"), Control).Text = "1"
            Base027.Clic(Base027.Ctl(l, "TS_RehacerLista"))
            Dim v = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
            v.FocusedRowHandle = 0
            v.SelectRow(0)
            Base027.Clic(Base027.Ctl(l, "TS_Editar"))
            Dim e = DirectCast(Base027.Abierto("FAlbVEditar"), CalriRia.FAlbVEditar)
            ' The vehicle and the tariff picked from their masters, saved with the order.
            ElegirEnLista(b, "W3V")
            Base027.Clic(Base027.Ctl(e, "BVehiculo"))
            ElegirEnLista(b, "W3P")
            Base027.Clic(Base027.Ctl(e, "BTarifa"))
            Assert.Equal("W3V|W3P", Texto(e, "TVehiculo") & "|" & Texto(e, "TTarifa"))
            Base027.Llamar(e, "TSB_Grabar_Click", Base027.Ctl(e, "TSB_Grabar"), EventArgs.Empty)
            Assert.True("W3V|W3P" = b.Valor("SELECT VEHICULO || '|' || Tarifa FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & p(0) & "'"), String.Join(" / ", b.Dialogos.Vistos))
            If Not e.IsDisposed Then e.Close()
            ' Ventas › Envases: the types' Cerrar closes the screen.
            Base027.Clic(Base027.Ctl(l.MdiParent, "VentasEnvasesMenuItem"))
            Dim s = Base027.Abierto("FrmEnvases")
            Assert.NotNull(s)
            Base027.Clic(Base027.Ctl(s, "TSB_TiposCerrar"))
            Assert.True(s.IsDisposed)
        End Using
    End Sub

End Class
