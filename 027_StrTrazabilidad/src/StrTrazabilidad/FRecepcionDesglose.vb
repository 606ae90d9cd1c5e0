' A Windows form that splits received elements of a closed purchase order into weighed pieces,
' writes traceability data on each new piece and prints its label. The user types an order number;
' leaving that box resolves it into LPedido_0, which fills LV with each article's pending net
' weight. Focusing an article row sets LArticulo_0, and that loads the logistics of the article's
' pending element into Visor1. Saving calls GrabarDatos once per requested repetition, and each
' call divides a pending element and updates the resulting one. The labels LPedido_0 and
' LArticulo_0 are the state that ties these steps together, so they must be set in that order.
Imports CalriRia
Imports StrControles
Imports StrExtensiones
Imports NorsaNia
Imports SW

Namespace StrTrazabilidad
Public Class FRecepcionDesglose
    ''' <summary>
    ''' Built in Load from the label combo, label caption, preview button, labeler combo and LKJ,
    ''' and fixed to the piece label type.
    ''' </summary>
    Private _panelEtiquetado As __Core.__Utilidades.__Etiquetado.__PanelEtiquetado
    ''' <summary>
    ''' Keyboard shortcuts: F1 goes to the order box, F2 to the article list, F8 takes the weight,
    ''' F9 saves, F11 goes to the label combo and F12 closes. F7 has no action.
    ''' </summary>
    Private Sub FRecepcionDesglose_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F1
                    TPedido.Focus()

                Case Keys.F2
                    LV.Focus()
                Case Keys.F7
                Case Keys.F8
                    ' A scale number above zero means a scale is active, so its weight is read.
                    ' Otherwise focus goes to the visor's gross weight box for manual entry.
                    If _ST.Core.Utilidades.Basculas.NumBasculaActual > 0 Then
                        Visor1.LeerPeso(False)
                    Else
                        Visor1.Focus_txtPesoBrutoVisor()
                    End If
                Case Keys.F9
                    ' Runs the save handler directly; it does not use its sender or event
                    ' arguments.
                    BGrabar_Click(Nothing, Nothing)

                Case Keys.F11
                    CoEtiqueta.Focus()
                    CoEtiqueta.SelectAll()
                Case Keys.F12
                    Me.Close()
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Starts the visor with the Desglose register type and creates the label panel. It then sets
    ''' up the list columns and fills the country combos, each with its own key.
    ''' </summary>
    Private Sub FRecepcionDesglose_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaMatanza)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaEnvasado)

            Elemento.ObsDesglose.RellenaCombo(CoObsDesglose)
            _ST.Core.Empresa.Ubicaciones.WinRellenaCombo(CoDetalleDestino, True, "{OmitirAnulados}", "{CampoNombre}", False, False, "", True, "")
            Me.Visor1.IniciarVisor(_ST.Core, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.Desglose, True)
            Me._panelEtiquetado _
                = New __Core.__Utilidades.__Etiquetado.__PanelEtiquetado(_ST.Core, Me.CoEtiqueta, Me.LEtiqueta,
                                                                         Me.BVerEtiqueta, Me.CoEtiquetadora, Me.LKJ,
                                                                        __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Pieza)

            Me.EncabezamientosLV()


            _ST.Core.Empresa.Paises.RellenaCombo(Me.CoNacidoEn, "PAIS_ORIGEN")
            _ST.Core.Empresa.Paises.RellenaCombo(Me.CoCriadoEn, "PAIS_CRIANZA")
            _ST.Core.Empresa.Paises.RellenaCombo(Me.CoSacrificadoEn, "PAIS_MATANZA")
            _ST.Core.Empresa.Paises.RellenaCombo(Me.CoDespiezadoEn, "PAIS_DESPIECE")

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the list with three columns. RellenaArticulos fills them by position, and
    ''' BGrabar_Click reads and rewrites SubItems(2), so the column order must stay as it is.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean
        On Error Resume Next
        LV.Items.Clear()
        LV.Columns.Clear()

        LV.Columns.Add("", "Cod artículo", 140)
        LV.Columns.Add("", "Nombre", 200)
        ' This column holds the article's remaining pending net weight, which BGrabar_Click lowers
        ' after each successful save.
        LV.Columns.Add("Peso neto", 130, HorizontalAlignment.Right)

    End Function
    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub
    Private Sub BFechaEnvasado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaEnvasado.Click
        Try

            Call Util.MostrarCalendario(Me.TFechaEnvasado, "")
            Me.TFechaEnvasado.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BFechaMatanza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaMatanza.Click
        Try
            Call Util.MostrarCalendario(Me.TFechaMatanza, "")
            Me.TFechaMatanza.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Picks one pending element of the current order and article (ID_INICIAL null), ordered by net
    ''' weight with the largest first. It divides that element using the visor's logistics, writes
    ''' the filled-in traceability fields on the resulting element, then reloads it and prints its
    ''' label. It returns True only on that path. When no pending element exists, when the division
    ''' returns no ID, or on an exception, it returns the default False, which BGrabar_Click counts
    ''' as a failure.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Try

            Dim OrdenElem As String
            'buscaun elemento pendiente de rellenar  datos
            Dim ArtAct As String = Me.LArticulo_0.Text
            Dim ElemOrigen As String
            Dim DatosPendientes As String
            ' Same filter and order as LArticulo_0_TextChanged, so it targets the element whose
            ' logistics the visor was given, as long as the pending set has not changed in
            ' between.
            DatosPendientes = " CodPedidoCompra=" + LPedido_0.Text.SQL_EntreComillas("'") _
                           & " AND COD_ARTICULO=" & ArtAct.SQL_EntreComillas("'") _
                           & " AND ID_INICIAL IS NULL "
            OrdenElem = " ORDER BY PESO_BRUTO-TARA DESC"

            ElemOrigen = _Sesion.Db.DimeValorCampo("SELECT ID FROM ELEM_RECEPCION WHERE" _
                                                   & DatosPendientes _
                                                   & OrdenElem)

            If ElemOrigen <> "" Then
                Dim IdResultante As String = ""
                Dim Elem As New Elemento
                Elem.CargarDatos(ElemOrigen, "")
                ' Dividir returns the ID of the element produced by the split, or an empty string
                ' when it fails.
                IdResultante = Elem.Dividir(Visor1.Logistica, "", "")

                '='=============================================================================================================
                '= GRABAR   LOS DATOS DE TRAZABILIDAD EN EL ELEMENDO RESULTANTE DE LA DIVISION
                '='=============================================================================================================
                If IdResultante = "" Then
                    MsgBox("FALLO AL GRABAR")
                Else
                    ' S collects "column=value" pairs. Each block adds a comma only when S already
                    ' holds text, so the first pair has no leading comma. For example, with only
                    ' the raised-in country and Lote2 filled, S becomes
                    ' PAIS_CRIANZA=<quoted>,LOTE2=<quoted>,Lote2Origen=<quoted>.
                    Dim S As String = ""
                    If CoNacidoEn.Text <> "" Then
                        S = "PAIS_ORIGEN=" & _Sesion.Db.SQL.PonComillas(CoNacidoEn.Text)
                    End If
                    If CoCriadoEn.Text <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "PAIS_CRIANZA=" & _Sesion.Db.SQL.PonComillas(CoCriadoEn.Text)
                    End If
                    If CoSacrificadoEn.Text <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "PAIS_SACRIFICIO=" & _Sesion.Db.SQL.PonComillas(CoSacrificadoEn.Text)
                    End If

                    If TNRSMatadero.Text <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "NRS_MATADERO=" & _Sesion.Db.SQL.PonComillas(TNRSMatadero.Text)
                    End If

                    If CoDespiezadoEn.Text <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "PAIS_DESPIECE=" & _Sesion.Db.SQL.PonComillas(CoDespiezadoEn.Text)
                    End If

                    If TNRSDespiece.Text <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "NRS_DESPIECE=" & _Sesion.Db.SQL.PonComillas(TNRSDespiece.Text)
                    End If

                    If TLote2.Text <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "LOTE2=" & _Sesion.Db.SQL.PonComillas(TLote2.Text)
                        ' The same lot text goes into two columns. The leading comma is safe here
                        ' because S is already non-empty after the previous line.
                        S = S & ",Lote2Origen=" & _Sesion.Db.SQL.PonComillas(TLote2.Text)
                    End If

                    ' A date is written only when it parses. Invalid text is skipped silently
                    ' here; BGrabar_Click rejects bad packing and slaughter dates beforehand, but
                    ' the expiry date is checked only at this point.
                    If IsDate(TFechaEnvasado.Text) Then
                        If S <> "" Then S &= ","
                        S = S & "FECHA_PROD=" & _Sesion.Db.SQL.A_Fecha(CDate(TFechaEnvasado.Text), False)
                    End If
                    If IsDate(TFechaMatanza.Text) Then
                        If S <> "" Then S &= ","
                        S = S & "FECHA_MATANZA=" & _Sesion.Db.SQL.A_Fecha(CDate(TFechaMatanza.Text), False)
                    End If
                    If IsDate(TFechaCaducidad.Text) Then
                        If S <> "" Then S &= ","
                        S = S & "FECHA_CAD=" & _Sesion.Db.SQL.A_Fecha(CDate(TFechaCaducidad.Text), False)
                    End If
                    ' Choosing a destination also stamps FECHA_UBICA with the current moment.
                    Dim CodUbicacion As String = SW.Form.Control.Combo.CodigoSeleccionado(Me.CoDetalleDestino, "")
                    If CodUbicacion <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "COD_UBICACION=" & _Sesion.Db.SQL.PonComillas(CodUbicacion) & ",FECHA_UBICA=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                    End If

                    Dim CodObs As String = SW.Form.Control.Combo.CodigoSeleccionado(CoObsDesglose, "")
                    If CodObs <> "" Then
                        If S <> "" Then S &= ","
                        S = S & "ObsDesglose=" & _Sesion.Db.SQL.PonComillas(CodObs)
                    End If


                    ' When LKJ is shown, a container ID is assigned on Elem and written to the
                    ' resulting element. For location code "KJ", the piece is also registered in
                    ' the pulmon. Lote2 is sent only when the checkbox is ticked. A registration
                    ' error only shows a message; the save still goes on and returns True.
                    If Me.LKJ.Visible Then
                        Elem.AsignarIdContainer()
                        If S <> "" Then S &= ","
                        S = S & "IdContainer=" & Elem.IdContainer
                        If CodUbicacion = "KJ" Then
                            Dim DescError As String = ""
                            Dim Lote2 As String = ""
                            If ChRegistrarLote2.Checked Then Lote2 = Me.TLote2.Text
                            If ModKJ.RegistrarEntradaKj(IdResultante, Elem.IdContainer, Lote2, LInfo, DescError) = True Then
                            Else
                                MsgBox("Error registrando entrada en pulmon" & vbCrLf & DescError)
                            End If
                        End If
                    End If
                    ' One UPDATE on the resulting element, sent only when at least one field was
                    ' filled. The ID is placed in single quotes.
                    If S <> "" Then
                        _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET " & S & " WHERE ID='" & IdResultante & "'", False)
                    End If

                    ' Elem is reloaded with the resulting ID, so the label is printed from the
                    ' element as just updated, not from the source element.
                    Elem.CargarDatos(IdResultante, "")
                    Dim CodigoEtiqueta As String = SW.Form.Control.Combo.CodigoSeleccionado(CoEtiqueta, "")
                    ' The label code comes from the combo and is empty when nothing is selected.
                    Elem.SacarEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Pieza, CodigoEtiqueta, "", 0, "", Nothing, 0, False)

                    Return True
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TLote2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TLote2.Enter
        TLote2.SelectAll()
    End Sub
    Private Sub TPedido_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPedido.Enter
        TPedido.SelectAll()
    End Sub
    Private Sub TPedido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TPedido.KeyDown
        SW.Form.__Eventos.KeyDown_TabConEnter(e)
    End Sub
    ''' <summary>
    ''' Runs only while no order is resolved and the text is numeric. It lists closed headers
    ''' (FECHA_CIERRE set) with that number in the current year's EJERCICIO, most recently closed
    ''' first, and lets the user pick one. The chosen reference goes to LPedido_0, which triggers
    ''' RellenaArticulos; the code returned through Codigo goes to LPedido_1.
    ''' </summary>
    Private Sub TPedido_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPedido.Leave
        Try
            Dim Referencia As String
            Dim Sql As String
            Dim Codigo As String

            If LPedido_0.Text = "" Then
                ' The IsNumeric check also guards the unquoted number that is joined into the SQL
                ' below.
                If TPedido.Text <> "" AndAlso IsNumeric(TPedido.Text) Then
                    Sql = "SELECT C.COD_PEDIDO,C.COD_TERCERO,C.FECHA_CIERRE,T.NOMBRE FROM TB_ALBC_CAB AS C," & _ST.Core.Empresa.TablaTerceros _
                    & " AS T WHERE T.COD_TERCERO=C.COD_TERCERO AND C.FECHA_CIERRE IS NOT NULL AND C.NUMERO=" & TPedido.Text _
                    & " AND C.EJERCICIO='" _
                    & Format(Now, "yyyy") & "' ORDER BY C.FECHA_CIERRE DESC"
                    Codigo = ""
                    Referencia = _Sesion.Db.WPantalla_SeleccionarUnDato(Sql, "Seleccione pedido", Codigo)
                    If Referencia <> "" Then
                        Me.LPedido_0.Text = Referencia
                        Me.LPedido_1.Text = Codigo
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Any edit drops the resolved order. Through LPedido_0_TextChanged this empties the list, and
    ''' on Leave the search runs again.
    ''' </summary>
    Private Sub TPedido_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPedido.TextChanged
        Try

            LPedido_0.Text = ""
            LPedido_1.Text = ""
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in this order: order, focused article, nonzero weight, then the packing and
    ''' slaughter dates. A bad date exits before the visor is reset. N comes from TNRepeticiones,
    ''' with 0 or non-numeric text treated as 1. Each loop calls GrabarDatos, which picks the next
    ''' pending element. For example, N=3, weight 2.5 and all three succeeding lowers the row by 7.5
    ''' and shows "TOTAL: 3". If any call fails, the row is not lowered even for the calls that
    ''' succeeded.
    ''' </summary>
    Private Sub BGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrabar.Click
        Try
            If LPedido_0.Text = "" Then
                Util.DarMensaje("¿PEDIDO?")
                TPedido.Focus()
            Else
                If LV.FocusedItem Is Nothing Then
                    Util.DarMensaje("Artículo?")
                Else
                    If Visor1.PesoNeto = 0 Then
                        Util.DarMensaje("Peso?")
                    Else
                        ' IsDate on an empty string is harmless, so evaluating both sides with And
                        ' does no damage.
                        If TFechaEnvasado.Text <> "" And Not IsDate(TFechaEnvasado.Text) Then
                            MsgBox("Fecha de envasado incorrecta")
                            Exit Sub
                        End If
                        If TFechaMatanza.Text <> "" And Not IsDate(TFechaMatanza.Text) Then
                            MsgBox("Fecha de matanza incorrecta")
                            Exit Sub
                        End If

                        Dim N As Integer = TNRepeticiones.Text.A_Integer
                        If N = 0 Then N = 1
                        '=============================================================================================================
                        '= GRABAR   LOS DATOS DE TRAZABILIDAD EN EL ELEMENDO RESULTANTE DE LA DIVISION
                        '='=============================================================================================================
                        Dim Peso As Double
                        ' The weight is taken once before the loop. Every repetition divides by
                        ' the same visor logistics, and the product Peso * Correctos depends on
                        ' that.
                        Peso = Visor1.PesoNeto
                        Dim Fallos As Integer = 0
                        Dim Correctos As Integer = 0

                        For f As Integer = 1 To N
                            If GrabarDatos() Then
                                Util.DarMensaje("OK")
                                Correctos += 1
                            Else
                                Fallos += 1
                            End If
                        Next

                        If Fallos > 0 Then
                            Util.DarMensaje("¡¡¡¡Fallo!!!!")
                        Else
                            If Correctos > 1 Then Util.DarMensaje("TOTAL: " & Correctos)
                            If Not LV.FocusedItem Is Nothing Then
                                ' Only the on-screen figure is lowered; the list is not reloaded
                                ' from the database. The result is formatted with the company
                                ' weight format.
                                LV.FocusedItem.SubItems(2).Text = Format(
                                    LV.FocusedItem.SubItems(2).Text.A_Double - Peso * Correctos,
                                                                     _ST.Core.FormatoPeso)
                            End If
                        End If
                    End If
                    ' Runs after any save attempt once an article is focused, including when the
                    ' weight was zero or a save failed, so the next piece must be weighed again.
                    Visor1.Logistica.PesoBrutoVisor = 0
                    Visor1.Logistica.NumeroUnidadesDato = 0
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BRellenaLv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRellenaLv.Click
        RellenaArticulos()
    End Sub
    ''' <summary>
    ''' Reloads the list whenever the resolved order changes, which also clears it when the order is
    ''' cleared.
    ''' </summary>
    Private Sub LPedido_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LPedido_0.TextChanged
        RellenaArticulos()
    End Sub
    ''' <summary>
    ''' For each article, sums PESO_BRUTO-TARA over the order's pending elements, sorted by article
    ''' code. It then focuses the first row, which sets the article labels and through
    ''' LArticulo_0_TextChanged loads that element into the visor. It returns True even when nothing
    ''' is found, and False only on an exception.
    ''' </summary>
    Private Function RellenaArticulos() As Boolean
        Try

            LV.Items.Clear()

            Dim Pedido As String
            Pedido = Me.LPedido_0.Text
            If Pedido <> "" Then
                Dim Cmd As String = ""
                Cmd = "SELECT A.COD_ARTICULO,A.NOMBRE,SUM(P.PESO_BRUTO-P.TARA) AS PESO_NETO "
                Cmd += " FROM ELEM_RECEPCION AS P,ARTICULOS AS A "
                Cmd &= " WHERE A.COD_ARTICULO=P.COD_ARTICULO "
                Cmd = Cmd + " AND P.CodPedidoCompra=" & Pedido.SQL_EntreComillas("'")
                Cmd &= " AND ID_INICIAL IS NULL"
                Cmd &= " GROUP BY A.COD_ARTICULO,A.NOMBRE"
                Cmd &= " ORDER BY A.COD_ARTICULO"

                Dim DtRes As DataTable

                DtRes = _Sesion.Db.DataTable(Cmd, Nothing, "Table", False)
                If DtRes IsNot Nothing AndAlso DtRes.Rows.Count <> 0 Then

                    For Each Dr As DataRow In DtRes.Rows
                        Dim LVi As New ListViewItem(Dr.Item(0).ToString)

                        LVi.SubItems.Add(Dr.Item(1).ToString)
                        LVi.SubItems.Add(Format(Dr.Item(2), _ST.Core.FormatoPeso))
                        LV.Items.Add(LVi)
                    Next
                End If
            End If
            ' Setting FocusedItem does not change the selection, so SelectedIndexChanged is not
            ' raised and the labels are updated by a direct call instead.
            If LV.Items.Count > 0 Then
                LV.FocusedItem = LV.Items(0)
                Me.LvSeleccionarLineaActual()
            End If

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub LV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LV.KeyDown
        SW.Form.__Eventos.KeyDown_TabConEnter(e)
    End Sub
    Private Sub LV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged

        LvSeleccionarLineaActual()
    End Sub
    ''' <summary>
    ''' Copies the focused row's code and name into the article labels, or clears them when no row
    ''' is focused. BGrabar_Click checks the same FocusedItem.
    ''' </summary>
    Private Function LvSeleccionarLineaActual() As Boolean
        Try

            If LV.FocusedItem Is Nothing Then
                Me.LArticulo_0.Text = ""
                Me.LArticulo_1.Text = ""
            Else
                Me.LArticulo_0.Text = LV.FocusedItem.Text
                Me.LArticulo_1.Text = LV.FocusedItem.SubItems(1).Text
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")

        End Try
    End Function
    Private Sub TFechaEnvasado_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFechaEnvasado.Enter
        TFechaEnvasado.SelectAll()
    End Sub
    ''' <summary>
    ''' An invalid packing date is reported and wiped when the box is left. The slaughter date has
    ''' no such handler and is checked only when saving.
    ''' </summary>
    Private Sub TFechaEnvasado_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFechaEnvasado.Leave
        Try
            If TFechaEnvasado.Text <> "" Then
                If Not IsDate(TFechaEnvasado.Text) Then
                    MsgBox("FECHA INCORRECTA " & TFechaEnvasado.Text)
                    TFechaEnvasado.Text = ""
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the Lote2 checkbox only when the destination text, upper-cased, is "KJ". GrabarDatos
    ''' compares the selected code instead of the text. Exceptions here are ignored.
    ''' </summary>
    Private Sub CoDetalleDestino_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoDetalleDestino.TextChanged
        Try

            Select Case SL.Datos.VCad(Me.CoDetalleDestino.Text.ToUpper, "")
                Case "KJ"
                    ChRegistrarLote2.Visible = True
                Case Else
                    ChRegistrarLote2.Visible = False

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BFechaCaducidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFechaCaducidad.Click
        Try
            Call Util.MostrarCalendario(Me.TFechaCaducidad, "")
            Me.TFechaCaducidad.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TNRepeticiones_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNRepeticiones.Enter
        Try
            TNRepeticiones.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus to the save button without saving.
    ''' </summary>
    Private Sub TNRepeticiones_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TNRepeticiones.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then BGrabar.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Finds the same pending element that GrabarDatos would divide, gives its logistics to the
    ''' visor and reads the weight. Nothing changes when the label is empty, no element is pending
    ''' or the element has no logistics.
    ''' </summary>
    Private Sub LArticulo_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LArticulo_0.TextChanged
        Try

            Dim ArtAct As String = Me.LArticulo_0.Text
            Dim OrdenElem As String
            If ArtAct <> "" Then

                Dim ElemOrigen As String
                Dim DatosPendientes As String
                DatosPendientes = " CodPedidoCompra=" & Me.LPedido_0.Text.SQL_EntreComillas("'") _
                               & " AND COD_ARTICULO=" & ArtAct.SQL_EntreComillas("'") _
                               & " AND ID_INICIAL IS NULL "
                OrdenElem = " ORDER BY PESO_BRUTO-TARA DESC"

                ElemOrigen = _Sesion.Db.DimeValorCampo("SELECT ID FROM ELEM_RECEPCION WHERE" _
                                                       & DatosPendientes _
                                                       & OrdenElem)

                If ElemOrigen <> "" Then

                    Dim NewId As String = ""
                    Dim Elem As New Elemento
                    Elem.CargarDatos(ElemOrigen, "")

                    Dim Log As __Logistica = Elem.Logistica
                    If Not Log Is Nothing Then
                        Visor1.Logistica = Log
                        Visor1.LeerPeso(False)
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
