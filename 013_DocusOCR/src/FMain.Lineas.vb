' Handles the invoice-lines grid of the main form, along with its menu and voice-input handlers.
' Editing a cell fills in item data from the supplier's purchase data, recomputes the line amount
' and the discounted base, and re-totals base, VAT and total into labels. Many steps write other
' cells, which raise CellValueChanged again and re-enter ProcesarCambioCelda, so one edit
' cascades: code → price → amount/base → SumaLineas → LTotal_TextChanged → ComprobarDocumento.
' Every handler shares _nexusSession and addresses the grid through the column-index fields. Voice
' input writes recognised words into LVoz, whose TextChanged handler routes them to the focused
' header text box.
Imports SW
Imports StrExtensiones

Partial Public Class FMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fixed column positions used by every grid handler; indices 8 to 11 are the four discount
	''' columns, which StrGrLineas_Enter reveals according to NumeroDescuentos.
	''' </summary>
	Private _ColLinea As Integer = 0
	Private _ColBuscar As Integer = 1
	Private _ColCodigo As Integer = 2
	Private _ColNombre As Integer = 3
	Private _ColCuenta As Integer = 4
	Private _ColCantidad As Integer = 5
	Private _ColPrecio As Integer = 6
	Private _ColImporte As Integer = 7
	Private _ColDto1 As Integer = 8
	Private _ColDto2 As Integer = 9
	Private _ColDto3 As Integer = 10
	Private _ColDto4 As Integer = 11
	Private _ColBase As Integer = 12
	Private _ColTipIva As Integer = 13
	Private _ColPorcIva As Integer = 14

	Private _ActivarTimer As Boolean = False

	''' <summary>
	''' Shared by CellTextChanged (Editando True) and CellValueChanged (Editando False), then
	''' dispatched by column. Most branches write other cells, and those writes re-enter this method
	''' through CellValueChanged.
	''' </summary>
	Private Function ProcesarCambioCelda(Columna As Integer, Fila As Integer, Editando As Boolean) As Boolean
		Try
			' PROCESAMOS LOS CAMBIOS DE LAS CELDAS
			Dim Texto As String = ""
			' While a cell is being typed in, its stored value is not yet updated, so the live
			' text comes from the editing control; otherwise Editando is forced False so the
			' normalisation steps below may write back.
			If Editando = True And StrGrLineas.StrGr.IsCurrentCellInEditMode = True Then
				' ESTOY EDITANDO ESTE DATO, LO LEO DEL CONTROL
				Texto = StrGrLineas.StrGr.EditingControl.Text
			Else
				Texto = StrGrLineas.Texto(Columna, Fila)
				Editando = False
			End If
			Select Case Columna
				' The code branch reads the stored cell rather than Texto, so it acts on the
				' committed code. If the supplier lookup fails, the empty and zero defaults are
				' still written, which clears the row's previous item data.
				Case _ColCodigo
					Dim Proveedor As String = LProveedor.Text
					Dim Codigo As String = StrGrLineas.Texto(_ColCodigo, Fila)
					Dim TipIva As String = ""
					Dim CEntera As String = ""
					Dim Descripcion As String = ""
					Dim Dto1 As Double
					Dim Dto2 As Double
					Dim Dto3 As Double
					Dim Dto4 As Double
					Dim Precio As Double = 0
					Dim Referencia As String = ""
					If _nexusSession.StrNax.DB_ArticuloProDimeDatosCompra(_nexusSession.StrDb, Proveedor, Codigo, Descripcion, CEntera, TipIva, Dto1, Dto2, Dto3, Dto4, Precio) = True Then
						' The VAT type is mapped at the document date when LFecha holds a valid
						' date; otherwise the current date is used.
						Dim Fecha As Date
						If IsDate(LFecha.Text) = True Then
							Fecha = CDate(LFecha.Text)
						Else
							Fecha = Now
						End If
						TipIva = PelvoTra.CnxNax.DB_CalculaCorrespondenciaTipIva(_nexusSession.StrDb, TipIva, Fecha)
					Else
						' NO HAY DATOS ESPECIFICOS DEL PROVEEDOR
					End If
					LNomArt.Text = Descripcion
					' Writing these cells re-enters this method. The Precio write recalculates
					' amount and base, and the TipIva write fetches the VAT percentage. Row 0 gets
					' line number 1.
					With StrGrLineas.StrGr.Rows(Fila)
						.Cells(_ColLinea).Value = Fila + 1
						.Cells(_ColNombre).Value = Descripcion
						.Cells(_ColCuenta).Value = CEntera
						.Cells(_ColDto1).Value = Dto1
						.Cells(_ColDto2).Value = Dto2
						.Cells(_ColDto3).Value = Dto3
						.Cells(_ColDto4).Value = Dto4
						.Cells(_ColPrecio).Value = Precio
						.Cells(_ColTipIva).Value = TipIva
					End With
					PonPrecioCompra(Fila)

				' The search cell is coloured by whether an account is set: salmon when empty,
				' green otherwise.
				Case _ColCuenta
					' SI PONEMOS CUENTA EN BUSCAR APARECE DE COLOR VERDE
					Select Case Texto
						Case ""
							StrGrLineas.StrGr.Item(_ColBuscar, Fila).Style.BackColor = Color.LightSalmon
						Case Else
							StrGrLineas.StrGr.Item(_ColBuscar, Fila).Style.BackColor = Color.LightGreen
					End Select
				' A resolved code is written into the code column, which triggers the code branch
				' above. An empty result leaves the existing code untouched.
				Case _ColBuscar
					Dim Codigo As String = Texto
					Dim CodArt As String = DimeCodArt(Codigo)
					If CodArt <> "" Then
						StrGrLineas.StrGr.Item(_ColCodigo, Fila).Value = CodArt
					End If

				Case _ColCantidad, _ColPrecio, _ColDto1, _ColDto2, _ColDto3, _ColDto4
					Select Case Columna
						Case _ColCantidad
							' When the normalised number differs from the text and is non-zero, a
							' committed cell gets the normalised value written back, and the
							' method exits. That write raises CellValueChanged again and the
							' recalculation runs on the clean value. While typing, only the label
							' is updated.
							LCantidad.Text = InterpretaNumero((Texto)).ToString
							If LCantidad.Text <> Texto And LCantidad.Text.A_Double <> 0 Then
								If Editando = False Then
									StrGrLineas.StrGr.Item(_ColCantidad, Fila).Value = LCantidad.Text
									Exit Function
								End If
							End If
							If _nexusSession.GEN_BuscarPrecioCompraAlCambiarUnidades = True Then
								PonPrecioCompra(Fila)
							End If
						Case _ColPrecio
							LPrecio.Text = InterpretaNumero((Texto)).ToString
							If LPrecio.Text <> Texto And LPrecio.Text.A_Double <> 0 Then
								If Editando = False Then
									StrGrLineas.StrGr.Item(_ColPrecio, Fila).Value = LPrecio.Text
									Exit Function
								End If
							End If
					End Select
					Dim Cantidad As Double = StrGrLineas.ValorD(_ColCantidad, Fila)
					Dim Precio As Double = StrGrLineas.ValorD(_ColPrecio, Fila)
					' The amount is rounded to two decimals through Format before use, e.g. 3 ×
					' 0.3333 = 0.9999 → "1.00" → 1.
					Dim Importe As Double = Format(Cantidad * Precio, "0.00")
					StrGrLineas.StrGr.Item(_ColImporte, Fila).Value = Format(Importe, "#,###,##0.00")
					Dim Dto1 As Double = StrGrLineas.ValorD(_ColDto1, Fila)
					Dim Dto2 As Double = StrGrLineas.ValorD(_ColDto2, Fila)
					Dim Dto3 As Double = StrGrLineas.ValorD(_ColDto3, Fila)
					Dim Dto4 As Double = StrGrLineas.ValorD(_ColDto4, Fila)
					' Discounts compound rather than add, e.g. amount 100 with Dto1 10 and Dto2 5
					' gives 100 × 0.90 × 0.95 = 85.50, not 85.
					Dim BaseImp As Double = Importe * (1 - Dto1 / 100) * (1 - Dto2 / 100) * (1 - Dto3 / 100) * (1 - Dto4 / 100)
					StrGrLineas.StrGr.Item(_ColBase, Fila).Value = Format(BaseImp, "#,###,##0.00")
					SumaLineas()

				' Stores the percentage for the chosen VAT type, then re-totals so the VAT amount
				' follows.
				Case _ColTipIva
					Dim TipoIva As String = StrGrLineas.Texto(_ColTipIva, Fila)
					StrGrLineas.StrGr.Rows(Fila).Cells(_ColPorcIva).Value = _nexusSession.StrNax.DB_IvaDimePorcentaje(_nexusSession.StrDb, TipoIva)
					SumaLineas()

			End Select

		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Function

	Private Sub StrGrLineas_CellTextChanged(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLineas.CellTextChanged

		ProcesarCambioCelda(e.ColumnIndex, e.RowIndex, True)

	End Sub

	Private Sub StrGrLineas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLineas.CellValueChanged

		ProcesarCambioCelda(e.ColumnIndex, e.RowIndex, False)

	End Sub

	''' <summary>
	''' Per-row VAT is Base × PorcIva / 100, accumulated unrounded and rounded only for display,
	''' e.g. base 85.50 at 21 adds 17.955. Setting LTotal fires LTotal_TextChanged, which runs
	''' ComprobarDocumento.
	''' </summary>
	Private Function SumaLineas() As Boolean
		' HACEMOS UNA SUMA DE LAS COLUMNAS EN LAS LINEAS
		' RELLENAMO DATOS
		Try
			Dim ImpBase As Double = 0
			Dim CuotaIva As Double = 0
			For I As Integer = 0 To StrGrLineas.StrGr.Rows.Count - 1
				Dim Base As Double = StrGrLineas.ValorD(_ColBase, I)
				Dim PorcIva As Double = StrGrLineas.ValorD(_ColPorcIva, I)
				Dim Cuota As Double = Base * PorcIva / 100
				ImpBase += Base
				CuotaIva += Cuota
			Next
			LBase.Text = Format(ImpBase, "#,###,##0.00")
			VatLabel.Text = Format(CuotaIva, "#,###,##0.00")
			LTotal.Text = Format(ImpBase + CuotaIva, "#,###,##0.00")
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Function

	''' <summary>
	''' Tries the supplier-specific lookup for LProveedor first and returns its code if it found any
	''' record. Otherwise it falls back to the general item lookup and returns whatever code that
	''' left, possibly empty. NRegistros reports the count from the last lookup made. With no
	''' session, or on error, it returns "".
	''' </summary>
	Private Function DimeCodArt(Dato As String, Optional ByRef NRegistros As Integer = 0) As String
		Try
			If _nexusSession Is Nothing Then Return ""
			Dim CodArt As String = ""
			NRegistros = _nexusSession.DimeArticuloPro(LProveedor.Text, Dato, CodArt, "")
			If NRegistros > 0 Then Return CodArt
			NRegistros = _nexusSession.DimeArticulo(Dato, CodArt, "")
			Return CodArt
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
			Return ""
		End Try
	End Function


	''' <summary>
	''' Columns are only ever made visible here, never hidden, so they stay shown once revealed. Any
	''' count of 4 or more shows all four.
	''' </summary>
	Private Sub StrGrLineas_Enter(sender As Object, e As EventArgs) Handles StrGrLineas.Enter

		Try
			' NUMERO DE DESCUENTOS
			Dim NDtos As Integer = _nexusSession.NumeroDescuentos
			If NDtos >= 1 Then
				StrGrLineas.StrGr.Columns(_ColDto1).Visible = True
			End If
			If NDtos >= 2 Then
				StrGrLineas.StrGr.Columns(_ColDto2).Visible = True
			End If
			If NDtos >= 3 Then
				StrGrLineas.StrGr.Columns(_ColDto3).Visible = True
			End If
			If NDtos >= 4 Then
				StrGrLineas.StrGr.Columns(_ColDto4).Visible = True
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	''' <summary>
	''' Escape empties the search, price or quantity cell, and that value change re-runs the
	''' recalculation. F12 opens a column-specific prompt for the current cell.
	''' </summary>
	Private Sub StrGrLineas_KeyDownGrid(sender As Object, e As KeyEventArgs) Handles StrGrLineas.KeyDownGrid
		Try
			Select Case e.KeyCode
				Case Keys.Escape
					Dim fila As Integer = StrGrLineas.StrGr.CurrentCell.RowIndex
					Dim columna As Integer = StrGrLineas.StrGr.CurrentCell.ColumnIndex
					Select Case columna
						Case _ColBuscar, _ColPrecio, _ColCantidad
							' BORRAR
							StrGrLineas.StrGr.Item(columna, fila).Value = ""
					End Select
				Case Keys.F12
					Dim fila As Integer = StrGrLineas.StrGr.CurrentCell.RowIndex
					Dim columna As Integer = StrGrLineas.StrGr.CurrentCell.ColumnIndex
					Select Case columna
						Case _ColTipIva
							' TIPO DE I.V.A. A APLICAR
							Dim TipIva As String
							TipIva = PelvoTra.CnxNax.DB_SeleccionarTipIva(_nexusSession.StrDb, "", False)
							If TipIva <> "" Then StrGrLineas.StrGr.CurrentCell.Value = TipIva
						Case _ColDto1, _ColDto2, _ColDto3, _ColDto4
							' DESCUENTO
							Dim Dto As String = StrGrLineas.Texto(columna, fila)
							' The entered text goes through CDbl. Text that is not a number
							' throws, the outer Catch reports it, and the cell keeps its old
							' value.
							If Util.StrInputBox("Descuento:", Dto, True, False, "", False, False, False, False) = True Then
								Dim Dto_N As Double = CDbl(Dto)
								StrGrLineas.StrGr.CurrentCell.Value = Dto_N
							End If
						Case _ColCuenta
							' CUENTA CONTABLE, LE PIDO UNA CUENTA CONTABLE
							Dim Cuenta As String = StrGrLineas.Texto(columna, fila)
							If Util.StrInputBox("Cuenta:", Cuenta, False, False, "", False, False, False, False) = True Then
								' The account is written only when it exists; otherwise the cell
								' is left unchanged and the user is told.
								If _nexusSession.StrNax.CuentaExiste(Cuenta) = True Then
									StrGrLineas.StrGr.CurrentCell.Value = Cuenta
								Else
									MsgBox("Cuenta no encontrada: " & Cuenta)
								End If
							End If
						Case _ColNombre
							' CAMBIO EL CONCEPTO DEL ARTICULO
							Dim Concepto As String = StrGrLineas.Texto(columna, fila)
							If Util.StrInputBox("Concepto:", Concepto, False, False, "", False, False, False, False) = True Then
								If Concepto <> "" Then StrGrLineas.StrGr.CurrentCell.Value = Concepto
							End If
					End Select
			End Select
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub StrGrLineas_Leave(sender As Object, e As EventArgs) Handles StrGrLineas.Leave

		Try
			LNomArt.Visible = False
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Choosing the company already connected only refreshes the cache and reconnects. For another
	''' company, success is judged by whether TSL_Empresa now shows that name, compared
	''' case-insensitively. On failure, the connections are closed and the status is redrawn.
	''' </summary>
	Private Sub EmpresaMenuItem_Click(sender As Object, e As EventArgs) Handles Empresa1MenuItem.Click

		Try
			Dim Empresa As String = CType(sender, ToolStripMenuItem).Text
			If Empresa <> "" Then
				If _nexusSession Is Nothing = False AndAlso Empresa = _nexusSession.CFG_Empresa Then
					' YA ESTA CONECTADO ESTE EMPRESA
					_nexusSession.ActualizarCache()
					ReconectarNax()
				Else
					' NUEVA EMPRESA
					TS_Ultimo.Visible = False
					ConectarTodo(Empresa, False)
					If TSL_Empresa.Text.ToUpper <> Empresa.ToUpper Then
						MsgBox("No se ha podido conectar a la empresa " & Empresa)
						' CERRAMOS SI HAY ALGO
						CerrarConexiones()
						ColocarEstado()
					End If
				End If
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	''' <summary>
	''' The date label's caption follows LEnviar: "SI", in any case, means a sending date; any other
	''' value means a payment date.
	''' </summary>
	Private Sub LEnviar_TextChanged(sender As Object, e As EventArgs) Handles LEnviar.TextChanged
		Try
			Select Case LEnviar.Text.ToUpper
				Case "SI"
					LLFechaPago.Text = "Fecha de envío"
				Case Else
					LLFechaPago.Text = "Fecha de pago"
			End Select
		Catch ex As Exception

		End Try
	End Sub

	Private Sub LDocPago_Click(sender As Object, e As EventArgs)

	End Sub

	''' <summary>
	''' The refresh button is hidden after refreshing. The list menu items below show it again,
	''' since browsing those lists can leave the cache stale.
	''' </summary>
	Private Sub ActualizarCacheMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarCacheMenuItem.Click, BActualizarCache.Click

		Try
			If _nexusSession Is Nothing = False Then
				_nexusSession.ActualizarCache()
			End If
			BActualizarCache.Visible = False
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub ProveedoresMenuItem_Click(sender As Object, e As EventArgs) Handles ProveedoresMenuItem.Click

		Try
			If _nexusSession Is Nothing = False AndAlso _nexusSession.NAX_EstoyConectado = True Then
				_nexusSession.StrNax.ProveedoresNexusLista()
				BActualizarCache.Visible = True
			Else
				MsgBox("No está conectado correctamente")
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub AticulosMenuItem_Click(sender As Object, e As EventArgs) Handles AticulosMenuItem.Click

		Try
			If _nexusSession Is Nothing = False AndAlso _nexusSession.NAX_EstoyConectado = True Then
				_nexusSession.StrNax.ArticulosNexusLista()
				BActualizarCache.Visible = True
			Else
				MsgBox("No está conectado correctamente")
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub StrGrLineas_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLineas.RowEnter
		Try
			Dim Nombre As String = StrGrLineas.Texto(_ColNombre, e.RowIndex)
			LNomArt.Text = Nombre
			Dim Cantidad As String = StrGrLineas.Texto(_ColCantidad, e.RowIndex)
			LCantidad.Text = Cantidad
			Dim Precio As String = StrGrLineas.Texto(_ColPrecio, e.RowIndex)
			LPrecio.Text = Precio

		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub


	''' <summary>
	''' The total box is green only for a numeric, non-zero total. Finally makes ComprobarDocumento
	''' run even when colouring throws.
	''' </summary>
	Private Sub LTotal_TextChanged(sender As Object, e As EventArgs) Handles LTotal.TextChanged
		Try
			Try
				If IsNumeric(LTotal.Text) AndAlso CDbl(LTotal.Text) <> 0 Then
					TTotal.BackColor = Color.LightGreen
				Else
					TTotal.BackColor = Color.LightSalmon
				End If
			Catch ex As Exception
				Util.MostrarError(ex, "")
			End Try
		Finally
			ComprobarDocumento()
		End Try
	End Sub

	Private Sub CuentasMenuItem_Click(sender As Object, e As EventArgs) Handles CuentasMenuItem.Click

		Try
			If _nexusSession Is Nothing = False AndAlso _nexusSession.NAX_EstoyConectado = True Then
				_nexusSession.StrNax.CuentasNexusLista()
				BActualizarCache.Visible = True
			Else
				MsgBox("No está conectado correctamente")
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	Private Sub GestorLicenciasMenuItem_Click(sender As Object, e As EventArgs) Handles GestorLicenciasMenuItem.Click
		AccesoGestorLicencias()
	End Sub

	Private Sub PedirDescripcionArticuloCeroMenuItem_Click(sender As Object, e As EventArgs) Handles PedirDescripcionArticuloCeroMenuItem.Click
		My.Settings.PedirDescripcionArticuloCero = PedirDescripcionArticuloCeroMenuItem.Checked
	End Sub

	Private Sub PictDoc_Click(sender As Object, e As EventArgs) Handles PictDoc.Click

	End Sub

	''' <summary>
	''' Sends one Enter keystroke and then stops, so each Start yields exactly one keypress.
	''' </summary>
	Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
		Try
			SendKeys.Send("{ENTER}")
			Timer1.Stop()
		Catch ex As Exception

		End Try
	End Sub

	Private Sub ClientesMenuItem_Click(sender As Object, e As EventArgs) Handles ClientesMenuItem.Click

		Try
			If _nexusSession Is Nothing = False AndAlso _nexusSession.NAX_EstoyConectado = True Then
				_nexusSession.StrNax.ClientesNexusLista()
				BActualizarCache.Visible = True
			Else
				MsgBox("No está conectado correctamente")
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try

	End Sub

	Public Sub New()

		' INICIALIZAMOS LOS COMPONENTES
		InitializeComponent()
		' GUARDAMOS POSICION Y TAMAÑO ENTRE EJECUCIONES
		SW.Form.Posicion.generarEventosMantenerPosicion(Me)
		SW.Form.AmpliarSystemMenu(Me)
	End Sub


	''' <summary>
	''' Voice capture is created once; later clicks do nothing. On failure the field is reset to
	''' Nothing so the next click tries again.
	''' </summary>
	Private Sub LVoz_Click(sender As Object, e As EventArgs) Handles LVoz.Click
		Try
			If _voiceInput Is Nothing Then
				LVoz.Text = ""
				_voiceInput = New StrVoz.__StrVoz(LVoz)
				_voiceInput.Pausa_ms = 0
				_voiceInput.Iniciar(Nothing, False)
			End If
		Catch ex As Exception
			_voiceInput = Nothing
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub

	''' <summary>
	''' Recognised text arrives in LVoz. Prefixing a space marks it consumed: that assignment
	''' re-raises this event, which returns at the leading-space check.
	''' </summary>
	Private Sub LVoz_TextChanged(sender As Object, e As EventArgs) Handles LVoz.TextChanged
		Try
			Dim Ctrl As Control
			Dim Texto As String = LVoz.Text
			Select Case LVoz.Text
				Case ""
					Return
			End Select
			' Texto is non-empty here, so Substring(0, 1) cannot fail.
			If Texto.Substring(0, 1) = " " Then Return
			LVoz.Text = " " & Texto
			Dim ReemplazarEntero As Boolean = False
			' Only the supplier box replaces its whole text per utterance; the other boxes append
			' what was dictated.
			If TProveedor.Focused Then
				Ctrl = TProveedor
				ReemplazarEntero = True
			ElseIf TFecha.Focused Then
				Ctrl = TFecha
			ElseIf TReferencia.Focused Then
				Ctrl = TReferencia
			ElseIf TTotal.Focused Then
				Ctrl = TTotal
			ElseIf TFechaPago.Focused Then
				Ctrl = TFechaPago
			Else
				Return
			End If
			Select Case Texto.ToUpper
				Case ""
					Return
				' Writing "." (or "-") into LVoz re-enters this handler with text that has no
				' leading space, and that nested call appends the symbol to the focused box
				' through Case Else.
				Case "COMA"
					LVoz.Text = "."
				Case "GUION", "MENOS"
					LVoz.Text = "-"
				' Moves focus one box back in the order supplier, date, reference, total, payment
				' date; the first box has nowhere to go.
				Case "ANTERIOR"
					If TProveedor.Focused Then
						Return
					ElseIf TFecha.Focused Then
						TProveedor.Focus()
						TProveedor.SelectAll()
					ElseIf TReferencia.Focused Then
						TFecha.Focus()
						TFecha.SelectAll()
					ElseIf TTotal.Focused Then
						TReferencia.Focus()
						TReferencia.SelectAll()
					ElseIf TFechaPago.Focused Then
						TTotal.Focus()
						TTotal.SelectAll()
					Else
						Return
					End If
					Return
				Case "PROCESAR"
					Procesar()
					Return
				Case "SIGUIENTE"
					SendKeys.Send("{TAB}")
				Case "BORRAR", "BORRA"
					' BORRA TODO
					Ctrl.Text = ""
					Return
				' In the supplier box this clears everything, since its text is replaced whole;
				' elsewhere it removes only the last character.
				Case "CANCELAR", "CANCELA"
					' BORRAR UN CARACTER
					If ReemplazarEntero Then
						Ctrl.Text = ""
					Else
						Dim Dato As String = Ctrl.Text
						If Dato <> "" Then Ctrl.Text = Dato.Substring(0, Dato.Length - 1)
					End If
					Return
				Case Else
					If ReemplazarEntero Then
						' INSERTA EL TEXTO
						Ctrl.Text = Texto
						' EN PROVEEDOR SI ESTA EL PROVEEDOR CAMBIO A FECHA
						If TProveedor.Focused Then
							' After a dictated supplier is entered, focus jumps to the date only
							' if the supplier-name label is non-empty at this point.
							If LProveedorNombre.Text <> "" Then TFecha.Focus()
						End If
					Else
						Ctrl.Text = Ctrl.Text & Texto
					End If
			End Select
		Catch ex As Exception

		End Try
	End Sub

End Class
