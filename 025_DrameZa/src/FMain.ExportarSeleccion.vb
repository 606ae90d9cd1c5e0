' Handles part of a report designer form: selecting objects in the current section by a dragged
' rectangle, bulk-editing the selected objects in the database, copying a report's rows between
' databases, exporting and importing report definitions as XML, and painting the rulers. The
' pieces share form state: `Infor` (the open report), `_SeccionActual`, `_haySeleccion`,
' `_IndiceUltimoObjeto` and the `_db` connection. `SeleccionaObjetos` sets each object's
' `Seleccionado` flag and `_haySeleccion`. `SelCambiarValor` reads those flags to decide which
' rows to update, then reloads the objects and redraws, so edits must follow a selection or a
' click.
Imports SL
Imports SW
Imports DorraLor
Imports StrExtensiones

Partial Public Class FMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Hit-tests only each object's top-left corner, with Y shifted by IncYpantalla, against the
	''' rectangle. Example: a drag from (50,30) to (10,5) is normalised to X 10..50 and Y 5..30. An
	''' object with X1=20, Y1=10 and IncYpantalla=5 tests 15 on Y and is selected.
	''' </summary>
	Private Function SeleccionaObjetos(X1 As Double, Y1 As Double, X2 As Double, Y2 As Double,
									   Optional ByRef MantenerSeleccion As Boolean = False) As Integer
		Try
			' Nothing can be selected without a chosen section and a loaded report.
			If _SeccionActual <= 0 Then Exit Function
			If Infor Is Nothing Then Exit Function
			' When MantenerSeleccion is True the selection is additive: earlier flags stay and new
			' hits are added; otherwise every flag is cleared in the loop below.
			If Not MantenerSeleccion Then _haySeleccion = False

			' The old X1 is saved in aux because X1 is overwritten by Min before Max needs the
			' original value; the same applies to Y1.
			Dim aux As Double
			aux = X1
			X1 = Math.Min(X1, X2)
			X2 = Math.Max(aux, X2)
			aux = Y1
			Y1 = Math.Min(Y1, Y2)
			Y2 = Math.Max(aux, Y2)
			Dim i As Integer
			' Objects are kept per section in a 1-based collection keyed "S" plus the section
			' number.
			For i = 1 To Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count
				With Infor.ColSecciones("S" & _SeccionActual).ColObjetos(i)
					If Not MantenerSeleccion Then .Seleccionado = False
					' Both bounds are inclusive, so an object exactly on the rectangle edge is
					' selected.
					If .X1 >= X1 And .X1 <= X2 Then
						If .Y1 + .IncYpantalla >= Y1 And .Y1 + .IncYpantalla <= Y2 Then
							_haySeleccion = True
							.Seleccionado = True
						End If
					End If
				End With
			Next
			' Redraws so the selection marks appear, then refreshes the property panel for the new
			' selection.
			DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, True)
			RellenaPropiedadesSeleccion()
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Function
	''' <summary>
	''' Copies one report's rows from each ZI_ table of the source database to the destination.
	''' ZI_INFORMES is copied first and acts as a gate: if it fails, no other table is touched and
	''' the error goes to FLog if given, otherwise to a message box. Results of the later copies are
	''' not checked. Returns True only after all of them run; errors return the default False.
	''' </summary>
	Private Function TraspasarInforme(ByVal BBDD_Origen As SW.__DB, BBDD_Destino As SW.__DB, Informe As String,
									  Optional NuevoCodigoInforme As String = "",
									  Optional FLog As SW.FListaMensajes = Nothing) As Boolean
		Try
			Dim ConReemplazo As String = ""
			Dim Where As String = "INFORME=" & BBDD_Origen.SQL.PonComillas(Informe)
			Dim WhereEstilos As String = Where
			If NuevoCodigoInforme <> "" Then
				' Tab-separated triple of field name, old code and quoted new code, handed to
				' TraspasarDatos for every table so all copied rows carry the new code.
				ConReemplazo = "INFORME" & vbTab & Informe & vbTab & BBDD_Origen.SQL.PonComillas(NuevoCodigoInforme)
			Else
				' añadimos los estilos generales
				WhereEstilos &= " OR INFORME='-TODOS-'"
			End If
			' Only this result decides success; the typical failure the message names is an
			' existing report with the same code in the destination.
			If BBDD_Origen.TraspasarDatos("*", "ZI_INFORMES", Where, "ZI_INFORMES",
										  False, "INFORME", BBDD_Destino, False, False, ConReemplazo, Nothing, False, True, False) Then

				BBDD_Origen.TraspasarDatos("*", "ZI_TABLAS", Where, "ZI_TABLAS", False, "", BBDD_Destino, False,
										   False, ConReemplazo, Nothing, False, True, False)

				BBDD_Origen.TraspasarDatos("*", "ZI_ESTILOS", WhereEstilos, "ZI_ESTILOS",
										   False, "", BBDD_Destino, False, False, ConReemplazo, Nothing, False, True, False)

				BBDD_Origen.TraspasarDatos("*", "ZI_SECCIONES", Where, "ZI_SECCIONES",
										   False, "", BBDD_Destino, False, False, ConReemplazo, Nothing, False, True, False)

				BBDD_Origen.TraspasarDatos("*", "ZI_OBJETOS", Where, "ZI_OBJETOS",
										   False, "", BBDD_Destino, False, False, ConReemplazo, Nothing, False, True, False)

				BBDD_Origen.TraspasarDatos("*", "ZI_VARIABLES", Where, "ZI_VARIABLES",
										   False, "", BBDD_Destino, False, False, ConReemplazo, Nothing, False, True, False)

				BBDD_Origen.TraspasarDatos("*", "ZI_RECURSOS", Where, "ZI_RECURSOS",
										   False, "", BBDD_Destino, False, False, ConReemplazo, Nothing, False, True, False)

				Return True
			Else
				If FLog Is Nothing Then
					MsgBox("NO SE HA PODIDO COPIAR EL INFORME. COMPRUEBE QUE NO EXISTA UN INFORME CON EL MISMO NOMBRE Y QUE EXISTAN LAS TABLAS EN LA BASE DE DATOS DESTINO.")
				Else
					FLog.NuevaLinea("Error copiando el informe " & Informe)
				End If
			End If

		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Function
	Private Sub MeExportar_Click(sender As Object, e As EventArgs) Handles MeExportar.Click
		Try
			Dim db As SW.__DB = Nothing
			Dim F As New FConfiguracion
			F._Titulo = "Base de datos DESTINO:"
			If F.ShowDialog = DialogResult.OK Then
				Dim BBDD As String = F._BaseDeDatos
				If IniciarBaseDatos(db, BBDD, Nothing) Then
					If TraspasarInforme(_db, db, Infor.Informe, "", Nothing) Then
						Util.DarMensaje("OK")
					End If
					db = Nothing
				Else
					MsgBox("NO SE HA PODIDO INICIAR LA BASE DE DATOS DESTINO " & vbNewLine & BBDD)
				End If
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub MeImportar_Click(sender As Object, e As EventArgs) Handles MeImportar.Click
		Try
			' Importing writes into _db, so an active connection is required first.
			If _db.Conectar = Nothing Then
				MsgBox("No hay una base de datos activa")
				Exit Sub
			End If
			Dim db As SW.__DB = Nothing
			Dim F As New FConfiguracion
			F._Titulo = "Base de datos ORIGEN:"
			If F.ShowDialog = DialogResult.OK Then
				Dim BBDD As String = F._BaseDeDatos
				If BBDD = "" Then Exit Sub
				Dim FLog As New SW.FListaMensajes
				If IniciarBaseDatos(db, BBDD, Nothing) Then
					FLog.NuevaLinea(Format(Now, "dd/MM/yyyy HH:mm:ss") & " Conectado a origen de datos")
					' LISTA DE INFORMES PARA IMPORTAR
					Dim S As String
					' The user may pick several reports; commas are turned into semicolons so the
					' list splits on one separator.
					S = db.WPantalla_SeleccionarDatos("SELECT INFORME,NOMBRE FROM ZI_INFORMES ORDER BY INFORME", "Seleccione informe a importar", "")
					S = S.Replace(",", ";")
					If S <> "" Then
						Dim Prefijo As String = InputBox("Prefijo código:")
						Dim Sufijo As String = InputBox("Sufijo código:")
						Dim V As String() = S.Split(";"c)
						For Each Inf As String In V
							If Inf <> "" Then
								Dim nuevoCodigo As String = ""
								If Prefijo <> "" Or Sufijo <> "" Then nuevoCodigo = Prefijo & Inf & Sufijo
								FLog.NuevaLinea(Format(Now, "dd/MM/yyyy HH:mm:ss") & " Traspasando informe " & Inf)
								If TraspasarInforme(db, _db, Inf, nuevoCodigo, FLog) Then
									FLog.NuevaLinea(Format(Now, "dd/MM/yyyy HH:mm:ss") & " OK " & Inf)
								Else
									FLog.NuevaLinea(Format(Now, "dd/MM/yyyy HH:mm:ss") & " ** FALLO ** " & Inf)
								End If
							Else
								' An empty entry only shows a message; the loop goes on with the
								' remaining codes.
								Util.DarMensaje("Cancelado")
							End If
						Next

					End If
					db = Nothing
					FLog.NuevaLinea(Format(Now, "dd/MM/yyyy HH:mm:ss") & " Desconectado del origen de datos")
				Else
					FLog.NuevaLinea("NO SE HA PODIDO INICIAR LA BASE DE DATOS ORIGEN " & vbLf & BBDD)
				End If
				' The log is shown whether or not the source connected, then the configuration is
				' reread.
				FLog.ShowDialog()
				LeerConfiguracion()
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Sub
	''' <summary>
	''' Draws the cached ruler image and a red marker at X4st in the default page unit. Then, in
	''' millimetres, it marks the current object's horizontal extent relative to the scroll
	''' position. Example: X1=5 with HS1.Value=2 gives a line at 30. Paint errors are swallowed
	''' silently.
	''' </summary>
	Private Sub PictX_Paint(sender As Object, e As PaintEventArgs) Handles PictX.Paint
		Try
			e.Graphics.DrawImage(ImagenX, 0, 0)
			e.Graphics.DrawLine(Pens.Red, X4st, 0, X4st, PictX.Height)

			If _ob.DibujarObjeto Then
				e.Graphics.PageUnit = GraphicsUnit.Millimeter

				Using lapiz As New Drawing.Pen(Color.DarkGreen, 0)
				Dim x1 As Single = CSng((_ob.X1 - HS1.Value) * 10)
				Dim x2 As Single = CSng((_ob.X2 - HS1.Value) * 10)
				e.Graphics.DrawLine(lapiz, x1, 0, x1, PictX.Height)
				e.Graphics.DrawLine(lapiz, x2, 0, x2, PictX.Height)
				' The pen is switched to a nearly transparent colour (alpha 20) before its brush
				' is taken, so the band between the two lines is only faintly shaded.
				lapiz.Color = Color.FromArgb(20, 0, 0, 50)

				Using pincel As Drawing.Brush = lapiz.Brush
					e.Graphics.FillRectangle(pincel, x1, 0, x2 - x1, PictX.Height)
				End Using
				End Using
			End If
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Vertical counterpart of PictX_Paint: uses Y4st, the object's Y1/Y2 and the VS1 scroll
	''' offset, with the same scaling by 10 in millimetres.
	''' </summary>
	Private Sub PictY_Paint(sender As Object, e As PaintEventArgs) Handles PictY.Paint
		Try
			e.Graphics.DrawImage(ImagenY, 0, 0)
			e.Graphics.DrawLine(Pens.Red, 0, Y4st, PictY.Width, Y4st)

			If _ob.DibujarObjeto Then
				e.Graphics.PageUnit = GraphicsUnit.Millimeter

				Using lapiz As New Drawing.Pen(Color.DarkGreen, 0)
				Dim y1 As Single = CSng((_ob.Y1 - VS1.Value) * 10)
				Dim y2 As Single = CSng((_ob.Y2 - VS1.Value) * 10)
				e.Graphics.DrawLine(lapiz, 0, y1, PictY.Width, y1)
				e.Graphics.DrawLine(lapiz, 0, y2, PictY.Width, y2)
				lapiz.Color = Color.FromArgb(20, 0, 0, 50)

				Using pincel As Drawing.Brush = lapiz.Brush
					e.Graphics.FillRectangle(pincel, 0, y1, PictY.Width, y2 - y1)
				End Using
				End Using
			End If
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Writes the open report's rows from each ZI_ table into one DataSet, then to the given file.
	''' An empty path does nothing and returns False; True only when the file is written.
	''' </summary>
	Private Function ExportarXml(Archivo As String) As Boolean
		Try
			If Archivo <> "" Then
				Dim ds As New DataSet
				Dim CondicionInforme As String = "INFORME=" & _db.SQL.PonComillas(Infor.Informe)

				_db.DataTable("SELECT * FROM ZI_INFORMES WHERE " & CondicionInforme, ds, "ZI_INFORMES", False)
				_db.DataTable("SELECT * FROM ZI_SECCIONES WHERE " & CondicionInforme, ds, "ZI_SECCIONES", False)
				_db.DataTable("SELECT * FROM ZI_TABLAS WHERE " & CondicionInforme, ds, "ZI_TABLAS", False)
				_db.DataTable("SELECT * FROM ZI_OBJETOS WHERE " & CondicionInforme, ds, "ZI_OBJETOS", False)
				_db.DataTable("SELECT * FROM ZI_VARIABLES WHERE " & CondicionInforme, ds, "ZI_VARIABLES", False)
				_db.DataTable( _
				 "SELECT DISTINCT E.* FROM ZI_ESTILOS E,ZI_OBJETOS O WHERE E.ESTILO=O.ESTILO AND O." & CondicionInforme & " AND (E.INFORME=O.INFORME OR E.INFORME=" & _db.SQL.PonComillas("-TODOS-") & ")", ds, "ZI_ESTILOS", False)
				If _db.XML_GeneraArchivo(ds, Archivo, True, False, False) Then
					MsgBox("Se ha grabado el informe en el archivo: " & Archivo)
					Return True
				Else
					MsgBox("Error grabando el archivo " & Archivo)
				End If
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Function

	Private Sub ImportarXMLMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarXMLMenuItem.Click
		Try
			' The import fills Informe with the code of the imported report, which is then opened
			' in the designer.
			Dim control As New ControlImpresion(_db)
			Dim Informe As String = ""
			If control.ImportarArchivoXml("", Informe) Then
				MsgBox("Se abrirá el informe importado: " & Informe)
				If InformeAbrir(Infor, Informe, "") = True Then
				End If
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub ExportarXMLActualMenuItem_Click(sender As Object, e As EventArgs) _
	 Handles ExportarXMLActualMenuItem.Click
		Try
			' With no report open, the user picks one or more reports; the chosen codes come back
			' semicolon-separated in Configuracion.Formato. Each report is opened, exported to its
			' own file in a chosen folder, and closed again.
			If Infor Is Nothing OrElse Infor.Informe = "" Then
				Dim f As New FSeleccionaInforme(_db, FSeleccionaInforme.Acciones.Abrir, "", True, "")
				f.ShowDialog()
				Dim Carpeta As String = ""
				If f.Configuracion.Formato = "" Then
					Exit Sub
				End If
				Dim fb As New FolderBrowserDialog
				fb.Description = "Seleccione carpeta"
				fb.ShowDialog()
				Carpeta = fb.SelectedPath
				If Carpeta = "" Then
					Exit Sub
				End If
				For Each Inf As String In f.Configuracion.Formato.Split(";"c)
					If Inf.Trim <> "" Then
						' Avoids overwriting existing files: if FACT.XML_INFORME exists it tries
						' FACT1, then FACT2, and so on until a free name is found.
						Dim Archivo As String = Carpeta & "\" & Inf & ".XML_INFORME"
						Dim i As Integer = 0
						While True
							i += 1
							If IO.File.Exists(Archivo) Then
								Archivo = Carpeta & "\" & Inf & i & ".XML_INFORME"
							Else
								Exit While
							End If
						End While
						' Opening replaces Infor, which ExportarXml reads, so the open must come
						' before the export.
						If InformeAbrir(Infor, Inf, "") = True Then
							ExportarXml(Archivo)
							InformeCerrar()
						End If
					End If
				Next
			Else
				' Cancelling the save dialog yields an empty path, which ExportarXml ignores.
				Dim Archivo As String = Util.FormGuardarArchivo("Archivo XML_INFORME", "*.XML_INFORME", "Informes XML|*.XML_INFORME")
				ExportarXml(Archivo)
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub ExportarXmlMenuItem_EnabledChanged(sender As Object, e As EventArgs) Handles ExportarXmlMenuItem.EnabledChanged
		Try
			' Keeps both export submenu items enabled exactly when their parent menu item is.
			ExportarXMLActualMenuItem.Enabled = ExportarXmlMenuItem.Enabled
			ExportarXMLTodosLosInformesMenuItem.Enabled = ExportarXmlMenuItem.Enabled
		Catch ex As Exception
		End Try
	End Sub

	Private Sub ExportarXMLTodosLosInformesMenuItem_Click(sender As Object, e As EventArgs) _
	 Handles ExportarXMLTodosLosInformesMenuItem.Click
		Try
			' Dumps the full tables, with no report filter, so every report and every style goes
			' into one file.
			Dim Archivo As String = Util.FormGuardarArchivo("Archivo XML", "*.xml", "Archivos XML|*.xml")
			If Archivo <> "" Then
				Dim ds As New DataSet

				_db.DataTable("SELECT * FROM ZI_INFORMES", ds, "ZI_INFORMES", False)
				_db.DataTable("SELECT * FROM ZI_SECCIONES", ds, "ZI_SECCIONES", False)
				_db.DataTable("SELECT * FROM ZI_TABLAS", ds, "ZI_TABLAS", False)
				_db.DataTable("SELECT * FROM ZI_OBJETOS", ds, "ZI_OBJETOS", False)
				_db.DataTable("SELECT * FROM ZI_VARIABLES", ds, "ZI_VARIABLES", False)
				_db.DataTable("SELECT * FROM ZI_ESTILOS", ds, "ZI_ESTILOS", False)
				If _db.XML_GeneraArchivo(ds, Archivo, False, False, False) Then
					MsgBox("Se ha generado el archivo correctamente" & vbNewLine & Archivo)
				Else
					MsgBox("ERROR generando el archivo " & Archivo)
				End If
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Sub

	Private Sub BInformeExcel_Click(sender As Object, e As EventArgs) Handles BInformeExcel.Click
		Try
			ImprimirInforme(True, True, "", False)
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub BObjVariables_Click(sender As Object, e As EventArgs) Handles BObjVariables.Click
		CrearObjeto("T", "{VARIABLES}")
	End Sub
	Private Sub BObjSaltoPagina_Click(sender As Object, e As EventArgs) Handles BObjSaltoPagina.Click
		CrearObjeto("T", "<SaltoPagina>")
	End Sub
	Private Sub BObjGrafico_Click(sender As Object, e As EventArgs) Handles BObjGrafico.Click
		CrearObjeto("G", "")
	End Sub
#Region "OBJETOS INFORME: selección"
	''' <summary>
	''' Devuelve el número de objetos seleccionados (S)
	''' </summary>
	Private Function NumeroObjetosSeleccionados() As Integer
		' Returns 0 when there is no selection. If the loop fails, the count reached so far is
		' returned after the error is shown.
		Dim numero As Integer = 0
		Try
			If _haySeleccion Then
				For Indice As Integer = 1 To Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count
					With Infor.ColSecciones("S" & _SeccionActual).ColObjetos(Indice)
						If .Seleccionado Then numero += 1
					End With
				Next
			End If
			Return numero
		Catch ex As Exception
			Util.MostrarError(ex, "")
			Return numero
		End Try
	End Function
	''' <summary>
	''' campo and valorSql are placed verbatim into the UPDATE, so callers must pass a column name
	''' and an already SQL-formatted value. Each selected object gets its own statement, keyed by
	''' report condition, section and OBJETO id. Only successful statements are counted in the
	''' message. Afterwards the section's objects are reread from the database so memory matches the
	''' saved rows.
	''' </summary>
	Private Function SelCambiarValor(campo As String, valorSql As String) As Boolean
		If _haySeleccion Then
			Dim num As Integer = 0
			For Indice As Integer = 1 To Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count
				With Infor.ColSecciones("S" & _SeccionActual).ColObjetos(Indice)
					If .Seleccionado Then
						Dim S As String = "UPDATE ZI_OBJETOS SET " & campo & "=" & valorSql & " WHERE " & Infor.DimeCondicionInforme("") &
						 " AND SECCION=" & _SeccionActual & " AND OBJETO=" & .Objeto
						If _db.EjecutarSql(S, False) Then
							num += 1
						End If
					End If
				End With
			Next
			Util.DarMensaje(num & " OBJETOS AFECTADOS")
			Infor.LeerDatosObjetos(False, _SeccionActual, Nothing)
			DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, False)
		Else
			' With no selection, the change applies only to the last clicked object, using its
			' OBJETO id.
			If _IndiceUltimoObjeto > 0 Then
				Dim S As String = "UPDATE ZI_OBJETOS SET " & campo & "=" & valorSql & " WHERE " & Infor.DimeCondicionInforme("") &
				 " AND SECCION=" & _SeccionActual & " AND OBJETO=" & Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto).Objeto
				' If the update fails, the objects are not reread, but the view is still redrawn.
				If _db.EjecutarSql(S, False) Then
					Infor.LeerDatosObjetos(False, _SeccionActual, Nothing)
				End If
				DibujarInforme(_SeccionActual, DibujarTodo, False)
			End If
		End If

	End Function
	''' <summary>
	''' relleno selects the fill colour column COLOR_NEG instead of COLOR. The colour is stored as
	''' its signed ARGB integer; opaque red, for example, is -65536.
	''' </summary>
	Private Function SelCambiarColor(Optional relleno As Boolean = False) As Boolean
		Try
			Dim CampoColor As String
			If relleno Then
				CampoColor = "COLOR_NEG"
			Else
				CampoColor = "COLOR"
			End If
			Dim DC As New ColorDialog
			If DC.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				SelCambiarValor(CampoColor, _db.SQL.A_Numero(DC.Color.ToArgb))
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Function
	Private Sub SelCambiarOrdenMenuItem_Click(sender As Object, e As EventArgs) _
	 Handles SelCambiarOrdenMenuItem.Click
		Try
			Dim v As String = ""
			If _IndiceUltimoObjeto > 0 Then
				' The input box is prefilled with the last clicked object's current order.
				v = Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto).Orden.ToString
			Else
				v = ""
			End If
			If Util.StrInputBox("Orden", v, True, False, "", False, False, True, False) Then
				' Non-numeric input makes CInt throw, which the handler catches. Converting back
				' with ToString ensures only a plain integer reaches the SQL.
				Dim orden As Integer = CInt(v)
				SelCambiarValor("ORDEN", orden.ToString)
			End If
		Catch ex As Exception
			Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub SelCambiarColorMenuItem_Click(sender As Object, e As EventArgs) _
	 Handles SelCambiarColorMenuItem.Click
		SelCambiarColor()
	End Sub
	Private Sub SelCambiarColorRellenoMenuItem_Click(sender As Object, e As EventArgs) _
	 Handles SelCambiarColorRellenoMenuItem.Click
		SelCambiarColor(True)
	End Sub
#End Region
End Class
