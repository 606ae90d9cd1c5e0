' Cattle slaughter: the buttons and menu items of the classification, the animal's card and
' the romaneo.
Public Class VacunoMenusTests

    ' A lot of farmer G35 in the given state (E: in slaughter) with its animals slaughtered today, in order.
    Private Shared Function PartidaEnMatanza(b As Base027, estado As String, ParamArray crotales() As String) As String
        ' Farmer G35 is deleted and inserted again so every run starts from the same third party
        ' row.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G35'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G35', 'Ganadero 35')")
        ' Stamping an old classification date on every unclassified line leaves only the lines
        ' inserted below without one.
        b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', 'G35', '" & estado & "')")
        ' The highest Id of G35 is taken as the lot just inserted, which holds while Ids grow on
        ' insert.
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G35'")
        ' The leading "0" turns an empty maximum (no lines yet) into 0; with a maximum of 7 the
        ' text "07" gives 7 and the new animals get orders 8, 9 and so on.
        Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
        For i = 0 To crotales.Length - 1
            ' Lines are numbered from 1, and slaughter orders continue after the current maximum
            ' in the order the crotales were passed, so the first crotal is slaughtered first.
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, PorcOreo, OrdenMatanza, FechaMatanza) VALUES (" & id & ", " & i + 1 & ", '" & crotales(i) & "', 'M', 2, " & orden + i + 1 & ", '" & Today.ToString("yyyy-MM-dd") & "')")
        Next
        ' The Id comes back as the text b.Valor read, and callers convert it with CInt where a
        ' number is needed.
        Return id
    End Function

    ' The halves' nets follow their gross and tare; Grabar prints the carcass label chosen (defined
    ' in TB_ETIQUETAS) on workstation 001's TCP label printer, Repetir etiquetas prints it again;
    ' the next animal is set aside from the line. € on a supplier with no slaughter tariff leaves
    ' the price unset.
    <Fact>
    Public Sub Clasificacion_NetosDeMedias_EtiquetaDeLaCanal_YApartar()
        ' A unique temporary folder per run keeps label files written by other runs out of the
        ' count checked below.
        Using b As New Base027
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "matv-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                ' Two animals: the first is classified and labelled, and the second is the one
                ' shown after Grabar.
                Dim id = PartidaEnMatanza(b, "E", "ES350000001", "ES350000002")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='MV1'")
                ' The placeholders are filled per animal; the assertion below expects crotal,
                ' classification and gross weight in that order.
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, CH_PRINCIPAL, Contenido) VALUES ('MV1', 'Canal', 1, '^XA^FD{MatV:Crotal} {MatV:Clasificacion} {MatV:PesoBruto}^FS^XZ')")
                Dim netos = "", segundo = ""
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        Dim co = DirectCast(Base027.Ctl(f, "CoEtiqueta"), ComboBox)
                        ' The label is picked by its combo entry beginning with MV1; FindIndex
                        ' gives -1 when no entry matches.
                        co.SelectedIndex = co.Items.Cast(Of Object).ToList.FindIndex(Function(x) x.ToString.StartsWith("MV1"))
                        DirectCast(Base027.Ctl(f, "TBruto1"), TextBox).Text = "150"
                        DirectCast(Base027.Ctl(f, "CoTara1"), ComboBox).Text = "2"
                        DirectCast(Base027.Ctl(f, "ChMediasCanales"), CheckBox).Checked = True
                        DirectCast(Base027.Ctl(f, "TBruto2"), TextBox).Text = "151"
                        DirectCast(Base027.Ctl(f, "CoTara2"), ComboBox).Text = "1"
                        ' The nets are read right after typing: 150 − 2 = 148, 151 − 1 = 150 and a
                        ' total of 298.
                        netos = String.Join("|", {"LNeto1", "LNeto2", "LNetoT"}.Select(Function(n) DirectCast(Base027.Ctl(f, n), Label).Text))
                        ' A gross weight of 301 (150 + 151) is what the label must show.
                        DirectCast(Base027.Ctl(f, "TPesoBruto"), TextBox).Text = "301"
                        DirectCast(Base027.Ctl(f, "TClasificacion"), TextBox).Text = "R3"
                        ' G35 has no slaughter tariff, so the purchase price stays at 0, as the
                        ' query below checks.
                        Base027.Clic(Base027.Ctl(f, "BAplicarPrecio"))
                        Base027.Clic(Base027.Ctl(f, "BGrabar"))
                        ' Repetir etiquetas prints the same carcass label again, which is why
                        ' exactly two files are expected.
                        Base027.Clic(Base027.Ctl(f, "RepetirEtiquetasToolStripMenuItem"))
                        ' The crotal is read after Grabar and before Apartar, when the card has
                        ' moved on to the second animal.
                        segundo = DirectCast(Base027.Ctl(f, "LCrotal"), Label).Text
                        Base027.Clic(Base027.Ctl(f, "TSB_Apartar"))
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Dim fmt = b.ST.Core.FormatoPeso
                ' The expected nets are formatted with the program's own weight format, so
                ' decimals and separators match the labels.
                Assert.Equal(String.Join("|", {Format(148.0, fmt), Format(150.0, fmt), Format(298.0, fmt)}), netos)
                ' In SQLite || joins the texts; "150|151|0" means both halves' gross weights were
                ' saved and the price was left at 0.
                Assert.True("150|151|0" = b.Valor("SELECT CAST(Bruto1 AS INT) || '|' || CAST(Bruto2 AS INT) || '|' || CAST(PrecioCompra AS INT) FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1"), String.Join(" / ", b.Dialogos.Vistos))
                Base027.Pausa(500)
                ' If nothing was printed the folder may not exist, and the array is then empty.
                Dim etiquetas = If(IO.Directory.Exists(carpeta), IO.Directory.GetFiles(carpeta).Select(Function(a) IO.File.ReadAllText(a)).ToArray(), {})
                Assert.True(etiquetas.Count(Function(e) e.StartsWith("^XA^FDES350000001 R3 301")) = 2, String.Join(" / ", etiquetas) & " / " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("ES350000002", segundo)
                Assert.NotEqual("", b.Valor("SELECT COALESCE(FechaApartado, '') FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=2"))
            Finally
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' The animal's card: the sex's name and the age follow what is typed; an incidence of the
    ' definitions added, listed and deleted; the carcass intervened and released with the user.
    <Fact>
    Public Sub LineaDePartida_NombresEdadIncidenciasEIntervencion()
        Using b As New Base027
            Dim id = PartidaEnMatanza(b, "P", "ES350000011")
            b.Sql("DELETE FROM MV_IncidenciasEvdebex WHERE Incidencia='HIG'")
            b.Sql("INSERT INTO MV_IncidenciasEvdebex (Incidencia, Descripcion) VALUES ('HIG', 'Hígado')")
            ' When the incidences dialog opens, it is given code HIG, its Leave handler runs
            ' before the net confiscated weight of 4 is typed, and the incidence is saved.
            b.Dialogos.Acciones("FMatVIncidencias") = Sub(i)
                                                          DirectCast(Base027.Ctl(i, "TIncidencia"), Control).Text = "HIG"
                                                          Base027.Llamar(i, "TIncidencia_Leave", Nothing, EventArgs.Empty)
                                                          DirectCast(Base027.Ctl(i, "TNetoDecomisado"), Control).Text = "4"
                                                          Base027.Clic(Base027.Ctl(i, "TSB_Grabar"))
                                                      End Sub
            Dim vistos As New List(Of String)
            ' Yes answers the confirmations asked along the way, such as the one for deleting the
            ' incidence.
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("FMatVPartidaLinea") =
                Sub(l)
                    DirectCast(Base027.Ctl(l, "TSexo"), TextBox).Text = "H"
                    ' A birth date 14 months and 2 days back gives "14 meses"; "d" writes it as
                    ' the current culture's short date.
                    DirectCast(Base027.Ctl(l, "TFechaNacimiento"), Control).Text = Format(Today.AddMonths(-14).AddDays(-2), "d")
                    vistos.Add(DirectCast(Base027.Ctl(l, "LSexoNombre"), Control).Text & "|" & DirectCast(Base027.Ctl(l, "LMeses"), Control).Text)
                    Dim lv = DirectCast(Base027.Ctl(l, "LvInc"), ListView)
                    Dim tp As Control = lv
                    ' The incidence list sits inside a tab; walking up the parents to its TabPage
                    ' and selecting that tab shows the list before its buttons are clicked.
                    Do Until TypeOf tp Is TabPage : tp = tp.Parent : Loop
                    DirectCast(tp.Parent, TabControl).SelectedTab = DirectCast(tp, TabPage)
                    ' TSB_IncNuevo opens FMatVIncidencias, which the action registered above fills
                    ' and saves.
                    Base027.Clic(Base027.Ctl(l, "TSB_IncNuevo"))
                    vistos.Add(lv.Items(0).Text & "|" & lv.Items(0).SubItems(1).Text)
                    lv.Items(0).Selected = True
                    Base027.Clic(Base027.Ctl(l, "TSB_IncBorrar"))
                    ' A count of 0 means deleting the selected incidence also removed its row.
                    vistos.Add(b.Valor("SELECT COUNT(*) FROM MV_Incidencias WHERE Id=" & id))
                    DirectCast(Base027.Ctl(l, "TMotivoIntervencion"), Control).Text = "Muestra"
                    Base027.Clic(Base027.Ctl(l, "BIntervenir"))
                    ' Intervening stores the flag 1, the reason typed and the user, ADMIN.
                    vistos.Add(b.Valor("SELECT Intervenida || '|' || MotivoIntervencion || '|' || UsuarioIntervencion FROM MV_PartidasLin WHERE Id=" & id))
                    Base027.Clic(Base027.Ctl(l, "BLiberar"))
                    ' In SQLite (FechaLiberacion IS NOT NULL) yields 1, so "0|ADMIN|1" means
                    ' released, by ADMIN, with a date.
                    vistos.Add(b.Valor("SELECT Intervenida || '|' || UsuarioLiberacion || '|' || (FechaLiberacion IS NOT NULL) FROM MV_PartidasLin WHERE Id=" & id))
                    l.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            ' The expected texts follow the order in which the action added them.
            Assert.Equal({"Hembra|14 meses", "HIG|Hígado", "0", "1|Muestra|ADMIN", "0|ADMIN|1"}, vistos.ToArray)
        End Using
    End Sub

    ' Romaneo, Selección > Marcar como APTA / NO APTA: the analysis result of the chosen carcasses,
    ' each carcass by its lot and line (only those chosen change).
    <Fact>
    Public Sub Romaneo_MarcarAptaYNoApta_SoloLasCanalesElegidas()
        Using b As New Base027
            Dim id = PartidaEnMatanza(b, "P", "ES350000021", "ES350000022")
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    Dim v = DirectCast(DirectCast(Base027.Ctl(r, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                    ' All rows are marked APTA first; then only row handle 1, the second row, is
                    ' marked NO APTA, which gives "1:A 2:N" while the grid lists the lines in
                    ' order.
                    v.SelectAll()
                    Base027.Clic(Base027.Ctl(r, "MarcarComoAPTAToolStripMenuItem"))
                    v.ClearSelection()
                    v.SelectRow(1)
                    Base027.Clic(Base027.Ctl(r, "MarcarComoNOAPTAToolStripMenuItem"))
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            ' The subquery orders by line before GROUP_CONCAT joins them, and '-' stands for a
            ' line with no result.
            Assert.Equal("1:A 2:N", b.Valor("SELECT GROUP_CONCAT(Linea || ':' || COALESCE(ResultadoAnalisis, '-'), ' ') FROM (SELECT * FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)"))
        End Using
    End Sub

    ' Lots list: Selección > Cambiar > Valor de campo writes the field and value asked on the lots
    ' chosen; Actual > Activar lifts the annulment of the lot in focus.
    <Fact>
    Public Sub Partidas_ValorDeCampoDeLasElegidas_YActivarLaAnulada()
        Using b As New Base027
            Dim id = PartidaEnMatanza(b, "P", "ES350000031")
            Responder(b, "Guia", "G-35B")
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    ' The list is filtered to G35 and rebuilt so that selecting all takes in only
                    ' that farmer's lots.
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "G35"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Dim v = DirectCast(DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                    v.SelectAll()
                    Base027.Clic(Base027.Ctl(lista, "SeleccionCambiarValorDeCampoMenuItem"))
                    ' Focus moves to the last row, the lot whose annulment Activar must lift.
                    v.FocusedRowHandle = v.RowCount - 1
                    ' The annulment date is written straight into the table after the list is
                    ' built, so Activar has one to clear.
                    b.Sql("UPDATE MV_Partidas SET FechaAnulacion='" & Today.ToString("yyyy-MM-dd") & "' WHERE Id=" & id)
                    Base027.Clic(Base027.Ctl(lista, "ActualActivarMenuItem"))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            ' "G-35B|-" means the field was written and the annulment date is null again.
            Assert.Equal("G-35B|-", b.Valor("SELECT Guia || '|' || COALESCE(FechaAnulacion, '-') FROM MV_Partidas WHERE Id=" & id))
        End Using
    End Sub

End Class
