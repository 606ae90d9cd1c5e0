' Runs a Windows Forms screen that builds a sales order in two stages: a header of order date,
' delivery date, customer type, customer and centre, then a list of article lines in the ListView
' LV. The header fields are resolved through description lookups, and their labels act as shared
' state, where an empty label means unresolved. BGrabarCabecera_Click writes the header through
' AlbV.GrabarCabecera, keeps the returned code in LCodPedido and loads the centre's rate into
' Tarifa. Lines are entered, priced and edited only in LV, and GrabarPedido writes every row
' through AlbV.GrabarLinea when the user accepts. A fixed-layout text import and a tab-separated
' paste both fill the same controls and call ColocarReferencia and GrabarLinea exactly as typed
' entry does, so the header must be saved before lines are priced or written.
Imports SL.Datos
Imports SL.Datos.SQL
Imports SW.StrTipo
Imports StrExtensiones
Imports StrTrazabilidad.StrT.Datos
Namespace StrTrazabilidad
Public Class FPedidoBarquetas
    ''' <summary>
    ''' VAT regime code passed to both header and line saving; when it is empty after a header save,
    ''' the screen reports an incorrect regime but still keeps the order code.
    ''' </summary>
    Dim _RegIva As String
    ''' <summary>
    ''' Rate code read from the centre's TARIFA field after the header is saved; DarValoresLi prices
    ''' every line with it, so it stays empty for lines priced before the header exists.
    ''' </summary>
    Dim Tarifa As String

    ''' <summary>
    ''' Hooks the date and F12 selection helpers onto the header fields, then presets today's date
    ''' and the configured default customer type; any failure is shown rather than stopping the
    ''' form.
    ''' </summary>
    Private Sub FPedidoBarquetas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaEntrega)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaPedido)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaPedido)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaEntrega)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoCliente)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCliente)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCentro)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TReferencia)

            ' The "d" short-date format follows the current culture, which is the same form IsDate
            ' and CDate parse later from this field.
            TFechaPedido.Text = Format(Now, "d")

            Dim TipoC As String = _ST.Core.ParametroConfiguracion("TipoClientesDefecto")
            ' VCad with ";" reduces the configured value to a single entry before it fills the
            ' customer type field.
            TipoC = VCad(TipoC, ";")
            TTipoCliente.Text = TipoC
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enter only advances past the delivery date when the text parses as a date; otherwise focus
    ''' goes to the calendar button so a valid date can be picked.
    ''' </summary>
    Private Sub TFechaEntrega_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFechaEntrega.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsDate(TFechaEntrega.Text) Then
                TNumeroPedido.Focus()
            Else
                BFechaEntrega.Focus()
            End If
        End If
    End Sub

    Private Sub BFechaEntrega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaEntrega.Click
        Try

            If SW.Util.MostrarCalendario(TFechaEntrega) Then
                TNumeroPedido.Focus()
            Else
                TFechaEntrega.Focus()
            End If


        Catch ex As Exception
        End Try

    End Sub

    Private Sub TFechaEntrega_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TFechaEntrega.Enter
        TFechaEntrega.SelectAll()
    End Sub

    Private Sub BFechaPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaPedido.Click
        SW.Util.MostrarCalendario(TFechaPedido)
    End Sub

    Private Sub TNumeroPedido_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNumeroPedido.Enter
        TNumeroPedido.SelectAll()
    End Sub

    Private Sub TNumeroPedido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TNumeroPedido.KeyDown
        SW.Form.__Eventos.KeyDown_TabConEnter(e)
    End Sub

    ''' <summary>
    ''' Clearing the description label marks the type as unresolved, so the next
    ''' ColocarDescripcionesCabecera call looks it up again instead of trusting a stale description.
    ''' </summary>
    Private Sub TTipoCliente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTipoCliente.TextChanged
        LTipoCliente.Text = ""
    End Sub

    ''' <summary>
    ''' Empty text sends focus to the selection button; otherwise the header is re-resolved, and
    ''' focus moves on only when the type label was filled by the lookup.
    ''' </summary>
    Private Sub TTipoCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TTipoCliente.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TTipoCliente.Text = "" Then
                    BTipoCliente.Focus()
                Else
                    ColocarDescripcionesCabecera()

                    If LTipoCliente.Text <> "" Then
                        TCliente.Focus()
                    Else
                        BTipoCliente.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The centre label is cleared too because the centre lookup takes the customer code, so a
    ''' centre resolved for a previous customer must be looked up again.
    ''' </summary>
    Private Sub TCliente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCliente.TextChanged
        LCliente.Text = ""
        LCentro.Text = ""
    End Sub

    Private Sub TCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCliente.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TCliente.Text = "" Then
                    BCliente.Focus()
                Else
                    ColocarDescripcionesCabecera()

                    If LCliente.Text <> "" Then
                        TCentro.Focus()
                    Else
                        BCliente.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TCentro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCentro.TextChanged
        LCentro.Text = ""
    End Sub

    ''' <summary>
    ''' When ColocarDescripcionesCabecera reports a complete header, focus jumps to the save button
    ''' if it is shown; an unresolved centre sends focus to its selection button, and a resolved
    ''' centre with an incomplete header leaves focus where it is.
    ''' </summary>
    Private Sub TCentro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCentro.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TCentro.Text = "" Then
                    BCentro.Focus()
                Else
                    If ColocarDescripcionesCabecera() Then
                        If BGrabarCabecera.Visible Then
                            BGrabarCabecera.Focus()
                        End If
                    Else
                        If LCentro.Text = "" Then
                            BCentro.Focus()
                        Else
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Once a header has been saved, cancelling offers to delete its row from the header table by
    ''' COD_PEDIDO; the form closes only when that delete succeeds, and declining leaves the form
    ''' open.
    ''' </summary>
    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        If LCodPedido.Text <> "" Then
            If MsgBox("¿Desea borrar el pedido que se había generado?", MsgBoxStyle.YesNo) = vbYes Then
                If _Sesion.Db.EjecutarSql("DELETE FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(LCodPedido.Text)) Then
                    Me.Close()
                End If
            End If
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Looks up only the labels that are empty, so repeated calls from Enter, LostFocus and the
    ''' selection buttons cost nothing once resolved. The header counts as complete when type,
    ''' customer and centre labels are all filled, with one company code accepting an empty centre.
    ''' The result enables or disables both the editing and lines panels, and an exception yields
    ''' the default False.
    ''' </summary>
    Private Function ColocarDescripcionesCabecera() As Boolean
        Try
            If LTipoCliente.Text = "" Then
                _ST.Core.Empresa.TiposTercero.ColocarDescripcion(TTipoCliente.Text, LTipoCliente)
            End If

            If LCliente.Text = "" Then
                StrT.Datos.Terceros.ColocarNombre(TCliente.Text, LCliente)
            End If

            If LCentro.Text = "" Then
                ' The centre name needs all three codes, since a centre is identified by customer
                ' type, customer and centre code together.
                StrT.Datos.Terceros.Centros.ColocarNombre(TTipoCliente.Text, TCliente.Text, TCentro.Text, LCentro)
            End If

            Dim CabeceraCompleta As Boolean = False
            If LTipoCliente.Text <> "" Then
                If LCliente.Text <> "" Then
                    If LCentro.Text <> "" Or _ST.Core.Sistema.Empresa.Codigo = "EC" Then CabeceraCompleta = True
                End If
            End If

            StrPanelEdicion.Enabled = CabeceraCompleta
            StrPanelLineas.Enabled = CabeceraCompleta
            Return CabeceraCompleta

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Re-resolving on LostFocus keeps the panels' enabled state in step with edits made without
    ''' pressing Enter.
    ''' </summary>
    Private Sub TTipoCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TTipoCliente.LostFocus
        ColocarDescripcionesCabecera()
    End Sub

    Private Sub TCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCliente.LostFocus
        ColocarDescripcionesCabecera()
    End Sub

    Private Sub BTipoCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoCliente.Click
        Try
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoCliente)

            If TTipoCliente.Text <> "" Then
                ColocarDescripcionesCabecera()
                TCliente.Focus()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCliente.Click
        ' The column list sets what the customer selection window shows; resolving afterwards
        ' fills the label from whatever code was picked.
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCliente, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION")
        ColocarDescripcionesCabecera()
    End Sub

    Private Sub TCentro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCentro.LostFocus
        ColocarDescripcionesCabecera()
    End Sub

    Private Sub BCentro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCentro.Click
        Try
            ' The centre selection is limited to the current customer and customer type, and a
            ' complete header afterwards moves focus to the save button when it is visible.
            _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(TCentro, TCliente.Text, TTipoCliente.Text, , True, , "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")

            If ColocarDescripcionesCabecera() Then
                If BGrabarCabecera.Visible Then
                    BGrabarCabecera.Focus()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub


    ''' <summary>
    ''' A new reference invalidates everything derived from the old one, so the shown reference,
    ''' name, units per box and unit of sale are cleared until ColocarReferencia runs again.
    ''' </summary>
    Private Sub TReferencia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TReferencia.TextChanged
        LReferencia.Text = ""
        LReferenciaNombre.Text = ""
        LNBarquetas.Text = ""
        LUd.Text = ""
    End Sub

    Private Sub TReferencia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TReferencia.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If ColocarReferencia() Then
                    TUds.Focus()
                Else
                    BReferencia.Focus()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the reference field into an article and fills its labels. A leading "+" marks a
    ''' customer reference: "+12345" looks up "12345" for the current customer and, when found,
    ''' replaces the field with the article code. Without "+" the text is taken as the article code
    ''' itself. Returns True whenever an article code was obtained, even if no name was found;
    ''' GrabarLinea then refuses lines whose name label is empty. Empty text or an untranslated "+"
    ''' reference returns False.
    ''' </summary>
    Private Function ColocarReferencia() As Boolean
        Try
            Dim Ref As String = TReferencia.Text
            Dim CodArti As String

            If Ref <> "" Then
                If Ref.Substring(0, 1) = "+" Then
                    Ref = Ref.Substring(1)
                    CodArti = StrT.Datos.Articulos.DimeCodArticuloDadaReferencia(TCliente.Text, Ref)
                    ' Writing the field fires TReferencia_TextChanged, which clears the labels, so
                    ' the labels must be filled after this line, as the following steps do.
                    If CodArti <> "" Then TReferencia.Text = CodArti
                Else
                    CodArti = Ref
                End If


                If CodArti <> "" Then
                    Dim Nombre As String = _ST.Core.Empresa.Articulos.DimeNombreArti(CodArti, TCliente.Text, , , , , , , , , , Ref)
                    LReferenciaNombre.Text = Nombre
                    LReferencia.Text = Ref
                    If Nombre <> "" Then
                        ' The unit of sale is stored per customer, centre, customer type and
                        ' article; "BQ" makes CalcularBandejas treat typed units as trays,
                        ' anything else as boxes.
                        Dim SQL As String = "SELECT UD_REC FROM TB_UD_TERCERO WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TCliente.Text) _
                            & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(TCentro.Text) _
                            & " AND TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TTipoCliente.Text) _
                            & " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArti)
                        Dim UdP As String = _Sesion.Db.DimeValorCampo(SQL)
                        LUd.Text = UdP

                        ' When no unit is stored, the user must answer with "X-" followed by the
                        ' unit, in any case: "x-BQ" stores and shows "BQ". Any other answer saves
                        ' nothing and leaves the unit label empty, so the line is later computed
                        ' as boxes.
                        If UdP = "" Then
                            UdP = InputBox("NO SE HAN DEFINIDO LAS UDS DEL TERCERO:" & vbCrLf & "X-UD")
                            If UdP <> "" Then
                                If UdP.Length > 2 Then
                                    If UdP.Substring(0, 2).ToUpper = "X-" Then
                                        UdP = UdP.Substring(2)
                                        ' The empty column and value lists are a skeleton that
                                        ' ColocarCampoINSERT extends with one column and its
                                        ' quoted value per call.
                                        SQL = "INSERT INTO TB_UD_TERCERO () VALUES ()"
                                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_TERCERO", TCliente.Text, True)
                                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_CENTRO", TCentro.Text, True)
                                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TIPO_TERCERO", TTipoCliente.Text, True)
                                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_ARTICULO", CodArti, True)
                                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "UD_REC", UdP, True)
                                        _Sesion.Db.EjecutarSql(SQL)

                                        LUd.Text = UdP
                                    End If
                                End If
                            End If
                        End If

                        ' UDS_CAJA is shown as the per-box count that CalcularBandejas divides or
                        ' multiplies by; a non-numeric value leaves the label as it was.
                        Dim UdsCajaTxt As String = _Sesion.Db.DimeValorCampo("SELECT UDS_CAJA FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArti))
                        If IsNumeric(UdsCajaTxt) Then
                            LNBarquetas.Text = Format(CInt(UdsCajaTxt), "")
                        Else
                        End If
                    End If
                    Return True
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub TUds_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TUds.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                GrabarLinea()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the entry fields into LV. An empty LLinea appends a new row; otherwise LLinea holds
    ''' the 1-based number of the row being edited, kept consecutive by AgregarLinea and
    ''' BLineaBorrar, so Linea - 1 is its index. The entry fields and LLinea are cleared after
    ''' either path, even when the row was not written (for example zero units), so the next save
    ''' adds a fresh line. An unresolved article returns False and focuses the reference.
    ''' </summary>
    Private Function GrabarLinea() As Boolean
        Try
            If LReferenciaNombre.Text = "" Then
                TReferencia.Focus()
            Else
                Select Case LLinea.Text
                    Case ""
                        GrabarLinea = AgregarLinea()
                    Case Else
                        Dim Linea As Integer = CInt(LLinea.Text)
                        If Linea > 0 Then
                            Dim LI As ListViewItem = LV.Items(Linea - 1)
                            GrabarLinea = DarValoresLi(LI, Linea)
                        End If

                End Select

                TUds.Text = ""
                TReferencia.Text = ""
                LLinea.Text = ""
                TReferencia.Focus()

                Return GrabarLinea
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Rejects zero units, then creates a row numbered Count + 1 with nine empty subitems so that
    ''' subitem indexes 1 to 9 exist before DarValoresLi writes them.
    ''' </summary>
    Private Function AgregarLinea() As Boolean
        Try
            If LReferenciaNombre.Text <> "" Then

                Dim Uds As Double = TUds.Text.A_Double
                If Uds = 0 Then
                    MsgBox("Las unidades deben ser distintas a cero")
                    Exit Function
                End If

                Dim LI As New ListViewItem
                Dim NumL As Integer = LV.Items.Count + 1
                LI.Text = Format(NumL, "")

                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LI.SubItems.Add("")
                LV.Items.Add(LI)
                Return DarValoresLi(LI, NumL)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fixed column layout: 0 line number, 1 article code, 2 reference as typed, 3 name, 4 units
    ''' per box, 5 units entered, 6 unit of sale, 7 boxes, 8 trays, 9 price. LV_SelectedIndexChanged
    ''' reads columns 1 to 6 back and GrabarPedido reads 1, 7 and 9, so the indexes must stay in
    ''' step across all three.
    ''' </summary>
    Private Function DarValoresLi(ByVal LI As ListViewItem, ByVal Linea As Integer) As Boolean
        Try
            LI.Text = Format(Linea, "")
            LI.SubItems(1).Text = TReferencia.Text
            LI.SubItems(2).Text = LReferencia.Text
            LI.SubItems(3).Text = LReferenciaNombre.Text
            LI.SubItems(4).Text = LNBarquetas.Text
            LI.SubItems(5).Text = TUds.Text
            LI.SubItems(6).Text = LUd.Text

            Dim Cajas As Double, Bandejas As Double
            CalcularBandejas(Cajas, Bandejas)
            LI.SubItems(7).Text = Format(Cajas, "")
            LI.SubItems(8).Text = Format(Bandejas, "")

            ' The pricing date comes from the delivery and order dates, and the price is looked up
            ' with the header's Tarifa, the article code and the computed box count.
            Dim FCalc As String = _ST.Core.Empresa.Tarifas.DimeFechaCalculo(False, TFechaEntrega.Text, TFechaPedido.Text)
            LI.SubItems(9).Text = Format(_ST.Core.Empresa.Tarifas.DimePrecio(False, Tarifa, TReferencia.Text, Cajas, , "", FCalc), "")
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns boxes and trays through the ByRef arguments, computed from the typed units, the
    ''' units per box and the unit of sale. For "BQ" the units are trays. For any other unit they
    ''' are boxes, so 3 boxes at 12 per box gives 36 trays. A missing or zero per-box count sets
    ''' boxes to the units and trays to 0, and warns. Returns True, or the default False after an
    ''' exception.
    ''' </summary>
    Private Function CalcularBandejas(ByRef Cajas As Double, ByRef Bandejas As Double) As Boolean
        Try
            Dim Uds As Double = TUds.Text.A_Double
            Cajas = 0
            Bandejas = 0

            Dim BandejasCaja As Double = LNBarquetas.Text.A_Double
            If BandejasCaja <> 0 Then
                Select Case LUd.Text
                    Case "BQ"
                        Cajas = Math.Floor(Uds / BandejasCaja)
                        ' Whole boxes are kept in the integer part and leftover trays in the
                        ' decimals, as many digits as the largest leftover needs. For example, 25
                        ' trays at 12 per box gives floor 2 plus 1/100, so 2.01, and 34 gives 2.1.
                        If Uds * BandejasCaja <> Cajas Then
                            ' The divisor is 10 raised to the digit count of BandejasCaja - 1: at
                            ' 9 per box, "8" has one digit, so 20 trays give 2 + 2/10 = 2.2.
                            Cajas = Cajas + (Uds - (Cajas * BandejasCaja)) / 10 ^ Len(Format(BandejasCaja - 1, "0"))
                        End If
                        Bandejas = Uds
                    Case Else
                        Cajas = Uds
                        Bandejas = Uds * BandejasCaja
                End Select

            Else
                Cajas = Uds
                ' BandejasCaja is zero on this branch, so the tray count is always 0 here.
                Bandejas = Uds * BandejasCaja
                MsgBox("UDS POR CADA CAJA NO DEFINIDAS")
            End If

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' The selection window is filtered to articles with CH_ETI_CONTINUO=1; a picked code moves
    ''' focus to the units field.
    ''' </summary>
    Private Sub BReferencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BReferencia.Click
        Try

            If Articulos.Seleccionar(TReferencia, , "CH_ETI_CONTINUO=1") <> "" Then
                TUds.Focus()
            Else
                TReferencia.Focus()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected row back into the entry fields for editing and sets LLinea so the next
    ''' GrabarLinea overwrites that row. TReferencia is written before the labels because its
    ''' TextChanged handler clears them. Boxes, trays and price are not loaded, since DarValoresLi
    ''' recomputes them on save.
    ''' </summary>
    Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
        Try
            If LV.SelectedItems.Count > 0 Then
                Dim Li As ListViewItem = LV.SelectedItems(0)

                LLinea.Text = Li.Text
                TReferencia.Text = Li.SubItems(1).Text
                LReferencia.Text = Li.SubItems(2).Text
                LReferenciaNombre.Text = Li.SubItems(3).Text
                LNBarquetas.Text = Li.SubItems(4).Text
                TUds.Text = Li.SubItems(5).Text
                LUd.Text = Li.SubItems(6).Text

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The save button is shown only when all three header labels are filled, and it is
    ''' re-evaluated only when the centre label changes; this requires a resolved centre even where
    ''' ColocarDescripcionesCabecera accepts a header without one.
    ''' </summary>
    Private Sub LCentro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LCentro.TextChanged
        If LCentro.Text <> "" And LCliente.Text <> "" And LTipoCliente.Text <> "" Then
            BGrabarCabecera.Visible = True
        Else
            BGrabarCabecera.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the header only once, while LCodPedido is empty. The delivery date goes through
    ''' CDate, so invalid text raises and ends in the Catch. An empty returned code means failure.
    ''' Any other code is kept even when _RegIva is empty, after which the header panel and file
    ''' import are locked, the spreadsheet paste is enabled and Tarifa is read for pricing.
    ''' </summary>
    Private Sub BGrabarCabecera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrabarCabecera.Click
        Try
            If LCodPedido.Text = "" Then
                LInfoCab.Text = "Grabando.."
                LInfoCab.Refresh()

                Dim Pedido As String = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", TCliente.Text, TCentro.Text, _ST.Core.DimeFecha,
                                                                                CDate(TFechaEntrega.Text), TTipoCliente.Text, "", _RegIva, , , , , , , , TNumeroPedido.Text)

                If Pedido = "" Then
                    LInfoCab.Text = "Error grabando cabecera"
                    LInfoCab.ForeColor = Color.Red
                    TCliente.Focus()
                Else
                    If _RegIva = "" Then
                        LInfoCab.Text = "Régimen de iva incorrecto"
                        LInfoCab.ForeColor = Color.Red
                    Else
                        LInfoCab.Text = "CABECERA GRABADA"
                        LInfoCab.ForeColor = Color.DarkBlue
                    End If

                    LCodPedido.Text = Pedido

                    TSB_Importar.Enabled = False
                    StrPanelCab.Enabled = False
                    BGrabarCabecera.Visible = False
                    TSB_LineasExcel.Enabled = True

                    Tarifa = ""
                    ' The requested TARIFA field comes back at index 0; a Nothing result leaves
                    ' Tarifa empty, so lines are priced without a rate.
                    Dim AD() As Object = _ST.Core.Empresa.Centros.DimeDatosTerceroC(TTipoCliente.Text, TCliente.Text, TCentro.Text, , , "TARIFA")
                    If AD IsNot Nothing Then
                        Tarifa = AD(0).ToString
                    End If
                End If

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' After removing the selected row, the remaining rows are renumbered from 1 so that each line
    ''' number again equals its index plus one, which GrabarLinea relies on when editing.
    ''' </summary>
    Private Sub BLineaBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLineaBorrar.Click
        Try
            If LV.SelectedItems.Count > 0 Then
                LV.Items.Remove(LV.SelectedItems(0))
                LLinea.Text = ""
            End If

            Dim L As Integer
            For Each LI As ListViewItem In LV.Items
                L = L + 1
                LI.Text = Format(L, "")
            Next

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TUds_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TUds.Enter
        TUds.SelectAll()
    End Sub

    Private Sub TReferencia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TReferencia.Enter
        TReferencia.SelectAll()
    End Sub

    ''' <summary>
    ''' After the order is written, the user may open a fresh instance of this screen under the same
    ''' parent form; this one closes either way.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try
            If GrabarPedido() Then
                If MsgBox("PEDIDO GRABADO" & vbCrLf & "¿Desea comenzar un nuevo pedido?", MsgBoxStyle.YesNo) = vbYes Then
                    ModIniciarPantallas.IniciarNuevoPedidoBarquetas(Me.ParentForm)
                End If
                Me.Close()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Requires a saved header code and at least one row. For each row it sends the article code
    ''' from column 1, column 7 as the box quantity and column 9 as the Uds argument. L counts only
    ''' rows whose returned state is non-zero and feeds the progress text, and the function returns
    ''' True whatever the individual states were.
    ''' </summary>
    Private Function GrabarPedido() As Boolean
        Try
            If LCodPedido.Text <> "" Then
                If LV.Items.Count > 0 Then
                    Dim L As Integer
                    For Each LI As ListViewItem In LV.Items
                        LInfoCab.Text = "Grabando .. " & Format(L + 1, "")
                        LInfoCab.Refresh()

                        Dim Ref As String = LI.SubItems(1).Text
                        Dim Uds As Double = LI.SubItems(9).Text.A_Double
                        ' For "BQ" lines column 7 carries the encoded value from CalcularBandejas,
                        ' whole boxes plus leftover trays in the decimals, such as 2.01.
                        Dim Cajas As Decimal = LI.SubItems(7).Text.A_Decimal

                        Dim Estado As Integer = _ST.Core.Empresa.Docs.AlbV.GrabarLinea(LCodPedido.Text, ,
                            Ref, TCliente.Text, TCentro.Text, TTipoCliente.Text, _RegIva, Cajas, , Uds)

                        If Estado <> 0 Then
                            L = L + 1
                        End If
                    Next
                    Return True
                Else
                    MsgBox("DEBE DEFINIR LAS LINEAS")
                End If
            Else
                MsgBox("FALTAN DATOS POR GRABAR")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Imports one order from a fixed-layout text report, available for a single company code only.
    ''' The file must contain two expected marker texts, for sender and recipient, before any
    ''' parsing starts. Every rejection shows a message and exits before the form is changed.
    ''' </summary>
    Private Sub TSB_Importar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Importar.Click
        Try

            Select Case _ST.Core.Sistema.Empresa.Codigo.ToUpper
                Case "SUME"
                Case Else
                    MsgBox("NO DISPONIBLE")
                    Exit Sub
            End Select

            Dim Arch As String = SW.Util.FormAbrirArchivo("Archivo de pedidos", "*.txt", "(*.txt)|*.txt")

            If Arch <> "" Then
                If IO.File.Exists(Arch) Then
                Else
                    MsgBox("El archivo no existe" & vbCrLf & Arch)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            Dim Txt As String = IO.File.ReadAllText(Arch)

            If InStr(Txt, "G R U P O   N O R T E V A L.") > 0 Then
            Else
                MsgBox("El documento no es un pedido de Norteval")
                Exit Sub
            End If

            If InStr(Txt, "DISTRIBUCIONES ALBORADA") > 0 Then
            Else
                MsgBox("El pedido de Norteval no es para Distribuciones Alborada")
                Exit Sub
            End If

            ' Normalising CRLF to LF lets a single split on LF yield one entry per report line for
            ' both line-ending styles.
            Txt = Txt.Replace(vbCrLf, vbLf)
            Dim Posi As Integer = 0
            Dim STLinea As String = ""
            Dim NumP As String = "" : Dim Plataforma As String = ""
            Dim Centro As String = "" : Dim ClienteT As String = ""
            Dim FEntrega As Date : Dim FPedido As Date : Dim NLineas As Integer
            Dim Refe() As _Refer
            ' Posi drives a line-by-line state machine: 0 seeks the order date, 1 seeks the
            ' origin/order/delivery table heading, 2 skips one line after it, 3 parses the data
            ' row, 4 waits for a "REF." heading, and 5 reads article lines. Once Posi reaches 6,
            ' no case matches, so all remaining lines are ignored.
            For Each STl As String In Txt.Split(CChar(vbLf))
                Select Case Posi
                    Case 0
                        Dim I1 As Integer = InStr(STl, "PEDIDO DE FECHA: ")
                        If I1 > 0 Then
                            ' InStr is 1-based, so a label starting at I1 ends at zero-based index
                            ' I1 + 15; with the label at the start of the line, I1 = 1 and the
                            ' date text begins at Substring(17).
                            STl = STl.Substring(I1 + 16).Trim
                            If IsDate(STl) Then
                                FPedido = CDate(STl)
                                Posi = 1
                            Else
                                MsgBox("Fecha de pedido incorrecta " & STl)
                                Exit Sub
                            End If
                        End If
                    Case 1
                        If InStr(STl, "ORIGEN I    PEDIDO    I FECHA ENTREGA I       LUGAR   DE   ENTREGA") > 0 Then
                            Posi = 2
                        End If
                    Case 2
                        Posi = 3
                    Case 3
                        ' After the leading border character is dropped, the three VCad calls with
                        ' "I" read, in order, the origin, the order number and the delivery date
                        ' columns; a numeric order number loses its leading zeros through CLng, so
                        ' "000123" becomes "123".
                        STl = STl.Substring(1)
                        STLinea = VCad(STl, "I").Trim
                        NumP = VCad(STl, "I").Trim
                        If IsNumeric(NumP) Then
                            NumP = Format(CLng(NumP), "")
                        End If
                        Dim FechaE As String = VCad(STl, "I").Trim
                        If IsDate(FechaE) Then
                            ' The origin must match a centre's PLATAFORMA; the returned customer
                            ' code, centre code and type become the header, and that customer code
                            ' is also used to translate the article references.
                            Dim SQL As String = "SELECT COD_TERCERO,COD_CENTRO,COD_TIPO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE PLATAFORMA=" & _Sesion.Db.SQL.PonComillas(STLinea)
                            Dim CentOK As Object() = _Sesion.Db.DimeValorCampos(SQL)
                            If CentOK Is Nothing Then
                                MsgBox("NO SE HA ENCONTRADO EL CENTRO CON LA PLATAFORMA " & STLinea)
                                Exit Sub
                            Else
                                Plataforma = CentOK(0).ToString
                                Centro = CentOK(1).ToString
                                ClienteT = CentOK(2).ToString
                                FEntrega = CDate(FechaE)
                                Posi = 4
                            End If

                        Else
                            MsgBox("Fecha de entrega incorrecta")
                            Exit Sub
                        End If
                    Case 4

                        If InStr(STl, "REF.") > 0 Then Posi = 5
                    Case 5
                        STl = STl.Trim
                        ' A blank line is ignored before the first article is read; after that it
                        ' returns to state 4, so further "REF." blocks in the report are also
                        ' read.
                        If STl = "" Then
                            If NLineas = 0 Then
                            Else
                                Posi = 4
                            End If
                        Else
                            ' The first field is the customer's own reference, translated through
                            ' TB_DESCRIP_ARTICULOS for the header customer; an unknown or empty
                            ' translation aborts the whole import.
                            Dim Ref As String = VCad(STl, "")
                            If Ref <> "" Then
                                Dim SQL As String = "SELECT COD_ARTICULO FROM TB_DESCRIP_ARTICULOS WHERE COD_TERCERO=" _
                                & _Sesion.Db.SQL.PonComillas(Plataforma) _
                                & " AND COD_ART_TERCERO=" & _Sesion.Db.SQL.PonComillas(Ref)

                                Dim CSt As Object() = _Sesion.Db.DimeValorCampos(SQL)
                                If CSt Is Nothing Then
                                    MsgBox("NO ENCONTRADA LA REFERENCIA: " & Ref & " EN EL CLIENTE " & Plataforma)
                                    Exit Sub
                                Else
                                    Dim CodArti As String = CSt(0).ToString
                                    If CodArti <> "" Then
                                        NLineas = NLineas + 1
                                        ' Entries are stored from index 1, and slot 0 stays
                                        ' unused; the loading loop below runs from 1 to NLineas to
                                        ' match.
                                        ReDim Preserve Refe(NLineas)
                                        Refe(NLineas).Referencia = Ref
                                        Refe(NLineas).CodArticulo = CodArti
                                        Dim Udst As String = ""
                                        STl = STl.Trim
                                        ' Fields are taken until the line is consumed, so Udst
                                        ' ends up holding the last field on the line, which is
                                        ' read as the unit count.
                                        While 1 = 1
                                            Udst = VCad(STl, "")
                                            If STl = "" Then Exit While
                                        End While

                                        If IsNumeric(Udst) Then
                                            Refe(NLineas).Uds = CInt(Udst)
                                        Else
                                            MsgBox("Nº de unidades incorrecto")
                                            Exit Sub
                                        End If
                                    Else
                                        MsgBox("NO ENCONTRADA LA REFERENCIA: " & Ref & " EN EL CLIENTE " & Plataforma)
                                        Exit Sub
                                    End If
                                End If
                            Else
                                ' A line with an empty first field ends the article list (state 6)
                                ' when articles were read, and aborts the import when there are
                                ' none.
                                If NLineas > 0 Then

                                    Posi = 6
                                Else
                                    MsgBox("No hay referencias")
                                    Exit Sub
                                End If
                            End If
                        End If
                End Select
            Next

            If NLineas = 0 Then
                MsgBox("No hay referencias")
                Exit Sub
            End If

            ' Fills the header controls as if they had been typed, then calls the save handler
            ' directly, which writes the header and loads Tarifa before any line is priced.
            Me.TFechaPedido.Text = Format(FPedido, "d")
            Me.TFechaEntrega.Text = Format(FEntrega, "d")
            Me.TNumeroPedido.Text = NumP
            Me.TTipoCliente.Text = ClienteT
            Me.TCliente.Text = Plataforma
            Me.TCentro.Text = Centro
            BGrabarCabecera_Click(Nothing, Nothing)

            ' Each entry goes through the typed-entry path: the reference is set before
            ' ColocarReferencia, because setting it clears the labels, and GrabarLinea appends a
            ' new row each time since it leaves LLinea empty after every save.
            For L As Integer = 1 To NLineas
                Me.TReferencia.Text = Refe(L).CodArticulo
                ColocarReferencia()
                Me.TUds.Text = Format(Refe(L).Uds, "")
                GrabarLinea()
            Next

            Dim St As String = "Fecha de pedido " & Format(FPedido, "d")
            St = St & vbCrLf & "Origen " & STLinea
            St = St & vbCrLf & "Tercero " & Plataforma
            St = St & vbCrLf & "Centro " & Centro
            St = St & vbCrLf & "TipoTercero " & ClienteT
            St = St & vbCrLf & "Nºpedido " & NumP
            St = St & vbCrLf & "Fecha de entrega " & Format(FEntrega, "d")

            MsgBox("Pedido importado correctamente" & vbCrLf & St)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One parsed article line from the text import: the customer's reference, the translated
    ''' article code and the ordered units.
    ''' </summary>
    Private Structure _Refer
        Dim Referencia As String
        Dim CodArticulo As String 'nuestra referencia
        Dim Uds As Integer
    End Structure

    Private Sub TUds_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUds.TextChanged

    End Sub

    ''' <summary>
    ''' Builds lines from tab-separated rows pasted from a spreadsheet, skipping blank rows and
    ''' heading rows, and lists warnings and failures in a message window with the final counts.
    ''' Each accepted row is entered like a typed line, with "+" and the reference so
    ''' ColocarReferencia translates it for the current customer.
    ''' </summary>
    Private Sub TSB_LineasExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_LineasExcel.Click
        Dim OK As Integer, Fallo As Integer
        Try
            Dim S As String = ""
            If SW.Util.StrInputBox("Pegar líneas desde Excel:", S) Then
                If S <> "" Then
                    Dim LM As New SW.FListaMensajes
                    S = S.Replace(vbCrLf, vbLf)
                    Dim Lineas() As String = S.Split(CChar(vbLf))
                    For Each SL As String In Lineas
                        If SL.Trim = "" Then Continue For

                        Dim SLOri As String = SL

                        Dim Ref As String = VCad(SL, vbTab).Trim
                        ' A first field that is empty or shorter than 4 characters is discarded
                        ' and the next field is used as the reference instead.
                        If Ref = "" Or Ref.Length < 4 Then Ref = VCad(SL, vbTab).Trim

                        ' These values are heading or filler text from the sheet, not references,
                        ' so the row is skipped.
                        Select Case Ref.Trim.ToUpper
                            Case "#N/A"
                                Ref = ""
                            Case "ALBORADA"
                                Ref = ""
                            Case "REFERENCIA"
                                Ref = ""
                            Case "CAJAS POR PALET"
                                Ref = ""
                            Case Else

                        End Select

                        If InStr(Ref.ToUpper, "ALBORADA") > 0 Then Ref = ""
                        If Ref <> "" Then
                            ' Short references are left-padded with zeros to 8 characters, so
                            ' "1234" becomes "00001234".
                            If Ref.Length < 8 Then Ref = StrDup(8 - Ref.Length, "0") & Ref
                            Dim RefClie As String = VCad(SL, vbTab).Trim
                            ' A customer reference shorter than 10 characters only adds a warning;
                            ' the row is still processed.
                            If RefClie.Length < 10 Then LM.NuevaLinea("Creo que algún dato está mal" & vbCrLf & SLOri)
                            Dim UdsSt As String = VCad(SL, vbTab).Trim

                            ' An empty or "0" unit count skips the row silently, while non-numeric
                            ' text is listed as a failed line.
                            If UdsSt <> "" And UdsSt.Trim <> "0" Then
                                If Not IsNumeric(UdsSt) Then
                                    LM.NuevaLinea("*** FALLO EN LINEA: " & vbCrLf & SLOri)
                                Else
                                    Dim Uds As Double = CDbl(UdsSt)

                                    TReferencia.Text = "+" & Ref
                                    ColocarReferencia()
                                    TUds.Text = Format(Uds, "")

                                    Dim _Prec As String = VCad(SL, vbTab).Trim

                                    Dim UMed As String = VCad(SL, vbTab).Trim
                                    ' The sheet's unit word is compared with the resolved unit of
                                    ' sale ("CJ" for boxes, "BQ" for trays); a mismatch only adds
                                    ' a warning and the line is still saved with the stored unit.
                                    Select Case UMed.Trim
                                        Case "CAJA"
                                            If LUd.Text <> "CJ" Then
                                                LM.NuevaLinea("Comprobar uds " & LUd.Text & " deberían ser CAJAS " & SLOri)
                                            End If
                                        Case "BANDEJA"
                                            If LUd.Text <> "BQ" Then
                                                LM.NuevaLinea("Comprobar uds " & LUd.Text & " deberían ser BANDEJAS " & SLOri)
                                            End If

                                        Case Else
                                    End Select

                                    ' GrabarLinea returns False when the reference did not resolve
                                    ' to a named article, and such rows are counted and listed as
                                    ' failures.
                                    If GrabarLinea() Then
                                        OK = OK + 1
                                    Else
                                        Fallo = Fallo + 1
                                        LM.NuevaLinea("* FALLO: " & SLOri)
                                    End If
                                End If
                            End If
                        End If
                    Next
                    LM.NuevaLinea("")
                    LM.NuevaLinea(OK & " líneas generadas CORRECTAMENTE")
                    LM.NuevaLinea(Fallo & " FALLOS")
                    LM.ShowDialog()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
