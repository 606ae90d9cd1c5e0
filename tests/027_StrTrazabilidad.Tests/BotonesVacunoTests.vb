Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports Xunit

' Area J (cattle slaughter): the buttons, "..." pickers and menu items of the lots list, the lot's
' card, the romaneo and the pigs' first-grade prices that the first commit joined to nothing,
' clicked on the screens opened as their callers open them.
Public Class BotonesVacunoTests

    ' A lot of the given farmer, dated today, in the given state, with its animals (crotal|sex|gross|tare).
    Private Shared Function Lote(b As Base027, tercero As String, estado As String, ParamArray animales() As String) As String
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A')")
        b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', '" & tercero & "', '" & estado & "')")
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
        For i = 0 To animales.Length - 1
            Dim a = animales(i).Split("|"c)
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, PesoBruto, Tara, PorcOreo, OrdenMatanza, FechaMatanza) VALUES (" & id & ", " & i + 1 & ", '" & a(0) & "', '" & a(1) & "', " & a(2) & ", " & a(3) & ", 0, " &
                  If(estado = "P", "NULL", CStr(orden + i + 1)) & ", " & If(estado = "P", "NULL", "'" & Today.ToString("yyyy-MM-dd") & "'") & ")")
        Next
        Return id
    End Function

    Private Shared Function Vista(f As Form) As GridView
        Return DirectCast(DirectCast(Base027.Ctl(f, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
    End Function

    Private Shared Function Texto(f As Form, nombre As String) As String
        Return DirectCast(Base027.Ctl(f, nombre), Control).Text
    End Function

    ' The selection grid of a master (FGridLista) answered with the row of one code.
    Private Shared Sub ElegirEnLista(b As Base027, codigo As String)
        b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                Dim fila = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(0).ToString = codigo)
                                                v.ClearSelection()
                                                v.FocusedRowHandle = fila
                                                v.SelectRow(fila)
                                                Base027.Llamar(f, "PulsarAceptar")
                                            End Sub
    End Sub

    ' The calendar (FrmPreguntarFecha) answered with a date.
    Private Shared Sub Fecha(b As Base027, dia As Date)
        b.Dialogos.Acciones("FrmPreguntarFecha") = Sub(f)
                                                       DirectCast(Base027.Ctl(f, "TFecha"), Control).Text = Format(dia, "d")
                                                       f.DialogResult = DialogResult.OK
                                                   End Sub
    End Sub

    ' The input box (XF_Inputbox) answered with a text.
    Private Shared Sub Responder(b As Base027, texto As String)
        b.Dialogos.Acciones("XF_Inputbox") = Sub(x)
                                                 DirectCast(Base027.Ctl(x, "TRespuesta"), TextBox).Text = texto
                                                 Base027.Clic(Base027.Ctl(x, "BAceptar"))
                                             End Sub
    End Sub

    ' Lots list (Doc.MatV.Partidas.PantallaLista): the farmer's "..." and the date's calendar fill
    ' the filter that Lista › Rehacer lista applies; Actual › Comenzar matanza starts the lot in
    ' focus; Romaneo opens the romaneo of that lot, Actual › Editar its card; Cerrar pantalla closes.
    <Fact>
    Public Sub Partidas_FiltroElegido_ComenzarLaActual_SuRomaneoYSuFicha()
        Using b As New Base027
            Dim id = Lote(b, "H33A", "P", "ES331000001|M|0|0", "ES331000002|H|0|0")
            Lote(b, "H33B", "P", "ES332000001|M|0|0")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    ElegirEnLista(b, "H33A")
                    Base027.Clic(Base027.Ctl(lista, "BTercero"))
                    Fecha(b, Today)
                    Base027.Clic(Base027.Ctl(lista, "BFechaDesde"))
                    vistos.Add(Texto(lista, "TTercero") & "|" & Texto(lista, "LTercero") & "|" & Texto(lista, "TFechaDesde"))
                    Base027.Clic(Base027.Ctl(lista, "RehacerListaMenuItem"))
                    Dim v = Vista(lista)
                    vistos.Add(String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetRowCellValue(i, "CodTercero").ToString)))
                    v.FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(lista, "ActualComenzarMatanzaMenuItem"))
                    b.Dialogos.Acciones("FMatVRomaneo") = Sub(r)
                                                              vistos.Add(Texto(r, "TId") & "|" & Vista(r).RowCount)
                                                              r.Close()
                                                          End Sub
                    Base027.Clic(Base027.Ctl(lista, "TSB_Romaneo"))
                    b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                              vistos.Add(Texto(p, "TId") & "|" & Texto(p, "TTercero"))
                                                              p.Close()
                                                          End Sub
                    Vista(lista).FocusedRowHandle = 0
                    Base027.Clic(Base027.Ctl(lista, "EditarMenuItem"))
                    Base027.Clic(Base027.Ctl(lista, "CerrarMenuItem"))
                    vistos.Add(lista.Visible.ToString)
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.True({"H33A|Ganadero H33A|" & Format(Today, "d"), "H33A", id & "|2", id & "|H33A", "False"}.SequenceEqual(vistos), String.Join(" / ", vistos) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("E|2", b.Valor("SELECT Estado || '|' || (SELECT COUNT(*) FROM MV_PartidasLin L WHERE L.Id=C.Id AND OrdenMatanza IS NOT NULL) FROM MV_Partidas C WHERE Id=" & id))
        End Using
    End Sub

End Class
