' Shows a workflow diagram inside a host control as a picture box with zoom and run-navigation
' buttons and a right-click menu for editing or running its tasks. Callers construct it with a
' workflow, a run or a record. AsignarDatosRegistroActual stores those ids, works out which run to
' show and rebuilds the controls through GeneraControlesDibujo. Painting goes through Dibujar,
' which writes a text summary and hands steps and joins to the workflow manager, using the shared
' Vista transform that mouse hit testing also uses. Hovering a step, changing run or acting from
' the menu updates the cached ids, repaints and raises events so the host can follow.
Imports DorraLor.ClXtraEditors
Imports StrExtensiones.Extensiones
Imports SL
Imports SL.Dibujo
Imports SW

''' <summary>
''' Disposing it detaches the picture box handlers and frees the context menu; the host container
''' itself stays with the caller.
''' </summary>
Public Class __WF_Dibujo
    Implements IDisposable

    ''' <summary>
    ''' Source of all data access and drawing for workflows, runs, steps and joins; set once in the
    ''' constructor.
    ''' </summary>
    Private ReadOnly _wf As WorkflowManager

    ''' <summary>
    ''' Drawing surface; Nothing until GeneraControlesDibujo first runs, so Invalidate and the zoom
    ''' methods return False before then.
    ''' </summary>
    Private _p As PictureBox

    ''' <summary>
    ''' Workflow being shown; 0 means only a white background is drawn and the context menu is
    ''' disabled.
    ''' </summary>
    Private _IdWF As Int32

    ''' <summary>
    ''' _idStep is the hovered step, _idRun the run shown (0 means design mode) and _runFinalizado
    ''' caches whether that run has ended, which blocks task execution.
    ''' </summary>
    Private _idStep As Int32
    Private _idRun As Int32
    Private _runFinalizado As Boolean

    ''' <summary>
    ''' Run-step instance of the selected step in the current run; 0 sends editing to the design
    ''' editor and blocks execution.
    ''' </summary>
    Private _idRunStep As Int32
    Private _runStepEjecutado As Boolean

    ''' <summary>
    ''' Record whose runs can be browsed; either the id or the code identifies it (see HayRegistro),
    ''' and _estado filters which of its runs are listed.
    ''' </summary>
    Private _idRegistro As Int32
    Private _codRegistro As String
    Private _estado As __WF_Run.Estados
    ''' <summary>
    ''' Lazy cache of the record's run ids ordered by start date; reset to Nothing whenever the
    ''' record data are reassigned.
    ''' </summary>
    Private _dtRuns As DataTable

    Private _vista As __Vista

    ''' <summary>
    ''' Host that owns the picture box and buttons; all of its controls are disposed when the
    ''' drawing is rebuilt.
    ''' </summary>
    Private ReadOnly _ctrContenedor As Control

