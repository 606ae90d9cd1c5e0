' Drives the element list and the element card through their own handlers and buttons. Each form
' the code opens is answered by an action stored in b.Dialogos.Acciones under the form's type
' name, and that action must be stored before the click or call that shows the form. Datos first
' deletes and then rewrites two linked elements (IdElem made from IdOrigen), two articles, a
' family, a customer and a slaughter lot with its line. Each test changes those rows, reads them
' back through the screens and the database, and compares everything it collected in order once
' the modal path returns. Editar is the shared way into the card.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The element card (FElemento) as the element list's Editar registro opens it: the element's
''' row in its fields, the "..." pickers and Aceptar saving what changed; and its buttons that open
''' the element's origin, the element of origin, its slaughter lot and line, its Id (copied, and its
''' screen) and its processed data.
''' </summary>
Public Class FichaElementoTests

    ''' <summary>
    ''' The element of origin: IdElem's row points to it through ID_INICIAL, and the list tests tell
    ''' the two rows apart by these values.
    ''' </summary>
    Private Const IdOrigen As String = "2612159330001"
    Private Const IdElem As String = "2612159330002"

    ' Articles, a family and a customer to pick; the element IdElem (3 units of W3E1, made from
    ' IdOrigen by transformation T-33, from line 2 of slaughter lot 93301).
    Private Shared Sub Datos(b As Base027)
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W3E1','W3E2')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W3E1','Lomo W3'),('W3E2','Paleta W3')")
        b.Sql("DELETE FROM TB_FAMILIAS WHERE Codigo='W3F'")
        b.Sql("INSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('W3F','Familia W3')")
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3K'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W3K','Clientes W3','C')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W3CE'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W3CE','Cliente W3','W3K','A')")
        ' Each row is deleted before it is inserted, so a rerun starts from the same rows and no
        ' insert meets a key that is already taken.
        b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('" & IdOrigen & "','" & IdElem & "')")
        ' ELEM_PROC is emptied for IdElem, so the single row counted after Datos Procesados can
        ' only come from that button.
        b.Sql("DELETE FROM ELEM_PROC WHERE ID='" & IdElem & "'")
        b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, NUM_BULTOS, PESO_BRUTO, TARA, COD_CORTO, FAMILIA, TipoRegistro) VALUES ('" & IdOrigen & "','W3E1',2,20.5,0.5,'9331','CERDO','Recepcion')")
        ' The origin columns (Transformacion, T-33), ID_INICIAL and MatVId/MatVLinea ('93301',
        ' '2') are what the card's BVerOrigen, BIdOrigen, BIdPartida and BRomaneo buttons follow,
        ' to this file's MV_Partidas and MV_PartidasLin rows.
        b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, NUM_BULTOS, PESO_BRUTO, TARA, COD_CORTO, FAMILIA, TipoRegistro, Origen, OrigenDetalle, ID_INICIAL, MatVId, MatVLinea) " &
              "VALUES ('" & IdElem & "','W3E1',3,12.5,0.5,'9332','CERDO','Recepcion','Transformacion','T-33','" & IdOrigen & "','93301','2')")
        b.Sql("DELETE FROM MV_Partidas WHERE Id=93301")
        b.Sql("INSERT INTO MV_Partidas (Id, Fecha, Guia) VALUES (93301, '2026-12-15', 'G-W33')")
        b.Sql("DELETE FROM MV_PartidasLin WHERE Id=93301")
        b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, CodArticulo) VALUES (93301, 2, 'ES93302', 'W3E1')")
    End Sub

    ' The element list (all elements, as INICIAR:LISTA_ELEMENTOS opens it) with editing allowed
    ' (MP_EditarPesadas): the list made, IdElem's row chosen and Editar registro pressed. The Id
    ' screen it opens first is closed; the card is then answered by enTarjeta.
    Private Shared Sub Editar(b As Base027, enTarjeta As Action(Of Form))
        ' Both profile, user and workstation are '*', so the setting applies to whoever runs the
        ' test.
        b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='MP_EditarPesadas'")
        b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('MP_EditarPesadas', '1', '*', '*', '*')")
        ' The flag is raised after the TB_CONFIG row changes, and raised again in Finally after
        ' the row is deleted, so each change to the config comes with the flag.
        b.ST.Core.IniciarParametros = True
        Try
            ' The card's action is stored before the list opens, because the card is shown from
            ' inside the list's action when TSB_Editar is clicked.
            b.Dialogos.Acciones("FElemento") = enTarjeta
            b.Dialogos.Acciones("FElementosLista") = Sub(l)
                                                         ' Activated is called by hand before the list is
                                                         ' rebuilt, and the later steps assume the list is in
                                                         ' the state that call leaves.
                                                         Base027.Llamar(l, "FElementosLista_Activated", l, EventArgs.Empty)
                                                         Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
                                                         Dim v = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                         ' First throws when IdElem is not among the rebuilt
                                                         ' rows, so the test fails here instead of editing
                                                         ' another element.
                                                         v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)("ID").ToString = IdElem)
                                                         Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
                                                         l.Close()
                                                     End Sub
            ' The list is modal. This call returns only after the list's action, and the card
            ' opened inside it, have run.
            StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, StrTrazabilidad.FElementosLista.tiposRegistros.Todos)
        Finally
            ' This runs even when an assertion inside the card's action throws, so the editing
            ' setting never stays on for later tests.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='MP_EditarPesadas'")
            b.ST.Core.IniciarParametros = True
        End Try
    End Sub

    ' The list of all elements opens on Situación Definitivos, without the provisional IdElem, and
    ' Todos brings it back; then each box or choice alone narrows it: the purchase lot (Partida
    ' compra), the country of birth (Países › Nacido), the family, Bloqueado Si, Sin precio coste,
    ' Congelado (stored as C) and a slaughter date range.
    <Fact>
    Public Sub Lista_PorPartidaPaisFamiliaBloqueoPrecioYMatanza_SinProvisionalesAlAbrir()
        Using b As New Base027
            Datos(b)
            ' IdElem alone gets a purchase lot and the provisional flag. IdOrigen alone gets a
            ' country, family, state C, lock date, cost price and slaughter date, so each filter
            ' keeps exactly one of the two rows.
            b.Sql("UPDATE ELEM_RECEPCION SET Partida='W3P', Provisional=1 WHERE ID='" & IdElem & "'")
            b.Sql("UPDATE ELEM_RECEPCION SET PAIS_ORIGEN='W3', FAMILIA='W3FA', Estado='C', FechaBloqueo='2026-12-16 09:00:00', PRECIO_COMPRA=2.5, FECHA_MATANZA='2026-12-10 08:00:00' WHERE ID='" & IdOrigen & "'")
            ' The date is written in the current culture's short form. The same text goes into
            ' both Desde and Hasta, so the range is that one day.
            Dim matanza = New Date(2026, 12, 10).ToShortDateString
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FElementosLista") = Sub(l)
                                                         Base027.Llamar(l, "FElementosLista_Activated", l, EventArgs.Empty)
                                                         ' Each step: its boxes, the value typed or chosen, and the value they go back to.
                                                         For Each paso In {({"", "", ""}), ({"CoSituacion", "Todos", "Todos"}), ({"TPartida", "W3P", ""}), ({"TPaisOri", "W3", ""}), ({"TFamilia", "W3FA", ""}),
                                                                           ({"CoBloqueado", "Si", "Todos"}), ({"CoPrecios", "Sin precio coste", "Todos"}), ({"CoEstado", "Congelado", ""}), ({"TFechaMatanzaDesde,TFechaMatanzaHasta", matanza, ""})}
                                                             ' The empty first step splits to no boxes, so it
                                                             ' only rebuilds the list as opened. The comma lets
                                                             ' the date step fill both boxes.
                                                             Dim cajas = paso(0).Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                                                             For Each c In cajas : Ctrl(l, c).Text = paso(1) : Next
                                                             Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
                                                             Dim v = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                             ' Only the two test ids are kept and sorted, so
                                                             ' other elements in the database never change the
                                                             ' result. When neither id is shown the step records
                                                             ' an empty string.
                                                             vistos.Add(String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)("ID").ToString).Where(Function(id) id = IdOrigen OrElse id = IdElem).OrderBy(Function(id) id)))
                                                             For Each c In cajas : Ctrl(l, c).Text = paso(2) : Next
                                                         Next
                                                         l.Close()
                                                     End Sub
            StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, StrTrazabilidad.FElementosLista.tiposRegistros.Todos)
            Assert.Equal({IdOrigen, IdOrigen & "," & IdElem, IdElem, IdOrigen, IdOrigen, IdOrigen, IdElem, IdOrigen, IdOrigen}, vistos)
        End Using
    End Sub

    ''' <summary>
    ''' Reads the card as it opens, changes the units by typing and the article, family and customer
    ''' through their pickers, then saves with Aceptar and checks which columns were written.
    ''' </summary>
    <Fact>
    Public Sub Editar_MuestraElElemento_LosSelectoresEligen_YAceptarGrabaLoCambiado()
        Using b As New Base027
            Datos(b)
            Dim vistos As New List(Of String)
            Editar(b, Sub(f)
                          ' Label57 shows the row's TipoRegistro (Recepcion), and TIdOrigen shows
                          ' ID_INICIAL.
                          vistos.Add(String.Join("|", {"LId", "TCodArticulo", "TFamilia", "TUds", "TIdOrigen", "Label57"}.Select(Function(n) Ctrl(f, n).Text)))
                          ' LTabla names the table the card read the element from.
                          vistos.Add(DirectCast(f.Controls.Find("StatusStrip1", True)(0), StatusStrip).Items("LTabla").Text)
                          ' Units typed; the article, family and customer picked with their "...".
                          Ctrl(f, "TUds").Text = "5"
                          Ctrl(f, "TCodArticulo").Text = ""
                          ' Each picker's action is stored just before its "..." is clicked. The
                          ' filter W3E2 leaves the article that Aceptar takes.
                          b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                                  Ctrl(s, "TFiltro").Text = "W3E2"
                                                                  Base027.Llamar(s, "Aceptar")
                                                                  s.DialogResult = DialogResult.OK
                                                              End Sub
                          Base027.Clic(Base027.Ctl(f, "BCodArticulo"))
                          b.Dialogos.Acciones("FGridLista") = Sub(g)
                                                                  Dim v = DirectCast(Base027.Ctl(g, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                                  ' The family grid is searched by its first column,
                                                                  ' and First fails the test when W3F is missing.
                                                                  Dim fila = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(0).ToString = "W3F")
                                                                  ' The selection is cleared first, so W3F is the only
                                                                  ' selected row when PulsarAceptar takes it.
                                                                  v.ClearSelection()
                                                                  v.FocusedRowHandle = fila
                                                                  v.SelectRow(fila)
                                                                  Base027.Llamar(g, "PulsarAceptar")
                                                              End Sub
                          Base027.Clic(Base027.Ctl(f, "BFamilia"))
                          b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                                Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                                                ' The customers are listed by code in the ListView,
                                                                ' and W3CE is the one selected before Seleccionar.
                                                                lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "W3CE").Selected = True
                                                                Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                                            End Sub
                          Base027.Clic(Base027.Ctl(f, "BCliente"))
                          ' LArticulo is expected to show the name stored for W3E2 (Paleta W3),
                          ' filled in once the picker sets the code.
                          vistos.Add(String.Join("|", {"TCodArticulo", "LArticulo", "TFamilia", "TCliente"}.Select(Function(n) Ctrl(f, n).Text)))
                          Base027.Clic(Base027.Ctl(f, "BAceptar"))
                          ' The DialogResult is read after Aceptar, and OK shows that the card
                          ' closed as saved.
                          vistos.Add(f.DialogResult.ToString)
                      End Sub)
            ' The message joins what was seen with every dialog logged, so a failure shows where
            ' the path went another way.
            Assert.True({IdElem & "|W3E1|CERDO|3|" & IdOrigen & "|Recepcion", "ELEM_RECEPCION", "W3E2|Paleta W3|W3F|W3CE", "OK"}.SequenceEqual(vistos),
                        String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' Only what changed is written; the weights stay as they were.
            Assert.Equal("W3E2|W3F|5|W3CE|12.5", b.Valor("SELECT COD_ARTICULO || '|' || FAMILIA || '|' || NUM_BULTOS || '|' || COD_CLIENTE || '|' || PESO_BRUTO FROM ELEM_RECEPCION WHERE ID='" & IdElem & "'"))
        End Using
    End Sub

    ' A tare typed (0,5 to 0,9) is saved with the nets and quantities it gives: 12,5 - 0,9 = 11,6.
    <Fact>
    Public Sub Editar_LaTaraCambiada_GrabaElNetoQueMuestra()
        Using b As New Base027
            Datos(b)
            ' With TIPO_PR 0 the seeded quantity and net both equal the gross weight less the old
            ' tare: 12.5 - 0.5 = 12.
            b.Sql("UPDATE ELEM_RECEPCION SET TIPO_PR=0, CantidadOrigen=12, NetoOrigen=12 WHERE ID='" & IdElem & "'")
            Editar(b, Sub(f)
                          ' The tare is written with the current culture's decimal separator, as a
                          ' user would type it.
                          Ctrl(f, "TTara").Text = (0.9).ToString
                          Base027.Clic(Base027.Ctl(f, "BAceptar"))
                      End Sub)
            ' ROUND to two places compares 12.5 - 0.9 = 11.6 without floating-point digits. Gross
            ' weight and tare come back as stored.
            Assert.Equal("12.5|0.9|11.6|11.6", b.Valor("SELECT PESO_BRUTO || '|' || TARA || '|' || ROUND(CantidadOrigen, 2) || '|' || ROUND(NetoOrigen, 2) FROM ELEM_RECEPCION WHERE ID='" & IdElem & "'"))
        End Using
    End Sub

    ''' <summary>
    ''' Presses each of the card's linking buttons in turn, and records what the form or message it
    ''' opens shows.
    ''' </summary>
    <Fact>
    Public Sub Botones_AbrenElOrigen_ElElementoDeOrigen_LaPartida_SuLinea_CopianElId_YAbrenSuPantalla_YLosDatosProcesados()
        Using b As New Base027
            Datos(b)
            Dim vistos As New List(Of String)
            Editar(b, Sub(f)
                          ' The origin's "...": the transformation it came from.
                          Dim antes = b.Dialogos.Vistos.Count
                          Base027.Clic(Base027.Ctl(f, "BVerOrigen"))
                          Base027.Pausa()
                          ' The Boolean goes into the list of strings as "True" or "False". It is
                          ' True only when a message after the click mentions ORIGEN and the first
                          ' one that does also holds the origin and its detail.
                          vistos.Add(b.Dialogos.Vistos.Skip(antes).FirstOrDefault(Function(v) v.Contains("ORIGEN")) IsNot Nothing AndAlso b.Dialogos.Vistos.Skip(antes).First(Function(v) v.Contains("ORIGEN")).Contains("Transformación T-33"))
                          ' Id origen ">": the card of the element of origin.
                          b.Dialogos.Acciones("FElemento") = Sub(o)
                                                                 vistos.Add(Ctrl(o, "LId").Text & "|" & Ctrl(o, "TUds").Text)
                                                                 o.Close()
                                                             End Sub
                          Base027.Clic(Base027.Ctl(f, "BIdOrigen"))
                          ' Id partida ">" and Línea ">": the slaughter lot and its line.
                          b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                                    ' The lot screen's z_Id is turned to text and
                                                                    ' compared with 93301, and its guide with G-W33.
                                                                    vistos.Add(Base027.Ctl(p, "z_Id").ToString & "|" & Ctrl(p, "TGuia").Text)
                                                                    p.Close()
                                                                End Sub
                          Base027.Clic(Base027.Ctl(f, "BIdPartida"))
                          b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(p)
                                                                         vistos.Add(Ctrl(p, "LPartida").Text & "|" & Ctrl(p, "LLinea").Text & "|" & Ctrl(p, "TCrotal").Text)
                                                                         p.Close()
                                                                     End Sub
                          Base027.Clic(Base027.Ctl(f, "BRomaneo"))
                          ' The copy button: the Id on the clipboard.
                          Base027.Clic(Base027.Ctl(f, "BCopiar"))
                          Base027.Pausa()
                          ' The clipboard is read back after the pause and must hold IdElem.
                          vistos.Add(SW.Sistema.PegarTexto())
                          ' The Id's button: the element's Id screen.
                          b.Dialogos.Acciones("FrmEditarID") = Sub(i)
                                                                   vistos.Add(Ctrl(i, "TId").Text)
                                                                   i.Close()
                                                               End Sub
                          Base027.Clic(Base027.Ctl(f, "BId"))
                          ' Datos Procesados: the element's processed-data row, made and opened to edit.
                          b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                                ' The processed-data list is read by item text and
                                                                ' must hold only IdElem.
                                                                vistos.Add(String.Join(",", DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                                                                g.Close()
                                                            End Sub
                          Base027.Clic(Base027.Ctl(f, "BDatosProcesados"))
                          ' The card is closed without Aceptar once every button has been tried.
                          f.Close()
                      End Sub)
            ' Seven entries in the order of the clicks: the origin message, the element of origin,
            ' the lot, its line, the clipboard, the Id screen and the processed-data list.
            Assert.True({"True", IdOrigen & "|2", "93301|G-W33", "93301|2|ES93302", IdElem, IdElem, IdElem}.SequenceEqual(vistos),
                        String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Id copiado"))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM ELEM_PROC WHERE ID='" & IdElem & "'"))
        End Using
    End Sub

    ' Seleccion › Pegar valores de campos pegando desde Excel on both elements selected: the key
    ' field, the fields, then two rows copied from a spreadsheet (tab between cells).
    <Fact>
    Public Sub PegarDesdeExcel_CadaFilaActualizaSuElemento()
        ' Datos gives IdOrigen the short code 9331 and IdElem 9332, which are the keys the pasted
        ' rows carry.
        Using b As New Base027
            Datos(b)
            b.Dialogos.Acciones("FElementosLista") = Sub(l)
                                                         Base027.Llamar(l, "FElementosLista_Activated", l, EventArgs.Empty)
                                                         Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
                                                         Dim v = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                         v.ClearSelection()
                                                         ' Both test elements are selected in the rebuilt
                                                         ' list, after any earlier selection is cleared.
                                                         For Each i In Enumerable.Range(0, v.RowCount).Where(Function(r) {IdOrigen, IdElem}.Contains(v.GetDataRow(r)("ID").ToString))
                                                             v.SelectRow(i)
                                                         Next
                                                         ' The answers are set before the menu is clicked:
                                                         ' key field COD_CORTO and fields CROTAL then
                                                         ' PAIS_ORIGEN. Each pasted row starts with its key,
                                                         ' and 9331 goes to IdOrigen and 9332 to IdElem.
                                                         Responder(b, "COD_CORTO", "CROTAL,PAIS_ORIGEN", "9331" & vbTab & "ES 01" & vbTab & "ES" & vbLf & "9332" & vbTab & "FR 02" & vbTab & "FR" & vbLf)
                                                         Base027.Clic(Base027.Ctl(l, "PegarValoresDeCamposPegandoDesdeExcelToolStripMenuItem"))
                                                         l.Close()
                                                     End Sub
            StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, StrTrazabilidad.FElementosLista.tiposRegistros.Todos)
            ' One record is affected for each pasted row.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.EndsWith(" 2 registros afectados"))
            ' The inner ORDER BY ID sorts IdOrigen before IdElem, so the concatenation reads ES
            ' before FR.
            Assert.Equal("ES 01|ES,FR 02|FR", b.Valor("SELECT GROUP_CONCAT(CROTAL || '|' || PAIS_ORIGEN) FROM (SELECT * FROM ELEM_RECEPCION WHERE ID IN ('" & IdOrigen & "','" & IdElem & "') ORDER BY ID)"))
        End Using
    End Sub

    ' The traceability tab: the cutting plant's registry (NRS despiece) shows its own column, and a
    ' registry typed there is saved to it while the cutting country stays.
    <Fact>
    Public Sub Editar_ElNrsDeDespiece_SeMuestraYGrabaEnSuColumna()
        ' The element gets a cutting country and cutting registry before the card opens.
        Using b As New Base027
            Datos(b)
            b.Sql("UPDATE ELEM_RECEPCION SET PAIS_DESPIECE='ES', NRS_DESPIECE='10.0123/M' WHERE ID='" & IdElem & "'")
            Dim visto As String = ""
            Editar(b, Sub(f)
                          ' TextBox8 holds NRS_DESPIECE and TextBox7 holds PAIS_DESPIECE.
                          visto = Ctrl(f, "TextBox8").Text & "|" & Ctrl(f, "TextBox7").Text
                          Ctrl(f, "TextBox8").Text = "10.0456/M"
                          Base027.Clic(Base027.Ctl(f, "BAceptar"))
                      End Sub)
            Assert.True("10.0123/M|ES" = visto, visto & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' Only the registry changed: the country is still ES.
            Assert.Equal("ES|10.0456/M", b.Valor("SELECT PAIS_DESPIECE || '|' || NRS_DESPIECE FROM ELEM_RECEPCION WHERE ID='" & IdElem & "'"))
        End Using
    End Sub

End Class
