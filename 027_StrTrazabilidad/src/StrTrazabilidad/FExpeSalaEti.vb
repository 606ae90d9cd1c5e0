' Prints labels for order lines from a Windows form. The user sets filters (order code, article
' type, family, delivery dates, customer, order range), and SacarEtiquetas turns them into a SQL
' query over the line table, the header table and ARTICULOS. It then passes each returned row to
' StrT.Doc.AlbV.Expediciones.SacarEtiquetasExpedicion and adds up the copies reported. Pressing
' Enter in TCodPedido, pressing F10 or clicking the toolbar button all run that same method. The
' shared _Imprimiendo flag blocks a second run and lets F1 cancel the current one. Load must run
' first because it creates the helpers and shows or hides controls by company code.
Imports SW.Util

Namespace StrTrazabilidad
Public Class FExpeSalaEti
    Inherits System.Windows.Forms.Form


#Region "Declaraciones"
    Dim _Eventos As SW.Form.__Eventos
    ''' <summary>
    ''' True only while SacarEtiquetas is running; the Finally block always sets it back, and F1
    ''' sets it to False to cancel.
    ''' </summary>
    Dim _Imprimiendo As Boolean
    ''' <summary>
    ''' Built in Load from the label and printer controls with TiposEtiqueta.Picking, while
    ''' SacarEtiquetas itself selects the label format with TiposEtiqueta.Primera.
    ''' </summary>
    Dim _panelEtiquetado As CalriRia.__Core.__Utilidades.__Etiquetado.__PanelEtiquetado

#End Region

    ''' <summary>
    ''' Returns the sum of numCopias over every row whose SacarEtiquetasExpedicion call returned
    ''' True. It returns 0 on bad dates, an unusable label format, a failed order request, a run
    ''' already in progress, or an exception, because the Catch branch has no Return and VB then
    ''' returns the Integer default.
    ''' </summary>
    Private Function SacarEtiquetas() As Integer

        Dim tablaPedidos As DataTable
        Dim i As Integer
        Dim filasLeidas As Integer
        Dim sAux As String
        Dim fila As DataRow
        Dim f1 As Date
        Dim f2 As Date
        Dim sSql As String
        Dim sTipoArticulo As String
        Dim sFamilia As String
        Dim sTipoTercero As String
        Dim sCodTercero As String
        Dim filtro As String
        Dim bImpresionNormal As Boolean
        Dim dAhora As Date
        Dim hayFiltrosExcluyentes As Boolean
        Dim orderKJ As String
        Dim numCopias As Integer
        Dim etiquetasNoImpresas As Integer

        ' Application.DoEvents inside the row loop can deliver F10 or Enter again, and this guard
        ' turns that second call into a no-op.
        If _Imprimiendo Then Return 0

        Try

            sTipoArticulo = Me.TTipoArt.Text
            sFamilia = Me.TFamilia.Text
            filtro = ""
            dAhora = Now()

            hayFiltrosExcluyentes = False

            ' The check only takes effect when the checkbox is visible, which Load arranges for
            ' company "EC" only. It reaches SacarEtiquetasExpedicion as hayFiltrosExcluyentes.
            If ChComprobarSaldoKJ.Visible Then
                If ChComprobarSaldoKJ.Checked Then hayFiltrosExcluyentes = True
            End If

            Cursor.Current = Cursors.WaitCursor


            ' Only tab 0 has its own branch. Any other index falls through to siguiente_paso,
            ' which applies the date, order-range and customer filters and prompts for an empty
            ' type or family.
            Select Case Me.TabC.SelectedIndex
                Case 0
                    sAux = Me.TCodPedido.Text.ToUpper.Trim
                    ' The text is cut to 15 characters, which keeps the padding at the lineaKJ
                    ' line non-negative. Every "C" then becomes "0" and every "S" becomes "5", so
                    ' " c12s " ends up as "0125", and that value is written back into the box.
                    If sAux.Length > 15 Then sAux = sAux.Substring(0, 15)

                    sAux = sAux.Replace("C", "0")
                    sAux = sAux.Replace("S", "5")


                    Me.TCodPedido.Text = sAux
                    ' Single quotes are doubled so the literal stays closed. Only headers with no
                    ' FECHA_CIERRE match, and the jump to siguiente_paso2 skips the date and
                    ' customer filters.
                    filtro = " AND C.COD_PEDIDO='" & sAux.Replace("'", "''") & "' AND C.FECHA_CIERRE IS NULL "
                    If sTipoArticulo <> "*" And sTipoArticulo <> "" Then filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("A", "TIPO_ARTICULO", sTipoArticulo, False, False, ";")
                    If sFamilia <> "*" And sFamilia <> "" Then filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", sFamilia, False, False, ";")
                    bImpresionNormal = True
                    GoTo siguiente_paso2

            End Select

