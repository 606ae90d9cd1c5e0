' Lets the operator choose the article and cutting pattern for weighing hung goods, ties the
' weighing to an order and turns scanned or typed codes into element IDs that get saved. Setting
' LPedido (through PreguntarPedido and IniciarPedido) fires LPedido_TextChanged, which fills the
' customer labels and then calls SeleccionarArticulo. A scanned value goes through DimeID, which
' resolves slaughter numbers, short IDs and stock IDs. ProcesarId then handles the "V" and "U"
' commands and pallet codes before BGrabar_Click saves the weighing. Visor1.TimerPeso is stopped
' while dialogs are open and restored afterwards, and TId.Text serves both as the input box and as
' the signal that an ID is still pending.
Imports StrExtensiones

Partial Public Class FrmOpMercanciaColgada
	Inherits DevExpress.XtraEditors.XtraForm


	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
	'///CAMBIOS
#Disable Warning IDE0044 ' Add readonly modifier
#Enable Warning IDE0044 ' Add readonly modifier
	''' <summary>
	''' Returns False only when no order is set or an exception occurs; it returns True even when
	''' the operator picks nothing, and then the labels and Visor1.Logistica are left unchanged.
	''' </summary>
	Private Function SeleccionarArticulo() As Boolean
		' Keeps the timer's state from before the dialogs so the Finally block can turn it back on
		' if it was running, including after the early return for a missing order.
		Dim bResize As Boolean = Visor1.TimerPeso.Enabled
		Try
			Dim NumLinea As Integer = 0
			TId.Text = ""
			Visor1.TimerPeso.Enabled = False
			Dim SeleccionadoArticulo As Boolean = False
			Dim Seleccion As String = ""
			If _EntradaTransformacion Then
				If ChDespiece.Checked And Not _Cuarteo Then
					Dim Familia As String = _core.Empresa.Familias.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}")
					If Familia <> "" Then
						Using FA As New FrmOpEtArticulo(_core) With {.Familia = Familia}
							FA.ShowDialog()
							If FA.Articulo <> "" Then
								Seleccion = FA.Articulo
								SeleccionadoArticulo = True
								CambiarDespiece(FA.Despiece)
								' When ET_IncremLoteAut is not zero, each cutting article picked
								' here raises the lot number by one, so a lot label of "25"
								' becomes "26".
								Dim nIncremLote As Integer = _core.ParametroConfiguracion("ET_IncremLoteAut").A_Integer
								If nIncremLote <> 0 Then
									LLote.Text = Format((LLote.Text.A_Double() + 1), "")
								End If
							End If
						End Using
					End If
				Else
					Dim qArticulo As String = ""
					' When the prompt is accepted, its text is passed to the article list as the
					' initial filter.
					If SW.Util.StrInputBox("Artículo:", qArticulo, False, False, "", False, False, True, False) Then
						Seleccion =
							_core.dbE.WPantalla_Seleccion(
								_core.Empresa.Articulos.DimeSqlListaArticulos(
									"", "", "A.COD_ARTICULO,A.NOMBRE", "A.COD_ARTICULO,A.NOMBRE", True, False, "", False, "A.NOMBRE", False, "", ""),
								"Seleccione artículo,", "COD_ARTICULO,NOMBRE", qArticulo, False, 1)
						If Seleccion <> "" Then SeleccionadoArticulo = True
					End If
				End If
			Else
				Dim Pedido As String = LPedido.Text
				If Pedido <> "" Then
					' Lists only the lines of the current order, sorted by line number, so the
					' operator picks an existing order line rather than a free article.
					Dim SQL As String = "SELECT COD_ARTICULO,SIGES_NMLINEA AS LINEA,CONCEPTO FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & Pedido.SQL_EntreComillas() & " ORDER BY SIGES_NMLINEA"
					Dim SeleccionLin As String = _core.dbE.WPantalla_Seleccion(SQL, "Seleccione artículo,", "", "", False, 2)
					If SeleccionLin <> "" Then
						' The article code is taken from the selected text through VCad, and the
						' line number is its integer conversion; an empty article means the chosen
						' line has none, so the operator is asked for one.
						Seleccion = SL.Datos.VCad(SeleccionLin, "~")
						NumLinea = SeleccionLin.A_Integer()
						If Seleccion = "" Then
							Dim qArticulo As String = InputBox("Artículo a incluir en el pedido:")
							If qArticulo <> "" Then
								' A typed code that has a name is accepted as it is; any other
								' text is used to filter the full article list.
								If _core.Empresa.Articulos.DimeNombre(qArticulo) <> "" Then
									Seleccion = qArticulo
								Else
									Seleccion = _core.dbE.WPantalla_Seleccion(_core.Empresa.Articulos.DimeSqlListaArticulos("", "", "A.COD_ARTICULO,A.NOMBRE", "A.COD_ARTICULO,A.NOMBRE", True, False, "", False, "A.NOMBRE", False, "", ""),
																				"Seleccione artículo", "COD_ARTICULO,NOMBRE", qArticulo, False, 1)
								End If
								If Seleccion <> "" Then SeleccionadoArticulo = True
							End If
						Else
							SeleccionadoArticulo = True
						End If
					End If
				Else
					SW.Util.DarMensaje("PEDIDO!!")
					Return False
				End If
			End If

			' NumLinea stays 0 on the transformation path, so the line label is cleared there and
			' filled only for order lines.
			If Seleccion <> "" And SeleccionadoArticulo Then
				If NumLinea > 0 Then
					LNumLinea.Text = Format(NumLinea, "")
				Else
					LNumLinea.Text = ""
				End If
				Visor1.Logistica.CodArticulo = Seleccion
			End If
			' Turns the timer back on here only when scales are configured; the Finally block
			' still turns it back on whenever it was running before.
			If _core.Utilidades.Basculas.NumeroBasculas > 0 Then Visor1.TimerPeso.Enabled = bResize
			Return True
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return False
		Finally
			If bResize Then Visor1.TimerPeso.Enabled = bResize
		End Try
	End Function
	''' <summary>
	''' Only checks that an order is set and shows a warning when it is not.
	''' </summary>
	Private Sub BPesajePT_Click(sender As Object, e As System.EventArgs) Handles BPesajePT.Click
		If LPedido.Text = "" Then
			MsgBox("Seleccione antes el pedido")
			Exit Sub
		End If
	End Sub
	Private Sub ChDirectoT_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChDirectoT.CheckedChanged
		Try
			BIds.Visible = ChDirectoT.Checked

			' Not binds looser than =, so this reads Not (_ProgramaMatanza = 1); both options
			' appear only for direct entry outside transformation entry.
			ChMenosOreo.Visible = ChDirectoT.Checked And ChDirectoT.Visible And Not _EntradaTransformacion And Not _ProgramaMatanza = 1
			ChMediasCanales.Visible = ChDirectoT.Checked And ChDirectoT.Visible And Not _EntradaTransformacion And Not _ProgramaMatanza = 1
		Catch ex As Exception
			SW.Util.MostrarError(ex)
		End Try
	End Sub
	' Shown while the weight is taken from the reception: the IDs scanned into the list (FrmOpIds)
	' go one by one as a scan with Enter does, and each one found is saved with its own weight.
	Private Sub BIds_Click(sender As Object, e As EventArgs) Handles BIds.Click
		Dim FLista As New FrmOpIds
		If FLista.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
		For Each IdLista As String In FLista.Lista.Items
			TId.Text = IdLista
			Dim IdBuscar As String = DimeID(IdLista)
			' AndAlso stops at the first failure, so the save runs only when the weight data is
			' placed, the ID is accepted, and TId still holds it.
			If ColocaDatosPeso(IdBuscar) AndAlso ProcesarId(IdBuscar) AndAlso TId.Text <> "" Then BGrabar_Click(BGrabar, EventArgs.Empty)
		Next
		TId.Text = ""
		TId.Focus()
	End Sub
	Private Sub PictF4_Click(sender As Object, e As EventArgs) Handles LCodArticulo.Click, LNumLinea.Click, LNombreArticulo.Click
		SeleccionarArticulo()
	End Sub

	''' <summary>
	''' Runs on every change of the order label, including the one made by IniciarPedido, so each
	''' new order refills the customer and centre fields and immediately asks for the article.
	''' </summary>
	Private Sub LPedido_TextChanged(sender As System.Object, e As System.EventArgs) Handles LPedido.TextChanged
		Try
			Dim Pedido As String = LPedido.Text
			LCodTercero.Text = ""
			LTercero.Text = ""
			If Pedido <> "" Then
				Dim qTercero As String = ""
				Dim qCentro As String = ""
				Dim qNCentro As String = ""
				Dim qTipoTercero As String = ""
				' The returned value is the customer code; the name, centre, centre name and
				' customer type are read back from the variables passed to the call.
				Dim CodTercero As String = _core.Empresa.Docs.AlbV.DimeTercero(Pedido, qTipoTercero, qCentro, qTercero, qNCentro)
				LCodTercero.Text = CodTercero
				LTercero.Text = qTercero
				LCodCentro.Text = qCentro
				LCentro.Text = qNCentro
				LTipoTercero.Text = qTipoTercero
				SeleccionarArticulo()
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex)
		End Try
	End Sub
	Private Sub PictF5_Click(sender As System.Object, e As System.EventArgs) Handles PictF5.Click, LCodDespiece.Click
		SeleccionarDespiece()
	End Sub
	''' <summary>
	''' The cutting-pattern list opens only while its label is visible, which follows ChDespiece,
	''' and the weight timer is paused around it.
	''' </summary>
	Private Function SeleccionarDespiece() As Boolean
		Try
			Dim PararVisor As Boolean = False
			TId.Text = ""
			If Visor1.TimerPeso.Enabled Then
				Visor1.TimerPeso.Stop()
				PararVisor = True
			End If
			If LCodDespiece.Visible Then
				Dim queDespiece As String = _core.Empresa.Despieces.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}")
				If queDespiece <> "" Then
					CambiarDespiece(queDespiece)
				End If
			End If
			If PararVisor Then Visor1.TimerPeso.Start()
			Return True
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return False
		End Try
	End Function
	''' <summary>
	''' Adds one detail row to TB_EXPVAQUERO for an order line. The next DETALLE is the highest
	''' existing value plus one: rows 1, 2 and 3 give 4, and no rows give 1. The INSERT is built
	''' field by field from an empty column and value list.
	''' </summary>
	Private Function GrabarDetalleVaquero(ByVal CodPedido As String, ByVal Linea As Integer, ByVal CodArticulo As String, ByVal Concepto As String, ByVal CodTercero As String,
										  ByVal IdMatanza As String, ByVal NAnimal As Integer, ByVal FechaMat As Date, ByVal NetoVenta As Double) As Boolean
		' Declared outside Try, so when no slaughter record is found the stored net slaughter
		' weight stays 0.
		Dim NetoMatanza As Double
		Try
			Dim Detalle As Integer
			Dim SQL As String = "SELECT DETALLE FROM TB_EXPVAQUERO WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas() & " AND LINEA=" & Linea & " ORDER BY DETALLE DESC"
			Dim Datos() = _core.dbE.DimeValorCampos(SQL)
			If Datos Is Nothing Then
				Detalle = 1
			Else
				Detalle = _core.dbE.A_Integer(Datos(0)) + 1
			End If

			Dim sqlInsert As String = "INSERT INTO TB_EXPVAQUERO () VALUES ()"
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "COD_PEDIDO", CodPedido, True)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "LINEA", Format(Linea, ""), False)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "DETALLE", Format(Detalle, ""), False)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "COD_TERCERO", CodTercero, True)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "COD_ARTICULO", CodArticulo, True)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "CONCEPTO", Concepto, True)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "ID_MATANZA", IdMatanza, True)
			Dim sqlNetoMatanza As String = "SELECT BRUTO,TARA FROM " & _core.Empresa.MatP.TablaMatanza & " WHERE ID=" & IdMatanza.SQL_EntreComillas
			Dim DatosNetoMatanza = _core.dbE.DimeValorCampos(sqlNetoMatanza)
			If Not DatosNetoMatanza Is Nothing Then
				NetoMatanza = _core.dbE.A_Double(DatosNetoMatanza(0)) - _core.dbE.A_Double(DatosNetoMatanza(1))
				' When the slaughter net weight differs from the sale weight by more than 20, it
				' is halved. For example, gross 300 and tare 20 give 280; against a sale weight of
				' 140 the difference is 140, so 140 is stored.
				If Math.Abs(NetoMatanza - NetoVenta) > 20 Then NetoMatanza = NetoMatanza / 2
			End If
			' Format returns text that is converted back to Double, so this rounds the value to
			' the configured weight format before it is written.
			NetoMatanza = Format(NetoMatanza, _core.FormatoPeso)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "NETO_MATANZA", _core.dbE.SQL.A_Numero(NetoMatanza), False)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "N_ANIMAL", _core.dbE.SQL.A_Numero(NAnimal), False)
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "FECHA_MAT", _core.dbE.SQL.A_Fecha(FechaMat), False)

			' Rounds the sale weight in the same way: 12.345678 becomes 12.3457, and 12.5 becomes
			' 12.5.
			NetoVenta = Format(NetoVenta, "0.00##")
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "NETO_VENTA", _core.dbE.SQL.A_Numero(NetoVenta), False)
			' CDate throws on a bad date in TFecha; the Catch then shows the error and no row is
			' written.
			sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "FECHA_EXP", _core.dbE.SQL.A_Fecha(CDate(TFecha.Text)), False)
			' Copies the delivery person, route, agent and delivery date from the order header;
			' the delivery date is set only when it is not empty.
			Dim sqlDatoDe As String = "SELECT REPARTIDOR,COD_RUTA,AGENTE,FECHA_ENTREGA FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas()
			Dim datosDeAux() = _core.dbE.DimeValorCampos(sqlDatoDe)
			If Not datosDeAux Is Nothing Then
				sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "REPARTIDOR", datosDeAux(0).ToString(), True)
				sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "RUTA", datosDeAux(1).ToString(), True)
				sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "AGENTE", datosDeAux(2).ToString(), True)
				If Convert.ToString(datosDeAux(3)) <> "" Then sqlInsert = _core.dbE.SQL.ColocarCampoINSERT(sqlInsert, "FECHA_ENTREGA", _core.dbE.SQL.A_Fecha(CDate(datosDeAux(3).ToString)), False)
			End If
			' The detail is reported as saved only when EjecutarSql returns True; otherwise the
			' operator sees a message and the method returns False.
			If _core.dbE.EjecutarSql(sqlInsert) Then Return True

			MsgBox("Error grabando detalle")
			Return False
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return False
		End Try
	End Function
	Private Sub BPedido_Click(sender As Object, e As System.EventArgs) Handles BPedido.Click
		PreguntarPedido()
	End Sub
	''' <summary>
	''' Setting LPedido first fires LPedido_TextChanged, which fills the customer and asks for the
	''' article, before the start-of-dispatch alarm is called for the order.
	''' </summary>
	Private Function IniciarPedido(CodPedido As String) As Boolean
		Try
			LPedido.Text = CodPedido
			_core.Empresa.Docs.AlbV.AlarmaInicioExpedicion(CodPedido)
			Return True
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return False
		End Try
	End Function
	Private Function PreguntarPedido() As Boolean
		Try
			Dim CodPedido As String = LPedido.Text
			' CodPedido starts as the current order, and the value held in it after the call is
			' started only when the call returns True.
			If _core.Empresa.Docs.AlbV.PreguntarCodPedido(CodPedido) Then
				IniciarPedido(CodPedido)
			End If
			Return True
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return False
		End Try
	End Function
	''' <summary>
	''' The cutting-pattern labels follow the checkbox, and any error is ignored.
	''' </summary>
	Private Sub ChDespiece_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChDespiece.CheckedChanged
		Try
			LCodDespiece.Visible = ChDespiece.Checked
			LNombreDespiece.Visible = ChDespiece.Checked
		Catch ex As Exception
		End Try
	End Sub
	Private Sub LCodDesh_TextChanged(sender As Object, e As EventArgs) Handles LCodDesh.TextChanged
		Try
			' Refreshes the operator's name every time the operator code changes.
			LNombreOperario.Text = _core.Empresa.Personal.DimeNombre(LCodDesh.Text)
		Catch ex As Exception
		End Try
	End Sub
	Private Sub LLLote_Click(sender As Object, e As EventArgs) Handles LLote.Click, LLote2.Click, PictF3.Click
		PulsarF3()
	End Sub
	''' <summary>
	''' Lists the stored elements of the article at _UbicaExpColgado, using their ID and net weight
	''' (gross minus tare). The location is matched with LIKE, so it may hold wildcards. The weight
	''' column is formatted and summed. An empty article or location clears the list instead.
	''' </summary>
	Private Function RellenaExistencias(CodArticulo As String) As Boolean
		Try
			If CodArticulo <> "" And _UbicaExpColgado <> "" Then
				LCodArticuloExistencias.Text = "Artículo:" & CodArticulo & " - Ubica:" & _UbicaExpColgado
				Dim SQL As String = "SELECT ID,PESO_BRUTO-TARA Peso"
				SQL = SQL & " FROM " & _core.Empresa.ProduccionElementos.Tabla
				SQL = SQL & " WHERE DESTINO='Almacen' AND COD_UBICACION LIKE " & _UbicaExpColgado.SQL_EntreComillas()
				SQL = SQL & " AND COD_ARTICULO=" & CodArticulo.SQL_EntreComillas()
				SQL = SQL & " ORDER BY ID "
				Dim Datos = _core.dbE.DataTable(SQL)
				Dim propiedadesColumnas(1) As SW.Form.Control.LV.PropiedadesColumnas
				propiedadesColumnas(0).Columna = 0
				propiedadesColumnas(0).Ancho = 130
				propiedadesColumnas(1).Columna = 1
				propiedadesColumnas(1).Ancho = 100
				propiedadesColumnas(1).Formato = _core.FormatoPeso
				propiedadesColumnas(1).Sumar = True

				SW.Form.Control.LV.RellenaLV(LV, Datos, propiedadesColumnas)

			Else
				LV.Items.Clear()
			End If
			Return True
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return False
		End Try
	End Function
	''' <summary>
	''' Returns True when the caller may go on to save. The "V" path shares the current net weight
	''' among several IDs, and "U" followed by digits sets the package count. Codes of 17 or more
	''' characters that start with "00" are turned into a pallet ID and processed again; any other
	''' code of that length is rejected.
	''' </summary>
	Private Function ProcesarId(id As String) As Boolean
		Dim OkIntegro As Boolean = False
		Try
			If id <> "" Then
				If UCase(id) = "V" Then
					Dim TaraPalet As Decimal = Visor1.Logistica.Tara
					Dim PesoDadoBruto As Decimal = Visor1.Logistica.PesoBrutoVisor
					Dim PesoDadoNeto As Decimal = Visor1.Logistica.PesoNeto
					If PesoDadoNeto = 0 Then
						SW.Util.DarMensaje("¿Peso?")
						TId.Text = ""
						TId.Focus()
						Return False
					End If
					Using FLista As New FrmOpIds
						If FLista.ShowDialog() = Windows.Forms.DialogResult.OK Then
							Dim Partes As Integer = FLista.Lista.Items.Count
							If Partes > 0 Then
								' Splits the net weight evenly: 90 shared among 3 IDs saves 30 for
								' each one.
								Dim QuePeso As Decimal = PesoDadoNeto / Partes
								For Each IdLista As String In FLista.Lista.Items
									TId.Text = IdLista
									' Unless weights are being accumulated, the counts are reset
									' for each part. After the loop, one pallet and the original
									' pallet tare are put back.
									If Not ChAcumularEnTaraPesoBrutoAnterior.Checked Then
										Visor1.Logistica.NumeroPalets = 0
										Visor1.Logistica.NumeroCajas = 0
										Visor1.Logistica.NumeroUnidadesDato = 0
									End If
									Visor1.Logistica.PesoBrutoVisor = QuePeso
									BGrabar_Click(BGrabar, New EventArgs)
								Next
								If Not ChAcumularEnTaraPesoBrutoAnterior.Checked Then
									Visor1.Logistica.NumeroPalets = 1
									Visor1.Logistica.TaraPalet = TaraPalet
								End If
							End If
						End If
					End Using
					TId.Text = ""
					TId.Focus()
					' Returns False because every part has already been saved, so the Finally
					' block must not save again.
					Return False
				ElseIf id.Length <= 4 AndAlso id.Substring(0, 1).ToUpper = "U" Then
					Dim Unidades As String = id.Substring(1)
					If IsNumeric(Unidades) Then
						Dim iUnidades As Integer = Unidades.A_Integer()
						Visor1.Logistica.NumBultos = iUnidades
						TId.Text = ""
						TId.Focus()
						Return True
					End If
				Else
					If id.Length >= 17 Then
						If id.Substring(0, 2) = "00" Then
							id = _core.Empresa.ProduccionElementos.IdDadoPale(id, False, False)
							' The recursive call does its own saving in its own Finally block,
							' while OkIntegro stays False here.
							Return ProcesarId(id)
						Else
							Return False
						End If
					End If
				End If
			End If
			OkIntegro = True
			Return OkIntegro
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return False
		Finally
			' Finally runs after each Return, but only the ordinary path sets OkIntegro. An ID
			' starting with "+", or either configuration parameter set, saves at once; otherwise
			' focus goes to the save button.
			If OkIntegro And TId.Text <> "" Then
				If TId.Text.Substring(0, 1) = "+" Or
			   _core.ParametroConfiguracion("ExpColgadoGrabar").A_Integer() <> 0 Or
			   _core.ParametroConfiguracion("ET_Grabar").A_Integer() <> 0 Then

					LInfo.Text = "Grabando"
					LInfo.Refresh()

					BGrabar_Click(Nothing, Nothing)
				Else
					BGrabar.Focus()
				End If
			End If
		End Try
	End Function
	''' <summary>
	''' Keeps prompting until an entry leaves TId filled or the operator cancels. After a try that
	''' cleared TId, the next prompt is prefilled with the last entry minus its final three
	''' characters, so "1234567" becomes "1234".
	''' </summary>
	Private Sub TId_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TId.DoubleClick
		Try
			Dim Cuenta As Integer = 0
			Dim AnteriorId As String = ""
			Do
				Dim nid As String = TId.Text
				If nid = "" And Cuenta > 0 Then
					If AnteriorId.Length > 3 Then
						nid = AnteriorId.Substring(0, AnteriorId.Length - 3)
					End If
				End If
				If SW.Util.StrInputBox("ID/NºSACRIFICIO:", nid) Then
					TId.Text = nid
					ProcesarId(nid)
					If TId.Text <> "" Then Exit Do
					AnteriorId = nid
				Else
					Exit Do
				End If
				Cuenta += 1
			Loop
		Catch ex As Exception
			SW.Util.MostrarError(ex)
		End Try
	End Sub
	''' <summary>
	''' Resolves a typed or scanned value into an element ID. The result is shown in TId, and the
	''' original input is shown in LId. It returns an empty string on error or when the program-2
	''' lookup fails.
	''' </summary>
	Private Function DimeID(ByVal dato As String) As String
		Try
			Dim Id As String = dato
			If Id = "" Then
				Return ""
			End If
			If UCase(Id) = "V" Then Id = ""

			' Short "U" commands produce no ID.
			If (Id <> "" AndAlso Id.Substring(0, 1).ToUpper = "U") And Id.Length <= 4 Then
				Id = ""
				Return ""
			End If
			' A four-character value is treated as a short ID and expanded.
			If Id.Length = 4 Then
				Id = _core.Empresa.ProduccionElementos.IdDadoIdCorto(Id)
				If Id <> "" Then TId.Text = Id
			End If
			'Sacrificio
			If Id.Length = 14 AndAlso Id.Substring(0, 5) = "10000" OrElse Id.Length < 7 Then
				Dim OrdenMatanza As Integer
				If Id.Length = 14 AndAlso Id.Substring(0, 5) = "10000" Then
					OrdenMatanza = Id.Substring(5).A_Integer()
				Else
					OrdenMatanza = Id.A_Integer()
				End If
				' Searches only batches slaughtered in the last 40 days, counted from the database
				' server's current date.
				Dim SQL As String = "SELECT Id,Linea,IdElem FROM MV_PartidasLin WHERE FechaMatanza>=GETDATE()-40 AND OrdenMatanza=" & OrdenMatanza.ToString
				Dim Datos As DataRow = _core.dbE.DimeDataRow(SQL)
				If Datos Is Nothing Then
					' When nothing is found, a warning is shown and Id keeps its current value.
					_core.Utilidades.W_Ko("Canal " & OrdenMatanza & " no encontrada", 0, False)
				Else
					Dim IdDada As String = Datos(2).ToString
					' A carcass with no element ID yet gets a final weighing ID generated for its
					' batch and line.
					If IdDada = "" Then
						Dim Partida As Integer = _core.dbE.A_Integer(Datos(0))
						Dim Linea As Integer = _core.dbE.A_Integer(Datos(1))
						IdDada = _core.Empresa.MatV.Partidas.Lineas.GenerarIdPesadaDefinitiva(Partida, Linea, "", "", "")
					End If
					Id = IdDada

				End If
			End If
			' With _ProgramaMatanza set to 2, short numeric values are looked up as element
			' numbers, and a value that is not found ends with an empty result.
			If IsNumeric(Id) AndAlso Id.Length < 10 AndAlso _ProgramaMatanza = 2 Then
				Dim IdPrevio As String = Id
				Id = _core.Empresa.MatV.Partidas.Lineas.DimeIdElem(CInt(Id), 100)
				If Id = "" Then
					_core.Utilidades.W_Ko("ID Incorrecto: " & IdPrevio, 0, False)
					Return ""
				End If
			End If

			' A 13-digit ID with no article is replaced by the ID of the stored element that comes
			' from it.
			If IsNumeric(Id) AndAlso Id.Length = 13 Then
				Dim CodArt As String = _core.Empresa.ProduccionElementos.DimeCodArticulo(Id)
				If CodArt = "" Then
					Id = DimeId_EnAlmacen_DadoIdInicial(Id)
				End If
			End If
			TId.Text = Id
			LId.Text = dato
			Return Id
		Catch ex As Exception
			SW.Util.MostrarError(ex)
			Return ""
		End Try
	End Function

	''' <summary>
	''' Declared WithEvents so that the Handles clauses in this class can bind their click and check
	''' events.
	''' </summary>
	Public WithEvents ChMediasCanales As System.Windows.Forms.CheckBox
	Public WithEvents BIds As System.Windows.Forms.Button
	Public WithEvents ChMenosOreo As System.Windows.Forms.CheckBox
	Public WithEvents ChDirectoT As System.Windows.Forms.CheckBox
	Public WithEvents ChAcumularEnTaraPesoBrutoAnterior As System.Windows.Forms.CheckBox
End Class
