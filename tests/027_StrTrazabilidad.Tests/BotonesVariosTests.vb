''' <summary>
''' Buttons and menu items of the price lists (FTarifas, FTarifa), the articles
''' (FArticulosEditar, FArticulosLista, FArtRangosPeso), time control (FControlTiempos, FTareas),
''' messages, cards and quality sheets, each clicked on the screen its program path opens.
''' </summary>
Public Class BotonesVariosTests

    <Fact>
    Public Sub Tarifas_Filtros_Precios_Copia_Baja_Historico_Borrado()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TARIFAS WHERE Tarifa IN ('HT1','HT2')")
            b.Sql("DELETE FROM TB_TARIFA_LIN WHERE TARIFA IN ('HT1','HT2')")
            b.Sql("INSERT INTO TB_TARIFAS (Empresa, Tarifa, Descripcion, DIVISA, CH_ACTIVA, TIPO_TARIFA) VALUES ('EMP1', 'HT1', 'Tarifa uno', 'EUR', 1, 'V')")
            b.Sql("INSERT INTO TB_TARIFAS (Empresa, Tarifa, Descripcion, DIVISA, CH_ACTIVA, TIPO_TARIFA) VALUES ('EMP1', 'HT2', 'Tarifa dos', 'EUR', 1, 'V')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='HTA'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('HTA', 'Paleta hache')")
            b.Sql("INSERT INTO TB_TARIFA_LIN (Empresa, TARIFA, ARTICULO, Orden, Precio, DIVISA, FECHA_ALTA, PESO_MAYOR_A, UDS_MAYOR_A) VALUES ('EMP1', 'HT1', 'HTA', 1, 5, 'EUR', '2020-01-01', 0, 0)")
            ' Article HTB priced by operation from HTA's price; a back-up line of HTA.
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='HTB'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('HTB', 'Jamon')")
            b.Sql("INSERT INTO TB_TARIFA_LIN (Empresa, TARIFA, ARTICULO, Orden, Precio, DIVISA, FECHA_ALTA, PESO_MAYOR_A, UDS_MAYOR_A, OPERACION) VALUES ('EMP1', 'HT1', 'HTB', 1, 1, 'EUR', '2020-01-01', 0, 0, '[!HTA]')")
            b.Sql("DELETE FROM TB_TARIFA_BAK WHERE TARIFA='HT1'")
            b.Sql("INSERT INTO TB_TARIFA_BAK (Empresa, TARIFA, ARTICULO, Orden, Precio, DIVISA, FECHA_ALTA) VALUES ('EMP1', 'HT1', 'HTA', 1, 4, 'EUR', '2019-01-01')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "PreciosYTarifasToolStripMenuItem"))
            Dim f = Base027.Abierto("FTarifas")
            ' Tarifa and Artículos "..." pick the filters; Lista › Rehacer lista on the prices tab fills it.
            Elegir(b, "HT1")
            Base027.Clic(Base027.Ctl(f, "BTarifa"))
            Assert.Equal("HT1", Texto(f, "TTarifa"))
            Elegir(b, "Paleta hache")
            Base027.Clic(Base027.Ctl(f, "BArticulo"))
            Assert.Equal("HTA", Texto(f, "TArticulo"))
            DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedIndex = 1
            Base027.Clic(Base027.Ctl(f, "RehacerListaMenuItem"))
            Dim gr = DirectCast(Base027.Ctl(f, "DataGr"), StrControles.StrGrid).StrGr
            Assert.Equal(1, gr.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            ' Ver › Fecha de baja shows its column, Ver › Fecha de alta (checked) hides its own.
            Base027.Clic(Base027.Ctl(f, "TSB_VerFechaBaja"))
            Base027.Clic(Base027.Ctl(f, "TSB_VerFechaAlta"))
            Assert.True(gr.Columns(11).Visible)
            Assert.False(gr.Columns(10).Visible)
            ' Editar › Editar precios, a new price typed, Grabar: the old line closes, a new one at 6.
            Base027.Clic(Base027.Ctl(f, "EditarPreciosMenuItem"))
            gr.Rows(0).Cells(8).Value = 6
            Base027.Clic(Base027.Ctl(f, "TSB_GrabarCambios"))
            Assert.Equal("1|1", b.Valor("SELECT (SELECT COUNT(*) FROM TB_TARIFA_LIN WHERE TARIFA='HT1' AND FECHA_BAJA IS NULL AND Precio=6) || '|' || (SELECT COUNT(*) FROM TB_TARIFA_LIN WHERE TARIFA='HT1' AND FECHA_BAJA IS NOT NULL AND Precio=5)"))
            ' Editar › Editar orden de impresión, Grabar: the print order of the new line.
            Base027.Clic(Base027.Ctl(f, "EditarOrdenImprMenuItem"))
            Dim abierta = gr.Rows.Cast(Of DataGridViewRow).First(Function(r) Not r.IsNewRow AndAlso (r.Cells(11).Value Is Nothing OrElse r.Cells(11).Value Is DBNull.Value))
            abierta.Cells(15).Value = 3
            Base027.Clic(Base027.Ctl(f, "TSB_GrabarCambios"))
            Assert.Equal("3", b.Valor("SELECT ORDEN_IMPR FROM TB_TARIFA_LIN WHERE TARIFA='HT1' AND ARTICULO='HTA' AND FECHA_BAJA IS NULL"))
            ' Operaciones › Recalcular tarifas con operaciones, HT1 confirmed: HTB takes HTA's 6.
            b.Dialogos.Acciones("XF_Inputbox") = Sub(w) Responder(w, "HT1")
            Base027.Clic(Base027.Ctl(f, "RecalcularTarifasMenuItem"))
            Assert.Equal("6", b.Valor("SELECT CAST(Precio AS INT) FROM TB_TARIFA_LIN WHERE TARIFA='HT1' AND ARTICULO='HTB' AND FECHA_BAJA IS NULL"))
            ' Copiar lista (button and Lista menu, the prices in view) puts them on the clipboard.
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(f, "TSB_PreciosCopiar"))
            Assert.Contains("HTA", Clipboard.GetText())
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(f, "CopiarListaMenuItem"))
            Assert.Contains("HTA", Clipboard.GetText())
            ' Operaciones › Copiar tarifa actual sobre otra: HT1's current price goes to HT2.
            b.Dialogos.Respuesta = DialogResult.Yes
            Elegir(b, "HT2")
            Base027.Clic(Base027.Ctl(f, "CopiarTarifaActualSobreOtraToolStripMenuItem"))
            Assert.Equal("6", b.Valor("SELECT CAST(Precio AS INT) FROM TB_TARIFA_LIN WHERE TARIFA='HT2' AND ARTICULO='HTA' AND FECHA_BAJA IS NULL"))
            ' Tarifa actual › Listado de precios vigentes (HTA's and HTB's) and › Histórico (HTA's two lines).
            b.Dialogos.Vistos.Clear()
            Dim vigentes As Integer = -1
            b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                  vigentes = DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Count
                                                  g.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(f, "ListadoDeTarifaVigenteToolStripMenuItem"))
            Assert.Equal(2, vigentes)
            Base027.Clic(Base027.Ctl(f, "HistóricoToolStripMenuItem"))
            Dim h = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
            Assert.Equal(2, h.StrGrid.GridV.RowCount)
            h.Close()
            ' › Histórico en tabla de back-up, its table name (TB_TARIFA_BAK) accepted: the back-up line.
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, Nothing)
            Base027.Clic(Base027.Ctl(f, "HistóricoEnTablaDeBackupToolStripMenuItem"))
            h = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
            Assert.Equal(1, h.StrGrid.GridV.RowCount)
            h.Close()
            ' Selección › Dar de baja on the rows chosen (the list refilled: the open line).
            Base027.Clic(Base027.Ctl(f, "RehacerListaMenuItem"))
            For Each r As DataGridViewRow In gr.Rows
                r.Selected = (r.Cells(11).Value Is DBNull.Value OrElse r.Cells(11).Value Is Nothing) AndAlso Not r.IsNewRow
            Next
            Base027.Clic(Base027.Ctl(f, "TSB_PreciosBorrar"))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_TARIFA_LIN WHERE TARIFA='HT1' AND ARTICULO='HTA' AND FECHA_BAJA IS NULL"))
            ' On the lists tab, HT2 in focus, Borrar tarifa.
            DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedIndex = 0
            Base027.Clic(Base027.Ctl(f, "TSB_TarifasLista"))
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(f, "TSB_TarifasCopìar"))
            Assert.Contains("HT2", Clipboard.GetText())
            Dim gt = DirectCast(Base027.Ctl(f, "_StrGridTarifas"), DorraLor.XtraGridManager)
            For i = 0 To gt.GridV.RowCount - 1
                If gt.GridV.GetRowCellValue(i, "TARIFA") & "" = "HT2" Then gt.GridV.FocusedRowHandle = i
            Next
            Base027.Clic(Base027.Ctl(f, "TSB_TarifasBorrar"))
            Assert.Equal("0|0", b.Valor("SELECT (SELECT COUNT(*) FROM TB_TARIFAS WHERE Tarifa='HT2') || '|' || (SELECT COUNT(*) FROM TB_TARIFA_LIN WHERE TARIFA='HT2')"))
            ' Editar tarifa HT1: the base list "..." of FTarifa picks HT1's own code list entry, saved.
            For i = 0 To gt.GridV.RowCount - 1
                If gt.GridV.GetRowCellValue(i, "TARIFA") & "" = "HT1" Then gt.GridV.FocusedRowHandle = i
            Next
            b.Dialogos.Acciones("FTarifa") = Sub(t)
                                                 Elegir(b, "HT1")
                                                 Base027.Clic(Base027.Ctl(t, "BTarifaBase"))
                                                 Base027.Clic(Base027.Ctl(t, "TSB_Aceptar"))
                                             End Sub
            Base027.Clic(Base027.Ctl(f, "TSB_TarifasEditar"))
            Assert.Equal("HT1", b.Valor("SELECT TARIFA_BASE FROM TB_TARIFAS WHERE Tarifa='HT1'"))
            ' Lista › Cerrar pantalla.
            Base027.Clic(Base027.Ctl(f, "CerrarTarifasToolStripMenuItem"))
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Articulos_UdExpedicionYGenerico_CopiarLista_NuevoDesdeClasificacion_ImprimirRangos()
        Using b As New Base027
            b.Sql("DELETE FROM TB_Unidades WHERE Ud='HCJ'")
            b.Sql("INSERT INTO TB_Unidades (Ud, Descripcion, ORDEN) VALUES ('HCJ', 'Caja hache', 1)")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('HAE','HAG','HAN')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('HAE', 'Chuleta', 1)")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('HAG', 'Generico hache', 1)")
            ' The list, from FMain's Artículos.
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ArtículosToolStripMenuItem"))
            Dim l = Base027.Abierto("FArticulosLista")
            ' The card: Ud expedición and Artículo genérico "..." pick them, saved on closing.
            Dim e = b.Mostrar(New StrTrazabilidad.FArticulosEditar("HAE"))
            Elegir(b, "Caja hache")
            Base027.Clic(e.BUdExpedicion)
            Elegir(b, "Generico hache")
            Base027.Clic(e.BArtGenerico)
            Assert.Equal("HCJ|HAG", e.TUdExpedicion.Text & "|" & e.TArtGenerico.Text)
            Base027.Clic(e.BCerrar)
            Assert.Equal("HCJ|HAG", b.Valor("SELECT UD_EXPED || '|' || ArtGen FROM ARTICULOS WHERE Cod_Articulo='HAE'"))
            ' Lista › Copiar lista, and the classification tree's Nuevo artículo.
            Base027.Clic(Base027.Ctl(l, "RehacerListaToolStripMenuItem"))
            Clipboard.Clear()
            Base027.Clic(Base027.Ctl(l, "CopiarListaToolStripMenuItem"))
            Assert.Contains("Generico hache", Clipboard.GetText())
            Base027.Clic(Base027.Ctl(l, "NuevoArticuloClasCodMenuItem"))
            Dim n = DirectCast(Base027.Abierto("FArticulosEditar"), StrTrazabilidad.FArticulosEditar)
            n.TCodigo.Text = "HAN"
            n.TNombre.Text = "Nuevo hache"
            Base027.Clic(n.BCerrar)
            Assert.Equal("Nuevo hache", b.Valor("SELECT NOMBRE FROM ARTICULOS WHERE Cod_Articulo='HAN'"))
            ' Weight ranges: Imprimir prints the ranges in view (after its preview).
            b.Sql("DELETE FROM TB_ART_RANGOS WHERE RANGO='HR1'")
            b.Sql("INSERT INTO TB_ART_RANGOS (RANGO, Nombre, Orden) VALUES ('HR1', 'Rango hache', 1)")
            Dim r = b.Mostrar(New StrTrazabilidad.FArtRangosPeso)
            b.Dialogos.Vistos.Clear()
            Base027.Clic(Base027.Ctl(r, "BArticulosImprimir"))
            Assert.True(b.Dialogos.Vistos.Count = 1, String.Join(" / ", b.Dialogos.Vistos))
            ' A double click on a range opens its lines' tab (the grid passes its double click on).
            Dim g = DirectCast(Base027.Ctl(r, "StrGrRangos"), StrControles.StrGrid).StrGr
            g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(f) f.Cells(0).Value & "" = "HR1").Cells(0)
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {EventArgs.Empty})
            Assert.Equal("HR1|1", Texto(r, "TRango") & "|" & DirectCast(Base027.Ctl(r, "TabC"), TabControl).SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub ControlTiempos_Tareas_Mensajes_FiltrosYDestinatarios()
        Using b As New Base027
            b.Sql("DELETE FROM PERSONAL WHERE COD_PERSONAL='HOP'")
            b.Sql("INSERT INTO PERSONAL (COD_PERSONAL, Cod_Pesonal, Nombre, CH_DESHUESADOR) VALUES ('HOP', 'HOP', 'Operario hache', 1)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' Control de tiempos: the Operario "..." filter, the list printed.
            Base027.Clic(Base027.Ctl(m, "ControlDeTiemposToolStripMenuItem"))
            Dim c = Base027.Abierto("FControlTiempos")
            Elegir(b, "Operario hache")
            Base027.Clic(Base027.Ctl(c, "BOperario"))
            Assert.Equal("HOP", Texto(c, "TOperario"))
            b.Dialogos.Vistos.Clear()
            Base027.Clic(Base027.Ctl(c, "ImprimirListaActualMenuItem"))
            Assert.True(b.Dialogos.Vistos.Count = 1, String.Join(" / ", b.Dialogos.Vistos))
            ' Tareas: each date "..." takes the calendar's date.
            Base027.Clic(Base027.Ctl(m, "TareasToolStripMenuItem"))
            Dim t = Base027.Abierto("FTareas")
            For Each n In {"FechaDesde", "FechaHasta", "FechaFinDesde", "FechaFinHasta"}
                b.Dialogos.Acciones("FrmPreguntarFecha") = Sub(w) Base027.Clic(Base027.Ctl(w, "BAceptar"))
                Base027.Clic(Base027.Ctl(t, "B" & n))
                Assert.True(IsDate(Texto(t, "T" & n)), n & ": " & Texto(t, "T" & n))
            Next
            ' Mensajes › Nuevo mensaje: Para and CC "..." pick users.
            Base027.Clic(Base027.Ctl(m, "BMensajeVer"))
            Dim para As String = "", cc As String = ""
            b.Dialogos.Acciones("FMensaje") = Sub(w)
                                                  Elegir(b, "ADMIN")
                                                  Base027.Clic(Base027.Ctl(w, "BPara"))
                                                  Elegir(b, "ADMIN")
                                                  Base027.Clic(Base027.Ctl(w, "Button1"))
                                                  para = Texto(w, "TPara") : cc = Texto(w, "TCC")
                                                  w.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(Base027.Abierto("FMensajes"), "TSB_NuevoMensaje"))
            Assert.Equal("ADMIN|ADMIN", para & "|" & cc)
        End Using
    End Sub

    ' Control de tiempos › Nuevo: the operation and operator chosen are saved under an id of the
    ' date, the workstation and a counter (14 digits), and Lista shows the record.
    <Fact>
    Public Sub ControlTiempos_NuevoRegistro_SaleEnLaLista()
        Using b As New Base027
            b.Sql("DELETE FROM TbControlTiempos WHERE Operario='W56O'")
            b.Sql("DELETE FROM TbControlTiemposOperaciones WHERE tarea='W56T'")
            b.Sql("INSERT INTO TbControlTiemposOperaciones (tarea, DESCRIPCION, Orden) VALUES ('W56T', 'Limpieza', 1)")
            b.Sql("DELETE FROM PERSONAL WHERE COD_PERSONAL='W56O'")
            b.Sql("INSERT INTO PERSONAL (COD_PERSONAL, Cod_Pesonal, Nombre, CH_OPERARIO) VALUES ('W56O', 'W56O', 'Operario', 1)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ControlDeTiemposToolStripMenuItem"))
            Dim c = Base027.Abierto("FControlTiempos")
            b.Dialogos.Acciones("FControlTiemposRegistro") = Sub(r)
                                                                 SW.Form.Control.Combo.Situar(Base027.Ctl(r, "CoOperacion"), "W56T")
                                                                 SW.Form.Control.Combo.Situar(Base027.Ctl(r, "CoOperario"), "W56O")
                                                                 Base027.Clic(Base027.Ctl(r, "BAceptar"))
                                                             End Sub
            Base027.Clic(Base027.Ctl(c, "BNuevo"))
            Dim id = b.Valor("SELECT Id FROM TbControlTiempos WHERE Operario='W56O'")
            Assert.Equal(14, id.Length)
            Base027.Clic(Base027.Ctl(c, "BListar"))
            Dim fila = DirectCast(Base027.Ctl(c, "LV"), ListView).Items.Cast(Of ListViewItem).SingleOrDefault(Function(i) i.Text = id)
            Assert.True(fila IsNot Nothing AndAlso fila.SubItems(2).Text = "W56O", String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Control de tiempos › Resumen por tareas: each task's records summed under the task the
    ' record form saved.
    <Fact>
    Public Sub ControlTiempos_ResumenPorTareas_SumaLasHorasDeCadaTarea()
        Using b As New Base027
            b.Sql("DELETE FROM TbControlTiempos")
            b.Sql("INSERT INTO TbControlTiempos (ID, Operario, Operacion, Horas) VALUES (1, 'W57O', 'W57A', 2), (2, 'W57O', 'W57A', 1.5), (3, 'W57O', 'W57B', 4)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ControlDeTiemposToolStripMenuItem"))
            Dim filas As String() = {}
            b.Dialogos.Acciones("FGrDatos") = Sub(g) filas = DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray
            Base027.Clic(Base027.Ctl(Base027.Abierto("FControlTiempos"), "ResTareasMenuItem"))
            Assert.True({"W57A|" & Format(3.5, "0.0000"), "W57B|" & Format(4, "0.0000")}.SequenceEqual(filas), String.Join(" / ", b.Dialogos.Vistos.Concat(filas)))
        End Using
    End Sub

    <Fact>
    Public Sub Fichas_Calidad_SolicitudKJ_Clasificador_Borrar_Rehacer_Centro_Carpeta()
        Using b As New Base027
            ' A card HF1 (Administrador › Fichas): Fichas › Borrar ficha, confirmed, deletes it and closes.
            b.Sql("DELETE FROM UT_Fichas WHERE Ficha='HF1'")
            b.Sql("INSERT INTO UT_Fichas (Ficha, Nombre, Tipo, Anchor) VALUES ('HF1', 'Ficha hache', 'Usuario', 5)")
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("XF_Fichas") = Sub(w) DirectCast(Base027.Ctl(w, "BBI_FichaBorrar"), DevExpress.XtraBars.BarItem).PerformClick()
            Dim ficha As New StrTrazabilidad.ClFicha(b.ST.Core.Conexion, "HF1")
            ficha.Mostrar()
            Assert.True("0" = b.Valor("SELECT COUNT(*) FROM UT_Fichas WHERE Ficha='HF1'"), String.Join(" / ", b.Dialogos.Vistos))
            ' Calidad › Fichas de calidad: (F5) RehacerLista shows a sheet added after it opened.
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "FichasDeCalidadMenuItem"))
            Dim q = Base027.Abierto("FFichasCalidad")
            b.Sql("DELETE FROM TB_CALIDAD WHERE CODIGO='HQ1'")
            Dim antes = DirectCast(Base027.Ctl(q, "LV"), ListView).Items.Count
            b.Sql("INSERT INTO TB_CALIDAD (CODIGO, DESCRIPCION) VALUES ('HQ1', 'Calidad hache')")
            Base027.Clic(Base027.Ctl(q, "TSB_RehacerLista"))
            Assert.Equal(antes + 1, DirectCast(Base027.Ctl(q, "LV"), ListView).Items.Count)
            ' Almacén › Solicitud KJ: the centre "..." of the customer typed.
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='HKC'")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='HKC'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('HKC', 'Cliente hache', 'C', 'A')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('HKC', '7', 'C', 'Centro hache')")
            Base027.Clic(Base027.Ctl(m, "AlmacenKjSolicitud"))
            Dim k = Base027.Abierto("FAlmacenKJOrders")
            DirectCast(Base027.Ctl(k, "TCodCliente"), Control).Text = "HKC"
            b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                  Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                                  lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "7").Selected = True
                                                  Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                              End Sub
            Base027.Clic(Base027.Ctl(k, "BCentro"))
            Assert.True("7" = Texto(k, "TCodCentro"), String.Join(" / ", b.Dialogos.Vistos))
            ' The file classifier (FOpPesaje's Pesaje por clasificador): the folder "..." opens the
            ' folder chooser on the folder typed and takes the one accepted.
            Dim carpeta = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "clasificacion")).FullName
            Dim x = b.Mostrar(New StrTrazabilidad.XF_ClasificadorArchivos(Nothing))
            DirectCast(Base027.Ctl(x, "TRutaArchivos"), Control).Text = carpeta
            Dim titulo As String = ""
            b.Dialogos.Acciones("DialogForm") = Sub(w)
                                                    titulo = w.Text
                                                    w.AcceptButton.PerformClick()
                                                End Sub
            Base027.Clic(Base027.Ctl(x, "BRutaArchivos"))
            Assert.Equal("Browse For Folder|" & carpeta, titulo & "|" & Texto(x, "TRutaArchivos"))
        End Using
    End Sub

End Class
