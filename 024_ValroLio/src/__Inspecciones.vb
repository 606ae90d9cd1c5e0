' Manages inspection records in the RH_Inspecciones table through the generic master base, and
' imports clock-in rows from the Advanced database into that table. Connections, the company list,
' the sync day count and the terminal list all come from the __Fichajes object given to the
' constructor. Fields track the open master list form and the open edit form. While the edit form
' is open, Nuevo and ActualizarRegistro_C take the terminal from its combo and merge Fecha and
' Hora into one value. Import runs one day at a time: it reads that day's Acc_Accesos rows,
' inserts them through Nuevo with the edit form detached, and then applies card loans to
' Productor, all inside one transaction per day.
Imports NorsaNia
Imports DorraLor
Imports JalriLix
Imports StrExtensiones
Public Class __Inspecciones
	Inherits __Maestro

#Region " Propiedades publicas "
	Public ReadOnly Property DB() As SW.__DB
		Get
			Return _Fichajes.DB
		End Get
	End Property
	Public ReadOnly Property AdvSoftDB() As SW.__DB
		Get
			Return _Fichajes.AdvSoftDB
		End Get
	End Property
	Public ReadOnly Property Empresa() As Integer
		Get
			Return _Fichajes.AdvSoftEmpresa
		End Get
	End Property
	Public ReadOnly Property EmpresasSincro() As String
		Get
			Return _Fichajes.AdvSoftEmpresasSincro
		End Get
	End Property
	Public ReadOnly Property DiasSincro() As Integer
		Get
			Return _Fichajes.AdvSoftDiasSincro
		End Get
	End Property
	Public ReadOnly Property Usuario() As String
		Get
			Return _Fichajes.Usuario
		End Get
	End Property
	''' <summary>
	''' Supplies the terminal list used by combos and by the import filter, reading connections and
	''' settings through the owning __Inspecciones passed to its constructor.
	''' </summary>
	Public Class __Terminales
		Public ReadOnly Property DB() As SW.__DB
			Get
				Return _Inspecciones.DB
			End Get
		End Property
		Public ReadOnly Property AdvSoftDB() As SW.__DB
			Get
				Return _Inspecciones.AdvSoftDB
			End Get
		End Property
		''' <summary>
		''' The comma-separated terminal list is pasted as is into SQL IN clauses here and in the
		''' import query, so an empty value makes those queries invalid.
		''' </summary>
		Public ReadOnly Property AdvTerminales() As String
			Get
				Return _Inspecciones.Fichajes.AdvSoftTerminalesInspeccion
			End Get
		End Property

		Public Sub New(Inspecciones_ As __Inspecciones)
			_Inspecciones = Inspecciones_
		End Sub
		Public Function WinRellenaCombo(Combo As DevExpress.XtraEditors.ComboBoxEdit, Optional Editable As Boolean = False, Optional ValorDefecto As String = "", Optional ColocarFilaEnBlanco As Boolean = False) As Boolean
			Dim dt As DataTable = DatosCombo(True)
			Return Comunes.ComboBoxEdit.WinComboRellenar(Combo, dt, Editable, "Descripcion", "Terminal", ValorDefecto, False, False, ColocarFilaEnBlanco)
		End Function
		''' <summary>
		''' Devuelve un datatable con los datos del combo
		''' </summary>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Function DatosCombo(Optional bMostrarTodos As Boolean = True) As DataTable
			Try
				Dim sel As String = $"SELECT CAST(Terminal as varchar) AS Terminal
      ,Descripcion
  FROM Terminal
 WHERE Terminal in ({AdvTerminales})"
				Dim dt As DataTable = AdvSoftDB.DataTable(sel, Nothing, "Table", False)
				If bMostrarTodos Then
					Dim dr As DataRow = dt.NewRow
					dr("Terminal") = AdvTerminales
					dr("Descripcion") = "Todos"
					dt.Rows.InsertAt(dr, 0)
				End If
				Return dt
			Catch ex As Exception
				' On any failure, such as an empty terminal list, the error is shown and Nothing
				' is returned, and callers pass that straight to the combo filler.
				SW.Util.MostrarError(ex, "")
				Return Nothing
			End Try
		End Function
		Private _Inspecciones As __Inspecciones
	End Class
	''' <summary>
	''' Values stored in the Origen column: the import writes Auto and the edit form writes Manual,
	''' and the import's Productor update only touches Auto rows.
	''' </summary>
	Public Class EnumOrigenes
		Inherits EnumStringType
		'
		Private Sub New(ByVal key As String)
			MyBase.New(key)
		End Sub
		Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
		Public Shared ReadOnly Manual As New EnumOrigenes("Manual")
	End Class
#End Region

#Region " Propiedades privadas "
	Private _Terminales As __Terminales
	''' <summary>
	''' Created on first use by the Log property.
	''' </summary>
	Private _log As ILogger = Nothing
	Private _Fichajes As __Fichajes
	''' <summary>
	''' Set while an edit form is open; Nuevo and ActualizarRegistro_C apply their form-based
	''' overrides only when this is not Nothing.
	''' </summary>
	Private _FEdicion As NorsaNia.FEdicion = Nothing
	''' <summary>
	''' The current master list form; it is cleared when the form closes, so the next
	''' WinForm_Maestro call builds a new one.
	''' </summary>
	Private _FrmMaestro As FrmMaestro_Inspecciones
	Public ReadOnly Property Terminales() As __Terminales
		Get
			' Created lazily once and reused for the life of this object.
			If _Terminales Is Nothing Then
				_Terminales = New __Terminales(Me)
			End If
			Return _Terminales
		End Get
	End Property
	Protected ReadOnly Property Fichajes() As __Fichajes
		Get
			Return _Fichajes
		End Get
	End Property
	Private ReadOnly Property Log() As ILogger
		Get
			' The first access also switches LoggerManager's current factory to log4net; the
			' logger is requested for the __Accesos type.
			If _log Is Nothing Then
				LoggerManager.SetCurrent(New Log4NetLoggerFactory())
				_log = LoggerManager.GetLogger(Of __Accesos)
			End If
			Return _log
		End Get
	End Property
