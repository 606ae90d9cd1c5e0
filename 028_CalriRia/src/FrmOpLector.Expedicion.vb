' Runs the shipping side of a scanner-driven form: it loads a sales order, checks each scanned
' element ID against article, date, preassignment and blocked-lot rules, then ships it against the
' order and may also put it on the current pallet. Pallet or box codes are expanded into their
' element IDs, and each ID is passed to ProcesarId. Calls share state through form fields such as
' _CodPedidoActual, _noIncrementarPalet and _UltimoArticulo, and through the form's check boxes
' and radio buttons. ProcesarPedido first clears the screen through FinalizarPedido, then loads
' the order header and sets options from it. DarInfo reports every outcome both in LInfo and in
' the message list.
Imports SW.Dimensiones

Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors

Imports StrControles.ControlesUsuario
Imports StrDibal
Imports StrLib.Contratos
Imports StrLib.Funciones
Imports CalriRia.SGICore
Imports CalriRia.Core
Imports CalriRia.Ficheros
Imports CalriRia.__Core

Imports SW.FuncionesConversion
Imports StrExtensiones.Extensiones

Imports NorsaNia.FormMaestroDX
Imports StrTexto.StrTexto
Imports System.Runtime.InteropServices
Imports SL


Partial Public Class FrmOpLector
	Inherits DevExpress.XtraEditors.XtraForm

