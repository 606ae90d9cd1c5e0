' A DevExpress grid form that shows one table of data in one of three modes: listing, row
' selection or editing. The data comes from a DataTable, a named table in a DataSet, or an SQL
' query run on an SW.__DB connection. Each constructor stores its source and mode in private
' fields. Load then sets up the toolbars and calls RellenaLista, which hands the source to an
' XtraGridManager that fills the grid. Editing, saving, accepting and cancelling go through
' GrabarCambios, which saves through the same manager. On accept, the caller reads the chosen rows
' from z_DT_Seleccion and z_DR_Actual, and the window position and layout are stored on close
' under a key built from mode, list type and list code.
Imports System.Data.SqlClient
Imports SW.__DB.__Metadatos.ManejoCadenas

Public Class FGridLista

#Region "VARIABLES"

    '''''''''''''''''''''
    ' Enumeraciones
    '''''''''''''''''''''
    Enum Accion
        ''' <summary>
        ''' Listado shows only a close button, Seleccion offers accept and cancel with the edit
        ''' toggle hidden, and Edicion opens with the grid already editable.
        ''' </summary>
        Listado
        Seleccion
        Edicion
    End Enum

    '''''''''''''''''''''
    ' Públicas
    '''''''''''''''''''''
    Public z_DT As DataTable        ' Agrega la tabla especificada al DataSet. Esta propiedad es usada sólo si el Origen de datos (z_DS != null) es un DataSet
    Public z_DS As DataSet          ' Se puede elegir un DataSet como origen de datos a visualizar
    Public z_DT_Seleccion As DataTable  ' La tabla que contendrá todos los datos de las filas seleccionadas
    ''' <summary>
    ''' Set by PulsarAceptar from the manager's current row, together with z_DT_Seleccion, just
    ''' before the form closes with DialogResult OK.
    ''' </summary>
    Public z_DR_Actual As DataRow       '
    Public z_SoloBotonCerrar As Boolean   ' True-> Aparece solo el boton de cerrar y el boton de aceptar
    Public z_Editable As Boolean        ' Indica si la informacion a visualizar se puede editar o no. Condiciona la barra de tareas 'TSB_CandadoAbierto' y 'TSB_CandadoCerrado'
    Public z_PermitirEdicion As Boolean ' Si es true permite activar/desactivar el condenado z_Editable
    '''''''''''''''''''''
    ' Privadas
    '''''''''''''''''''''
    Private _Accion As Accion = Accion.Listado
    ''' <summary>
    ''' Both go into the key under which window position is saved and restored, and both are passed
    ''' to the XtraGridManager when it is created.
    ''' </summary>
    Private _TipoLista, _CodigoLista As String
    Private _Titulo As String
    ''' <summary>
    ''' Once set, it takes priority over z_DS: RellenaLista and the schema view use the SQL path
    ''' whenever it is non-empty and _DB is set.
    ''' </summary>
    Private _SQL As String                  ' SQL con el que se lanza la consulta sobre la conexión _DB para rellenar la lista
    Private _DB As SW.__DB
    Private _Tabla As String    ' Nombre de la tabla elegida mediante los argumentos (p.e. NombreDT en CrearTabla)
    Private _Filtro As String   ' Condiciones que se añaden al SQL de la tabla
    Private _ValorInicialFiltro As String   ' Expresión inicial (Se propone al usuario para filtrar)
    Private _TextoFindPanel As String       ' Expresión inicial (Al recuperar el layout está propiedad se usa para el supuesto de preguntar la primera vez)
    ''' <summary>
    ''' Created on the first RellenaLista call and reused afterwards, so it is Nothing until Load
    ''' has filled the grid; FormClosing and GrabarCambios check for that.
    ''' </summary>
    Private _StrGrid As XtraGridManager
    Private _Multiseleccion As Boolean
    ''' <summary>
    ''' Stays False until the first successful fill, so GrabarCambios does nothing while Load runs
    ''' ActivarEdicion before any data exists.
    ''' </summary>
    Private _ListadoCargado As Boolean = False
    ''' <summary>
    ''' Makes the focus logic in FGridLista_Activated run only on the first activation, not every
    ''' time the user switches back to this window.
    ''' </summary>
    Private _FormularioCargado As Boolean = False

    Public ReadOnly Property StrGrid As XtraGridManager
        Get
            Return _StrGrid
        End Get
    End Property
