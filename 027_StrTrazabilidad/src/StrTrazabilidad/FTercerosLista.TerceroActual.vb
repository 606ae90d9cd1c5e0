' Menu handlers for the parties list form. Each handler reads the current party from
' TerceroActual, and on the centres tab also its centre and type. It builds SQL text by
' concatenation, quoting values with PonComillas or by doubling single quotes, and shows the
' results in an SW.FGrDatos list or a master screen. Promotions and article-definition copying
' prompt step by step with InputBox, insert rows one at a time and count the successes. Every
' handler catches its own errors and shows them with SW.Util.MostrarError instead of passing them
' up.
Imports StrTrazabilidad.StrT.Datos
Imports StrTrazabilidad.StrT.Formatos
Imports StrTrazabilidad.StrT.Utiles

Imports CalriRia
Imports StrTrazabilidad.StrT.Contabilidad
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.LookUpEdit
Imports StrTrazabilidad.StrT.Longitarior

Namespace StrTrazabilidad
Partial Friend Class FTercerosLista
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Grabación de promociones
	''' </summary>
	''' <param name="Index">Indica el elemento del menú que se está atendiendo 0=DESPLEGAR promociones 1=AGREGAR promo,</param>
	Private Function GrabarPromocion(ByRef Index As Integer) As Boolean
		Dim mResultado As Boolean
		Try
			Dim mSql As String
			Dim mFechaInicio As Date
			Dim mFechaFinal As Date
			Dim mDescuento As Double
			Dim mDescripcion As String
			Dim mF As SW.FGrDatos
			Dim mTercero As String
			Dim mListaTer As String
			Dim mCodCentro As String
			Dim mTipoTercero As String
			Dim mRegs As Integer


			' Index 0 only lists existing promotions and Index 1 runs the creation dialogue; any
			' other value does nothing.
			If Index = 0 Then
				mCodCentro = ""
				mTipoTercero = ""
				' TerceroActual is handed mCodCentro and mTipoTercero already emptied, and
				' whatever they hold after the call is what the centres-tab filter below uses.
				mSql = "SELECT * FROM TB_TERC_PROMOCION " _
					& "WHERE COD_TERCERO=" & Sesion.Db.SQL.PonComillas(TerceroActual(mCodCentro, mTipoTercero, ""))

				' On the centres tab, rows stored for every centre or type ('*') show next to
				' exact matches, so promotions created below, which always use '*', stay visible
				' there.
				If TabC.SelectedIndex = CInt(Tabs.Centros) Then
					mSql = mSql & " AND (COD_CENTRO=" & Sesion.Db.SQL.PonComillas(mCodCentro) & " OR COD_CENTRO='*') "
					mSql = mSql & " AND (TIPO_TERCERO=" & Sesion.Db.SQL.PonComillas(mTipoTercero) & " OR TIPO_TERCERO='*') "
				End If
				' Newest promotions first, by creation date.
				mSql = mSql & " ORDER BY FECHA_ALTA DESC"
				mF = New SW.FGrDatos
				mF.MostrarLista(Sesion.Db, mSql, "Promociones", False, True, True, False, False, Nothing)

			ElseIf Index = 1 Then
				' The start date defaults to the current date in short-date format; anything
				' IsDate rejects, including a blank answer from a cancelled box, ends the flow
				' with a message.
				mSql = InputBox("Fecha inicial", "", Format(ST.Core.DimeFecha(False), "d"))

				If IsDate(mSql) = False Then
					MsgBox("Fecha incorrecta")

				Else
					mFechaInicio = CDate(mSql)
					' The end date has no default, so a blank answer is rejected as an invalid
					' date.
					mSql = InputBox("Fecha final", "", "")

					If IsDate(mSql) = False Then
						MsgBox("Fecha incorrecta")
					Else
						mFechaFinal = CDate(mSql)

						' A discount of zero is the cancel signal, so a zero-percent promotion
						' cannot be created here.
						mDescuento = StrExtensiones.Extensiones.A_Double(InputBox("Descuento promoción", "", ""))
						If mDescuento = 0 Then
							MsgBox("Cancelado")

						Else
							mDescripcion = InputBox("Descripción de la promoción " & CStr(mDescuento), "", "")
							' The session user is appended, e.g. a description "Verano" is stored
							' as "Verano - " followed by ST.Usuario.
							mDescripcion = mDescripcion & " - " & ST.Usuario
							mTercero = InputBox("Nombre para filtrar clientes:", "", "")

							mSql = "SELECT COD_TERCERO,NOMBRE FROM " & ST.Core.Empresa.TablaTerceros

							' A blank filter lists every party; single quotes in the text are
							' doubled so the LIKE literal stays intact.
							If Not mTercero = "" Then mSql = mSql & " WHERE NOMBRE LIKE '%" & Replace(mTercero, "'", "''") & "%'"
							mSql = mSql & " ORDER BY COD_TERCERO"

							' The picker returns the chosen codes as one ';'-separated string,
							' empty when nothing is chosen.
							mListaTer = Sesion.Db.WPantalla_SeleccionarDatos(mSql, "Seleccione clientes a aplicar la promoción", "")
							If mListaTer <> "" Then
								mRegs = 0
								' The loop ends only when VCad has taken every code off mListaTer,
								' one per pass.
								While Not mListaTer = ""
									mTercero = SL.Datos.VCad(mListaTer, ";")

									' The new row is passed to NuevoRegistro as tab-separated
									' pairs of column name and SQL literal.
									mSql = "COD_TERCERO" & vbTab & Sesion.Db.SQL.PonComillas(mTercero)
									' Type and centre are stored as '*' so the promotion matches
									' every centre and type of that party.
									mSql = mSql & vbTab & "TIPO_TERCERO" & vbTab & "'*'"
									mSql = mSql & vbTab & "COD_CENTRO" & vbTab & "'*'"
									mSql = mSql & vbTab & "FECHA_ALTA" & vbTab & Sesion.Db.SQL.A_Fecha(ST.Core.DimeFecha(False), True)
									mSql = mSql & vbTab & "FECHA_INICIO" & vbTab & Sesion.Db.SQL.A_Fecha(mFechaInicio, False)
									mSql = mSql & vbTab & "FECHA_FINAL" & vbTab & Sesion.Db.SQL.A_Fecha(mFechaFinal, False)
									mSql = mSql & vbTab & "DESCUENTO" & vbTab & Sesion.Db.SQL.A_Numero(mDescuento)
									mSql = mSql & vbTab & "DESCRIPCION" & vbTab & Sesion.Db.SQL.PonComillas(mDescripcion)

									' Only inserts reported as successful are counted; with three
									' parties chosen and one failing, the message reads "2
									' REGISTROS CREADOS".
									If Sesion.Db.NuevoRegistro("TB_TERC_PROMOCION", mSql, False, "") Then
										mRegs = mRegs + 1

									End If
								End While
								MsgBox(CStr(mRegs) & " REGISTROS CREADOS")
							Else
								MsgBox("Cancelado")
							End If
						End If
					End If
				End If
			End If


		Catch ex As Exception
			SW.Util.MostrarError(ex, "")

		End Try

		Return mResultado
	End Function
	Private Sub PromocionesMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PromocionesMenu.Click
		GrabarPromocion(0)
	End Sub
	Private Sub ActualArticulosMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActualArticulosMenu.Click
		DefinicionArticulosTercero(0)
	End Sub
	''' <summary>
	''' Index 0 opens the per-party article master; any other value opens the per-centre article
	''' master.
	''' </summary>
	Private Function DefinicionArticulosTercero(Index As Integer) As Boolean
		Dim mResultado As Boolean

		Try
			Dim mWhere As String
			Dim mTercero As String
			Dim mCentro As String
			Dim mTipoTercero As String
			mWhere = ""
			mCentro = ""
			mTipoTercero = ""
			' TerceroActual also fills mCentro, which only the per-centre branch uses.
			mTercero = TerceroActual(mCentro, mTipoTercero, "")

			If Index = 0 Then
				' With no current party the filter stays empty and the master opens unfiltered.
				If mTercero <> "" Then mWhere = "COD_TERCERO=" & Sesion.Db.SQL.PonComillas(mTercero)
				ST.Core.Empresa.ArticulosTercero.WinPantallaMaestro(ParentForm, mWhere)

			Else
				If mTercero <> "" Then
					mWhere = "COD_TERCERO=" & Sesion.Db.SQL.PonComillas(mTercero)
					' The centre narrows the filter only when TerceroActual reported one.
					If mCentro <> "" Then mWhere = mWhere & " AND COD_CENTRO=" & mCentro.SQL_EntreComillas("'")
				Else
					mWhere = ""
				End If

				ST.Core.Empresa.ArticulosCentro.WinPantallaMaestro(ParentForm, mWhere)
			End If


		Catch ex As Exception
			SW.Util.MostrarError(ex, "")

		End Try

		Return mResultado
	End Function
	Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticulosPorCentrosMenu.Click
		DefinicionArticulosTercero(1)
	End Sub
	Private Sub ExportarArticulosMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportarArticulosMenu.Click
		ExportarArticulosTercero()
	End Sub
	''' <summary>
	''' Copies the current party's article descriptions to one or more destination parties and
	''' reports the total rows created.
	''' </summary>
	Private Function ExportarArticulosTercero() As Boolean
		Dim mResultado As Boolean

		Try
			Dim mSql As String
			Dim mTercero As String
			Dim mTerceroDestino As String
			Dim mNombreTercero As String
			Dim mCentro As String
			Dim mTipoTercero As String
			Dim mRegs As Integer
			Dim mCopiarEstados As Boolean
			mCentro = ""
			mTipoTercero = ""
			mSql = ""

			mTercero = TerceroActual(mCentro, mTipoTercero, "")
			mTerceroDestino = InputBox("Tercero que recibirá las definiciones de artículos")
			If Not mTerceroDestino = "" Then
				' A typed value that resolves to a name is used directly as the destination code;
				' otherwise it becomes search text matched against both code and name.
				mNombreTercero = ST.Core.Empresa.Terceros.DimeNombre(mTerceroDestino)

				If mNombreTercero = "" Then
					mSql = "SELECT COD_TERCERO,NOMBRE " _
					& "FROM " & ST.Core.Empresa.TablaTerceros & " " _
					& "WHERE COD_TERCERO LIKE '%" & Replace(mTerceroDestino, "'", "''") & "%' OR NOMBRE LIKE '%" & Replace(mTerceroDestino, "'", "''") & "%' " _
					& "ORDER BY COD_TERCERO"
					' The chosen destinations come back ','-separated, the separator the loop
					' below splits on.
					mTerceroDestino = Sesion.Db.WPantalla_SeleccionarDatos(mSql, "Seleccione terceros destino", "")

				Else
					mTerceroDestino = mTerceroDestino
				End If

				If mTerceroDestino <> "" Then
					' Answering Yes makes each copied article first delete the destination's row
					' for the same article.
					If MsgBox("¿Desea reemplazar los datos existentes en caso de que existan coincidencias de códigos?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then mCopiarEstados = True
					While Not mTerceroDestino = ""
						mNombreTercero = SL.Datos.VCad(mTerceroDestino, ",")

						mRegs = mRegs + ExportarDescripcionesArticulos(mTercero, mNombreTercero, mCopiarEstados)
					End While
				End If

				' Also shown when the picker is cancelled, then reporting 0.
				MsgBox(CStr(mRegs) & " registros generados")
			Else
				SW.Util.DarMensaje("Cancelado")
			End If


		Catch ex As Exception
			SW.Util.MostrarError(ex, "")

		End Try

		Return mResultado
	End Function
	''' <summary>
	''' Returns the number of rows created: 0 when the source party has no rows, and also 0 after an
	''' error, since Exit Function leaves the Integer default.
	''' </summary>
	Private Function ExportarDescripcionesArticulos(ByRef TercOrigen As String, ByRef TercDestino As String, ByRef ReemplazarDatosExistentes As Boolean) As Integer
		Dim mSql As String
		Dim mDT As DataTable
		Dim mRegs As Integer
		Dim mCampos(0) As String
		Dim mDR As DataRow
		Dim mCodTercero As String
		Dim mCodArticulo As String
		Dim mNumCols As Integer
		Dim mValores() As Object
		Dim n As Integer
		Try

			mSql = "SELECT * FROM TB_DESCRIP_ARTICULOS WHERE COD_TERCERO='" & Replace(TercOrigen, "'", "''") & "'"
			mDT = Sesion.Db.DataTable(mSql, Nothing, "Table", False)
			If mDT Is Nothing OrElse mDT.Rows.Count = 0 Then
			Else
				mNumCols = mDT.Columns.Count
				ReDim mCampos(mNumCols - 1)
				'Excluir los campos que no se deben poner
				For n = 0 To mNumCols - 1
					' A blanked name marks an audit column (cancellation, creation or modification
					' date or user) to be left out; names are compared exactly as ArticulosTercero
					' reports them.
					mCampos(n) = mDT.Columns(CInt(n)).ColumnName
					If mCampos(n) = ST.Core.Empresa.ArticulosTercero.CampoFechaAnulacion(False) Then
						mCampos(n) = ""
					ElseIf mCampos(n) = ST.Core.Empresa.ArticulosTercero.CampoFechaCrea(False) Then
						mCampos(n) = ""
					ElseIf mCampos(n) = ST.Core.Empresa.ArticulosTercero.CampoFechaModifica(False) Then
						mCampos(n) = ""
					ElseIf mCampos(n) = ST.Core.Empresa.ArticulosTercero.CampoUsuarioAnulacion(False) Then
						mCampos(n) = ""
					ElseIf mCampos(n) = ST.Core.Empresa.ArticulosTercero.CampoUsuarioCrea(False) Then
						mCampos(n) = ""
					ElseIf mCampos(n) = ST.Core.Empresa.ArticulosTercero.CampoUsuarioModifica(False) Then
						mCampos(n) = ""
					End If
				Next
				For Each mDR In mDT.Rows
					mCodTercero = mDR("COD_TERCERO").ToString
					mCodArticulo = mDR("COD_ARTICULO").ToString
					' Deleting the destination row first lets Nuevo insert it without meeting an
					' existing key.
					If ReemplazarDatosExistentes Then
						mSql = "COD_TERCERO='" & Replace(TercDestino, "'", "''") & "' AND COD_ARTICULO='" & Replace(mCodArticulo, "'", "''") & "'"
						ST.Core.Empresa.ArticulosTercero.Borrar_C(mSql)
					End If
					' A fresh array for each row keeps skipped columns at Nothing instead of
					' carrying the previous row's values.
					ReDim mValores(mNumCols - 1)
					For n = 0 To mNumCols - 1
						' The party-code column, matched case-insensitively, takes the destination
						' code; other kept columns are copied, with DBNull turned into Nothing.
						If mCampos(n).ToUpper = "COD_TERCERO" Then
							mValores(n) = TercDestino
						Else
							If Not mCampos(n) = "" Then
								If IsDBNull(mDR(mCampos(n))) Then
									mValores(n) = Nothing
								Else
									mValores(n) = mDR(mCampos(n))
								End If
							End If
						End If
					Next
					' A Nothing result is reported as an already existing article, and copying
					' goes on with the next row.
					If ST.Core.Empresa.ArticulosTercero.Nuevo(mCampos, mValores, Nothing) IsNot Nothing Then
						mRegs = mRegs + 1
					Else
						SW.Util.DarMensaje("Ya existía " & TercDestino & "-" & mCodArticulo)
					End If

				Next
			End If



			Return mRegs
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
			Exit Function
		End Try
	End Function
	Private Sub ActualDtoPorArticuloMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActualDtoPorArticuloMenu.Click
		Try
			Dim mSql As String
			Dim mCodCentro As String
			Dim mCodTipoTercero As String
			Dim mF As SW.FGrDatos

			mCodCentro = ""
			mCodTipoTercero = ""

			mSql = "SELECT * FROM TB_TERC_DTO " _
				& " WHERE COD_TERCERO=" & Sesion.Db.SQL.PonComillas(TerceroActual("", "", ""))

			' On the parties tab the centre is '*' and the type is the party's COD_TIPO_DEFECTO;
			' the centres tab sets neither, so the warning below appears there.
			If TabC.SelectedIndex = CInt(Tabs.Terceros) Then
				mCodCentro = "*"
				mCodTipoTercero = Sesion.Db.DimeValorCampo("SELECT COD_TIPO_DEFECTO FROM " & ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & Sesion.Db.SQL.PonComillas(TerceroActual("", "", "")))

			ElseIf TabC.SelectedIndex = CInt(Tabs.Centros) Then

			End If
			' The two values only decide whether the list opens; the query filters by party alone.
			If mCodTipoTercero = "" Or mCodCentro = "" Then
				MsgBox("Debe indicar el tipo de tercero y centro")

			Else
				mSql = mSql & " ORDER BY COD_ARTICULO"
				mF = New SW.FGrDatos
				mF.MostrarLista(Sesion.Db, mSql, "Descuentos", False, False, False, False, False, Nothing)
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub ActualDtoMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActualDtoMenu.Click
		Try
			Dim mSql As String
			Dim mCodCentro As String
			Dim mCodTipoTercero As String
			Dim mTercero As String
			Dim mF As SW.FGrDatos

			mCodCentro = ""
			mCodTipoTercero = ""

			' On the centres tab, the centre and type written by TerceroActual are the ones used
			' in the filter.
			mTercero = TerceroActual(mCodCentro, mCodTipoTercero, "")
			mSql = "SELECT D.COD_TERCERO,T.NOMBRE,D.COD_CENTRO,D.TIPO_TERCERO,D.COD_ARTICULO,A.NOMBRE,D.FAMILIA,D.PORC_DTO_LINEA "
			mSql = mSql & "FROM TB_TERC_DTO AS D," & ST.Core.Empresa.TablaTerceros & " AS T,ARTICULOS AS A"
			mSql = mSql & " WHERE T.COD_TERCERO=D.COD_TERCERO AND A.COD_ARTICULO=D.COD_ARTICULO "
			mSql = mSql & "AND D.COD_TERCERO=" & Sesion.Db.SQL.PonComillas(mTercero)

			' For example, a party whose default type is 'C' gets D.COD_CENTRO='*' AND
			' D.TIPO_TERCERO='C' added below.
			If TabC.SelectedIndex = CInt(Tabs.Terceros) Then
				mCodCentro = "*"
				mCodTipoTercero = Sesion.Db.DimeValorCampo("SELECT COD_TIPO_DEFECTO FROM " & ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & Sesion.Db.SQL.PonComillas(mTercero))

			ElseIf TabC.SelectedIndex = CInt(Tabs.Centros) Then

			Else
				' Tabs other than parties and centres leave without a message.
				Return

			End If
			If mCodTipoTercero = "" Or mCodCentro = "" Then
				MsgBox("Debe indicar el tipo de tercero y centro")

			Else
				' Both values have their quotes doubled before being placed in the WHERE clause.
				mSql = mSql & " AND D.COD_CENTRO='" & Replace(mCodCentro, "'", "''") & "' AND D.TIPO_TERCERO='" & Replace(mCodTipoTercero, "'", "''") & "'"
				mSql = mSql & " ORDER BY D.COD_ARTICULO"
				mF = New SW.FGrDatos
				mF.MostrarLista(Sesion.Db, mSql, "Descuentos", False, False, False, False, False, Nothing)
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub ActualCreditoMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActualCreditoMenu.Click, Fly_VLCredito.Click
		Try
			Dim mSql As String
			Dim mF As SW.FGrDatos

			' Credit rows are restricted to the current company's code as well as the party.
			mSql = "SELECT * FROM TB_CREDITOS WHERE EMPRESA='" & Replace(ST.Core.Sistema.Empresa.Codigo, "'", "''") & "' AND COD_TERCERO=" & Sesion.Db.SQL.PonComillas(TerceroActual("", "", ""))

			mF = New SW.FGrDatos
			mF.MostrarLista(Sesion.Db, mSql, "CREDITO Y CAUCIÓN", False, False, False, False, False, Nothing)
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub ActualRiegoMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActualRiegoMenu.Click, _
		VentasRiesgoMenuItem.Click
		Try
			Dim mTercero As String
			With ST.Core.Empresa.Clientes
				mTercero = TerceroActual("", "", "")
				.ComprobarRiesgoCliente(mTercero, True, 0, 0, False)

			End With
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub CerrarPantallaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CerrarPantallaToolStripMenuItem.Click
		Me.Close()
	End Sub
	Private Sub ImprimirListaActualMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirListaActualMenu.Click, _
		TSB_ImprimirLista.ButtonClick, _
		ImprimirListaActualToolStripMenuItem.Click
		Try
			' The current tab picks the grid and the print title; any other tab prints nothing.
			Select Case TabC.SelectedIndex
				Case CInt(Tabs.Terceros)
					_StrGridTerceros.ImprimirIndicandoColumnas("TERCEROS", "", "", Nothing)
				Case CInt(Tabs.Centros)
					_StrGridCentros.ImprimirIndicandoColumnas("CENTROS", "", "", Nothing)
				Case CInt(Tabs.Contactos)
					_StrGridContactos.ImprimirIndicandoColumnas("CONTACTOS", "", "", Nothing)
			End Select

		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub ImprimirListadoStrInformesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimirListadoStrInformesToolStripMenuItem.Click, _
	ImprimirListadoStrInformesToolStripMenuItem1.Click
		Try
			Dim mTipoInforme As String
			mTipoInforme = ""
			' Each tab maps to a report type code; other tabs pass an empty type, along with the
			' filter from DimeFiltro.
			Select Case TabC.SelectedIndex
				Case CInt(Tabs.Terceros)
					mTipoInforme = "LT"
				Case CInt(Tabs.Centros)
					mTipoInforme = "LC"
				Case CInt(Tabs.Contactos)
					mTipoInforme = "LN"
			End Select
			ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme(mTipoInforme, DimeFiltro(False), Nothing)
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub ActualDatosLiqMatanza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualDatosLiqMatanza.Click

		StrT.Datos.Terceros.MostrarDatosMatanza(TerceroActual("", "", ""))

	End Sub
	Private Sub ListaUltimaSqlMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListaUltimaSqlMenu.Click
		Try
			' Only administrators can see the SQL text kept in _UltimaSql.
			If ST.Core.Sistema.EsAdministrador(False, "") Then
				SW.Util.StrInputBox("Ultima SQL", _UltimaSql, False, False, "", False, True, False, False)
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	''' <summary>
	''' Accepts a grid selection only when its first column, compared in upper case, is one of the
	''' code aliases, and renames that column to Cod_Tercero so callers find the code under one
	''' name; no selection passes Nothing through, and an error also gives Nothing.
	''' </summary>
	Private Function SeleccionTerceros() As DataTable
		Try
			Dim mDT As DataTable
			mDT = _StrGridTerceros.Seleccion()
			If mDT IsNot Nothing Then
				Select Case mDT.Columns(0).ColumnName.ToUpper
					Case "COD_TERCERO", "CÓDIGO", "CODIGO", "CODTERCERO", "COD", "ID"
						mDT.Columns(0).ColumnName = "Cod_Tercero"
						Return mDT
					Case Else
						MsgBox("La primera columna debería ser el código del tercero")
						Return Nothing
				End Select
			Else
				Return mDT
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Same rule as SeleccionTerceros applied to the centres grid, so its selection must also start
	''' with the party code.
	''' </summary>
	Private Function SeleccionCentros() As DataTable
		Try
			Dim mDT As DataTable

			mDT = _StrGridCentros.Seleccion()
			If mDT IsNot Nothing Then
				Select Case mDT.Columns(0).ColumnName.ToUpper
					Case "COD_TERCERO", "CÓDIGO", "CODIGO", "CODTERCERO", "COD", "ID"
						mDT.Columns(0).ColumnName = "Cod_Tercero"
						Return mDT
					Case Else
						MsgBox("La primera columna debería ser el código del tercero")
						Return Nothing
				End Select
			Else
				Return mDT
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
			Return Nothing
		End Try
	End Function
	''' <summary>
	''' Same rule applied to the contacts grid.
	''' </summary>
	Private Function SeleccionContactos() As DataTable
		Try
			Dim mDT As DataTable
			mDT = _StrGridContactos.Seleccion()
			If mDT IsNot Nothing Then
				Select Case mDT.Columns(0).ColumnName.ToUpper
					Case "COD_TERCERO", "CÓDIGO", "CODIGO", "CODTERCERO", "COD", "ID"
						mDT.Columns(0).ColumnName = "Cod_Tercero"
						Return mDT
					Case Else
						MsgBox("La primera columna debería ser el código del tercero")
						Return Nothing
				End Select
			Else
				Return mDT
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
			Return Nothing
		End Try
	End Function
End Class
End Namespace
