' Drives FMain's pig-slaughter windows through their buttons and dialogs, then checks the rows
' they leave behind through b.Sql and b.Valor. Each test seeds its own rows, with Partida for a
' supplier's three weighed carcasses or Linea for a planned line and its configuration, and turns
' the module on through Principal. It then switches the module off again in a Finally, directly or
' through Clasificacion's cleanup. A dialog a window opens is answered by a handler registered in
' b.Dialogos.Acciones under the form's type name before the click that opens it. A handler may
' replace itself so a second dialog of the same type gets a different answer, and failed
' assertions report the dialogs listed in b.Dialogos.Vistos.
Imports System.IO

''' <summary>
''' The pig slaughter with its module on, from FMain's Matanza › Porcino menu: the planning's
''' formulas of discounts and prices, a carcass weighed into stock, the lot's registration with
''' its farm and the purchase settlement of a lot.
''' </summary>
Public Class MatanzaPorcinoTests

    ' FMain with the Matanza_Porcino module on; the module goes off again when the test ends.
    Private Shared Function Principal(b As Base027) As Form
        ' The module is switched on before FMain is shown; nothing here switches it off, so every
        ' caller does it in a Finally.
        b.ST.Modulos.CambiarActivacion("Matanza_Porcino", True, "CLAVE_ACTIVACION")
        Return b.Mostrar(New LorvaRa.FMain)
    End Function

    ' VB's InputBox (a plain Form) answered with a text, or with its own proposal when Nothing.
    Private Shared Sub Contestar(w As Form, texto As String)
        ' Only the dialog's first TextBox is filled; with texto Nothing its proposed text stays,
        ' which is how the Comprar test accepts the settlement code as offered.
        If texto IsNot Nothing Then CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = texto
        ' The button is found by its caption OK; First throws if the dialog has none, so the test
        ' fails instead of leaving the dialog open.
        CerradorDialogos.Todos(w).OfType(Of Button).First(Function(x) x.Text = "OK").PerformClick()
    End Sub

    ' Supplier GP7x with its three carcasses of CER01 (95, 96 and 95 kg net) in lot LP7x.
    Private Shared Sub Partida(b As Base027, tercero As String, lote As String)
        ' The carcass table's name comes from the company's MatP settings, so every carcass query
        ' in these tests reads it instead of naming a table.
        Dim tabla = b.ST.Core.Empresa.MatP.TablaMatanza
        ' Each insert follows a delete of the same key so reruns start from the same rows; the
        ' supplier's TB_MAQ_PARTIDAS rows go too, leaving the lot unregistered until a test
        ' inserts it.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & tercero & "', 'Granja " & tercero & "', 'A')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='CER01'")
        ' PRECIO_COMPRA 1.5 is the price the Comprar test expects on its settlement line.
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO, PRECIO_COMPRA) VALUES ('CER01', 'Canal cerdo', 0, 1.5)")
        b.Sql("DELETE FROM " & tabla & " WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("DELETE FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='" & tercero & "'")
        ' Gross 95.5, 96.5 and 95.5 with tare 0.5; NETO_MODIF is gross less 0.5, so 95, 96 and 95,
        ' 286 kg in all. IDs are the lot, a 0 and the number, e.g. LP74 and 1 give LP7401.
        For Each c In {(1, 95.5), (2, 96.5), (3, 95.5)}
            ' Dates and decimals are formatted by the database's SQL helper rather than
            ' concatenated as plain text.
            b.Sql("INSERT INTO " & tabla & " (ID, COD_TERCERO, PARTIDA, COD_ARTICULO, FECHA, N_ANIMAL, TARA, BRUTO, NETO_MODIF) VALUES ('" & lote & "0" & c.Item1 & "', '" & tercero & "', '" & lote & "', 'CER01', " &
                  b.ST.Core.dbE.SQL.A_Fecha(Today) & ", " & c.Item1 & ", 0.5, " & b.ST.Core.dbE.SQL.A_Numero(c.Item2) & ", " & b.ST.Core.dbE.SQL.A_Numero(c.Item2 - 0.5) & ")")
        Next
    End Sub

    ' Matanza › Porcino › Planificación, tabs Descuentos vivo and Precios canal: Nuevo saves a
    ' formula of each, and the list shows them.
    <Fact>
    Public Sub Planificacion_FormulasDeDescuentosYPreciosSeGrabanYListan()
        Using b As New Base027
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='CER01'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CER01', 'Canal cerdo', 0)")
                ' Both formula tables are emptied whole, so the lists checked below hold only the
                ' two formulas made here.
                b.Sql("DELETE FROM TB_MATANZA_DTOS")
                b.Sql("DELETE FROM TB_MATANZA_PRE")
                Dim m = Principal(b)
                Base027.Clic(Base027.Ctl(m, "MatPPlanificacionMenuItem"))
                Dim p = Base027.Abierto("FMatanzaPorcinoPlanificacion")
                Dim tabs = DirectCast(Base027.Ctl(p, "TabC"), TabControl)
                ' Index 1 is the Descuentos vivo tab and index 2 Precios canal; Nuevo acts on
                ' whichever tab is selected.
                tabs.SelectedIndex = 1
                b.Dialogos.Acciones("FEdRegistro") = Registro("COD_DTO=DV1", "COD_ARTICULO=CER01", "F_DESCUENTO=PV*0.98", "F_DESCUENTO_UD=PV*0.95+0.1+UD/(UD-1)")
                Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                tabs.SelectedIndex = 2
                ' The FEdRegistro handler is replaced, not added, so the second Nuevo's editor
                ' gets the price tab's fields.
                b.Dialogos.Acciones("FEdRegistro") = Registro("COD_TIPO=PC1", "COD_ARTICULO=CER01", "F_PRECIO=PC*0.95+0.1", "F_PRECIO_UD=PC*1.02")
                Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                ' The lists are rebuilt from the tables before they are read.
                Base027.Clic(Base027.Ctl(p, "TSB_RehacerLista"))
                ' Each row is its subitem texts joined by |, and rows are joined by commas; the
                ' name Canal cerdo comes from the ARTICULOS row inserted above.
                Dim filas = Function(lv As String) String.Join(",", DirectCast(Base027.Ctl(p, lv), ListView).Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text))))
                ' Expected: one row per table with code, article, article name and both formulas
                ' exactly as typed.
                Assert.True(filas("LV_DTO") = "DV1|CER01|Canal cerdo|PV*0.98|PV*0.95+0.1+UD/(UD-1)", filas("LV_DTO") & " / " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.True(filas("LV_PRE") = "PC1|CER01|Canal cerdo|PC*0.95+0.1|PC*1.02", filas("LV_PRE") & " / " & String.Join(" / ", b.Dialogos.Vistos))
                p.Close()
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    Private Shared Function Texto(f As Form, nombre As String) As String
        ' Reads any named control's text; used on the settlement window's labels.
        Return DirectCast(Base027.Ctl(f, nombre), Control).Text
    End Function

    ' The record editor (SW.FEdRegistro) filled with field=value pairs and accepted.
    Private Shared Function Registro(ParamArray campos() As String) As Action(Of Form)
        ' The values are fixed when the handler is built but only typed when the editor opens.
        Return Sub(w)
                   ' The editor's boxes are read from its _cajas field, keyed by column name.
                   Dim cajas = DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))
                   For Each c In campos
                       ' Each pair is split at its first =, so a value may hold more = signs; a
                       ' pair with none makes IndexOf return -1 and Substring throw.
                       Dim i = c.IndexOf("="c)
                       cajas(c.Substring(0, i)).Text = c.Substring(i + 1)
                   Next
                   ' BAceptar is clicked only after every field has been set.
                   Base027.Clic(Base027.Ctl(w, "BAceptar"))
               End Sub
    End Function

    ' Matanza › Porcino › Romaneo, Registrar partida of a weighed lot with no farm typed: the
    ' farm is picked among the supplier's centres and stored as the lot's centre.
    <Fact>
    Public Sub Romaneo_RegistrarPartidaGuardaLaGranjaDelProveedor()
        Using b As New Base027
            Try
                Partida(b, "GP74", "LP74")
                b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='GP74'")
                ' Two centres make the choice matter: the FGrDatos handler picks 02, Granja Norte,
                ' and the expected lot row carries that code and name.
                b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre, N_REG_SANITARIO) VALUES ('GP74', '01', 'GR', 'Granja Sur', 'ES01'), ('GP74', '02', 'GR', 'Granja Norte', 'ES02')")
                Dim m = Principal(b)
                Base027.Clic(Base027.Ctl(m, "MatPRomaneoMenuItem"))
                Dim f = Base027.Abierto("FMatanzaPorcino")
                DirectCast(Base027.Ctl(f, "TCodTercero"), TextBox).Text = "GP74"
                DirectCast(Base027.Ctl(f, "TPartida"), TextBox).Text = "LP74"
                ' An empty centre is what makes BGenPartida offer the supplier's centres.
                DirectCast(Base027.Ctl(f, "TCentro"), TextBox).Text = ""
                b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                      ' Selects the row whose first column is 02, then
                                                      ' confirms it with TSB_Seleccionar.
                                                      DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).First(Function(i) i.Text = "02").Selected = True
                                                      Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                                  End Sub
                ' The guide's number, then the pigs' count.
                b.Dialogos.Acciones("Form") = Sub(w)
                                                  ' The handler swaps itself for one answering 3
                                                  ' before answering 7401, so the swap is in place
                                                  ' before the second InputBox can open.
                                                  b.Dialogos.Acciones("Form") = Sub(w2) Contestar(w2, "3")
                                                  Contestar(w, "7401")
                                              End Sub
                Base027.Clic(Base027.Ctl(f, "BGenPartida"))
                ' The lot's centre, farm, guide and pig count, joined with | in SQL.
                Dim lote = b.Valor("SELECT COD_CENTRO || '|' || granja || '|' || N_GUIA || '|' || N_COCHINOS FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='GP74' AND partida='LP74'")
                Assert.True(lote = "02|Granja Norte|7401|3", lote & " / " & String.Join(" / ", b.Dialogos.Vistos))
                f.Close()
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    ' Matanza › Porcino › Romaneo, Comprar of a registered lot of 3 carcasses whose supplier has
    ' its settlement data: the settlement is made with one line of the article at its purchase
    ' price, and the lot and its carcasses carry its code.
    <Fact>
    Public Sub Romaneo_ComprarGeneraLaLiquidacionDeLaPartida()
        Using b As New Base027
            Try
                Partida(b, "GP73", "LP73")
                ' The lot is registered with 3 pigs, and the planning row below marks it as
                ' today's purchase (EsCompra 1) of 3 units.
                b.Sql("INSERT INTO TB_MAQ_PARTIDAS (COD_TERCERO, partida, COD_CENTRO, N_COCHINOS) VALUES ('GP73', 'LP73', '01', 3)")
                b.Sql("DELETE FROM TB_MATANZA_PLANIF WHERE Proveedor='GP73'")
                b.Sql("INSERT INTO TB_MATANZA_PLANIF (Proveedor, partida, FECHA, LINEA, N_UDS, EsCompra) VALUES ('GP73', 'LP73', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 1, 3, 1)")
                b.Sql("DELETE FROM TB_TERC_MATANZA WHERE COD_TERCERO='GP73'")
                ' Settlement data: purchase type C, formulas DV1 and PC1, DTO_PP 2 switched on by
                ' CH_DTO_PP, and PORC_RENDIMIENTO 78.
                b.Sql("INSERT INTO TB_TERC_MATANZA (COD_TERCERO, TIPO_COMPRA, TIPO_DTO, TIPO_PRECIOS_CANAL, CH_DTO_PP, DTO_PP, PORC_RENDIMIENTO) VALUES ('GP73', 'C', 'DV1', 'PC1', 1, 2, 78)")
                ' Lines are deleted before headers because this delete finds the supplier's
                ' settlements through TB_CABLIQ.
                b.Sql("DELETE FROM TB_LINLIQ WHERE COD_LIQ IN (SELECT COD_LIQ FROM TB_CABLIQ WHERE COD_TERCERO='GP73')")
                b.Sql("DELETE FROM TB_CABLIQ WHERE COD_TERCERO='GP73'")
                Dim m = Principal(b)
                Base027.Clic(Base027.Ctl(m, "MatPRomaneoMenuItem"))
                Dim f = Base027.Abierto("FMatanzaPorcino")
                DirectCast(Base027.Ctl(f, "TCodTercero"), TextBox).Text = "GP73"
                DirectCast(Base027.Ctl(f, "TPartida"), TextBox).Text = "LP73"
                ' The settlement's code as proposed; then the settlement's window.
                b.Dialogos.Acciones("Form") = Sub(w) Contestar(w, Nothing)
                Dim ventana = ""
                b.Dialogos.Acciones("FLiquidacionEditar") = Sub(w)
                                                                ' The settlement window's code, lot and line count
                                                                ' are captured when it opens, then it is closed so
                                                                ' Comprar can go on.
                                                                ventana = Texto(w, "LCodigo") & "|" & Texto(w, "LPartida") & "|" & DirectCast(Base027.Ctl(w, "LV"), ListView).Items.Count
                                                                w.Close()
                                                            End Sub
                Base027.Clic(Base027.Ctl(f, "BComprar"))
                Dim codigo = b.Valor("SELECT COD_LIQ FROM TB_CABLIQ WHERE COD_TERCERO='GP73' AND partida='LP73'")
                Dim cabecera = b.Valor("SELECT P_DTO || '|' || IMPORTE_BRUTO || '|' || IMPORTE_BASE FROM TB_CABLIQ WHERE COD_LIQ='" & codigo & "'")
                ' Expected header: 286 kg × 1.5 = 429 gross, and 429 less the 2% discount, 429 ×
                ' 0.98 = 420.42, as base.
                Assert.True(cabecera = "2|429|420.42", codigo & ":" & cabecera & " / " & ventana & " / " & String.Join(" / ", b.Dialogos.Vistos))
                ' The window showed the same code, the lot and a single line.
                Assert.Equal(codigo & "|LP73|1", ventana)
                ' One CER01 line: 3 units, the 286 net kg, at the article's 1.5, for 429.
                Assert.Equal("3|286|1.5|429|CER01", b.Valor("SELECT UDS || '|' || KILOS || '|' || PRECIO || '|' || IMPORTE || '|' || COD_ARTICULO FROM TB_LINLIQ WHERE COD_LIQ='" & codigo & "'"))
                Assert.Equal(codigo & "|3", b.Valor("SELECT COD_LIQ || '|' || N_COCHINOS FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='GP73'"))
                ' All three carcasses carry the settlement's code, and each one's ID_COMPRA equals
                ' its own ID.
                Assert.Equal("3", b.Valor("SELECT COUNT(*) FROM " & b.ST.Core.Empresa.MatP.TablaMatanza & " WHERE COD_TERCERO='GP73' AND COD_LIQ='" & codigo & "' AND ID_COMPRA=ID"))
                f.Close()
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    ' Matanza › Porcino › Romaneo listed for supplier GP75, then the supplier changed to GP76 and
    ' a saved romaneo listing chosen: the listing shows GP76's carcasses, the ones its totals count.
    <Fact>
    Public Sub Romaneo_ListadoElegido_ConElFiltroCambiado()
        Using b As New Base027
            Try
                Partida(b, "GP75", "LP75")
                Partida(b, "GP76", "LP76")
                b.Sql("DELETE FROM D_Listados WHERE Codigo='RP75'")
                ' The saved listing's SQL has placeholders {M} for the carcass table and {WFiltro}
                ' for the filter; PartidaListado is the column read back.
                b.Sql("INSERT INTO D_Listados (Codigo, Nombre, Tipo, Orden, ISql) VALUES ('RP75', 'Partidas', 'RomP', 1, 'SELECT M.ID, M.PARTIDA AS PartidaListado FROM {M} M{WFiltro} ORDER BY M.ID')")
                Dim m = Principal(b)
                Base027.Clic(Base027.Ctl(m, "MatPRomaneoMenuItem"))
                Dim f = Base027.Abierto("FMatanzaPorcino")
                DirectCast(Base027.Ctl(f, "TCodTercero"), TextBox).Text = "GP75"
                ' GP75 is listed first, so the grid holds its carcasses before the filter changes.
                Base027.Clic(Base027.Ctl(f, "BRellenar"))
                ' The supplier changes without a new listing, so the chosen listing must read the
                ' filter as it now stands.
                DirectCast(Base027.Ctl(f, "TCodTercero"), TextBox).Text = "GP76"
                Dim co = DirectCast(Base027.Ctl(f, "CoLista"), ComboBox)
                ' Combo items read code: name, so RP75: Partidas is the saved listing.
                co.SelectedIndex = co.Items.IndexOf("RP75: Partidas")
                Dim v = DirectCast(DirectCast(Base027.Ctl(f, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                Dim partidas = String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "PartidaListado").ToString))
                f.Close()
                ' Three LP76 rows, one per carcass of GP76's lot; any LP75 row would mean the old
                ' filter was used.
                Assert.True(partidas = "LP76,LP76,LP76", partidas & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                ' The listing is removed even when an assertion fails.
                b.Sql("DELETE FROM D_Listados WHERE Codigo='RP75'")
                b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    ' Matanza › Porcino › Liquidaciones, Borrar of a settlement whose slaughter type keeps its
    ' carcasses in a table of its own: the settlement goes, and those carcasses lose its code.
    <Fact>
    Public Sub Liquidaciones_BorrarLiberaLasCanalesDeLaTablaDeSuTipo()
        Using b As New Base027
            Try
                ' A table of its own for type PW88, registered in Mat_Tipos, with one carcass
                ' W8801 tied to settlement LQ88.
                b.Sql("DROP TABLE IF EXISTS MAT_W88")
                b.Sql("CREATE TABLE MAT_W88 (ID varchar(20), COD_LIQ varchar(20))")
                b.Sql("INSERT INTO MAT_W88 (ID, COD_LIQ) VALUES ('W8801', 'LQ88')")
                b.Sql("DELETE FROM Mat_Tipos WHERE Tipo='PW88'")
                b.Sql("INSERT INTO Mat_Tipos (Tipo, Nombre, Tabla) VALUES ('PW88', 'Porcino W88', 'MAT_W88')")
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='GP88'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('GP88', 'Granja GP88', 'A')")
                b.Sql("DELETE FROM TB_CABLIQ WHERE COD_LIQ='LQ88'")
                ' TipoMat PW88 points the settlement at MAT_W88 rather than at the company's
                ' carcass table.
                b.Sql("INSERT INTO TB_CABLIQ (COD_LIQ, COD_TERCERO, PARTIDA, FECHA_COMPRA, TipoMat) VALUES ('LQ88', 'GP88', 'LP88', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 'PW88')")
                Dim m = Principal(b)
                Base027.Clic(Base027.Ctl(m, "MatPLiquidacionesMenuItem"))
                Dim l = Base027.Abierto("FLiquidaciones")
                ' Filtering by the settlement's code makes it the list's first row.
                DirectCast(Base027.Ctl(l, "TId"), Control).Text = "LQ88"
                Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
                Dim lv = DirectCast(Base027.Ctl(l, "LV"), ListView)
                lv.Items(0).Selected = True
                lv.Items(0).Focused = True
                ' The delete's confirmation box is answered Yes.
                b.Dialogos.Respuesta = DialogResult.Yes
                Base027.Clic(Base027.Ctl(l, "TSB_Borrar"))
                Assert.True("0" = b.Valor("SELECT COUNT(*) FROM TB_CABLIQ WHERE COD_LIQ='LQ88'"), String.Join(" / ", b.Dialogos.Vistos))
                ' COALESCE turns a NULL COD_LIQ into -, so - means the code was cleared.
                Assert.Equal("-", b.Valor("SELECT COALESCE(COD_LIQ, '-') FROM MAT_W88 WHERE ID='W8801'"))
                l.Close()
            Finally
                b.Sql("DELETE FROM Mat_Tipos WHERE Tipo='PW88'")
                ' The session's type cache is cleared after PW88 is deleted, so later tests don't
                ' find a type whose table is dropped next.
                StrTrazabilidad.ModGlobal._Sesion.Matanza.Tipos.BorrarCaches()
                b.Sql("DROP TABLE IF EXISTS MAT_W88")
                b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    ' Matanza › Porcino › Liquidaciones, an exported settlement: the list follows the export
    ' filter as it is switched, leaving it out of the pending ones and showing it among the exported.
    <Fact>
    Public Sub Liquidaciones_FiltroDeExportacionRehaceLaLista()
        Using b As New Base027
            Try
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='GP89'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('GP89', 'Granja GP89', 'A')")
                b.Sql("DELETE FROM TB_CABLIQ WHERE COD_LIQ='LQ89'")
                ' CH_EXPORTADO 1 marks the settlement as exported.
                b.Sql("INSERT INTO TB_CABLIQ (COD_LIQ, COD_TERCERO, PARTIDA, FECHA_COMPRA, CH_EXPORTADO) VALUES ('LQ89', 'GP89', 'LP89', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 1)")
                Dim m = Principal(b)
                Base027.Clic(Base027.Ctl(m, "MatPLiquidacionesMenuItem"))
                Dim l = Base027.Abierto("FLiquidaciones")
                DirectCast(Base027.Ctl(l, "TId"), Control).Text = "LQ89"
                Dim lv = DirectCast(Base027.Ctl(l, "LV"), ListView)
                Dim vistos As New List(Of String)
                ' The list is read right after each radio button is checked, with no rebuild
                ' click, so checking the button itself must redo the list.
                For Each opcion In {"OExp_0", "OExp_1"}
                    DirectCast(Base027.Ctl(l, opcion), RadioButton).Checked = True
                    ' Only LQ89's texts are kept, so an option where it is missing gives an empty
                    ' part such as OExp_0:.
                    vistos.Add(opcion & ":" & String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).Where(Function(t) t = "LQ89")))
                Next
                ' Absent from the pending list, present among the exported.
                Assert.True(String.Join(" ", vistos) = "OExp_0: OExp_1:LQ89", String.Join(" ", vistos) & " / " & String.Join(" / ", b.Dialogos.Vistos))
                l.Close()
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    ' Supplier GP71, article CER01 and label PG71, the day's planned lot LP71 of 3 on line 1, and
    ' the configuration's parameters given as name=value.
    Private Shared Sub Linea(b As Base027, ParamArray parametros() As String)
        ' Everything is keyed to GP71, CER01, PG71 and LP71, and the supplier's carcasses are
        ' deleted so its only carcass is the one weighed.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='GP71'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('GP71', 'Granja 71', 'A')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='CER01'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('CER01', 'Canal cerdo', 0)")
        b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PG71'")
        ' PG71 is a main label (CH_PRINCIPAL 1) whose content holds an {Id} placeholder.
        b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PRINCIPAL) VALUES ('PG71', 'Canal', '^XA^FD{Id}^FS^XZ', 1)")
        ' TB_MATANZA_PLANIF is emptied whole, so LP71 is the day's only planned lot.
        b.Sql("DELETE FROM TB_MATANZA_PLANIF")
        b.Sql("INSERT INTO TB_MATANZA_PLANIF (PROVEEDOR, FECHA, LINEA, N_UDS, partida) VALUES ('GP71', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 1, 3, 'LP71')")
        b.Sql("DELETE FROM " & b.ST.Core.Empresa.MatP.TablaMatanza & " WHERE COD_TERCERO='GP71'")
        ' ArticulosMatanza=CER01 is always added after the caller's parameters; each name=value is
        ' split at =, and only the first two parts are used.
        For Each p In parametros.Append("ArticulosMatanza=CER01").Select(Function(x) x.Split("="c))
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='" & p(0) & "'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('" & p(0) & "', '" & p(1) & "', '*', '*', '*')")
        Next
        ' Set once the rows are written; Clasificacion sets it again after deleting them.
        b.ST.Core.IniciarParametros = True
    End Sub

    ' Matanza › Porcino › Clasificación, its window with label PG71 and the first scale picked, and
    ' the user's steps in it (on the window's thread); the label printer and scale stand in for the line.
    Private Shared Sub Clasificacion(b As Base027, pasos As Action(Of Form))
        ' The scale is given port 5031 and the weight 92.8, which is the BRUTO the weighing tests
        ' expect.
        Dim bascula = Base027.StandIn("BasculaTcp", "5031 92.8")
        ' The label printer gets port 9100 and a path under the temp folder made unique by a GUID,
        ' so runs don't share it.
        Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & Path.Combine(Path.GetTempPath(), "matp-" & Guid.NewGuid.ToString("N")) & """")
        Try
            Dim m = Principal(b)
            ' The weighing window is driven from this handler: label PG71 and the first scale are
            ' picked before the caller's steps run, and the window is closed after them.
            b.Dialogos.Acciones("FMatanzaPorcinoPesaje") = Sub(w)
                                                               Dim etiqueta = DirectCast(Base027.Ctl(w, "CoEtiqueta"), ComboBox)
                                                               ' The label is found by the start of the item's
                                                               ' text, so PG71 must be among the items or First
                                                               ' throws.
                                                               etiqueta.SelectedItem = etiqueta.Items.Cast(Of Object).First(Function(i) i.ToString.StartsWith("PG71"))
                                                               DirectCast(Base027.Ctl(w, "CoBasculas"), ComboBox).SelectedIndex = 0
                                                               pasos(w)
                                                               w.Close()
                                                           End Sub
            Base027.Clic(Base027.Ctl(m, "MatPClasificacionMenuItem"))
        Finally
            ' Runs even when the window or the steps fail: Linea's ArticulosMatanza and MatanzaPlc
            ' rows go, the module goes off, and scale and printer are stopped.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='ArticulosMatanza' OR Parametro LIKE 'MatanzaPlc%'")
            b.ST.Core.IniciarParametros = True
            b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            Base027.Parar(bascula)
            Base027.Parar(etiquetadora)
        End Try
    End Sub

    ' Clasificación: a carcass of the planned lot weighed on the scale gets its stock element
    ' under the carcass's ID, and the slaughter row that ID as ID_COMPRA.
    <Fact>
    Public Sub Clasificacion_CanalPesadaPasaAlStock()
        Using b As New Base027
            Linea(b)
            ' No PLC parameters here, so the carcass is weighed only by clicking BClasificacion.
            Clasificacion(b, Sub(w) Base027.Clic(Base027.Ctl(w, "BClasificacion")))
            ' ID, ID_COMPRA (empty when NULL) and BRUTO of the supplier's only carcass, Linea
            ' having cleared GP71's earlier ones.
            Dim canal = b.Valor("SELECT ID || '|' || COALESCE(ID_COMPRA,'') || '|' || BRUTO FROM " & b.ST.Core.Empresa.MatP.TablaMatanza & " WHERE COD_TERCERO='GP71'")
            Dim id = canal.Split("|"c)(0)
            ' ID_COMPRA must equal the ID, and BRUTO is the scale's 92.8.
            Assert.True(canal = id & "|" & id & "|92.8", canal & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' The stock element shares the carcass's ID and carries its article and supplier.
            Dim elemento = b.Valor("SELECT COD_ARTICULO || '|' || PROVEEDOR FROM ELEM_RECEPCION WHERE ID='" & id & "'")
            Assert.True(elemento = "CER01|GP71", elemento & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Clasificación of a lot planned with one guide and farm: the weighed carcass is stored
    ' with that guide and farm.
    <Fact>
    Public Sub Clasificacion_CanalGuardaLaGuiaYExplotacionDeLaPartida()
        Using b As New Base027
            Linea(b)
            ' Guide and farm are set only on the planning, so the carcass can only get them from
            ' there.
            b.Sql("UPDATE TB_MATANZA_PLANIF SET Guia='G71', Explotacion='ES0710000001' WHERE PROVEEDOR='GP71'")
            Clasificacion(b, Sub(w) Base027.Clic(Base027.Ctl(w, "BClasificacion")))
            Dim canal = b.Valor("SELECT COALESCE(Guia,'') || '|' || COALESCE(Explotacion,'') FROM " & b.ST.Core.Empresa.MatP.TablaMatanza & " WHERE COD_TERCERO='GP71'")
            Assert.True(canal = "G71|ES0710000001", canal & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Clasificación listening to the line's controller: a carcass's weight and class is answered
    ' OK, a bad frame ER, and the repeat RP, whose reprint shows its box for longer than the
    ' listener's 5 seconds, ORP once the box is answered.
    <Fact>
    Public Sub Clasificacion_RepeticionDelAutomataRecibeORP()
        Using b As New Base027
            Linea(b, "MatanzaPlc=1", "MatanzaPlcIp=127.0.0.1", "MatanzaPlcPuerto=5032", "MatanzaPlcCharIni=@<2>", "MatanzaPlcCharFin=@<3>", "MatanzaPlcArticulo=CER01")
            ' The weighed carcass's box closed at once; the reprint's answered after 6 seconds.
            b.Dialogos.Acciones("FrmOk") = Sub(w)
                                               ' The first FrmOk swaps in a new handler before
                                               ' closing, so the second box, the reprint's, waits
                                               ' 6000 ms before it closes.
                                               b.Dialogos.Acciones("FrmOk") = Sub(w2)
                                                                                  Base027.Pausa(6000)
                                                                                  w2.Close()
                                                                              End Sub
                                               w.Close()
                                           End Sub
            Dim respuestas As New List(Of String)
            Clasificacion(b, Sub(w)
                                 ' Reading is switched on before the controller thread sends, and
                                 ' off again once it has finished.
                                 Base027.Clic(Base027.Ctl(w, "BActivarLectura"))
                                 ' The frames go out on their own thread, so the window's thread
                                 ' can keep pausing while each frame is sent and its reply awaited
                                 ' with a timeout of 10.
                                 Dim plc As New Threading.Thread(Sub()
                                                                     For Each trama In {"0928004", "09X8004", "RP"}
                                                                         Dim r = "", ini = "", fin = ""
                                                                         ' Each frame is wrapped in the configured markers,
                                                                         ' and the reply comes back in r.
                                                                         StrL.Utils.TcpIp.ClienteTcp.sh_EnviarDatos("PLC", "127.0.0.1", 5032, "@<2>" & trama & "@<3>", 10, "@<", ">", r, ini, fin)
                                                                         ' Characters 2 and 3 are trimmed from the reply's
                                                                         ' ends before it is kept.
                                                                         respuestas.Add(r.Trim(ChrW(2), ChrW(3)))
                                                                     Next
                                                                 End Sub)
                                 plc.Start()
                                 ' The window's thread waits in 100 ms pauses until all three
                                 ' replies are in.
                                 Do While plc.IsAlive
                                     Base027.Pausa(100)
                                 Loop
                                 Base027.Clic(Base027.Ctl(w, "BActivarLectura"))
                             End Sub)
            ' OK for the good frame, ER for the bad one, and ORP for the repeat even though its
            ' box stays open past 5 seconds.
            Assert.True(String.Join(" ", respuestas) = "OK7 ER7 ORP", String.Join(" ", respuestas) & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