#End Region

	Public Sub New(Fichajes_ As __Fichajes)
		' Registers RH_Inspecciones under alias "I" with IdInspeccion as key, the audit user and
		' date columns, and Observacion.
		MyBase.New(
			Fichajes_.Conexion _
		 , "RH_Inspecciones" _
		 , Crear_DD("RH_Inspecciones" _
			, "I" _
			, "IdInspeccion" _
			, "" _
			, "" _
			, "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion" _
			, "Observacion" _
			, True _
			, 50 _
		 ) _
		 , "Inspecciones" _
		)
		_Fichajes = Fichajes_

		OmitirLogCrear = False
	End Sub

	Friend Function FiltroEditar(Filtro As String) As String
		Dim sFiltro As String = Filtro
		' Joins the caller's filter and the master form's edit filter with AND; e.g. "A=1" and
		' "B=2" give "A=1 AND B=2" with a line break before AND, and either one alone passes
		' through.
		If _FrmMaestro IsNot Nothing AndAlso _FrmMaestro.FiltroEditar <> "" Then
			If sFiltro <> "" Then
				sFiltro &= vbCrLf & " AND " & _FrmMaestro.FiltroEditar
			Else
				sFiltro = _FrmMaestro.FiltroEditar
			End If
		End If
		Return Comunes.FiltroEditar(sFiltro)
	End Function