siguiente_paso:

            sTipoTercero = Me.TTipoCliente.Text
            sCodTercero = Me.TCliente.Text

            If sTipoArticulo = "" Then sTipoArticulo = StrT.Datos.Articulos.SeleccionarTipoArticulo(Nothing, False)
            If sFamilia = "" Then sFamilia = _ST.Core.Empresa.Familias.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")

            If IsDate(Me.TFechaIni.Text) Then
                f1 = DateValue(Me.TFechaIni.Text)
            Else
                MsgBox("Fecha incorrecta")
                Return 0
            End If

            If IsDate(Me.TFechaFin.Text) Then
                f2 = DateValue(Me.TFechaFin.Text)
            Else
                MsgBox("Fecha final incorrecta")
                Return 0
            End If

            If sTipoArticulo <> "*" And sTipoArticulo <> "" Then filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("A", "TIPO_ARTICULO", sTipoArticulo, False, False, ";")
            If sFamilia <> "*" And sFamilia <> "" Then filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", sFamilia, False, False, ";")

            ' Converting each date to a string and back through DateValue keeps only the date part
            ' for the condition on C.FECHA_ENTREGA.
            filtro = filtro & _Sesion.Db.SQL.CondicionFechas("C.FECHA_ENTREGA", CStr(DateValue(CStr(f1))), CStr(DateValue(CStr(f2))), True, False)

            ' Lines that already have ETI_PREP set are left out. The rollback further down clears
            ' ETI_PREP again so that those lines match this filter once more.
            filtro = filtro & " AND L.ETI_PREP IS NULL AND ID_PT IS NULL"

            ' Both bounds are inclusive and are compared as quoted strings, so "100" sorts before
            ' "99".
            If TPedidoDesde.Text <> "" Then
                filtro = filtro & " AND C.COD_PEDIDO>=" & _Sesion.Db.SQL.PonComillas(TPedidoDesde.Text)
            End If

            If TPedidoHasta.Text <> "" Then
                filtro = filtro & " AND C.COD_PEDIDO<=" & _Sesion.Db.SQL.PonComillas(TPedidoHasta.Text)
            End If


            filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", sTipoTercero, False, False, ";")
            filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", sCodTercero, False, False, ";")

