' Keeps the article code box, the article list and the running totals of a weighing form in step,
' and loads each article's settings for the next weighing. A code typed by hand fires
' TCodArticulo_TextChanged, which restarts TimerArticulo. A code pushed in by CambiarCodArticulo,
' from a list selection or the F5 picker, sets _anularTimer so that CambiarArticuloManual runs at
' once. CambiarArticuloManual loads the article's name, status, units per box, part line, label
' and destination. After each weighing IncrementaTotales adds the units and weight to the
' article's list row and to the overall, per-article, box and palet labels. The flags _anularTimer
' and _CambiandoArticuloManualmente, and _UltimoArticulo, are shared between these methods.
Imports SW.Core
Imports SW.Util
Imports StrExtensiones
Imports PelveDor.Gadget
Imports StrProduccion.StrP
Imports CalriRia.StrTz
Imports StrTrazabilidad.StrT
Namespace StrTrazabilidad
Partial Friend Class FOpPesaje
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Records one weighing of codArticulo: finds or creates its list row, adds the units and net
    ''' weight to that row's columns for the current operation, then refreshes the overall,
    ''' per-article, box and palet labels. Returns False when the code is empty or an exception is
    ''' shown, and True otherwise.
    ''' </summary>
    Private Function IncrementaTotales(ByVal codArticulo As String, ByVal uds As Double, ByVal PesoNeto As Double) As Boolean
        Try
            ' An empty code counts nothing, and every total label is left as it was.
            If codArticulo = "" Then Return False
            Dim YaEsta As Boolean
            Dim Item As ListViewItem = Nothing
            ' The selected row is checked first and compared case-insensitively. The scan below is
            ' case-sensitive, so a code in different case that is not selected gets a new row.
            If LVArticulos.SelectedItems.Count > 0 Then
                If LVArticulos.SelectedItems(0).Text.ToUpper = codArticulo.ToUpper Then
                    Item = LVArticulos.SelectedItems(0)
                    YaEsta = True
                End If
            End If
            If Not YaEsta Then
                ' Setting Selected raises SelectedIndexChanged, and its handler passes the row's
                ' code to CambiarCodArticulo, so the code box follows the row.
                For Each Item In LVArticulos.Items
                    If Item.Text = codArticulo Then
                        YaEsta = True
                        Item.Selected = True
                        Exit For
                    End If
                Next
            End If
            If Not YaEsta Then
                ' A new row gets one empty sub-item for each column after the first, so the
                ' indexed writes below find a cell. The list needs columns up to index 7 for PT
                ' and up to index 5 otherwise.
                Item = New ListViewItem(codArticulo)
                For i As Integer = 1 To LVArticulos.Columns.Count - 1
                    Item.SubItems.Add("")
                Next
                Item.SubItems(1).Text = _ST.Core.Empresa.Articulos.DimeNombre(codArticulo)
                YaEsta = True
                LVArticulos.Items.Add(Item)
            End If
            ' YaEsta is True here in every path, because a missing row has just been created.
            If YaEsta Then
                Select Case _Operacion
                    ' PT adds to columns 4 and 5, and when columns 2 and 3 hold targets, columns 6
                    ' and 7 get what is left. Example: target 100, done 40, weighing 10 units
                    ' gives 50 done and 50 left.
                    Case TiposOperacion.PT
                        Item.SubItems(4).Text = Format(Item.SubItems(4).Text.A_Double + uds, "")
                        Item.SubItems(5).Text = Format(Item.SubItems(5).Text.A_Double + PesoNeto, "")
                        If Item.SubItems(2).Text <> "" Then Item.SubItems(6).Text = Format(Item.SubItems(2).Text.A_Double - Item.SubItems(4).Text.A_Double, "")
                        If Item.SubItems(3).Text <> "" Then Item.SubItems(7).Text = Format(Item.SubItems(3).Text.A_Double - Item.SubItems(5).Text.A_Double, "")
                    Case TiposOperacion.Piezas, TiposOperacion.Recepcion
                        ' Without a sales order the units and weight go to columns 2 and 3. With
                        ' an order they go to columns 4 and 5, and columns 2 and 3 are not
                        ' touched.
                        If _CodPedidoVenta = "" Then
                            Item.SubItems(2).Text = Format(Item.SubItems(2).Text.A_Double + uds, "")
                            Item.SubItems(3).Text = Format(Item.SubItems(3).Text.A_Double + PesoNeto, "")
                        Else
                            Item.SubItems(4).Text = Format(Item.SubItems(4).Text.A_Double + uds, "")
                            Item.SubItems(5).Text = Format(Item.SubItems(5).Text.A_Double + PesoNeto, "")
                        End If
                End Select
            End If
            ' Each label's own text is the accumulator: it is read back with A_Double, increased
            ' and formatted again, so the format string decides how much precision is kept.
            LTotalPesadas.Text = Format(LTotalPesadas.Text.A_Double + 1, "")
            LTotalUd.Text = Format(LTotalUd.Text.A_Double + uds, "0.##")
            LTotalKg.Text = Format(LTotalKg.Text.A_Double + PesoNeto, _ST.Core.FormatoPeso)
            ' The per-article labels keep adding while the code box still shows the previous
            ' weighing's article; otherwise they restart from this weighing. Example: weighings of
            ' A, A, B show 2 pesadas, then 1.
            If TCodArticulo.Text = _UltimoArticulo Then
                LTotalArticuloPesadas.Text = Format(LTotalArticuloPesadas.Text.A_Double + 1, "")
                LTotalArticuloUd.Text = Format(LTotalArticuloUd.Text.A_Double + uds, "0.##")
                LTotalArticuloKg.Text = Format(LTotalArticuloKg.Text.A_Double + PesoNeto, _ST.Core.FormatoPeso)
            Else
                LTotalArticuloPesadas.Text = Format(1, "")
                LTotalArticuloUd.Text = Format(uds, "0.##")
                LTotalArticuloKg.Text = Format(PesoNeto, _ST.Core.FormatoPeso)
            End If
            _UltimoArticulo = codArticulo
            ' The display's gross weight is cleared so the next weighing starts from zero.
            Visor1.Logistica.PesoBrutoVisor = 0
            If YaEsta Then
            End If
            ' Box totals come from DimeTotalesAgrupacion, which fills the three variables by
            ' reference (True for a box, False for the palet below). A failed call shows "??"; a
            ' blank box code clears the labels.
            If LCodCaja.Text <> "" Then
                Dim NumPesadasCaja As Integer
                Dim UdsCaja As Double
                Dim PesoNetoCaja As Double
                If Elemento.DimeTotalesAgrupacion(LCodCaja.Text, True, NumPesadasCaja, UdsCaja, PesoNetoCaja) Then
                    LTotalCajaPesadas.Text = NumPesadasCaja.ToString
                    LTotalCajaUd.Text = Format(UdsCaja, "")
                    LTotalCajaKg.Text = Format(PesoNetoCaja, _ST.Core.FormatoPeso)
                Else
                    LTotalCajaPesadas.Text = "??"
                    LTotalCajaUd.Text = "??"
                    LTotalCajaKg.Text = "??"
                End If
            Else
                LTotalCajaPesadas.Text = ""
                LTotalCajaUd.Text = ""
                LTotalCajaKg.Text = ""

            End If
            If LCodPalet.Text <> "" Then
                Dim NumPesadasPalet As Integer
                Dim UdsPalet As Double
                Dim PesoNetoPalet As Double
                If Elemento.DimeTotalesAgrupacion(LCodPalet.Text, False, NumPesadasPalet, UdsPalet, PesoNetoPalet) Then
                    LTotalPaletPesadas.Text = NumPesadasPalet.ToString
                    LTotalPaletUd.Text = Format(UdsPalet, "")
                    LTotalPaletKg.Text = Format(PesoNetoPalet, _ST.Core.FormatoPeso)
                Else
                    LTotalPaletPesadas.Text = "??"
                    LTotalPaletUd.Text = "??"
                    LTotalPaletKg.Text = "??"
                End If
            Else
                LTotalPaletPesadas.Text = ""
                LTotalPaletUd.Text = ""
                LTotalPaletKg.Text = ""
            End If
            ' Puts the cursor back in the gross weight entry, ready for the next weighing.
            Visor1.Focus_txtPesoBrutoVisor()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
        Return False
    End Function


    Private Sub CoDestino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDestino.SelectedIndexChanged
        Try
            ' Each change starts from an empty combo in Simple style, so entries and style from
            ' the previous destination do not carry over. Only Ubicacion fills the list again.
            CoDetalleDestino.Items.Clear()
            CoDetalleDestino.DropDownStyle = ComboBoxStyle.Simple
            ' The combo index is cast straight to the enum, so the order of the combo's items must
            ' match the enum's values.
            Dim TipoDestino As TiposDestinoPesaje = CoDestino.SelectedIndex
            Select Case TipoDestino
                Case TiposDestinoPesaje.Ubicacion
                    LDetalleDestino.Text = "UBICACION"
                    ' With PT_TeclearUbicacion the user may type a location as well as pick one;
                    ' otherwise only listed locations can be chosen.
                    If _ST.Core.ParametroConfiguracion("PT_TeclearUbicacion").A_Boolean Then
                        CoDetalleDestino.DropDownStyle = ComboBoxStyle.DropDown
                    Else
                        CoDetalleDestino.DropDownStyle = ComboBoxStyle.DropDownList
                    End If
                    _ST.Core.Empresa.Ubicaciones.WinRellenaCombo(CoDetalleDestino, True, "{OmitirAnulados}", "{CampoNombre}", False, False, "", True, "")
                Case TiposDestinoPesaje.TipoTrans
                    LDetalleDestino.Text = "Tipo transf."
                Case TiposDestinoPesaje.PedidoVenta
                    LDetalleDestino.Text = "Pedido venta"
            End Select
            ' The tooltip shows the full destination text on the LLDestino label.
            ToolTip1.SetToolTip(LLDestino, CoDestino.Text)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FOpPesaje_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try
            ' Alt+F3 runs the address label handler directly, and only while its button is
            ' visible.
            If e.Alt Then
                Select Case e.KeyCode
                    Case Keys.F3

                        If BEtiDireccion.Visible = True Then
                            BEtiDireccion_Click(Nothing, Nothing)
                        End If
                End Select
            Else
                Select Case e.KeyCode
                    Case Keys.F1
                        TabControl2.SelectedTab = TabEtiqueta
                        StrEtiquetado1.MostrarPanel()
                    Case Keys.F2


                    Case Keys.F3


                    Case Keys.F4
                        SeleccionarLote()

                    Case Keys.F5
                        If TCodArticulo.Focused Then
                            ' A code with no name shown is one that did not resolve. F5 then opens
                            ' a picker over unblocked articles (FECHA_BLOQUEO IS NULL), sorted by
                            ' name and started from the typed text, and applies the choice through
                            ' CambiarCodArticulo.
                            If TCodArticulo.Text <> "" And LNombreArticulo.Text = "" Then
                                Dim itemseleccionado As String = _Sesion.Db.WPantalla_Seleccion("COD_ARTICULO,NOMBRE",
                                "ARTICULOS",
                                "FECHA_BLOQUEO IS NULL",
                                 "", "NOMBRE",
                                 "COD_ARTICULO,NOMBRE",
                                 TCodArticulo.Text, "SELECCIONE ARTICULO",
                                 False, 1, "~", ";", 0, 0, 2000, False)
                                CambiarCodArticulo(itemseleccionado)
                            Else

                                TCodArticulo.SelectAll()
                            End If
                        Else
                            ' Outside the code box, F5 only moves the focus there with the text
                            ' selected.
                            TCodArticulo.Focus()
                            TCodArticulo.SelectAll()
                        End If


                    Case Keys.F6
                        ' F6 switches between the tab pages: from the first page to the summary,
                        ' from any other page to the article page.
                        If XtraTabC.SelectedTabPageIndex = 0 Then
                            XtraTabC.SelectedTabPage = XtraTabPageResumen
                        Else
                            XtraTabC.SelectedTabPage = XtraTabPageArticulo
                        End If

                    Case Keys.F8
                        ' With a scale chosen, F8 reads its weight. Without one it focuses manual
                        ' entry: gross weight, or the package count if the gross weight field
                        ' cannot take focus.
                        If _ST.Core.Utilidades.Basculas.NumBasculaActual > 0 Then
                            ColocaPeso()
                        Else
                            If Not Visor1.Focus_txtPesoBrutoVisor() Then
                                Visor1.Focus_NumeroBultos()
                            End If
                        End If
                    Case Keys.F9
                        ' F9 goes through the save button's PerformClick rather than calling its
                        ' handler.
                        BGrabar.PerformClick()

                    Case Keys.F11
                        BCerrar_Click(Nothing, Nothing)
                    ' Escape closes the form directly, without the F11 close handler.
                    Case Keys.Escape
                        Close()
                    Case Keys.F7


                    Case Keys.F10

                End Select
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub LVArticulos_LostFocus(sender As Object, e As EventArgs) Handles LVArticulos.LostFocus
        Try
            ' When the list loses focus, the code box is set to the selected row's code; errors
            ' here are ignored without a message.
            Dim cod As String = SW.Form.Control.LV.SeleccionId(LVArticulos, False)
            CambiarCodArticulo(cod)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LVArticulos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LVArticulos.SelectedIndexChanged
        Try
            ' Every selection change pushes the selected row's code through CambiarCodArticulo,
            ' which loads that article at once.
            Dim cod As String = SW.Form.Control.LV.SeleccionId(LVArticulos, False)
            CambiarCodArticulo(cod)
            TCodArticulo.Refresh()
            If LVArticulos.SelectedItems.Count > 0 Then LVArticulos.EnsureVisible(LVArticulos.SelectedItems(0).Index)

            ' If a gross weight is already on the display, the next input is the package count;
            ' otherwise the cursor goes to the code box with its text selected for overtyping.
            If Visor1.PesoBrutoVisor <> 0 Then
                Visor1.Focus_NumeroBultos()
            Else
                TCodArticulo.Focus()
                TCodArticulo.Select()
                TCodArticulo.SelectAll()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Function ColocaUds() As Boolean
        Try
            If _Operacion = TiposOperacion.Recepcion Then

            Else
                If Visor1.Logistica.HayCajas Then

                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Selects the list row whose sub-item 4 holds the given part line. It clears every selection
    ''' first and stops at the first match. Returns True on a match, False when there is none or on
    ''' an error. Each selection change raises SelectedIndexChanged, so the code box follows.
    ''' </summary>
    Public Function SeleccionarLineaParte(ByVal LineaParte As Integer) As Boolean
        Try
            For Each Item As ListViewItem In LVArticulos.Items
                Item.Selected = False
            Next
            For Each Item As ListViewItem In LVArticulos.Items
                Dim LineaItemParte As Integer = Item.SubItems(4).Text.A_Integer
                If LineaItemParte = LineaParte Then
                    Item.Selected = True
                    Return True
                End If

            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Loads everything about the article now in TCodArticulo for the next weighing: name, status,
    ''' tare, units per box, part line, label and destination. It ends by setting
    ''' _CambiandoArticuloManualmente.
    ''' </summary>
    Private Function CambiarArticuloManual() As Boolean
        Try

            ' Static locals keep their values between calls. They hold the label code and
            ' destination that were in effect before a part line replaced them, so those can be
            ' put back when a later article's line has none.
            Static CodEti As String = ""
            Static DestinoPropuesto As String = ""
            LNombreArticulo.Text = ""
            TLineaAlbaran.Text = ""
            _HayCambioArticulo = True
            Dim codArticulo As String = TCodArticulo.Text
            Dim nombre As String = ""
            Dim TaraArticulo As Double
            ' Units per box restart at 0 on each call. A nonzero client value replaces it, then a
            ' nonzero PIEZAS_CAJA from the part line, so the part line wins.
            Visor1.Logistica.UnidadesCaja = 0
            If codArticulo <> "" Then
                Visor1.Logistica.CodArticulo = codArticulo
                Dim campos As Object() = _ST.Core.Empresa.Articulos.ValorCampos(codArticulo, "NOMBRE,ESTADO,RecDesglosar,Tara,PESO_MEDIO,UDS_CAJA,CH_PESO_FIJO,PESO_FIJO,TARA_BQTA", False)
                ' An unknown code leaves nombre empty, which skips the label logic at the end of
                ' the method.
                If campos Is Nothing Then
                    CoEstado.Visible = False
                    LEstadoArticulo.Text = ""
                Else


                    nombre = campos(0).ToString
                    TCodArticulo.Refresh()
                    LNombreArticulo.Text = nombre

                    Dim Estado As String = campos(1).ToString
                    ' An article with no fixed status shows the status combo so one can be chosen;
                    ' a fixed status is only displayed.
                    If Estado = "" Then
                        CoEstado.Visible = True

                    Else
                        LEstadoArticulo.Text = Estado
                        CoEstado.Visible = False
                    End If
                    If _Operacion = TiposOperacion.Recepcion Then
                        ' RecDesglosar is read as a number and turned into a Boolean. It is used
                        ' only on reception.
                        Dim Desglosar As Boolean = A_Boolean_O(SL.__DB.__A_Double(campos(2)))
                        ChDesglosar.Checked = Desglosar
                    End If
                    TaraArticulo = SL.__DB.__A_Double(campos(3))
                    If _CodCliente <> "" Then
                        Dim uds As Integer = StrTrazabilidad.StrT.Datos.Terceros.Articulos.UdsCaja(_CodCliente, codArticulo)
                        If uds <> 0 Then Visor1.Logistica.UnidadesCaja = uds
                    End If
                End If
                If Parte <> "" Then
                    If _Operacion = TiposOperacion.PT Or _Operacion = TiposOperacion.Piezas Then
                        Dim valorCampos As Object() = StrTrazabilidad.StrT.Doc.Partes.DimeValorCamposL(Parte, codArticulo, "PIEZAS_CAJA", True)
                        If valorCampos IsNot Nothing Then
                            If IsNumeric(valorCampos(0)) Then
                                If CInt(valorCampos(0)) <> 0 Then
                                    Visor1.Logistica.UnidadesCaja = CInt(valorCampos(0))
                                End If
                            End If
                        End If
                    End If
                End If

                ColocaUds()

                Select Case _Operacion
                    Case TiposOperacion.PT, TiposOperacion.Piezas
                        If Parte <> "" Then
                            ' The line picker only appears when _CambiandoArticuloManualmente is
                            ' True. CambiarCodArticulo clears that flag before pushing a code, so
                            ' codes set from the list or the F5 picker skip it.
                            If _CambiandoArticuloManualmente And nombre <> "" Then
                                Dim DtLineas As DataTable = _Sesion.Db.DataTable("SELECT Linea,COD_CAJAS Codigo,Articulo,TARA_CAJA Tara,Eti_Caja,DESTINO Ubica,Estado FROM TB_PARTES_PT WHERE PARTE=" & Parte.SQL_EntreComillas("'") & " AND COD_CAJAS=" & codArticulo.SQL_EntreComillas("'") & " ORDER BY LINEA", Nothing, "Table", False)
                                ' The picker opens only when the part has more than one line for
                                ' this article.
                                If DtLineas.Rows.Count > 1 Then
                                    Dim DtSeleccion As DataTable = DorraLor.XtraGridManager.MostrarGrid_Seleccion("Seleccione línea de parte", DtLineas.DataSet, False, "", "SelLineaParte", "PTSelParte", False, Nothing)
                                    If DtSeleccion IsNot Nothing Then
                                        If DtSeleccion.Rows.Count > 0 Then
                                            Dim LineaSeleccionada As Integer = SL.__DB.__A_Integer(DtSeleccion.Rows(0)(0))
                                            If LineaSeleccionada > 0 Then
                                                For Each Item As ListViewItem In LVArticulos.Items
                                                    ' The chosen row's first column is Linea, matched
                                                    ' against the line number stored in sub-item 4.
                                                    If Item.SubItems(4).Text.A_Integer = LineaSeleccionada Then
                                                        Item.Selected = True
                                                        Exit For

                                                    End If

                                                Next
                                            End If
                                        End If
                                    End If

                                End If
                            End If

                            Dim EAN As String = ""
                            Dim EtiCaja As String = ""
                            Dim Destino As String = ""
                            Dim Pesodesignado As Double = 0
                            Dim LineaParte As Integer = 0
                            ' The selected row's line is used only if DimeDatosLinea finds it and
                            ' reports this same article; otherwise the line number falls back to
                            ' 0.
                            If LVArticulos.SelectedItems.Count > 0 Then
                                If LVArticulos.SelectedItems(0).Text = codArticulo Then

                                    LineaParte = LVArticulos.SelectedItems(0).SubItems(4).Text.A_Integer
                                    If LineaParte > 0 Then
                                        Dim ArticuloLinea As String = ""
                                        If Not StrTrazabilidad.StrT.Operaciones.Partes.DimeDatosLinea(Parte, LineaParte, ArticuloLinea, EAN, Destino, Pesodesignado, EtiCaja) Then
                                            LineaParte = 0
                                        Else
                                            If ArticuloLinea <> codArticulo Then
                                                LineaParte = 0
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                            If LineaParte = 0 Then
                                ' With no usable selected line, DimeLinea finds one from the part
                                ' and article and fills the EAN, destination, designated weight
                                ' and box label.
                                LineaParte = StrTrazabilidad.StrT.Operaciones.Partes.DimeLinea(Parte, codArticulo, EAN, Destino, Pesodesignado, EtiCaja)
                            End If
                            Visor1.Logistica.LineaParte = LineaParte
                            If LineaParte > 0 Then
                                Select Case _Operacion

                                    ' In PT the line's designated weight becomes the tare; in
                                    ' Piezas the line's box label replaces the EAN as the label to
                                    ' use.
                                    Case TiposOperacion.PT
                                        TaraArticulo = Pesodesignado
                                    Case TiposOperacion.Piezas
                                        EAN = EtiCaja

                                End Select
                                ' The first time a line supplies a label, the current one is saved
                                ' in CodEti. A later line without a label puts CodEti back. CodEti
                                ' is never cleared, so it keeps the first saved code.
                                If EAN <> "" Then
                                    If CodEti = "" Then
                                        CodEti = StrEtiquetado1.CodigoEtiqueta
                                    End If
                                    StrEtiquetado1.CodigoEtiqueta = EAN
                                Else
                                    If CodEti <> "" And CodEti <> StrEtiquetado1.CodigoEtiqueta Then
                                        StrEtiquetado1.CodigoEtiqueta = CodEti
                                    End If
                                End If
                                ' Destination works the same way: the first override saves the
                                ' combo text in DestinoPropuesto, and lines without a destination
                                ' put it back.
                                If Destino <> "" Then
                                    If DestinoPropuesto = "" Then
                                        DestinoPropuesto = CoDetalleDestino.Text
                                        DestinoPropuesto = SL.Datos.VCad(DestinoPropuesto, "")
                                    End If


                                    SW.Form.Control.Combo.Situar(CoDetalleDestino, Destino)
                                Else
                                    If DestinoPropuesto <> "" And DestinoPropuesto <> CoDetalleDestino.Text Then
                                        SW.Form.Control.Combo.Situar(CoDetalleDestino, DestinoPropuesto)
                                    End If
                                End If

                            End If
                        End If
                End Select
                If Visor1.Logistica.EsPesoFijo Then

                Else

                End If

            End If
            If nombre <> "" Then
                Select Case _Operacion
                    Case TiposOperacion.PT, TiposOperacion.Piezas
                        Dim ProgCod As String = StrEtiquetado1.CodigoEtiqueta
                        ' With EtiPredArticuloFija set and an article label defined, that label is
                        ' applied and the label control is disabled. It is not applied over
                        ' "{Articulo}" or over the same code.
                        If _ST.Core.ParametroConfiguracion("EtiPredArticuloFija").A_Boolean Then
                            StrEtiquetado1.Enabled = True
                            Dim CodEtiArticulo As String = _ST.Core.Empresa.Articulos.ValorCampo(codArticulo, "ETIQUETA", False).ToString
                            If CodEtiArticulo <> "" Then
                                If ProgCod = "{Articulo}" Or ProgCod = CodEtiArticulo Then

                                Else
                                    StrEtiquetado1.CodigoEtiqueta = CodEtiArticulo
                                End If
                                StrEtiquetado1.Enabled = False
                            End If
                        End If
                        ' ProgCod is the label code from before the change above, so "{Articulo}"
                        ' there still sets the label parameters.
                        If ProgCod = "{Articulo}" Then
                            ColocarParametrosEtiqueta()
                        End If
                End Select
            End If

            _CambiandoArticuloManualmente = True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Shows codArticulo in the code box and selects its list rows. A blank code clears the
    ''' selection. Returns True, or False after showing an error.
    ''' </summary>
    Public Function CambiarCodArticulo(ByVal codArticulo As String) As Boolean
        Try
            ' Clearing the flag marks this change as coming from code, which keeps the part line
            ' picker in CambiarArticuloManual from opening.
            _CambiandoArticuloManualmente = False

            ' Nothing is done when the code is already shown, resolved and selected. This stops
            ' the loop where selecting rows below raises SelectedIndexChanged, which calls back
            ' here.
            If TCodArticulo.Text = codArticulo Then
                If LNombreArticulo.Text <> "" Then
                    If LVArticulos.SelectedItems.Count > 0 Then
                        If LVArticulos.SelectedItems(0).Text = codArticulo Then
                            Return True
                        End If
                    End If
                End If
            End If
            LNombreArticulo.Text = ""
            ' Clearing the text first makes TextChanged fire even when the new code equals the old
            ' text; setting Text to the same value raises no event.
            TCodArticulo.Text = ""
            ' With _anularTimer set, TextChanged runs CambiarArticuloManual at once instead of
            ' waiting for TimerArticulo.
            _anularTimer = True
            TCodArticulo.Text = codArticulo
            _anularTimer = False
            If codArticulo = "" Then
                LVArticulos.SelectedItems.Clear()
            Else
                If LVArticulos.SelectedItems.Count > 0 Then
                    If LVArticulos.SelectedItems(0).Text = codArticulo Then
                        Return True
                    End If
                End If

                ' Every row with this code is selected and all others are deselected. Each change
                ' raises SelectedIndexChanged, which the early returns above stop from looping.
                For Each Item As ListViewItem In LVArticulos.Items
                    If Item.Text = codArticulo Then
                        Item.Selected = True
                    Else
                        Item.Selected = False
                    End If
                Next
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    Private Sub TCodArticulo_TextChanged(sender As Object, e As EventArgs) Handles TCodArticulo.TextChanged
        Try
            ' A code pushed in by CambiarCodArticulo loads at once. A typed code restarts
            ' TimerArticulo, so the article loads only after typing pauses. Example: with a 500 ms
            ' interval and keys 200 ms apart, the timer fires once, 500 ms after the last key.
            If _anularTimer Then
                CambiarArticuloManual()
            Else
                TimerArticulo.Enabled = False
                TimerArticulo.Interval = _Sesion.MilisegundosTextchanged
                TimerArticulo.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