#Region " Relleno Formulario edición "
	Private Sub FEdicion_FormClosing(sender As Object, e As FormClosingEventArgs)
		' Unhooks itself and clears _FEdicion, so later Nuevo or ActualizarRegistro_C calls, such
		' as those made by the import, stop reading controls of a closed form.
		If _FEdicion IsNot Nothing Then
			Try
				RemoveHandler _FEdicion.FormClosing, AddressOf FEdicion_FormClosing
			Finally
				_FEdicion = Nothing
			End Try
		End If
	End Sub
	Public Overrides Function WinForm_EdicionRelleno(ff As NorsaNia.FEdicion) As Boolean

		Try
			' Kept so Nuevo and ActualizarRegistro_C can read the Terminal combo of this same
			' form; the closing handler clears it.
			_FEdicion = ff
			AddHandler _FEdicion.FormClosing, AddressOf FEdicion_FormClosing
			Dim ctrl As Control = Nothing
			With _FEdicion
				Dim evdebex As SL.__DB.__Info.EvdebexCampos
				' Walks the layout fields by name, ignoring case; fields without a case are left
				' as the base set them.
				For i As Integer = 0 To .StrLayout.NumeroCampos - 1
					evdebex = .StrLayout.DefinicionCampo(i)
					Select Case evdebex.campo.ToUpper
						Case "FechaServidor".ToUpper
							ctrl = .DimeControl(evdebex.campo)
							If ctrl IsNot Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.DateEdit Then
								Dim dateEdit As DevExpress.XtraEditors.DateEdit = DirectCast(ctrl, DevExpress.XtraEditors.DateEdit)
								' FechaServidor is never edited by hand, because Nuevo overwrites
								' it with Now.
								dateEdit.Properties.ReadOnly = True
							End If
						Case "Fecha".ToUpper
							ctrl = .DimeControl(evdebex.campo)
							If ctrl IsNot Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.DateEdit Then
								Dim dateEdit As DevExpress.XtraEditors.DateEdit = DirectCast(ctrl, DevExpress.XtraEditors.DateEdit)
								' Only a new record gets the current date; an existing record
								' keeps its loaded value.
								If .EsNuevo Then
									dateEdit.DateTime = Now
								End If
							End If
						Case "Hora".ToUpper
							ctrl = .DimeControl(evdebex.campo)
							If ctrl IsNot Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.DateEdit Then
								Dim dateEdit As DevExpress.XtraEditors.DateEdit = DirectCast(ctrl, DevExpress.XtraEditors.DateEdit)
								With dateEdit.Properties
									' Hora is edited as a time only; its date part is discarded on
									' save, because Nuevo and ActualizarRegistro_C rebuild it on
									' the Fecha day.
									.CalendarDateEditing = False
									.DisplayFormat.FormatString = "HH:mm"
									.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.True
									.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
								End With
								Dim mascara = dateEdit.Properties.MaskSettings.Configure(Of DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType).DateTime)(Nothing)
								mascara.MaskExpression = "HH:mm"
								mascara.SpinWithCarry = True
								If .EsNuevo Then
									dateEdit.DateTime = Now
								End If
							End If
						Case "Terminal".ToUpper
							ctrl = .DimeControl(evdebex.campo)
							If ctrl IsNot Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.ComboBoxEdit Then
								Dim cbo = DirectCast(ctrl, DevExpress.XtraEditors.ComboBoxEdit)
								' A record that already holds a terminal keeps it as the selected
								' value; otherwise the master form's edit filter is processed by
								' SL.Datos.VCad with "=" and used as the default.
								Dim cCodigoAE As String = TryCast(cbo.EditValue, String)
								If cCodigoAE = "" AndAlso _FrmMaestro IsNot Nothing Then
									cCodigoAE = _FrmMaestro.FiltroEditar
									SL.Datos.VCad(cCodigoAE, "=")
								End If
								Dim dt = Terminales.DatosCombo(False)
								Comunes.ComboBoxEdit.WinComboRellenar(cbo, dt, False, "Descripcion", "Terminal", cCodigoAE, False, False, False)
								cbo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
							End If
						Case Else
							' Nada
					End Select
				Next

				' Marks the layout unchanged so the defaults set above don't count as user edits.
				.StrLayout.MarcarNoHayCambios()
			End With
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' Campos and Valores are indexed by layout field position, so they must follow the edit form's
	''' layout field order; with no edit form open, as during import, they reach the base unchanged.
	''' </summary>
	Public Overrides Function Nuevo(Campos() As String, Valores() As Object, Optional Comprobaciones() As String = Nothing) As Object
		Dim ret = Nothing
		Dim sMensaje As String = ""
		Try


#Region " El nuevo "
			Dim bError As Boolean = True
			If _FEdicion IsNot Nothing AndAlso _FEdicion.StrLayout IsNot Nothing Then
				With _FEdicion.StrLayout
					Dim ctrl As Control = Nothing
					' Fecha defaults to today when the form gives no value.
					Dim dFecha As Date = Now.Date
					Dim dHora As Date = Nothing
					Dim iOrdenHora As Integer = -1
					Dim evdebex As SL.__DB.__Info.EvdebexCampos
					For i As Integer = 0 To .NumeroCampos - 1
						evdebex = .DefinicionCampo(i)
						Select Case evdebex.campo.ToUpper
							Case "FechaServidor".ToUpper
								Campos(i) = evdebex.campo
								' The server time is always stamped on insert, ignoring any value
								' from the form.
								Valores(i) = Now
							Case "Fecha".ToUpper
								If Valores(i) IsNot Nothing Then
									dFecha = CDate(Valores(i))
								End If
							Case "Hora".ToUpper
								If Valores(i) IsNot Nothing Then
									iOrdenHora = i
									dHora = CDate(Valores(i))
								End If
							Case "Terminal".ToUpper
								ctrl = _FEdicion.DimeControl("Terminal")
								If ctrl IsNot Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.ComboBoxEdit Then
									Dim cbo = DirectCast(ctrl, DevExpress.XtraEditors.ComboBoxEdit)
									' The selected combo item's Value, as text, is stored as the
									' terminal.
									Dim it = DirectCast(cbo.SelectedItem, Comunes.ComboBoxEdit.ComboItem)
									Campos(i) = evdebex.campo
									Valores(i) = DB.A_Texto(it.Value, "")
								End If
							Case "Origen".ToUpper
								Campos(i) = evdebex.campo
								' Rows entered through the form are always marked Manual.
								Valores(i) = EnumOrigenes.Manual.ToString()
						End Select
					Next
					'
					If iOrdenHora <> -1 Then
						' Hora keeps only hour and minute, moved onto the Fecha day: day D with
						' Hora 14:37:52 becomes D 14:37:00.
						dHora = DateAdd(DateInterval.Minute, dHora.Minute, DateAdd(DateInterval.Hour, dHora.Hour, dFecha.Date))
						Valores(iOrdenHora) = dHora
					End If
				End With
			End If