siguiente_paso2:

            ' The filter text is appended straight after the join conditions, so every fragment
            ' added to filtro must begin with its own AND.
            sSql = "SELECT C.COD_PEDIDO,C.FECHA_ENTREGA,C.COD_TERCERO,C.COD_CENTRO,C.NOMBRE_TERCERO,C.NOMBRE_CENTRO," &
                        "L.SIGES_NMLINEA,L.COD_ARTICULO,L.CONCEPTO,L.PESO,L.UDS,C.CODIGO_DIA," &
                        "L.TIPO_ALMACEN,L.DESCRIPCION,L.ESTADO FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " AS L,ARTICULOS AS A," & _ST.Core.Empresa.Docs.TablaAlbVCab & " AS C " &
                        "WHERE " &
                        " L.COD_PEDIDO=C.COD_PEDIDO AND A.COD_ARTICULO=L.COD_ARTICULO " & filtro


            ' When no order option is checked, the query has no ORDER BY. F8 and F9 only check the
            ' first two options.
            If Me.RaOrdenPedido.Checked Then
                sSql = sSql & " ORDER BY C.COD_PEDIDO,L.SIGES_NMLINEA"
            ElseIf Me.RaOrdenArticulos.Checked Then
                sSql = sSql & " ORDER BY A.TIPO_ARTICULO,A.FAMILIA,A.COD_ARTICULO"
            ElseIf Me.RaOrdenRuta.Checked Then
                sSql = sSql & " ORDER BY C.COD_RUTA,C.ORDEN_RUTA,C.COD_PEDIDO"
            ElseIf Me.RaOrdenAgente.Checked Then
                sSql = sSql & " ORDER BY C.AGENTE,C.COD_PEDIDO"
            End If

            _Imprimiendo = True
            LImpr.Visible = True

            tablaPedidos = _Sesion.Db.DataTable(sSql, Nothing, "Table", False)


            ' A Nothing or empty result skips printing but still reaches the confirmation
            ' questions below. The rollback loop then runs zero times because filasLeidas stays 0.
            If tablaPedidos IsNot Nothing AndAlso tablaPedidos.Rows.Count > 0 Then

                Dim codigoEtiqueta As String = SW.Form.Control.Combo.CodigoSeleccionado(Me.CoEtiqueta, "")
                Dim formato As String = ""

                ' If the format cannot be selected, the method returns 0 before any row is
                ' printed, and the Finally block still clears _Imprimiendo.
                If Not _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Primera, codigoEtiqueta, formato) Then
                    MsgBox("Formato de etiqueta incorrecto:" & codigoEtiqueta)
                    Return 0
                End If

                orderKJ = ""
                Dim numPalets As Integer = 0
                Dim oListaMensajes As New SW.FListaMensajes

                ' The empty branch leaves orderKJ as "". IniciarExpedicion runs only when
                ' ChNoSolicitarKj is both visible and unchecked. Its reference is "STR" followed
                ' by the 14-digit yyyyMMddHHmmss stamp of the current time.
                If ChNoSolicitarKj.Checked Or Not ChNoSolicitarKj.Visible Then

                Else
                    orderKJ = StrT.Datos.Almacen.KJ.Host.IniciarExpedicion("", "4000", 20, "", StrT.Datos.Almacen.KJ.Host.TipoExpedicion.Etiquetas, "STR" & Format(Now(), "yyyyMMddHHmmss"), oListaMensajes)
                    oListaMensajes.NuevaLinea("KJ ORDER=" & orderKJ)


                    ' An empty order aborts the whole run before any label is printed, after the
                    ' message list has been shown.
                    If orderKJ = "" Then
                        oListaMensajes.NuevaLinea("ERROR OBTENIENDO ORDER")
                        oListaMensajes.ShowDialog()
                        Return 0
                    End If
                End If


                ' DoEvents lets the F1 handler clear _Imprimiendo. The flag is checked only after
                ' the current row is handled, so cancelling stops the run after that row.
                For Each fila In tablaPedidos.Rows
                    Application.DoEvents()
                    filasLeidas = filasLeidas + 1
                    Dim cod_pedido As String = fila("COD_PEDIDO").ToString
                    Dim codigoDia As String = fila("CODIGO_DIA").ToString
                    Dim numLinea As Integer = _Sesion.Db.A_Integer(fila("SIGES_NMLINEA"))
                    Dim lineaKJ As String = Space(15 - Len(cod_pedido)) & cod_pedido & CStr(numLinea)
                    Dim cod_tercero As String = fila("COD_TERCERO").ToString
                    Dim cod_centro As String = fila("COD_CENTRO").ToString
                    Dim nombre_tercero As String = fila("NOMBRE_TERCERO").ToString
                    Dim nombre_centro As String = fila("NOMBRE_CENTRO").ToString
                    Dim peso As Double = _Sesion.Db.A_Double(fila("PESO"))
                    Dim almacen As String = fila("TIPO_ALMACEN").ToString
                    Dim desc_art As String = fila("DESCRIPCION").ToString
                    Dim estado As String = fila("ESTADO").ToString
                    Dim cod_art As String = fila("COD_ARTICULO").ToString
                    Dim fechaEntrega As String = Format(fila("FECHA_ENTREGA"), "d")
                    Dim uds As Double = _Sesion.Db.A_Double(fila("UDS"))

                    ' CInt rounds halves to even, so 2.5 units are passed as 2 and 3.5 as 4.
                    ' numCopias is added only when the call returns True.
                    If StrT.Doc.AlbV.Expediciones.SacarEtiquetasExpedicion(cod_pedido, numLinea, formato, orderKJ, numPalets, cod_art, Me.CoLote.Text, peso, CInt(uds), hayFiltrosExcluyentes, oListaMensajes, fechaEntrega, almacen, estado, desc_art, lineaKJ, numCopias, "", ChPausa.Checked, False) Then
                        etiquetasNoImpresas = etiquetasNoImpresas + numCopias
                    End If

                    If _Imprimiendo Then

                    Else
                        DarMensaje("CANCELADO")
                        Exit For
                    End If

                    ' Shows rows read and copies so far, for example "12-30".
                    Me.LInfo.Text = CStr(filasLeidas) & "-" & CStr(etiquetasNoImpresas)
                Next


                ' The message log is shown only outside tab 0, and only when ChMostrarLog is
                ' checked.
                If Me.TabC.SelectedIndex = 0 Or Not Me.ChMostrarLog.Checked Then


                Else
                    oListaMensajes.ShowDialog()

                End If

            End If


