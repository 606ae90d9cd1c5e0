Imports System.IO

''' <summary>
''' Buttons and menu items of the weighing screen (FOpPesaje), the reception
''' wizard (FRecepcionar) and the workstation pickers of time control and the element list (the
''' workstation master read from the system database).
''' </summary>
Public Class BotonesPesaje2Tests

    <Fact>
    Public Sub Pesaje_Ubicacion_EtiquetaTotales_UltimaPesada_PedidoActual_Piezas_Proveedor_Despiece()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "etiquetas-pesaje-" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='W34U'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('W34U', 'Camara de despiece')")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='W34T'")
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PROD_TERMINADO) VALUES ('W34T', 'Total de caja', '^XA^FDW34 total^FS^XZ', 1)")
                b.Sql("DELETE FROM TB_DESPIECES WHERE COD_DESPIECE='W34D'")
                b.Sql("INSERT INTO TB_DESPIECES (COD_DESPIECE, DESCRIPCION, ETIQUETA_TOTAL) VALUES ('W34D', 'Despiece de lomo', 'W34T')")
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('W34E1','W34E2')")
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, COD_PEDIDO_VENTA, CODCAJA, DESPIECE, LOTE, FECHA_PROD) VALUES ('W34E1', 'W34A', 5, 0, 1, 'W34PV', 'W34CAJA', 'W34D', 34, '2026-12-15')")
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, COD_PEDIDO_VENTA, CODCAJA, DESPIECE, LOTE, FECHA_PROD) VALUES ('W34E2', 'W34A', 7, 0, 1, 'W34PV', 'W34CAJA', 'W34D', 34, '2026-12-15')")
                Dim f = b.Mostrar(New StrTrazabilidad.FOpPesaje(StrTrazabilidad.FOpPesaje.TiposOperacion.PT))
                ' Datos › Cambiar ubicación: the warehouse location picked.
                ElegirEnLista(b, "W34U")
                Base027.Clic(Base027.Ctl(f, "CambiarUbicacionMenuItem"))
                Assert.Equal("W34U", CStr(DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox).SelectedValue))
                ' The totals label "..." of Etiquetas de totales.
                ElegirEnLista(b, "W34T")
                Base027.Clic(Base027.Ctl(f, "BEtiTotales"))
                Assert.Equal("W34T", Texto(f, "TEtiTotales"))
                ' Pesadas › Mostrar última pesada and Modificar pesada open the last one's element.
                f._UltimoId = "W34E1"
                Dim vistos As String = ""
                b.Dialogos.Acciones("FElemento") = Sub(w) vistos &= CStr(Base027.Ctl(w, "Id")) & ";"
                Base027.Clic(Base027.Ctl(f, "MostarUltimaPesadaMenuItem"))
                b.Dialogos.Acciones("FElemento") = Sub(w) vistos &= CStr(Base027.Ctl(w, "Id")) & ";"
                Base027.Clic(Base027.Ctl(f, "ModificarPesadaMenuItem"))
                Assert.Equal("W34E1;W34E1;", vistos)
                ' Pesadas › Mostrar pesadas del pedido actual: the order's two weighings listed.
                f._CodPedidoVenta = "W34PV"
                Base027.Clic(Base027.Ctl(f, "MostrarPesadasDelPedidoActualMenuItem"))
                Dim g = Base027.Abierto("FGridLista")
                Assert.Equal(2, DirectCast(Base027.Ctl(g, "_StrGrid"), DorraLor.XtraGridManager).GridV.RowCount)
                g.Close()
                ' Pesadas › Escanear etiquetas del proveedor: the GS1-128 reader.
                Dim lector As Boolean
                b.Dialogos.Acciones("FrmLeerEan128") = Sub(w) lector = True
                Base027.Clic(Base027.Ctl(f, "EscanearEtiquetasProveedorMenuItem"))
                Assert.True(lector, String.Join(" / ", b.Dialogos.Vistos))
                ' Etiquetas › Etiquetado de piezas: the piece weighing with this lot.
                DirectCast(Base027.Ctl(f, "TLote"), Control).Text = "W34L"
                Dim piezas As String = ""
                b.Dialogos.Acciones("FOpPesaje") = Sub(p) piezas = DirectCast(p, StrTrazabilidad.FOpPesaje).Operacion.ToString & "|" & Texto(p, "TLote")
                Base027.Clic(Base027.Ctl(f, "EtiquetadoDePiezasToolStripMenuItem"))
                Assert.Equal("Piezas|W34L", piezas)
                ' Etiquetas › Repetir etiquetas del despiece: the cutting's total label for its box.
                b.Dialogos.Acciones("XF_Inputbox") = Sub(w) Responder(w, "W34CAJA")
                Base027.Clic(Base027.Ctl(f, "RepetirEtiquetasDelDespieceToolStripMenuItem"))
                Base027.Pausa(500)
                Assert.True(Directory.Exists(carpeta) AndAlso Directory.GetFiles(carpeta).Any(Function(a) File.ReadAllText(a).Contains("W34 total")), String.Join(" / ", b.Dialogos.Vistos))
            Finally
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Recepcionar_Observacion_SeEscribeEnSuCuadro()
        Using b As New Base027
            Dim nota As String = ""
            b.Dialogos.Acciones("FRecepcionar") = Sub(f)
                                                      Base027.Llamar(f, "FRecepcionar_Activated", f, EventArgs.Empty)
                                                      b.Dialogos.Acciones("XF_Inputbox") = Sub(w) Responder(w, "Nota de pesaje")
                                                      Base027.Clic(Base027.Ctl(f, "BObservacion"))
                                                      nota = Texto(f, "TObservacion")
                                                      f.Close()
                                                  End Sub
            StrTrazabilidad.StrT.Operaciones.Recepcion()
            Assert.Equal("Nota de pesaje", nota)
        End Using
    End Sub

    <Fact>
    Public Sub ControlTiempos_Y_ListaDeElementos_PuestoElegidoDelSistema()
        Using b As New Base027
            b.ST.Core.dbComunes.EjecutarSql("DELETE FROM S_Puestos WHERE Puesto='W34'", False)
            b.ST.Core.dbComunes.EjecutarSql("INSERT INTO S_Puestos (Puesto, Nombre) VALUES ('W34', 'Puesto de pesaje')", False)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' Control de tiempos: the Puesto "..." of the filter lists the system's workstations.
            Base027.Clic(Base027.Ctl(m, "ControlDeTiemposToolStripMenuItem"))
            Dim c = Base027.Abierto("FControlTiempos")
            ElegirEnLista(b, "W34")
            Base027.Clic(Base027.Ctl(c, "Button2"))
            Assert.True(Texto(c, "TPuesto") = "W34", String.Join(" / ", b.Dialogos.Vistos))
            ' Ventas › Albaranes › Elementos: the list's Puesto "..." the same way.
            Base027.Clic(Base027.Ctl(m, "VentasAlbElementos"))
            Dim l = Base027.Abierto("FElementosLista")
            ElegirEnLista(b, "W34")
            Base027.Clic(Base027.Ctl(l, "BPuesto"))
            Assert.True(Texto(l, "TPuesto") = "W34", String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' The weighing's lot: a date token closed with "}" takes the date, one left open ("{NOW" with
    ' no "}") stays as typed.
    <Fact>
    Public Sub LoteDePesada_ConFechaSinCerrar_SeQuedaComoSeEscribio()
        Dim t = Threading.Tasks.Task.Run(Function() StrTrazabilidad.StrT.Datos.ReemplazaFecha("L{NOW:yyyy}-{NOW"))
        Assert.True(t.Wait(10000))
        Assert.Equal("L" & Format(Now, "yyyy") & "-{NOW", t.Result)
    End Sub

End Class
