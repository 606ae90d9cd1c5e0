' Builds and runs one INSERT for an order header in the table named by TablaAlbVCab, and offers
' two status lookups on rows of that table keyed by COD_PEDIDO. GrabarCabecera fills defaults from
' the company and from cached configuration, validates the client and the delivery date, and takes
' or generates the order code. It then grows the INSERT one column at a time through
' ColocarCampoINSERT and executes it. The two configuration flags are kept in instance fields and
' are read only on the first call. EstaFacturado and EstaConformado run separately from the
' insert.
Imports SL
Imports SW.Util
Imports StrExtensiones

Partial Public Class __Core

	Partial Public Class __Empresa

		Partial Public Class __Docs

			Partial Public Class __AlbV
				Inherits NorsaNia.__Maestro

				''' <summary>
				''' Set once the two flags below are loaded, so later calls on this instance reuse
				''' them without reading the parameters again.
				''' </summary>
				Private _configuracionLeida As Boolean
				''' <summary>
				''' Filled from integer configuration parameters, so any nonzero value counts as
				''' True.
				''' </summary>
				Private _comprobarRiesgo As Boolean
				Private _hayPromociones As Boolean

				''' <summary>
				''' Returns the order code when the insert succeeds. It returns an empty string on
				''' cancellation, a blocked client, a rejected delivery date or a failed execute.
				''' Any exception also returns an empty string, after it is reported through
				''' MostrarError.
				''' </summary>
				Public Function GrabarCabecera( _
				ByVal Accion_VD As String, _
				ByVal CodCliente As String, _
				Optional ByVal CodCentro As String = "", _
				Optional ByVal FechaPedido As Date = Nothing, _
				Optional ByVal FechaEntrega As Date = Nothing, _
				Optional ByVal TipoTercero As String = "", _
				Optional ByVal Divisa As String = "", _
				Optional ByRef rRegIva As String = "", _
				Optional ByRef HoraReparto As Integer = 0, _
				Optional ByRef Marcado As Boolean = False, _
				Optional ByRef Observacion As String = "", _
				Optional ByRef TipoP As String = "", _
				Optional ByRef AgenteEvdebex As String = "", _
				Optional ByRef Repartidor As String = "", _
				Optional ByRef EsIvaIncluido As Boolean = False, _
				Optional ByRef RefCliente As String = "", _
				Optional ByRef Descuento As Double = 0, _
				Optional ByRef CodPedidoDado As String = "", _
				Optional ByRef AbrirTransaccion As Boolean = False, _
				Optional ByRef RefArreglo As String = "", _
				Optional ByRef FormaPagoPredefinida As String = "", _
				Optional ByRef CondCodigo As String = "", _
				Optional ByRef CondTexto As String = "", _
				Optional ByRef Documentos As String = "", _
				Optional ByRef DesPais As String = "", _
				Optional ByRef DesProv As String = "", _
				Optional ByRef DesPoblacion As String = "", _
				Optional ByRef DesDirecc As String = "", _
				Optional ByRef DesNombre As String = "", _
				Optional ByRef HayRestitucion As Boolean = False, _
				Optional ByRef Restitucion As String = "", _
				Optional ByRef Aduana As String = "", _
				Optional ByRef Pack As String = "", _
				Optional ByRef TipoCheck As String = "", _
				Optional ByRef TercInterno As String = "", _
				Optional ByVal Serie As String = "", _
				Optional ByVal Origen As String = "", _
				Optional ByVal NoDarMensajes As Boolean = False, _
				Optional delegacion As String = "", _
				Optional noComprobarRiesgo As Boolean = False) As String

					Dim SQL As String
					Dim CodPedido As String
					Dim CodDia As Integer
					Dim PdtoCom As Double
					Dim PdtoProm As Double
					Dim PdtoPP As Double
					Dim PdtoEsp As Double
					Dim FP As String
					Dim ConRecargo As Boolean
					Dim CambioPTS As Double
					Dim CambioEUR As Double

					Try

						' An empty currency falls back to the company currency and an empty
						' delegation to the system company's delegation. These defaults then feed
						' the code generation, the warehouse lookup and the exchange rates.
						If Divisa = "" Then Divisa = _core.Empresa.Moneda
						If delegacion = "" Then delegacion = _core.Sistema.Empresa.Delegacion

						' Lectura configuracion
						If Not _configuracionLeida Then
							_comprobarRiesgo = _core.ParametroConfiguracion("RiesgoComprPedido").A_Integer
							_hayPromociones = _core.ParametroConfiguracion("AlbVHayPromociones").A_Integer
							_configuracionLeida = True
						End If

						If TercInterno = "" Then
							' Without a given internal third party, the value comes from the
							' TERCERO_INTERNO field of the third-party type. Only if that is also
							' empty and AlbVTercInternoOblig is nonzero is the user asked to pick
							' one, and an empty pick cancels the whole header.
							TercInterno = Me._core.Empresa.TiposTercero.ValorCampo_s(TipoTercero, "TERCERO_INTERNO", False)

							If TercInterno = "" Then
								If _core.ParametroConfiguracion("AlbVTercInternoOblig").A_Integer Then
									TercInterno = _core.Empresa.Terceros.SeleccionarTercerosInternos(Nothing, False)
									If TercInterno = "" Then
										DarMensaje("Cancelado")
										Return ""
									End If
								End If
							End If
						End If

						' A blocked client or a delivery date that ComprobarFecha rejects stops
						' here, before any order code is drawn.
						If _core.Empresa.Terceros.EstaBloqueado(CodCliente, False, False) Then Return ""

						If Not _core.Empresa.Docs.ComprobarFecha(FechaEntrega, "Fecha de entrega", False) Then Return ""

						' A supplied code is used exactly as given; otherwise a new one is drawn
						' for the delegation.
						If CodPedidoDado <> "" Then
							CodPedido = CodPedidoDado
						Else
							CodPedido = _core.Empresa.Docs.AlbV.DimeCodigoNuevoPedido(delegacion)
						End If

						CodDia = _core.Empresa.Docs.AlbV.DimeCodDia(FechaEntrega)

						' FP and the four percentages start empty or zero and are handed to
						' DimeDescuento. Its Boolean result leads to no action, and whatever the
						' variables hold afterwards is written to the PDTO_ columns.
						FP = ""

						If _core.Empresa.Terceros.DimeDescuento( _
						CodCliente, _
						CodCentro, _
						TipoTercero, _
						FP, _
						Descuento, _
						PdtoCom, _
						PdtoProm, _
						PdtoPP, _
						PdtoEsp) Then

						End If

						' *****************************
						' * INSERTAR CABECERA PEDIDO
						' *****************************

						SQL = "INSERT INTO " & _core.Empresa.Docs.TablaAlbVCab & " () VALUES ()"

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "COD_PEDIDO", CodPedido, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "SIGES_CDDELEGA", delegacion, True)
						If Serie <> "" Then SQL = _DB.SQL.ColocarCampoINSERT(SQL, "SIGES_CDSERIE", Serie, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "COD_TERCERO", CodCliente, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "COD_CENTRO", CodCentro, True)

						' FechaPedido defaults to Nothing, which is Date.MinValue, so unless the
						' caller passes a date from today the else branch stores that value. Any
						' time today stores the current moment instead.
						If DateValue(FechaPedido) = DateValue(Now) Then
							SQL = _DB.SQL.ColocarCampoINSERT(SQL, "FECHA_PEDIDO", _DB.SQL.A_Fecha(Now, True), False)
						Else
							SQL = _DB.SQL.ColocarCampoINSERT(SQL, "FECHA_PEDIDO", _DB.SQL.A_Fecha(FechaPedido, False), False)
						End If
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "FECHA_ENTREGA", _DB.SQL.A_Fecha(FechaEntrega, True), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "CODIGO_DIA", Format(CodDia, ""), True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "TIPO_ACCION", Accion_VD, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "HORA_REPARTO", Format(HoraReparto, ""), True)
						' CInt(True) is -1 in VB, so Math.Abs gives "1" for a marked order and "0"
						' otherwise. The same conversion is used for CH_IVA_INCLUIDO and
						' CH_RESTITUCION, and TIPO_CHECK is added only for marked orders.
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "TIPO_PEDIDO", Math.Abs(CInt(Marcado)).ToString, True)
						If Marcado Then SQL = _DB.SQL.ColocarCampoINSERT(SQL, "TIPO_CHECK", TipoCheck, False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "N_CAJAS", "0", False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "OBSERVACIONES", Observacion, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "CH_IVA_INCLUIDO", Format(Math.Abs(CInt(EsIvaIncluido)), ""), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "TIPO", TipoP, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "TIPO_TERCERO", TipoTercero, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "EMPRESA", _core.Sistema.Empresa.Codigo, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "USUARIO", _core.Identificacion.Usuario.Codigo, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "FECHA_CREA", _DB.SQL.A_Fecha(Now, True), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "REF_PED_CLIENTE", RefCliente, True)
						' EDI_ORDER receives the same client reference as REF_PED_CLIENTE.
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "EDI_ORDER", RefCliente, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "REPARTIDOR", Repartidor, True)

						' A non-empty delivery person sets ConRecargo, which goes to
						' AsignarDatosCliente together with the statement built so far.
						If Repartidor <> "" Then ConRecargo = True

						AsignarDatosCliente("", TipoTercero, CodCliente, CodCentro, False, SQL, rRegIva, Divisa, AgenteEvdebex, FormaPagoPredefinida, ConRecargo, False, Nothing)

						' The rate lookup runs after AsignarDatosCliente, which also receives
						' Divisa, and the currency column is placed only after that call.
						CambioPTS = _core.Sistema.Monedas.DimeCambioPTS(Divisa, CambioEUR, "", "")

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DIVISA", Divisa, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "CAMBIO_PTS", _DB.SQL.A_Numero(CambioPTS), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "CAMBIO_EUR", _DB.SQL.A_Numero(CambioEUR), False)

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "REF_ARREGLO", RefArreglo, True)

						' A zero discount leaves TIP_DESC and DESCUENTO out of the row; any other
						' value is stored with type "P".
						If Descuento <> 0 Then
							SQL = _DB.SQL.ColocarCampoINSERT(SQL, "TIP_DESC", "P", True)
							SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DESCUENTO", _DB.SQL.A_Numero(Descuento), False)
						End If

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "PDTO_COMERCIAL", _DB.SQL.A_Numero(PdtoCom), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "PDTO_PROMOCION", _DB.SQL.A_Numero(PdtoProm), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "PDTO_ESPECIAL", _DB.SQL.A_Numero(PdtoEsp), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "PDTO_PP", _DB.SQL.A_Numero(PdtoPP), False)

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "COND_CODIGO", CondCodigo, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "COND_DESCR", CondTexto, True)

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DOCUMENTOS", Documentos, True)

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "CH_RESTITUCION", Math.Abs(CInt(HayRestitucion)), False)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "RESTITUCION", Restitucion, True)

						' Both "*" and empty mean no TERCERO_INTERNO column is written.
						If TercInterno <> "*" And TercInterno <> "" Then
							SQL = _DB.SQL.ColocarCampoINSERT(SQL, "TERCERO_INTERNO", TercInterno, True)
						End If

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DESTINO_NOMBRE", DesNombre, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DESTINO_DIRECCION", DesDirecc, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DESTINO_POBLACION", DesPoblacion, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DESTINO_PROVINCIA", DesProv, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "DESTINO_PAIS", DesPais, True)

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "ADUANA", Aduana, True)
						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "PACK", Pack, True)

						SQL = _DB.SQL.ColocarCampoINSERT(SQL, "ORIGEN", Origen, True)

						' Any exception from the warehouse lookup is swallowed, so the row is
						' still inserted, just without an Almacen column.
						Try
							Dim almacen As String = _core.Empresa.Delegaciones.ValorCampo(_core.Sistema.Empresa.Codigo & "," & delegacion, "Almacen", False).ToString

							SQL = _DB.SQL.ColocarCampoINSERT(SQL, "Almacen", almacen, True)
						Catch ex As Exception

						End Try

						' The client risk check runs only when noComprobarRiesgo is False and the
						' cached RiesgoComprPedido flag is on.
						If noComprobarRiesgo Then
						Else
							If _comprobarRiesgo Then
								_core.Empresa.Clientes.ComprobarRiesgoCliente( _
								CodCliente, _
								False, _
								0, _
								0, _
								False)
							End If
						End If

						' *****************************
						' * GRABAR EL PEDIDO
						' *****************************

						If AbrirTransaccion Then _DB.Transaccion("B")
						' When AbrirTransaccion is set, Transaccion("B") is called just before the
						' insert. This method never calls Transaccion again, even on failure or
						' exception, so ending it is left to the caller.
						If _DB.EjecutarSql(SQL, False) Then Return CodPedido

						Return ""

					Catch ex As Exception
						MostrarError(ex, "")
						Return ""
					End Try

				End Function

				''' <summary>
				''' Returns True when the order's row has a non-empty COD_FACTURA, which is also
				''' passed back in respCodFra. If DimeValorCampos returns Nothing, respCodFra keeps
				''' the caller's value. A DBNull invoice becomes an empty string through ToString
				''' and so gives False.
				''' </summary>
				Public Function EstaFacturado(codPedido As String, Optional ByRef respCodFra As String = "") As Boolean
					Dim resp() As Object = _DB.DimeValorCampos("SELECT COD_FACTURA FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & codPedido.SQL_EntreComillas("'"))
					If resp IsNot Nothing Then
						respCodFra = resp(0).ToString
						If respCodFra <> "" Then Return True
					End If
					Return False
				End Function

				''' <summary>
				''' Returns True when CH_CONFORMADO converts to True through A_Boolean. The date
				''' output is set only when FE_CONFORMACION is a valid date, so a conformed order
				''' without a date leaves the caller's value unchanged.
				''' </summary>
				Public Function EstaConformado(codPedido As String, Optional ByRef respFechaConformacion As Date = Nothing) As Boolean
					Dim resp() As Object = _DB.DimeValorCampos("SELECT CH_CONFORMADO,FE_CONFORMACION FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & codPedido.SQL_EntreComillas("'"))
					If resp IsNot Nothing Then
						If _DB.A_Boolean(resp(0)) Then
							If IsDate(resp(1)) Then respFechaConformacion = resp(1)
							Return True
						End If
					End If
					Return False
				End Function

			End Class

		End Class

	End Class

End Class
