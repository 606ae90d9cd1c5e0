' Drives the shipments screen. On load it reads configuration parameters to preset the date,
' customer-type and location fields. The same parameters decide which action buttons are shown or
' enabled, and set the refresh timer interval. Rellenar is the central refresh: F5, the refresh
' button, the date and the customer type all call it. It counts pending and prepared headers, then
' RellenaLista fills whichever tab is selected. Counters and header lists share one WHERE clause
' from DimeFiltroSql, so pending and prepared rows differ only by whether the closing date is set.
' Grid managers are created on first use and emptied when the form closes.
Imports DorraLor
Imports CalriRia
Imports StrControles
Imports SW
Imports SL
Imports DevExpress.XtraGrid
Imports StrExtensiones
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils

Namespace StrTrazabilidad
Partial Public Class XF_Expediciones
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Any error while closing is caught and dropped, with no message shown.
    ''' </summary>
    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XF_Expediciones_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F5 refreshes the counters and the current tab, and F11 closes the form. Other keys
            ' pass through.
            Select Case e.KeyCode
                Case Keys.F5 : Rellenar()
                Case Keys.F11 : Me.Close()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XF_Expediciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Form.Control.Text.EventoUsarFlechaParaFecha(TFecha)
            Form.__Eventos.ColocarEventosSeleccionarF12(TFecha)
            Form.Control.Text.EventoUsarFlechaParaFecha(TFechaHasta)
            Form.__Eventos.ColocarEventosSeleccionarF12(TFechaHasta)
            ' Only the start date is preset, from the core date as a short date. The end date is
            ' left for the user.
            TFecha.Text = Format(_ST.Core.Fecha, "d")

            Form.__Eventos.ColocarEventosSeleccionarF12(TTipoCliente)
            TTipoCliente.Text = _ST.Core.ParametroConfiguracion("AlbVListaTipoTercero")
            ' The configured third-party type list is used first. The company's default customer
            ' type applies only when the parameter comes back empty.
            If TTipoCliente.Text = "" Then TTipoCliente.Text = _ST.Empresa.TipoClienteDefecto
            TUbicacion.Text = _ST.Core.ParametroConfiguracion("UbicacionPT")

            ' Each button follows its own flag. Visible hides the action, while Enabled leaves it
            ' on screen but greyed. The colective-label button shows for any nonzero integer, and
            ' the inventory button is hidden when its flag is true.
            BNuevoPedido.Visible = _ST.Core.ParametroConfiguracion("ExpNuevoPedido").A_Boolean
            BEditarPedido.Visible = _ST.Core.ParametroConfiguracion("ExpEditarPedido").A_Boolean
            BNuevoAlbEscaneando.Visible = _ST.Core.ParametroConfiguracion("ExpNuevoAlbVEscaner").A_Boolean
            BAlbaranDirecto.Visible = _ST.Core.ParametroConfiguracion("ExpNuevoAlbVDirecto").A_Boolean
            BExpedicionPorId.Enabled = _ST.Core.ParametroConfiguracion("ExpedicionPorId").A_Boolean
            BExpedicionCanales.Enabled = _ST.Core.ParametroConfiguracion("ExpedicionCanales").A_Boolean
            BExpMedianteEtiPedido.Visible = _ST.Core.ParametroConfiguracion("ExpeColectiv").A_Integer <> 0
            BInventario.Visible = Not _ST.Core.ParametroConfiguracion("ExpOcultarInventario").A_Boolean

            ' For the listed company codes the three shortcuts are enabled whatever the flags
            ' above said, so this block must run after them. Enabling does not show a button whose
            ' Visible flag came out false.
            Select Case _ST.Core.Sistema.Empresa.Codigo
                Case "SUME", "EC"
                    BExpMedianteEtiPedido.Enabled = True
                    BExpedicionPorId.Enabled = True
                    BExpedicionCanales.Enabled = True
            End Select

            LEmpresa.Text = _ST.Core.Sistema.Empresa.Codigo

            ' The per-centre production chart is built for the core date only when EsECM is true.
            ' Otherwise _grafico is Nothing and its tab is hidden, so any code using _grafico must
            ' allow Nothing.
            If _ST.Core.Sistema.Empresa.EsECM Then
                BOpPesajePaletsCYE.Visible = True
                _grafico = New StrProduccion.__GraficoProduccion(_Sesion.Db, Pict1, Format(_ST.Core.Fecha, "d"), StrProduccion.__GraficoProduccion.tiposGrafico.PT_XCentro, "")
            Else
                BOpPesajePaletsCYE.Enabled = False
                _grafico = Nothing
                XtraTabPageGraficoPorCentros.PageVisible = False
            End If

            LDelegacion.Text = _ST.Core.Sistema.Empresa.Delegacion
            LUsuario.Text = _ST.Core.Identificacion.Usuario.Codigo
            LPerfil.Text = _ST.Core.Identificacion.Perfil
            LPuesto.Text = _ST.Core.Puesto

            _Eventos = New Form.__Eventos
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)
            ' The parameter is in seconds. For example, 30 gives 30000 ms, while 100 gives 100000
            ' and is capped at 65000. Zero or a negative value leaves the timer's existing
            ' interval unchanged.
            Dim intervalo As Integer = _ST.Core.ParametroConfiguracion("AlbVExpeListaSegund").A_Integer * 1000
            If intervalo > 0 Then
                If intervalo > 65000 Then intervalo = 65000
                Timer1.Interval = intervalo
            End If

            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha.Click
        Try
            ' Whatever the calendar leaves in TFecha, the lists are refreshed right after.
            SW.Util.MostrarCalendario(TFecha, "")
            Rellenar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TFecha_Leave(sender As Object, e As EventArgs) Handles TFecha.Leave
        Try
            ' An unparsable start date is replaced by today's date from the local clock, not the
            ' core date used on load, and then the lists refresh.
            If Not IsDate(TFecha.Text) Then TFecha.Text = Format(Now, "d")
            Rellenar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once both counters and the selected list are refreshed. On an error it shows
    ''' the message and falls out returning False.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Dim s As String

        Try

            ' Pending count, meaning headers whose closing date is null under the shared filter.
            s = "SELECT COUNT(COD_PEDIDO) From " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C WITH(NOLOCK)"
            s += " WHERE " & DimeFiltroSql(False)
            LPedidosPendientes.Text = _Sesion.Db.DimeValorCampo(s)

            ' Prepared count, using the same filter but requiring a closing date.
            s = "SELECT COUNT(COD_PEDIDO) From " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C WITH(NOLOCK)"
            s += " WHERE " & DimeFiltroSql(True)
            LAlbPreparados.Text = _Sesion.Db.DimeValorCampo(s)

            RellenaLista()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Dispatches on the selected tab page. The detail checkbox is shown only on the two header
    ''' tabs, because only RellenaListaCab reads it. Any other tab page is left as it was.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        ChDetallado.Visible = False
        If XtraTabExpediciones.SelectedTabPage Is XtraTabPageArticulos Then
            RellenaListaArticulos()
        ElseIf XtraTabExpediciones.SelectedTabPage Is XtraTabPageListaPedidos Then
            ChDetallado.Visible = True
            RellenaListaCab(False)
        ElseIf XtraTabExpediciones.SelectedTabPage Is XtraTabPageListaAlbaranes Then
            ChDetallado.Visible = True
            RellenaListaCab(True)
        ElseIf XtraTabExpediciones.SelectedTabPage Is XtraTabPageAlmacen Then
            RellenaAlmacen()
        End If
        Return True
    End Function

    Private Sub BRefrescar_Click(sender As Object, e As EventArgs) Handles BRefrescar.Click
        Rellenar()
    End Sub

    Private Sub BTipoCliente_Click(sender As Object, e As EventArgs) Handles BTipoCliente.Click
        Try
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoCliente, True, "C", Nothing)
            Rellenar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Creates one manager per header grid on first request and reuses it afterwards. Both managers
    ''' use the Evdebex option and differ by grid control and layout key.
    ''' </summary>
    Private Function StrGridCab(esAlbaran As Boolean) As XtraGridManager
        If esAlbaran Then
            If _StrGridExpCabAlb Is Nothing Then _StrGridExpCabAlb = New XtraGridManager(GridCabAlb, _Sesion.Db, "ExpedicionCabAlb", "Evdebex", "")
            Return _StrGridExpCabAlb
        Else

            If _StrGridExpCabPed Is Nothing Then
                Dim gestor As New XtraGridManager(GridCabPed, _Sesion.Db, "ExpedicionCabPed", "Evdebex", "")
                _StrGridExpCabPed = gestor
            End If

            Return _StrGridExpCabPed
        End If

    End Function

    Private Function RellenaListaCab(esAlbaran As Boolean) As Boolean
        Try
            ' Rejects an unparsable start date, a start year before 1900, or, when the end date is
            ' enabled, a bad or pre-1900 end date. In that case it empties the header grid and its
            ' matching lines grid and returns False. For example, a start of 01/01/1899 empties
            ' both grids.
            If Not IsDate(TFecha.Text) OrElse (ChFechaHasta.Checked AndAlso (Not IsDate(TFechaHasta.Text) OrElse CDate(TFechaHasta.Text).Year < 1900)) OrElse CDate(TFecha.Text).Year < 1900 Then
                If esAlbaran Then
                    If Not _StrGridExpLinAlb Is Nothing Then _StrGridExpLinAlb.VaciarLista()
                Else
                    If Not _StrGridExpLinPed Is Nothing Then _StrGridExpLinPed.VaciarLista()
                End If
                StrGridCab(esAlbaran).VaciarLista()
                Exit Function
            End If
            Dim s As String = "SELECT C.COD_PEDIDO AS Pedido,C.FECHA_ENTREGA AS FechaEntrega,C.CODIGO_DIA [Cod.dia]"
            s += ",C.TIPO_TERCERO TipoTercero,C.COD_TERCERO AS Cliente,C.NOMBRE_TERCERO AS Nombre"
            s += ",C.COD_CENTRO AS Centro,C.NOMBRE_CENTRO NombreCentro"
            s += ",C.COD_RUTA AS Ruta,C.ORDEN_RUTA OrdenRuta,C.FECHA_CIERRE FechaCierre"

            Dim e As String
            If esAlbaran Then e = "ExpedicionCabAlb" Else e = "ExpedicionCabPed"

            Dim cOpcion As String
            ' Detailed mode adds four subqueries over ELEM_RECEPCION and switches the grid option
            ' to Detalle. Reserved rows match COD_PEDIDO_ORI when it is present and fall back to
            ' COD_PEDIDO. Scanned count, pieces and net kilos (gross minus tare) match COD_PEDIDO
            ' only.
            If ChDetallado.Checked Then
                s += ",(SELECT COUNT(ID) FROM ELEM_RECEPCION WITH(NOLOCK) WHERE COD_PEDIDO_VENTA=COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO) AND DESTINO='Almacen') [Reg.Reservados]"
                s += ",(SELECT COUNT(ID) FROM ELEM_RECEPCION WITH(NOLOCK) WHERE COD_PEDIDO_VENTA=C.COD_PEDIDO AND DESTINO='Expedicion') [Reg.Escaneados]"
                s += ",(SELECT SUM(NUM_BULTOS) FROM ELEM_RECEPCION WITH(NOLOCK) WHERE COD_PEDIDO_VENTA=C.COD_PEDIDO AND DESTINO='Expedicion') [pzRol]"
                s += ",(SELECT SUM(PESO_BRUTO-TARA) FROM ELEM_RECEPCION WITH(NOLOCK) WHERE COD_PEDIDO_VENTA=C.COD_PEDIDO AND DESTINO='Expedicion') kgRol"
                cOpcion = "Detalle"
            Else
                cOpcion = "Evdebex"
            End If

            ' Reusing the counters' filter keeps the list consistent with the totals. Rows sort by
            ' delivery date, day code, route and route order.
            s = s & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C WITH(NOLOCK)"
            s = s & " WHERE " & DimeFiltroSql(esAlbaran)
            s += " ORDER BY C.FECHA_ENTREGA,C.CODIGO_DIA,C.COD_RUTA,C.ORDEN_RUTA"

            ' The key e selects the layout and must match the name given to the manager in
            ' StrGridCab.
            Return StrGridCab(esAlbaran).RellenaLista(e, cOpcion, s, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds a condition that starts with the annulment check and appends each further piece. When
    ''' TFecha is not a date it returns 0=1, so every query gets no rows and the counters read zero.
    ''' </summary>
    Private Function DimeFiltroSql(Optional preparados As Boolean = False) As String
        If IsDate(TFecha.Text) Then
            Dim s = "C.FECHA_ANULACION IS NULL"
            ' With the end date enabled, the range comes from CondicionFechas. Otherwise a row
            ' matches only when its delivery date, cast to a date, equals TFecha, so the time part
            ' is ignored.
            If ChFechaHasta.Checked Then
                s = s & _ST.Core.dbE.SQL.CondicionFechas("C.FECHA_ENTREGA", TFecha.Text, TFechaHasta.Text, True, False)
            Else
                s += " AND CAST(C.FECHA_ENTREGA AS DATE)=" & _Sesion.Db.SQL.A_Fecha(TFecha.Text, False)
            End If
            If preparados Then s = s & " AND C.FECHA_CIERRE IS NOT NULL " Else s = s & " AND C.FECHA_CIERRE IS NULL "
            ' Customer types and routes are each appended through DimeFiltroSucesivo, with ';' as
            ' the separator between values.
            s = s & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TTipoCliente.Text, False, False, ";")
            s = s & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_RUTA", TRuta.Text, False, False, ";")
            ' The delegation filter is added only when LDelegacion, filled on load, is not empty.
            ' The value is quoted through SQL_EntreComillas.
            If Me.LDelegacion.Text <> "" Then s = s & " AND C.SIGES_CDDELEGA=" & LDelegacion.Text.SQL_EntreComillas("'")
            Return s
        Else
            Return "0=1"
        End If


    End Function

    Private Sub TTipoCliente_EditValueChanged(sender As Object, e As EventArgs) Handles TTipoCliente.EditValueChanged
        Try
            ' Every edit of the customer type triggers a full refresh, and errors here are dropped
            ' without a message.
            Rellenar()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XF_Expediciones_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Empties each of the six grid managers that was created. Managers never built are
            ' still Nothing and are skipped.
            If Not _StrGridExpLinPed Is Nothing Then _StrGridExpLinPed.VaciarLista()
            If Not _StrGridExpLinAlb Is Nothing Then _StrGridExpLinAlb.VaciarLista()
            If Not _StrGridExpCabPed Is Nothing Then _StrGridExpCabPed.VaciarLista()
            If Not _StrGridExpCabAlb Is Nothing Then _StrGridExpCabAlb.VaciarLista()
            If Not _StrGridArtic Is Nothing Then _StrGridArtic.VaciarLista()
            If Not _StrGridAlmacen Is Nothing Then _StrGridAlmacen.VaciarLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