#End Region

#Region "CREACIÓN Y FUNCIONES BÁSICAS"
    ''' <summary>
    ''' Builds the form from a single DataTable and reads it later through its DataSet and table
    ''' name, the same way the DataSet constructor does.
    ''' </summary>
    Sub New(ByVal accion As Accion, ByVal dt As DataTable, ByVal tipoLista As String, ByVal codigoLista As String, ByVal titulo As String, Optional ByVal multiseleccion As Boolean = True, Optional ByVal textoFindPanel As String = "", Optional ByVal filtro As String = "", Optional ByVal valorInicialFiltro As String = "")
        ' Inicialización necesaria para el Diseñador Windows Forms.
        InitializeComponent()

        ' Código de inicialización necesario que debe añadirse después de la llamada a InitializeComponent()

        ' Si la tabla a visualizar no tiene referencia a DS, se crea uno que la contiene
        Dim ds As DataSet
        ' A table with no DataSet gets wrapped in a new one; a table with no name is named
        ' "Table1" first, so the lookup by name in RellenaLista can find it.
        If (dt.DataSet Is Nothing) Then
            ds = New DataSet
            If dt.TableName = "" Then
                dt.TableName = "Table1"
            End If
            ds.Tables.Add(dt)
        End If

        ' Read from the table in both branches, so a table that already belonged to a DataSet
        ' keeps that DataSet rather than being copied.
        ds = dt.DataSet
        Dim tabla As String = dt.TableName

        '
        _Titulo = titulo
        _Accion = accion
        Me.z_DS = ds
        _Tabla = tabla
        _DB = Nothing
        _SQL = ""
        _TipoLista = tipoLista
        _CodigoLista = codigoLista
        _Filtro = filtro
        _ValorInicialFiltro = valorInicialFiltro
        _Multiseleccion = multiseleccion
        _TextoFindPanel = textoFindPanel
        '
        z_Editable = False
        z_PermitirEdicion = True
        z_SoloBotonCerrar = False
        '
        Select Case accion
            ' The flags are reset to defaults first and then changed by mode: Edicion sets
            ' z_Editable, Listado sets z_SoloBotonCerrar, and Seleccion clears z_PermitirEdicion.
            Case Accion.Edicion
                z_Editable = True
            Case Accion.Listado
                z_SoloBotonCerrar = True
            Case Accion.Seleccion
                z_PermitirEdicion = False
        End Select
    End Sub

    ''' <summary>
    ''' The caller supplies the DataSet and the name of the table in it to show; RellenaLista passes
    ''' both to the manager and uses the name to count rows.
    ''' </summary>
    Sub New(ByVal Accion As Accion, ByVal DS As DataSet, ByVal Tabla As String, ByVal TipoLista As String, ByVal CodigoLista As String, ByVal Titulo As String, Optional ByVal Multiseleccion As Boolean = True, Optional ByVal TextoFindPanel As String = "", Optional ByVal Filtro As String = "", Optional ByVal ValorInicialFiltro As String = "")
        '
        ' Inicialización necesaria para el Diseñador Windows Forms.
        InitializeComponent()

        ' Código de inicialización necesario que debe añadirse después de la llamada a InitializeComponent()
        '
        _Titulo = Titulo
        _Accion = Accion
        Me.z_DS = DS
        _Tabla = Tabla
        _DB = Nothing
        _SQL = ""
        _TipoLista = TipoLista
        _CodigoLista = CodigoLista
        _Filtro = Filtro
        _ValorInicialFiltro = ValorInicialFiltro
        _Multiseleccion = Multiseleccion
        _TextoFindPanel = TextoFindPanel
        '
        z_Editable = False
        z_PermitirEdicion = True
        z_SoloBotonCerrar = False
        '
        Select Case Accion
            Case Accion.Edicion
                z_Editable = True
            Case Accion.Listado
                z_SoloBotonCerrar = True
            Case Accion.Seleccion
                z_PermitirEdicion = False
        End Select
    End Sub

    ''' <summary>
    ''' The query-backed form: z_DS and _Tabla are left empty, so RellenaLista and the schema view
    ''' take the _DB/_SQL branch.
    ''' </summary>
    Sub New(ByVal Accion As Accion, ByVal DB As SW.__DB, ByVal Sql As String, ByVal TipoLista As String, ByVal CodigoLista As String, ByVal Titulo As String, Optional ByVal Multiseleccion As Boolean = True, Optional ByVal TextoFindPanel As String = "", Optional ByVal Filtro As String = "", Optional ByVal ValorInicialFiltro As String = "")

        ' Llamada requerida por el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        '
        _Titulo = Titulo
        _Accion = Accion
        Me.z_DS = Nothing
        _Tabla = ""
        _DB = DB
        ' PERMITIR SUSTITUCIÓN DE VARIABLES EN LA CADENA SQL
        _SQL = SW.__DB.__PreguntarVariablesInstruccionSql(Sql, DB.TipoConexion)
        _TipoLista = TipoLista
        _CodigoLista = CodigoLista
        _Filtro = Filtro
        _ValorInicialFiltro = ValorInicialFiltro
        _Multiseleccion = Multiseleccion
        _TextoFindPanel = TextoFindPanel
        '
        z_Editable = False
        z_PermitirEdicion = True
        z_SoloBotonCerrar = False
        '
        Select Case Accion
            Case Accion.Edicion
                z_Editable = True
            Case Accion.Listado
                z_SoloBotonCerrar = True
            Case Accion.Seleccion
                z_PermitirEdicion = False
        End Select
    End Sub

    ''' <summary>
    ''' Turns on form skins, registers the bonus skin set and makes "DevExpress Style" the default
    ''' look for the whole application.
    ''' </summary>
    Public Sub InitSkins()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.UserSkins.BonusSkins.Register()

        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle("DevExpress Style")
    End Sub

    Private Sub FGridLista_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' The flag is set before the work so that a later activation never repeats it, even if
            ' the work throws.
            If Not _FormularioCargado Then
                _FormularioCargado = True
                ' Menjar el focus al grid si hay valores que buscar
                If gridView1.OptionsFind.AlwaysVisible Then
                    ' A find text that arrives already filled in moves focus straight to the grid,
                    ' so the arrow keys and Enter act on the matching rows at once.
                    If gridView1.FindFilterText <> "" Then
                        ' Pasar el focus a la rejilla
                        GridControl1.Focus()
                    End If
                End If

                Dim x As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit = TryCast(Me.TFiltro.Edit, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit)
                x = Nothing
                If Me.TFiltro.Visibility = DevExpress.XtraBars.BarItemVisibility.Always And Me.TFiltro.Enabled Then
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FGridLista_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            '
            If (_StrGrid IsNot Nothing) Then
                _StrGrid.GuardarLayout()
                ' Grid and bar layouts are saved only when the manager exists; a form that failed
                ' before RellenaLista saves nothing but its position.
                __XtraBar.__GuardarLayout(Me.BarManager1, _Accion.ToString, "{UserProgramData}", "")
            End If
            '
            If Not Me.WindowState = FormWindowState.Minimized Then
                ' A minimized form is skipped so that its tiny minimized bounds don't replace the
                ' last useful position. The key matches the one used in Load, for example
                ' "_Seleccion_CLI_01" for list type CLI and code 01.
                SW.Form.Posicion.Guardar(Me, "_" & _Accion.ToString & "_" & _TipoLista & "_" & _CodigoLista, True, Nothing, Nothing, Nothing)
            End If
            '
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub FGridLista_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            '
            Select Case e.KeyCode
                Case Keys.PageDown
                Case Keys.PageUp
                Case Keys.Home
                Case Keys.End
                Case Keys.F3
                    ' F3 presses the first visible and enabled button in this order: Grabar
                    ' (pending edits), then Aceptar, then Cerrar.
                    If Me.TSB_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always And Me.TSB_Grabar.Enabled Then
                        Me.PulsarGrabar()
                    ElseIf Me.TSB_Aceptar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always And Me.TSB_Aceptar.Enabled Then
                        Me.PulsarAceptar()
                    ElseIf Me.TSB_Cerrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always And Me.TSB_Cerrar.Enabled Then
                        Me.PulsarCerrar()
                    End If
                Case Keys.F10
                Case Keys.F5
                    ' F5 reloads, asking first to save pending edits, the same as the rebuild-list
                    ' button.
                    RellenaLista(True)
                Case Keys.Up, Keys.Down
                    If Me.GridControl1.IsFocused Then
                    Else
                        ' Arrow keys typed in the filter box are left to that box; from any other
                        ' control they move focus to the grid.
                        If Me.BarManager1.ActiveEditItemLink IsNot Nothing AndAlso Me.BarManager1.ActiveEditItemLink.ActiveEditor.Name = "TFiltro" Then
                        Else
                            Me.GridControl1.Focus()
                        End If
                    End If
                Case Keys.Escape
                    ' Escape cancels only in selection mode, and only when the Cancelar button is
                    ' shown and enabled.
                    If Me._Accion = Accion.Seleccion Then
                        If Me.TSB_Cancelar.Enabled And Me.TSB_Cancelar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then Me.PulsarCancelar()
                    End If
                Case 0
                Case Keys.Return
                    If Me.GridControl1.Focused Then
                    Else
                        Me.GridControl1.Focus()
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "CARGAR LISTADO"
    Private Sub FGridLista_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            If Me.MdiParent Is Nothing Then
                Me.MinimizeBox = False
            End If

            LNRegistros.Caption = ""
            ' Asignar los datos del origen
            If Not SW.Form.Posicion.Recuperar(Me, "_" & _Accion.ToString & "_" & _TipoLista & "_" & _CodigoLista, True) Then
                Dim maximizar As Boolean = False
                Select Case _Accion
                    Case Accion.Listado
                        maximizar = True
                    Case Accion.Seleccion
                        maximizar = False
                        Me.Width = Math.Min(Me.Width, CInt(My.Computer.Screen.WorkingArea.Width / 2))
                        Me.Height = Math.Min(Me.Height, CInt(My.Computer.Screen.WorkingArea.Height / 2))
                    Case Accion.Edicion
                        maximizar = False
                End Select
                If maximizar Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If

            ' Preferencias de la lista
            Select Case _Accion
                ' Edicion matches this first case, so the group panel is hidden in both Edicion
                ' and Seleccion and shown only in Listado.
                Case Accion.Edicion, Accion.Seleccion
                    gridView1.OptionsView.ShowGroupPanel = False
                Case Accion.Edicion, Accion.Listado
                    gridView1.OptionsView.ShowGroupPanel = True
            End Select
            gridView1.OptionsMenu.ShowConditionalFormattingItem = True
            '
            Dim ver_findpanel As Boolean = False

            Select Case Me._Accion
                Case Accion.Seleccion
                    ver_findpanel = True
                Case Accion.Listado
                Case Accion.Edicion
            End Select

            ' A preset find text always opens the find panel, whatever the mode; without one, only
            ' Seleccion shows it.
            If _TextoFindPanel <> "" Then
                ' Forzar la preguntar por el filtro de busqueda en cada apertura del listado
                ver_findpanel = True
            End If

            ' The filter box and its "starts with" option appear only when _Filtro contains the
            ' @@V@@ placeholder that TFiltro_EditValueChanged replaces with the typed text.
            If _Filtro <> "" AndAlso InStr(_Filtro, "@@V@@") > 0 Then
                Me.LFiltro.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.TFiltro.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.FiltroSoloComienzoMenuItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            Else
                Me.LFiltro.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.TFiltro.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.FiltroSoloComienzoMenuItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If

            If _Titulo <> "" Then
                Me.Text = _Titulo
            Else
                ' Without a given title, the default is chosen by mode, in English when the UI
                ' culture name starts with "en" and in Spanish otherwise.
                If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    Select Case Me._Accion
                        Case Accion.Seleccion
                            Me.Text = "Select row"
                        Case Accion.Listado
                            Me.Text = "Data list"
                        Case Accion.Edicion
                            Me.Text = "Data edition"
                    End Select
                Else
                    Select Case Me._Accion
                        Case Accion.Seleccion
                            Me.Text = "Seleccione registro"
                        Case Accion.Listado
                            Me.Text = "Listado"
                        Case Accion.Edicion
                            Me.Text = "Edición de datos"
                    End Select
                End If
            End If

            ' Listado shows only Cerrar; the other modes show Aceptar and Cancelar instead. Grabar
            ' always starts hidden and appears only after a cell edit on a query-backed list.
            If Me.z_SoloBotonCerrar Then
                Me.TSB_Cerrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.TSB_Aceptar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.TSB_Cancelar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Else
                Me.TSB_Cerrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.TSB_Aceptar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.TSB_Cancelar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If
            Me.TSB_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            EditableMenuItem.Checked = z_Editable

            ' Preferencias del grid
            ActivarEdicion()
            Me.EditableMenuItem.Enabled = (z_Editable Or z_PermitirEdicion)
            ' Seleccion hides both lock buttons, and the whole options bar too when the filter
            ' option is also hidden.
            If Not z_PermitirEdicion Then
                Me.TSB_CandadoAbierto.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.TSB_CandadoCerrado.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                If Me.FiltroSoloComienzoMenuItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never Then
                    Me.BarOpciones.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                End If
            End If

            ' Rellena el grid
            RellenaLista()

            ' The find text is set after the fill so that it filters the loaded rows, and the
            ' panel is kept open for good.
            If ver_findpanel Then
                Me.gridView1.FindFilterText = _TextoFindPanel
                If _TextoFindPanel = "" Then
                    Me.Visible = True
                End If
                gridView1.OptionsFind.AlwaysVisible = True
            End If

            ' The initial filter value goes in only when the box is visible; setting it raises
            ' EditValueChanged, which filters the grid.
            If Me.TFiltro.Visibility = DevExpress.XtraBars.BarItemVisibility.Always And Me.TFiltro.Enabled Then
                Me.TFiltro.EditValue = _ValorInicialFiltro
            End If
            '
            Try
                ' Recuperar el layout del control
                __XtraBar.__RecuperarLayout(Me.BarManager1, _Accion.ToString, "{UserProgramData}")
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills or refreshes the grid and the row count label. When AntesGrabarCambios is True and a
    ''' grid already exists, pending edits are offered for saving first. If the user refuses or the
    ''' save fails, the jump to ende skips everything and the function returns its default, False.
    ''' </summary>
    Public Function RellenaLista(Optional ByVal AntesGrabarCambios As Boolean = False) As Boolean
        Dim res As Boolean
        '
        Try
            Dim registros As Integer = 0
            If _StrGrid Is Nothing Then
                ' The manager is created once and gets the connection (Nothing for DataSet
                ' sources), list type and code; multiselect is applied only at this point.
                _StrGrid = New XtraGridManager(Me.GridControl1, _DB, _TipoLista, _CodigoLista, "")
                _StrGrid.GridV.OptionsSelection.MultiSelect = _Multiseleccion
            Else
                If AntesGrabarCambios Then
                    If Not GrabarCambios(True) Then
                        res = False
                        GoTo ende
                    End If
                End If
            End If
            '
            If _SQL <> "" And _DB IsNot Nothing Then
                ' The query path has the manager run _SQL; otherwise the DataSet and table name
                ' are handed over and the manager fills from them without a query.
                res = _StrGrid.RellenaLista(_SQL)
            Else
                _StrGrid.DS = Me.z_DS
                _StrGrid.Tabla = _Tabla
                res = _StrGrid.RellenaLista(False)
            End If
            '
            Me.TSB_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            ' A reload drops any pending-edit state, so Grabar is hidden and Aceptar enabled
            ' again.
            Me.TSB_Aceptar.Enabled = True
            If res Then
                ' The row count comes from the table named in _Tabla, or from the first table of
                ' the manager's DataSet when no name is set.
                If _Tabla <> "" Then
                    registros = _StrGrid.DS.Tables(_Tabla).Rows.Count
                Else
                    registros = _StrGrid.DS.Tables(0).Rows.Count
                End If
            Else
                registros = 0
            End If
            If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                Me.LNRegistros.Caption = registros & " rows"
            Else
                Me.LNRegistros.Caption = registros & " registros"
            End If
            '
            _ListadoCargado = True
            '
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
ende:
    End Function

    ''' <summary>
    ''' Returns True when there is nothing to save: no grid yet, no list loaded, or a read-only
    ''' grid. When editable, it saves through the manager (asking first if PedirConfirmacion) and
    ''' reloads on success. A refused or failed save falls through and returns the default False,
    ''' which makes callers keep the form and the edit state as they are.
    ''' </summary>
    Private Function GrabarCambios(Optional ByVal PedirConfirmacion As Boolean = False) As Boolean
        Try
            '
            If _StrGrid Is Nothing Or Not _ListadoCargado Then
                Return True
            End If
            '
            If z_Editable Then
                If _StrGrid.GrabarCambios(PedirConfirmacion) Then
                    ' Reloading after a save shows the stored data, including values such as
                    ' generated keys, and resets the Grabar/Aceptar buttons.
                    RellenaLista()
                    Return True
                End If
            Else
                Return True
            End If
            '
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
#End Region

#Region "TOOBARS EXPORTACIÓN"
    ''' <summary>
    ''' Copy, print and export all act on the manager, so they need RellenaLista to have run; if it
    ''' has not, the resulting exception is shown in a message box.
    ''' </summary>
    Private Sub BarBCopiar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarBCopiar.ItemClick
        Try
            '
            Me._StrGrid.Copiar(False, False)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BarBImprimir_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarBImprimir.ItemClick
        Try
            '
            _StrGrid.Imprimir(False, "{Preguntar}")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "TOOLBARS EXPORTAR"
    ''' <summary>
    ''' Each export button passes its own integer to XtraGridManager.Exportar with an empty second
    ''' argument; the meaning of each integer is defined by Exportar.
    ''' </summary>
    Private Sub BarButtonItemExportarXls_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemExportarXls.ItemClick
        Try
            '
            _StrGrid.Exportar(0, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BarButtonItemExportarTxt_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemExportarTxt.ItemClick
        Try
            '
            _StrGrid.Exportar(1, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BarButtonItemExportarPdf_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemExportarPdf.ItemClick
        Try
            '
            _StrGrid.Exportar(3, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BarButtonItemExportarRtf_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemExportarRtf.ItemClick
        Try
            '
            _StrGrid.Exportar(2, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BarButtonItemExportarHtml_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemExportarHtml.ItemClick
        Try
            '
            _StrGrid.Exportar(4, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BarButtonItemExportarXmlDatos_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemExportarXmlDatos.ItemClick
        Try
            '
            _StrGrid.Exportar(5, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BarButtonItemExportarXml_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemExportarXml.ItemClick
        Try
            '
            _StrGrid.Exportar(6, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "BOTONES DE ACCIÓN"
    Private Sub TSB_Cerrar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TSB_Cerrar.ItemClick
        Me.PulsarCerrar()
    End Sub

    Private Function PulsarCerrar() As Boolean
        Try
            '
            Me.Close()
            '
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Saves pending edits first and closes with OK only if the save succeeds; otherwise the form
    ''' stays open and the selection fields keep their old values. Returns True either way unless an
    ''' exception occurs.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            '
            If GrabarCambios() Then
                '
                z_DT_Seleccion = _StrGrid.Seleccion
                z_DR_Actual = _StrGrid.FilaActual
                '
                Me.DialogResult = Windows.Forms.DialogResult.OK
                '
                Me.Close()
            End If
            '
            Return True
            '
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    Private Sub TSB_Aceptar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TSB_Aceptar.ItemClick
        Me.PulsarAceptar()
    End Sub

    Private Sub TSB_Cancelar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TSB_Cancelar.ItemClick
        Me.PulsarCancelar()
    End Sub

    ''' <summary>
    ''' With Grabar visible there are unsaved cell edits, so Cancelar first reloads to discard them
    ''' and leaves the form open; a second Cancelar then closes with DialogResult Cancel.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            '
            If Me.TSB_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then
                ' Quiere decir que hay cambios pendientes de grabar que no son deseados
                ' Se sale del listado sin verificar la integridad de los datos
                RellenaLista()
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
            '
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region

