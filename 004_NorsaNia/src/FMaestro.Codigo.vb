' Drives the list screen of one master. The constructor ties the grid and bar managers to the
' master's name. CargarFormulario shows or hides commands by permission and capability, then calls
' RellenaLista, which joins the opening, search and date filters into one condition for the master
' to fill the grid. Record actions work on SQL conditions that CondicionDeFila builds from each
' row's id or code, and PorCadaRegistro runs one action per condition and refreshes the list. The
' group, link and workflow panels read the current row's key, and the change handlers wait for
' _Cargado before refilling.
Imports DevExpress.XtraBars
Imports DorraLor

''' <summary>
''' The list screen of a master: the grid of records with its text, voided, date, listing and
''' group filters; new, edit, clone, void, activate and delete of the current record or the
''' selection; printing, export and import; and the master's definitions (events, listings,
''' groups, permissions, log, mail, workflows, links) from the information menu.
''' </summary>
Partial Public Class FMaestro

    ''' <summary>
    ''' Created the first time the links panel is shown with a record, then reused for every later
    ''' row.
    ''' </summary>
    Private _vinculos As __Vinculos
    ''' <summary>
    ''' _tipoGrupo and _grupo go to WinRellenaLista on every fill; empty strings mean no group
    ''' filter. Hiding the groups panel clears both.
    ''' </summary>
    Private _tipoGrupo As String = ""
    Private _grupo As String = ""

    Public Sub New(maestro_ As __Maestro, Optional filtro_ As String = "")
        InitializeComponent()
        ' Disponer runs right after InitializeComponent, so its fixed sizes and docking override
        ' the designer's layout before anything else is set up.
        Disponer()
        _maestro = maestro_
        ' Nothing is stored as an empty string, because RellenaLista only tests _filtro against ""
        ' before wrapping it in parentheses.
        _filtro = If(filtro_, "")
        _ControlesGuardar = New List(Of Control)
        _PropiedadesGuardar = New List(Of String)
        _fechaCreacionFormulario = Now
        _formularioRecienCreado = True
        _DocMilisegBusqueda = 300
        ' _CamposFecha is a comma-separated list. CondicionFecha uses only its first entry, and
        ' BBI_FiltrosCampoFecha reorders it to change that entry.
        _CamposFecha = maestro_.CamposFecha
        ' "M_" plus the master's name is the key used for the bar layout, the grid layout, the
        ' listings, the links and the permission screens, so each master keeps its own settings.
        _barras = New DorraLor.__XtraBar(BarManager1, "M_" & maestro_.NombreMaestro, "{UserProgramData}", False, False, False)
        _StrGrid = New XtraGridManager(GrLista, maestro_.Database, "M_" & maestro_.NombreMaestro, "")
        Text = maestro_.DescripcionMaestro
    End Sub

    ''' <summary>
    ''' Shows the screen inside Contenedor (a tab page or panel of another form), with its own bars;
    ''' the bars of the other form are not used. With Cargar, the list is filled.
    ''' </summary>
    Public Function GeneraControles(Contenedor As Control, Optional BarManagerContenedor As BarManager = Nothing, Optional MenuContenedor As Bar = Nothing,
                                    Optional EstadoContenedor As Bar = Nothing, Optional Cargar As Boolean = True) As Boolean
        ' TopLevel must be False before the form can go into another control's Controls
        ' collection, because Windows Forms refuses to add a top-level form as a child.
        TopLevel = False
        FormBorderStyle = FormBorderStyle.None
        Dock = DockStyle.Fill
        Contenedor.Controls.Add(Me)
        Show()
        ' Short-circuits. Without Cargar, or once the list is loaded, it returns True without
        ' touching the database; otherwise the result is that of the first full load.
        Return Not Cargar OrElse _Cargado OrElse CargarFormulario(False)
    End Function

    ''' <summary>Places the panels: the filters on top, the list filling the rest, groups, links and workflows beside it.</summary>
    Private Sub Disponer()
        ClientSize = New Size(900, 600)
        PanelTop.Dock = DockStyle.Top
        PanelTop.Height = 36
        PanelTopGrupos.Dock = DockStyle.Top
        PanelTopGrupos.Height = 30
        ' Every listed control fills its parent, so the parent's splitters and the two top panels
        ' decide the size each one gets.
        For Each c As Control In {SplitCGrupos, GridGrupos, SplitCVinculos, SplitCWF, GrLista}
            c.Dock = DockStyle.Fill
        Next
        ' Moving the groups split to the front of the z-order makes it dock after its Top-docked
        ' siblings, so it fills only the space they leave.
        SplitCGrupos.BringToFront()
        LTipoGrupo.Location = New Point(5, 8)
        CoGruposTipo.SetBounds(60, 5, 135, 20)
        ' The three view check boxes are placed 95 pixels apart from x=5, at 5, 100 and 195. After
        ' the loop x is 290, so the date filter starts there and the default-list label at 630.
        Dim x As Integer = 5
        For Each c As Control In {ChVerGrupos, ChVerVinculos, ChVerWF}
            c.SetBounds(x, 8, 90, 20)
            x += 95
        Next
        GrFiltroFecha.SetBounds(x, 2, 330, 32)
        LListaDefecto.Location = New Point(x + 340, 10)
    End Sub

#Region "Propiedades"

    Public ReadOnly Property Z_Maestro As __Maestro
        Get
            Return _maestro
        End Get
    End Property

    Public ReadOnly Property Z_BarManager As BarManager
        Get
            Return BarManager1
        End Get
    End Property

    Public ReadOnly Property Barras As DorraLor.__XtraBar
        Get
            Return _barras
        End Get
    End Property

    Public ReadOnly Property Bar_BSI_Actual As BarSubItem
        Get
            Return BSI_Actual
        End Get
    End Property

    Public ReadOnly Property Bar_BSI_Seleccion As BarSubItem
        Get
            Return BSI_Seleccion
        End Get
    End Property

    Public ReadOnly Property StrGrid As XtraGridManager
        Get
            Return _StrGrid
        End Get
    End Property

    ''' <summary>True only on the first WinForm_Maestro that created the screen; callers add their buttons then.</summary>
    Public Property FormularioRecienCreado As Boolean
        Get
            Return _formularioRecienCreado
        End Get
        Set(value As Boolean)
            _formularioRecienCreado = value
        End Set
    End Property

    ''' <summary>The SQL condition the screen was opened with; the list shows only records that meet it.</summary>
    Public Property FiltroEditar As String
        Get
            Return _filtro
        End Get
        Set(value As String)
            _filtro = If(value, "")
        End Set
    End Property

    ''' <summary>Extra SQL condition of the list (date range, caller's search).</summary>
    Public Property FiltroBusqueda As String = ""

    Public ReadOnly Property CodigoLista As String
        Get
            ' A Nothing EditValue is read as an empty string before the listing code is taken from
            ' the combo's shown text.
            Return __Listados.__CodigoDeTexto(If(CoLista.EditValue, "").ToString)
        End Get
    End Property

    Private ReadOnly Property AnulacionElegida As __Maestro.Anulacion
        Get
            Select Case If(CoAnulados.EditValue, "").ToString
                Case "Anulados" : Return __Maestro.Anulacion.SoloAnulados
                Case "Todos" : Return __Maestro.Anulacion.Todos
            End Select
            Return __Maestro.Anulacion.SoloValidos
        End Get
    End Property

#End Region

#Region "Carga y lista"

    ''' <summary>Shows the screen (as MDI child when it has a parent) and brings it to front.</summary>
    Public Function Mostrar() As Boolean
        If Not Visible Then Show()
        ' A minimized window is restored before Activate so the screen is actually visible and
        ' focused. The function returns True in every case.
        If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
        Activate()
        Return True
    End Function

    ''' <summary>Prepares the menus for the master and the user, and fills the list.</summary>
    Public Function CargarFormulario(Optional reiniciar As Boolean = False) As Boolean
        ' Once the screen is loaded, a call without reiniciar skips all the menu setup and only
        ' refills the list with reiniciar=False.
        If _Cargado AndAlso Not reiniciar Then Return RellenaLista(False)
        Dim m As __Maestro = _maestro
        ' ver turns a condition into Always or Never, so each command below shows exactly when its
        ' permission or capability holds.
        Dim ver As Func(Of Boolean, BarItemVisibility) = Function(b) If(b, BarItemVisibility.Always, BarItemVisibility.Never)
        TSB_Nuevo.Visibility = ver(m.TienePermiso(__Maestro.Acciones.Crear))
        ' Cloning needs code fields as well as the permission, because TSB_Clonar works from the
        ' current record's code.
        TSB_Clonar.Visibility = ver(m.TienePermiso(__Maestro.Acciones.Copiar) AndAlso m.CamposCodigo.Length > 0)
        TSB_Borrar.Visibility = ver(m.TienePermiso(__Maestro.Acciones.Borrar))
        ' Each selection command copies the visibility of its single-record command, so both
        ' depend on the same permission.
        BBI_SeleccionBorrar.Visibility = TSB_Borrar.Visibility
        ' Voiding and activating only make sense when the master has a void-date field. Without
        ' one those commands and the voided filter combo are all hidden.
        Dim anulable As Boolean = m.CampoFechaAnulacion <> ""
        TSB_Anular.Visibility = ver(anulable AndAlso m.TienePermiso(__Maestro.Acciones.Anular))
        BBI_SeleccionAnular.Visibility = TSB_Anular.Visibility
        ActivarActualMenuItem.Visibility = ver(anulable AndAlso m.TienePermiso(__Maestro.Acciones.Activar))
        BBI_SeleccionActivar.Visibility = ActivarActualMenuItem.Visibility
        CoAnulados.Visibility = ver(anulable)
        BBI_DocLineas.Visibility = ver(m.TipoMaestro = __Maestro.TiposDeMaestros.Documento)
        BBI_Vinculos.Visibility = ver(m.TienePermiso(__Maestro.Acciones.VerVinculos))
        BarCheckVerVinculos.Visibility = BBI_Vinculos.Visibility
        ' The groups view needs code fields because BBI_AsignarGrupo assigns records through
        ' CodigoDeFila.
        BarCheckVerGrupos.Visibility = ver(m.CamposCodigo.Length > 0)
        BarCheckVerWF.Visibility = ver(m.UsarWorkflows)
        Dim listados As __Listados = m.Conexion.Listados
        CoLista.Visibility = ver(listados IsNot Nothing)
        BBI_DefinirListados.Visibility = CoLista.Visibility
        If listados IsNot Nothing Then listados.WinRellenaComboListados(CoLista, "M_" & m.NombreMaestro)
        Dim ri = TryCast(CoAnulados.Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox)
        ' The three options are added only while the combo's item list is empty, so a reload with
        ' reiniciar does not duplicate them. Their text must match the strings AnulacionElegida
        ' compares.
        If ri IsNot Nothing AndAlso ri.Items.Count = 0 Then ri.Items.AddRange(New Object() {"Sin anulados", "Anulados", "Todos"})
        ' The default is set while _Cargado is still False, so the change handler skips this first
        ' assignment.
        If CoAnulados.EditValue Is Nothing Then CoAnulados.EditValue = "Sin anulados"
        BBI_Log.Visibility = ver(m.Conexion.Log IsNot Nothing)
        ' The tasks button shows the pending tasks of the master when there are any.
        Dim tareas As __Tarea = m.Tareas
        ' A master without a tasks object counts as zero pending, which hides the button.
        Dim pendientes As Integer = If(tareas Is Nothing, 0, tareas.NumeroTareasPendientes(__Tarea.Activaciones.Manual, False, m.NombreMaestro))
        BBI_TareasPendientes.Caption = pendientes & " tareas pendientes"
        BBI_TareasPendientes.Visibility = ver(pendientes > 0)
        _fechaComprobacionTareasPtes = Now
        ' _Cargado must be True before the fill below: every change handler ignores events until
        ' then, and a later call without reiniciar takes the short path at the top.
        _Cargado = True
        Return RellenaLista(reiniciar)
    End Function

    ''' <summary>Fills the grid with the records that meet the screen's filters. False on error.</summary>
    Public Function RellenaLista(Optional reiniciar As Boolean = False) As Boolean
        Try
            Dim condiciones As New List(Of String)
            ' Each non-empty filter is wrapped in parentheses before the AND join, so an OR inside
            ' one filter cannot spread into the others. Example: "A=1 OR A=2" plus a date bound
            ' gives "(A=1 OR A=2) AND " followed by the date condition.
            If _filtro <> "" Then condiciones.Add("(" & _filtro & ")")
            If FiltroBusqueda <> "" Then condiciones.Add("(" & FiltroBusqueda & ")")
            Dim fecha As String = CondicionFecha()
            If fecha <> "" Then condiciones.Add(fecha)
            Dim sql As String = ""
            ' With no conditions the join gives "". The name filter, the voided choice and the
            ' group choice are passed as separate arguments rather than joined into the condition.
            Dim ok As Boolean = _maestro.WinRellenaLista(_StrGrid, CodigoLista, String.Join(" AND ", condiciones), "", If(TNombre.EditValue, "").ToString, "",
                                                         AnulacionElegida, reiniciar, sql, _tipoGrupo, _grupo)
            ' The count is read from the grid view after the fill, and is shown even when the fill
            ' reports failure.
            LListaDefecto.Text = _StrGrid.GridV.RowCount & " registros"
            Return ok
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>Condition of the date filter on the first date field of the master ("" without one or without dates).</summary>
    Private Function CondicionFecha() As String
        If String.IsNullOrEmpty(_CamposFecha) Then Return ""
        ' Only the first field of the comma list is filtered. Split on the comma keeps any spaces,
        ' hence the Trim.
        Dim campo As String = _CamposFecha.Split(","c)(0).Trim
        Dim desde As String = GrFiltroFecha.FechaDesde, hasta As String = GrFiltroFecha.FechaHasta
        Dim partes As New List(Of String)
        ' A box that does not hold a date is skipped, so either end of the range can be left open.
        If IsDate(desde) Then partes.Add(campo & ">=" & _maestro.Database.SQL.A_Fecha(CDate(desde).Date, False))
        ' The upper bound is midnight of the following day, exclusive, so records with a time on
        ' the last day are still included. Example: a hasta on day D gives campo < (D + 1 day).
        If IsDate(hasta) Then partes.Add(campo & "<" & _maestro.Database.SQL.A_Fecha(CDate(hasta).Date.AddDays(1), False))
        ' One bound gives a single comparison and none gives "", which RellenaLista then leaves
        ' out.
        Return String.Join(" AND ", partes)
    End Function

    Private Sub FMaestro_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _Iniciado = True
            ' The date filter shows only when the master has date fields; BBI_FiltrosCampoFecha
            ' can make it visible later.
            GrFiltroFecha.Visible = Not String.IsNullOrEmpty(_CamposFecha)
            CargarFormulario(False)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FMaestro_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The grid layout is saved on close. Any exception here is caught and ignored, so it
            ' never stops the form from closing.
            _StrGrid.GuardarLayout()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBI_RellenaLista_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_RellenaLista.ItemClick
        ' A manual refresh passes reiniciar=True, as do the listing change and every action that
        ' changes records. Filter changes pass False.
        RellenaLista(True)
    End Sub

    Private Sub CoLista_EditValueChanged(sender As Object, e As EventArgs) Handles CoLista.EditValueChanged
        ' The _Cargado check skips the change events raised while CargarFormulario fills and
        ' presets the combos.
        If _Cargado Then RellenaLista(True)
    End Sub

    Private Sub CoAnulados_EditValueChanged(sender As Object, e As EventArgs) Handles CoAnulados.EditValueChanged
        If _Cargado Then RellenaLista(False)
    End Sub

    ''' <summary>Typing in the name filter refreshes the list after a pause, when "update while typing" is on.</summary>
    Private Sub TNombre_EditValueChanged(sender As Object, e As EventArgs) Handles TNombre.EditValueChanged
        If Not _Cargado Then Return
        ' The name text and the time it changed are stored even when live update is off.
        _FiltroNombre = If(TNombre.EditValue, "").ToString
        _FiltroNombreFecha = Now
        If BarCheckItemActualizarAlTeclear.Checked Then
            ' Stop then Start restarts the interval, so each keystroke pushes the refresh back and
            ' the list is refilled only once typing pauses.
            TimerFiltroNombre.Stop()
            TimerFiltroNombre.Start()
        End If
    End Sub

    Private Sub TimerFiltroNombre_Tick(sender As Object, e As EventArgs) Handles TimerFiltroNombre.Tick
        ' The timer is stopped before refilling, so it fires once per pause rather than on every
        ' interval.
        TimerFiltroNombre.Stop()
        RellenaLista(False)
    End Sub

    ''' <summary>
    ''' Wired to Leave, not to each change, so the list is refilled once when focus leaves the date
    ''' filter.
    ''' </summary>
    Private Sub GrFiltroFecha_Cambio(sender As Object, e As EventArgs) Handles GrFiltroFecha.Leave
        If _Cargado Then RellenaLista(False)
    End Sub

#End Region

#Region "Registro actual y selección"

    Public Function FilaActual() As DataRow
        Return _StrGrid.FilaActual()
    End Function

    Public Function Seleccion() As DataTable
        Return _StrGrid.Seleccion()
    End Function

    ''' <summary>The id of the current record; 0 (and a message when asked) when there is none.</summary>
    Public Function DimeIdSeleccionado(Optional darMensaje As Boolean = True) As Integer
        Dim dr As DataRow = FilaActual()
        ' Returns zero when there is no current row, when the master has no id field, or when the
        ' list's columns do not include that field.
        If dr Is Nothing OrElse _maestro.CampoId = "" OrElse Not dr.Table.Columns.Contains(_maestro.CampoId) Then
            If darMensaje Then SW.Util.DarMensaje("Seleccione antes un registro")
            Return 0
        End If
        Return SL.__DB.__A_Integer(dr(_maestro.CampoId))
    End Function

    ''' <summary>The code of the current record (its code fields joined by commas); "" when there is none.</summary>
    Public Function DimeCodigoSeleccionado(Optional ByRef darMensaje As Boolean = False, Optional ByRef numeroRegistros As Integer = 0) As String
        Dim sel As DataTable = Seleccion()
        ' numeroRegistros is set to the size of the selection, while the code returned always
        ' belongs to the current row.
        numeroRegistros = If(sel Is Nothing, 0, sel.Rows.Count)
        Dim codigo As String = CodigoDeFila(FilaActual())
        If codigo = "" AndAlso darMensaje Then SW.Util.DarMensaje("Seleccione antes un registro")
        Return codigo
    End Function

    Private Function CodigoDeFila(dr As DataRow) As String
        ' A master without code fields gives "" for every row, which callers treat as no record
        ' selected.
        If dr Is Nothing OrElse _maestro.CamposCodigo.Length = 0 Then Return ""
        Dim partes As New List(Of String)
        For Each c As String In _maestro.CamposCodigo
            ' If any code column is missing from the list, the result is "", never a partial code.
            If Not dr.Table.Columns.Contains(c) Then Return ""
            partes.Add(SL.__DB.__A_Texto(dr(c)))
        Next
        ' Example: code fields Serie and Numero holding A and 15 give "A,15".
        Return String.Join(",", partes)
    End Function

    ''' <summary>The condition that identifies a row of the list: by id when the master has one, else by code.</summary>
    Private Function CondicionDeFila(dr As DataRow) As String
        If dr Is Nothing Then Return ""
        ' The id is used whenever its column is in the list; the code is only the fallback.
        If _maestro.CampoId <> "" AndAlso dr.Table.Columns.Contains(_maestro.CampoId) Then Return _maestro.Condicion(SL.__DB.__A_Integer(dr(_maestro.CampoId)))
        Dim codigo As String = CodigoDeFila(dr)
        If codigo = "" Then Return ""
        Return _maestro.Condicion(codigo)
    End Function

    Public Function CondicionFilaActual(Optional conAlias As Boolean = False) As String
        Dim c As String = CondicionDeFila(FilaActual())
        ' c is non-empty only when there is a current row, so dr below is not Nothing. With
        ' conAlias the condition is rebuilt with the table alias: prefixed to the id condition, or
        ' passed to Condicion for a code.
        If conAlias AndAlso c <> "" Then
            Dim dr As DataRow = FilaActual()
            If _maestro.CampoId <> "" AndAlso dr.Table.Columns.Contains(_maestro.CampoId) Then Return _maestro.AliasTabla(True) & c
            Return _maestro.Condicion(CodigoDeFila(dr), _maestro.AliasTabla(False))
        End If
        Return c
    End Function

    Private Function CondicionesSeleccion() As List(Of String)
        Dim l As New List(Of String)
        Dim sel As DataTable = Seleccion()
        If sel IsNot Nothing Then
            For Each r As DataRow In sel.Rows
                Dim c As String = CondicionDeFila(r)
                ' Rows without a usable id or code are left out, so the count PorCadaRegistro
                ' shows can be lower than the number of rows selected.
                If c <> "" Then l.Add(c)
            Next
        End If
        Return l
    End Function

    Private Sub gridView1_SelectionChanged(sender As Object, e As EventArgs) Handles gridView1.SelectionChanged
        Try
            ' The event is raised before the panels refresh. An exception from a handler goes to
            ' the Catch and the panels are not refreshed.
            RaiseEvent SelectionChanged()
            MostrarPanelesRegistro()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub gridView1_DoubleClick(sender As Object, e As EventArgs) Handles gridView1.DoubleClick
        ' Double-click reuses the edit command with e = Nothing; TSB_Editar_ItemClick never reads
        ' e.
        TSB_Editar_ItemClick(sender, Nothing)
    End Sub

#End Region

#Region "Nuevo, editar, clonar, anular, borrar"

    Private Sub TSB_Nuevo_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TSB_Nuevo.ItemClick
        Try
            Dim cancelar As Boolean = False
            RaiseEvent BotonNuevoClick(cancelar)
            ' cancelar is read after the event. If a handler leaves it True, the built-in
            ' new-record screen does not open.
            If cancelar Then Return
            Dim id As Integer = 0
            Dim codigo As String = ""
            ' The list is refilled only when the new-record screen returns OK.
            If _maestro.WinPantallaNuevo(id, codigo, Nothing, Nothing, _filtro) = DialogResult.OK Then RellenaLista(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Editar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TSB_Editar.ItemClick
        Try
            Dim r As DialogResult
            ' Goes by id when the master has an id field and by code otherwise. Either path stops
            ' after DimeIdSeleccionado or DimeCodigoSeleccionado when nothing is selected.
            If _maestro.CampoId <> "" Then
                Dim id As Integer = DimeIdSeleccionado(True)
                If id = 0 Then Return
                r = _maestro.WinPantallaEditar(id)
            Else
                Dim codigo As String = DimeCodigoSeleccionado(True)
                If codigo = "" Then Return
                r = _maestro.WinPantallaEditar(codigo)
            End If
            If r = DialogResult.OK Then RellenaLista(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Clonar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TSB_Clonar.ItemClick
        Try
            Dim codigo As String = DimeCodigoSeleccionado(True)
            If codigo = "" Then Return
            ' A non-Nothing result from WinClonar counts as success and triggers the refill.
            If _maestro.WinClonar(codigo) IsNot Nothing Then RellenaLista(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Runs an action on each condition and refreshes the list; returns how many succeeded.</summary>
    Private Function PorCadaRegistro(condiciones As List(Of String), pregunta As String, accion As Func(Of String, Boolean)) As Integer
        ' With no conditions the action never runs; DarMensaje is called and 0 is returned.
        If condiciones.Count = 0 Then
            SW.Util.DarMensaje("Seleccione antes un registro")
            Return 0
        End If
        ' An empty pregunta skips the confirmation, as activate does. Any answer but Yes returns 0
        ' without running anything. Example: two conditions ask "¿Borrar los registros
        ' seleccionados? (2 registros)".
        If pregunta <> "" AndAlso MsgBox(pregunta & " (" & condiciones.Count & " registros)", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Text) <> MsgBoxResult.Yes Then Return 0
        Dim n As Integer = 0
        For Each c As String In condiciones
            ' Each condition has its own Try, so a failure is reported with its condition and the
            ' loop goes on. n counts only the actions that returned True.
            Try
                If accion(c) Then n += 1
            Catch ex As Exception
                SW.Util.MostrarError(ex, c)
            End Try
        Next
        ' The list is refilled once after the whole batch, even when nothing succeeded.
        RellenaLista(True)
        Return n
    End Function

    ''' <summary>
    ''' Wraps the current row's condition in a list so single-record void and activate reuse
    ''' PorCadaRegistro. No current row gives an empty list, and PorCadaRegistro then stops with its
    ''' select-a-record call.
    ''' </summary>
    Private Function CondicionActual() As List(Of String)
        Dim l As New List(Of String)
        Dim c As String = CondicionFilaActual()
        If c <> "" Then l.Add(c)
        Return l
    End Function

    Private Sub TSB_Anular_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TSB_Anular.ItemClick
        PorCadaRegistro(CondicionActual(), "¿Anular el registro actual?", Function(c) _maestro.Anular_C(c))
    End Sub

    Private Sub ActivarActualMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ActivarActualMenuItem.ItemClick
        PorCadaRegistro(CondicionActual(), "", Function(c) _maestro.Activar_C(c))
    End Sub

    Private Sub TSB_Borrar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TSB_Borrar.ItemClick
        Try
            Dim ok As Boolean
            If _maestro.CampoId <> "" Then
                Dim id As Integer = DimeIdSeleccionado(True)
                If id = 0 Then Return
                ' Both paths pass True as the second argument; only a True result refills the
                ' list.
                ok = _maestro.BorrarWin(id, True)
            Else
                Dim codigo As String = DimeCodigoSeleccionado(True)
                If codigo = "" Then Return
                ok = _maestro.BorrarWin(codigo, True)
            End If
            If ok Then RellenaLista(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_SeleccionAnular_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SeleccionAnular.ItemClick
        PorCadaRegistro(CondicionesSeleccion(), "¿Anular los registros seleccionados?", Function(c) _maestro.Anular_C(c))
    End Sub

    Private Sub BBI_SeleccionActivar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SeleccionActivar.ItemClick
        PorCadaRegistro(CondicionesSeleccion(), "", Function(c) _maestro.Activar_C(c))
    End Sub

    Private Sub BBI_SeleccionBorrar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SeleccionBorrar.ItemClick
        PorCadaRegistro(CondicionesSeleccion(), "¿Borrar los registros seleccionados?", Function(c) _maestro.Borrar_C(c))
    End Sub

    ''' <summary>Gives one field the same value in every selected record.</summary>
    Private Sub BBI_ActualizarCampo_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ActualizarCampo.ItemClick
        ' Cancelling the InputBox gives "", which stops here before any question about the value.
        Dim campo As String = InputBox("Campo a actualizar", Text).Trim
        If campo = "" Then Return
        Dim valor As String = InputBox("Nuevo valor de " & campo & " (vacío para NULL)", Text)
        ' An empty answer becomes Nothing, so the field is set to NULL; any other text is passed
        ' as a string. The selection count only appears in the confirmation asked after both
        ' inputs.
        PorCadaRegistro(CondicionesSeleccion(), "¿Actualizar " & campo & "?", Function(c) _maestro.ActualizarRegistro_C(c, {campo}, {If(valor = "", Nothing, CObj(valor))}))
    End Sub

    Private Sub TSB_Cerrar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TSB_Cerrar.ItemClick
        Close()
    End Sub

    Private Sub BBI_Ocultar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Ocultar.ItemClick
        Hide()
    End Sub

#End Region

#Region "Lista: copiar, imprimir, exportar"

    Private Sub CopiarListaMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CopiarListaMenuItem.ItemClick
        _StrGrid.Copiar()
    End Sub

    Private Sub ImprimirListaMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ImprimirListaMenuItem.ItemClick
        If _maestro.TienePermiso(__Maestro.Acciones.Imprimir, True) Then _StrGrid.Imprimir(False, _maestro.DescripcionMaestro)
    End Sub

    Private Sub VistaPreviaListaMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles VistaPreviaListaMenuItem.ItemClick
        If _maestro.TienePermiso(__Maestro.Acciones.Imprimir, True) Then _StrGrid.Imprimir(True, _maestro.DescripcionMaestro)
    End Sub

    Private Sub ImprimirListaIndicandoColumnasMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ImprimirListaIndicandoColumnasMenuItem.ItemClick
        If _maestro.TienePermiso(__Maestro.Acciones.Imprimir, True) Then _StrGrid.ImprimirIndicandoColumnas(_maestro.DescripcionMaestro, "", "", _PS)
    End Sub

    Private Sub ImprimirInformeMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ImprimirInformeMenuItem.ItemClick
        ImprimirRegistro()
    End Sub

    Private Sub VistaPreviaInformeMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles VistaPreviaInformeMenuItem.ItemClick
        ImprimirRegistro()
    End Sub

    Private Sub BBI_ActualImprimir_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ActualImprimir.ItemClick
        ImprimirRegistro()
    End Sub

    Private Sub BBI_ActualVistaPrevia_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ActualVistaPrevia.ItemClick
        ImprimirRegistro()
    End Sub

    ''' <summary>The report of the current record in the format chosen (R_M_Maestro_Formato.snx).</summary>
    Private Sub ImprimirRegistro()
        If Not _maestro.TienePermiso(__Maestro.Acciones.Imprimir, True) Then Return
        If FilaActual() Is Nothing Then
            SW.Util.DarMensaje("Seleccione antes un registro")
            Return
        End If
        Dim lista As String = _StrGrid.CodigoLista
        ' The grid's listing code is swapped for the chosen report format only around the print
        ' call and then put back.
        _StrGrid.CodigoLista = If(TFormatoInforme.EditValue, "").ToString
        _StrGrid.ImprimirSnapRegistroActual()
        _StrGrid.CodigoLista = lista
    End Sub

    Private Sub BBI_SnapLista_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SnapLista.ItemClick
        If _maestro.TienePermiso(__Maestro.Acciones.Imprimir, True) Then _StrGrid.ImprimirSnapLista()
    End Sub

    Private Sub TFormatoInforme_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TFormatoInforme.ItemClick
        Dim f As String = InputBox("Formato del informe", Text, If(TFormatoInforme.EditValue, "").ToString)
        ' Cancelling the InputBox returns "", so cancelling clears the report format.
        TFormatoInforme.EditValue = f.Trim
    End Sub

    Private Sub ImpresoraMenuItem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ImpresoraMenuItem.ItemClick, Impresora2MenuItem.ItemClick
        Using d As New PrintDialog
            ' The last chosen settings are offered again and kept in _PS, which
            ' ImprimirIndicandoColumnas uses. Cancelling keeps the previous settings.
            If _PS IsNot Nothing Then d.PrinterSettings = _PS
            If d.ShowDialog(Me) = DialogResult.OK Then _PS = d.PrinterSettings
        End Using
    End Sub

    ''' <summary>The selected records in a window of their own, to print or export them.</summary>
    Private Sub BBI_SeleccionImprimir_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SeleccionImprimir.ItemClick, BBI_SeleccionVistaPrevia.ItemClick
        Dim sel As DataTable = Seleccion()
        If sel Is Nothing OrElse sel.Rows.Count = 0 Then
            SW.Util.DarMensaje("Seleccione antes un registro")
            Return
        End If
        ' The permission is checked only after the selection, so an empty selection triggers
        ' DarMensaje even for a user without print rights.
        If _maestro.TienePermiso(__Maestro.Acciones.Imprimir, True) Then XtraGridManager.MostrarGrid_Listado(_maestro.DescripcionMaestro, sel)
    End Sub

    ''' <summary>Writes the current record, with its schema, to an XML file.</summary>
    Private Sub BBI_ActualExportarXML_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ActualExportarXML.ItemClick
        Try
            ' The row comes from DataRow_C with the current row's condition, not from the grid
            ' row. No current row gives an empty condition.
            Dim dr As DataRow = _maestro.DataRow_C(CondicionFilaActual(), False)
            If dr Is Nothing Then
                SW.Util.DarMensaje("Seleccione antes un registro")
                Return
            End If
            Using d As New SaveFileDialog With {.Filter = "XML|*.xml", .FileName = _maestro.NombreMaestro & ".xml"}
                If d.ShowDialog(Me) <> DialogResult.OK Then Return
                ' Clone copies only the columns. ImportRow then adds the one record, and TableName
                ' is set because WriteXml refuses a table without a name and uses it as the
                ' element name.
                Dim dt As DataTable = dr.Table.Clone
                dt.TableName = _maestro.Tabla
                dt.ImportRow(dr)
                ' WriteSchema writes the XSD before the data, so the file can be read back with
                ' its column types.
                dt.WriteXml(d.FileName, XmlWriteMode.WriteSchema)
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Reads records from an XML file and creates the ones whose code does not exist yet.</summary>
    Private Sub BBI_ImportarXML_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ImportarXML.ItemClick
        Try
            Using d As New OpenFileDialog With {.Filter = "XML|*.xml"}
                If d.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim n As Integer = _maestro.ImportarXml(d.FileName)
                SW.Util.DarMensaje(n & " registros importados")
                ' The list is refilled even when the import count is zero.
                RellenaLista(True)
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Rows pasted from a spreadsheet are inserted into the master's table.</summary>
    Private Sub BBI_Importar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Importar.ItemClick
        Try
            _maestro.Database.WPantalla_InsertarRegistrosPegando()
            RellenaLista(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Copies the records of the same table in another database (by connection string) that do not exist here.</summary>
    Private Sub BBI_ImportarDesdeBaseDatos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ImportarDesdeBaseDatos.ItemClick
        Try
            Dim cadena As String = InputBox("Cadena de conexión de la base de datos de origen", Text)
            If cadena.Trim = "" Then Return
            ' The source connection uses the same connection type as the master's database; only
            ' the connection string comes from the user.
            Dim origen As New SW.__DB(_maestro.Database.TipoConexion, cadena, "Origen")
            If Not origen.Conectar() Then Throw New Exception("No se ha podido conectar con la base de datos de origen")
            ' Every row of the table with the same name in the source is read and handed to
            ' Importar, and its count is shown.
            Dim n As Integer = _maestro.Importar(origen.DataTable("SELECT * FROM " & _maestro.Tabla, Nothing, "Table", True))
            SW.Util.DarMensaje(n & " registros importados")
            RellenaLista(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Opciones de la lista"

    Private Sub BBI_RestaurarGrid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_RestaurarGrid.ItemClick
        ' The saved layout is removed before refilling, so the refill starts without it.
        _StrGrid.EliminarLayout(True)
        RellenaLista(True)
    End Sub

    Private Sub BBI_ArchivoGrid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ArchivoGrid.ItemClick
        SW.Util.DarMensaje(XtraGridManager.sh_DimeArchivoLayout(_StrGrid.TipoLista, _StrGrid.CodigoLista))
    End Sub

    Private Sub BarButtonItemCarpetaConfiguracion_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItemCarpetaConfiguracion.ItemClick
        SW.Util.DarMensaje(IO.Path.GetDirectoryName(XtraGridManager.sh_DimeArchivoLayout(_StrGrid.TipoLista, _StrGrid.CodigoLista)))
    End Sub

    Private Sub BBI_LayoutMenusGuardar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_LayoutMenusGuardar.ItemClick
        _barras.GuardarLayout()
    End Sub

    Private Sub BBI_LayoutMenusRestaurar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_LayoutMenusRestaurar.ItemClick
        _barras.RecuperarLayout()
    End Sub

    Private Sub BBI_LayoutMenusArchivo_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_LayoutMenusArchivo.ItemClick
        Dim archivo As String = ""
        ' archivo starts empty and receives the path GuardarLayout used, which is then shown.
        _barras.GuardarLayout(archivo)
        SW.Util.DarMensaje(archivo)
    End Sub

    ''' <summary>Chooses which date field of the master the date filter applies to.</summary>
    Private Sub BBI_FiltrosCampoFecha_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_FiltrosCampoFecha.ItemClick
        ' The first date field is offered as the default. Splitting an empty list yields one empty
        ' entry, so a master without date fields offers an empty box.
        Dim c As String = InputBox("Campo de fecha del filtro", Text, If(_CamposFecha, "").Split(","c)(0)).Trim
        If c = "" Then Return
        ' The chosen field goes to the front and is dropped from the rest, ignoring case, so it is
        ' never listed twice; blank entries are dropped too. Example: "Alta,Baja" with baja chosen
        ' gives "baja,Alta".
        Dim resto = If(_CamposFecha, "").Split(","c).Where(Function(x) x.Trim <> "" AndAlso Not String.Equals(x.Trim, c, StringComparison.OrdinalIgnoreCase))
        _CamposFecha = String.Join(",", {c}.Concat(resto))
        ' The date filter becomes visible even if the master had no date fields, because the typed
        ' field is now the first one.
        GrFiltroFecha.Visible = True
        RellenaLista(False)
    End Sub

    Private Sub TSB_Lista_Popup(sender As Object, e As EventArgs) Handles TSB_Lista.Popup
        ' Checked each time the menu opens, so the list commands are enabled only while the grid
        ' shows rows.
        Dim hay As Boolean = _StrGrid.GridV.RowCount > 0
        CopiarListaMenuItem.Enabled = hay
        BSI_ImprimirLista.Enabled = hay
        BSI_ImprimirInforme.Enabled = hay
        BBI_SnapLista.Enabled = hay
    End Sub

#End Region

#Region "Grupos, vínculos y workflows"

    Private Sub BarCheckVerGrupos_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles BarCheckVerGrupos.CheckedChanged
        ' The bar check and the panel check box mirror each other; each handler copies its value
        ' to the other.
        ChVerGrupos.Checked = BarCheckVerGrupos.Checked
    End Sub

    Private Sub ChVerGrupos_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerGrupos.CheckedChanged
        BarCheckVerGrupos.Checked = ChVerGrupos.Checked
        If ChVerGrupos.Checked Then
            ' Showing groups opens both panels and reloads the group types. Any current group
            ' filter stays until a type or a group is chosen.
            SplitCGrupos.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
            CoGruposTipo.Properties.Items.Clear()
            Dim dt As DataTable = _maestro.Grupos.DtTipos()
            If dt IsNot Nothing Then
                For Each r As DataRow In dt.Rows
                    CoGruposTipo.Properties.Items.Add(r("TipoGrupo").ToString)
                Next
            End If
        Else
            ' Hiding the panel collapses the split to Panel2, clears the group type and group, and
            ' refills the list without a group filter.
            SplitCGrupos.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
            _tipoGrupo = "" : _grupo = ""
            RellenaLista(False)
        End If
    End Sub

    Private Sub CoGruposTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoGruposTipo.SelectedIndexChanged
        Try
            ' A new type clears the chosen group, so no group of the previous type is carried into
            ' the next fill.
            _tipoGrupo = If(CoGruposTipo.EditValue, "").ToString
            _grupo = ""
            ' The group grid manager is built the first time a type is chosen and reused after
            ' that.
            If _StrGridGrupos Is Nothing Then _StrGridGrupos = New XtraGridManager(GridGrupos, _maestro.Database, "G_" & _maestro.NombreMaestro, "")
            _StrGridGrupos.RellenaLista(_maestro.Grupos.DtGrupos(_tipoGrupo))
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GridView2_SelectionChanged(sender As Object, e As EventArgs) Handles GridView2.SelectionChanged
        If _StrGridGrupos Is Nothing Then Return
        Dim r As DataRow = _StrGridGrupos.FilaActual()
        ' With no current group row the group becomes "", which removes the group filter on this
        ' refill.
        _grupo = If(r Is Nothing, "", r("Grupo").ToString)
        RellenaLista(False)
    End Sub

    Private Sub BBI_AsignarGrupo_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_AsignarGrupo.ItemClick
        Try
            ' Uses the type already chosen, otherwise asks for one. A blank or cancelled answer in
            ' either box stops.
            Dim tipo As String = If(_tipoGrupo <> "", _tipoGrupo, InputBox("Tipo de grupo", Text).Trim)
            If tipo = "" Then Return
            Dim grupo As String = InputBox("Grupo", Text, _grupo).Trim
            If grupo = "" Then Return
            Dim codigos As New List(Of String)
            Dim sel As DataTable = Seleccion()
            If sel IsNot Nothing Then
                For Each r As DataRow In sel.Rows
                    Dim c As String = CodigoDeFila(r)
                    ' Only the last comma part of each code is passed. Example: a two-field code
                    ' "A,15" gives "15".
                    If c <> "" Then codigos.Add(c.Split(","c).Last)
                Next
            End If
            SW.Util.DarMensaje(_maestro.Grupos.AsignarGrupo(tipo, grupo, codigos) & " registros asignados a " & tipo & "/" & grupo)
            ' The group grid is refreshed only when the assignment was to the type it shows.
            If _StrGridGrupos IsNot Nothing AndAlso tipo = _tipoGrupo Then _StrGridGrupos.RellenaLista(_maestro.Grupos.DtGrupos(_tipoGrupo))
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Grupos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Grupos.ItemClick
        ' With no type chosen the groups screen opens without a filter.
        _maestro.Grupos.WinPantallaMaestro(MdiParent, If(_tipoGrupo = "", "", "TipoGrupo=" & _maestro.Database.SQL.PonComillas(_tipoGrupo)))
    End Sub

    Private Sub BBI_GruposTipos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_GruposTipos.ItemClick
        _maestro.Grupos.TiposGrupos.WinPantallaMaestro(MdiParent, "Maestro=" & _maestro.Database.SQL.PonComillas(_maestro.NombreMaestro))
    End Sub

    Private Sub BarCheckVerVinculos_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles BarCheckVerVinculos.CheckedChanged
        ChVerVinculos.Checked = BarCheckVerVinculos.Checked
    End Sub

    Private Sub ChVerVinculos_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerVinculos.CheckedChanged
        BarCheckVerVinculos.Checked = ChVerVinculos.Checked
        ' Unchecked collapses the split to Panel1, where the list stays; the groups split keeps
        ' Panel2 instead.
        SplitCVinculos.PanelVisibility = If(ChVerVinculos.Checked, DevExpress.XtraEditors.SplitPanelVisibility.Both, DevExpress.XtraEditors.SplitPanelVisibility.Panel1)
        ' The panels are refreshed at once, so a panel just opened shows the current record.
        MostrarPanelesRegistro()
    End Sub

    Private Sub BarCheckVerWF_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles BarCheckVerWF.CheckedChanged
        ChVerWF.Checked = BarCheckVerWF.Checked
    End Sub

    Private Sub ChVerWF_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerWF.CheckedChanged
        BarCheckVerWF.Checked = ChVerWF.Checked
        SplitCWF.PanelVisibility = If(ChVerWF.Checked, DevExpress.XtraEditors.SplitPanelVisibility.Both, DevExpress.XtraEditors.SplitPanelVisibility.Panel1)
        MostrarPanelesRegistro()
    End Sub

    ''' <summary>The key under which links and workflows keep the current record: its id, or its code when the master has none.</summary>
    Private Sub ClaveActual(ByRef id As Integer, ByRef codigo As String)
        ' Without an id field the id is 0. False is passed to both lookups because this runs on
        ' every selection change.
        id = If(_maestro.CampoId = "", 0, DimeIdSeleccionado(False))
        codigo = DimeCodigoSeleccionado(False)
    End Sub

    ''' <summary>Shows the links and the workflow drawing of the current record in their panels, when those are open.</summary>
    Private Sub MostrarPanelesRegistro()
        Dim id As Integer, codigo As String = ""
        ClaveActual(id, codigo)
        If ChVerVinculos.Checked Then
            ' The links key is the id as text, or the code when the master has no id field. "" and
            ' "0" mean no record and leave the panel as it was.
            Dim clave As String = If(_maestro.CampoId = "", codigo, id.ToString)
            If _vinculos Is Nothing Then
                ' Created once, with the create and delete rights read at that moment.
                _vinculos = New __Vinculos(_maestro.Database, Nothing, "M_" & _maestro.NombreMaestro, "", _maestro.TienePermiso(__Maestro.Acciones.CrearVinculos),
                                           _maestro.TienePermiso(__Maestro.Acciones.BorrarVinculos))
            End If
            If clave <> "" AndAlso clave <> "0" Then
                ' Keys longer than 50 characters are cut to their first 50.
                _vinculos.Numero = Strings.Left(clave, 50)
                _vinculos.GeneraControles(SplitCVinculos.Panel2)
                _vinculos.CargarMenu(_vinculos.Numero)
                BSI_Vinculos.Caption = _vinculos.NumeroDocumentosVinculados() & " vínculos"
            End If
        End If
        If ChVerWF.Checked Then
            If _WFD Is Nothing Then
                ' The workflow drawing is built the first time the panel shows and afterwards only
                ' given the new id and code. The zeros are passed as they stand.
                _WFD = New __WF_Dibujo(_maestro.Conexion.WF, SplitCWF.Panel2, 0, 0, id, codigo)
            Else
                _WFD.AsignarDatosRegistroActual(0, id, codigo)
            End If
        End If
    End Sub

    Private Sub BBI_Vinculos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Vinculos.ItemClick
        ' Toggling the check box runs its CheckedChanged handler, which updates the bar check and
        ' opens or closes the panel.
        ChVerVinculos.Checked = Not ChVerVinculos.Checked
    End Sub

    Private Sub BBI_WF_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_WF.ItemClick
        _maestro.Conexion.WF.WF_Evdebex.WinPantallaMaestro(MdiParent, "Maestro=" & _maestro.Database.SQL.PonComillas("M_" & _maestro.NombreMaestro))
    End Sub

#End Region

#Region "Información y definiciones del maestro"

    Private Sub BSI_Info_Popup(sender As Object, e As EventArgs) Handles BSI_Info.Popup
        Dim ident As __Identificacion = _maestro.Conexion.Identificacion
        ' Read each time the menu opens. With no identification object every definition command is
        ' enabled; otherwise they are enabled only for administrators.
        Dim admin As Boolean = ident Is Nothing OrElse ident.Usuario.Administrador
        For Each it As BarItem In {BBI_Permisos, BBI_Restricciones, BBI_RLS, BBI_Eventos, BBI_SqlPredefinidas, BBI_DefinirListados, BBI_WF, BBI_GruposTipos, BBI_SMTP, BBI_MailUsuarios, BBI_Firmas}
            it.Enabled = admin
        Next
        BBI_Log.Enabled = _maestro.Conexion.Log IsNot Nothing
    End Sub

    Private Sub BBI_ConexionPropiedades_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_ConexionPropiedades.ItemClick
        Using f As New FConexionPropiedades(_maestro.Conexion)
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub BBI_Propiedades_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Propiedades.ItemClick
        Dim m As __Maestro = _maestro
        SW.Util.DarMensaje("Maestro: " & m.NombreMaestro & vbCrLf & "Tabla: " & m.Tabla & " " & m.AliasTabla(False) & vbCrLf &
                           "Id: " & m.CampoId & vbCrLf & "Código: " & m.CampoCodigo & vbCrLf & "Nombre: " & m.CampoNombre & vbCrLf &
                           "Base de datos: " & m.Base.ToString & " (" & m.Database.Info.Database & ")" & vbCrLf & "Registros en la lista: " & _StrGrid.GridV.RowCount & vbCrLf &
                           "SQL: " & _StrGrid.infoSQL)
    End Sub

    Private Sub BBI_Permisos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Permisos.ItemClick
        Dim ident As __Identificacion = _maestro.Conexion.Identificacion
        If ident Is Nothing Then Return
        ' The prompt lists every name of the Acciones enum and offers Ver as the default. The
        ' typed text is passed to FrmPermisos as typed.
        Dim acciones As String = String.Join(", ", [Enum].GetNames(GetType(__Maestro.Acciones)))
        Dim accion As String = InputBox("Acción (" & acciones & ")", Text, __Maestro.Acciones.Ver.ToString).Trim
        If accion = "" Then Return
        Using f As New FrmPermisos(ident, _maestro.NombreMaestro, accion, 0, "M_" & _maestro.NombreMaestro)
            f.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>The actions the current user may do on the master.</summary>
    Private Sub BBI_Restricciones_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Restricciones.ItemClick
        Dim l As New List(Of String)
        ' Lists every action of the enum with Sí or No from TienePermiso for the current user.
        For Each a As __Maestro.Acciones In [Enum].GetValues(GetType(__Maestro.Acciones))
            l.Add(a.ToString & ": " & If(_maestro.TienePermiso(a), "Sí", "No"))
        Next
        SW.Util.DarMensaje(String.Join(vbCrLf, l))
    End Sub

    ''' <summary>The row-level condition that limits the records of the list.</summary>
    Private Sub BBI_RLS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_RLS.ItemClick
        Dim c As String = InputBox("Condición SQL de los registros visibles (vacía para todos)", Text, _maestro.RlsCondicion)
        ' Cancelling returns "", which clears the condition. The list is refilled right after with
        ' reiniciar=True.
        _maestro.RlsCondicion = c.Trim
        RellenaLista(True)
    End Sub

    ''' <summary>Tables whose foreign keys point to the master's table (children) or that it points to (parents).</summary>
    Private Sub MostrarRelaciones(hijos As Boolean)
        Try
            Dim dt As DataTable = _maestro.Database.Info.DimeSchema("ForeignKeys")
            If dt Is Nothing Then Return
            Dim columnaTabla As String = If(hijos, "REFERENCED_TABLE_NAME", "TABLE_NAME")
            ' The referenced-table column is looked up under two names, REFERENCED_TABLE_NAME and
            ' then FKEY_TO_TABLE. Parent relations filter on TABLE_NAME.
            If Not dt.Columns.Contains(columnaTabla) Then columnaTabla = If(hijos, "FKEY_TO_TABLE", "TABLE_NAME")
            ' Single quotes in the table name are doubled for the DataView filter. If the column
            ' is still missing, the filter is empty and every row of the schema is listed.
            Dim v As New DataView(dt) With {.RowFilter = If(dt.Columns.Contains(columnaTabla), "[" & columnaTabla & "]='" & _maestro.Tabla.Replace("'", "''") & "'", "")}
            XtraGridManager.MostrarGrid_Listado(If(hijos, "Relaciones hijas de ", "Relaciones padre de ") & _maestro.Tabla, v.ToTable)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_RelacionesHijos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_RelacionesHijos.ItemClick
        MostrarRelaciones(True)
    End Sub

    Private Sub BBI_RelacionesPadres_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_RelacionesPadres.ItemClick
        MostrarRelaciones(False)
    End Sub

    Private ReadOnly Property FiltroMaestro As String
        Get
            Return "Maestro=" & _maestro.Database.SQL.PonComillas(_maestro.NombreMaestro)
        End Get
    End Property

    Private Sub BBI_Eventos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Eventos.ItemClick
        _maestro.Conexion.Eventos(_maestro.Base).WinPantallaMaestro(MdiParent, "Tipo=" & _maestro.Database.SQL.PonComillas(_maestro.TipoEvento))
    End Sub

    ''' <summary>Runs the events of the master with trigger "Seleccion" on each selected record.</summary>
    Private Sub BBI_SeleccionEventos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SeleccionEventos.ItemClick
        Dim ev As __Eventos = _maestro.Conexion.Eventos(_maestro.Base)
        ' Checked first, so the user is never asked to confirm when the master has no selection
        ' events.
        If Not ev.ExistenEventos(_maestro.TipoEvento, "Seleccion") Then
            SW.Util.DarMensaje("No hay eventos de selección para " & _maestro.TipoEvento)
            Return
        End If
        ' Each selected record is read with DataRow_C by its condition and passed to the event.
        ' PorCadaRegistro counts the True results.
        PorCadaRegistro(CondicionesSeleccion(), "¿Ejecutar los eventos de selección?", Function(c) ev.EjecutarEvento(_maestro.TipoEvento, "Seleccion", _maestro.DataRow_C(c, False)))
    End Sub

    Private Sub BBI_SqlPredefinidas_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SqlPredefinidas.ItemClick
        _maestro.Conexion.SqlPredefinidas(_maestro.Base).WinPantallaMaestro(MdiParent, FiltroMaestro)
    End Sub

    Private Sub BBI_CodigosAlternativos_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_CodigosAlternativos.ItemClick, BBI_Equivalencias.ItemClick
        ' Both menu items open the same screen with the same master filter.
        _maestro.Conexion.CodigosAlternativos.WinPantallaMaestro(MdiParent, FiltroMaestro)
    End Sub

    Private Sub BBI_DefinirListados_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_DefinirListados.ItemClick
        If _maestro.Conexion.Listados IsNot Nothing Then _maestro.Conexion.Listados.WinPantallaListados("M_" & _maestro.NombreMaestro, MdiParent)
    End Sub

    Private Sub BBI_GestionCambios_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_GestionCambios.ItemClick
        _maestro.Conexion.GestionCambios.WinPantallaMaestro(MdiParent, "")
    End Sub

    Private Sub BBI_Log_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Log.ItemClick
        If _maestro.Conexion.Log IsNot Nothing Then _maestro.Conexion.Log.PantallaLogs()
    End Sub

    Private Sub BBI_Tareas_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Tareas.ItemClick
        If _maestro.Tareas IsNot Nothing Then _maestro.Tareas.WinPantallaGestorTareas(False, _maestro.NombreMaestro, MdiParent)
    End Sub

    ''' <summary>Runs the due tasks of the master and refreshes the list.</summary>
    Private Sub BBI_TareasPendientes_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_TareasPendientes.ItemClick
        If _maestro.Tareas Is Nothing Then Return
        Dim n As Integer = _maestro.Tareas.EjecutarTareas(__Tarea.Activaciones.Manual, True, _maestro.NombreMaestro)
        SW.Util.DarMensaje(n & " tareas ejecutadas")
        ' CargarFormulario(True) reruns the whole menu setup, so the pending count and the
        ' button's caption and visibility are updated after the run.
        CargarFormulario(True)
    End Sub

    Private Sub BBI_Excelerator_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Excelerator.ItemClick
        ' The exporter is created on first use and reused after that.
        If _excelerator Is Nothing Then _excelerator = New __Excelerator(_maestro.Conexion)
        _excelerator.WinPantallaMaestro(MdiParent, FiltroMaestro)
    End Sub

    Private Sub BBI_Html_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Html.ItemClick
        Try
            Using d As New SaveFileDialog With {.Filter = "HTML|*.html", .FileName = _maestro.NombreMaestro & ".html"}
                If d.ShowDialog(Me) <> DialogResult.OK Then Return
                If _html Is Nothing Then _html = New HtmlExporter(_maestro.Conexion)
                ' Exports a new table built from what DimeDV returns for the grid, under the
                ' master's description.
                _html.Exportar(_maestro.DescripcionMaestro, _StrGrid.DimeDV().ToTable, d.FileName)
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Informes_ItemClick_(sender As Object, e As ItemClickEventArgs) Handles BBI_Informes.ItemClick
        ' Forwards the click to BBI_Informes_ItemClick, which lives in another part of this
        ' partial class.
        BBI_Informes_ItemClick(sender, e)
    End Sub

#End Region

#Region "Correo"

    Private ReadOnly Property MailManager As __MailManager
        Get
            ' Each read builds a new __MailManager on the master's connection, so nothing is kept
            ' between calls.
            Return New __MailManager(_maestro.Conexion)
        End Get
    End Property

    Private Sub BBI_SMTP_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SMTP.ItemClick
        MailManager.Smtp.WinPantallaMaestro(MdiParent)
    End Sub

    Private Sub BBI_MailUsuarios_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_MailUsuarios.ItemClick
        MailManager.MailUsuarios.WinPantallaMaestro(MdiParent)
    End Sub

    Private Sub BBI_Firmas_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Firmas.ItemClick
        MailManager.Firmas.WinPantallaMaestro(MdiParent)
    End Sub

    Private Sub BBI_Enviar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Enviar.ItemClick
        Dim dr As DataRow = FilaActual()
        If dr Is Nothing Then
            SW.Util.DarMensaje("Seleccione antes un registro")
            Return
        End If
        ' The current row is copied into a one-row table with the list's columns, so Enviar gets
        ' the same shape for one record as for a selection.
        Dim t As DataTable = dr.Table.Clone
        t.ImportRow(dr)
        Enviar(t)
    End Sub

    Private Sub BBI_SeleccionEnviar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_SeleccionEnviar.ItemClick
        Dim sel As DataTable = Seleccion()
        If sel Is Nothing OrElse sel.Rows.Count = 0 Then
            SW.Util.DarMensaje("Seleccione antes un registro")
            Return
        End If
        Enviar(sel)
    End Sub

    ''' <summary>Mails the records to an address, through the SMTP server of the user for this master.</summary>
    Private Sub Enviar(registros As DataTable)
        Try
            Dim para As String = InputBox("Enviar a", Text).Trim
            ' A blank or cancelled address stops before anything is sent.
            If para = "" Then Return
            MailManager.EnviarRegistros(_maestro.NombreMaestro, para, _maestro.DescripcionMaestro, registros)
            SW.Util.DarMensaje("Enviado a " & para)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

    Private Sub BBI_DocLineas_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_DocLineas.ItemClick
        ' Only a master that is a __Documento has lines; for any other master the command does
        ' nothing. An id of 0 stops after DimeIdSeleccionado.
        Dim doc As __Documento = TryCast(_maestro, __Documento)
        If doc Is Nothing Then Return
        Dim id As Integer = DimeIdSeleccionado(True)
        If id <> 0 Then doc.Lineas.WinPantallaMaestro(MdiParent, doc.Lineas.CondicionDocumento(id))
    End Sub

End Class
