' Cattle slaughter: the grading screen's toolbar and incidences, the animal's card's
' decommissions, record editor, pickers and incidence editing, and the romaneo's first activation
' and closing.
Public Class BotonesVacuno4Tests

    ' A lot of farmer W44x in slaughter (E) dated today with two males slaughtered today, in order;
    ' the incidence W44 defined.
    Private Shared Function Lote(b As Base027, tercero As String) As String
        ' Lote deletes the farmer before inserting it, so repeated runs keep one row for the code.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A')")
        b.Sql("DELETE FROM MV_IncidenciasEvdebex WHERE Incidencia='W44'")
        b.Sql("INSERT INTO MV_IncidenciasEvdebex (Incidencia, Descripcion) VALUES ('W44', 'Hueso 44')")
        ' Every line anywhere still without a grading date gets an old one, so the only ungraded
        ' lines left are the two this lot adds below.
        b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
        Dim hoy = Today.ToString("yyyy-MM-dd")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & hoy & "', '" & tercero & "', 'E')")
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        ' The slaughter order goes on from the highest of any line. "0" in front lets an empty
        ' result parse as 0 and turns a value such as 17 into 017, that is 17, so the two animals
        ' take 18 and 19.
        Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
        For i = 1 To 2
            ' Ear tags are ES44, the lot id and the line: lot 12 gives ES44121 and ES44122. Both
            ' are males slaughtered today, with PorcOreo 2.
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, PorcOreo, OrdenMatanza, FechaMatanza) VALUES (" & id & ", " & i & ", 'ES44" & id & i & "', 'M', 2, " & orden + i & ", '" & hoy & "')")
        Next
        ' The id comes back as the text the query read; callers use CInt where a number is needed.
        Return id
    End Function

    ' The incidence dialog (FMatVIncidencias) saved with the code (on a new one) and the net decommissioned.
    Private Shared Sub Incidencia(b As Base027, codigo As String, neto As String)
        ' A null code leaves the code box as the screen filled it, as when an existing incidence
        ' is edited. Otherwise the code is typed and the box's Leave handler is called directly,
        ' since setting Text moves no focus, so its handling runs before TSB_Grabar saves.
        b.Dialogos.Acciones("FMatVIncidencias") = Sub(i)
                                                      If codigo IsNot Nothing Then
                                                          Escribir(i, "TIncidencia", codigo)
                                                          Base027.Llamar(i, "TIncidencia_Leave", Nothing, EventArgs.Empty)
                                                      End If
                                                      Escribir(i, "TNetoDecomisado", neto)
                                                      Base027.Clic(Base027.Ctl(i, "TSB_Grabar"))
                                                  End Sub
    End Sub

    ' The record editor (FEdRegistro) saving a field.
    Private Shared Sub Registro(b As Base027, campo As String, valor As String)
        ' The editor's boxes are reached through its _cajas dictionary, keyed by field name;
        ' BAceptar saves the value set.
        b.Dialogos.Acciones("FEdRegistro") = Sub(w)
                                                 DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))(campo).Text = valor
                                                 Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                             End Sub
    End Sub

    ' Grading (INICIAR:MATANZA:VACUNO:CLASIFICACION): the incidences' Nuevo, Editar and Borrar;
    ' Editar registro saves a field of the animal; Modificar peso canal writes the gross asked;
    ' Buscar por Nº and Seleccionar animal bring the animal of the number asked; Deshacer (as STR)
    ' takes back the last grading; Etiquetas genéricas prints the generic label chosen on the
    ' workstation's label printer.
    <Fact>
    Public Sub Clasificacion_Incidencias_Registro_Peso_Buscar_Deshacer_YEtiquetasGenericas()
        Using b As New Base027
            ' Port 0 lets the system choose a free loopback port for the listener that receives
            ' the label printer's output.
            Dim impresora As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            ' Kept so the Finally block can give the user back the ADMIN code even if the test
            ' stops while it is STR.
            Dim usuario = b.ST.Identificacion.Usuario
            Try
                Dim id = Lote(b, "W44A")
                ' Each animal's carcass stands in the store as its element.
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID LIKE 'W44E%'")
                For l = 1 To 2
                    b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO) VALUES ('W44E00000000" & l & "', 'W44A', 280)")
                    b.Sql("UPDATE MV_PartidasLin SET IdElem='W44E00000000" & l & "' WHERE Id=" & id & " AND Linea=" & l)
                Next
                Dim orden = Function(l As Integer) b.Valor("SELECT OrdenMatanza FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=" & l)
                Dim campo = Function(c As String) b.Valor("SELECT " & c & " FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1")
                ' Etiquetadora gives a task whose result is what the listener receives; the test
                ' waits on it at the end.
                Dim recibido = Etiquetadora(b, impresora)
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='G44'")
                ' A generic label whose content carries the field ^FDGenerica 44^FS, which the
                ' assertions look for in what the printer receives.
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, CH_PRINCIPAL, Contenido) VALUES ('G44', 'Genérica 44', 1, '^XA^FDGenerica 44^FS^XZ')")
                Dim vista As New List(Of String)
                b.Dialogos.Respuesta = DialogResult.Yes
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        Dim lv = DirectCast(Base027.Ctl(f, "LvInc"), ListView)
                        ' The incidence list and its toolbar are on TabPage2, selected before they
                        ' are used.
                        DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedTab = DirectCast(Base027.Ctl(f, "TabPage2"), TabPage)
                        ' Nuevo saves incidence W44 with 3 net decommissioned, and the list's
                        ' first item then shows W44.
                        Incidencia(b, "W44", "3")
                        Base027.Clic(Base027.Ctl(f, "TSB_IncNuevo"))
                        vista.Add(lv.Items(0).Text)
                        lv.Items(0).Selected = True
                        ' Editar keeps the code and changes the net to 5, read back as W44:5.
                        ' Borrar then leaves no incidence, read as 0.
                        Incidencia(b, Nothing, "5")
                        Base027.Clic(Base027.Ctl(f, "TSB_IncEditar"))
                        vista.Add(b.Valor("SELECT GROUP_CONCAT(Incidencia || ':' || CAST(NetoDecomisado AS INT)) FROM MV_Incidencias WHERE Id=" & id))
                        lv.Items(0).Selected = True
                        Base027.Clic(Base027.Ctl(f, "TSB_IncBorrar"))
                        vista.Add(b.Valor("SELECT COUNT(*) FROM MV_Incidencias WHERE Id=" & id))
                        Registro(b, "Crotal2", "W44C2")
                        Base027.Clic(Base027.Ctl(f, "EditarRegistroMenuItem"))
                        vista.Add(campo("Crotal2"))
                        ' The answer to the carcass weight prompt; the gross read back is 280.
                        Responder(b, "280")
                        Base027.Clic(Base027.Ctl(f, "TSB_ModificarPesoCanal"))
                        vista.Add(campo("CAST(PesoBruto AS INT)"))
                        Escribir(f, "TClasificacion", "R3")
                        Base027.Clic(Base027.Ctl(f, "BGrabar"))
                        vista.Add(Texto(f, "LCrotal") & "|" & campo("Clasificacion"))
                        Responder(b, orden(1))
                        Base027.Clic(Base027.Ctl(f, "TSB_TasarDeNuevo"))
                        vista.Add(Texto(f, "LCrotal"))
                        Responder(b, orden(2))
                        Base027.Clic(Base027.Ctl(f, "TSB_SeleccionarAnimal"))
                        vista.Add(Texto(f, "LCrotal"))
                        ' Only STR may take a grading back.
                        usuario.Codigo = "STR"
                        Base027.Clic(Base027.Ctl(f, "TSB_Deshacer"))
                        usuario.Codigo = "ADMIN"
                        vista.Add(campo("COALESCE(Clasificacion, '-') || '|' || COALESCE(FechaClasificacion, '-')"))
                        ' The generic label G44 is chosen from the list that Etiquetas genéricas
                        ' shows.
                        ElegirEnLista(b, "G44")
                        Base027.Clic(Base027.Ctl(f, "EtiqToolStripMenuItem"))
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Dim c1 = "ES44" & id & "1", c2 = "ES44" & id & "2"
                ' The steps' readings in order; the failure message adds the dialogs seen.
                Assert.True({"W44", "W44:5", "0", "W44C2", "280", c2 & "|R3", c1, c2, "-|-"}.SequenceEqual(vista), String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                ' Of the two W44E elements inserted, one is left after the steps above.
                Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE ID LIKE 'W44E%'"))
                ' Up to 10 seconds for the printer output to arrive before its content is checked.
                Assert.True(recibido.Wait(10000), String.Join(vbLf, b.Dialogos.Vistos))
                Assert.Contains("^FDGenerica 44^FS", recibido.Result)
            Finally
                usuario.Codigo = "ADMIN"
                impresora.Stop()
                ' Workstation 001's label port goes back to 9100, and the label printer data is
                ' loaded again after the listener stops.
                b.Sql("UPDATE TB_ETIQ_PUESTOS SET Serie_Puerto='9100' WHERE Puesto='001'")
                b.ST.Core.Utilidades.Etiquetado.CargarDatoEtiquetadora(0)
                ' The W44 lots are set to state C and their lines dated 2000-01-01, so they no
                ' longer stand as today's slaughter.
                b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE CodTercero LIKE 'W44%'")
                b.Sql("UPDATE MV_PartidasLin SET FechaMatanza='2000-01-01' WHERE Id IN (SELECT Id FROM MV_Partidas WHERE CodTercero LIKE 'W44%')")
            End Try
        End Using
    End Sub

    ' The animal's card: Decomisos lists its incidences with their net decommissioned; the
    ' incidences' Editar (its code shown) saves the net typed; Editar registro saves a field and shows it; the breed
    ' and sex "..." choose and name them.
    <Fact>
    Public Sub FichaAnimal_Decomisos_EditarIncidencia_Registro_YRazaYSexo()
        Using b As New Base027
            Dim id = Lote(b, "W44F")
            ' The lot is in state P. Its incidence with 2 net is what Decomisos lists, read as
            ' W44:2.
            b.Sql("UPDATE MV_Partidas SET Estado='P' WHERE Id=" & id)
            b.Sql("INSERT INTO MV_Incidencias (Id, Linea, Incidencia, Descripcion, NetoDecomisado) VALUES (" & id & ", 1, 'W44', 'Hueso 44', 2)")
            b.Sql("DELETE FROM MV_Razas WHERE Raza='W44'")
            b.Sql("INSERT INTO MV_Razas (Raza, Descripcion) VALUES ('W44', 'Raza 44')")
            b.Sql("DELETE FROM MV_Sexos WHERE Sexo='H'")
            b.Sql("INSERT INTO MV_Sexos (Sexo, Descripcion) VALUES ('H', 'Hembra')")
            Dim vista As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidaLinea") =
                Sub(l)
                    ' FGrDatos is read as its title plus each item's code and third column, the
                    ' net.
                    b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                          vista.Add(g.Text & "|" & String.Join(",", DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(x) x.Text & ":" & x.SubItems(2).Text)))
                                                          g.Close()
                                                      End Sub
                    Base027.Clic(Base027.Ctl(l, "TSB_Decomisos"))
                    Dim lv = DirectCast(Base027.Ctl(l, "LvInc"), ListView)
                    ' The tab holding the incidences is found through the list's parents, so its
                    ' name is not needed.
                    Dim tp = DirectCast(lv.Parent, TabPage)
                    DirectCast(tp.Parent, TabControl).SelectedTab = tp
                    lv.Items(0).Selected = True
                    ' Editar saves 6 as the net without retyping the code.
                    Incidencia(b, Nothing, "6")
                    Base027.Clic(Base027.Ctl(l, "TSB_IncEditar"))
                    vista.Add(b.Valor("SELECT CAST(NetoDecomisado AS INT) FROM MV_Incidencias WHERE Id=" & id))
                    ' The new ear tag is checked both in MV_PartidasLin and in the card's TCrotal
                    ' box.
                    Registro(b, "Crotal", "ES44X")
                    Base027.Clic(Base027.Ctl(l, "BEditarRegistro"))
                    vista.Add(b.Valor("SELECT Crotal FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1") & "|" & Texto(l, "TCrotal"))
                    ' Each "..." is answered with a description; the box gets the code and the
                    ' label the name, W44|Raza 44 and H|Hembra.
                    Elegir(b, "Raza 44")
                    Base027.Clic(Base027.Ctl(l, "BRaza"))
                    vista.Add(Texto(l, "TRaza") & "|" & Texto(l, "LRazaNombre"))
                    Elegir(b, "Hembra")
                    Base027.Clic(Base027.Ctl(l, "BSexo"))
                    vista.Add(Texto(l, "TSexo") & "|" & Texto(l, "LSexoNombre"))
                    l.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            ' Cleanup runs before the assertion, so a failure still leaves the lot out of
            ' slaughter.
            b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE Id=" & id)
            b.Sql("UPDATE MV_PartidasLin SET FechaMatanza='2000-01-01' WHERE Id IN (SELECT Id FROM MV_Partidas WHERE CodTercero LIKE 'W44%')")
            Assert.True({"Decomisos|W44:2", "6", "ES44X|ES44X", "W44|Raza 44", "H|Hembra"}.SequenceEqual(vista), String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Romaneo: once activated, a filter box selects its text on entering; closing saves the list's
    ' layout.
    <Fact>
    Public Sub Romaneo_FiltroSeleccionaAlEntrar_YAlCerrarGuardaLaDisposicion()
        Using b As New Base027
            Dim id = Lote(b, "W44R")
            ' The grid layout file is deleted first, so its existence at the end shows that
            ' closing the romaneo wrote it.
            Dim layout = DorraLor.XtraGridManager.sh_DimeArchivoLayout("StrT_MatVRomaneo", "")
            If IO.File.Exists(layout) Then IO.File.Delete(layout)
            Dim seleccion = -1
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    ' No window manager under the test run: the activation is called as the program's.
                    Base027.Llamar(r, "FMatVRomaneo_Activated", r, EventArgs.Empty)
                    Dim t = DirectCast(Base027.Ctl(r, "TCentro"), TextBox)
                    ' Three characters are typed with nothing selected. OnEnter is protected, so
                    ' it is called by reflection, and the pause lets any deferred selection run
                    ' before the length is read; 3 means the whole text was selected.
                    t.Text = "W44"
                    t.SelectionLength = 0
                    GetType(Control).GetMethod("OnEnter", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {EventArgs.Empty})
                    Base027.Pausa()
                    seleccion = t.SelectionLength
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            Assert.Equal(3, seleccion)
            Assert.True(IO.File.Exists(layout), layout)
            ' Here the cleanup follows the assertions, so it runs only when they pass.
            b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE Id=" & id)
            b.Sql("UPDATE MV_PartidasLin SET FechaMatanza='2000-01-01' WHERE Id IN (SELECT Id FROM MV_Partidas WHERE CodTercero LIKE 'W44%')")
        End Using
    End Sub

End Class
