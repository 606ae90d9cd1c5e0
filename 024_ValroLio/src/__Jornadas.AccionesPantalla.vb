' Adds the toolbar actions of the jornadas master list form and builds, reuses and tears down that
' form. WinForm_Maestro opens or reuses the form, stores it in _FrmMaestroJornadas, adds the
' toolbar buttons and hooks their click handlers. The click handlers read that shared field and
' the current selection, ask for date ranges or options, run batch operations and refresh the
' list. SelectionChanged shows or hides the row-level buttons, and FormClosing unhooks everything
' and clears the fields. WinForm_Maestro must therefore run before any handler can fire, and after
' closing the next call builds a fresh form.
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraBars
Partial Public Class __Jornadas
    Inherits NorsaNia.__Maestro
#Region "Verificar relogueo Empleados"
    ''' <summary>
    ''' Applies the per-row ModificarHorario overload to every row of the table inside one DB
    ''' transaction, so the batch succeeds or fails as a whole. It returns True only if every row
    ''' returned True.
    ''' </summary>
    Private Function ModificarHorario(ByVal Seleccion_ As DataTable, ByVal fDesde As Date, ByVal fHasta As Date) As Boolean
        Dim resultado As Boolean = True
        ' A Nothing table returns True without opening a transaction. An empty table opens one,
        ' loops zero times and ends it with "C", also returning True.
        If Seleccion_ Is Nothing Then Return resultado
        Try
            DB.Transaccion("B")
            For Each _row As DataRow In Seleccion_.Rows
                resultado = Me.ModificarHorario(_row,
                                                fDesde,
                                                fHasta)
                ' The first row that fails stops the loop, so later rows are never attempted and
                ' resultado stays False for the end of the transaction below.
                If resultado = False Then
                    Exit For
                End If
            Next
            ' The same transaction is ended with "C" after full success and with "R" after any row
            ' returned False, matching the "R" used on exceptions.
            DB.Transaccion(If(resultado, "C", "R"))
        Catch ex As Exception
            ' On an exception the transaction is ended with "R" before rethrowing, so the
            ' handler's catch shows the error and no partial batch is left open.
            DB.Transaccion("R")
            Throw ex
        End Try
        Return resultado
    End Function
    ''' <summary>
    ''' Changes the schedule of the selected jornadas. Every selected row must share the same Fecha,
    ''' be in state Previsto and be dated after today. Valid rows are copied into a detached table,
    ''' a new start/end is asked for, and the batch method applies it.
    ''' </summary>
    Private Sub BBI_ModificarHorario_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim mensaje As String = ""
        Dim caption As String = "Modificar horario"
        Dim opcionesDialog(0) As DialogResult : opcionesDialog(0) = DialogResult.OK
        Try
            ' With no form, no selection or an empty selection the click silently does nothing.
            If _FrmMaestroJornadas Is Nothing Then Exit Sub
            If _FrmMaestroJornadas.Seleccion Is Nothing Then Exit Sub
            If _FrmMaestroJornadas.Seleccion.Rows.Count < 1 Then Exit Sub
            ' A Date assigned Nothing holds the default date, which is what the first iteration
            ' tests to pick the group date.
            Dim fechaGrupo As Date = Nothing
            Dim _row As DataRow
            Dim Seleccion_ As DataTable = Nothing
            For Each Fila As DataRow In _FrmMaestroJornadas.Seleccion.Rows
                ' The grid row only supplies the id; the full row is fetched again through
                ' Me.DataRow so Estado, Empleado, Fecha and the Calendario fields come from the
                ' complete record.
                _row = Me.DataRow(DB.A_Integer(Fila(Me.CampoId)))

                Dim estado As String = DB.A_Texto(_row("Estado"), "")
                Dim empleado As String = DB.A_Texto(_row("Empleado"), "")
                Dim fichaje As Date = DB.A_Fecha(_row("Fecha"))
                ' The first row fixes fechaGrupo, and any later row with a different Fecha aborts
                ' the whole action with a warning before anything is modified.
                If fechaGrupo = Nothing Then : fechaGrupo = fichaje
                ElseIf fechaGrupo <> fichaje Then
                    mensaje = String.Format("¡Atención! No se puede modificar el horario de jornadas de fechas diferentes." & vbNewLine &
                                            "({0} <> {1})",
                                            A_SQL(DB, fechaGrupo),
                                            A_SQL(DB, fichaje))
                    Comunes.DarMensaje(caption, mensaje, opcionesDialog, SystemIcons.Warning)
                    Exit Sub
                End If
                ' Uses Or, so both tests are evaluated. With today being the 10th, a Previsto row
                ' dated the 10th is rejected and one dated the 11th is accepted. A single invalid
                ' row cancels the whole selection.
                If estado <> EnumEstados.Previsto.ToString Or fichaje <= Now.Date Then
                    mensaje = String.Format("¡Atención! No se puede modificar el horario de jornadas " & vbNewLine &
                                            "cuyo ESTADO no sea 'Previsto' o FECHA sea menor o igual al día actual." & vbNewLine &
                                            "(Estado = {0}, Fecha = {1})",
                                            A_SQL(DB, estado),
                                            A_SQL(DB, fichaje))
                    Comunes.DarMensaje(caption, mensaje, opcionesDialog, SystemIcons.Warning)
                    Exit Sub
                End If
                ' Clone copies only the schema. Adding ItemArray creates a new detached row with
                ' the same values, so the form's own rows are not altered here.
                If Seleccion_ Is Nothing Then Seleccion_ = _row.Table.Clone
                Seleccion_.Rows.Add(_row.ItemArray)
            Next
            ' The first accepted row supplies the dialog's initial times.
            _row = Seleccion_.Rows(0)
            ' When the row lacks calendar values, the defaults passed in are today at 08:30 and
            ' today at 17:45.
            Dim ds As Date = Campos.fGetValue(_row, "CalendarioDesde", New Date(Now.Year, Now.Month, Now.Day, 8, 30, 0))
            Dim hs As Date = Campos.fGetValue(_row, "CalendarioHasta", New Date(Now.Year, Now.Month, Now.Day, 17, 45, 0))
            ' ds and hs are passed to the dialog and then reused as the new range, so the values
            ' the user confirms are the ones applied.
            If Comunes.PedirRangoFechas(ds, hs, "Indique el nuevo horario", "g", True) Then
                Cursor.Current = Cursors.WaitCursor
                Dim modificado As Boolean = Me.ModificarHorario(Seleccion_, ds, hs)
                ' The list is refreshed before the failure check, so the grid reflects the
                ' database even when the batch returned False.
                _FrmMaestroJornadas.RellenaLista(True)
                If modificado = False Then Throw New Exception("Error al modificar el horario.")
                Cursor.Current = Cursors.Default
                Comunes.DarMensaje(caption, "Horario modificado con éxito.", opcionesDialog, SystemIcons.Information)
            Else
                Comunes.DarMensaje(caption, "Operación cancelada", opcionesDialog, SystemIcons.Information)
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
#Region "Rellenar Previsión"
    ''' <summary>
    ''' Fills the forecast from today to today plus DiasPrevision days, after the user confirms or
    ''' edits that range. For example, with DiasPrevision = 30 the range proposed on the 1st ends on
    ''' the 31st.
    ''' </summary>
    Private Sub BBI_RellenarPrevision_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim fDesde As Date = Date.Now.Date
            Dim fHasta As Date = fDesde.AddDays(Me.DiasPrevision)
            ' Cancelling the range dialog exits without any message, unlike the other actions in
            ' this file.
            If PedirRangoFechas(fDesde, fHasta, "Rellenar previsión", , True) = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            ' A False result throws before the list refresh, so on failure the grid is not
            ' reloaded here.
            If Me.RellenarPrevision(fDesde, fHasta, True, "Rellenando previsión", True) = False Then Throw New Exception("Error al rellenar la previsión.")
            If _FrmMaestroJornadas IsNot Nothing Then _FrmMaestroJornadas.RellenaLista(True)
            Cursor.Current = Cursors.Default
            DarMensaje("Rellenar previsión", "Previsión rellenada con éxito.")
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
#Region "Procesar marcajes"
    ''' <summary>
    ''' Runs the chosen steps of the clock-in pipeline over a date range in a fixed order: import,
    ''' then processing, then incidents, then holidays and hours bank, then rest days. Each step
    ''' shows "(n/total)" progress, and any step returning False throws and stops the remaining
    ''' ones.
    ''' </summary>
    Private Sub BBI_ProcesarMarcajes_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            ' The default range ends yesterday and spans DiasSincro days inclusive. With
            ' DiasSincro = 7 on the 15th, fHasta is the 14th and fDesde the 8th.
            Dim fHasta As Date = DateAdd(DateInterval.Day, -1, Now.Date)
            Dim fDesde As Date = DateAdd(DateInterval.Day, -1 * (Me.DiasSincro - 1), fHasta)
            If Comunes.PedirRangoFechas(fDesde, fHasta, "Elija el intervalo de fechas a procesar") = False Then
                Comunes.DarMensaje("Procesar marcajes", "Operación cancelada")
                Exit Sub
            End If
            Dim opcionesPedir() As String = {"Importar Marcajes de Advanced", "Procesar Marcajes", "Procesar Incidencias", "Procesar Vacaciones y Bolsa de horas"}
            ' All four options start preselected. The array is read back after the dialog as the
            ' list of chosen indices.
            Dim opcionesElegidas() As Integer = {0, 1, 2, 3}
            If Comunes.PedirOpcionMultipe(opcionesPedir, opcionesElegidas, "Elija las opciones a realizar: ") = False Then
                Comunes.DarMensaje("Procesar marcajes", "Operación cancelada")
                Exit Sub
            Else
                Dim laLista As List(Of Integer) = opcionesElegidas.ToList
                Dim numPasos As Integer = laLista.Count
                ' Choosing nothing is treated like cancelling.
                If numPasos = 0 Then
                    Comunes.DarMensaje("Procesar marcajes", "Operación cancelada")
                    Exit Sub
                End If
                ' The total counts one per chosen option plus the extra steps some options add.
                ' Option 0 runs two imports (+1), option 1 runs three steps (+2), and any of 1, 2
                ' or 3 adds the rest-day pass (+1). With all four chosen this gives 4+1+2+1 = 8,
                ' and with only option 2 it gives 1+1 = 2.
                If laLista.Contains(0) Then numPasos += 1
                If laLista.Contains(1) Then numPasos += 2
                If laLista.Contains(1) OrElse laLista.Contains(2) OrElse laLista.Contains(3) Then numPasos += 1
                Dim numPasoActual As Integer = 0
                Cursor.Current = Cursors.WaitCursor
                Dim mensaje As String = ""

                ' Accesos are imported before Marcajes. Both imports pass
                ' ProcesarPendientes:=False, leaving processing to the later steps in this same
                ' run.
                Dim laOpcion As Integer = 0
                If laLista.Contains(laOpcion) Then
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Importando ACCESOS de Advanced", numPasoActual, numPasos)
                    If Me.Accesos.ImportarAdv(fDesde, fHasta, True, mensaje, ProcesarPendientes:=False) = False Then Throw New Exception("Error al importar los ACCESOS de Advanced.")
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Importando MARCAJES de Advanced", numPasoActual, numPasos)
                    If Me.Marcajes.ImportarAdv(fDesde, fHasta, True, mensaje, ProcesarPendientes:=False) = False Then Throw New Exception("Error al importar los MARCAJES de Advanced.")
                End If

                laOpcion = 1
                If laLista.Contains(laOpcion) Then
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Revisando Jornadas sin Contrato", numPasoActual, numPasos)
                    ' Jornadas without contract are reviewed before the clock-ins with and without
                    ' access are processed, in this order.
                    If Me.Procesar_JornadasSinContrato(fDesde, fHasta, True, mensaje, True) = False Then Throw New Exception("Error al revisar Jornadas sin Contrato.")
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Procesando MARCAJES CON ACCESO", numPasoActual, numPasos)
                    If Me.Procesar_MarcajesConAcceso(fDesde, fHasta, "", True, mensaje, True) = False Then Throw New Exception("Error al procesar marcajes con acceso.")
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Procesando MARCAJES SIN ACCESO", numPasoActual, numPasos)
                    If Me.Procesar_MarcajesSinAcceso(fDesde, fHasta, "", True, mensaje, True) = False Then Throw New Exception("Error al procesar marcajes sin acceso.")
                End If

                laOpcion = 2
                If laLista.Contains(laOpcion) Then
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Procesando INCIDENCIAS", numPasoActual, numPasos)
                    If Me.Procesar_Incidencias(fDesde, fHasta, "", True, mensaje, True) = False Then Throw New Exception("Error al procesar incidencias.")
                End If

                laOpcion = 3
                If laLista.Contains(laOpcion) Then
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Procesando VACACIONES y BOLSA", numPasoActual, numPasos)
                    If Me.Procesar_VacacionesBolsa(fDesde, fHasta, "", True, mensaje, True) = False Then Throw New Exception("Error al procesar Vacaciones y Bolsa de horas.")
                End If

                'Descanso NO es opcional.
                If laLista.Contains(1) OrElse laLista.Contains(2) OrElse laLista.Contains(3) Then
                    numPasoActual += 1
                    mensaje = String.Format("({0}/{1}) Revisando Jornadas de Descanso", numPasoActual, numPasos)
                    If Me.Procesar_JornadasDescanso(fDesde, fHasta, True, mensaje, True) = False Then Throw New Exception("Error al revisar jornadas de descanso.")
                End If
                ' The list is refreshed only after every selected step has succeeded, because any
                ' failure jumps to the catch.
                If _FrmMaestroJornadas IsNot Nothing Then _FrmMaestroJornadas.RellenaLista(True)
                Cursor.Current = Cursors.Default : Comunes.DarMensaje("Procesar marcajes", "Procesos realizados correctamente")
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
#Region "Test Envio de mail"
    ''' <summary>
    ''' Asks for the same date range and options as the processing action but runs no step. It only
    ''' emails the chosen range and options through the Email object returned by _Fichajes(Log).
    ''' </summary>
    Private Sub BBI_EnviaMail_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim nombreSp As String = "BBI_EnviaMail_ItemClick"
        Try
            Dim fHasta As Date = DateAdd("d", -1, Now.Date)
            Dim fDesde As Date = DateAdd("d", -1 * (Me.DiasSincro - 1), fHasta)
            If Comunes.PedirRangoFechas(fDesde, fHasta, "(Test de Email) Elija el intervalo de fechas") = False Then Exit Sub
            Dim opcionesPedir() As String = {"Importar Marcajes de Advanced", "Procesar Marcajes", "Procesar Incidencias", "Procesar Vacaciones y Bolsa de horas"}
            Dim opcionesElegidas() As Integer = {0, 1, 2, 3}
            'Con Test de Mail.
            If Comunes.PedirOpcionMultipe(opcionesPedir, opcionesElegidas, "(Test de Email) Elija las opciones:") = False Then Exit Sub
            Dim laLista As List(Of Integer) = opcionesElegidas.ToList
            ' The subject carries the handler name and both dates in A_SQL format, so the test
            ' mail shows exactly which range was chosen.
            With Me._Fichajes(Log)
                Dim m As Email = Me._Fichajes(Log)
                m.Subject = String.Format("{0} - (Test de Email) Fechas elegidas: {1} al {2}", nombreSp, Comunes.A_SQL(Me.DB, fDesde), Comunes.A_SQL(Me.DB, fHasta))
                With m
                    .Body = "Opciones seleccionadas: "
                    If opcionesElegidas.Count > 0 Then
                        ' Each chosen index is looked up in opcionesPedir and appended after a
                        ' line break. When no option is chosen, the body gets "<Ninguna>" on its
                        ' own line instead.
                        For Each laOpcion As Integer In opcionesElegidas : .Body += String.Format("{0}" & opcionesPedir(laOpcion), vbNewLine)
                        Next
                    Else : .Body += String.Format("{0}<Ninguna>", vbNewLine)
                    End If
                    ' Sending happens inside the same try, so a send failure is shown through
                    ' MostrarError.
                    .Enviar(True)
                End With
            End With
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "FrmMaestroJornadas especifico"

    ''' <summary>
    ''' Recomputes which row-level buttons are visible each time the grid selection changes.
    ''' </summary>
    Private Sub FrmMaestroJornadas_SelectionChanged()
        Try
            ' All six Actual and Seleccion buttons are hidden first, so each selection change
            ' starts from the same state and shows only what applies.
            _BBI_Actual_Reprocesar.Visibility = BarItemVisibility.Never
            _BBI_Actual_MarcarDefinitivo.Visibility = BarItemVisibility.Never
            _BBI_Actual_MarcarPendiente.Visibility = BarItemVisibility.Never
            _BBI_Seleccion_Reprocesar.Visibility = BarItemVisibility.Never
            _BBI_Seleccion_MarcarDefinitivo.Visibility = BarItemVisibility.Never
            _BBI_Seleccion_MarcarPendiente.Visibility = BarItemVisibility.Never
            ' With no selection every row-level button stays hidden; otherwise Modificar horario
            ' is shown.
            If _FrmMaestroJornadas.Seleccion Is Nothing Then Exit Sub
            _BBI_ModificarHorario.Visibility = BarItemVisibility.Always
            ' A multi-row selection shows only the Seleccion buttons. A single row falls through
            ' to the Actual buttons, which depend on that row.
            If _FrmMaestroJornadas.Seleccion.Rows.Count > 1 Then
                _BBI_Seleccion_Reprocesar.Visibility = BarItemVisibility.Always
                _BBI_Seleccion_MarcarDefinitivo.Visibility = BarItemVisibility.Always
                _BBI_Seleccion_MarcarPendiente.Visibility = BarItemVisibility.Always
            Else
                If _FrmMaestroJornadas.FilaActual Is Nothing Then Exit Sub
                Dim _row As DataRow = _FrmMaestroJornadas.FilaActual
                ' For the current row, any Estado other than Definitivo shows Marcar Definitivo. A
                ' Definitivo row shows Marcar Pendiente instead, because the ElseIf branch is
                ' reached only when Estado equals Definitivo, and its test then always holds.
                ' Reprocesar is shown in both cases.
                If DB.A_Texto(_row("Estado"), "").ToUpper <> EnumEstados.Definitivo.ToString.ToUpper Then _BBI_Actual_MarcarDefinitivo.Visibility = BarItemVisibility.Always _
                Else If DB.A_Texto(_row("Estado"), "").ToUpper <> EnumEstados.Pendiente.ToString.ToUpper Then _BBI_Actual_MarcarPendiente.Visibility = BarItemVisibility.Always
                _BBI_Actual_Reprocesar.Visibility = BarItemVisibility.Always
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Unhooks the handlers that WinForm_Maestro attached to the kept buttons and to the form, then
    ''' clears those fields. Clearing _FrmMaestroJornadas makes FrmMaestroEstaIniciado return False,
    ''' so the next open builds a new form.
    ''' </summary>
    Private Sub FrmMaestroJornadas_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs)
        RemoveHandler _BBI_Actual_Reprocesar.ItemClick, AddressOf BBI_Actual_Reprocesar_ItemClick
        _BBI_Actual_Reprocesar = Nothing
        RemoveHandler _BBI_Actual_MarcarDefinitivo.ItemClick, AddressOf BBI_Actual_MarcarDefinitivo_ItemClick
        _BBI_Actual_MarcarDefinitivo = Nothing
        RemoveHandler _BBI_Seleccion_Reprocesar.ItemClick, AddressOf BBI_Seleccion_Reprocesar_ItemClick
        _BBI_Seleccion_Reprocesar = Nothing
        RemoveHandler _BBI_Seleccion_MarcarDefinitivo.ItemClick, AddressOf BBI_Seleccion_MarcarDefinitivo_ItemClick
        _BBI_Seleccion_MarcarDefinitivo = Nothing
        RemoveHandler _BBI_Actual_MarcarPendiente.ItemClick, AddressOf BBI_Actual_MarcarPendiente_ItemClick
        _BBI_Actual_MarcarPendiente = Nothing
        RemoveHandler _BBI_Seleccion_MarcarPendiente.ItemClick, AddressOf BBI_Seleccion_MarcarPendiente_ItemClick
        _BBI_Seleccion_MarcarPendiente = Nothing
        RemoveHandler _BBI_ModificarHorario.ItemClick, AddressOf BBI_ModificarHorario_ItemClick
        _BBI_ModificarHorario = Nothing
        ' The form's own events are unhooked last, so this handler cannot run again for the same
        ' form.
        RemoveHandler _FrmMaestroJornadas.FormClosing, AddressOf FrmMaestroJornadas_FormClosing
        RemoveHandler _FrmMaestroJornadas.SelectionChanged, AddressOf FrmMaestroJornadas_SelectionChanged
        _FrmMaestroJornadas = Nothing
    End Sub

    ''' <summary>
    ''' Default indexed property that says whether the stored form can be reused. Any non-empty
    ''' filtro returns False, which forces a new form. A missing or disposed form returns False, and
    ''' so does a form whose MdiParent is not the same instance as formPadre; two Nothing parents
    ''' count as a match.
    ''' </summary>
    Default Public ReadOnly Property FrmMaestroEstaIniciado(ByVal formPadre As Form, ByVal filtro As String) As Boolean
        Get
            'Si en el arbol de ventanas no hay ninguna como FrmMaestroJornadas, y FrmMaestroJornadas.MDIParent es el que nos indican.
            If (filtro <> "") OrElse _FrmMaestroJornadas Is Nothing OrElse _FrmMaestroJornadas.IsDisposed OrElse formPadre IsNot _FrmMaestroJornadas.MdiParent Then Return False
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Builds a new FrmMaestro_Jornadas when reuse is not possible or forzarReinicio is set, and
    ''' otherwise returns the stored form. It does not store a new form in _FrmMaestroJornadas;
    ''' WinForm_Maestro does that. On an error it shows the message and returns Nothing.
    ''' </summary>
    Private Function WinForm_MaestroJornadas(Optional ByVal formPadre As Form = Nothing,
            Optional ByVal filtro As String = "",
            Optional ByVal forzarReinicio As Boolean = False) As FrmMaestro_Jornadas
        Dim frm As FrmMaestro_Jornadas = Nothing
        Try
            ' A new form is loaded with CargarFormulario(True) and given its relation menus before
            ' it is returned.
            If forzarReinicio OrElse Not Me.FrmMaestroEstaIniciado(formPadre, filtro) Then
                frm = New FrmMaestro_Jornadas(Me, filtro)
                frm.z_IdiomaParametrosSnap = Me.IdiomaParametrosSnap
                frm.Tag = Me.NombreMaestro
                'Asignamos el padre.
                If formPadre IsNot Nothing Then frm.MdiParent = formPadre
                'Forzamos a que se carguen los datos.
                frm.CargarFormulario(True)
                Me.Relaciones.GenerarMenus(frm)
            Else
                ' A reused form is flagged as not freshly created, so callers can tell it apart
                ' from a new one.
                _FrmMaestroJornadas.FormularioRecienCreado = False
                frm = _FrmMaestroJornadas
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
        Return frm
    End Function
    ''' <summary>
    ''' Public entry that returns the master form. Only a newly built form gets stored in
    ''' _FrmMaestroJornadas and gets its event handlers and toolbar buttons.
    ''' </summary>
    Public Overrides Function WinForm_Maestro(Optional ByVal formPadre As Global.System.Windows.Forms.Form = Nothing,
            Optional ByVal filtro As String = "",
            Optional ByVal forzarReinicio As Boolean = False) As NorsaNia.FMaestro
        Dim frm As FrmMaestro_Jornadas = Me.WinForm_MaestroJornadas(formPadre,
                                                                    filtro,
                                                                    forzarReinicio)
        If frm Is Nothing Then Return Nothing
        ' A reused form already has its handlers and buttons.
        If frm Is _FrmMaestroJornadas Then Return frm
        ' The new form replaces the stored one before hooking, so FormClosing and SelectionChanged
        ' act on the form that raised them.
        _FrmMaestroJornadas = frm
        AddHandler _FrmMaestroJornadas.FormClosing, AddressOf FrmMaestroJornadas_FormClosing
        AddHandler _FrmMaestroJornadas.SelectionChanged, AddressOf FrmMaestroJornadas_SelectionChanged

        ' The Marcajes, Accesos, Rellenar previsión and Procesar marcajes buttons are always
        ' visible, so a local variable suffices for them. Each is added to the first bar with
        ' BeginGroup True, so separators appear between them.
        Dim BBI As DevExpress.XtraBars.BarButtonItem

        BBI = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Marcajes"}
        _FrmMaestroJornadas.Z_BarManager.Bars(0).ItemLinks.Add(BBI, True)
        AddHandler BBI.ItemClick, AddressOf BBI_Marcajes_ItemClick

        BBI = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Accesos"}
        _FrmMaestroJornadas.Z_BarManager.Bars(0).ItemLinks.Add(BBI, True)
        AddHandler BBI.ItemClick, AddressOf BBI_Accesos_ItemClick

        _BBI_ModificarHorario = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Modificar horario"}
        _FrmMaestroJornadas.Z_BarManager.Bars(0).ItemLinks.Add(_BBI_ModificarHorario, True)
        AddHandler _BBI_ModificarHorario.ItemClick, AddressOf BBI_ModificarHorario_ItemClick

        BBI = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Rellenar previsión"}
        _FrmMaestroJornadas.Z_BarManager.Bars(0).ItemLinks.Add(BBI, True)
        AddHandler BBI.ItemClick, AddressOf BBI_RellenarPrevision_ItemClick

        BBI = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Procesar marcajes"}
        _FrmMaestroJornadas.Z_BarManager.Bars(0).ItemLinks.Add(BBI, True)
        AddHandler BBI.ItemClick, AddressOf BBI_ProcesarMarcajes_ItemClick

        ' Buttons whose visibility changes are kept in fields so SelectionChanged can show or hide
        ' them and FormClosing can unhook them. The Actual ones go under Bar_BSI_Actual and the
        ' Seleccion ones under Bar_BSI_Seleccion.
        _BBI_Actual_Reprocesar = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Reprocesar"}
        _FrmMaestroJornadas.Bar_BSI_Actual.AddItem(_BBI_Actual_Reprocesar).BeginGroup = True
        ' Each row-level button starts hidden until the first SelectionChanged reveals what
        ' applies.
        _BBI_Actual_Reprocesar.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Actual_Reprocesar.ItemClick, AddressOf BBI_Actual_Reprocesar_ItemClick

        _BBI_Actual_MarcarDefinitivo = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Marcar Definitivo"}
        _FrmMaestroJornadas.Bar_BSI_Actual.AddItem(_BBI_Actual_MarcarDefinitivo).BeginGroup = True
        _BBI_Actual_MarcarDefinitivo.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Actual_MarcarDefinitivo.ItemClick, AddressOf BBI_Actual_MarcarDefinitivo_ItemClick

        _BBI_Actual_MarcarPendiente = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Marcar Pendiente"}
        _FrmMaestroJornadas.Bar_BSI_Actual.AddItem(_BBI_Actual_MarcarPendiente).BeginGroup = True
        _BBI_Actual_MarcarPendiente.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Actual_MarcarPendiente.ItemClick, AddressOf BBI_Actual_MarcarPendiente_ItemClick

        _BBI_Seleccion_Reprocesar = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Reprocesar"}
        _FrmMaestroJornadas.Bar_BSI_Seleccion.AddItem(_BBI_Seleccion_Reprocesar).BeginGroup = True
        _BBI_Seleccion_Reprocesar.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Seleccion_Reprocesar.ItemClick, AddressOf BBI_Seleccion_Reprocesar_ItemClick

        _BBI_Seleccion_MarcarDefinitivo = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Marcar Definitivo"}
        _FrmMaestroJornadas.Bar_BSI_Seleccion.AddItem(_BBI_Seleccion_MarcarDefinitivo).BeginGroup = True
        _BBI_Seleccion_MarcarDefinitivo.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Seleccion_MarcarDefinitivo.ItemClick, AddressOf BBI_Seleccion_MarcarDefinitivo_ItemClick

        _BBI_Seleccion_MarcarPendiente = New DevExpress.XtraBars.BarButtonItem With {.Caption = "Marcar Pendiente"}
        _FrmMaestroJornadas.Bar_BSI_Seleccion.AddItem(_BBI_Seleccion_MarcarPendiente).BeginGroup = True
        _BBI_Seleccion_MarcarPendiente.Visibility = BarItemVisibility.Never
        AddHandler _BBI_Seleccion_MarcarPendiente.ItemClick, AddressOf BBI_Seleccion_MarcarPendiente_ItemClick

        ' Returns the stored field, which now holds the new form with every button and handler
        ' attached.
        Return _FrmMaestroJornadas
    End Function
#End Region
End Class