#End Region
			If bError Then
				' Returns the base result; on any exception the error is shown and Nothing is
				' returned, which the import turns into 0 and treats as a failed insert.
				ret = MyBase.Nuevo(Campos, Valores, Comprobaciones)
			Else
				Throw New Exception(sMensaje)
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
		Return ret
	End Function
	''' <summary>
	''' Handles Fecha, Hora and Terminal the same way as Nuevo, but leaves FechaServidor and Origen
	''' as they are.
	''' </summary>
	Public Overrides Function ActualizarRegistro_C(condicionUnica As String, campos() As String, valores() As Object, Optional comprobaciones() As String = Nothing, Optional ByRef instruccionSql As String = "", Optional ByVal noEjecutar As Boolean = False, Optional noComprobarPermisos As Boolean = False, Optional grabarLog As Boolean = True, Optional numMaxRegistrosUpdate As Integer = 0) As Boolean
		Dim bRet As Boolean = False
		Dim sMensaje As String = ""
		Try


			Dim bError As Boolean = True
#Region " Actualizar "
			If _FEdicion IsNot Nothing AndAlso _FEdicion.StrLayout IsNot Nothing Then
				With _FEdicion.StrLayout
					Dim ctrl As Control = Nothing
					' The stored row supplies Fecha when the form sends none, so editing only Hora
					' keeps the record's existing day.
					Dim dr As DataRow = DataRow_C(condicionUnica, False)
					Dim dFecha As Date = DB.A_Fecha(dr("Fecha"))
					Dim dHora As Date = Nothing
					Dim iOrdenHora As Integer = -1
					Dim evdebex As SL.__DB.__Info.EvdebexCampos
					For i As Integer = 0 To .NumeroCampos - 1
						evdebex = .DefinicionCampo(i)
						Select Case evdebex.campo.ToUpper
							Case "Fecha".ToUpper
								If valores(i) IsNot Nothing Then
									dFecha = CDate(valores(i))
								End If
							Case "Hora".ToUpper
								If valores(i) IsNot Nothing Then
									iOrdenHora = i
									dHora = CDate(valores(i))
								End If
							Case "Terminal".ToUpper
								ctrl = _FEdicion.DimeControl("Terminal")
								If ctrl IsNot Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.ComboBoxEdit Then
									Dim cbo = DirectCast(ctrl, DevExpress.XtraEditors.ComboBoxEdit)
									Dim it = DirectCast(cbo.SelectedItem, Comunes.ComboBoxEdit.ComboItem)
									campos(i) = evdebex.campo
									valores(i) = DB.A_Texto(it.Value, "")
								End If
						End Select
					Next
					'
					If iOrdenHora <> -1 Then
						' E.g. stored Fecha day D and new Hora 09:05:30 give D 09:05:00.
						dHora = DateAdd(DateInterval.Minute, dHora.Minute, DateAdd(DateInterval.Hour, dHora.Hour, dFecha.Date))
						valores(iOrdenHora) = dHora
					End If
				End With
			End If
#End Region
			If bError Then
				bRet = MyBase.ActualizarRegistro_C(condicionUnica, campos, valores, comprobaciones, instruccionSql, noEjecutar, noComprobarPermisos, grabarLog, numMaxRegistrosUpdate)
			Else
				Throw New Exception(sMensaje)
			End If
		Catch ex As Exception
			' Failures are shown to the user and the method returns False.
			SW.Util.MostrarError(ex, "")
		End Try
		Return bRet
	End Function
