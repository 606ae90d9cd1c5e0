' Drives the production, slaughter and packing screens end to end as xUnit facts. Each test seeds
' its rows with Base027.Sql, deleting before inserting so reruns start from the same data. It
' registers callbacks in b.Dialogos.Acciones, keyed by form name, before the call that opens that
' form; each callback plays the operator and closes the form. Afterwards the test asserts on
' database rows, on the messages gathered in b.Dialogos.Vistos and on the label files the printer
' writes to a per-test folder. The scale and label printer come from Base027.StandIn and are
' stopped in Finally, so a failing assertion does not leave them running. PesajeProducto, Tecla
' and Etiquetas are shared by the product-weighing tests.
Imports System.IO

''' <summary>
''' Production and slaughter (areas J, K, L, N): pieces weighed and labelled in FOpPesaje as
''' INICIAR:TRANSFORMACION:PIEZAS opens it, on workstation 001's TCP scale and label printer (the
''' stand-ins of stubs/, on the ports the data gives), and the day's pig slaughter list as
''' INICIAR:MATANZA:PORCINO opens it.
''' </summary>
Public Class ProduccionTests

    <Fact>
    Public Sub PiezasPesadasEnLaBasculaDelPuesto_SeGrabanYEtiquetan()
        Using b As New Base027
            ' Workstation 001's scale and label printer as the data ships them (the core keeps the
            ' workstation's scale once read).
            Dim carpeta = Path.Combine(Path.GetTempPath(), "mat-etiquetas-" & Guid.NewGuid.ToString("N"))
            ' Both saved weights asserted below are 7.25, the weight this scale is started with.
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 7.25")
            ' The folder is wrapped in quotes so a temp path containing spaces reaches the printer
            ' as one argument.
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('LOMO','PALETA')")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('LOMO', 'Lomo', 0)")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('PALETA', 'Paleta', 0)")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='CAM1'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('CAM1', 'Camara 1')")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PZ1'")
                ' Worked example of the template: for article LOMO and piece ID 001, {CodArticulo}
                ' and {Id} expand to "^XA^FDLOMO 001^FS^XZ", which is the first label expected.
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PIEZAS) VALUES ('PZ1', 'Pieza', '^XA^FD{CodArticulo} {Id}^FS^XZ', 1)")
                ' The whole table is emptied because the reads inside the callback and after it
                ' have no WHERE clause; any leftover row would change the single value they
                ' return.
                b.Sql("DELETE FROM ELEM_PIEZAS")
                Dim grabadas As New List(Of String)
                ' Runs when PantallaPiezas shows FOpPesaje. All weighing happens inside it, and
                ' closing the form ends the screen so the assertions can run.
                b.Dialogos.Acciones("FOpPesaje") =
                    Sub(f)
                        Dim art = DirectCast(Base027.Ctl(f, "TCodArticulo"), TextBox)
                        Dim visor = Base027.Ctl(f, "Visor1")
                        ' The label is fixed on the StrEtiquetado1 control directly, so every save
                        ' prints with PZ1.
                        Base027.Ctl(f, "StrEtiquetado1").CodigoEtiqueta = "PZ1"
                        Dim destino = DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox)
                        ' The last entry of the destination combo is chosen, whatever the combo
                        ' holds.
                        destino.SelectedIndex = destino.Items.Count - 1
                        ' F9 with no article: the weighing is refused.
                        Base027.Clic(Base027.Ctl(f, "BGrabar"))
                        For Each codigo In {"LOMO", "PALETA"}
                            art.Text = codigo
                            ' The typed code is loaded through the form's CambiarArticuloManual
                            ' method, called by name, before the state and weight are set.
                            Base027.Llamar(f, "CambiarArticuloManual")
                            DirectCast(Base027.Ctl(f, "CoEstado"), ComboBox).SelectedIndex = 0
                            ' BPeso lives inside the Visor1 control and reads the scale before
                            ' each save.
                            Base027.Clic(Base027.Ctl(visor, "BPeso"))
                            Base027.Clic(Base027.Ctl(f, "BGrabar"))
                            ' Snapshots ELEM_PIEZAS after each save. After LOMO it reads
                            ' "LOMO|7.25"; after PALETA it reads "PALETA|7.25", because the table
                            ' holds a single row.
                            grabadas.Add(b.Valor("SELECT COD_ARTICULO || '|' || PESO_BRUTO FROM ELEM_PIEZAS"))
                        Next
                        f.Close()
                    End Sub
                ' Opens the pieces screen (INICIAR:TRANSFORMACION:PIEZAS) with empty arguments; it
                ' returns once the callback closes the form.
                StrTrazabilidad.StrT.Datos.Produccion.PantallaPiezas("", "", "")
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Indique el artículo"))
                ' A loose piece takes the workstation's code as its ID; each weighing replaces the last.
                Assert.Equal({"LOMO|7.25", "PALETA|7.25"}, grabadas)
                Assert.Equal("001", b.Valor("SELECT ID FROM ELEM_PIEZAS"))
                ' Waits before listing the folder. The files are sorted by name, and the assertion
                ' expects that order to put LOMO's label before PALETA's.
                Base027.Pausa(500)
                Dim etiquetas = Directory.GetFiles(carpeta).OrderBy(Function(a) a).Select(Function(a) File.ReadAllText(a)).ToArray()
                Assert.Equal({"^XA^FDLOMO 001^FS^XZ", "^XA^FDPALETA 001^FS^XZ"}, etiquetas)
            Finally
                ' Stopped in Finally so both run only for this test, whether or not the assertions
                ' pass.
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MatanzaPorcinoDelDia_ListaSusCanalesYTotales()
        Using b As New Base027
            ' TB_MAQUILA is emptied so the grid counts only the three rows inserted here.
            b.Sql("DELETE FROM TB_MAQUILA")
            ' A_Fecha turns the date into the database's SQL literal, so the FECHA filter of the
            ' list compares like with like.
            b.Sql("INSERT INTO TB_MAQUILA (ID, COD_ARTICULO, BRUTO, TARA, COD_TERCERO, PARTIDA, FECHA, N_ANIMAL) VALUES ('P001', 'CANAL', 95.5, 0.5, 'G01', 'L1', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 1)")
            b.Sql("INSERT INTO TB_MAQUILA (ID, COD_ARTICULO, BRUTO, TARA, COD_TERCERO, PARTIDA, FECHA, N_ANIMAL) VALUES ('P002', 'CANAL', 101.25, 0.5, 'G01', 'L1', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 2)")
            ' P000 is dated yesterday. The list opens on today, so it shows 2 rows, not 3.
            b.Sql("INSERT INTO TB_MAQUILA (ID, COD_ARTICULO, BRUTO, TARA, COD_TERCERO, PARTIDA, FECHA, N_ANIMAL) VALUES ('P000', 'CANAL', 90, 0, 'G01', 'L0', " & b.ST.Core.dbE.SQL.A_Fecha(Today.AddDays(-1)) & ", 1)")
            ' Starts at -1 so the count assertion fails if FMatanzaPorcino is never shown.
            Dim filas As Integer = -1
            b.Dialogos.Acciones("FMatanzaPorcino") = Sub(f)
                                                         filas = DirectCast(Base027.Ctl(f, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView.RowCount
                                                         f.Close()
                                                     End Sub
            ' INICIAR:MATANZA:PORCINO: the list opens on the day's slaughter.
            Assert.True(StrTrazabilidad.ClMatanzaPorcino.MostrarLista(Nothing, ""))
            Assert.Equal(2, filas)
            ' The line weighing refuses to start while no slaughter article is set.
            b.Dialogos.Vistos.Clear()
            StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaClasificacion()
            ' No slaughter article is configured, so the refusal message names ArticulosMatanza.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("ArticulosMatanza"))
        End Using
    End Sub

    <Fact>
    Public Sub PartidaDeVacuno_ConDosAnimales_DesdeLaListaDePartidas()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='GAN'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('GAN', 'Ganaderos', 'P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G01'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G01', 'Ganadero 1')")
            ' The lots' counter, as the answer "X-0" to the program's question for a missing one makes it.
            ' The lots list holds this test's lot alone (other tests leave theirs).
            b.Sql("DELETE FROM MV_PartidasLin")
            b.Sql("DELETE FROM MV_Partidas")
            b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='MP'")
            ' The MP counter for this year is started at 0 under company EMP1, delegation 01,
            ' series MV, so creating the lot needs no counter question.
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('MP', 'EMP1', '01', '" & Today.Year & "', 'MV', 0)")
            ' Counts line-form openings; it later also encodes the grid's row count into a single
            ' asserted number.
            Dim lineas As Integer = 0
            ' Each run numbers the animal from the counter: the first gets crotal ES000000001, the
            ' second ES000000002, which is the order the last assertion expects.
            Dim linea As Action(Of Form) = Sub(l)
                                               lineas += 1
                                               DirectCast(Base027.Ctl(l, "TCrotal"), TextBox).Text = "ES00000000" & lineas
                                               DirectCast(Base027.Ctl(l, "TSexo"), TextBox).Text = "M"
                                               Base027.Clic(Base027.Ctl(l, "TSB_Grabar"))
                                           End Sub
            ' The registrations nest: the lot form's action is added only when the list opens, and
            ' the line form's only after the lot is saved.
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    b.Dialogos.Acciones("FMatVPartida") =
                        Sub(p)
                            Dim nuevo = Base027.Ctl(p, "TSB_Nuevo")
                            ' An animal before the lot is saved is refused.
                            Base027.Clic(nuevo)
                            DirectCast(Base027.Ctl(p, "TTercero"), TextBox).Text = "G01"
                            ' The third-party type is written straight into the LTipoTercero
                            ' label, as a search for G01 would leave it.
                            DirectCast(Base027.Ctl(p, "LTipoTercero"), Label).Text = "GAN"
                            DirectCast(Base027.Ctl(p, "TGuia"), TextBox).Text = "GUIA-7"
                            Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                            ' The first opening of the line form registers linea under the same
                            ' name before running it, so the second opening also finds an action.
                            b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                                           b.Dialogos.Acciones("FMatVPartidaLinea") = linea
                                                                           linea(l)
                                                                       End Sub
                            ' Two clicks on new-animal, with the lot now saved, open the line form
                            ' twice and record two animals.
                            Base027.Clic(nuevo)
                            Base027.Clic(nuevo)
                            Base027.Clic(Base027.Ctl(p, "TSB_Cancelar"))
                        End Sub
                    Base027.Clic(Base027.Ctl(lista, "TSB_Nuevo"))
                    ' Encodes both results in one number: 2 lines times 10 is 20, plus 1 lot row
                    ' in the list gives the 21 asserted.
                    lineas *= 10
                    lineas += DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView.RowCount
                    lista.Close()
                End Sub
            ' Operaciones > Registro de partidas de sacrificio (BMatVPartidas): the lots list.
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Grabe antes la partida"))
            Assert.Equal(21, lineas)
            ' The highest Id for G01 is the lot just created, since the table was emptied first.
            Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G01'")
            Assert.Equal("GUIA-7", b.Valor("SELECT Guia FROM MV_Partidas WHERE Id=" & id))
            ' The subquery orders by Linea so GROUP_CONCAT joins the crotals in line order.
            Assert.Equal("ES000000001,ES000000002", b.Valor("SELECT GROUP_CONCAT(Crotal) FROM (SELECT Crotal FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)"))
        End Using
    End Sub

    ' Pesaje de PRODUCTO (FOpPesaje PT) on workstation 001's TCP scale and label printer: the
    ' location picked (Datos › Cambiar ubicación), the product label, the article typed and its
    ' state, as the operator leaves them before F8 (read the scale) and F9 (save).
    Private Shared Function PesajeProducto(b As Base027, articulo As String) As StrTrazabilidad.FOpPesaje
        ' Shared setup for the product tests: the location CAMPT, the label PT1 and an empty
        ' history for the article, so counts start at zero.
        b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='CAMPT'")
        b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('CAMPT', 'Camara producto')")
        b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PT1'")
        ' Worked example: for PECH1 weighed at 12.5, {Id:COD_ARTICULO} gives PECH1 and
        ' {Id:Cantidad:"0.00"} gives 12.50 in the current culture's format, producing "^XA^FDPECH1
        ' NETO 12.50 KG^FS^XZ".
        b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PROD_TERMINADO) VALUES ('PT1', 'Producto', '^XA^FD{Id:COD_ARTICULO} NETO {Id:Cantidad:""0.00""} KG^FS^XZ', 1)")
        b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_ARTICULO='" & articulo & "'")
        ' The form is opened in PT mode; the steps below set it up the way the operator would
        ' before F8 and F9.
        Dim f = b.Mostrar(New StrTrazabilidad.FOpPesaje(StrTrazabilidad.FOpPesaje.TiposOperacion.PT))
        ElegirEnLista(b, "CAMPT")
        ' ElegirEnLista names CAMPT before this menu click. The COD_UBICACION asserted as CAMPT
        ' later shows that CAMPT is the location picked.
        Base027.Clic(Base027.Ctl(f, "CambiarUbicacionMenuItem"))
        Base027.Ctl(f, "StrEtiquetado1").CodigoEtiqueta = "PT1"
        DirectCast(Base027.Ctl(f, "TCodArticulo"), TextBox).Text = articulo
        Base027.Llamar(f, "CambiarArticuloManual")
        ' The first state is chosen after the article is loaded, and the form is returned ready
        ' for F8.
        DirectCast(Base027.Ctl(f, "CoEstado"), ComboBox).SelectedIndex = 0
        Return f
    End Function

    ''' <summary>
    ''' Calls the form's KeyDown handler with a KeyEventArgs instead of sending keys, then pauses so
    ''' the scale read or the save it starts can progress.
    ''' </summary>
    Private Shared Sub Tecla(f As Form, k As Keys)
        Base027.Llamar(f, "FOpPesaje_KeyDown", f, New KeyEventArgs(k))
        Base027.Pausa(100)
    End Sub

    ''' <summary>
    ''' Waits, then returns the label contents sorted by file name. The folder may not exist if
    ''' nothing was printed, so the result is an empty array, which Assert.Empty accepts.
    ''' </summary>
    Private Shared Function Etiquetas(carpeta As String) As String()
        Base027.Pausa(500)
        Return If(Directory.Exists(carpeta), Directory.GetFiles(carpeta).OrderBy(Function(a) a).Select(Function(a) File.ReadAllText(a)).ToArray(), {})
    End Function

    ' An article made in its card with Uds left blank (its price type is the schema's default) is
    ' weighed at the scale's 12.5 kg and its label carries that weight.
    <Fact>
    Public Sub ArticuloDeLaFicha_SePesaYEtiquetaConElPesoDeLaBascula()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "pt-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 12.5")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='PECH1'")
                ' The article editor gets only a code and a name; Uds and the price type stay
                ' blank or default, then BCerrar closes it.
                b.Dialogos.Acciones("FArticulosEditar") = Sub(d)
                                                              Dim e = DirectCast(d, StrTrazabilidad.FArticulosEditar)
                                                              e.TCodigo.Text = "PECH1"
                                                              e.TNombre.Text = "Pechuga de pollo"
                                                              Base027.Clic(e.BCerrar)
                                                          End Sub
                ' BArticulosNuevo on the article list opens FArticulosEditar, handled by the
                ' callback above.
                Base027.Clic(b.Mostrar(New StrTrazabilidad.FArticulosLista).BArticulosNuevo)
                Dim f = PesajeProducto(b, "PECH1")
                Tecla(f, Keys.F8)
                Tecla(f, Keys.F9)
                ' Expects "12.5|KG|CAMPT". The message joins every dialog seen, so a failure shows
                ' why nothing was saved.
                Assert.True("12.5|KG|CAMPT" = b.Valor("SELECT CAST(Cantidad AS TEXT) || '|' || UD || '|' || COD_UBICACION FROM ELEM_RECEPCION WHERE COD_ARTICULO='PECH1'"), String.Join(" / ", b.Dialogos.Vistos))
                ' Format(12.5, "0.00") builds the expected net in the same culture the label used,
                ' so the comparison holds with a comma or a dot.
                Assert.Equal({"^XA^FDPECH1 NETO " & Format(12.5, "0.00") & " KG^FS^XZ"}, Etiquetas(carpeta))
                f.Close()
            Finally
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' Pesaje por tipos: each tap on the article's button weighs a new piece at the scale's weight.
    <Fact>
    Public Sub PesajePorTipos_CadaPiezaTomaElPesoDeLaBascula()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "pt-tipos-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 6.75")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM TB_ART_TIPOS WHERE Tipo='W90T'")
                b.Sql("INSERT INTO TB_ART_TIPOS (Tipo, Descripcion) VALUES ('W90T', 'Costillas')")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W90P'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_ARTICULO) VALUES ('W90P', 'Costilla', 'W90T')")
                Dim f = PesajeProducto(b, "W90P")
                b.Dialogos.Acciones("XF_PesajePorTipos") = Sub(x)
                                                               ' BTipo_0 is clicked only if not already checked,
                                                               ' because a click on a checked button would uncheck
                                                               ' it.
                                                               Dim tipo = CerradorDialogos.Todos(x).First(Function(c) c.Name = "BTipo_0")
                                                               If Not DirectCast(tipo, DevExpress.XtraEditors.CheckButton).Checked Then Base027.Clic(tipo)
                                                               ' Each of the two clicks on the button tagged with
                                                               ' the article code saves a piece at 6.75, giving
                                                               ' "6.75|6.75" and two labels.
                                                               For i = 1 To 2
                                                                   Base027.Clic(CerradorDialogos.Todos(x).First(Function(c) TypeOf c Is DevExpress.XtraEditors.SimpleButton AndAlso c.Tag IsNot Nothing AndAlso c.Tag.ToString = "W90P"))
                                                               Next
                                                               x.Close()
                                                           End Sub
                ' WPantalla_PesajePorTipos is called by name on the open form and shows
                ' XF_PesajePorTipos.
                Base027.Llamar(f, "WPantalla_PesajePorTipos")
                Assert.True("6.75|6.75" = b.Valor("SELECT GROUP_CONCAT(CAST(Cantidad AS TEXT), '|') FROM ELEM_RECEPCION WHERE COD_ARTICULO='W90P'"), String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal(2, Etiquetas(carpeta).Length)
                f.Close()
            Finally
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' Pesaje por tipos: a piece weighed while the scale is unstable is refused; the next tap, with
    ' the scale stable, reads it again and saves the piece at its weight.
    <Fact>
    Public Sub PesajePorTipos_TrasUnPesoInestableLaSiguientePiezaLeeLaBascula()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 7.25 I")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & Path.Combine(Path.GetTempPath(), "pt-tipos-" & Guid.NewGuid.ToString("N")) & """")
            Try
                b.Sql("DELETE FROM TB_ART_TIPOS WHERE Tipo='W96T'")
                b.Sql("INSERT INTO TB_ART_TIPOS (Tipo, Descripcion) VALUES ('W96T', 'Paletas')")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W96P'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_ARTICULO) VALUES ('W96P', 'Paleta', 'W96T')")
                Dim f = PesajeProducto(b, "W96P")
                DirectCast(Base027.Ctl(Base027.Ctl(f, "Visor1"), "TReintentos"), Control).Text = "1"
                b.Dialogos.Acciones("XF_PesajePorTipos") = Sub(x)
                                                               ' The type button is found by its prefix and its
                                                               ' W96T tag, not by position, so other types in the
                                                               ' table don't matter.
                                                               Dim tipo = CerradorDialogos.Todos(x).First(Function(c) c.Name.StartsWith("BTipo_") AndAlso c.Tag.ToString = "W96T")
                                                               If Not DirectCast(tipo, DevExpress.XtraEditors.CheckButton).Checked Then Base027.Clic(tipo)
                                                               Dim pieza = CerradorDialogos.Todos(x).First(Function(c) TypeOf c Is DevExpress.XtraEditors.SimpleButton AndAlso c.Tag IsNot Nothing AndAlso c.Tag.ToString = "W96P")
                                                               ' The first click, on an unstable reading, must be
                                                               ' refused with exactly one "Peso inestable" message
                                                               ' and no element.
                                                               Base027.Clic(pieza)
                                                               ' Makes the scale stable and pauses, so the second
                                                               ' click reads 7.25 and saves the only row asserted.
                                                               bascula.StandardInput.WriteLine("S")
                                                               Base027.Pausa(300)
                                                               Base027.Clic(pieza)
                                                               x.Close()
                                                           End Sub
                Base027.Llamar(f, "WPantalla_PesajePorTipos")
                Assert.Single(b.Dialogos.Vistos.Where(Function(v) v.Contains("Peso inestable")))
                Assert.True("7.25" = b.Valor("SELECT GROUP_CONCAT(CAST(Cantidad AS TEXT), '|') FROM ELEM_RECEPCION WHERE COD_ARTICULO='W96P'"), String.Join(" / ", b.Dialogos.Vistos))
                f.Close()
            Finally
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' A weight the scale marks unstable shows the red bar and F9 refuses it, during the read and
    ' after it: no element and no label; once the weight is stable F8 / F9 save it.
    <Fact>
    Public Sub PesoInestable_NoGrabaNiEtiqueta()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "pt-inestable-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 9.4 I")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='PECH2'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('PECH2', 'Pechuga fileteada')")
                Dim f = PesajeProducto(b, "PECH2")
                DirectCast(Base027.Ctl(Base027.Ctl(f, "Visor1"), "TReintentos"), Control).Text = "1"
                ' F9 pressed while the scale is still being read (the visor lets the window take keys).
                Dim t As New Timer With {.Interval = 1000}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       Tecla(f, Keys.F9)
                                   End Sub
                t.Start()
                Tecla(f, Keys.F8)
                Tecla(f, Keys.F9)
                Assert.Equal(2, b.Dialogos.Vistos.Where(Function(v) v.Contains("Peso inestable")).Count)
                Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE COD_ARTICULO='PECH2'"))
                Assert.Empty(Etiquetas(carpeta))
                ' With the scale stable, F8 and F9 must save 9.4 and print exactly one label.
                bascula.StandardInput.WriteLine("S")
                Tecla(f, Keys.F8)
                Tecla(f, Keys.F9)
                Assert.Equal("9.4", b.Valor("SELECT CAST(Cantidad AS TEXT) FROM ELEM_RECEPCION WHERE COD_ARTICULO='PECH2'"))
                Assert.Single(Etiquetas(carpeta))
                f.Close()
            Finally
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' With PT_PregTaraCero set, a weighing with no tare asks for it; the operator cancelling that
    ' question saves no element and prints no label.
    <Fact>
    Public Sub TaraCeroCancelada_NoGrabaNiEtiqueta()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "pt-taracero-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 8.2")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='PECH4'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('PECH4', 'Pechuga entera')")
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='PT_PregTaraCero'")
                ' The row's Perfil, Usuario and Puesto are all '*'.
                b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('PT_PregTaraCero', '1', '*', '*', '*')")
                ' Set after the config insert and again in Finally after its delete, so the
                ' parameters are reread with, and then without, PT_PregTaraCero.
                b.ST.Core.IniciarParametros = True
                Dim f = PesajeProducto(b, "PECH4")
                ' No action is registered for the tare question, and the test expects it to end as
                ' "Cancelado", with no element and no label.
                Tecla(f, Keys.F8)
                Tecla(f, Keys.F9)
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Cancelado"))
                Assert.True("0" = b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE COD_ARTICULO='PECH4'"), String.Join(" / ", b.Dialogos.Vistos))
                Assert.Empty(Etiquetas(carpeta))
                f.Close()
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='PT_PregTaraCero'")
                b.ST.Core.IniciarParametros = True
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' Operaciones › CYE › Plan. Producción: the plan's production orders, each with its rows'
    ' boxes and kilos planned and produced.
    <Fact>
    Public Sub PlanProduccion_ListaLasOrdenesConLoProducido()
        Using b As New Base027
            b.Sql("DELETE FROM P_OrdenProd WHERE OrdenProd='OPW56'")
            ' The plan's rows are deleted along with the header so the totals cover only the two
            ' rows inserted here.
            b.Sql("DELETE FROM P_OrdenProdPt WHERE OrdenProd='OPW56'")
            b.Sql("INSERT INTO P_OrdenProd (OrdenProd, Nombre, Fecha) VALUES ('OPW56', 'Plan lunes', '2026-01-05')")
            b.Sql("INSERT INTO P_OrdenProdPt (OrdenProd, Plantilla, Fase, Linea, Detalle, CodArticulo, Cajas, Peso_kg, CajasProd, kgProd) VALUES " &
                  "('OPW56', 'P', 'F', 1, 'D', 'LOMO', 40, 400, 25, 248.5), ('OPW56', 'P', 'F', 2, 'D', 'PALETA', 10, 120, 10, 121)")
            Dim orden As DataRow = Nothing
            b.Dialogos.Acciones("FormProduccion") = Sub(f)
                                                        Dim dt = DirectCast(DirectCast(Base027.Ctl(f, "Grid"), DataGridView).DataSource, DataTable)
                                                        ' SingleOrDefault leaves orden as Nothing when the
                                                        ' plan is missing, and the next assertion reports
                                                        ' the dialogs seen.
                                                        orden = dt.Select("OrdenProd='OPW56'").SingleOrDefault
                                                        f.Close()
                                                    End Sub
            Dim op = b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core))
            Base027.Clic(op.BCYE_PlanPT)
            Assert.True(orden IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            ' The weights go through CDbl, and every value is rendered with the invariant culture,
            ' so 369.5 prints with a dot whatever the machine's locale.
            Assert.Equal("Plan lunes|2|50|35|520|369.5", String.Join("|", {orden("Nombre"), orden("Lineas"), orden("Cajas"), orden("CajasProd"), CDbl(orden("Peso_kg")), CDbl(orden("kgProd"))}.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))))
        End Using
    End Sub

    ' INICIAR:TRANSFORMACION:DIVIDIR: 8 kg of an element in CAMARA 1 weighed on the scale and
    ' CAMARA 2 chosen in the list of locations: the new element is stored in CAMARA 2's code.
    <Fact>
    Public Sub DividirElemento_ElNuevoQuedaEnLaUbicacionElegida()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 8")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W56L'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('W56L', 'Lomo', 0)")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion IN ('W56C1','W56C2')")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('W56C1', 'CAMARA 1'), ('W56C2', 'CAMARA 2')")
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='5600000000001' OR ID_INICIAL='5600000000001'")
                ' The source element weighs 20 kg in W56C1; the 8 kg read from the scale becomes
                ' the new element.
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, Destino, COD_UBICACION) VALUES ('5600000000001', 'W56L', 20, 0, 1, 'Almacen', 'W56C1')")
                b.Sql("DELETE FROM P_TiposRegistros WHERE TipoRegistro='CJ'")
                b.Sql("INSERT INTO P_TiposRegistros (TipoRegistro, Nombre) VALUES ('CJ', 'Caja')")
                ' The scale's record type, asked as the window starts: Caja.
                b.Dialogos.Acciones("Form") = Sub(w) Base027.Clic(CerradorDialogos.Todos(w).OfType(Of Button).First(Function(x) x.Text.StartsWith("CJ")))
                b.Dialogos.Acciones("FOpDividirElemento") = Sub(f)
                                                                DirectCast(Base027.Ctl(f, "TId"), TextBox).Text = "5600000000001"
                                                                ' CargarId is called by name after the ID is typed,
                                                                ' so the element loads before the weight is read.
                                                                Base027.Llamar(f, "CargarId")
                                                                Base027.Clic(Base027.Ctl(Base027.Ctl(f, "Visor1"), "BPeso"))
                                                                ' The location is chosen by value, so W56C2 is
                                                                ' picked whatever its position in the combo.
                                                                DirectCast(Base027.Ctl(f, "CoUbicacion"), ComboBox).SelectedValue = "W56C2"
                                                                Base027.Clic(Base027.Ctl(f, "BGrabar"))
                                                                f.Close()
                                                            End Sub
                StrTrazabilidad.StrT.Operaciones.DividirElementos()
                ' The new element is found by ID_INICIAL. Both its location and DestinoDetalle
                ' must hold W56C2's code.
                Assert.Equal("W56C2|W56C2", b.Valor("SELECT COD_UBICACION + '|' + DestinoDetalle FROM ELEM_RECEPCION WHERE ID_INICIAL='5600000000001'"))
            Finally
                Base027.Parar(bascula)
            End Try
        End Using
    End Sub

    ' INICIAR:TRANSFORMACION:PT: two boxes of 12.5 kg weighed on the scale into a location, then read
    ' in Reagrupar PALETS and saved on one Europeo pallet, with no record-type warning: the box that
    ' takes the pallet becomes the pallet record (PL), the other stays a box (CJ).
    <Fact>
    Public Sub CajasPesadasYAgrupadasEnPalet_SiguenSiendoCajas()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 12.5")
            Try
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W81C'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('W81C', 'Lomo en caja', 0)")
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE COD_ARTICULO='W81C'")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='W81U'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('W81U', 'Camara 81')")
                b.Sql("DELETE FROM TB_TIPOS_PALET WHERE Codigo='W81P'")
                ' The pallet type W81P, Europeo, has a tare of 20.
                b.Sql("INSERT INTO TB_TIPOS_PALET (Codigo, Nombre, TARA) VALUES ('W81P', 'Europeo', 20)")
                b.Dialogos.Acciones("FOpPesaje") = Sub(f)
                                                       DirectCast(Base027.Ctl(f, "TCodArticulo"), TextBox).Text = "W81C"
                                                       Dim destino = DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox)
                                                       destino.SelectedIndex = destino.Items.Count - 1
                                                       Base027.Llamar(f, "CambiarArticuloManual")
                                                       DirectCast(Base027.Ctl(f, "CoEstado"), ComboBox).SelectedIndex = 0
                                                       ' Each of the two passes reads the 12.5 kg scale and
                                                       ' saves, leaving two box elements for W81C.
                                                       For i = 1 To 2
                                                           Base027.Clic(Base027.Ctl(Base027.Ctl(f, "Visor1"), "BPeso"))
                                                           Base027.Clic(Base027.Ctl(f, "BGrabar"))
                                                       Next
                                                       f.Close()
                                                   End Sub
                ' Opens production weighing with empty or default arguments; the FOpPesaje
                ' callback does the weighing and closes it.
                StrTrazabilidad.StrT.Operaciones.Produccion.Iniciar("", "", "", "", "", Nothing, "", "", False, "")
                ' The IDs come back comma-joined from GROUP_CONCAT and are split to be read one by
                ' one on the pallet screen.
                Dim ids = b.Valor("SELECT GROUP_CONCAT(ID) FROM ELEM_RECEPCION WHERE COD_ARTICULO='W81C'").Split(","c)
                Dim log = ""
                b.Dialogos.Acciones("FrmAgruparPalets") = Sub(f)
                                                              Dim tid = Base027.Ctl(f, "TID")
                                                              For Each id In ids
                                                                  tid.Text = id
                                                                  ' Each ID is entered by calling TID_KeyDown with
                                                                  ' Enter, as the reader would.
                                                                  Base027.Llamar(f, "TID_KeyDown", tid, New KeyEventArgs(Keys.Enter))
                                                              Next
                                                              Base027.Ctl(f, "TTipoPalet").Text = "W81P"
                                                              Base027.Ctl(f, "TNumeroPalets").Text = "1"
                                                              Base027.Llamar(f, "Grabar")
                                                              ' The ListLog items are joined so the warning check
                                                              ' below can search the whole log as one string.
                                                              log = String.Join(" / ", DirectCast(Base027.Ctl(f, "ListLog"), DevExpress.XtraEditors.ListBoxControl).Items.Cast(Of Object))
                                                              f.Close()
                                                          End Sub
                b.ST.Core.Empresa.Operaciones.WinPantallaAgruparPalets()
                ' COD_PALET <> '' keeps only elements put on the pallet. Ordered by type, the two
                ' rows give "CJ|PL".
                Assert.Equal("CJ|PL", b.Valor("SELECT GROUP_CONCAT(TipoRegistro, '|') FROM (SELECT TipoRegistro FROM ELEM_RECEPCION WHERE COD_ARTICULO='W81C' AND COD_PALET <> '' ORDER BY TipoRegistro)"))
                Assert.DoesNotContain("Tipo de registro", log)
            Finally
                Base027.Parar(bascula)
            End Try
        End Using
    End Sub

    ' Element 0012026100001 weighed in production: its incidence is picked among those of production
    ' (CH_PRODUCCION), saved with the element's id as it is and listed for it.
    <Fact>
    Public Sub IncidenciaDeUnElemento_SeGrabaConSuIdYSeLista()
        Using b As New Base027
            Const id = "0012026100001"
            b.Sql("DELETE FROM TB_INCIDENCIAS_EVDEBEX WHERE Cod_Incidencia IN ('W77P','W77R')")
            ' W77P is flagged for production and W77R for reception, so only W77P should be
            ' offered for type P.
            b.Sql("INSERT INTO TB_INCIDENCIAS_EVDEBEX (Cod_Incidencia, Incidencia, CH_PRODUCCION, CH_PESADA_RECEPCION) VALUES ('W77P', 'Hueso roto', 1, 0), ('W77R', 'Golpe', 0, 1)")
            b.Sql("DELETE FROM TB_INCIDEN WHERE ID='" & id & "'")
            Dim ofrecidas As String = ""
            b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                  Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                                  ' Only codes starting with W77 are kept, so
                                                  ' incidences that other tests left in the table
                                                  ' don't change the string compared.
                                                  ofrecidas = String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).Where(Function(c) c.StartsWith("W77")))
                                                  lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "W77P").Selected = True
                                                  Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                              End Sub
            ' Declared first and assigned afterwards so the lambda can re-register itself under
            ' FrmIncidencia.
            Dim registrar As Action(Of Form) = Nothing
            ' Bounds the re-registrations to 50, so a form whose incidence never loads is handled
            ' anyway.
            Dim esperas As Integer = 0
            registrar = Sub(i)
                            ' Caught before its Load has the incidence picked: later then, for a few seconds at most.
                            If Ctrl(i, "LIncidencia").Text = "" AndAlso esperas < 50 Then esperas += 1 : b.Dialogos.Acciones("FrmIncidencia") = registrar : Return
                            Ctrl(i, "TValor").Text = "2"
                            Base027.Clic(Base027.Ctl(i, "BAceptar"))
                            ' Closed only if accepting has not already disposed it.
                            If Not i.IsDisposed Then i.Close()
                        End Sub
            b.Dialogos.Acciones("FrmIncidencia") = registrar
            Dim incidencias = b.ST.Core.Empresa.Produccion.Incidencias
            incidencias.WinPantallaRegistrarIncidencia(id, "P")
            Assert.True("W77P" = ofrecidas, ofrecidas & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' The first line of the element must be type P, code W77P, text Hueso roto and value
            ' 2, keyed by the element's ID exactly as given.
            Assert.Equal("1|P|W77P|Hueso roto|2", b.Valor("SELECT LINEA || '|' || TIPO || '|' || CODIGO || '|' || INCIDENCIA || '|' || VALOR FROM TB_INCIDEN WHERE ID='" & id & "'"))
            incidencias.WinPantallaListaIncidencias(id, 0, "P")
            ' The list is not driven through a callback; Abierto finds the open FGridLista so its
            ' grid can be read, and it is closed afterwards.
            Dim l = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
            Assert.True(l IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Dim v = l.StrGrid.GridV
            ' Every grid row is read as "ID|CODIGO", so exactly one row for this element and W77P
            ' is expected.
            Assert.Equal({id & "|W77P"}, Enumerable.Range(0, v.RowCount).Select(Function(r) v.GetRowCellValue(r, "ID").ToString & "|" & v.GetRowCellValue(r, "CODIGO").ToString))
            l.Close()
        End Using
    End Sub

    ' Pesaje por tipos on a parte, RISTRA checked: the piece's button asks the number of labels on
    ' buttons 1 to 15, and the one of 3 weighs and labels the parte line's piece three times.
    <Fact>
    Public Sub PesajePorTipos_RistraImprimeLasEtiquetasElegidas()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "ristra-etiquetas-" & Guid.NewGuid.ToString("N"))
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 2.5")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM TB_ART_TIPOS WHERE Tipo='W89'")
                b.Sql("INSERT INTO TB_ART_TIPOS (Tipo, Descripcion) VALUES ('W89', 'Embutidos')")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W89C'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_ARTICULO, TIPO_PRECIO) VALUES ('W89C', 'Chorizo', 'W89', 0)")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='CAM1'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('CAM1', 'Camara 1')")
                b.Sql("DELETE FROM TB_PARTES WHERE PARTE='PP-00089'")
                b.Sql("INSERT INTO TB_PARTES (PARTE, NOMBRE, Tipo, Lote) VALUES ('PP-00089', 'Parte W89', 'D', '89')")
                b.Sql("DELETE FROM TB_PARTES_PT WHERE PARTE='PP-00089'")
                ' The parte line's piece code is W89C, the article weighed on the piece button.
                b.Sql("INSERT INTO TB_PARTES_PT (PARTE, LINEA, COD_CAJAS, COD_PIEZAS, ARTICULO) VALUES ('PP-00089', 1, 'W89C', 'W89C', 'Chorizo')")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PZ1'")
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PIEZAS) VALUES ('PZ1', 'Pieza', '^XA^FD{CodArticulo}^FS^XZ', 1)")
                Dim botones = ""
                b.Dialogos.Acciones("FOpPesaje") =
                    Sub(f)
                        Base027.Ctl(f, "StrEtiquetado1").CodigoEtiqueta = "PZ1"
                        ' The parte is loaded by calling CambiarParte with the parte code and
                        ' False before the destination is chosen.
                        Base027.Llamar(f, "CambiarParte", "PP-00089", False)
                        Dim destino = DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox)
                        destino.SelectedIndex = destino.Items.Count - 1
                        b.Dialogos.Acciones("XF_PesajePorTipos") =
                            Sub(w)
                                DirectCast(Base027.Ctl(w, "ChRistra"), DevExpress.XtraEditors.CheckEdit).Checked = True
                                ' Controls.Find with True searches nested containers, so the
                                ' buttons are found wherever they are placed.
                                Base027.Clic(w.Controls.Find("BTipo_0", True)(0))
                                ' Registered before the piece button is clicked. It records the
                                ' texts of every button on the panel, then picks the one reading
                                ' 3.
                                b.Dialogos.Acciones("FSeleccionBotones") = Sub(s)
                                                                               Dim bs = Ctrl(s, "PanelBotones").Controls.Cast(Of Control)
                                                                               botones = String.Join(",", bs.Select(Function(x) x.Text))
                                                                               Base027.Clic(bs.First(Function(x) x.Text = "3"))
                                                                           End Sub
                                Base027.Clic(w.Controls.Find("SH_Boton_0", True)(0))
                                w.Close()
                            End Sub
                        Base027.Clic(Base027.Ctl(f, "PesajePorTipoMenuItem"))
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Datos.Produccion.PantallaPiezas("", "", "")
                ' Expects "1,2,…,15": fifteen buttons in order.
                Assert.True(String.Join(",", Enumerable.Range(1, 15)) = botones, botones & " // " & String.Join(" / ", b.Dialogos.Vistos))
                Base027.Pausa(500)
                ' The three labels are identical, so the folder's file order does not matter for
                ' this comparison.
                Assert.Equal({"^XA^FDW89C^FS^XZ", "^XA^FDW89C^FS^XZ", "^XA^FDW89C^FS^XZ"}, Directory.GetFiles(carpeta).Select(Function(a) File.ReadAllText(a)).ToArray())
            Finally
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

    ' A finished product saved with its classification (E): the row of the finished-product table
    ' keeps that text.
    <Fact>
    Public Sub ProductoTerminado_ConClasificacion_SeGrabaConElla()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W91P'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('W91P', 'Lomo W91', 0)")
            ' The finished-product table's name comes from the company's TablaPT, and it is
            ' cleared for W91P before saving.
            b.Sql("DELETE FROM " & b.ST.Core.Empresa.TablaPT & " WHERE COD_ARTICULO='W91P'")
            ' Saved directly without a form, with messages suppressed; an empty returned ID means
            ' the save failed.
            Dim id = StrTrazabilidad.Elemento.PT.GrabarProductoTerminado(Today, "W91P", 0.5, 10.5, 1, OmitirMensajes:=True, Clasificacion:="E")
            Assert.True(id <> "", String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("E", b.Valor("SELECT CLASIFICACION FROM " & b.ST.Core.Empresa.TablaPT & " WHERE ID='" & id & "'"))
        End Using
    End Sub

    ' A piece grouped into a box with the old label format: closing the box prints the label with
    ' the box's article and net in its row slots.
    <Fact>
    Public Sub AgruparEnCajas_FormatoAntiguo_ImprimeLaEtiquetaDeLaCaja()
        Using b As New Base027
            Dim carpeta = Path.Combine(Path.GetTempPath(), "etiquetas-caja-" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='PrefijoSSCC_Caja'")
                ' The SSCC prefix and the CJ counter (0 to start, minimum 1) are what closing a
                ' box uses to number it.
                b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('PrefijoSSCC_Caja', '8455', '*', '*', '*')")
                b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='CJ'")
                b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('CJ', 'CJ', 'EMP1', '01', '9999', 0, 0, 1)")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W55A'")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W55A', 'Lomo W55')")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='W55T'")
                ' The old format fills the row slots GRUP_COD01 and GRUP_NETO01 with the first
                ' row's article and net.
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_AGRUP_CAJA) VALUES ('W55T', 'Caja W55', '^XA^FD{GRUP_COD01} {GRUP_NETO01}^FS^XZ', 1)")
                b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID='W55E1'")
                ' Worked net: gross 10 minus tare 0.5 gives 9.5. That is formatted with the core's
                ' FormatoPeso in the expected label.
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, Estado) VALUES ('W55E1', 'W55A', 10, 0.5, 'F')")
                Dim f = b.Mostrar(New StrTrazabilidad.FAgruparEnCajas)
                Dim etiqueta = DirectCast(Ctrl(f, "CoEtiqueta"), ComboBox)
                ' The label is picked by the item text starting with W55T, since the combo's items
                ' and order depend on the table.
                etiqueta.SelectedIndex = Enumerable.Range(0, etiqueta.Items.Count).First(Function(i) etiqueta.GetItemText(etiqueta.Items(i)).StartsWith("W55T"))
                DirectCast(Ctrl(f, "ChOld"), CheckBox).Checked = True
                Ctrl(f, "TId").Text = "W55E1"
                ' Entering the ID with Enter adds the element to the open box before the box is
                ' closed.
                Base027.Llamar(f, "TId_KeyDown", Ctrl(f, "TId"), New KeyEventArgs(Keys.Enter))
                Base027.Clic(Ctrl(f, "BCerrarAgrupacion"))
                ' A non-empty CODCAJA shows that closing the box assigned the element to it.
                Assert.NotEqual("", b.Valor("SELECT CODCAJA FROM ELEM_RECEPCION WHERE ID='W55E1'"))
                Base027.Pausa(500)
                ' The folder exists only if a label was printed, so an empty array makes the
                ' failure message show the dialogs instead.
                Dim etiquetas = If(Directory.Exists(carpeta), Directory.GetFiles(carpeta).Select(Function(a) File.ReadAllText(a)).ToArray(), {})
                Assert.True({"^XA^FDW55A " & Format(9.5, b.ST.Core.FormatoPeso) & "^FS^XZ"}.SequenceEqual(etiquetas), String.Join(" / ", b.Dialogos.Vistos.Concat(etiquetas)))
            Finally
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

End Class