#Region "DESASIGNAR Pedido"
	''' <summary>
	''' Unassigns an element or a grouping from its order. An empty ID counts as success. IDs longer
	''' than 15 characters are treated as groupings and are unassigned element by element; that
	''' branch always returns True.
	''' </summary>
	Private Function DesasignarDePedido(Id As String, Optional ByVal FLog As SW.FListaMensajes = Nothing) As Boolean
		Try
			If Id = "" Then Return True
			Dim T As DataTable
			If Id.Length > 15 Then
				Dim i As Integer = 0
				' Each row's first column holds an element ID; empty IDs are skipped.
				T = _core.Empresa.ProduccionAgrupaciones().DimeElementos(Id)
				If Not (T Is Nothing) Then
					For Each R As DataRow In T.Rows
						Dim IdElem As String = R(0).ToString
						If IdElem <> "" Then
							i += 1
							' The recursive call gets no log and its result is ignored, so one
							' failing element does not stop the others.
							DesasignarDePedido(IdElem, Nothing)
						End If
					Next
				End If
				Return True
			Else
				Dim Ud As Decimal = 0
				Dim Peso As Decimal = 0
				Dim esPT As Boolean = _core.Empresa.ProduccionElementos.EsPT(Id)
				' On failure it returns False before the message and the counter change, so the
				' screen only reflects real unassignments.
				If Not (_core.Empresa.Docs.AlbV.DesasignarId(Id, Peso, Ud, esPT, FLog)) Then Return False
				DarInfo(True, "OK-" & Id)
				' Each unassigned element takes one unit off the counter, mirroring
				' IncrementaUd(1) on shipping.
				IncrementaUd(-1)
				Return True
			End If
		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
			Return False
		End Try

	End Function
#End Region


	''' <summary>
	''' Assigns the ID to the pallet shown in LPalet. With no pallet, no ID, or after an exception,
	''' nothing is returned explicitly, so the function yields False.
	''' </summary>
	Private Function AsignarAPalet(id As String, Optional tabla As String = "ELEM_RECEPCION", Optional IncrementarContadores As Boolean = True, Optional ByVal CodArticuloPalet As String = "") As Boolean
		Try
			If Not (LPalet.Text = "" Or id = "") Then
				' An ID already on this same pallet is rejected, so repeated scans do not count
				' twice.
				If _core.Empresa.ProduccionElementos.ValorCampo_s(id, "COD_PALET", False) = LPalet.Text Then
					DarInfo(False, String.Format("Ya estaba ID:{0} Palet:{1}", id, LPalet.Text))
					Return False
				Else
					If _core.Empresa.ProduccionElementos.AsignarPalet(id, LPalet.Text, CodArticuloPalet, LPaletFila.Text.A_Integer(), LPaletColumna.Text, False) Then
						Dim Articulo As String = _core.Empresa.ProduccionElementos.DimeCodArticulo(id, "")
						Dim Peso As Decimal = _core.Empresa.ProduccionElementos.DimePesoNeto(id)
						' Row advance only applies in row/column mode. Example: row 3, last
						' article A, new article B gives row 4, written to this ID's record. The
						' first article only sets _UltimoArticulo.
						If LPaletColumna.Text <> "" Then
							If Articulo <> _UltimoArticulo And _UltimoArticulo <> "" Then
								LPaletFila.Text = (LPaletFila.Text.A_Integer() + 1).ToString
								_core.dbE.EjecutarSql("UPDATE " & tabla & " SET PALET_FILA=" & LPaletFila.Text & " WHERE ID=" & id.SQL_EntreComillas("'"), False)
							End If
							_UltimoArticulo = Articulo
						End If
						' The pallet counter rises on every successful assignment, even when
						' IncrementarContadores is False.
						LContPalet.Text = Format(LContPalet.Text.A_Integer() + 1, "")
						' ExpedicionId passes False here because it updates the unit and line
						' counters itself after shipping.
						If IncrementarContadores Then
							IncrementaUd(1)
							IncrementaLinea(Articulo, 1, Peso)
							DarInfo(True, "Palet OK-" & id)
						End If
						' ExpedicionId reads this flag before its next call to AsignarAPalet, so
						' after one assignment later shipments are told not to increment the
						' pallet.
						_noIncrementarPalet = True
						Return True
					Else
						Return False
					End If
				End If
			End If
		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
		End Try
	End Function

	''' <summary>
	''' Ships a whole range of IDs at once, but only when the range holds exactly the number of
	''' boxes per pallet.
	''' </summary>
	Private Function PreguntarDesdeHasta() As Boolean
		Try
			Dim NCajasPalet As Integer = LNCajasPalet.Text.A_Integer()
			' With no box count set, the box-count click handler is run to ask for one; if it is
			' still zero, the method gives up.
			If NCajasPalet = 0 Then
				LNCajasPalet_Click(Nothing, Nothing)
				NCajasPalet = LNCajasPalet.Text.A_Integer()
			End If
			If NCajasPalet = 0 Then Return False
			Dim Desde As String = InputBox("DESDE")
			If Desde = "" Then Return False
			' SSCC trimming, applied only when the parameter is set and the code starts with "00":
			' keep 20 characters, drop the first 2, then drop 5 more. A 20-character read
			' therefore becomes a 13-character ID.
			If Desde.Length > 20 Then
				If _core.ParametroConfiguracion("ExpedicSSCCRecortar").A_Integer() Then
					If Desde.Substring(0, 2) = "00" Then
						Desde = Desde.Substring(0, 20)
						Desde = Desde.Substring(2)
						Desde = Desde.Substring(5)
					End If
				End If
			End If
			Dim Hasta As String = InputBox("HASTA")
			If Hasta = "" Then Return False
			If Hasta.Length > 20 Then
				If _core.ParametroConfiguracion("ExpedicSSCCRecortar").A_Integer() Then
					If Hasta.Substring(0, 2) = "00" Then
						Hasta = Hasta.Substring(0, 20)
						Hasta = Hasta.Substring(2)
						Hasta = Hasta.Substring(5)
					End If
				End If
			End If
			' IDs are compared as text, so the range follows string order, not numeric order.
			Dim SQL As String = "SELECT ID"
			SQL &= " FROM ELEM_RECEPCION"
			SQL &= " WHERE ID>=" & _core.dbE.SQL.PonComillas(Desde)
			SQL &= " AND ID<=" & _core.dbE.SQL.PonComillas(Hasta)
			SQL &= " ORDER BY ID"
			Dim T As DataTable = _core.dbE.DataTable(SQL)
			If T Is Nothing OrElse T.Rows.Count = 0 Then
				_core.Utilidades.W_Ko("Salen 0 cajas", 0, False)
				Return False
			End If
			Dim N1 As Integer = T.Rows.Count
			Select Case N1
				' On an exact count each ID is processed and its individual result is ignored. The
				' final ProcesarId call with a fixed code gives the method's result.
				Case NCajasPalet
					For Each R As DataRow In T.Rows
						ProcesarId(R(0).ToString(), False, 0, False, "")
					Next
					Return ProcesarId("87", False, 0, False, "")
				Case Else
					' Any other count, for example 47 found against 48 expected, is rejected and
					' nothing is processed.
					_core.Utilidades.W_Ko("Salen " & N1 & " cajas", 0, False)
					Return False
			End Select

		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
		End Try
	End Function

#Region "FUNCIONES EXPEDICION POR ID"
	''' <summary>
	''' Turns the radio buttons into the action code that ExpedicionPorId uses when the ID's article
	''' has no order line. If several buttons are checked, the first one in this order wins; if none
	''' is checked, the result is "NL".
	''' </summary>
	Private Function AccionExpLineaNoEncontrada() As String
		Dim R As String = "NL"
		If RaExpeNuevaIgnorar.Checked Then
			R = "IG"
		ElseIf RaExpeNuevaLinea.Checked Then
			R = "NL"
		ElseIf RaExpeNuevaLineaArticulo.Checked Then
			' "NL" is followed by the article code typed in, so the new line uses that article.
			R = "NL" & TExpeNuevaLineaArticulo.Text
		ElseIf RaExpeNuevaBloquear.Checked Then
			R = "BL"
		ElseIf RaExpeSelLinea.Checked Then
			R = "SL"
		End If
		Return R
	End Function
	''' <summary>
	''' Comprobaciones de datos (Datamatrix, EAN13,fecha proceso,... )
	''' </summary>
	''' <param name="codArticulo"></param>
	''' <param name="fechaEntrega"></param>
	''' <returns></returns>
	Private Function ComprobarDatosExpedicion(codArticulo As String, fechaEntrega As Date) As Boolean
		' Each check runs only if its box is ticked. The empty Then branches are the passing path,
		' and the first failing check reports and stops.
		If Me.ChComprobarDatamatrix.Checked Then
			If _core.Utilidades.ComprobarDatamatrix(codArticulo, fechaEntrega, "") Then
			Else
				DarInfo(False, "DATAMATRIX no cuadra")
				Return False
			End If
		End If
		If Me.ChComprobarEan13.Checked Then
			If _core.Utilidades.ComprobarEan13(codArticulo, "") Then
			Else
				DarInfo(False, "EAN13 no cuadra")
				Return False
			End If
		End If
		Return True
	End Function
