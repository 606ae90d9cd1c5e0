' Builds a plain-text listing of order lines to prepare in the list box L1, then lets the user
' copy, print or preview it. RellenaLista reads every filter box, appends one SQL condition per
' filled filter, runs the query through _Sesion.Db and walks the rows, which are sorted by
' article, grouping them into per-article blocks. The listing is rebuilt by F5, the fill button,
' and the print and preview buttons; Imprimir only prints whatever L1 holds at that moment. The
' Load handler must run first, because it wires the key helpers, sets the default dates and fills
' CoPorcionado with the entries that RellenaLista relies on.
Imports StrExtensiones.Extensiones
Namespace StrTrazabilidad
Public Class FAlbVArticulosPedidos
    ''' <summary>
    ''' Set to the complete SQL text just before each query runs in RellenaLista.
    ''' </summary>
    Dim _UltimaSql As String
    ''' <summary>
    ''' Created in Load and used there to make every control of the form select its text on Enter.
    ''' </summary>
    Dim _Eventos As SW.Form.__Eventos

    ''' <summary>
    ''' F5 rebuilds the listing; any exception raised here is swallowed without a message.
    ''' </summary>
    Private Sub FAlbVArticulosPedidos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLista()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The order of the CoPorcionado entries added here must match the Select Case in RellenaLista.
    ''' </summary>
    Private Sub FAlbVArticulosPedidos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            _Eventos = New SW.Form.__Eventos

            ' F12 opens a picker on each filter box, as an alternative to the buttons beside them.
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaPedidoDesde)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaPedidoHasta)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaEntregaDesde)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaEntregaHasta)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFamilia)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TArticulo)
            StrT.Datos.Articulos.menuContextual(TArticulo)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipo)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTercero)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCentro)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TAgente)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TRutas)
            ' The four planned-date boxes get arrow-key date stepping from this helper; the order
            ' and delivery date boxes get it from TFechaPedidoDesde_KeyDown instead.
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TCierrePrevIni)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TCierrePrevFin)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TPreparacionPrevIni)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TPreparacionPrevFin)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCierrePrevIni)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCierrePrevFin)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TPreparacionPrevIni)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TPreparacionPrevFin)

            _Eventos.Enter_SelectAll(Me)

            ' Both delivery limits start on the same date, so the first refresh lists only that
            ' day's deliveries.
            TFechaEntregaDesde.Text = Format(_ST.Core.Fecha, "d")
            TFechaEntregaHasta.Text = Format(_ST.Core.Fecha, "d")

            TTipo.Text = _ST.Empresa.TipoClienteDefecto()

            ' Index 0 (blank) means no filter, 1 keeps only portioned articles and 2 keeps the
            ' rest.
            CoPorcionado.Items.Add("")
            CoPorcionado.Items.Add("Porcionado")
            CoPorcionado.Items.Add("No porcionado")
            CoPorcionado.SelectedIndex = 0

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all four order and delivery date boxes, passing the key on to the shared
    ''' arrow-date helper.
    ''' </summary>
    Private Sub TFechaPedidoDesde_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFechaPedidoDesde.KeyDown, TFechaPedidoHasta.KeyDown, TFechaEntregaDesde.KeyDown, TFechaEntregaHasta.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub
    Private Sub BFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFamilia.Click
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")

    End Sub
    Private Sub BArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BArticulo.Click
        StrT.Datos.Articulos.Seleccionar(TArticulo, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub
    Private Sub TSB_Cerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
    Private Sub BFechaPedidoDesde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaPedidoDesde.Click
        SW.Util.MostrarCalendario(TFechaPedidoDesde, "")
    End Sub
    Private Sub BFechaPedidoHasta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaPedidoHasta.Click
        SW.Util.MostrarCalendario(TFechaPedidoHasta, "")
    End Sub
    Private Sub BFechaEntregaDesde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaEntregaDesde.Click
        SW.Util.MostrarCalendario(TFechaEntregaDesde, "")
    End Sub
    Private Sub BFechaEntregaHasta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaEntregaHasta.Click
        SW.Util.MostrarCalendario(TFechaEntregaHasta, "")
    End Sub
    Private Sub BCierrePrevIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCierrePrevIni.Click
        SW.Util.MostrarCalendario(TCierrePrevIni, "")
    End Sub
    Private Sub BCierrePrevFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCierrePrevFin.Click
        SW.Util.MostrarCalendario(TCierrePrevFin, "")
    End Sub
    Private Sub BPreparacionPrevIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPreparacionPrevIni.Click
        SW.Util.MostrarCalendario(TPreparacionPrevIni, "")
    End Sub
    Private Sub BPreparacionPrevFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPreparacionPrevFin.Click
        SW.Util.MostrarCalendario(TPreparacionPrevFin, "")
    End Sub
    Private Sub BAgente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgente.Click
        _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente, True)
    End Sub
    Private Sub BRutas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRutas.Click
        _ST.Core.Empresa.Rutas.WinPantallaSeleccionar(TRutas, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub BTipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipo.Click
        ' Writes the chosen client type code into TTipo, which RellenaLista also passes to the
        ' centre picker and to the TIPO_TERCERO filter.
        _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipo, True, "C", Nothing)

    End Sub
    Private Sub BTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTercero.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub
    ''' <summary>
    ''' Opens the centre picker for the customer in TTercero, limited by the client type in TTipo.
    ''' </summary>
    Private Sub BCentro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCentro.Click
        Try
            Dim cTer = TTercero.Text

            ' Any non-empty customer text passes this test, because text containing ';' is never
            ' empty; an empty box shows a message instead of the picker.
            If cTer <> "" Or InStr(cTer, ";") > 0 Then
                _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(TCentro,
                       cTer,
                       TTipo.Text,
                       0, True, True,
                       "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
            Else
                SW.Util.DarMensaje("Seleccione cliente")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try


    End Sub
    ''' <summary>
    ''' The observations and centre options only matter in the per-customer layout, so they are
    ''' visible only while that layout is chosen.
    ''' </summary>
    Private Sub ChCliente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChCliente.CheckedChanged
        Try
            ChObs.Visible = ChCliente.Checked
            ChCentro.Visible = ChCliente.Checked
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Centre selection is enabled only for exactly one customer code. With a ';'-separated list or
    ''' an empty box it is disabled, and RellenaLista then ignores any centre text left in TCentro.
    ''' </summary>
    Private Sub TTercero_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTercero.TextChanged
        Try
            If TTercero.Text <> "" And InStr(TTercero.Text, ";") = 0 Then
                BCentro.Enabled = True
                TCentro.Enabled = True
            Else
                BCentro.Enabled = False
                TCentro.Enabled = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        SW.Form.Control.List.CopiaListado(L1)
    End Sub


    Private Sub TSB_Rellenar_Click(sender As Object, e As EventArgs) Handles TSB_Rellenar.Click
        RellenaLista()

    End Sub
    ''' <summary>
    ''' Rebuilds L1 from the current filters and returns True. On an exception it shows the error
    ''' and returns False, leaving L1 partly filled. The wait cursor is restored in Finally in both
    ''' cases.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try
            Dim nFila = 0
            Dim s = ""
            Cursor.Current = Cursors.WaitCursor
            L1.Items.Clear()
            L1.Items.Add("—————————————————————————————")
            L1.Items.Add("LISTADO DE PEDIDOS A PREPARAR")
            L1.Items.Add("—————————————————————————————")
            L1.Items.Add("")
            If OTipo_0.Checked Then
                L1.Items.Add("Todos los pedidos, incluso los ya preparados")
            ElseIf OTipo_1.Checked Then
                ' The time is shown in pending mode because the pending set depends on the state
                ' of the lines when the query runs.
                L1.Items.Add("Sólo líneas de pedido pendientes de preparar." + "   Hora: " + Format(Now, "G"))
            End If

            ' Code below reads these columns by position: 0 article, 1 name, 2 delivery date, 3
            ' customer code, 4 customer name, 5 centre name, 6 units, 7 weight, 8 description
            ' (shown as observations), 9 status. COD_CENTRO is read by name.
            Dim txt = "SELECT L.COD_ARTICULO,A.NOMBRE,C.FECHA_ENTREGA,C.COD_TERCERO,C.NOMBRE_TERCERO,C.NOMBRE_CENTRO,L.UDS,L.PESO,L.DESCRIPCION,L.ESTADO,C.COD_CENTRO "
            ' The header and line tables are joined on COD_PEDIDO; their table names come from
            ' _ST.Core.Empresa.Docs.
            txt += "FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " AS L,ARTICULOS AS A "
            txt += "WHERE L.COD_ARTICULO=A.COD_ARTICULO AND L.COD_PEDIDO=C.COD_PEDIDO "

            txt += " AND C.FECHA_ANULACION IS NULL "
            txt += _Sesion.Db.SQL.CondicionFechas("C.FECHA_ENTREGA", TFechaEntregaDesde.Text, TFechaEntregaHasta.Text, True, False)
            txt += _Sesion.Db.SQL.CondicionFechas("C.FECHA_PEDIDO", TFechaPedidoDesde.Text, TFechaPedidoHasta.Text, True, False)
            ' COALESCE lets headers without a planned close or preparation date be filtered by
            ' their delivery date instead.
            txt += _Sesion.Db.SQL.CondicionFechas("COALESCE(C.CierrePrev,C.FECHA_ENTREGA)", TCierrePrevIni.Text, TCierrePrevFin.Text, True, False)
            txt += _Sesion.Db.SQL.CondicionFechas("COALESCE(C.PreparacionPrev,C.FECHA_ENTREGA)", TPreparacionPrevIni.Text, TPreparacionPrevFin.Text, True, False)

            ' The ';' separator lets one box hold several codes for the same column.
            If TFamilia.Text <> "" Then
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", TFamilia.Text, False, False, ";")
            End If
            If TCadena.Text <> "" Then
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_CADENA", TCadena.Text, False, False, ";")
            End If
            If TLineaProduccion.Text <> "" Then
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("A", "LINEA_PR", TLineaProduccion.Text, False, False, ";")
            End If
            Select Case CoPorcionado.SelectedIndex
                Case 0
                Case 1
                    txt += " AND A.CH_PORCIONADO=1 "
                Case 2
                    ' A NULL flag counts as not portioned.
                    txt += " AND (A.CH_PORCIONADO=0 OR A.CH_PORCIONADO IS NULL) "
            End Select

            ' This check only controls the header line and a warning. The date condition was
            ' already built from the same text above, and the query still runs after the message.
            If IsDate(TFechaEntregaDesde.Text) Then
                L1.Items.Add("Fecha entrega inicial = " + Format(CDate(TFechaEntregaDesde.Text), "dd/MM/yyyy dddd"))
            Else
                If TFechaEntregaDesde.Text <> "" Then
                    MsgBox("Fecha inicial incorrecta")
                    TFechaEntregaDesde.Focus()
                End If
            End If
            If IsDate(TFechaEntregaHasta.Text) Then
                L1.Items.Add("Fecha entrega final   = " + Format(CDate(TFechaEntregaHasta.Text), "dd/MM/yyyy dddd"))
            Else
                If TFechaEntregaHasta.Text <> "" Then
                    MsgBox("Fecha final incorrecta")
                    TFechaEntregaHasta.Focus()
                End If
            End If
            ' Each filled filter adds both a header line that describes it and a matching SQL
            ' condition.
            If TArticulo.Text <> "" Then
                L1.Items.Add("Artículos:      " + TArticulo.Text)
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("L", "COD_ARTICULO", TArticulo.Text, False, False, ";")
            End If
            If TRutas.Text <> "" Then
                L1.Items.Add("Ruta:           " + TRutas.Text)
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_RUTA", TRutas.Text, False, False, ";")
            End If
            If TAgente.Text <> "" Then
                L1.Items.Add("Agente:         " + TAgente.Text)
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "AGENTE", TAgente.Text, False, False, ";")
            End If
            If TTipo.Text <> "" Then
                L1.Items.Add("Tipo de cliente:" + TTipo.Text)
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TTipo.Text, False, False, ";")
            End If
            If TEstado.Text <> "" Then
                L1.Items.Add("Estado:         " + TEstado.Text)
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("L", "ESTADO", TEstado.Text, False, False, ";")
            End If
            Dim xNomTer = ""
            If TTercero.Text <> "" Then
                ' The customer name is looked up only for a single code; for a ';' list the header
                ' shows just the codes.
                If InStr(TTercero.Text, ";") = 0 Then
                    xNomTer = _ST.Core.Empresa.Terceros.DimeNombre(TTercero.Text)
                End If
                L1.Items.Add("Cliente:        " + TTercero.Text + "  " + xNomTer)
                txt += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TTercero.Text, False, False, ";")
                ' The centre filter applies only while TCentro is enabled, which means a single
                ' customer.
                If TCentro.Enabled And TCentro.Text <> "" Then
                    L1.Items.Add("Centro:        " + TCentro.Text)
                    txt += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_CENTRO", TCentro.Text, False, False, ";")
                End If
            End If


            If OTipo_1.Checked Then
                ' Pending mode keeps lines with no ID_PT, or with zero real units and zero real
                ' kilos, on headers that are not closed.
                txt += " AND (L.ID_PT IS NULL OR (L.UD_REAL=0 AND L.KG_REAL=0)) AND C.FECHA_CIERRE IS NULL "
            End If

            Dim Raya = ""
            Dim Titulos = ""
            ' Per-customer layout: 38 characters of article, an 11-character date, an 8-character
            ' code and a 30-character customer, so the units column starts after 87 characters.
            ' When observations are not on their own line, a 10-character column is added at the
            ' end.
            If ChCliente.Checked Then
                Raya = "————————————————————————————————————— —————————— —————————————————————————————————————— ——————— ———————"
                Titulos = "ARTICULOS                             FECHA ENT. CODIGO  CLIENTE                            UDS    PESO"
                If ChObs.Checked Then
                Else
                    Raya += " ——————————"
                    Titulos += "  Observ."
                End If
                L1.Items.Add(Raya)
                L1.Items.Add(Titulos)
                L1.Items.Add(Raya)
            Else
                ' Summary layout: one line per article, holding the line count (NºPed.), total
                ' units and total weight.
                L1.Items.Add("————————————————————————————————————————————————————————— ————————— ————————————— ———————————")
                L1.Items.Add("ARTICULOS                                                  NºPed.            UDS        PESO")
                L1.Items.Add("————————————————————————————————————————————————————————— ————————— ————————————— ———————————")
            End If

            ' The article-then-customer order is what the loop relies on: each article's rows
            ' arrive together, so a change of code closes the previous block.
            txt += "ORDER BY L.COD_ARTICULO,C.COD_TERCERO"
            _UltimaSql = txt
            ' These values carry over between rows: the previous article, and for the current
            ' article its row count nFila and its unit and weight totals.
            Dim oldArticulo = ""
            Dim oldDescArti = ""
            Dim nUnidades As Double
            Dim nPeso As Double

            Dim tbl = _Sesion.Db.DataTable(txt, Nothing, "Table", False)
            ' With no rows the loop is skipped, but the closing block after it still runs; in
            ' summary mode it writes one line with a blank article and zero totals.
            If tbl Is Nothing OrElse tbl.Rows.Count = 0 Then
            Else
                For Each r As DataRow In tbl.Rows
                    Dim cArti = r(0).ToString
                    Dim cDescArti = r(1).ToString
                    ' Articles are compared ignoring case. A new article first closes the previous
                    ' block and then starts a new one.
                    If UCase(oldArticulo) <> UCase(cArti) Then
                        ' Final anterior
                        If ChCliente.Checked Then
                            ' Totals are printed under a block only if it had more than one line.
                            ' A single line already shows its own units and weight.
                            If nFila > 1 Then
                                L1.Items.Add(Space(87) + " ——————— ———————")
                                L1.Items.Add(Space(87) + STR_PonEspacios(Format(nUnidades, ""), 8, True, False) + STR_PonEspacios(Format(nPeso, ""), 8, True, False))
                            End If
                            L1.Items.Add(New String("—"c, 113))
                            s = STR_PonEspacios(cArti, 8, False, False)
                            s = s + STR_PonEspacios(cDescArti, 30, False, False)
                            ' The prefix is cut to 38 characters so the date column always starts
                            ' at the same position.
                            If Len(s) > 38 Then s = s.Substring(0, 38)
                        Else
                            If nFila > 0 Then
                                L1.Items.Add(STR_PonEspacios(oldArticulo, 8, False, False) + STR_PonEspacios(oldDescArti, 50, False, False) +
                                 STR_PonEspacios(Format(nFila, ""), 8, True, False) + "  " +
                                 STR_PonEspacios(Format(nUnidades, ""), 12, True, False) +
                                 STR_PonEspacios(Format(nPeso, ""), 12, True, False))

                                ' A VB local declared inside the loop without an initializer keeps
                                ' its value between iterations. A 93-dash separator therefore
                                ' follows every third summary line, for example after the 3rd, 6th
                                ' and 9th.
                                Dim viejaFila As Integer
                                viejaFila += 1
                                If viejaFila >= 3 Then
                                    L1.Items.Add(New String("—"c, 93))
                                    viejaFila = 0
                                End If
                            End If
                        End If
                        ' nFila restarts at 1 because the current row is the block's first line.
                        nFila = 1
                        nUnidades = 0
                        nPeso = 0
                    Else
                        ' Rows after the first in a block get a blank 38-character prefix, so the
                        ' article is printed once per block.
                        s = Space(8)
                        s = s + Space(30)
                        nFila += 1
                    End If

                    oldArticulo = cArti
                    oldDescArti = cDescArti

                    ' Totals add up in both layouts; only the summary layout prints them once per
                    ' article.
                    nUnidades += _Sesion.Db.A_Double(r(6))
                    nPeso += _Sesion.Db.A_Double(r(7))

                    If ChCliente.Checked Then
                        If IsDate(r(2)) Then s = s + STR_PonEspacios(Format(r(2), "d"), 11, False, False) 'FECHA ENTREGA
                        s += STR_PonEspacios(r(3).ToString, 8, False, False)   'CODIGO  
                        s += STR_PonEspacios(r(4).ToString, 30, False, False)  'CLIENTE 

                        ' Cut to 87 characters so the units and weight columns line up with the
                        ' Space(87) total lines.
                        If Len(s) > 87 Then s = s.Substring(0, 87)

                        s += STR_PonEspacios(r(6).ToString, 8, True, False)
                        s += STR_PonEspacios(r(7).ToString, 8, True, False)
                        ' Column 9 holds the line status, printed in 2 characters.
                        s += " " + STR_PonEspacios(r(9).ToString, 2, False, False)
                        Dim cObs = r(8).ToString.Trim
                        If ChObs.Checked Then
                        Else
                            s += " " + STR_PonEspacios(cObs, 10, False, False)
                        End If

                        If ChCentro.Checked Then
                            ' When the centre name is present and differs from the customer name,
                            ' the customer line goes out first. s then becomes a centre line
                            ' indented 57 characters (38 + 11 + 8), which puts "code-name" under
                            ' the customer column.
                            If r(5).ToString <> "" And r(5).ToString <> r(4).ToString Then
                                L1.Items.Add(s)
                                s = Space(57) + STR_PonEspacios(r("COD_CENTRO").ToString + "-" + r(5).ToString, 30, False, False)
                            End If
                        End If

                        L1.Items.Add(s)
                        ' With ChObs checked, a non-empty observation gets its own indented line
                        ' instead of a column.
                        If ChObs.Checked And cObs <> "" Then
                            L1.Items.Add("       Obs.(" + cObs + ")")
                        End If
                    End If
                Next
            End If
            ' Closes the last block, which no article change follows: totals in the per-customer
            ' layout when it had more than one line, or the final article line in the summary
            ' layout.
            If nFila > 1 And ChCliente.Checked Then
                L1.Items.Add(Space(87) + " ——————— ———————")
                L1.Items.Add(Space(87) + STR_PonEspacios(Format(nUnidades, ""), 8, True, False) + STR_PonEspacios(Format(nPeso, ""), 8, True, False))
            Else
                If ChCliente.CheckState = CheckState.Unchecked Then

                    L1.Items.Add(STR_PonEspacios(oldArticulo, 8, False, False) + STR_PonEspacios(oldDescArti, 50, False, False) +
                         STR_PonEspacios(Format(nFila, ""), 8, True, False) + "  " +
                         STR_PonEspacios(Format(nUnidades, ""), 12, True, False) +
                         STR_PonEspacios(Format(nPeso, ""), 12, True, False))
                End If

            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' The list is rebuilt before printing, so the printout reflects the current filters even if L1
    ''' showed an older result.
    ''' </summary>
    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        RellenaLista()
        Imprimir(False)

    End Sub
    ''' <summary>
    ''' Sends each line of L1, shifted 4 spaces right, to a new StrPrint job in style "N".
    ''' VistaPrevia chooses between preview and printer. Returns the result of IniciaImpresion, or
    ''' False after showing an error.
    ''' </summary>
    Private Function Imprimir(ByVal VistaPrevia As Boolean) As Boolean
        Try
            Dim Pr As New StrPrint.StrPrint
            If VistaPrevia Then
                Pr.IniciarVistaPrevia(Nothing)
            Else
                Pr.IniciarImpresora(Nothing)
            End If
            For Each s As String In L1.Items
                Pr.DibujaTexto("N", Space(4) + s, Nothing, 0, Nothing, 0)
            Next
            Return Pr.IniciaImpresion("")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            ' Leaving here returns the default False.
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Same sequence as printing, but the job opens as a preview.
    ''' </summary>
    Private Sub TSB_VistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_VistaPrevia.Click
        RellenaLista()
        Imprimir(True)

    End Sub
End Class
End Namespace
