' Assigns a scanned production element, finished-product item or grouping of items to a sales
' order line, and reverses that assignment when desasignar is set. ExpedicionPorId first validates
' the order, then reads and checks the item, resolves the billing article and order line,
' increments the line, and finally stamps the item row with the order data. Order header values
' are kept in the mExpId fields so that repeated scans against one order skip re-reading the
' header. Identifiers longer than 13 characters are treated as groupings, and the function calls
' itself once for each element of the grouping.
Imports SW
Imports SL
Imports StrExtensiones


Partial Public Class __Core

	Partial Public Class __Empresa

		Partial Public Class __Docs

			Partial Public Class __AlbV
				Inherits NorsaNia.__Maestro

				' Order header data of the last ExpedicionPorId call, reused for 15 seconds.
				Private mExpIdCodPedido, mExpIdCodCliente, mExpIdTipoTercero, mExpIdCodPedidoCli, mExpIdCodProveedor As String
				''' <summary>
				''' This is stamped on every call that passes the order check, including cache hits,
				''' so scans that come less than 15 seconds apart keep the cached header alive for
				''' as long as they continue.
				''' </summary>
				Private mExpIdFecha As Date

				''' <summary>
				''' Expedición por ID
				''' </summary>
				''' <param name="Accion_NL_BL_IG_SL"> NL (No enlazar) / BL (Bloquear)  / IG (Ignorar, no se coge) / SL (Seleccionar Linea)</param>
				Public Function ExpedicionPorId(ByVal CodPedido As String, ByVal LineaPedido As Integer, ByVal Id As String, ByVal incrementarUnPalet As Boolean, Optional ByVal Accion_NL_BL_IG_SL As String = "", Optional ByRef RespCodArticulo As String = "", Optional ByVal CodArticuloForzado As String = "", Optional ByVal RespPrecio As Double = 0, Optional ByRef respKgs As Decimal = Nothing, Optional ByRef respUds As Decimal = Nothing, Optional ByRef respPiezas As Integer = Nothing, Optional ForzarUds As Boolean = False, Optional UdsForzadas As Integer = 0, Optional desasignar As Boolean = False, Optional EsPt As Boolean = False, Optional ComprobarCaducidad As Boolean = False, Optional ByVal diasCaducidadMinimosFresco As Integer = Nothing, Optional ByVal porcVidaMinimaCong As Decimal = Nothing, Optional ByVal ComprobarPeso As Boolean = Nothing, Optional ByVal PesoMedio As Double = Nothing, Optional ByVal Tolerancia As Double = Nothing, Optional ByVal PesoMaximo As Double = Nothing, Optional ByRef RespError As String = "") As Boolean
					Try

						'5/9/2022
						respUds = 0
						respPiezas = 0
						respKgs = 0


						Dim Estado As String
						Dim CodProveedor, CodCliente, TipoTercero, CodPedidoCli As String
						Dim AlmacenProvInterno As Boolean

						' When no action is given, the order's default action is used, and this
						' happens before any validation.
						If Accion_NL_BL_IG_SL = "" Then Accion_NL_BL_IG_SL = ControlLineasExpedicion(CodPedido)

						If CodPedido = "" Then
							RespError = "Debe indicar el pedido"
							Return False
						End If

						If Id = "" Then
							RespError = "Elemento no indicado"
							Return False
						End If

						CodProveedor = ""
						CodCliente = ""
						TipoTercero = ""
						CodPedidoCli = ""

						Dim RecuperarDatosPedido As Boolean = A_Boolean(_core.ParametroConfiguracion("ExpIdComprSiempre"))
						' The cache applies only to the same order, within 15 seconds, and when
						' ExpIdComprSiempre is false. On a cache hit EstaCerrado is not consulted,
						' so a closure made in that window goes unseen. Math.Abs also accepts a
						' clock that has moved backwards.
						If mExpIdCodPedido = CodPedido AndAlso RecuperarDatosPedido = False AndAlso Math.Abs(DateDiff(DateInterval.Second, mExpIdFecha, Now)) < 15 Then
							CodCliente = mExpIdCodCliente
							TipoTercero = mExpIdTipoTercero
							CodPedidoCli = mExpIdCodPedidoCli
							CodProveedor = mExpIdCodProveedor
						Else
							Dim FechaCierre As Date
							Dim Anulado As Boolean
							' The client, supplier, third-party type and client order cached just
							' below are the variables passed in this call.
							If _core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, FechaCierre, False, Anulado, CodCliente, CodProveedor, TipoTercero, CodPedidoCli) = True Then
								If Anulado Then
									RespError = "El pedido está anulado"
								Else
									RespError = "El pedido fue cerrado el día " & Format(FechaCierre, "G")
								End If
								Return False
							End If
							mExpIdCodPedido = CodPedido
							mExpIdCodCliente = CodCliente
							mExpIdTipoTercero = TipoTercero
							mExpIdCodPedidoCli = CodPedidoCli
							mExpIdCodProveedor = CodProveedor
						End If
						mExpIdFecha = Now

						Dim TablaElem As String
						If EsPt Then
							TablaElem = _core.Empresa.TablaPT
						Else
							TablaElem = _core.Empresa.ProduccionElementos.Tabla
						End If

						Dim UsarDbIds As Boolean
						Dim DbIds As SW.__DB = _core.Empresa.Docs.AlbV.DbIds(UsarDbIds)
						' Identifiers longer than 13 characters are groupings. This branch always
						' returns, so it never reaches the single-element code.
						If Len(Id) > 13 Then
							Dim Dt As DataTable = Nothing
							'VERSION MULTIPALET
							If Not EsPt AndAlso _core.Empresa.ProduccionAgrupaciones.EstaBloqueado(DbIds, Id, True, True, __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.SinDefinir, Dt) Then
								Return False
							End If

							If EsPt = True Then            'En producto terminado, en la agrupación puede acumular palets o cajas
								Dim sql As String

								' Finished-product elements are matched by pallet code, and also
								' by box code when HayGruposCaja is nonzero.
								sql = "SELECT ID FROM " & _core.Empresa.TablaPT & " WHERE COD_PALET=" & _DB.SQL.PonComillas(Id)
								If A_Integer(_core.ParametroConfiguracion("HayGruposCaja")) Then
									If EsPt = True Then sql &= " OR COD_CAJA=" & _DB.SQL.PonComillas(Id)
								End If

								Dt = DbIds.DataTable(sql)
							End If


							Dim NumOk As Integer
							Dim KgsDetalle As Decimal
							Dim UdsDetalle As Decimal
							Dim PiezasDetalle As Integer
							If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
								RespError = "La agrupación no tiene elementos: " & Id
							Else
								For Each R As DataRow In Dt.Rows
									Dim IdDetalle As String = R(0).ToString
									' Elements pass True for incrementarUnPalet until one is dispatched,
									' so the whole group adds the pallet to the line once.
									Dim Cab As Boolean = False
									If NumOk = 0 Then Cab = True
									' Each element is dispatched recursively with forced units off
									' and its own output variables. RespError is shared, so each
									' failure overwrites it; the failure is shown and the loop
									' continues.
									If ExpedicionPorId(CodPedido, LineaPedido, IdDetalle, Cab, Accion_NL_BL_IG_SL,, CodArticuloForzado, RespPrecio, KgsDetalle, UdsDetalle, PiezasDetalle, False, 0, desasignar, EsPt, ComprobarCaducidad, diasCaducidadMinimosFresco, porcVidaMinimaCong, ComprobarPeso, PesoMedio, Tolerancia, PesoMaximo, RespError) Then
										respUds += UdsDetalle
										respPiezas += PiezasDetalle
										respKgs += KgsDetalle
										' Once any element is dispatched, the article is reported
										' as VARIOS.
										RespCodArticulo = "VARIOS"
										NumOk += 1
									Else
										_core.Utilidades.W_Ko(RespError)
									End If

								Next
							End If
							' Success needs only one dispatched element. For example, with three
							' elements and one failure, the call returns True and the outputs hold
							' the sums of the two that succeeded.
							If NumOk > 0 Then Return True
							Return False
						End If
						Estado = ""

						Dim NumBultos As Integer
						Dim NumCajas As Integer
						Dim FechaCad As Date
						Dim Fecha As Date
						Dim Logi As __Logistica
						If EsPt Then
							' Later reads by index (1, 5, 6, 7) depend on the column order of this
							' SELECT.
							Dim sqlget As String = "SELECT COD_ARTICULO,COD_PEDIDO,COD_VENTA,PESO_BRUTO,TARA,N_ELEM,FECHA_CAD,FECHA"
							sqlget &= " FROM " & TablaElem
							sqlget &= " WHERE ID=" & _DB.SQL.PonComillas(Id)
							Dim Rpt As DataRow = _DB.DimeDataRow(sqlget)
							If Rpt Is Nothing Then
								If RespError <> "" Then MsgBox(RespError)
								Return False
							End If
							RespCodArticulo = Rpt.Item("COD_ARTICULO").ToString
							' An item already linked to this same order is reported as REPETIDO
							' rather than assigned twice.
							If Rpt.Item(1).ToString = CodPedido Then
								RespError = "REPETIDO"
								Return False
							End If
							Dim PesoBrutoPt As Decimal = _DB.A_Decimal(Rpt.Item("PESO_BRUTO"))
							Dim TaraPt As Decimal = _DB.A_Decimal(Rpt.Item("TARA"))
							Dim PesoNetoPT As Decimal = PesoBrutoPt - TaraPt

							' A zero Double equals Nothing, so a zero PesoMaximo or PesoMedio
							' disables that check. For example, PesoMedio 10 with Tolerancia 0.5
							' accepts net weights from 9.5 to 10.5 inclusive.
							If ComprobarPeso Then
								If PesoMaximo <> Nothing Then
									If PesoNetoPT > PesoMaximo Then
										RespError = "El peso neto no puede ser mayor al peso máximo " + PesoMaximo.ToString
										Return False
									End If

								End If

								If PesoMedio <> Nothing Then
									If (PesoNetoPT < PesoMedio - Tolerancia) Or (PesoNetoPT > PesoMedio + Tolerancia) Then
										RespError = "El peso " & PesoNetoPT & " no cumple el rango de peso establecido"
										Return False
									End If
								End If
							End If


							NumBultos = _DB.A_Integer(Rpt.Item(5))

							If IsDate(Rpt.Item(6)) Then
								FechaCad = Rpt.Item(6)
							Else
								' A missing expiry defaults to a far-future date so the expiry
								' checks further down pass.
								FechaCad = "1/1/2200"
							End If
							If IsDate(Rpt.Item(7)) Then
								Fecha = Rpt.Item(7)
							Else
								Fecha = Now
							End If

							Logi = __Logistica.__NuevaLogistica_CJ(_core, RespCodArticulo, TaraPt, PesoNetoPT, NumBultos)
						Else
							Dim RecP As DataRow


							' When a separate IDs database is in use and the call assigns rather
							' than unassigns, the element row is checked for a block and copied
							' into the main database before it is read below.
							If UsarDbIds And desasignar = False Then
								Dim R As DataRow = DbIds.DimeDataRow("SELECT * FROM ELEM_RECEPCION WHERE ID=" & Id.SQL_EntreComillas)
								If R Is Nothing Then
									RespError = "Error cargando datos del ID:" & Id
									Return False
								End If
								If _core.Empresa.ProduccionElementos.EstaBloqueado(R, True) Then
									RespError = Id & " está BLOQUEADO"
									Return False
								End If
								Dim CodArtDb As String = R.Item("COD_ARTICULO").ToString
								' cnd is built as tab-separated groups, each a field name followed
								' by two quoted values, and is passed to CopiarRegistro.
								Dim cnd As String = "COD_ARTICULO" & vbTab & CodArtDb.SQL_EntreComillas & Chr(9) & CodArtDb.Replace("B", "").SQL_EntreComillas
								cnd &= vbTab & "TipoPalet" & vbTab & "PLF185".SQL_EntreComillas & vbTab & "065105".SQL_EntreComillas
								cnd &= vbTab & "TipoCaja" & vbTab & "CA_LG".SQL_EntreComillas & vbTab & "064368".SQL_EntreComillas
								cnd &= vbTab & "TipoCaja" & vbTab & "CA_LG624".SQL_EntreComillas & vbTab & "490220".SQL_EntreComillas

								If Not DbIds.CopiarRegistro(_DB, "ELEM_RECEPCION", "ELEM_RECEPCION", R,, False, , cnd) Then

									' A failed copy is reported differently depending on whether
									' the ID already exists in the destination; both cases stop
									' the dispatch.
									If _core.Empresa.ProduccionElementos.Existe(Id,,,,, True) Then
										_core.Utilidades.W_Ko("Ya existía el ID " & Id & " en la base de datos destino")
										Return False
									Else
										_core.Utilidades.W_Ko("Se produjo un error copiando el ID " & Id & " a la base de datos destino")
										Return False
									End If
								End If
							End If

							RecP = _core.Empresa.ProduccionElementos.DataRow(Id)
							If RecP Is Nothing Then
								RespError = "Error cargando datos del ID:" & Id
								Return False
							End If
							' The ExpIdAntes event receives the raw element row before any checks
							' are made on it.
							If _core.Conexion.Eventos_P.ExistenEventos("Elem", "ExpIdAntes") Then _core.Conexion.Eventos_P.EjecutarEvento("Elem", "ExpIdAntes", RecP)

							If IsDate(RecP.Item("FECHA_PROD")) Then
								Fecha = RecP.Item("FECHA_PROD")
							Else
								Fecha = Now
							End If

							Logi = _core.Empresa.ProduccionElementos.DimeLogistica(RecP)         'pasando por CAJAS
							Estado = RecP.Item("ESTADO").ToString
							NumCajas = Logi.NumeroUnidades
							' When the logistics data carries no unit count, the box count falls
							' back to CONT_ET.
							If NumCajas = 0 Then NumCajas = _DB.A_Integer(RecP.Item("CONT_ET"))

							If IsDate(RecP.Item("FechaBloqueo")) Then
								Dim TiposClientesPedidoBloqueado As String = _core.ParametroConfiguracion("TipoCliExpBloqueada")
								' If the order's third-party type appears anywhere in
								' TipoCliExpBloqueada (case-insensitive substring match), a
								' blocked element may still be shipped. Otherwise the block is
								' re-checked.
								If TiposClientesPedidoBloqueado <> "" AndAlso InStr(TiposClientesPedidoBloqueado.ToUpper, TipoTercero.ToUpper) <> 0 Then
								Else
									'No cambiar el parámetro si no se está de acuerdo
									If _core.Empresa.ProduccionElementos.EstaBloqueado(Id, True) Then
										RespError = Id & " está BLOQUEADO"
										Return False

									End If
								End If


							End If

							RespCodArticulo = Logi.CodArticulo
							Dim CodClienteR As String = RecP.Item("COD_CLIENTE").ToString
							Dim NumPedClienteR As String = RecP.Item("COD_PEDIDO_VENTA").ToString
							Dim DestinoDetalle As String = RecP.Item("Destino").ToString

							' Duplicate detection runs only when assigning and when the element
							' already has both a client and a sales order. Destino EXPEDICION
							' always counts as a duplicate. Destino ALMACEN counts only when the
							' order matches, and for non-return orders only when a sale date from
							' 1950 onwards is also present.
							If desasignar = False And CodClienteR <> "" And NumPedClienteR <> "" Then
								Dim Repetido As Boolean = False
								If DestinoDetalle.ToUpper = "EXPEDICION" Then Repetido = True
								If DestinoDetalle.ToUpper = "ALMACEN" Then
									If _core.Empresa.Docs.AlbV.DimeTipoAccion(CodPedido) = "D" Then
										If NumPedClienteR = CodPedido Then
											Repetido = True
											SW.Util.DarMensaje("Ya está asignado " & CodPedido)
										Else
											'PERMITIREMOS que un producto que ya esté vendido se pueda asignar a un pedido de devolucion
										End If
									Else
										Dim FechaVenta As Date
										If IsDate(RecP.Item("FechaVenta")) Then
											FechaVenta = RecP.Item("FechaVenta")
										Else
											FechaVenta = Nothing
										End If
										If FechaVenta = Nothing OrElse FechaVenta.Year < 1950 Then
											'Es un error que aparecía antes del 21/10/2023, en que lo estábamos dejando a nothing con el año a 0001
										Else
											If NumPedClienteR = CodPedido Then
												Repetido = True
											End If
										End If
									End If
								End If

								' A duplicate on this same order returns REPETIDO. A duplicate on
								' another order is reported with that order's code.
								If Repetido = True Then
									Dim DestinoDetalleR As String = RecP.Item("DestinoDetalle").ToString
									If DestinoDetalleR = CodPedido Then
										RespError = "REPETIDO"
										Return False
									End If
									RespError = "EL ID:" & Id & " YA ESTABA VENDIDO EN CodPedido " & NumPedClienteR
									Return False
								End If
							End If

							' These are the same weight rules as for finished product, applied to
							' the logistics net weight.
							If ComprobarPeso Then
								If PesoMaximo <> Nothing Then
									If Logi.PesoNeto > PesoMaximo Then
										RespError = "El peso neto no puede ser mayor al peso máximo " + PesoMaximo.ToString
										Return False
									End If
								End If

								If PesoMedio <> Nothing Then
									If (Logi.PesoNeto < PesoMedio - Tolerancia) Or (Logi.PesoNeto > PesoMedio + Tolerancia) Then
										RespError = "El peso " & Logi.PesoNeto & " no cumple el rango de peso establecido"
										Return False
									End If
								End If
							End If


							If desasignar Then
								' When unassigning with no line given, the element's stored line
								' is used, but only if the element belongs to this order.
								If LineaPedido = 0 Then
									If NumPedClienteR = CodPedido Then
										LineaPedido = _DB.A_Integer(RecP.Item("LIN_PEDIDO"))
									End If
								End If
							End If

							NumBultos = Logi.NumBultos

							If IsDate(RecP.Item("Fecha_CAD")) Then
								FechaCad = RecP.Item("FECHA_CAD")
							Else
								FechaCad = "1/1/2200"
							End If
						End If

						' The fresh rule blocks when today plus the minimum days reaches the
						' expiry date. For example, today 1 March with 5 days blocks an item
						' expiring 6 March but allows one expiring 7 March.
						If ComprobarCaducidad Then
							If diasCaducidadMinimosFresco <> Nothing Then
								If DateAdd(DateInterval.Day, diasCaducidadMinimosFresco, _core.Fecha) >= FechaCad Then
									_core.Utilidades.W_Bloquear("ID " & Id & " caduca el " & Format(FechaCad, "d") & vbCrLf & "NO SE PUEDE VENDER")
									Return False
								End If
							End If
							If porcVidaMinimaCong <> Nothing Then
								If Estado = "C" Then
									If porcVidaMinimaCong > 0 Then
										' Frozen rule: with Fecha 1 January and FechaCad 10
										' January, the shelf life is 10 days. A porcVidaMinimaCong
										' of 30 gives 7 days, so the limit is 8 January. Later
										' sales are blocked.
										Dim DiasVidaUtil As Long = Math.Abs(DateDiff(DateInterval.Day, Fecha, FechaCad)) + 1
										Dim vidaMinimaDiasCongelado As Long = DiasVidaUtil * ((100 - porcVidaMinimaCong) / 100)
										Dim FechaLimiteVta As Date = DateAdd(DateInterval.Day, vidaMinimaDiasCongelado, Fecha)
										If FechaLimiteVta < Now Then
											_core.Utilidades.W_Bloquear("ID " & Id & " caduca el " & Format(FechaCad, "d") & vbCrLf & "NO SE PUEDE VENDER" & vbCrLf & "FECHA LIMITE DE EXPEDICION: " & Format(FechaLimiteVta, "d"))
											Return False
										End If
									End If
								Else
									' Elements that are not frozen, finished product included (its
									' Estado stays empty), fall back to the fresh-days rule. A
									' zero day count blocks from the expiry day itself.
									If DateAdd(DateInterval.Day, diasCaducidadMinimosFresco, _core.Fecha) >= FechaCad Then
										_core.Utilidades.W_Bloquear("ID " & Id & " caduca el " & Format(FechaCad, "d") & vbCrLf & "NO SE PUEDE VENDER")
										Return False
									End If
								End If
							End If
						End If


						Dim CodArticuloAlbV As String
						' The billing article is the forced one if given, else the article's
						' billing mapping, else the physical article.
						If CodArticuloForzado <> "" Then
							CodArticuloAlbV = CodArticuloForzado
						Else
							CodArticuloAlbV = _core.Empresa.Articulos.DimeCodArticuloFacturacion(RespCodArticulo)
							If CodArticuloAlbV = "" Then CodArticuloAlbV = RespCodArticulo
						End If




						Dim AlbVLineaPorCadaUd As Boolean
						' A client-and-article value for this setting overrides the article-level
						' one. When true, every element gets a new order line.
						Dim Valor As Object = _core.Empresa.ArticulosTercero.ValorCampo(CodCliente & "," & CodArticuloAlbV, "AlbVLineaPorCadaUd")
						If Valor Is Nothing OrElse Valor.ToString = "" Then
							AlbVLineaPorCadaUd = _DB.A_Boolean(_core.Empresa.Articulos.ValorCampo(CodArticuloAlbV, "AlbVLineaPorCadaUd"))
						Else
							AlbVLineaPorCadaUd = A_Boolean_O(Valor)
						End If
						If AlbVLineaPorCadaUd Then
							LineaPedido = 0
							Accion_NL_BL_IG_SL = "NL"
						Else
							'****LINEA PEDIDO
							If LineaPedido = 0 Then LineaPedido = _core.Empresa.Docs.AlbV.DimeLinea(CodPedido, CodArticuloAlbV, RespPrecio)
						End If


						If LineaPedido = 0 Then
							'Si no hay artículo en el pedido no lo añadimos pues el precio no es el correcto. A no ser que hayamos indicado que se añada el artículo
							If Accion_NL_BL_IG_SL = "" Then Accion_NL_BL_IG_SL = "NL"
							' An action such as NLART7 carries a replacement article after the NL
							' prefix, giving article ART7 and action NL, unless an article is
							' forced.
							If Accion_NL_BL_IG_SL.Length > 2 Then
								If Accion_NL_BL_IG_SL.Substring(0, 2) = "NL" Then
									'Ahora puedes darme un artículo distinto al que me has indicado, el del pedido 
									If CodArticuloForzado = "" Then
										CodArticuloAlbV = Accion_NL_BL_IG_SL.Substring(2)
										Accion_NL_BL_IG_SL = "NL"
									End If
								End If
							End If
							' SL asks the user to choose a line, IG fails silently, BL fails with
							' a blocking message, and NL creates a new line. Any other value
							' leaves the line at 0 and continues.
							Select Case Accion_NL_BL_IG_SL
								Case "SL"
									LineaPedido = _core.Empresa.Docs.AlbV.WinPantallaSeleccionarLineaExpedicion(CodPedido, Id)

									If LineaPedido = 0 Then Return False
								Case "IG"
									Return False
								Case "BL"
									_core.Utilidades.W_Bloquear("Expedición bloqueada." & vbCrLf & "El artículo:" & CodArticuloAlbV & " no está en el pedido")
									Return False
								Case "NL"
									LineaPedido = _core.Empresa.Docs.AlbV.GrabarLineaPedido(CodPedido,, CodArticuloAlbV)
									If LineaPedido <= 0 Then
										_core.Utilidades.W_Bloquear("Error grabando línea de pedido " & CodPedido & vbCrLf & "Artículo:" & CodArticuloAlbV)
										Return False
									End If
							End Select
						End If
						'****LINEA PEDIDO


						RespCodArticulo = CodArticuloAlbV


						Dim ChPiezasComoUd, ChPiezasComoPeso As Boolean
						Dim UdExpedicion, Clase As String
						Dim ExpedirComoBolsas As Boolean
						Dim ValorUd As Object()
						Dim UdsBolsa As Integer
						UdExpedicion = ""
						Clase = ""
						' The indexes used below follow the order of this field list.
						ValorUd = _core.Empresa.Articulos.ValorCampos(CodArticuloAlbV, "CH_PIEZAS_COMO_UD,CH_PIEZAS_COMO_PESO,UD_EXPED,CLASE,AlbV_Multipl_UdCaja,UDS_CAJA")
						If Not ValorUd Is Nothing Then
							ChPiezasComoUd = _DB.A_Boolean(ValorUd(0))
							UdExpedicion = ValorUd(2).ToString
							Clase = ValorUd(3).ToString
							ExpedirComoBolsas = _DB.A_Boolean(ValorUd(4))
							UdsBolsa = _DB.A_Integer(ValorUd(5))
						End If
						If UdExpedicion.ToUpper = "UN" Then
							Dim ClasesArticulosBolsas As String = _core.ParametroConfiguracion("CYE_ClasesArticulos")
							If ClasesArticulosBolsas <> "" Then
								' Wrapping the list in semicolons forces whole-item matches. For
								' example, A;B becomes ;A;B;, which contains ;B; but not ;AB;.
								ClasesArticulosBolsas = ";" & ClasesArticulosBolsas.ToUpper & ";"
								If InStr(ClasesArticulosBolsas, ";" & Clase.ToUpper & ";") Then UdExpedicion = "BQ"
							End If
						End If
						' At least one bundle is always counted.
						If NumBultos = 0 Then NumBultos = 1

						Dim NumUdsExped As Integer
						' Units equal the bundle count when pieces count as units or
						' AlbVExpeBultosComoUd is nonzero; otherwise one unit is counted.
						' ForzarUds overrides both.
						If ChPiezasComoUd Then
							NumUdsExped = NumBultos
						Else
							If A_Integer(_core.ParametroConfiguracion("AlbVExpeBultosComoUd")) Then
								NumUdsExped = NumBultos
							Else
								NumUdsExped = 1
							End If
						End If

						If ForzarUds Then NumUdsExped = UdsForzadas

						'Para facturar bolsas
						Dim NumBolsas As Integer = 0
						' Bags are used for billing. Bag articles (BQ) take the box count, or the
						' bundle count when there are no boxes. Otherwise, with ExpedirComoBolsas
						' set, bags are bundles times UdsBolsa; for example, 3 bundles with
						' UdsBolsa 12 give 36.
						If UdExpedicion = "BQ" Then
							NumBolsas = NumCajas
							If NumBolsas = 0 Then NumBolsas = NumBultos
						Else
							'Si es una caja de fábrica y expedimos caja de fábrica
							If ExpedirComoBolsas Then
								If _core.Sistema.Empresa.EsECM Then NumBolsas = NumCajas
								If NumBolsas = 0 Then
									NumBolsas = NumBultos
									If UdsBolsa <> Nothing Then

										NumBolsas = NumBolsas * UdsBolsa
									End If
								End If
							End If
						End If

						Dim NumUds As Decimal
						' The element row is updated only if the order line was changed. Otherwise
						' execution falls through to the final Return False.
						If Lineas.IncrementarLinea(CodPedido, LineaPedido, Logi, desasignar, NumUdsExped, NumBultos,, incrementarUnPalet, NumUds, NumBolsas, "Id=" & Id) Then
							respKgs = Logi.PesoNeto
							respUds = NumUds
							' Values are negated after the line update, so the productivity record
							' gets negative amounts when unassigning, and respKgs comes back
							' negative.
							If desasignar Then
								NumBolsas = -NumBolsas
								respKgs = -respKgs
								NumUdsExped = -NumUdsExped
								NumBultos = -NumBultos

							End If
							Dim Upd As String = "UPDATE " & TablaElem & " SET"

							If desasignar Then
								If EsPt Then
									Upd &= " COD_PEDIDO=NULL"
									Upd &= ",LIN_PEDIDO=NULL"
									Upd &= ",COD_VENTA=NULL"
									Upd &= ",Fecha_Venta=NULL"
								Else
									Upd &= " Destino=" & _DB.SQL.PonComillas("Almacen")

									Upd &= ",DestinoDetalle=" & _DB.SQL.PonComillas("RETORNO")
									Upd &= ",COD_PEDIDO_VENTA=NULL"
									Upd &= ",LIN_PEDIDO=NULL"
									Upd &= ",COD_CLIENTE=NULL"
									Upd &= ",FechaVenta=NULL"
								End If
							Else
								If EsPt Then
									Upd &= " COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
									Upd &= ",LIN_PEDIDO=" & LineaPedido.ToString
									Upd &= ",COD_VENTA=" & _DB.SQL.PonComillas(CodCliente)
									Upd &= ",Fecha_Venta=" & _DB.SQL.A_Fecha(Now)
								Else
									' For transfer orders the element stays in the warehouse and
									' moves to the destination centre's remote location, which is
									' empty when no data is found.
									If TipoTercero = _core.Empresa.Terceros.TipoTerceroTraspasos Then
										Upd &= " Destino=" & _DB.SQL.PonComillas("Almacen")
										Dim DatosUbi As Object() = _core.Empresa.Centros.DimeDatosTerceroC(TipoTercero, CodCliente, CodPedidoCli,,, "REMOTO_UBICACION")
										Dim CodUbi As String = ""
										If DatosUbi IsNot Nothing Then
											CodUbi = DatosUbi(0).ToString
										End If
										Upd &= ",COD_UBICACION=" & _DB.SQL.PonComillas(CodUbi)
										_core.Empresa.ProduccionElementos.CambiarUbicacion(Id, CodUbi,,, , CodPedido)
									Else
										' When the supplier code is D, the element's location
										' becomes the client code.
										If CodProveedor = "D" Then
											Upd &= " Destino=" & _DB.SQL.PonComillas("Almacen")
											Upd &= ",COD_UBICACION=" & _DB.SQL.PonComillas(CodCliente)
											_core.Empresa.ProduccionElementos.CambiarUbicacion(Id, CodCliente)
										Else
											If A_Boolean(_core.ParametroConfiguracion("AlbVExpedIdAlmacen")) Then
												Upd &= " Destino=" & _DB.SQL.PonComillas("Almacen")
											Else
												Upd &= " Destino=" & _DB.SQL.PonComillas("Expedicion")
											End If
										End If
										Upd &= ",FechaVenta=" & _DB.SQL.A_Fecha(Now)
									End If
									Upd &= ",DestinoDetalle=" & _DB.SQL.PonComillas(CodPedido)
									Upd &= ",COD_PEDIDO_VENTA=" & _DB.SQL.PonComillas(CodPedido)
									Upd &= ",LIN_PEDIDO=" & LineaPedido.ToString
									Upd &= ",COD_CLIENTE=" & _DB.SQL.PonComillas(CodCliente)

								End If

								' The sale price is written only when assigning.
								Upd &= ",PrecioVenta=" & _DB.SQL.A_Numero(RespPrecio)
							End If
							' Production elements get FechaDestino and Provisional=0 in both
							' directions.
							If EsPt = False Then
								Upd &= ",FechaDestino=" & _DB.SQL.A_Fecha(Now)
								Upd &= ",Provisional=0"
							End If


							Upd &= " WHERE ID=" & _DB.SQL.PonComillas(Id)
							' The main database is updated first, and the same statement is then
							' repeated on the IDs database when that database is in use.
							If _DB.EjecutarSql(Upd) Then
								If UsarDbIds And EsPt = False Then DbIds.EjecutarSql(Upd)

								If _core.Conexion.Eventos_P.ExistenEventos("Elem", "ExpIdDespues") = True Then
									Dim cd As String = "ID=" & _DB.SQL.PonComillas(Id)
									' The ExpIdDespues event receives the row as it reads after
									' the update.
									Dim tu As DataTable = _DB.DataTable("SELECT * FROM " & TablaElem & " WHERE " & cd)

									If Not tu Is Nothing Then
										For Each R As DataRow In tu.Rows
											_core.Conexion.Eventos_P.EjecutarEvento("Elem", "ExpIdDespues", R)
										Next
									End If

								End If
								' Bundles and kilograms are signed here, so unassignments subtract
								' from productivity.
								_core.Empresa.Produccion.Productividad.Registrar(__Empresa.__Produccion.ProcesosBasicos.ExpedicionLector, Id, CodArticuloAlbV, NumBultos, respKgs)
								Return True
							Else
								MsgBox("Error grabando ID" & vbCrLf & RespError)
								Return False
							End If
						End If

						' This is reached when IncrementarLinea fails.
						Return False

					Catch ex As Exception
						' Any exception is shown and reported as False, possibly without RespError
						' having been set.
						SW.Util.MostrarError(ex)
						Return False
					End Try
				End Function

			End Class

		End Class

	End Class

End Class
