' Drives the cattle slaughter screens, opened through their entry points: the lots list, the
' romaneo, the lot's card and the pigs' first-grade prices. It clicks their buttons, "..." pickers
' and menu items, then checks the screens and the database. Tests seed their rows first, then
' register in Dialogos.Acciones, under each form's name, the handler that works that form, before
' the call or click that opens it. What the handlers read goes into a list, compared in order with
' the expected one; failure messages add Dialogos.Vistos. Lote, Recoger, Maestro, Impresos and
' ElegirInforme hold the seeding, the taking out of slaughter, the master screens, the counted
' print jobs and the report choice that several tests share.
Imports DevExpress.XtraGrid.Views.Grid

' Cattle slaughter: the buttons, "..." pickers and menu items of the lots list, the lot's
' card, the romaneo and the pigs' first-grade prices,
' clicked on the screens opened as their callers open them.
Public Class BotonesVacunoTests

    ' A lot of the given farmer, dated today, in the given state, with its animals (crotal|sex|gross|tare).
    Private Shared Function Lote(b As Base027, tercero As String, estado As String, ParamArray animales() As String) As String
        ' The farmer is replaced, so repeated runs keep one row for the code.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A')")
        ' Every line anywhere still without a grading date gets an old one, so no older line is
        ' left ungraded.
        b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', '" & tercero & "', '" & estado & "')")
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        ' Slaughter orders continue from the highest of any line; "0" in front lets an empty
        ' result parse as 0.
        Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
        ' Each animal is crotal|sex|gross|tare, e.g. ES333000001|M|300|20, and becomes line i+1
        ' with PorcOreo 0.
        For i = 0 To animales.Length - 1
            Dim a = animales(i).Split("|"c)
            ' A lot in state P gets no slaughter order or date. In any other state, with a highest
            ' order of 40, its three animals get 41, 42 and 43 and today's date.
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, PesoBruto, Tara, PorcOreo, OrdenMatanza, FechaMatanza) VALUES (" & id & ", " & i + 1 & ", '" & a(0) & "', '" & a(1) & "', " & a(2) & ", " & a(3) & ", 0, " &
                  If(estado = "P", "NULL", CStr(orden + i + 1)) & ", " & If(estado = "P", "NULL", "'" & Today.ToString("yyyy-MM-dd") & "'") & ")")
        Next
        ' The lot's id, as the text the query read.
        Return id
    End Function

    ' The lots of these tests taken out of slaughter, so that the grading screen of later tests does
    ' not find their animals.
    Private Shared Sub Recoger(b As Base027)
        ' Only W33 farmers' lots in state E are moved to D; lots in other states stay as they are.
        b.Sql("UPDATE MV_Partidas SET Estado='D' WHERE Estado='E' AND CodTercero LIKE 'W33%'")
    End Sub

    ''' <summary>
    ''' The screen's grid as its GridView, through which rows are focused, selected and read.
    ''' </summary>
    Private Shared Function Vista(f As Form) As GridView
        Return DirectCast(DirectCast(Base027.Ctl(f, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
    End Function

    ' The master screen (FMaestro) a click opens, as its title and record count; closed and disposed,
    ' since a master keeps its closed screen, with the filter it was opened with, for the next call.
    Private Shared Sub Maestro(b As Base027, vistos As List(Of String), f As Form, control As String)
        ' The count is the first "N registros" among the texts of the master's controls. For
        ' example, 12 registros gives Animales de sacrificio:12; when no text matches, nothing
        ' follows the colon.
        b.Dialogos.Acciones("FMaestro") = Sub(m)
                                              Dim t = String.Join(" ", CerradorDialogos.Todos(m).Select(Function(c) c.Text))
                                              vistos.Add(m.Text & ":" & Text.RegularExpressions.Regex.Match(t, "(\d+) registros").Groups(1).Value)
                                              m.Close()
                                              m.Dispose()
                                          End Sub
        Base027.Clic(Base027.Ctl(f, control))
        ' Waits 800 ms after the click before the caller goes on reading what was recorded.
        Base027.Pausa(800)
    End Sub

    ' Lots list (Doc.MatV.Partidas.PantallaLista): the farmer's "..." and the date's calendar fill
    ' the filter that Lista › Rehacer lista applies (the type's, the broker's and the other dates'
    ' fill their boxes); Copiar copies the list; Actual › Comenzar matanza starts the lot in focus;
    ' Romaneo (toolbar and Actual) opens the romaneo of that lot, Actual › Editar its card; Cerrar
    ' pantalla closes.
    <Fact>
    Public Sub Partidas_FiltroElegido_ComenzarLaActual_SuRomaneoYSuFicha()
        Using b As New Base027
            ' W3T is a supplier type (P) that the type and broker-type pickers choose.
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3T'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W3T', 'Tratantes W33', 'P')")
            ' Two lots in state P, with no slaughter order, so Comenzar matanza has both animals
            ' of W33A to number.
            Dim id = Lote(b, "W33A", "P", "ES331000001|M|0|0", "ES331000002|H|0|0")
            Lote(b, "W33B", "P", "ES332000001|M|0|0")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    ' ElegirCodigo answers the farmer's picker with W33A, and Fecha answers the
                    ' calendar with today. The boxes then read W33A, its name and today's short
                    ' date.
                    ElegirCodigo(b, "W33A")
                    Base027.Clic(Base027.Ctl(lista, "BTercero"))
                    Fecha(b, Today)
                    Base027.Clic(Base027.Ctl(lista, "BFechaDesde"))
                    vistos.Add(Texto(lista, "TTercero") & "|" & Texto(lista, "LTercero") & "|" & Texto(lista, "TFechaDesde"))
                    ' The other pickers and calendars of the filter fill their boxes.
                    ElegirCodigo(b, "W3T")
                    Base027.Clic(Base027.Ctl(lista, "BTipo"))
                    ElegirCodigo(b, "W33B")
                    Base027.Clic(Base027.Ctl(lista, "BEntradorCodigo"))
                    ElegirCodigo(b, "W3T")
                    Base027.Clic(Base027.Ctl(lista, "BEntradorTipo"))
                    vistos.Add(Texto(lista, "TTipo") & "|" & Texto(lista, "LTipo") & "|" & Texto(lista, "TEntradorCodigo") & "|" & Texto(lista, "TEntradorTipo"))
                    Dim fechas As New List(Of String)
                    For Each f In {"FechaHasta", "FechaCierreDesde", "FechaCierreHasta", "FechaExpDesde", "FechaExpHasta"}
                        ' Each calendar gets today plus the number of dates read so far:
                        ' FechaHasta gets today, FechaCierreDesde tomorrow, and so on up to
                        ' FechaExpHasta four days on. These match dias below.
                        Fecha(b, Today.AddDays(fechas.Count))
                        Base027.Clic(Base027.Ctl(lista, "B" & f))
                        fechas.Add(Texto(lista, "T" & f))
                    Next
                    vistos.Add(String.Join(",", fechas))
                    ' Only the farmer and the lot's dates stay in the filter.
                    For Each t In {"TTipo", "TEntradorCodigo", "TEntradorTipo", "TFechaCierreDesde", "TFechaCierreHasta", "TFechaExpDesde", "TFechaExpHasta"}
                        ' Emptying these boxes leaves farmer W33A and the dates from today to
                        ' tomorrow, so the rebuilt list holds W33A's lot alone.
                        DirectCast(Base027.Ctl(lista, t), Control).Text = ""
                    Next
                    ' Rehacer lista, from the Lista menu, applies the boxes as they are left.
                    Base027.Clic(Base027.Ctl(lista, "RehacerListaMenuItem"))
                    Dim v = Vista(lista)
                    vistos.Add(String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "CodTercero").ToString)))
                    ' Copiar (toolbar and Lista) puts the list on the clipboard.
                    For Each c In {"TSB_Copiar", "CopiarListaMenuItem"}
                        ' The clipboard is cleared before each click, so each reading comes from
                        ' that click: two non-empty lines and W33A between tabs, read as 2|True.
                        Clipboard.Clear()
                        Base027.Clic(Base027.Ctl(lista, c))
                        vistos.Add(Clipboard.GetText().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length & "|" & Clipboard.GetText().Contains(vbTab & "W33A" & vbTab))
                    Next
                    ' Row 0 is the one lot listed. Comenzar matanza puts it in state E with both
                    ' animals numbered, checked as E|2 after the screen closes.
                    v.FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(lista, "ActualComenzarMatanzaMenuItem"))
                    ' Both ways to the romaneo are expected to show this lot's id and its 2
                    ' carcasses; the handler is registered again before the second click.
                    b.Dialogos.Acciones("FMatVRomaneo") = Sub(r)
                                                              vistos.Add(Texto(r, "TId") & "|" & Vista(r).RowCount)
                                                              r.Close()
                                                          End Sub
                    Base027.Clic(Base027.Ctl(lista, "TSB_Romaneo"))
                    b.Dialogos.Acciones("FMatVRomaneo") = Sub(r)
                                                              vistos.Add(Texto(r, "TId") & "|" & Vista(r).RowCount)
                                                              r.Close()
                                                          End Sub
                    Base027.Clic(Base027.Ctl(lista, "ActualRomaneoMenuItem"))
                    b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                              vistos.Add(Texto(p, "TId") & "|" & Texto(p, "TTercero"))
                                                              p.Close()
                                                          End Sub
                    ' Editar opens the lot's card, read as id|W33A. Cerrar pantalla leaves the
                    ' list hidden, read as False.
                    Vista(lista).FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(lista, "EditarMenuItem"))
                    Base027.Clic(Base027.Ctl(lista, "CerrarMenuItem"))
                    vistos.Add(lista.Visible.ToString)
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            ' Format with "d" gives the short date the calendar boxes show, for today through four
            ' days on.
            Dim dias = String.Join(",", Enumerable.Range(0, 5).Select(Function(i) Format(Today.AddDays(i), "d")))
            Assert.True({"W33A|Ganadero W33A|" & Format(Today, "d"), "W3T|Tratantes W33|W33B|W3T", dias, "W33A", "2|True", "2|True", id & "|2", id & "|2", id & "|W33A", "False"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' The lot is in slaughter, and both its lines have an order.
            Assert.Equal("E|2", b.Valor("SELECT Estado || '|' || (SELECT COUNT(*) FROM MV_PartidasLin L WHERE L.Id=C.Id AND OrdenMatanza IS NOT NULL) FROM MV_Partidas C WHERE Id=" & id))
            ' Taken out of slaughter, since Comenzar matanza left the lot in state E.
            Recoger(b)
        End Using
    End Sub

    ' Romaneo of a lot (Doc.MatV.PantallaRomaneos): Sexo's "..." filters the carcasses (Lista ›
    ' Rehacer lista); Editar opens the carcass's card, Modificar peso bruto weighs it again (its net
    ' follows), Selección › Cambiar › Precinto 3 seals the chosen ones, Ver trazabilidad opens the
    ' traceability of its element; the other pickers and calendars fill their boxes; Cerrar
    ' pantalla closes.
    <Fact>
    Public Sub Romaneo_SexoElegido_FichaPesoPrecintoYTrazabilidad()
        Using b As New Base027
            ' Sexes M and H, with the descriptions the sex picker filters on.
            b.Sql("DELETE FROM MV_Sexos WHERE Sexo IN ('M', 'H')")
            b.Sql("INSERT INTO MV_Sexos (Sexo, Descripcion) VALUES ('M', 'Macho'), ('H', 'Hembra')")
            Dim id = Lote(b, "W33C", "E", "ES333000001|M|300|20", "ES333000002|H|280|20")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3R'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W3R', 'Recria W33', 'P')")
            b.Sql("DELETE FROM MV_Razas WHERE Raza='R33'")
            b.Sql("INSERT INTO MV_Razas (Raza, Descripcion) VALUES ('R33', 'Raza 33')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AV33'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('AV33', 'Vaca 33', 0)")
            ' Countries live in the configuration database, reached through its own connection
            ' instead of the Sql helper.
            Dim sistema As SL.__DB = b.ST.Core.Conexion.Db(NorsaNia.__Conexion.BasesDeDatos.Config)
            sistema.EjecutarSql("DELETE FROM L_Paises WHERE Pais='Z3'", False)
            sistema.EjecutarSql("INSERT INTO L_Paises (Pais, Nombre, PaisOrigen, PaisCrianza) VALUES ('Z3', 'Pais 33', 1, 1)", False)
            b.Sql("UPDATE MV_PartidasLin SET IdElem='W33C2' WHERE Id=" & id & " AND Linea=2")
            b.Dialogos.Respuesta = DialogResult.Yes
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    ' The picker's filter box is given Hembra, Aceptar is called, and OK is set as
                    ' the dialog result. The sex box then gets H, and the rebuilt list shows
                    ' ES333000002 alone.
                    b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                            DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "Hembra"
                                                            Base027.Llamar(s, "Aceptar")
                                                            s.DialogResult = DialogResult.OK
                                                        End Sub
                    Base027.Clic(Base027.Ctl(r, "BSexo"))
                    Base027.Clic(Base027.Ctl(r, "RehacerListaMenuItem"))
                    Dim v = Vista(r)
                    vistos.Add(Texto(r, "TSexo") & "|" & String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "Crotal").ToString)))
                    v.FocusedRowHandle = 0
                    b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                                   vistos.Add(Texto(l, "TCrotal"))
                                                                   l.Close()
                                                               End Sub
                    Base027.Clic(Base027.Ctl(r, "TSB_Editar"))
                    Responder(b, "310")
                    Base027.Clic(Base027.Ctl(r, "ModificarPesoBrutoToolStripMenuItem"))
                    v.SelectAll()
                    Responder(b, "733")
                    Base027.Clic(Base027.Ctl(r, "SeleccionCambiarPrecinto3MenuItem"))
                    ' The traceability screen's z_IdOrigen is read as the origin element id,
                    ' W33C2.
                    b.Dialogos.Acciones("FTrazabilidad") = Sub(t)
                                                               vistos.Add(CStr(Base027.Ctl(t, "z_IdOrigen")))
                                                               t.Close()
                                                           End Sub
                    v.FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(r, "VerTrazabilidadToolStripMenuItem"))
                    ' Actual › Editar as the toolbar's; Copiar (toolbar and Lista) copies the list;
                    ' Anular clasificación del último is the STR user's only.
                    b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                                   vistos.Add(Texto(l, "TCrotal"))
                                                                   l.Close()
                                                               End Sub
                    v.FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(r, "EditarMenuItem"))
                    ' Each Copiar is expected to put ES333000002 between tabs on the clipboard.
                    For Each c In {"TSB_Copiar", "CopiarListaMenuItem"}
                        Clipboard.Clear()
                        Base027.Clic(Base027.Ctl(r, c))
                        vistos.Add(Clipboard.GetText().Contains(vbTab & "ES333000002" & vbTab).ToString)
                    Next
                    b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='" & Today.ToString("yyyy-MM-dd") & "' WHERE Id=" & id & " AND Linea=2")
                    ' Only the dialogs raised after this point are read.
                    Dim antes = b.Dialogos.Vistos.Count
                    Base027.Clic(Base027.Ctl(r, "AnularClasificaciónDelÚltimoToolStripMenuItem"))
                    vistos.AddRange(b.Dialogos.Vistos.Skip(antes).Select(Function(x) If(x.Contains("Sólo el usuario STR"), "sólo STR", x)))
                    ' The other pickers and calendars of the filter fill their boxes.
                    ElegirCodigo(b, "W33C")
                    Base027.Clic(Base027.Ctl(r, "BTercero"))
                    ElegirCodigo(b, "W3R")
                    Base027.Clic(Base027.Ctl(r, "BTipo"))
                    ' Each entry is a picker button and the description typed in its filter. The
                    ' box gets the code: Raza 33 gives R33, Vaca 33 gives AV33, and Pais 33 gives
                    ' Z3 in both country boxes.
                    For Each p In {"BRaza|Raza 33", "BArticulo|Vaca 33", "BPaisOrigen|Pais 33", "BPaisCrianza|Pais 33"}
                        ' bp is declared inside the loop, so each handler keeps its own button and
                        ' description.
                        Dim bp = p.Split("|"c)
                        b.Dialogos.Acciones("FSeleccion") = Sub(x)
                                                                DirectCast(Base027.Ctl(x, "TFiltro"), Control).Text = bp(1)
                                                                Base027.Llamar(x, "Aceptar")
                                                                x.DialogResult = DialogResult.OK
                                                            End Sub
                        Base027.Clic(Base027.Ctl(r, bp(0)))
                    Next
                    vistos.Add(String.Join("|", {"TTercero", "LTercero", "TTipo", "LTipo", "TRaza", "TArticulo", "TPaisOrigen", "TPaisCrianza"}.Select(Function(c) Texto(r, c))))
                    Dim fechas As New List(Of String)
                    For Each f In {"FechaDesde", "FechaHasta", "FechaNacDesde", "FechaNacHasta"}
                        ' Dates go back one day per box: today, yesterday, and two and three days
                        ' before, as in dias below.
                        Fecha(b, Today.AddDays(-fechas.Count))
                        Base027.Clic(Base027.Ctl(r, "B" & f))
                        fechas.Add(Texto(r, "T" & f))
                    Next
                    vistos.Add(String.Join(",", fechas))
                    ' Cerrar pantalla leaves the romaneo hidden, read as False.
                    Base027.Clic(Base027.Ctl(r, "CerrarMenuItem"))
                    vistos.Add(r.Visible.ToString)
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            Dim dias = String.Join(",", Enumerable.Range(0, 4).Select(Function(i) Format(Today.AddDays(-i), "d")))
            Assert.True({"H|ES333000002", "ES333000002", "W33C2", "ES333000002", "True", "True", "sólo STR", "W33C|Ganadero W33C|W3R|Recria W33|R33|AV33|Z3|Z3", dias, "False"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("1:300|-|- 2:310|290|733", b.Valor("SELECT GROUP_CONCAT(Linea || ':' || CAST(PesoBruto AS INTEGER) || '|' || COALESCE(CAST(PesoNeto AS INTEGER), '-') || '|' || COALESCE(Precinto3, '-'), ' ') FROM (SELECT * FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)"))
            ' Taken out of slaughter, since the lot was created in state E.
            Recoger(b)
        End Using
    End Sub

    ' The lot's card as the list's Editar opens it (Doc.MatV.Partidas.PantallaEditarPartida): the
    ' type's and the carrier's "..." with their names, the date's calendar, saved; Recalcular pesos
    ' rebuilds the animals' nets; the lines list (Rehacer lista) shows the animals, Editar opens the
    ' one chosen, Cambiar precio prices it, Mover selección moves the other to another lot (the
    ' totals follow); Precios opens the lot's prices; Imprimir liquidación prevista marks the lot
    ' settled and previews it in MatVFmtLiqPrevista, then Imprimir talón prints it in MatVFmtLiqTalon.
    <Fact>
    Public Sub Partida_TipoYTransportistaElegidos_FechaPesosYLiquidacionPrevista()
        Using b As New Base027
            ' W3P serves both as the lot's type of third party and as the carrier's type.
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3P'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W3P', 'Ganaderos W33', 'P')")
            ' The other lot is made first, as the target of Mover selección.
            Dim otro = Lote(b, "W33G", "P", "ES336000001|M|0|0")
            ' Gross and tare of 300/20 and 250/10, so Recalcular pesos gives nets of 280 and 240.
            Dim id = Lote(b, "W33D", "P", "ES334000001|M|300|20", "ES334000002|H|250|10")
            b.Sql("UPDATE TB_TERCEROS SET COD_TIPO_DEFECTO='W3P' WHERE COD_TERCERO='W33D'")
            b.Sql("INSERT INTO MV_Incidencias (Id, Linea, Incidencia, Descripcion) VALUES (" & id & ", 1, 'HIG', 'Hígado')")
            ' The report tables must be in place before the test report is written; the check is
            ' asserted true.
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
            For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                b.Sql("DELETE FROM " & t & " WHERE INFORME='MVL33'")
            Next
            ' MVL33 is a one-section report printing the lot's CODTERCERO from MV_Partidas.
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('MVL33', 'Liquidacion', 'Matanza', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('MVL33', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'C.ID,C.CODTERCERO', 'MV_Partidas C', 'C.ID', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('MVL33', 1, 1, 1, 'C', 'CODTERCERO', 1, 0, 0, 0)")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro IN ('MatVFmtLiqPrevista', 'MatVFmtLiqTalon')")
            ' Both the preview and the talon use MVL33 for every profile, user and workstation.
            ' IniciarParametros is set after this change, and again after the rows are removed.
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('MatVFmtLiqPrevista', 'MVL33', '*', '*', '*'), ('MatVFmtLiqTalon', 'MVL33', '*', '*', '*')")
            b.ST.Core.IniciarParametros = True
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVPartida") =
                Sub(p)
                    ElegirCodigo(b, "W3P")
                    Base027.Clic(Base027.Ctl(p, "BTipoTercero"))
                    vistos.Add(Texto(p, "LTipoTercero") & "|" & Texto(p, "LTipoTerceroNombre"))
                    ElegirCodigo(b, "W3P")
                    Base027.Clic(Base027.Ctl(p, "BTteTipo"))
                    vistos.Add(Texto(p, "LTteTipo") & "|" & Texto(p, "LTteTipoNombre"))
                    ' The third party's, the broker's and the carrier's codes from the suppliers of the
                    ' type; the broker's type; the closing date's calendar.
                    For Each c In {"BTercero", "BEntradorTercero", "BTteCodigo"}
                        ' The handler is set anew for each picker. Each filters on W33D, filling
                        ' the third party, the broker and the carrier with W33D and its name.
                        b.Dialogos.Acciones("FSeleccion") = Sub(x)
                                                                DirectCast(Base027.Ctl(x, "TFiltro"), Control).Text = "W33D"
                                                                Base027.Llamar(x, "Aceptar")
                                                                x.DialogResult = DialogResult.OK
                                                            End Sub
                        Base027.Clic(Base027.Ctl(p, c))
                    Next
                    ElegirCodigo(b, "W3P")
                    Base027.Clic(Base027.Ctl(p, "BEntradorTipo"))
                    ' Closing date three days on. The lot date, set next to yesterday, is checked
                    ' as saved in the database.
                    Fecha(b, Today.AddDays(3))
                    Base027.Clic(Base027.Ctl(p, "BFechaCierre"))
                    vistos.Add(String.Join("|", {"TTercero", "LTercero", "TEntradorTercero", "LEntradorTerceroNombre", "TTteCodigo", "LTteCodigoNombre", "LEntradorTipo", "TFechaCierre"}.Select(Function(c) Texto(p, c))))
                    Fecha(b, Today.AddDays(-1))
                    Base027.Clic(Base027.Ctl(p, "BFecha"))
                    ' Grabar saves the type, the date and the other fields; Recalcular pesos then
                    ' rebuilds the nets.
                    Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                    Base027.Clic(Base027.Ctl(p, "TSB_Pesos"))
                    ' The lines list: its animals, the one chosen edited, priced, moved to the other lot.
                    Dim lv = DirectCast(Base027.Ctl(p, "LV"), ListView)
                    ' The lines list lives on TabDetalle; the pause lets the tab change settle
                    ' before Lista fills it.
                    DirectCast(Base027.Ctl(p, "TabC"), TabControl).SelectedTab = DirectCast(Base027.Ctl(p, "TabDetalle"), TabPage)
                    Base027.Pausa()
                    Base027.Clic(Base027.Ctl(p, "TSB_Lista"))
                    ' Each item is read as line:ear tag, giving 1:ES334000001,2:ES334000002.
                    vistos.Add(String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & ":" & i.SubItems(1).Text)))
                    lv.Items(0).Selected = True
                    b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                                   vistos.Add(Texto(l, "TCrotal"))
                                                                   l.Close()
                                                               End Sub
                    Base027.Clic(Base027.Ctl(p, "TSB_Editar"))
                    ' The first line is selected again before TSB_Incidencias, which lists its
                    ' incidence HIG.
                    lv.Items(0).Selected = True
                    b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                          vistos.Add(String.Join(",", DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text)))
                                                          g.Close()
                                                      End Sub
                    Base027.Clic(Base027.Ctl(p, "TSB_Incidencias"))
                    Clipboard.Clear()
                    Base027.Clic(Base027.Ctl(p, "TSB_Copiar"))
                    vistos.Add(Clipboard.GetText().Contains("ES334000002").ToString)
                    Responder(b, "2.5")
                    Base027.Clic(Base027.Ctl(p, "TSB_PrecioSeleccion"))
                    lv.Items(0).Selected = False
                    lv.Items(1).Selected = True
                    Responder(b, otro)
                    Base027.Clic(Base027.Ctl(p, "MoverAOtraPartidaMenuItem"))
                    ' Both Precios, the button on TabLiqPrevista and the toolbar's, open the lot's
                    ' prices, read as the window title.
                    b.Dialogos.Acciones("FMatVPrecios") = Sub(f)
                                                              vistos.Add(f.Text)
                                                              f.Close()
                                                          End Sub
                    DirectCast(Base027.Ctl(p, "TabC"), TabControl).SelectedTab = DirectCast(Base027.Ctl(p, "TabLiqPrevista"), TabPage)
                    Base027.Pausa()
                    Base027.Clic(Base027.Ctl(p, "BPrecios"))
                    b.Dialogos.Acciones("FMatVPrecios") = Sub(f)
                                                              vistos.Add(f.Text)
                                                              f.Close()
                                                          End Sub
                    Base027.Clic(Base027.Ctl(p, "TSB_Precios"))
                    ' Generar liquidación de compra: the settlement's own checks on a provisional lot.
                    b.Dialogos.Respuesta = DialogResult.Yes
                    b.Dialogos.Acciones("FListaMensajes") = Sub(w)
                                                                vistos.Add(DirectCast(w, SW.FListaMensajes).TextoLineas().Trim)
                                                                w.Close()
                                                            End Sub
                    Base027.Clic(Base027.Ctl(p, "TSB_LiquidarCompra"))
                    ' The preview is recorded as "vista previa" when a dialog seen mentions previa
                    ' or Page 1.
                    b.Dialogos.Respuesta = DialogResult.OK
                    Dim antes = b.Dialogos.Vistos.Count
                    Base027.Clic(Base027.Ctl(p, "BImprimirLiqPrevista"))
                    Base027.Pausa(500)
                    vistos.AddRange(b.Dialogos.Vistos.Skip(antes).Select(Function(x) If(x.Contains("previa") OrElse x.Contains("Page 1"), "vista previa", x)))
                    ' The lot now settled shows Imprimir talón, which prints in MatVFmtLiqTalon.
                    Dim talon = DirectCast(Base027.Ctl(p, "BImprimirTalon"), Button)
                    Dim trabajos = Base027.Trabajos()
                    Base027.Clic(talon)
                    Esperar(trabajos + 1)
                    vistos.Add(talon.Visible & "|" & (Base027.Trabajos() > trabajos))
                    p.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarPartida(CInt(id))
            ' The format parameters are removed before the assertions, so a failure leaves none
            ' behind.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro IN ('MatVFmtLiqPrevista', 'MatVFmtLiqTalon')")
            b.ST.Core.IniciarParametros = True
            Assert.True({"W3P|Ganaderos W33", "W3P|Ganaderos W33", "W33D|Ganadero W33D|W33D|Ganadero W33D|W33D|Ganadero W33D|W3P|" & Format(Today.AddDays(3), "d"),
                         "1:ES334000001,2:ES334000002", "ES334000001", "HIG", "True", "Precios de la partida " & id, "Precios de la partida " & id,
                         "La partida " & id & " debe estar en definitiva para liquidarla", "vista previa", "True|True"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' Type W3P, yesterday's date, 1 animal and 280 net after the move, and Liquidado 1
            ' from the preview.
            Assert.Equal("W3P|" & Today.AddDays(-1).ToString("yyyy-MM-dd") & "|1|280|1", b.Valor("SELECT TipoTercero || '|' || substr(Fecha, 1, 10) || '|' || N_Animales || '|' || CAST(PesoNeto AS INTEGER) || '|' || Liquidado FROM MV_Partidas WHERE Id=" & id))
            Assert.Equal("280|2.5 ES334000002", b.Valor("SELECT GROUP_CONCAT(CAST(PesoNeto AS INTEGER) || '|' || PrecioCompra, ' ') FROM MV_PartidasLin WHERE Id=" & id) & " " & b.Valor("SELECT GROUP_CONCAT(Crotal, ',') FROM MV_PartidasLin WHERE Crotal='ES334000002' AND Id=" & otro))
        End Using
    End Sub

    ' The pigs' first-grade prices (INICIAR:MATANZA:PORCINO:PRECIOS_PRIMERA): the supplier's "..."
    ' fills the filter that Rehacer lista applies.
    <Fact>
    Public Sub PreciosPrimera_ProveedorElegido_FiltraLaLista()
        Using b As New Base027
            ' Two farms, each with one liquidation and one first-grade price row, so the filter
            ' has one of them to leave out.
            For Each t In {"W33E", "W33F"}
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & t & "'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & t & "', 'Granja " & t & "', 'A')")
                b.Sql("DELETE FROM TB_CABLIQ WHERE COD_LIQ='L" & t & "'")
                b.Sql("INSERT INTO TB_CABLIQ (COD_LIQ, COD_TERCERO, PARTIDA, FECHA_COMPRA, FECHA_MATANZA) VALUES ('L" & t & "', '" & t & "', 'P" & t & "', '" & Today.ToString("yyyy-MM-dd") & "', '" & Today.ToString("yyyy-MM-dd") & "')")
                b.Sql("DELETE FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ='L" & t & "'")
                b.Sql("INSERT INTO TB_PRECIOS_PRIMERA (COD_LIQ, Precio_primera, Importe_base, KG_Canales, Precio_testigo, DIVISA) VALUES ('L" & t & "', 2, 100, 50, 1.8, 'EUR')")
            Next
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatPPreciosPrimera") =
                Sub(f)
                    ' W33F is picked as supplier. The rebuilt list shows LW33F, an item with empty
                    ' text and TOTAL, with LW33E left out.
                    ElegirCodigo(b, "W33F")
                    Base027.Clic(Base027.Ctl(f, "BCliente"))
                    Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
                    vistos.Add(Texto(f, "TCliente") & "|" & String.Join(",", DirectCast(Base027.Ctl(f, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                    f.Close()
                End Sub
            StrTrazabilidad.ClMatanzaPorcino.Liquidaciones.PantallaPreciosPrimera(Nothing)
            Assert.True({"W33F|LW33F,,TOTAL"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Lots list, Actual and Selección: Editar registros › Cabecera edits the lot's fields, › Líneas
    ' opens its animals' master, Conformar makes the graded lots definitive, Lista de
    ' elementos lists the animals of the one in focus, Anular annuls with the reason asked once
    ' (they leave the list); Borrar is refused to all but the system's administrator.
    <Fact>
    Public Sub Partidas_ConformarListaDeElementosAnularYBorrar()
        Using b As New Base027
            ' Two lots of the same farmer in slaughter, each with one animal.
            Dim id = Lote(b, "W33H", "E", "ES337000001|M|300|20")
            Dim id2 = Lote(b, "W33H", "E", "ES337000002|M|300|20")
            ' Both animals are graded R3 before the lots are conformed.
            b.Sql("UPDATE MV_PartidasLin SET Clasificacion='R3' WHERE Id IN (" & id & ", " & id2 & ")")
            b.Dialogos.Respuesta = DialogResult.Yes
            Dim vistos As New List(Of String)
            ' Lot states in Id order, each with -anulada once annulled, e.g. D-anulada,D.
            Dim Estados = Function() b.Valor("SELECT GROUP_CONCAT(Estado || CASE WHEN FechaAnulacion IS NULL THEN '' ELSE '-anulada' END, ',') FROM (SELECT * FROM MV_Partidas WHERE CodTercero='W33H' ORDER BY Id)")
            ' Runs a Borrar item and records the dialogs it raised, mapping the administrator-only
            ' message to borrar rehusado.
            Dim Borrar = Sub(lista As Form, c As String)
                             Dim antes = b.Dialogos.Vistos.Count
                             Base027.Clic(Base027.Ctl(lista, c))
                             vistos.Add(String.Join(",", b.Dialogos.Vistos.Skip(antes).Select(Function(x) If(x.Contains("Sólo el administrador"), "borrar rehusado", x))))
                         End Sub
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "W33H"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Dim v = Vista(lista)
                    ' EdCabecera saves guide G-33H on the focused lot alone. The other lot keeps
                    ' none, and grid row 0 shows the new guide.
                    b.Dialogos.Acciones("FEdRegistro") = Sub(w)
                                                             DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))("Guia").Text = "G-33H"
                                                             Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                                         End Sub
                    v.FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(lista, "EdCabeceraMenuItem"))
                    vistos.Add(b.Valor("SELECT GROUP_CONCAT(COALESCE(Guia, '-'), ',') FROM (SELECT * FROM MV_Partidas WHERE CodTercero='W33H' ORDER BY Id)") & "|" & v.GetRowCellValue(0, "Guia").ToString)
                    v.FocusedRowHandle = 0
                    ' Líneas opens the animals' master, read as its title and a count of 1 record.
                    Maestro(b, vistos, lista, "EdLineasMenuItem")
                    v.FocusedRowHandle = 0
                    ' Conformar on the focused lot makes it D, and on the selection makes the
                    ' second one D too: D,E, then D,D.
                    Base027.Clic(Base027.Ctl(lista, "ActualConformarMenuItem"))
                    vistos.Add(Estados())
                    v.SelectAll()
                    Base027.Clic(Base027.Ctl(lista, "ConformarToolStripMenuItem"))
                    vistos.Add(Estados())
                    b.Dialogos.Acciones("FLV") = Sub(f)
                                                     vistos.Add(String.Join(",", DirectCast(Base027.Ctl(f, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text)))
                                                     f.Close()
                                                 End Sub
                    v.FocusedRowHandle = 0
                    ' Lista de elementos lists the focused lot's animal, ES337000001, in FLV's
                    ' second column.
                    Base027.Clic(Base027.Ctl(lista, "ListaDeElementosToolStripMenuItem"))
                    v.FocusedRowHandle = 0
                    ' Both Borrar items, Actual and Selección, are refused to ADMIN.
                    Borrar(lista, "BorrarToolStripMenuItem")
                    v.SelectAll()
                    Borrar(lista, "BorrarSeleccionMenuItem")
                    ' The focused lot is annulled with the reason and leaves the list, leaving one
                    ' row. The selection then annuls the other with its own reason, leaving none.
                    Responder(b, "Guia errónea")
                    v.FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(lista, "AnularToolStripMenuItem"))
                    vistos.Add(Estados() & "|" & v.RowCount)
                    Responder(b, "Sin guia")
                    v.SelectAll()
                    Base027.Clic(Base027.Ctl(lista, "AnularSeleccionMenuItem"))
                    vistos.Add(Estados() & "|" & v.RowCount)
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.True({"G-33H,-|G-33H", "Animales de sacrificio:1", "D,E", "D,D", "ES337000001", "borrar rehusado", "borrar rehusado", "D-anulada,D|1", "D-anulada,D-anulada|0"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' Each lot keeps its own reason and ADMIN as the annulling user.
            Assert.Equal("Guia errónea|ADMIN Sin guia|ADMIN", b.Valor("SELECT GROUP_CONCAT(MotivoAnulacion || '|' || UsuarioAnulacion, ' ') FROM (SELECT * FROM MV_Partidas WHERE CodTercero='W33H' ORDER BY Id)"))
        End Using
    End Sub


    ' The control clicked, with " sin imprimir" when the printer has not completed at least n more
    ' jobs (other sessions may print on the same queue meanwhile).
    Private Shared Function Impresos(b As Base027, f As Form, control As String, n As Integer) As String
        ' Jobs are counted before the click and waited for n more. For example, 5 before and n 2
        ' waits for 7, and reaching only 6 gives SeleccionImprimirMenu sin imprimir.
        Dim antes = Base027.Trabajos()
        Base027.Clic(Base027.Ctl(f, control))
        Esperar(antes + n)
        Return control & If(Base027.Trabajos() - antes >= n, "", " sin imprimir")
    End Function

    ' The report chosen among those the filter names (FSeleccionaInforme).
    Private Shared Sub ElegirInforme(b As Base027, codigo As String)
        b.Dialogos.Acciones("FSeleccionaInforme") = Sub(s)
                                                        Dim g = DirectCast(Base027.Ctl(s, "Grid"), DataGridView)
                                                        ' First finds the row whose INFORME cell is the
                                                        ' code, and throws when no row has it.
                                                        Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) x.Cells("INFORME").Value.ToString = codigo)
                                                        ' The selection is cleared and the current cell
                                                        ' moved, so the chosen row is the only one selected
                                                        ' when Aceptar is clicked.
                                                        g.ClearSelection()
                                                        g.CurrentCell = r.Cells(0)
                                                        r.Selected = True
                                                        Base027.Clic(Base027.Ctl(s, "BAceptar"))
                                                    End Sub
    End Sub

    ' Lots list: Imprimir (toolbar and Actual) prints the lot in focus, Selección › Imprimir each
    ' lot chosen, in the lot's format (MV_Partida_FmtImpr), Informes (MVP) the lots in the filter in
    ' the report chosen, on the default printer; then the romaneo's prints.
    <Fact>
    Public Sub Partidas_YRomaneo_Imprimir_SalenEnLaImpresora()
        Using b As New Base027
            ' Two lots of W33J, one in state P and one in slaughter; Selección › Imprimir on both
            ' expects two jobs.
            Lote(b, "W33J", "P", "ES338000001|M|0|0")
            Dim id = Lote(b, "W33J", "E", "ES338000002|M|300|20")
            ' The report tables are checked before the test reports are written.
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
            For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                b.Sql("DELETE FROM " & t & " WHERE INFORME IN ('MVP33', 'RMEM33')")
            Next
            ' RMEM33 prints each carcass's ear tag, and MVP33 each lot's farmer.
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('RMEM33', 'Canal', 'Matanza', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('RMEM33', 1, 'Canal', 1, 'N', 1, 0.6, 1, 'L.ID,L.CROTAL', 'MV_Partidas C JOIN MV_PartidasLin L ON L.Id=C.Id', 'L.ID', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('RMEM33', 1, 1, 1, 'C', 'CROTAL', 1, 0, 0, 0)")
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('MVP33', 'Partida', 'Matanza', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('MVP33', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'C.ID,C.CODTERCERO', 'MV_Partidas C', 'C.ID', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('MVP33', 1, 1, 1, 'C', 'CODTERCERO', 1, 0, 0, 0)")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='MV_Partida_FmtImpr'")
            ' MVP33 is the lot's print format for all profiles, users and workstations.
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('MV_Partida_FmtImpr', 'MVP33', '*', '*', '*')")
            b.ST.Core.IniciarParametros = True
            Dim hechos As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "W33J"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Vista(lista).FocusedRowHandle = 0
                    ' Toolbar Imprimir expects one job for the focused lot; Selección › Imprimir
                    ' after SelectAll expects two.
                    hechos.Add(Impresos(b, lista, "TSB_Imprimir", 1))
                    Vista(lista).SelectAll()
                    hechos.Add(Impresos(b, lista, "SeleccionImprimirMenu", 2))
                    Vista(lista).FocusedRowHandle = 0
                    hechos.Add(Impresos(b, lista, "ImprimirMenuItem", 1))
                    ' Informes asks for the report, answered with MVP33.
                    ElegirInforme(b, "MVP33")
                    hechos.Add(Impresos(b, lista, "InformesACStrInformesToolStripMenuItem", 1))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            ' The format parameter is removed once the lots list has closed.
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='MV_Partida_FmtImpr'")
            b.ST.Core.IniciarParametros = True
            ' The romaneo of one of the lots: Imprimir (toolbar and Actual) the carcass in focus in the
            ' report chosen among the EM ones, Informes (RM) the carcasses in the filter; its
            ' toolbar's Cerrar closes it.
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    Vista(r).FocusedRowHandle = 0
                    ' The report is chosen anew for each item, and each item expects one job.
                    For Each c In {"TSB_Imprimir", "ImprimirMenuItem", "InformesACStrInformesToolStripMenuItem"}
                        ElegirInforme(b, "RMEM33")
                        hechos.Add(Impresos(b, r, c, 1))
                    Next
                    Base027.Clic(Base027.Ctl(r, "TSB_Cerrar"))
                    ' Records whether the toolbar's Cerrar hid the romaneo.
                    hechos.Add("cerrado " & Not r.Visible)
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            ' The items in the order clicked, none marked sin imprimir, then the romaneo closed.
            Assert.True({"TSB_Imprimir", "SeleccionImprimirMenu", "ImprimirMenuItem", "InformesACStrInformesToolStripMenuItem", "TSB_Imprimir", "ImprimirMenuItem", "InformesACStrInformesToolStripMenuItem", "cerrado True"}.SequenceEqual(hechos), String.Join(" / ", hechos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Recoger(b)
        End Using
    End Sub

    ' Lots list: Contadores shows the counters (the lots' MP among them); Definición de listados en
    ' pantalla the saved listings of the lots (type MatV), the romaneo's those of type RomV; Varios ›
    ' Exportar a archivo de texto the lots listed through the template asked; the romaneo's Maestro
    ' de líneas de partidas the animals' master.
    <Fact>
    Public Sub Partidas_YRomaneo_ContadoresListadosYMaestroDeLineas()
        Using b As New Base027
            Dim id = Lote(b, "W33K", "E", "ES339000001|M|300|20")
            b.Sql("UPDATE MV_Partidas SET Guia='GUIA-33K' WHERE Id=" & id)
            ' A unique temporary file, so runs do not read each other's export.
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "mv33-" & Guid.NewGuid.ToString("N") & ".txt")
            b.Sql("DELETE FROM ZE_EXPORT_CAB WHERE CODIGO='MV33X'") : b.Sql("DELETE FROM ZE_EXPORT_SECC WHERE CODIGO='MV33X'") : b.Sql("DELETE FROM ZE_EXPORT_OBJ WHERE CODIGO='MV33X'")
            ' Template MV33X writes Guia and CodTercero separated by ; into that file, so the lot
            ' listed gives GUIA-33K;W33K.
            b.Sql("INSERT INTO ZE_EXPORT_CAB (CODIGO, NOMBRE, ARCHIVO, REEMPLAZAR) VALUES ('MV33X', 'Partidas', '" & archivo & "', '1')")
            b.Sql("INSERT INTO ZE_EXPORT_SECC (CODIGO, SECCION, ORDEN, NOMBRE, TIPO, SALTO_LINEA, CAMPOS1, TABLAS, ORDENACION, TIPO_DATOS, SEPARADOR_CAMPOS) VALUES ('MV33X', 1, 1, 'L', 'N', '1', 'C.Guia,C.CodTercero', 'MV_Partidas C', 'C.Id', 'L', ';')")
            b.Sql("INSERT INTO ZE_EXPORT_OBJ (CODIGO, SECCION, OBJETO, ORDEN, TIPO, VALOR) VALUES ('MV33X', 1, 1, 1, 'C', 'Guia')")
            b.Sql("INSERT INTO ZE_EXPORT_OBJ (CODIGO, SECCION, OBJETO, ORDEN, TIPO, VALOR) VALUES ('MV33X', 1, 2, 2, 'C', 'CodTercero')")
            ' A lots counter MP of series W33. Contadores reads True when some column of its list
            ' shows W33.
            b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='MP' AND SERIE='W33'")
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('MP', 'EMP1', '01', '" & Today.Year & "', 'W33', 7)")
            ' One MatV listing and two RomV listings. The expected counts are read from
            ' D_Listados, so other rows of those types count too.
            b.Sql("DELETE FROM D_Listados WHERE Codigo IN ('MV33', 'RV33', 'RV34')")
            b.Sql("INSERT INTO D_Listados (Codigo, Nombre, Tipo, Orden, ISql) VALUES ('MV33', 'Lotes 33', 'MatV', 1, 'SELECT C.Id FROM {C} C'), ('RV33', 'Canales 33', 'RomV', 1, 'SELECT L.Id FROM MV_PartidasLin L'), ('RV34', 'Canales 34', 'RomV', 2, 'SELECT L.Id FROM MV_PartidasLin L')")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                          vistos.Add(g.Text & ":" & DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(x) x.Text = "W33")))
                                                          g.Close()
                                                      End Sub
                    Base027.Clic(Base027.Ctl(lista, "ContadoresMenuItem"))
                    Maestro(b, vistos, lista, "DefinirListadosPantallaMenuItem")
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "W33K"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    ' The template code answers the export prompt, and the file is read back after
                    ' the export.
                    Responder(b, "MV33X")
                    Base027.Clic(Base027.Ctl(lista, "ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem"))
                    vistos.Add(IO.File.ReadAllText(archivo).Trim)
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    ' From the romaneo, Definición de listados counts the RomV listings, and
                    ' Maestro de líneas counts all lines of MV_PartidasLin.
                    Maestro(b, vistos, r, "DefinirListadosPantallaMenuItem")
                    Maestro(b, vistos, r, "MaestroDeLíneasDePartidasMenuItem")
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            ' The export file is removed before the assertions.
            IO.File.Delete(archivo)
            ' Counts are read after the screens have closed, over all rows of those tables.
            Dim esperado = {"Contadores:True", "Listados:" & b.Valor("SELECT COUNT(*) FROM D_Listados WHERE Tipo='MatV'"), "GUIA-33K;W33K", "Listados:" & b.Valor("SELECT COUNT(*) FROM D_Listados WHERE Tipo='RomV'"),
                            "Animales de sacrificio:" & b.Valor("SELECT COUNT(*) FROM MV_PartidasLin")}
            Assert.True(esperado.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Recoger(b)
        End Using
    End Sub

    ' Romaneo, Anular (Actual, then Selección): the carcasses leave the slaughter, their order, date
    ' and seals undone; a graded one keeps them.
    <Fact>
    Public Sub Romaneo_Anular_SacaLasCanalesDeLaMatanza()
        Using b As New Base027
            ' Three animals in slaughter; only the third is weighed.
            Dim id = Lote(b, "W33L", "E", "ES330100001|M|0|0", "ES330100002|M|0|0", "ES330100003|M|300|20")
            b.Sql("UPDATE MV_PartidasLin SET Precinto1='P1', FechaClasificacion='" & Today.ToString("yyyy-MM-dd") & "' WHERE Id=" & id & " AND Linea=3")
            b.Sql("UPDATE MV_PartidasLin SET Precinto1='P1' WHERE Id=" & id & " AND Linea=1")
            ' Per line: - or o for the slaughter order, then Precinto1 or -. For example, 1:oP1 is
            ' ordered and sealed.
            Dim Estado = Function() b.Valor("SELECT GROUP_CONCAT(Linea || ':' || CASE WHEN OrdenMatanza IS NULL THEN '-' ELSE 'o' END || COALESCE(Precinto1, '-'), ' ') FROM (SELECT * FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    Dim v = Vista(r)
                    v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetRowCellValue(i, "Linea").ToString = "1")
                    Base027.Clic(Base027.Ctl(r, "AnularToolStripMenuItem"))
                    vistos.Add(Estado())
                    v.SelectAll()
                    Base027.Clic(Base027.Ctl(r, "AnularSeleccionMenuItem"))
                    vistos.Add(Estado())
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            ' Recoger runs before the assertions, so a failure does not leave the lot in
            ' slaughter.
            Recoger(b)
            Assert.True({"1:-- 2:o- 3:oP1", "1:-- 2:-- 3:oP1"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("El animal ya está clasificado"))
        End Using
    End Sub

End Class
