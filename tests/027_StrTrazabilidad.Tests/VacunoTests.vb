' These tests drive the slaughter-side windows of the program from start to finish. Each test
' seeds rows with raw SQL through a Base027 instance and registers callbacks in
' b.Dialogos.Acciones, keyed by form name. It then opens a screen, and those callbacks fill, click
' and close the form that appears. The callbacks write into captured locals, and the assertions
' run only after the opening call returns, comparing those locals with fresh database reads. Lote
' builds the two-animal lot that most tests start from, and ComenzarMatanza replays the list's
' start-of-slaughter steps; tests that switch the module on or leave lots open undo that in
' Finally blocks.
Imports System.IO

' Cattle slaughter: a lot starts its slaughter from the lots list, one carcass is
' classified and weighed on workstation 001's TCP scale and shows in the romaneo; the breeds'
' master, the lot's purchase marks and settlement, an animal's viscera decommissioned and the
' farmers' information screen.
Public Class VacunoTests

    ' The lots list filtered on one farmer, all its lots chosen, Selección > Comenzar matanza.
    Private Shared Sub ComenzarMatanza(lista As Form, tercero As String)
        ' The farmer filter is set before TSB_RehacerLista rebuilds the grid, and SelectAll runs
        ' after the rebuild, so the selection covers only that farmer's lots when the menu item
        ' acts on the selected rows.
        DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = tercero
        Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
        DirectCast(DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView).SelectAll()
        Base027.Clic(Base027.Ctl(lista, "SeleccionComenzarMatanzaMenuItem"))
    End Sub

    ''' <summary>
    ''' One lot of two animals is created through its card, started from the list, one carcass is
    ''' graded and weighed, and then the romaneo is read. Each Acciones entry is set before the call
    ''' that opens its form, because the callbacks run while the screens are shown.
    ''' </summary>
    <Fact>
    Public Sub PartidaDeVacuno_SeSacrificaClasificaYPesaEnLaBascula_YSaleEnElRomaneo()
        Using b As New Base027
            ' The scale is started before Try so that Finally can always stop it with Parar; the
            ' 312.5 in its argument is the same figure later asserted as the carcass's PesoBruto.
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 312.5")
            Try
                ' Type GAN with TIPO 'P' and farmer G33 are recreated on every run, so the values
                ' typed into TTercero and LTipoTercero match known rows.
                b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='GAN'")
                b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('GAN', 'Ganaderos', 'P')")
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G33'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G33', 'Ganadero 33')")
                ' Older lines still lacking a classification date get one, so that, as the later
                ' assertion expects, the classification screen starts with this lot's first
                ' animal, ES330000001.
                b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
                ' The MP counter for series MV is reset to 0 for the current year, so the new lot
                ' is numbered from a known starting point.
                b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='MP'")
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('MP', 'EMP1', '01', '" & Today.Year & "', 'MV', 0)")
                Dim n As Integer = 0
                ' The list's callback registers the card's callback itself. The card opened by the
                ' list's TSB_Nuevo therefore finds its answer, and the lot is started only after
                ' the card has been saved and cancelled.
                b.Dialogos.Acciones("FMatVPartidas") =
                    Sub(lista)
                        b.Dialogos.Acciones("FMatVPartida") =
                            Sub(p)
                                DirectCast(Base027.Ctl(p, "TTercero"), TextBox).Text = "G33"
                                DirectCast(Base027.Ctl(p, "LTipoTercero"), Label).Text = "GAN"
                                DirectCast(Base027.Ctl(p, "TGuia"), TextBox).Text = "GUIA-33"
                                Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                                ' linea is declared before it is assigned so that the lambda can
                                ' name itself and register again for the next line window.
                                Dim linea As Action(Of Form) = Nothing
                                linea = Sub(l)
                                        ' Each window's answer is used once: the next line's is set again.
                                        b.Dialogos.Acciones("FMatVPartidaLinea") = linea
                                        ' n belongs to the test and grows once per animal: the
                                        ' first window types ES330000001 and the second
                                        ' ES330000002, the two crotals asserted after
                                        ' classification.
                                        n += 1
                                        DirectCast(Base027.Ctl(l, "TCrotal"), TextBox).Text = "ES33000000" & n
                                        DirectCast(Base027.Ctl(l, "TSexo"), TextBox).Text = "M"
                                        Base027.Clic(Base027.Ctl(l, "TSB_Grabar"))
                                    End Sub
                                b.Dialogos.Acciones("FMatVPartidaLinea") = linea
                                ' Two Nuevo clicks open two line windows, hence two animals.
                                ' Cancelar then leaves the card, which the earlier Grabar has
                                ' already saved.
                                Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                                Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                                Base027.Clic(Base027.Ctl(p, "TSB_Cancelar"))
                            End Sub
                        Base027.Clic(Base027.Ctl(lista, "TSB_Nuevo"))
                        ComenzarMatanza(lista, "G33")
                        lista.Close()
                    End Sub
                ' This call returns once the list callback has closed the window; the lot is then
                ' looked up as G33's highest Id.
                StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
                Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G33'")
                ' State E marks the lot as in slaughter, and both of its lines must carry a
                ' slaughter date and an order, so the count is 2.
                Assert.Equal("E", b.Valor("SELECT Estado FROM MV_Partidas WHERE Id=" & id))
                Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM MV_PartidasLin WHERE FechaMatanza IS NOT NULL AND OrdenMatanza IS NOT NULL AND Id=" & id))

                ' INICIAR:MATANZA:VACUNO:CLASIFICACION: the first carcass, weighed (click on the
                ' weight reads the scale), graded and saved; the next one comes up.
                Dim cargado = "", siguiente = ""
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        ' cargado is read before any action, so it holds the carcass the screen
                        ' loads first. After BGrabar the same label holds the next carcass, so the
                        ' two values together show that the save moved on.
                        cargado = DirectCast(Base027.Ctl(f, "LCrotal"), Label).Text
                        Base027.Clic(Base027.Ctl(f, "LBruto"))
                        DirectCast(Base027.Ctl(f, "TClasificacion"), TextBox).Text = "R3"
                        Base027.Clic(Base027.Ctl(f, "BGrabar"))
                        siguiente = DirectCast(Base027.Ctl(f, "LCrotal"), Label).Text
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Assert.Equal({"ES330000001", "ES330000002"}, {cargado, siguiente})
                ' Only the graded line has FechaClasificacion, so the query returns one value,
                ' grade and weight joined by '|': R3|312.5.
                Assert.Equal("R3|312.5", b.Valor("SELECT Clasificacion || '|' || PesoBruto FROM MV_PartidasLin WHERE FechaClasificacion IS NOT NULL AND Id=" & id))

                ' The romaneo of the lot lists both animals, the graded one with its weight.
                Dim filas As New List(Of String)
                b.Dialogos.Acciones("FMatVRomaneo") =
                    Sub(r)
                        ' Each romaneo row becomes crotal|grade|weight. Both animals must appear,
                        ' and only the graded one's row is checked for its values.
                        Dim v = DirectCast(DirectCast(Base027.Ctl(r, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                        For i = 0 To v.RowCount - 1
                            filas.Add(v.GetRowCellValue(i, "Crotal").ToString & "|" & v.GetRowCellValue(i, "Clasificacion").ToString & "|" & v.GetRowCellValue(i, "PesoBruto").ToString)
                        Next
                        r.Close()
                    End Sub
                ' Valor returns text, so the lot's Id is converted with CInt before it is passed
                ' to the screen.
                StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
                Assert.Equal(2, filas.Count)
                Assert.Contains(filas, Function(f) f.StartsWith("ES330000001|R3|312.5"))
            Finally
                ' Every G33 lot is set to state C even when an assertion fails, and the scale is
                ' stopped.
                b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE CodTercero='G33'")
                Base027.Parar(bascula)
            End Try
        End Using
    End Sub

    ' A lot already in slaughter is refused and its animals keep no order.
    <Fact>
    Public Sub ComenzarMatanza_DeUnaPartidaQueNoEstaPendiente_SeRechaza()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G34'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G34', 'Ganadero 34')")
            ' The lot is inserted directly in state D rather than P, so starting its slaughter
            ' from the list must be refused.
            b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', 'G34', 'D')")
            Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G34'")
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal) VALUES (" & id & ", 1, 'ES340000001')")
            b.Dialogos.Acciones("FMatVPartidas") = Sub(lista)
                                                       ComenzarMatanza(lista, "G34")
                                                       lista.Close()
                                                   End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            ' The refusal reaches b.Dialogos.Vistos as a message containing "no está PENDIENTE";
            ' the lot's state stays D.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("no está PENDIENTE"))
            Assert.Equal("D", b.Valor("SELECT Estado FROM MV_Partidas WHERE Id=" & id))
            ' COALESCE turns an OrdenMatanza that is still null into "", which shows that the
            ' refused start gave the animal no order.
            Assert.Equal("", b.Valor("SELECT COALESCE(OrdenMatanza, '') FROM MV_PartidasLin WHERE Id=" & id))
        End Using
    End Sub

    ' A lot of farmer G5x (of type GAN) dated today in the given state, with two animals of article G3A (crotal
    ' ES5x00000001/2) weighed 312.5 and 298 kg at 4.5 a kg, slaughtered today when in slaughter.
    Private Shared Function Lote(b As Base027, tercero As String, estado As String) As String
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='GAN'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('GAN', 'Ganaderos', 'P')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        ' The farmer is recreated with COD_TIPO_P 'GAN' and MAT_TIPO_LIQC 'G3L', the settlement
        ' type that the purchase test configures.
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION, COD_TIPO_P, MAT_TIPO_LIQC) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A', 'GAN', 'G3L')")
        b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='G3A'")
        b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE) VALUES ('G3A', 'Canal vacuno')")
        Dim hoy = Today.ToString("yyyy-MM-dd")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, TipoTercero, CodTercero, Estado) VALUES ('EMP1', '01', '" & hoy & "', 'GAN', '" & tercero & "', '" & estado & "')")
        ' The new lot is this farmer's highest Id; earlier lots of the same farmer are left in
        ' place.
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        For i = 1 To 2
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, CodArticulo, PesoNetoConOreo, PrecioCompra, ImporteCompra, OrdenMatanza, FechaMatanza) VALUES (" & id & ", " & i & ", 'ES" & tercero.Substring(1) & "0000000" & i & "', 'G3A', " & If(i = 1, "312.5", "298") & ", 4.5, 0, " & If(estado = "E", i & ", '" & hoy & "'", "NULL, NULL") & ")")
        Next
        ' The Id is returned as the text from Valor, and callers convert it with CInt.
        Return id
    End Function

    ' Matanza › Vacuno › Datos básicos › Razas: two breeds made with the master's Nuevo are listed
    ' with who made them; an animal given one shows its name and keeps it.
    <Fact>
    Public Sub Razas_DosNuevasEnSuMaestro_SeListanYLasLlevaUnAnimal()
        Using b As New Base027
            ' Both breeds are deleted first, so Nuevo creates them fresh and the list and creator
            ' assertions hold on a rerun.
            b.Sql("DELETE FROM MV_Razas WHERE Raza IN ('G3AV', 'G3RG')")
            Dim id = Lote(b, "G55", "P")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "MatVRazasMenuItem"))
            ' The pause lets the master window open before the last FMaestro child is taken as the
            ' window to work with.
            Base027.Pausa(600)
            Dim f = m.MdiChildren.OfType(Of NorsaNia.FMaestro).Last
            For Each r In {({"G3AV", "Avilena"}), ({"G3RG", "Rubia gallega"})}
                ' The FEdicion answer is replaced on each pass, so each Nuevo click types that
                ' pass's code and description and accepts them.
                b.Dialogos.Acciones("FEdicion") = Sub(e)
                                                      Dim fe = DirectCast(e, NorsaNia.FEdicion)
                                                      fe.DimeControl("Raza").Text = r(0)
                                                      fe.DimeControl("Descripcion").Text = r(1)
                                                      fe.StrLayout.PulsarAceptar()
                                                  End Sub
                DirectCast(Base027.Ctl(f, "TSB_Nuevo"), DevExpress.XtraBars.BarItem).PerformClick()
                Base027.Pausa(600)
            Next
            ' The codes are read from the grid's DataTable and filtered to those starting with G3.
            ' SequenceEqual also checks their order: G3AV before G3RG.
            Dim lista = f.StrGrid.DimeDT.Rows.Cast(Of DataRow).Select(Function(r) r("Raza").ToString).Where(Function(r) r.StartsWith("G3")).ToArray
            f.Close()
            Assert.True({"G3AV", "G3RG"}.SequenceEqual(lista), String.Join(",", lista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' Both breeds must record ADMIN as UsuarioCrea; the inner ORDER BY fixes the order of
            ' the GROUP_CONCAT output.
            Assert.Equal("G3AV:ADMIN G3RG:ADMIN", b.Valor("SELECT GROUP_CONCAT(Raza || ':' || UsuarioCrea, ' ') FROM (SELECT * FROM MV_Razas WHERE Raza LIKE 'G3%' ORDER BY Raza)"))
            Dim nombre = ""
            b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                           Escribir(l, "TRaza", "G3RG")
                                                           ' Leaving TRaza makes the card fill LRazaNombre,
                                                           ' which is read before Grabar and expected to be
                                                           ' "Rubia gallega".
                                                           Salir(Ctrl(l, "TRaza"))
                                                           nombre = Texto(l, "LRazaNombre")
                                                           Base027.Clic(Base027.Ctl(l, "TSB_Grabar"))
                                                       End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            Assert.Equal("Rubia gallega|G3RG", nombre & "|" & b.Valor("SELECT Raza FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1"))
        End Using
    End Sub

    ' The lot's card: "Compra" and "Maquila" ticked and saved are shown ticked when the lot is
    ' opened again; with the farmer's purchase settlement type (one line of article-grouped
    ' carcasses), the card's Generar liquidación de compra makes its invoice: two animals, 610.5 kg.
    <Fact>
    Public Sub FichaPartida_CompraYMaquilaSeGuardan_YLaCompraSeLiquida()
        Using b As New Base027
            ' The tables' names, as the program's start reads them.
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM MV_TiposLiquidacion WHERE Tipo='G3L'")
            b.Sql("INSERT INTO MV_TiposLiquidacion (Tipo, Nombre) VALUES ('G3L', 'Compra de canales')")
            b.Sql("DELETE FROM MV_LiquidacionLinea WHERE Tipo='G3L'")
            ' A single settlement line L1 grouped by 'Articulo' puts both G3A carcasses into one
            ' invoice line.
            b.Sql("INSERT INTO MV_LiquidacionLinea (Tipo, Codigo, Nombre, Orden, Precio, TipoPrecio, TipoFra, TipoAgrupacion) VALUES ('G3L', 'L1', 'Canales', 1, 0, 0, 'C', 'Articulo')")
            ' The FP counter for series LC is added only when it is missing, so an existing
            ' numbering is kept.
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) SELECT 'FP', 'EMP1', '01', '" & Today.Year & "', 'LC', 0 WHERE NOT EXISTS (SELECT 1 FROM TB_CONTADORES WHERE TIPO='FP' AND SERIE='LC')")
            Dim id = Lote(b, "G56", "D")
            Dim marcas As New List(Of String)
            Dim marca = Sub(p As Form) marcas.Add(DirectCast(Base027.Ctl(p, "ChGenerarCompraAnimales"), CheckBox).Checked & "|" & DirectCast(Base027.Ctl(p, "ChMaquila"), CheckBox).Checked)
            ' Every confirmation the card raises during the settlement is answered Yes.
            b.Dialogos.Respuesta = DialogResult.Yes
            ' On the first opening, the checkboxes are recorded before ticking (expected
            ' False|False). Grabar then stores both ticks, and TSB_LiquidarCompra makes the
            ' purchase invoice.
            b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                      marca(p)
                                                      DirectCast(Base027.Ctl(p, "ChGenerarCompraAnimales"), CheckBox).Checked = True
                                                      DirectCast(Base027.Ctl(p, "ChMaquila"), CheckBox).Checked = True
                                                      Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                                                      Base027.Clic(Base027.Ctl(p, "TSB_LiquidarCompra"))
                                                      p.Close()
                                                  End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarPartida(CInt(id))
            ' The second opening only records the checkboxes, which are expected to be True|True
            ' after the earlier save.
            b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                      marca(p)
                                                      p.Close()
                                                  End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarPartida(CInt(id))
            Assert.True({"False|False", "True|True"}.SequenceEqual(marcas), String.Join(" / ", marcas) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("1|1", b.Valor("SELECT RealizarCompra || '|' || EsMaquila FROM MV_Partidas WHERE Id=" & id))
            ' The invoice is found through the lot's FraCCanales column; its line must read
            ' article G3A, 2 units and 312.5 + 298 = 610.5 kg.
            Assert.True("G3A|2|610.5" = b.Valor("SELECT CODIGO || '|' || CAST(UD AS INT) || '|' || KG FROM TB_LINFACTC WHERE COD_FACTURA=(SELECT FraCCanales FROM MV_Partidas WHERE Id=" & id & ")"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' The lot card: a lot opened again lists its animals and shows its company, delegation, year,
    ' series, number and state; a new lot shows its series, number and state on its first Grabar.
    <Fact>
    Public Sub FichaPartida_MuestraSusAnimalesYSuNumeracion()
        Using b As New Base027
            Dim id = Lote(b, "G58", "P")
            ' A fixed year, series and number make the card's expected fields known:
            ' EMP1|01|2026|MV|58.
            b.Sql("UPDATE MV_Partidas SET Ejercicio='2026', Serie='MV', Numero=58 WHERE Id=" & id)
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) SELECT 'MP', 'EMP1', '01', '" & Today.Year & "', 'MV', 0 WHERE NOT EXISTS (SELECT 1 FROM TB_CONTADORES WHERE TIPO='MP' AND SERIE='MV')")
            ' ficha joins the Text of the named controls with '|', in the order given.
            Dim ficha = Function(p As Form, campos As String()) String.Join("|", campos.Select(Function(c) DirectCast(Base027.Ctl(p, c), Control).Text))
            Dim vista = "", nueva = ""
            b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                      vista = ficha(p, {"TEmpresa", "TDelega", "TEjercicio", "TSerie", "TNumero", "CoEstado"}) & "|" & DirectCast(Base027.Ctl(p, "LV"), ListView).Items.Count
                                                      p.Close()
                                                  End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarPartida(CInt(id))
            ' State P is shown as Provisional, and the final 2 is the ListView's item count:
            ' Lote's two animals.
            Assert.Equal("EMP1|01|2026|MV|58|Provisional|2", vista)
            b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                      DirectCast(Base027.Ctl(p, "TTercero"), TextBox).Text = "G58"
                                                      DirectCast(Base027.Ctl(p, "LTipoTercero"), Label).Text = "GAN"
                                                      Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                                                      nueva = ficha(p, {"TSerie", "TNumero", "CoEstado"})
                                                      p.Close()
                                                  End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaNuevaPartida()
            ' The new lot is checked against the highest Id in the table, so its series and number
            ' must match that row, and the series must be MV.
            Assert.True(nueva = b.Valor("SELECT Serie || '|' || Numero FROM MV_Partidas WHERE Id=(SELECT MAX(Id) FROM MV_Partidas)") & "|Provisional" AndAlso nueva.StartsWith("MV|"), nueva & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' The animal's card, Decomisos e incidencias: Hígado ticked and F3 saves Dec_Higado, shown
    ' ticked when the animal is opened again.
    <Fact>
    Public Sub FichaAnimal_HigadoDecomisado_SeGuardaYSeVe()
        Using b As New Base027
            Dim id = Lote(b, "G57", "P")
            b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                           DirectCast(Base027.Ctl(l, "ChHigado"), DevExpress.XtraEditors.CheckEdit).Checked = True
                                                           ' The form's KeyDown handler is called directly with
                                                           ' F3, the key that saves the animal card.
                                                           Base027.Llamar(l, "FMatVPartidaLinea_KeyDown", l, New KeyEventArgs(Keys.F3))
                                                       End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            Dim visto As Boolean
            b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                           visto = DirectCast(Base027.Ctl(l, "ChHigado"), DevExpress.XtraEditors.CheckEdit).Checked
                                                           l.Close()
                                                       End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            ' 1|0 shows that Dec_Higado was stored while Dec_Pulmon stayed unset.
            Assert.True("1|0" = b.Valor("SELECT Dec_Higado || '|' || Dec_Pulmon FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1"), String.Join(" / ", b.Dialogos.Vistos))
            Assert.True(visto)
        End Using
    End Sub

    ' Información a ganaderos: the lot's two animals slaughtered today, not yet graded, are rows
    ' of the pending grid with their values, its rows and headers as tall as the grid's large font
    ' (lower, they showed neither headers nor text).
    <Fact>
    Public Sub InfoGanaderos_LosAnimalesDeHoy_ConSusColumnasYValores()
        Using b As New Base027
            ' State E gives both animals today's slaughter date and an order, so they are due in
            ' the information screen.
            Dim id = Lote(b, "G58", "E")
            Dim filas = "", alto = False
            b.Dialogos.Acciones("FInfoGanaderos") = Sub(f)
                                                        Dim v = DirectCast(Base027.Ctl(f, "GridView2"), DevExpress.XtraGrid.Views.Grid.GridView)
                                                        ' Rows are kept only for crotals starting with ES58,
                                                        ' each paired with its article name. The expected
                                                        ' order lists animal 2 before animal 1.
                                                        filas = String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "Crotal") & ":" & v.GetRowCellValue(i, "Nombre")).Where(Function(t) t.StartsWith("ES58")))
                                                        ' GridPte must hold exactly one DataGridView, since
                                                        ' Single fails otherwise.
                                                        Dim g = Ctrl(f, "GridPte").Controls.OfType(Of DataGridView).Single
                                                        ' alto requires at least one row, and both the first
                                                        ' row and the header must be taller than their
                                                        ' fonts' heights.
                                                        alto = g.Rows.Count > 0 AndAlso g.Rows(0).Height > v.Appearance.Row.Font.Height AndAlso g.ColumnHeadersHeight > v.Appearance.HeaderPanel.Font.Height
                                                        f.Close()
                                                    End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaInfoGanaderos()
            ' After the screen closes, this lot's slaughter date is pushed back and the lot is
            ' closed, so a later run on the same day does not find these animals again.
            b.Sql("UPDATE MV_PartidasLin SET FechaMatanza='2000-01-01' WHERE Id=" & id)
            b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE Id=" & id)
            Assert.Equal("ES5800000002:Canal vacuno,ES5800000001:Canal vacuno", filas)
            Assert.True(alto)
        End Using
    End Sub

    ' With the Matanza_Vacuno module on, Matanza › Vacuno › Partidas de matanza › Nueva partida:
    ' F3 with no supplier gets the lot's own refusal; with the supplier and its type the lot is saved.
    <Fact>
    Public Sub NuevaPartida_SinProveedorSeRechaza_ConProveedorSeGraba()
        Using b As New Base027
            ' The module is switched on for this test, and Finally switches it off again even when
            ' an assertion fails.
            b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", True, "CLAVE_ACTIVACION")
            Try
                b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='GAN'")
                b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('GAN', 'Ganaderos', 'P')")
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G47'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G47', 'Ganadero 47')")
                ' Earlier lots of G47 or with guide GUIA-47 are removed, so the final count is
                ' exactly 1.
                b.Sql("DELETE FROM MV_Partidas WHERE CodTercero='G47' OR Guia='GUIA-47'")
                b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='MP'")
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('MP', 'EMP1', '01', '" & Today.Year & "', 'MV', 0)")
                b.Dialogos.Acciones("FMatVPartida") =
                    Sub(p)
                        ' The first Grabar has only the guide and must raise the refusal. The
                        ' farmer and type are then filled in, the second Grabar saves, and
                        ' Cancelar leaves the card.
                        DirectCast(Base027.Ctl(p, "TGuia"), TextBox).Text = "GUIA-47"
                        Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                        DirectCast(Base027.Ctl(p, "TTercero"), TextBox).Text = "G47"
                        DirectCast(Base027.Ctl(p, "LTipoTercero"), Label).Text = "GAN"
                        Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                        Base027.Clic(Base027.Ctl(p, "TSB_Cancelar"))
                    End Sub
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(m, "MatVPartidasMenuItem"))
                Dim lista = Base027.Abierto("FMatVPartidas")
                ' Nuevo on the list opens the card, where the callback above runs; the pause
                ' follows before the list is closed.
                Base027.Clic(Base027.Ctl(lista, "TSB_Nuevo"))
                Base027.Pausa(500)
                lista.Close()
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Tipo de tercero incorrecto"))
                ' A count of 1 with farmer G47 shows that the refused save wrote no row.
                Assert.True("1|G47" = b.Valor("SELECT COUNT(*) || '|' || MAX(CodTercero) FROM MV_Partidas WHERE Guia='GUIA-47'"), String.Join(" / ", b.Dialogos.Vistos))
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

    ' Matanza › Vacuno › Partidas, Nueva partida: once saved, Nuevo adds an animal with Dib and
    ' Declaración ticked, Hoja saneamiento unticked and its guide typed, and the lot's animals list shows it at once; the lot
    ' opened again from the list shows its series, number and state, and its animal the ticks and guide.
    <Fact>
    Public Sub FichaPartida_NuevoAnimalSeLista_YAlReabrirSeVenSerieEstadoYDocumentos()
        Using b As New Base027
            b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", True, "CLAVE_ACTIVACION")
            Try
                b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='GAN'")
                b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('GAN', 'Ganaderos', 'P')")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G59', 'Ganadero 59')")
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) SELECT 'MP', 'EMP1', '01', '" & Today.Year & "', 'MV', 0 WHERE NOT EXISTS (SELECT 1 FROM TB_CONTADORES WHERE TIPO='MP' AND SERIE='MV')")
                ' listados starts at -1, so a callback that never ran makes the assertion fail.
                Dim listados = -1, ficha = "", animal = ""
                b.Dialogos.Acciones("FMatVPartida") =
                    Sub(p)
                        DirectCast(Base027.Ctl(p, "TTercero"), TextBox).Text = "G59"
                        DirectCast(Base027.Ctl(p, "LTipoTercero"), Label).Text = "GAN"
                        Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                        b.Dialogos.Acciones("FMatVPartidaLinea") =
                            Sub(l)
                                DirectCast(Base027.Ctl(l, "TCrotal"), TextBox).Text = "ES590000001"
                                DirectCast(Base027.Ctl(l, "ChDib"), CheckBox).Checked = True
                                DirectCast(Base027.Ctl(l, "ChHojaSaneamiento"), CheckBox).Checked = False
                                DirectCast(Base027.Ctl(l, "ChDeclaracion"), CheckBox).Checked = True
                                DirectCast(Base027.Ctl(l, "TGuia"), TextBox).Text = "GUIA-59"
                                Base027.Clic(Base027.Ctl(l, "TSB_Grabar"))
                            End Sub
                        ' The animal count is read right after the line window returns, and it
                        ' must already be 1 without the lot being reopened.
                        Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                        listados = DirectCast(Base027.Ctl(p, "LV"), ListView).Items.Count
                        Base027.Clic(Base027.Ctl(p, "TSB_Cancelar"))
                    End Sub
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(m, "MatVPartidasMenuItem"))
                Dim lista = Base027.Abierto("FMatVPartidas")
                Base027.Clic(Base027.Ctl(lista, "TSB_Nuevo"))
                ' The second card answer is registered only after the new lot has been saved and
                ' cancelled; it serves the card opened from the list's Editar.
                b.Dialogos.Acciones("FMatVPartida") =
                    Sub(p)
                        ficha = DirectCast(Base027.Ctl(p, "TSerie"), TextBox).Text & "|" & DirectCast(Base027.Ctl(p, "TNumero"), TextBox).Text & "|" & DirectCast(Base027.Ctl(p, "CoEstado"), ComboBox).Text
                        ' The detail tab is selected and TSB_Lista is clicked before the first
                        ' animal is selected, so TSB_Editar opens that animal's window.
                        DirectCast(Base027.Ctl(p, "TabC"), TabControl).SelectedTab = DirectCast(Base027.Ctl(p, "TabDetalle"), TabPage)
                        Base027.Clic(Base027.Ctl(p, "TSB_Lista"))
                        DirectCast(Base027.Ctl(p, "LV"), ListView).Items(0).Selected = True
                        b.Dialogos.Acciones("FMatVPartidaLinea") =
                            Sub(l)
                                animal = String.Join("|", {"ChDib", "ChHojaSaneamiento", "ChDeclaracion"}.Select(Function(c) DirectCast(Base027.Ctl(l, c), CheckBox).Checked)) & "|" & DirectCast(Base027.Ctl(l, "TGuia"), TextBox).Text
                                l.Close()
                            End Sub
                        Base027.Clic(Base027.Ctl(p, "TSB_Editar"))
                        Base027.Clic(Base027.Ctl(p, "TSB_Cancelar"))
                    End Sub
                DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "G59"
                Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                ' Editar on the rebuilt list opens the lot of farmer G59.
                Base027.Clic(Base027.Ctl(lista, "TSB_Editar"))
                lista.Close()
                Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G59'")
                Assert.True(listados = 1, String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal(b.Valor("SELECT Serie || '|' || Numero FROM MV_Partidas WHERE Serie='MV' AND Estado='P' AND Id=" & id) & "|Provisional", ficha)
                Assert.Equal("True|False|True|GUIA-59", animal)
                ' The ticks are stored as 1 and 0 in DocDib, DocHoja and DocDeclaracion, next to
                ' the animal's own guide.
                Assert.Equal("1|0|1|GUIA-59", b.Valor("SELECT DocDib || '|' || DocHoja || '|' || DocDeclaracion || '|' || Guia FROM MV_PartidasLin WHERE Linea=1 AND Id=" & id))
            Finally
                b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE CodTercero='G59'")
                b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

End Class
