' Handles the labelling side of the weighing form. It recalculates the running totals of weighings
' and decides which label format to print. It prints repeated, fixed-weight, totals, box and
' pallet labels, and wires the pickers for article, dates, lots, supplier, client and incidents.
' Totals come from one aggregate query over ELEM_RECEPCION, limited to this workstation and the
' current order or operation, and then narrowed by article, box and pallet. Label choice goes
' through CodigoEtiqueta and StrEtiquetado1, where the value {Articulo} defers to the article's
' own label. A box or pallet click prints the current grouping's label and then takes a new SSCC.
Imports NorsaNia
Imports SW.Util
Imports DevExpress.XtraEditors
Imports CalriRia
Imports StrExtensiones.Extensiones
Imports StrTrazabilidad.StrT
Imports StrTrazabilidad.StrT.Doc.PedidosVentas
Imports SL
Imports CalriRia.Vinculo
Imports PelvoTra.PelvoTra
Imports CalriRia.Datos
Imports SW
Imports CalriRia.A3
Imports CalriRia.Utilidades
Imports SW.Form
Imports CalriRia.SacarEtiquetaAProcAntDesact
Imports StrControles.Portapapeles
Imports CalriRia.Portapapeles
Imports System.Collections.Concurrent


Namespace StrTrazabilidad
Partial Friend Class FOpPesaje
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one aggregate query and runs it up to four times: once for the whole scope, then once
    ''' each with an article, box or pallet filter added. Each run fills three labels with the
    ''' count, the sum of packages and the net weight (gross minus tare). Only the first three of
    ''' the six selected columns are shown. Without a sales order, Piezas and Deposito empty the
    ''' query, so nothing runs and every total label keeps its previous text.
    ''' </summary>
    Private Function RecalcularTotales() As Boolean
        Try
            Dim Sql As String = ""

            Sql = "SELECT COUNT(ID),SUM(NUM_BULTOS),SUM(PESO_BRUTO-TARA)"
            Sql += ",SUM(NumUnidades),SUM(NumCajas),SUM(NumPalets)"
            Sql += " FROM ELEM_RECEPCION"
            ' The ID must begin with the workstation code, so with a code X only weighings whose
            ' ID starts with X are counted.
            Sql += " WHERE ID LIKE " & (_ST.Core.Puesto & "%").SQL_EntreComillas
            ' A sales order takes precedence over the operation type: when one is set, every
            ' operation counts only that order's weighings.
            If _CodPedidoVenta <> "" Then
                Sql += " AND COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(_CodPedidoVenta)
            Else
                Select Case _Operacion
                    Case TiposOperacion.Piezas
                        Sql = ""
                    Case TiposOperacion.Recepcion
                        Sql += " AND CODPEDIDOCOMPRA=" & _Sesion.Db.SQL.PonComillas(_CodPedidoCompra)
                    Case TiposOperacion.Deposito
                        Sql = ""
                    Case TiposOperacion.PT
                        ' For finished product without an order, the scope is weighings whose
                        ' production date is not earlier than Now as A_Fecha renders it.
                        Sql += " AND FECHA_PROD>=" & _Sesion.Db.SQL.A_Fecha(Now)
                End Select
            End If


            ' An empty query means this operation has no scope, so none of the four groups of
            ' totals is touched.
            If Sql <> "" Then
                Dim Dr As Object()
                Dr = _Sesion.Db.DimeValorCampos(Sql)
                ' When DimeValorCampos returns Nothing, the labels keep their previous values
                ' rather than being cleared.
                If Dr IsNot Nothing Then
                    LTotalPesadas.Text = Dr(0).ToString
                    LTotalUd.Text = Dr(1).ToString
                    LTotalKg.Text = Dr(2).ToString
                End If
                'Ahora hago lo articulo
                Dim CodArt As String
                ' The article, box and pallet totals reuse the scope query plus one equality
                ' filter each, so they are subsets of the overall totals. An empty code shows
                ' zeros without querying.
                CodArt = TCodArticulo.Text
                If CodArt <> "" Then
                    Dim SqlB As String = Sql & " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArt)
                    Dr = _Sesion.Db.DimeValorCampos(SqlB)
                    If Dr IsNot Nothing Then
                        LTotalArticuloPesadas.Text = Dr(0).ToString
                        LTotalArticuloUd.Text = Dr(1).ToString
                        LTotalArticuloKg.Text = Dr(2).ToString
                    End If
                Else
                    LTotalArticuloPesadas.Text = "0"
                    LTotalArticuloUd.Text = "0"
                    LTotalArticuloKg.Text = "0"
                End If

                'Caja
                Dim CodCaja As String
                CodCaja = LCodCaja.Text
                If CodCaja <> "" Then
                    Dim SqlB As String = Sql & " AND CODCAJA=" & _Sesion.Db.SQL.PonComillas(CodCaja)
                    Dr = _Sesion.Db.DimeValorCampos(SqlB)
                    If Dr IsNot Nothing Then
                        LTotalCajaPesadas.Text = Dr(0).ToString
                        LTotalCajaUd.Text = Dr(1).ToString
                        LTotalCajaKg.Text = Dr(2).ToString
                    End If
                Else
                    LTotalCajaPesadas.Text = "0"
                    LTotalCajaUd.Text = "0"
                    LTotalCajaKg.Text = "0"
                End If
                'Palet
                Dim CodPalet As String
                CodPalet = LCodPalet.Text
                If CodPalet <> "" Then
                    Dim SqlB As String = Sql & " AND COD_PALET=" & _Sesion.Db.SQL.PonComillas(CodPalet)
                    Dr = _Sesion.Db.DimeValorCampos(SqlB)
                    If Dr IsNot Nothing Then
                        LTotalPaletPesadas.Text = Dr(0).ToString
                        LTotalPaletUd.Text = Dr(1).ToString
                        LTotalPaletKg.Text = Dr(2).ToString
                    End If
                Else
                    LTotalPaletPesadas.Text = "0"
                    LTotalPaletUd.Text = "0"
                    LTotalPaletKg.Text = "0"
                End If

            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' When the info label reads "Grabado " followed by an ID, a click strips that prefix and opens
    ''' the element's edit screen. Any other text does nothing.
    ''' </summary>
    Private Sub LInfo_Click(sender As Object, e As EventArgs) Handles LInfo.Click
        Try
            Dim S As String = LInfo.Text
            ' InStr returns the match position, and any non-zero position counts as True.
            If InStr(S, "Grabado ") Then
                S = S.Replace("Grabado ", "")
                Elemento.PantallaEditar(S)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the label code to print. It is empty when labelling is disabled. Otherwise it is
    ''' the control's code as is, or, for the placeholder {Articulo}, the ETIQUETA field of the
    ''' current article. When the EtiPredArticuloFija parameter is on and the article has a label,
    ''' the control is set to that code and locked, so later calls read it directly.
    ''' </summary>
    Private Function CodigoEtiqueta() As String
        Try
            If EtiquetadoDesactivado Then Return ""
            ' Re-enabled on every call so a lock left by a previous article does not stick after
            ' the article changes. It is locked again below if still needed.
            StrEtiquetado1.Enabled = True
            Dim CodEti As String
            CodEti = StrEtiquetado1.CodigoEtiqueta
            'Ojo está como campo Activo en FMaestroArticulos
            If CodEti = "{Articulo}" Then
                'Miro en el Articulo
                Dim CodArt As String = TCodArticulo.Text
                ' With no article selected there is no article label to look up.
                If CodArt = "" Then Return ""
                CodEti = _ST.Core.Empresa.Articulos.ValorCampo(CodArt, "ETIQUETA").ToString
                If CodEti <> "" Then
                    If _ST.Core.ParametroConfiguracion("EtiPredArticuloFija").A_Boolean Then
                        StrEtiquetado1.CodigoEtiqueta = CodEti
                        StrEtiquetado1.Enabled = False
                    End If
                End If
                Return CodEti
            Else
                Return CodEti
            End If
        Catch ex As Exception

            ' Any error is shown and returns "", which callers see as no label.
            MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Prints a run of labels using the code stored on the current work-order line: ETI_HIJA when
    ''' hija is True, otherwise ETI_PIEZA. The control's code is swapped to that value for the run
    ''' and restored in Finally, so the operator's selection is unchanged afterwards. Each label is
    ''' one PulsarGrabar(True) call.
    ''' </summary>
    Private Function GenerarRistraEtiquetasPiezas(hija As Boolean) As Boolean
        Dim Salida As Boolean
        Dim Eti As String = StrEtiquetado1.CodigoEtiqueta
        Try
            Dim CodEti As String = ""
            ' Needs both a work order and a line number above zero; otherwise only a message is
            ' shown. With And, both sides are evaluated even when Parte is empty.
            If Parte <> "" And Visor1.Logistica.LineaParte > 0 Then
                Dim Campo As String
                If hija Then
                    Campo = "ETI_HIJA"
                Else
                    Campo = "ETI_PIEZA"
                End If
                Dim w As Object() = StrT.Doc.Partes.DimeValorCamposL(Parte, Visor1.Logistica.LineaParte, Campo)
                If w IsNot Nothing Then
                    If w(0).ToString <> "" Then
                        CodEti = w(0).ToString
                        ' A failure setting the code is shown, but the run still proceeds with
                        ' whatever code the control holds.
                        Try
                            StrEtiquetado1.CodigoEtiqueta = CodEti
                        Catch ex As Exception
                            SW.Util.MostrarError(ex)
                        End Try
                        Dim NumEtis As String = "1"
                        ' When ChPreguntarNumeroEtiquetas is checked, the input box is skipped and
                        ' the default of 1 is used. Otherwise the operator is asked, and
                        ' cancelling prints nothing. Non-numeric text makes CInt throw, which the
                        ' outer handler shows.
                        If ChPreguntarNumeroEtiquetas.Checked OrElse SW.Util.StrInputBox("Nº de etiquetas:", NumEtis) Then
                            For j As Integer = 1 To CInt(NumEtis)
                                PulsarGrabar(True)
                            Next
                        End If
                    Else
                        MsgBox("No se ha indicado ningún valor en el parte para el campo " & Campo & " (línea del parte " & Visor1.Logistica.LineaParte & ")")
                        Salida = False
                        ' Jumping to Salir leaves the Try through its Finally, so the original
                        ' label code is still put back.
                        GoTo Salir
                    End If
                End If
            Else
                MsgBox("No se ha indicado el parte de trabajo")
            End If
            Return Salida
        Catch ex As Exception
            MostrarError(ex)
        Finally
            StrEtiquetado1.CodigoEtiqueta = Eti
        End Try
Salir:

    End Function
    ''' <summary>
    ''' Prints several labels with the same weight. The gross weight on the scale display is
    ''' captured once and written back before every save, so each label carries the weight shown
    ''' when the option was chosen. This is available only for finished product and reception, and
    ''' only with a positive net weight.
    ''' </summary>
    Private Sub GrabarRegistrosAPesoFijoMenuItem_Click(sender As Object, e As EventArgs) Handles GrabarRegistrosAPesoFijoMenuItem.Click
        Try

            If _Operacion = TiposOperacion.PT Or _Operacion = TiposOperacion.Recepcion Then
                If Visor1.PesoNeto > 0 Then
                    'True porque tiene un peso fijo como viene de la balanza
                    Dim PesoBalanza As Decimal = Visor1.PesoBrutoVisor
                    Dim NumEtis As String = ""
                    If SW.Util.StrInputBox("Nº de etiquetas:", NumEtis) Then
                        ' The answer is converted implicitly. Empty or non-numeric text throws and
                        ' is shown by the handler, and zero or a negative number prints nothing.
                        Dim Num As Integer = NumEtis
                        For j = 1 To Num
                            Visor1.Logistica.PesoBrutoVisor = PesoBalanza
                            PulsarGrabar(True)
                        Next
                    End If
                Else
                    MsgBox("Introduzca antes el peso")
                End If
            Else
                MsgBox("Esta opción solo esta disponible para etiquetado de producto o de recepciones")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BSeriePr_Click(sender As Object, e As EventArgs) Handles BSeriePr.Click
        _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(TSeriePr)
    End Sub

    ''' <summary>
    ''' Prints one totals label for the accumulated weighings. A new logistics record is built for
    ''' the current article with the total kg and units shown, and labelled with the current origin,
    ''' destination, dates, lot and work order. The label code is taken from TEtiTotales if filled,
    ''' else from the EtiTotalTodo parameter, else from CodigoEtiqueta.
    ''' </summary>
    Private Sub LTotalKg_Click(sender As Object, e As EventArgs) Handles LTotalKg.Click, EtiquetaTotalesMenuItem.Click
        Try
            Dim EtiTotalTodo As String = _ST.Core.ParametroConfiguracion("EtiTotalTodo")
            If EtiTotalTodo = "" Then EtiTotalTodo = CodigoEtiqueta()
            If TEtiTotales.Text <> "" Then EtiTotalTodo = TEtiTotales.Text
            Dim Eti As New Elemento
            ' The totals are read back from the labels, so they reflect the last RecalcularTotales
            ' run or the last reset.
            Dim PesoF As Decimal = LTotalKg.Text.A_Decimal
            Dim NumUnidadesF As Integer = LTotalUd.Text.A_Integer
            LInfo.Text = ""
            Dim Lote As String = TLote.Text
            'A veces lote tiene un @ al principio para separarlo
            If Lote <> "" AndAlso Lote.Substring(0, 1) = "@" Then Lote = Lote.Substring(1)
            ' The date label text is converted implicitly; an unparsable date throws and is shown
            ' by the handler.
            Dim FechaF As Date = LFecha.Text
            Dim CoDDeti As String = CoDetalleDestino.CodigoSeleccionado
            Dim LogisticaNueva As CalriRia.__Logistica
            'Y ahora grabo la Nueva Logistica
            LogisticaNueva = CalriRia.__Logistica.__NuevaLogistica_PL(_ST.Core, TCodArticulo.Text, 0, PesoF, NumUnidadesF)

            Eti.AsignarDatosBasicos(LogisticaNueva, EstadoActual(), CoOrigen.Text, CoDestino.Text, FechaF, FechaF, CoDetalleOrigen.CodigoSeleccionado, CoDDeti, Lote, Parte, , Visor1.Logistica.LineaParte, 0, , TLote2.Text, , _CentroCosteDestino, ChProvisional.Checked)
            Eti.CodCliente = _CodCliente
            If Eti.SacarEtiqueta(DimeTipoEti(), EtiTotalTodo, , , , LInfoCom) Then
                ' The reset of the counters is offered only after the label has printed
                ' successfully.
                If MsgBox("¿Pongo a cero los contadores de pesadas?", vbYesNo) = vbYes Then
                    '24/01/2012: LO pongo a ""  no a 0 que puede haber algún error si salta el cambio de fecha
                    LTotalPesadas.Text = ""
                    LTotalUd.Text = ""
                    LTotalKg.Text = ""
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The first click opens a box by taking a new SSCC. Later clicks print the current box's
    ''' grouping label with the sales order and the format in TEtiCaja, then open the next box. The
    ''' box totals are zeroed for the new box, and focus returns to the gross weight entry so
    ''' weighing continues.
    ''' </summary>
    Private Sub LCodCaja_Click(sender As Object, e As EventArgs) Handles LCodCaja.Click
        Try
            If LCodCaja.Text = "" Then
                LCodCaja.Text = _ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(True)
            Else
                _ST.Core.Empresa.ProduccionAgrupaciones.SacarEtiquetaAgrupacion(LCodCaja.Text, _CodPedidoVenta, ChEtiquetarConDatosProcesados.Checked, , TEtiCaja.Text, True)
                LCodCaja.Text = _ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(True)
            End If
            DarMensaje("Nueva caja:" & LCodCaja.Text)
            LTotalCajaPesadas.Text = "0"
            LTotalCajaUd.Text = "0"
            LTotalCajaKg.Text = Format(0, _ST.Core.FormatoPeso)
            Visor1.Focus_txtPesoBrutoVisor()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the box, but for pallets: it passes False where the box passes True, and uses
    ''' the format in TEtiPalet.
    ''' </summary>
    Private Sub LCodPalet_Click(sender As Object, e As EventArgs) Handles LCodPalet.Click
        Try
            If LCodPalet.Text = "" Then
                LCodPalet.Text = _ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False)
            Else
                _ST.Core.Empresa.ProduccionAgrupaciones.SacarEtiquetaAgrupacion(LCodPalet.Text, _CodPedidoVenta, ChEtiquetarConDatosProcesados.Checked, , TEtiPalet.Text, False)
                LCodPalet.Text = _ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False)
            End If
            DarMensaje("Nuevo palé:" & LCodPalet.Text)
            LTotalPaletPesadas.Text = "0"
            LTotalPaletUd.Text = "0"
            LTotalPaletKg.Text = Format(0, _ST.Core.FormatoPeso)
            Visor1.Focus_txtPesoBrutoVisor()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BEtiCaja_Click(sender As Object, e As EventArgs) Handles BEtiCaja.Click
        Try
            Dim cod As String = ""
            ' The format field changes only when the picker is confirmed; cancelling keeps the
            ' previous box format.
            If _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja, cod) Then
                TEtiCaja.Text = cod
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BEtiPalet_Click(sender As Object, e As EventArgs) Handles BEtiPalet.Click
        Try
            Dim cod As String = ""
            ' Same as the box format, using the pallet grouping label type.
            If _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_palet, cod) Then
                TEtiPalet.Text = cod
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    Private Sub BFechaCaducidad2_Click(sender As Object, e As EventArgs) Handles BFechaCaducidad2.Click
        frmDatosOrigen.PreguntarFechaCaducidad()
    End Sub

    ''' <summary>
    ''' The classification controls are shown only while the option is checked; errors here are
    ''' ignored.
    ''' </summary>
    Private Sub ChClasificacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChClasificacion.CheckedChanged
        Try
            LClasificacion.Visible = ChClasificacion.Checked
            CoClasificacion.Visible = ChClasificacion.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BProveedor_Click(sender As Object, e As EventArgs) Handles BProveedor.Click
        Dim Res As String
        Res = _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TProveedor, True)
        ' The supplier name is refreshed only when a supplier was actually chosen.
        If Res <> "" Then ColocaNombreProve()
    End Sub
    ''' <summary>
    ''' Errors from the name lookup are swallowed, and the name label keeps its previous text.
    ''' </summary>
    Private Function ColocaNombreProve() As Boolean
        Try
            LProveedorNombre.Text = _ST.Core.Empresa.Terceros.DimeNombre(TProveedor.Text)
            Return True
        Catch ex As Exception
        End Try
    End Function
    Private Sub TProveedor_Leave(sender As Object, e As EventArgs) Handles TProveedor.Leave
        ColocaNombreProve()
    End Sub

    Private Sub TProveedor_TextChanged(sender As Object, e As EventArgs) Handles TProveedor.TextChanged

    End Sub

    Private Sub RegistrarInicToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrarInicToolStripMenuItem.Click
        Try
            ' Maps the operation to the incident type R, P or D for the last weighing. Piezas has
            ' no mapping and passes an empty type.
            If _UltimoId <> "" Then
                Dim Tipo As String = ""
                Select Case _Operacion
                    Case TiposOperacion.Recepcion
                        Tipo = "R"
                    Case TiposOperacion.PT
                        Tipo = "P"
                    Case TiposOperacion.Deposito
                        Tipo = "D"
                End Select
                _ST.Core.Empresa.Produccion.Incidencias.WinPantallaRegistrarIncidencia(_UltimoId, Tipo)
            Else
                MsgBox("No hay última pesada")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ListaIncidenciasMenuItem_Click(sender As Object, e As EventArgs) Handles ListaIncidenciasMenuItem.Click
        Try
            ' Same mapping as incident registration, but opens the list of incidents for the last
            ' weighing.
            If _UltimoId <> "" Then
                Dim Tipo As String = ""
                Select Case _Operacion
                    Case TiposOperacion.Recepcion
                        Tipo = "R"
                    Case TiposOperacion.PT
                        Tipo = "P"
                    Case TiposOperacion.Deposito
                        Tipo = "D"
                End Select
                _ST.Core.Empresa.Produccion.Incidencias.WinPantallaListaIncidencias(_UltimoId, 0, Tipo)
            Else
                MsgBox("No hay última pesada")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    '19/04/2021
    Private Function ColocarParametrosEtiqueta() As Boolean
        ' Looks up the name of the selected label format. The ask-number-of-labels checkbox is
        ' shown only when that name contains {PREG_N_ETI}. The placeholder {Articulo} is first
        ' resolved through CodigoEtiqueta, which may lock the control to the article's label.
        Try
            Dim EP As String = StrEtiquetado1.CodigoEtiqueta
            Dim EPA As String = EP
            Dim EPNombre As String = ""
            Dim ObjSel As String
            If EP = "{Articulo}" Then
                ObjSel = CodigoEtiqueta()
            Else
                ObjSel = EP
            End If

            If ObjSel <> "" Then
                _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(DimeTipoEti(), ObjSel, EPNombre)
                ' SeleccionaEtiqueta can change ObjSel. When it does for a fixed code, the control
                ' is set back to the code it had, so this lookup does not alter the operator's
                ' choice.
                If EPA <> ObjSel And EP <> "{Articulo}" Then
                    StrEtiquetado1.CodigoEtiqueta = EP
                End If
            End If
            If EPNombre <> "" Then
                If InStr(EPNombre, "{PREG_N_ETI}") > 0 Then
                    ChPreguntarNumeroEtiquetas.Visible = True
                Else
                    ChPreguntarNumeroEtiquetas.Visible = False
                End If
            Else
                ChPreguntarNumeroEtiquetas.Visible = False
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub CambiarParteMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarParteMenuItem.Click, BCambiarParte.Click
        PreguntarParte(False)
    End Sub

    ''' <summary>
    ''' Returns True only when the calendar is confirmed; otherwise the date label is left
    ''' unchanged.
    ''' </summary>
    Private Function SeleccionarFecha() As Boolean
        Try
            Dim F As String = LFecha.Text
            If SW.Util.MostrarCalendario(F) Then
                LFecha.Text = F
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub LFecha_Click(sender As Object, e As EventArgs) Handles LFecha.Click
        SeleccionarFecha()
    End Sub

    Private Sub LCliente_Click(sender As Object, e As EventArgs) Handles LCliente.Click
        Try
            ' The client can be picked only for finished product and pieces without a sales order.
            ' For deposits, the deposit's client is just displayed.
            Select Case _Operacion
                Case TiposOperacion.PT, TiposOperacion.Piezas
                    If _CodPedidoVenta = "" Then
                        Try
                            Dim Res As String
                            Res = _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero()
                            If Res <> "" Then LCliente.Text = Res
                        Catch ex As Exception
                            MostrarError(ex)
                        End Try
                    End If
                Case TiposOperacion.Deposito
                    If z_CodDeposito <> "" Then
                        Try
                            MsgBox("Cliente: " & _Sesion.Depositos.DepCli.ValorCampo_s(z_CodDeposito, "COD_TERCERO"))
                        Catch ex As Exception
                            MostrarError(ex)
                        End Try
                    End If


            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub LCliente_TextChanged(sender As Object, e As EventArgs) Handles LCliente.TextChanged
        ' Every change of client code, whether picked or set in code, refreshes the shown name.
        LClienteNombre.Text = _ST.Core.Empresa.Terceros.DimeNombre(LCliente.Text)
    End Sub

    Private Sub LMarca_Click(sender As Object, e As EventArgs) Handles LMarca.Click, BMarca.Click, CambiarMarcaToolStripMenuItem.Click
        _ST.Core.Empresa.Marcas.WinPantallaSeleccionar(TMarca)
    End Sub

    Private Sub CambiarFechaMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarFechaMenuItem.Click
        SeleccionarFecha()
    End Sub

    Private Sub BLote_Click(sender As Object, e As EventArgs) Handles BLote.Click, CambiarLoteToolStripMenuItem.Click
        SeleccionarLote()
    End Sub

    Private Sub RepetirUltimaEtiquetaMenuItem_Click(sender As Object, e As EventArgs) Handles RepetirUltimaEtiquetaMenuItem.Click
        ' Reprints the label of the last saved weighing; without one, only a message is shown.
        If _UltimoId <> "" Then
            Elemento.SH_RepetirEtiqueta(_UltimoId, "", True)
        Else
            MsgBox("No hay última pesada")
        End If
    End Sub

    ' The detail tab lists the weighings of this workstation (refilled when it is selected).
    Private Sub MostrarListaDePesadasMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarListaDePesadasMenuItem.Click
        XtraTabC.SelectedTabPage = XtraTabPageDetalle
    End Sub

    ' The family that filters the articles (_Familia), as GrupoArticulosMenuItem does for the group.
    Private Sub SeleccionarFamiliaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarFamiliaToolStripMenuItem.Click
        Dim s As String = _ST.Core.Empresa.Familias.WinPantallaSeleccionar()
        If s <> "" Then
            _Familia = s
            RellenaArticulos()
        End If
    End Sub

    ' The cutting whose articles are listed (TDespiece).
    Private Sub BDespiece_Click(sender As Object, e As EventArgs) Handles BDespiece.Click, SeleccionarDespieceMenuItem.Click
        ' The article list is refilled only when a cutting was actually chosen.
        If StrT.Datos.Produccion.SeleccionarDespiece(TDespiece, False) <> "" Then RellenaArticulos()
    End Sub

    ' The slaughter date of the weighings (the origin data's), as SeleccionarFecha does for the date.
    Private Sub BFechaMatanza_Click(sender As Object, e As EventArgs) Handles BFechaMatanza.Click, CambiarFechaMatanzaMenuItem.Click
        ' Both the shared slaughter date and the visible text box are updated together.
        Dim F As String = FechaSacrificio
        If SW.Util.MostrarCalendario(F) Then
            FechaSacrificio = F
            TFechaMatanza.Text = F
        End If
    End Sub

    ' The production date of the weighings (the origin data's), the same way.
    Private Sub CambiarFechaProduccionMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarFechaProduccionMenuItem.Click
        Dim F As String = FechaProduccion
        If SW.Util.MostrarCalendario(F) Then FechaProduccion = F
    End Sub

    ' The alphanumeric lot (TLote2), asked as SeleccionarLote asks the lot.
    Private Sub CambiarLoteAlfanumericoMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarLoteAlfanuméricolote2ToolStripMenuItem.Click
        ' The last arguments configure StrInputBox; only a confirmed answer replaces TLote2.
        Dim l As String = TLote2.Text
        If SW.Util.StrInputBox("Lote2:", l, False, False, "", False, False, True, False) Then TLote2.Text = l
    End Sub

    ' The article picker of F5 in TCodArticulo.
    Private Sub BCodArticulo_Click(sender As Object, e As EventArgs) Handles BCodArticulo.Click
        ' Lists only articles without a block date, ordered by name, starting at the current code.
        Dim itemseleccionado As String = _Sesion.Db.WPantalla_Seleccion("COD_ARTICULO,NOMBRE", "ARTICULOS", "FECHA_BLOQUEO IS NULL", "", "NOMBRE", "COD_ARTICULO,NOMBRE",
                                                                        TCodArticulo.Text, "SELECCIONE ARTICULO", False, 1, "~", ";", 0, 0, 2000, False)
        If itemseleccionado <> "" Then CambiarCodArticulo(itemseleccionado)
    End Sub

    ''' <summary>
    ''' Touch buttons carry the article code in their Tag. One press selects the article, calls
    ''' ColocaPeso and saves, so a single tap records a weighing. A button with an empty Tag does
    ''' nothing.
    ''' </summary>
    Private Sub BTactil_Click(sender As Object, e As EventArgs)
        Try
            Dim CodArt As String = DirectCast(sender, Button).Tag.ToString
            If CodArt <> "" Then
                CambiarCodArticulo(CodArt)
                ColocaPeso()
                PulsarGrabar(True)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ChGenerarDatosProcesados_CheckedChanged(sender As Object, e As EventArgs) Handles ChGenerarDatosProcesados.CheckedChanged

        ' The processed-data group and its labelling option appear and hide together with this
        ' checkbox.
        GrDatosProcesados.Visible = ChGenerarDatosProcesados.Checked
        ChEtiquetarConDatosProcesados.Visible = ChGenerarDatosProcesados.Checked
    End Sub

    Private Sub ECM_TrazabilidadCambiada_TextChanged(sender As Object, e As EventArgs)
        ' A change in traceability clears the alphanumeric lot, so it is not carried over to the
        ' new traceability.
        TLote2.Text = ""
    End Sub

    Private Sub TFechaSacrificio_TextChanged(sender As Object, e As EventArgs)
        ' Keeps the slaughter date box in step with the origin data.
        TFechaMatanza.Text = frmDatosOrigen.FechaSacrificio
    End Sub

    Private Sub TFechaCaducidad_TextChanged(sender As Object, e As EventArgs)
        ' This handler copies the origin data's expiry date into TFechaCaducidad2, and
        ' TFechaCaducidad2_TextChanged copies it back, so the two stay mirrored.
        TFechaCaducidad2.Text = frmDatosOrigen.FechaCaducidad
    End Sub

    Private Sub TFechaCaducidad2_TextChanged(sender As Object, e As EventArgs) Handles TFechaCaducidad2.TextChanged
        frmDatosOrigen.FechaCaducidad = TFechaCaducidad2.Text
    End Sub

End Class
End Namespace