#End Region
	''' <summary>
	''' The default range ends yesterday and spans DiasSincro days: with DiasSincro 3, fDesde is
	''' yesterday and fHasta is three days back, so fHasta holds the earlier date and is passed
	''' first, as the start, both to PedirRangoFechas and to the import.
	''' </summary>
	Private Sub BBI_ImportarFichajes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
		Try
			Dim fDesde As Date = DateAdd(DateInterval.Day, -1, Now.Date)
			Dim fHasta As Date = DateAdd(DateInterval.Day, -1 * (DiasSincro - 1), fDesde)
			If PedirRangoFechas(fHasta, fDesde, "Intervalo de fechas de los fichajes a importar", "d", True, DevExpress.Utils.DefaultBoolean.False, DevExpress.XtraEditors.Repository.CalendarView.Default) Then
				Cursor.Current = Cursors.WaitCursor
				' A False result becomes an exception, so the success message appears only when
				' every day was imported.
				If Not ImportarFichajesAdv(fHasta, fDesde, True, "Importando fichajes de Advanced") Then Throw New Exception("Error al importar fichajes de Advanced.")
				' Refreshes the master list so the imported rows appear.
				If _FrmMaestro IsNot Nothing Then _FrmMaestro.RellenaLista(True)
				Cursor.Current = Cursors.Default

				DarMensaje("Importar fichajes", "Fichajes importados correctamente", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
			Else
				DarMensaje("Importar fichajes", "Operación cancelada", New DialogResult() {DialogResult.OK}, SystemIcons.Information)
			End If
		Catch ex As Exception
			' Restores the cursor, which the normal path resets only after a successful import.
			Cursor.Current = Cursors.Default
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub

#Region " Formulario maestro "
	''' <summary>
	''' Devuelve el filtro y una copia del DataRow asociados al formulario maestro para poder ser usados en las llamadas a los métodos DB...
	''' </summary>
	''' <param name="filtro_"></param>
	''' <param name="drFila"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Private Function DameFiltro_BaseForm(ByRef filtro_ As String, Optional ByRef drFila As DataRow = Nothing) As Boolean
		' Returns False with a message when nothing is selected; otherwise drFila gets the row of
		' the current id and filtro_ becomes "<CampoId> = <id>", e.g. "IdInspeccion = 42" when
		' CampoId is IdInspeccion.
		Dim bRet As Boolean = True
		filtro_ = ""
		If _FrmMaestro.Seleccion.Rows.Count = 0 Then
			DarMensaje(_FrmMaestro.Text, "No hay ningún registro seleccionado", New DialogResult() {DialogResult.OK}, SystemIcons.Exclamation)
			bRet = False
		Else
			Dim iId As Integer = DB.A_Integer(_FrmMaestro.FilaActual(CampoId))
			drFila = DataRow(iId)
			filtro_ &= CampoId & " = " & _FrmMaestro.FilaActual(CampoId).ToString
		End If
		Return bRet
	End Function
	Private Sub FrmMaestro_SelectionChanged()
		Try

		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub
	Private Sub FrmMaestro_FormClosing(sender As Object, e As FormClosingEventArgs)
		' Detaches both handlers and forgets the form, so a later WinForm_Maestro builds and hooks
		' a new one.
		RemoveHandler _FrmMaestro.FormClosing, AddressOf FrmMaestro_FormClosing
		RemoveHandler _FrmMaestro.SelectionChanged, AddressOf FrmMaestro_SelectionChanged
		_FrmMaestro = Nothing
	End Sub
	Default Public ReadOnly Property FrmMaestroEstaIniciado(formPadre As Form, filtro As String) As Boolean
		Get
			' A form is reused only for an unfiltered request with a live form under the same MDI
			' parent; any non-empty filter always gets a new form.
			Dim bYaEsta As Boolean = filtro = "" AndAlso _FrmMaestro IsNot Nothing AndAlso Not _FrmMaestro.IsDisposed
			If Not bYaEsta Then
				Return False
			End If
			If formPadre IsNot _FrmMaestro.MdiParent Then
				Return False
			End If
			Return True
		End Get
	End Property
	Private Function WinForm_BaseForm(Optional formPadre As Form = Nothing, Optional filtro As String = "", Optional forzarReinicio As Boolean = False) As FrmMaestro_Inspecciones
		Dim frm As FrmMaestro_Inspecciones = Nothing
		Try
			' Cargamos el formulario en su estado inicial
			If forzarReinicio OrElse Not FrmMaestroEstaIniciado(formPadre, filtro) Then
				frm = New FrmMaestro_Inspecciones(Me, filtro)
				frm.z_IdiomaParametrosSnap = IdiomaParametrosSnap
				frm.Tag = NombreMaestro
				If formPadre IsNot Nothing Then
					frm.MdiParent = formPadre
				End If
				frm.CargarFormulario(True)
				Relaciones.GenerarMenus(frm)
			Else
				' A reused form is flagged as not newly created and returned as it is.
				_FrmMaestro.FormularioRecienCreado = False
				frm = _FrmMaestro
			End If
		Catch ex As Exception
			' On failure the error is shown and Nothing is returned, which WinForm_Maestro passes
			' on.
			SW.Util.MostrarError(ex, "")
		End Try
		Return frm
	End Function
	Public Overrides Function WinForm_Maestro(Optional formPadre As Form = Nothing, Optional filtro As String = "", Optional forzarReinicio As Boolean = False) As FMaestro
		Dim frm As FrmMaestro_Inspecciones = WinForm_BaseForm(formPadre, filtro, forzarReinicio)
		If frm Is Nothing Then Return Nothing
		' A reused form already has its handlers and import button, so returning early avoids
		' adding them twice.
		If frm Is _FrmMaestro Then Return _FrmMaestro
		_FrmMaestro = frm
		AddHandler _FrmMaestro.FormClosing, AddressOf FrmMaestro_FormClosing
		AddHandler _FrmMaestro.SelectionChanged, AddressOf FrmMaestro_SelectionChanged

		' Each new master form gets its own "Importar fichajes" button on its first bar.
		Dim bbi As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Importar fichajes"}
		_FrmMaestro.Z_BarManager.Bars(0).ItemLinks.Add(bbi, True)
		AddHandler bbi.ItemClick, AddressOf BBI_ImportarFichajes_ItemClick

		Return _FrmMaestro
	End Function
	Public Overrides Function WinRellenaLista(StrGrid As XtraGridManager, Optional CodigoLista As String = "", Optional CondicionSql As String = "", Optional OrdenSql As String = "", Optional TextoFiltro_DV As String = "", Optional FiltroAdicional_DV As String = "", Optional Anulacion_DV As Anulacion = Nothing, Optional Reiniciar As Boolean = False, Optional ByRef InstruccionSql As String = "", Optional tipoGrupo As String = "", Optional grupo As String = "") As Boolean
		' Uses the same AND merge as FiltroEditar, but with the form's search filter in place of
		' the edit filter.
		Dim sCond As String = CondicionSql
		If _FrmMaestro IsNot Nothing Then
			Dim strFiltroGrid As String = _FrmMaestro.FiltroBusqueda
			If strFiltroGrid <> "" Then
				If sCond <> "" Then
					sCond &= vbCrLf & " AND " & strFiltroGrid
				Else
					sCond = strFiltroGrid
				End If
			End If
		End If
		Dim bRet As Boolean = MyBase.WinRellenaLista(StrGrid, CodigoLista, sCond, OrdenSql, TextoFiltro_DV, FiltroAdicional_DV, Anulacion_DV, Reiniciar, InstruccionSql, tipoGrupo, grupo)

		'
		FrmMaestro_SelectionChanged()
		Return bRet
	End Function