#Region "Constructor"
    Public Sub New(wf_ As WorkflowManager, ctrContenedor_ As Control, idRun_ As Int32, Optional idWF_ As Integer = 0, Optional idRegistro_ As Int32 = 0, Optional codRegistro_ As String = "", Optional estado_ As __WF_Run.Estados = __WF_Run.Estados.Todos)
        ' The manager and host are stored first because AsignarDatosRegistroActual queries runs
        ' through the manager and builds controls into the host.
        _wf = wf_
        _ctrContenedor = ctrContenedor_

        'Contruimos el dibujo
        AsignarDatosRegistroActual(idWF_, idRegistro_, codRegistro_, idRun_, estado_)

        ' Reading ContextMenuStep inside OpcionesMenu also forces the lazy creation of the menu
        ' item fields it updates.
        OpcionesMenu()

    End Sub

    ''' <summary>
    ''' Asigna los datos del registro actual a visualizar en el gráfico WF
    ''' </summary>
    Public Function AsignarDatosRegistroActual(Optional idWF_ As Integer = 0, Optional idRegistro_ As Int32 = 0, Optional codRegistro_ As String = "", Optional idRun_ As Int32 = 0, Optional estado_ As __WF_Run.Estados = __WF_Run.Estados.Todos) As Boolean
        _IdWF = idWF_

        _idRegistro = idRegistro_
        _codRegistro = codRegistro_
        _estado = estado_

        ' Clearing the cache makes the next DtRuns access query again with the new record and
        ' state filter.
        _dtRuns = Nothing

        ' With no workflow given, the IdRun setter is used so the workflow id is loaded from the
        ' run, the finished flag is refreshed and IdRunAsignado is raised. Otherwise the run
        ' fields are set here: the given workflow id is kept and no event fires.
        If _IdWF = 0 And idRun_ <> 0 Then
            IdRun = idRun_
        Else
            _idStep = 0
            _idRunStep = 0
            _idRun = idRun_
            ' The finished check is skipped for run 0, leaving the flag False.
            _runFinalizado = _idRun <> 0 AndAlso _wf.WF_Run.RunFinalizado(_idRun)
            OpcionesMenu()
        End If

        ' A record without a run shows its first run by start date. If there is none, the run
        ' stays 0.
        If HayRegistro AndAlso _idRun = 0 Then
            Dim primerIdRun = DimePrimerIdRun()
            If primerIdRun <> 0 Then IdRun = primerIdRun
        End If

        ' Rebuilding also decides whether the run navigation buttons appear, so it must run after
        ' the record and run are settled.
        GeneraControlesDibujo()
        Return True
    End Function
#End Region

#Region "Propiedades"
    Private ReadOnly Property HayRegistro As Boolean
        Get
            ' A nonzero id or a nonempty code is enough; with neither, no run list is queried and
            ' no navigation is shown.
            If _idRegistro <> 0 OrElse _codRegistro <> "" Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Press point and drag flag recorded by PictWF_MouseDown when a step is selected.
    ''' </summary>
    Private _xIni As Int32
    Private _yIni As Int32
    Private _moviendo As Boolean

