' Walks the user through starting a goods receipt: on the first tab they pick either an open
' purchase order from a grid or a supplier and centre with no prior order, and on the second tab
' they fill in reference, part, lot, date, cost centre and batch. BSiguiente (also F3) validates
' each tab before moving on. On the last tab it either rechecks the selected order or creates a
' new order header, writes the form's fields onto that order row with one UPDATE, and opens the
' weighing form with the order code. ComprobarPedidoPrevio is the shared order check: it reads the
' current grid row, sets the supplier labels and the order label, and is rerun whenever the grid
' selection or the mode changes. The private origin fields are loaded only when leaving the first
' tab with a prior order and are then passed as they are to the weighing form.
Imports CalriRia.__Core
Imports CalriRia.__Core.__Empresa.__Terceros

Namespace StrTrazabilidad
Friend Class FRecepcionar
    ''' <summary>
    ''' Set on the first Activated only. Until then RaPedidoPrevio_CheckedChanged ignores changes,
    ''' so the tab pages stay where Load placed them, and the order list is filled just once
    ''' automatically.
    ''' </summary>
    Dim _FormCargado As Boolean

    Dim _Eventos As SW.Form.__Eventos

    ''' <summary>
    ''' Built in Load. It wires the origin type, third-party and centre pickers whose boxes feed the
    ''' supplier labels through the TextChanged handlers further down.
    ''' </summary>
    Dim _ClEvT As __EventosTercero
    ''' <summary>
    ''' Set in the second-tab step of BSiguiente: either a partida just created by ClPartidaT.Nueva,
    ''' or the combo text passed through SL.Datos.VCad.
    ''' </summary>
    Public _PartidaT As String
    Public _Lote As Integer

    ''' <summary>
    ''' The origin fields below are filled from the order row only in the prior-order branch of
    ''' BSiguiente's first tab. They are then handed unchanged to FOpPesaje.Recepcionar, so with no
    ''' prior order they keep whatever they already held.
    ''' </summary>
    Dim _paisOri As String
    Dim _paisCri As String
    Dim _paisMat As String
    Dim _paisDes As String
    Dim _nrsMat As String
    Dim _nrsDes As String

    ''' <summary>
    ''' _fechaProd comes from FECHA_DES, _fechaCad from FECHA_CAD and _loteProd from LOTE_ORIGEN of
    ''' the order row.
    ''' </summary>
    Dim _fechaProd As String
    Dim _fechaCad As String
    Dim _loteProd As String
    ''' <summary>
    ''' Created on the first call to RellenaLvPendientes and reused afterwards. It stays Nothing if
    ''' the list was never filled, and its layout is saved when the form closes.
    ''' </summary>
    Dim _strGridPedidos As DorraLor.XtraGridManager


    ''' <summary>
    ''' Activated fires each time the form regains focus, so the flag limits the automatic list load
    ''' to the first activation after Load.
    ''' </summary>
    Private Sub FRecepcionar_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            If Not _FormCargado Then
                _FormCargado = True
                RellenaLvPendientes()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub FRecepcionar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F2
                    ' F2 and F3 reuse the button handlers with Nothing arguments; those handlers
                    ' never read sender or e, and each one keeps its own visibility and enabled
                    ' guard.
                    BAnterior_Click(Nothing, Nothing)

                Case Keys.F3
                    BSiguiente_Click(Nothing, Nothing)

                Case Keys.F4
                    Select Case TabC.SelectedIndex
                        Case 0
                            ' F4 switches the mode only on the origin tab, and not while the mode is locked.
                            If Not RaNoHayPedidoPrevio.Enabled Then
                            ElseIf RaPedidoPrevio.Checked = True Then
                                RaNoHayPedidoPrevio.Checked = True
                            Else
                                RaPedidoPrevio.Checked = True
                            End If
                    End Select

                Case Keys.F5
                    Select Case TabC.SelectedIndex
                        Case 0
                            ' F5 reloads the list only when TabPedido is the page shown in TabC2,
                            ' that is, in prior-order mode.
                            If TabC2.SelectedTab Is TabPedido Then
                                RellenaLvPendientes()
                            End If
                    End Select

                Case Keys.F7

                Case Keys.Escape
                    BCancelar_Click(Nothing, Nothing)

                Case Keys.F6

            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FRecepcionar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Date entry gets arrow-key handling; Enter then behaves like Tab and focused boxes
            ' select their text.
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha)

            _Eventos = New SW.Form.__Eventos
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoProv)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TProveedor)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TOrigenTercero)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TOrigenCentro)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TReferencia)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TLote)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TParte)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TObservacion)

            TDelegacion.Text = _ST.Core.Sistema.Empresa.Delegacion
            LChDespiece.Text = ""
            TSL_Info.Text = ""
            ' Short date in the current culture; IsDate in TFecha_Leave and in the second-tab
            ' check parse it with the same culture.
            TFecha.Text = Format(Now, "d")

            ' GeneraPedidoCompra passes the origin deposit only while this group is visible, so a
            ' zero setting also keeps the deposit out of new orders.
            If _ST.Core.ParametroConfiguracion("ComprasDepOrigen").A_Integer <> 0 Then
                GrDepositoOrigen.Visible = True
            Else
                GrDepositoOrigen.Visible = False
            End If

            LClienteInterno.Text = _ST.Core.ParametroConfiguracion("TerceroInterno")

            ' A_Integer() is used as a Boolean here, so any nonzero value locks both radios and
            ' the mode stays as the designer left it.
            If _ST.Core.ParametroConfiguracion("CO_PedidoObligatorio").A_Integer() Then
                RaPedidoPrevio.Enabled = False
                RaNoHayPedidoPrevio.Enabled = False
            End If

            _ClEvT = New __EventosTercero(_ST.Core)
            ' The "P" argument matches the type filter used by the other supplier pickers on this
            ' form; BSiguiente and TSL_Info are also handed to the helper.
            _ClEvT.AsignarEventos(True, "P", BOrigenTipoTercero, LOrigenTipoTercero, BOrigenTercero, TOrigenTercero, BOrigenCentro, TOrigenCentro, Nothing, LOrigenTipoTerceroNombre, LOrigenTerceroNombre, LOrigenCentroNombre, BSiguiente, TSL_Info, Nothing)

            Dim serieEvdebex As String
            serieEvdebex = _ST.Core.ParametroConfiguracion("AlbCListadoSerie")
            serieEvdebex = SL.Datos.VCad(serieEvdebex, ";") ' si pusieran más de una serie, se queda con la 01
            ' An empty parameter leaves the designer's series in TSerie, which becomes the SERIE
            ' filter of the order list.
            If serieEvdebex <> "" Then TSerie.Text = serieEvdebex

            ' TabR holds pages that are not in use. Adding a page to a tab control takes it out of
            ' the one it was in, so TabDatos waits here until BSiguiente moves it into TabC.
            TabR.TabPages.Add(TabProveedor)
            TabR.TabPages.Add(TabDatos)

            ' Items are a blank entry, "(Nueva partida)" and then every partida with neither a
            ' close nor a cancel date, each shown as code, a space and description.
            If _ST.Core.ParametroConfiguracion("AlbCAsociarPartida").A_Integer() Then
                FrPartida.Visible = True
                CoPartida.Items.Add("")
                CoPartida.Items.Add("(Nueva partida)")

                Dim sql As String
                sql = "SELECT Codigo,Descripcion FROM TbPartidas WHERE FechaCierre IS NULL AND FechaAnulacion IS NULL ORDER BY CODIGO"
                Dim dt As DataTable
                Dim dr As DataRow
                dt = _Sesion.Db.DataTable(sql)

                ' With no query result or no open partidas, only the two fixed entries remain.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Else
                    For Each dr In dt.Rows
                        CoPartida.Items.Add(dr(0).ToString & " " & dr(1).ToString)
                    Next
                End If
            End If

            ' The locations the goods go to, the UbicacionMP setting chosen: the weighing starts on the one chosen here.
            ' The master makes it a drop-down list; it goes back to the designer's open list.
            _ST.Core.Empresa.Ubicaciones.WinRellenaCombo(CoUbica, True, , , , , _ST.Core.ParametroConfiguracion("UbicacionMP"))
            CoUbica.DropDownStyle = ComboBoxStyle.Simple

            ' The default supplier type both filters the order list and starts the origin type
            ' label.
            TTipoProv.Text = _ST.Empresa.TipoProveedorDefecto()
            LOrigenTipoTercero.Text = TTipoProv.Text


            ' The lot button shows only when both the ask-lot and Julian-date-lot settings are
            ' nonzero.
            BLote.Visible = False
            If _ST.Core.ParametroConfiguracion("AlbVPreguntarLote").A_Integer <> 0 Then
                If _ST.Core.ParametroConfiguracion("AlbVLoteEsFechaJul").A_Integer <> 0 Then
                    BLote.Visible = True
                End If
            End If

            GridPedidos.Focus()


        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TabC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabC.SelectedIndexChanged
        Try
            ' Index 0 is the first tab, so "previous" is hidden there; BAnterior_Click also checks
            ' visibility, which makes F2 a no-op on that tab.
            Select Case TabC.SelectedIndex
                Case 0
                    BAnterior.Visible = False
                Case Else
                    BAnterior.Visible = True
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Try
            ' Esc also arrives here, so cancelling always asks first; answering No leaves the form
            ' as it is.
            If MsgBox("¿Desea cancelar la recepción?", vbYesNo) = MsgBoxResult.Yes Then Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAnterior.Click
        Try
            If TabC.SelectedIndex > 0 And BAnterior.Visible And BAnterior.Enabled Then TabC.SelectedIndex -= 1
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSiguiente.Click
        Try
            Select Case TabC.SelectedIndex
                Case 0
                    ' LNombreProveedor is filled by LCodigoProveedor_TextChanged, so it is empty
                    ' whenever no supplier code is resolved in either mode.
                    If LNombreProveedor.Text = "" Then
                        MsgBox("Seleccione antes el pedido o el proveedor")
                        Exit Sub
                    End If

                    If RaPedidoPrevio.Checked Then
                        ' The "~" test separates an order code from the prompt and progress texts
                        ' that ComprobarPedidoPrevio also writes into this label.
                        If InStr(LPedidoProveedor.Text, "~") > 0 Then

                            Dim codigo As String, sql As String
                            codigo = LPedidoProveedor.Text

                            If Not _ST.Core.Empresa.Docs.AlbC.EstaHomologadoCentro(codigo) Then Exit Sub

                            ' The values come back in this column order, so valores(10) is ESTADOM
                            ' and valores(16) is LOTE_DES; a new column must be appended to keep
                            ' the indexes below valid.
                            sql = "REF_TERCERO,DESPIECE_PARTE,PAIS_ORIGEN,PAIS_CRIANZA,PAIS_SACRIFICIO"
                            sql = sql & ",NRS_MATADERO,PAIS_DES,NRS_DES,FECHA_DES,FECHA_CAD"
                            sql = sql & ",ESTADOM,TERCERO_INTERNO,DEP_ORIGEN,LOTE_ORIGEN"
                            sql = sql & ",CENTRO_COSTE,PARTIDAT,LOTE_DES"
                            Dim valores As Object()
                            valores = StrT.Doc.AlbC.DimeValorCampos(codigo, sql)
                            ' Without values the user stays on the first tab.
                            If valores Is Nothing Then Exit Sub
                            TReferencia.Text = valores(0).ToString
                            TParte.Text = valores(1).ToString
                            _paisOri = valores(2).ToString
                            _paisCri = valores(3).ToString
                            _paisMat = valores(4).ToString
                            _nrsMat = valores(5).ToString
                            _paisDes = valores(6).ToString
                            _nrsDes = valores(7).ToString
                            _fechaProd = valores(8).ToString
                            _fechaCad = valores(9).ToString

                            Dim EstadoM As String
                            EstadoM = valores(10).ToString.ToUpper
                            ' Only "F" or "C" sets a radio; any other value leaves the radio that
                            ' was already checked.
                            Select Case EstadoM
                                Case "F"
                                    RaFresco.Checked = True
                                Case "C"
                                    RaCongelado.Checked = True
                            End Select

                            ' Order values replace these boxes and labels even when they are
                            ' empty.
                            LClienteInterno.Text = valores(11).ToString
                            LDepositoOrigen.Text = valores(12).ToString
                            _loteProd = valores(13).ToString
                            LDepartamento.Text = valores(14).ToString
                            CoPartida.Text = valores(15).ToString
                            TLote.Text = valores(16).ToString
                        Else
                            MsgBox("PEDIDO INCORRECTO")
                            Exit Sub
                        End If
                    Else
                        ' No prior order: the type, code and centre labels come from the origin
                        ' pickers through the TextChanged handlers below.
                        If Not _ST.Core.Empresa.Centros.EstaHomologado(LTipoProveedor.Text, LCodigoProveedor.Text, LCentroProveedor.Text) Then Exit Sub
                    End If

                    ' TabDatos is added only once. TabC then has two pages, making index 1 the
                    ' last tab, which is where the weighing branch runs.
                    If TabC.TabPages.Count = 1 Then TabC.TabPages.Add(TabDatos)

                Case 1
                    If FrPartida.Visible Then
                        Select Case CoPartida.Text
                            Case "(Nueva partida)"
                                ' An empty result from Nueva keeps the user on this tab.
                                _PartidaT = ClPartidaT.Nueva()
                                If _PartidaT <> "" Then CoPartida.Text = _PartidaT Else Exit Sub

                            Case Else
                                _PartidaT = CoPartida.Text
                                _PartidaT = SL.Datos.VCad(_PartidaT, "")
                        End Select
                    End If

                    ' An empty reference must be typed in the prompt; cancelling the prompt
                    ' returns focus to the box and stops the step.
                    If TReferencia.Text = "" Then
                        Dim st As String
                        st = ""
                        If SW.Util.StrInputBox("REFERENCIA (Nº ALBARAN) INCORRECTO", st, False, , , , True) Then
                            TReferencia.Text = st
                        Else
                            TReferencia.Focus()
                            TReferencia.SelectAll()
                            Return
                        End If

                    End If

                    ' A cost centre is demanded only when none came from the order and either
                    ' obligation setting is nonzero; cancelling the picker stops the step.
                    If LDepartamento.Text = "" Then
                        If _ST.Core.ParametroConfiguracion("CentroCosteObligat").A_Integer <> 0 OrElse _ST.Core.ParametroConfiguracion("CentroCosteObligatC").A_Integer <> 0 Then
                            Dim cod As String
                            cod = _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}")
                            If cod = "" Then Exit Sub

                            LDepartamento.Text = cod
                            LDepartamentoNombre.Text = _ST.Core.Empresa.CentrosCoste.DimeNombre(cod)
                        End If
                    End If

                    ' GeneraPedidoCompra converts this text with CDate, so an unparseable date
                    ' must be stopped here.
                    If Not IsDate(TFecha.Text) Then
                        MsgBox("FECHA INCORRECTA")
                        TFecha.Focus()
                        TFecha.SelectAll()
                        Exit Sub
                    End If


            End Select

            ' With two pages, index 0 moves to 1, and at index 1 the condition fails because 1 =
            ' TabCount - 1, so the weighing question is asked instead.
            If TabC.SelectedIndex < (TabC.TabCount - 1) And BSiguiente.Visible And BSiguiente.Enabled Then
                TabC.SelectedIndex += 1
            Else

                If TabC.SelectedIndex = (TabC.TabCount - 1) Then
                    If MsgBox("¿Desea pasar a la pantalla de pesaje?", vbYesNo) = MsgBoxResult.Yes Then

                        ' Tells the weighing form whether the order was created just now.
                        Dim nuevoPedido As New Boolean
                        nuevoPedido = False

                        Dim cod As String
                        If RaPedidoPrevio.Checked Then
                            ' The grid row is checked again because the selection can change after
                            ' the first tab. A part on the order also rewrites TParte and TLote at
                            ' this point.
                            If Not ComprobarPedidoPrevio() Then
                                MsgBox("PEDIDO INCORRECTO")
                                Exit Sub
                            End If
                            cod = LPedidoProveedor.Text
                        Else
                            ' The new header takes its supplier from the three supplier labels and
                            ' its dates from TFecha.
                            cod = GeneraPedidoCompra()
                            If cod = "" Then
                                MsgBox("No se ha podido generar el nuevo pedido")
                                Exit Sub
                            End If
                            nuevoPedido = True
                        End If

                        Dim sqlAlb As String
                        ' One UPDATE keyed on COD_PEDIDO writes the second-tab data, with each
                        ' value quoted by PonComillas, for both existing and newly created orders.
                        sqlAlb = "UPDATE " & StrT.Doc.AlbC.Tabla & " SET REF_TERCERO=" & _Sesion.Db.SQL.PonComillas(TReferencia.Text)
                        sqlAlb = sqlAlb & ",DESPIECE_PARTE=" & _Sesion.Db.SQL.PonComillas(TParte.Text)

                        Dim EstadoM As String
                        EstadoM = ""

                        ' RaOtros leaves EstadoM empty, so "other" is stored as an empty ESTADOM.
                        If RaFresco.Checked Then
                            EstadoM = "F"
                        ElseIf RaCongelado.Checked Then
                            EstadoM = "C"
                        End If

                        ' Stores "F", "C" or an empty state.
                        sqlAlb = sqlAlb & ",ESTADOM=" & _Sesion.Db.SQL.PonComillas(EstadoM)

                        sqlAlb = sqlAlb & ",TERCERO_INTERNO=" & _Sesion.Db.SQL.PonComillas(LClienteInterno.Text)
                        sqlAlb = sqlAlb & ",DEP_ORIGEN=" & _Sesion.Db.SQL.PonComillas(LDepositoOrigen.Text)
                        sqlAlb = sqlAlb & ",CENTRO_COSTE=" & _Sesion.Db.SQL.PonComillas(LDepartamento.Text)
                        ' PARTIDAT receives the combo text as displayed, not _PartidaT.
                        sqlAlb = sqlAlb & ",PARTIDAT=" & _Sesion.Db.SQL.PonComillas(CoPartida.Text)
                        sqlAlb = sqlAlb & ",LOTE_DES=" & _Sesion.Db.SQL.PonComillas(TLote.Text)
                        sqlAlb = sqlAlb & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(cod)

                        ' The weighing form opens and this form closes only if the UPDATE
                        ' succeeds; otherwise the user stays on the last tab with an error
                        ' message.
                        If _Sesion.Db.EjecutarSql(sqlAlb) Then
                            Dim fPesaje As FOpPesaje
                            fPesaje = New FOpPesaje(FOpPesaje.TiposOperacion.Recepcion)
                            ' The weighing starts on the location code chosen in CoUbica, together
                            ' with the origin data loaded on the first tab and the same EstadoM
                            ' that was written above.
                            fPesaje.Recepcionar(cod, SW.Form.Control.Combo.CodigoSeleccionado(CoUbica), nuevoPedido, CoPartida.Text, _paisOri, _paisCri, _paisMat, _nrsMat, _paisDes, _nrsDes, _fechaProd, _fechaCad, _loteProd, EstadoM)

                            Me.Close()
                        Else
                            MsgBox("Error actualizando datos")
                        End If
                    End If
                End If
            End If

            ' After moving forward to the data tab, the caret starts on the date.
            Select Case TabC.SelectedIndex
                Case 1
                    TFecha.Focus()
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub RaPedidoPrevio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaPedidoPrevio.CheckedChanged
        Try
            If _FormCargado Then
                ' The two F4 pictures always show opposite states.
                PictF4a.Visible = Not (RaPedidoPrevio.Checked)
                PictF4b.Visible = Not (PictF4a.Visible)

                ' Each Add takes the page from the other control. In prior-order mode TabC2 shows
                ' the order grid and TabR keeps the supplier page; in no-order mode the two swap.
                If RaPedidoPrevio.Checked Then
                    TabR.TabPages.Add(TabProveedor)
                    TabC2.TabPages.Add(TabPedido)
                    GridPedidos.Focus()
                Else
                    TabC2.TabPages.Add(TabProveedor)
                    TabR.TabPages.Add(TabPedido)
                End If
                ' Mono shows a page moved in from the other tab control only once it is selected anew.
                TabC2.SelectedIndex = -1 : TabC2.SelectedIndex = 0

                ' Refreshes the labels for the new mode. In no-order mode it returns at once, but
                ' its Finally still clears the supplier labels and the order label.
                ComprobarPedidoPrevio()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BRehacerLista_Click(sender As Object, e As EventArgs) Handles BRehacerLista.Click
        RellenaLvPendientes()
    End Sub

    ''' <summary>
    ''' Lists the orders that have neither a close nor a cancel date for the company and the
    ''' delegation in TDelegacion. Series, supplier type and supplier filters are added through
    ''' DimeFiltroSucesivo, and rows are sorted by delivery date and then supplier. The CodPedido
    ''' alias is read by ComprobarPedidoPrevio.
    ''' </summary>
    Private Function RellenaLvPendientes() As Boolean
        Try

            Dim sql As String
            sql = "SELECT C.Cod_Pedido CodPedido,C.Ejercicio,C.Serie,C.Numero,C.COD_TERCERO Proveedor,T.Nombre,C.FECHA_ENTREGA FechaEntrega,C.TIPO_TERCERO TipoPro,C.COD_CENTRO Centro,TC.NOMBRE NombreCentro"
            sql = sql & " FROM " & StrT.Doc.AlbC.Tabla & " C"
            ' The inner join drops orders whose supplier has no row in the third-party table; the
            ' left join keeps orders without a matching centre, with an empty centre name.
            sql = sql & " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            sql = sql & " LEFT JOIN " & _ST.Core.Empresa.TablaCentros & " TC ON TC.COD_TERCERO=C.COD_TERCERO AND TC.COD_CENTRO=C.COD_CENTRO AND TC.COD_TIPO=C.TIPO_TERCERO"
            sql = sql & " WHERE C.FECHA_CIERRE IS NULL AND C.FECHA_ANULACION IS NULL"
            sql = sql & " AND C.EMPRESA=" & _ST.Core.Sistema.Empresa.Codigo.SQL_EntreComillas
            sql = sql & " AND C.DELEGACION=" & TDelegacion.Text.SQL_EntreComillas
            sql = sql & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "SERIE", TSerie.Text)
            sql = sql & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TTipoProv.Text)
            sql = sql & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TProveedor.Text)
            sql = sql & " ORDER BY C.FECHA_ENTREGA,C.COD_TERCERO"

            ' The grid manager is created once against GridPedidos, and later calls only reload it
            ' with the new query.
            If _strGridPedidos Is Nothing Then _strGridPedidos = New DorraLor.XtraGridManager(GridPedidos, _ST.Core.dbE, "RecepPedidos", "Evdebex")
            _strGridPedidos.RellenaLista(sql)

            GridPedidos.Focus()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BTipoProv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoProv.Click
        Try
            Dim tp As String
            ' Only supplier types ("P") are offered, and the list reloads only when a type is
            ' chosen.
            tp = _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(Nothing, False, "P", Nothing)
            If tp <> "" Then
                TTipoProv.Text = tp
                RellenaLvPendientes()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BProveedor.Click
        Try
            Dim Proveido As String
            ' The list reloads even when the picker returns nothing.
            Proveido = _ST.Core.Empresa.Terceros.SeleccionarPorTipo(TProveedor.Text, "P")
            If Proveido <> "" Then TProveedor.Text = Proveido
            RellenaLvPendientes()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both mode radios and both combos: Return becomes Tab so entry moves on. Any
    ''' exception here is swallowed without a message.
    ''' </summary>
    Private Sub RaPedidoPrevio_KeyDown(sender As Object, e As KeyEventArgs) Handles RaPedidoPrevio.KeyDown, RaNoHayPedidoPrevio.KeyDown, CoUbica.KeyDown, CoPartida.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Return
                    SendKeys.Send("{TAB}")
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only in prior-order mode with a grid row whose order row exists and has an
    ''' empty FECHA_CIERRE. The Finally block runs on every path, including the early returns.
    ''' Example: a closed order leaves the supplier labels blank and the red "already received" text
    ''' in place, and the function returns False.
    ''' </summary>
    Private Function ComprobarPedidoPrevio() As Boolean
        Dim codigo As String = ""
        Dim codProveedor As String = ""
        Dim codCentro As String = ""
        Dim codTipoProveedor As String = ""
        Dim pedidoCerrado As Boolean = False

        Try

            Dim dr As DataRow

            If RaPedidoPrevio.Checked Then
                dr = _strGridPedidos.FilaActual()
                If dr IsNot Nothing Then codigo = dr("CodPedido").ToString
            Else
                Return False
            End If

            If String.IsNullOrWhiteSpace(codigo) Then Return False

            ' Refresh paints the progress text at once, since the query below blocks the UI
            ' thread.
            LPedidoProveedor.Text = "Comprobando pedido...."
            LPedidoProveedor.Refresh()

            Dim sql As String
            sql = "SELECT COD_PEDIDO,COD_TERCERO,TIPO_TERCERO,COD_CENTRO,FECHA_CIERRE,DESPIECE_PARTE,CH_DESPIECE FROM " & StrT.Doc.AlbC.Tabla
            sql = sql & " WHERE COD_PEDIDO=" & codigo.SQL_EntreComillas()

            ' The indexes follow the SELECT list: 4 is FECHA_CIERRE, 5 is DESPIECE_PARTE and 6 is
            ' CH_DESPIECE.
            Dim dso()

            dso = _Sesion.Db.DimeValorCampos(sql)

            If dso IsNot Nothing Then
                ' A null close date reads as "", meaning the order is still open.
                If dso(4).ToString() = "" Then
                    codigo = dso(0).ToString
                    codProveedor = dso(1).ToString
                    codTipoProveedor = dso(2).ToString
                    codCentro = dso(3).ToString

                    Dim despiece As String
                    despiece = dso(5).ToString

                    If _Sesion.Db.A_Boolean(dso(6)) Then
                        LChDespiece.Text = "Lote obligatorio"
                    Else
                        LChDespiece.Text = ""
                    End If

                    ' An order linked to a part copies the part code into TParte and the part's
                    ' LOTE into TLote.
                    If despiece <> "" Then
                        Dim dso2()
                        TParte.Text = despiece
                        dso2 = StrT.Operaciones.Partes.DimeDatos(despiece, "LOTE")
                        If dso2 IsNot Nothing Then
                            TLote.Text = dso2(0).ToString
                        End If
                    End If

                    Return True
                Else
                    LPedidoProveedor.ForeColor = System.Drawing.Color.Red
                    LPedidoProveedor.Text = "El pedido " & dso(0).ToString & " ya está recepcionado"
                    pedidoCerrado = True
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        Finally

            ' These labels stay empty unless the order was found open.
            ' LCodigoProveedor_TextChanged then sets or clears the supplier name that the
            ' first-tab check requires.
            LCodigoProveedor.Text = codProveedor
            LTipoProveedor.Text = codTipoProveedor
            LCentroProveedor.Text = codCentro

            ' A blank code gives the red prompt and an open order shows its code in blue; a closed
            ' order keeps the message set above.
            If RaPedidoPrevio.Checked Then
                If String.IsNullOrWhiteSpace(codigo) Then
                    LPedidoProveedor.ForeColor = System.Drawing.Color.Red
                    LPedidoProveedor.Text = "Seleccione el pedido de compra...."
                ElseIf Not pedidoCerrado Then
                    LPedidoProveedor.ForeColor = System.Drawing.Color.DarkBlue
                    LPedidoProveedor.Text = codigo
                End If
            Else
                LPedidoProveedor.Text = ""
            End If

        End Try
        ' Reached for a closed order, an order row not found, or an exception.
        Return False
    End Function
    ''' <summary>
    ''' Leaving either filter box reloads the list with the typed values.
    ''' </summary>
    Private Sub TTipoProv_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTipoProv.Leave, TProveedor.Leave
        RellenaLvPendientes()
    End Sub

    Private Sub LCodigoProveedor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LCodigoProveedor.TextChanged
        Try
            ' An empty code clears the name, which blocks BSiguiente on the first tab.
            If String.IsNullOrWhiteSpace(LCodigoProveedor.Text) Then
                LNombreProveedor.Text = ""
            Else
                LNombreProveedor.Text = _ST.Core.Empresa.Terceros.DimeNombre(LCodigoProveedor.Text)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BLote_Click(sender As Object, e As EventArgs) Handles BLote.Click
        ' The returned value replaces the lot box as it is.
        TLote.Text = StrT.Doc.AlbV.PreguntaLote("")
    End Sub

    ' The observation "..." (F12 in its box): the note written in a larger, multi-line box.
    Private Sub BObservacion_Click(sender As Object, e As EventArgs) Handles BObservacion.Click
        Dim t As String = TObservacion.Text
        ' The box changes only when the prompt is accepted.
        If SW.Util.StrInputBox("Observación:", t, False, False, "", True, True) Then TObservacion.Text = t
    End Sub

    Private Sub LOrigenTipoTercero_TextChanged(sender As Object, e As EventArgs) Handles LOrigenTipoTercero.TextChanged
        ' The three origin handlers copy into the supplier labels only while TabProveedor is the
        ' page shown in TabC2; in prior-order mode those labels come from ComprobarPedidoPrevio
        ' instead.
        If TabC2.SelectedTab Is TabProveedor Then LTipoProveedor.Text = LOrigenTipoTercero.Text
    End Sub

    Private Sub TOrigenTercero_TextChanged(sender As Object, e As EventArgs) Handles TOrigenTercero.TextChanged
        If TabC2.SelectedTab Is TabProveedor Then LCodigoProveedor.Text = TOrigenTercero.Text
    End Sub

    Private Sub TOrigenCentro_TextChanged(sender As Object, e As EventArgs) Handles TOrigenCentro.TextChanged
        If TabC2.SelectedTab Is TabProveedor Then LCentroProveedor.Text = TOrigenCentro.Text
    End Sub

    Private Sub BClienteInterno_Click(sender As Object, e As EventArgs) Handles BClienteInterno.Click
        ' The picker writes the chosen code and name into the two labels passed.
        _ST.Core.Empresa.Terceros.SeleccionarTercerosInternos(LClienteInterno, LClienteInternoNombre)
    End Sub

    Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha.Click
        SW.Util.MostrarCalendario(TFecha)
    End Sub

    Private Sub TFecha_Leave(sender As Object, e As EventArgs) Handles TFecha.Leave
        ' An invalid date reverts to today rather than keeping the bad text.
        If Not IsDate(TFecha.Text) Then
            TFecha.Text = Format(Now, "d")
        End If
    End Sub

    Private Sub BDepositoOrigen_Click(sender As Object, e As EventArgs) Handles BDepositoOrigen.Click
        Try
            ' The chosen deposit code replaces the label, and its description goes to
            ' LDepositoOrigenNombre.
            LDepositoOrigen.Text = _ST.Core.Utilidades.Seleccionar(Nothing, "SELECT DEPOSITO,DESCRIPCION FROM TB_COMPRAS_DEP ORDER BY DEPOSITO", "Dep.origen", True, LDepositoOrigenNombre)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a click of the label, not on a text change, so the internal-client group follows the
    ''' type only after a click. The new order's receptor is sent only while that group is visible.
    ''' </summary>
    Private Sub LTipoProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTipoProveedor.Click
        Try
            If LTipoProveedor.Text = "PI" Then
                GrClienteInterno.Visible = True
            Else
                GrClienteInterno.Visible = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the order header for the no-prior-order path and returns its code, or "" on failure
    ''' or error. Both header dates come from TFecha.
    ''' </summary>
    Public Function GeneraPedidoCompra() As String
        Try
            Dim cod As String

            Dim delegacion As String = ""
            Dim serie As String = ""
            Dim cuenta As String = ""
            Dim subcuenta As String = ""
            Dim comercial As String = ""
            Dim retencion As String = ""
            Dim serieGeneraEvdebex As String = _ST.Core.ParametroConfiguracion("SerieAlbCAut")
            ' An empty parameter falls back to the "PA" series.
            If serieGeneraEvdebex = "" Then serieGeneraEvdebex = "PA"
            Dim paramInfo As String = ""
            Dim nomDelegacion As String
            ' The variables after the delegation code are handed to DimeNombre_Y_Mas and then on
            ' to GrabarCabecera as the delegation's account, subaccount, series, retention and
            ' sales agent.
            nomDelegacion = _ST.Core.Empresa.Delegaciones.DimeNombre_Y_Mas(TDelegacion.Text, delegacion, cuenta, subcuenta, serie, retencion, comercial, paramInfo)

            Dim receptor As String = ""
            If GrClienteInterno.Visible Then receptor = LClienteInterno.Text
            Dim dep As String = ""
            If GrDepositoOrigen.Visible Then dep = LDepositoOrigen.Text

            ' Arguments are positional, so their order must match GrabarCabecera exactly.
            cod = StrT.Doc.AlbC.GrabarCabecera(CDate(TFecha.Text), CDate(TFecha.Text), LTipoProveedor.Text, LCodigoProveedor.Text, LCentroProveedor.Text, "", _ST.Usuario, TDelegacion.Text, nomDelegacion, cuenta, subcuenta, serie, retencion, comercial, "", "", TObservacion.Text, _ST.Core.Empresa.Moneda, True, "", "", serieGeneraEvdebex, "", "", "", "", False, "", "", False, "", receptor, dep, 0, "")
            If cod <> "" Then Return cod

            Return ""

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try

    End Function

    Private Sub BReferencia_Click(sender As Object, e As EventArgs) Handles BReferencia.Click
        Try
            Dim res As String
            res = TReferencia.Text
            If SW.Util.StrInputBox("Referencia", res) Then TReferencia.Text = res
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling the picker leaves the current cost centre unchanged.
    ''' </summary>
    Private Sub BDepartamento_Click(sender As Object, e As EventArgs) Handles BDepartamento.Click
        Try
            Dim cod As String
            cod = _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}")
            If cod <> "" Then
                LDepartamento.Text = cod
                LDepartamentoNombre.Text = _ST.Core.Empresa.CentrosCoste.DimeNombre(cod)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        ' Keeps the supplier labels and order label in step with the highlighted row.
        ComprobarPedidoPrevio()
    End Sub

    Private Sub LPedidoProveedor_Click(sender As Object, e As EventArgs) Handles LPedidoProveedor.Click
        Try
            ' Opens the editor only when the label holds an order code (shown in blue); the red
            ' refusal of a received order also names it.
            If InStr(LPedidoProveedor.Text, "~") > 0 AndAlso LPedidoProveedor.ForeColor = System.Drawing.Color.DarkBlue Then
                Dim cod As String
                cod = LPedidoProveedor.Text
                If cod <> "" Then StrT.Doc.AlbC.PantallaEditar(cod)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub LDelegacion_DoubleClick(sender As Object, e As EventArgs) Handles LDelegacion.DoubleClick
        ' Double-clicking the label unlocks the delegation box, which filters the order list and
        ' is written into new order headers.
        TDelegacion.Enabled = True
    End Sub

    Private Sub FRecepcionar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' If the list was never filled, _strGridPedidos is Nothing; the empty Catch absorbs
            ' that and any other error while saving the layout.
            _strGridPedidos.GuardarLayout()
        Catch

        End Try
    End Sub
End Class
End Namespace
