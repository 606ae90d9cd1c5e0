Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports StrTrazabilidad.__Core.__Empresa
Imports CalriRia.__Core.__Empresa.__Produccion
Imports CalriRia.__Core.__Empresa.__Maestros
Imports StrTrazabilidad.__Core.__Empresa.__Trazabilidad
Imports SL.__SQL.__SQLLocal
Imports SL.__DB
Imports SW.Util
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Friend Class Elemento

#Region "   PUBLICO"
#Region "      GRABAR"
    ''' <summary>
    ''' Returns the new ID, or an empty string when the save is cancelled, rejected or fails.
    ''' IdForzado supplies the ID instead of a counter. Its length also changes logging,
    ''' duplication, productivity and events.
    ''' </summary>
    Public Function GrabarNuevo(Optional ByVal IdForzado As String = "", Optional tablaGrabar As String = "ELEM_RECEPCION") As String
        Try

            If Logistica Is Nothing Then
                MsgBox("No se han asignado los datos básicos de logistica")
                Return ""
            End If

            If Not PuedoGrabar(IdForzado) Then Return ""

            ' True: el forzado es un Id de Origen , si no es un IdContaenir o Id resultante
            Dim vEsIdOrig As Boolean = False
            ' A forced ID of one to three characters counts as an origin ID. This flag later
            ' decides whether the escandallo consumptions are deleted, whether productivity is
            ' counted (ProductividadPiezas) and which events parameter applies (EventosPiezas
            ' instead of EventosPT).
            If IdForzado <> "" AndAlso Not IdForzado.Length > 3 Then vEsIdOrig = True
            ' -------------------------------------------------------------------
            If Logistica.CodArticulo = "" Then Return ""

            Dim LCampos() As String = Nothing
            Dim LValores() As Object = Nothing
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "ID_INICIAL", IdInicial)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CodArticuloCaja", CodArticuloCaja)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CodArticuloPalet", CodArticuloPalet)

            'Grabamos fecha y usuario creacion
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "FechaCrea", Now)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "UsuCrea", _ST.Usuario)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Despiece", _Despiece)

            ' ECM companies do not store Cont_ET.
            If _ST.Core.Sistema.Empresa.EsECM Then
                ' Empresa española
                ' -------------------
            Else
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "Cont_ET", Cont_ET)
            End If

            ' TIPO REGISTRO POR DEFECTO
            ' -----------------------------------
            If Logistica.TipoRegistro.ToString = "__" Then
                Dim vTipoOrigen As CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen
                Select Case Origen
                    Case "Sacrificio", "Matanza"
                        vTipoOrigen = CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen.Matanza
                    Case "Transformacion"
                        vTipoOrigen = CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen.Transformacion
                    Case "Recepcion"
                        vTipoOrigen = CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen.Recepcion
                End Select

                Logistica.TipoRegistro = _ST.Core.Empresa.Produccion.TiposRegistros.TipoRegistroPorDefecto(vTipoOrigen, Logistica.Tara, Logistica.PesoNeto)
            End If

            ' This runs after the default record type is chosen and before CV_Logistica. The
            ' article code stored is the one returned here for the net weight.
            Logistica.CodArticulo = SH_CodArticuloRango(Logistica.CodArticulo, Logistica.PesoNeto)

            ' datos logista :Codigo, lote, caducidad, neto ,uds, tipo y resto de datos de la logistica
            '----------------------------------------
            _ST.Core.Empresa.ProduccionElementos.CV_Logistica(mvarTipoPrecio, mvarUd, Logistica, LCampos, LValores)
            '-----------------------------------------

            If usuarioRev <> "" Then _Sesion.Db.CV_Incrementar(LCampos, LValores, "USUARIO_REV", usuarioRev)
            If puestoRev <> "" Then _Sesion.Db.CV_Incrementar(LCampos, LValores, "PUESTO_REV", puestoRev)
            '-- Serie para inidicar donde se ha creado
            If _SeriePrOrigen = "" Then _SeriePrOrigen = _ST.Core.ParametroConfiguracion("SerieProduccion")
            ' An empty series is filled from SerieProduccion and stays set on the object for later
            ' saves.
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "SeriePrOrigen", _SeriePrOrigen)


            _Sesion.Db.CV_Incrementar(LCampos, LValores, "ParteOrigen", ParteOrigen)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "ParteDestino", ParteDestino)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "LineaParteOrigen", LineaParteOrigen)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "LineaParteDestino", LineaParteDestino)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Grasa", Grasa)


            _Sesion.Db.CV_Incrementar(LCampos, LValores, "PartidaT", mvarPartidaT)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "FechaRec", mvarFechaRec)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CodPedidoCompra", CodPedidoCompra)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "LinPedidoCompra", _LinPedidoCompra)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "PROVEEDOR", mvarCodProveedor)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "PRECIO_COMPRA", mvarPrecioCompra)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Contador", Contador)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "TotalContador", TotalContador)

            '' Forzar valor para no generar bucles en la reagrupacion
            If _ReagrupacionOrigen <> "" Then
                _Origen = "Reagrupacion"
                mvarOrigenDetalle = _ReagrupacionOrigen
            End If

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Origen", _Origen)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Destino", _Destino)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "OrigenDetalle", mvarOrigenDetalle)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "DestinoDetalle", _DestinoDetalle)

            Select Case _Origen
                Case "Transformacion"
                    ' Transformation type and process come from the current session, not from the
                    ' item.
                    _Sesion.Db.CV_Incrementar(LCampos, LValores, "TipoTrOri", _ST.Core.TipoTransformacion)
                    _Sesion.Db.CV_Incrementar(LCampos, LValores, "ProcesoOri", _ST.Core.Proceso)
            End Select

            Select Case _Destino
                Case "Transformacion"
                    _Sesion.Db.CV_Incrementar(LCampos, LValores, "TipoTrDes", _ST.Core.TipoTransformacion)
                    _Sesion.Db.CV_Incrementar(LCampos, LValores, "ProcesoDes", _ST.Core.Proceso)
            End Select

            Dim vLote As Long
            ' A non-numeric LoteOrigen stores Lote as 0, while the text itself still goes to
            ' LoteOrigen.
            If IsNumeric(LoteOrigen) Then vLote = LoteOrigen

            ' Each of these dates is written only when it parses. Otherwise the column is left out
            ' of the insert.
            If IsDate(FechaCongelacion) Then _Sesion.Db.CV_Incrementar(LCampos, LValores, "FechaCong", CDate(FechaCongelacion))
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Lote", vLote)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "LOTE2", Lote2Origen)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Lote2Origen", Lote2Origen)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Lote2Destino", Lote2Destino)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Marca", _Marca)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "LoteOrigen", LoteOrigen)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "COD_PALET", _Palet)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CodCaja", _CodCaja)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "PAIS_ORIGEN", PaisOrigen)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "PAIS_CRIANZA", PaisCrianza)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "PAIS_SACRIFICIO", PaisMatanza)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "NRS_MATADERO", NrsMatadero)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "PAIS_DESPIECE", PaisDespiece)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "NRS_DESPIECE", NrsDespiece)


            If IsDate(FechaMatanza) Then
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "FECHA_MATANZA", CDate(FechaMatanza))
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "ORDEN", NumeroMatanza)
            End If

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CLASIFICACION", mvarClasificacion)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CROTAL", Crotal)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CROTAL_PROPIO", CrotalPropio)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CentroCosteOri", _CentroCosteOrigen)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "CentroCosteDes", _CentroCosteDestino)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "TERCERO_INTERNO", _TerceroInterno)


            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Formato", _Formato)
            ' CInt(True) is -1 in Visual Basic. Abs stores 1 for provisional and 0 otherwise.
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Provisional", Math.Abs(CInt(_Provisional)))

            Dim vProceso As ProcesosBasicos

            'We get shift when record is made (gets current shift time)
            'In 'Production' prodcution date is date of production shift
            'Example: shifts from 06:00h to 05:59h next day and production made at 1h belongs to previous day shift: then production date will be previous day
            Select Case _Origen
                Case "Matanza"
                    'Matanza  simepre pesa en vivo
                    vProceso = ProcesosBasicos.Matanza

                Case "Transformacion", "Reagrupacion"
                    ' Si no hay operario, se pide si asi esta configurado
                    If Operario = "" Then
                        If _ST.Core.ParametroConfiguracion("PT_PregOperario").A_Boolean Then
                            ' The operator must be known before COD_PERSONAL is queued, so the
                            ' prompt comes here. It only appears when no operator is set and
                            ' PT_PregOperario is on.
                            StrInputBox("Operario", Operario, True, False, "", False, False, True, False)
                        End If
                    End If

                    vProceso = ProcesosBasicos.EntradaTransf

                    '   Grabamos siempre FechaProd segun la fecha origen
                    If IsDate(mvarFechaOrigen) AndAlso
                            (mvarFechaOrigen.Year > 1950) Then

                        FechaDespiece = Format(mvarFechaOrigen, "d")

                        Dim vHora As System.DateTime
                        Dim cambieEstaFecha As Boolean
                        vHora = mvarFechaOrigen
                        cambieEstaFecha = False
                        If _ST.Core.ParametroConfiguracion("PTRegistrarHoras").A_Integer Then
                            ' A midnight time is read as "no time recorded". Origin 00:00:00 today
                            ' becomes the current time, and 00:00:00 of an earlier day is kept as
                            ' is. Any nonzero PTRegistrarHoras turns this on. With it off, the
                            ' origin date is stored unchanged.
                            If vHora.Minute = 0 And vHora.Hour = 0 And vHora.Second = 0 Then
                                ' no se ha grabdo la hora, pero es la fecha de hoy: Grabamos la actual
                                If DateValue(Format(mvarFechaOrigen, "d")) = DateValue(Format(Now, "d")) Then
                                    ' Si es de hoy, grabamos la hora de ahora
                                    vHora = Now
                                    cambieEstaFecha = True
                                End If
                            Else
                                cambieEstaFecha = True
                            End If
                        End If
                        _Sesion.Db.CV_Incrementar(LCampos, LValores, "FECHA_PROD", vHora)
                    End If
                Case "Recepcion"
                    vProceso = ProcesosBasicos.RecepcionDespiece

                    '20160622 - Para logistica dejamos siempre la fecha de produccion, segun el Despiece (mvarFechaEntrada)
                    '20160427 NO GRABABAMOS PARA DESPIECE EN FINAL DE AÑO
                    If IsDate(FechaDespiece) Then _Sesion.Db.CV_Incrementar(LCampos, LValores, "FECHA_PROD", CDate(FechaDespiece))

            End Select


            ' Operario GRABAR  ' sumar tiempo despiece  y grabar los datos para  el cálculo de costes
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "COD_PERSONAL", Operario)
            '
            Dim vSinFechaCad As Boolean = False
            If IsDate(FechaCaducidad) Then
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "FECHA_CAD", CDate(FechaCaducidad))
            Else
                ' A missing expiry date forces the expiry calculation after the insert, whatever
                ' CalcFechaCadAlGrabar says.
                vSinFechaCad = True
            End If
            If IsDate(FechaCaducidadCong) Then _Sesion.Db.CV_Incrementar(LCampos, LValores, "FechaCadCong", CDate(FechaCaducidadCong))

            'Calculate state
            'Si es mercancia congelada y no tiene fecha de congelacion, lo ponemos fresco
            ComprobarEstado()
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Estado", _Estado)
            '
            Select Case _Destino
                Case "Almacen"
                    'grabamos tb. datos ultima ubicación para grabar en mantenimiento de elementos la ultima ubicacion
                    If DestinoDetalle <> "" Then
                        _Ubicacion = _DestinoDetalle
                    Else
                        ' Destino generico: no habro, estara en el Cajon o contenedor que tenga la Recepcion
                        _DestinoDetalle = _Ubicacion
                    End If

                    ' Al igual que en matanza, si tiene ubicacion por defecto del articulo, la ponemos
                    ' -------------------------------------------------------------------------------
                    If _ST.Core.ParametroConfiguracion("PTUbicacionArticulo").A_Boolean Then
                        ' DestinoDetalle was already queued further up, so this override changes
                        ' COD_UBICACION and _Ubicacion but not the DestinoDetalle column being
                        ' inserted.
                        Dim vStrUbicacion As String = _ST.Core.Empresa.Articulos.ValorCampo_s(Logistica.CodArticulo, "UBICA_DEFECTO", False)
                        If vStrUbicacion <> "" Then
                            DestinoDetalle = vStrUbicacion
                            _Ubicacion = vStrUbicacion
                        End If
                    End If

                    ' ---
                    _Sesion.Db.CV_Incrementar(LCampos, LValores, "COD_UBICACION", _Ubicacion)
                    Dim vFechaGrabarUbicacion As Date
                    ' The comparison is on short-date text. A destination on today's date records
                    ' the current time, and any other date is stored as given.
                    If Format(mvarFechaDestino, "d") = Format(Now, "d") Then
                        vFechaGrabarUbicacion = Now
                    Else
                        vFechaGrabarUbicacion = mvarFechaDestino
                    End If
                    _Sesion.Db.CV_Incrementar(LCampos, LValores, "FECHA_UBICA", vFechaGrabarUbicacion)

                    ' This runs before the ID is taken and the row is inserted. A failure here
                    ' cancels the save with nothing written.
                    If Not EnviarDestino() Then
                        MsgBox("Grabación cancelada por error enviando a destino")
                        Return ""
                    End If
                Case "Expedicion"
                    ' With no sales order set, the destination detail is used as the order code.
                    If _CodPedidoVenta = "" Then _CodPedidoVenta = _DestinoDetalle

                    ' ----------------------------------------------------------------------------
                    Dim vUbicacionExpe As String = _ST.Core.ParametroConfiguracion("UbicacionExpe")
                    If vUbicacionExpe <> "" Then
                        _Ubicacion = vUbicacionExpe
                        _Sesion.Db.CV_Incrementar(LCampos, LValores, "COD_UBICACION", vUbicacionExpe)
                    End If
            End Select

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "COD_CLIENTE", _CodCliente)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "COD_PEDIDO_VENTA", _CodPedidoVenta)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "LIN_PEDIDO", _LinPedidoVenta)

            '20200123: PTREAGRUPACION
            If _ReagrupacionOrigen <> "" Then
                mvarFechaOrigen = Now
                mvarFechaDestino = Now
            End If

            If IsDate(mvarFechaOrigen) Then
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "FechaOrigen", mvarFechaOrigen)
            End If

            If IsDate(mvarFechaDestino) Then
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "FechaDestino", mvarFechaDestino)
                ' FechaVenta is written, and kept on the object, only for shipments.
                If _Destino = "Expedicion" Then
                    _Sesion.Db.CV_Incrementar(LCampos, LValores, "FechaVenta", mvarFechaDestino)
                    _FechaVenta = mvarFechaDestino
                End If
            End If

            ' -1 means no container yet. A new one is assigned before its value is queued.
            If IdContainer = -1 Then
                AsignarIdContainer()
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "IdContainer", IdContainer)
            Else
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "IdContainer", IdContainer)
            End If


            _Sesion.Db.CV_Incrementar(LCampos, LValores, "DestinoClasificador", DestinoClasificador)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "MatVId", _MatVId)
            _Sesion.Db.CV_Incrementar(LCampos, LValores, "MatVLinea", _MatVLinea)

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "Sexo", Sexo)

            If IsDate(FechaNacimiento) Then
                _Sesion.Db.CV_Incrementar(LCampos, LValores, "FECHA_NACIMIENTO", CDate(FechaNacimiento))
            End If

            ' Codigo corto
            '----------------------------------------------------------------------------------
            'Condicion adicional='ID_FORZADO
            '_________________________________________________________
            If _ST.Core.ParametroConfiguracion("PTGrabarCodAlmacen").A_Integer AndAlso
           (IdForzado = "" OrElse IdForzado.Length > 6) Then
                ' A short code is taken only when no ID is forced or the forced one is longer than
                ' six characters.
                _IdCorto = _ST.Core.Empresa.Contadores.DimeContadorAlfa("XX")
                If _IdCorto <> "" Then _Sesion.Db.CV_Incrementar(LCampos, LValores, "COD_CORTO", _IdCorto)
            End If

            Dim vId As String = IdForzado
            ' IDs come from the counter for the target table unless one is forced.
            If vId = "" Then vId = DimeId(tablaGrabar)
            If vId = "" Then
                MsgBox("No se ha encontrado el código para el nuevo ID!!")
                Return ""
            End If

            _Sesion.Db.CV_Incrementar(LCampos, LValores, "ID", vId)
            '

            '20201201 Usar maestro y por tanto nuevo de maestro
            Dim vNuevo As Object
            ' The master-items path is used only when the target table matches its table name,
            ' ignoring case. Any other table goes through a generic insert.
            If _ST.Core.ParametroConfiguracion("UsarMaestroElementos").A_Boolean _
                    AndAlso tablaGrabar.ToUpper = _ST.Core.Empresa.ProduccionElementos.Tabla.ToUpper Then

                ' no crear nuevo registro dos veces
                If vId.Length = 3 Then
                    _ST.Core.Empresa.ProduccionElementos.OmitirLogCrear = True
                Else
                    _ST.Core.Empresa.ProduccionElementos.OmitirLogCrear = False
                End If
                vNuevo = _ST.Core.Empresa.ProduccionElementos.Nuevo(LCampos, LValores)
            Else
                vNuevo = _Sesion.Db.NuevoRegistro(tablaGrabar, LCampos, LValores)

                'Registrar en log
                If vId.Length > 3 Then
                    If vNuevo IsNot Nothing Then
                        _ST.Log.Registrar("Elementos", vId, "Crear", _ST.Core.Identificacion.Usuario.Codigo, "")
                    End If
                End If
            End If

            If _Origen = "Recepcion" Then
                Dim strCamposRestrAdicionales As String
                ' insertar los datos necesarios para el restricciones de campos para grabar un registro
                '   - Fecha Recept, con hora (FEchaRecConHora)
                '   - Fecha Produccion, FechaRec o siDespiece, esta (FechaProd)
                '   - Proveedor
                strCamposRestrAdicionales = "FechaRec=" & _ST.Core.dbE.SQL.A_Fecha(FechaRec)
                strCamposRestrAdicionales &= vbCrLf & "FechaRecConHora=" & _ST.Core.dbE.SQL.A_Fecha(FechaRec, True)
                If IsDate(FechaDespiece) Then
                    strCamposRestrAdicionales &= vbCrLf & "FechaProd=" & _ST.Core.dbE.SQL.A_Fecha(CDate(FechaDespiece))
                Else
                    strCamposRestrAdicionales &= vbCrLf & "FechaProd=" & _ST.Core.dbE.SQL.A_Fecha(FechaRec)
                End If
                strCamposRestrAdicionales &= vbCrLf & "Proveedor=" & CodProveedor.SQL_EntreComillas
                strCamposRestrAdicionales &= vbCrLf & "Pedido=" & CodPedidoCompra.SQL_EntreComillas
                strCamposRestrAdicionales &= vbCrLf & "CodArticulo=" & Logistica.CodArticulo.SQL_EntreComillas

                ' Restrictions are checked only after the row exists, because they are evaluated
                ' against vId. A row that fails is deleted from tablaGrabar and nothing is
                ' returned, so callers never see a rejected reception.
                If Not _ST.Core.Empresa.Produccion.Restricciones.ComprobarRestricciones("REC", vId, strCamposRestrAdicionales) Then
                    _ST.Log.Registrar("Elementos", vId, "Restriccion", _ST.Core.Identificacion.Usuario.Codigo, "No cumple restricciones REC")
                    _ST.Core.Empresa.ProduccionElementos.BorrarElemento(vId, False, "", False, False, False, False, tablaGrabar)
                    Return ""
                End If
            End If

            ' Checked after the restriction step. A failed insert returns an empty ID.
            If vNuevo Is Nothing Then
                If DarMensajesError Then MsgBox("Error grabando nuevo elemento " & vId)
                Return ""
            End If

            'ECM: si se está grabando por trazabilidad, entonces el SGI no lo ha grabado aun y hay grabarlo posteriormente para actualizar su codigo Modelo y Zona segun destino
            'caso para PAIS_ORIGEN diferente de vacio en el create si viene de la logistica SGI y ya mantiene el Modelo y Zona del lugar de grabacion en la logistica, 
            'si viene de Trazabilidad con el PAIS_ORIGEN vacio siempre es un movimiento interno entre almacen y produccion de la misma empresa sin cambiar de Modelo a Zona y siempre se mantiene el mismo Modelo y Zona
            If _ST.Core.Sistema.Empresa.EsECM AndAlso PaisOrigen = "" Then
                ' A blank origin country under ECM means an internal move that the SGI has not yet
                ' saved.
                _ST.Core.SGI.ActualizarTrazabilidad(vId, tablaGrabar)
            End If

            _Id = vId

            ' A reception that already carries an expiry string is left alone here, since its
            ' expiry is worked out in the RecAl movement.
            If Origen = "Recepcion" AndAlso FechaCaducidad <> "" Then
                'No calculamos caducidad
                'Caducidad se calculará en el movimiento RecAl
            ElseIf vSinFechaCad OrElse _ST.Core.ParametroConfiguracion("CalcFechaCadAlGrabar").A_Boolean() Then
                'En mercancia congelada calculamos caducidad congelacion
                If Estado = "C" Then
                    _ST.Core.Empresa.ProduccionElementos.CalcularFechas(vId, True, tablaGrabar)
                Else
                    _ST.Core.Empresa.ProduccionElementos.CalcularFechas(vId, False, tablaGrabar)
                End If
            End If


            ' ----- REG_ESCANDALLO_KJ- se borran para crear informes ad-juste
            If Origen = "Transformacion" And (Destino = "Almacen" Or Destino = "Expedicion") Then
                If Not vEsIdOrig Then
                    '' si se está repesando un INICIAL o CONTENEDOR NO BORRAMOS LOS
                    '' CONSUMOS DEL PROCESO POR CALIDAD
                    BorrarEscandalloKj()
                End If
            End If


            'Duplicar en tabla si existe
            Dim vTabla As String
            vTabla = _ST.Core.ParametroConfiguracion("TablaDuplicaElemento")
            '20191115  No duplicamos las piezas en las tablas adicionales
            If IdForzado <> "" AndAlso IdForzado.Length < 5 Then vTabla = ""
            If vTabla <> "" Then
                Dim vNuevoDuplicado As Object
                vNuevoDuplicado = _Sesion.Db.NuevoRegistro(vTabla, LCampos, LValores)
                If vNuevoDuplicado Is Nothing Then
                    MsgBox("Error grabando en tabla adicional: " & vTabla)
                End If
            End If

            'Productividad / Eventos: registro del producto creado desde
            Dim vProductividad As Boolean
            If _ST.Core.ParametroConfiguracion("OmitirProductividad").A_Boolean Then
                vProductividad = False
            Else
                '13072022: Parametro ProductividadPiezas para definir si se calcula o no
                ' este parametro se usa uando las cajas se anvazan y pesan en PT y ademas
                ' se repesan en Consolidacion.
                If vEsIdOrig Then
                    If _ST.Core.ParametroConfiguracion("ProductividadPiezas").A_Boolean Then
                        vProductividad = True
                    Else
                        vProductividad = False
                    End If
                Else
                    vProductividad = True
                End If
            End If
            If vProductividad Then
                ' Zero net weight at destination is never counted.
                If NetoDestino <> 0 Then _ST.Core.Empresa.Produccion.Productividad.Registrar(vProceso, vId, Logistica.CodArticulo, Logistica.NumBultos, CDec(NetoDestino))
            End If


            'Hay sitios que no quieren que se graben eventos si no pasa al menos por puesto inicial
            'Como se duplicaran los pasos, lo dejamos configurable
            Dim vGrabarEventos As Boolean = False
            If vEsIdOrig Then
                If _ST.Core.ParametroConfiguracion("EventosPiezas").A_Boolean Then
                    vGrabarEventos = True
                Else
                    vGrabarEventos = False
                End If
            Else
                If _ST.Core.ParametroConfiguracion("EventosPT").A_Boolean Then
                    vGrabarEventos = True
                Else
                    vGrabarEventos = False
                End If
            End If
            If vGrabarEventos Then
                If _ST.Eventos.ExistenEventos(_tipoEvento, "CrearDespues") Then
                    Dim vDr As DataRow
                    Dim vDt As DataTable
                    ' The row is reread from the database so the event sees the values actually
                    ' stored.
                    vDt = _Sesion.Db.DataTable("SELECT * FROM " & SH_DimeTabla(tablaGrabar) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(vId))
                    If Not vDt Is Nothing Then
                        If vDt.Rows.Count > 0 Then
                            vDr = vDt.Rows(0)

                            _ST.Eventos.EjecutarEvento(_tipoEvento, "CrearDespues", vDr)

                            'Volvemos a cargar el registro con los valores del evento aplicado
                            CargarDatos(vId)
                        End If
                    End If
                End If
            End If


            ' The unit count is cleared only after a successful save. Early returns and errors
            ' leave it as it was.
            Logistica.NumeroUnidadesDato = 0

            Return vId

        Catch ex As Exception
            ' Any error returns an empty ID. A row already inserted before the error stays in the
            ' table.
            If DarMensajesError Then MsgBox("Error grabando nuevo elemento" & vbCrLf & vbCrLf & ex.ToString)
            Return ""
        End Try

    End Function

#End Region

#End Region

End Class
End Namespace