#Region "Identificador del step seleccionado"
    ''' <summary>
    ''' Raised after the selection changes, with the new step id.
    ''' </summary>
    Public Event StepSeleccionado(idStep As Int32)

    Public Property IdStepSeleccionado As Int32
        Get
            Return _idStep
        End Get
        Set
            ' Returning on an unchanged value keeps repeated mouse moves over the same step from
            ' re-querying, repainting and re-raising the event.
            If _idStep = Value Then Exit Property
            _idStep = Value
            ' The run-step is resolved again for the current run on every change, so edit and
            ' execute act on the instance of the newly selected step.
            _idRunStep = _wf.WF_RunSep.DimeIdRunStep(IdRun, _idStep)
            Invalidate()
            RaiseEvent StepSeleccionado(Value)
        End Set
    End Property
#End Region

#Region "Identificador de la ejecución seleccionada"
    ''' <summary>
    ''' Queried at most once per assignment; when no SQL condition can be built it stays Nothing and
    ''' is queried again on the next access.
    ''' </summary>
    Private ReadOnly Property DtRuns As DataTable
        Get
            If _dtRuns Is Nothing Then _dtRuns = DT_IdRun()
            Return _dtRuns
        End Get
    End Property

    ''' <summary>
    ''' Raised on every IdRun assignment, even when the value is unchanged.
    ''' </summary>
    Public Event IdRunAsignado(idRun As Int32)

    Public Property IdRun As Int32
        Get
            Return _idRun
        End Get
        Set
            ' Unlike IdStepSeleccionado this setter has no equality check: the selection is always
            ' reset and the workflow id is reloaded from the run row, so assigning a run also
            ' switches to that run's workflow.
            _runFinalizado = False

            _idStep = 0
            _idRunStep = 0

            _idRun = Value
            _IdWF = _wf.WF_Run.ValorCampo_s(_idRun, "IdWF")

            _runFinalizado = _wf.WF_Run.RunFinalizado(_idRun)

            OpcionesMenu()

            RaiseEvent IdRunAsignado(_idRun)
        End Set
    End Property

    ''' <summary>
    ''' Sets item visibility by mode: with no run (creation) new, arrows and delete are shown and
    ''' execute hidden; with a run the reverse, and edit is relabelled as properties. Enabled states
    ''' are recomputed on each opening by ContextMenu_Opening.
    ''' </summary>
    Private Function OpcionesMenu() As Boolean
        If _IdWF = 0 Then
            ContextMenuStep.Enabled = False
        Else
            ContextMenuStep.Enabled = True
        End If

        Dim creacion = False
        If _idRun = 0 Then
            creacion = True
        Else
            creacion = False
            _menuEditarStep.Text = "Propiedades de la tarea"
        End If
        _menuNuevoStep.Visible = creacion
        _menuEditarStep.Visible = True
        _menuEditarFlechas.Visible = creacion
        _menuBorrarStep.Visible = creacion
        _menuEjecutarStep.Visible = Not creacion

        ' Only disables here; enabling is left to ContextMenu_Opening.
        If _runFinalizado Then
            _menuEjecutarStep.Enabled = False
        End If
        Return True
    End Function
#End Region

    Public ReadOnly Property Vista As __Vista
        Get
            ' One view per instance, shared by painting, zooming and hit testing so all three use
            ' the same transform.
            If _vista Is Nothing Then _vista = New __Vista("WF", __Vista.TiposVista.Ambos, 0, 0)
            Return _vista
        End Get
    End Property

    Private Function DT_IdRun() As DataTable
        Dim condicionSql = _wf.WF_Run.DimeCondicionSqlRegistro(_idRegistro, _codRegistro, "WR")
        If condicionSql = "" Then Return Nothing

        Dim sql = "SELECT WR.IdRun FROM " & _wf.WF_Run.Tabla & " WR WHERE " & condicionSql
        Select Case _estado
            Case __WF_Run.Estados.NoIniciado
                sql &= " AND WR.FechaIni IS NULL"
            Case __WF_Run.Estados.Iniciado
                sql &= " AND WR.FechaFin IS NULL AND FechaIni IS NOT NULL"
            Case __WF_Run.Estados.Finalizado
                sql &= " AND WR.FechaFin IS NOT NULL"
        End Select

        ' Ordering by start date makes row 0 the first run and gives the first, previous, next and
        ' last buttons their sequence.
        sql &= " ORDER BY FechaIni"

        Return _wf.Db.DataTable(sql, Nothing, "Table", False)

    End Function

    Private Function DimePrimerIdRun() As Int32
        Try
            ' A missing or empty list yields 0, which callers treat as no run.
            If DtRuns Is Nothing OrElse DtRuns.Rows.Count = 0 Then Return 0

            Return DtRuns.Rows(0)("IdRun")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Botonera"
    ''' <summary>
    ''' Crea un botón en el contenedor con la imagen indicada y asigna el evento
    ''' que se dispara cuando se le hace click
    ''' </summary>
    ''' <param name="posicion">Orden en el que aparecen los botones en el contenedor</param>
    Private Function CrearBoton(posicion As Int32, claveImagen As __Imagenes.ClavesSvgStr, evento As EventHandler) As DevExpress.XtraEditors.SimpleButton
        ' Buttons are 32×32 in one row at y=2 with x = 2 + 32 × posicion, so posicion 4 lands at
        ' x=130, leaving one empty slot after the three zoom buttons.
        Dim bt As New DevExpress.XtraEditors.SimpleButton

        bt.Width = 32
        bt.Height = 32

        ' Brought to front so the button sits above the picture box that fills the container.
        _ctrContenedor.Controls.Add(bt)

        bt.Location = New Point(2 + bt.Width * posicion, 2)
        bt.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        _wf.Conexion.Imagenes.ColocarImagenSvg(bt, claveImagen, CType(2, DevExpress.XtraEditors.ImageLocation), Nothing)

        bt.Visible = True
        bt.TabStop = False
        bt.BringToFront()

        AddHandler bt.Click, evento
        Return bt
    End Function
