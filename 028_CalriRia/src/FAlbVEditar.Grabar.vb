' Saves the sales order or delivery note being edited in this form, and shows the lines of its
' original order. Grabar checks permissions and data, then takes one of two paths. With no
' document code yet, it creates the header, refills the form and calls itself again. With a code,
' it builds a single header UPDATE from the controls, runs it, saves the grid lines through
' GrabaLineas, recalculates, and may close the document. GrabaLineas writes the line dataset,
' adjusts some line columns with SQL, and logs each new, edited and removed line by comparing the
' dataset with the earlier line data held in _lineas. _CodigoPedido, _FechaAnterior, _DsLineas and
' _lineas are shared state between these methods.
Imports System.Windows.Forms
Imports StrControles
Imports StrExtensiones
Imports SW.Util

Partial Public Class FAlbVEditar
    Inherits System.Windows.Forms.Form

    ' Líneas ' 

    Public WithEvents THigieneCamion As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Stored as NoFacturable 1 or 0 at save time.
    ''' </summary>
    Public WithEvents ChNoFacturable As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Written to the header both when it is created (GrabarCabecera) and on every update
    ''' (OBSERVACIONES).
    ''' </summary>
    Public WithEvents TObservacion As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Saved as OBS_EXPEDICION in the header UPDATE.
    ''' </summary>
    Public WithEvents TObsExpedicion As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Saved as OBS_INTERNAS in the header UPDATE.
    ''' </summary>
    Public WithEvents TObsInternas As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns True only when the header and lines were written and, if closing was chosen, Cerrar
    ''' succeeded. NoCerrar skips closing entirely. NoDarMensajes is passed on to Cerrar and to the
    ''' recursive call. NoPedirMotivoModificacion skips asking for a modification reason on closed
    ''' documents. An Exit Function path leaves the default result, False.
    ''' </summary>
    Private Function Grabar(Optional ByVal NoCerrar As Boolean = False, Optional ByVal NoDarMensajes As Boolean = False, Optional ByVal NoPedirMotivoModificacion As Boolean = False) As Boolean
        Try
            ' This returns False after the message, so callers do not carry on as if the save
            ' had finished, since nothing was written.
            If TienePermisosEditar() = False Then DarMensaje("NO TIENE PERMISOS PARA GRABAR") : Return False
            ' Failed validation returns before anything is written.
            If ComprobarDatos() = False Then Return False

            ' Date conversion from the text box text throws on text that is not a date; the outer
            ' Catch then shows the error and returns False.
            Dim PrFECHA_0 As Date = TFecha_0.Text
            Dim PrFECHA_1 As Date = TFecha_1.Text
            ' The delivery priority is stored as the combo index itself, both here and again as
            ' HORA_REPARTO in the UPDATE.
            Dim PrHORA_REPARTO As Integer = CoPrioridad.SelectedIndex
            Dim PrTIPO_ACCION As String
            Dim PrTIPO As String = ""
            ' Only index 1 gives "D"; any other index, including -1 for no selection, gives "V".
            If CoTipoExpedicion.SelectedIndex = 1 Then PrTIPO_ACCION = "D" Else PrTIPO_ACCION = "V"
            ' Example: index 3 gives "F". Any index outside 0 to 5, such as -1 when nothing is
            ' selected, falls to Case Else: "" for an order, "R" otherwise.
            Select Case CoTipoAlb.SelectedIndex
                Case 0 : PrTIPO = ""
                Case 1 : PrTIPO = "R"
                Case 2 : PrTIPO = "D"
                Case 3 : PrTIPO = "F"
                Case 4 : PrTIPO = "U"
                Case 5 : PrTIPO = "S"
                Case Else
                    If _EsPedido Then PrTIPO = "" Else PrTIPO = "R"
            End Select

            Dim StrSerie As String = TSerie.Text
            ' Series and number are kept here so they can be put back after Rellenar repaints the
            ' form.
            Dim lNumero As Integer = TNumero.Text.A_Integer
            ' New document: the header is created first, and the rest of the save runs in a second
            ' call to Grabar.
            If _CodigoPedido = "" Then
                ' If the user answers No, Exit Function returns False and no header is created.
                If AlbVComprobarSiYaHabiaPedido() Then If MsgBox("¿DESEA CONTINUAR EL PEDIDO?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Function
                If _EsPedido Then _core.Empresa.Docs.AlbV.IniciarNuevo_PedV() Else _core.Empresa.Docs.AlbV.IniciarNuevo()
                ' An empty code back from GrabarCabecera is treated as a failed creation.
                _CodigoPedido = _core.Empresa.Docs.AlbV.GrabarCabecera(PrTIPO_ACCION,
                                                 TTercero.Text,
                                                 TCentro.Text,
                                                 PrFECHA_0,
                                                 PrFECHA_1, LTipoTercero.Text,
                                                  SW.Form.Control.Combo.CodigoSeleccionado(CoDivisa), "", PrHORA_REPARTO,
                                                 ChMarca.Checked, TObservacion.Text, PrTIPO, "", "", False, TRefTercero.Text, 0, "", False, "", "", "", "", "", "", "", "", "", "", False, "", TAduana.Text, TPack.Text, CoTipoMarca.Text, TTerceroInterno.Text, StrSerie, "", False, "", False)

                If _CodigoPedido <> "" Then
                    ' Setting _FechaAnterior to the new delivery date makes the recursive call
                    ' keep the day code shown in LCodDia instead of computing a new one.
                    _FechaAnterior = PrFECHA_1
                    Rellenar()
                    ' Restores the series and number typed by the user, since Rellenar has just
                    ' run.
                    If StrSerie <> "" Then TSerie.Text = StrSerie : TNumero.Text = lNumero.ToString
                    ' With _CodigoPedido now filled, the second call skips this creation branch
                    ' and goes on to the header UPDATE.
                    If Grabar(NoCerrar, NoDarMensajes, NoPedirMotivoModificacion) Then Return True Else Return False
                Else
                    Return False
                End If
            End If

            ' Orders and delivery notes use separate start and finish calls; the finish call
            ' further down must match the variant started here.
            If _EsPedido Then _core.Empresa.Docs.AlbV.IniciarActualizar_PedV(_CodigoPedido) Else _core.Empresa.Docs.AlbV.IniciarActualizar(_CodigoPedido)

            Dim PrCodDia As Integer
            ' Example: if the delivery date is unchanged, the day code in LCodDia is kept. If it
            ' moved to another date, DimeCodDia supplies a code for the new date.
            If PrFECHA_1 = _FechaAnterior Then PrCodDia = LCodDia.Text.A_Integer Else PrCodDia = _core.Empresa.Docs.AlbV.DimeCodDia(PrFECHA_1)
            LCodDia.Text = PrCodDia.ToString

            ' One UPDATE statement is built by concatenation; every piece after the first begins
            ' with a comma, so optional pieces can be left out.
            Dim SqlUpdate As String = "UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET"

            SqlUpdate &= " FECHA_ENTREGA=" & _core.dbE.SQL.A_Fecha(PrFECHA_1, True)
            ' When the config parameter is off, FECHA_PEDIDO is not in the SET list and keeps its
            ' stored value.
            If _core.ParametroConfiguracion("AlbVPermiteFechaPed").A_Boolean Then SqlUpdate &= ",FECHA_PEDIDO=" & _core.dbE.SQL.A_Fecha(PrFECHA_0, True)
            ' A planned closing date after delivery only raises a warning; it is still saved.
            ' Empty or invalid text stores NULL.
            If IsDate(TCierrePrev.Text) Then
                Dim PbFecha As Date = TCierrePrev.Text
                If PbFecha > PrFECHA_1 Then MsgBox("La fecha de cierre previsto debe ser anterior a la fecha de entrega")
                SqlUpdate &= ",CierrePrev=" & _core.dbE.SQL.A_Fecha(PbFecha, False)
            Else
                SqlUpdate &= ",CierrePrev=NULL"
            End If
            ' Same rule as the closing date: warning only, and NULL when the text is not a date.
            If IsDate(TPreparacionPrev.Text) Then
                Dim PbFecha As Date = TPreparacionPrev.Text
                If PbFecha > PrFECHA_1 Then MsgBox("La fecha de preparación prevista debe ser anterior a la fecha de entrega")
                SqlUpdate &= ",PreparacionPrev=" & _core.dbE.SQL.A_Fecha(PbFecha, False)
            Else
                SqlUpdate &= ",PreparacionPrev=NULL"
            End If

            SqlUpdate &= ",CODIGO_DIA=" & PrCodDia.ToString
            SqlUpdate &= ",TIPO=" & _core.dbE.SQL.PonComillas(PrTIPO)
            SqlUpdate &= ",TIPO_ACCION=" & _core.dbE.SQL.PonComillas(PrTIPO_ACCION)
            SqlUpdate &= ",TIPO_TERCERO=" & _core.dbE.SQL.PonComillas(LTipoTercero.Text)
            SqlUpdate &= ",COD_TERCERO=" & _core.dbE.SQL.PonComillas(TTercero.Text)
            SqlUpdate &= ",COD_CENTRO=" & _core.dbE.SQL.PonComillas(TCentro.Text)
            Dim PbCodTipoOperacionVenta As String = _core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacionVenta, False)
            ' RegIva changes, and ColocaIvaLinea runs for every grid row, only when an operation
            ' type is chosen and it differs from the one in LRegIva.
            If PbCodTipoOperacionVenta <> "" And PbCodTipoOperacionVenta <> Me.LRegIva.Text Then
                SqlUpdate &= ",RegIva=" & _core.dbE.SQL.PonComillas(PbCodTipoOperacionVenta)
                For lLinea As Integer = 0 To StrGrLineas.StrGr.RowCount - 1
                    ColocaIvaLinea(lLinea)
                Next
            End If
            SqlUpdate &= ",FORMA_PAGO=" & _core.dbE.SQL.PonComillas(TFPago.Text)
            ' If EditValue is Nothing, ToString throws; the empty Catch then drops the Almacen
            ' column and the rest of the statement is still built.
            Try
                SqlUpdate &= ",Almacen=" & _core.dbE.SQL.PonComillas(SL_Almacen.EditValue.ToString)
            Catch ex As Exception

            End Try


            Dim PbDivisa As String = CoDivisa.Text
            PbDivisa = PbDivisa.VCad("").Trim
            ' An empty currency leaves DIVISA unchanged in the table.
            If PbDivisa <> "" Then SqlUpdate &= ",DIVISA=" & _core.dbE.SQL.PonComillas(PbDivisa)
            ' Exchange rates are written only when LCambio_0 shows a value, and both rates are
            ' written together.
            If LCambio_0.Text <> "" Then
                Dim CambioEUR As Double = LCambio_0.Text.A_Double
                Dim CambioPTS As Double = LCambio_1.Text.A_Double
                SqlUpdate &= ",CAMBIO_EUR=" & _core.dbE.SQL.A_Numero(CambioEUR)
                SqlUpdate &= ",CAMBIO_PTS=" & _core.dbE.SQL.A_Numero(CambioPTS)
            End If
            SqlUpdate &= ",Tarifa=" & _core.dbE.SQL.PonComillas(TTarifa.Text)
            SqlUpdate &= ",AGENTE=" & _core.dbE.SQL.PonComillas(TAgente.Text)
            SqlUpdate &= ",AGENTE2=" & _core.dbE.SQL.PonComillas(TAgente2.Text)
            SqlUpdate &= ",AGENTE3=" & _core.dbE.SQL.PonComillas(TAgente3.Text)
            SqlUpdate &= ",COMERCIAL_INT=" & _core.dbE.SQL.PonComillas(TComercialInterno.Text)
            SqlUpdate &= ",COD_RUTA=" & _core.dbE.SQL.PonComillas(TRuta.Text)
            SqlUpdate &= ",REPARTIDOR=" & _core.dbE.SQL.PonComillas(TRepartidor.Text)
            SqlUpdate &= ",VEHICULO=" & _core.dbE.SQL.PonComillas(TVehiculo.Text)
            SqlUpdate &= ",ADUANA=" & _core.dbE.SQL.PonComillas(TAduana.Text)
            SqlUpdate &= ",PACK=" & _core.dbE.SQL.PonComillas(TPack.Text)
            SqlUpdate &= ",HORA_REPARTO=" & CoPrioridad.SelectedIndex.ToString ' ñapa..
            SqlUpdate &= ",TRANSPORTISTA=" & _core.dbE.SQL.PonComillas(TTransporte.Text)
            ' CInt(True) is -1 in Visual Basic, so Math.Abs turns a checked box into 1 and an
            ' unchecked one into 0.
            SqlUpdate &= ",TIPO_PEDIDO=" & Math.Abs(CInt(ChMarca.Checked)).ToString
            Dim PbTipoCheck As String = CoTipoMarca.Text
            ' TIPO_CHECK is cleared whenever the mark is unchecked, whatever the combo shows.
            If Me.ChMarca.Checked = False Then PbTipoCheck = ""
            SqlUpdate &= ",TIPO_CHECK=" & _core.dbE.SQL.PonComillas(PbTipoCheck)

            SqlUpdate &= ",SIGES_CDSERIE=" & _core.dbE.SQL.PonComillas(TSerie.Text)
            SqlUpdate &= ",SIGES_CDNUMERO=" & _core.dbE.SQL.PonComillas(TNumero.Text)
            SqlUpdate &= ",NoFacturable=" & Math.Abs(CInt(ChNoFacturable.Checked)).ToString
            SqlUpdate &= ",CH_RECTIFICATIVO=" & Math.Abs(CInt(ChRectificativo.Checked)).ToString
            SqlUpdate &= ",RECTIFICA_A=" & _core.dbE.SQL.PonComillas(_RectificaA)
            SqlUpdate &= ",REF_ARREGLO=" & _core.dbE.SQL.PonComillas(TRefArreglo.Text)

            SqlUpdate &= ",TERCERO_INTERNO=" & _core.dbE.SQL.PonComillas(TTerceroInterno.Text)
            SqlUpdate &= ",REF_PED_CLIENTE=" & _core.dbE.SQL.PonComillas(TRefTercero.Text)
            ' The same customer reference fills both REF_PED_CLIENTE and EDI_ORDER.
            SqlUpdate &= ",EDI_ORDER=" & _core.dbE.SQL.PonComillas(TRefTercero.Text)

            ' The discount type is always "P"; the five percentages go through A_Double before
            ' being written as numbers.
            SqlUpdate &= ",TIP_DESC=" & _core.dbE.SQL.PonComillas("P")
            SqlUpdate &= ",DESCUENTO=" & _core.dbE.SQL.A_Numero(TPDescuento.Text.A_Double)
            SqlUpdate &= ",PDTO_COMERCIAL=" & _core.dbE.SQL.A_Numero(TPDtoComercial.Text.A_Double)
            SqlUpdate &= ",PDTO_PROMOCION=" & _core.dbE.SQL.A_Numero(TPDtoPromocion.Text.A_Double)
            SqlUpdate &= ",PDTO_PP=" & _core.dbE.SQL.A_Numero(TPDtoProntoPago.Text.A_Double)
            SqlUpdate &= ",PDTO_ESPECIAL=" & _core.dbE.SQL.A_Numero(TPDtoEspecial.Text.A_Double)

            SqlUpdate &= ",OBSERVACIONES=" & _core.dbE.SQL.PonComillas(TObservacion.Text)
            SqlUpdate &= ",OBS_EXPEDICION=" & _core.dbE.SQL.PonComillas(TObsExpedicion.Text)
            SqlUpdate &= ",OBS_INTERNAS=" & _core.dbE.SQL.PonComillas(Me.TObsInternas.Text)
            SqlUpdate &= ",CENTRO_COSTE=" & _core.dbE.SQL.PonComillas(Me.TCentroCoste.Text)
            SqlUpdate &= ",TEMP_EXP=" & _core.dbE.SQL.A_Numero(TTempExp.Text.A_Double)
            SqlUpdate &= ",TEMP_CAMION=" & _core.dbE.SQL.A_Numero(TTempCamion.Text.A_Double)
            SqlUpdate &= ",HIGIENE_CAMION=" & _core.dbE.SQL.PonComillas(Me.THigieneCamion.Text)

            SqlUpdate &= " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido)

            ' The UPDATE result decides everything that follows. On failure, lines are not saved
            ' and the document is not closed.
            If _core.dbE.EjecutarSql(SqlUpdate, False) Then
                ' A reason is asked for only on an already closed document. It is skipped when the
                ' caller passed NoPedirMotivoModificacion or when AlbVNoPedirMotivoMod is on (that
                ' branch is empty).
                If _EstaCerrado Then
                    If Not NoPedirMotivoModificacion Then
                        If _core.ParametroConfiguracion("AlbVNoPedirMotivoMod").A_Boolean Then ' Ñapa 100/20 pq no le sentaba nada bien...
                        Else
                            _core.Empresa.Docs.AlbV.MotivoModificacion_Seleccionar(_CodigoPedido)
                        End If
                    End If
                End If
                ' LRegIva is updated only after the header is saved, so the next save compares
                ' against the stored operation type.
                Me.LRegIva.Text = PbCodTipoOperacionVenta
                ' If the lines fail, False is returned, but the header UPDATE above has already
                ' been run.
                If GrabaLineas() Then
                    TSL_Info.Text = "Recalculando"
                    ' Recalculation runs after the lines are written, so it works on the saved
                    ' lines.
                    _core.Empresa.Docs.AlbV.Calcula(_CodigoPedido, False, True)
                    TSL_Info.Text = "Grabado:  " & _CodigoPedido & " - Nº:" & PrCodDia
                    Dim OK_Cerrado As Boolean
                    If NoCerrar = True Then
                        OK_Cerrado = False
                    Else
                        ' Closing applies to delivery notes, and to orders only when _Preparar is
                        ' set. A delivery note is closed without asking once the line checks pass.
                        If _Preparar Or _EsPedido = False Then
                            Dim StrPregunta As String = ""
                            '==== Compruebo si se quiere cerrar con líneas sin uds ni kgs
                            Dim HayLineasSinUds_Kgs As Boolean = False
                            ' Rows with no article code are skipped. A row with price type 1, kg
                            ' but no units, or price type 0, units but no kg, stops the save with
                            ' False. Example: type 1, kg 12.5, units 0 is rejected. Header and
                            ' lines are already saved at that point.
                            For Fila As Integer = 0 To StrGrLineas.StrGr.RowCount - 1
                                If StrGrLineas.Texto(_ColCodArticulo, Fila) <> "" Then
                                    Dim PdUdAlb As Double = StrGrLineas.ValorD(_ColUdAlbaran, Fila)
                                    Dim PdKgAlb As Double = StrGrLineas.ValorD(_ColKgAlbaran, Fila)
                                    Dim PiTipoPrecio As Integer = StrGrLineas.ValorI(_ColTipoPrecio, Fila)
                                    If (PiTipoPrecio = 1 And PdKgAlb <> 0 And PdUdAlb = 0) _
                                        Or (PiTipoPrecio = 0 And PdKgAlb = 0 And PdUdAlb <> 0) Then
                                        MsgBox("Cantidad mal introducida en la línea " & Format(Fila + 1))
                                        Grabar = False : Exit Function
                                    End If

                                    ' Rows with neither units nor kg are allowed; they only add a
                                    ' warning to the order question below.
                                    If PdUdAlb = 0 AndAlso PdKgAlb = 0 Then
                                        HayLineasSinUds_Kgs = True
                                        StrPregunta = "*** HAY LÍNEAS SIN UNIDADES ***" & vbNewLine & vbNewLine
                                    End If
                                End If
                            Next
                            '==== Fin
                            If _EsPedido Then
                                ' Only orders ask before closing; answering No leaves OK_Cerrado
                                ' False.
                                If MsgBox(StrPregunta & "¿Dejo el pedido cerrado?",
                                          MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then OK_Cerrado = True
                            Else
                                OK_Cerrado = True
                            End If
                        Else
                            OK_Cerrado = False
                        End If
                    End If
                    If OK_Cerrado Then
                        ' When Cerrar fails, False is returned and no finish call is made for this
                        ' update.
                        If _core.Empresa.Docs.AlbV.Cerrar(_CodigoPedido, Nothing, False, StrSerie, lNumero, NoDarMensajes, False) Then
                            ' The series and number are shown from StrSerie and lNumero after
                            ' Cerrar, and both fields are locked.
                            TSerie.Text = StrSerie
                            TNumero.Text = lNumero.ToString
                            Me.TSerie.Enabled = False : Me.TNumero.Enabled = False
                            ' After a close, the delivery note finish call is used even when the
                            ' document is an order.
                            _core.Empresa.Docs.AlbV.FinalizarActualizar(_CodigoPedido)
                        Else
                            Return False
                        End If
                    Else
                        ' Finishes with the same variant that was started above.
                        If _EsPedido Then _core.Empresa.Docs.AlbV.FinalizarActualizar_PedV(_CodigoPedido) Else _core.Empresa.Docs.AlbV.FinalizarActualizar(_CodigoPedido)
                    End If
                    Return True
                Else
                    Return False
                End If
            Else
                MsgBox("ERROR ACTUALIZANDO DATOS")
                Return False
            End If

        Catch ex As Exception
            ' Any exception shows the error and returns False; writes already run are not undone
            ' here.
            MostrarError(ex, "")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Returns False without a document code. Radio index 1 picks the detailed SQL and the
    ''' "Detallado" layout; otherwise the "Evdebex" layout is used.
    ''' </summary>
    Private Function RellenaPedidoOriginal() As Boolean

        Try
            If _CodigoPedido = "" Then Return False
            Dim PrNombreGrid As String = "Evdebex"
            Dim PrParaDetallado As Boolean = False
            If RaPedidoOriginalDetallado.SelectedIndex = 1 Then PrParaDetallado = True : PrNombreGrid = "Detallado"
            Dim PrSql As String = _core.Empresa.Docs.AlbV.Lineas.SqlLineasPedidoOriginal(_CodigoPedido, PrParaDetallado)
            ' The grid manager is created once and reused; later calls only pass a new SQL and
            ' layout name.
            If _StrGridLineasOri Is Nothing Then _StrGridLineasOri = New DorraLor.XtraGridManager(Me.GridLineasOri, _core.dbE, "AlbVLinOri", PrNombreGrid, "")
            Return _StrGridLineasOri.RellenaLista("AlbVLinOri", PrNombreGrid, PrSql, "")
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the grid lines and logs the differences against _lineas. Returns True when there is no
    ''' line dataset at all. Returns False if default values or the dataset save fail.
    ''' </summary>
    Private Function GrabaLineas() As Boolean
        Try

            If _DsLineas Is Nothing Then Return True
            If ColocarValoresDefecto() Then
                If _core.dbE.DataGr_GrabaCambios(StrGrLineas.DataGr, _DsLineas, False) Then
                    Dim PrSql As String
                    ' Marks lines with a real quantity. Example: KG_REAL 0 and UD_REAL 3 gives 3,
                    ' so the line is updated. Both NULL gives 0, so it is skipped. Its result is
                    ' not checked.
                    PrSql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET ID_PT='VARIOS'"
                    PrSql &= " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido)
                    PrSql &= " AND COALESCE(NULLIF(KG_REAL,0),UD_REAL,0)<>0"
                    _core.dbE.EjecutarSql(PrSql, False)
                    ' Counts documents that have this one as their origin.
                    PrSql = "SELECT COUNT(COD_PEDIDO) FROM " & _core.Empresa.Docs.TablaAlbVCab
                    PrSql &= " WHERE COD_PEDIDO_ORI=" & _core.dbE.SQL.PonComillas(_CodigoPedido)
                    Dim PrResultado As String = _core.dbE.DimeValorCampo(PrSql)
                    If IsNumeric(PrResultado) Then
                        ' Initial quantities are copied from UDS and PESO only when no document
                        ' points back to this one. The UPDATE also requires that this document has
                        ' no origin of its own and is not closed.
                        If PrResultado = "0" Then
                            ' actualizo los datos originales, si es necesario.
                            PrSql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET"
                            PrSql &= " UD_INI=L.UDS,KG_INI=L.PESO"
                            PrSql &= " FROM " & _core.Empresa.Docs.TablaAlbVCab & " C JOIN " & _core.Empresa.Docs.TablaAlbVLin & " L ON L.COD_PEDIDO=C.COD_PEDIDO"
                            PrSql &= " WHERE C.COD_PEDIDO_ORI IS NULL"
                            PrSql &= " AND C.COD_PEDIDO=" & _core.dbE.SQL.PonComillas(_CodigoPedido)
                            PrSql &= " AND C.FECHA_CIERRE IS NULL"
                            Dim PiResultadoOk As Integer = _core.dbE.EjecutarSql(PrSql, False)
                        End If
                    End If
                    ' Each dataset row is matched to _lineas by its line number, and the first
                    ' match found wins.
                    Dim PiNumLineas As Integer = _DsLineas.Tables(0).Rows.Count
                    For PiLineaNueva As Integer = 0 To PiNumLineas - 1
                        Dim PiLinea As Integer = A_Integer_O(_DsLineas.Tables(0).Rows(PiLineaNueva)("Línea"))
                        Dim CodArticulo As String = _DsLineas.Tables(0).Rows(PiLineaNueva)("Código").ToString
                        Dim Uds_Albaran As Double = A_Double_O(_DsLineas.Tables(0).Rows(PiLineaNueva)("Ud_Albarán"))
                        Dim Kg_Albaran As Double = A_Double_O(_DsLineas.Tables(0).Rows(PiLineaNueva)("kg_Albarán"))
                        Dim Enc As Boolean = False
                        For PiLineaIni As Integer = 0 To _lineas.GetUpperBound(0)
                            If _lineas(PiLineaIni).Linea = PiLinea Then
                                ' es modificación ' 
                                Dim Cambio As String = ""
                                ' Builds the change text, for example "Linea:3-Ud:5 (antes:4)";
                                ' nothing is logged when article, units and kg are all equal.
                                If _lineas(PiLineaIni).CodArticulo <> CodArticulo Then Cambio &= "-Art:" & CodArticulo & " (antes:" & _lineas(PiLineaIni).CodArticulo & ")"
                                If _lineas(PiLineaIni).UdAlbV <> Uds_Albaran Then Cambio &= "-Ud:" & Uds_Albaran & " (antes:" & _lineas(PiLineaIni).UdAlbV & ")"
                                If _lineas(PiLineaIni).kgAlbV <> Kg_Albaran Then Cambio &= "-kg:" & Kg_Albaran & " (antes:" & _lineas(PiLineaIni).kgAlbV & ")"
                                If Cambio <> "" Then
                                    Cambio = "Linea:" & PiLinea & Cambio
                                    _core.Conexion.Log.Registrar(NameOf(TiposConexionesLog.AlbV),
                                                 _CodigoPedido, NameOf(TiposEnLogAlbV.EditLinea), _core.Identificacion.Usuario.Codigo, Cambio)
                                End If
                                ' Zeroing Linea marks the entry as matched, so the deletion pass
                                ' below skips it.
                                _lineas(PiLineaIni).Linea = 0
                                Enc = True
                                Exit For
                            End If
                        Next
                        ' A row with no match in _lineas is logged as a new line.
                        If Enc = False Then
                            ' es línea nueva ' 
                            Dim Pb_Cambio As String = "Linea:" & PiLinea & "-Art:" & CodArticulo & "-Ud:" & Uds_Albaran & "-kg:" & Kg_Albaran
                            _core.Conexion.Log.Registrar(NameOf(TiposConexionesLog.AlbV),
                        _CodigoPedido, NameOf(TiposEnLogAlbV.NuevaLinea), _core.Identificacion.Usuario.Codigo, Pb_Cambio)
                        End If
                    Next
                    ' Entries whose Linea is still not 0 had no row in the dataset and are logged
                    ' as deleted.
                    For PiLineaIni As Integer = 0 To _lineas.GetUpperBound(0)
                        With _lineas(PiLineaIni)
                            If .Linea <> 0 Then
                                ' es eliminación ' 
                                Dim Pb_Eliminacion As String = "Linea:" & .Linea & "-Art:" & .CodArticulo & "-Ud:" & .UdAlbV & "-kg:" & .kgAlbV
                                _core.Conexion.Log.Registrar(NameOf(TiposConexionesLog.AlbV),
                                            _CodigoPedido, NameOf(TiposEnLogAlbV.BorraLinea), _core.Identificacion.Usuario.Codigo, Pb_Eliminacion)
                            End If
                        End With
                    Next

                    ' After ReDim, _lineas holds a single new element, so a later save compares
                    ' against it unless _lineas is loaded again.
                    ReDim _lineas(0)

                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

End Class

''' <summary>
''' Log areas and actions written through Conexion.Log.Registrar by name (NameOf).
''' </summary>
Public Enum TiposConexionesLog
    AlbV
End Enum

''' <summary>
''' Only the member names reach the log, through NameOf. NuevaLinea, EditLinea and BorraLinea are
''' written for unmatched, changed and leftover lines, so renaming a member changes the logged text.
''' </summary>
Public Enum TiposEnLogAlbV
    NuevaLinea
    EditLinea
    BorraLinea
End Enum