#End Region

#Region "TRATAR ID"
	''' <summary>
	''' Runs the checks in order (ID exists, article exists, data codes, date window, preassigned
	''' order, blocked lot) and only then ships. Any failure reports and returns False.
	''' </summary>
	Private Function ExpedicionId(id As String, tabla As String, forzarUds As Boolean, udsForzadas As Integer, NoBloquearSiEstaVendido As Boolean, infoLecturaInicial As String) As Boolean
		Dim tablaE As String = _core.Empresa.TablaElementos(False)

		Dim esPT As Boolean
		Dim SQL As String = "SELECT COD_ARTICULO,FechaEnvasado,FECHA_PROD,COD_PEDIDO_VENTA FROM " & tablaE &
			" WHERE ID=" & id.SQL_EntreComillas("'")
		' The query runs through DbIds(esPT), and esPT is read afterwards to decide how to clean
		' the article code.
		Dim datos() As Object = _core.Empresa.Docs.AlbV.DbIds(esPT).DimeValorCampos(SQL)
		If datos Is Nothing Then
			Dim Info As String = "ID no encontrado:" & id
			PasarIdALista(True, Info)
			_core.Utilidades.W_Ko(Info, 0, False)
			Return False
		End If
		Dim CodArticulo As String = datos(0).ToString()
		' For PT elements every "B" is removed from the article code before the article lookup.
		If esPT Then
			CodArticulo = CodArticulo.Replace("B", "")
		End If

		' The code below reads these fields by index: 1 is average weight, 2 is the article's own
		' date-control flag and 3 is its day limit.
		Dim datosArticulo() As Object = _core.Empresa.Articulos.ValorCampos(CodArticulo, "ART_FACTURACION,PESO_MEDIO,CH_CONTROLAR_DIAS_EXP,DIAS_EXP", False)
		If datosArticulo Is Nothing Then
			Dim Info As String = "Artículo no encontrado:" & CodArticulo
			PasarIdALista(True, Info)
			_core.Utilidades.W_Ko(Info, 0, False)
			Return False
		End If
		'----Comprobar tolerancia de Peso -----------
		Dim Toler As Double = TTolerancia.Text.A_Double
		Dim ComprobarPeso As Boolean = Me.ChComprobarPeso.Checked
		Dim PesoMaximo As Double = 0
		Dim PesoMedio As Double = 0
		' Weight limits are only loaded when weight checking is on; the maximum stays 0 unless the
		' per-article maximum box is ticked.
		If ComprobarPeso Then
			If Me.ChComprobarPesoMaximoArticulo.Checked Then PesoMaximo = _core.Empresa.Articulos.DimePesoMaximoCajaExpedicion(CodArticulo, 0)
			If Me.ChPesoMedioArticulo.Checked Then
				PesoMedio = SL.__DB.__A_Double(datosArticulo(1))
			Else
				PesoMedio = TPesoMedio.Text.A_Double
			End If
		End If
		If Not (Me.ComprobarDatosExpedicion(CodArticulo, _PedidoFechaEntrega)) Then
			Return False

		End If
		'---- Comprobar Fecha ---------------------------------------
		Dim ComprobarFecha As Boolean = True
		Dim DiasExp As Integer = 0

		' The article's own date setting takes priority; only when it is off do the form's check
		' box and TDias apply.
		ComprobarFecha = A_Boolean_O(datosArticulo(2))
		If ComprobarFecha Then
			DiasExp = A_Integer_O(datosArticulo(3))
		Else
			ComprobarFecha = Me.ChComprobarFecha.Checked()
			If ComprobarFecha Then
				DiasExp = TDias.Text.A_Integer()
			End If
		End If
		If ComprobarFecha Then
			Dim FEP As Date
			' With the parameter set, only FECHA_PROD is used and its time part is kept. Otherwise
			' the packing date is tried first, then FECHA_PROD.
			If _core.ParametroConfiguracion("CtrlExpUsarFechaEnv").A_Boolean Then
				If IsDate(datos(2)) Then
					FEP = CDate(datos(2))
				Else
					_core.Utilidades.W_Ko("Fecha incorrecta en el ID:" & id, 0, False)
					Return False
				End If
			Else
				If IsDate(datos(1)) Then
					FEP = CDate(datos(1)).Date
				ElseIf IsDate(datos(2)) Then
					FEP = CDate(datos(2)).Date
				Else
					_core.Utilidades.W_Ko("Fecha incorrecta en el Id:" & id, 0, False)
					Return False
				End If
			End If

			' The gap is counted in days from the element date to delivery. Example: element on
			' the 10th, delivery on the 13th, limit 2: the gap is 3, so the ID is rejected. A
			' delivery date before the element date also fails.
			Dim Dif As Long = DateDiff("d", FEP, _PedidoFechaEntrega)
			If Dif > DiasExp Or Dif < 0 Then
				Dim InfoError As String = "Fecha de ID=" & Format(FEP, "d") & "Fecha de entrega: " & Format(_PedidoFechaEntrega, "d") & ". Diferencia máxima " & TDias.Text
				PasarIdALista(True, InfoError)
				_core.Utilidades.W_Ko(InfoError, 0, False)
				Return False
			End If
		End If

		If Me.ChComprobarPedidoPreasignado.Checked Then
			Dim CodPedido As String = datos(3).ToString()
			' The check passes when the ID has no order, or its order is the current or original
			' one. A different order only blocks the ID when that code is numeric.
			If Not (CodPedido <> "" AndAlso CodPedido <> _CodPedidoActual) OrElse CodPedido = _CodPedidoActualOri Then

			ElseIf IsNumeric(CodPedido) Then
				Dim InfoError As String = "El ID:" & id & " estaba preasignado a otro pedido:" & CodPedido
				PasarIdALista(True, InfoError)
				_core.Utilidades.W_Ko(InfoError, 0, False)
				Return False
			End If
		End If

		If Me.ChComprobarLotesBloqueadosSGI.Checked OrElse Me.ChComprobarLotesBloqueadosSTR.Checked Then
			If _core.Empresa.ProduccionElementos.EstaLoteBloqueado(id, Me.ChComprobarLotesBloqueadosSTR.Checked, Me.ChComprobarLotesBloqueadosSGI.Checked) Then
				PasarIdALista(True, "LOTE BLOQUEADO. ID:" & id)
				Return False
			End If
		End If
		'------Intentar Expedir.------------------------------------

		Dim InfoalVender As String = ""

		Dim EsPT_G As Boolean
		' EsPT_G depends only on the table argument and is separate from the esPT value found by
		' the lookup.
		If tabla = _core.Empresa.TablaPT Then
			EsPT_G = True
		Else
			EsPT_G = False
		End If
		Dim AccExpLineaNoEncontrada As String = AccionExpLineaNoEncontrada()

		' The flag is copied before AsignarAPalet, which may set it True, so this ID's shipment
		' uses the value from before its own pallet assignment. The assignment result is ignored
		' and happens before shipping.
		Dim noIncrementarPalet As Boolean = _noIncrementarPalet
		AsignarAPalet(id, tabla, False, _CodArticuloPalet)

		Dim PesoExpedido As Decimal = 0
		Dim Uds As Decimal = 0
		Dim Res As Integer
		' PesoExpedido, Uds, Res and InfoalVender are read after the call to update counters and
		' build messages.
		If _core.Empresa.Docs.AlbV.ExpedicionPorId(_CodPedidoActual, LLineaPedido.Text.A_Integer(), id, Not (noIncrementarPalet),
												   AccExpLineaNoEncontrada, CodArticulo, "", 0, PesoExpedido, Uds, Res, forzarUds,
												   udsForzadas, False, EsPT_G,
												   Me.ChComprobarCaducidad.Checked(), TDiasCaducidad.Text.A_Integer(),
												   TVidaMinima.Text.A_Decimal(),
												   ComprobarPeso, PesoMedio, Toler, PesoMaximo, InfoalVender) Then

			DarInfo(True, "OK-" & infoLecturaInicial & id)
			IncrementaUd(1)

			IncrementaLinea(CodArticulo, Uds, PesoExpedido)
			' In select-line mode the order's line list is refreshed after each shipment.
			If AccExpLineaNoEncontrada = "SL" Then
				RellenaPTPedido(LPedido.Text)
			End If
			Return True
		Else
			' A repeated ID is reported in red but returns True, so callers that process many IDs
			' treat it as done.
			If InfoalVender = "REPETIDO" Then
				LInfo.Text = "Repetido " & id
				DarInfo(False, "Repetido: " & infoLecturaInicial & id)
				Return True
			Else
				' When asked not to block, a plain message is shown instead of the W_Ko alert.
				If NoBloquearSiEstaVendido Then
					SW.Util.DarMensaje("No asignado " & id)
				Else
					_core.Utilidades.W_Ko(InfoalVender, 0, False)
				End If
				DarInfo(False, id & " " & InfoalVender)
				Return False
			End If
		End If
	End Function

#End Region


#Region "CONTROL  TOMAS"

	''' <summary>
	''' Función masiva para hacer el control de expedición.
	''' </summary>
	''' <param name="id"></param>
	''' <returns></returns>
	Private Function ExpedicionPalet(id As String) As Boolean
		Dim NRegistros As Integer = 0
		' Tries the code as a pallet first; it tries it as a box only when the pallet attempt
		' found no records.
		If ExpedicionPalet(id, __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Palet, "", NRegistros) Then
			DarInfo(True, "      Palet OK-" & id & "    " & NRegistros & " registros")
			Return True
		End If
		' A pallet that has records but failed is not retried as a box.
		If NRegistros = 0 Then
			If ExpedicionPalet(id, __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Caja, "", NRegistros) Then
				DarInfo(True, "      Agrupacion OK-" & id & "    " & NRegistros & " registros")
				Return True
			End If
		End If
		Return False
	End Function


#End Region

#Region "CIERRE PALETS"
	''' <summary>
	''' Expedición de todos los elementos de una agrupación (palet o caja).
	''' </summary>
	''' <param name="codPalet"></param>
	''' <param name="tipoAgrupacion"></param>
	''' <param name="tabla"></param>
	''' <param name="nRegistros">Numero de registros que tiene el palet.</param>
	''' <returns></returns>
	Private Function ExpedicionPalet(codPalet As String, tipoAgrupacion As __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones,
		Optional tabla As String = "", Optional ByRef nRegistros As Integer = 0) As Boolean

		' The check-box states are saved here and restored in Finally, because the loop below
		' turns them off.
		Dim CDM As Boolean = ChComprobarDatamatrix.Checked
		Dim Ean13 As Boolean = ChComprobarEan13.Checked

		Try
			Dim T As DataTable = Nothing
			' T is filled by EstaBloqueado; a blocked grouping reports its record count and fails.
			If _core.Empresa.ProduccionAgrupaciones.EstaBloqueado(_core.Empresa.Docs.AlbV.DbIds(), codPalet, Me.ChComprobarLotesBloqueadosSTR.Checked, Me.ChComprobarLotesBloqueadosSGI.Checked, tipoAgrupacion, T) Then
				If Not (T Is Nothing) Then
					nRegistros = T.Rows.Count
				End If
				Return False
			End If

			Dim SQL As String
			' Only for the PT table is T rebuilt from COD_CAJA or COD_PALET; otherwise the rows
			' returned by EstaBloqueado are used.
			If tabla = _core.Empresa.TablaPT Then
				SQL = "SELECT ID FROM " & _core.Empresa.TablaPT & " WHERE"
				Select Case tipoAgrupacion
					Case __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Caja
						SQL &= " COD_CAJA=" & codPalet.SQL_EntreComillas("'")
					Case Else
						SQL &= " COD_PALET=" & codPalet.SQL_EntreComillas("'")
				End Select
				T = _core.Empresa.Docs.AlbV.DbIds().DataTable(SQL)
			End If

			' A grouping with no rows is retried once against the PT table. That second call has
			' tabla equal to TablaPT, which ends the recursion.
			If T Is Nothing OrElse T.Rows.Count = 0 Then
				'Puede ser un PT sin agrupar en palet
				If tabla <> _core.Empresa.TablaPT Then
					Return ExpedicionPalet(codPalet, tipoAgrupacion, _core.Empresa.TablaPT, nRegistros)
				Else
					nRegistros = 0
					Return False
				End If
			End If

			Dim EsCaja As Boolean
			If tipoAgrupacion = __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Caja Then EsCaja = True Else EsCaja = False
			Dim Contador As Integer = 0
			Dim Contador2 As Integer = 0
			Dim Correctos As Integer = 0
			Dim Errores As Integer = 0
			nRegistros = T.Rows.Count

			' Contador is 1 only for the first row. From the second row on, pallet groupings set
			' _noIncrementarPalet so that the same pallet is not counted again.
			For Each R As DataRow In T.Rows
				Contador2 = Contador2 + 1
				If Contador2 = 1 Then
					Contador = 1
				Else
					Contador = 0
				End If
				If Contador2 > 1 Then
					If tipoAgrupacion = __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Palet Then
						_noIncrementarPalet = True
					End If
				End If
				' After the first success the Datamatrix and EAN13 checks are turned off, so each
				' grouping is checked once rather than once per element.
				If ProcesarId(R(0).ToString(), EsCaja, Contador, True, "") Then
					Correctos += 1
					If Ean13 Or CDM Then
						ChComprobarDatamatrix.Checked = False
						ChComprobarEan13.Checked = False
					End If
				Else
					' A failure on the first element aborts the whole grouping; later failures are
					' counted and the loop continues.
					If Contador2 = 1 Then
						Return False
					End If
					Errores += 1
				End If
			Next
			' Succeeds only when at least one element shipped and none failed. Example: 10 correct
			' and 1 error gives False.
			If Correctos > 0 And Errores = 0 Then
				Return True
			Else
				Return False
			End If

		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
			Return False
		Finally
			' Runs on every return and exception, so the flag and the check boxes never stay
			' changed after this call.
			_noIncrementarPalet = False
			ChComprobarDatamatrix.Checked = CDM
			ChComprobarEan13.Checked = Ean13
		End Try
	End Function

	''' <summary>
	''' An empty pallet code is rejected locally. Otherwise closing is delegated, using the form's
	''' pallet article and expiry fields.
	''' </summary>
	Private Function CerrarPalet(CodPalet As String, CodPedidoVenta As String, UsarDatosProcesados As Boolean, Optional ByRef CodEtiPalet As String = "", Optional FormatoStrInformesForzado As String = "") As Boolean
		Try
			If CodPalet = "" Then
				DarInfo(False, "NO EXISTE COD.PALET")
				Return False
			End If
			Return _core.Empresa.ProduccionAgrupaciones.CerrarPalet(CodPalet, Me.ChPedirPesoBrutoPalet.Checked, CodPedidoVenta, _CodArticuloPalet,
																		   _Ean128FechaCad, UsarDatosProcesados, CodEtiPalet, FormatoStrInformesForzado, False)

		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
			Return False
		End Try
	End Function

	''' <summary>
	''' The order is only recalculated when one is active, but labels, counters and the pallet are
	''' always cleared.
	''' </summary>
	Private Function FinalizarPedido() As Boolean
		Try

			If _CodPedidoActual <> "" Then
				_core.Empresa.Docs.AlbV.Calcula(_CodPedidoActual, True, True)
				_CodPedidoActual = ""
				_CodPedidoActualOri = ""
				_CodTerceroActual = ""
			End If
			LInfo.Text = ""
			LTipo.Text = "-"
			LPedido.Text = ""
			LCliente.Text = ""
			LNombreCliente.Text = ""
			LCentro.Text = ""
			LNombreCentro.Text = ""
			LTipoTercero.Text = ""
			LCliente.Visible = False
			LNombreCliente.Visible = False
			LCentro.Visible = False
			LNombreCentro.Visible = False
			LTipoTercero.Visible = False
			LLCliente.Visible = False
			LLCentro.Visible = False
			LCont.Text = "0"
			LContPalet.Text = ""
			LPalet.Text = ""
			Return True
		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
			Return False
		End Try
	End Function

	''' <summary>
	''' The previous order is finalized first, so it is closed and the screen is cleared even if the
	''' new code turns out to be invalid.
	''' </summary>
	Private Function ProcesarPedido(CodPedido As String) As Boolean
		Try
			FinalizarPedido()
			Dim existe As Boolean
			Dim eliminado As Boolean
			Dim __estaCerrado As Boolean

			Dim FArchivadoSerie As Date = Nothing
			Dim CodPedidoOri As String = "", CodPedidoRef As String = ""
			Dim SerieAlb As String = "", NAlb As String = ""
			CodPedido = CodPedido.ToUpper	  'Por si actuamos sobre el último expedido.
			' Every S becomes 5 and every C becomes 0, so "CS12" is read as "0512".
			CodPedido = CodPedido.Replace("S", "5")	  'Truco doble S... to cinco
			CodPedido = CodPedido.Replace("C", "0")	  'Truco doble C.... to 0
			__estaCerrado = _core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, FArchivadoSerie, existe, eliminado, CodPedidoOri, CodPedidoRef, SerieAlb, NAlb)
			LArtFacturacion.Visible = False
			LArtFacturacion.Text = ""
			' The checks run in this order: missing, closed, voided. Only the first message that
			' applies is shown.
			If Not (existe) Then
				DarInfo(False, "El pedido " & CodPedido & " no existe")
				Return False
			End If
			If __estaCerrado Then
				DarInfo(False, "El pedido " & CodPedido & " está cerrado")
				Return False
			End If
			If eliminado Then
				DarInfo(False, "El pedido " & CodPedido & " está anulado")
				Return False
			End If

			Dim CodTercero As String = ""
			Dim NombreTercero As String = ""
			Dim CodCentro As String = ""
			Dim NombreCentro As String = ""
			Dim CodTipoTercero As String = ""
			' Returns the order's line-control mode and fills in the customer, site and
			' customer-type data shown below.
			Dim cControlLineasAlbaranVentaPorPedido As String = _core.Empresa.Docs.AlbV.ControlLineasExpedicion(CodPedido, CodTipoTercero, CodTercero, CodCentro, NombreTercero, NombreCentro)
			LTipo.Text = "PEDIDO"
			LPedido.Text = CodPedido
			LCliente.Text = CodTercero
			LNombreCliente.Text = NombreTercero
			LCentro.Text = CodCentro
			LNombreCentro.Text = NombreCentro
			LTipoTercero.Text = CodTipoTercero
			LCliente.Visible = True
			LNombreCliente.Visible = True
			LCentro.Visible = True
			LNombreCentro.Visible = True
			LTipoTercero.Visible = True
			LLCliente.Visible = True
			LLCentro.Visible = True

			' An empty mode leaves the radio buttons as they were; any code not listed here only
			' shows a message.
			If cControlLineasAlbaranVentaPorPedido <> "" Then
				Select Case cControlLineasAlbaranVentaPorPedido.ToUpper
					Case "NL" 'NUEVA LINEA
						RaExpeNuevaLinea.Checked = True
					Case "SL" 'SELECCIONAR 
						RaExpeSelLinea.Checked = True
					Case "BL" 'BLOQUEAR
						RaExpeNuevaBloquear.Checked = True
					Case "IG" 'IGNORAR
						RaExpeNuevaIgnorar.Checked = True
					Case Else
						SW.Util.DarMensaje("¿? ControlLineasExp=" & cControlLineasAlbaranVentaPorPedido)
				End Select
			End If


			' Expiry control comes from the customer type. When it is off, the day and
			' minimum-life fields keep their previous values.
			Dim ControlarCaducidad As Boolean = _core.Empresa.TiposTercero.ValorCampo_bool(CodTipoTercero, "EXP_CONTROLAR_CADUCIDAD")
			ChComprobarCaducidad.Checked = ControlarCaducidad
			If ControlarCaducidad Then
				TDiasCaducidad.Text = _core.dbE.A_Integer(_core.Empresa.TiposTercero.ValorCampo(CodTipoTercero, "EXP_DIAS_CADUCIDAD", False)).ToString()
				TVidaMinima.Text = _core.dbE.A_Integer(_core.Empresa.TiposTercero.ValorCampo(CodTipoTercero, "EXP_PORC_VIDA_CONG", False)).ToString()
			End If


			DarInfo(True, "Comenzando a preparar pedido: " & CodPedido)
			LOperacion.Text = "Expedición de pedido " & CodPedido


			Return True
		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
			Return False
		End Try
	End Function


	''' <summary>
	''' Success is shown in green on the form background; failure in red on white, wrapped in
	''' asterisks. Both are added to the list with an error flag.
	''' </summary>
	Private Function DarInfo(Ok As Boolean, Mensaje As String) As Boolean
		Try
			If Ok Then
				LInfo.ForeColor = Color.DarkGreen
				LInfo.BackColor = Me.BackColor
			Else
				LInfo.ForeColor = Color.Red
				LInfo.BackColor = Color.White
				Mensaje = "*** " & Mensaje & " ***"
			End If
			LInfo.Text = Mensaje
			Lista_NuevoElemento(Mensaje, Not (Ok))
			Return True
		Catch Ex As Exception
			SW.Util.MostrarError(Ex, "")
			Return False
		End Try
	End Function

#End Region


End Class
