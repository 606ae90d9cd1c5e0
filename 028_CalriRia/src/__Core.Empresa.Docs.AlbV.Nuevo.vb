' Builds and closes sales order records keyed by COD_PEDIDO. Creation runs through CV_NuevoAlbV,
' which appends header field/value pairs and calls DimeSerie, DimeCodigoNuevoPedido and DimeCodDia
' to resolve the series, the order code and the per-day sequence. Cerrar reads a stored header,
' completes line weights and served quantities, asks for optional data, and lets CerrarPedido
' assign the number. On success it propagates prices, opens a follow-up order for unserved
' quantities and raises the after-create event through FinalizarNuevo. DbIds caches a second
' connection in the shared fields _dbIds and _dbIdsEsExterna.
Imports SW
Imports SL
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits NorsaNia.__Maestro



                ''' <summary>
                ''' Fills the combo only once: if it already holds items it returns True at once, so
                ''' a later call with PonerNull=True does not add "NULL" to a filled combo. On an
                ''' exception it shows the error and returns False.
                ''' </summary>
                Public Function RellenaComboTiposCheck(ByRef CoTipoMarca As ComboBox, Optional PonerNull As Boolean = False) As Boolean
                    Try

                        If CoTipoMarca.Items.Count > 0 Then Return True

                        Dim sql As String

                        sql = "SELECT TIPO_CHECK FROM TB_ALBV_TIPOS_CHECK ORDER BY TIPO_CHECK"
                        MyBase._DB.Combo_Rellenar(sql, CoTipoMarca, 15, True)

                        ' The literal text "NULL" is appended after the query rows, so it always
                        ' sits at the end of the list.
                        If PonerNull Then CoTipoMarca.Items.Add("NULL")


                        Return True

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function


                ''' <summary>
                ''' Reads the order's delivery date and third-party type, then looks up that type's
                ''' day offsets and stores each planned date as the delivery date minus its offset.
                ''' For example, a delivery on the 10th with DiasPreparacionPrev = 2 gives
                ''' PreparacionPrev = the 8th. It returns False when the order or the type is not
                ''' found.
                ''' </summary>
                Public Function ColocarFechasPrevistas(codPedido As String) As Boolean

                    Dim res() As Object = MyBase.ValorCampos(codPedido, "FECHA_ENTREGA,TIPO_TERCERO")
                    If res IsNot Nothing Then
                        Dim fecha As Date = res(0)
                        Dim TipoTer As String = res(1).ToString
                        Dim diasPrep() As Object = _core.Empresa.TiposTercero.ValorCampos(TipoTer, "DiasPreparacionPrev,DiasCierrePrev")
                        If diasPrep IsNot Nothing Then
                            Dim diasPreparacionPrev As Integer = Extensiones.A_Integer_O(diasPrep(0))
                            Dim diasCierrePrev As Integer = Extensiones.A_Integer_O(diasPrep(1))

                            ' An offset of zero or less leaves its column untouched. The two
                            ' columns are updated separately, so one can be set without the other.
                            If diasPreparacionPrev > 0 Then
                                MyBase.Actualizar(codPedido, {"PreparacionPrev"}, {DateAdd(DateInterval.Day, -diasPreparacionPrev, fecha)})
                            End If

                            If diasCierrePrev > 0 Then
                                MyBase.Actualizar(codPedido, {"CierrePrev"}, {DateAdd(DateInterval.Day, -diasCierrePrev, fecha)})
                            End If

                            Return True
                        End If
                    End If


                    Return False

                End Function

                ''' <summary>
                ''' Picks the series through a fallback chain where the first non-empty value wins.
                ''' For returns, AlbVSerieDevolucion comes first, then the forced series
                ''' PedVSerieForzada, then the centre's SERIE_ALBV, then the third-party type's
                ''' SERIE_ALBARAN, then AlbVSerie, and finally the literal "AV".
                ''' </summary>
                Public Function DimeSerie(TipoTercero As String, codTercero As String, codCentro As String, Optional esDevolucion As Boolean = False) As String

                    Dim Serie As String
                    Serie = ""
                    If esDevolucion Then
                        Serie = _core.ParametroConfiguracion("AlbVSerieDevolucion")
                    End If

                    ' A non-empty return series skips the whole chain below, including the forced
                    ' series.
                    If Serie = "" Then
                        Serie = _core.ParametroConfiguracion("PedVSerieForzada")
                        If Serie = "" Then
                            Serie = _core.Empresa.Centros.DimeDatoTerceroCentro_s(TipoTercero, codTercero, codCentro, "SERIE_ALBV")
                            If Serie = "" Then
                                Serie = _core.Empresa.TiposTercero.ValorCampo(TipoTercero, "SERIE_ALBARAN").ToString
                            End If
                        End If

                        ' This check is nested inside the outer If, so the general AlbVSerie
                        ' parameter and the "AV" default only apply once every earlier source came
                        ' back empty.
                        If Serie = "" Then
                            Serie = _core.ParametroConfiguracion("AlbVSerie")
                            If Serie = "" Then Serie = "AV"
                        End If
                    End If


                    Return Serie
                End Function

                ''' <summary>
                ''' Appends header fields to campos/valores through CV_Incrementar; the shown code
                ''' never writes to the database itself. The ByRef parameters serie, codPedido,
                ''' fechaPedido, formaPago, diaPago and moneda come back holding the resolved
                ''' values. It returns False before adding any field when the third party is blocked
                ''' or either date fails ComprobarFecha.
                ''' </summary>
                Public Function CV_NuevoAlbV(ByRef campos() As String, ByRef valores() As Object,
                                      fechaEntrega As Date, tipoTercero As String, codTercero As String, codCentro As String,
                                     Optional ByRef serie As String = "{}", Optional ByRef codPedido As String = "", Optional ByRef fechaPedido As String = "",
                                     Optional ByRef formaPago As String = "", Optional ByRef diaPago As String = "", Optional ByRef moneda As String = "",
                                     Optional delegacion As String = "") As Boolean

                    If _core.Empresa.Terceros.EstaBloqueado(codTercero) Then
                        Return False
                    End If

                    Dim codEmpresa As String = _core.Sistema.Empresa.Codigo
                    If delegacion = "" Then delegacion = _core.Sistema.Empresa.Delegacion

                    ' The exercise is the two-digit year of the delivery date, not of the order
                    ' date. For example, a delivery in 2024 gives "24".
                    Dim ejercicio As String = Format(fechaEntrega, "yy")

                    ' "{}" is the marker for "not supplied". An explicit empty string is kept as
                    ' an empty series.
                    If serie = "{}" Then serie = DimeSerie(tipoTercero, codTercero, codCentro)


                    ' If fechaPedido is not a parseable date, the current date and time are used,
                    ' and the ByRef string is rewritten as a short date ("d" format).
                    Dim fechapedidoDate As Date = Now
                    If IsDate(fechaPedido) Then
                        fechapedidoDate = fechaPedido
                    Else
                        fechaPedido = Format(Now, "d")
                    End If

                    If _core.Empresa.Docs.ComprobarFecha(fechapedidoDate, "Fecha de pedido") = False Then Return False
                    If _core.Empresa.Docs.ComprobarFecha(fechaEntrega, "Fecha de entrega") = False Then Return False


                    ' A code is generated only when the caller supplied none, and the generated
                    ' code is returned through the ByRef codPedido.
                    If codPedido = "" Then
                        codPedido = DimeCodigoNuevoPedido(delegacion)
                    End If


                    _core.dbE.CV_Incrementar(campos, valores, "COD_PEDIDO", codPedido)
                    ' CODIGO_DIA is the next sequence number for the delivery date, as computed by
                    ' DimeCodDia from the records already stored.
                    _core.dbE.CV_Incrementar(campos, valores, "CODIGO_DIA", DimeCodDia(fechaEntrega))

                    _core.dbE.CV_Incrementar(campos, valores, "EMPRESA", codEmpresa)
                    _core.dbE.CV_Incrementar(campos, valores, "SIGES_CDDELEGA", delegacion)
                    _core.dbE.CV_Incrementar(campos, valores, "SIGES_CDEJERCI", ejercicio)
                    _core.dbE.CV_Incrementar(campos, valores, "SIGES_CDSERIE", serie)

                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_PEDIDO", fechapedidoDate)

                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_ENTREGA", fechaEntrega)

                    _core.dbE.CV_Incrementar(campos, valores, "TIPO_TERCERO", tipoTercero)
                    _core.dbE.CV_Incrementar(campos, valores, "COD_TERCERO", codTercero)
                    _core.dbE.CV_Incrementar(campos, valores, "NOMBRE_TERCERO", _core.Empresa.Terceros.DimeNombre(codTercero))

                    _core.dbE.CV_Incrementar(campos, valores, "COD_CENTRO", codCentro)
                    ' COD_CENTRO is always added, even when empty. NOMBRE_CENTRO is added only
                    ' when a centre code is given.
                    If codCentro <> "" Then
                        _core.dbE.CV_Incrementar(campos, valores, "NOMBRE_CENTRO", _core.Empresa.Centros.DimeNombre(_core.Empresa.Centros.DimeCodigoCentro(tipoTercero, codTercero, codCentro)))
                    End If

                    ' RegIva is always added, even when empty. Payment method and payment day are
                    ' added only when they resolve to a non-empty value.
                    Dim regIva As String = _core.Empresa.Terceros.DimeRegIva(False, codTercero, codCentro, tipoTercero)
                    _core.dbE.CV_Incrementar(campos, valores, "RegIva", regIva)

                    If formaPago = "" Then formaPago = _core.Empresa.Terceros.DimeFormaPago(True, codTercero, codCentro, tipoTercero)
                    If formaPago <> "" Then _core.dbE.CV_Incrementar(campos, valores, "FORMA_PAGO", formaPago)

                    If diaPago = "" Then diaPago = _core.Empresa.Terceros.DimeDiaPago(True, codTercero, codCentro, tipoTercero)
                    If diaPago <> "" Then _core.dbE.CV_Incrementar(campos, valores, "DIA_PAGO", diaPago)

                    If moneda = "" Then moneda = _core.Sistema.Empresa.Moneda
                    ' cambio starts at 0, is passed to DimeCambioPTS, and is then stored as
                    ' CAMBIO_EUR; the call's return value is stored as CAMBIO_PTS.
                    Dim cambio As Double
                    Dim ValorPTS As Double
                    ValorPTS = _core.Sistema.Monedas.DimeCambioPTS(moneda, cambio)
                    _core.dbE.CV_Incrementar(campos, valores, "DIVISA", moneda)
                    _core.dbE.CV_Incrementar(campos, valores, "CAMBIO_PTS", ValorPTS)
                    _core.dbE.CV_Incrementar(campos, valores, "CAMBIO_EUR", cambio)

                    Return True

                End Function


                ''' <summary>
                ''' Produces a new order code by one of two schemes. If PedVSerieContador is set,
                ''' the counter number for "PV", company, delegation and four-digit year is padded
                ''' so that prefix plus digits reach 15 characters. Otherwise the code is ddMMyyyy,
                ''' then the workstation, then the prefix, then a sequence that continues from the
                ''' highest existing code with that base. On an exception it shows the error and
                ''' returns "".
                ''' </summary>
                Public Function DimeCodigoNuevoPedido(delegacion As String) As String

                    Try


                        If delegacion = "" Then delegacion = _core.Sistema.Empresa.Delegacion

                        Dim prefijo As String = _core.ParametroConfiguracion("PedVPrefijoCodigo")
                        Dim contador As String = _core.ParametroConfiguracion("PedVSerieContador")

                        If contador <> "" Then
                            Dim numero As Integer = _core.Empresa.Contadores.DimeNumero("PV",
                             contador, _core.Sistema.Empresa.Codigo, delegacion, Format(Now, "yyyy"))
                            ' With prefix "PV" the format is 13 zeros, so number 42 gives
                            ' "PV0000000000042". A number with more digits than the format simply
                            ' makes the code longer.
                            Return prefijo & Format(numero, StrDup(15 - Len(prefijo), "0"))
                        Else

                            ' Worked example: date 05/03/2024, Puesto "007" and no prefix give
                            ' base "05032024007". An existing "050320240070012" yields suffix
                            ' "0012", so the new code is "050320240070013".
                            Dim codigoBase As String = Format(_core.DimeFecha, "dd") + Format(_core.DimeFecha, "MM") + Format(_core.DimeFecha, "yyyy")
                            codigoBase = codigoBase + _core.Puesto
                            If prefijo <> "" Then codigoBase = codigoBase + prefijo

                            ' ORDER BY DESC puts the greatest matching code first, so the value
                            ' read is the highest code sharing this base.
                            Dim codigoAnterior As String = _DB.DimeValorCampo("SELECT COD_PEDIDO FROM " & Me.Tabla & " WHERE COD_PEDIDO LIKE " & _DB.SQL.PonComillas(codigoBase & "%") & " ORDER BY COD_PEDIDO DESC")

                            Dim indice As Integer
                            If codigoAnterior <> "" Then
                                ' Only a previous code of exactly 15 characters is parsed. Any
                                ' other length leaves indice at 0.
                                If codigoAnterior.Length = 15 Then indice = Right(codigoAnterior, codigoAnterior.Length - codigoBase.Length).A_Integer + 1
                            End If
                            ' For an Integer, comparing with Nothing means comparing with 0, so a
                            ' zero index from any cause restarts the sequence at 1.
                            If indice = Nothing Then indice = 1

                            ' The prefix takes up places from the four sequence digits. A
                            ' one-character prefix, for example, leaves three digits, so the total
                            ' length stays the same.
                            Dim d As Integer = 4 - prefijo.Length
                            codigoBase = codigoBase + Format(indice, StrDup(d, "0"))
                            Return codigoBase
                        End If
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return ""
                    End Try
                End Function

                ''' <summary>
                ''' Returns the highest CODIGO_DIA already stored for the delivery date plus one, or
                ''' 1 when none exists. For example, stored values 1, 2 and 5 give 6. On an
                ''' exception it shows the error and returns 0.
                ''' </summary>
                Public Function DimeCodDia(ByRef fecha As Date) As Integer

                    Try

                        Dim sql As String
                        sql = "SELECT CODIGO_DIA FROM " & Me.Tabla & " WHERE FECHA_ENTREGA=" & _DB.SQL.A_Fecha(fecha) & " AND CODIGO_DIA IS NOT NULL ORDER BY CODIGO_DIA DESC"
                        Dim codDia As String = _DB.DimeValorCampo(sql)
                        If codDia = "" Then
                            Return 1
                        Else
                            Return CInt(codDia) + 1
                        End If

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return 0
                    End Try
                End Function

                ''' <summary>
                ''' Creates the connection on first use and caches it in _dbIds. An empty
                ''' ExpedionCadenaCnxIds reuses the main company connection and flags it as not
                ''' external; otherwise it opens an OLE connection with that string. Because of the
                ''' cache, later changes to the parameter are not picked up. On an exception it
                ''' returns Nothing and leaves esExterna unchanged.
                ''' </summary>
                Public Function DbIds(Optional ByRef esExterna As Boolean = False) As SW.__DB
                    Try

                        If _dbIds Is Nothing Then
                            Dim cn As String = _core.ParametroConfiguracion("ExpedionCadenaCnxIds")
                            If cn = "" Then
                                _dbIds = _core.dbE
                                _dbIdsEsExterna = False
                            Else
                                _dbIds = New SW.__DB(SL.__DB.TiposConexion.OLE_OtraCnx, cn, "Expedicion", Nothing, "", "", 45, "")
                                _dbIdsEsExterna = True
                            End If
                        End If

                        esExterna = _dbIdsEsExterna
                        Return _dbIds

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return Nothing
                    End Try
                End Function

                ''' <summary>
                ''' Returns COD_TERCERO and fills the ByRef parameters with centre, type and names.
                ''' If the order is not found it returns "" and leaves the ByRef parameters
                ''' untouched.
                ''' </summary>
                Public Function DimeTercero(codPedido As String, Optional ByRef respTipoTercero As String = "", Optional ByRef respCodCentro As String = "",
                                            Optional ByRef respNombreTercero As String = "", Optional ByRef respNombreCentro As String = "") As String

                    Dim res() As Object = MyBase.ValorCampos(codPedido, "COD_TERCERO,COD_CENTRO,TIPO_TERCERO,NOMBRE_TERCERO,NOMBRE_CENTRO")
                    If res Is Nothing Then
                        Return ""
                    Else
                        respCodCentro = res(1).ToString
                        respTipoTercero = res(2).ToString

                        respNombreTercero = res(3).ToString
                        respNombreCentro = res(4).ToString
                        Return res(0).ToString
                    End If
                End Function

                ''' <summary>
                ''' Falls back to _core.DimeFecha when the order is missing, when the stored value
                ''' is not a date, and also after showing any error.
                ''' </summary>
                Public Function DimeFechaEntrega(codPedido As String) As Date
                    Try
                        Dim res() As Object = ValorCampos(codPedido, "FECHA_ENTREGA")
                        If res IsNot Nothing Then
                            If IsDate(res(0)) Then Return res(0)
                        End If

                        Return _core.DimeFecha
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return _core.DimeFecha
                    End Try
                End Function


                ''' <summary>
                ''' Closes an order in a fixed sequence. It first completes line weights, ID_PT and
                ''' served quantities, then asks the optional questions and applies calculated lines
                ''' and fees. Only after that does it number the order through CerrarPedido. Returns
                ''' False when the code is empty, the header is missing, numbering fails or an
                ''' exception occurs.
                ''' </summary>
                Public Function Cerrar(codPedido As String, Optional ByRef fechaCierre As Date = Nothing, Optional NoRecalcular As Boolean = False,
                                       Optional ByRef SerieALB As String = "", Optional ByRef NumeroALB As Integer = 0, Optional NoDarMensajes As Boolean = False,
                                      Optional ForzarNuevoNumero As Boolean = False) As Boolean
                    Try

                        If codPedido = "" Then Return False


                        Dim sql As String
                        sql = "SELECT COD_TERCERO,COD_CENTRO,TIPO_TERCERO,FECHA_CIERRE,RegIva,SIGES_CDNUMERO,SIGES_CDSERIE,TERCERO_INTERNO,TOTAL_UDS,TEMP_EXP,TEMP_CAMION"
                        sql = sql & " FROM " & _core.Empresa.Docs.TablaAlbVCab
                        sql = sql & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                        Dim campos() As Object = _DB.DimeValorCampos(sql)
                        If campos Is Nothing Then
                            If NoDarMensajes = False Then MsgBox("Error al preparar albarán: no encontrado " & codPedido)
                            Return False
                        End If

                        Dim CodTercero As String = campos(0).ToString
                        Dim codCentro As String = campos(1).ToString
                        Dim TipoTercero As String = campos(2).ToString


                        ' An omitted fechaCierre is Date's default (year 1), so a year below 1000
                        ' means "not given". AlbVFechaCierreStrT then chooses between
                        ' _core.DimeFecha and the current time.
                        If fechaCierre.Year < 1000 Then
                            If _core.ParametroConfiguracion("AlbVFechaCierreStrT").A_Boolean() Then
                                fechaCierre = _core.DimeFecha
                            Else
                                fechaCierre = Now
                            End If
                        End If


                        ' A header whose FECHA_CIERRE already holds a date keeps its served
                        ' quantities below and takes the early exit further down.
                        Dim facturado As Boolean
                        If IsDate(campos(3)) Then facturado = True

                        Dim RegIva As String = campos(4).ToString

                        Dim NumeroEnTabla As Integer = _DB.A_Integer(campos(5))
                        Dim serieEnTabla As String = campos(6).ToString
                        ' An empty SerieALB takes the header's series. A NumeroALB of 0 takes the
                        ' header's number, unless ForzarNuevoNumero is set.
                        If SerieALB = "" Then SerieALB = serieEnTabla

                        If NumeroALB = 0 And ForzarNuevoNumero = False Then NumeroALB = NumeroEnTabla

                        Dim terceroInterno As String = campos(7).ToString
                        Dim totalBultos As Integer = _DB.A_Integer(campos(8))
                        ' 9999 in TEMP_EXP or TEMP_CAMION marks a temperature that is still to be
                        ' asked for in the prompts below.
                        Dim temp_exp As Double = _DB.A_Integer(campos(9))
                        Dim temp_camion As Double = _DB.A_Integer(campos(10))

                        ' Fills KG_REAL only on lines that have units but no weight: units times
                        ' average weight, preferring the third party's own PESO_MEDIO over the
                        ' article's. For example, 10 units at 1.234 give 12.34.
                        sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin
                        sql = sql & " SET KG_REAL=ROUND(L.UD_REAL*COALESCE(D.PESO_MEDIO,A.PESO_MEDIO),2)"
                        sql = sql & " FROM " & _core.Empresa.Docs.TablaAlbVLin & " L JOIN ARTICULOS A ON L.COD_ARTICULO=A.COD_ARTICULO"
                        sql = sql & " LEFT JOIN TB_DESCRIP_ARTICULOS D"
                        sql = sql & " ON D.COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero) & " AND D.COD_ARTICULO=L.COD_ARTICULO "
                        sql = sql & " WHERE L.COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                        sql = sql & " AND COALESCE(L.KG_REAL,0)=0 AND L.UD_REAL<>0"
                        _DB.EjecutarSql(sql)

                        sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET ID_PT='VARIOS' WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido) & " AND ID_PT IS NULL"
                        _DB.EjecutarSql(sql)


                        ' Served quantities are copied from the real ones only when FECHA_CIERRE
                        ' was empty, so earlier served figures are never overwritten.
                        If facturado = False Then
                            sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET UD_SERV=UD_REAL,KG_SERV=KG_REAL"
                            sql = sql & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                            _DB.EjecutarSql(sql)
                        End If


                        ' The numeric parameter acts as a switch, and any non-zero value enables
                        ' the prompt. The prompt's default comes from TOTAL_UDS, but the answer is
                        ' written to TOTAL_BULTOS. Non-numeric input leaves TOTAL_BULTOS
                        ' unchanged.
                        If _core.ParametroConfiguracion("AlbVPreguntarBultos").A_Integer Then
                            Dim cantidad As String
                            cantidad = InputBox("TOTAL BULTOS", , totalBultos)
                            If IsNumeric(cantidad) Then
                                totalBultos = cantidad.A_Integer
                                _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET TOTAL_BULTOS=" & totalBultos & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido))
                            End If
                        End If

                        ' The question is asked only while TEMP_EXP is 9999. With the parameter at
                        ' 1, cancelling ends the prompt; any other non-zero value keeps asking
                        ' until a value is confirmed.
                        If _core.ParametroConfiguracion("AlbVPreguntarTemp").A_Integer Then
                            If temp_exp = 9999 Then
                                Do
                                    Dim t As String = ""
                                    If Util.StrInputBox("TEMPERATURA DE EXPEDICION", t, True, False, "", False, False, True, False) Then
                                        Dim tempE As Double = t.A_Double
                                        _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET TEMP_EXP=" & _DB.SQL.A_Numero(tempE) & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido))
                                        Exit Do
                                    Else
                                        If _core.ParametroConfiguracion("AlbVPreguntarTemp").A_Integer = 1 Then Exit Do
                                    End If
                                Loop
                            End If
                        End If

                        ' Same rule as the expedition temperature, applied to TEMP_CAMION with its
                        ' own parameter.
                        If _core.ParametroConfiguracion("AlbVPregTempCamion").A_Integer Then
                            If temp_camion = 9999 Then
                                Do
                                    Dim t As String = ""
                                    If Util.StrInputBox("TEMPERATURA DEL CAMION", t, True, False, "", False, False, True, False) Then
                                        Dim tempC As Double = t.A_Double
                                        _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET TEMP_CAMION=" & _DB.SQL.A_Numero(tempC) & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido))
                                        Exit Do
                                    Else
                                        If _core.ParametroConfiguracion("AlbVPregTempCamion").A_Integer = 1 Then Exit Do
                                    End If
                                Loop
                            End If
                        End If

                        ' The default answer is "OK", and the answer is cut to 20 characters
                        ' before saving. Cancelling leaves HIGIENE_CAMION unchanged.
                        If _core.ParametroConfiguracion("AlbVPregHigieneCam").A_Integer Then
                            Dim hc As String = "OK"
                            If Util.StrInputBox("Higiene del camión:", hc, False, False, "", False, False, False, False) Then
                                If hc.Length > 20 Then
                                    hc = hc.Substring(0, 20)
                                End If
                                _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET HIGIENE_CAMION=" & _DB.SQL.PonComillas(hc) & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido))
                            End If
                        End If


                        If _core.ParametroConfiguracion("AlbVLineasCalculadas").A_Integer Then
                            AplicarLineasCalculadas(codPedido, CodTercero, codCentro, TipoTercero, NoDarMensajes)
                        End If

                        ' Applying fees also stamps IMPRESO_POR with the workstation and the
                        ' application's revision number.
                        If _core.ParametroConfiguracion("AlbVAplicarTasas").A_Integer Then
                            AplicarTasas(codPedido, CodTercero, codCentro, TipoTercero, NoDarMensajes)
                            _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET IMPRESO_POR=" & _DB.SQL.PonComillas(_core.Puesto + "-" + My.Application.Info.Version.Revision.ToString) & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido))
                        End If


                        ' A header that was already closed is only recalculated and, when messages
                        ' are allowed, reprinted. It gets no new number, no price propagation and
                        ' no after-create event.
                        If facturado Then
                            Calcula(codPedido, NoDarMensajes, True)
                            If NoDarMensajes = False Then ComprImprimir(codPedido, True)
                            Return True
                        End If

                        Dim res As Boolean
                        If NumeroALB = 0 Or facturado = False Then
                            ' A number already in hand is checked against existing documents using
                            ' the current two-digit year. On a clash Cerrar calls itself with
                            ' ForzarNuevoNumero, so the header's number is not reused. That second
                            ' call repeats the line updates and any prompts that still apply.
                            If NumeroALB <> 0 Then
                                Dim ej As String = Format(_core.DimeFecha, "yy")
                                If ForzarNuevoNumero Then NumeroALB = 0
                                If ExisteAlbV(_core.Sistema.Empresa.Codigo, _core.Sistema.Empresa.Delegacion, ej, SerieALB, NumeroALB, codPedido) Then
                                    If NoDarMensajes = False Then MsgBox("Ya existe el documento " & _core.Sistema.Empresa.Codigo & "-" & _core.Sistema.Empresa.Delegacion & "-" & ej & "-" & SerieALB & "-" & NumeroALB.ToString)
                                    NumeroALB = 0
                                    Return Cerrar(codPedido, fechaCierre, NoRecalcular, SerieALB, NumeroALB, NoDarMensajes, True)
                                End If
                            End If

                            ' CerrarPedido receives the resolved close date, series and number. If
                            ' it returns False, Cerrar stops before the price, follow-up and event
                            ' steps.
                            res = CerrarPedido(codPedido, TipoTercero, NoRecalcular, fechaCierre, SerieALB, NumeroALB, NoDarMensajes, terceroInterno)

                            If res = False Then Return False
                        End If


                        ' Copies each line's EUR price to the ELEM_RECEPCION rows linked through
                        ' COD_PEDIDO_VENTA and to the PT table rows, matching on article.
                        If _core.ParametroConfiguracion("RellenarPreciosMpPt").A_Integer Then

                            sql = "UPDATE ELEM_RECEPCION"
                            sql = sql & " SET PRECIOVENTA=L.PRECIO_EUR"
                            sql = sql & " FROM ELEM_RECEPCION E JOIN " & Lineas.Tabla & " L"
                            sql = sql & " ON L.COD_ARTICULO=E.COD_ARTICULO AND L.COD_PEDIDO=E.COD_PEDIDO_VENTA"
                            sql = sql & " WHERE L.COD_PEDIDO=" & codPedido.SQL_EntreComillas("'")
                            _DB.EjecutarSql(sql)

                            sql = "UPDATE E"
                            sql = sql & " SET PrecioVenta=L.PRECIO_EUR"
                            sql = sql & " FROM " & _core.Empresa.TablaPT
                            sql = sql & " E JOIN " & Lineas.Tabla & " L ON L.COD_PEDIDO=E.COD_PEDIDO AND L.COD_ARTICULO=E.COD_ARTICULO"
                            sql = sql & " WHERE L.COD_PEDIDO=" & codPedido.SQL_EntreComillas("'")
                            _DB.EjecutarSql(sql)

                        End If


                        ' The follow-up order for unserved quantities is only created in
                        ' interactive mode. FinalizarNuevo runs only on success, while
                        ' ComprImprimir is called in every case that reaches this point.
                        If res And NoDarMensajes = False Then CrearPedidoConLasCantidadesNoServidas(codPedido)


                        If res Then FinalizarNuevo(codPedido)

                        ComprImprimir(codPedido)

                        Return res

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Raises the "CrearDespues" event of "Doc_AlbV" with the order's DataRow, but only
                ''' when handlers are registered. It always returns True.
                ''' </summary>
                Public Function FinalizarNuevo(CodPedido As String) As Boolean

                    If _core.Conexion.Eventos_P.ExistenEventos("Doc_AlbV", "CrearDespues") Then
                        Dim reg As DataRow
                        reg = MyBase.DataRow(CodPedido)
                        _core.Conexion.Eventos_P.EjecutarEvento("Doc_AlbV", "CrearDespues", reg)
                    End If


                    Return True
                End Function


            End Class
        End Class
    End Class
End Class
