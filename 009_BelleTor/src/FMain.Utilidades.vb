' Handlers for a test screen that exercises the SW, SL and StrLib helpers: drawing and sounds,
' input boxes, a progress bar, XML and Excel import into db, Access repair and compaction,
' ListView selection, ordering and layout, number-to-words, hashing and SVG icons. Most handlers
' are independent and route exceptions to Util.MostrarError. Some swallow them silently instead.
' Some state is shared: the _img bitmap is written by LJustificar_Click and drawn by
' LJustificar_Paint, and the constructor creates MySystemMenu, whose Click event is handled here.
' BVentana_Click starts TimerCapturarVentana, whose ticks then report the window under the cursor.
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql
Imports DevExpress.Utils.Svg
Imports DorraLor
Imports StrLib
Imports SW
Imports SW.Form.Control
Imports SL
Imports SL.Datos
Imports SL.Sistema
Imports SW.__Imagenes
Imports StrExtensiones.Extensiones

Partial Public Class FMain
	Inherits System.Windows.Forms.Form

	'Requerido por el Diseñador de Windows Forms

	'-----------------------------------------------------------------------------------------
	Private Sub LJustificar_Click(sender As Object, e As EventArgs) Handles LJustificar.Click

		' Redraws the label's picture from scratch on each click, then plays the error sound and
		' the five system sounds one at a time.
		Try

			' The bitmap matches the label's client size, so Paint can draw it at 0,0 and fill the
			' label exactly.
			Dim nuevaImg As New Bitmap(LJustificar.ClientRectangle.Width, LJustificar.ClientRectangle.Height)
			' The previous bitmap is released before the field is replaced, so repeated clicks do
			' not pile up GDI images.
			If _img IsNot Nothing Then _img.Dispose()
			_img = nuevaImg
			Dim Rayos As Graphics = Graphics.FromImage(_img)
			Rayos.Clear(Color.White)
			' Now.Second (0 to 59) is read once and used as the first point for both this circle
			' and the flood fill below, so each click moves them together.
			Dim segundo As Integer = Now.Second
			SL.Dibujo.DibujaCirculo(Rayos, Pens.Black, segundo, 30, 10)
			' This circle stays at x=60. The first circle moves with the current second, so at
			' second 60 minus a few they overlap.
			SL.Dibujo.DibujaCirculo(Rayos, Pens.Blue, 60, 30, 10, Brushes.Aqua)
			' The fill runs on the bitmap itself after both circles are drawn, so it stops at the
			' circle outlines already on it.
			SL.Dibujo.Relleno.UnsafeFloodFill(_img, segundo, 30, Color.Green)
			' The Graphics is disposed before Invalidate, so the finished bitmap is what the next
			' Paint draws.
			Rayos.Dispose()
			LJustificar.Invalidate()

			' Each sound is followed by a modal MsgBox naming it, so the sounds play one by one as
			' each box is closed.
			SL.Sistema.Sonido.SonidoError()
			MsgBox("Ese era error")
			SL.Sistema.Sonido.SonidoSistema(System.Media.SystemSounds.Asterisk)
			MsgBox("Asterisk")
			SL.Sistema.Sonido.SonidoSistema(System.Media.SystemSounds.Beep)
			MsgBox("Beep")
			SL.Sistema.Sonido.SonidoSistema(System.Media.SystemSounds.Exclamation)
			MsgBox("Eclamation")
			SL.Sistema.Sonido.SonidoSistema(System.Media.SystemSounds.Hand)
			MsgBox("Hand")
			SL.Sistema.Sonido.SonidoSistema(System.Media.SystemSounds.Question)
			MsgBox("Question")

		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	Private Sub LJustificar_Paint(sender As Object, e As PaintEventArgs) Handles LJustificar.Paint
		Try
			' Before the first click _img is Nothing, so DrawImage throws and the empty Catch
			' leaves the label unpainted.
			e.Graphics.DrawImage(_img, 0, 0)
		Catch ex As Exception

		End Try
	End Sub

	Private Sub BEjecutarNet_Click(sender As System.Object, e As System.EventArgs) Handles BEjecutarNet.Click
		Try
			Dim archivo As String

			archivo = TEjecutar.Text
			' Only a blank or whitespace path is rejected here. Whether the file exists is not
			' checked, unlike in BEjecutarShell_Click.
			If archivo.Trim <> "" Then
				SW.Sistema.EjecutarArchivoNet(archivo)
			Else
				Util.DarMensaje("Archivo??")
			End If
		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	''' <summary>
	''' InitializeComponent must run first so the controls exist before the system menu is extended.
	''' </summary>
	Public Sub New()
		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		Form.AmpliarSystemMenu(Me)

		' Reading Me.Handle creates the window handle if it does not exist yet, so the custom menu
		' item can attach to it. The item raises MySystemMenu.Click, handled just below.
		MySystemMenu = New Form.__CustomSystemMenu(Me.Handle.ToInt32, "Acerca de STR", 1000, Form.__CustomSystemMenu.acciones.ninguna, True)
	End Sub

	Private Sub MySystemMenu_Click() Handles MySystemMenu.Click
		MsgBox("Hola!!!!!!!!!!!!!!!")
	End Sub

	Private Sub BServicios_Click(sender As Object, e As EventArgs) Handles BServicios.Click
		SW.App.AbrirServicios()
		' After opening services, a made-up exception is passed straight to MostrarError to show
		' its error display. It is never thrown.
		Dim ex = New Exception("Prueba")
		SW.Util.MostrarError(ex)
	End Sub

	Private Sub ButtonEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit1.EditValueChanged

	End Sub

	''' <summary>
	''' Shows up to four prompts in turn and stops at the first one that returns True, showing
	''' texto. Each prompt gets its own starting value. If all four return False, "Cancelado" is
	''' shown.
	''' </summary>
	Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
		Try
			Dim texto As String



			texto = "1234"
			If Util.StrInputBox("Introduzca valor",
							texto, True, False, "Numérico", False, False, True) Then
				MsgBox(texto)
				Exit Sub
			End If


			texto = ""
			If Util.StrInputBox("Introduzca fecha",
							texto, False, True, "Fecha") Then
				MsgBox(texto)
				Exit Sub
			End If

			texto = "1234"
			If Util.StrInputBox("Introduzca contraseña",
				texto, False, False, "Contraseña", False, False, False, True) Then
				MsgBox(texto)
				Exit Sub
			End If

			texto = "23dsada3231"
			If Util.StrInputBox("Introduzca texto largo",
							texto, False, False, "Texto", False, True) Then
				MsgBox(texto)
				Exit Sub
			End If

			Util.DarMensaje("Cancelado")
		Catch ex As Exception
		End Try
	End Sub

	Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
		Try
			Dim texto As String

			' The progress form is shown and refreshed before the long loop, so it is visible
			' while the UI thread is busy.
			Dim BarraProgreso As XF_BarraProgreso

			BarraProgreso = New XF_BarraProgreso("TEST", "Prueba", 100, 30)
			BarraProgreso.Show()
			BarraProgreso.Refresh()
			' This loop does 3,000,000 string builds whose result is discarded, so the window
			' stays frozen for a while before the bar moves.
			For i As Integer = 1 To 3000000
				texto = "HOLA" & Format(i)
			Next
			For i As Integer = 1 To 100
				Pausa(60)
				' Step i of 1..100 is passed together with the text "Voy por i", so the last
				' update is 100 with "Voy por 100".
				BarraProgreso.Valor(i, "Voy por " & i.ToString)
			Next
			BarraProgreso.Close()


		Catch ex As Exception
		End Try
	End Sub


	'-----------------------------------------------------------

	Private Sub BImportarXML_Click(sender As Object, e As EventArgs) Handles BImportarXML.Click
		Try

			Dim ds As New DataSet
			Dim archivo As String
			Dim archivoXSD As String
			Dim ListaMensajes As FListaMensajes


			archivo = Util.FormAbrirArchivo("Archivo XML", "*.XML", "Archivos XML|*.xml")

			' Cancelling the XML dialog ends here, before the message list form is created. The
			' XSD choice is not checked and is passed on even if empty.
			If archivo = "" Then
				Exit Sub
			End If

			ListaMensajes = New FListaMensajes

			archivoXSD = Util.FormAbrirArchivo("Archivo XSD", "*.XSD", "Archivos XSD|*.xsd")

			' The import writes its progress into ListaMensajes, and the result only decides which
			' closing line is added.
			If db.XML_ImportarArchivo(archivo, archivoXSD, ListaMensajes) Then
				ListaMensajes.NuevaLinea("PROCESO TERMINADO CORRECTAMENTE")
			Else
				ListaMensajes.NuevaLinea("PROCESO TERMINADO CON FALLOS **** ")
			End If
			' The list is shown modally and disposed once it closes.
			ListaMensajes.ShowDialog()
			ListaMensajes.Dispose()

		Catch ex As Exception
			Util.MostrarError(ex)
		End Try

	End Sub
	'-----------------------------------------------------------

	Private Sub BInsertarDesdeExcel_Click(sender As Object, e As EventArgs) Handles BInsertarDesdeExcel.Click
		Try


			db.WPantalla_InsertarRegistrosPegando()

		Catch ex As Exception
			Util.MostrarError(ex)
		End Try

	End Sub

	'-----------------------------------------------------------

	Private Sub TSB_MostrarRegistro_Click(sender As Object, e As EventArgs) Handles TSB_MostrarRegistro.Click
		Try

			Dim consulta As String
			Dim registro As DataRow
			Dim texto As String

			consulta = TEjecutarSql.Text
			' The query is read from the SQL text box and only one row is taken.
			registro = db.DimeDataRow(consulta)

			texto = ""

			' A Nothing row leaves texto empty, so an empty MsgBox appears and Nothing is still
			' passed to PantallaMostrarRegistro.
			If registro IsNot Nothing Then
				For Each dato As DataColumn In registro.Table.Columns
					' Each column adds a new line, so the text starts with a line break. For
					' example, Id=1 and Nombre=Ana gives CRLF Id=1 CRLF Nombre=Ana.
					texto += vbCrLf & dato.ColumnName & "=" & registro.Item(dato.ColumnName).ToString
				Next
			End If


			MsgBox(texto)
			ClXtraEditors.PantallaMostrarRegistro(db, "Registro", "DR", registro)
		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	Private Sub BAccessReparar_Click(sender As Object, e As EventArgs) Handles BAccessReparar.Click
		Try

			__Access.__RepararBaseDatos("")

		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	Private Sub BAccessCompactar_Click(sender As Object, e As EventArgs) Handles BAccessCompactar.Click
		Try
			Dim cadena As String
			Dim archivo As String
			Dim conectado As Boolean

			cadena = ""
			' The file to compact is the DataSource of db's OleDb connection.
			archivo = db.ConectarOleDb.DataSource
			' conectado is set to True with no condition, so db.Conectar runs after every
			' compaction attempt that does not throw.
			conectado = True
			cadena = db.CnxCadena
			' A non-empty result string is taken as success and triggers the confirmation with the
			' file path.
			If __Access.__CompactarBaseDatos(archivo, "") <> "" Then
				MsgBox("Base compactada" & vbCrLf & archivo)
			End If

			If conectado Then
				db.Conectar()
			End If
		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	Private Sub BInstruccionSql_Click(sender As Object, e As EventArgs) Handles BInstruccionSql.Click
		Try
			__UtilidadesDB.__WPantalla_EjecutarSql(Me.db, Nothing, Nothing)

		Catch ex As Exception
			Util.MostrarError(ex)
		End Try

	End Sub

	Private Sub BEjecutarShell_Click(sender As Object, e As EventArgs) Handles BEjecutarShell.Click
		Try
			Dim archivo As String

			archivo = TEjecutar.Text
			' Unlike BEjecutarNet_Click, the file must exist on disk before Shell launches it with
			' focus.
			If archivo.Trim <> "" AndAlso IO.File.Exists(archivo) Then
				Shell(archivo, AppWinStyle.NormalFocus)
			Else
				Util.DarMensaje("Archivo incorrecto")
			End If
		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	Private Sub StrSearchLookupEdit1_TextChanged(sender As Object, e As EventArgs) Handles StrSearchLookupEdit1.TextChanged


	End Sub

	Private Sub BCompararBBDD_Click(sender As Object, e As EventArgs) Handles BCompararBBDD.Click
		Try
			Dim f As FCompara

			f = New FCompara
			f.ShowDialog()
			f.Dispose()
		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub


	Private Sub BTest_SW_DaraMensaje_Click(sender As Object, e As EventArgs) Handles BTest_SW_DaraMensaje.Click
		Util.DarMensaje("¡Prueba de mensaje!")
	End Sub

	''' <summary>
	''' The conversion reruns whenever the number, the decimals or the language changes.
	''' </summary>
	Private Sub TNumeroALetra_TextChanged(sender As Object, e As EventArgs) Handles TNumeroDecimales.TextChanged, CoIdioma.SelectedIndexChanged, TNumeroALetra.TextChanged
		Try

			Dim conversor As New __Numero_A_Texto
			Dim numero As Double
			Dim idioma As __Numero_A_Texto.Idiomas
			Dim decimales As Integer

			numero = TNumeroALetra.Text.A_Double
			' Index 1 maps to Ingles and 2 to Latin. Any other index, including -1 with no
			' selection, falls back to Castellano.
			Select Case CoIdioma.SelectedIndex
				Case 1
					idioma = __Numero_A_Texto.Idiomas.Ingles
				Case 2
					idioma = __Numero_A_Texto.Idiomas.Latin
				Case Else
					idioma = __Numero_A_Texto.Idiomas.Castellano
			End Select
			decimales = TNumeroDecimales.Text.A_Integer
			conversor.Moneda_ParteEntera = "€"
			conversor.moneda_ParteDecimal = "cent."
			' CShort throws OverflowException for decimals above 32767, and the Catch shows it
			' through MostrarError.
			LNumeroALetra.Text = conversor.CantidadEnLetra(numero, idioma, CShort(decimales), False, "")
		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha.Click
		Util.MostrarCalendario(TFecha, "")
	End Sub

	Private Sub BMFecha_Click(sender As Object, e As EventArgs) Handles BMFecha.Click
		Util.MostrarCalendario(TMFecha, "")
	End Sub

	Private Sub BLvSeleccion_Click(sender As Object, e As EventArgs) Handles BLvSeleccion.Click
		Try
			Dim dt As DataTable
			Dim texto As String

			' With Nothing returned, nothing is shown.
			dt = Form.Control.LV.Seleccion(LV, True)
			If dt IsNot Nothing Then
				' The output is a header line "Filas:n", then column captions, then one line per
				' row, all joined by " # ". For example, two rows with columns A,B give "Filas:2",
				' "A # B # ", and then two value lines.
				texto = "Filas:" & dt.Rows.Count & vbCrLf
				For Each column As DataColumn In dt.Columns
					texto &= column.Caption & " # "
				Next
				texto &= vbCrLf
				For Each row As DataRow In dt.Rows
					For i As Integer = 0 To dt.Columns.Count - 1
						texto &= row(i).ToString & " # "
					Next
					texto &= vbCrLf
				Next
				texto &= vbCrLf
				' The selected ids are appended after a blank line.
				texto &= vbCrLf & Form.Control.LV.SeleccionId(LV, False)
				MsgBox(texto)
			End If
		Catch ex As Exception

		End Try
	End Sub

	Private Sub BLvSubir_Click(sender As Object, e As EventArgs) Handles BLvSubir.Click
		' Does nothing without a selected item, since SelectedIndices(0) throws
		' ArgumentOutOfRangeException when the selection is empty.
		If LV.SelectedIndices.Count = 0 Then Exit Sub
		Form.Control.LV.MoverElemento(LV, LV.SelectedIndices(0), "S")
	End Sub

	Private Sub BLvBajar_Click(sender As Object, e As EventArgs) Handles BLvBajar.Click
		' Same as BLvSubir: nothing happens without a selected item.
		If LV.SelectedIndices.Count = 0 Then Exit Sub
		Form.Control.LV.MoverElemento(LV, LV.SelectedIndices(0), "B")
	End Sub

	Private Sub BLvCopiar_Click(sender As Object, e As EventArgs) Handles BLvCopiar.Click
		Form.Control.LV.Copiar(LV, True, False)
	End Sub

	Private Sub LV_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LV.ColumnClick
		' Sorts by the clicked column index.
		Form.Control.LV.Ordenar(LV, e.Column, False, "")
	End Sub

	Private Sub LV_MouseDown(sender As Object, e As MouseEventArgs) Handles LV.MouseDown
	End Sub

	Private Sub BGuardarLayout_Click(sender As Object, e As EventArgs) Handles BGuardarLayout.Click
		' The ListView's Name is used as the key in both save and read, so a layout saved here is
		' the one BLeerLayout_Click reads back.
		Form.Control.LV.LayoutGuardar(LV, LV.Name, "")
	End Sub

	Private Sub BLeerLayout_Click(sender As Object, e As EventArgs) Handles BLeerLayout.Click
		Form.Control.LV.LayoutLeer(LV, LV.Name, "")
	End Sub

	Private Sub TimerCapturarVentana_Tick(sender As Object, e As EventArgs) Handles TimerCapturarVentana.Tick
		Try
			Dim V As Integer

			' Each tick reads the window under the cursor. Errors are shown in a raw MsgBox rather
			' than MostrarError.
			V = Form.WindowFromPoint(Cursor.Position)
			LVentana.Text = V.ToString & "-" & Form.TextoVentana(V)
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub

	Private Sub BInputBoxTexto_Click(sender As Object, e As EventArgs) Handles BInputBoxTexto.Click
		Util.StrInputBox("Dime texto", LInputBoxTexto.Text, False, False, "", False, True)
	End Sub

	Private Sub BInputBoxNumero_Click(sender As Object, e As EventArgs) Handles BInputBoxNumero.Click
		Util.StrInputBox("Dime 2+2 (número)", LInputBoxTexto.Text, True)
	End Sub

	Private Sub BInputBoxFecha_Click(sender As Object, e As EventArgs) Handles BInputBoxFecha.Click

		Util.StrInputBox("Seleccione fecha", LInputBoxTexto.Text, False, True)
	End Sub

	Private Sub BSituarCombo_Click(sender As Object, e As EventArgs) Handles BSituarCombo.Click
		Try
			Dim texto As String

			texto = ""

			' The combo is only positioned when the prompt returns True.
			If Util.StrInputBox("Texto a situar:", texto) Then
				Form.Control.Combo.Situar(Me.ComboBox1, texto)
			End If
		Catch ex As Exception

		End Try
	End Sub

	Private Sub BVentana_Click(sender As Object, e As EventArgs) Handles BVentana.Click
		' Shows this form's own window text through its handle, then starts the timer that follows
		' the cursor.
		MsgBox(Form.TextoVentana(Me.Handle.ToInt32))
		Me.TimerCapturarVentana.Start()
	End Sub

	Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem.Click
		Dim f As frmTest
		f = New frmTest
		f.ShowDialog()
		f.Dispose()
	End Sub

	Private Sub BCapturarImagenControl_Click(sender As Object, e As EventArgs) Handles BCapturarImagenControl.Click
		Try

			Dim img As Bitmap
			Dim archivo As String

			' The button captures its own image.
			img = CapturarControl(BCapturarImagenControl)

			archivo = Util.FormGuardarArchivo("Guardar archivo", , "*.bmp|*.bmp")
			' If a path is chosen, the bitmap is saved and opened. An empty path (cancel) copies
			' the button's image to the clipboard instead.
			If archivo <> "" Then
				img.Save(archivo, System.Drawing.Imaging.ImageFormat.Bmp)
				SW.Sistema.EjecutarArchivo(archivo)
			Else
				CopiarImagen(BCapturarImagenControl)
				Util.DarMensaje("Copiado")
			End If
			img.Dispose()


		Catch ex As Exception
		End Try
	End Sub

	Private Sub BHash_Click(sender As Object, e As EventArgs) Handles BHash.Click
		Try
			Dim texto As String
			Dim clave As String
			Dim hash As String

			texto = InputBox("Texto")
			clave = InputBox("Clave")
			' InputBox returns an empty string on cancel, and the hash is still computed from
			' whatever came back.
			hash = texto.STR_Hash(clave)
			' The hash is put in the InputBox default so it can be selected and copied.
			InputBox("Resultado", , hash)


		Catch ex As Exception
			Util.MostrarError(ex)
		End Try
	End Sub

	Private Sub BTextoEntreTexto_Click(sender As Object, e As EventArgs) Handles BTextoEntreTexto.Click
		Try
			Dim cadena As String
			Dim resultado As String

			cadena = TCadenaTexto.Text
			' Errors here are swallowed by the empty Catch.
			resultado = cadena.STR_TextoEntreTexto(TPrefijo.Text, TSufijo.Text)
			MsgBox(resultado)

		Catch ex As Exception

		End Try
	End Sub

	Private Sub BEan_Click(sender As Object, e As EventArgs) Handles BEan.Click
		Util.WinPantallaCodigosEan()
	End Sub

	Private Sub BCargarImagenesStr_Click(sender As Object, e As EventArgs) Handles BCargarImagenesStr.Click
		Try
			Dim imagenes As __Imagenes
			Dim listamensajes As FListaMensajes

			imagenes = New __Imagenes("{Images}")

			listamensajes = New FListaMensajes
			listamensajes.NuevaLinea("Iniciando: " & Format(Now, "G"))
			listamensajes.NuevaLinea("Carga de imágenes finalizada: " & Format(Now, "G"))
			' The count comes from the Svg collection after the constructor has finished loading.
			listamensajes.NuevaLinea(imagenes.Svg.Count.ToString & " imágenes cargadas")
			listamensajes.ShowDialog()
			listamensajes.Dispose()

			' The icons are placed only after the message list is closed. Only the first call sets
			' an explicit location, and LabelControl1's text is cleared so only its icon shows.
			imagenes.ColocarImagenSvg(SimpleButton1, ClavesSvgStr.stop_circle_16x16, DevExpress.XtraEditors.ImageLocation.TopLeft, New Size(40, 40))
			imagenes.ColocarImagenSvg(LabelControl1, ClavesSvgStr.call_2_8x8)
			LabelControl1.Text = ""

			imagenes.ColocarImagenSvg(BHash, ClavesSvgStr.puzzle_piece_3_11x11, , New Size(20, 20))
		Catch ex As Exception

		End Try

	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Finally makes the base Dispose run even if disposing the designer components throws.
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