#End Region

    ''' <summary>
    ''' Genera los controles del dibujo en _ctrContenedor
    ''' </summary>
    Public Function GeneraControlesDibujo() As Boolean
        Try
            ' After a first build the container holds these controls; they are disposed from the
            ' end because disposing a control removes it from the collection and shifts the
            ' indices.
            If _p IsNot Nothing Then
                For i = _ctrContenedor.Controls.Count - 1 To 0 Step -1
                    _ctrContenedor.Controls(i).Dispose()
                Next
            End If
            ' Clearing also runs on the first build, removing whatever the host had placed in the
            ' container.
            If _ctrContenedor.Controls.Count > 0 Then _ctrContenedor.Controls.Clear()

            _p = New PictureBox
            _ctrContenedor.Controls.Add(_p)
            _p.Dock = DockStyle.Fill
            ' Sent to back so the buttons created next stay visible over the filled drawing.
            _p.SendToBack()

            AddHandler _p.Paint, AddressOf PictWF_Paint
            AddHandler _p.MouseMove, AddressOf PictWF_MouseMove
            AddHandler _p.MouseDown, AddressOf PictWF_MouseDown

            CrearBoton(0, __Imagenes.ClavesSvgStr.CrystalImageGalleryPanoramaZoomFitHover, AddressOf TSM_ZoomTodo_Click)
            CrearBoton(1, __Imagenes.ClavesSvgStr.CrystalImageGalleryPanoramaZoomInHover, AddressOf TSM_ZoomMas_Click)
            CrearBoton(2, __Imagenes.ClavesSvgStr.CrystalImageGalleryPanoramaZoomOutHover, AddressOf TSM_ZoomMenos_Click)
            ' Navigation buttons appear only when the record has more than one run to move
            ' between.
            If HayRegistro AndAlso DtRuns.Rows.Count > 1 Then
                CrearBoton(4, __Imagenes.ClavesSvgStr.CrystalImageGalleryVCRPlaybackFirstHover, AddressOf TSM_ShowFirst_Click)
                CrearBoton(5, __Imagenes.ClavesSvgStr.CrystalImageGalleryVCRPlaybackPrevHover, AddressOf TSM_ShowPrev_Click)
                CrearBoton(6, __Imagenes.ClavesSvgStr.CrystalImageGalleryVCRPlaybackNextHover, AddressOf TSM_ShowNext_Click)
                CrearBoton(7, __Imagenes.ClavesSvgStr.CrystalImageGalleryVCRPlaybackLastHover, AddressOf TSM_ShowLast_Click)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSM_ShowFirst_Click(sender As Object, e As EventArgs)
        Try
            If DtRuns Is Nothing OrElse DtRuns.Rows.Count = 0 Then Exit Sub
            ' Assigning IdRun resets the step selection and reloads that run's workflow before the
            ' repaint.
            IdRun = DtRuns.Rows(0)("IdRun")
            Invalidate()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_ShowLast_Click(sender As Object, e As EventArgs)
        Try
            If DtRuns Is Nothing OrElse DtRuns.Rows.Count = 0 Then Exit Sub
            IdRun = DtRuns.Rows(DtRuns.Rows.Count - 1)("IdRun")
            Invalidate()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_ShowNext_Click(sender As Object, e As EventArgs)
        Try
            If DtRuns Is Nothing OrElse DtRuns.Rows.Count = 0 Then Exit Sub

            ' With no run shown, both next and previous start from the first run.
            If IdRun = 0 Then
                TSM_ShowFirst_Click(sender, e)
                Exit Sub
            End If

            ' Stops one row early so the last run has no successor: with runs 10, 20, 30 and 20
            ' shown it moves to 30, with 30 shown nothing changes. A run not in the list also
            ' leaves the view as it is.
            For f = 0 To DtRuns.Rows.Count - 2
                If CInt(DtRuns.Rows(f)("IdRun")) <> IdRun Then Continue For
                IdRun = DtRuns.Rows(f + 1)("IdRun")
                Invalidate()
                Exit For
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_ShowPrev_Click(sender As Object, e As EventArgs)
        Try
            If DtRuns Is Nothing OrElse DtRuns.Rows.Count = 0 Then Exit Sub

            If IdRun = 0 Then
                TSM_ShowFirst_Click(sender, e)
                Exit Sub
            End If

            ' Mirror of next: walks down to row 1, so the first run has no predecessor.
            For f = DtRuns.Rows.Count - 1 To 1 Step -1
                If CInt(DtRuns.Rows(f)("IdRun")) <> IdRun Then Continue For
                IdRun = DtRuns.Rows(f - 1)("IdRun")
                Invalidate()
                Exit For
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws into any Graphics given, not only the picture box's paint; without a workflow it only
    ''' clears to white.
    ''' </summary>
    Protected Friend Function Dibujar(g As Graphics) As Boolean
        Try
            Dim dib = New SL.Dibujo.__Dibujo(g, Vista, __Dibujo.Dispositivos.Pantalla)

            If _IdWF = 0 Then
                g.Clear(Color.White)
            Else
                ' The summary lists the workflow, the selected step with its automatic, entry and
                ' exit flags, the record, the run with its start and, once finished, its end and
                ' result, and the run-step, one item per line.
                Dim info As String = "IdWF=" & _IdWF & "  " & _wf.WF_Evdebex.DimeNombre(_IdWF)
                If _idStep <> 0 Then
                    If info <> "" Then info &= vbNewLine
                    info = info & "IdStep=" & _idStep
                    If _wf.WF_EvdebexStep.EsAutomatico(_idStep) Then
                        info &= " (Automático)"
                    End If
                    If _wf.WF_EvdebexStep.EsEntrada(_idStep) Then info &= " ENTRADA"
                    If _wf.WF_EvdebexStep.EsSalida(_idStep) Then info &= " SALIDA"
                End If
                If _idRegistro <> 0 Then
                    If info <> "" Then info &= vbNewLine
                    info = info & "IdRegistro=" & _idRegistro
                End If
                If _codRegistro <> "" Then
                    If info <> "" Then info &= vbNewLine
                    info = info & "CodRegistro=" & _codRegistro
                End If
                If _idRun <> 0 Then
                    If info <> "" Then info &= vbNewLine
                    info = info & "IdRun=" & _idRun
                    Dim fch = _wf.WF_Run.ValorCampo(IdRun, "FechaIni")
                    ' Dates are written only when the stored value parses as a date, so a run not
                    ' yet started or ended skips those lines.
                    If IsDate(fch) Then info = info & vbNewLine & "  ·Inicio: " & Format(CDate(fch), "G")
                    fch = _wf.WF_Run.ValorCampo(IdRun, "FechaFin")
                    If IsDate(fch) Then
                        info = info & vbNewLine & "  ·Fin:    " & Format(CDate(fch), "G")
                        info = info & vbNewLine & "  ·Resultado:  " & _wf.WF_Run.ValorCampo_s(IdRun, "Resultado")

                    End If
                End If
                If _idRunStep <> 0 Then
                    If info <> "" Then info &= vbNewLine
                    info = info & "IdRunStep=" & _idRunStep
                End If
                ' Drawn at y=35, just below the 32-pixel button row that starts at y=2.
                If info <> "" Then g.DrawString(info, dib.fuenteDefecto, Brushes.DarkBlue, New PointF(2.0F, 35.0F))

                ' Steps receive the run and the selection so they can reflect run state and
                ' highlight; joins depend only on the workflow.
                _wf.WF_EvdebexStep.Dibujar(dib, _IdWF, _idRun, IdStepSeleccionado)
                _wf.WF_EvdebexJoin.Dibujar(dib, _IdWF)
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub PictWF_Paint(sender As Object, e As PaintEventArgs)
        Try
            ' Exceptions that escape here are discarded, so a failed draw shows no message on each
            ' repaint.
            Dibujar(e.Graphics)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictWF_MouseMove(sender As Object, e As MouseEventArgs)
        Try
            ' Moves with the right button held are ignored so the selection stays on the step the
            ' popup menu was opened for.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Exit Sub
            End If

            Dim s = DimeStepEnCoordenadasScreen(e.X, e.Y)
            ' Empty space returns 0, which is ignored, so the last hovered step stays selected.
            If s <> 0 Then
                IdStepSeleccionado = s
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Dime el id del Step que hay en las coordenadas indicadas
    ''' </summary>
    Public Function DimeStepEnCoordenadasScreen(x As Int32, y As Int32) As Int32
        Try
            Dim dibX As Single = 0
            Dim dibY As Single = 0
            ' Screen pixels are converted to drawing coordinates through the same Vista used for
            ' painting, so hits follow the current zoom and pan.
            Vista.Tr_SCREEN_W2D(x, y, dibX, dibY)

            Return _wf.WF_EvdebexStep.DimeStepEnCoordenadas_W2D(_IdWF, dibX, dibY)
        Catch ex As Exception
            ' Any failure counts as no step.
            Return 0
        End Try
    End Function

    Private Sub PictWF_MouseDown(sender As Object, e As MouseEventArgs)
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Right click opens the context menu at the pointer; its actions use the selection
                ' set by hovering.
                SW.Form.Control.__Menu.__PopUp(_p, ContextMenuStep, e.X, e.Y)
                Exit Sub
            End If

            Dim s = IdStepSeleccionado
            ' A left press while a step is selected records the press point and sets _moviendo.
            If s > 0 Then
                _moviendo = True
                _xIni = e.X
                _yIni = e.Y
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fits the whole workflow into the picture box; Centrar always reports True, so False comes
    ''' only from an exception.
    ''' </summary>
    Public Function ZoomTodo() As Boolean
        Try
            If Centrar() Then
                Invalidate()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ZoomMas() As Boolean
        Try
            Dim rect = _p.DisplayRectangle
            ' The view is zoomed by 10 around the visible area, and a repaint is requested only
            ' when it reports a change.
            If Vista.ZoomMas(rect, 10) Then
                Invalidate()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ZoomMenos() As Boolean
        Try
            Dim rect = _p.DisplayRectangle
            If Vista.ZoomMenos(rect, 10) Then
                Invalidate()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fits the workflow's bounding rectangle into the picture box's display area; unlike the zoom
    ''' wrappers it has no handler of its own and needs _p to exist.
    ''' </summary>
    Public Function Centrar() As Boolean
        Dim rDibujo = _p.DisplayRectangle
        Dim rWF = _wf.WF_EvdebexStep.DimeRectanguloWF(_IdWF)
        Vista.Centrar(rDibujo, rWF, False)
        Return True
    End Function

    Private Sub TSM_ZoomTodo_Click(sender As Object, e As EventArgs)
        ZoomTodo()
    End Sub

    Private Sub TSM_ZoomMas_Click(sender As Object, e As EventArgs)
        ZoomMas()
    End Sub

    Private Sub TSM_ZoomMenos_Click(sender As Object, e As EventArgs)
        ZoomMenos()
    End Sub

    Public Event StepCreado(idStep As Int32)

    Private Sub TSM_NuevoStep_Click(sender As Object, e As EventArgs)
        Try
            ' The new-step dialog receives the selected step; a nonzero id means a step was saved,
            ' after which the view is refitted to include it.
            Dim idStep = _wf.WF_EvdebexStep.WinPantallaNuevoStep(_IdWF, IdStepSeleccionado)
            If Not idStep = 0 Then
                ZoomTodo()
                RaiseEvent StepCreado(idStep)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Public Event StepModificado(idStep As Int32)

    Private Sub TSM_EditarStep_Click(sender As Object, e As EventArgs)
        Try
            If IdStepSeleccionado <= 0 Then
                Util.DarMensaje("No hay paso actual a editar")
                Exit Sub
            End If

            ' Without a run-step the design definition is edited and a confirmed change raises
            ' StepModificado; with one, the step definition joined to its run-step record is shown
            ' in a properties screen instead.
            If _idRunStep = 0 Then
                Dim dr = _wf.WF_EvdebexStep.WinPantallaEditar(IdStepSeleccionado, "")
                If dr = DialogResult.OK Then
                    RaiseEvent StepModificado(IdStepSeleccionado)
                    Invalidate()
                End If
            Else
                Dim sql As String = "SELECT DS.IdStep,RS.IdRunStep,DS.Nombre,DS.Descripcion,DS.Tipo,DS.Entrada,DS.Salida,DS.Automatico,DS.Condicion,DS.SaltarSiNoCumple," &
                                            "RS.IdRunStepPrevio,RS.FechaPrevista,RS.FechaEjecucion,RS.IdUsuario,RS.Equipo,RS.Resultado,RS.Detalle" &
                                            " FROM " & _wf.WF_RunSep.Tabla & " RS" &
                                            " JOIN " & _wf.WF_EvdebexStep.Tabla & " DS ON DS.IdStep=RS.IdStep" &
                                            " WHERE RS.IdRunStep=" & _idRunStep

                Dim dr = _wf.Db.DimeDataRow(sql)
                If dr Is Nothing Then
                    MsgBox("Registro no encontrado")
                    Exit Sub
                End If

                PantallaMostrarRegistro(_wf.Db, "Propiedades de la tarea", "IdRunStep=" & _idRunStep, dr, Nothing, True, False, False)
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_EjecutarStep_Click(sender As Object, e As EventArgs)
        Try
            ' Execution needs a run-step, which exists only when a run is shown and the selected
            ' step has an instance in it.
            If _idRunStep = 0 Then
                Util.DarMensaje("No se ha seleccionado una tarea a ejecutar")
                Exit Sub
            End If

            If _wf.WF_RunSep.EjecutarTarea(_idRunStep, Nothing) Then
                Util.DarMensaje("OK")
            End If
            ' Repainted whatever the result so any changed step state shows.
            Invalidate()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSM_EditarFlechas_Click(sender As Object, e As EventArgs)
        Try
            If IdStepSeleccionado = 0 Then
                Util.DarMensaje("Seleccione antes una tarea")
            Else
                ' Filter for the joins master screen: every join that starts or ends at the
                ' selected step.
                Dim conSql As String = "(IdStepIni=" & IdStepSeleccionado & " OR IdStepFin=" & IdStepSeleccionado & ")"

                _wf.WF_EvdebexJoin.WinPantallaMaestro(Nothing, conSql)
                Invalidate()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Public Event StepBorrado(idStep As Int32)

    Private Sub TSM_BorrarStep_Click(sender As Object, e As EventArgs)
        Try
            If IdStepSeleccionado <= 0 Then
                Util.DarMensaje("No hay paso actual a borrar")
                Exit Sub
            End If

            If _wf.WF_EvdebexStep.BorrarWin(IdStepSeleccionado, True) Then
                ' The event carries the deleted id before the selection is cleared; the setter
                ' then raises StepSeleccionado with 0.
                RaiseEvent StepBorrado(IdStepSeleccionado)
                IdStepSeleccionado = 0
                Invalidate()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

