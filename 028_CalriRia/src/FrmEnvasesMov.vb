' Lists the rows of TB_PED_ENVASES joined to the delivery header table named by Docs.TablaAlbVCab,
' filtered by order code, third-party type, client, centre, container code and two date ranges.
' RellenaLV builds the query from the filter boxes and fills LV, which is the only data the other
' actions read. Delete and edit take the selected row's order and line through DimeLineaActual,
' then call RellenaLV again. New checks that the typed order exists, inserts a line numbered after
' its highest one and opens the editor. When built with an order code, the form loads that order's
' lines as soon as it opens.
Imports System.Windows.Forms
Imports StrExtensiones

Public Class FrmEnvasesMov
    ''' <summary>
    ''' Shared access to the database (dbE) and the company services (Empresa); every handler goes
    ''' through it.
    ''' </summary>
    Dim _core As __Core
    ''' <summary>
    ''' Order code passed at construction; when it is empty the list stays blank until the user
    ''' refreshes it.
    ''' </summary>
    Dim _codPedido As String

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist. The Load handler reads _codPedido
    ''' afterwards.
    ''' </summary>
    Public Sub New(core_ As __Core, Optional codPedido_ As String = "")
        InitializeComponent()
        _core = core_
        _codPedido = codPedido_
    End Sub

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Me.Close()
    End Sub

    Private Sub BBI_DefinirEnvases_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_DefinirEnvases.ItemClick
        _core.Empresa.Envases.WinPantallaMaestro()
    End Sub

    Private Sub FrmEnvasesMov_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Each filter box gets the shared F12 selection hookup. The four date boxes also get
            ' arrow-key date stepping below. All of this runs once, at load.
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipo)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCliente)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCentro)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TEnvases)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaEntregaDesde)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaEntregaHasta)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaDevDesde)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaDevHasta)

            '-EVENTOS SUBIR/BAJAR FECHA CON FLECHAS
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaEntregaDesde)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaEntregaHasta)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaDevDesde)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaDevHasta)
            '---

            If _codPedido <> "" Then
                ' Putting the code into TCodPedido makes RellenaLV add its order filter, so the
                ' opening list shows only that order.
                TCodPedido.Text = _codPedido
                RellenaLV()

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    '****************************************************************************************************
    '****************************************************************************************************
    '------------------------------------------------------------------------------------------------
    Private Sub FrmEnvasesMov_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F5 reloads the list and F11 closes the form. Any exception raised here is discarded
            ' without a message.
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLV()
                Case Keys.F11
                    Me.Close()


            End Select
        Catch ex As Exception

        End Try
    End Sub
    '****************************************************************************************************
    '****************************************************************************************************
    Private Sub BFechaEntregaDesde_Click(sender As Object, e As EventArgs) Handles BFechaEntregaDesde.Click
        ' Each calendar button writes into its own date box, which RellenaLV later reads as a
        ' range bound.
        SW.Util.MostrarCalendario(TFechaEntregaDesde, "")
    End Sub
    Private Sub BFechaEntregaHasta_Click(sender As Object, e As EventArgs) Handles BFechaEntregaHasta.Click
        SW.Util.MostrarCalendario(TFechaEntregaHasta, "")
    End Sub
    Private Sub BFechaDevDesde_Click(sender As Object, e As EventArgs) Handles BFechaDevDesde.Click
        SW.Util.MostrarCalendario(TFechaDevDesde, "")
    End Sub
    Private Sub BFechaDevHasta_Click(sender As Object, e As EventArgs) Handles BFechaDevHasta.Click
        SW.Util.MostrarCalendario(TFechaDevHasta, "")
    End Sub
    '****************************************************************************************************
    '****************************************************************************************************
    '------------------------------------------------------------------------------------------------
    Private Sub BBI_Borrar_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBI_Borrar.ItemClick
        Try
            Dim cod_pedido_ As String
            Dim linea_ As Integer

            cod_pedido_ = ""
            ' DimeLineaActual fills both variables by reference. When it returns False because
            ' nothing is selected, nothing is deleted, but the list is still reloaded below.
            If DimeLineaActual(cod_pedido_, linea_) Then
                ' Quotes in the order code are doubled. The line number is an Integer, so it is
                ' concatenated without quotes.
                If _core.dbE.EjecutarSql("DELETE FROM TB_PED_ENVASES WHERE COD_PEDIDO='" & Replace(cod_pedido_, "'", "''") & "' AND LINEA=" & linea_, False) Then
                    SW.Util.DarMensaje("BORRADO")
                    ' Only after a successful delete, PuntoVerde.AlbVCalcular is run for the same
                    ' order so its figures no longer count the removed line.
                    _core.Empresa.Envases.PuntoVerde.AlbVCalcular(cod_pedido_)
                Else
                    MsgBox("Error borrrando")
                End If
            End If
            ' Runs whether or not a row was deleted, so the list always reflects the table.
            RellenaLV()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    '---------------------------------------------------------------------------------------
    Private Function DimeLineaActual(ByRef Pedido As String, ByRef Linea As Integer) As Boolean
        Try
            ' An empty result means no selection. In that case Linea is left untouched and the
            ' function returns False.
            Pedido = SW.Form.Control.LV.SeleccionId(LV, True)
            If Pedido <> "" Then
                ' SubItems(1) is the Linea column because it is the second column in RellenaLV's
                ' SELECT. Reordering that SELECT breaks this lookup.
                Linea = LV.SelectedItems(0).SubItems(1).Text.A_Integer()
                DimeLineaActual = True
            Else
                DimeLineaActual = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            DimeLineaActual = False
        End Try
    End Function
    '****************************************************************************************************
    '****************************************************************************************************
    Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        ' After the selection dialog, the label is refreshed from the chosen code, because
        ' TextChanged has just cleared it.
        _core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCliente, True, True)
        LCliente.Text = _core.Empresa.Terceros.DimeNombre(TCliente.Text)
    End Sub

    Private Sub BCentros_Click(sender As Object, e As EventArgs) Handles BCentros.Click
        ' The centre picker is narrowed by whatever client and type codes are currently typed.
        _core.Empresa.Centros.WinPantallaSeleccionarCentro(TCentro, TCliente.Text, TTipo.Text, __Core.__Empresa.__Terceros.tiposBasicos.Cliente, True, True, "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
    End Sub

    Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
        _core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipo, True, "C", Nothing)
    End Sub

    Private Sub BEnvases_Click(sender As Object, e As EventArgs) Handles BEnvases.Click
        _core.Empresa.Envases.WinPantallaSeleccionar(TEnvases, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Public Function RellenaLV() As Boolean
        Try
            Dim Sql As String
            ' Bound 15 gives 16 entries, indexes 0 to 15, one for each column in the SELECT below.
            Dim aColumnas(15) As SW.Form.Control.LV.PropiedadesColumnas
            Dim i As Integer
            Dim UltLin As ListViewItem

            ' The list and the total labels are cleared first, so stale totals never remain if the
            ' query fails or returns too few rows.
            LV.Items.Clear()
            LEntr.Text = ""
            LDev.Text = ""
            LSaldo.Text = ""
            LImportePV.Text = ""

            Sql = "SELECT PE.COD_PEDIDO AS CodPedido,PE.LINEA AS Linea"
            Sql = Sql & ",PE.COD_ENVASE AS Envase,PE.DESCRIPCION AS Descripcion"
            Sql = Sql & ",PE.UDS_ENTREGADAS AS Entregadas,PE.UDS_DEVUELTAS AS Devueltas,PE.SALDO AS Saldo"
            Sql = Sql & ",PE.CONTR_P_VERDE AS Contribucion_PV,PE.IMP_P_VERDE AS Importe_PV,PE.DIVISA AS Divisa"
            ' The delivery-note number is built as series, a dash, and the number cast to text.
            Sql = Sql & ",C.SIGES_CDSERIE + '-' + CAST(C.SIGES_CDNUMERO AS VARCHAR) AS Albaran,C.FECHA_ENTREGA AS FechaEntrega"
            Sql = Sql & ",C.TIPO_TERCERO AS TipoTercero,C.COD_TERCERO AS CodTercero,C.NOMBRE_TERCERO AS Nombre,C.COD_CENTRO AS Centro"
            ' This is a comma join, made an inner join by the WHERE below. Lines with no matching
            ' header row are not listed.
            Sql = Sql & " FROM TB_PED_ENVASES PE," & _core.Empresa.Docs.TablaAlbVCab & " C"
            Sql = Sql & " WHERE PE.COD_PEDIDO=C.COD_PEDIDO "
            If TCodPedido.Text <> "" Then Sql = Sql & " AND PE.COD_PEDIDO='" & Replace(TCodPedido.Text, "'", "''") & "'"
            ' Each non-empty filter appends a fragment from DimeFiltroSucesivo on the given alias
            ' and column, with ';' as the separator argument.
            If TTipo.Text <> "" Then Sql = Sql & _core.dbE.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TTipo.Text, False, False, ";")
            If TCliente.Text <> "" Then Sql = Sql & _core.dbE.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TCliente.Text, False, False, ";")
            If TCentro.Text <> "" Then Sql = Sql & _core.dbE.SQL.DimeFiltroSucesivo("C", "COD_CENTRO", TCentro.Text, False, False, ";")
            If TEnvases.Text <> "" Then Sql = Sql & _core.dbE.SQL.DimeFiltroSucesivo("PE", "COD_ENVASE", TEnvases.Text, False, False, ";")
            ' The first date range filters the header's delivery date and the second filters the
            ' line's return date (PE.FECHA_DEV).
            Sql = Sql & _core.dbE.SQL.CondicionFechas("C.FECHA_ENTREGA", TFechaEntregaDesde.Text, TFechaEntregaHasta.Text, True, False)
            Sql = Sql & _core.dbE.SQL.CondicionFechas("PE.FECHA_DEV", TFechaDevDesde.Text, TFechaDevHasta.Text, True, False)

            ' Ordering by order and line keeps each order's lines together and in sequence.
            Sql = Sql & " ORDER BY PE.COD_PEDIDO,PE.LINEA"

            ' Each entry's Columna is set to its own index; widths and formats are then set per
            ' column.
            For i = 0 To 15
                aColumnas(i).Columna = i
            Next
            aColumnas(0).Ancho = 120
            aColumnas(1).Ancho = 30
            aColumnas(2).Ancho = 50
            aColumnas(3).Ancho = 90
            ' Columns 4, 5, 6 and 8 (delivered, returned, balance, amount) are flagged Sumar.
            ' Column 8 shows six decimals, and column 11 uses the short date format "d".
            aColumnas(4).Ancho = 60 : aColumnas(4).Formato = "###,###,##0" : aColumnas(4).Sumar = True
            aColumnas(5).Ancho = 60 : aColumnas(5).Formato = "###,###,##0" : aColumnas(5).Sumar = True
            aColumnas(6).Ancho = 60 : aColumnas(6).Sumar = True : aColumnas(6).Formato = "###,###,##0"
            aColumnas(7).Ancho = 70
            aColumnas(8).Sumar = True : aColumnas(8).Ancho = 80 : aColumnas(8).Formato = "###,###,##0.000000"
            aColumnas(9).Ancho = 50
            aColumnas(10).Ancho = 80
            aColumnas(11).Ancho = 90 : aColumnas(11).Formato = "d"
            aColumnas(12).Ancho = 40
            aColumnas(13).Ancho = 80
            aColumnas(14).Ancho = 100
            aColumnas(15).Ancho = 50


            _core.dbE.LV_Rellenar(LV, Sql, Nothing, aColumnas, False, 0, False, False)

            ' The count shown is the raw LV item count.
            LInfo.Text = LV.Items.Count.ToString

            ' The totals labels take columns 4, 5, 6 and 8, the ones flagged Sumar, from the last
            ' list item. With zero or one item they stay blank.
            If LV.Items.Count > 1 Then
                With LV
                    UltLin = .Items(.Items.Count - 1)
                End With
                LEntr.Text = UltLin.SubItems(4).Text
                LDev.Text = UltLin.SubItems(5).Text
                LSaldo.Text = UltLin.SubItems(6).Text
                LImportePV.Text = UltLin.SubItems(8).Text
            End If

            ' None of the callers in this form use the Boolean result.
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    '****************************************************************************************************
    '****************************************************************************************************
    Private Sub TCliente_Leave(sender As Object, e As EventArgs) Handles TCliente.Leave
        ' The name is looked up only when the box loses focus, not on every keystroke.
        LCliente.Text = _core.Empresa.Terceros.DimeNombre(TCliente.Text)
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub TCliente_TextChanged(sender As Object, e As EventArgs) Handles TCliente.TextChanged
        ' Any edit blanks the name, so a name is never shown beside a code it does not belong to.
        LCliente.Text = ""
    End Sub
    '****************************************************************************************************
    '****************************************************************************************************
    '------------------------------------------------------------------------------------------------
    Private Sub BBI_RehacerLista_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBI_RehacerLista.ItemClick
        RellenaLV()
    End Sub
    '------------------------------------------------------------------------------------------------
    Private Sub BBI_CopiarLista_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBI_CopiarLista.ItemClick
        SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub
    '------------------------------------------------------------------------------------------------
    Private Sub BBI_Editar_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBI_Editar.ItemClick
        Try
            Dim cod_pedido_ As String
            Dim linea_ As Integer

            cod_pedido_ = ""
            If DimeLineaActual(cod_pedido_, linea_) Then
                _core.Empresa.Envases.EditarRegistroEnvase(cod_pedido_, linea_)
            End If
            RellenaLV()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------
    Private Sub TSB_EnvasesNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBI_Nuevo.ItemClick
        Try
            ' A new line needs an explicit order code in TCodPedido. The other filters play no
            ' part here.
            If TCodPedido.Text = "" Then
                SW.Util.DarMensaje("PEDIDO??")
                Exit Sub
            End If

            '-ver q Cod. pedido existe
            Dim Sql As String
            Dim Valores As Object()
            ' The existence check uses the header table. No row means the order is unknown, so
            ' nothing is inserted.
            Sql = "SELECT COD_TERCERO FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & TCodPedido.Text.SQL_EntreComillas("'")
            Valores = _core.dbE.DimeValorCampos(Sql)
            If Valores Is Nothing Then
                MsgBox("NO EXISTE EL PEDIDO '" & TCodPedido.Text & "'")
                Exit Sub
            End If
            '-
            Sql = "SELECT LINEA FROM TB_PED_ENVASES WHERE COD_PEDIDO=" & TCodPedido.Text.SQL_EntreComillas("'") & " ORDER BY LINEA DESC"
            Valores = _core.dbE.DimeValorCampos(Sql)

            Dim iLinea As Integer
            Dim sLinea As String
            If Valores Is Nothing Then
                sLinea = "1"
                iLinea = 1
            Else
                iLinea = _core.dbE.A_Integer(Valores(0))
                iLinea = iLinea + 1
                sLinea = CStr(iLinea)
            End If

            ' The empty column and value lists are filled in by ColocarCampoINSERT, one field per
            ' call.
            Sql = "INSERT INTO TB_PED_ENVASES () VALUES ()"
            Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", TCodPedido.Text, True)
            Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "LINEA", sLinea, False)

            If _core.dbE.EjecutarSql(Sql, False) Then
                ' The editor opens only after a successful insert, on the number just assigned.
                ' The list is reloaded either way.
                _core.Empresa.Envases.EditarRegistroEnvase(TCodPedido.Text, iLinea)
            Else
                MsgBox("Error insertando registro" & vbCrLf & Sql)
            End If
            RellenaLV()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------
    Private Sub BBI_ImprimirLista_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBI_ImprimirLista.ItemClick
        ' Prints the list as currently filtered, under the title "Envases".
        SW.Form.Control.LV.Imprimir(LV, "Envases", "", "", Nothing)
    End Sub
    '****************************************************************************************************

#Region "VARIABLES"

#End Region

#Region "VARIABLES FORMULARIO"

#End Region

End Class
