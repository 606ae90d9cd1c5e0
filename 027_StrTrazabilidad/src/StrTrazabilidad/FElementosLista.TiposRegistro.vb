' Holds the list form's event handlers for filter pickers, grouping checkboxes, and bulk actions
' on the selected rows. Picker buttons open selection screens that write a chosen code into the
' matching text box. The bulk actions read each selected row's first column as an element code,
' pass it to an SGI call, and report the counts in a FListaMensajes dialog. Grouping by
' registration type rebuilds the list through RellenaLV.
Imports DevExpress.XtraEditors
Imports SW
Imports DorraLor
Imports CalriRia
Imports StrTrazabilidad.StrT.Datos

Namespace StrTrazabilidad
Partial Public Class FElementosLista
	Inherits System.Windows.Forms.Form

	Public Enum tiposRegistros
		Todos = 0
		Recepcion = 1
		Transformado = 2
		Producido = 3
		Almacen = 4
		Vendido = 5

	End Enum

	''' <summary>
	''' Makes the three article-grouping boxes exclusive while still allowing none to be checked.
	''' Checking one clears the other two. Those clears raise this handler again, but for a box that
	''' is now unchecked it does nothing, so it cannot loop.
	''' </summary>
	Private Sub ChAgruparArtCaja_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgruparArticulo.CheckedChanged, ChAgruparArtPalet.CheckedChanged, ChAgruparArtCaja.CheckedChanged
		Try
			If CType(sender, CheckBox) Is ChAgruparArticulo Then
				If ChAgruparArticulo.Checked Then
					ChAgruparArtCaja.Checked = False
					ChAgruparArtPalet.Checked = False
				End If
			ElseIf CType(sender, CheckBox) Is ChAgruparArtCaja Then
				If ChAgruparArtCaja.Checked Then
					ChAgruparArticulo.Checked = False
					ChAgruparArtPalet.Checked = False
				End If
			ElseIf CType(sender, CheckBox) Is ChAgruparArtPalet Then
				If ChAgruparArtPalet.Checked Then
					ChAgruparArticulo.Checked = False
					ChAgruparArtCaja.Checked = False
				End If

			End If
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' The entered key is upper-cased before the comparison, so its case does not matter. UltimaSql
	''' is shown only when the prompt returns True and the key matches.
	''' </summary>
	Private Sub UlitmaSqlMenuItem_Click(sender As Object, e As EventArgs) Handles UlitmaSqlMenuItem.Click
		Try
			Dim Clave As String = "MANAGE"
			If Util.StrInputBox("Clave de acceso SYSTEM", Clave, False, False, "", False, False, False, True) Then
				If Clave.ToUpper = "MANAGER" Then
					Util.StrInputBox("Ultima SQL", UltimaSql, False, False, "", False, True, False, False)
				End If
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Sub LNRegistros_Click(sender As Object, e As EventArgs) Handles LNRegistros.Click

	End Sub

	''' <summary>
	''' Every selected row's column 0 goes to ActualizarTrazabilidad, blank codes included, unlike
	''' the lot declaration further down. Each True adds to the updated count and each False to the
	''' failure count; both totals are always shown.
	''' </summary>
	Private Sub AsignarTrazabilidadSGIMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarTrazabilidadSGIMenuItem.Click
		Try
			If Seleccion() Is Nothing Then Exit Sub
			Dim correctos As Integer = 0
			Dim fallos As Integer = 0
			Dim msg As New FListaMensajes
			For Each Fila As DataRow In Seleccion().Rows


				Dim Cod As String = Fila(0).ToString

				If _ST.Core.SGI.ActualizarTrazabilidad(Cod, "", Nothing) Then
					correctos += 1
				Else
					fallos += 1
				End If
			Next


			msg.NuevaLinea(correctos.ToString & " actualizados")
			msg.NuevaLinea(fallos.ToString & " fallos")
			msg.ShowDialog()
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Sub TTipoRegistro_EditValueChanged(sender As Object, e As EventArgs) Handles TTipoRegistro.EditValueChanged

	End Sub

	''' <summary>
	''' Opens the registration-type picker, which writes the chosen code into TTipoRegistro.
	''' </summary>
	Private Sub TTipoRegistro_Click(sender As Object, e As EventArgs) Handles TTipoRegistro.Click
		Try
			_ST.Core.Empresa.Produccion.TiposRegistros.WinPantallaSeleccionar(TTipoRegistro, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	''' <summary>
	''' Changing the grouping alters the list's shape, so the whole list is rebuilt instead of
	''' filtered.
	''' </summary>
	Private Sub ChAgruparTipoRegistro_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgruparTipoRegistro.CheckedChanged
		RellenaLV()
	End Sub


	Private Sub TCodPedidoDepo_TextChanged(sender As Object, e As EventArgs) Handles TCodPedidoDepo.TextChanged

	End Sub

	''' <summary>
	''' An empty code from the grid means there is no current row, so nothing happens. Otherwise the
	''' element's COD_PALET is read; a blank value gets a message, and any other value opens that
	''' pallet grouping for editing.
	''' </summary>
	Private Sub VerPaletMenuItem_Click(sender As Object, e As EventArgs) Handles VerPaletMenuItem.Click
		Try

			Dim Cod As String = _StrGrid.Actual(Nothing)
			If Cod <> "" Then
				Dim CodPalet = _ST.Core.Empresa.ProduccionElementos.ValorCampo_s(Cod, "COD_PALET")
				If CodPalet = "" Then
					MsgBox("El ID " & Cod & " no tiene palet asociado")
				Else
					_ST.Core.Empresa.ProduccionAgrupaciones.WinPantallaEditar(CodPalet)
				End If
			End If
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	''' <summary>
	''' This and the next three handlers share one pattern, each filling its own origin or
	''' destination text box with a transformation type or a process code.
	''' </summary>
	Private Sub BDestinoTipoTransf_Click(sender As Object, e As EventArgs) Handles BDestinoTipoTransf.Click
		Try
			_ST.Core.Empresa.Produccion.TiposTransformacion.WinPantallaSeleccionar(TDestinoTipoTransf, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Sub BDestinoProceso_Click(sender As Object, e As EventArgs) Handles BDestinoProceso.Click
		Try
			_ST.Core.Empresa.Produccion.Procesos.WinPantallaSeleccionar(TDestinoProceso, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Sub BOrigenTipoTransf_Click(sender As Object, e As EventArgs) Handles BOrigenTipoTransf.Click
		Try
			_ST.Core.Empresa.Produccion.TiposTransformacion.WinPantallaSeleccionar(TOrigenTipoTransf, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Sub BOrigenProceso_Click(sender As Object, e As EventArgs) Handles BOrigenProceso.Click
		Try
			_ST.Core.Empresa.Produccion.Procesos.WinPantallaSeleccionar(TOrigenProceso, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub

	Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click


	End Sub

	''' <summary>
	''' Enables the state group and the four origin and destination fields in one step. Nothing here
	''' disables them again.
	''' </summary>
	Private Sub Label20_DoubleClick(sender As Object, e As EventArgs) Handles Label20.DoubleClick
		Try
			GrEstado.Enabled = True
			TDestinoTipoTransf.Enabled = True
			TDestinoProceso.Enabled = True
			TOrigenTipoTransf.Enabled = True
			TOrigenProceso.Enabled = True
		Catch ex As Exception
		End Try

	End Sub

	''' <summary>
	''' Blank codes are skipped and count neither way. Each failure is listed by code, and the
	''' failure total appears only when it is above zero. For example, five rows with one blank and
	''' one failure give "3 registros declarados" and "1 FALLOS *****".
	''' </summary>
	Private Sub DeclararLotesEnSGIMenuItem_Click(sender As Object, e As EventArgs) Handles DeclararLotesEnSGIMenuItem.Click
		Try

			Dim CorrectosLote As Integer = 0
			If Seleccion() Is Nothing Then Exit Sub
			Dim FallosLote As Integer = 0
			Dim msg As New FListaMensajes
			For Each Fila As DataRow In Seleccion().Rows

				Dim Cod As String = Fila(0).ToString
				If Cod <> "" Then
					If _ST.Core.SGI.DeclararLoteStr(Cod) Then
						CorrectosLote += 1
					Else
						FallosLote += 1
						msg.NuevaLinea("Fallo declarando " & Cod)
					End If
				End If

			Next
			msg.NuevaLinea(CorrectosLote & " registros declarados")
			If FallosLote > 0 Then msg.NuevaLinea(FallosLote & " FALLOS *****")



			msg.ShowDialog()
		Catch ex As Exception
			MostrarError(ex, "")
		End Try
	End Sub


End Class
End Namespace
