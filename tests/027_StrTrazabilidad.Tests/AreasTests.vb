' Runs work that crosses areas: reception, entry into cutting, shipping, the traceability list,
' reception labels, note printing on close, and the pig line's planning and weighing. Datos writes
' the suppliers, customer, articles, location and counter that Recepcion and Pedido rely on, so
' tests call it first. Parametro sets a parameter through FMain's Parametrización window.
' Recepcion receives one CANALT element through the wizard and its weighing, and Pedido makes a
' one-line order of CT1. Tests that start the scale and label printer with Base027.StandIn pass
' both to Base027.Parar in a Finally block, where any parameter they set is also deleted.
Imports System.IO

''' <summary>
''' Jobs across areas: a shipped box's lot followed back to its reception in
''' FTrazabilidad, the reception label, the print after Expedición directa's close, and the pig
''' line's planning and weighing; on workstation 001's TCP scale and label printer (stand-ins of
''' stubs/), parameters set through FMain › Parametrización as the program sets them.
''' </summary>
Public Class AreasTests

    ' Supplier PT1, customer CT1, raw material CANALT, product LOMOT, the reception's counter.
    Private Shared Sub Datos(b As Base027)
        ' Each tuple is (type code, type letter, party code, name). PRT is a 'P' type for PT1 and
        ' CLT a 'C' type for CT1, both on series A.
        For Each t In {("PRT", "P", "PT1", "Proveedor Traza"), ("CLT", "C", "CT1", "Cliente Traza")}
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='" & t.Item1 & "'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('" & t.Item1 & "', 'T', '" & t.Item2 & "', 'A')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & t.Item3 & "'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('" & t.Item3 & "', '" & t.Item4 & "', '" & t.Item1 & "', 'A')")
        Next
        ' CANALT is the article weighed at reception; LOMOT, with CH_VENTAS 1 and an empty
        ' FAMILIA, is the article put on the sales order.
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('CANALT','LOMOT')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CANALT', 'Canal traza', 0)")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS, TIPO_PRECIO) VALUES ('LOMOT', 'Lomo traza', '', 1, 0)")
        ' Elements left by earlier runs are deleted so the MAX(ID) and ID lookups later see only
        ' this run's elements.
        b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_ARTICULO IN ('CANALT','LOMOT')")
        b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='CAMT'")
        b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('CAMT', 'Camara traza')")
        b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_TERCERO='PT1'")
        ' All AC counters are replaced by one row for series PA, so reception numbering starts
        ' from the same row on every run.
        b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC'")
        b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PA', 'EMP1', '01', '9999', 50, 0, 1)")
    End Sub

    ' FMain › Parametrización › Nuevo: the parameter's value for everyone (its close clears the core's cache).
    Private Shared Sub Parametro(b As Base027, nombre As String, valor As String)
        ' A fresh FMain opens the parameter window and is closed once the handler has run.
        Dim m = b.Mostrar(New LorvaRa.FMain)
        ' The name goes in TParametro. The button captioned Nuevo opens an input box; its first
        ' TextBox takes the value and its AcceptButton saves it.
        b.Dialogos.Acciones("FParametros") = Sub(w)
                                                 DirectCast(Base027.Ctl(w, "TParametro"), TextBox).Text = nombre
                                                 b.Dialogos.Acciones("XF_Inputbox") = Sub(i)
                                                                                          CerradorDialogos.Todos(i).OfType(Of TextBox).First.Text = valor
                                                                                          i.AcceptButton.PerformClick()
                                                                                      End Sub
                                                 Base027.Clic(CerradorDialogos.Todos(w).First(Function(c) c.Text = "Nuevo"))
                                                 w.Close()
                                             End Sub
        Base027.Clic(Base027.Ctl(m, "ParametrizacionMenuItem"))
        m.Close()
    End Sub

    ' INICIAR:RECEPCION's path: no previous order, supplier PT1, its note; CANALT weighed on the
    ' scale. Returns the element received.
    Private Shared Function Recepcion(b As Base027, albaran As String) As String
        ' Yes answers each confirmation asked during the reception; Respuesta goes back to OK once
        ' the reception returns.
        b.Dialogos.Respuesta = DialogResult.Yes
        Dim pesaje As Action(Of Form) = Nothing
        ' A weighing window whose Visor1 has no Logistica yet is left alone, and the handler
        ' registers itself again so the next FOpPesaje is handled.
        pesaje = Sub(f)
                     If Base027.Ctl(f, "Visor1").Logistica Is Nothing Then b.Dialogos.Acciones("FOpPesaje") = pesaje : Return
                     Dim destino = DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox)
                     ' The last destination in the list is chosen. CANALT is then applied as a
                     ' manual article change before state 0, the scale reading and the save.
                     destino.SelectedIndex = destino.Items.Count - 1
                     DirectCast(Base027.Ctl(f, "TCodArticulo"), TextBox).Text = "CANALT"
                     Base027.Llamar(f, "CambiarArticuloManual")
                     DirectCast(Base027.Ctl(f, "CoEstado"), ComboBox).SelectedIndex = 0
                     Base027.Clic(Base027.Ctl(Base027.Ctl(f, "Visor1"), "BPeso"))
                     Base027.Clic(Base027.Ctl(f, "BGrabar"))
                     f.Close()
                 End Sub
        b.Dialogos.Acciones("FOpPesaje") = pesaje
        ' The wizard answers: no previous order, type PRT and supplier PT1, Siguiente, the note
        ' number in TReferencia, then Siguiente again.
        b.Dialogos.Acciones("FRecepcionar") = Sub(f)
                                                  Base027.Llamar(f, "FRecepcionar_Activated", f, EventArgs.Empty)
                                                  DirectCast(Base027.Ctl(f, "RaNoHayPedidoPrevio"), RadioButton).Checked = True
                                                  DirectCast(Base027.Ctl(f, "LOrigenTipoTercero"), Control).Text = "PRT"
                                                  DirectCast(Base027.Ctl(f, "TOrigenTercero"), Control).Text = "PT1"
                                                  Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                                                  DirectCast(Base027.Ctl(f, "TReferencia"), Control).Text = albaran
                                                  Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                                              End Sub
        StrTrazabilidad.StrT.Operaciones.Recepcion()
        ' The pause gives the saved element time to be written before the query reads it.
        Base027.Pausa(500)
        b.Dialogos.Respuesta = DialogResult.OK
        ' The element is found through its purchase header, the one whose REF_TERCERO is the given
        ' note number, joined on CodPedidoCompra. MAX picks the highest ID, and an empty result
        ' means nothing was received.
        Return b.Valor("SELECT MAX(E.ID) FROM ELEM_RECEPCION E JOIN TB_ALBC_CAB C ON C.COD_PEDIDO=E.CodPedidoCompra WHERE C.REF_TERCERO='" & albaran & "'")
    End Function

    ' An order of CT1 with one line of LOMOT, its header saved by FAlbVEditar's lines button.
    Private Shared Function Pedido(b As Base027, Optional kgReal As Double = 0) As String
        ' The empty _CodigoPedido is filled in by BLineas_Click and then read back as the new
        ' order's code.
        Dim f = b.Mostrar(New CalriRia.FAlbVEditar(b.ST.Core) With {._CodigoPedido = "", ._CodTercero = "CT1", ._CodCentro = "", ._TipoTercero = "CLT", ._EsPedido = True})
        Base027.Llamar(f, "BLineas_Click", Base027.Ctl(f, "BLineas"), EventArgs.Empty)
        Dim cod = f._CodigoPedido
        f.Close()
        ' The line is LOMOT, 1 unit, 12 kg at 4. A real unit is stored only when kgReal is given:
        ' Pedido(b, 12.5) stores UdReal 1 and KgReal 12.5, while Pedido(b) stores 0 and 0.
        b.ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(cod, CodArt:="LOMOT", UdsPedido:=1, KgsPedido:=12, Precio:=4, UdReal:=If(kgReal = 0, 0, 1), KgReal:=kgReal)
        Return cod
    End Function

    ''' <summary>
    ''' Receives an element, enters it into cutting on a lot, ships a box of that lot, then follows
    ''' the box back to its reception.
    ''' </summary>
    <Fact>
    Public Sub Trazabilidad_LaCajaExpedida_LlevaASuRecepcion()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 12.5")
            ' Each test gives the label printer its own GUID-named temp folder, quoted because
            ' temp paths may contain spaces.
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & Path.Combine(Path.GetTempPath(), "traza-" & Guid.NewGuid.ToString("N")) & """")
            Try
                Datos(b)
                Dim mp = Recepcion(b, "ALB-TZ")
                Assert.True(mp <> "", String.Join(" / ", b.Dialogos.Vistos))
                ' No reception label set: the weighing asks for one and prints none.
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("¿Formato Eti?"))
                ' INICIAR:TRANSFORMACION:ENTRADA: the element enters cutting on lot 77001.
                Dim ent = b.Mostrar(New StrTrazabilidad.FEntradaTransformacion)
                ' Lot 77001 ties this entry into cutting to the shipping weighing below, which
                ' types the same lot.
                DirectCast(Base027.Ctl(ent, "TLote"), TextBox).Text = "77001"
                ' Llamar returns the private method's result, so True means Entrar accepted the
                ' element.
                Assert.True(Base027.Llamar(ent, "Entrar", mp), String.Join(" / ", b.Dialogos.Vistos))
                ' EXPEDICION:PESAJE on an order of CT1: one box of LOMOT of lot 77001, shipped.
                Dim cod = Pedido(b)
                ' The shipping weighing takes lot 77001, destination index 2 and the first article
                ' line. Pausa(50) lets the selection's handlers run before the state, weight and
                ' save.
                b.Dialogos.Acciones("FOpPesaje") = Sub(p)
                                                       DirectCast(Base027.Ctl(p, "TLote"), TextBox).Text = "77001"
                                                       DirectCast(Base027.Ctl(p, "CoDestino"), ComboBox).SelectedIndex = 2
                                                       DirectCast(Base027.Ctl(p, "LVArticulos"), ListView).Items(0).Selected = True
                                                       Base027.Pausa(50)
                                                       DirectCast(Base027.Ctl(p, "CoEstado"), ComboBox).SelectedIndex = 0
                                                       Base027.Clic(Base027.Ctl(Base027.Ctl(p, "Visor1"), "BPeso"))
                                                       Base027.Clic(Base027.Ctl(p, "BGrabar"))
                                                       p.Close()
                                                   End Sub
                StrTrazabilidad.StrT.Datos.Produccion.ExpedicionPesaje(cod, True)
                ' The shipped box is the element recorded against the sales order.
                Dim caja = b.Valor("SELECT ID FROM ELEM_RECEPCION WHERE COD_PEDIDO_VENTA='" & cod & "'")
                Assert.True(caja <> "", String.Join(" / ", b.Dialogos.Vistos))
                ' FMain › Transformación › Seguimiento de la trazabilidad, the box's ID typed.
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(m, "TrazabilidadMenuItem"))
                Dim t = Base027.Abierto("FTrazabilidad")
                DirectCast(Base027.Ctl(t, "TId"), TextBox).Text = caja
                ' Rellenar fills the grid from the typed ID. The IDs must be exactly the box and
                ' its received element, and both sides are sorted so row order doesn't matter.
                DirectCast(t, StrTrazabilidad.FListaDatos).Rellenar()
                Dim filas = DirectCast(DirectCast(Base027.Ctl(t, "Grid"), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)
                Assert.Equal({caja, mp}.OrderBy(Function(x) x), filas.Select(Function(r) r("ID").ToString).OrderBy(Function(x) x))
                ' Single fails if the received element appears more than once; its row carries the
                ' supplier and note number given at reception.
                Dim recibido = filas.Single(Function(r) r("ID").ToString = mp)
                Assert.Equal("PT1|ALB-TZ", recibido("Proveedor") & "|" & recibido("Albaran"))
                ' The box, already shipped, can't enter cutting.
                b.Dialogos.Vistos.Clear()
                ' Vistos was cleared just before this call, so the message it finds comes from
                ' this refusal.
                Assert.False(Base027.Llamar(ent, "Entrar", caja))
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No puede entrar en transformación"))
            Finally
                ' This runs even when an assertion fails, so what StandIn started is always handed
                ' to Parar.
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Creates reception label REC1 through the label window, makes it the reception weighing's
    ''' format, and checks the text that reaches the label printer's folder.
    ''' </summary>
    <Fact>
    Public Sub Recepcion_ConLaEtiquetaDeRecepcionDefinida_SaleEnLaEtiquetadora()
        Using b As New Base027
            ' The label printer is given this folder, and the labels are read back from its files.
            Dim carpeta = Path.Combine(Path.GetTempPath(), "rec-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 8.5")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                Datos(b)
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='REC1'")
                ' INICIAR:ETIQUETAS › Nuevo: REC1, a reception label, in 028's label window.
                b.Dialogos.Acciones("FEtiquetas") = Sub(f)
                                                        Base027.Clic(CerradorDialogos.Todos(f).First(Function(c) c.Text = "Nuevo"))
                                                        f.Close()
                                                    End Sub
                ' frmEtiqueta, opened by Nuevo, gets the code, the name, content with
                ' {CodArticulo} and {Id} placeholders, and the reception check box, then saves and
                ' closes.
                b.Dialogos.Acciones("frmEtiqueta") = Sub(f)
                                                         DirectCast(Base027.Ctl(f, "TCodigo"), Control).Text = "REC1"
                                                         DirectCast(Base027.Ctl(f, "TNombre"), Control).Text = "Recepción"
                                                         DirectCast(Base027.Ctl(f, "TContenido"), Control).Text = "^XA^FDREC {CodArticulo} {Id}^FS^XZ"
                                                         DirectCast(Base027.Ctl(f, "ChRecepcion"), DevExpress.XtraEditors.CheckEdit).Checked = True
                                                         Base027.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                     End Sub
                ' PantallaLista opens FEtiquetas, whose handler clicks Nuevo.
                StrTrazabilidad.StrT.Etiquetas.PantallaLista(Nothing)
                ' The reception weighing's default label (the parameter it reads).
                Parametro(b, "EtiRecCodFormato", "REC1")
                Dim id = Recepcion(b, "ALB-ET")
                ' A further pause lets the label reach the folder before the files are read.
                Base027.Pausa(500)
                Dim etiquetas = If(Directory.Exists(carpeta), Directory.GetFiles(carpeta).Select(Function(a) File.ReadAllText(a)).ToArray(), {})
                ' Both placeholders must be filled: an element X of CANALT gives '^XA^FDREC CANALT
                ' X^FS^XZ'.
                Assert.True(etiquetas.Contains("^XA^FDREC CANALT " & id & "^FS^XZ"), String.Join(" / ", etiquetas) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                ' The format parameter is removed and the settings reloaded even when an assertion
                ' fails.
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='EtiRecCodFormato'")
                b.ST.Core.IniciarParametros = True
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Closes an Expedición directa order twice with print-on-close set: first with no report code,
    ''' expecting a warning and no job, then with ALBVT, expecting one job.
    ''' </summary>
    <Fact>
    Public Sub ExpedicionDirecta_AlCerrarConAlbVImprimirAlCerrar_ImprimeElAlbaran()
        Using b As New Base027
            Try
                Datos(b)
                ' The note's report (the customer on it) and its code, then the print on close, set as the program sets them.
                Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
                ' Earlier ALBVT rows are removed from the three report tables so the inserts don't
                ' clash.
                For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                    b.Sql("DELETE FROM " & t & " WHERE INFORME='ALBVT'")
                Next
                b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('ALBVT', 'Albarán', 'Ventas', 1, 0, 0, 1, 1, 'DX')")
                ' The section reads COD_PEDIDO and COD_TERCERO from the company's sales header
                ' table, whose name comes from Docs.TablaAlbVCab.
                b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('ALBVT', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'COD_PEDIDO,COD_TERCERO', '" & b.ST.Core.Empresa.Docs.TablaAlbVCab & "', 'COD_PEDIDO', 1)")
                b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('ALBVT', 1, 1, 1, 'C', 'COD_TERCERO', 1, 0, 0, 0)")
                ' AlbVCodImpresion is removed so the first pass runs with no report code.
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbVCodImpresion'")
                Parametro(b, "AlbVImprimirAlCerrar", "1")
                ' Closed first while no report code is set (the close says so and prints nothing), then with it.
                For Each codigo In {"", "ALBVT"}
                    ' The second pass sets ALBVT through the parameter window before its order is
                    ' made.
                    If codigo <> "" Then Parametro(b, "AlbVCodImpresion", codigo)
                    ' Each pass makes its own order with 12.5 real kg, so one pass's close doesn't
                    ' affect the other.
                    Dim cod = Pedido(b, 12.5)
                    ' Expedición directa: saved, "¿Dejo el pedido cerrado?" Yes, Cierre total.
                    b.Dialogos.Acciones("XF_DocCerrar") = Sub(x) Base027.Clic(Base027.Ctl(x, "BCierreTotal"))
                    ' The edit window saves, Yes answers whether the order stays closed, and
                    ' XF_DocCerrar picks Cierre total.
                    b.Dialogos.Acciones("FAlbVEditar") = Sub(e) Base027.Clic(Base027.Ctl(e, "TSB_Grabar"))
                    b.Dialogos.Respuesta = DialogResult.Yes
                    ' Vistos and the job count are reset on each pass, so each pass is judged on
                    ' its own.
                    b.Dialogos.Vistos.Clear()
                    Dim antes = Base027.Trabajos()
                    b.ST.Core.Empresa.Docs.AlbV.WinPantallaEditarPedido(cod)
                    ' The order is closed in both passes; only the printing differs.
                    Assert.NotEqual("", b.Valor("SELECT FECHA_CIERRE FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'"))
                    If codigo = "" Then
                        Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No se ha definido formato de impresión"))
                        ' A missing format must add no job, and Continue For skips the wait for
                        ' one.
                        Assert.Equal(antes, Base027.Trabajos())
                        Continue For
                    End If
                    ' The print finishes on its own time, so the job count is polled every 500 ms
                    ' for up to 20 s.
                    Dim fin = Now.AddSeconds(20)
                    Do While Base027.Trabajos() = antes AndAlso Now < fin
                        Base027.Pausa(500)
                    Loop
                    Assert.True(Base027.Trabajos() = antes + 1, String.Join(" / ", b.Dialogos.Vistos))
                Next
            Finally
                ' Both print parameters are removed even when an assertion fails, then the
                ' settings are reloaded.
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro IN ('AlbVCodImpresion','AlbVImprimirAlCerrar')")
                b.ST.Core.IniciarParametros = True
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Plans a pig lot, refusing an unknown supplier first, then weighs a carcass of that lot on
    ''' the line and checks the stored article, lot and gross weight.
    ''' </summary>
    <Fact>
    Public Sub MatanzaPorcino_PartidaPlanificada_SePesaEnLaLinea()
        Using b As New Base027
            ' The 96.5 given to BasculaTcp is the BRUTO the test asserts at the end.
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 96.5")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & Path.Combine(Path.GetTempPath(), "matp-" & Guid.NewGuid.ToString("N")) & """")
            Try
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='GP1'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('GP1', 'Granja Porcino', 'A')")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='CANALP'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CANALP', 'Canal porcino', 0)")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PG1'")
                ' Label PG1 is the one the weighing window later picks, by its leading code.
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PRINCIPAL) VALUES ('PG1', 'Canal', '^XA^FD{Id}^FS^XZ', 1)")
                ' The planning table is emptied completely, so the single-value query below reads
                ' only the lot created here.
                b.Sql("DELETE FROM TB_MATANZA_PLANIF")
                b.Sql("DELETE FROM " & b.ST.Core.Empresa.MatP.TablaMatanza & " WHERE COD_TERCERO='GP1'")
                ' ArticulosMatanza names CANALP as the article the line weighs.
                Parametro(b, "ArticulosMatanza", "CANALP")
                ' MATANZA:PORCINO:PLANIFICACION › Nuevo: an unknown supplier is refused, then GP1's lot PP1 of 2 pigs.
                b.Dialogos.Acciones("FMatanzaPorcinoPlanificacion") =
                    Sub(p)
                        ' This handler is registered before Nuevo is clicked. The first
                        ' TSB_Aceptar, with NOEXISTE, is refused and the window stays open, so the
                        ' second one saves GP1 with 2 units and lot PP1.
                        b.Dialogos.Acciones("FMatanzaPorcinoRegistrarPartida") = Sub(r)
                                                                                     Base027.Ctl(r, "TTercero").Text = "NOEXISTE"
                                                                                     Base027.Clic(Base027.Ctl(r, "TSB_Aceptar"))
                                                                                     Base027.Ctl(r, "TTercero").Text = "GP1"
                                                                                     Base027.Ctl(r, "TUds").Text = "2"
                                                                                     Base027.Ctl(r, "TPartida").Text = "PP1"
                                                                                     Base027.Clic(Base027.Ctl(r, "TSB_Aceptar"))
                                                                                 End Sub
                        Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                        p.Close()
                    End Sub
                StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaPlanificacion(Nothing)
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("PROVEEDOR INCORRECTO"))
                Assert.Equal("GP1|1|2|PP1", b.Valor("SELECT Proveedor || '|' || LINEA || '|' || N_UDS || '|' || partida FROM TB_MATANZA_PLANIF"))
                ' MATANZA:PORCINO:CLASIFICACION: the lot comes up; a carcass of CANALP weighed on the scale.
                Dim partida = ""
                ' TPartida is read as the window opens, which shows whether the planned lot came
                ' up. The first scale in CoBasculas is chosen before BClasificacion weighs and
                ' saves.
                b.Dialogos.Acciones("FMatanzaPorcinoPesaje") = Sub(w)
                                                                   partida = Base027.Ctl(w, "TPartida").Text
                                                                   Dim etiqueta = DirectCast(Base027.Ctl(w, "CoEtiqueta"), ComboBox)
                                                                   etiqueta.SelectedItem = etiqueta.Items.Cast(Of Object).First(Function(i) i.ToString.StartsWith("PG1"))
                                                                   Dim basculas = DirectCast(Base027.Ctl(w, "CoBasculas"), ComboBox)
                                                                   basculas.SelectedIndex = 0
                                                                   Base027.Clic(Base027.Ctl(w, "BClasificacion"))
                                                                   w.Close()
                                                               End Sub
                StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaClasificacion()
                Assert.Equal("PP1", partida)
                ' The query reads the carcass row of GP1 as article, lot and gross weight joined
                ' by '|'.
                Dim canal = b.Valor("SELECT COD_ARTICULO || '|' || PARTIDA || '|' || BRUTO FROM " & b.ST.Core.Empresa.MatP.TablaMatanza & " WHERE COD_TERCERO='GP1'")
                Assert.True(canal = "CANALP|PP1|96.5", canal & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                ' The parameter is removed and the scale and label printer handed to Parar even
                ' when an assertion fails.
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='ArticulosMatanza'")
                b.ST.Core.IniciarParametros = True
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

End Class
