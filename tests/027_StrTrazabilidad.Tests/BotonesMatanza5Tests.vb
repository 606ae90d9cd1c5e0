' Tests for the slaughter lots list, the romaneo (the animals of one lot) and the animal's card.
' Each test first builds its data directly in the database through Lote and Plantilla. It then
' registers a dialog action keyed by form name, which drives the form once it opens: it clicks
' buttons, reads the grid through Vista and picks rows through Elegir. Only after that does it
' open the screen through the StrT entry points. The action must close the form so that the call
' returns and the assertions after it can run.
Imports DevExpress.XtraGrid.Views.Grid

' The lots list's Selección › Exportar and import from Galroria; the romaneo's Selección ›
' Exportar, Comprobar pesos and Borrar (Actual and Selección); the animal's card's age in days.
Public Class BotonesMatanza5Tests

    ' A lot of farmer tercero in slaughter today, guide GUIA-tercero; its animals of article V39
    ' (limits 100-250 kg) as "crotal|gross|tare", in slaughter order.
    Private Shared Function Lote(b As Base027, tercero As String, ParamArray animales() As String) As String
        ' Lines are deleted before their headers because the subquery finds them through the
        ' farmer's lots, which must still exist at that point.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='V39'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, PESO_MIN, PESO_MAX) VALUES ('V39', 'Canal 39', 100, 250)")
        b.Sql("DELETE FROM MV_PartidasLin WHERE Id IN (SELECT Id FROM MV_Partidas WHERE CodTercero='" & tercero & "')")
        b.Sql("DELETE FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado, Guia) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', '" & tercero & "', 'D', 'GUIA-" & tercero & "')")
        ' After the delete above, this farmer has only the lot just inserted, so MAX(Id) is its
        ' Id; it is returned as text and callers convert it with CInt.
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        ' Prefixing "0" turns an empty MAX into 0 and leaves a real value unchanged: "" becomes
        ' "0", which is 0, and "7" becomes "07", which is 7.
        Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
        For i = 0 To animales.Length - 1
            Dim a = animales(i).Split("|"c)
            ' Slaughter order continues after the highest order of all lots, not just this one.
            ' With a previous maximum of 7 and three animals, the lines get Linea 1, 2, 3 and
            ' OrdenMatanza 8, 9, 10; PorcOreo is 0, so the net weight is gross minus tare.
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, CodArticulo, PesoBruto, Tara, PorcOreo, OrdenMatanza, FechaMatanza, FechaClasificacion) VALUES (" &
                  id & ", " & i + 1 & ", '" & a(0) & "', 'V39', " & a(1) & ", " & a(2) & ", 0, " & orden + i + 1 & ", '" & Today.ToString("yyyy-MM-dd") & "', '" & Today.ToString("yyyy-MM-dd") & "')")
        Next
        Return id
    End Function

    ' An export template writing one field of each row to a new temporary file, whose path it returns.
    Private Shared Function Plantilla(b As Base027, codigo As String, tabla As String, campo As String) As String
        ' A new Guid in the name gives each call its own file, so tests never read each other's
        ' output.
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "mv39-" & Guid.NewGuid.ToString("N") & ".txt")
        For Each t In {"ZE_EXPORT_CAB", "ZE_EXPORT_SECC", "ZE_EXPORT_OBJ"}
            b.Sql("DELETE FROM " & t & " WHERE CODIGO='" & codigo & "'")
        Next
        ' ARCHIVO is the path returned below, which is where the test later reads the written
        ' rows.
        b.Sql("INSERT INTO ZE_EXPORT_CAB (CODIGO, NOMBRE, ARCHIVO, REEMPLAZAR) VALUES ('" & codigo & "', 'Prueba 39', '" & archivo & "', '1')")
        ' The section lists the rows of tabla, ordered by the same field it writes and separated
        ' by ';'.
        b.Sql("INSERT INTO ZE_EXPORT_SECC (CODIGO, SECCION, ORDEN, NOMBRE, TIPO, SALTO_LINEA, CAMPOS1, TABLAS, ORDENACION, TIPO_DATOS, SEPARADOR_CAMPOS) VALUES ('" & codigo & "', 1, 1, 'L', 'N', '1', '" & campo & "', '" & tabla & "', '" & campo & "', 'L', ';')")
        ' The object's VALOR is the column name without the table alias; for "C.Guia" it is
        ' "Guia".
        b.Sql("INSERT INTO ZE_EXPORT_OBJ (CODIGO, SECCION, OBJETO, ORDEN, TIPO, VALOR) VALUES ('" & codigo & "', 1, 1, 1, 'C', '" & campo.Split("."c).Last & "')")
        Return archivo
    End Function

    Private Shared Function Vista(f As Form) As GridView
        ' The grid's main view is read as a DevExpress GridView; row indexes used elsewhere in
        ' these tests are row handles of this view.
        Return DirectCast(DirectCast(Base027.Ctl(f, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
    End Function

    Private Shared Sub Elegir(f As Form, ParamArray filas() As Integer)
        Dim v = Vista(f)
        ' The selection is cleared first so that only the listed rows end up selected; with no
        ' rows listed, nothing is selected.
        v.ClearSelection()
        For Each i In filas
            v.SelectRow(i)
        Next
    End Sub

    ' Lots list narrowed by the Número typed, then by Maquila chosen in its Situación.
    <Fact>
    Public Sub Partidas_FiltroPorNumeroYPorMaquila()
        Using b As New Base027
            ' Only W39A gets Número 3901 and only W39B is marked as Maquila, so each filter should
            ' keep exactly one of the two farmers.
            b.Sql("UPDATE MV_Partidas SET Numero=3901 WHERE Id=" & Lote(b, "W39A", "ES390000001|200|10"))
            b.Sql("UPDATE MV_Partidas SET EsMaquila=1 WHERE Id=" & Lote(b, "W39B", "ES390000002|200|10"))
            Dim vistos As New List(Of String)
            ' The action runs once the list form opens; PantallaLista returns only after the
            ' action closes it.
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    DirectCast(Base027.Ctl(lista, "TNumero"), Control).Text = "3901"
                    ' The first pass refreshes with Número 3901. The second pass refreshes with
                    ' Número cleared and Maquila at index 1, so vistos receives one entry per
                    ' filter.
                    For i = 0 To 1
                        Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                        ' Rows from other data in the database are dropped by keeping only farmers
                        ' whose code starts with W39.
                        vistos.Add(String.Join(",", Enumerable.Range(0, Vista(lista).RowCount).Select(Function(r) Convert.ToString(Vista(lista).GetRowCellValue(r, "CodTercero"))).Where(Function(t) t.StartsWith("W39"))))
                        DirectCast(Base027.Ctl(lista, "TNumero"), Control).Text = ""
                        DirectCast(Base027.Ctl(lista, "CoMaquila"), ComboBox).SelectedIndex = 1
                    Next
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.Equal({"W39A", "W39B"}, vistos)
        End Using
    End Sub

    ' Lots list: Selección › Exportar writes only the chosen lot through the template asked.
    <Fact>
    Public Sub Partidas_ExportarSeleccion()
        Using b As New Base027
            Lote(b, "W39A", "ES390000001|200|10")
            Lote(b, "W39B", "ES390000002|200|10")
            Dim archivo = Plantilla(b, "MV39P", "MV_Partidas C", "C.Guia")
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Dim v = Vista(lista)
                    ' The row is looked up by farmer rather than by position, because the list's
                    ' order and its other rows do not depend on this test.
                    Elegir(lista, Enumerable.Range(0, v.RowCount).First(Function(i) Convert.ToString(v.GetRowCellValue(i, "CodTercero")) = "W39B"))
                    ' The answer is queued before the click, so the template prompt raised by the
                    ' export receives the code MV39P.
                    Responder(b, "MV39P")
                    Base027.Clic(Base027.Ctl(lista, "ExportarSeleccionMenuItem"))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            ' A missing file gives "(sin archivo)" instead of an exception, so the failure message
            ' still shows the dialogs that were seen.
            Dim texto = If(IO.File.Exists(archivo), IO.File.ReadAllText(archivo).Trim, "(sin archivo)")
            ' The temporary file is removed before asserting so that a failure does not leave it
            ' behind.
            IO.File.Delete(archivo)
            Assert.True(texto = "GUIA-W39B", texto & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Lots list: Importar partidas de matanza › Galroria, the two tags of a Galroria lot pasted and
    ' the farmer given, makes a lot of the company with its two animals.
    <Fact>
    Public Sub Partidas_ImportarDeGalroria()
        Using b As New Base027
            ' Called with no animals, Lote only creates farmer W39G and an empty lot.
            Lote(b, "W39G")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='G39'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('G39', 'Ganaderos', 'P')")
            b.Sql("UPDATE TB_TERCEROS SET COD_TIPO_P='G39' WHERE COD_TERCERO='W39G'")
            ' The MP counter is inserted only when none exists, so repeated runs do not duplicate
            ' it.
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) SELECT 'MP', 'EMP1', '01', '" & Today.Year & "', 'MP', 0 WHERE NOT EXISTS (SELECT 1 FROM TB_CONTADORES WHERE TIPO='MP' AND SERIE='MP')")
            ' The external database's file is deleted so that the CREATE TABLE statements below
            ' start from an empty database.
            IO.File.Delete(IO.Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), "Galroria.db"))
            Dim g As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Galroria", "Galroria")
            g.EjecutarSql("CREATE TABLE MV_Partidas (Id int, Guia varchar(20), Fecha datetime, Explotacion varchar(20), EsMaquila bit, FechaExportacion datetime)", False)
            g.EjecutarSql("CREATE TABLE MV_PartidasLin (Id int, Linea int, Crotal varchar(15), MarcaPelo varchar(10), CodArticulo varchar(12), CodTerceroUltimaExpl varchar(12))", False)
            ' Lot 501 has no FechaExportacion, and both of its lines below name W39G as the last
            ' farm.
            g.EjecutarSql("INSERT INTO MV_Partidas VALUES (501, 'GUIA-G', '2026-03-02', 'ES01', 0, NULL)", False)
            g.EjecutarSql("INSERT INTO MV_PartidasLin VALUES (501, 1, 'ES390000091', 'A-MERCA', 'X', 'W39G'), (501, 2, 'ES390000092', 'A-MERCA', 'X', 'W39G')", False)
            g.Conexion.Close()
            ' The connection parameter points the import at the database just built; it is cleared
            ' after the screen closes.
            Parametros(b, {"CnxGalroria", "server=(local);database=Galroria"})
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    ' The two tags are pasted as one text separated by a line feed, followed by
                    ' the farmer code as the second answer.
                    Responder(b, "ES390000091" & vbLf & "ES390000092", "W39G")
                    Base027.Clic(Base027.Ctl(lista, "GalroriaMenuItem"))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Parametros(b, {"CnxGalroria", Nothing})
            ' The imported lot is found through IdMatOrigen=501, the source lot's Id, and must
            ' hold both tags as lines.
            Assert.True("2" = b.Valor("SELECT COUNT(*) FROM MV_PartidasLin WHERE Id=(SELECT MAX(Id) FROM MV_Partidas WHERE IdMatOrigen=501)"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Romaneo of a lot narrowed by the Precinto 1 typed, then by the third check, captioned by its
    ' setting and shown on its tab, chosen as Sí.
    <Fact>
    Public Sub Romaneo_FiltroPorPrecintoYPorCheck()
        Using b As New Base027
            Dim id = Lote(b, "W39F", "ES390000041|200|10", "ES390000042|200|10", "ES390000043|200|10")
            b.Sql("UPDATE MV_PartidasLin SET Precinto1=3901 WHERE Id=" & id & " AND Linea=1")
            b.Sql("UPDATE MV_PartidasLin SET Check3=1 WHERE Id=" & id & " AND Linea=2")
            ' The MatVCheck3 setting supplies the caption expected on LCheck3; it is reset after
            ' the screen closes.
            Parametros(b, {"MatVCheck3", "Certificado"})
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    ' The check filter sits on the second tab, which is selected before its
                    ' visibility is read.
                    DirectCast(Base027.Ctl(r, "TabC"), TabControl).SelectedIndex = 1
                    vistos.Add(Base027.Ctl(r, "LCheck3").Text & "|" & DirectCast(Base027.Ctl(r, "CoCheck3"), Control).Visible)
                    DirectCast(Base027.Ctl(r, "TPrecinto1"), Control).Text = "3901"
                    For i = 0 To 1
                        Base027.Clic(Base027.Ctl(r, "TSB_RehacerLista"))
                        vistos.Add(String.Join(",", Enumerable.Range(0, Vista(r).RowCount).Select(Function(n) Convert.ToString(Vista(r).GetRowCellValue(n, "Crotal")))) & "|" & Texto(r, "LNRegistros"))
                        DirectCast(Base027.Ctl(r, "TPrecinto1"), Control).Text = ""
                        DirectCast(Base027.Ctl(r, "CoCheck3"), ComboBox).SelectedIndex = 1
                    Next
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            Parametros(b, {"MatVCheck3", Nothing})
            Assert.Equal({"Certificado|True", "ES390000041|1", "ES390000042|1"}, vistos)
        End Using
    End Sub

    ' Romaneo: Comprobar pesos lists the chosen carcasses whose net is outside their article's limits.
    <Fact>
    Public Sub Romaneo_ComprobarPesos()
        Using b As New Base027
            ' Nets are gross minus tare. With limits of 100 to 250 kg, 300-10=290 is too heavy,
            ' 200-10=190 passes and 80-10=70 is too light.
            Dim id = Lote(b, "W39D", "ES390000021|300|10", "ES390000022|200|10", "ES390000023|80|10")
            Dim lista As String = ""
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    Elegir(r, 0, 1, 2)
                    ' The message-list action is registered before the click, because that window
                    ' opens during the click and must be read and closed there.
                    b.Dialogos.Acciones("FListaMensajes") = Sub(w)
                                                                lista = DirectCast(w, SW.FListaMensajes).TextoLineas().Trim
                                                                w.Close()
                                                            End Sub
                    Base027.Clic(Base027.Ctl(r, "ComprobarPesosToolStripMenuItem"))
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            Assert.True(lista.Contains("ES390000021") AndAlso lista.Contains("ES390000023") AndAlso Not lista.Contains("ES390000022"), lista & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Romaneo: Actual › Borrar deletes the carcass in focus, Selección › Borrar the chosen ones; the
    ' lot's count of animals follows.
    <Fact>
    Public Sub Romaneo_BorrarActualYSeleccion()
        Using b As New Base027
            Dim id = Lote(b, "W39E", "ES390000031|200|10", "ES390000032|200|10", "ES390000033|200|10", "ES390000034|200|10")
            ' Answering Yes to every confirmation lets both deletions go ahead.
            b.Dialogos.Respuesta = DialogResult.Yes
            Dim hechos As New List(Of String)
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    Vista(r).FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(r, "BorrarToolStripMenuItem"))
                    ' GROUP_CONCAT over the ordered subquery yields the remaining line numbers as
                    ' "2,3,4".
                    hechos.Add(b.Valor("SELECT GROUP_CONCAT(Linea) FROM (SELECT Linea FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)"))
                    Elegir(r, 0, 2)
                    Base027.Clic(Base027.Ctl(r, "BorrarSeleccionMenuItem"))
                    hechos.Add(b.Valor("SELECT GROUP_CONCAT(Linea) FROM (SELECT Linea FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)"))
                    hechos.Add(Vista(r).RowCount.ToString)
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            Assert.True({"2,3,4", "3", "1"}.SequenceEqual(hechos), String.Join(" / ", hechos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            ' The lot's N_Animales must follow the deletions down to the single line left.
            Assert.Equal("1", b.Valor("SELECT N_Animales FROM MV_Partidas WHERE Id=" & id))
        End Using
    End Sub

    ' The animal's card: its age in days beside its age in months (the "días" label was never filled).
    <Fact>
    Public Sub FichaAnimal_EdadEnDias()
        Using b As New Base027
            Dim id = Lote(b, "W39F", "ES390000041|200|10")
            ' The birth date is set exactly 400 days back, so the card's day label must read "400
            ' días"; the months label is captured but only the suffix is checked.
            Dim nacido = Today.AddDays(-400)
            b.Sql("UPDATE MV_PartidasLin SET FechaNacimiento='" & nacido.ToString("yyyy-MM-dd") & "' WHERE Id=" & id)
            Dim edad As String = ""
            b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                           edad = Base027.Ctl(l, "LMeses").Text & "|" & Base027.Ctl(l, "LDias").Text
                                                           l.Close()
                                                       End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            Assert.EndsWith("|400 días", edad)
        End Using
    End Sub

End Class