#Region "Menu popup"
    Private _contextMenuStep As ContextMenuStrip
    Private _menuNuevoStep As ToolStripItem
    Private _menuEditarStep As ToolStripItem
    Private _menuEditarFlechas As ToolStripItem
    Private _menuBorrarStep As ToolStripItem
    Private _menuEjecutarStep As ToolStripItem

    ''' <summary>
    ''' Built on first access with three groups split by "-": task actions, then delete and execute,
    ''' then zoom. Only the task items are kept in fields because OpcionesMenu and the Opening
    ''' handler change them.
    ''' </summary>
    Public ReadOnly Property ContextMenuStep As ContextMenuStrip
        Get
            If _contextMenuStep Is Nothing Then
                _contextMenuStep = New ContextMenuStrip

                _menuNuevoStep = _contextMenuStep.Items.Add("Nueva tarea", Nothing, AddressOf TSM_NuevoStep_Click)
                _menuEditarStep = _contextMenuStep.Items.Add("Editar tarea", Nothing, AddressOf TSM_EditarStep_Click)
                _menuEditarFlechas = _contextMenuStep.Items.Add("Editar flechas", Nothing, AddressOf TSM_EditarFlechas_Click)
                _contextMenuStep.Items.Add("-")
                _menuBorrarStep = _contextMenuStep.Items.Add("Borrar tarea", Nothing, AddressOf TSM_BorrarStep_Click)
                _menuEjecutarStep = _contextMenuStep.Items.Add("Ejecutar tarea", Nothing, AddressOf TSM_EjecutarStep_Click)
                _contextMenuStep.Items.Add("-")
                _contextMenuStep.Items.Add("Zoom todo", Nothing, AddressOf TSM_ZoomTodo_Click)
                _contextMenuStep.Items.Add("Ampliar zoom", Nothing, AddressOf TSM_ZoomMas_Click)
                _contextMenuStep.Items.Add("Reducir zoom", Nothing, AddressOf TSM_ZoomMenos_Click)

                AddHandler _contextMenuStep.Opening, AddressOf ContextMenu_Opening
            End If
            Return _contextMenuStep
        End Get
    End Property

    ''' <summary>
    ''' Recomputes enabled states on each opening: arrows and delete need design mode and a selected
    ''' step, edit needs a selected step, and execute needs a run-step in a run that has not
    ''' finished.
    ''' </summary>
    Private Sub ContextMenu_Opening(sender As Object, e As EventArgs)
        Try
            Dim hayStep = IdStepSeleccionado > 0

            Dim hayWf As Boolean
            If _IdWF = 0 Then
                hayWf = False
            Else
                hayWf = True
            End If

            If _idRun = 0 Then
                _menuEditarFlechas.Enabled = hayStep
                _menuBorrarStep.Enabled = hayStep
            Else
                _menuEditarFlechas.Enabled = False
                _menuBorrarStep.Enabled = False
            End If

            _menuEditarStep.Enabled = hayStep

            Dim hayRunStep As Boolean
            If _idRunStep = 0 Then hayRunStep = False Else hayRunStep = True

            _menuEjecutarStep.Enabled = hayRunStep And Not _runFinalizado
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Repaint request used throughout; returns False instead of throwing when the picture box
    ''' doesn't exist yet.
    ''' </summary>
    Public Function Invalidate() As Boolean
        Try
            _p.Invalidate()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Detaches the menu and picture box handlers and removes the picture box from the
            ' host; errors are discarded and the instance is still marked disposed.
            Try
                If _contextMenuStep IsNot Nothing Then
                    RemoveHandler _contextMenuStep.Opening, AddressOf ContextMenu_Opening
                    _contextMenuStep.Items.Clear()
                    _contextMenuStep.Dispose()
                    _contextMenuStep = Nothing
                End If

                RemoveHandler _p.Paint, AddressOf PictWF_Paint
                RemoveHandler _p.MouseMove, AddressOf PictWF_MouseMove
                RemoveHandler _p.MouseDown, AddressOf PictWF_MouseDown

                _ctrContenedor.Controls.Remove(_p)
                _p.Dispose()
            Catch ex As Exception

            End Try
            Me.disposedValue = True
        End If
    End Sub

    ' Visual Basic agrega este código para implementar correctamente el patrón descartable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
