' Integration tests that drive the cattle slaughter screens through Base027, which supplies SQL
' access, control lookup by name, clicks and canned dialog handling. Each test seeds a lot with
' Lote, registers an action under a form's name, opens the screen so the action runs against the
' live form, and records what it sees in a list. It then checks that list and the database rows
' the screen wrote. Failure messages append b.Dialogos.Vistos so the dialogs shown can be read
' alongside the captured values.
Imports DevExpress.XtraGrid.Views.Grid

' Cattle slaughter: the grading screen's age class, halves, intervention, counters
' and "Solicitar nº de la canal"; the animal's card's age class and farmer; the lot card's Borrar;
' the lots list's Desconformar; the romaneo's price table.
Public Class BotonesVacuno2Tests

    ' A lot of farmer W34x dated today in the given state; its animals of article V34 (type VAC34),
    ' males of country ES born the given months ago, slaughtered today unless the lot is pending.
    Private Shared Function Lote(b As Base027, tercero As String, estado As String, ParamArray meses() As Integer) As String
        ' The farmer is deleted and re-inserted so its name is always "Ganadero " plus the code,
        ' which the animal card test expects beside the rearing farm code.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('V34', 'V34N')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CLASIF_MATANZA) VALUES ('V34', 'Canal 34', 'VAC34'), ('V34N', 'Novillo 34', 'VAC34')")
        For Each t In {"MV_Clasificacion", "MV_ClasifEdad"}
            b.Sql("DELETE FROM " & t & " WHERE Tipo='VAC34'")
        Next
        b.Sql("INSERT INTO MV_Clasificacion (Tipo, Codigo, Orden) VALUES ('VAC34', 'R', 1)")
        b.Sql("INSERT INTO MV_ClasifEdad (Tipo, Linea, Codigo, Nombre, MesesHasta, DiasHasta) VALUES ('VAC34', 1, 'T', 'Ternera', 12, 365)")
        b.Sql("INSERT INTO MV_ClasifEdad (Tipo, Linea, Codigo, Nombre, MesesHasta, DiasHasta, CodArticulo) VALUES ('VAC34', 2, 'N', 'Novillo', 999, 99999, 'V34N')")
        ' Every existing line without a grading date gets one, so only lines inserted after this
        ' step are left ungraded.
        b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
        Dim hoy = Today.ToString("yyyy-MM-dd")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & hoy & "', '" & tercero & "', '" & estado & "')")
        ' The lot just inserted is taken as the highest Id for this farmer.
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        ' Prefixing "0" makes an empty MAX parse as 0, while "57" becomes "057", still 57.
        Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
        For i = 0 To meses.Length - 1
            ' Each animal is line i+1 with ear tag ES34000000 plus i+1, and is born the given
            ' months ago plus 3 days. Because + binds tighter than &, a previous maximum of 57
            ' gives slaughter orders 58 and 59 to two animals. A pending lot ('P') gets no
            ' slaughter order and no slaughter date.
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, CodArticulo, Sexo, PaisOri, FechaNacimiento, PorcOreo, OrdenMatanza, FechaMatanza) VALUES (" &
                  id & ", " & i + 1 & ", 'ES34000000" & i + 1 & "', 'V34', 'M', 'ES', '" & Today.AddMonths(-meses(i)).AddDays(-3).ToString("yyyy-MM-dd") & "', 2, " &
                  If(estado = "P", "NULL, NULL", orden + i + 1 & ", '" & hoy & "'") & ")")
        Next
        Return id
    End Function

    ''' <summary>
    ''' Base027.Ctl can return a private field as well as a control (see _CodTercero), so this cast
    ''' is only used where a Control with Text is needed.
    ''' </summary>
    Private Shared Function C(f As Form, n As String) As Control
        Return DirectCast(Base027.Ctl(f, n), Control)
    End Function

    ' Grading (INICIAR:MATANZA:VACUNO:CLASIFICACION): the age class picked for a 30-month animal
    ' brings its article; weighed in halves, the gross and tare are their sums; the Pendiente counter, clicked, counts a new animal; with Solicitar nº de la
    ' canal, Grabar asks the number and brings that carcass; the age class is saved.
    <Fact>
    Public Sub Clasificacion_EdadArticulo_Medias_Intervenida_Contador_YSolicitarCanal()
        Using b As New Base027
            Try
                Dim id = Lote(b, "W34A", "E", 30, 40)
                Dim vista As New List(Of String)
                b.Dialogos.Respuesta = DialogResult.Yes
                ' Runs when the grading form is shown: it captures the age class and article,
                ' weighs in halves, intervenes, checks the counter, and then records a carcass
                ' with Solicitar nº de la canal.
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        vista.Add(C(f, "CoEdad").Text & "|" & C(f, "TArticulo").Text & "|" & C(f, "LArticulo").Text)
                        DirectCast(C(f, "ChMediasCanales"), CheckBox).Checked = True
                        C(f, "TBruto1").Text = "150" : C(f, "CoTara1").Text = "1"
                        C(f, "TBruto2").Text = "160" : C(f, "CoTara2").Text = "2"
                        ' With halves 150+160 and tares 1+2, the expected totals are gross 310,
                        ' tare 3 and net 307.
                        vista.Add(String.Join("|", {"TPesoBruto", "CoTara", "LPesoNeto"}.Select(Function(n) Double.Parse(C(f, n).Text))))
                        Base027.Clic(C(f, "BIntervenir"))
                        ' Adding a third line with no grading date and clicking the counter should
                        ' raise it by exactly one.
                        Dim antes = CInt(Base027.Ctl(f, "LPendiente").Text)
                        b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, PorcOreo, OrdenMatanza, FechaMatanza) VALUES (" & id & ", 3, 'ES340000003', 2, 999003, '" & Today.ToString("yyyy-MM-dd") & "')")
                        Base027.Clic(Base027.Ctl(f, "LPendiente"))
                        vista.Add((CInt(Base027.Ctl(f, "LPendiente").Text) - antes).ToString)
                        DirectCast(Base027.Ctl(f, "SolicitarCanalMenuItem"), ToolStripMenuItem).Checked = True
                        C(f, "TClasificacion").Text = "R3"
                        Responder(b, b.Valor("SELECT OrdenMatanza FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1"))
                        Base027.Clic(C(f, "BGrabar"))
                        vista.Add(C(f, "LCrotal").Text)
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Assert.True({"2-N|V34N|Novillo 34", "310|3|307", "1", "ES340000001"}.SequenceEqual(vista), String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("V34N|N|2|310|3|1", b.Valor("SELECT CodArticulo || '|' || ClasifEdad || '|' || LinClasifEdad || '|' || CAST(PesoBruto AS INT) || '|' || CAST(Tara AS INT) || '|' || Intervenida FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1"))
            Finally
                ' Closing every W34 lot happens even when an assertion fails.
                b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE CodTercero LIKE 'W34%'")
            End Try
        End Using
    End Sub

    ' The animal's card (Partidas.PantallaEditarLinea): the age class of its age, sex and country;
    ' the farmer's name beside the rearing farm's code opens the farmer's card.
    <Fact>
    Public Sub FichaAnimal_ClaseDeEdad_YGanaderoCrianza()
        Using b As New Base027
            b.Sql("DELETE FROM MV_ClasifEdad WHERE Tipo='VACUNO' AND Linea IN (341, 342)")
            ' VACUNO age classes for country ES: 341 covers up to 365 days and 342 up to 99999, so
            ' the 30-month animal maps to 342-N.
            b.Sql("INSERT INTO MV_ClasifEdad (Tipo, Linea, Codigo, Nombre, Pais, DiasHasta) VALUES ('VACUNO', 341, 'T', 'Ternera 34', 'ES', 365), ('VACUNO', 342, 'N', 'Novillo 34', 'ES', 99999)")
            ' The lot is pending, so its line has no slaughter order or date.
            Dim id = Lote(b, "W34F", "P", 30)
            ' Setting the rearing farm to W34F makes the label show the farmer's name, which Lote
            ' inserted.
            b.Sql("UPDATE MV_PartidasLin SET CodTerceroUltimaExpl='W34F' WHERE Id=" & id)
            Dim vista As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidaLinea") =
                Sub(l)
                    vista.Add(C(l, "CoClasifEdad").Text & "|" & C(l, "LClasifEdadNombre").Text & "|" & C(l, "LCodTerceroUltimaExpl").Text)
                    ' This is registered inside the line card's action, before the label click, so
                    ' it is in place when the farmer's card opens.
                    b.Dialogos.Acciones("FTercero") = Sub(t)
                                                          vista.Add(CStr(Base027.Ctl(t, "_CodTercero")))
                                                          t.Close()
                                                      End Sub
                    Base027.Clic(Base027.Ctl(l, "LCodTerceroUltimaExpl"))
                    l.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            Assert.True({"342-N|Novillo 34|Ganadero W34F", "W34F"}.SequenceEqual(vista), String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' The lot's card: Borrar takes the animal chosen in the lines list out of the lot.
    <Fact>
    Public Sub FichaPartida_BorrarAnimal()
        Using b As New Base027
            Dim id = Lote(b, "W34B", "P", 10, 20)
            b.Dialogos.Respuesta = DialogResult.Yes
            Dim vista As New List(Of String)
            b.Dialogos.Acciones("FMatVPartida") =
                Sub(p)
                    ' The detail tab is selected, and the pause lets it load before the list view
                    ' button is clicked.
                    DirectCast(Base027.Ctl(p, "TabC"), TabControl).SelectedTab = DirectCast(Base027.Ctl(p, "TabDetalle"), TabPage)
                    Base027.Pausa()
                    Base027.Clic(Base027.Ctl(p, "TSB_Lista"))
                    Dim lv = DirectCast(Base027.Ctl(p, "LV"), ListView)
                    lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "2").Selected = True
                    ' DialogResult.Yes answers the delete confirmation.
                    Base027.Clic(Base027.Ctl(p, "TSB_Borrar"))
                    vista.Add(String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                    p.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarPartida(CInt(id))
            Assert.True({"1"}.SequenceEqual(vista), String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM MV_PartidasLin WHERE Id=" & id))
        End Using
    End Sub

    ' The lots list: Actual › Desconformar takes the definitive lot in focus back to en matanza;
    ' the romaneo's Tabla de definición de precios shows the grade prices of its carcass's type.
    <Fact>
    Public Sub Partidas_Desconformar_YRomaneoTablaDePrecios()
        Using b As New Base027
            ' A definitive ('D') lot, which Desconformar should return to 'E'.
            Dim id = Lote(b, "W34D", "D", 30)
            b.Sql("DELETE FROM MV_Precios WHERE Tipo='VAC34'")
            ' The price row for grade R3 is what the price table should list for the VAC34 carcass
            ' type.
            b.Sql("INSERT INTO MV_Precios (Tipo, Clasificacion, Especial, PesoHasta, Precio) VALUES ('VAC34', 'R3', 0, 9999, 4.25)")
            b.Dialogos.Respuesta = DialogResult.Yes
            Dim vista As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    C(lista, "TTercero").Text = "W34D"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Dim v = DirectCast(DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
                    ' Focus goes to the first row of the list filtered to farmer W34D before
                    ' Desconformar is run.
                    v.FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(lista, "ActualDesconformarMenuItem"))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.Equal("E", b.Valor("SELECT Estado FROM MV_Partidas WHERE Id=" & id))
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    Dim v = DirectCast(DirectCast(Base027.Ctl(r, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
                    v.FocusedRowHandle = 0
                    b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                          ' Contains applies to the joined texts, so each
                                                          ' entry is the window title followed by "|True" or
                                                          ' "|False". The assertion checks only the count and
                                                          ' the title.
                                                          vista.Add(g.Text & "|" & String.Join(" ", CerradorDialogos.Todos(g).Select(Function(x) x.Text)).Contains("R3"))
                                                          g.Close()
                                                      End Sub
                    Base027.Clic(Base027.Ctl(r, "TablaEvdebexPreciosMenuItem"))
                    Base027.Pausa()
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            ' The lot is closed before the assertion, so a failed check does not leave it in state
            ' 'E'.
            b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE Id=" & id)
            Assert.True(vista.Count = 1 AndAlso vista(0).StartsWith("Definición de precios"), String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