#Region "BOTONES DE EDICIÓN"
    ''' <summary>
    ''' Only query-backed lists track pending edits. Any cell change shows Grabar and disables
    ''' Aceptar until the edits are saved or thrown away, so a selection can't be accepted while
    ''' edits are unsaved.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridView1.CellValueChanged
        Try
            '
            If _SQL = "" Or Me._DB Is Nothing Then
            Else
                Me.TSB_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.TSB_Aceptar.Enabled = False
            End If

            '
        Catch ex As Exception
            '
        End Try
    End Sub

    ''' <summary>
    ''' Applies z_Editable to the grid: editable, with the embedded navigator and a new-item row at
    ''' the bottom, or read-only, with adding and deleting off. When switching to read-only it first
    ''' offers to save pending edits, but it applies the read-only settings whatever that returns.
    ''' </summary>
    Private Function ActivarEdicion() As Boolean
        Try
            If Not z_Editable Then
                GrabarCambios(True)
            End If
            gridView1.OptionsBehavior.Editable = Me.z_Editable
            gridView1.OptionsBehavior.ReadOnly = Not Me.z_Editable
            If Me.z_Editable Then
                GridControl1.UseEmbeddedNavigator = True
                gridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
                gridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.True
                gridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.True
            Else
                GridControl1.UseEmbeddedNavigator = False
                gridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                gridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
                gridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
                Me.TSB_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
            ' The two lock buttons act as a pair: the open lock shows while editing, the closed
            ' lock while read-only, and clicking either one flips the edit state.
            If z_Editable Then
                Me.TSB_CandadoAbierto.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Me.TSB_CandadoCerrado.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Else
                Me.TSB_CandadoAbierto.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.TSB_CandadoCerrado.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Hides Grabar and re-enables Aceptar only when the save succeeds; a failed save keeps both as
    ''' they were, so the edits stay pending.
    ''' </summary>
    Private Function PulsarGrabar() As Boolean
        Try
            '
            If GrabarCambios() Then
                Me.TSB_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Me.TSB_Aceptar.Enabled = True
                Return True
            End If
            '
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Grabar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TSB_Grabar.ItemClick
        Me.PulsarGrabar()
    End Sub

    Private Sub EditableMenuItem_CheckedChanged(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditableMenuItem.CheckedChanged
        Try
            ' Setting Checked back below raises this event again; this early exit stops that
            ' second call from repeating the save and the toggle.
            If EditableMenuItem.Checked = z_Editable Then Exit Sub
            ' Si está en modo de edición se cierra ésta
            If GrabarCambios(True) Then
                z_Editable = EditableMenuItem.Checked
                ActivarEdicion()
            Else
                EditableMenuItem.Checked = z_Editable
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_CandadoCerrado_CheckedChanged(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TSB_CandadoCerrado.CheckedChanged
        ' The closed lock only shows while read-only, so clicking it unlocks by checking the menu
        ' item; EditableMenuItem_CheckedChanged then does the save check and the switch.
        EditableMenuItem.Checked = True
    End Sub

    Private Sub TSB_CandadoAbierto_CheckedChanged(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TSB_CandadoAbierto.CheckedChanged
        EditableMenuItem.Checked = False
    End Sub
#End Region

#Region "FILTROS"
    Private Sub TFiltro_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TFiltro.EditValueChanged
        Try
            Dim fil As String = _Filtro
            '
            If fil <> "" Then
                '
                Dim val As String = __XtraBar.__BarEditItem.__Valor(Me.TFiltro)
                '
                If val = "" Then
                    ' Se ha borrado el filtro, se recupera la lista completa
                    fil = ""
                Else
                    If InStr(fil, "@@V@@") > 0 Then
                        val = val.Replace("'", "''")
                        If Me.FiltroSoloComienzoMenuItem.Checked Then
                            val &= "%"
                        Else
                            val = "%" & val & "%"
                        End If
                        fil = fil.Replace("@@V@@", val)
                    End If
                End If
                '
                _StrGrid.Filtro = fil
                _StrGrid.RellenaLista(False)
            Else
                ' No hay filtro
                Me.TFiltro.Enabled = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "EVENTOS GRID"
    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Return
                    ' Enter on the grid accepts the current selection, but only in selection mode
                    ' and only while Aceptar is shown and enabled.
                    If _Accion = Accion.Seleccion Then
                        If Me.TSB_Aceptar.Enabled And Me.TSB_Aceptar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then
                            Me.PulsarAceptar()
                        End If
                    End If
                Case Keys.Up
                    ' Up on the first row moves back to the visible find panel, pairing with the
                    ' form's handler, which moves down into the grid.
                    If gridView1.IsFindPanelVisible Then
                        If gridView1.IsFirstRow Then
                            Me.gridView1.ShowFindPanel()
                        End If
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "OTROS BOTONES"
    Private Sub BarBVistaPrevia_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarBVistaPrevia.ItemClick
        Try
            '
            Me._StrGrid.Imprimir(True, "{Preguntar}")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Asks to save pending edits before reloading; a refused save leaves the list and the edits
    ''' untouched.
    ''' </summary>
    Private Sub BarBRehacerLista_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarBRehacerLista.ItemClick
        RellenaLista(True)
    End Sub

    Private Sub BarButtonItemInfo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemInfo.ItemClick
        Try
            '
            Dim texto As String = "DEMO SOFTWARE"
            texto &= vbCrLf
            '
            If Me.z_DS IsNot Nothing Then
                texto &= vbCrLf & "Nº tablas:" & Me.z_DS.Tables.Count
                '
                For i As Integer = 0 To Me.z_DS.Tables.Count - 1
                    '
                    texto &= vbCrLf & " - " & Me.z_DS.Tables(i).TableName.PadRight(20) & Me.z_DS.Tables(i).Rows.Count & " registros"
                Next
            End If
            '
            Dim res As String
            Dim p As String = ""
            If SW.Util.StrInputBox("SYSTEM", p, False, False, "", False, False, False, True) Then
                '
                If Me._DB IsNot Nothing Then
                    texto = "Tipo de conexión: " & Me._DB.TipoConexion.ToString
                    texto &= vbCrLf & "Cadena de conexión: " & Me._DB.CnxCadena
                End If
                texto &= vbCrLf & "SQL: " & _SQL
                If _Filtro <> "" Then
                    texto &= vbCrLf & "Filtro: " & _Filtro
                End If
                texto &= vbCrLf & "Ruta XML: " & SL.Sistema.Carpeta.datosUsuario(True)
                '
                res = InputBox(texto, "SQL:", _SQL, -1, -1)
                If res <> "" And res <> _SQL Then
                    _SQL = res
                    RellenaLista()
                End If
            End If
            '
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BBI_EsquemaDeTabla_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_EsquemaDeTabla.ItemClick
        Try
            Dim dt As DataTable = Nothing

            ' The query path asks the connection for the result schema of _SQL; otherwise a
            ' DataReader is built over the manager's current table and its schema is requested
            ' instead.
            If Me._SQL <> "" And Me._DB IsNot Nothing Then
                dt = _DB.DimeSchemaTable(_SQL)
            Else
                Dim dt2 As DataTable
                dt2 = _StrGrid.DS.Tables(_StrGrid.Tabla)
                If dt2 IsNot Nothing Then
                    Dim dr As IDataReader
                    dr = dt2.CreateDataReader
                    If Not dr Is Nothing Then
                        dt = _DB.DimeSchemaTable(dr)
                    End If
                End If
            End If
            '
            If (dt IsNot Nothing) Then
                XtraGridManager.MostrarGrid_Listado("Table schema", dt, "", "", "", "", False, Nothing)
            Else
                If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    MsgBox("Schema table not found")
                Else
                    MsgBox("No ha sido posible establecer la estructura interna de datos")
                End If
            End If
            '
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

End Class