#End Region

	Public Function ImportarFichajesAdv() As Boolean
		Dim bRet As Boolean = False
		Dim fHasta = Now.Date
		' The automatic range is today plus the DiasSincro days before it, both ends included:
		' DiasSincro 3 imports four days, from three days ago through today, with no progress bar.
		Dim fDesde = DateAdd(DateInterval.Day, -1 * DiasSincro, fHasta)
		' Ahora importamos
		bRet = ImportarFichajesAdv(fDesde, fHasta, False, "Importando fichajes de Advanced")
		Return bRet
	End Function


	Public Function ImportarFichajesAdv(fDesde As Date, fHasta As Date, Optional bShowProgressBar As Boolean = False, Optional Titulo As String = "Importando fichajes de Advanced") As Boolean
		Dim bRet As Boolean = False
		'
		Dim sFunc As String = "ImportarFichajesAdvanced"
		Log.LogInfo($"{sFunc}(fDesde = {A_SQL(DB, fDesde)}, fHasta = {A_SQL(DB, fHasta)}) - Inicio")
		Dim bf As XF_BarraProgreso = Nothing
		Try

			' Days after today are rejected before anything is imported; today itself is allowed.
			If fHasta > Now.Date Then Throw New Exception($"Error. No se pueden importar marcajes posteriores al día actual.")
			' Days are counted inclusively: fDesde D and fHasta D+2 give 2 here and three loop
			' passes; if fDesde is after fHasta the count is negative, no day runs and False is
			' returned.
			Dim iIteraciones As Integer = DateDiff(DateInterval.Day, fDesde, fHasta)
			If bShowProgressBar Then
				' The bar maximum leaves room past the last step, i+1.
				bf = New XF_BarraProgreso(Titulo, "", iIteraciones + 2, 75)
				bf.Show()

			End If
			For i = 0 To iIteraciones
				If bf IsNot Nothing Then
					bf.Valor(i + 1, "NULL")
				End If
				' Each day is a separate import with its own transaction, so days before a failing
				' one stay committed; the loop stops at the first day that returns False.
				bRet = ImportarFichajesAdv(EmpresasSincro, DateAdd(DateInterval.Day, i, fDesde))
				If Not bRet Then Exit For
			Next
			If bf IsNot Nothing Then
				bf.Close()
			End If

			Log.LogInfo($"{sFunc} - Fichajes importados con éxito.")

		Catch ex As Exception
			' The bar is closed and the error logged before the exception is passed on to the
			' caller.
			bRet = False
			Log.LogError($"{sFunc} - Error", ex)
			If bf IsNot Nothing Then
				bf.Close()
			End If
			Throw ex
		End Try
		Log.LogInfo($"{sFunc}(fDesde = {A_SQL(DB, fDesde)}, fHasta = {A_SQL(DB, fHasta)}) - Fin")
		Return bRet
	End Function
	''' <summary>
	''' Imports one day's Acc_Accesos rows for the given companies and configured terminals, then
	''' reassigns Productor for loaned cards, inside one transaction on DB; the lookup itself runs
	''' on AdvSoftDB outside that transaction.
	''' </summary>
	Public Function ImportarFichajesAdv(EmpresasSincro_ As String, Fecha_ As Date) As Boolean
		Dim bRet As Boolean = False
		Dim sFunc As String = "ImportarAdv"
		Log.LogInfo($"{sFunc}(EmpresasSincro_ = {A_SQL(DB, EmpresasSincro_)}, Fecha_ = {A_SQL(DB, Fecha_)}) - Inicio")
		bRet = True
		Try
			Dim sql As String = ""
			' FechaHoraReal adds Hora's time of day to Fecha's day: the second DATEADD strips
			' Hora's day part, so Fecha D with Hora 08:15 gives D 08:15.
			sql &= "SELECT * " & vbCrLf
			' Creamos EL campo FechaHoraReal para la búsqueda y comparación
			sql &= "       ,DATEADD(day, 0, DATEDIFF(day, 0, Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, Hora), Hora) AS FechaHoraReal " & vbCrLf
			sql &= "  FROM Acc_Accesos WITH (NOLOCK) " & vbCrLf
			' EmpresasSincro_ and the terminal list are pasted as comma lists into IN clauses.
			sql &= " WHERE Empresa IN (" & EmpresasSincro_ & ")" & vbCrLf
			sql &= "   AND Fecha = " & AdvSoftDB.SQL.A_Fecha(Fecha_, False) & vbCrLf
			sql &= "   AND Terminal IN (" & Terminales.AdvTerminales & ")"
			Log.LogInfo($"{sFunc} - Consulta de Fichajes en Advanced: {vbCrLf & sql}")
			Log.LogInfo($"{sFunc} - Lanzamiento de la consulta")
			Dim dt As DataTable = AdvSoftDB.DataTable(sql, Nothing, "Table", False)
			If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
				Log.LogInfo($"{sFunc} - Se van a procesar {A_SQL(DB, dt.Rows.Count)} registros")
				Dim dr As DataRow
				' The transaction starts only when rows exist, and any later failure in this
				' method rolls it back in the Catch.
				DB.Transaccion("B")
				For Each dr In dt.Rows
					' Ponemos los valores de columnas "normalizados" (para quitar los nulos, trimedar los Str...)
					Dim Numero As Integer = DB.A_Integer(dr!Numero)
					Dim Empresa As Integer = DB.A_Integer(dr!Empresa)
					Dim Productor As String = DB.A_Texto(dr!Productor, "")
					Dim Terminal As String = DB.A_Texto(dr!Terminal, "")
					Dim TipoMov As String = DB.A_Texto(dr!TipoMov, "")
					Dim Tarjeta As String = DB.A_Texto(dr!Tarjeta, "")
					Dim FechaHoraReal As Date = CDate(dr("FechaHoraReal"))
					Dim dFecha As Date = CDate(dr!Fecha)
					Dim dHora As Date = CDate(dr!Hora)

					' Creamos el acceso en Snap
					Dim Campos() As String = { _
					  "IdAccesoAdv", "Empresa", "Productor", "Terminal", "TipoMov", "Tarjeta" _
					  , "FechaServidor", "Fecha", "Hora", "Origen", "Comentario" _
					 }
					Dim Valores() As Object = {
					Numero, Empresa, Productor, Terminal, TipoMov, Tarjeta,
					FechaHoraReal, dFecha, dHora, EnumOrigenes.Auto.ToString(), "NULL"
				 }
					' If DataRow_C finds a row for this IdAccesoAdv, the source row is skipped and
					' bRet keeps its previous value, so re-running a day adds no duplicates.
					Dim sCnd As String = "IdAccesoAdv = " & DB.A_Texto(Numero, "")
					Dim dRowIn As DataRow = DataRow_C(sCnd, False)
					If dRowIn Is Nothing Then
						' The edit form is detached during the insert so Nuevo keeps these values
						' instead of the form's terminal, server time and Manual origin; the
						' Finally block puts the form back even when Nuevo fails.
						Dim fEdicionAbierta As NorsaNia.FEdicion = _FEdicion
						_FEdicion = Nothing
						Dim IDIn As Integer
						Try
							IDIn = CInt(Nuevo(Campos, Valores))
						Finally
							_FEdicion = fEdicionAbierta
						End Try
						' Nuevo returns Nothing on failure, which CInt turns into 0, so a failed
						' insert ends the day with an exception and a rollback.
						bRet = (IDIn <> 0)
					End If

					If Not bRet Then
						Throw New Exception($"Error al procesar el fichaje de Advaced número = {DB.A_Texto(Numero, "")}.")
					End If
				Next
				Log.LogInfo($"{sFunc} - Registros procesados correctamente")
				' Actualizamos productores para aquellos colaboradores a los que se les hubiera prestado durante un día una tarjeta
				' que no estuviera asignada a ellos:
				' - Al importarlo, el productor no será el colaborador que fichó, sino quien tenía asignada la tarjeta
				' - Por tanto hay que cambiar el productor en estos casos
				Log.LogInfo($"{sFunc} - Cambio del número de productor de los fichajes importados por el de las Tarjetas prestadas")
				' For each non-voided Auto row of this day whose Productor matches the
				' EmpleadoPrestamo of a non-voided loan, Productor becomes that loan's Empleado,
				' provided the row's combined date and time falls between FechaPrestamo and
				' FechaDevolucion, or now while the loan is open; rows imported by earlier runs of
				' the same day are included.
				sql = $"UPDATE I
   SET I.Productor = P.Empleado
  FROM RH_Inspecciones I
  JOIN RH_TarjetasPrestamo P ON P.FechaAnulacion IS NULL AND P.EmpleadoPrestamo = I.Productor AND DATEADD(day, 0, DATEDIFF(day, 0, I.Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, I.Hora), I.Hora) BETWEEN P.FechaPrestamo AND COALESCE(P.FechaDevolucion, GETDATE())
 WHERE I.FechaAnulacion IS NULL
   AND I.Origen = {{Origen}}
   AND I.Fecha = {{Fecha}}"
				' CUIDADO. la hora se pasa convertida a fecha para el mismo día
				sql = Replace(sql, "{Origen}", DB.SQL.PonComillas(EnumOrigenes.Auto.ToString))
				' The doubled braces above leave literal {Origen} and {Fecha} placeholders; Origen
				' is replaced with the quoted Auto value and Fecha with this day.
				sql = Replace(sql, "{Fecha}", DB.SQL.A_Fecha(Fecha_, False))
				DB.EjecutarSql(sql, False)
				' Commits only after every row and the loan update have succeeded.
				DB.Transaccion("C")
			Else
				Log.LogInfo($"{sFunc} - No se encontraron registros.")
			End If
		Catch ex As Exception
			bRet = False
			' Rolls back the whole day, then rethrows so the multi-day loop stops.
			DB.Transaccion("R")
			Throw ex
		End Try
		Log.LogInfo($"{sFunc}(EmpresasSincro_ = {A_SQL(DB, EmpresasSincro_)}, Fecha_ = {A_SQL(DB, Fecha_)}) - Fin")
		Return bRet
	End Function

End Class
