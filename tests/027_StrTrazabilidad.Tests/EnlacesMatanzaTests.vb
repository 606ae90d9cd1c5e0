' Runs the cattle-lot screens, FrmOperaciones and the pallet gross-weight dialog through the same
' calls the program uses to open them. Before each call, a test registers a script in
' b.Dialogos.Acciones under the modal form's name, and that script drives the form. Partida seeds
' a farmer, a lot and one weighed animal, and returns the lot's Id as text, which tests splice
' into SQL and compare with grid cells. Evento raises a control's protected On* method by
' reflection, so the form's own handlers run. Scripts record what they see into lists or
' variables, which the assertions check once the screen has closed, so the order of expected
' entries follows the order of the steps.
Imports DevExpress.XtraGrid.Views.Grid

' Cattle slaughter, FrmOperaciones and the pallet's gross weight: their handlers, through the
' screens' callers (the Matanza_Vacuno module stays off).
Public Class EnlacesMatanzaTests

    ' A lot of farmer cod (farm code ES + cod) with one animal slaughtered and weighed (article PMAT).
    Private Shared Function Partida(b As Base027, cod As String, Optional comercial As String = "") As String
        ' Deleting the farmer first lets one code be seeded twice in a test, as the
        ' purchase-settlement test does with G44. Lots and lines are never deleted, so each call
        ' adds a new lot.
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & cod & "'")
        ' The farm code is ES + cod + X01, so for cod G41 it is ESG41X01, which is the code the
        ' animal's card test types to find its farmer.
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, EXPLOTACION, SITUACION) VALUES ('" & cod & "', 'Ganadero " & cod & "', 'ES" & cod & "X01', 'A')")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado, Comercial, Guia) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', '" & cod & "', 'E', '" & comercial & "', 'GUIA-" & cod & "')")
        ' MAX(Id) picks the lot just inserted for this farmer, so when one farmer has two lots,
        ' the second call returns the newer one.
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & cod & "'")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='PMAT'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('PMAT', 'Canal vacuno', 0)")
        b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, CodArticulo, PesoNeto, PesoNetoConOreo, Tara, FechaMatanza) VALUES (" & id & ", 1, 'ES" & cod & "01', 'M', 'PMAT', 300, 300, 0, '" & Today.ToString("yyyy-MM-dd") & "')")
        Return id
    End Function

    ' The control's own event raised as the user's action raises it (Leave, Click).
    Private Shared Sub Evento(c As Control, metodo As String)
        ' The method is looked up on Control with NonPublic binding because OnLeave and OnClick
        ' are protected. The single EventArgs.Empty argument fits only the On* methods that take a
        ' plain EventArgs.
        GetType(Control).GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The animal's card: a farm code gives its farmer (an unknown one leaves the code), the
    ' underlined "Ganadero crianza" opens the farmer's card, and an intervened carcass shows its
    ' flag and can be released (Liberar is off until then); the incidences are copied as a list.
    <Fact>
    Public Sub LineaDePartida_ExplotacionDaGanadero_FichaEIntervencion()
        Using b As New Base027
            Dim id = Partida(b, "G41")
            b.Sql("INSERT INTO MV_Incidencias (Id, Linea, Incidencia, Descripcion) VALUES (" & id & ", 1, 'HIG', 'Hígado')")
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FTercero") = Sub(t)
                                                  vistos.Add("ficha " & CStr(Base027.Ctl(t, "_CodTercero")))
                                                  t.Close()
                                              End Sub
            b.Dialogos.Acciones("FMatVPartidaLinea") =
                Sub(l)
                    Dim c = Function(n As String) DirectCast(Base027.Ctl(l, n), Control)
                    ' ZZ404 matches no farm, so leaving the box leaves the farmer code empty,
                    ' which is recorded as [] in the expected list.
                    c("TUltimaExplotacion").Text = "ZZ404" : Evento(c("TUltimaExplotacion"), "OnLeave")
                    vistos.Add("[" & c("TCodTerceroUltimaExpl").Text & "]")
                    ' ESG41X01 is the farm Partida gave farmer G41, so both boxes resolve to G41
                    ' and the birth label gets the name Ganadero G41.
                    c("TExplotacionNacimiento").Text = "ESG41X01" : Evento(c("TExplotacionNacimiento"), "OnLeave")
                    c("TUltimaExplotacion").Text = "ESG41X01" : Evento(c("TUltimaExplotacion"), "OnLeave")
                    vistos.Add(c("TCodTerceroNacimiento").Text & "|" & c("LCodTerceroNacimiento").Text & "|" & c("TCodTerceroUltimaExpl").Text)
                    ' Label22 is the underlined Ganadero crianza title. The FTercero script
                    ' records ficha G41 from the card and closes it.
                    Base027.Clic(c("Label22"))
                    Base027.Pausa()
                    ' Evaluated on each call, so the three entries capture the flag and Liberar
                    ' before intervening, after BIntervenir and after BLiberar: False|False,
                    ' True|True, False|False.
                    Dim estado = Function() c("ChCanalIntervenida").Visible & "|" & c("BLiberar").Enabled
                    vistos.Add(estado())
                    Base027.Clic(c("BIntervenir"))
                    vistos.Add(estado())
                    Base027.Clic(c("BLiberar"))
                    vistos.Add(estado())
                    Base027.Clic(Base027.Ctl(l, "TSB_IncCopiar"))
                    ' Copied incidences are tab-separated, so the seeded row HIG, Hígado appears
                    ' as HIG, a tab, then Hígado.
                    vistos.Add(Clipboard.GetText().Contains("HIG" & vbTab & "Hígado").ToString)
                    l.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            Assert.Equal({"[]", "G41|Ganadero G41|G41", "ficha G41", "False|False", "True|True", "False|False", "True"}, vistos.ToArray)
        End Using
    End Sub

    ' The lots list: the agent filter (its chooser lists the agents, Lista > Instrucción SQL shows it); Selección > Generar registros de entrada en almacén makes
    ' each animal's element once; Filtro actual > Exportar a archivo de texto runs the template
    ' asked on the lots listed.
    <Fact>
    Public Sub Partidas_Comercial_RegistrosDeAlmacenUnaVez_YExportar()
        Using b As New Base027
            ' A unique temp name keeps repeated runs from reading an earlier export. The
            ' template's ARCHIVO column points here.
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "mvp-" & Guid.NewGuid.ToString("N") & ".txt")
            Dim id = Partida(b, "G42", "A42")
            ' A second lot with agent A43 that the A42 filter must leave out, so filas has to come
            ' out as 1.
            Partida(b, "G42B", "A43")
            b.Sql("DELETE FROM ZE_EXPORT_CAB WHERE CODIGO='MVP'") : b.Sql("DELETE FROM ZE_EXPORT_SECC WHERE CODIGO='MVP'") : b.Sql("DELETE FROM ZE_EXPORT_OBJ WHERE CODIGO='MVP'")
            b.Sql("INSERT INTO ZE_EXPORT_CAB (CODIGO, NOMBRE, ARCHIVO, REEMPLAZAR) VALUES ('MVP', 'Partidas', '" & archivo & "', '1')")
            ' The section takes C.Guia and C.Comercial from MV_Partidas joined by ';', so the G42
            ' lot exports as GUIA-G42;A42.
            b.Sql("INSERT INTO ZE_EXPORT_SECC (CODIGO, SECCION, ORDEN, NOMBRE, TIPO, SALTO_LINEA, CAMPOS1, TABLAS, ORDENACION, TIPO_DATOS, SEPARADOR_CAMPOS) VALUES ('MVP', 1, 1, 'L', 'N', '1', 'C.Guia,C.Comercial', 'MV_Partidas C', 'C.Id', 'L', ';')")
            b.Sql("INSERT INTO ZE_EXPORT_OBJ (CODIGO, SECCION, OBJETO, ORDEN, TIPO, VALOR) VALUES ('MVP', 1, 1, 1, 'C', 'Guia')")
            b.Sql("INSERT INTO ZE_EXPORT_OBJ (CODIGO, SECCION, OBJETO, ORDEN, TIPO, VALOR) VALUES ('MVP', 1, 2, 2, 'C', 'Comercial')")
            ' Set inside the modal script and read after PantallaLista returns, so -1 would mean
            ' the script never ran.
            Dim filas = -1
            Dim idElem = "", elementos = ""
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    DirectCast(Base027.Ctl(lista, "TComercial"), TextBox).Text = "A42"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Dim v = DirectCast(DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
                    filas = v.RowCount
                    ' Instrucción SQL shows the current filter's SQL as a message, which is where
                    ' the assertion finds C.Comercial='A42'.
                    Base027.Clic(Base027.Ctl(lista, "InstruccionSqlMenuItem"))
                    Base027.Clic(Base027.Ctl(lista, "BComercial"))
                    Base027.Pausa()
                    ' Generating twice over all selected rows checks that the second run makes no
                    ' new element. The IdElem read after the first pass must still be on the line,
                    ' and ELEM_RECEPCION must hold exactly one row for it.
                    For vez = 1 To 2
                        v.SelectAll()
                        Base027.Clic(Base027.Ctl(lista, "SeleccionGenerarAlmacenMenuItem"))
                        Base027.Pausa()
                        If vez = 1 Then idElem = b.Valor("SELECT COALESCE(IdElem, '') FROM MV_PartidasLin WHERE Id=" & id)
                    Next
                    elementos = b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE ID='" & idElem & "'")
                    ' Registers MVP as the answer before the menu item asks for the template.
                    Responder(b, "MVP")
                    Base027.Clic(Base027.Ctl(lista, "GenerarArchivoDeTextoMenuItem"))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            ' The dialogs seen are put into the failure message so a failure shows what the
            ' screens said.
            Assert.True(1 = filas, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("C.Comercial='A42'"))
            Assert.True(b.Dialogos.Vistos.Any(Function(x) x.StartsWith("Seleccione agente")), String.Join(" / ", b.Dialogos.Vistos))
            Assert.True("" <> idElem, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(idElem, b.Valor("SELECT IdElem FROM MV_PartidasLin WHERE Id=" & id))
            Assert.Equal("1", elementos)
            Assert.Equal("GUIA-G42;A42", IO.File.ReadAllText(archivo).Trim)
            IO.File.Delete(archivo)
        End Using
    End Sub

    ' Actual > Borrar liquidaciones de compra deletes the purchase invoice of the lot (with the
    ' administrator's code) and lifts its settlement mark; a lot with none says so.
    <Fact>
    Public Sub Partidas_BorrarLiquidacionDeCompra()
        Using b As New Base027
            LorvaRa.ModInicio.IniciarPrograma({})
            Dim id = Partida(b, "G44")
            ' A second lot of the same farmer with no purchase invoice. It is handled first in the
            ' loop, so its "no invoice" message appears before the real invoice is deleted.
            Dim sin = Partida(b, "G44")
            b.Sql("DELETE FROM TB_CABFACTC WHERE COD_FACTURA='FC-G44'")
            b.Sql("INSERT INTO TB_CABFACTC (COD_FACTURA, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO, COD_TERCERO) VALUES ('FC-G44', 'EMP1', '01', '" & Today.Year & "', 'LC', 44, 'G44')")
            b.Sql("UPDATE MV_Partidas SET FraCCanales='FC-G44', FechaLiquidacionC='" & Today.ToString("yyyy-MM-dd") & "' WHERE Id=" & id)
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='CodigoBorrado'")
            ' 4711 is set as the administrator's code. Responder types the same value when the
            ' menu item asks for it.
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('CodigoBorrado', '4711', '*', '*', '*')")
            ' Yes answers the confirmation questions the deletion raises.
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "G44"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Dim v = DirectCast(DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
                    For Each lote In {sin, id}
                        ' Focuses the row whose Id cell matches the lot, since the test does not
                        ' fix the grid's order. First throws if the lot is not listed.
                        v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetRowCellValue(i, "Id").ToString = lote)
                        ' Registered again on each pass so that each lot's prompt for the code
                        ' gets 4711.
                        Responder(b, "4711")
                        Base027.Clic(Base027.Ctl(lista, "BorrarLiquidacionesDeCompraToolStripMenuItem"))
                        Base027.Pausa()
                    Next
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("no tiene factura de compra"))
            Assert.True("0" = b.Valor("SELECT COUNT(*) FROM TB_CABFACTC WHERE COD_FACTURA='FC-G44'"), String.Join(" / ", b.Dialogos.Vistos))
            ' COALESCE turns cleared NULL columns into -, so -|- means both the invoice reference
            ' and the settlement date were lifted.
            Assert.Equal("-|-", b.Valor("SELECT COALESCE(FraCCanales, '-') || '|' || COALESCE(FechaLiquidacionC, '-') FROM MV_Partidas WHERE Id=" & id))
        End Using
    End Sub

    ' FrmOperaciones (INICIAR:OPERACIONES): CYE > Seguimiento opens the production chart; Vacuno >
    ' Etiquetas de seguimiento en la línea asks the generic label of the run.
    <Fact>
    Public Sub Operaciones_SeguimientoAbreElGraficoDeProduccion()
        Using b As New Base027
            Dim titulo = ""
            ' Records the chart window's title, then closes the window so the click can return.
            b.Dialogos.Acciones("FGraficoProduccion") = Sub(g)
                                                            titulo = g.Text
                                                            g.Close()
                                                        End Sub
            Dim op = b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core))
            Base027.Clic(Base027.Ctl(op, "BCyeSeguimiento"))
            Base027.Pausa()
            ' No script is registered for the label chooser, so its prompt is only recorded, and
            ' the assertion checks it as Seleccione etiqueta.
            Base027.Clic(Base027.Ctl(op, "BMatVEti"))
            Base027.Pausa()
            op.Close()
            Assert.Equal("Gráfico de producción", titulo)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.StartsWith("Seleccione etiqueta"))
        End Using
    End Sub

    ' Despiece's "Trazabilidad por animal" option shows the two buttons of that mode (grouping in
    ' boxes, assigning weight), which open their screens; cleared, it hides them.
    <Fact>
    Public Sub Operaciones_TrazabilidadPorAnimalMuestraSusBotones()
        Using b As New Base027
            Dim vistas As New List(Of String)
            b.Dialogos.Acciones("FOpAsignaPeso") = Sub(x)
                                                       vistas.Add(x.GetType().Name)
                                                       x.Close()
                                                   End Sub
            Dim op = DirectCast(b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core)), StrTrazabilidad.FrmOperaciones)
            op.XtraTabC.SelectedTabPage = op.XtraTabPageDespiece
            op.ChDesPZ.Checked = True
            ' Unchecked first so that setting it to True is a real change and runs the option's
            ' handler, whatever the initial state.
            op.ChDesTrazaPorAnimal.Checked = False
            Assert.False(op.BDespieceAsignarPeso.Visible)
            op.ChDesTrazaPorAnimal.Checked = True
            Assert.True(op.BDespieceAsignarPeso.Visible)
            Base027.Clic(op.BDespieceAsignarPeso)
            Base027.Pausa()
            op.Close()
            ' Only the assign-weight screen is scripted, so it is the single entry recorded.
            Assert.Equal({"FOpAsignaPeso"}, vistas)
        End Using
    End Sub

    ' A new pallet's gross weight: a click on the "Nº cajas" title asks the number of boxes and
    ' puts their tare (the runtime join of __ControlTaras).
    <Fact>
    Public Sub PesoBrutoPalet_ClicEnNumeroDeCajasPideLasCajas()
        Using b As New Base027
            Dim vistos = ""
            b.Dialogos.Acciones("XF_PesoBrutoPalet") =
                Sub(x)
                    ' A tare of 1.5 per box with 4 boxes gives a total tare of 6.0, which the
                    ' assertion formats with the company's weight format.
                    DirectCast(Base027.Ctl(x, "TTaraCaja"), Control).Text = CStr(1.5)
                    Responder(b, "4")
                    Evento(DirectCast(Base027.Ctl(x, "LNumeroCajas"), Control), "OnClick")
                    Base027.Pausa()
                    vistos = DirectCast(Base027.Ctl(x, "TNumCajas"), Control).Text & "|" & DirectCast(Base027.Ctl(x, "TTaraCajas"), Control).Text
                    x.Close()
                End Sub
            ' Opens the new single-lot pallet screen. The XF_PesoBrutoPalet script runs while that
            ' screen is shown.
            b.ST.Core.Empresa.ProduccionAgrupaciones.WinPantallaNuevoPaletMonolote()
            Assert.Equal("4|" & Format(6.0, b.ST.Core.FormatoPeso), vistos)
        End Using
    End Sub

End Class
