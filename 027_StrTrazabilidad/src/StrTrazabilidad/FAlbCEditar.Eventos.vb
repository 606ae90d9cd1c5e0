' Event handlers and helpers for a form that edits a purchase delivery note: its header, its grid
' of lines and its reception detail. Edits to grid cells fill in derived cells such as delivered
' quantities, line amount and VAT percentage. Buttons move the document through its states (save,
' close, conform, unconform, invoice) in a fixed order: a provisional note is saved before
' closing, closing comes before conforming, and conforming comes before invoicing. Tab changes and
' detail buttons load their grids from the database on demand. `_CodigoPedido` gates most actions,
' and `_EstaCerrado`, `_EstaConformado` and `_hayCambios` carry the document status between
' handlers.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports StrControles
Imports DorraLor
Imports StrExtensiones
Imports DrameZa
Imports StrLib
Imports NorsaNia
Imports StrTrazabilidad.StrT.Datos
Imports StrTrazabilidad.StrT.Doc
Imports CalriRia
Imports SW.Util

Namespace StrTrazabilidad
Partial Friend Class FAlbCEditar
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Dispatches on the edited column so each edit only refreshes the cells that depend on it; any
	''' exception is shown through MostrarError rather than propagated.
	''' </summary>
	Private Sub DataGrLineas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
		Try
			Select Case e.ColumnIndex
				Case _ColCodArticulo
					' When ColocaArticulo returns False, the cell is redrawn and the article combo
					' is shown so the user can pick a valid code instead.
					If ColocaArticulo(e.RowIndex) Then
					Else
						StrGrLineas.StrGr.UpdateCellValue(e.ColumnIndex, e.RowIndex)
						MostrarComboArticulos(e.RowIndex)
					End If

				Case _ColUdPedido
					' In a direct delivery note the ordered units are copied to the delivered
					' units only when the delivered cell is still empty, so a quantity already
					' typed there is never overwritten.
					If _EsAlbaranDirecto Then
						If StrGrLineas.StrGr(_ColUdAlbaran, e.RowIndex).Value Is Nothing OrElse StrGrLineas.StrGr(_ColUdAlbaran, e.RowIndex).Value.ToString = "" Then _
						StrGrLineas.StrGr(_ColUdAlbaran, e.RowIndex).Value = StrGrLineas.StrGr(_ColUdPedido, e.RowIndex).Value
					End If

				Case _ColKgPedido
					If _EsAlbaranDirecto Then
						If StrGrLineas.StrGr(_ColKgAlbaran, e.RowIndex).Value Is Nothing OrElse StrGrLineas.StrGr(_ColKgAlbaran, e.RowIndex).Value.ToString = "" Then _
						StrGrLineas.StrGr(_ColKgAlbaran, e.RowIndex).Value = StrGrLineas.StrGr(_ColKgPedido, e.RowIndex).Value
					End If

				' Any change to delivered units, delivered kg or price recomputes the line amount.
				Case _ColUdAlbaran, _ColKgAlbaran, _ColPrecio
					ColocaImporteLinea(e.RowIndex)

				Case _ColTipIva
					' The VAT percentage comes from the operation type chosen in CoTipoOperacion
					' plus the VAT code typed in the cell; IvaValor is read back after DimeTipos
					' and stays 0 unless that call fills it.
					Dim CodigoTipoIva As String = _ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacion, False)
					Dim IvaTexto = StrGrLineas.StrGr(_ColTipIva, e.RowIndex).Value.ToString
					Dim Fecha As Date
					If IsDate(TFechaEntrega.Text) Then
						Fecha = CDate(TFechaEntrega.Text)
					Else
						Fecha = Now()
					End If
					Dim IvaValor As Double
					_ST.Core.Sistema.TiposOperacion.DimeTipos(CodigoTipoIva, IvaTexto, IvaValor, 0)
					StrGrLineas.StrGr(_ColPorcIva, e.RowIndex).Value = IvaValor

				Case _ColCentroCoste
					Dim Texto = StrGrLineas.StrGr(_ColCentroCoste, e.RowIndex).Value.ToString
					' An empty cost centre is left as is; an unknown code opens the selection
					' screen, and the returned code replaces the typed text.
					If Texto <> "" Then
						If Not _ST.Core.Empresa.CentrosCoste.Existe(Texto, False) Then _
						Texto = _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionarCodigo(
							"{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
						StrGrLineas.StrGr(_ColCentroCoste, e.RowIndex).Value = Texto
					End If
			End Select

		Catch ex As Exception
			MostrarError(ex, "")
		End Try

	End Sub
	''' <summary>
	''' Line amount = delivered quantity × price, written as text with two decimals; e.g. price 2.5
	''' on a Kg-priced line with 4 kg gives "10.00". An empty price cell writes "0.00". The function
	''' returns True on success and its default False after an exception.
	''' </summary>
	Private Function ColocaImporteLinea(Fila As Integer) As Boolean
		Dim Precio As Double
		Dim cantidad As Double
		Try
			If StrGrLineas.StrGr(_ColPrecio, Fila).Value Is Nothing Then
				Precio = 0
				cantidad = 0
			Else
				Precio = StrGrLineas.StrGr(_ColPrecio, Fila).Value.ToString.A_Double
				Dim tipoPrecio As Boolean = SL.__DB.__A_Boolean(StrGrLineas.StrGr(_ColTipoPrecio, Fila).Value)
				' The line's price-type flag picks the quantity: True prices per delivered unit,
				' False per delivered kg.
				Select Case tipoPrecio
					Case True 'Unidades
						cantidad = StrGrLineas.StrGr(_ColUdAlbaran, Fila).Value.ToString.A_Double
					Case False 'Kg
						cantidad = StrGrLineas.StrGr(_ColKgAlbaran, Fila).Value.ToString.A_Double
				End Select
			End If
			StrGrLineas.StrGr(_ColImporteBruto, Fila).Value = Format(cantidad * Precio, "0.00")
			Return True
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Function

	''' <summary>
	''' The button's Tag holds the column index it filters for; with no Tag nothing happens, and
	''' only the article column is handled.
	''' </summary>
	Private Sub BFiltrar_Click(sender As Object, e As EventArgs) Handles BFiltrar.Click
		Try
			If BFiltrar.Tag Is Nothing Then Exit Sub
			Dim _Columna = CInt(BFiltrar.Tag)

			Select Case _Columna
				Case _ColCodArticulo
					Dim Fila = StrGrLineas.StrGr.CurrentCell.RowIndex
					Dim Texto = StrGrLineas.StrGr(_ColCodArticulo, Fila).Value.ToString
					Dim tipoTercero As String = ""
					Dim SqlWhere As String = ""
					If tipoTercero <> "" Then SqlWhere = "(A.TIPO_TERCERO='" & tipoTercero & "' OR A.TIPO_TERCERO IS NULL) "
					' The article list is built for the third party in TTercero and shows code and
					' name, ordered by name.
					Dim SQl = _ST.Core.Empresa.Articulos.DimeSqlListaArticulos _
									(Me.TTercero.Text, "", "A.COD_ARTICULO,A.NOMBRE", "A.COD_ARTICULO,A.NOMBRE", True,
									 False, SqlWhere, False, "A.NOMBRE", False, "", "")
					Texto = _Sesion.Db.WPantalla_Seleccion(SQl, "Seleccione artículo", "COD_ARTICULO,NOMBRE", Texto, False, 1, "~", ";", 0, 0, 2000, False)
					If Texto <> "" Then
						StrGrLineas.StrGr(_ColCodArticulo, Fila).Value = Texto
						ColocaArticulo(Fila)
						' After the chosen article is placed, TAB moves focus on to the next cell,
						' as if the user had typed the code.
						SendKeys.Send("{TAB}")
					End If

			End Select

		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub
	''' <summary>
	''' Starts from the default tariff in _ClEvT.Tarifa and replaces it with the tariff found for
	''' TProvOrigen only when the AlbCTarifaProvOrigen setting is on and that lookup returns a
	''' non-empty value.
	''' </summary>
	Private Function ColocaTarifa() As Boolean
		TTarifa.Text = _ClEvT.Tarifa

		If TProvOrigen.Text <> "" AndAlso _ST.Core.ParametroConfiguracion("AlbCTarifaProvOrigen").A_Boolean Then
			Dim ProvOrigen = StrT.Datos.Terceros.DimeTarifa(True, TProvOrigen.Text, "", "", False, False)
			If ProvOrigen <> "" Then TTarifa.Text = ProvOrigen
		End If
		Return True
	End Function
	Private Sub BLineas_Click(sender As Object, e As EventArgs) Handles BLineas.Click
		Try
			' The tariff is set before saving so that the saved order carries it; the lines grid
			' is shown only after GrabarPedido succeeds.
			Call ColocaTarifa()
			If GrabarPedido() Then
				ComprobarEsGenerico()
				If BGenerico.Visible Then BGenerico_Click(Nothing, Nothing)
				Me.BLineas.Visible = False
				Me.StrGrLineas.Visible = True
				RellenaLineas()
				Me.StrGrLineas.Focus()
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub
	''' <summary>
	''' True only when ordered units, ordered kg and article code are all empty; any other case, or
	''' an exception, yields the default False.
	''' </summary>
	Private Function LineaEstaVacia(Fila As Integer) As Boolean
		Try
			If TextoCelda(_ColUdPedido, Fila) = "" Then
				If TextoCelda(_ColKgPedido, Fila) = "" Then
					If TextoCelda(_ColCodArticulo, Fila) = "" Then
						Return True
					End If
				End If
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Function

	Private Sub DataGrLineas_KeyDown(sender As Object, e As KeyEventArgs)
		Try
			' Any key pressed in the grid marks the document as changed.
			_hayCambios = True
			Select Case e.KeyCode
				Case Keys.Left
					If StrGrLineas.StrGr.CurrentCell.ColumnIndex = _ColDescripcion Then
					End If
				Case Keys.F12
					' F12 opens the container or cost-centre picker for the current cell, but only
					' while the note is not conformed.
					If Not _EstaConformado Then
						Select Case StrGrLineas.StrGr.CurrentCell.ColumnIndex
							Case _ColEnvase
								Dim envase As String = StrT.Datos.Envases.Seleccionar(Nothing, False, "")
								If envase <> "" Then
									StrGrLineas.StrGr.CurrentCell.Value = envase
								End If

							Case _ColCentroCoste
								Dim CC As String = _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionarCodigo(
									"{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
								If CC <> "" Then StrGrLineas.StrGr.CurrentCell.Value = CC
						End Select
					End If
			End Select

		Catch ex As Exception

		End Try
	End Sub

	Private Sub LEstado_TextChanged(sender As Object, e As EventArgs) Handles LEstado.TextChanged
		Try
			' Translates the stored state code into its label; setting Text re-fires this handler
			' with the label, which matches no case, so it does not loop. Changing lines is only
			' enabled while the note is provisional.
			Select Case LEstado.Text
				Case "P"
					LEstado.Text = "Provisional"
					TSB_CambiarLinea.Enabled = True
				Case "C"
					LEstado.Text = "Conformado"
					TSB_CambiarLinea.Enabled = False
				Case "F"
					LEstado.Text = "Facturado"
					TSB_CambiarLinea.Enabled = False
			End Select
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub
	Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
		Try
			' Without an order code only the lines tab is allowed; the summary, signature and
			' original-order tabs are refilled each time they are selected.
			If _CodigoPedido = "" Then
				TabC.SelectedTab = TabLineas
			ElseIf TabC.SelectedTab Is TabResumen Then
				Call RellenarResumen()
			ElseIf TabC.SelectedTab Is TabFirma Then
				RellenaFirmas()
			ElseIf TabC.SelectedTab Is TabPagePedidoOriginal Then

				RellenaPedidoOriginal()
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Function RellenaPedidoOriginal() As Boolean
		Try
			If _CodigoPedido = "" Then Return False
			Dim nombreVista As String = "Evdebex"
			Dim detallarArticulosAuto As Boolean = False

			' Option 1 of the radio group selects the detailed view with articles broken down
			' automatically; any other option keeps the default view.
			If RaPedidoOriginalDetallado.SelectedIndex = 1 Then
				detallarArticulosAuto = True
				nombreVista = "Detallado"
			End If

			Dim sql = StrT.Doc.AlbC.SqlLineasPedidoOriginal(_CodigoPedido, detallarArticulosAuto)

			' The grid manager is created once, on first use, with the view chosen then; later
			' calls pass the current view name to RellenaLista instead.
			If _StrGridLineasOri Is Nothing Then _StrGridLineasOri = _
			 New XtraGridManager(Me.GridLineasOri, _Sesion.Db, "AlbCLinOri", nombreVista, "")

			Return _StrGridLineasOri.RellenaLista("AlbCLinOri", nombreVista, sql, "")
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Function

	Private Sub BEstado_Click(sender As Object, e As EventArgs) Handles BEstado.Click
		Try
			If _CodigoPedido <> "" Then
				' The state is read before closing, and that earlier value decides the branch
				' below.
				Dim Estado As String = DimeEstadoActual()
				If Estado = "P" Then
					If Not GrabarPedido() Then
						MsgBox("Hubo errores grabando")
						Exit Sub
					End If
				End If
				If Not _EstaCerrado Then
					If MsgBox("¿Desea dejar el albarán recibido?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
						' If the note is not yet closed it must be closed first; declining or a
						' failed close stops here. The grid columns are cleared so RellenaPedido
						' rebuilds them for a note that is no longer an order.
						If StrT.Doc.AlbC.Cerrar(_CodigoPedido, False, False, False, "", "", 0, False) Then
							_EsPedido = False
							StrGrLineas.StrGr.Columns.Clear()
							Call RellenaPedido()
						Else
							MsgBox("No se pudo cerrar el albarán")
							Exit Sub
						End If
					Else
						Exit Sub
					End If
				End If

				Select Case Estado
					Case "P"
						If MsgBox("¿Desea conformar el albarán?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
							If StrT.Doc.AlbC.Conformar(_CodigoPedido) Then
								_EstaConformado = True
								Call RellenaPedido()
							Else
								MsgBox("Hubo fallos conformando el albarán")
							End If
						End If
					Case "C"
						If StrT.Doc.AlbC.Desconformar(_CodigoPedido, True, _EsBackup) Then
							' Setting "P" makes LEstado_TextChanged show "Provisional" and
							' re-enable changing lines.
							LEstado.Text = "P"
							_EstaConformado = False
							Call RellenaPedido()
						End If
					Case "F"
						MsgBox("Para cambiar el estado de un albarán facturado, debe borrar la factura")
				End Select
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub
	Private Sub CoCodigo_DropDownClosed(sender As Object, e As EventArgs) Handles CoCodigo.DropDownClosed
		Try
			' The combo's Tag holds the grid row it was opened for; the chosen code is written
			' into that row and the article data is filled in from it.
			Dim Codigo = SL.Datos.VCad(CoCodigo.Text, "")
			Dim Fila As Integer = 0
			If Codigo <> "" Then
				Fila = CInt(CoCodigo.Tag)
				StrGrLineas.StrGr(_ColCodArticulo, Fila).Value = Codigo
				ColocaArticulo(Fila)
			End If
			CoCodigo.Items.Clear()
			CoCodigo.Visible = False
			Try
				' Focus errors are ignored so that hiding the combo always completes; the current
				' cell only moves to the description column for rows above 0.
				If Fila > 0 Then StrGrLineas.StrGr.CurrentCell = StrGrLineas.StrGr(_ColDescripcion, Fila)
				StrGrLineas.Focus()
			Catch
			End Try

		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub
	Private Sub LTipoTercero_TextChanged(sender As Object, e As EventArgs) Handles LTipoTercero.TextChanged
		Try
			Select Case LTipoTercero.Text
				' Internal third-party controls are always shown for "PI"; for any other type they
				' follow the AlbCVerTercInterno setting.
				Case "PI"
					LTerceroInterno.Visible = True
					TTerceroInterno.Visible = True
					BTerceroInterno.Visible = True
				Case Else
					Dim Res As Boolean = _ST.Core.ParametroConfiguracion("AlbCVerTercInterno").A_Boolean
					LTerceroInterno.Visible = Res
					TTerceroInterno.Visible = Res
					BTerceroInterno.Visible = Res
			End Select
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub
	Private Sub TCentro_Leave(sender As Object, e As EventArgs) Handles TCentro.Leave
		' Leaving the centre field refreshes the payment method, which depends on the centre.
		ColocarFormaPago()
	End Sub
	Private Sub TSB_GenerarFactura_Click(sender As Object, e As EventArgs) Handles TSB_GenerarFactura.Click
		Try
			' Pending changes are saved first, and a failed save cancels invoicing. The note is
			' then reloaded and closed if needed.
			If _hayCambios Then If Not Grabar(False) Then Exit Sub
			Call RellenaPedido()
			If Not _EstaCerrado Then _EstaCerrado = StrT.Doc.AlbC.Cerrar(_CodigoPedido, True, False, False, "", "", 0, False)
			If _EstaCerrado Then
				' The state is re-read from the database after closing: an invoiced note stops
				' here, a conformed one goes straight on, and any other state is conformed first.
				Select Case _ST.Core.Empresa.Docs.AlbC.DimeEstado(_CodigoPedido, False)
					Case "F"
						MsgBox("El albarán ya está facturado")
						Exit Sub
					Case "C"

					Case Else
						If Not StrT.Doc.AlbC.Conformar(_CodigoPedido) Then
							MsgBox("Error al conformar")
							Exit Sub
						End If
				End Select
				Dim FacturaCodigo = ""
				StrT.Doc.Fra.PantallaNueva(True, LTipoTercero.Text, TTercero.Text, TCentro.Text, _CodigoPedido,
													FacturaCodigo)
				' The form closes only when the new-invoice screen hands back a non-empty invoice
				' code.
				If FacturaCodigo <> "" Then Call Close()
			Else
				MsgBox("El pedido debe estar cerrado para facturarlo")
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub
	Private Sub PermitirCambiarConceptoMenuItem_Click(sender As Object, e As EventArgs) Handles PermitirCambiarConceptoMenuItem.Click
		' Reuses the total button's handler.
		BTotal_Click(Nothing, Nothing)
	End Sub
	Private Sub TSB_Detalle1Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Detalle1Copiar.Click
		StrGrDetalle1.StrGr.CopiarListado(False, False)
	End Sub
	Private Sub TSB_Detalle1RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_Detalle1RehacerLista.Click
		RellenaListaDetalle(StrGrDetalle1, 0)
	End Sub
	''' <summary>
	''' Loads reception elements for the current order into the given grid, either all of them
	''' (Linea 0) or only those of one order line. The field list comes from the AlbCCamposDetalle
	''' setting, with a built-in default used when that setting is blank.
	''' </summary>
	Private Function RellenaListaDetalle(StrGrDetalle As StrControles.StrGrid, Optional Linea As Integer = 0) As Boolean
		Dim PrimeraVez As Boolean
		Try
			If _CodigoPedido <> "" Then
				If StrGrDetalle.StrGr.ColumnCount = 0 Then PrimeraVez = True
				Dim Campos = _ST.Core.ParametroConfiguracion("AlbCCamposDetalle")
				If Campos.Trim = "" Then _
				Campos =
					"E.ID Id,E.LinPedidoCompra AS Línea,E.COD_ARTICULO CodArticulo,A.NOMBRE Nombre,E.TARA Tara," &
					"E.PESO_BRUTO-E.TARA Neto,E.Fecha,E.FECHA_CAD FechaCaducidad,E.FECHA_MATANZA FechaMatanza,E.ORDEN OrdenMatanza"
				Dim SQl = "SELECT " & Campos
				SQl = SQl & " FROM ELEM_RECEPCION E LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=E.COD_ARTICULO"
				SQl = SQl & " WHERE CodPedidoCompra=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
				If Linea <> 0 Then SQl = SQl & " AND E.LinPedidoCompra=" & Linea
				SQl = SQl & " ORDER BY E.ID"
				If _Sesion.Db.DataGr_RellenaLista(StrGrDetalle.StrGr, Nothing, SQl) Then
					' Footer shows a row count on column 0 and weight sums on columns 4 and 5,
					' which are Tara and Neto in the default field list; a custom field list must
					' keep that order for the sums to match.
					StrGrDetalle.PieContar(0)
					StrGrDetalle.PieSumar(4, _ST.Core.FormatoPeso)
					StrGrDetalle.PieSumar(5, _ST.Core.FormatoPeso)
					' Grid options and the saved layout are applied only on the first fill,
					' detected by the grid having no columns yet.
					If PrimeraVez Then
						StrGrDetalle.StrGr.ReadOnly = True
						StrGrDetalle.StrGr.AllowUserToAddRows = False
						StrGrDetalle.StrGr.LeerLayout("")
					End If
					Return True
				End If

			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Function
	Private Sub VerDetalleMenuItem_Click(sender As Object, e As EventArgs) Handles VerDetalleMenuItem.Click
		SplitC.Panel2Collapsed = Not VerDetalleMenuItem.Checked
	End Sub
	Private Sub TSB_Detalle2CopiarLista_Click(sender As Object, e As EventArgs) Handles TSB_Detalle2CopiarLista.Click
		_grDet2.CopiarListado(False, False)
	End Sub
	Private Sub TSB_Detalle2RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_Detalle2RehacerLista.Click
		Try
			If StrGrLineas.StrGr.CurrentRow Is Nothing Then
				StrGrDetalle2.StrGr.Rows.Clear()
			Else
				RellenaListaDetalle(Me.StrGrDetalle2, StrGrLineas.StrGr.CurrentRow.Index + 1)
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try

	End Sub
	Private Sub BCentroCoste_Click(sender As Object, e As EventArgs) Handles BCentroCoste.Click
		' The picker writes the chosen code into TCentroCoste; on OK the text colour is reset to
		' the normal window colour.
		If _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionar(TCentroCoste, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "") = DialogResult.OK _
		Then TCentroCoste.ForeColor = SystemColors.WindowText
	End Sub
End Class
End Namespace
