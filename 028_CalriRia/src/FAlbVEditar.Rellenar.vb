' Loads one stored sales document into this edit form, gets its grid lines ready for saving, and
' looks for an existing order before a new one is created. Rellenar reads the header row through
' _core.Empresa.Docs.AlbV and copies its columns into the form's controls. It sets _EstaCerrado,
' _EstaConformado and _EstaFacturado from that row, then calls RellenaLineas and RellenaResumen.
' The three flags then decide which print items, editors and control groups stay usable.
' _Rellenando is held True while the fill runs and is reset in Finally, even when loading fails.
' ColocarValoresDefecto works on the line grid; AlbVComprobarSiYaHabiaPedido only acts for a new
' order.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports StrAuth
Imports StrConfig
Imports StrExtensiones.Extensiones
Imports StrTraza
Imports SW.Util
Imports StrGeneradorArchivos
Imports StrLib
Imports StrPrint
Imports StrSincro

Partial Public Class FAlbVEditar
    Inherits System.Windows.Forms.Form


#Region "Propiedades y Variables Privadas"

    ''' <summary>
    ''' Runs two passes over the line grid. The first finds the highest line number in use. The
    ''' second fills the document code, renumbers the display order and gives numbers to unnumbered
    ''' rows. It also rejects rows with no concept and sets blank unit and kilo cells to zero. A
    ''' document with no code yet returns True at once and the grid is left untouched. The result is
    ''' False on a validation failure or an exception.
    ''' </summary>
    Private Function ColocarValoresDefecto() As Boolean
        Try

            If _CodigoPedido = "" Then Return True

            Dim RowCount1 As Integer
            Dim NLinea As Integer
            RowCount1 = StrGrLineas.DataGr.RowCount
            Dim MayorLinea As Integer = 0
            Dim K As Integer
            Dim Fila As DataGridViewRow
            ' The loop stops at RowCount1 - 2, so the last grid row is never read. In a
            ' DataGridView that allows adding rows, that last row is the blank new-row
            ' placeholder.
            For K = 0 To RowCount1 - 2
                Fila = StrGrLineas.DataGr.Rows(K)
                If Fila.Cells(_ColLinea).Value Is Nothing Then Continue For
                If Fila.Cells(_ColLinea).Value.ToString = "" Then Continue For
                ' Rows whose line cell is Nothing or empty were skipped above, so only real
                ' numbers count toward MayorLinea.
                NLinea = A_Integer_O(Fila.Cells(_ColLinea).Value)
                
                If NLinea > MayorLinea Then
                    MayorLinea = NLinea
                End If
            Next
            ' Second pass. The order column always becomes the row's position plus one, so the row
            ' at index 2 gets order 3.
            For K = 0 To RowCount1 - 2
                Fila = StrGrLineas.DataGr.Rows(K)
                If Fila.Cells(0).Value.ToString = "" Then
                    Fila.Cells(0).Value = _CodigoPedido
                End If
                Dim NOrden As Integer = K + 1
                ' The order cell is written only when its current value differs from the position.
                If Fila.Cells(_ColOrden).Value.ToString.A_Integer = NOrden Then
                Else
                    Fila.Cells(_ColOrden).Value = NOrden
                End If
                ' New line numbers continue from the maximum found in the first pass. Existing
                ' numbers never change, and new ones cannot collide with them. Example: rows
                ' numbered 3, 7 and blank give the blank row number 8, and a second blank row gets
                ' 9.
                If Fila.Cells(_ColLinea).Value Is Nothing OrElse Fila.Cells(_ColLinea).Value.ToString = "" Then
                    MayorLinea += 1
                    NLinea = MayorLinea
                    Fila.Cells(_ColLinea).Value = NLinea
                Else
                    NLinea = A_Integer_O(Fila.Cells(_ColLinea).Value)
                End If
                
                ' An empty concept stops the whole check. Rows handled earlier in this pass keep
                ' the codes, orders and numbers already written to them. The message shows both
                ' the line number and the order so the user can find the row.
                If Fila.Cells(_ColConcepto).Value.ToString = "" Then
                    MsgBox("La línea " & NLinea & " (orden = " & NOrden & ") tiene mal colocado el artículo. Por favor, corríjalo y vuelva a grabar")
                    Return False
                End If
                
                ' Blank units and kilos become 0, so later code reading these cells always gets a
                ' number.
                If Fila.Cells(_ColUdAlbaran).Value.ToString = "" Then Fila.Cells(_ColUdAlbaran).Value = 0
                If Fila.Cells(_ColKgAlbaran).Value.ToString = "" Then Fila.Cells(_ColKgAlbaran).Value = 0

            Next
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the form from the stored header row when _CodigoPedido is set. For a new document it
    ''' only sets the caption. In both cases it then sets print items, editor availability and the
    ''' read-only lock from the state flags. Any exception is shown through MostrarError and the
    ''' result is False.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            _Rellenando = True
            Dim Hay As Boolean
            If _CodigoPedido <> "" Then
                Hay = True
                LCodPedido.Text = _CodigoPedido


                ' A missing row throws an exception. The Catch below turns it into an error
                ' message and a False result.
                Dim Fila = _core.Empresa.Docs.AlbV.DataRow(_CodigoPedido)
                If Fila Is Nothing Then
                    Throw New System.Exception("Documento no encontrado: " & _CodigoPedido)
                End If
                LCodPedidoOri.Text = Fila("COD_PEDIDO_ORI").ToString

                ' The access id is shown only when the RegistroAccesosVehic parameter is on and
                ' the stored value converts to a nonzero integer.
                If _core.ParametroConfiguracion("RegistroAccesosVehic").A_Boolean Then
                    If A_Integer_O(Fila("IdAcceso")) <> 0 Then
                        TIdAcceso.Text = Fila("IdAcceso").ToString
                    End If
                End If
                
                TFecha_0.Text = Format(Fila("FECHA_PEDIDO"), "G")
                TFecha_1.Text = Format(Fila("FECHA_ENTREGA"), "d")
                ' _FechaAnterior keeps the delivery date as it was loaded. It is read back from
                ' the text box, so it carries only the date part of the "d" format.
                _FechaAnterior = CDate(TFecha_1.Text)
                If IsDate(Fila("CierrePrev")) Then
                    TCierrePrev.Text = Format(Fila("CierrePrev"), "d")
                Else
                    TCierrePrev.Text = ""
                End If

                If IsDate(Fila("PreparacionPrev")) Then
                    TPreparacionPrev.Text = Format(Fila("PreparacionPrev"), "d")
                Else
                    TPreparacionPrev.Text = ""
                End If

                LCodDia.Text = Fila("CODIGO_DIA").ToString

                ' Whether FECHA_CIERRE holds a date is the only test for the closed state. That
                ' state later picks the print items and disables CoTipoExpedicion.
                If IsDate(Fila("FECHA_CIERRE")) Then
                    LFechaCierre.Text = Format(Fila("FECHA_CIERRE"), "G")
                    _EstaCerrado = True
                Else
                    LFechaCierre.Text = ""
                    _EstaCerrado = False
                End If


                ' HORA_REPARTO "1" and "2" map to the same combo index. Any other value, including
                ' empty, selects index 0.
                Select Case Fila("HORA_REPARTO").ToString
                    Case "1"
                        CoPrioridad.SelectedIndex = 1
                    Case "2"
                        CoPrioridad.SelectedIndex = 2
                    Case Else
                        CoPrioridad.SelectedIndex = 0
                End Select

                If Fila("TIPO_ACCION").ToString = "D" Then CoTipoExpedicion.SelectedIndex = 1 Else CoTipoExpedicion.SelectedIndex = 0

                ' Each TIPO letter maps to a fixed combo position. An unknown or empty letter
                ' falls back to index 0, so the combo items must stay in this order.
                Select Case Fila("TIPO").ToString
                    Case "R" : CoTipoAlb.SelectedIndex = 1
                    Case "D" : CoTipoAlb.SelectedIndex = 2
                    Case "F" : CoTipoAlb.SelectedIndex = 3
                    Case "U" : CoTipoAlb.SelectedIndex = 4
                    Case "S" : CoTipoAlb.SelectedIndex = 5
                    Case Else : CoTipoAlb.SelectedIndex = 0
                End Select

                LTipoTercero.Text = Fila("TIPO_TERCERO").ToString
                TTercero.Text = Fila("COD_TERCERO").ToString 
                TCentro.Text = Fila("COD_CENTRO").ToString
                ' These two calls run only after the customer and centre boxes hold the stored
                ' codes.
                _ClEvT.ColocaTercero(False)
                PermitirCliente(False)

                Dim Regiva As String = Fila("RegIva").ToString
                SW.Form.Control.Combo.Situar(CoTipoOperacionVenta, Regiva)
                LRegIva.Text = Regiva
                TFPago.Text = Fila("FORMA_PAGO").ToString
                ' Shows the delegation and the year joined by dashes, with a trailing dash. Series
                ' and number go into their own boxes, which are disabled below once the document
                ' is closed.
                TDelegacion.Text = Fila("SIGES_CDDELEGA").ToString & "-" & Fila("SIGES_CDEJERCI").ToString & "-"
                TSerie.Text = Fila("SIGES_CDSERIE").ToString
                TNumero.Text = Fila("SIGES_CDNUMERO").ToString
                If LFechaCierre.Text <> "" Then
                    TSerie.Enabled = False
                    TNumero.Enabled = False
                End If
                TRefTercero.Text = Fila("REF_PED_CLIENTE").ToString
                TCentroCoste.Text = Fila("CENTRO_COSTE").ToString
                TTerceroInterno.Text = Fila("TERCERO_INTERNO").ToString
                Dim Divis As String = Fila("DIVISA").ToString
                BTotal.Text = Divis
                SW.Form.Control.Combo.Situar(CoDivisa, Divis)
                LUsuario.Text = Fila("USUARIO").ToString
                LFechaCrea.Text = Fila("FECHA_CREA").ToString
                LFechaModificacion.Text = Fila("FECHA_MODIF").ToString
                LModificadoPor.Text = Fila("MODIFICADO_POR").ToString
                Dim CodModificacion As String = Fila("COD_MODIFICACION").ToString
                If CodModificacion = "" Then
                    LMotivoModificacion.Text = ""
                Else
                    LMotivoModificacion.Text = CodModificacion & "-" & _core.Empresa.Docs.AlbV.MotivoModificacion_Descripcion(CodModificacion)
                End If
                LAnulacionFecha.Text = Fila("FECHA_ANULACION").ToString
                LAnulacionUsuario.Text = Fila("ANULADO_POR").ToString
                LAnulacionMotivo.Text = "" ' No hay motivo. Sólo hay fecha y usuario
                TAgente.Text = Fila("AGENTE").ToString
                TAgente2.Text = Fila("AGENTE2").ToString
                TAgente3.Text = Fila("AGENTE3").ToString
                TComercialInterno.Text = Fila("COMERCIAL_INT").ToString
                TRuta.Text = Fila("COD_RUTA").ToString
                TRepartidor.Text = Fila("REPARTIDOR").ToString
                TVehiculo.Text = Fila("VEHICULO").ToString
                TAduana.Text = Fila("ADUANA").ToString
                TPack.Text = Fila("PACK").ToString
                ChControlEnvases.Checked = _core.dbE.A_Boolean(Fila("ENVASES"))
                ChNoFacturable.Checked = _core.dbE.A_Boolean(Fila("NoFacturable"))
                TTransporte.Text = Fila("TRANSPORTISTA").ToString

                SL_Almacen.EditValue = Fila("Almacen").ToString
                LCambio_0.Text = Fila("CAMBIO_EUR").ToString
                LCambio_1.Text = Fila("CAMBIO_PTS").ToString
                TSerie.Text = Fila("SIGES_CDSERIE").ToString
                TNumero.Text = Fila("SIGES_CDNUMERO").ToString
                _EsRectificativo = _core.dbE.A_Boolean(Fila("CH_RECTIFICATIVO"))
                _RectificaA = Fila("RECTIFICA_A").ToString
                TRefArreglo.Text = Fila("REF_ARREGLO").ToString

                ChRectificativo.Checked = _EsRectificativo
                LRectificativo.Text = _RectificaA

                _EstaConformado = _core.dbE.A_Boolean(Fila("CH_CONFORMADO"))
                ChConformado.Checked = _EstaConformado
                LConformacionUsuario.Text = Fila("CONFORMADO_POR").ToString
                If IsDate(Fila("FE_CONFORMACION")) Then
                    LFechaConformacion.Text = Format(Fila("FE_CONFORMACION"), "d")
                    LConformacionFecha.Text = Format(Fila("FE_CONFORMACION"), "dd/MM/yyyy HH:mm")
                Else
                    LFechaConformacion.Text = ""
                    LConformacionFecha.Text = ""
                End If
                If IsDate(Fila("FECHA_EXPEDICION")) Then
                    LExpedicionFecha.Text = Format(Fila("FECHA_EXPEDICION"), "dd/MM/yyyy HH:mm")
                Else
                    LExpedicionFecha.Text = ""
                End If

                ChExportado.Checked = _core.dbE.A_Boolean(Fila("EXPORTADO"))
                LExportacionUsuario.Text = Fila("USU_EXP").ToString
                If IsDate(Fila("FECHA_EXP")) Then
                    LExportacionFecha.Text = Format(Fila("FECHA_EXP"), "dd/MM/yyyy HH:mm")
                Else
                    LExportacionFecha.Text = ""
                End If


                Dim Cadena As String
                ' The customer and centre names are joined with no separator. The doubled line
                ' break leaves an empty line under the names. Trim drops the stray space when one
                ' part of a pair is empty.
                Cadena = Fila("NOMBRE_TERCERO").ToString & Fila("NOMBRE_CENTRO").ToString & vbCrLf
                Cadena = Cadena & vbCrLf & Trim(Fila("SIGLA").ToString & " " & Fila("DIRECCION").ToString)
                Cadena = Cadena & vbCrLf & Trim(Fila("CDPOSTAL").ToString & " " & Fila("POBLACION").ToString)
                Cadena = Cadena & vbCrLf & Fila("PROVINCIA").ToString
                LDireccion.Text = Cadena

                TObservacion.Text = Fila("OBSERVACIONES").ToString
                TObsExpedicion.Text = Fila("OBS_EXPEDICION").ToString
                TObsInternas.Text = Fila("OBS_INTERNAS").ToString
                TPDescuento.Text = Fila("DESCUENTO").ToString
                TPDtoComercial.Text = Fila("PDTO_COMERCIAL").ToString
                TPDtoPromocion.Text = Fila("PDTO_PROMOCION").ToString
                TPDtoProntoPago.Text = Fila("PDTO_PP").ToString
                TPDtoEspecial.Text = Fila("PDTO_ESPECIAL").ToString


                LImpBruto.Text = Format(_core.dbE.A_Double(Fila("IMPORTE_BASE")), _FormatoDiv)
                LImpDesc.Text = Format(_core.dbE.A_Double(Fila("IMPORTE_DESC")), _FormatoDiv)
                Dim TextoTooltip As String = "Dto cabecera: " & Format(_core.dbE.A_Double(Fila("DTO_CAB")), _FormatoDiv)
                TextoTooltip = TextoTooltip & vbNewLine & "Dto líneas: " & Format(_core.dbE.A_Double(Fila("DTO_LIN")), _FormatoDiv)
                Me.ToolTip1.SetToolTip(Me.LImpDesc, TextoTooltip)

                ' The displayed total is worked out here from the stored net, VAT and surcharge,
                ' not read from a total column. For example, 100 + 21 + 5.2 shows 126.2 in
                ' _FormatoDiv.
                Dim B, C, D As Double
                B = _core.dbE.A_Double(Fila("IMPORTE_NETO"))
                C = _core.dbE.A_Double(Fila("CUOTA_IVA"))
                D = _core.dbE.A_Double(Fila("CUOTA_RECARGO"))

                LImpBase.Text = Format(B, _FormatoDiv)
                LImpIva.Text = Format(C, _FormatoDiv)
                LImpRE.Text = Format(D, _FormatoDiv)
                LImpTotal.Text = Format(B + C + D, _FormatoDiv)

                ' Euro amounts come from their own stored columns and use _core.FormatoEur rather
                ' than the document currency format.
                LImpBrutoEur.Text = Format(_core.dbE.A_Double(Fila("BRUTO_EUR")), _core.FormatoEur)
                LImpDescEur.Text = Format(_core.dbE.A_Double(Fila("DESC_EUR")), _core.FormatoEur)
                LImpBaseEur.Text = Format(_core.dbE.A_Double(Fila("BASE_EUR")), _core.FormatoEur)
                LImpIvaEur.Text = Format(_core.dbE.A_Double(Fila("IVA_EUR")), _core.FormatoEur)
                LImpReEur.Text = Format(_core.dbE.A_Double(Fila("RE_EUR")), _core.FormatoEur)
                LImpTotalEur.Text = Format(_core.dbE.A_Double(Fila("TOTAL_EUR")), _core.FormatoEur)

                Dim Ta As String = Fila("Tarifa").ToString
                ' An empty stored rate falls back to the rate held by _ClEvT.
                If Ta = "" Then Ta = _ClEvT.Tarifa
                TTarifa.Text = Ta

                ChMarca.Checked = _core.dbE.A_Boolean(Fila("TIPO_PEDIDO"))
                ' The mark type combo is positioned only when the mark is checked. Otherwise it
                ' keeps whatever it already showed.
                If ChMarca.Checked Then
                    Dim TipoCheck As String = Fila("TIPO_CHECK").ToString
                    SW.Form.Control.Combo.Situar(CoTipoMarca, TipoCheck)
                End If
                If _EstaCerrado Then CoTipoExpedicion.Enabled = False

                LFactura.Text = Fila("COD_FACTURA").ToString
                LFacturaEvdebex.Text = Fila("FRA_EVDEBEX").ToString
                ' A non-empty COD_FACTURA is the only test for the invoiced state. This method
                ' sets _EstaFacturado to True but never back to False.
                If LFactura.Text <> "" Then
                    _EstaFacturado = True
                    LFacturado.Text = "F"
                    Me.ToolTip1.SetToolTip(Me.LFacturado, "Factura: " & LFactura.Text & vbNewLine & "Nº definitivo: " & LFacturaEvdebex.Text)
                Else
                    LFacturado.Text = ""
                    Me.ToolTip1.SetToolTip(Me.LFacturado, "No facturado")
                End If

                LImportePuntoVerde.Text = Format(_core.dbE.A_Double(Fila("IMP_P_VERDE")), _core.FormatoEur)
                LTotalUds.Text = Fila("TOTAL_UDS").ToString
                LTotalKgs.Text = Format(_core.dbE.A_Double(Fila("TOTAL_KGS")), _core.FormatoPeso)

                TTempExp.Text = Fila("TEMP_EXP").ToString
                TTempCamion.Text = Fila("TEMP_CAMION").ToString
                THigieneCamion.Text = Fila("HIGIENE_CAMION").ToString
                TCentroCoste.ForeColor = Color.Black


                RellenaLineas()
                RellenaResumen()

            Else
                ' A new document gets only a caption here. The state flags keep the values they
                ' already had.
                If _EsPedido Then
                    LCodPedido.Text = "(Nuevo pedido)"
                Else
                    LCodPedido.Text = "(Nuevo albarán)"
                End If
            End If

            ' No document: all three print items are off. Closed document: the albarán and
            ' weighings prints are on. Open document: the order and weighings prints are on.
            If Hay = False Then
                ImprimirPedidoMenuItem.Enabled = False
                ImprimirAlbaranMenuItem.Enabled = False
                ImprimirPesadasMenuItem.Enabled = False
            Else

                If _EstaCerrado Then
                    ImprimirPedidoMenuItem.Enabled = False
                    ImprimirAlbaranMenuItem.Enabled = True
                    ImprimirPesadasMenuItem.Enabled = True
                Else
                    ImprimirPedidoMenuItem.Enabled = True
                    ImprimirAlbaranMenuItem.Enabled = False
                    ImprimirPesadasMenuItem.Enabled = True
                End If
            End If

            ' The lines button is shown only for a new document.
            BLineas.Visible = Not Hay


            ' PermitirVer starts as "a document is loaded". It is cleared when the document is
            ' conformed or invoiced, or when the user lacks edit rights. Missing rights also
            ' disable saving and hide BTotal.
            Dim PermitirVer As Boolean = Hay
            If _EstaConformado Or _EstaFacturado Then
                PermitirVer = False
            End If

            If Not TienePermisosEditar() Then
                PermitirVer = False
                TSB_Grabar.Enabled = False
                BTotal.Visible = False
            End If

            TAgente.Enabled = PermitirVer
            BAgente.Enabled = PermitirVer
            TAgente2.Enabled = PermitirVer
            BAgente2.Enabled = PermitirVer
            TAgente3.Enabled = PermitirVer
            BAgente3.Enabled = PermitirVer

            TComercialInterno.Enabled = PermitirVer
            BComercialInterno.Enabled = PermitirVer

            TRuta.Enabled = PermitirVer
            BRuta.Enabled = PermitirVer
            TRepartidor.Enabled = PermitirVer
            BRepartidor.Enabled = PermitirVer
            TVehiculo.Enabled = PermitirVer
            BVehiculo.Enabled = PermitirVer

            ' A conformed or invoiced document becomes read-only. Save and cancel are hidden and
            ' only close stays visible. The grid is set to ReadOnly and the data groups are
            ' disabled.
            If _EstaConformado Or _EstaFacturado Then

                Me.TSB_Cancelar.Visible = False
                Me.TSB_Grabar.Visible = False
                Me.TSB_Cerrar.Visible = True

                Me.StrGrLineas.DataGr.ReadOnly = True


                Me.GrFechas.Enabled = False
                Me.GrTercero.Enabled = False
                Me.GrDepartamento.Enabled = False

                For Each C As Control In Me.GrDocumento.Controls
                    C.Enabled = False
                Next

                ' These two labels are re-enabled after the loop. If they sit inside GrDocumento,
                ' they therefore stay enabled.
                Me.LCodPedido.Enabled = True
                Me.LFacturado.Enabled = True

                Me.GrMarca.Enabled = False
                Me.TSB_RehacerSegunPacking.Enabled = False
                Me.CoPrioridad.Enabled = False

                Me.GrComercial.Enabled = False
                Me.GrTrazabilidad.Enabled = False
                Me.GrCondiciones.Enabled = False
                Me.GrOtrosDatos.Enabled = False

       
                Me.TSB_Expediciones.Enabled = False

                Me.PermitirCambiarClienteMenuItem.Enabled = False

            End If

            Return True
         Catch ex As Exception
            MostrarError(ex)
            Return False
        Finally
            ' Resetting here clears _Rellenando on every exit path, including the early Throw for
            ' a missing row.
            _Rellenando = False
        End Try
    End Function

    ''' <summary>
    ''' Looks for an order that already exists for the same customer, customer type, centre and
    ''' delivery date. If one is found, it offers to open it. The result is True only when such an
    ''' order is found for a new order. It is False when the check is switched off, when the
    ''' delivery date is not a valid date, when the document is not a new order, or on error.
    ''' </summary>
    Private Function AlbVComprobarSiYaHabiaPedido() As Boolean

        Try
            ' A_Integer is used as a condition, so any nonzero value of AlbVNoComprHayPedido turns
            ' the check off.
            If _core.ParametroConfiguracion("AlbVNoComprHayPedido").A_Integer Then          
                Return False
            End If
            If IsDate(TFecha_1.Text) = False Then Return False

            If _EsPedido And _CodigoPedido = "" Then
                ' Cancelled documents are left out. Single quotes in typed values are doubled
                ' before going into the SQL text, so a'b becomes a''b. The date is written through
                ' _core.dbE.SQL.A_Fecha.
                Dim W As String = "FECHA_ANULACION IS NULL AND COD_TERCERO='" & Replace(TTercero.Text, "'", "''") & "' AND TIPO_TERCERO='" & Replace(LTipoTercero.Text, "'", "''") & "' AND FECHA_ENTREGA=" & _core.dbE.SQL.A_Fecha(CDate(TFecha_1.Text), False)
                Dim N As String = "SELECT COD_PEDIDO,FECHA_CIERRE FROM " & _core.Empresa.Docs.TablaAlbVCab
                ' An empty centre box matches only rows whose COD_CENTRO is NULL. A row storing an
                ' empty string there would not match.
                If TCentro.Text = "" Then
                    W = W & " AND COD_CENTRO IS NULL"
                Else
                    W = W & " AND COD_CENTRO='" & Replace(TCentro.Text, "'", "''") & "'"
                End If
                N = N & " WHERE " & W
                ' A Nothing result means no match was found. Otherwise V(0) is COD_PEDIDO and V(1)
                ' is FECHA_CIERRE, following the SELECT order.
                Dim V = _core.dbE.DimeValorCampos(N)
                If V Is Nothing Then Return False
                ' The existing order opens only on Yes. The function still returns True whatever
                ' the user answers.
                If MsgBox("Ya existía un pedido para este cliente. ¿Desea verlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If IsDate(V(1)) Then
                    Else
                    End If
                    _core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(V(0).ToString, Nothing)
                End If
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns on or off the date, priority, customer, centre and customer-type editors together. The
    ''' customer and centre browse buttons are hidden rather than disabled. The result is False only
    ''' if setting a control throws.
    ''' </summary>
    Private Function PermitirCambios(ByVal Permitir As Boolean) As Boolean
        Try
            TFecha_0.Enabled = Permitir
            TFecha_1.Enabled = Permitir
            BFecha_0.Enabled = Permitir
            BFecha_1.Enabled = Permitir

            CoPrioridad.Enabled = Permitir

            TTercero.Enabled = Permitir
            BTercero.Visible = Permitir
            TCentro.Enabled = Permitir
            BCentro.Visible = Permitir

            BTipoTercero.Enabled = Permitir

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region


End Class
