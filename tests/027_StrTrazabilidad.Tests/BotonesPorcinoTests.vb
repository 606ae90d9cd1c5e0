' Clicks through pig slaughter, weighing, contract and production-order screens, and checks what
' each button or menu item leaves behind. Each test seeds its rows with b.Sql (delete, then
' insert) and registers handlers in b.Dialogos.Acciones keyed by form type name. It then calls the
' entry point that shows the screen, so the handlers run while that call is in progress. Handlers
' append observations to vistos, which is compared in order afterwards, and the database is
' queried for what was saved. Printing is checked by counting Base027.Trabajos before and after,
' and labels by counting files in a temporary folder.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The buttons and menu items of the pig slaughter screens, the weighing screen and two screens of
''' 028: the day's slaughter list (ClMatanzaPorcino.MostrarLista), the
''' planning line (FMatanzaPorcinoRegistrarPartida from the planning's Nuevo), the batch list, the
''' weighing screen as INICIAR:TRANSFORMACION:PIEZAS opens it, and a contract's lines.
''' </summary>
Public Class BotonesPorcinoTests

    ''' <summary>
    ''' Filters the day's slaughter list by date, supplier and article, then copies, prints and
    ''' edits it. Finally it changes articles by batch using the supplier's change type.
    ''' </summary>
    <Fact>
    Public Sub ListaDeMatanzaPorcino_FiltraCopiaImprimeYCambiaArticulos()
        Using b As New Base027
            ' Table name from the company settings, so the seeds and the final query use the table
            ' the list is configured with.
            Dim tabla = b.ST.Core.Empresa.MatP.TablaMatanza
            ' Literals for today and yesterday from A_Fecha, so the dates match the format the
            ' database layer writes.
            Dim hoy = b.ST.Core.dbE.SQL.A_Fecha(Today), ayer = b.ST.Core.dbE.SQL.A_Fecha(Today.AddDays(-1))
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO IN ('GB1','GB2')")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('GB1', 'Granja B1', 'A'), ('GB2', 'Granja B2', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('CANALB','CANALB90')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CANALB', 'Canal B', 0), ('CANALB90', 'Canal B 90-100', 0)")
            ' The whole table is emptied. "hoy=3" then counts only this test's rows dated today:
            ' B001, B002 and B003.
            b.Sql("DELETE FROM " & tabla)
            ' Each row string supplies ID, supplier, batch, gross weight and date, and the insert
            ' appends article CANALB, tare 0.5 and 1 animal. B000 is the one row dated yesterday,
            ' and B003 belongs to GB2.
            For Each r In {"'B001', 'GB1', 'L1', 95.5, " & hoy, "'B002', 'GB1', 'L1', 111, " & hoy, "'B000', 'GB1', 'L0', 92, " & ayer, "'B003', 'GB2', 'L9', 96, " & hoy}
                b.Sql("INSERT INTO " & tabla & " (ID, COD_TERCERO, PARTIDA, BRUTO, FECHA, COD_ARTICULO, TARA, N_ANIMAL) VALUES (" & r & ", 'CANALB', 0.5, 1)")
            Next
            ' GB1's article change: 90 to 100 kg of CANALB become CANALB90.
            b.Sql("DELETE FROM TB_TERC_MATANZA WHERE COD_TERCERO='GB1'")
            b.Sql("INSERT INTO TB_TERC_MATANZA (COD_TERCERO, TIPO_CAMBIO_ART) VALUES ('GB1', 'TCB')")
            b.Sql("DELETE FROM TB_MATANZA_CAMBIO_LIN WHERE TIPO_CAMBIO_ART='TCB'")
            b.Sql("INSERT INTO TB_MATANZA_CAMBIO_LIN (Desde, Hasta, ART_ORIGEN, ART_HEMBRA, TIPO_CAMBIO_ART, LINEA) VALUES (90, 100, 'CANALB', 'CANALB90', 'TCB', 1)")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatanzaPorcino") =
                Sub(f)
                    Dim v = DirectCast(Base027.Ctl(f, "GridView1"), GridView)
                    ' Recorded as soon as the list opens, before any filter is touched.
                    vistos.Add("hoy=" & v.RowCount)
                    ' The "..." of the dates, the supplier and the article fill the filter.
                    Fecha(b, Today.AddDays(-1))
                    ' The date answer is set before the click on the date "..." button. The
                    ' recorded comparison uses Format(…, "d"), the short date of the current
                    ' culture, so the check doesn't depend on the date pattern.
                    Base027.Clic(Base027.Ctl(f, "BFecha_0"))
                    vistos.Add("desde=" & (Texto(f, "TFecha_0") = Format(Today.AddDays(-1), "d")))
                    Fecha(b, Today)
                    Base027.Clic(Base027.Ctl(f, "BFecha_1"))
                    ElegirCodigo(b, "GB1")
                    ' Supplier and article are set the same way, each answer just before its
                    ' button. The texts recorded show what the pickers wrote back.
                    Base027.Clic(Base027.Ctl(f, "BTercero"))
                    vistos.Add("tercero=" & Texto(f, "TCodTercero"))
                    Elegir(b, "CANALB")
                    Base027.Clic(Base027.Ctl(f, "BArticulo"))
                    vistos.Add("articulo=" & Texto(f, "TCodArticulo"))
                    ' Yesterday to today, GB1 and CANALB leave three rows: B000, B001 and B002.
                    ' B003 is GB2's.
                    Base027.Clic(Base027.Ctl(f, "BRellenar"))
                    vistos.Add("filtradas=" & v.RowCount)
                    ' Copiar lista: the rows to the clipboard.
                    Clipboard.Clear()
                    Base027.Clic(Base027.Ctl(f, "BCopiar"))
                    ' Each ID is searched in the clipboard text. Only B000, B001 and B002 are
                    ' expected, so the copy follows the filtered grid and not the whole table.
                    vistos.Add("copiadas=" & String.Join(",", {"B000", "B001", "B002", "B003"}.Where(Function(id) Clipboard.GetText.Contains(id))))
                    ' Imprimir: the list's rows in the print preview.
                    b.Dialogos.Acciones("PrintPreviewDialog") = Sub(p)
                                                                    ' Records the preview's DocumentName;
                                                                    ' "impresion=Table" is expected.
                                                                    vistos.Add("impresion=" & DirectCast(p, PrintPreviewDialog).Document.DocumentName)
                                                                    p.Close()
                                                                End Sub
                    Base027.Clic(Base027.Ctl(f, "BImprimir"))
                    ' Editar: the focused row's record.
                    v.FocusedRowHandle = 0
                    b.Dialogos.Acciones("FEdicion") = Sub(e)
                                                          ' FEdicion's _condicion is read through Base027.Ctl.
                                                          ' It must be ID='…' with the ID of grid row 0, the
                                                          ' row just focused.
                                                          vistos.Add("editar=" & (CStr(Base027.Ctl(e, "_condicion")) = "ID='" & v.GetDataRow(0)(0).ToString & "'"))
                                                          e.Close()
                                                      End Sub
                    Base027.Clic(Base027.Ctl(f, "BEditar"))
                    ' Act. artículos: batch L1 of GB1 by its change type.
                    DirectCast(Base027.Ctl(f, "TPartida"), TextBox).Text = "L1"
                    ' The batch L1 combines with the filters already set, so only B001 and B002
                    ' are candidates. With tare 0.5, B002's 111 is outside 90–100, so it keeps
                    ' CANALB, and B000's batch is L0.
                    Base027.Clic(Base027.Ctl(f, "BActArticulos"))
                    Base027.Clic(Base027.Ctl(f, "BCerrar"))
                    ' BCerrar must hide the form; Not f.Visible records that.
                    vistos.Add("cerrada=" & Not f.Visible)
                End Sub
            StrTrazabilidad.ClMatanzaPorcino.MostrarLista(Nothing, "")
            Assert.True({"hoy=3", "desde=True", "tercero=GB1", "articulo=CANALB", "filtradas=3", "copiadas=B000,B001,B002", "impresion=Table", "editar=True", "cerrada=True"}.SequenceEqual(vistos),
                        String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' Only B001 of batch L1 (95 kg) is in the 90-100 band.
            Assert.Equal("B000:CANALB,B001:CANALB90,B002:CANALB,B003:CANALB", b.Valor("SELECT GROUP_CONCAT(ID || ':' || COD_ARTICULO) FROM (SELECT * FROM " & tabla & " ORDER BY ID)"))
            ' The list must have reported one updated record in a message box, matching the single
            ' row changed to CANALB90.
            Assert.Contains(b.Dialogos.Vistos, Function(m) m.Contains("1 REGISTROS ACTUALIZADOS"))
        End Using
    End Sub

    ' The report engine's tables and the planning line's report (MatPlanif, its supplier).
    Private Shared Sub InformePlanificacion(b As Base027)
        ' The report engine's tables are checked with ComprobarEstructura before any delete or
        ' insert touches them.
        Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
        For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
            ' Removes any earlier MatPlanif rows from all three tables, so the inserts below can't
            ' collide with a previous run.
            b.Sql("DELETE FROM " & t & " WHERE INFORME='MatPlanif'")
        Next
        b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('MatPlanif', 'Planificación', 'Matanza', 1, 0, 0, 1, 1, 'DX')")
        ' One header section reading PL.PROVEEDOR and PL.N_UDS from TB_MATANZA_PLANIF, ordered by
        ' supplier.
        b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('MatPlanif', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'PL.PROVEEDOR,PL.N_UDS', 'TB_MATANZA_PLANIF PL', 'PL.PROVEEDOR', 1)")
        ' A single object in section 1 that prints PROVEEDOR.
        b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('MatPlanif', 1, 1, 1, 'C', 'PROVEEDOR', 1, 0, 0, 0)")
    End Sub


    ''' <summary>
    ''' Creates a planning line through its "..." pickers and adds a detail through its own pickers.
    ''' The line is then printed, previewed, its format opened and the printer settings shown; the
    ''' saved rows are checked afterwards.
    ''' </summary>
    <Fact>
    Public Sub PlanificacionPorcino_LineaConSusSelectoresEImpresion()
        Using b As New Base027
            b.Sql("DELETE FROM Mat_Tipos WHERE Tipo='PB'")
            ' Slaughter type PB has no check texts; the line only needs a code to pick.
            b.Sql("INSERT INTO Mat_Tipos (Tipo, Nombre) VALUES ('PB', 'Porcino B')")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRB'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('PRB', 'Proveedores B', 'P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO IN ('GB1','TB1')")
            ' GB1, the supplier, and TB1, the carrier, both have PRB as their default party type,
            ' which the type then code pickers below rely on.
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('GB1', 'Granja B1', 'PRB', 'A'), ('TB1', 'Transportes B1', 'PRB', 'A')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='GB2'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('GB2', 'Granja B2', 'PRB', 'A')")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='GB2'")
            ' GB2 has a single centre, C2 "Nave 2", which the detail's centre picker chooses.
            b.Sql("INSERT INTO TB_CENTROS (COD_TIPO, COD_TERCERO, COD_CENTRO, NOMBRE) VALUES ('PRB', 'GB2', 'C2', 'Nave 2')")
            ' Both planning tables are emptied. "filas=1" and the single-row queries after the run
            ' then read only this test's line.
            b.Sql("DELETE FROM TB_MATANZA_PLANIF")
            b.Sql("DELETE FROM TB_MATANZA_PLANIFL")
            InformePlanificacion(b)
            Dim vistos As New List(Of String)
            Try
                b.Dialogos.Acciones("FMatanzaPorcinoPlanificacion") =
                    Sub(p)
                        ' Registered before TSB_Nuevo is clicked, because that click shows the
                        ' line window.
                        b.Dialogos.Acciones("FMatanzaPorcinoRegistrarPartida") =
                            Sub(r)
                                Fecha(b, Today.AddDays(1))
                                ' Each picker answer is set immediately before its button is
                                ' clicked: the date, then supplier, slaughter type, carrier type
                                ' and carrier code.
                                Base027.Clic(Base027.Ctl(r, "BFecha"))
                                ElegirCodigo(b, "GB1")
                                Base027.Clic(Base027.Ctl(r, "BProveedor"))
                                ElegirCodigo(b, "PB")
                                Base027.Clic(Base027.Ctl(r, "BTipoMat"))
                                ElegirCodigo(b, "PRB")
                                Base027.Clic(Base027.Ctl(r, "BTteTipo"))
                                Elegir(b, "TB1")
                                Base027.Clic(Base027.Ctl(r, "BTteCodigo"))
                                ' Compared later to vistos(0). LTteCodigoNombre must show the
                                ' carrier's name, "Transportes B1".
                                vistos.Add(Texto(r, "TFecha") & "|" & Texto(r, "TTercero") & "|" & Texto(r, "TTipoMat") & "|" & Texto(r, "LTteTipo") & "|" & Texto(r, "TTteCodigo") & "|" & Texto(r, "LTteCodigoNombre"))
                                DirectCast(Base027.Ctl(r, "TUds"), TextBox).Text = "2"
                                ' With 2 units typed, Aceptar saves the line that the list refill
                                ' then shows.
                                Base027.Clic(Base027.Ctl(r, "TSB_Aceptar"))
                            End Sub
                        Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                        ' The list is refilled after Nuevo, so the new line appears and the grid's
                        ' RowCount is 1.
                        Base027.Clic(Base027.Ctl(p, "TSB_RehacerLista"))
                        Dim g = DirectCast(Base027.Ctl(p, "GridView1"), GridView)
                        vistos.Add("filas=" & g.RowCount)
                        ' Editar: the line again; Impresora, then Imprimir and Vista previa of its format (MatPlanif).
                        g.FocusedRowHandle = 0
                        ' Replaces the Nuevo handler, so the window that TSB_Editar opens is
                        ' driven for the detail, the printing and the format.
                        b.Dialogos.Acciones("FMatanzaPorcinoRegistrarPartida") =
                            Sub(r)
                                ' Líneas › Nuevo: a detail of this line, its origin party, type and centre from their "...".
                                b.Dialogos.Acciones("FMatanzaPorcinoPlanifDetalle") =
                                    Sub(d)
                                        ElegirCodigo(b, "PRB")
                                        Base027.Clic(Base027.Ctl(d, "BTipoTercero"))
                                        Elegir(b, "GB2")
                                        Base027.Clic(Base027.Ctl(d, "BTercero"))
                                        ' The centre picker is a FGrDatos window. Its ListView
                                        ' item "C2" is selected and TSB_Seleccionar is clicked.
                                        ' First throws if GB2 has no centre C2.
                                        b.Dialogos.Acciones("FGrDatos") = Sub(w)
                                                                              Dim lv = DirectCast(Base027.Ctl(w, "LV"), ListView)
                                                                              lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "C2").Selected = True
                                                                              Base027.Clic(Base027.Ctl(w, "TSB_Seleccionar"))
                                                                          End Sub
                                        Base027.Clic(Base027.Ctl(d, "BCentro"))
                                        ' TProveedor is expected to be GB1, the line's supplier,
                                        ' even though only the type, party and centre were picked
                                        ' in this window.
                                        vistos.Add("detalle=" & Texto(d, "TProveedor") & "|" & Texto(d, "LTipoTercero") & "|" & Texto(d, "TTercero") & "|" & Texto(d, "TCentro") & "|" & Texto(d, "LCentro"))
                                        DirectCast(Base027.Ctl(d, "TUdsPrev"), TextBox).Text = "5"
                                        Base027.Clic(Base027.Ctl(d, "TSB_Aceptar"))
                                    End Sub
                                Base027.Clic(Base027.Ctl(r, "TSB_DetalleNuevo"))
                                ' Printing is counted as jobs: the count is taken before Imprimir,
                                ' then polled every 500 ms until it changes or 20 seconds pass.
                                ' The difference must be 1.
                                Dim antes = Base027.Trabajos()
                                Base027.Clic(Base027.Ctl(r, "ImprimirMenuItem"))
                                Dim fin = Now.AddSeconds(20)
                                Do While Base027.Trabajos() = antes AndAlso Now < fin
                                    Base027.Pausa(500)
                                Loop
                                vistos.Add("impresos=" & (Base027.Trabajos() - antes))
                                ' Vistos is emptied so that "previa=" holds only what the preview
                                ' produced. It must contain "Page 1".
                                b.Dialogos.Vistos.Clear()
                                Base027.Clic(Base027.Ctl(r, "VistaPreviaMenuItem"))
                                Base027.Pausa(1000)
                                vistos.Add("previa=" & String.Join(";", b.Dialogos.Vistos))
                                ' Modificar formato: MatPlanif in the report designer.
                                b.Dialogos.Acciones("FMain") = Sub(w)
                                                                   vistos.Add("formato=" & w.GetType.FullName & ":" & CStr(Base027.Ctl(w, "Infor").Informe))
                                                                   w.Close()
                                                               End Sub
                                Base027.Clic(Base027.Ctl(r, "ModificarFormatoToolStripMenuItem"))
                                Base027.Clic(Base027.Ctl(r, "ImpresoraToolStripMenuItem"))
                                ' After Impresora the form's _PSetting must be set.
                                vistos.Add("impresora=" & (Base027.Ctl(r, "_PSetting") IsNot Nothing))
                                r.Close()
                            End Sub
                        ' Editar acts on the focused row 0, the only line, so the second handler
                        ' runs on that line.
                        Base027.Clic(Base027.Ctl(p, "TSB_Editar"))
                        p.Close()
                    End Sub
                ' Entries 0 to 6 of vistos are, in order: the line's picked values, filas,
                ' detalle, impresos, previa, formato and impresora. The assertions below index
                ' them in that order.
                StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaPlanificacion(Nothing)
                ' The "..." of the date, supplier, slaughter type and carrier (type, then code) fill the line saved.
                Assert.Equal(Format(Today.AddDays(1), "d") & "|GB1|PB|PRB|TB1|Transportes B1", vistos(0))
                ' SUBSTR(FECHA,1,10) compares only the date part, formatted here as yyyy-MM-dd, so
                ' any time part of the stored value is ignored.
                Assert.Equal("GB1|" & Format(Today.AddDays(1), "yyyy-MM-dd") & "|1|PB|TB1", b.Valor("SELECT Proveedor || '|' || SUBSTR(FECHA,1,10) || '|' || LINEA || '|' || TipoMat || '|' || COD_TRANSPORT FROM TB_MATANZA_PLANIF"))
                ' Imprimir sends the line's MatPlanif to the printer, Vista previa shows its page, Impresora offers the printers.
                Assert.True({"filas=1", "detalle=GB1|PRB|GB2|C2|Nave 2", "impresos=1"}.SequenceEqual(vistos.Skip(1).Take(3)), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("GB1|1|1|GB2|C2|5", b.Valor("SELECT PROVEEDOR || '|' || LINEA || '|' || DETALLE || '|' || TERCERO || '|' || CENTRO || '|' || UDS_PREV FROM TB_MATANZA_PLANIFL"))
                Assert.True(vistos(4).StartsWith("previa=") AndAlso vistos(4).Contains("Page 1"), vistos(4))
                Assert.Equal("formato=DrameZa.FMain:MatPlanif", vistos(5))
                Assert.Equal("impresora=True", vistos(6))
                ' A dialog seen during the run must start with "Print:" and mention PDF.
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.StartsWith("Print:") AndAlso v.Contains("PDF"))
            Finally
                ' In Finally, so type PB is removed even when an assertion fails.
                b.Sql("DELETE FROM Mat_Tipos WHERE Tipo='PB'")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Lists GB1's batches and checks that Imprimir sends them to the print preview.
    ''' </summary>
    <Fact>
    Public Sub PartidasPorcino_ImprimirLista()
        Using b As New Base027
            b.Sql("DELETE FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='GB1'")
            ' Two batches of GB1, so the list view holds 2 items and the preview reads
            ' "Partidas|2".
            b.Sql("INSERT INTO TB_MAQ_PARTIDAS (COD_TERCERO, PARTIDA, NOMBRE, FECHA) VALUES ('GB1', 'L1', 'Granja B1', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & "), ('GB1', 'L2', 'Granja B1', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ")")
            Dim visto = ""
            b.Dialogos.Acciones("FMatanzaPorcinoPartidas") =
                Sub(f)
                    DirectCast(Base027.Ctl(f, "TCodTercero"), TextBox).Text = "GB1"
                    Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
                    ' Registered before TSB_Imprimir. The handler reads the list's ListView from
                    ' the outer form f, which is still open while the preview shows.
                    b.Dialogos.Acciones("PrintPreviewDialog") = Sub(p)
                                                                    Dim d = DirectCast(p, PrintPreviewDialog).Document
                                                                    visto = d.DocumentName & "|" & DirectCast(Base027.Ctl(f, "LV"), ListView).Items.Count
                                                                    p.Close()
                                                                End Sub
                    Base027.Clic(Base027.Ctl(f, "TSB_Imprimir"))
                    f.Close()
                End Sub
            ' Opens the batches screen; the handler above fills it, prints it and closes it.
            StrTrazabilidad.ClMatanzaPorcino.PantallaPartidas(Nothing)
            ' Imprimir lista: the batches listed, in the print preview.
            Assert.True("Partidas|2" = visto, visto & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ''' <summary>
    ''' Joins the LVArticulos codes that end in "B", the suffix of this file's seeded articles.
    ''' Article rows from other data therefore don't change the expected strings.
    ''' </summary>
    Private Shared Function Articulos(f As Form) As String
        Return String.Join(",", DirectCast(Base027.Ctl(f, "LVArticulos"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text).Where(Function(c) c.EndsWith("B")))
    End Function

    ''' <summary>
    ''' Works the piece weighing screen: family, cutting, article, lot, brand and dates from their
    ''' buttons and again from the Datos menu, then the list of weighings, the weighing by order
    ''' line and closing.
    ''' </summary>
    <Fact>
    Public Sub PesajeDePiezas_DatosDeLaPesadaDesdeSusBotonesYMenus()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('LOMOB','PALEB')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_PRODUCTO_TERMINADO, TIPO_PRECIO) VALUES ('LOMOB', 'Lomo B', 'FB1', 1, 0), ('PALEB', 'Paleta B', 'FB2', 1, 0)")
            b.Sql("DELETE FROM TB_FAMILIAS WHERE Codigo IN ('FB1','FB2')")
            b.Sql("INSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('FB1', 'Lomos B'), ('FB2', 'Paletas B')")
            b.Sql("DELETE FROM TB_DESPIECES WHERE Cod_Despiece IN ('DB1','DB2')")
            b.Sql("INSERT INTO TB_DESPIECES (Cod_Despiece, Descripcion) VALUES ('DB1', 'Despiece B'), ('DB2', 'Despiece B2')")
            b.Sql("DELETE FROM TB_DESPIECE_ELEM WHERE COD_DESPIECE IN ('DB1','DB2')")
            ' Cutting DB1 yields PALEB and DB2 yields LOMOB, both from CANALB. The article list
            ' after each pick is therefore "PALEB" and then "LOMOB".
            b.Sql("INSERT INTO TB_DESPIECE_ELEM (COD_ARTICULO, COD_ELEMENTO, COD_DESPIECE, ORDEN) VALUES ('CANALB', 'PALEB', 'DB1', 1), ('CANALB', 'LOMOB', 'DB2', 1)")
            b.Sql("DELETE FROM TB_MARCAS WHERE Marca IN ('MB','MB2')")
            b.Sql("INSERT INTO TB_MARCAS (Marca, Descripcion) VALUES ('MB', 'Marca B'), ('MB2', 'Marca B2')")
            b.Sql("DELETE FROM TB_PARTES WHERE PARTE='PP-00042'")
            ' Order PP-00042 with Lote '42' and one line, LOMOB. Answering 42 to CAMBIAR PARTE is
            ' expected to give "parte=PP-00042:LOMOB".
            b.Sql("INSERT INTO TB_PARTES (PARTE, NOMBRE, Tipo, Lote) VALUES ('PP-00042', 'Parte B', 'D', '42')")
            b.Sql("DELETE FROM TB_PARTES_PT WHERE PARTE='PP-00042'")
            b.Sql("INSERT INTO TB_PARTES_PT (PARTE, LINEA, COD_CAJAS, ARTICULO) VALUES ('PP-00042', 1, 'LOMOB', 'Lomo B')")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='UsarPartesProd'")
            ' UsarPartesProd set to 1 for every profile, user and workstation ('*').
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('UsarPartesProd', '1', '*', '*', '*')")
            ' IniciarParametros is set after the config row is written, and again in Finally after
            ' the row is deleted, so the screen runs with this setting and later tests run without
            ' it.
            b.ST.Core.IniciarParametros = True
            Dim vistos As New List(Of String)
            Try
                b.Dialogos.Acciones("FOpPesaje") =
                    Sub(f)
                        ' Datos › Seleccionar familia, then the cutting's "...".
                        ElegirCodigo(b, "FB1")
                        Base027.Clic(Base027.Ctl(f, "SeleccionarFamiliaToolStripMenuItem"))
                        ' FB1 holds only LOMOB among the articles ending in B, so the family pick
                        ' leaves "LOMOB".
                        vistos.Add("familia=" & Articulos(f))
                        Elegir(b, "DB1")
                        Base027.Clic(Base027.Ctl(f, "BDespiece"))
                        vistos.Add("despiece=" & Texto(f, "TDespiece") & ":" & Articulos(f))
                        Elegir(b, "DB2")
                        ' The Datos menu item must behave like the "..." button: choosing DB2
                        ' replaces DB1 and the articles become LOMOB.
                        Base027.Clic(Base027.Ctl(f, "SeleccionarDespieceMenuItem"))
                        vistos.Add("despiece=" & Texto(f, "TDespiece") & ":" & Articulos(f))
                        ' The article's "...".
                        Elegir(b, "LOMOB")
                        Base027.Clic(Base027.Ctl(f, "BCodArticulo"))
                        vistos.Add("articulo=" & Texto(f, "TCodArticulo") & ":" & Texto(f, "LNombreArticulo"))
                        ' Lot, brand and slaughter date.
                        Responder(b, "77")
                        Base027.Clic(Base027.Ctl(f, "BLote"))
                        ElegirCodigo(b, "MB")
                        Base027.Clic(Base027.Ctl(f, "BMarca"))
                        Fecha(b, Today.AddDays(-2))
                        Base027.Clic(Base027.Ctl(f, "BFechaMatanza"))
                        ' Both the slaughter date text box and get_FechaSacrificio, called by name
                        ' through Base027.Llamar, must give the date picked two days back.
                        vistos.Add("datos=" & Texto(f, "TLote") & ":" & Texto(f, "TMarca") & ":" & (Texto(f, "TFechaMatanza") = Format(Today.AddDays(-2), "d")) & ":" & (CStr(Base027.Llamar(f, "get_FechaSacrificio")) = Format(Today.AddDays(-2), "d")))
                        ' The same from the Datos menu.
                        Responder(b, "78")
                        Base027.Clic(Base027.Ctl(f, "CambiarLoteToolStripMenuItem"))
                        ElegirCodigo(b, "MB2")
                        Base027.Clic(Base027.Ctl(f, "CambiarMarcaToolStripMenuItem"))
                        Fecha(b, Today.AddDays(-3))
                        Base027.Clic(Base027.Ctl(f, "CambiarFechaMatanzaMenuItem"))
                        ' Cambiar fecha de producción and Cambiar lote alfanumérico (lote2).
                        Fecha(b, Today.AddDays(-1))
                        Base027.Clic(Base027.Ctl(f, "CambiarFechaProduccionMenuItem"))
                        Responder(b, "AB12")
                        Base027.Clic(Base027.Ctl(f, "CambiarLoteAlfanuméricolote2ToolStripMenuItem"))
                        ' The production date is read through get_FechaProduccion. TLote2 must
                        ' hold "AB12", the alphanumeric lot typed for lote2.
                        vistos.Add("produccion=" & (CStr(Base027.Llamar(f, "get_FechaProduccion")) = Format(Today.AddDays(-1), "d")) & ":" & Texto(f, "TLote2"))
                        ' The Datos menu items must have replaced the button values: lot 78, brand
                        ' MB2, slaughter date three days back.
                        vistos.Add("datos=" & Texto(f, "TLote") & ":" & Texto(f, "TMarca") & ":" & (Texto(f, "TFechaMatanza") = Format(Today.AddDays(-3), "d")) & ":" & (CStr(Base027.Llamar(f, "get_FechaSacrificio")) = Format(Today.AddDays(-3), "d")))
                        ' Pesadas › Mostrar lista de pesadas: the detail tab.
                        Base027.Clic(Base027.Ctl(f, "MostrarListaDePesadasMenuItem"))
                        ' Mostrar lista de pesadas must switch XtraTabC to XtraTabPageDetalle.
                        vistos.Add("lista=" & DirectCast(Base027.Ctl(f, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPage.Name)
                        ' Operaciones › Pesaje por nº de línea del parte: none yet; then CAMBIAR PARTE (number 42).
                        Base027.Clic(Base027.Ctl(f, "PesajePorNLíneaParteMenuItem"))
                        Responder(b, "42")
                        Base027.Clic(Base027.Ctl(f, "BCambiarParte"))
                        vistos.Add("parte=" & Texto(f, "LParte") & ":" & Articulos(f))
                        ' Once the order is set, the same item opens XF_PesajeClasificadorPiezas.
                        ' Its caption is recorded and it is closed.
                        b.Dialogos.Acciones("XF_PesajeClasificadorPiezas") = Sub(w)
                                                                                 vistos.Add("lineas=" & w.Text)
                                                                                 w.Close()
                                                                             End Sub
                        Base027.Clic(Base027.Ctl(f, "PesajePorNLíneaParteMenuItem"))
                        ' F11 - Cerrar pantalla.
                        Base027.Clic(Base027.Ctl(f, "CerrarMenuItem"))
                        vistos.Add("cerrada=" & Not f.Visible)
                    End Sub
                ' As INICIAR:TRANSFORMACION:PIEZAS opens it.
                StrTrazabilidad.StrT.Datos.Produccion.PantallaPiezas("", "", "")
                ' The expected list follows the click order above. The parte entry shows the
                ' order's LOMOB line driving the article list.
                Assert.True({"familia=LOMOB", "despiece=DB1:PALEB", "despiece=DB2:LOMOB", "articulo=LOMOB:Lomo B", "datos=77:MB:True:True", "produccion=True:AB12", "datos=78:MB2:True:True", "lista=XtraTabPageDetalle",
                             "parte=PP-00042:LOMOB", "lineas=Pesaje clasificador de piezas", "cerrada=True"}.SequenceEqual(vistos),
                            String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Seleccione antes el parte"))
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='UsarPartesProd'")
                ' In Finally, after the config row is deleted, so later tests see UsarPartesProd
                ' unset.
                b.ST.Core.IniciarParametros = True
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A reception of supplier PQ1 with no previous order. It weighs, repeats the label, takes the
    ''' totals label, deletes a weighing, weighs again and finishes. The line's kg and units must
    ''' then match the weighings left.
    ''' </summary>
    <Fact>
    Public Sub PesajeDeRecepcion_EtiquetasPesadasYFinal()
        Using b As New Base027
            ' A fresh folder per run (a Guid in its name), so label counts include only this run's
            ' files.
            Dim carpeta = Path.Combine(Path.GetTempPath(), "porc-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 12.5")
            ' Base027.StandIn is called with "EtiquetadoraTcp", port 9100 and the folder. The
            ' label counts below read the files that appear in that folder, and it is stopped in
            ' Finally.
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRQ'")
                b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('PRQ', 'Proveedores Q', 'P', 'A')")
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PQ1'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('PQ1', 'Proveedor Q', 'PRQ', 'A')")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='CANALQ'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CANALQ', 'Canal Q', 0)")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='CAMQ'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('CAMQ', 'Camara Q')")
                ' Earlier delivery notes, lines and weighings of PQ1 and CANALQ are removed. The
                ' final sums then cover only this run's weighings.
                b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_TERCERO='PQ1'")
                b.Sql("DELETE FROM TB_ALBC_LIN WHERE COD_ARTICULO='CANALQ'")
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_ARTICULO='CANALQ'")
                b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC'")
                b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PA', 'EMP1', '01', '9999', 70, 0, 1)")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='RECQ'")
                ' Reception label RECQ with {CodArticulo} and {Id} fields. The expected text "REC
                ' CANALQ <id>^" shows them filled with the article and the weighing id.
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_RECEPCION) VALUES ('RECQ', 'Recepción Q', '^XA^FDREC {CodArticulo} {Id}^FS^XZ', 1)")
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='EtiRecCodFormato'")
                ' EtiRecCodFormato points reception labels at RECQ. IniciarParametros below lets
                ' the setting take effect.
                b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('EtiRecCodFormato', 'RECQ', '*', '*', '*')")
                b.ST.Core.IniciarParametros = True
                b.Dialogos.Respuesta = DialogResult.Yes
                Dim vistos As New List(Of String)
                ' The labels received that carry a text (the stand-in's folder).
                Dim etiquetas = Function(texto As String) If(Directory.Exists(carpeta), Directory.GetFiles(carpeta).Count(Function(a) File.ReadAllText(a).Contains(texto)), 0)
                ' Declared as Nothing first so the lambda can refer to itself and register itself
                ' again.
                Dim pesaje As Action(Of Form) = Nothing
                pesaje = Sub(f)
                             ' A FOpPesaje whose Visor1 has no Logistica is skipped. Registering
                             ' pesaje again before returning keeps the handler in place for the
                             ' next FOpPesaje shown.
                             If Base027.Ctl(f, "Visor1").Logistica Is Nothing Then b.Dialogos.Acciones("FOpPesaje") = pesaje : Return
                             Dim destino = DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox)
                             ' The last destination in the list is chosen. CambiarArticuloManual
                             ' is then called by name, so the typed CANALQ is taken as the
                             ' article.
                             destino.SelectedIndex = destino.Items.Count - 1
                             DirectCast(Base027.Ctl(f, "TCodArticulo"), TextBox).Text = "CANALQ"
                             Base027.Llamar(f, "CambiarArticuloManual")
                             DirectCast(Base027.Ctl(f, "CoEstado"), ComboBox).SelectedIndex = 0
                             ' One weighing: BPeso on Visor1 takes the weight, and after a pause
                             ' BGrabar saves it. The pauses give the weight and the label time to
                             ' arrive.
                             Dim pesar = Sub()
                                             Base027.Clic(Base027.Ctl(Base027.Ctl(f, "Visor1"), "BPeso"))
                                             Base027.Pausa(300)
                                             Base027.Clic(Base027.Ctl(f, "BGrabar"))
                                             Base027.Pausa(500)
                                         End Sub
                             pesar()
                             ' _UltimoId holds the id of the weighing just saved. The label text
                             ' searched below uses it.
                             Dim id = CStr(Base027.Ctl(f, "_UltimoId"))
                             ' The trailing "^" ends the match right after the id, so a longer id
                             ' sharing its prefix can't be counted.
                             vistos.Add("pesada=" & etiquetas("REC CANALQ " & id & "^"))
                             ' Etiquetas › Repetir última etiqueta, then Obtener etiqueta de totales.
                             Base027.Clic(Base027.Ctl(f, "RepetirUltimaEtiquetaMenuItem"))
                             Base027.Pausa(500)
                             ' Repeating writes another file with the same text, so the count
                             ' rises from 1 to 2.
                             vistos.Add("repetida=" & etiquetas("REC CANALQ " & id & "^"))
                             Base027.Clic(Base027.Ctl(f, "EtiquetaTotalesMenuItem"))
                             Base027.Pausa(500)
                             ' The totals label leaves both fields empty, giving "REC  ^" with two
                             ' spaces. LTotalKg is expected empty afterwards ("totales=1:").
                             vistos.Add("totales=" & etiquetas("REC  ^") & ":" & Texto(f, "LTotalKg"))
                             ' Pesadas › Mostrar lista de pesadas, then Borrar pesada on its row.
                             Base027.Clic(Base027.Ctl(f, "MostrarListaDePesadasMenuItem"))
                             Dim detalle = DirectCast(Base027.Ctl(f, "GridDetalle"), DevExpress.XtraGrid.GridControl).MainView
                             vistos.Add("detalle=" & detalle.RowCount)
                             ' Borrar pesada acts on the listed weighing. Its row must leave both
                             ' ELEM_RECEPCION and the detail grid, giving "0:0".
                             Base027.Clic(Base027.Ctl(f, "BorrarPesadaMenuItem"))
                             vistos.Add("borrada=" & b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE ID='" & id & "'") & ":" & detalle.RowCount)
                             ' A new weighing, then Finalizar recepción.
                             pesar()
                             vistos.Add("finalizar=" & DirectCast(Base027.Ctl(f, "FinalizarRecepcionMenuItem"), ToolStripMenuItem).Visible)
                             ' A line out of step with its weighings (as one typed by hand leaves it), recalculated on finishing.
                             b.Sql("UPDATE TB_ALBC_LIN SET KG_REAL=99, UD_REAL=9 WHERE COD_ARTICULO='CANALQ'")
                             ' Finishing must close the screen. If it stays open it is closed
                             ' here, so the run can continue.
                             Base027.Clic(Base027.Ctl(f, "FinalizarRecepcionMenuItem"))
                             vistos.Add("cerrada=" & Not f.Visible)
                             If f.Visible Then f.Close()
                         End Sub
                b.Dialogos.Acciones("FOpPesaje") = pesaje
                ' The wizard: FRecepcionar_Activated is raised by hand, then "no previous order"
                ' is checked and type PRQ and supplier PQ1 are filled; BSiguiente moves on,
                ' reference ALB-Q is typed and BSiguiente is clicked again.
                b.Dialogos.Acciones("FRecepcionar") = Sub(f)
                                                          Base027.Llamar(f, "FRecepcionar_Activated", f, EventArgs.Empty)
                                                          DirectCast(Base027.Ctl(f, "RaNoHayPedidoPrevio"), RadioButton).Checked = True
                                                          DirectCast(Base027.Ctl(f, "LOrigenTipoTercero"), Control).Text = "PRQ"
                                                          DirectCast(Base027.Ctl(f, "TOrigenTercero"), Control).Text = "PQ1"
                                                          Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                                                          DirectCast(Base027.Ctl(f, "TReferencia"), Control).Text = "ALB-Q"
                                                          Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                                                      End Sub
                ' As INICIAR:RECEPCION opens it: no previous order, supplier PQ1.
                StrTrazabilidad.StrT.Operaciones.Recepcion()
                ' A short pause so the work started by the last clicks is done before vistos is
                ' read.
                Base027.Pausa(500)
                ' The weighing's label, again, and the totals' (the counters then zeroed); the weighing
                ' listed and deleted; the reception finished with its line recalculated from its weighings.
                Assert.True({"pesada=1", "repetida=2", "totales=1:", "detalle=1", "borrada=0:0", "finalizar=True", "cerrada=True"}.SequenceEqual(vistos),
                            String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                ' KG_REAL:UD_REAL must equal the net weight (gross minus tare) and package count
                ' of the weighings left. The 99 and 9 written just before finishing show these
                ' were recomputed and not kept.
                Assert.Equal(b.Valor("SELECT COALESCE(SUM(PESO_BRUTO-TARA),0) || ':' || SUM(NUM_BULTOS) FROM ELEM_RECEPCION WHERE COD_ARTICULO='CANALQ'"),
                             b.Valor("SELECT KG_REAL || ':' || UD_REAL FROM TB_ALBC_LIN WHERE COD_ARTICULO='CANALQ'"))
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='EtiRecCodFormato'")
                b.ST.Core.IniciarParametros = True
                Base027.Parar(bascula)
                ' In Finally, so both helpers started at the top are stopped even when an
                ' assertion fails.
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Edits a contract line's description, then Cancelar cambios. The saved description must come
    ''' back both on screen and in ContratosLin.
    ''' </summary>
    <Fact>
    Public Sub Contrato_CancelarCambiosDeLaLinea()
        Using b As New Base027
            b.Sql("DELETE FROM ContratosLin WHERE IdContrato=9331")
            b.Sql("DELETE FROM ContratosCab WHERE IdContrato=9331")
            b.Sql("INSERT INTO ContratosCab (IdContrato, Contrato, Nombre, EsCompra) VALUES (9331, 'CTB', 'Contrato B', 0)")
            ' Contract 9331 is a sales contract (EsCompra 0) with one line, "Lomo de temporada".
            b.Sql("INSERT INTO ContratosLin (IdContrato, Linea, Orden, Descripcion, CantidadEstimada, TipoPrecio, PrecioMon, PDto1, PDto2, PDto3) VALUES (9331, 1, 1, 'Lomo de temporada', 10, 1, 4.5, 0, 0, 0)")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("frmContrato") =
                Sub(f)
                    Dim v = DirectCast(Base027.Ctl(f, "GridView1"), GridView)
                    v.FocusedRowHandle = 0
                    v.SelectRow(0)
                    ' Row 0 is focused and selected, then a pause, so the line's fields are loaded
                    ' before TDescripcion is read.
                    Base027.Pausa()
                    Dim descripcion = DirectCast(Base027.Ctl(f, "TDescripcion"), Control)
                    ' The first entry also records whether BCancelarLinea is enabled; it is
                    ' expected True.
                    vistos.Add(descripcion.Text & "|" & DirectCast(Base027.Ctl(f, "BCancelarLinea"), Control).Enabled)
                    descripcion.Text = "Cambiada"
                    ' Cancelar cambios (a draft contract): the line as saved again.
                    Base027.Clic(Base027.Ctl(f, "BCancelarLinea"))
                    ' After the cancel, TDescripcion must show the saved text again.
                    vistos.Add(descripcion.Text)
                    ' The next question is answered No, so closing the form doesn't save
                    ' "Cambiada". The database check afterwards relies on this.
                    b.Dialogos.Respuesta = DialogResult.No
                    f.Close()
                End Sub
            ' Opens contract 9331 for editing; the frmContrato handler above runs on it.
            b.ST.Core.Empresa.Contratos.WinPantallaEditar(9331)
            Assert.True({"Lomo de temporada|True", "Lomo de temporada"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("Lomo de temporada", b.Valor("SELECT Descripcion FROM ContratosLin WHERE IdContrato=9331"))
        End Using
    End Sub

    ''' <summary>
    ''' Refills the production orders list from yesterday and prints the order in view with report
    ''' PPB.
    ''' </summary>
    <Fact>
    Public Sub Partes_RellenarListaEImprimirParte()
        Using b As New Base027
            b.Sql("DELETE FROM TB_PARTES WHERE PARTE='D3300001'")
            ' Order D3300001 is dated yesterday, so the list as it opens doesn't show it
            ' ("hoy=-1").
            b.Sql("INSERT INTO TB_PARTES (PARTE, TIPO, NOMBRE, FECHA) VALUES ('D3300001', 'D', 'Despiece B', " & b.ST.Core.dbE.SQL.A_Fecha(Today.AddDays(-1)) & ")")
            ' A report of the orders (alias P, as the list's print filters them).
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
            For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                b.Sql("DELETE FROM " & t & " WHERE INFORME='PPB'")
            Next
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('PPB', 'Parte B', 'Produccion', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('PPB', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'P.PARTE,P.NOMBRE', 'TB_PARTES P', 'P.PARTE', 1)")
            ' Report PPB reads TB_PARTES under alias P, matching how the list's print filters it,
            ' and prints NOMBRE.
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('PPB', 1, 1, 1, 'C', 'NOMBRE', 1, 0, 0, 0)")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim vistos As New List(Of String)
            Dim accion = Sub(l As Form)
                             Dim g = DirectCast(Base027.Ctl(l, "_strGridPartes"), DorraLor.XtraGridManager).GridV
                             ' fila returns the row index of D3300001, or -1 through
                             ' DefaultIfEmpty when the grid doesn't hold it.
                             Dim fila = Function() Enumerable.Range(0, g.RowCount).Where(Function(i) g.GetDataRow(i)(0).ToString = "D3300001").DefaultIfEmpty(-1).First()
                             vistos.Add("hoy=" & fila())
                             ' Listado › Rellenar lista from yesterday.
                             DirectCast(Base027.Ctl(l, "TFecha_0"), Control).Text = Format(Today.AddDays(-1), "d")
                             ' With the start date set to yesterday, the refill must bring the
                             ' order in.
                             Base027.Clic(Base027.Ctl(l, "MeRellenaLista"))
                             vistos.Add("ayer=" & (fila() >= 0))
                             ' Imprimir parte: the order in view with the report chosen.
                             g.FocusedRowHandle = fila()
                             ' FSeleccionaInforme is filtered to PPB and its AcceptButton clicked,
                             ' so that report is the one printed.
                             b.Dialogos.Acciones("FSeleccionaInforme") = Sub(s)
                                                                             DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "PPB"
                                                                             CType(s.AcceptButton, Button).PerformClick()
                                                                         End Sub
                             ' Jobs are counted before Imprimir and polled every 500 ms for up to
                             ' 20 seconds. Exactly one new job is expected.
                             Dim antes = Base027.Trabajos()
                             Base027.Clic(Base027.Ctl(l, "BImprimir"))
                             Dim fin = Now.AddSeconds(20)
                             Do While Base027.Trabajos() = antes AndAlso Now < fin
                                 Base027.Pausa(500)
                             Loop
                             vistos.Add("impresos=" & (Base027.Trabajos() - antes))
                             l.Close()
                         End Sub
            ' hecho records whether the FPartes handler ran when the menu item was clicked.
            Dim hecho = False
            b.Dialogos.Acciones("FPartes") = Sub(w)
                                                 hecho = True
                                                 accion(w)
                                             End Sub
            Base027.Clic(Base027.Ctl(m, "PartesDeDespieceToolStripMenuItem"))
            ' If the handler didn't run, it is removed and the same steps are run on the FPartes
            ' form that Base027.Abierto finds open, so the test doesn't depend on which way the
            ' form appears.
            If Not hecho Then
                b.Dialogos.Acciones.Remove("FPartes")
                accion(Base027.Abierto("FPartes"))
            End If
            ' The three entries hold in either path, because both paths run the same accion.
            Assert.True({"hoy=-1", "ayer=True", "impresos=1"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