siguiente_paso4:

            LImpr.Visible = False


            ' These questions are asked only for runs outside tab 0, where bImpresionNormal stays
            ' False.
            If Not bImpresionNormal Then
                If MsgBox("¿Ha ido todo bien?", vbYesNo) = MsgBoxResult.No Then
                    If MsgBox("¿Desea que sea posible volver a sacar las etiquetas?", vbYesNo) = MsgBoxResult.Yes Then
                        Cursor.Current = Cursors.WaitCursor

                        ' Clears ETI_PREP on the lines this run went through whose value is later
                        ' than dAhora. Those lines then match the ETI_PREP IS NULL filter
                        ' again.
                        i = 0
                        Dim n As Integer
                        ' Only the first filasLeidas rows are revisited, which are the ones the
                        ' loop reached before it finished or was cancelled.
                        For n = 0 To filasLeidas - 1
                            fila = tablaPedidos.Rows(n)
                            i = i + _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET ETI_PREP=NULL WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(fila("COD_PEDIDO").ToString) & " AND SIGES_NMLINEA=" & CStr(_Sesion.Db.A_Integer(fila("SIGES_NMLINEA"))) & " AND ETI_PREP>" & _Sesion.Db.SQL.A_Fecha(dAhora, True), False)
                        Next
                        MsgBox(CStr(i) & " REGISTROS AFECTADOS")

                        Cursor.Current = Cursors.Default
                    End If
                End If
            End If

            ' After a successful run, the caller shows "n-OK" when this value is above 0.
            Return etiquetasNoImpresas

        Catch ex As Exception
            MostrarError(ex, "")


        Finally

            ' This block also runs after each early Return inside the Try, so the flag, the labels
            ' and the cursor are always reset.
            _Imprimiendo = False
            LImpr.Visible = False
            Me.LInfo.Text = ""
            Cursor.Current = Cursors.Default

        End Try

    End Function

    ''' <summary>
    ''' Makes sure the focus moves to TCodPedido only on the first activation, not every time the
    ''' form is reactivated.
    ''' </summary>
    Dim bYaActivado As Boolean


    Private Sub FExpeSalaEti_Activated(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Activated
        Try
            If Not bYaActivado Then
                bYaActivado = True
                Me.TCodPedido.Focus()

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' F1 cancels a running print, and otherwise focuses the order code. F2 to F9 move to the
    ''' filter fields or choose the sort order, F10 prints and F11 closes the form.
    ''' </summary>
    Private Sub FExpeSalaEti_KeyDown(ByVal eventSender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F1
                    If _Imprimiendo Then
                        _Imprimiendo = False
                    Else
                        Me.TCodPedido.Focus()
                        Me.TCodPedido.SelectAll()
                    End If

                Case System.Windows.Forms.Keys.F2
                    Me.TTipoCliente.Focus()
                    Me.TTipoCliente.SelectAll()
                Case System.Windows.Forms.Keys.F3
                    Me.TCliente.Focus()
                    Me.TCliente.SelectAll()
                Case System.Windows.Forms.Keys.F4
                    Me.TTipoArt.Focus()
                    Me.TTipoArt.SelectAll()
                Case System.Windows.Forms.Keys.F5
                    Me.TFamilia.Focus()
                    Me.TFamilia.SelectAll()
                Case System.Windows.Forms.Keys.F6
                    Me.TFechaIni.Focus()
                    Me.TFechaIni.SelectAll()
                Case System.Windows.Forms.Keys.F7
                    Me.TFechaFin.Focus()
                    Me.TFechaFin.SelectAll()
                Case System.Windows.Forms.Keys.F8
                    Me.RaOrdenPedido.Focus()
                    Me.RaOrdenPedido.Checked = True
                Case System.Windows.Forms.Keys.F9
                    Me.RaOrdenArticulos.Focus()
                    Me.RaOrdenArticulos.Checked = True
                Case System.Windows.Forms.Keys.F10
                    Me.SacarEtiquetas()

                Case System.Windows.Forms.Keys.F11

                    Me.Close()
            End Select

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Sets up the helpers, the F12 pickers and today's date in both date boxes, the short format
    ''' that IsDate accepts later. It then shows or hides controls depending on the company code.
    ''' </summary>
    Private Sub FExpeSalaEti_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            _Eventos = New SW.Form.__Eventos

            _Eventos.Enter_SelectAll(Me)

            _panelEtiquetado = New CalriRia.__Core.__Utilidades.__Etiquetado.__PanelEtiquetado(_ST.Core, Me.CoEtiqueta, Me.LEtiqueta, Me.BVerEtiqueta, Me.CoEtiquetadora, Me.LKJ, CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Picking)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFechaIni)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFechaFin)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TCliente)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFamilia)

            Me.TTipoCliente.Text = _ST.Empresa.TipoClienteDefecto()
            Me.TFechaIni.Text = Format(_ST.Core.DimeFecha(False), "d")
            Me.TFechaFin.Text = Format(_ST.Core.DimeFecha(False), "d")

            Select Case _ST.Core.Sistema.Empresa.Codigo
                Case "EC"

                    ' Setting Checked raises CheckedChanged when the value changes, and that
                    ' handler makes ChNoSolicitarKj visible.
                    Me.ChComprobarSaldoKJ.Visible = True
                    Me.ChComprobarSaldoKJ.Checked = True

                    StrT.Datos.Almacen.KJ.Host.RellenaStoreDetail(Nothing)

                    ' The lot entries end in "%", and their text reaches SacarEtiquetasExpedicion
                    ' unchanged as CoLote.Text.
                    CoLote.Items.Add("")
                    CoLote.Items.Add("Hemosa%")
                    CoLote.Items.Add("Tello%")

                Case Else
                    ChNoSolicitarKj.Checked = True

                    LLote.Visible = False
                    CoLote.Visible = False

            End Select


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter with a non-blank code starts a run. SacarEtiquetas still reads the selected tab, so a
    ''' tab other than 0 applies the wider filters. Afterwards the text is selected again so the
    ''' next code replaces it.
    ''' </summary>
    Private Sub TCodPedido_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCodPedido.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then
                If Me.TCodPedido.Text.Trim <> "" Then
                    Dim n As Integer = SacarEtiquetas()
                    If n > 0 Then
                        DarMensaje(CStr(n) + "-OK")
                    End If


                    e.Handled = True

                    Me.TCodPedido.Focus()
                    Me.TCodPedido.SelectAll()
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try


    End Sub
    Private Sub TFechaIni_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFechaIni.KeyDown

        ' Every key pressed in this box goes to UsarFlechasParaFecha, which may change the date
        ' text.
        SW.Form.Control.Text.UsarFlechasParaFecha(Me.TFechaIni, e.KeyCode, "")

    End Sub


    Private Sub TFechaFin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFechaFin.KeyDown


        ' Same handling as TFechaIni, applied to the end date.
        SW.Form.Control.Text.UsarFlechasParaFecha(Me.TFechaFin, e.KeyCode, "")

    End Sub


    Private Sub BFechaIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaIni.Click
        ' Opens the calendar tied to TFechaIni; the chosen value must still pass IsDate in
        ' SacarEtiquetas.
        SW.Util.MostrarCalendario(Me.TFechaIni, "")
    End Sub

    Private Sub BFechaFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaFin.Click

        SW.Util.MostrarCalendario(Me.TFechaFin, "")

    End Sub

    Private Sub BCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCliente.Click

        ' Writes the chosen customer into TCliente, which feeds the COD_TERCERO filter on runs
        ' outside tab 0.
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(Me.TCliente, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)

    End Sub

    Private Sub BFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFamilia.Click

        ' Fills TFamilia, which is read as the family filter when the next run starts.
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(Me.TFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")

    End Sub

    Private Sub BTipoCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoCliente.Click

        ' Fills TTipoCliente, which feeds the TIPO_TERCERO filter.
        _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(Me.TTipoCliente, True, "C", Nothing)

    End Sub

    Private Sub BTipoArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoArt.Click

        StrT.Datos.Articulos.SeleccionarTipoArticulo(Me.TTipoArt, True)

    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()

    End Sub

    Private Sub TSB_SacarEtiquetas_Click(sender As Object, e As EventArgs) Handles TSB_SacarEtiquetas.Click
        ' Runs the same method as F10. It returns at once if a run is already in progress.
        Me.SacarEtiquetas()
    End Sub

    Private Sub ChComprobarSaldoKJ_CheckedChanged(sender As Object, e As EventArgs) Handles ChComprobarSaldoKJ.CheckedChanged
        Me.ChNoSolicitarKj.Visible = Me.ChComprobarSaldoKJ.Checked
    End Sub
End Class
End Namespace
